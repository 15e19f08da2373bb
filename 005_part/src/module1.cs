/*
 * Provides low-level helpers over raw pointers: char and byte copy and fill routines, allocation
 * wrappers that call a failure handler when memory is not returned, holders that release or hand
 * over a stored pointer, and building and checking of a 22-byte header protected by an XOR
 * checksum. Most of the rest reads and writes int fields of a ᜉ.at state block at fixed byte
 * offsets, with a flags word at offset 224, so every routine here must agree on that layout. The
 * pass loops ᜆ, ᜊ, ᜋ and ᜌ alternate ahd and ahh until one returns a negative status. They then
 * treat −4 and −3 as the end of a pass and −2 as a stop. Any other status is reported as error
 * 5319 through ᜀ.
 */
using System;
using System.Runtime.InteropServices;

internal partial class Module1
{
    /// <summary>
    /// Only negative codes reach wo; zero and positive values count as success and are ignored.
    /// </summary>
    internal static void ᜀ(int errorCode)
    {
        if (errorCode < 0)
        {
            wo(errorCode);
        }
    }

    /// <summary>
    /// Placement form: size is ignored and the caller's storage comes back unchanged, so nothing is
    /// obtained here.
    /// </summary>
    internal static unsafe void* ᜀ(uint size, void* place)
    {
        void* result = place;
        return result;
    }

    /// <summary>
    /// Does nothing; it pairs with the placement overload above, which obtains no memory.
    /// </summary>
    internal static unsafe void ᜀ(void* first, void* second)
    {
    }

    internal static unsafe char* ᜀ(char* destination, char* source, uint count)
    {
        // The count is in chars, so it is doubled to bytes before both pointers go to ᜁ; for
        // example, 5 chars become 10 bytes.
        char* result = (char*)ᜁ((void*)destination, (void*)source, count * 2u);
        return result;
    }

    /// <summary>
    /// Writes value into count consecutive chars and returns the original start pointer; a count of
    /// 0 writes nothing and returns destination.
    /// </summary>
    internal static unsafe char* ᜀ(char* destination, [MarshalAs(UnmanagedType.U2)] char value, uint count)
    {
        char* current = destination;
        while ((uint)0 < count)
        {
            *current = value;
            current = (char*)((nint)current + 2);
            // Unchecked decrement is harmless here because the loop exits as soon as count reaches
            // 0, before it could wrap.
            count = unchecked(count - 1u);
        }
        return destination;
    }

    internal static unsafe char* ᜁ(char* destination, char* source, uint count)
    {
        char* result;
        // A zero count returns destination without touching either buffer; otherwise the char copy
        // overload does the work.
        if (count == 0u)
        {
            result = destination;
        }
        else
        {
            result = ᜀ(destination, source, count);
        }
        return result;
    }

    internal static unsafe char* ᜀ(char* destination, uint count, [MarshalAs(UnmanagedType.U2)] char value)
    {
        // Same fill as ᜀ(char*, char, uint), only with count given before value.
        return ᜀ(destination, value, count);
    }

    internal static unsafe void ᜀ(char* destination, char* source)
    {
        *(char*)destination = *(char*)source;
    }

    internal static unsafe uint ᜀ(sbyte* text)
    {
        // An empty string gives 0 without calling avg; otherwise avg's result is narrowed through
        // int to uint.
        uint length = (*text != 0) ? (uint)(int)avg(text) : 0u;
        return length;
    }

    internal static unsafe sbyte* ᜀ(sbyte* destination, sbyte* source, uint count)
    {
        sbyte* result;
        // Unlike the char variant, count needs no scaling because each sbyte is one byte.
        if (count == 0u)
        {
            result = destination;
        }
        else
        {
            result = (sbyte*)ᜁ((void*)destination, (void*)source, count);
        }
        return result;
    }

    internal static unsafe sbyte* ᜁ(sbyte* destination, sbyte* source, uint count)
    {
        sbyte* result;
        if (count == 0u)
        {
            result = destination;
        }
        else
        {
            // Nonzero counts are handed to afn; a zero count returns destination untouched.
            result = (sbyte*)afn((void*)destination, (void*)source, count);
        }
        return result;
    }

