/*
 * Recognises image data by its leading bytes and keeps a format code on a codec structure,
 * alongside small accessors for native structures reached at fixed byte offsets. DetectFormat runs
 * the signature probes in a fixed order and MatchesFormat checks one given code, both using the
 * numbering documented on DetectFormat; SetFormat then decides the codec's ints at offsets 540 and
 * 112, and RefreshFormat replays it from offset 540. The WIC and COM holder helpers share one
 * pattern: Init zeroes a 4-byte slot, the Address form empties it before handing it out for an out
 * parameter, and the Checked form calls wo when the slot is empty. Lock and Unlock are paired
 * through bit 16 of the flag word at offset 44 of an image, so Unlock acts only after a Lock that
 * found a buffer. Other helpers set variant values by type tag, test and change single bits, and
 * turn HRESULT values into codes passed to ᜀ.
 */
using System;
using System.Runtime.InteropServices;
using tc.solvavan;

internal partial class Module1 {
    /// <summary>
    /// Only the three ints at offsets 180, 184 and 188 are written; every other field of the ᜌ.ឤ
    /// block keeps its previous contents, so the caller must have set up the rest.
    /// </summary>
    internal unsafe static void InitializeDefaults(ᜌ.ឤ* settings) {
        *(int*)((long)(nint)settings + (long)(nuint)180) = 0;
        *(int*)((long)(nint)settings + (long)(nuint)184) = 0;
        *(int*)((long)(nint)settings + (long)(nuint)188) = 100;
    }

    /// <summary>
    /// Copies the four ints at offsets 4, 8, 12 and 16; bytes 0 to 3 are not copied, so the target
    /// keeps its own first field. The target pointer is returned so calls can be chained.
    /// </summary>
    internal unsafe static ExtendedDataItem* CopyExtendedDataItem(ExtendedDataItem* target, ExtendedDataItem* source) {
        *(int*)((long)(nint)target + 4) = *(int*)((long)(nint)source + 4);
        *(int*)((long)(nint)target + 8) = *(int*)((long)(nint)source + 8);
        *(int*)((long)(nint)target + 12) = *(int*)((long)(nint)source + 12);
        *(int*)((long)(nint)target + 16) = *(int*)((long)(nint)source + 16);
        ExtendedDataItem* result = target;
        return result;
    }

    /// <summary>
    /// The handle comes from offset 4 of the thread record through GetHandle, the same slot
    /// WaitForThread reads, and is passed to afi.
    /// </summary>
    internal unsafe static void ProcessThreadHandle(Win32Thread* thread) {
        afi(GetHandle(((ᜆ.ᠮ*)((long)(nint)thread + 4))));
    }

    /// <summary>
    /// Both CleanupWorker overloads reinterpret the worker as a Win32Thread and pass it to ᜁ, so
    /// both worker layouts must start the same way a Win32Thread does.
    /// </summary>
    internal unsafe static void CleanupWorker(ᜌ.ᠬ* worker) {
        ᜁ(((Win32Thread*)worker));
    }

    internal unsafe static void CleanupWorker(ᜌ.ᠭ* worker) {
        ᜁ(((Win32Thread*)worker));
    }

    /// <summary>
    /// The handle is kept as a 4-byte int in the first bytes of the holder and widened to a pointer
    /// here.
    /// </summary>
    internal unsafe static void* GetHandle(ᜆ.ᠮ* holder) {
        void* handle = (void*)*(int*)holder;
        return handle;
    }

