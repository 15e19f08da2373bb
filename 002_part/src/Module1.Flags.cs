/*
 * Provides small helpers on Module1 that read, set, clear, copy and compare 32-bit flag words
 * reached through raw pointers, plus a few that read fields of an ᜈ.ak block at fixed byte
 * offsets. Each helper treats the first four bytes at its pointer as the whole value, so a flag
 * word may stand alone or sit inside ᜈ.ak, as the ᜈ.ah word at offset 2032 and the ᜆ.o word at
 * offset 2092 do. IsCommandEnabled ties these together by mapping a command number to one option
 * bit at 2092 or to a check on the word at 2032. A table of 72-byte ᜈ.aj records is reached
 * through a base at offset 2120 and a count at 2128, and GetLastEntry and ZeroFill both use that
 * 72-byte size. CodeToMask/MaskToCode and the Base21 and Base25 shifts form inverse pairs.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

internal partial class Module1
{
  /// <summary>
  /// The U1 marshalling makes the bool cross native boundaries as a single byte; the same attribute
  /// on every predicate here keeps that one-byte shape.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag64Set(ᜈ.ak.ᜀ* @as)
  {
    return (*(uint*) @as & 64U) > 0U;
  }

  internal static unsafe void SetFlag1024(ᜈ.ak.ᜀ* @as) => *(int*) @as |= 1024;

  /// <summary>
  /// Clear helpers AND with the complement written as a negative int, so -1025 is ~1024 and only
  /// bit 10 drops while every other bit is kept.
  /// </summary>
  internal static unsafe void ClearFlag1024(ᜈ.ak.ᜀ* @as) => *(int*) @as &= -1025;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag1024Set(ᜈ.ak.ᜀ* @as)
  {
    return (*(uint*) @as & 1024U) > 0U;
  }

  internal static unsafe void ClearFlag32768(ᜈ.ak.ᜀ* @as) => *(int*) @as &= -32769;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag32768Set(ᜈ.ak.ᜀ* @as)
  {
    return (*(uint*) @as & 32768U) > 0U;
  }

  /// <summary>
  /// -6145 is ~6144, so this clears bits 11 and 12 (2048 and 4096) together in a single write.
  /// </summary>
  internal static unsafe void ClearFlags6144(ᜈ.ak.ᜀ* @as) => *(int*) @as &= -6145;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag128Set(ᜈ.ak.ᜁ* @as)
  {
    return (*(uint*) @as & 128U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag256Set(ᜈ.ak.ᜁ* @as)
  {
    return (*(uint*) @as & 256U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag512Set(ᜈ.ak.ᜁ* @as)
  {
    return (*(uint*) @as & 512U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag1024Set(ᜈ.ak.ᜁ* @as)
  {
    return (*(uint*) @as & 1024U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag8192Set(ᜈ.ak.ᜁ* @as)
  {
    return (*(uint*) @as & 8192U) > 0U;
  }

  /// <summary>
  /// 384 is 128|256, so this is true when either bit 7 or bit 8 is set, not only when both are.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool HasAnyOf384(ᜈ.ak.ᜁ* @as)
  {
    return HasAnyFlag(@as, 384U);
  }

  /// <summary>
  /// 8064 covers bits 7 through 12 (128 up to 4096); any one of them set makes this true.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool HasAnyOf8064(ᜈ.ak.ᜁ* @as)
  {
    return HasAnyFlag(@as, 8064U);
  }

  /// <summary>
  /// 8191 is bits 0 through 12, so OR-ing it sets the low thirteen bits and leaves higher bits as
  /// they were.
  /// </summary>
  internal static unsafe void SetAllFlags(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 8191;

  /// <summary>
  /// Copies only the first 4 bytes, and returns the destination so calls can be chained like an
  /// assignment expression.
  /// </summary>
  [SpecialName]
  internal static unsafe ᜈ.ak.ᜁ* Assign(ᜈ.ak.ᜁ* @as, ᜈ.ak.ᜁ* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  internal static unsafe ᜈ.ak.ᜁ* Assign(ᜈ.ak.ᜁ* @as, uint* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool HasAnyFlag(ᜈ.ak.ᜁ* @as, uint @by)
  {
    return (*(uint*) @as & @by) > 0U;
  }

  internal static unsafe uint QueryFrom(ᜈ.ak* @as, uint @by, int @do)
  {
    return ᜀ(@as, @by, @do, @do);
  }

  [SpecialName]
  internal static unsafe ᜈ.ak.ᜃ* Assign(ᜈ.ak.ᜃ* @as, ᜈ.ak.ᜃ* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  /// <summary>
  /// The record count at offset 2128 is checked first so an empty table yields null instead of
  /// pointing one record before the base.
  /// </summary>
  internal static unsafe ᜈ.aj* GetLastEntry(ᜈ.ak* @as)
  {
    if (*(int*) ((byte*) @as + 2128) == 0)
      return null;
    // The base is stored as a 32-bit value at offset 2120 and records are 72 bytes, so the last
    // record is base + count*72 - 72; with a count of 3 that is base + 144.
    return (ᜈ.aj*) (*(int*) ((byte*) @as + 2120) + *(int*) ((byte*) @as + 2128) * 72 - 72);
  }

  /// <summary>
  /// Writes the count GetLastEntry reads; it does not touch the base at 2120 or the records
  /// themselves.
  /// </summary>
  internal static unsafe void SetEntryCount(ᜈ.ak* @as, uint @by) => *(int*) ((byte*) @as + 2128) = (int) @by;

  /// <summary>
  /// The emptiness test comes from abl, not from the count field at 2128 that SetEntryCount writes.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool HasNoItems(ᜈ.ak* @as) => (int) abl(@as) == 0;

  /// <summary>
  /// Returns early when the entry's word at offset 68 is zero or when ᜂ returns true for the flag
  /// word at offset 4.
  /// </summary>
  internal static unsafe void NotifyEntryState(ᜈ.ak* @as, ᜈ.aj* @by)
  {
    if (*(int*) ((byte*) @by + 68) == 0 || ᜂ((ᜈ.aj.ᜀ*) ((byte*) @by + 4)))
      return;
    // The third argument is 1 or 0 according to aaa on the same flag word at offset 4, and the
    // last two arguments are always 0.
    ᜀ(*(int*) ((byte*) @by + 68), 207U, aaa((ᜈ.aj.ᜀ*) ((byte*) @by + 4)) ? 1U : 0U, 0, 0);
  }

  internal static unsafe void ApplyToTarget(ᜈ.ak* @as, ᜌ* @by, uint @do) => ᜀ(@by, 0, 0, @do);

  /// <summary>
  /// Mask 72 is 64|8 compared against 64, so this is true only when bit 6 is set and bit 3 is
  /// clear; for 0x40 it is true, and for 0x48 it is false because 72 is not 64.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag64WithoutFlag8(ᜈ.ah* @as)
  {
    return MatchesMask(@as, 72U, 64U);
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool MatchesMask(ᜈ.ah* @as, uint @by, uint @do)
  {
    return ((int) *(uint*) @as & (int) @by) == (int) @do;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag1Set(ᜈ.aj.ᜀ* @as)
  {
    return (*(uint*) @as & 1U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag32Set(ᜈ.aj.ᜀ* @as)
  {
    return (*(uint*) @as & 32U) > 0U;
  }

  internal static unsafe void SetFlag64(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 64;

  internal static unsafe void ClearFlag64(ᜈ.aj.ᜀ* @as) => *(int*) @as &= -65;

  /// <summary>
  /// Reads a uint array that begins at offset 2160 with 4-byte slots, so index 3 reads offset 2172;
  /// the index is not range-checked.
  /// </summary>
  internal static unsafe uint GetSlot(ᜈ.ak* @as, uint @by) => *(uint*) ((byte*) @as + 2160 + (int) (@by * 4U));

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag64WithoutFlag8(ᜈ.ak* @as)
  {
    return IsFlag64WithoutFlag8((ᜈ.ah*) ((byte*) @as + 2032));
  }

  /// <summary>
  /// The pointer is held as a 32-bit value in the first word and is widened back to a pointer on
  /// read.
  /// </summary>
  internal static unsafe ᝑ* GetPointer(ᜇ.ᝥ* @as) => (ᝑ*) *(uint*) @as;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsNull(ᜇ.ᝥ* @as)
  {
    return (ᝑ*) *(uint*) @as == NullSource();
  }

  /// <summary>
  /// The old value goes to ᜂ only when it is non-null and differs from the new one, so assigning
  /// the same pointer again never passes it to ᜂ.
  /// </summary>
  internal static unsafe ᜇ.ᝦ* Assign(ᜇ.ᝦ* @as, ᝊ* @by)
  {
    if (*(int*) @as != (int) @by && *(int*) @as != (int) NullTarget())
    {
      ᜂ(*(int*) @as);
    }
    *(int*) @as = (int) @by;
    return @as;
  }

  internal static unsafe ᝊ* GetPointer(ᜇ.ᝦ* @as) => (ᝊ*) *(uint*) @as;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsNull(ᜇ.ᝦ* @as)
  {
    return (ᝊ*) *(uint*) @as == NullTarget();
  }

  internal static unsafe ᝊ* NullTarget() => (ᝊ*) 0;

  internal static unsafe ᝑ* NullSource() => (ᝑ*) 0;

  /// <summary>
  /// 16777472 is bit 24 (16777216) plus bit 8 (256), the two masks that CodeToMask produces.
  /// </summary>
  internal static unsafe uint GetMaskedBits(ᜆ.ᜯ* @as) => *(uint*) @as & 16777472U;

  internal static unsafe ᜆ.ᜯ* Clear(ᜆ.ᜯ* @as)
  {
    *(int*) @as = 0;
    return @as;
  }

  internal static unsafe ᜆ.ᜱ* Clear(ᜆ.ᜱ* @as)
  {
    *(int*) @as = 0;
    return @as;
  }

  internal static unsafe ᜆ.n* Clear(ᜆ.n* @as)
  {
    *(int*) @as = 0;
    return @as;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag1Set(ᜆ.o* @as)
  {
    return (*(uint*) @as & 1U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag2Set(ᜆ.o* @as)
  {
    return (*(uint*) @as & 2U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag256Set(ᜆ.o* @as)
  {
    return (*(uint*) @as & 256U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag512Set(ᜆ.o* @as)
  {
    return (*(uint*) @as & 512U) > 0U;
  }

  /// <summary>
  /// 1807 sets bits 0 to 3 and 8 to 10; with that value every LacksOption check that
  /// IsCommandEnabled uses returns false.
  /// </summary>
  internal static unsafe ᜆ.o* Initialize(ᜆ.o* @as)
  {
    *(int*) @as = 1807;
    return @as;
  }

  /// <summary>
  /// ut is called with whatever is stored, even zero, and the slot is zeroed afterward.
  /// </summary>
  internal static unsafe void Release(ᝁ** @as)
  {
    ut(*(int*) @as);
    *(int*) @as = 0;
  }

  /// <summary>
  /// A zero slot is skipped, so ᜃ only sees non-zero values, and the slot is zeroed afterward.
  /// </summary>
  internal static unsafe void Release(ᜌ** @as)
  {
    if (*(int*) @as == 0)
      return;
    ᜃ(*(int*) @as);
    *(int*) @as = 0;
  }

  internal static uint SubtractBase21(uint @as) => (uint) ((int) @as - 21 + 1);

  /// <summary>
  /// Maps 40 to bit 24 and 41 to bit 8; MaskToCode undoes this, and every other code gives 0.
  /// </summary>
  internal static uint CodeToMask(uint @as)
  {
    switch (@as)
    {
      case 40:
        return 16777216;
      case 41:
        return 256;
      default:
        return 0;
    }
  }

  internal static uint SubtractBase25(uint @as) => (uint) ((int) @as - 25 + 1);

  internal static unsafe ᜈ.ah* Clear(ᜈ.ah* @as)
  {
    *(int*) @as = 0;
    return @as;
  }

  internal static unsafe ᜈ.ah* Assign(ᜈ.ah* @as, uint @by)
  {
    *(int*) @as = (int) @by;
    return @as;
  }

  internal static unsafe ᜈ.ai* Assign(ᜈ.ai* @as, uint @by)
  {
    *(int*) @as = (int) @by;
    return @as;
  }

  internal static unsafe ᜈ.ai* Assign(ᜈ.ai* @as, uint* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  /// <summary>
  /// Returns the bits that differ between the two words, so a result of 0 means the words are
  /// equal, as NotEqual also tests.
  /// </summary>
  internal static unsafe uint Xor(ᜈ.ai* @as, uint* @by) => (uint) ((int) *(uint*) @as ^ (int) *(uint*) @by);

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool NotEqual(ᜈ.ai* @as, uint* @by)
  {
    return (int) *(uint*) @as != (int) *(uint*) @by;
  }

  /// <summary>
  /// Returns the value after the increment, so a stored 0 yields 1.
  /// </summary>
  internal static unsafe ᜈ.ᝤ.ᜀ Increment(ᜈ.ᝤ.ᜀ* @as)
  {
    *(int*) @as = *(int*) @as + 1;
    return (ᜈ.ᝤ.ᜀ) (int) *(uint*) @as;
  }

  internal static unsafe void SetFlag1(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 1;

  internal static unsafe void SetFlag2(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 2;

  internal static unsafe void SetFlag8(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 8;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag16Set(ᜈ.aj.ᜀ* @as)
  {
    return (*(uint*) @as & 16U) > 0U;
  }

  internal static unsafe void SetFlag32(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 32;

  internal static unsafe void SetFlag256(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 256;

  internal static unsafe void SetFlag512(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 512;

  /// <summary>
  /// 18 is 16|2, so bits 1 and 4 are set in one write.
  /// </summary>
  internal static unsafe void SetFlags18(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 18;

  /// <summary>
  /// 5 is 4|1, so bits 0 and 2 are set in one write.
  /// </summary>
  internal static unsafe void SetFlags5(ᜈ.aj.ᜀ* @as) => *(int*) @as |= 5;

  internal static unsafe ᜈ.aj.ᜀ* Clear(ᜈ.aj.ᜀ* @as)
  {
    *(int*) @as = 0;
    return @as;
  }

  internal static unsafe ᜈ.aj.ᜀ* Assign(ᜈ.aj.ᜀ* @as, ᜈ.aj.ᜀ* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  internal static unsafe void SetToOne(ᜈ.aj.ᜁ* @as) => *(int*) @as = 1;

  internal static unsafe ᜈ.aj.ᜁ* Clear(ᜈ.aj.ᜁ* @as)
  {
    *(int*) @as = 0;
    return @as;
  }

  internal static unsafe ᜈ.aj.ᜁ* Assign(ᜈ.aj.ᜁ* @as, uint* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  /// <summary>
  /// Passes the record, 0 and a length of 72 to ᜀ, the same 72-byte size GetLastEntry steps by.
  /// </summary>
  internal static unsafe void ZeroFill(ᜈ.aj* @as) => ᜀ((void*) @as, 0, 72U);

  /// <summary>
  /// The flag words at offsets 4 and 16 are cleared first, and then the whole 72-byte record goes
  /// through ZeroFill before the pointer is returned.
  /// </summary>
  internal static unsafe ᜈ.aj* Construct(ᜈ.aj* @as)
  {
    Clear((ᜈ.aj.ᜀ*) ((byte*) @as + 4));
    Clear((ᜈ.aj.ᜁ*) ((byte*) @as + 16));
    ZeroFill(@as);
    return @as;
  }

  internal static unsafe void Destruct(ᜈ.aj* @as)
  {
  }

  internal static unsafe void ResetTo4(ᜈ.ak.ᜀ* @as) => *(int*) @as = 4;

  internal static unsafe void SetFlag64(ᜈ.ak.ᜀ* @as) => *(int*) @as |= 64;

  /// <summary>
  /// Starts the word with only bit 15 (32768) set, the bit that IsFlag32768Set and ClearFlag32768
  /// act on.
  /// </summary>
  internal static unsafe ᜈ.ak.ᜀ* Initialize(ᜈ.ak.ᜀ* @as)
  {
    *(int*) @as = 32768;
    return @as;
  }

  internal static unsafe void SetFlag1(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 1;

  internal static unsafe void ClearFlag1(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -2;

  internal static unsafe void SetFlag2(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 2;

  internal static unsafe void SetFlag4(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 4;

  internal static unsafe void ClearFlag4(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -5;

  internal static unsafe void SetFlag8(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 8;

  internal static unsafe void ClearFlag8(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -9;

  internal static unsafe void SetFlag16(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 16;

  internal static unsafe void ClearFlag16(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -17;

  internal static unsafe void SetFlag32(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 32;

  internal static unsafe void ClearFlag32(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -33;

  internal static unsafe void SetFlag64(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 64;

  internal static unsafe void ClearFlag64(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -65;

  internal static unsafe void SetFlag128(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 128;

  internal static unsafe void ClearFlag128(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -129;

  internal static unsafe void SetFlag256(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 256;

  internal static unsafe void ClearFlag256(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -257;

  internal static unsafe void SetFlag512(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 512;

  internal static unsafe void ClearFlag512(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -513;

  internal static unsafe void SetFlag1024(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 1024;

  internal static unsafe void ClearFlag1024(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -1025;

  internal static unsafe void SetFlag2048(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 2048;

  internal static unsafe void ClearFlag2048(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -2049;

  internal static unsafe void SetFlag4096(ᜈ.ak.ᜁ* @as) => *(int*) @as |= 4096;

  internal static unsafe void ClearFlag4096(ᜈ.ak.ᜁ* @as) => *(int*) @as &= -4097;

  /// <summary>
  /// 768 is 256|512, so either bit 8 or bit 9 makes this true.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool HasAnyOf768(ᜈ.ak.ᜁ* @as)
  {
    return HasAnyFlag(@as, 768U);
  }

  internal static unsafe ᜈ.ak.ᜁ* Clear(ᜈ.ak.ᜁ* @as)
  {
    *(int*) @as = 0;
    return @as;
  }

  /// <summary>
  /// Command 3 makes IsCommandEnabled return false without reading any option bit.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsReservedCommand(ᜈ.ak* @as, int @by) => @by == 3;

  /// <summary>
  /// The LacksOption helpers all read the ᜆ.o word at offset 2092 and invert one bit test, so a set
  /// bit means the command is off.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool LacksOption1(ᜈ.ak* @as)
  {
    return !IsFlag1Set((ᜆ.o*) ((byte*) @as + 2092));
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool LacksOption256(ᜈ.ak* @as)
  {
    return !IsFlag256Set((ᜆ.o*) ((byte*) @as + 2092));
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool LacksOption512(ᜈ.ak* @as)
  {
    return !IsFlag512Set((ᜆ.o*) ((byte*) @as + 2092));
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool LacksOption2(ᜈ.ak* @as)
  {
    return !IsFlag2Set((ᜆ.o*) ((byte*) @as + 2092));
  }

  internal static unsafe uint QueryRange(ᜈ.ak* @as, int @by, int @do) => ᜀ(@as, 0U, @by, @do);

  internal static unsafe uint QuerySingle(ᜈ.ak* @as, int @by) => QueryRange(@as, @by, @by);

  internal static unsafe void Refresh(ᜈ.ak* @as) => ᜆ(@as);

  internal static unsafe void Attach(ᜌ* @as, ᜈ.ak* @by) => ᜀ(@as, 0, @by);

  /// <summary>
  /// Starts from false, so reserved command 3 falls through to a false result.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsCommandEnabled(ᜈ.ak* @as, int @by)
  {
    bool flag = false;
    if (!IsReservedCommand(@as, @by))
    {
      switch (@by)
      {
        case 1:
        case 2:
        case 11:
        case 12:
        case 13:
        case 14:
        case 15:
        case 16:
        case 36:
        case 37:
          // These commands are enabled only while bit 8 (256) of the option word is clear.
          flag = LacksOption256(@as);
          break;
        case 4:
          flag = LacksOption2(@as);
          break;
        case 21:
        case 22:
        case 23:
        case 24:
        case 25:
        case 26:
        case 27:
        case 28:
        case 32:
        case 33:
        case 35:
        case 38:
        case 39:
        case 40:
        case 41:
          // These commands are enabled only while bit 9 (512) of the option word is clear.
          flag = LacksOption512(@as);
          break;
        case 31:
        case 34:
          // These two commands take their answer from ᜀ on the ᜈ.ah word at offset 2032 instead of
          // the option word.
          flag = ᜀ((ᜈ.ah*) ((byte*) @as + 2032));
          break;
        default:
          // Any other number, including ones with no group such as 5, is enabled only while bit 0
          // of the option word is clear.
          flag = LacksOption1(@as);
          break;
      }
    }
    return flag;
  }

  internal static unsafe void* DeletingDestructor(ᜈ.ak* @as, uint @by)
  {
    adh(@as);
    if ((@by & 1U) > 0U)
      ᜀ((void*) @as);
    return (void*) @as;
  }

  internal static unsafe void SetMaskedBits(ᜆ.ᜯ* @as, uint @by) => ReplaceBits(@as, 16777472U, @by);

  internal static unsafe ᜆ.ᜯ* Assign(ᜆ.ᜯ* @as, uint @by)
  {
    *(int*) @as = (int) @by;
    return @as;
  }

  internal static unsafe ᜆ.ᜯ* Assign(ᜆ.ᜯ* @as, ᜆ.ᜯ* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  internal static unsafe ᜆ.ᜯ* Assign(ᜆ.ᜯ* @as, uint* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool NotEqual(ᜆ.ᜯ* @as, ᜆ.ᜯ* @by)
  {
    return (int) *(uint*) @as != (int) *(uint*) @by;
  }

  /// <summary>
  /// Computes (old &amp; ~mask) | value without masking the value; with old 257, mask 16777472 and
  /// value 16777216 the result is 16777217, because bit 8 is cleared, bit 24 is set and bit 0 is
  /// kept.
  /// </summary>
  internal static unsafe void ReplaceBits(ᜆ.ᜯ* @as, uint @by, uint @do) => *(int*) @as = (int) *(uint*) @as & ~(int) @by | (int) @do;

  /// <summary>
  /// -1796 is ~1795, so this clears bits 0, 1, 8, 9 and 10 and keeps the rest.
  /// </summary>
  internal static unsafe void ClearOptions(ᜆ.o* @as) => *(int*) @as &= -1796;

  /// <summary>
  /// 770 is 2|256|512, the same three bits LacksOption2, LacksOption256 and LacksOption512 test.
  /// </summary>
  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool HasAnyOf770(ᜆ.o* @as)
  {
    return HasAnyFlag(@as, 770U);
  }

  internal static unsafe ᜆ.o* Assign(ᜆ.o* @as, ᜆ.o* @by)
  {
    *(int*) @as = *(int*) @by;
    return @as;
  }

  /// <summary>
  /// XOR-ing with another word flips exactly the bits set in it, so applying the same word twice
  /// restores the original value.
  /// </summary>
  internal static unsafe ᜆ.o* XorAssign(ᜆ.o* @as, ᜆ.o* @by)
  {
    *(int*) @as = (int) *(uint*) @as ^ (int) *(uint*) @by;
    return @as;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool HasAnyFlag(ᜆ.o* @as, uint @by)
  {
    return (*(uint*) @as & @by) > 0U;
  }

  /// <summary>
  /// Adds 20, so 1 maps back to 21, the inverse of SubtractBase21.
  /// </summary>
  internal static uint AddBase21(uint @as) => (uint) ((int) @as + 21 - 1);

  /// <summary>
  /// Only an exact single-bit value matches; a word with both bit 8 and bit 24 set, as
  /// GetMaskedBits can return, maps to 0.
  /// </summary>
  internal static uint MaskToCode(uint @as)
  {
    switch (@as)
    {
      case 16777216:
        return 40;
      case 256:
        return 41;
      default:
        return 0;
    }
  }

  /// <summary>
  /// Adds 24, so 1 maps back to 25, the inverse of SubtractBase25.
  /// </summary>
  internal static uint AddBase25(uint @as) => (uint) ((int) @as + 25 - 1);

  internal static unsafe void SetFlag2(ᜈ.ah* @as) => *(int*) @as |= 2;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag2Set(ᜈ.ah* @as)
  {
    return (*(uint*) @as & 2U) > 0U;
  }

  internal static unsafe void SetFlag4(ᜈ.ah* @as) => *(int*) @as |= 4;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag4Set(ᜈ.ah* @as)
  {
    return (*(uint*) @as & 4U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag8Set(ᜈ.ah* @as)
  {
    return (*(uint*) @as & 8U) > 0U;
  }

  internal static unsafe void SetFlag16(ᜈ.ah* @as) => *(int*) @as |= 16;

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag32Set(ᜈ.ah* @as)
  {
    return (*(uint*) @as & 32U) > 0U;
  }

  [return: MarshalAs(UnmanagedType.U1)]
  internal static unsafe bool IsFlag64Set(ᜈ.ah* @as)
  {
    return (*(uint*) @as & 64U) > 0U;
  }

  /// <summary>
  /// Like the other ᜈ.ah setters, this ORs a single bit in and leaves every other bit unchanged.
  /// </summary>
  internal static unsafe void SetFlag128(ᜈ.ah* @as) => *(int*) @as |= 128;
}
