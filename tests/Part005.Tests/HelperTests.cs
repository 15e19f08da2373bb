using System;
using System.Runtime.InteropServices;
using Xunit;

// 005_part's helpers checked against the worked results of their doc comments. Only helpers that
// keep no real address in a 32-bit slot are called, since the tests run as a 64-bit process.
public unsafe class FormatTests
{
    private static int Detect(byte[] data)
    {
        fixed (byte* p = data)
        {
            return Module1.DetectFormat(p, (uint)data.Length, null);
        }
    }

    private static bool Matches(int format, byte[] data)
    {
        fixed (byte* p = data)
        {
            return Module1.MatchesFormat(format, p, (uint)data.Length);
        }
    }

    private static readonly byte[] Png = { 0x89, 0x50, 0x4E, 0x47, 0x0D, 0x0A, 0x1A, 0x0A, 0 };
    private static readonly byte[] Bmp = { 0x42, 0x4D, 0 };

    private static byte[] EnhancedMetafile()
    {
        byte[] data = new byte[88];
        data[0] = 1;
        data[4] = 88;
        data[40] = 0x20;
        data[41] = 0x45;
        data[42] = 0x4D;
        data[43] = 0x46;
        return data;
    }

    private static byte[] PlaceableMetafile()
    {
        byte[] data = new byte[22];
        fixed (byte* p = data)
        {
            Module1.ᜀ((am*)p, 0, 0, 100, 50, 1440u);
        }
        return data;
    }

    [Fact]
    public void DetectFormatNamesEachSignature()
    {
        Assert.Equal(1, Detect(Bmp));
        Assert.Equal(6, Detect(new byte[] { 0x47, 0x49, 0x46, 0x38, 0x39 }));
        Assert.Equal(5, Detect(new byte[] { 0xFF, 0xD8, 0xFF, 0xE0 }));
        Assert.Equal(4, Detect(Png));
        Assert.Equal(7, Detect(EnhancedMetafile()));
        Assert.Equal(3, Detect(PlaceableMetafile()));
        // A standard metafile header needs more than 18 bytes: type 1, header size 9, version 0x300.
        byte[] standard = new byte[19];
        standard[0] = 1;
        standard[2] = 9;
        standard[5] = 3;
        Assert.Equal(3, Detect(standard));
    }

    [Fact]
    public void MatchesFormatChecksOnlyTheGivenFormat()
    {
        Assert.True(Matches(4, Png));
        Assert.False(Matches(4, Bmp));
        Assert.True(Matches(7, EnhancedMetafile()));
        // A format without a check matches anything.
        Assert.True(Matches(0, Bmp));
    }

    [Fact]
    public void SignaturesNeedTheirMinimumLength()
    {
        // BMP needs more than 2 bytes, PNG at least 8.
        fixed (byte* p = Bmp)
        {
            Assert.False(Module1.IsBmp(p, 2u));
        }
        fixed (byte* p = Png)
        {
            Assert.False(Module1.IsPng(p, 7u));
        }
    }

    [Fact]
    public void PlaceableHeaderCarriesAnXorChecksum()
    {
        byte[] header = PlaceableMetafile();
        fixed (byte* p = header)
        {
            ushort* words = (ushort*)p;
            ushort sum = 0;
            for (int i = 0; i < 10; i++)
            {
                sum ^= words[i];
            }
            Assert.Equal(sum, words[10]);
            Assert.True(Module1.ᜀ(p, 22u, false));
            // A buffer shorter than 22 bytes is rejected.
            Assert.False(Module1.ᜀ(p, 21u, false));
            // A wrong checksum is rejected; zero is accepted and, when asked, filled in.
            words[10] ^= 1;
            Assert.False(Module1.ᜀ(p, 22u, false));
            words[10] = 0;
            Assert.True(Module1.ᜀ(p, 22u, true));
            Assert.Equal(sum, words[10]);
        }
    }

