/*
 * Reads, tests and rewrites 32-bit flag words behind raw pointers to several nested ᜈ types, plus
 * a few fields at fixed offsets inside a ᜈ.ak block. Every accessor reinterprets the pointer as an
 * int, so each flag type is handled as one 4-byte word whatever its declared shape. Single-bit
 * helpers OR in or AND out one power of two. Grouped helpers go through HasAllBits, HasAnyBits,
 * ReplaceBits or SetMaskedBits with a mask that names a field of several bits. FindEntryIndex and
 * FillEntryInfo both treat entry indexes as 1-based, with 0 meaning no entry, and boolean results
 * are marshalled as one byte.
 */
using System.Runtime.InteropServices;

internal partial class Module1
{
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag80(ᜈ.ah* flags)
    {
        return (*(int*)flags & 128) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag100(ᜈ.ah* flags)
    {
        return (*(int*)flags & 256) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag200(ᜈ.ah* flags)
    {
        return (*(int*)flags & 512) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag400(ᜈ.ah* flags)
    {
        return (*(int*)flags & 1024) != 0;
    }

    /// <summary>
    /// Sets bit 11 (2048) and leaves every other bit as it was.
    /// </summary>
    internal static unsafe void SetFlag800(ᜈ.ah* flags)
    {
        *(int*)flags = *(int*)flags | 2048;
    }

    /// <summary>
    /// -2049 is ~2048 in two's complement, so only bit 11 is cleared.
    /// </summary>
    internal static unsafe void ClearFlag800(ᜈ.ah* flags)
    {
        *(int*)flags = *(int*)flags & -2049;
    }

    /// <summary>
    /// Passes mask 5 (bits valued 1 and 4) to ᜀ; the masks of this and the next testers name the
    /// same fields that the SetBits helpers below rewrite.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool TestMask5(ᜈ.ah* flags)
    {
        return ᜀ(flags, 5u);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool TestMaskA(ᜈ.ah* flags)
    {
        return ᜀ(flags, 10u);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool TestMask520(ᜈ.ah* flags)
    {
        // 1312 is 0x520 = 1024 + 256 + 32, one bit fewer than the 0x530 field (1328) used by
        // TestMask530, which adds 16.
        return ᜀ(flags, 1312u);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool TestMask530(ᜈ.ah* flags)
    {
        return ᜀ(flags, 1328u);
    }

    /// <summary>
    /// Unlike the SetBits530 helpers, value is ANDed with the mask first, so any bits of value
    /// outside 1024, 256, 32 and 16 are dropped.
    /// </summary>
    internal static unsafe void SetMask530(ᜈ.ah* flags, uint value)
    {
        SetMaskedBits(flags, 1328u, value);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool TestMask2C0(ᜈ.ah* flags)
    {
        return ᜀ(flags, 704u);
    }

    /// <summary>
    /// 4095 keeps bits 0 to 11 and zeroes bits 12 to 31; for example 0x1234 becomes 0x234.
    /// </summary>
    internal static unsafe void KeepLowBits(ᜈ.ah* flags)
    {
        *(int*)flags = *(int*)flags & 4095;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool TestMask30(ᜈ.ah* flags)
    {
        return ᜀ(flags, 48u);
    }

    /// <summary>
    /// Clears the 5 field (bits valued 1 and 4) and then sets only 1, so afterward bit 0 is set and
    /// bit 2 is clear whatever they held before.
    /// </summary>
    internal static unsafe void SetBits5To1(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 5u, 1u);
    }

    internal static unsafe void SetBits5To4(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 5u, 4u);
    }

    /// <summary>
    /// Mask 10 covers the bits valued 2 and 8; this helper and the next each leave exactly one of
    /// them set.
    /// </summary>
    internal static unsafe void SetBitsATo8(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 10u, 8u);
    }

    internal static unsafe void SetBitsATo2(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 10u, 2u);
    }

    /// <summary>
    /// The 0x530 field holds 16, 32, 256 and 1024, and each of the four SetBits530 helpers leaves
    /// exactly one of them set; a word of 0x530 becomes 0x010 here.
    /// </summary>
    internal static unsafe void SetBits530To10(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 1328u, 16u);
    }

    internal static unsafe void SetBits530To20(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 1328u, 32u);
    }

    internal static unsafe void SetBits530To100(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 1328u, 256u);
    }

    internal static unsafe void SetBits530To400(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 1328u, 1024u);
    }

