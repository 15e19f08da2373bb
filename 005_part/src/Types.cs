using System.Runtime.InteropServices;

// The structs the helpers point at. The helpers reach every field through byte offsets from the
// struct's address, so each struct only fixes its size; the comments list the offsets the code reads.
// Sizes marked "at least" are the highest offset read, the others are fixed by a copy, fill or stride.

/// <summary>Placeable metafile header, 22 bytes: key @0, bounds @6..@12, unit @14, checksum @20.</summary>
[StructLayout(LayoutKind.Sequential, Size = 22)] internal struct am { }
/// <summary>Object info, 24 bytes.</summary>
[StructLayout(LayoutKind.Sequential, Size = 24)] internal struct fc { }
/// <summary>Size, 8 bytes: cx, cy.</summary>
[StructLayout(LayoutKind.Sequential, Size = 8)] internal struct ab { }
/// <summary>16 raw bytes.</summary>
[StructLayout(LayoutKind.Sequential, Size = 16)] internal struct b { }
/// <summary>Variant, 16 bytes: type tag @0, payload @8.</summary>
[StructLayout(LayoutKind.Sequential, Size = 16)] internal struct c { }
/// <summary>The variant seen as its base.</summary>
[StructLayout(LayoutKind.Sequential, Size = 16)] internal struct d { }
/// <summary>Rect, 16 bytes: left, top, right, bottom.</summary>
[StructLayout(LayoutKind.Sequential, Size = 16)] internal struct ᝇ { }
[StructLayout(LayoutKind.Sequential, Size = 16)] internal struct ᝢ { }
/// <summary>Standard metafile header: three 16-bit words (at least 6 bytes).</summary>
[StructLayout(LayoutKind.Sequential, Size = 6)] internal struct ᝰ { }
/// <summary>Record header: ushort @2, int @4, shorts @16 and @18 (at least 20 bytes).</summary>
[StructLayout(LayoutKind.Sequential, Size = 20)] internal struct ef { }
/// <summary>
/// Frame descriptor, at least 46 bytes: sizes @6 and @10, ushorts @14, @16, @18, int @28, ushorts @32
/// and @34, kind @36, rect address @40, ushort @44.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size = 46)] internal struct du { }
// Metafile, device, window and bitmap objects, used only through pointers.
internal struct ah { }
internal struct aj { }
internal struct h { }
internal struct ᜫ { }
internal struct ᜬ { }
internal struct ᜰ { }
// Slots holding one 32-bit interface pointer.
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct bg { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct bh { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct dg { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct dj { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct dk { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct dl { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct dm { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct dn { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᠿ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡀ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡁ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡂ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡃ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡄ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡅ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡆ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡇ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡈ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡉ { }
[StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᡊ { }
// The interfaces the slots hold, used only through pointers.
internal struct IDataObject { }
internal struct IEnumFORMATETC { }
internal struct IEnumUnknown { }
internal struct IPropertyBag2 { }
internal struct IStream { }
internal struct IUnknown { }
internal struct IWICBitmap { }
internal struct IWICBitmapDecoder { }
internal struct IWICBitmapDecoderInfo { }
internal struct IWICBitmapEncoder { }
internal struct IWICBitmapEncoderInfo { }
internal struct IWICBitmapFrameDecode { }
internal struct IWICBitmapFrameEncode { }
internal struct IWICComponentInfo { }
internal struct IWICFormatConverter { }
internal struct IWICImagingFactory { }
internal struct IWICMetadataQueryReader { }
internal struct IWICPalette { }
internal struct IWICPixelFormatInfo2 { }
internal struct IWICStream { }

namespace std
{
    internal struct _Ref_count_base { }
    internal struct error_category { }
}

namespace tc.solvavan
{
    /// <summary>Ints @4..@16 (at least 20 bytes).</summary>
    [StructLayout(LayoutKind.Sequential, Size = 20)]
    internal struct ExtendedDataItem
    {
        [StructLayout(LayoutKind.Sequential, Size = 40)] internal struct ᜀ { }
    }
    internal struct StringDataItem { }
    /// <summary>Handle holder ᜆ.ᠮ @4.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 8)] internal struct Win32Thread { }
}

namespace ᜆ
{
    // Holders of one 32-bit handle: ឳ, ᝩ and ᝪ hold a device, ᜯ a bitmap, ᝬ and ᝫ the two kinds
    // of metafile, fd a file handle (-1 is invalid), ᠮ a thread.
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ឳ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜯ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝩ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝪ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝬ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᝫ { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct fd { }
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᠮ { }
}

namespace ᜉ
{
    /// <summary>
    /// Row decoder state, at least 1484 bytes: ints @36..@92, resolutions @108..@120, unit @148,
    /// dpi @212 and @216, flags ᜀ @224, input @232..@252, lengths @268 and @272, rows left @280,
    /// row address @316, read address @320, row limit and count @324 and @328, stride @336,
    /// bits available @340, bit offset @344, run @1424, @1436, colour @1452, ints @1460..@1480.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Size = 1484)]
    internal struct at
    {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜀ { }
    }
    /// <summary>Decoding tree node, 12 bytes: leaf flag @0, value or child address @4, child @8.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 12)] internal struct au { }
    internal enum aq { }
}

namespace ᜊ
{
    internal enum ប { }
}

namespace ᜍ
{
    internal struct ឨ { }
}

namespace ᜌ
{
    /// <summary>
    /// Image record, at least 744 bytes: base ហ @0, metafiles ឥ @104, format @112, bounds @116,
    /// resolution @132, info ល @136, mode @348, layout @360..@428, format code @540, frame data ឤ
    /// @544, ints @736 and @740.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Size = 744)]
    internal struct ឧ
    {
        internal enum ᜀ { }
        internal enum ᜁ { }
        /// <summary>Option word: six 2-bit groups.</summary>
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜃ { }
        /// <summary>Style word.</summary>
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜄ { }
    }
    /// <summary>Base of the image record: int @100 (at least 104 bytes).</summary>
    [StructLayout(LayoutKind.Sequential, Size = 104)] internal struct ហ { }
    /// <summary>Two metafile holders, 8 bytes: ᜆ.ᝬ @0, ᜆ.ᝫ @4.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 8)] internal struct ឥ { }
    /// <summary>Format info, 112 bytes.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 112)] internal struct ល { }
    /// <summary>Frame data: ints @180, @184, @188 (at least 192 bytes).</summary>
    [StructLayout(LayoutKind.Sequential, Size = 192)] internal struct ឤ { }
    /// <summary>Image buffer, 80 bytes: handle @0, ints @4..@40, rect @12..@24, flags ᜀ @44.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 80)]
    internal struct ឝ
    {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜀ { }
    }
    [StructLayout(LayoutKind.Sequential, Size = 40)]
    internal struct ឦ
    {
        [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ᜀ { }
    }
    /// <summary>Settings: ints @16..@48, byte flag @52 (at least 53 bytes).</summary>
    [StructLayout(LayoutKind.Sequential, Size = 53)] internal struct ស { }
    /// <summary>State word.</summary>
    [StructLayout(LayoutKind.Sequential, Size = 4)] internal struct ឞ { }
    // Workers that start with a Win32Thread, items that start with a ᝢ, a StringDataItem or an
    // ExtendedDataItem.
    internal struct ᠬ { }
    internal struct ᠭ { }
    internal struct ᠾ { }
    internal struct ឡ { }
    internal struct អ { }
    internal struct eh { }
}

namespace ᜌ.co
{
    internal enum ᜀ { }
}
