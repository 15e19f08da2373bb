using System;
using Xunit;

// 002_part's helpers checked against the worked results of their doc comments. The records are
// byte arrays of the size the helpers read; only helpers that keep no real address in a 32-bit
// slot are called, since the tests run as a 64-bit process.
public unsafe class ColourTests
{
    [Fact]
    public void MakeLongPutsLowInBits0To15AndHighAbove()
    {
        Assert.Equal(65538u, Module1.MakeLong(1u, 2u));
        Assert.Equal(0x23450006u, Module1.MakeLong(0x12345u, 0x10006u));
    }

    [Fact]
    public void RgbToHslGivesHueAsFractionOfTheCircle()
    {
        double hue, saturation, lightness;
        Module1.RgbToHsl(0x0000FFu, &hue, &saturation, &lightness);
        Assert.Equal(0.0, hue, 6);
        Assert.Equal(1.0, saturation, 6);
        Assert.Equal(0.5, lightness, 6);
        Module1.RgbToHsl(0x00FF00u, &hue, &saturation, &lightness);
        Assert.Equal(1.0 / 3, hue, 6);
        Module1.RgbToHsl(0xFF0000u, &hue, &saturation, &lightness);
        Assert.Equal(2.0 / 3, hue, 6);
        // Red 255, blue 128: the red sector comes out negative and wraps to about 0.916.
        Module1.RgbToHsl(0x8000FFu, &hue, &saturation, &lightness);
        Assert.Equal(0.916, hue, 3);
        // A grey has hue and saturation 0.
        Module1.RgbToHsl(0x808080u, &hue, &saturation, &lightness);
        Assert.Equal(0.0, hue, 6);
        Assert.Equal(0.0, saturation, 6);
        Assert.Equal(128.0 / 255, lightness, 6);
    }

    [Fact]
    public void HslToRgbIsTheInverseAndTruncatesChannels()
    {
        Assert.Equal(255u, Module1.HslToRgb(0.0, 1.0, 0.5));
        Assert.Equal(0x00FF00u, Module1.HslToRgb(1.0 / 3, 1.0, 0.5));
        // 0.999 * 255 = 254.7 becomes 254 in every channel of a grey.
        Assert.Equal(0xFEFEFEu, Module1.HslToRgb(0.0, 0.0, 0.999));
    }

    [Fact]
    public void BlendColorsRoundsTheWeightedMeanPerChannel()
    {
        // Red (200 + 300 + 2) / 4 = 125, green 0, blue (10 + 0 + 2) / 4 = 3.
        Assert.Equal(0x03007Du, Module1.BlendColors(0x0A00C8u, 0x000064u, 1u, 4u));
    }
}

public unsafe class FlagAndMemoryTests
{
    [Fact]
    public void CodeToMaskAndMaskToCodeMapOnlyCodes40And41()
    {
        Assert.Equal(16777216u, Module1.CodeToMask(40u));
        Assert.Equal(256u, Module1.CodeToMask(41u));
        Assert.Equal(0u, Module1.CodeToMask(42u));
        Assert.Equal(40u, Module1.MaskToCode(16777216u));
        Assert.Equal(41u, Module1.MaskToCode(256u));
    }

    [Fact]
    public void CompareBytesReturnsTheDifferenceOfTheFirstUnequalPair()
    {
        byte* first = stackalloc byte[] { 1, 5 };
        byte* second = stackalloc byte[] { 1, 9 };
        Assert.Equal(-4, Module1.CompareBytes(first, second, 2));
        Assert.Equal(0, Module1.CompareBytes(first, second, 1));
        Assert.Equal(0, Module1.CompareBytes(first, second, 0));
    }

    [Fact]
    public void DuplicateCharsCopiesIntoAnAlignedBlock()
    {
        fixed (char* text = "Seite")
        {
            char* copy = Module1.DuplicateChars(text, 5u);
            Assert.Equal(0L, (long)copy % 8);
            Assert.Equal("Seite", new string(copy, 0, 5));
            Module1.Free(copy);
        }
    }

