using System.Runtime.InteropServices;

internal partial class Module1
{
    /// <summary>
    /// The slot holds the pointer as a 32-bit int, like every slot in this file, so these layouts
    /// assume 32-bit pointers.
    /// </summary>
    internal static unsafe ᜆ.ឳ* AssignHandle(ᜆ.ឳ* holder, ᜫ* handle)
    {
        // The old handle goes to abp only if it differs from the new one and is not the xo()
        // value. Reassigning the same handle therefore never passes it to abp, and neither does an
        // empty slot.
        if (*(int*)holder != (nint)handle && *(int*)holder != (nint)xo())
        {
            abp(*(int*)holder);
        }
        *(int*)holder = (int)handle;
        ᜆ.ឳ* result = holder;
        return result;
    }
    internal static unsafe ᜫ* GetHandle(ᜆ.ឳ* holder)
    {
        ᜫ* handle = (ᜫ*)*(int*)holder;
        return handle;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasHandle(ᜆ.ឳ* holder)
    {
        int flag;
        // Empty is the xo() value, not zero, so a zeroed slot counts as holding a handle.
        if (*(int*)holder != (nint)xo())
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    /// <summary>
    /// Zeroes without releasing, so use this only on fresh storage. On a slot that already holds a
    /// pointer, that pointer would be lost.
    /// </summary>
    internal static unsafe bg* InitComPtr(bg* pointer)
    {
        *(int*)pointer = 0;
        return pointer;
    }
    internal static unsafe void ReleaseComPtr(bg* pointer)
    {
        aok(pointer);
    }
    internal static unsafe IDataObject* GetPointer(bg* pointer)
    {
        IDataObject* result = (IDataObject*)*(int*)pointer;
        return result;
    }
    internal static unsafe IDataObject* Dereference(bg* pointer)
    {
        // A null slot raises through wo. Every Dereference overload uses the same check and code.
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IDataObject* result = (IDataObject*)*(int*)pointer;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool IsNotNull(bg* pointer, int nullValue)
    {
        int flag;
        if (!IsNull(pointer, nullValue))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    internal static unsafe bh* InitComPtr(bh* pointer)
    {
        *(int*)pointer = 0;
        return pointer;
    }
    internal static unsafe void ReleaseComPtr(bh* pointer)
    {
        ᜁ(pointer);
    }
    /// <summary>
    /// The slot goes to ᜁ, as in ReleaseComPtr, and is zeroed before its address is handed out. The
    /// callee then writes into an empty slot. Every AddressOf overload here keeps this order.
    /// </summary>
    internal static unsafe IEnumFORMATETC** AddressOf(bh* pointer)
    {
        ᜁ(pointer);
        *(int*)pointer = 0;
        IEnumFORMATETC** result = (IEnumFORMATETC**)pointer;
        return result;
    }
    internal static unsafe IEnumFORMATETC* Dereference(bh* pointer)
    {
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IEnumFORMATETC* result = (IEnumFORMATETC*)*(int*)pointer;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool IsNull(bg* pointer, int nullValue)
    {
        // nullValue must be zero. Any other value raises through wo with the null-slot code before
        // the slot is tested.
        if (nullValue != 0)
        {
            wo(-2147467261);
        }
        int flag;
        if (*(int*)pointer == 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    internal static int ScaleValue(int value, int percent, int multiplier, int factor)
    {
        // value times multiplier is an int product formed before ᜀ, and it wraps on overflow in an
        // unchecked context. percent is scaled by 100 first, so 50 becomes 5000.
        int result = ᜀ(value * multiplier, factor, percent * 100);
        return result;
    }
    internal static unsafe uint* UIntPointer(uint* pointer)
    {
        uint* result = pointer;
        return result;
    }
    /// <summary>
    /// count is in uints. 1073741823 is the largest count whose byte size fits in a uint: times 4
    /// gives 4294967292. Larger counts leave memory null and reach zh. A zero count returns null
    /// without calling zh.
    /// </summary>
    internal static unsafe uint* Allocate(uint count, uint* hint)
    {
        void* memory = null;
        if (count == 0u)
        {
        }
        else
        {
            if (1073741823u >= count)
            {
                memory = abu(count * 4u);
            }
            if (memory == null)
            {
                zh();
            }
        }
        uint* result = (uint*)memory;
        return result;
    }
    internal static unsafe void* DestroyAndFree(ᜍ.ឨ* item, uint flags)
    {
        // Bit 0 of flags decides whether the storage also goes to ᜁ after ᜀ runs on it. The same
        // pointer is returned either way. The ᜌ.ល overload does the same with ajf.
        ᜀ(item);
        if ((flags & 1u) != 0u)
        {
            ᜁ((void*)item);
        }
        void* result = (void*)item;
        return result;
    }
    internal static unsafe void** VoidPointerReference(void** pointer)
    {
        void** result = pointer;
        return result;
    }
    internal static unsafe uint* UIntCursor(uint* pointer)
    {
        uint* result = pointer;
        return result;
    }
    internal static unsafe uint* UIntReference(uint* pointer)
    {
        uint* result = pointer;
        return result;
    }
    internal static unsafe uint** AssignPointer(uint** target, uint* value)
    {
        *(int*)target = (int)value;
        uint** result = target;
        return result;
    }
    internal static unsafe ᜍ.ឨ** HolderPointerReference(ᜍ.ឨ** pointer)
    {
        ᜍ.ឨ** result = pointer;
        return result;
    }
    internal static unsafe uint* NullPointer(uint* pointer)
    {
        // Ignores its argument and always returns null, as do the other NullPointer overloads.
        uint* result = null;
        return result;
    }
    internal static unsafe int GuidEquals(b* first, b* second)
    {
        int flag;
        // Compares 16 raw bytes and yields 1 when afo reports no difference, otherwise 0.
        if (afo((void*)first, (void*)second, 16u) == 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        int result = flag;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool GuidsEqual(b* first, b* second)
    {
        int flag;
        if (GuidEquals(first, second) != 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool GuidsDiffer(b* first, b* second)
    {
        int flag;
        if (!GuidsEqual(first, second))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    internal static unsafe char* FindChar(char* text, [MarshalAs(UnmanagedType.U2)] char value, uint count)
    {
        char* result = null;
        // count is in characters, and each step advances 2 bytes. Returns null when the value is
        // absent or count is zero.
        while (0u < count)
        {
            if (*(ushort*)text == value)
            {
                result = text;
                break;
            }
            text = (char*)((nint)text + 2);
            count = count - 1u;
        }
        return result;
    }
    internal static unsafe ᜌ.ល* CopyConstruct(ᜌ.ល* target, ᜌ.ល* source)
    {
        ajp(target, source);
        ᜌ.ល* result = target;
        return result;
    }
    internal static unsafe ᜌ.co.ᜀ Increment(ᜌ.co.ᜀ* value)
    {
        *(int*)value = *(int*)value + 1;
        ᜌ.co.ᜀ result = (ᜌ.co.ᜀ)(*(int*)value);
        return result;
    }
    internal static unsafe ᜊ.ប Increment(ᜊ.ប* value)
    {
        *(int*)value = *(int*)value + 1;
        ᜊ.ប result = (ᜊ.ប)(*(int*)value);
        return result;
    }
    internal static unsafe dj* InitComPtr(dj* pointer)
    {
        *(int*)pointer = 0;
        return pointer;
    }
    internal static unsafe void ReleaseComPtr(dj* pointer)
    {
        ᜁ(pointer);
    }
    internal static unsafe IWICImagingFactory** AddressOf(dj* pointer)
    {
        ᜁ(pointer);
        *(int*)pointer = 0;
        IWICImagingFactory** result = (IWICImagingFactory**)pointer;
        return result;
    }
    internal static unsafe IWICImagingFactory* Dereference(dj* pointer)
    {
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IWICImagingFactory* result = (IWICImagingFactory*)*(int*)pointer;
        return result;
    }
    internal static unsafe dk* InitComPtr(dk* pointer)
    {
        *(int*)pointer = 0;
        return pointer;
    }
    internal static unsafe void ReleaseComPtr(dk* pointer)
    {
        ᜁ(pointer);
    }
    internal static unsafe IEnumUnknown** AddressOf(dk* pointer)
    {
        ᜁ(pointer);
        *(int*)pointer = 0;
        IEnumUnknown** result = (IEnumUnknown**)pointer;
        return result;
    }
    internal static unsafe IEnumUnknown* Dereference(dk* pointer)
    {
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IEnumUnknown* result = (IEnumUnknown*)*(int*)pointer;
        return result;
    }
    internal static unsafe dl* InitComPtr(dl* pointer)
    {
        *(int*)pointer = 0;
        return pointer;
    }
    internal static unsafe void ReleaseComPtr(dl* pointer)
    {
        ᜁ(pointer);
    }
    internal static unsafe IUnknown** AddressOf(dl* pointer)
    {
        ᜁ(pointer);
        *(int*)pointer = 0;
        IUnknown** result = (IUnknown**)pointer;
        return result;
    }
    internal static unsafe IUnknown* Dereference(dl* pointer)
    {
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IUnknown* result = (IUnknown*)*(int*)pointer;
        return result;
    }
    internal static unsafe dm* InitComPtr(dm* pointer)
    {
        *(int*)pointer = 0;
        return pointer;
    }
    internal static unsafe void ReleaseComPtr(dm* pointer)
    {
        ᜁ(pointer);
    }
    internal static unsafe IWICBitmapDecoderInfo** AddressOf(dm* pointer)
    {
        ᜁ(pointer);
        *(int*)pointer = 0;
        IWICBitmapDecoderInfo** result = (IWICBitmapDecoderInfo**)pointer;
        return result;
    }
    internal static unsafe IWICBitmapDecoderInfo* Dereference(dm* pointer)
    {
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IWICBitmapDecoderInfo* result = (IWICBitmapDecoderInfo*)*(int*)pointer;
        return result;
    }
    internal static unsafe IWICBitmapDecoder* Dereference(dg* pointer)
    {
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IWICBitmapDecoder* result = (IWICBitmapDecoder*)*(int*)pointer;
        return result;
    }
    internal static unsafe dn* InitComPtr(dn* pointer)
    {
        *(int*)pointer = 0;
        return pointer;
    }
    internal static unsafe void ReleaseComPtr(dn* pointer)
    {
        ᜁ(pointer);
    }
    internal static unsafe IWICBitmapEncoderInfo** AddressOf(dn* pointer)
    {
        ᜁ(pointer);
        *(int*)pointer = 0;
        IWICBitmapEncoderInfo** result = (IWICBitmapEncoderInfo**)pointer;
        return result;
    }
    internal static unsafe IWICBitmapEncoderInfo* Dereference(dn* pointer)
    {
        if (*(int*)pointer == 0)
        {
            wo(-2147467261);
        }
        IWICBitmapEncoderInfo* result = (IWICBitmapEncoderInfo*)*(int*)pointer;
        return result;
    }
    internal static unsafe ᜌ.ល* ElementAddress(ᜌ.ល* element)
    {
        ᜌ.ល* result = RawElementAddress(element);
        return result;
    }
    internal static unsafe ᜌ.ល* ElementPointer(ᜌ.ល* element)
    {
        ᜌ.ល* result = element;
        return result;
    }
    internal static unsafe ᜌ.ល* RawElementAddress(ᜌ.ល* element)
    {
        ᜌ.ល* result = element;
        return result;
    }
    internal static unsafe void FillRange(ᜌ.ល* first, ᜌ.ល* last, ᜌ.ល* value)
    {
        FillRangeUnchecked(UncheckedElement(first), UncheckedElement(last), value);
    }
    /// <summary>
    /// Elements are 112 bytes, the same stride FillRangeUnchecked walks. 38347922 times 112 is
    /// 4294967264, the last product that fits in a uint. A zero count returns null without calling
    /// zh.
    /// </summary>
    internal static unsafe ᜌ.ល* Allocate(uint count, ᜌ.ល* hint)
    {
        void* memory = null;
        if (count == 0u)
        {
        }
        else
        {
            if (38347922u >= count)
            {
                memory = abu(count * 112u);
            }
            if (memory == null)
            {
                zh();
            }
        }
        ᜌ.ល* result = (ᜌ.ល*)memory;
        return result;
    }
    internal static unsafe ᜌ.ល* FirstElement(ᜌ.ល* element)
    {
        ᜌ.ល* result = element;
        return result;
    }
    internal static unsafe ᜌ.ល* ElementCursor(ᜌ.ល* element)
    {
        ᜌ.ល* result = element;
        return result;
    }
    internal static unsafe ᜌ.ល* UncheckedElement(ᜌ.ល* element)
    {
        ᜌ.ល* result = element;
        return result;
    }
    /// <summary>
    /// The distance from first to last must be a whole number of 112-byte elements, because the
    /// loop stops only on exact equality. An empty range copies nothing.
    /// </summary>
    internal static unsafe void FillRangeUnchecked(ᜌ.ល* first, ᜌ.ល* last, ᜌ.ល* value)
    {
        while ((nint)first != (nint)last)
        {
            CopyConstruct(first, value);
            first = (ᜌ.ល*)((nint)first + 112);
        }
    }
    internal static unsafe ᜌ.ល* NullPointer(ᜌ.ល* element)
    {
        ᜌ.ល* result = null;
        return result;
    }
    internal static unsafe ᜌ.ល** AssignPointer(ᜌ.ល** target, ᜌ.ល* value)
    {
        *(int*)target = (int)value;
        ᜌ.ល** result = target;
        return result;
    }
    internal static unsafe void* DestroyAndFree(ᜌ.ល* element, uint flags)
    {
        ajf(element);
        if ((flags & 1u) != 0u)
        {
            ᜁ((void*)element);
        }
        void* result = (void*)element;
        return result;
    }
    internal static unsafe ᜌ.ល* ElementReference(ᜌ.ល* element)
    {
        ᜌ.ល* result = element;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool CharsEqual(char* first, char* second)
    {
        int flag;
        if (*(ushort*)first == *(ushort*)second)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    internal static unsafe sbyte* FillBytes(sbyte* buffer, uint count, sbyte value)
    {
        ᜀ((void*)buffer, (int)value, count);
        // Returns buffer advanced by count bytes, the end of the filled range.
        sbyte* result = (sbyte*)((nint)buffer + (int)count);
        return result;
    }
    internal static unsafe tc.solvavan.ExtendedDataItem.ᜀ* ClearExtendedData(tc.solvavan.ExtendedDataItem.ᜀ* item)
    {
        // The 40 bytes must match the item's size.
        ᜀ((void*)item, 0, 40u);
        return item;
    }
    internal static unsafe void SetFlag1(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags | 1;
    }
    internal static unsafe void SetFlag2(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags | 2;
    }
    internal static unsafe void SetFlag8(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags | 8;
    }
    internal static unsafe void SetFlag1024(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags | 1024;
    }
    internal static unsafe void ClearFlag2048(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags & -2049;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag2048(ᜌ.ឧ.ᜄ* flags)
    {
        int flag;
        if ((*(int*)flags & 2048) != 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    internal static unsafe void SetFlag4096(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags | 4096;
    }
    internal static unsafe void ClearFlag4096(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags & -4097;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag4096(ᜌ.ឧ.ᜄ* flags)
    {
        int flag;
        if ((*(int*)flags & 4096) != 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag8192(ᜌ.ឧ.ᜄ* flags)
    {
        int flag;
        if ((*(int*)flags & 8192) != 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool CheckFlags40(ᜌ.ឧ.ᜄ* flags)
    {
        bool result = ald(flags, 40u);
        return result;
    }
    internal static unsafe void CopyPixelsToBuffer(ᜌ.ឧ* image)
    {
        // The destination buffer comes from ᜀ(image). CopyPixels reads through akh, which the
        // frame handlers use for format 7, and CopyPixelsInRect reads through akg, which they use
        // for format 3.
        CopyPixels(image, ᜀ(image));
    }
    internal static unsafe void CopyPixels(ᜌ.ឧ* image, void* buffer)
    {
        ᜀ(akh((ᜌ.ឥ*)((nint)image + 104)), buffer);
    }
    internal static unsafe void CopyPixelsInRect(ᜌ.ឧ* image, void* buffer)
    {
        ᜀ(akg((ᜌ.ឥ*)((nint)image + 104)), (ᝇ*)((nint)image + 116), *(int*)((nint)image + 132), buffer);
    }
    internal static unsafe char* CharPointer(char* pointer)
    {
        char* result = pointer;
        return result;
    }
    internal static unsafe sbyte* BytePointer(sbyte* pointer)
    {
        sbyte* result = pointer;
        return result;
    }
    internal static unsafe char* NullPointer(char* pointer)
    {
        char* result = null;
        return result;
    }
    internal static unsafe sbyte* NullPointer(sbyte* pointer)
    {
        sbyte* result = null;
        return result;
    }
    internal static unsafe char* FillChars(char* text, uint count, char* value)
    {
        // Returns the position just past the last written character. A zero count returns text
        // unchanged.
        while (0u < count)
        {
            *(ushort*)text = *(ushort*)value;
            count = count - 1u;
            text = (char*)((nint)text + 2);
        }
        char* result = text;
        return result;
    }
    internal static unsafe char* CharCursor(char* pointer)
    {
        char* result = pointer;
        return result;
    }
    internal static unsafe char** AssignPointer(char** target, char* value)
    {
        *(int*)target = (int)value;
        char** result = target;
        return result;
    }
    internal static unsafe sbyte* ByteCursor(sbyte* pointer)
    {
        sbyte* result = pointer;
        return result;
    }
    internal static unsafe sbyte** AssignPointer(sbyte** target, sbyte* value)
    {
        *(int*)target = (int)value;
        sbyte** result = target;
        return result;
    }
    internal static unsafe void SetFlag64(ᜌ.ឧ.ᜄ* flags, [MarshalAs(UnmanagedType.U1)] bool enabled)
    {
        if (enabled)
        {
            *(int*)flags = *(int*)flags | 64;
        }
        else
        {
            *(int*)flags = *(int*)flags & -65;
        }
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool IsDirectFormat(ᜌ.ឧ* image)
    {
        int flag;
        // True only for format 3 or 7 at offset 540. LoadDirect handles exactly these two, so its
        // default branch is reached only when it is called without this check.
        if (*(int*)((nint)image + 540) != 7 && *(int*)((nint)image + 540) != 3)
        {
            flag = 0;
        }
        else
        {
            flag = 1;
        }
        bool result = flag != 0;
        return result;
    }
    internal static unsafe void LoadFromBuffer(ᜌ.ឧ* image, byte* data, uint size)
    {
        // Null data or a zero size returns without touching the image or raising anything.
        if (data == null || size == 0u)
        {
        }
        else
        {
            // When the ᜊ.ប 0 check fails and MatchesFormat also rejects the bytes for the format at offset
            // 540, axc is called with 0. This is the same call AttachDecoder makes with its
            // status.
            if (!ᜀ(image, (ᜊ.ប)0) && !MatchesFormat(*(int*)((nint)image + 540), data, size))
            {
                axc(image, 0);
            }
            // If the check holds now, a decoder is chosen from the bytes themselves. Zero means
            // none was found, which raises 50528264 and returns before any load. The check repeats
            // after attaching, so a decoder that leaves it holding raises the same code.
            if (ᜀ(image, (ᜊ.ប)0))
            {
                int decoder = DetectFormat(data, size, null);
                if (decoder == 0)
                {
                    ᜀ(50528264u);
                    return;
                }
                SetFormat(image, decoder);
                if (ᜀ(image, (ᜊ.ប)0))
                {
                    ᜀ(50528264u);
                }
            }
            if (IsDirectFormat(image))
            {
                LoadDirect(image, data, size);
            }
            else
            {
                LoadGeneric(image, data, size);
            }
        }
    }
    internal static unsafe void LoadDirect(ᜌ.ឧ* image, byte* data, uint size)
    {
        int format = *(int*)((nint)image + 540);
        switch (format)
        {
            case 3:
            {
                ᜆ(image, data, size);
                break;
            }
            case 7:
            {
                auj(image, data, size);
                break;
            }
            default:
            {
                ᜀ(50529281u);
                break;
            }
        }
    }
    internal static unsafe void LoadGeneric(ᜌ.ឧ* image, byte* data, uint size)
    {
        ᜄ(image, data, size);
    }
    internal static unsafe int AttachDecoder(ᜌ.ឧ* image, dg* decoder)
    {
        // The status is recorded on the image through axc before it is returned, so the image
        // keeps it even if the caller ignores the result.
        int status = ᜀ(decoder, (ᜌ.ល*)((nint)image + 136));
        axc(image, status);
        int result = status;
        return result;
    }
    internal static unsafe void SetFlag2(ᜌ.ឝ.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags | 2;
    }
    internal static unsafe void ClearFlag32(ᜌ.ឝ.ᜀ* flags)
    {
        *(int*)flags = *(int*)flags & -33;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag32(ᜌ.ឝ.ᜀ* flags)
    {
        int flag;
        if ((*(int*)flags & 32) != 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    internal static unsafe ᜌ.ឝ.ᜀ* ResetFlags(ᜌ.ឝ.ᜀ* flags)
    {
        *(int*)flags = 0;
        return flags;
    }
    internal static unsafe void ClearBuffer(ᜌ.ឝ* buffer)
    {
        // The 80 bytes must match the size of ᜌ.ឝ. The setters here write offsets up to 44 within
        // it.
        ᜀ((void*)buffer, 0, 80u);
    }
    internal static unsafe void SetBase(ᜌ.ឝ* buffer, ᜫ* value)
    {
        *(int*)buffer = (int)value;
    }
    internal static unsafe void SetValueAt8(ᜌ.ឝ* buffer, uint value)
    {
        *(int*)((nint)buffer + 8) = (int)value;
    }
    internal static unsafe void SetValueAt32(ᜌ.ឝ* buffer, uint value)
    {
        *(int*)((nint)buffer + 32) = (int)value;
    }
    internal static unsafe void SetValueAt36(ᜌ.ឝ* buffer, uint value)
    {
        *(int*)((nint)buffer + 36) = (int)value;
    }
    internal static unsafe void SetValueAt40(ᜌ.ឝ* buffer, uint value)
    {
        *(int*)((nint)buffer + 40) = (int)value;
    }
    internal static unsafe void SetStateFlag(ᜌ.ឝ* buffer)
    {
        // Sets bit 2 of the flag word at offset 44. ReleaseBuffer tests bit 32 of that word, not
        // this bit.
        SetFlag2((ᜌ.ឝ.ᜀ*)((nint)buffer + 44));
    }
    internal static unsafe void ReleaseBuffer(ᜌ.ឝ* buffer)
    {
        // Runs only when the base at offset 0 is set and bit 32 of the flag word at offset 44 is
        // set. The bit is cleared first, and the base and the value at offset 4 are zeroed after
        // ᜀ, so a second call does nothing.
        if (*(int*)buffer != 0 && HasFlag32((ᜌ.ឝ.ᜀ*)((nint)buffer + 44)))
        {
            ClearFlag32((ᜌ.ឝ.ᜀ*)((nint)buffer + 44));
            ᜀ(*(int*)((nint)buffer + 4), *(int*)buffer);
            *(int*)buffer = 0;
            *(int*)((nint)buffer + 4) = 0;
        }
    }
    internal static unsafe void DisposeBuffer(ᜌ.ឝ* buffer)
    {
        ReleaseBuffer(buffer);
    }
    internal static unsafe ᜌ.ឞ* Initialize(ᜌ.ឞ* item, uint value)
    {
        *(int*)item = (int)value;
        return item;
    }
    internal static unsafe void DestroyStringItem(ᜌ.ឡ* item)
    {
        ᜀ((tc.solvavan.StringDataItem*)item);
    }
    internal static unsafe void DestroyStringItem(ᜌ.អ* item)
    {
        ᜀ((tc.solvavan.StringDataItem*)item);
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag2(ᜌ.ឦ.ᜀ* flags)
    {
        int flag;
        if ((*(int*)flags & 2) != 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasFlag32(ᜌ.ឧ.ᜃ* flags)
    {
        int flag;
        if ((*(int*)flags & 32) != 0)
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }
        bool result = flag != 0;
        return result;
    }
    internal static unsafe void SetFlag16384(ᜌ.ឧ.ᜄ* flags)
    {
        *(int*)flags = *(int*)flags | 16384;
    }
    /// <summary>
    /// Rounds halves away from zero: 2.5 becomes 3 and -2.5 becomes -3. 0.0 takes the negative
    /// branch but still truncates to 0. Results outside int range are unspecified in an unchecked
    /// cast.
    /// </summary>
    internal static int Round(double value)
    {
        double adjusted;
        if (value > 0.0)
        {
            adjusted = value + 0.5;
        }
        else
        {
            adjusted = value - 0.5;
        }
        int result = (int)adjusted;
        return result;
    }
    internal static unsafe uint ResolveSize(ᜌ.ឧ* image, du* frame)
    {
        uint size = 0u;
        // A nonzero field at offset 6 means the frame carries its own size at offset 10. Otherwise
        // ᜁ computes the size.
        if (*(int*)((nint)frame + 6) != 0)
        {
            size = (uint)(*(int*)((nint)frame + 10));
        }
        else
        {
            size = ᜁ(image, frame);
        }
        uint result = size;
        return result;
    }
    internal static unsafe void ProcessFrame(ᜌ.ឧ* image, uint index, du* frame)
    {
        // Modes 2 and 5 at offset 348 are handled per image and ignore the index. Every other mode
        // is handled per frame. PrepareFrame, CompleteFrame and CloseFrame split on the same two
        // modes.
        int mode = *(int*)((nint)image + 348);
        switch (mode)
        {
            case 2:
            case 5:
            {
                HandleSpecialMode(image, frame);
                break;
            }
            default:
            {
                ᜁ(image, index, frame);
                break;
            }
        }
    }
    internal static unsafe void HandleSpecialMode(ᜌ.ឧ* image, du* frame)
    {
        int mode = *(int*)((nint)image + 348);
        switch (mode)
        {
            case 2:
            {
                HandleMode2(image, frame);
                break;
            }
            case 5:
            {
                HandleMode5(image, frame);
                break;
            }
        }
    }
    internal static unsafe void HandleMode2(ᜌ.ឧ* image, du* frame)
    {
        // The format here is the field at offset 112, not the one at 540 used by loading. Format 3
        // uses akg and format 7 uses akh on the object at offset 104; any other format does
        // nothing. Mode 2 also passes the rectangle at 116 and the resolution at 132, but mode 5
        // does not.
        int format = *(int*)((nint)image + 112);
        switch (format)
        {
            case 3:
            {
                ᜀ(image, frame, akg((ᜌ.ឥ*)((nint)image + 104)), (ᝇ*)((nint)image + 116), *(int*)((nint)image + 132));
                break;
            }
            case 7:
            {
                ᜀ(image, frame, akh((ᜌ.ឥ*)((nint)image + 104)), (ᝇ*)((nint)image + 116), *(int*)((nint)image + 132));
                break;
            }
        }
    }
    internal static unsafe void HandleMode5(ᜌ.ឧ* image, du* frame)
    {
        int format = *(int*)((nint)image + 112);
        switch (format)
        {
            case 3:
            {
                ᜀ(image, frame, akg((ᜌ.ឥ*)((nint)image + 104)));
                break;
            }
            case 7:
            {
                ᜀ(image, frame, akh((ᜌ.ឥ*)((nint)image + 104)));
                break;
            }
        }
    }
    internal static unsafe void PrepareFrame(ᜌ.ឧ* image, uint index, du* frame)
    {
        int mode = *(int*)((nint)image + 348);
        switch (mode)
        {
            case 2:
            case 5:
            {
                ᜃ(image, frame);
                break;
            }
            default:
            {
                ᜃ(image, index, frame);
                break;
            }
        }
    }
    internal static unsafe void CompleteFrame(ᜌ.ឧ* image, uint index, du* frame)
    {
        int mode = *(int*)((nint)image + 348);
        switch (mode)
        {
            case 2:
            case 5:
            {
                FinishSpecialMode(image);
                break;
            }
            default:
            {
                ᜅ(image, index, frame);
                break;
            }
        }
    }
    internal static unsafe void FinishSpecialMode(ᜌ.ឧ* image)
    {
        // For modes 2 and 5 the finish step ignores both frame and index.
        int mode = *(int*)((nint)image + 348);
        switch (mode)
        {
            case 2:
            {
                FinishMode2(image);
                break;
            }
            case 5:
            {
                FinishMode5(image);
                break;
            }
        }
    }
    internal static unsafe void FinishMode2(ᜌ.ឧ* image)
    {
        int format = *(int*)((nint)image + 112);
        switch (format)
        {
            case 3:
            {
                ᜀ(image, akg((ᜌ.ឥ*)((nint)image + 104)), (ᝇ*)((nint)image + 116), *(int*)((nint)image + 132));
                break;
            }
            case 7:
            {
                ᜀ(image, akh((ᜌ.ឥ*)((nint)image + 104)), (ᝇ*)((nint)image + 116), *(int*)((nint)image + 132));
                break;
            }
        }
    }
    internal static unsafe void FinishMode5(ᜌ.ឧ* image)
    {
        int format = *(int*)((nint)image + 112);
        switch (format)
        {
            case 3:
            {
                ᜀ(image, akg((ᜌ.ឥ*)((nint)image + 104)));
                break;
            }
            case 7:
            {
                ᜀ(image, akh((ᜌ.ឥ*)((nint)image + 104)));
                break;
            }
        }
    }
    internal static unsafe void CloseFrame(ᜌ.ឧ* image, uint index, du* frame)
    {
        int mode = *(int*)((nint)image + 348);
        switch (mode)
        {
            case 2:
            case 5:
            {
                ᜉ(image);
                break;
            }
            default:
            {
                ᜇ(image, index, frame);
                break;
            }
        }
    }
    /// <summary>
    /// Reconciles the size stored at frame offset 10 with what the allocator at image offset 544
    /// grants for the amount awr reports.
    /// </summary>
    internal static unsafe uint ReserveFrame(ᜌ.ឧ* image, du* frame)
    {
        uint reserved = 0u;
        uint required = awr(image, frame);
        reserved = ᜀ((ᜌ.ឤ*)((nint)image + 544), required);
        // Zero means the frame has no size of its own, so it adopts the reserved amount.
        if (*(int*)((nint)frame + 10) == 0)
        {
            *(int*)((nint)frame + 10) = (int)reserved;
        }
        // Only a stored size smaller than the reservation raises 167970051 through ᜀ. A larger one
        // is accepted and passed on. The comparison is unsigned.
        if (*(int*)((nint)frame + 10) != (int)reserved && (uint)(*(int*)((nint)frame + 10)) < reserved)
        {
            ᜀ(167970051u);
        }
        ᜀ((ᜌ.ឤ*)((nint)image + 544), *(int*)((nint)frame + 6), (uint)(*(int*)((nint)frame + 10)), required);
        // Returns the frame size. This is zero only when both the stored size and the reservation
        // were zero.
        uint result = (uint)(*(int*)((nint)frame + 10));
        return result;
    }
    internal static unsafe void WriteFrame(ᜌ.ឧ* image, du* frame)
    {
        // The field at offset 36 and the bounds pointer at offset 40 must both be nonzero. Also,
        // afe must map the field at 36 to kind 12 or 4. Any other case raises 167970054 through ᜀ.
        if (*(int*)((nint)frame + 36) == 0 || *(int*)((nint)frame + 40) == 0)
        {
            ᜀ(167970054u);
        }
        uint quality;
        bool isType5, isKind12;
        uint kind = afe(*(int*)((nint)frame + 36));
        switch (kind)
        {
            case 12:
            {
                break;
            }
            case 4:
            {
                break;
            }
            default:
            {
                ᜀ(167970054u);
                break;
            }
        }
        byte type5Flag;
        byte kind12Flag;
        if (kind == 12u)
        {
            kind12Flag = 1;
        }
        else
        {
            kind12Flag = 0;
        }
        isKind12 = kind12Flag != 0;
        if (wl((int)(*(ushort*)((nint)frame + 14))) == 5)
        {
            type5Flag = 1;
        }
        else
        {
            type5Flag = 0;
        }
        isType5 = type5Flag != 0;
        int qualityValue;
        // A stored quality of zero means unset and becomes 100. A nonzero 16-bit value passes
        // through unchanged, so 75 stays 75.
        if (*(ushort*)((nint)frame + 32) != 0)
        {
            qualityValue = *(ushort*)((nint)frame + 32);
        }
        else
        {
            qualityValue = 100;
        }
        quality = (uint)qualityValue;
        // Formats 3 and 7 at offset 540 go to ᜁ. Other formats go to ᜀ when ajy holds for the
        // image, otherwise to ᜂ. All three receive the same kind, type and quality.
        if (IsDirectFormat(image))
        {
            ᜁ(image, frame, isKind12, isType5, quality);
        }
        else if (ajy((ᜌ.ហ*)image))
        {
            ᜀ(image, frame, isKind12, isType5, quality);
        }
        else
        {
            ᜂ(image, frame, isKind12, isType5, quality);
        }
    }
    /// <summary>
    /// Output size starts as the absolute width and height of the image rectangle at offsets 116 to
    /// 128. A rectangle stored with right before left, or bottom above top, still gives positive
    /// extents.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ComputePixelSize(ᜌ.ឧ* image, du* frame, ab* size)
    {
        int resolution;
        ᝇ* bounds;
        int frameResolution, pageResolution;
        byte valid;
        int height, width;
        if (*(int*)((nint)image + 124) - *(int*)((nint)image + 116) < 0)
        {
            width = -(*(int*)((nint)image + 124) - *(int*)((nint)image + 116));
        }
        else
        {
            width = *(int*)((nint)image + 124) - *(int*)((nint)image + 116);
        }
        *(int*)size = width;
        if (*(int*)((nint)image + 128) - *(int*)((nint)image + 120) < 0)
        {
            height = -(*(int*)((nint)image + 128) - *(int*)((nint)image + 120));
        }
        else
        {
            height = *(int*)((nint)image + 128) - *(int*)((nint)image + 120);
        }
        *(int*)((nint)size + 4) = height;
        resolution = *(int*)((nint)image + 132);
        pageResolution = *(ushort*)((nint)frame + 44);
        frameResolution = *(ushort*)((nint)frame + 34);
        // A nonzero frame value at offset 34 always wins, even when it equals the image value. The
        // page value at offset 44 is used only when the frame value is zero. Both are read as
        // unsigned 16-bit, so neither is ever negative.
        if (frameResolution != 0 && frameResolution != resolution)
        {
            resolution = frameResolution;
        }
        else if (frameResolution == 0 && pageResolution != 0 && pageResolution != resolution)
        {
            resolution = pageResolution;
        }
        // A zero resolution keeps the rectangle extents from above. Otherwise the frame field at
        // offset 40 must point to a bounds rectangle, because it is dereferenced here. Each bounds
        // extent goes to ᜀ with the resolution and 1440.
        if (resolution != 0)
        {
            bounds = (ᝇ*)*(int*)((nint)frame + 40);
            *(int*)size = ᜀ(*(int*)((nint)bounds + 8) - *(int*)bounds, resolution, 1440);
            *(int*)((nint)size + 4) = ᜀ(*(int*)((nint)bounds + 12) - *(int*)((nint)bounds + 4), resolution, 1440);
        }
        // Returns false when either dimension is zero or negative. The values stay written to size
        // either way.
        if (*(int*)size > 0 && *(int*)((nint)size + 4) > 0)
        {
            valid = 1;
        }
        else
        {
            valid = 0;
        }
        if (valid != 0)
        {
            return true;
        }
        else
        {
            return false;
        }
    }
}
