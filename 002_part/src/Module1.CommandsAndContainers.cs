/*
 * Provides small helpers that work on raw native memory at fixed byte offsets. RefreshFreeKey and
 * the two command runners read and update one shared state block: the flag words at offsets 2032
 * and 2036, the holder at 2156 and the key fields at 2164 and 2168. Pointer holders are tested
 * against per-type empty values, and each Reset releases the old pointer before it stores the new
 * one. A growable array of 20-byte elements is tracked by three int positions (start, end, end of
 * storage). The remaining helpers test or set bit masks, own char and byte buffers, and forward to
 * Math.
 */
using System;
using System.Runtime.InteropServices;

internal partial class Module1
{
	/// <summary>
	/// Recomputes the activity flag at offset 2036 from the key values adl returns, and picks a new
	/// key that clashes with none of them. wasActive holds the flag before od runs, so the last
	/// step can tell a switch from active to inactive. Only while the flag at 2032 passes ᜉ is slot
	/// 2 checked against slot 1. If either slot returns 1610612736, ᜊ is applied to the flag. If
	/// slot 2 differs from slot 1, ᜉ is applied instead.
	/// </summary>
	internal unsafe static void RefreshFreeKey(ᜈ.ak* state)
	{
		uint candidate;
		uint primaryKey = 0u;
		candidate = 0u;
		bool isActive;
		bool wasActive = aes((ᜈ.ak.ᜀ*)((byte*)state + 2036));
		od((ᜈ.ak.ᜀ*)((byte*)state + 2036));
		primaryKey = adl(state, 1u);
		if (primaryKey == 1610612736u)
		{
			ᜊ((ᜈ.ak.ᜀ*)((byte*)state + 2036));
		}
		else if (ᜉ((ᜈ.ah*)((byte*)state + 2032)))
		{
			candidate = adl(state, 2u);
			if (candidate == 1610612736u)
			{
				ᜊ((ᜈ.ak.ᜀ*)((byte*)state + 2036));
			}
			else if (primaryKey != candidate)
			{
				ᜉ((ᜈ.ak.ᜀ*)((byte*)state + 2036));
			}
		}
		// The flag is read again because the branches above may have changed it since wasActive
		// was taken.
		isActive = aes((ᜈ.ak.ᜀ*)((byte*)state + 2036));
		if (isActive)
		{
			primaryKey = adl(state, 0u);
			// The search starts at 197121 and counts up until the value matches neither adl slot 0
			// nor any of abm slots 3 through 15. For example, if slot 0 is 197121, slot 3 is
			// 197122 and no other slot matches, the loop stops at 197123. abm is called again on
			// every pass. The result goes into both 2168 and 2164.
			candidate = 197121u;
			while (candidate == primaryKey || candidate == abm(state, 3u) || candidate == abm(state, 4u) || candidate == abm(state, 5u) || candidate == abm(state, 6u) || candidate == abm(state, 7u) || candidate == abm(state, 8u) || candidate == abm(state, 9u) || candidate == abm(state, 10u) || candidate == abm(state, 11u) || candidate == abm(state, 12u) || candidate == abm(state, 13u) || candidate == abm(state, 14u) || candidate == abm(state, 15u))
			{
				candidate++;
			}
			*(uint*)((byte*)state + 2168) = candidate;
			*(uint*)((byte*)state + 2164) = candidate;
		}
		// Runs only when the flag went from active to inactive. It then calls ᜀ on the regions at
		// offsets 2160 and 2352 with a length of 64.
		if (isActive != wasActive && !isActive)
		{
			ᜀ((void*)((byte*)state + 2160), (void*)((byte*)state + 2352), 64u);
		}
	}

