using System;
using System.Runtime.InteropServices;

// The runtime routines the helpers call under their compiled names and whose work the calls make
// plain: allocating and freeing memory, filling and copying bytes and rects, the container size
// limits, and the failures an allocation or a growing container raises.
internal partial class Module1
{
    /// <summary>
    /// Allocates size bytes on the process heap. The heap aligns every block for any basic type;
    /// a block that misses a stricter alignment is given back and null is returned.
    /// </summary>
    internal static unsafe void* sk(uint size, uint alignment)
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
    /// Frees a block from sk. Null is ignored.
    /// </summary>
    internal static unsafe void uj(void* memory)
    {
        if (memory != null)
        {
            Marshal.FreeHGlobal((IntPtr)memory);
        }
    }

    /// <summary>
    /// Deletes an object whose memory came from the heap.
    /// </summary>
    internal static unsafe void ᜀ(void* memory)
    {
        uj(memory);
    }

    /// <summary>
    /// Deletes an array whose memory came from the heap.
    /// </summary>
    internal static unsafe void ᜁ(void* memory)
    {
        uj(memory);
    }

    /// <summary>
    /// Frees the block a buffer owns; the address is kept in a 32-bit word.
    /// </summary>
    internal static unsafe void ᜀ(ᜁ.ci* allocator, int memory)
    {
        uj((void*)memory);
    }

    internal static unsafe void ᜀ(ᜁ.ck* allocator, int memory)
    {
        uj((void*)memory);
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
    /// Copies count bytes from source to target.
    /// </summary>
    internal static unsafe void ᜀ(void* target, void* source, uint count)
    {
        Buffer.MemoryCopy(source, target, count, count);
    }

    /// <summary>
    /// Raised when memory cannot be allocated.
    /// </summary>
    internal static void tr()
    {
        throw new OutOfMemoryException();
    }

    /// <summary>
    /// Raised when rect storage cannot be allocated.
    /// </summary>
    internal static void tp()
    {
        throw new OutOfMemoryException();
    }

    /// <summary>
    /// Raised when the rect vector would grow past its largest size.
    /// </summary>
    internal static unsafe void xp(ᜁ.ᝂ* vector)
    {
        throw new InvalidOperationException("vector too long");
    }

    /// <summary>
    /// Raised when the record vector would grow past its largest size.
    /// </summary>
    internal static unsafe void ahx(ᜁ.រ* vector)
    {
        throw new InvalidOperationException("vector too long");
    }

    /// <summary>
    /// The largest element count of the rect vector, as its allocator reports it.
    /// </summary>
    internal static unsafe uint yd(ᜁ.ᝂ* vector)
    {
        ᜁ.ᝇ allocator;
        return WrapperMaxSize(GetAllocator((ᜁ.ᝆ*)vector, &allocator));
    }

    /// <summary>
    /// The largest element count of the record vector, as its allocator reports it.
    /// </summary>
    internal static unsafe uint ᜂ(ᜁ.រ* vector)
    {
        ᜁ.ស allocator;
        return MaxSize(CopyAllocator((ᜁ.ឞ*)vector, &allocator));
    }

    /// <summary>
    /// Copies the rects from first up to last to destination.
    /// </summary>
    internal static unsafe void yu(f* first, f* last, f* destination)
    {
        ᜀ((void*)destination, (void*)first, (uint)((byte*)last - (byte*)first));
    }

    /// <summary>
    /// Copies the rects from first up to last to destination and returns the end of the copy.
    /// </summary>
    internal static unsafe f* ᜀ(f* first, f* last, f* destination, ᜁ.ᜬ category)
    {
        yu(first, last, destination);
        return destination + (last - first);
    }

    /// <summary>
    /// Moves the rects from first up to last to destination and returns the end of the move;
    /// a rect moves by being copied.
    /// </summary>
    internal static unsafe f* ᜁ(f* first, f* last, f* destination, ᜁ.ᜬ category)
    {
        return ᜀ(first, last, destination, category);
    }

    /// <summary>
    /// Moves the rects from first up to last into the raw storage at destination and returns the
    /// end of the move.
    /// </summary>
    internal static unsafe f* ᜀ(f* first, f* last, f* destination, ᜁ.ᝇ* allocator, f* hint, ᜁ.ᜬ category)
    {
        return ᜀ(first, last, destination, category);
    }

    /// <summary>
    /// Fills count rects of raw storage at first with copies of value.
    /// </summary>
    internal static unsafe void ᜀ(f* first, uint count, f* value, ᜁ.ᝇ* allocator, f* hint, ᜁ.ᜬ category)
    {
        for (uint i = 0u; i < count; i++)
        {
            ᜀ((void*)(first + i), (void*)value, 16u);
        }
    }

    /// <summary>
    /// Constructs a rect at place from value (copy, move and copy-from-const alike).
    /// </summary>
    internal static unsafe void yy(ᜁ.ᝅ* allocator, f* place, f* value)
    {
        ᜀ((void*)place, (void*)value, 16u);
    }

    internal static unsafe void yx(ᜁ.ᝅ* allocator, f* place, f* value)
    {
        ᜀ((void*)place, (void*)value, 16u);
    }

    internal static unsafe void za(ᜁ.ᝅ* allocator, f* place, f* value)
    {
        ᜀ((void*)place, (void*)value, 16u);
    }
}
