/*
 * Static unsafe helpers for Module1 that read and write caller-owned memory through raw pointers
 * at fixed byte offsets. No static fields are kept, so all state lives in the structures passed
 * in. Most methods test or set bits in one int word: an options word split into two-bit groups, a
 * style word, and a state word that NormalizeState collapses to one bit plus a code from 1 to 7.
 * Others convert strings between narrow and wide forms with explicit ownership of the result,
 * check headers before use, and reset or copy records by size. FillBuffer relies on calling
 * ReadChecked twice: first to query a size, then to fill.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

internal partial class Module1
{
	/// <summary>
	/// Picks a flags value in up to three steps. It starts with the value wm derives from the int
	/// at record offset 540. If that shares no bit with the format's mask, it takes the ushort at
	/// format offset 16 instead, and if that is zero too, it falls back to a default from kind.
	/// Example: wm gives 0x80 and the mask at offset 18 is 0, so the mask becomes 127; 0x80 &amp;
	/// 127 is 0, so the format's ushort at 16 is used.
	/// </summary>
	internal static unsafe uint ResolveFormatFlags(ᜌ.ឧ* record, du* format, ᜌ.ឧ.ᜁ kind)
	{
		uint flags = wm(*(int*)((byte*)record + 540));
		uint mask = *(ushort*)((byte*)format + 18);
		// A zero mask means the low seven bits, 1 through 64.
		if (mask == 0u)
		{
			mask = 127u;
		}

		if ((flags & mask) == 0u)
		{
			flags = *(ushort*)((byte*)format + 16);
		}

		// Only kinds 0 and 1 get a default (1 and 2); any other kind leaves the result at 0.
		if (flags == 0u)
		{
			if (kind == 0)
			{
				flags = 1u;
			}
			else if (kind == (ᜌ.ឧ.ᜁ)1)
			{
				flags = 2u;
			}
		}

		uint result = flags;
		return result;
	}

	/// <summary>
	/// Returns its argument unchanged.
	/// </summary>
	internal static unsafe tc.solvavan.ExtendedDataItem** GetItems(tc.solvavan.ExtendedDataItem** items)
	{
		tc.solvavan.ExtendedDataItem** result = items;
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool IsEnhancedMetafileHeader(void* header, uint size)
	{
		int flag;
		// All four tests must pass: at least 88 bytes, int 1 at offset 0, the fixed constant at
		// offset 40, and a length at offset 4 no larger than size. The size check comes first in
		// the && chain, so the reads at offsets 4 and 40 happen only once 88 bytes are known to be
		// there.
		if (size >= 88u && *(int*)header == 1 && *(int*)((byte*)header + 40) == 1179469088 && (uint)(*(int*)((byte*)header + 4)) <= size)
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
	internal static unsafe bool LoadRecordFromBuffer(ᜌ.ឧ* record, byte* data, uint size)
	{
		bool loaded;
		int flag;
		// The second load, into the sub-object at offset 104, runs only when avj succeeds, because
		// && short-circuits.
		if (avj(record, data, size) && ᜁ((ᜌ.ឥ*)((byte*)record + 104), data, size))
		{
			flag = 1;
		}
		else
		{
			flag = 0;
		}

		loaded = flag != 0;
		if (!loaded)
		{
			// On any failure the sub-object at offset 104 goes to the one-argument ᜁ, including
			// when avj failed and the second load never ran.
			ᜁ((ᜌ.ឥ*)((byte*)record + 104));
		}

		bool result = loaded;
		return result;
	}

	internal static unsafe uint FillBuffer(aj* source, byte* buffer)
	{
		uint result;
		// First pass uses size 0 and a null buffer, so ReadChecked returns the size ᜀ reports. The
		// second pass fills buffer with that size. buffer carries no length here, so the caller
		// must size it for whatever the query reports.
		uint size = ReadChecked(source, 0u, null);
		result = ReadChecked(source, size, (void*)buffer);
		return result;
	}

	internal static unsafe uint ReadChecked(aj* source, uint size, void* buffer)
	{
		uint read = ᜀ(source, size, (byte*)buffer);
		// With a null buffer the call is a size query, and only a zero result is reported. With a
		// buffer, a zero result or one larger than the requested size is reported under a
		// different code. In both cases read is still returned after the report.
		if (buffer == null)
		{
			if (read == 0u)
			{
				ᜀ(50529792u);
			}
		}
		else if (read == 0u || read > size)
		{
			ᜀ(50529793u);
		}

		uint result = read;
		return result;
	}

	internal static unsafe aj* GetDefaultEntry(aj* source)
	{
		// Hands the source to ᜀ with a second argument of 0.
		aj* result = ᜀ(source, 0);
		return result;
	}

	internal static unsafe void* GetPrimaryEntry()
	{
		// GetPrimaryEntry and GetSecondaryEntry differ only in whether xx or ze supplies the first
		// argument.
		void* result = ᜀ(xx(), 0);
		return result;
	}

	internal static unsafe void* GetSecondaryEntry()
	{
		void* result = ᜀ(ze(), 0);
		return result;
	}

	/// <summary>
	/// Fixed constants; nothing in this class changes them.
	/// </summary>
	internal static int GetFormatVersion()
	{
		int result = 1;
		return result;
	}

	internal static int GetBuildNumber()
	{
		int result = 1200;
		return result;
	}

	internal static unsafe int GetMaskedValue()
	{
		uint raw;
		int value = 0;
		// Keeps the low 24 bits of xv's result; for example, 0x12345678 becomes 0x345678. ᜀ(0, 0)
		// is called only when the result is nonzero, so a zero result returns 0 with no further
		// call.
		raw = xv();
		if (raw != 0u)
		{
			value = (int)raw & 16777215;
			ᜀ(0u, 0);
		}

		int result = value;
		return result;
	}

	internal static unsafe void ReleaseExtendedData(ᜌ.eh* data)
	{
		// Only the pointer type changes; the same address goes to ᜀ.
		ᜀ((tc.solvavan.ExtendedDataItem*)data);
	}

	internal static unsafe void FreeMemory(void* memory)
	{
		aff(memory);
	}

	internal static unsafe void* InvalidHandleValue()
	{
		// The all-ones pointer value, which IsHandleValid and IsHandleInvalid compare the holder's
		// handle against.
		void* result = (void*)(-1);
		return result;
	}

	internal static unsafe int QueryBlock(ᜰ* source, fc* info)
	{
		// info is zeroed for 24 bytes and the same 24 is passed as the size, so both must change
		// together if the structure grows.
		ᜀ((void*)info, 0, 24u);
		int result;
		int status = ᜀ((void*)source, 24, (void*)info);
		result = status;
		return result;
	}

	internal static unsafe void ApplyDefaultMode(ᜫ* target)
	{
		ᜁ(target, 4);
	}

	internal static unsafe char* AllocateWideString(uint length)
	{
		// length counts chars, so the byte count is twice it; 10 chars requests 20 bytes with flag
		// 64.
		char* result = (char*)ᜃ(64u, length * 2u);
		return result;
	}

	/// <summary>
	/// Converts a wide string to narrow bytes. The result goes into target when one is given and
	/// differs from wide; otherwise it goes through a buffer from ᜃ. A non-null result comes back
	/// only when target is null and the conversion succeeded, and the caller then owns it.
	/// </summary>
	internal static unsafe sbyte* WideToMultiByte(char* wide, sbyte* target)
	{
		int length;
		sbyte* buffer = null;
		int bufferSize;
		if (wide != null)
		{
			// A negative length from ᜀ skips all work and returns null.
			length = ᜀ(wide);
			if (length >= 0)
			{
				// Allows two bytes per char plus a terminator byte. Example: 5 chars give
				// bufferSize 11 and length 6, so the terminator is converted too. target must hold
				// bufferSize bytes.
				bufferSize = length * 2 + 1;
				length = length + 1;
				if (target != null && (void*)target != (void*)wide)
				{
					// A failed conversion leaves target as an empty string.
					if (ᜀ(0u, 0u, wide, length, target, bufferSize, 0, 0) == 0)
					{
						*target = 0;
					}
				}
				else
				{
					// When target aliases wide, the conversion cannot write in place. It goes to a
					// temporary one byte larger (12 bytes in the 5-char example) and is copied
					// back afterwards.
					bufferSize = bufferSize + 1;
					buffer = (sbyte*)ᜃ(64u, (uint)bufferSize);
					if (buffer != null)
					{
						length = ᜀ(0u, 0u, wide, length, buffer, bufferSize, 0, 0);
						if (length == 0)
						{
							if (target != null)
							{
								*target = 0;
							}

							// On failure, target is emptied, the temporary goes to afh, and null
							// is returned.
							afh((void*)buffer);
							buffer = null;
						}
						else if (target != null)
						{
							// Copies length bytes, the count ᜀ returned, from the temporary into
							// target, then passes the temporary to afh. Null is returned in this
							// case too.
							ᜁ((void*)target, (void*)buffer, (uint)length);
							afh((void*)buffer);
							buffer = null;
						}
					}
				}
			}
		}

		sbyte* result = buffer;
		return result;
	}

	/// <summary>
	/// Converts narrow text with codePage into a new wide buffer that the caller owns. Null text, a
	/// negative length, a failed allocation or a failed conversion all give null. Example: "abc"
	/// gives length 4 with the terminator, so 8 bytes are requested.
	/// </summary>
	internal static unsafe char* MultiByteToWide(uint codePage, sbyte* text)
	{
		char* buffer = null;
		int length;
		if (text != null)
		{
			length = xd(text);
			if (length >= 0)
			{
				length = length + 1;
				buffer = (char*)ᜃ(64u, (uint)(length * 2));
				if (buffer != null)
				{
					// Empty text is written as a single zero char without calling the converter.
					if (*text == 0)
					{
						*(short*)buffer = 0;
					}
					else if (ᜀ(codePage, 0u, text, length, buffer, length) == 0)
					{
						afh((void*)buffer);
						buffer = null;
					}
				}
			}
		}

		char* result = buffer;
		return result;
	}

	internal static unsafe void* GetHandle(ᜆ.fd* holder)
	{
		// The handle is the first int of the holder, widened to a pointer.
		void* result = (void*)(*(int*)holder);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool IsHandleValid(ᜆ.fd* holder)
	{
		int flag;
		// Compares the handle, sign-extended from int, against the all-ones sentinel.
		if ((void*)(*(int*)holder) != InvalidHandleValue())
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
	internal static unsafe bool IsHandleInvalid(ᜆ.fd* holder)
	{
		int flag;
		if ((void*)(uint)(*(int*)holder) == InvalidHandleValue())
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
	/// Writes afe of the int at offset 0 into offset 8 and returns it. ChecksumEquals compares
	/// against whatever the latest call stored, so offset 8 is stale if offset 0 changes without
	/// another call.
	/// </summary>
	internal static unsafe uint UpdateChecksum(ᜌ.ឝ* entry)
	{
		*(int*)((byte*)entry + 8) = (int)afe(*(int*)entry);
		uint result = (uint)(*(int*)((byte*)entry + 8));
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool ChecksumEquals(ᜌ.ឝ* entry, uint checksum)
	{
		int flag;
		if ((int)checksum == *(int*)((byte*)entry + 8))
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
	/// Reads the int at offset 28 as unsigned.
	/// </summary>
	internal static unsafe uint GetStoredValue(ᜌ.ឝ* entry)
	{
		uint result = (uint)(*(int*)((byte*)entry + 28));
		return result;
	}

	/// <summary>
	/// ResetCounter and SetCounter both write the int at offset 100.
	/// </summary>
	internal static unsafe void ResetCounter(ᜌ.ហ* target)
	{
		*(int*)((byte*)target + 100) = 0;
	}

	/// <summary>
	/// Each Assign overload hands the copy to a per-type routine and returns target so calls can be
	/// chained.
	/// </summary>
	internal static unsafe ᜌ.ហ* Assign(ᜌ.ហ* target, ᜌ.ហ* source)
	{
		ayd(target, source);
		ᜌ.ហ* result = target;
		return result;
	}

	internal static unsafe ᜌ.ឤ* Assign(ᜌ.ឤ* target, ᜌ.ឤ* source)
	{
		aye(target, source);
		ᜌ.ឤ* result = target;
		return result;
	}

	internal static unsafe ᜌ.ឥ* Assign(ᜌ.ឥ* target, ᜌ.ឥ* source)
	{
		ayf(target, source);
		ᜌ.ឥ* result = target;
		return result;
	}

	internal static unsafe ᜌ.ឦ.ᜀ* ResetHeader(ᜌ.ឦ.ᜀ* header)
	{
		*(int*)header = 0;
		return header;
	}

	internal static unsafe void ClearBlock(ᜌ.ឦ* block)
	{
		// The block is 40 bytes; ClearBlock, CopyBlock and ReleaseBlock all use this size.
		ᜀ((void*)block, 0, 40u);
	}

	internal static unsafe void CopyBlock(ᜌ.ឦ* target, ᜌ.ឦ* source)
	{
		// Skips the copy when both pointers name the same block.
		if (target != source)
		{
			ᜁ((void*)target, (void*)source, 40u);
		}
	}

	internal static unsafe ᜌ.ឦ* AssignBlock(ᜌ.ឦ* target, ᜌ.ឦ* source)
	{
		CopyBlock(target, source);
		ᜌ.ឦ* result = target;
		return result;
	}

	internal static unsafe ᜌ.ឦ* ResetBlock(ᜌ.ឦ* block)
	{
		// Zeroes the leading int through the header view, then zeroes all 40 bytes, and returns
		// the block for chaining.
		ResetHeader((ᜌ.ឦ.ᜀ*)block);
		ClearBlock(block);
		return block;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasOption1(ᜌ.ឧ.ᜃ* options)
	{
		int flag;
		// Each HasOption test reads one bit of the options word; the group tests below check
		// two-bit pairs.
		if ((*(int*)options & 1) != 0)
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
	internal static unsafe bool HasOption8(ᜌ.ឧ.ᜃ* options)
	{
		int flag;
		if ((*(int*)options & 8) != 0)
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
	internal static unsafe bool HasOption16(ᜌ.ឧ.ᜃ* options)
	{
		int flag;
		if ((*(int*)options & 16) != 0)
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
	internal static unsafe bool HasOption512(ᜌ.ឧ.ᜃ* options)
	{
		int flag;
		if ((*(int*)options & 0x200) != 0)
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
	internal static unsafe bool HasOption2048(ᜌ.ឧ.ᜃ* options)
	{
		int flag;
		if ((*(int*)options & 0x800) != 0)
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
	internal static unsafe bool HasOption4096(ᜌ.ឧ.ᜃ* options)
	{
		int flag;
		if ((*(int*)options & 0x1000) != 0)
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
	internal static unsafe bool HasOption16384(ᜌ.ឧ.ᜃ* options)
	{
		int flag;
		if ((*(int*)options & 0x4000) != 0)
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
	internal static unsafe bool HasGroup1(ᜌ.ឧ.ᜃ* options)
	{
		// Groups are pairs of bits: 1|2, 4|8, 16|32, 512|1024, 2048|4096 and 8192|16384. Each test
		// is true when either bit of its pair is set.
		bool result = HasAnyOptionBits(options, 3u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasGroup2(ᜌ.ឧ.ᜃ* options)
	{
		bool result = HasAnyOptionBits(options, 12u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasGroup3(ᜌ.ឧ.ᜃ* options)
	{
		bool result = HasAnyOptionBits(options, 48u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasGroup4(ᜌ.ឧ.ᜃ* options)
	{
		bool result = HasAnyOptionBits(options, 1536u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasGroup5(ᜌ.ឧ.ᜃ* options)
	{
		bool result = HasAnyOptionBits(options, 6144u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasGroup6(ᜌ.ឧ.ᜃ* options)
	{
		bool result = HasAnyOptionBits(options, 24576u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasAnyGroupOption(ᜌ.ឧ.ᜃ* options)
	{
		// 6207 is 1|2|4|8|16|32|2048|4096, the masks of groups 1, 2, 3 and 5; groups 4 and 6 do
		// not count here.
		bool result = HasAnyOptionBits(options, 6207u);
		return result;
	}

	internal static unsafe void SetGroup1First(ᜌ.ឧ.ᜃ* options)
	{
		// Each setter clears its pair and sets one bit, so the two choices of a group exclude each
		// other. Example: options 3 after SetGroup1Second becomes (3 & ~3) | 2 = 2.
		ReplaceOptionBits(options, 3u, 1u);
	}

	internal static unsafe void SetGroup1Second(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 3u, 2u);
	}

	internal static unsafe void SetGroup2First(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 12u, 4u);
	}

	internal static unsafe void SetGroup2Second(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 12u, 8u);
	}

	internal static unsafe void SetGroup3First(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 48u, 16u);
	}

	internal static unsafe void SetGroup3Second(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 48u, 32u);
	}

	internal static unsafe void SetGroup4First(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 1536u, 512u);
	}

	internal static unsafe void SetGroup4Second(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 1536u, 1024u);
	}

	internal static unsafe void SetGroup5First(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 6144u, 2048u);
	}

	internal static unsafe void SetGroup5Second(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 6144u, 4096u);
	}

	internal static unsafe void SetGroup6First(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 24576u, 8192u);
	}

	internal static unsafe void SetGroup6Second(ᜌ.ឧ.ᜃ* options)
	{
		ReplaceOptionBits(options, 24576u, 16384u);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool IsOption4WithoutOption2048(ᜌ.ឧ.ᜃ* options)
	{
		// Mask 2052 is 2048|4, so this is true only when bit 4 is set and bit 2048 is clear.
		bool result = OptionBitsEqual(options, 2052u, 4u);
		return result;
	}

	/// <summary>
	/// 21145 is 16384|4096|512|128|16|8|1. In terms of the setters here, that is group 1 first,
	/// group 2 second, group 3 first, group 4 first, group 5 second and group 6 second, plus bit
	/// 128 outside any group.
	/// </summary>
	internal static unsafe ᜌ.ឧ.ᜃ* SetDefaultOptions(ᜌ.ឧ.ᜃ* options)
	{
		*(int*)options = 21145;
		return options;
	}

	/// <summary>
	/// Both SetOptions overloads overwrite the whole word; the pointer form copies the int that
	/// value points to.
	/// </summary>
	internal static unsafe ᜌ.ឧ.ᜃ* SetOptions(ᜌ.ឧ.ᜃ* options, uint value)
	{
		*(int*)options = (int)value;
		return options;
	}

	internal static unsafe ᜌ.ឧ.ᜃ* CopyOptions(ᜌ.ឧ.ᜃ* options, ᜌ.ឧ.ᜃ* source)
	{
		*(int*)options = *(int*)source;
		ᜌ.ឧ.ᜃ* result = options;
		return result;
	}

	internal static unsafe ᜌ.ឧ.ᜃ* SetOptions(ᜌ.ឧ.ᜃ* options, uint* value)
	{
		*(int*)options = *(int*)value;
		ᜌ.ឧ.ᜃ* result = options;
		return result;
	}

	internal static unsafe uint GetOptionsDifference(ᜌ.ឧ.ᜃ* options, ᜌ.ឧ.ᜃ* other)
	{
		// XOR yields the bits that differ; for example, 5 ^ 4 = 1.
		uint result = (uint)(*(int*)options ^ *(int*)other);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool OptionsDiffer(ᜌ.ឧ.ᜃ* options, uint* value)
	{
		int flag;
		// Compares the whole word, so any one differing bit makes this true.
		if (*(int*)options != *(int*)value)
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

	internal static unsafe uint GetOptions(ᜌ.ឧ.ᜃ* options)
	{
		uint result = (uint)(*(int*)options);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasAnyOptionBits(ᜌ.ឧ.ᜃ* options, uint mask)
	{
		int flag;
		if ((*(int*)options & (int)mask) != 0)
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
	internal static unsafe bool OptionBitsEqual(ᜌ.ឧ.ᜃ* options, uint mask, uint value)
	{
		int flag;
		if ((*(int*)options & (int)mask) == (int)value)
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
	/// Bits in value that lie outside mask are not cleared by the mask step and get set as well, so
	/// callers keep value within mask.
	/// </summary>
	internal static unsafe void ReplaceOptionBits(ᜌ.ឧ.ᜃ* options, uint mask, uint value)
	{
		*(int*)options = (*(int*)options & ~(int)mask) | (int)value;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasStyle1(ᜌ.ឧ.ᜄ* style)
	{
		int flag;
		if ((*(int*)style & 1) != 0)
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
	/// Style setters OR one bit in, and clearers AND with its complement: -5 is ~4, -17 is ~16, -65
	/// is ~64 and -129 is ~128.
	/// </summary>
	internal static unsafe void SetStyle4(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style | 4;
	}

	internal static unsafe void ClearStyle4(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style & -5;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasStyle4(ᜌ.ឧ.ᜄ* style)
	{
		int flag;
		if ((*(int*)style & 4) != 0)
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

	internal static unsafe void ClearStyle16(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style & -17;
	}

	internal static unsafe void SetStyle256(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style | 256;
	}

	internal static unsafe void SetStyle512(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style | 512;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasAnyStyle3(ᜌ.ឧ.ᜄ* style)
	{
		// Passes mask 3, bits 1 and 2, to ald.
		bool result = ald(style, 3u);
		return result;
	}

	/// <summary>
	/// -772 is ~771, and 771 is 512|256|2|1, so four bits are cleared at once.
	/// </summary>
	internal static unsafe void ClearStyle771(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style & -772;
	}

	/// <summary>
	/// Clears every style bit.
	/// </summary>
	internal static unsafe ᜌ.ឧ.ᜄ* ResetStyle(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = 0;
		return style;
	}

	internal static unsafe ᜌ.ឧ.ᜄ* CopyStyle(ᜌ.ឧ.ᜄ* style, ᜌ.ឧ.ᜄ* source)
	{
		*(int*)style = *(int*)source;
		ᜌ.ឧ.ᜄ* result = style;
		return result;
	}

	internal static unsafe void HandleNotification(ᜌ.ឧ.ᜀ kind, ᜬ* control, uint code, int value)
	{
		// Only kind 1 sends anything: command code 1792 on control. code and value are not
		// consulted.
		ᜌ.ឧ.ᜀ current = kind;
		if (current != (ᜌ.ឧ.ᜀ)1)
		{
			return;
		}

		SendCommand(control, 1792u);
	}

	internal static unsafe int SendRecordMessage(ᜌ.ឧ* record, uint message, int value)
	{
		char* text;
		int status = 0;
		// True when message fits in the low 15 bits, as 0x0101 does. value is then taken as the
		// address of narrow text and converted with code page 0; the wide copy goes to afh after ᜀ
		// returns. A message such as 0x8001 passes the raw value instead.
		if ((message & 32767u) == message)
		{
			text = MultiByteToWide(0u, (sbyte*)value);
			status = ᜀ(record, message, text);
			if (text != null)
			{
				afh((void*)text);
			}
		}
		else
		{
			status = ᜀ(record, message, value);
		}

		int result = status;
		return result;
	}

	internal static unsafe void SendCommand(ᜬ* control, uint code)
	{
		// The third argument packs two 16-bit halves: the low half from ᜀ(control, -12) and the
		// high half from code. Example: 5 and 1792 (0x0700) give 0x07000005. The message number is
		// 273, and control goes as the last argument.
		bcu(bam(control), 273u, (uint)(ushort)(ᜀ(control, -12) & 65535) | (uint)(ushort)(code & 65535u) << 16, control);
	}

	internal static unsafe void ResetLayout(ᜌ.ឧ* record)
	{
		// Zeroes 16 bytes at 360, then sets each listed field to 0 or 100; the 100s sit at 384,
		// 388, 400, 404 and 428. Offset 540 is the int ResolveFormatFlags passes to wm, so a reset
		// also changes that input.
		ᜀ((void*)((byte*)record + 360), 0, 16u);
		*(int*)((byte*)record + 376) = 0;
		*(int*)((byte*)record + 380) = 0;
		*(int*)((byte*)record + 384) = 100;
		*(int*)((byte*)record + 388) = 100;
		*(int*)((byte*)record + 392) = 0;
		*(int*)((byte*)record + 396) = 0;
		*(int*)((byte*)record + 400) = 100;
		*(int*)((byte*)record + 404) = 100;
		*(int*)((byte*)record + 408) = 0;
		*(int*)((byte*)record + 412) = 0;
		*(int*)((byte*)record + 416) = 0;
		*(int*)((byte*)record + 420) = 0;
		*(int*)((byte*)record + 424) = 0;
		*(int*)((byte*)record + 428) = 100;
		*(int*)((byte*)record + 472) = 0;
		*(int*)((byte*)record + 476) = 0;
		*(int*)((byte*)record + 492) = 0;
		*(int*)((byte*)record + 496) = 0;
		*(int*)((byte*)record + 540) = 0;
		*(int*)((byte*)record + 736) = 0;
		*(int*)((byte*)record + 740) = 0;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool IsValidRecordHeader(ef* header)
	{
		bool valid = true;
		// Rejects, in order: null, a ushort at offset 2 other than 120 or 220, an unsigned int at
		// offset 4 below 26, and a negative short at offset 16 or 18. Example: a value of 25 at
		// offset 4 fails.
		if (header == null)
		{
			valid = false;
		}
		else if (*(ushort*)((byte*)header + 2) != 120 && *(ushort*)((byte*)header + 2) != 220)
		{
			valid = false;
		}
		else if ((uint)(*(int*)((byte*)header + 4)) < 26u)
		{
			valid = false;
		}
		else if (*(short*)((byte*)header + 16) < 0)
		{
			valid = false;
		}
		else if (*(short*)((byte*)header + 18) < 0)
		{
			valid = false;
		}

		bool result = valid;
		return result;
	}

	/// <summary>
	/// Each SetState call replaces the whole word with a single bit. Each HasState call tests only
	/// one bit, so a word with several bits passes several tests.
	/// </summary>
	internal static unsafe void SetState1(ᜌ.ឞ* state)
	{
		*(int*)state = 1;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasState1(ᜌ.ឞ* state)
	{
		int flag;
		if ((*(int*)state & 1) != 0)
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

	internal static unsafe void SetState2(ᜌ.ឞ* state)
	{
		*(int*)state = 2;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasState2(ᜌ.ឞ* state)
	{
		int flag;
		if ((*(int*)state & 2) != 0)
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

	internal static unsafe void SetState4(ᜌ.ឞ* state)
	{
		*(int*)state = 4;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasState4(ᜌ.ឞ* state)
	{
		int flag;
		if ((*(int*)state & 4) != 0)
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

	internal static unsafe void SetState8(ᜌ.ឞ* state)
	{
		*(int*)state = 8;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasState8(ᜌ.ឞ* state)
	{
		int flag;
		if ((*(int*)state & 8) != 0)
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

	internal static unsafe void SetState16(ᜌ.ឞ* state)
	{
		*(int*)state = 16;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasState16(ᜌ.ឞ* state)
	{
		int flag;
		if ((*(int*)state & 0x10) != 0)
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

	internal static unsafe void SetState32(ᜌ.ឞ* state)
	{
		*(int*)state = 32;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasState32(ᜌ.ឞ* state)
	{
		int flag;
		if ((*(int*)state & 0x20) != 0)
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

	internal static unsafe void SetState64(ᜌ.ឞ* state)
	{
		*(int*)state = 64;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasState64(ᜌ.ឞ* state)
	{
		int flag;
		if ((*(int*)state & 0x40) != 0)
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
	internal static unsafe bool HasAnyState(ᜌ.ឞ* state)
	{
		// 127 covers bits 1 through 64, the seven bits NormalizeState knows.
		bool result = HasStateBits(state, 127u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasStateBits(ᜌ.ឞ* state, uint mask)
	{
		int flag;
		if ((*(int*)state & (int)mask) != 0)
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
	internal static bool IsKnownStateCode(int code)
	{
		int flag;
		// Codes 1 to 7 are exactly the nonzero codes NormalizeState returns.
		if (code >= 1 && code < 8)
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
	/// Binary search over count entries spaced stride bytes apart, each holding a 32-bit pointer to
	/// a zero-terminated wide name. Entries must be sorted by char code. Returns the matching index
	/// or -1.
	/// </summary>
	internal static unsafe int FindName(char* name, void* table, int stride, int count)
	{
		char* left;
		char* right;
		int middle;
		// low and high are exclusive bounds, so every index from 0 to count - 1 can be probed.
		// Example: count 4 probes index 1 first.
		int low = -1;
		int high = count;
		do
		{
			middle = (high + low) / 2;
			right = (char*)(*(int*)((byte*)table + middle * stride));
			left = name;
			// Walks both strings while their chars match; reaching a shared terminator means a
			// full match. For a prefix such as "ab" against "abc", the terminator compares below
			// 'c', so the search moves down.
			while (*left == *right)
			{
				if (*left == 0)
				{
					return middle;
				}

				left++;
				right++;
			}

			if (*left > *right)
			{
				low = middle;
			}
			else
			{
				high = middle;
			}
		}
		while (high - low > 1);
		return -1;
	}

	/// <summary>
	/// Collapses the state word to one bit, by priority 16, 1, 2, 4, 8, 32, 64, and returns its
	/// code: 7, 3, 1, 4, 5, 2 or 6. Example: state 34 (2|32) becomes 2 with code 1. A word with
	/// none of those bits returns 0 and is left unchanged.
	/// </summary>
	internal static unsafe int NormalizeState(ᜌ.ឞ* state)
	{
		int code = 0;
		if (!HasAnyState(state))
		{
			return code;
		}

		if (HasState16(state))
		{
			SetState16(state);
			code = 7;
		}
		else if (HasState1(state))
		{
			SetState1(state);
			code = 3;
		}
		else if (HasState2(state))
		{
			SetState2(state);
			code = 1;
		}
		else if (HasState4(state))
		{
			SetState4(state);
			code = 4;
		}
		else if (HasState8(state))
		{
			SetState8(state);
			code = 5;
		}
		else if (HasState32(state))
		{
			SetState32(state);
			code = 2;
		}
		else if (HasState64(state))
		{
			SetState64(state);
			code = 6;
		}

		int result = code;
		return result;
	}

	internal static unsafe void SetCounter(ᜌ.ហ* target, int value)
	{
		*(int*)((byte*)target + 100) = value;
	}

	internal static unsafe void ReleaseBlock(ᜌ.ឦ* block)
	{
		// Only zeroes the 40 bytes.
		ClearBlock(block);
	}

	internal static unsafe void SetStyle64(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style | 64;
	}

	internal static unsafe void ClearStyle64(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style & -65;
	}

	internal static unsafe void ClearStyle128(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style & -129;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasStyle1024(ᜌ.ឧ.ᜄ* style)
	{
		int flag;
		if ((*(int*)style & 0x400) != 0)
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
	/// Keeps only bits 256 and 512 and clears everything else.
	/// </summary>
	internal static unsafe void KeepStyle768(ᜌ.ឧ.ᜄ* style)
	{
		*(int*)style = *(int*)style & 768;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool HasAnyStyle8200(ᜌ.ឧ.ᜄ* style)
	{
		// Passes mask 8200, bits 8 and 8192, to ald.
		bool result = ald(style, 8200u);
		return result;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool IsPairedStateCode(int code)
	{
		int flag;
		// 7 and 3 are the codes NormalizeState gives for bits 16 and 1.
		if (code == 7 || code == 3)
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
	/// Returns target after ᜀ(target, source), for chaining.
	/// </summary>
	internal static unsafe ᜌ.ឧ* AssignRecord(ᜌ.ឧ* target, ᜌ.ឧ* source)
	{
		ᜀ(target, source);
		ᜌ.ឧ* result = target;
		return result;
	}

	internal static unsafe ᜌ.ស* Assign(ᜌ.ស* target, ᜌ.ស* source)
	{
		azp(target, source);
		ᜌ.ស* result = target;
		return result;
	}

	/// <summary>
	/// Returns its argument unchanged.
	/// </summary>
	internal static unsafe uint** GetTable(uint** table)
	{
		uint** result = table;
		return result;
	}
}