    /// <summary>
    /// The 0x2C0 field (704) holds 64, 128 and 512; each helper in this group leaves just one of
    /// them set.
    /// </summary>
    internal static unsafe void SetBits2C0To40(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 704u, 64u);
    }

    internal static unsafe void SetBits2C0To80(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 704u, 128u);
    }

    internal static unsafe void SetBits2C0To200(ᜈ.ah* flags)
    {
        ReplaceBits(flags, 704u, 512u);
    }

    /// <summary>
    /// 72 is 64 + 8, so bits 6 and 3 must both be set; either one alone gives false.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasBits48(ᜈ.ah* flags)
    {
        return HasAllBits(flags, 72u);
    }

    /// <summary>
    /// Copies the whole word from other and returns flags, so the call can be used as an expression
    /// the way an assignment can.
    /// </summary>
    internal static unsafe ᜈ.ah* Assign(ᜈ.ah* flags, ᜈ.ah* other)
    {
        *(int*)flags = *(int*)other;
        return flags;
    }

    internal static unsafe ᜈ.ah* AssignValue(ᜈ.ah* flags, uint* value)
    {
        *(int*)flags = *(int*)value;
        return flags;
    }

    /// <summary>
    /// Returns the bits that differ between the two words; 0 means they are equal.
    /// </summary>
    internal static unsafe uint Xor(ᜈ.ah* flags, ᜈ.ah* other)
    {
        return (uint)(*(int*)flags ^ *(int*)other);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool EqualsValue(ᜈ.ah* flags, uint* value)
    {
        return *(int*)flags == *(int*)value;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NotEquals(ᜈ.ah* flags, ᜈ.ah* other)
    {
        return *(int*)flags != *(int*)other;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NotEqualsValue(ᜈ.ah* flags, uint* value)
    {
        return *(int*)flags != *(int*)value;
    }

    internal static unsafe uint GetValue(ᜈ.ah* flags)
    {
        return (uint)(*(int*)flags);
    }

    /// <summary>
    /// With mask 0 the test is always true, since x &amp; 0 equals 0.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasAllBits(ᜈ.ah* flags, uint mask)
    {
        return (*(int*)flags & (int)mask) == (int)mask;
    }

    /// <summary>
    /// The field is cleared and value is ORed in as given, with no masking; each shown caller
    /// passes a value lying inside the mask, and SetMaskedBits is the variant that trims value to
    /// the mask.
    /// </summary>
    internal static unsafe void ReplaceBits(ᜈ.ah* flags, uint mask, uint value)
    {
        *(int*)flags = *(int*)flags & ~(int)mask | (int)value;
    }

    internal static unsafe void SetMaskedBits(ᜈ.ah* flags, uint mask, uint value)
    {
        *(int*)flags = *(int*)flags & ~(int)mask | (int)(value & mask);
    }

    /// <summary>
    /// Sets bit 1 (value 2) when enable is true and clears it otherwise; -3 is ~2.
    /// </summary>
    internal static unsafe void SetFlag2(ᜈ.aj.ᜀ* flags, [MarshalAs(UnmanagedType.U1)] bool enable)
    {
        if (enable)
        {
            *(int*)flags = *(int*)flags | 2;
        }
        else
        {
            *(int*)flags = *(int*)flags & -3;
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ᜈ.aj.ᜀ* flags)
    {
        return (*(int*)flags & 4) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag8(ᜈ.aj.ᜀ* flags)
    {
        return (*(int*)flags & 8) != 0;
    }

    internal static unsafe void SetFlag20(ᜈ.aj.ᜀ* flags, [MarshalAs(UnmanagedType.U1)] bool enable)
    {
        if (enable)
        {
            *(int*)flags = *(int*)flags | 32;
        }
        else
        {
            *(int*)flags = *(int*)flags & -33;
        }
    }

    internal static unsafe void SetFlag100(ᜈ.aj.ᜀ* flags, [MarshalAs(UnmanagedType.U1)] bool enable)
    {
        if (enable)
        {
            *(int*)flags = *(int*)flags | 256;
        }
        else
        {
            *(int*)flags = *(int*)flags & -257;
        }
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasBits9(ᜈ.aj.ᜀ* flags)
    {
        // 9 is 8 + 1, so bits 0 and 3 must both be set.
        return HasAllBits(flags, 9u);
    }

    /// <summary>
    /// Gives the same result as HasBits9, which it forwards to.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool IsBits9Set(ᜈ.aj.ᜀ* flags)
    {
        return HasBits9(flags);
    }

    /// <summary>
    /// Returns the bits set in both words.
    /// </summary>
    internal static unsafe uint And(ᜈ.aj.ᜀ* flags, ᜈ.aj.ᜀ* other)
    {
        return (uint)(*(int*)flags & *(int*)other);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool EqualsValue(ᜈ.aj.ᜀ* flags, uint* value)
    {
        return *(int*)flags == *(int*)value;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasAllBits(ᜈ.aj.ᜀ* flags, uint mask)
    {
        return (*(int*)flags & (int)mask) == (int)mask;
    }

    internal static unsafe void SetFlag1(ᜈ.aj.ᜁ* flags)
    {
        *(int*)flags = *(int*)flags | 1;
    }

    /// <summary>
    /// -2 is ~1, so only bit 0 is cleared.
    /// </summary>
    internal static unsafe void ClearFlag1(ᜈ.aj.ᜁ* flags)
    {
        *(int*)flags = *(int*)flags & -2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᜈ.aj.ᜁ* flags)
    {
        return (*(int*)flags & 1) != 0;
    }

    /// <summary>
    /// Overwrites the whole word with 2, so bit 1 ends set and every other bit, bit 0 included,
    /// ends clear.
    /// </summary>
    internal static unsafe void ResetTo2(ᜈ.aj.ᜁ* flags)
    {
        *(int*)flags = 2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ᜈ.aj.ᜁ* flags)
    {
        return (*(int*)flags & 2) != 0;
    }

    internal static unsafe void ClearFlag4(ᜈ.aj.ᜁ* flags)
    {
        *(int*)flags = *(int*)flags & -5;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ᜈ.aj.ᜁ* flags)
    {
        return (*(int*)flags & 4) != 0;
    }

    /// <summary>
    /// 6 is 2 + 4, so after this call HasFlag2 and HasFlag4 are true and HasFlag1 is false.
    /// </summary>
    internal static unsafe void ResetTo6(ᜈ.aj.ᜁ* flags)
    {
        *(int*)flags = 6;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NotEqualsValue(ᜈ.aj.ᜁ* flags, uint* value)
    {
        return *(int*)flags != *(int*)value;
    }

    internal static unsafe void ClearFlag1(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᜈ.ak.ᜀ* flags)
    {
        return (*(int*)flags & 1) != 0;
    }

    internal static unsafe void SetFlag2(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 2;
    }

    internal static unsafe void ClearFlag2(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -3;
    }

    internal static unsafe void SetFlag8(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 8;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag8(ᜈ.ak.ᜀ* flags)
    {
        return (*(int*)flags & 8) != 0;
    }

    internal static unsafe void SetFlag20(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 32;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag20(ᜈ.ak.ᜀ* flags)
    {
        return (*(int*)flags & 32) != 0;
    }

    internal static unsafe void ClearFlag40(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -65;
    }

    /// <summary>
    /// Unlike the overload below, which only sets bit 11 (2048), this one clears that bit when
    /// enable is false.
    /// </summary>
    internal static unsafe void SetFlag800(ᜈ.ak.ᜀ* flags, [MarshalAs(UnmanagedType.U1)] bool enable)
    {
        if (enable)
        {
            *(int*)flags = *(int*)flags | 2048;
        }
        else
        {
            *(int*)flags = *(int*)flags & -2049;
        }
    }

    internal static unsafe void SetFlag800(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 2048;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag800(ᜈ.ak.ᜀ* flags)
    {
        return (*(int*)flags & 2048) != 0;
    }

    internal static unsafe void SetFlag1000(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 4096;
    }

    internal static unsafe void ClearFlag1000(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -4097;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag1000(ᜈ.ak.ᜀ* flags)
    {
        return (*(int*)flags & 4096) != 0;
    }

    internal static unsafe void SetFlag2000(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 8192;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag2000(ᜈ.ak.ᜀ* flags)
    {
        return (*(int*)flags & 8192) != 0;
    }

    internal static unsafe void SetFlag4000(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 16384;
    }

    internal static unsafe void ClearFlag4000(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -16385;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag4000(ᜈ.ak.ᜀ* flags)
    {
        return (*(int*)flags & 16384) != 0;
    }

    /// <summary>
    /// -57 is ~56, and 56 is 8 + 16 + 32, so bits 3, 4 and 5 are cleared together.
    /// </summary>
    internal static unsafe void ClearFlags38(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -57;
    }

    /// <summary>
    /// -24577 is ~24576 = 8192 + 16384, clearing in one step the bits that SetFlag2000 and
    /// SetFlag4000 set.
    /// </summary>
    internal static unsafe void ClearFlags6000(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -24577;
    }

    /// <summary>
    /// With a one-bit mask, "any" and "all" agree, so this is the same as testing bit 1.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasAnyFlag2(ᜈ.ak.ᜀ* flags)
    {
        return HasAnyBits(flags, 2u);
    }

    /// <summary>
    /// -4 is ~3, clearing bit 0 and bit 1 (values 1 and 2).
    /// </summary>
    internal static unsafe void ClearFlags3(ᜈ.ak.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -4;
    }

    internal static unsafe void ResetLowFlags(ᜈ.ak.ᜀ* flags)
    {
        ClearFlags3(flags);
    }

    /// <summary>
    /// 6208 is 0x1840 = 4096 + 2048 + 64; the call clears bits 12 and 11 and leaves only 64 set in
    /// that field, so HasFlag1000 and HasFlag800 read false afterward.
    /// </summary>
    internal static unsafe void SetBits1840To40(ᜈ.ak.ᜀ* flags)
    {
        ReplaceBits(flags, 6208u, 64u);
    }

    /// <summary>
    /// Unlike HasAllBits, one matching bit is enough, and mask 0 always yields false.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasAnyBits(ᜈ.ak.ᜀ* flags, uint mask)
    {
        return (*(int*)flags & (int)mask) != 0;
    }

    internal static unsafe void ReplaceBits(ᜈ.ak.ᜀ* flags, uint mask, uint value)
    {
        *(int*)flags = *(int*)flags & ~(int)mask | (int)value;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᜈ.ak.ᜁ* flags)
    {
        return (*(int*)flags & 1) != 0;
    }

    internal static unsafe void ClearFlag2(ᜈ.ak.ᜁ* flags)
    {
        *(int*)flags = *(int*)flags & -3;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ᜈ.ak.ᜁ* flags)
    {
        return (*(int*)flags & 2) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ᜈ.ak.ᜁ* flags)
    {
        return (*(int*)flags & 4) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag10(ᜈ.ak.ᜁ* flags)
    {
        return (*(int*)flags & 16) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag20(ᜈ.ak.ᜁ* flags)
    {
        return (*(int*)flags & 32) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag40(ᜈ.ak.ᜁ* flags)
    {
        return (*(int*)flags & 64) != 0;
    }

    /// <summary>
    /// -8065 is ~8064, and 8064 is 0x1F80, bits 7 to 12, so bits 0 to 6 and 13 upward are kept.
    /// </summary>
    internal static unsafe void ClearFlags1F80(ᜈ.ak.ᜁ* flags)
    {
        *(int*)flags = *(int*)flags & -8065;
    }

    /// <summary>
    /// 16383 is 0x3FFF, which sets bits 0 to 13 at once; that range covers bits 7 to 12, the ones
    /// ClearFlags1F80 clears.
    /// </summary>
    internal static unsafe void SetFlags3FFF(ᜈ.ak.ᜁ* flags)
    {
        *(int*)flags = *(int*)flags | 16383;
    }

    internal static unsafe ᜈ.ak.ᜁ* AssignValue(ᜈ.ak.ᜁ* flags, uint value)
    {
        *(int*)flags = (int)value;
        return flags;
    }

    internal static unsafe uint And(ᜈ.ak.ᜁ* flags, ᜈ.ak.ᜁ* other)
    {
        return (uint)(*(int*)flags & *(int*)other);
    }

    internal static unsafe uint Or(ᜈ.ak.ᜁ* flags, uint* value)
    {
        return (uint)(*(int*)flags | *(int*)value);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool EqualsValue(ᜈ.ak.ᜁ* flags, uint* value)
    {
        return *(int*)flags == *(int*)value;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NotEqualsValue(ᜈ.ak.ᜁ* flags, uint* value)
    {
        return *(int*)flags != *(int*)value;
    }

    /// <summary>
    /// Keeps only the bits set in both the word and the mask; mask 0 zeroes the word.
    /// </summary>
    internal static unsafe void MaskWith(ᜈ.ak.ᜁ* flags, uint mask)
    {
        *(int*)flags = *(int*)flags & (int)mask;
    }

    /// <summary>
    /// Reads an int at byte offset 2224 + (index + 32) * 4, so index 0 reads offset 2352. Because
    /// the sum is unsigned, index values -1 down to -32 passed as uint wrap to offsets 2348 down to
    /// 2224.
    /// </summary>
    internal static unsafe uint GetSlotValue(ᜈ.ak* state, uint index)
    {
        return (uint)(*(int*)((nint)state + 2224 + (int)((index + 32u) * 4u)));
    }

    /// <summary>
    /// Writes the same slot that GetSlotValue reads for the same index.
    /// </summary>
    internal static unsafe void SetSlotValue(ᜈ.ak* state, uint index, uint value)
    {
        *(int*)((nint)state + 2224 + (int)((index + 32u) * 4u)) = (int)value;
    }

    /// <summary>
    /// Byte flags sit at 2416 + index + 32, one byte per index, so index 0 reads offset 2448.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool IsSlotFlagSet(ᜈ.ak* state, uint index)
    {
        return *(byte*)((nint)state + 2416 + (int)(index + 32u)) != 0;
    }

    /// <summary>
    /// Bit 0 of the flag word at offset 2036 is cleared before aez runs, so aez already sees it
    /// clear.
    /// </summary>
    internal static unsafe void ClearStateAndRelease(ᜈ.ak* state)
    {
        ClearFlag1((ᜈ.ak.ᜀ*)((nint)state + 2036));
        aez(state);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᜈ.ak.ᜃ* flags)
    {
        return (*(int*)flags & 1) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ᜈ.ak.ᜃ* flags)
    {
        return (*(int*)flags & 2) != 0;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag4(ᜈ.ak.ᜃ* flags)
    {
        return (*(int*)flags & 4) != 0;
    }

    internal static unsafe ᜈ.ak.ᜃ* AssignValue(ᜈ.ak.ᜃ* flags, uint value)
    {
        *(int*)flags = (int)value;
        return flags;
    }

    /// <summary>
    /// aar runs on the flag word at offset 2036 first, then ᜂ receives state and enable.
    /// </summary>
    internal static unsafe void ResetAndApply(ᜈ.ak* state, [MarshalAs(UnmanagedType.U1)] bool enable)
    {
        aar((ᜈ.ak.ᜀ*)((nint)state + 2036));
        ᜂ(state, enable);
    }

    /// <summary>
    /// Forwards 0 as the uint argument of ᜀ.
    /// </summary>
    internal static unsafe void ResetToZero(ᜈ.ak* state)
    {
        ᜀ(state, 0u);
    }

    /// <summary>
    /// Takes a state pointer and does nothing with it.
    /// </summary>
    internal static unsafe void Ignore(ᜈ.ak* state)
    {
    }

    /// <summary>
    /// Calls ᜀ only when value differs from the int at offset 4, passing packed split into its high
    /// and low 16-bit halves; for example, packed 0x00030005 gives 3 and 5.
    /// </summary>
    internal static unsafe void UpdateIfChanged(ᜈ.ak* state, uint packed, int value)
    {
        if (value != *(int*)((nint)state + 4))
        {
            ᜀ(state, value, (uint)(ushort)(packed >> 16 & 65535u), (uint)(ushort)(packed & 65535u));
        }
    }

    /// <summary>
    /// The ᜈ.ah flag word lives at offset 2032, directly before the ᜈ.ak.ᜀ word at 2036.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasStateBits48(ᜈ.ak* state)
    {
        return HasBits48((ᜈ.ah*)((nint)state + 2032));
    }

    /// <summary>
    /// Pre-increments and returns the new value; in an unchecked context int.MaxValue wraps to
    /// int.MinValue.
    /// </summary>
    internal static unsafe ᜈ.ak.ᜂ Increment(ᜈ.ak.ᜂ* counter)
    {
        *(int*)counter = *(int*)counter + 1;
        return (ᜈ.ak.ᜂ)(*(int*)counter);
    }

    /// <summary>
    /// Passes index 0 to ayu.
    /// </summary>
    internal static unsafe ᜈ.ak* GetFirst(ᜌ* list)
    {
        return ayu(list, 0);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag1(ᜈ.at* flags)
    {
        return (*(int*)flags & 1) != 0;
    }

    internal static unsafe void SetFlag2(ᜈ.at* flags)
    {
        *(int*)flags = *(int*)flags | 2;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ᜈ.at* flags)
    {
        return (*(int*)flags & 2) != 0;
    }

    internal static unsafe void SetFlag4(ᜈ.at* flags)
    {
        *(int*)flags = *(int*)flags | 4;
    }

    /// <summary>
    /// 7 sets bits 0, 1 and 2 at once, the same as SetFlag2 and SetFlag4 plus bit 0.
    /// </summary>
    internal static unsafe void SetFlags7(ᜈ.at* flags)
    {
        *(int*)flags = *(int*)flags | 7;
    }

    internal static unsafe ᜈ.at* AssignValue(ᜈ.at* flags, uint value)
    {
        *(int*)flags = (int)value;
        return flags;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NotEqualsValue(ᜈ.at* flags, uint* value)
    {
        return *(int*)flags != *(int*)value;
    }

    /// <summary>
    /// Returns a 1-based position, or 0 when nothing matches. The key's first int must lie in the
    /// half-open range from the int at 2096 up to, but not including, the int at 2100; otherwise
    /// the table is not searched.
    /// </summary>
    internal static unsafe uint FindEntryIndex(ᜈ.ak* state, ᜊ* key)
    {
        uint index = 0u;
        if (*(int*)key >= *(int*)((nint)state + 2096) && *(int*)key < *(int*)((nint)state + 2100))
        {
            // The count at 2116 is read on each pass and cast to uint. Entries start at the
            // address held at 2120 and lie 72 bytes apart, and ᜀ is called with the key and the
            // address 28 bytes into each entry.
            for (uint i = 0u; i < (uint)(*(int*)((nint)state + 2116)); i++)
            {
                if (ᜀ(key, *(int*)((nint)state + 2120) + (int)(i * 72u) + 28))
                {
                    // The first match wins; a match at i = 2 returns 3, which keeps 0 free to mean
                    // not found.
                    index = i + 1u;
                    break;
                }
            }
        }
        return index;
    }

    /// <summary>
    /// Returns the same kind of 1-based index, and writes into info only when that index is
    /// nonzero.
    /// </summary>
    internal static unsafe uint FillEntryInfo(ᜈ.ak* state, ᝨ* info)
    {
        uint index = 0u;
        // When ᜀ(info, 16u) returns true, abr is not called and 0 is returned with info unchanged.
        if (!ᜀ((void*)info, 16u))
        {
            index = abr(state, *(int*)info);
            if (index != 0u)
            {
                // index - 1 turns the 1-based index into a position in the 72-byte table at 2120.
                // Entry offsets 20 and 24 are then copied to info offsets 4 and 12. Info offset 8
                // takes entry offset 12 only when the entry's first int is at least 100, and is 0
                // otherwise.
                ᜈ.aj* entry = (ᜈ.aj*)(*(int*)((nint)state + 2120) + (int)((index - 1u) * 72u));
                *(int*)((nint)info + 4) = *(int*)((nint)entry + 20);
                *(int*)((nint)info + 12) = *(int*)((nint)entry + 24);
                *(int*)((nint)info + 8) = *(int*)entry >= 100 ? *(int*)((nint)entry + 12) : 0;
                // When ᜄ returns true for the flag word at entry offset 4, bit 15 (32768) is ORed
                // into info offset 8, even if that field was set to 0 just above.
                if (ᜄ((ᜈ.aj.ᜀ*)((nint)entry + 4)))
                {
                    *(int*)((nint)info + 8) = *(int*)((nint)info + 8) | 32768;
                }
            }
        }
        return index;
    }
}