    [Fact]
    public void GetStridePadsRowsToWholeWords()
    {
        Assert.Equal(32, Module1.GetStride(10, 24));
        Assert.Equal(12, Module1.GetStride(10, 8));
        Assert.Equal(8, Module1.GetStride(10, 4));
        Assert.Equal(8, Module1.GetStride(33, 1));
        Assert.Equal(8, Module1.GetStride(3, 16));
        Assert.Equal(40, Module1.GetStride(10, 32));
        Assert.Equal(0, Module1.GetStride(10, 2));
    }
}

public unsafe class ValueTests
{
    [Fact]
    public void MakeLongKeepsTheLow16BitsOfEach()
    {
        Assert.Equal(0x23450006u, Module1.ᜀ(0x12345u, 0x6u));
    }

    [Fact]
    public void RoundTakesHalvesAwayFromZero()
    {
        Assert.Equal(3, Module1.Round(2.5));
        Assert.Equal(-3, Module1.Round(-2.5));
        Assert.Equal(0, Module1.Round(0.0));
    }

    [Fact]
    public void NormalizeStateKeepsTheBitOfHighestPriority()
    {
        int state = 0x12;
        Assert.Equal(7, Module1.NormalizeState((ᜌ.ឞ*)&state));
        Assert.Equal(16, state);
        state = 0x06;
        Assert.Equal(1, Module1.NormalizeState((ᜌ.ឞ*)&state));
        Assert.Equal(2, state);
        state = 0x80;
        Assert.Equal(0, Module1.NormalizeState((ᜌ.ឞ*)&state));
        Assert.Equal(0x80, state);
    }

    [Fact]
    public void GuidEqualsComparesAll16Bytes()
    {
        byte* first = stackalloc byte[16];
        byte* second = stackalloc byte[16];
        for (int i = 0; i < 16; i++)
        {
            first[i] = second[i] = (byte)i;
        }
        Assert.Equal(1, Module1.GuidEquals((b*)first, (b*)second));
        second[15] = 0;
        Assert.Equal(0, Module1.GuidEquals((b*)first, (b*)second));
    }
}

public unsafe class ErrorAndMemoryTests
{
    private static int Raised(Action raise)
    {
        return Assert.Throws<ExternalException>(raise).ErrorCode;
    }

    [Fact]
    public void RaiseErrorMapsTheListedHresults()
    {
        Assert.Equal(16977921, Raised(() => Module1.RaiseError(-2147024882, 7u)));
        // An HRESULT not listed keeps the caller's code; the last two share one code.
        Assert.Equal(7, Raised(() => Module1.RaiseError(-1, 7u)));
        Assert.Equal(201523209, Raised(() => Module1.RaiseError(-2003292320, 7u)));
        Assert.Equal(201523209, Raised(() => Module1.RaiseError(-2003292319, 7u)));
    }

    [Fact]
    public void OnlyNegativeCodesAreRaised()
    {
        Module1.ᜀ(0);
        Module1.ᜀ(1);
        Assert.Equal(-2147467261, Raised(() => Module1.ᜀ(-2147467261)));
    }

    [Fact]
    public void StringLengthOfAnEmptyStringIsZero()
    {
        sbyte* text = stackalloc sbyte[] { 0x61, 0x62, 0x63, 0 };
        Assert.Equal(3u, Module1.ᜀ(text));
        Assert.Equal(0u, Module1.ᜀ(text + 3));
    }

    [Fact]
    public void WideBufferAllocationCapsTheCount()
    {
        // A zero count returns null; a count whose byte size passes 32 bits raises.
        Assert.True(Module1.ᜀ(0u, (char*)null) == null);
        Assert.Throws<OutOfMemoryException>(() => { Module1.ᜀ(2147483648u, (char*)null); });
        char* buffer = Module1.ᜀ(5u, (char*)null);
        Assert.True(buffer != null);
        Module1.ᜁ((void*)buffer);
    }
}