    [Fact]
    public void ZeroFillClearsAWhole72ByteEntry()
    {
        byte[] entry = new byte[73];
        for (int i = 0; i < entry.Length; i++)
        {
            entry[i] = 0xFF;
        }
        fixed (byte* p = entry)
        {
            Module1.ZeroFill((ᜈ.aj*)p);
        }
        Assert.All(new ArraySegment<byte>(entry, 0, 72), b => Assert.Equal(0, b));
        Assert.Equal(0xFF, entry[72]);
    }
}

public unsafe class VectorTests
{
    // A vector of 16-byte rects: begin, end of used elements and end of storage. The addresses
    // are never dereferenced, so made-up values do.
    private static void Fill(int* vector, int size, int capacity)
    {
        vector[0] = 0x1000;
        vector[1] = 0x1000 + size * 16;
        vector[2] = 0x1000 + capacity * 16;
    }

    [Fact]
    public void VectorGrowToAddsHalfTheCapacityButNeverLessThanRequested()
    {
        int* vector = stackalloc int[3];
        Fill(vector, 0, 10);
        Assert.Equal(15u, Module1.VectorGrowTo((ᜁ.ᝂ*)vector, 11u));
        Assert.Equal(20u, Module1.VectorGrowTo((ᜁ.ᝂ*)vector, 20u));
        Fill(vector, 0, 0);
        Assert.Equal(7u, Module1.VectorGrowTo((ᜁ.ᝂ*)vector, 7u));
    }

    [Fact]
    public void VectorReserveExtraRaisesPastTheLargestSize()
    {
        int* vector = stackalloc int[3];
        Fill(vector, 1, 1);
        Assert.Throws<InvalidOperationException>(() => Module1.VectorReserveExtra((ᜁ.ᝂ*)vector, 268435455u));
        // Spare slots that already cover the count leave the vector as it is.
        Fill(vector, 1, 4);
        Module1.VectorReserveExtra((ᜁ.ᝂ*)vector, 3u);
        Assert.Equal(4u, Module1.VectorCapacity((ᜁ.ᝂ*)vector));
    }
}

public unsafe class ControlStateTests
{
    [Fact]
    public void IsCommandEnabledFollowsTheOptionBits()
    {
        byte[] record = new byte[2449];
        fixed (byte* p = record)
        {
            ᜈ.ak* state = (ᜈ.ak*)p;
            int* options = (int*)(p + 2092);
            // Command 3 is always disabled; the others are enabled while their option bit is clear.
            Assert.False(Module1.IsCommandEnabled(state, 3));
            Assert.True(Module1.IsCommandEnabled(state, 4));
            Assert.True(Module1.IsCommandEnabled(state, 99));
            *options = 2;
            Assert.False(Module1.IsCommandEnabled(state, 4));
            Assert.True(Module1.IsCommandEnabled(state, 99));
            *options = 1;
            Assert.False(Module1.IsCommandEnabled(state, 99));
        }
    }

    [Fact]
    public void FindEntryIndexReturnsZeroForKeysOutsideTheRange()
    {
        byte[] record = new byte[2449];
        int* key = stackalloc int[2];
        fixed (byte* p = record)
        {
            ᜈ.ak* state = (ᜈ.ak*)p;
            *(int*)(p + 2096) = 10;
            *(int*)(p + 2100) = 20;
            *(int*)(p + 2116) = 1;
            *key = 9;
            Assert.Equal(0u, Module1.FindEntryIndex(state, (ᜊ*)key));
            *key = 20;
            Assert.Equal(0u, Module1.FindEntryIndex(state, (ᜊ*)key));
            // Inside the range, a count of 0 skips the scan.
            *(int*)(p + 2116) = 0;
            *key = 10;
            Assert.Equal(0u, Module1.FindEntryIndex(state, (ᜊ*)key));
        }
    }
}
