using System.Runtime.InteropServices;

// The structs the helpers point at. The helpers reach every field through byte offsets from the
// struct's address, so each struct only fixes its size; the comments list the offsets the code reads.
// Sizes marked "at least" are the highest offset read, the others are fixed by a copy, fill or stride.

/// <summary>Rect, 16 bytes: left, top, right, bottom.</summary>
[StructLayout(LayoutKind.Sequential, Size = 16)] internal struct f { }
/// <summary>Point, 8 bytes: x, y.</summary>
[StructLayout(LayoutKind.Sequential, Size = 8)] internal struct ᜊ { }
/// <summary>Entry info, 16 bytes: key @0, values @4, @8 and @12.</summary>
[StructLayout(LayoutKind.Sequential, Size = 16)] internal struct ᝨ { }
/// <summary>Metrics: ints @12, @28, @36 (at least 40 bytes).</summary>
[StructLayout(LayoutKind.Sequential, Size = 40)] internal struct au { }
/// <summary>Format, 28 bytes: int @20, flags @24.</summary>
[StructLayout(LayoutKind.Sequential, Size = 28)] internal struct av { }
// Objects used only through pointers.
internal struct ac { }
internal struct s { }
internal struct ᜉ { }
internal struct ᜋ { }
internal struct ᜌ { }
internal struct ᝁ { }
internal struct ᝊ { }
internal struct ᝑ { }

namespace ᜁ
{
    // Vectors: begin @0, end of used elements @4, end of storage @8 (32-bit addresses).
    /// <summary>Vector of 16-byte rects.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 12)] internal struct ᝂ { }
    /// <summary>Vector of 20-byte records.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 12)] internal struct រ { }
    [StructLayout(LayoutKind.Sequential, Size = 12)] internal struct ᝈ { }
    [StructLayout(LayoutKind.Sequential, Size = 12)] internal struct ហ { }
    [StructLayout(LayoutKind.Sequential, Size = 12)] internal struct ᝆ { }
    [StructLayout(LayoutKind.Sequential, Size = 12)] internal struct ឞ { }
    // Iterators and owning buffers: one 32-bit address.
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝃ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜪ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ល { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct វ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ម { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct យ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct cw { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct dh { }
    /// <summary>Iterator category tag, empty.</summary>
    internal struct ᜬ { }
    // Allocators, deleters and the iterator-owner base, used only through pointers.
    internal struct ch { }
    internal struct ci { }
    internal struct cj { }
    internal struct ck { }
    internal struct cx { }
    internal struct di { }
    internal struct dj { }
    internal struct ៜ { }
    internal struct k { }
    internal struct ᜠ { }
    internal struct ᝅ { }
    internal struct ᝇ { }
    internal struct ឝ { }
    internal struct ស { }
}

namespace ᜂ
{
    internal struct ᜇ { }
}

namespace ᜃ
{
    /// <summary>Movable-memory holder, 12 bytes: handle @0, locked address @4, flags @8.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 12)]
    internal struct ᜈ
    {
        /// <summary>Flag word; bit 0 keeps the handle alive.</summary>
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜀ { }
    }
}

namespace ᜆ
{
    // Flag words.
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct n { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct o { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜯ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜰ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜱ { }
    /// <summary>Ten ints, 40 bytes.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 40)] internal struct ᜮ { }
}

namespace ᜇ
{
    // Holders of one 32-bit pointer: aa to ᜉ, ax to ac, be to ᜋ, ᝀ to ᝁ, ᝄ to s, ᝥ to ᝑ, ᝦ to ᝊ.
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct aa { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ax { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct be { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝀ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝄ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝥ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝦ { }
}

namespace ᜈ
{
    // Flag words.
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ah { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ai { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct at { }

    /// <summary>
    /// List entry, 72 bytes: int @0, flags ᜀ @4, int @12, flags ᜁ @16, ints @20 and @24, key @28,
    /// handle @68.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Size = 72)]
    internal struct aj
    {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜀ { }
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜁ { }
    }

    /// <summary>
    /// Control state, at least 2449 bytes: handle @4, default size @1292, ints @1980 and @1984,
    /// status ah @2032, state ᜀ @2036, options ᜆ.o @2092, key range @2096..@2100, entry count @2116
    /// and @2128, entry table address @2120, item holder @2156, slots @2160, slot copy @2352,
    /// slot flag bytes @2448.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Size = 2449)]
    internal struct ak
    {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜀ { }
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜁ { }
        internal enum ᜂ { }
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜃ { }
    }
}

namespace ᜈ.ᝤ
{
    internal enum ᜀ { }
}