    /// <summary>
    /// Needs more than two bytes and compares bytes 0 and 1 with fixed values; a buffer of exactly
    /// 2 bytes is rejected even if both bytes match, and nothing is read when the length check
    /// fails.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsBmp(void* data, uint length) {
        int match;
        if (((length > 2u) && (*((byte*)((long)data + (long)(nuint)(nint)0)) == 66)) && (*((byte*)((long)data + 1L)) == 77)) {
            match = 1;
        } else {
            match = 0;
        }
        bool result = match != 0;
        return result;
    }

    /// <summary>
    /// Needs more than four bytes and compares bytes 0 to 3 with fixed values, so a buffer of
    /// exactly 4 bytes is rejected.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsGif(void* data, uint length) {
        int match;
        if (length > 4u && *(byte*)((long)data + (long)(nuint)(nint)1 * 0) == 71 && *((byte*)((long)data + 1L)) == 73 && *((byte*)((long)data + (long)(nuint)(nint)1 * 2)) == 70 && *((byte*)((long)data + (long)(nuint)(nint)1 * 3)) == 56) {
            match = 1;
        } else {
            match = 0;
        }
        bool result = match != 0;
        return result;
    }

    /// <summary>
    /// Needs more than three bytes; bytes 0 and 2 are compared with the same value and byte 1 with
    /// another.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsJpeg(void* data, uint length) {
        int match;
        if (length > 3u && *(byte*)((long)data + (long)(nuint)(nint)1*0) == 255 && *((byte*)((long)data + 1L)) == 216 && *((byte*)((long)data + (long)(nuint)(nint)1 * 2)) == 255) {
            match = 1;
        } else {
            match = 0;
        }
        bool result = match != 0;
        return result;
    }

    /// <summary>
    /// The first eight bytes are read as one long and compared with a single constant, so the match
    /// depends on the platform's byte order; the length of at least 8 keeps that read inside the
    /// buffer.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsPng(void* data, uint length) {
        int match;
        if (length >= 8u && *(long*)data == 727905341920923785L) {
            match = 1;
        } else {
            match = 0;
        }
        bool result = match != 0;
        return result;
    }

    /// <summary>
    /// Needs more than 8 bytes; the first four bytes, read as one int, must equal one of two
    /// accepted values.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsTiff(void* data, uint length) {
        int match = 0;
        if (length > 8u) {
            if (*(int*)data == 2771273 || *(int*)data == 704662861) {
                match = 1;
            }
        }
        bool result = match != 0;
        return result;
    }

    internal unsafe static void ReleaseEntry(ᜫ* entry) {
        abo(entry);
    }

    /// <summary>
    /// Accepts the data if either check passes: the three-argument ᜀ with the strict flag runs
    /// first, and the two-argument ᜀ runs only when that fails, so strict mode can still accept
    /// data the second check likes.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsMetafile(byte* data, uint length, [MarshalAsAttribute(UnmanagedType.U1)] bool strict) {
        int match;
        if (!ᜀ(data, length, strict) && !ᜀ(data, length)) {
            match = 0;
        } else {
            match = 1;
        }
        bool result = match != 0;
        return result;
    }

    /// <summary>
    /// The lock flag is the bit with value 16 in the flag word; ClearLockFlag masks with -17, which
    /// is every bit except 16.
    /// </summary>
    internal unsafe static void SetLockFlag(ᜌ.ឝ.ᜀ* flags) {
        *(int*)flags = *(int*)flags | 16;
    }

    internal unsafe static void ClearLockFlag(ᜌ.ឝ.ᜀ* flags) {
        *(int*)flags = (*(int*)flags & -17);
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsLockFlagSet(ᜌ.ឝ.ᜀ* flags) {
        int isSet;
        if ((*(int*)flags & 16) != 0) {
            isSet = 1;
        } else {
            isSet = 0;
        }
        bool result = isSet != 0;
        return result;
    }

    /// <summary>
    /// The first int of the image is the ᜫ buffer pointer; Lock and Unlock treat zero there as
    /// having no buffer.
    /// </summary>
    internal unsafe static ᜫ* GetBuffer(ᜌ.ឝ* image) {
        ᜫ* buffer = (ᜫ*)*(int*)image;
        return buffer;
    }

    /// <summary>
    /// Left sits at offset 12 and top at offset 16; GetWidth and GetHeight subtract these from the
    /// ints at offsets 20 and 24.
    /// </summary>
    internal unsafe static int GetLeft(ᜌ.ឝ* image) {
        int left = *(int*)((long)(nint)image + 12);
        return left;
    }

    internal unsafe static int GetTop(ᜌ.ឝ* image) {
        int top = *(int*)((long)(nint)image + 16);
        return top;
    }

    internal unsafe static int GetWidth(ᜌ.ឝ* image) {
        // Width is the int at offset 20 minus the left edge; for example left 10 and offset 20
        // holding 50 gives 40.
        int width = *(int*)((long)(nint)image + 20) - *(int*)((long)(nint)image + 12);
        return width;
    }

    internal unsafe static int GetHeight(ᜌ.ឝ* image) {
        int height = *(int*)((long)(nint)image + 24) - *(int*)((long)(nint)image + 16);
        return height;
    }

    /// <summary>
    /// With no buffer, neither axz is called nor the flag set, which is what keeps a later Unlock
    /// from calling ᜃ.
    /// </summary>
    internal unsafe static void Lock(ᜌ.ឝ* image) {
        if (*(int*)image != 0) {
            axz(*(int*)image);
            SetLockFlag(((ᜌ.ឝ.ᜀ*)((long)(nint)image + 44)));
        }
    }

    /// <summary>
    /// ᜃ is called only when a buffer exists and the lock flag is set, and the flag is cleared
    /// first, so a second Unlock or an Unlock without a matching Lock does nothing.
    /// </summary>
    internal unsafe static void Unlock(ᜌ.ឝ* image) {
        if (*(int*)image != 0 && IsLockFlagSet(((ᜌ.ឝ.ᜀ*)((long)(nint)image + 44)))) {
            ClearLockFlag(((ᜌ.ឝ.ᜀ*)((long)(nint)image + 44)));
            ᜃ(*(int*)image, -1);
        }
    }

    /// <summary>
    /// The codec flag word is tested bit by bit: 16384 is bit 14, 65536 bit 16, 2097152 bit 21 and
    /// 4194304 bit 22.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsBit14Set(ᜌ.ឧ.ᜄ* flags) {
        int isSet;
        if ((*(int*)flags & 16384) != 0) {
            isSet = 1;
        } else {
            isSet = 0;
        }
        bool result = isSet != 0;
        return result;
    }

    internal unsafe static void SetBit16(ᜌ.ឧ.ᜄ* flags) {
        *(int*)flags = *(int*)flags | 65536;
    }

    /// <summary>
    /// The mask -65537 is every bit except 65536, so only bit 16 is cleared.
    /// </summary>
    internal unsafe static void ClearBit16(ᜌ.ឧ.ᜄ* flags) {
        *(int*)flags = (*(int*)flags & -65537);
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsBit16Set(ᜌ.ឧ.ᜄ* flags) {
        int isSet;
        if ((*(int*)flags & 65536) != 0) {
            isSet = 1;
        } else {
            isSet = 0;
        }
        bool result = isSet != 0;
        return result;
    }

    /// <summary>
    /// The mask -2097153 keeps every bit except 2097152.
    /// </summary>
    internal unsafe static void ClearBit21(ᜌ.ឧ.ᜄ* flags) {
        *(int*)flags = (*(int*)flags & -2097153);
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsBit21Set(ᜌ.ឧ.ᜄ* flags) {
        int isSet;
        if ((*(int*)flags & 2097152) != 0) {
            isSet = 1;
        } else {
            isSet = 0;
        }
        bool result = isSet != 0;
        return result;
    }

    internal unsafe static void SetBit22(ᜌ.ឧ.ᜄ* flags) {
        *(int*)flags = *(int*)flags | 4194304;
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsBit22Set(ᜌ.ឧ.ᜄ* flags) {
        int isSet;
        if ((*(int*)flags & 4194304) != 0) {
            isSet = 1;
        } else {
            isSet = 0;
        }
        bool result = isSet != 0;
        return result;
    }

    /// <summary>
    /// Forwards to the eight-argument ᜀ with the int at codec offset 424 as the sixth argument plus
    /// 0 and false; the status pointer and the resulting ᜰ pointer pass through unchanged.
    /// </summary>
    internal unsafe static ᜰ* Load(ᜌ.ឧ* codec, void* data, int size, ab* options, int* status) {
        ᜰ* image = ᜀ(codec, data, size, options, status, *(int*)((long)(nint)codec + (long)(nuint)424), 0, false);
        return image;
    }

    /// <summary>
    /// Re-applies the format code already stored at offset 540, so SetFormat recomputes offsets 540
    /// and 112 and reruns its final step for that code.
    /// </summary>
    internal unsafe static void RefreshFormat(ᜌ.ឧ* codec) {
        SetFormat(codec, *(int*)((long)(nint)codec + 540));
    }

    /// <summary>
    /// Codes are BMP 1, TIFF 2, metafile 3, PNG 4, JPEG 5, GIF 6, enhanced metafile 7, and 0 for unknown. TIFF is
    /// tested last, and only when ᜁ also finds nothing, so a match from ᜁ takes priority over the
    /// TIFF signature.
    /// </summary>
    internal unsafe static int DetectFormat(byte* data, uint length, ᜌ.ល* info) {
        // Probe order is BMP, GIF, JPEG, PNG, enhanced metafile, then metafile without strict
        // mode; the first match wins.
        int format = 0;
        if (IsBmp(data, length)) {
            format = 1;
        } else if (IsGif(data, length)) {
            format = 6;
        } else if (IsJpeg(data, length)) {
            format = 5;
        } else if (IsPng(data, length)) {
            format = 4;
        } else if (IsEnhancedMetafileHeader(data, length)) {
            format = 7;
        } else if (IsMetafile(data, length, false)) {
            format = 3;
        }
        // With no signature match, ᜁ receives the data and info and its nonzero result is used as
        // is; the TIFF test runs only if ᜁ also returns 0.
        if (format == 0) {
            format = ᜁ(data, length, info);
            if (format == 0 && IsTiff(data, length)) {
                format = 2;
            }
        } else if (info != null) {
            // Only a signature match fills info here; on the ᜁ path, including a TIFF result found
            // at the end, info is handed to ᜁ and this call is skipped.
            ᜀ(format, info);
        }
        int result = format;
        return result;
    }

    /// <summary>
    /// Uses the DetectFormat numbering, shifted by one for the switch: format 4 becomes case 3 and
    /// runs IsPng. Code 0 and any value above 7 hit no case and return true because match starts as
    /// true.
    /// </summary>
    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool MatchesFormat(int format, byte* data, uint length) {
        bool match = true;
        switch (format - 1) {
            case 0:
                match = IsBmp(data, length);
                break;
            case 1:
                match = IsTiff(data, length);
                break;
            case 2:
                match = IsMetafile(data, length, false);
                break;
            case 3:
                match = IsPng(data, length);
                break;
            case 4:
                match = IsJpeg(data, length);
                break;
            case 5:
                match = IsGif(data, length);
                break;
            case 6:
                match = IsEnhancedMetafileHeader(data, length);
                break;
        }
        bool result = match;
        return result;
    }

    /// <summary>
    /// The int at offset 540 holds the current format and the int at 112 a second format value; the
    /// buffer at offset 104 and the info block at 136 steer and receive the result.
    /// </summary>
    internal unsafe static void SetFormat(ᜌ.ឧ* codec, int format) {
        switch (format) {
            // Format 0: if ᜁ rejects the codec, both ints and the akc setting go to 0 and ᜂ runs
            // on the info block at 136.
            case 0: {
                    if (!ᜁ(codec)) {
                        *(int*)((long)(nint)codec + (long)(nuint)540) = 0;
                        *(int*)((long)(nint)codec + (long)(nuint)112) = 0;
                        akc(((ᜌ.ហ*)codec), 0);
                        ᜂ(((ᜌ.ល*)((long)(nint)codec + (long)(nuint)136)));
                        break;
                    }
                    // When ajy accepts the codec, offset 112 is cleared and the current format is
                    // whatever ajx reports.
                    if (ajy(((ᜌ.ហ*)codec))) {
                        *(int*)((long)(nint)codec + (long)(nuint)112) = 0;
                        *(int*)((long)(nint)codec + (long)(nuint)540) = ajx(((ᜌ.ហ*)codec));
                        break;
                    }
                    // Otherwise the value already at offset 112 becomes the current format.
                    akc(((ᜌ.ហ*)codec), 0);
                    *(int*)((long)(nint)codec + (long)(nuint)540) = *(int*)((long)(nint)codec + (long)(nuint)112);
                    break;
                }
            // Codes 3 and 7 go to offset 112 only when aki accepts the buffer at offset 104;
            // otherwise offset 112 becomes 0.
            case 3:
            case 7: {
                    if (aki(((ᜌ.ឥ*)((long)(nint)codec + (long)(nuint)104)))) {
                        *(int*)((long)(nint)codec + (long)(nuint)112) = format;
                    } else {
                        *(int*)((long)(nint)codec + (long)(nuint)112) = 0;
                    }
                    // The current format is ajx's result when ajy accepts, else the requested code
                    // after akc is reset to 0.
                    if (ajy(((ᜌ.ហ*)codec))) {
                        *(int*)((long)(nint)codec + (long)(nuint)540) = ajx(((ᜌ.ហ*)codec));
                        break;
                    }
                    akc(((ᜌ.ហ*)codec), 0);
                    *(int*)((long)(nint)codec + (long)(nuint)540) = format;
                    break;
                }
            // Any other code, including unknown ones, takes this path.
            default: {
                    // With ajy accepting, the code goes to akc and offset 540, and offset 112 is
                    // cleared only when akk accepts the buffer at 104.
                    if (ajy(((ᜌ.ហ*)codec))) {
                        akc(((ᜌ.ហ*)codec), format);
                        *(int*)((long)(nint)codec + (long)(nuint)540) = format;
                        if (akk(((ᜌ.ឥ*)((long)(nint)codec + (long)(nuint)104)))) {
                            *(int*)((long)(nint)codec + (long)(nuint)112) = 0;
                        }
                        break;
                    }
                    // Otherwise akc is reset to 0; if aki accepts the buffer, the value at offset
                    // 112 wins over the requested code, else offset 112 is cleared and the
                    // requested code is stored.
                    akc(((ᜌ.ហ*)codec), 0);
                    if (aki(((ᜌ.ឥ*)((long)(nint)codec + (long)(nuint)104)))) {
                        *(int*)((long)(nint)codec + (long)(nuint)540) = *(int*)((long)(nint)codec + (long)(nuint)112);
                        break;
                    }
                    *(int*)((long)(nint)codec + (long)(nuint)112) = 0;
                    *(int*)((long)(nint)codec + (long)(nuint)540) = format;
                    break;
                }
        }
        // The final current format fills the info block at 136 only when wk accepts it.
        if (wk(*(int*)((long)(nint)codec + (long)(nuint)540))) {
            ᜀ(*(int*)((long)(nint)codec + (long)(nuint)540), ((ᜌ.ល*)((long)(nint)codec + (long)(nuint)136)));
        }
    }

    /// <summary>
    /// Returns bytes per row, rounded up to whole 4-byte words, for depths 1, 4, 8, 15, 16, 24 and
    /// 32; any other depth gives 0. Example: 24 bits and width 10 give (30 + 3) / 4 = 8 words, so
    /// 32 bytes; 1 bit and width 33 give 2 words, so 8 bytes.
    /// </summary>
    internal static int GetStride(int width, int bitsPerPixel) {
        int words = 0;
        switch (bitsPerPixel - 1) {
            case 23:
                words = ((width * 3) + 3) / 4;
                break;
            case 31:
                words = width;
                break;
            case 14:
            case 15:
                words = (width + 1) / 2;
                break;
            case 3:
                words = (width + 7) / 8;
                break;
            case 7:
                words = (width + 3) / 4;
                break;
            case 0:
                words = (width + 31) / 32;
                break;
        }
        int stride = words * 4;
        return stride;
    }

    /// <summary>
    /// Only bit 512 of the int at frame offset 28 matters: set gives 120, clear gives 220; the
    /// codec is not read.
    /// </summary>
    internal unsafe static uint GetBaseValue(ᜌ.ឧ* codec, du* frame) {
        int value;
        if ((*(int*)((long)(nint)frame + 28) & 512) != 0) {
            value = 120;
        } else {
            value = 220;
        }
        uint result = (uint)value;
        return result;
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool LoadPrimary(ᜌ.ឥ* buffer, byte* data, uint size) {
        ᜀ(buffer, ᜀ(size, data));
        bool loaded = agp(((ᜆ.ᝬ*)buffer));
        return loaded;
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool LoadSecondary(ᜌ.ឥ* buffer, byte* data, uint size) {
        ᜀ(buffer, bdj(size, data));
        bool loaded = agk(((ᜆ.ᝫ*)((long)(nint)buffer + (long)(nuint)4)));
        return loaded;
    }

    /// <summary>
    /// Slot 0 goes to agl with xq(), slot 4 to agg with xp(), and then ᜀ is called with 0 on the
    /// whole buffer.
    /// </summary>
    internal unsafe static void Reset(ᜌ.ឥ* buffer) {
        agl(((ᜆ.ᝬ*)buffer), xq());
        agg(((ᜆ.ᝫ*)((long)(nint)buffer + (long)(nuint)4)), xp());
        ᜀ(buffer, 0);
    }

    /// <summary>
    /// Each Checked factory below hands a null result to ᜀ with the same code 16977666u, otherwise
    /// returns the pointer unchanged.
    /// </summary>
    internal unsafe static ᜫ* AllocateChecked(ᜬ* source) {
        ᜫ* created = bak(source);
        if (created == null) {
            ᜀ(16977666u);
        }
        ᜫ* result = created;
        return result;
    }

    internal unsafe static ᜫ* CopyChecked(ᜫ* source) {
        ᜫ* copy = abt(source);
        if (copy == null) {
            ᜀ(16977666u);
        }
        ᜫ* result = copy;
        return result;
    }

    internal unsafe static ᜰ* GetItemChecked(ᜫ* source, int first, int second) {
        ᜰ* item = ban(source, first, second);
        if (item == null) {
            ᜀ(16977666u);
        }
        ᜰ* result = item;
        return result;
    }

    internal unsafe static ᜫ* CreateEmptyChecked() {
        ᜫ* created = aay(0);
        if (created == null) {
            ᜀ(16977666u);
        }
        ᜫ* result = created;
        return result;
    }

    internal unsafe static ᜫ* CreateDefaultChecked() {
        ᜫ* created = ᜀ(0, 0, 0, 0);
        if (created == null) {
            ᜀ(16977666u);
        }
        ᜫ* result = created;
        return result;
    }

    /// <summary>
    /// Exchanges the two 4-byte slots directly; no other call is made, so whatever each pointer
    /// owns moves with it.
    /// </summary>
    internal unsafe static void Swap(ᜆ.ᝬ* first, ᜆ.ᝬ* second) {
        ah* temp = (ah*)*(int*)first;
        *(int*)first = *(int*)second;
        *(int*)second = (int)temp;
    }

    /// <summary>
    /// Same exchange for the ᜆ.ᝫ slot type.
    /// </summary>
    internal unsafe static void Swap(ᜆ.ᝫ* first, ᜆ.ᝫ* second) {
        aj* temp = (aj*)*(int*)first;
        *(int*)first = *(int*)second;
        *(int*)second = (int)temp;
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool IsDefault(ᜆ.ឳ* reference) {
        int isDefault;
        if (!((nint)(nuint)(uint)(*(int*)reference) != (nint)(void*)xo())) {
            isDefault = 1;
        } else {
            isDefault = 0;
        }
        bool result = isDefault != 0;
        return result;
    }

    /// <summary>
    /// Arguments reach ᜀ as value times factor, numerator, and denominator times 100; for example
    /// value 50, factor 2, numerator 3 and denominator 4 give ᜀ(100, 3, 400). Both products are
    /// formed in int before the call.
    /// </summary>
    internal static int MulDivScaled(int value, int denominator, int factor, int numerator) {
        int result = ᜀ(value * factor, numerator, denominator * 100);
        return result;
    }

    /// <summary>
    /// Passes the block to ᜀ together with 0 and 16u.
    /// </summary>
    internal unsafe static void Clear(ᝢ* block) {
        ᜀ(((void*)block), 0, 16u);
    }

    /// <summary>
    /// Returns the same pointer so it can be used in the declaring expression.
    /// </summary>
    internal unsafe static c* InitVariant(c* variant) {
        ᜀ(((d*)variant));
        return variant;
    }

    /// <summary>
    /// The type tag is the first ushort; when it is not 4 the variant goes through
    /// ClearVariantChecked before being retagged, and the value is then written at offset 8. When
    /// the tag is already 4, only the value is overwritten.
    /// </summary>
    internal unsafe static c* SetFloat(c* variant, float value) {
        if ((int)(*(ushort*)variant) != 4) {
            ClearVariantChecked(variant);
            *(short*)variant = 4;
        }
        *(float*)((long)(nint)variant + (long)(nuint)8) = value;
        c* result = variant;
        return result;
    }

    /// <summary>
    /// Same pattern with tag 17 and a single byte at offset 8.
    /// </summary>
    internal unsafe static c* SetByte(c* variant, byte value) {
        if ((int)(*(ushort*)variant) != 17) {
            ClearVariantChecked(variant);
            *(short*)variant = 17;
        }
        *((byte*)((long)(nint)variant + (long)(nuint)8)) = value;
        c* result = variant;
        return result;
    }

    /// <summary>
    /// The checked form passes bde's result to ᜀ, while ClearVariant drops it.
    /// </summary>
    internal unsafe static void ClearVariantChecked(c* variant) {
        ᜀ(bde(((d*)variant)));
    }

    internal unsafe static void ClearVariant(c* variant) {
        bde(((d*)variant));
    }

    internal unsafe static void SetField16(ᜌ.ស* settings, uint value) {
        *(int*)((long)(nint)settings + 16) = (int)value;
    }

    /// <summary>
    /// The ᜌ.ស accessors keep ints at offsets 16, 32, 36, 40, 44 and 48; the uint forms reinterpret
    /// the same 32 bits without any range check.
    /// </summary>
    internal unsafe static uint GetField32(ᜌ.ស* settings) {
        uint value = (uint)(*(int*)((long)(nint)settings + 32));
        return value;
    }

    internal unsafe static void SetField32(ᜌ.ស* settings, uint value) {
        *(int*)((long)(nint)settings + 32) = (int)value;
    }

    internal unsafe static int GetField36(ᜌ.ស* settings) {
        int value = *(int*)((long)(nint)settings + 36);
        return value;
    }

    internal unsafe static void SetField36(ᜌ.ស* settings, int value) {
        *(int*)((long)(nint)settings + 36) = value;
    }

    internal unsafe static uint GetField40(ᜌ.ស* settings) {
        uint value = (uint)(*(int*)((long)(nint)settings + 40));
        return value;
    }

    internal unsafe static void SetField40(ᜌ.ស* settings, uint value) {
        *(int*)((long)(nint)settings + 40) = (int)value;
    }

    internal unsafe static uint GetField44(ᜌ.ស* settings) {
        uint value = (uint)(*(int*)((long)(nint)settings + 44));
        return value;
    }

    internal unsafe static void SetField44(ᜌ.ស* settings, uint value) {
        *(int*)((long)(nint)settings + 44) = (int)value;
    }

    internal unsafe static uint GetField48(ᜌ.ស* settings) {
        uint value = (uint)(*(int*)((long)(nint)settings + 48));
        return value;
    }

    internal unsafe static void SetField48(ᜌ.ស* settings, uint value) {
        *(int*)((long)(nint)settings + 48) = (int)value;
    }

    [return: MarshalAsAttribute(UnmanagedType.U1)]
    internal unsafe static bool GetFlag52(ᜌ.ស* settings) {
        // Any nonzero byte at offset 52 reads as true.
        bool value = *((byte*)((long)(nint)settings + 52)) != 0;
        return value;
    }

    internal unsafe static void SetFlag52(ᜌ.ស* settings, [MarshalAsAttribute(UnmanagedType.U1)] bool value) {
        *((bool*)((long)(nint)settings + 52)) = value;
    }

    internal unsafe static void SetBit21(ᜌ.ឧ.ᜄ* flags) {
        *(int*)flags = *(int*)flags | 2097152;
    }

    /// <summary>
    /// The mask -6291457 is every bit except 2097152 and 4194304, clearing bits 21 and 22 together.
    /// </summary>
    internal unsafe static void ClearBits21And22(ᜌ.ឧ.ᜄ* flags) {
        *(int*)flags = (*(int*)flags & -6291457);
    }

    internal unsafe static void ReleaseBlock(ᜌ.ᠾ* block) {
        bao(((ᝢ*)block));
    }

    /// <summary>
    /// A listed HRESULT replaces the caller's code with a fixed one, two of them sharing a single
    /// code; any other HRESULT keeps the caller's code. Either way the result goes to ᜀ.
    /// </summary>
    internal static void RaiseError(int hresult, uint code) {
        switch (hresult) {
            case -2147024882:
                code = 16977921u;
                break;
            case -2147467263:
                code = 184750082u;
                break;
            case -2147024891:
                code = 33755139u;
                break;
            case -2147024809:
                code = 167972864u;
                break;
            case -2003292409:
                code = 50528264u;
                break;
            case -2003292320:
            case -2003292319:
                code = 201523209u;
                break;
        }
        ᜀ(code);
    }

    /// <summary>
    /// Maps four of the same HRESULTs as RaiseError to different codes and has no case for the two
    /// values that RaiseError groups together.
    /// </summary>
    internal static void RaiseSecondaryError(int hresult, uint code) {
        switch (hresult) {
            case -2147024882:
                code = 16978177u;
                break;
            case -2147467263:
                code = 184750338u;
                break;
            case -2147024891:
                code = 33755395u;
                break;
            case -2147024809:
                code = 167973120u;
                break;
        }
        ᜀ(code);
    }

    /// <summary>
    /// The holder's first 4 bytes carry the interface pointer; zero means empty.
    /// </summary>
    internal unsafe static ᠿ* InitFrameDecodePtr(ᠿ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseFrameDecodePtr(ᠿ* holder) {
        bax(holder);
    }

    /// <summary>
    /// No emptiness check here, so the result may be null; GetFrameDecodeChecked is the checked
    /// form.
    /// </summary>
    internal unsafe static IWICBitmapFrameDecode* GetFrameDecode(ᠿ* holder) {
        IWICBitmapFrameDecode* frame = (IWICBitmapFrameDecode*)*(int*)holder;
        return frame;
    }

    /// <summary>
    /// Calls the same routine as ReleaseFrameDecodePtr on the current value and zeroes the slot
    /// before handing out its address, so a callee filling it as an out parameter always starts
    /// from an empty slot.
    /// </summary>
    internal unsafe static IWICBitmapFrameDecode** GetFrameDecodeAddress(ᠿ* holder) {
        bax(holder);
        *(int*)holder = 0;
        IWICBitmapFrameDecode** address = (IWICBitmapFrameDecode**)holder;
        return address;
    }

    /// <summary>
    /// An empty slot leads to wo(-2147467261) instead of a silent null.
    /// </summary>
    internal unsafe static IWICBitmapFrameDecode* GetFrameDecodeChecked(ᠿ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICBitmapFrameDecode* frame = (IWICBitmapFrameDecode*)*(int*)holder;
        return frame;
    }

    /// <summary>
    /// The decoder holder uses ᜁ for release and has no unchecked getter or checked getter of its
    /// own.
    /// </summary>
    internal unsafe static dg* InitDecoderPtr(dg* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseDecoderPtr(dg* holder) {
        ᜁ(holder);
    }

    internal unsafe static IWICBitmapDecoder** GetDecoderAddress(dg* holder) {
        ᜁ(holder);
        *(int*)holder = 0;
        IWICBitmapDecoder** address = (IWICBitmapDecoder**)holder;
        return address;
    }

    internal unsafe static ᡀ* InitComponentInfoPtr(ᡀ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseComponentInfoPtr(ᡀ* holder) {
        ᜁ(holder);
    }

    /// <summary>
    /// Same release-then-zero sequence through ᜁ as ReleaseComponentInfoPtr.
    /// </summary>
    internal unsafe static IWICComponentInfo** GetComponentInfoAddress(ᡀ* holder) {
        ᜁ(holder);
        *(int*)holder = 0;
        IWICComponentInfo** address = (IWICComponentInfo**)holder;
        return address;
    }

    internal unsafe static IWICComponentInfo* GetComponentInfoChecked(ᡀ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICComponentInfo* info = (IWICComponentInfo*)*(int*)holder;
        return info;
    }

    internal unsafe static ᡁ* InitQueryReaderPtr(ᡁ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseQueryReaderPtr(ᡁ* holder) {
        ᜁ(holder);
    }

    internal unsafe static IWICMetadataQueryReader** GetQueryReaderAddress(ᡁ* holder) {
        ᜁ(holder);
        *(int*)holder = 0;
        IWICMetadataQueryReader** address = (IWICMetadataQueryReader**)holder;
        return address;
    }

    internal unsafe static IWICMetadataQueryReader* GetQueryReaderChecked(ᡁ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICMetadataQueryReader* reader = (IWICMetadataQueryReader*)*(int*)holder;
        return reader;
    }

    /// <summary>
    /// The WIC stream holder releases through bbh in both the Release and Address forms.
    /// </summary>
    internal unsafe static ᡂ* InitWicStreamPtr(ᡂ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseWicStreamPtr(ᡂ* holder) {
        bbh(holder);
    }

    internal unsafe static IWICStream* GetWicStream(ᡂ* holder) {
        IWICStream* stream = (IWICStream*)*(int*)holder;
        return stream;
    }

    internal unsafe static IWICStream** GetWicStreamAddress(ᡂ* holder) {
        bbh(holder);
        *(int*)holder = 0;
        IWICStream** address = (IWICStream**)holder;
        return address;
    }

    internal unsafe static IWICStream* GetWicStreamChecked(ᡂ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICStream* stream = (IWICStream*)*(int*)holder;
        return stream;
    }

    internal unsafe static ᡃ* InitPixelFormatInfoPtr(ᡃ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleasePixelFormatInfoPtr(ᡃ* holder) {
        ᜁ(holder);
    }

    internal unsafe static IWICPixelFormatInfo2** GetPixelFormatInfoAddress(ᡃ* holder) {
        ᜁ(holder);
        *(int*)holder = 0;
        IWICPixelFormatInfo2** address = (IWICPixelFormatInfo2**)holder;
        return address;
    }

    internal unsafe static IWICPixelFormatInfo2* GetPixelFormatInfoChecked(ᡃ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICPixelFormatInfo2* info = (IWICPixelFormatInfo2*)*(int*)holder;
        return info;
    }

    /// <summary>
    /// The palette holder releases through bbo.
    /// </summary>
    internal unsafe static ᡄ* InitPalettePtr(ᡄ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleasePalettePtr(ᡄ* holder) {
        bbo(holder);
    }

    internal unsafe static IWICPalette* GetPalette(ᡄ* holder) {
        IWICPalette* palette = (IWICPalette*)*(int*)holder;
        return palette;
    }

    internal unsafe static IWICPalette** GetPaletteAddress(ᡄ* holder) {
        bbo(holder);
        *(int*)holder = 0;
        IWICPalette** address = (IWICPalette**)holder;
        return address;
    }

    internal unsafe static IWICPalette* GetPaletteChecked(ᡄ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICPalette* palette = (IWICPalette*)*(int*)holder;
        return palette;
    }

    internal unsafe static ᡅ* InitConverterPtr(ᡅ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseConverterPtr(ᡅ* holder) {
        ᜁ(holder);
    }

    internal unsafe static IWICFormatConverter** GetConverterAddress(ᡅ* holder) {
        ᜁ(holder);
        *(int*)holder = 0;
        IWICFormatConverter** address = (IWICFormatConverter**)holder;
        return address;
    }

    internal unsafe static IWICFormatConverter* GetConverterChecked(ᡅ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICFormatConverter* converter = (IWICFormatConverter*)*(int*)holder;
        return converter;
    }

    /// <summary>
    /// The IStream holder releases through bbw.
    /// </summary>
    internal unsafe static ᡆ* InitStreamPtr(ᡆ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseStreamPtr(ᡆ* holder) {
        bbw(holder);
    }

    internal unsafe static IStream* GetStream(ᡆ* holder) {
        IStream* stream = (IStream*)*(int*)holder;
        return stream;
    }

    internal unsafe static IStream** GetStreamAddress(ᡆ* holder) {
        bbw(holder);
        *(int*)holder = 0;
        IStream** address = (IStream**)holder;
        return address;
    }

    internal unsafe static IStream* GetStreamChecked(ᡆ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IStream* stream = (IStream*)*(int*)holder;
        return stream;
    }

    /// <summary>
    /// Unlike GetStreamAddress, the slot is neither released nor zeroed, so the callee sees the
    /// pointer already held.
    /// </summary>
    internal unsafe static IStream** GetStreamReference(ᡆ* holder) {
        IStream** address = (IStream**)holder;
        return address;
    }

    /// <summary>
    /// The IWICBitmap holder releases through bca.
    /// </summary>
    internal unsafe static ᡇ* InitBitmapPtr(ᡇ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseBitmapPtr(ᡇ* holder) {
        bca(holder);
    }

    internal unsafe static IWICBitmap* GetBitmap(ᡇ* holder) {
        IWICBitmap* bitmap = (IWICBitmap*)*(int*)holder;
        return bitmap;
    }

    internal unsafe static IWICBitmap** GetBitmapAddress(ᡇ* holder) {
        bca(holder);
        *(int*)holder = 0;
        IWICBitmap** address = (IWICBitmap**)holder;
        return address;
    }

    internal unsafe static IWICBitmap* GetBitmapChecked(ᡇ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICBitmap* bitmap = (IWICBitmap*)*(int*)holder;
        return bitmap;
    }

    internal unsafe static ᡈ* InitEncoderPtr(ᡈ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseEncoderPtr(ᡈ* holder) {
        ᜁ(holder);
    }

    internal unsafe static IWICBitmapEncoder** GetEncoderAddress(ᡈ* holder) {
        ᜁ(holder);
        *(int*)holder = 0;
        IWICBitmapEncoder** address = (IWICBitmapEncoder**)holder;
        return address;
    }

    internal unsafe static IWICBitmapEncoder* GetEncoderChecked(ᡈ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICBitmapEncoder* encoder = (IWICBitmapEncoder*)*(int*)holder;
        return encoder;
    }

    internal unsafe static ᡉ* InitFrameEncodePtr(ᡉ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleaseFrameEncodePtr(ᡉ* holder) {
        ᜁ(holder);
    }

    internal unsafe static IWICBitmapFrameEncode** GetFrameEncodeAddress(ᡉ* holder) {
        ᜁ(holder);
        *(int*)holder = 0;
        IWICBitmapFrameEncode** address = (IWICBitmapFrameEncode**)holder;
        return address;
    }

    internal unsafe static IWICBitmapFrameEncode* GetFrameEncodeChecked(ᡉ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IWICBitmapFrameEncode* frame = (IWICBitmapFrameEncode*)*(int*)holder;
        return frame;
    }

    /// <summary>
    /// The property bag holder releases through bck.
    /// </summary>
    internal unsafe static ᡊ* InitPropertyBagPtr(ᡊ* holder) {
        *(int*)holder = 0;
        return holder;
    }

    internal unsafe static void ReleasePropertyBagPtr(ᡊ* holder) {
        bck(holder);
    }

    internal unsafe static IPropertyBag2* GetPropertyBag(ᡊ* holder) {
        IPropertyBag2* bag = (IPropertyBag2*)*(int*)holder;
        return bag;
    }

    internal unsafe static IPropertyBag2** GetPropertyBagAddress(ᡊ* holder) {
        bck(holder);
        *(int*)holder = 0;
        IPropertyBag2** address = (IPropertyBag2**)holder;
        return address;
    }

    internal unsafe static IPropertyBag2* GetPropertyBagChecked(ᡊ* holder) {
        if (*(int*)holder == 0) {
            wo(-2147467261);
        }
        IPropertyBag2* bag = (IPropertyBag2*)*(int*)holder;
        return bag;
    }

    /// <summary>
    /// Passes the handle at offset 4 and uint.MaxValue to afk.
    /// </summary>
    internal unsafe static void WaitForThread(Win32Thread* thread) {
        afk(GetHandle(((ᜆ.ᠮ*)((long)(nint)thread + (long)(nuint)4))), uint.MaxValue);
    }
}