    internal static unsafe void ᜀ(sbyte* destination, sbyte* source)
    {
        *destination = *source;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ᜀ(std.error_category* first, std.error_category* second)
    {
        int equal;
        // Categories compare by identity: the result is true only when both pointers address the
        // same object.
        equal = (first == second) ? 1 : 0;
        bool result = equal != 0;
        return result;
    }

    internal static uint ᜀ(uint high, uint low)
    {
        // Keeps the low 16 bits of each input and places high above low; for example, high 0x12
        // and low 0x34 give 0x00120034, and any upper bits of either input are dropped.
        uint result = ((uint)((ushort)(low & 0xFFFFu))) | ((uint)((ushort)(high & 0xFFFFu)) << 16);
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool ᜀ([MarshalAs(UnmanagedType.U2)] char value)
    {
        // Tests only ASCII 'A' to 'Z'; other letters, including non-ASCII capitals, return false.
        int upper = ((value >= 'A') && (value <= 'Z')) ? 1 : 0;
        bool result = upper != 0;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U2)]
    internal static char zv([MarshalAs(UnmanagedType.U2)] char value)
    {
        // Adds 32 without a range check, which maps 'A' (65) to 'a' (97); ᜀ(char) is the matching
        // test for whether that applies.
        char result = (char)(value + 32u);
        return result;
    }

    internal static unsafe void ᜀ(void* handle)
    {
        // afb skips the call for a null handle, so null is accepted here.
        afb(handle);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool xm()
    {
        int status;
        bool success = true;
        // Status 0 and 1 both count as success; any other value from aac(0) gives false.
        status = aac(0);
        switch (status)
        {
            case 0:
                break;
            case 1:
                break;
            default:
                success = false;
                break;
        }
        bool result = success;
        return result;
    }

    internal static void yf()
    {
        aem();
    }

    internal static unsafe ᜰ* xn()
    {
        // Null sentinel for ᜰ holders; acq, acr and acs compare against it.
        ᜰ* empty = null;
        return empty;
    }

    internal static unsafe sbyte* xe(sbyte* value)
    {
        sbyte* result = value;
        return result;
    }

    internal static unsafe char* aap(char* value)
    {
        char* result = value;
        return result;
    }

    internal static unsafe sbyte* ᜀ(uint count, sbyte* typeTag)
    {
        // Zero requests return null without allocating or calling zh; a nonzero request that abu
        // cannot satisfy ends in zh.
        void* buffer = null;
        if (count != 0u)
        {
            if (uint.MaxValue >= count)
            {
                buffer = abu(count);
            }
            if (buffer == null)
            {
                zh();
            }
        }
        return (sbyte*)buffer;
    }

    internal static unsafe char* ᜀ(uint count, char* typeTag)
    {
        void* buffer = null;
        if (count != 0u)
        {
            // Counts above 2147483647 would overflow when doubled to bytes, so they skip
            // allocation and fall through to zh; for example, a count of 3 asks abu for 6 bytes.
            if (2147483647u >= count)
            {
                buffer = abu(count * 2u);
            }
            if (buffer == null)
            {
                zh();
            }
        }
        return (char*)buffer;
    }

    internal static unsafe sbyte** ᜀ(sbyte** value)
    {
        sbyte** result = value;
        return result;
    }

    internal static unsafe char** ᜀ(char** value)
    {
        char** result = value;
        return result;
    }

    internal static unsafe void ᜀ(uint* target, uint value)
    {
        *(int*)target = (int)value;
    }

    internal static unsafe void* ᜀ(std._Ref_count_base* counter, h* tag)
    {
        // Always returns null, whatever counter and tag are passed.
        void* result = null;
        return result;
    }

    internal static unsafe void ww(void* first, void* second)
    {
    }

    internal static void zc()
    {
    }

    internal static unsafe void* abu(uint size)
    {
        // Every plain allocation goes through the aligned path with 8-byte alignment.
        void* memory = ᜁ(size, 8u);
        return memory;
    }

    internal static unsafe void* ᜁ(uint size)
    {
        void* memory = abu(size);
        return memory;
    }

    internal static unsafe void ᜁ(void* memory)
    {
        // Frees through zw; ᜂ(void*) and aha reach the same release.
        zw(memory);
    }

    internal static unsafe void ᜂ(void* memory)
    {
        ᜁ(memory);
    }

    internal static unsafe void* ᜁ(uint size, uint alignment)
    {
        // A null result from zt calls aec; the pointer is still returned as it is afterwards.
        void* memory = zt(size, alignment);
        if (memory == null)
        {
            aec();
        }
        return memory;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ᜂ(void* memory, uint size)
    {
        bool result;
        bool success = ᜁ(memory, size);
        result = success;
        return result;
    }

    internal static unsafe void* zu(uint size, uint alignment)
    {
        void* result;
        void* memory = ᜂ(size, alignment);
        result = memory;
        return result;
    }

    internal static unsafe void* zy(void* value)
    {
        void* result;
        void* converted = axw(value);
        result = converted;
        return result;
    }

    internal static unsafe void* aez(void* value)
    {
        void* result;
        void* converted = bdg(value);
        result = converted;
        return result;
    }

    internal static unsafe int zz(void* value)
    {
        int result = axx(value);
        return result;
    }

    internal static unsafe uint afa(void* value)
    {
        // aad's result is reinterpreted as uint, so negative values come back as large unsigned
        // numbers.
        uint result = (uint)(aad(value));
        return result;
    }

    internal static unsafe std._Ref_count_base** ᜀ(std._Ref_count_base** value)
    {
        std._Ref_count_base** result = value;
        return result;
    }

    internal static unsafe byte** ᜀ(byte** value)
    {
        byte** result = value;
        return result;
    }

    internal static unsafe void ᜀ(aj* handle)
    {
        // aft ignores null, so an empty handle is accepted.
        aft(handle);
    }

    internal static unsafe void ᜀ(ah* handle)
    {
        afv(handle);
    }

    internal static unsafe aj* ᜀ(ᜆ.ᝩ* holder)
    {
        aj* handle = null;
        // Takes ownership out of the holder. The value is read and converted by abr before afx
        // resets the holder to null, so the holder no longer refers to the handle. An empty holder
        // returns null.
        if (afy(holder))
        {
            handle = abr(afw(holder));
            afx(holder);
        }
        return handle;
    }

    internal static unsafe ah* ᜀ(ᜆ.ᝪ* holder)
    {
        ah* handle = null;
        // Same hand-over as the ᜆ.ᝩ overload: agc checks, aga reads, abs converts, then agb clears
        // the holder.
        if (agc(holder))
        {
            handle = abs(aga(holder));
            agb(holder);
        }
        return handle;
    }

    internal static unsafe int abn(ᜫ* handle)
    {
        int result = 0;
        // Null handles return 0 without calling the release routine.
        if (handle != null)
        {
            result = agf(handle);
        }
        return result;
    }

    internal static unsafe int afb(void* handle)
    {
        int result = 0;
        if (handle != null)
        {
            result = ᜆ(handle);
        }
        return result;
    }

    internal static unsafe int aff(void* handle)
    {
        int result = 0;
        // Both null and the all-ones value −1 count as no handle, so neither reaches ᜅ.
        if (handle != null && !((nint)handle == -1))
        {
            result = ᜅ(handle);
        }
        return result;
    }

    internal static unsafe int aft(aj* handle)
    {
        int result = 0;
        if (handle != null)
        {
            result = ᜁ(handle);
        }
        return result;
    }

    internal static unsafe int afv(ah* handle)
    {
        int result = 0;
        if (handle != null)
        {
            result = ᜁ(handle);
        }
        return result;
    }

    internal static unsafe ᜫ* afw(ᜆ.ᝩ* holder)
    {
        // The holder's first int word is the stored pointer.
        ᜫ* value = (ᜫ*)*(int*)holder;
        return value;
    }

    internal static unsafe ᜫ* afx(ᜆ.ᝩ* holder)
    {
        ᜫ* result;
        // Returns the old pointer and leaves the null sentinel in its place, passing ownership to
        // the caller.
        ᜫ* previous = (ᜫ*)*(int*)holder;
        *(int*)holder = (int)xo();
        result = previous;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool afy(ᜆ.ᝩ* holder)
    {
        int present;
        // Present means the stored word differs from the null sentinel returned by xo.
        present = (*(int*)holder != (nint)xo()) ? 1 : 0;
        bool result = present != 0;
        return result;
    }

    internal static unsafe ᜫ* aga(ᜆ.ᝪ* holder)
    {
        ᜫ* value = (ᜫ*)*(int*)holder;
        return value;
    }

    internal static unsafe ᜫ* agb(ᜆ.ᝪ* holder)
    {
        ᜫ* result;
        ᜫ* previous = (ᜫ*)*(int*)holder;
        *(int*)holder = (int)xo();
        result = previous;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool agc(ᜆ.ᝪ* holder)
    {
        int present;
        present = (*(int*)holder != (nint)xo()) ? 1 : 0;
        bool result = present != 0;
        return result;
    }

    internal static unsafe ᜫ* xo()
    {
        ᜫ* empty = null;
        return empty;
    }

    internal static unsafe aj* xp()
    {
        aj* empty = null;
        return empty;
    }

    internal static unsafe ah* xq()
    {
        ah* empty = null;
        return empty;
    }

    internal static unsafe ushort ᜀ(am* header)
    {
        // XORs the ten 16-bit words in bytes 0–19. The checksum field at offset 20 lies outside
        // that range, so the stored checksum never feeds into its own value.
        ushort checksum = 0;
        ushort* word = (ushort*)header;
        ushort* end = (ushort*)((byte*)word + 20);
        while (word != end)
        {
            checksum = (ushort)(checksum ^ *word);
            word = (ushort*)((byte*)word + 2);
        }
        return checksum;
    }

    internal static unsafe void ᜀ
    (
        am* header,
        int left,
        int top,
        int right,
        int bottom,
        uint unitsPerInch
    )
    {
        // Zeroing all 22 bytes first leaves the unset words at offsets 4, 16 and 18 as 0, so the
        // checksum is taken over a known image. The checksum is written last because it covers
        // every field before it. Coordinates and units are truncated to 16 bits.
        ᜀ((void*)header, 0, 22u);
        *(int*)header = unchecked(-1698247209);
        *(short*)((byte*)header + 6) = (short)left;
        *(short*)((byte*)header + 8) = (short)top;
        *(short*)((byte*)header + 10) = (short)right;
        *(short*)((byte*)header + 12) = (short)bottom;
        *(short*)((byte*)header + 14) = (short)unitsPerInch;
        *(ushort*)((byte*)header + 20) = ᜀ(header);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ᜀ(byte* data, uint length, [MarshalAs(UnmanagedType.U1)] bool updateChecksum)
    {
        bool valid = false;
        // Needs at least 22 bytes and the 32-bit key at offset 0. A stored checksum of 0 is
        // accepted, and it is replaced by the computed one when updateChecksum is true. A nonzero
        // stored checksum must equal the XOR of bytes 0–19.
        if (length >= 22u)
        {
            am* header = (am*)data;
            if (*(int*)header == unchecked(-1698247209))
            {
                ushort checksum = ᜀ(header);
                if (*(ushort*)((byte*)header + 20) == 0)
                {
                    if (updateChecksum)
                    {
                        *(ushort*)((byte*)header + 20) = checksum;
                    }
                    valid = true;
                }
                else if (checksum == *(ushort*)((byte*)header + 20))
                {
                    valid = true;
                }
            }
        }
        return valid;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ᜀ(byte* data, uint length)
    {
        bool valid = false;
        // Accepts only buffers longer than 18 bytes with 1 or 2 at offset 0, 9 at offset 2, and
        // 0x100 or 0x300 at offset 4; anything else returns false.
        if (length > 18u)
        {
            ᝰ* header = (ᝰ*)data;
            if (*(ushort*)header == 1 || *(ushort*)header == 2)
            {
                if (*(ushort*)((byte*)header + 2) == 9)
                {
                    if (*(ushort*)((byte*)header + 4) == 0x300 || *(ushort*)((byte*)header + 4) == 0x100)
                    {
                        valid = true;
                    }
                }
            }
        }
        return valid;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ᜀ(ᜉ.at.ᜀ* flags)
    {
        int set;
        // The ᜉ.at.ᜀ helpers each test, set or clear one bit of the int at flags; this one tests
        // bit 8, which ᜂ(ᜉ.at*) checks before calling so.
        set = ((*(int*)flags & 8) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void agu(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 16;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ᜁ(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 16) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void agw(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 128;
    }

    /// <summary>
    /// The mask −257 clears only bit 256, the bit agx tests.
    /// </summary>
    internal static unsafe void ᜂ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -257;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool agx(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 256) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void ᜃ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 512;
    }

    internal static unsafe void ᜄ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 1024;
    }

    /// <summary>
    /// Consumes bits: the count at 340 drops by bits, the bit offset at 344 grows, whole bytes move
    /// into the position at 320, and only the 0–7 remainder stays. For example, offset 5 plus 12
    /// bits gives 17, so the position advances 2 bytes and the offset becomes 1.
    /// </summary>
    internal static unsafe void ᜀ(ᜉ.at* state, uint bits)
    {
        *(int*)((byte*)state + 340) = *(int*)((byte*)state + 340) - (int)bits;
        *(int*)((byte*)state + 344) = *(int*)((byte*)state + 344) + (int)bits;
        *(int*)((byte*)state + 320) = *(int*)((byte*)state + 320) + (int)((uint)*(int*)((byte*)state + 344) / 8u);
        *(int*)((byte*)state + 344) = *(int*)((byte*)state + 344) & 7;
    }

    internal static unsafe void ᜀ(ᜉ.at* state)
    {
        *(int*)((byte*)state + 1436) = 0;
    }

    internal static unsafe void ᜁ(ᜉ.at* state)
    {
        // Passes the running total at 1424 and the kind flag at 1452, which ᜌ maintains, to
        // ᜀ(state, uint, ᜉ.aq).
        ᜀ(state, (uint)*(int*)((byte*)state + 1424), (ᜉ.aq)(*(int*)((byte*)state + 1452)));
    }

    internal static unsafe void ᜂ(ᜉ.at* state)
    {
        // Increments the counter at 328; so runs once it reaches the limit at 324, and then only
        // if flag bit 8 is set.
        uint count = (uint)(*(int*)((byte*)state + 328) + 1);
        *(int*)((byte*)state + 328) = (int)count;
        if (count >= (uint)*(int*)((byte*)state + 324) && ᜀ((ᜉ.at.ᜀ*)((byte*)state + 224)))
        {
            so(state);
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ahc(ᜉ.at* state)
    {
        *(int*)((byte*)state + 316) = *(int*)((byte*)state + 316) + *(int*)((byte*)state + 336);
        *(int*)((byte*)state + 320) = *(int*)((byte*)state + 316);
        *(int*)((byte*)state + 344) = 0;
        // Before this decrement, the base at 316 advances by the stride at 336, the position at
        // 320 restarts there and the bit offset resets. The result is whether passes remain; for
        // example, 1 becomes 0 and returns false, which ends the callers' do-while loops.
        uint remaining = (uint)(*(int*)((byte*)state + 280) - 1);
        *(int*)((byte*)state + 280) = (int)remaining;
        int more = remaining != 0u ? 1 : 0;
        return more != 0;
    }

    internal static unsafe void ᜃ(ᜉ.at* state)
    {
        *(int*)((byte*)state + 280) = 1;
        // Setting 280 to 1 makes the next ahc return false. If nothing was consumed since the last
        // base reset (316 equals 320), the increment made by ᜂ(state) is undone.
        if (*(int*)((byte*)state + 328) != 0 && *(int*)((byte*)state + 316) == *(int*)((byte*)state + 320))
        {
            *(int*)((byte*)state + 328) = *(int*)((byte*)state + 328) - 1;
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ahg(ᜉ.at* state)
    {
        int set;
        set = (*((byte*)state + 252) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void ᜆ(ᜉ.at* state)
    {
        do
        {
            // When bit 256 is clear, ahk runs first. Only −3 lets the pass continue; −2 stops
            // quietly, and any other status reports 5319 and then stops.
            if (!agx((ᜉ.at.ᜀ*)((byte*)state + 224)))
            {
                int result = ahk(state);
                if (result != -3)
                {
                    if (result != -2)
                    {
                        ᜀ(5319u);
                    }
                    break;
                }
            }
            if (!ahl(state))
            {
                break;
            }
            ᜂ(state);
            *(int*)((byte*)state + 340) = *(int*)((byte*)state + 36);
            // Clearing bit 256 makes the next iteration call ahk again, unless the bit is set
            // again before then.
            ᜂ((ᜉ.at.ᜀ*)((byte*)state + 224));
            if (ahg(state)) ᜌ(state); else ᜈ(state);
        } while (ahc(state));
    }

    internal static unsafe int ᜀ(ᜉ.at* state, ᜉ.au* node)
    {
        int result = 0;
        while (true)
        {
            if (!ahl(state))
            {
                result = -2;
                break;
            }
            // One step per ahl call: when ahg is true, the walk follows the pointer at node+4,
            // otherwise it moves to the node at node+8. It stops at a node whose first int is
            // nonzero and returns that node's int at +4; if ahl fails first, −2.
            if (ahg(state)) node = (ᜉ.au*)*(int*)((byte*)node + 4); else node = (ᜉ.au*)((byte*)node + 8);
            if (*(int*)node != 0)
            {
                result = *(int*)((byte*)node + 4);
                break;
            }
        }
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool agy(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 128) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void ᜅ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 256;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool agz(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 512) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ahs(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 1024) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void ᜊ(ᜉ.at* state)
    {
        do
        {
            ᜂ(state);
            *(int*)((byte*)state + 340) = *(int*)((byte*)state + 36);
            *(int*)((byte*)state + 248) = 0;
            int result = 0;
            // Alternates ahd and ahh until either returns a negative status; all the work happens
            // in those calls.
            while ((result = ahd(state)) >= 0 && (result = ahh(state)) >= 0)
            {
            }
            // −4 and −3 move on to the next pass. −2 calls ᜃ so that ahc ends the loop. Anything
            // else reports 5319.
            if (result != -4 && result != -3)
            {
                if (result == -2)
                {
                    ᜃ(state);
                }
                else
                {
                    ᜀ(5319u);
                }
            }
        } while (ahc(state));
    }

    internal static unsafe void ᜋ(ᜉ.at* state)
    {
        int result = 0;
        uint retries = 0u;
        while (true)
        {
            // ᜂ(state) runs only on a fresh pass, not on the single retry below.
            if (retries == 0u) ᜂ(state);
            *(int*)((byte*)state + 340) = *(int*)((byte*)state + 36);
            while (true)
            {
                result = ahd(state);
                if (result < 0) break;
                result = ahh(state);
                if (result < 0) break;
            }
            if (result == -3)
            {
                // The count at 340 still equal to its reload value means no bits were used. The
                // first time this happens, the pass retries with retries set to 1. A second time,
                // or a −3 after progress, is treated as −4.
                if (*(int*)((byte*)state + 340) == *(int*)((byte*)state + 36))
                {
                    uint previous = retries;
                    retries = retries + 1u;
                    if (previous == 0u) continue;
                }
                result = -4;
            }
            if (result == -4)
            {
                // −4 ends the pass; ahc decides whether another follows, and retries is reset for
                // it.
                if (!ahc(state)) break;
                retries = 0u;
            }
            else
            {
                if (result == -2)
                {
                    ᜃ(state);
                    *(int*)((byte*)state + 280) = 0;
                    break;
                }
                // Any other negative status is reported as 5319.
                ᜀ(5319u);
            }
        }
    }

    internal static unsafe void ᜌ(ᜉ.at* state)
    {
        int result = 0;
        *(int*)((byte*)state + 1424) = 0;
        // The running total at 1424 starts at 0 and the field at 1436 is cleared before the first
        // result.
        ᜀ(state);
        while (true)
        {
            *(int*)((byte*)state + 1452) = 0;
            result = ahd(state);
            if (result < 0) break;
            // A nonzero result flushes through ᜁ(state) before adding, so ᜀ sees the previous
            // total and the current kind. For example, ahd giving 3 flushes (0, kind 0) and then
            // sets the total to 3; ahh then giving 2 flushes (3, kind 1) and sets it to 5.
            if (result != 0)
            {
                ᜁ(state);
                *(int*)((byte*)state + 1424) = *(int*)((byte*)state + 1424) + result;
            }
            *(int*)((byte*)state + 1452) = 1;
            result = ahh(state);
            if (result < 0) break;
            if (result != 0)
            {
                ᜁ(state);
                *(int*)((byte*)state + 1424) = *(int*)((byte*)state + 1424) + result;
            }
        }
        // −4 and −3 flush the final total and then call ᜉ(state); −2 calls ᜃ; anything else
        // reports 5319.
        if (result == -4 || result == -3)
        {
            ᜁ(state);
            ᜉ(state);
        }
        else if (result == -2)
        {
            ᜃ(state);
        }
        else
        {
            ᜀ(5319u);
        }
    }

    /// <summary>
    /// Clears the six consecutive ints at offsets 0x5b4 to 0x5c8.
    /// </summary>
    internal static unsafe void ᜐ(ᜉ.at* state)
    {
        *(int*)((byte*)state + 0x5b4) = 0;
        *(int*)((byte*)state + 0x5b8) = 0;
        *(int*)((byte*)state + 0x5bc) = 0;
        *(int*)((byte*)state + 0x5c0) = 0;
        *(int*)((byte*)state + 0x5c4) = 0;
        *(int*)((byte*)state + 0x5c8) = 0;
    }

    internal static unsafe void ᜆ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -3;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool aig(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 2) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ᜇ(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 4) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void aih(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 8;
    }

    /// <summary>
    /// The mask −289 clears both bit 32 and bit 256.
    /// </summary>
    internal static unsafe void ᜈ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -289;
    }

    /// <summary>
    /// Resets every flag bit at once and returns the same pointer for chaining.
    /// </summary>
    internal static unsafe ᜉ.at.ᜀ* agv(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = 0;
        return flags;
    }

    internal static unsafe ᜉ.at.ᜀ* ᜀ(ᜉ.at.ᜀ* flags, uint* source)
    {
        *(int*)flags = *(int*)source;
        return flags;
    }

    internal static unsafe void ᜂ(ᜉ.at* state, uint value)
    {
        // Reports 5309 only when value exceeds the limit at 232; a value equal to the limit
        // passes.
        if (value > (uint)*(int*)((byte*)state + 232))
        {
            ᜀ(5309u);
        }
    }

    internal static unsafe void sk(ᜉ.at* state)
    {
        ᜃ(state, (uint)*(int*)((byte*)state + 68));
    }

    internal static unsafe void sm(ᜉ.at* state)
    {
        uint errorCode = 0u;
        // su runs once, before the first ahj call.
        su(state);
        while (true)
        {
            errorCode = ahj(state);
            if (errorCode == 0u)
            {
                // Success ends the loop unless flag bit 2 is set and the field at 64 is 4; in that
                // case it is treated as error 5309 and handled below.
                if (!aig((ᜉ.at.ᜀ*)((byte*)state + 224)) || *(int*)((byte*)state + 64) != 4) break;
                errorCode = 5309u;
            }
            // An error is reported only when bit 2 is clear. Bit 2 is then cleared, sw runs, and
            // ahb(state, 0) decides whether to retry, reporting the error when it returns false.
            if (!aig((ᜉ.at.ᜀ*)((byte*)state + 224))) ᜀ(errorCode);
            ᜆ((ᜉ.at.ᜀ*)((byte*)state + 224));
            sw(state);
            if (!ahb(state, 0u)) ᜀ(errorCode);
        }

        // −1, 0, or the field at 80 equal to 1 make the field at 92 take the value at 40.
        if (*(int*)((byte*)state + 92) == -1 || *(int*)((byte*)state + 80) == 1 || *(int*)((byte*)state + 92) == 0)
        {
            *(int*)((byte*)state + 92) = *(int*)((byte*)state + 40);
        }
        sk(state);
        // When the field at 148 is 3, the ratios 108/112 and 116/120 are scaled by 254/100. For
        // example, 3780 over 100 gives 3780·254/10000 = 96. Otherwise it is plain unsigned integer
        // division.
        if (*(int*)((byte*)state + 148) == 3)
        {
            *(int*)((byte*)state + 212) = (int)((uint)(*(int*)((byte*)state + 108) * 254) / (uint)(*(int*)((byte*)state + 112) * 100));
            *(int*)((byte*)state + 216) = (int)((uint)(*(int*)((byte*)state + 116) * 254) / (uint)(*(int*)((byte*)state + 120) * 100));
        }
        else
        {
            *(int*)((byte*)state + 212) = (int)((uint)*(int*)((byte*)state + 108) / (uint)*(int*)((byte*)state + 112));
            *(int*)((byte*)state + 216) = (int)((uint)*(int*)((byte*)state + 116) / (uint)*(int*)((byte*)state + 120));
        }
        // A zero ratio, such as a numerator smaller than its denominator, falls back to 96.
        if (*(int*)((byte*)state + 212) == 0) *(int*)((byte*)state + 212) = 96;
        if (*(int*)((byte*)state + 216) == 0) *(int*)((byte*)state + 216) = 96;
    }

    internal static unsafe void sq(ᜉ.at* state)
    {
        // Copies the length stored at 268 from the buffer pointer at 240 to the position at 316,
        // then advances 316 past the copied bytes.
        ᜁ((void*)*(int*)((byte*)state + 316), (void*)*(int*)((byte*)state + 240), (uint)*(int*)((byte*)state + 268));
        *(int*)((byte*)state + 316) = *(int*)((byte*)state + 316) + *(int*)((byte*)state + 268);
    }

    internal static unsafe ᜆ.ᜯ* acq(ᜆ.ᜯ* holder, ᜰ* value)
    {
        // The old value goes to ᜀ(ᜰ*) only when it is not null and differs from the new one, so
        // storing the same pointer again does not release it.
        if (*(int*)holder != (nint)value && *(int*)holder != (nint)xn())
        {
            ᜀ((ᜰ*)*(int*)holder);
        }
        *(int*)holder = (int)value;
        return holder;
    }

    internal static unsafe ᜰ* acr(ᜆ.ᜯ* holder)
    {
        ᜰ* result;
        // Hands the stored pointer to the caller and leaves the null sentinel behind.
        ᜰ* previous = (ᜰ*)*(int*)holder;
        *(int*)holder = (int)xn();
        result = previous;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool acs(ᜆ.ᜯ* holder)
    {
        int present;
        present = (*(int*)holder != (nint)xn()) ? 1 : 0;
        bool result = present != 0;
        return result;
    }

    internal static unsafe ᜉ.at* ahf(ᜉ.at* state)
    {
        ᜉ.at* result = ahi(state);
        return result;
    }

    internal static unsafe void* aha(ᜉ.at* state, uint options)
    {
        // sl always runs. Bit 0 of options additionally frees the block through ᜁ(void*), and the
        // pointer is returned either way.
        sl(state);
        if ((options & 1u) != 0u)
        {
            ᜁ((void*)state);
        }
        return (void*)state;
    }

    internal static unsafe void ᜁ(byte** first, byte** second)
    {
        ᜀ(first, second);
    }

    internal static unsafe ᜉ.at* ahi(ᜉ.at* state)
    {
        ᜉ.at* result = state;
        return result;
    }

    internal static unsafe byte** afs(byte** value)
    {
        byte** result = value;
        return result;
    }

    internal static unsafe uint* ᜀ(uint* value)
    {
        uint* result = value;
        return result;
    }

    internal static unsafe void ᜉ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 1;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool aii(ᜉ.at.ᜀ* flags)
    {
        int set;
        set = ((*(int*)flags & 1) != 0) ? 1 : 0;
        bool result = set != 0;
        return result;
    }

    internal static unsafe void ᜊ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 2;
    }

    internal static unsafe void ᜋ(ᜉ.at.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 4;
    }

    internal static unsafe void ᜄ(ᜉ.at* state, uint value)
    {
        *(int*)((byte*)state + 236) = (int)value;
    }

    internal static unsafe void ᜅ(ᜉ.at* state, uint value)
    {
        *(int*)((byte*)state + 236) = *(int*)((byte*)state + 236) + (int)value;
    }

    internal static unsafe void aij(ᜉ.at* state, byte* buffer, uint length)
    {
        *(int*)((byte*)state + 240) = (int)buffer;
        *(int*)((byte*)state + 272) = (int)length;
        *(int*)((byte*)state + 248) = 0;
        *(sbyte*)((byte*)state + 244) = 0;
    }
}