	/// <summary>
	/// Takes the local path when the flag at 2032 passes ᜊ and the holder at 2156 is set. In that
	/// case the holder's value from xz is returned, and key is passed to ᜀ with abm slot 5 and to ᜁ
	/// with abm slot 0. argument is not used there. Otherwise the call goes to ᜈ with the int at
	/// offset 4, command code 307, key and argument, and ᜈ's result is returned.
	/// </summary>
	internal unsafe static int RunPrimaryCommand(ᜈ.ak* state, uint key, int argument)
	{
		int num = 0;
		int result;
		if (ᜊ((ᜈ.ah*)((byte*)state + 2032)) && IsSet((ᜇ.ᝄ*)((byte*)state + 2156)))
		{
			num = xz((ᜇ.ᝄ*)((byte*)state + 2156));
			ᜀ(key, abm(state, 5u));
			ᜁ(key, abm(state, 0u));
			result = num;
		}
		else
		{
			num = ᜈ(*(int*)((byte*)state + 4), 307u, key, argument);
			result = num;
		}
		return result;
	}

	/// <summary>
	/// Same flow as RunPrimaryCommand. The only difference is that the fallback call to ᜈ sends
	/// command code 308.
	/// </summary>
	internal unsafe static int RunSecondaryCommand(ᜈ.ak* state, uint key, int argument)
	{
		int num = 0;
		int result;
		if (ᜊ((ᜈ.ah*)((byte*)state + 2032)) && IsSet((ᜇ.ᝄ*)((byte*)state + 2156)))
		{
			num = xz((ᜇ.ᝄ*)((byte*)state + 2156));
			ᜀ(key, abm(state, 5u));
			ᜁ(key, abm(state, 0u));
			result = num;
		}
		else
		{
			num = ᜈ(*(int*)((byte*)state + 4), 308u, key, argument);
			result = num;
		}
		return result;
	}

	/// <summary>
	/// A stored value at offset 1292 that is zero or negative leaves metrics untouched. A positive
	/// one is copied into the fields at 36, 28 and 12. For example, 14 sets all three to 14.
	/// </summary>
	internal unsafe static void ApplyDefaultSize(ᜈ.ak* state, au* metrics)
	{
		if (*(int*)((byte*)state + 1292) > 0)
		{
			*(int*)((byte*)metrics + 36) = *(int*)((byte*)state + 1292);
			*(int*)((byte*)metrics + 28) = *(int*)((byte*)metrics + 36);
			*(int*)((byte*)metrics + 12) = *(int*)((byte*)metrics + 28);
		}
	}

	/// <summary>
	/// Nothing changes when ᜂ(format, 28) is true. Otherwise the mask -257 clears only bit 256 of
	/// the field at offset 24, for example 0x1FF becomes 0xFF. The size at offset 20 is then
	/// overwritten only when the stored value at 1292 is positive.
	/// </summary>
	internal unsafe static void ApplyDefaultSize(ᜈ.ak* state, av* format)
	{
		if (!ᜂ((void*)format, 28u))
		{
			*(int*)((byte*)format + 24) &= -257;
			if (*(int*)((byte*)state + 1292) > 0)
			{
				*(int*)((byte*)format + 20) = *(int*)((byte*)state + 1292);
			}
		}
	}

	internal unsafe static ᜉ* GetPointer(ᜇ.aa* holder)
	{
		ᜉ* result = *(ᜉ**)holder;
		return result;
	}

