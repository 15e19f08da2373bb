using System;
using System.Runtime.InteropServices;

// The runtime routines the helpers call under their compiled names and whose work the calls make
// plain: allocating and freeing memory, filling, copying and comparing bytes, string lengths, and
// raising an error code.
internal partial class Module1
{
    /// <summary>
    /// Raises an HRESULT as an exception that carries it.
    /// </summary>
    internal static void wo(int hresult)
    {
        throw new ExternalException("HRESULT 0x" + hresult.ToString("X8"), hresult);
    }

    /// <summary>
    /// Raises one of the library's own error codes as an exception that carries it.
    /// </summary>
    internal static void ᜀ(uint code)
    {
        throw new ExternalException("Error " + code, (int)code);
    }

    /// <summary>
    /// Raised when a count is too large to allocate.
    /// </summary>
    internal static void zh()
    {
        throw new OutOfMemoryException();
    }

    /// <summary>
    /// Raised when memory cannot be allocated.
    /// </summary>
    internal static void aec()
    {
        throw new OutOfMemoryException();
    }

    /// <summary>
    /// Allocates size bytes on the process heap. The heap aligns every block for any basic type;
    /// a block that misses a stricter alignment is given back and null is returned.
    /// </summary>
    internal static unsafe void* zt(uint size, uint alignment)
    {
        void* memory = (void*)Marshal.AllocHGlobal((IntPtr)size);
        if (((ulong)memory & (alignment - 1u)) != 0u)
        {
            Marshal.FreeHGlobal((IntPtr)memory);
            memory = null;
        }
        return memory;
    }

    /// <summary>
    /// Frees a block from zt. Null is ignored.
    /// </summary>
    internal static unsafe void zw(void* memory)
    {
        if (memory != null)
        {
            Marshal.FreeHGlobal((IntPtr)memory);
        }
    }

    /// <summary>
    /// Allocates size bytes on the process heap; flag 64 asks for them zeroed.
    /// </summary>
    internal static unsafe void* ᜃ(uint flags, uint size)
    {
        void* memory = (void*)Marshal.AllocHGlobal((IntPtr)size);
        if ((flags & 64u) != 0u)
        {
            ᜀ(memory, 0, size);
        }
        return memory;
    }

    /// <summary>
    /// Frees a block from ᜃ. Null is ignored.
    /// </summary>
    internal static unsafe void afh(void* memory)
    {
        zw(memory);
    }

    /// <summary>
    /// Sets count bytes at target to the low byte of value.
    /// </summary>
    internal static unsafe void ᜀ(void* target, int value, uint count)
    {
        for (uint i = 0u; i < count; i++)
        {
            ((byte*)target)[i] = (byte)value;
        }
    }

    /// <summary>
    /// Copies count bytes from source to target and returns target.
    /// </summary>
    internal static unsafe void* ᜁ(void* target, void* source, uint count)
    {
        Buffer.MemoryCopy(source, target, count, count);
        return target;
    }

    /// <summary>
    /// Copies count bytes from source to target, which may overlap, and returns target.
    /// </summary>
    internal static unsafe void* afn(void* target, void* source, uint count)
    {
        Buffer.MemoryCopy(source, target, count, count);
        return target;
    }

    /// <summary>
    /// Compares count bytes as unsigned values: the difference of the first unequal pair, or 0.
    /// </summary>
    internal static unsafe int afo(void* first, void* second, uint count)
    {
        for (uint i = 0u; i < count; i++)
        {
            if (((byte*)first)[i] != ((byte*)second)[i])
            {
                return ((byte*)first)[i] - ((byte*)second)[i];
            }
        }
        return 0;
    }

    /// <summary>
    /// Length of a null-terminated byte string.
    /// </summary>
    internal static unsafe uint avg(sbyte* text)
    {
        uint length = 0u;
        while (text[length] != 0)
        {
            length++;
        }
        return length;
    }

    internal static unsafe int xd(sbyte* text)
    {
        return (int)avg(text);
    }

    /// <summary>
    /// Length of a null-terminated wide string.
    /// </summary>
    internal static unsafe int ᜀ(char* text)
    {
        int length = 0;
        while (text[length] != '\0')
        {
            length++;
        }
        return length;
    }
}