	/// <summary>
	/// The set and empty tests below all follow one pattern. Each reads the first pointer in the
	/// holder and compares it with that type's empty value, so for any holder IsSet is always the
	/// opposite of IsEmpty.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSet(ᜇ.aa* holder)
	{
		int result;
		if (*(ᜉ**)holder != NullReference())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsEmpty(ᜇ.aa* holder)
	{
		int result;
		if (*(ᜉ**)holder == NullReference())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSet(ᜇ.ᝄ* holder)
	{
		int result;
		if (*(void**)holder != (void*)NullItem())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsEmpty(ᜇ.ᝄ* holder)
	{
		int result;
		if (*(void**)holder == (void*)NullItem())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsEmpty(ᜇ.ax* holder)
	{
		int result;
		if (*(ac**)holder == NullAcPointer())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	internal unsafe static ac* NullAcPointer()
	{
		ac* result = null;
		return result;
	}

	/// <summary>
	/// The SetFlagGroup methods OR fixed masks into the flag word and never clear a bit. 432 sets
	/// bits 4, 5, 7 and 8. The others set bits 0 to 2 (7), bit 9 (512), bit 6 (64) and bits 10 to
	/// 12 (7168).
	/// </summary>
	internal unsafe static void SetFlagGroupA(ᜈ.ak.ᜁ* flags)
	{
		*(int*)flags |= 432;
	}

	internal unsafe static void SetFlagGroupB(ᜈ.ak.ᜁ* flags)
	{
		*(int*)flags |= 7;
	}

	internal unsafe static void SetFlagGroupC(ᜈ.ak.ᜁ* flags)
	{
		*(int*)flags |= 512;
	}

	internal unsafe static void SetFlagGroupD(ᜈ.ak.ᜁ* flags)
	{
		*(int*)flags |= 64;
	}

	internal unsafe static void SetFlagGroupE(ᜈ.ak.ᜁ* flags)
	{
		*(int*)flags |= 7168;
	}

	internal unsafe static void Release(ᜋ* item)
	{
		sv(item);
	}

	/// <summary>
	/// The pointer is released through sv first, and the holder is then set to null, so the holder
	/// no longer points at the released item.
	/// </summary>
	internal unsafe static void ReleaseAndClear(ᜋ** holder)
	{
		sv(*(ᜋ**)holder);
		*(ᜋ**)holder = null;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasDefaultFlags(ᜈ.ah* flags)
	{
		bool result = ᜀ(flags, 288u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag64(ᜈ.aj.ᜀ* flags)
	{
		int result;
		if ((*(int*)flags & 64) != 0)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	/// <summary>
	/// HasBaseFlags tests bits 0 and 1 (mask 3). HasExtendedFlags also tests bit 2 (mask 7). Each
	/// is true if any bit in its mask is set.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasBaseFlags(ᜈ.aj.ᜁ* flags)
	{
		bool result = HasAnyFlag(flags, 3u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasExtendedFlags(ᜈ.aj.ᜁ* flags)
	{
		bool result = HasAnyFlag(flags, 7u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasAnyFlag(ᜈ.aj.ᜁ* flags, uint mask)
	{
		uint num = *(uint*)flags;
		bool result;
		if ((num & mask) != 0u)
		{
			result = true;
		}
		else
		{
			result = false;
		}
		return result;
	}

	/// <summary>
	/// Compares only the bits in mask with value, and ignores every other bit. For example, with
	/// mask 7 and value 2, the flags 0b1010 give 0b010 and match, while 0b1011 gives 0b011 and does
	/// not.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool FlagsMatch(ᜈ.aj.ᜁ* flags, uint mask, uint value)
	{
		uint num = *(uint*)flags;
		bool result;
		if ((num & mask) == value)
		{
			result = true;
		}
		else
		{
			result = false;
		}
		return result;
	}

	/// <summary>
	/// True only when abo reports slot 1 as not set and the int at offset 1980 equals 1073741824.
	/// IsFirstSlotDefault makes the same test for slot 0 against offset 1984.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSecondSlotDefault(ᜈ.ak* state)
	{
		int result;
		if (!abo(state, 1u) && *(int*)((byte*)state + 1980) == 1073741824)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsFirstSlotDefault(ᜈ.ak* state)
	{
		int result;
		if (!abo(state, 0u) && *(int*)((byte*)state + 1984) == 1073741824)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	/// <summary>
	/// The old pointer is freed through ᜂ only when it is non-null and differs from value.
	/// Resetting a holder to the pointer it already holds therefore does not free the object that
	/// stays stored. The holder is returned, so calls can be chained.
	/// </summary>
	internal unsafe static ᜇ.ax* Reset(ᜇ.ax* holder, ac* value)
	{
		if (*(ac**)holder != value && *(ac**)holder != NullAcPointer())
		{
			ᜂ((void*)(*(ac**)holder));
		}
		*(ac**)holder = value;
		ᜇ.ax* result = holder;
		return result;
	}

	internal unsafe static ac* GetPointer(ᜇ.ax* holder)
	{
		ac* result = *(ac**)holder;
		return result;
	}

	/// <summary>
	/// Same rule as the other Reset, but the old container is released through Release (sv) rather
	/// than ᜂ.
	/// </summary>
	internal unsafe static ᜇ.be* Reset(ᜇ.be* holder, ᜋ* value)
	{
		if (*(ᜋ**)holder != value && *(ᜋ**)holder != NullContainer())
		{
			Release(*(ᜋ**)holder);
		}
		*(ᜋ**)holder = value;
		ᜇ.be* result = holder;
		return result;
	}

	internal unsafe static ᜋ* GetPointer(ᜇ.be* holder)
	{
		ᜋ* result = *(ᜋ**)holder;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsEmpty(ᜇ.be* holder)
	{
		int result;
		if (*(ᜋ**)holder == NullContainer())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	internal unsafe static void ReleaseAndClear(ᝊ** holder)
	{
		ut(*(ᝊ**)holder);
		*(ᝊ**)holder = null;
	}

	/// <summary>
	/// The vector keeps three ints: start position at offset 0, end of the used elements at 4, and
	/// end of storage at 8. Begin builds the iterator from the start position and End from the end
	/// position, and both are tied to the vector through ᜀ.
	/// </summary>
	internal unsafe static ᜁ.ល* Begin(ᜁ.រ* vector, ᜁ.ល* iterator)
	{
		ᜀ(iterator, *(int*)vector, (ᜁ.ᜠ*)vector);
		ᜁ.ល* result = iterator;
		return result;
	}

	internal unsafe static ᜁ.ល* End(ᜁ.រ* vector, ᜁ.ល* iterator)
	{
		ᜀ(iterator, *(int*)((byte*)vector + 4), (ᜁ.ᜠ*)vector);
		ᜁ.ល* result = iterator;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsEmpty(ᜁ.រ* vector)
	{
		int result;
		if (*(int*)vector == *(int*)((byte*)vector + 4))
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	internal unsafe static ᜁ.ល* Increment(ᜁ.ល* iterator)
	{
		Increment((ᜁ.វ*)iterator);
		ᜁ.ល* result = iterator;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool NotEqual(ᜁ.វ* left, ᜁ.វ* right)
	{
		int result;
		if (!AreEqual(left, right))
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	/// <summary>
	/// Does nothing if the unused room already holds count more elements. Otherwise ahx is called
	/// when ᜂ(vector) minus the current size is below count. The vector is then regrown through ᜁ
	/// to the size CalculateGrowth returns for size plus count.
	/// </summary>
	internal unsafe static void Reserve(ᜁ.រ* vector, uint count)
	{
		if (UnusedCapacity(vector) < count)
		{
			if (ᜂ(vector) - Size(vector) < count)
			{
				ahx(vector);
			}
			ᜁ(vector, CalculateGrowth(vector, Size(vector) + count));
		}
	}

	internal unsafe static ᜁ.ឝ* InitAllocator(ᜁ.ឝ* allocator)
	{
		return allocator;
	}

	internal unsafe static ᜁ.ស* CopyAllocator(ᜁ.ឞ* source, ᜁ.ស* target)
	{
		InitAllocator(target);
		ᜁ.ស* result = target;
		return result;
	}

	/// <summary>
	/// Steps exactly one element forward, which is 20 bytes.
	/// </summary>
	internal unsafe static ᜁ.វ* Increment(ᜁ.វ* iterator)
	{
		*(int*)iterator += 20;
		ᜁ.វ* result = iterator;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool AreEqual(ᜁ.វ* left, ᜁ.វ* right)
	{
		VerifyCompatible(left, right);
		int result;
		if (*(int*)left == *(int*)right)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	/// <summary>
	/// The three counts divide byte distances by the 20-byte element size. For example, with start
	/// 1000, end 1060 and storage end 1100: Size is 3, UnusedCapacity is 2 and Capacity is 5.
	/// </summary>
	internal unsafe static uint UnusedCapacity(ᜁ.រ* vector)
	{
		uint result = (uint)((*(int*)((byte*)vector + 8) - *(int*)((byte*)vector + 4)) / 20);
		return result;
	}

	internal unsafe static uint Size(ᜁ.រ* vector)
	{
		uint result = (uint)((*(int*)((byte*)vector + 4) - *(int*)vector) / 20);
		return result;
	}

	/// <summary>
	/// Grows by half of the current capacity, so 10 becomes 15. When ᜂ(vector) minus half the
	/// capacity is below the capacity, the proposal is 0 instead. The proposal is then raised to
	/// required when it is smaller. For example, capacity 10 with required 20 gives 20, and
	/// capacity 0 gives exactly required.
	/// </summary>
	internal unsafe static uint CalculateGrowth(ᜁ.រ* vector, uint required)
	{
		uint num = Capacity(vector);
		uint num2;
		if (ᜂ(vector) - num / 2u < num)
		{
			num2 = 0u;
		}
		else
		{
			num2 = num + num / 2u;
		}
		num = num2;
		if (num < required)
		{
			num = required;
		}
		uint result = num;
		return result;
	}

	internal unsafe static ᜁ.ស* InitAllocator(ᜁ.ស* allocator)
	{
		InitAllocator((ᜁ.ឝ*)allocator);
		return allocator;
	}

	internal unsafe static void VerifyCompatible(ᜁ.វ* left, ᜁ.វ* right)
	{
	}

	internal unsafe static uint Capacity(ᜁ.រ* vector)
	{
		uint result = (uint)((*(int*)((byte*)vector + 8) - *(int*)vector) / 20);
		return result;
	}

	internal unsafe static uint MaxSize(ᜁ.ស* allocator)
	{
		uint result = AllocatorMaxSize((ᜁ.ឝ*)allocator);
		return result;
	}

	internal unsafe static uint AllocatorMaxSize(ᜁ.ឝ* allocator)
	{
		uint result = MaxElementCount(allocator);
		return result;
	}

	/// <summary>
	/// Returns the fixed number 214748364, whatever the allocator.
	/// </summary>
	internal unsafe static uint MaxElementCount(ᜁ.ឝ* allocator)
	{
		uint result = 214748364u;
		return result;
	}

	/// <summary>
	/// Forwards to ᜁ with the fixed mode 2.
	/// </summary>
	internal unsafe static void AssignValue(ᜋ* item, f* value)
	{
		ᜁ(item, (ᜊ*)value, 2);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSet(ᜇ.ᝦ* holder)
	{
		int result;
		if (*(void**)holder != (void*)NullTarget())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag32(ᜆ.ᜰ* flags)
	{
		int result;
		if ((*(int*)flags & 32) != 0)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag1024(ᜆ.o* flags)
	{
		int result;
		if ((*(int*)flags & 1024) != 0)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	/// <summary>
	/// Tests the high bit (32768) of the value baa returns for code 17. IsShiftKeyDown makes the
	/// same test for code 16.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsControlKeyDown()
	{
		return (baa(17) & 32768) != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsShiftKeyDown()
	{
		return (baa(16) & 32768) != 0;
	}

	/// <summary>
	/// Forwards every argument to ᜀ, adding the fixed kind 9 in front.
	/// </summary>
	internal unsafe static ᝁ* CreateItem(ᜋ* item, [MarshalAs(UnmanagedType.U1)] bool first, [MarshalAs(UnmanagedType.U1)] bool second, int value, uint options)
	{
		ᝁ* result = ᜀ(item, 9, first, second, value, options);
		return result;
	}

	internal unsafe static ᜇ.ᝀ* Reset(ᜇ.ᝀ* holder, ᝁ* value)
	{
		if (*(ᝁ**)holder != value && *(ᝁ**)holder != NullEntry())
		{
			ᜂ((void*)(*(ᝁ**)holder));
		}
		*(ᝁ**)holder = value;
		ᜇ.ᝀ* result = holder;
		return result;
	}

	internal unsafe static ᝁ* GetPointer(ᜇ.ᝀ* holder)
	{
		ᝁ* result = *(ᝁ**)holder;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSet(ᜇ.ᝀ* holder)
	{
		int result;
		if (*(ᝁ**)holder != NullEntry())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsEmpty(ᜇ.ᝀ* holder)
	{
		int result;
		if (*(ᝁ**)holder == NullEntry())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	internal unsafe static void ReleaseStorage(ᜁ.រ* vector)
	{
		aik(vector);
	}

	/// <summary>
	/// Calls ᜀ on the vector's ᜠ view, then calls ᜀ over the range from start to end. Finally it
	/// moves end back to start. Size becomes 0, but the storage end at offset 8 is left as it was,
	/// so the capacity is kept.
	/// </summary>
	internal unsafe static void Clear(ᜁ.រ* vector)
	{
		ᜀ((ᜁ.ᜠ*)vector);
		ᜀ(vector, *(int*)vector, *(int*)((byte*)vector + 4));
		*(int*)((byte*)vector + 4) = *(int*)vector;
	}

	/// <summary>
	/// The allocator argument is ignored. The storage's three position fields are simply zeroed,
	/// which gives an empty vector with no capacity.
	/// </summary>
	internal unsafe static ᜁ.ឞ* InitStorage(ᜁ.ឞ* storage, ᜁ.ឝ* allocator)
	{
		ResetStorage((ᜁ.ហ*)storage);
		return storage;
	}

	internal unsafe static ᜁ.ហ* ResetStorage(ᜁ.ហ* storage)
	{
		*(int*)storage = 0;
		*(int*)((byte*)storage + 4) = 0;
		*(int*)((byte*)storage + 8) = 0;
		return storage;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag256(ᜆ.ᜯ* flags)
	{
		int result;
		if ((*(int*)flags & 256) != 0)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	/// <summary>
	/// Masks bits 8 and 24 (16777472), and is true only when exactly one of the two is set. For
	/// example, both set gives 16777472, which returns false, and neither set gives 0, which also
	/// returns false.
	/// </summary>
	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsExclusiveFlagSet(ᜆ.ᜯ* flags)
	{
		uint masked = (uint)(*(int*)flags & 16777472);
		return masked == 16777216u || masked == 256u;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasFlag65536(ᜆ.n* flags)
	{
		int result;
		if ((*(int*)flags & 65536) != 0)
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool HasStateFlags(ᜆ.o* flags)
	{
		bool result = ᜀ(flags, 1795u);
		return result;
	}

	internal unsafe static ᜆ.ᜰ* Assign(ᜆ.ᜰ* target, uint* value)
	{
		*(int*)target = *(int*)value;
		ᜆ.ᜰ* result = target;
		return result;
	}

	internal unsafe static ᜆ.ᜰ* Clear(ᜆ.ᜰ* target)
	{
		*(int*)target = 0;
		return target;
	}

	internal unsafe static ᜆ.ᜰ* Assign(ᜆ.ᜰ* target, ᜆ.ᜰ* source)
	{
		*(int*)target = *(int*)source;
		ᜆ.ᜰ* result = target;
		return result;
	}

	internal unsafe static ᜁ.ម* InitEmpty(ᜁ.ម* buffer)
	{
		ᜀ((ᜁ.ch*)buffer, 0);
		return buffer;
	}

	/// <summary>
	/// A self-assignment test skips all work when target and source are the same object. Otherwise
	/// the target is filled through ᜀ from what aqv returns for the source. The allocator lookups
	/// that follow return their argument, and their results are not used.
	/// </summary>
	internal unsafe static ᜁ.ម* CopyFrom(ᜁ.ម* target, ᜁ.ម* source)
	{
		if (target != source)
		{
			ᜀ(target, aqv(source));
			SelectAllocator(GetAllocator((ᜁ.ch*)source));
			GetAllocator((ᜁ.ch*)target);
		}
		ᜁ.ម* result = target;
		return result;
	}

	internal unsafe static void Destroy(ᜁ.ម* buffer)
	{
		FreeBuffer(buffer);
	}

	internal unsafe static ᜁ.យ* InitEmpty(ᜁ.យ* buffer)
	{
		ᜀ((ᜁ.cj*)buffer, 0);
		return buffer;
	}

	internal unsafe static ᜁ.យ* CopyFrom(ᜁ.យ* target, ᜁ.យ* source)
	{
		if (target != source)
		{
			ᜀ(target, aqy(source));
			SelectAllocator(GetAllocator((ᜁ.cj*)source));
			GetAllocator((ᜁ.cj*)target);
		}
		ᜁ.យ* result = target;
		return result;
	}

	internal unsafe static void Destroy(ᜁ.យ* buffer)
	{
		FreeBuffer(buffer);
	}

	/// <summary>
	/// A first field of zero marks an empty buffer, and such a buffer is not handed to ᜀ.
	/// </summary>
	internal unsafe static void FreeBuffer(ᜁ.ម* buffer)
	{
		if (*(int*)buffer != 0)
		{
			ᜀ(GetAllocator((ᜁ.ch*)buffer), *(int*)buffer);
		}
	}

	internal unsafe static ᜁ.ci* GetAllocator(ᜁ.ch* buffer)
	{
		ᜁ.ci* result = (ᜁ.ci*)buffer;
		return result;
	}

	internal unsafe static void FreeBuffer(ᜁ.យ* buffer)
	{
		if (*(int*)buffer != 0)
		{
			ᜀ(GetAllocator((ᜁ.cj*)buffer), *(int*)buffer);
		}
	}

	internal unsafe static ᜁ.ck* GetAllocator(ᜁ.cj* buffer)
	{
		ᜁ.ck* result = (ᜁ.ck*)buffer;
		return result;
	}

	internal unsafe static ᜁ.ci* Identity(ᜁ.ci* allocator)
	{
		return allocator;
	}

	internal unsafe static ᜁ.ck* Identity(ᜁ.ck* allocator)
	{
		return allocator;
	}

	internal unsafe static ᜁ.ci* SelectAllocator(ᜁ.ci* allocator)
	{
		ᜁ.ci* result = allocator;
		return result;
	}

	internal unsafe static ᜁ.ck* SelectAllocator(ᜁ.ck* allocator)
	{
		ᜁ.ck* result = allocator;
		return result;
	}

	/// <summary>
	/// Allocates length × 2 bytes plus 4 more, with an alignment argument of 8, through sk. Only
	/// the length × 2 bytes of characters are copied, and the 4 extra bytes are not written here.
	/// For example, length 5 asks for 14 bytes and copies 10. If sk returns null, nothing is copied
	/// and null is returned.
	/// </summary>
	internal unsafe static char* DuplicateChars(char* source, uint length)
	{
		char* copy;
		uint byteCount = length * 2u;
		char* result;
		uint allocationSize = byteCount + 4u;
		copy = (char*)(sk(allocationSize, 8u));
		if (copy != null)
		{
			ᜀ((void*)copy, (void*)source, byteCount);
		}
		result = copy;
		return result;
	}

	/// <summary>
	/// Exchanges the two stored pointers without releasing either one.
	/// </summary>
	internal unsafe static void Swap(ᜇ.aa* first, ᜇ.aa* second)
	{
		ᜉ* temp = *(ᜉ**)first;
		*(ᜉ**)first = *(ᜉ**)second;
		*(ᜉ**)second = temp;
	}

	internal unsafe static void Destroy(ᜁ.cw* text)
	{
		FreeBuffer(text);
	}

	internal unsafe static char* GetPointer(ᜁ.cw* text)
	{
		char* result = *(char**)text;
		return result;
	}

	/// <summary>
	/// The text pointer is handed to ᜁ only when it is non-null. The deleter comes from
	/// reinterpreting the holder itself, so it needs no storage of its own.
	/// </summary>
	internal unsafe static void FreeBuffer(ᜁ.cw* text)
	{
		if (*(int*)text != 0)
		{
			Delete(GetDeleter((ᜁ.ៜ*)text), *(char**)text);
		}
	}

	internal unsafe static void Delete(ᜁ.cx* deleter, char* text)
	{
		ᜁ((void*)text);
	}

	internal unsafe static ᜁ.cx* GetDeleter(ᜁ.ៜ* holder)
	{
		ᜁ.cx* result = (ᜁ.cx*)holder;
		return result;
	}

	internal unsafe static ᜁ.cw* Initialize(ᜁ.cw* text, char* value)
	{
		Initialize((ᜁ.ៜ*)text, value);
		return text;
	}

	/// <summary>
	/// The Identity call has no effect. The holder's only stored field is the pointer, which is
	/// written directly.
	/// </summary>
	internal unsafe static ᜁ.ៜ* Initialize(ᜁ.ៜ* holder, char* value)
	{
		Identity((ᜁ.cx*)holder);
		*(char**)holder = value;
		return holder;
	}

	internal unsafe static ᜁ.cx* Identity(ᜁ.cx* deleter)
	{
		return deleter;
	}

	/// <summary>
	/// Follows Math.Log10, so 0 gives negative infinity and a negative input gives NaN.
	/// </summary>
	internal static double Log10(double value)
	{
		double result = Math.Log10(value);
		return result;
	}

	internal static double Power(double value, double exponent)
	{
		double result = Math.Pow(value, exponent);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSet(ᜇ.be* holder)
	{
		int result;
		if (*(ᜋ**)holder != NullContainer())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal unsafe static bool IsSet(ᜇ.ax* holder)
	{
		int result;
		if (*(ac**)holder != NullAcPointer())
		{
			result = 1;
		}
		else
		{
			result = 0;
		}
		return (byte)result != 0;
	}

	internal unsafe static void Destroy(ᜁ.dh* data)
	{
		FreeBuffer(data);
	}

	internal unsafe static byte* GetPointer(ᜁ.dh* data)
	{
		byte* result = *(byte**)data;
		return result;
	}

	/// <summary>
	/// Same rule as the char buffer: the bytes are freed through ᜁ only when the stored pointer is
	/// non-null.
	/// </summary>
	internal unsafe static void FreeBuffer(ᜁ.dh* data)
	{
		if (*(int*)data != 0)
		{
			Delete(GetDeleter((ᜁ.dj*)data), *(byte**)data);
		}
	}

	internal unsafe static void Delete(ᜁ.di* deleter, byte* data)
	{
		ᜁ((void*)data);
	}

	internal unsafe static ᜁ.di* GetDeleter(ᜁ.dj* holder)
	{
		ᜁ.di* result = (ᜁ.di*)holder;
		return result;
	}

	internal unsafe static ᜁ.dh* Initialize(ᜁ.dh* data, byte* value)
	{
		Initialize((ᜁ.dj*)data, value);
		return data;
	}

	internal unsafe static ᜁ.dj* Initialize(ᜁ.dj* holder, byte* value)
	{
		Identity((ᜁ.di*)holder);
		*(byte**)holder = value;
		return holder;
	}

	internal unsafe static ᜁ.di* Identity(ᜁ.di* deleter)
	{
		return deleter;
	}

	/// <summary>
	/// Writes 1 to all ten int fields except the third, at offset 8, which is set to 0.
	/// </summary>
	internal unsafe static void EnableAll(ᜆ.ᜮ* values)
	{
		*(int*)values = 1;
		*(int*)((byte*)values + 4) = 1;
		*(int*)((byte*)values + 8) = 0;
		*(int*)((byte*)values + 12) = 1;
		*(int*)((byte*)values + 16) = 1;
		*(int*)((byte*)values + 20) = 1;
		*(int*)((byte*)values + 24) = 1;
		*(int*)((byte*)values + 28) = 1;
		*(int*)((byte*)values + 32) = 1;
		*(int*)((byte*)values + 36) = 1;
	}

	/// <summary>
	/// The 40 bytes cover the ten int fields that EnableAll writes. Clear and Create both come down
	/// to this zeroing.
	/// </summary>
	internal unsafe static void Zero(ᜆ.ᜮ* values)
	{
		ᜀ((void*)values, 0, 40u);
	}

	internal unsafe static void Clear(ᜆ.ᜮ* values)
	{
		Zero(values);
	}

	internal unsafe static ᜆ.ᜮ* Create(ᜆ.ᜮ* values)
	{
		Zero(values);
		return values;
	}

	internal unsafe static ᜆ.ᜱ* Assign(ᜆ.ᜱ* target, uint* value)
	{
		*(int*)target = *(int*)value;
		ᜆ.ᜱ* result = target;
		return result;
	}

	internal unsafe static ᜆ.n* Assign(ᜆ.n* target, uint* value)
	{
		*(int*)target = *(int*)value;
		ᜆ.n* result = target;
		return result;
	}

	internal unsafe static ᜆ.o* Assign(ᜆ.o* target, uint* value)
	{
		*(int*)target = *(int*)value;
		ᜆ.o* result = target;
		return result;
	}

	internal unsafe static uint GetValue(ᜌ* source, int index)
	{
		uint result = ayx(source, index);
		return result;
	}
}
