/*
 * Converts packed colors between their byte channels and HSL fractions and blends two colors by
 * weight, manages handle holders, runs a vector of 16-byte elements, and tests or sets bits in
 * 32-bit flag words. A holder keeps a handle at offset 0, a locked pointer at offset 4 and flags
 * at offset 8: GetLockedPointer locks on first use, Unlock clears the pointer, and ReleaseHolder
 * unlocks before any free. A vector keeps begin, end and capacity-end addresses at offsets 0, 4
 * and 8, and every size, capacity and iterator step converts bytes to elements by 16. New element
 * storage flows from AllocatorAllocate through AllocateRects and Allocate to AllocateAligned.
 * Pointers are stored and compared as 32-bit integers throughout, so every layout here assumes
 * 4-byte pointers.
 */
using System;

internal partial class Module1 {
    /// <summary>
    /// Packs two values into one 32-bit word, high argument in the upper 16 bits and low argument
    /// in the lower 16 bits.
    /// </summary>
    internal static global::System.UInt32 MakeLong(global::System.UInt32 high, global::System.UInt32 low)
    {
        // Each argument is masked to 16 bits before packing, so MakeLong(0x12345, 0x6789A) keeps
        // 0x2345 and 0x789A and returns 0x2345789A; bits above 16 are dropped, not carried.
        global::System.UInt32 result = (global::System.UInt16)(low & 65535u) | (global::System.UInt32)(global::System.UInt16)(high & 65535u) << 16;
        return result;
    }

    /// <summary>
    /// Copies only the first 4 bytes of source into target and returns target, so calls can be
    /// chained.
    /// </summary>
    internal static unsafe global::ᜃ.ᜈ.ᜀ* Assign(global::ᜃ.ᜈ.ᜀ* target, global::ᜃ.ᜈ.ᜀ* source)
    {
        *(global::System.Int32*)target = *(global::System.Int32*)source;
        return target;
    }

    /// <summary>
    /// Writes hue, saturation and lightness, each as a fraction from 0 to 1, through the three
    /// pointers; hue is a fraction of a full turn, not degrees. HslToRgb reverses the conversion,
    /// apart from rounding.
    /// </summary>
    internal static unsafe void RgbToHsl(global::System.UInt32 color, global::System.Double* hue, global::System.Double* saturation, global::System.Double* lightness)
    {
        global::System.UInt32 blue;
        global::System.UInt32 green;
        // Red comes from the lowest byte, green from the next and blue from the third; the top
        // byte of color is ignored.
        global::System.UInt32 red = (global::System.Byte)(color & 255u);
        green = (global::System.Byte)((global::System.UInt16)color >> 8 & 255);
        blue = (global::System.Byte)(color >> 16 & 255u);
        global::System.Double delta;
        global::System.UInt32 maximum;
        global::System.Double sum;
        global::System.UInt32 minimum;
        global::System.Double saturationValue, blueShare, greenShare, redShare;
        global::System.UInt32 minimumCandidate, minimumGreenBlue, maximumCandidate, maximumGreenBlue;
        // Finds the largest channel, green against blue first and then red against that winner;
        // the else branch repeats the green and blue comparison and gets the same value as
        // maximumGreenBlue.
        if (green > blue)
        {
            maximumGreenBlue = green;
        }
        else
        {
            maximumGreenBlue = blue;
        }
        if (red > maximumGreenBlue)
        {
            maximumCandidate = red;
        }
        else
        {
            global::System.UInt32 greenBlueMaximum;
            if (green > blue)
            {
                greenBlueMaximum = green;
            }
            else
            {
                greenBlueMaximum = blue;
            }
            maximumCandidate = greenBlueMaximum;
        }
        maximum = maximumCandidate;
        // Finds the smallest channel the same way, green against blue first and then red against
        // that result.
        if (green < blue)
        {
            minimumGreenBlue = green;
        }
        else
        {
            minimumGreenBlue = blue;
        }
        if (red < minimumGreenBlue)
        {
            minimumCandidate = red;
        }
        else
        {
            global::System.UInt32 greenBlueMinimum;
            if (green < blue)
            {
                greenBlueMinimum = green;
            }
            else
            {
                greenBlueMinimum = blue;
            }
            minimumCandidate = greenBlueMinimum;
        }
        minimum = minimumCandidate;
        // The sum is at most 510, so the unsigned addition cannot overflow, and sum ends in the
        // range 0 to 2.
        global::System.UInt32 total = minimum + maximum;
        sum = total / ((global::System.Double)255);
        *lightness = sum / ((global::System.Double)2);
        // Equal extremes mean a gray with no hue; the else branch then sets hue and saturation to
        // 0, and lightness is already written.
        if (maximum != minimum)
        {
            redShare = red / ((global::System.Double)255);
            greenShare = green / ((global::System.Double)255);
            blueShare = blue / ((global::System.Double)255);
            delta = (maximum - minimum) / ((global::System.Double)255);
            // Saturation divides the spread by sum when lightness is at most 0.5 and by 2 minus
            // sum above it. For pure red, delta is 1 and sum is 1, so saturation is 1 / 1 = 1. The
            // denominator is never zero here, because max differs from min.
            if (*lightness > 0.5)
            {
                saturationValue = delta / (((global::System.Double)2) - sum);
            }
            else
            {
                saturationValue = delta / sum;
            }
            *saturation = saturationValue;
            // Hue depends on which channel is largest, checking red first, then green, so a tie
            // between red and another maximum takes the red formula. Pure green gives (0 + 2) / 6
            // = 1/3 and pure blue gives (0 + 4) / 6 = 2/3.
            if (red == maximum)
            {
                *hue = (greenShare - blueShare) / delta / ((global::System.Double)6);
            }
            else if (green == maximum)
            {
                *hue = ((blueShare - redShare) / delta + (global::System.Double)2) / ((global::System.Double)6);
            }
            else
            {
                *hue = ((redShare - greenShare) / delta + (global::System.Double)4) / ((global::System.Double)6);
            }

            // Only the red formula can go below zero. Red and blue at 255 give (0 - 1) / 1 / 6 =
            // -1/6, which becomes 5/6 here.
            if (*hue < (global::System.Double)0)
            {
                *hue = *hue + (global::System.Double)1;
            }

        }
        else
        {
            *saturation = (global::System.Double)0;
            *hue = (global::System.Double)0;
        }

    }

    /// <summary>
    /// Gives one channel, from 0 to 1, of an HSL-to-RGB conversion. lower and upper are the
    /// channel's range, and hue places the channel on a piecewise line: rising, flat at upper,
    /// falling, then flat at lower.
    /// </summary>
    internal static global::System.Double HueToComponent(global::System.Double lower, global::System.Double upper, global::System.Double hue)
    {
        // Hue is wrapped by at most one unit on each side, which is enough for the hue plus or
        // minus one third that HslToRgb passes; a hue below -1 or above 2 would stay out of range.
        if ((hue < (global::System.Double)0))
        {
            hue = hue + (global::System.Double)1;
        }

        if ((hue > (global::System.Double)1))
        {
            hue = hue - (global::System.Double)1;
        }

        global::System.Double component;
        // The four bands are [0, 1/6) rising from lower to upper, [1/6, 1/2) at upper, [1/2, 2/3)
        // falling back to lower, and [2/3, 1] at lower. For lower 0, upper 1 and hue 1/12 the
        // result is 1 × 1/12 × 6 = 0.5.
        if ((hue < 1 / ((global::System.Double)6)))
        {
            component = lower + (upper - lower) * hue * ((global::System.Double)6);
        }
        else
        {
            if ((hue < 0.5))
            {
                component = upper;
            }
            else
            {
                if ((hue < 2 / ((global::System.Double)3)))
                {
                    component = lower + (upper - lower) * (2 / ((global::System.Double)3) - hue) * ((global::System.Double)6);
                }
                else
                {
                    component = lower;
                }

            }

        }

        return component;
    }

    /// <summary>
    /// Turns hue, saturation and lightness fractions into a packed color with red in the low byte,
    /// green in the next and blue in the third, the same layout RgbToHsl reads.
    /// </summary>
    internal static global::System.UInt32 HslToRgb(global::System.Double hue, global::System.Double saturation, global::System.Double lightness)
    {
        global::System.Double upper, lower, upperCandidate, blue, green;
        global::System.Double red = lightness;
        green = lightness;
        blue = lightness;
        // With zero saturation, all three channels keep the lightness value, which gives a gray.
        if ((saturation != (global::System.Double)0))
        {
            // upper is the top of the channel range. At lightness 0.5 and saturation 1, both
            // formulas give 1.
            if ((lightness < 0.5))
            {
                upperCandidate = lightness * (1 + saturation);
            }
            else
            {
                upperCandidate = lightness + saturation - lightness * saturation;
            }

            upper = upperCandidate;
            // lower mirrors upper around lightness, so the two always average to lightness. In the
            // example above, lower is 2 × 0.5 - 1 = 0.
            lower = 2 * lightness - upper;
            // Red samples one third ahead of hue and blue one third behind. For hue 0 and the
            // range 0 to 1, red gets hue 1/3, which is in the flat band, so red is 1. Green gets
            // 0, so green is 0. Blue gets -1/3, which wraps to 2/3, so blue is 0. The packed
            // result is 0x0000FF.
            red = HueToComponent(lower, upper, hue + (global::System.Double)1 / ((global::System.Double)3));
            green = HueToComponent(lower, upper, hue);
            blue = HueToComponent(lower, upper, hue - (global::System.Double)1 / ((global::System.Double)3));
        }

        // Each channel is scaled by 255 and truncated toward zero, not rounded, so 0.5 becomes
        // 127. Masking with 255 keeps each channel inside its byte.
        global::System.UInt32 color = (global::System.UInt32)(red * 255) & 255u | ((global::System.UInt32)(green * 255) & 255u) << 8 | ((global::System.UInt32)(blue * 255) & 255u) << 16;
        return color;
    }

    /// <summary>
    /// Mixes two packed colors channel by channel, giving first a share of weight / total and
    /// second the rest. The top byte of the result is always zero.
    /// </summary>
    internal static global::System.UInt32 BlendColors(global::System.UInt32 first, global::System.UInt32 second, global::System.UInt32 weight, global::System.UInt32 total)
    {
        global::System.UInt32 remainder, half, result, secondBlue, secondGreen, secondRed, firstBlue, firstGreen;
        global::System.UInt32 firstRed = (global::System.Byte)(first & 255u);
        firstGreen = (global::System.Byte)((global::System.UInt16)first >> 8 & 255);
        firstBlue = (global::System.Byte)(first >> 16 & 255u);
        secondRed = (global::System.Byte)(second & 255u);
        secondGreen = (global::System.Byte)((global::System.UInt16)second >> 8 & 255);
        secondBlue = (global::System.Byte)(second >> 16 & 255u);
        // Adding half the total before dividing rounds each channel to the nearest integer instead
        // of truncating. total must be nonzero, because integer division by zero throws.
        half = total / 2u;
        remainder = total - weight;
        // With first red 200, second red 100, weight 1 and total 4, the red channel is (200 × 1 +
        // 100 × 3 + 2) / 4 = 502 / 4 = 125. Weight 0 returns second, and weight equal to total
        // returns first.
        result = (global::System.Byte)((firstRed * weight + secondRed * remainder + half) / total) | (global::System.UInt32)(global::System.Byte)((firstGreen * weight + secondGreen * remainder + half) / total) << 8 | (global::System.UInt32)(global::System.Byte)((firstBlue * weight + secondBlue * remainder + half) / total) << 16;
        return result;
    }

    /// <summary>
    /// Returns the given pointer without writing to it.
    /// </summary>
    internal static unsafe global::ᜂ.ᜇ* InitializeHandle(global::ᜂ.ᜇ* handle)
    {
        global::ᜂ.ᜇ* result;
        result = handle;
        return result;
    }

    internal static unsafe void DestroyHandle(global::ᜂ.ᜇ* handle)
    {

    }

    internal static void DoNothing()
    {

    }

    /// <summary>
    /// True when bit 0 of the first 32-bit word is set. ReleaseHolder uses this test on the
    /// holder's flag word at offset 8 to skip freeing the handle.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsBit0Set(global::ᜃ.ᜈ.ᜀ* flags)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((((*(global::System.Int32*)flags) & 1) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Stores value as the first 32-bit word of target and returns target.
    /// </summary>
    internal static unsafe global::ᜃ.ᜈ.ᜀ* SetValue(global::ᜃ.ᜈ.ᜀ* target, global::System.UInt32 value)
    {
        *(global::System.Int32*)target = (global::System.Int32)value;
        return target;
    }

    /// <summary>
    /// Copies 4 bytes from value into target. This overload reads through a pointer instead of
    /// taking the number directly.
    /// </summary>
    internal static unsafe global::ᜃ.ᜈ.ᜀ* SetValue(global::ᜃ.ᜈ.ᜀ* target, global::System.UInt32* value)
    {
        *(global::System.Int32*)target = *(global::System.Int32*)value;
        global::ᜃ.ᜈ.ᜀ* result;
        result = target;
        return result;
    }

    /// <summary>
    /// Returns the size of the handle stored at offset 0 of the holder, or 0 when that handle is
    /// zero, so HandleSize is never called for an empty holder.
    /// </summary>
    internal static unsafe global::System.UInt32 GetHandleSize(global::ᜃ.ᜈ* holder)
    {
        global::System.UInt32 result;
        global::System.UInt32 size;
        if ((*(global::System.Int32*)holder != 0))
        {
            size = HandleSize((void*)*(global::System.Int32*)holder);
        }
        else
        {
            size = (global::System.UInt32)0;
        }

        result = size;
        return result;
    }

    /// <summary>
    /// True when the handle word at offset 0 is zero. This is the same test GetHandleSize,
    /// GetLockedPointer and ReleaseHolder make before touching the handle.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsHandleEmpty(global::ᜃ.ᜈ* holder)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((*(global::System.Int32*)holder == 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Every allocation here asks AllocateAligned for 8-byte alignment. AllocateArray and
    /// AllocateRects both come through this method.
    /// </summary>
    internal static unsafe void* Allocate(global::System.UInt32 size)
    {
        void* memory;
        memory = AllocateAligned(size, (global::System.UInt32)8);
        return memory;
    }

    internal static unsafe void* AllocateArray(global::System.UInt32 size)
    {
        void* memory;
        memory = Allocate(size);
        return memory;
    }

    internal static unsafe void Free(void* memory)
    {
        uj(memory);

    }

    internal static unsafe void FreeArray(void* memory)
    {
        Free(memory);

    }

    /// <summary>
    /// Gets size bytes at the given alignment from sk and returns them; a null result calls tr
    /// before that null is returned.
    /// </summary>
    internal static unsafe void* AllocateAligned(global::System.UInt32 size, global::System.UInt32 alignment)
    {
        void* result;
        void* memory;
        memory = sk(size, alignment);
        if ((memory == null))
        {
            tr();
        }

        result = memory;
        return result;
    }

    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean ValidateBlock(void* memory, global::System.UInt32 size)
    {
        global::System.Boolean result;
        global::System.Boolean valid;
        valid = ᜁ(memory, size);
        result = valid;
        return result;
    }

    /// <summary>
    /// Compares count bytes and returns the difference of the first unequal pair, or of the last
    /// pair when all match, so zero means equal and the sign tells which side is larger. A count of
    /// zero returns 0 without reading either pointer.
    /// </summary>
    internal static unsafe global::System.Int32 CompareBytes(void* first, void* second, global::System.Int32 count)
    {
        global::System.Int32 difference;
        if ((count == 0))
        {
            difference = (global::System.Int32)0;
        }
        else
        {
            while (true)
            {
                // count is lowered before each test, so the loop stops with both pointers on the
                // last byte when all earlier bytes match. For count 3 with bytes 1,2,3 and 1,2,5,
                // it advances twice, stops at count 0, and the subtraction below gives 3 - 5 = -2.
                count = count - 1;
                if (((count == 0) || (*(global::System.Byte*)first != *(global::System.Byte*)second)))
                {
                    break;
                }

                first = (void*)((global::System.Byte*)first + 1);
                second = (void*)((global::System.Byte*)second + 1);
            }

            // The bytes are read as unsigned values, 0 to 255, so the difference ranges from -255
            // to 255.
            difference = *(global::System.Byte*)first - *(global::System.Byte*)second;
        }

        global::System.Int32 result;
        result = difference;
        return result;
    }

    internal static unsafe void* FreeHandle(void* handle)
    {
        void* result;
        void* freed;
        freed = vd(handle);
        result = freed;
        return result;
    }

    /// <summary>
    /// GetLockedPointer stores this result at offset 4 of a holder and treats zero as a failed
    /// lock.
    /// </summary>
    internal static unsafe void* LockHandle(void* handle)
    {
        void* result;
        void* pointer;
        pointer = azt(handle);
        result = pointer;
        return result;
    }

    /// <summary>
    /// Unlock discards this status and clears the stored pointer anyway.
    /// </summary>
    internal static unsafe global::System.Int32 UnlockHandle(void* handle)
    {
        global::System.Int32 result;
        global::System.Int32 status;
        status = ve(handle);
        result = status;
        return result;
    }

    internal static unsafe global::System.UInt32 HandleSize(void* handle)
    {
        global::System.UInt32 result;
        global::System.UInt32 size;
        size = uq(handle);
        result = size;
        return result;
    }

    /// <summary>
    /// Returns the holder's locked pointer, locking the handle at offset 0 on first use and caching
    /// the result at offset 4, so repeated calls lock once until Unlock clears the cache.
    /// </summary>
    internal static unsafe global::System.Byte* GetLockedPointer(global::ᜃ.ᜈ* holder)
    {
        // A lock is attempted only when there is a handle and no cached pointer. With no handle,
        // the cached value at offset 4 is returned as it stands.
        if ((((*(global::System.Int32*)holder != 0) && (*(global::System.Int32*)((global::System.Byte*)holder + 4) == 0))))
        {
            *(global::System.Int32*)((global::System.Byte*)holder + 4) = (global::System.Int32)LockHandle((void*)*(global::System.Int32*)holder);
            // A zero result from the lock calls tr, and that zero is still what gets returned
            // below.
            if ((*(global::System.Int32*)((global::System.Byte*)holder + 4) == 0))
            {
                tr();
            }

        }

        global::System.Byte* pointer;
        pointer = (global::System.Byte*)*(global::System.Int32*)((global::System.Byte*)holder + 4);
        return pointer;
    }

    /// <summary>
    /// Unlocks the handle and clears the cached pointer at offset 4, so the next GetLockedPointer
    /// locks again. Nothing happens unless both the pointer and the handle are nonzero.
    /// </summary>
    internal static unsafe void Unlock(global::ᜃ.ᜈ* holder)
    {
        if ((((*(global::System.Int32*)((global::System.Byte*)holder + 4) != 0) && (*(global::System.Int32*)holder != 0))))
        {
            UnlockHandle((void*)*(global::System.Int32*)holder);
            *(global::System.Int32*)((global::System.Byte*)holder + 4) = (global::System.Int32)0;
        }

    }

    /// <summary>
    /// Ends a holder's use of its handle: unlock first, then free the handle unless flag bit 0 at
    /// offset 8 is set, then call ᜀ on the holder in every case.
    /// </summary>
    internal static unsafe void ReleaseHolder(global::ᜃ.ᜈ* holder)
    {
        if ((*(global::System.Int32*)holder != 0))
        {
            // Unlocking comes before freeing, so the handle is never freed while the holder still
            // caches a pointer into it.
            Unlock(holder);
            // A set bit 0 leaves the handle allocated. The handle word itself is not cleared here.
            if (!IsBit0Set((global::ᜃ.ᜈ.ᜀ*)((global::System.Byte*)holder + 8)))
            {
                FreeHandle((void*)*(global::System.Int32*)holder);
            }
        }

        // This runs even when the holder had no handle.
        ᜀ(holder);
    }

    /// <summary>
    /// Returns 0 for a null container without calling ᜁ; otherwise it returns ᜁ's count unchanged.
    /// </summary>
    internal static unsafe global::System.Int32 SafeReleaseContainer(global::ᜋ* container)
    {
        global::System.Int32 result;
        global::System.Int32 count = (global::System.Int32)0;
        if ((((void*)container) != null))
        {
            count = ᜁ(container);
        }

        global::System.Int32 remaining;
        remaining = count;
        result = remaining;
        return result;
    }

    /// <summary>
    /// The same null guard for a raw pointer: null gives 0, and ᜄ is called only for a non-null
    /// pointer.
    /// </summary>
    internal static unsafe global::System.Int32 SafeReleasePointer(void* pointer)
    {
        global::System.Int32 result;
        global::System.Int32 count = (global::System.Int32)0;
        if ((pointer != null))
        {
            count = ᜄ(pointer);
        }

        global::System.Int32 remaining;
        remaining = count;
        result = remaining;
        return result;
    }

    /// <summary>
    /// The same null guard for a ᜉ reference, used by ReleaseReference and so by AssignReference.
    /// </summary>
    internal static unsafe global::System.Int32 SafeReleaseReference(global::ᜉ* reference)
    {
        global::System.Int32 result;
        global::System.Int32 count = (global::System.Int32)0;
        if ((((void*)reference) != null))
        {
            count = ᜁ(reference);
        }

        global::System.Int32 remaining;
        remaining = count;
        result = remaining;
        return result;
    }

    internal static unsafe global::ᜋ* NullContainer()
    {
        global::ᜋ* result;
        result = (global::ᜋ*)0;
        return result;
    }

    /// <summary>
    /// Returns place unchanged; size is not read and no memory is allocated.
    /// </summary>
    internal static unsafe void* PlacementNew(global::System.UInt32 size, void* place)
    {
        void* result;
        result = place;
        return result;
    }

    internal static unsafe void PlacementDelete(void* pointer, void* place)
    {

    }

    internal static unsafe void AdoptIterator(global::ᜁ.k* iterator, void* container)
    {

    }

    /// <summary>
    /// True when any bit of the top byte is set: 0x01000000 gives true and 0x00FFFFFF gives false.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static global::System.Boolean HasHighByte(global::System.UInt32 value)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((value & 4278190080) != 0)
        {
            flag = (global::System.Int32)1;
        }
        else
        {
            flag = (global::System.Int32)0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Calls the null-safe release and drops the returned count.
    /// </summary>
    internal static unsafe void ReleasePointer(void* pointer)
    {
        global::System.Int32 remaining;
        remaining = SafeReleasePointer(pointer);
        return ;
    }

    internal static unsafe void ReleaseReference(global::ᜉ* reference)
    {
        global::System.Int32 remaining;
        remaining = SafeReleaseReference(reference);
        return ;
    }

    internal static unsafe void EmptyDestructor(global::ᜆ.ᜮ* value)
    {

    }

    internal static unsafe void Redraw(global::ᜋ* control, global::f* rect)
    {
        ᜀ(control, (global::ᜊ*)rect, 2);
        return ;
    }

    internal static unsafe void UpdateRect(global::ᜋ* control, global::f* rect)
    {
        ᜀ(control, 0, 0, (global::System.UInt32)2, rect, 0, (global::System.UInt32)0, 0);
        return ;
    }

    /// <summary>
    /// Stores reference in the holder's first word and releases the reference held before, so the
    /// holder keeps at most one reference.
    /// </summary>
    internal static unsafe global::ᜇ.aa* AssignReference(global::ᜇ.aa* holder, global::ᜉ* reference)
    {
        // The old value is not released when it equals the new one, so assigning the same
        // reference twice does not release the reference still being held. A null old value is not
        // released either.
        if ((!((*(global::System.Int32*)holder == (global::System.Int32)reference)) && !((*(global::System.Int32*)holder == (global::System.Int32)NullReference()))))
        {
            ReleaseReference((global::ᜉ*)*(global::System.Int32*)holder);
        }

        *(global::System.Int32*)holder = (global::System.Int32)reference;
        global::ᜇ.aa* result;
        result = holder;
        return result;
    }

    internal static unsafe global::ᜉ* NullReference()
    {
        global::ᜉ* result;
        result = (global::ᜉ*)0;
        return result;
    }

    internal static unsafe global::ᝁ* NullEntry()
    {
        global::ᝁ* result;
        result = (global::ᝁ*)0;
        return result;
    }

    /// <summary>
    /// Passes the vector to ᜂ and nothing else.
    /// </summary>
    internal static unsafe void DestroyVector(global::ᜁ.ᝂ* vector)
    {
        ᜂ(vector);
        return ;
    }

    /// <summary>
    /// Builds an iterator at the vector's begin address, the word at offset 0, writing into the
    /// caller's iterator, and returns it.
    /// </summary>
    internal static unsafe global::ᜁ.ᝃ* VectorBegin(global::ᜁ.ᝂ* vector, global::ᜁ.ᝃ* iterator)
    {
        ConstructIterator(iterator, (global::f*)*(global::System.Int32*)vector, (global::ᜁ.ᜠ*)vector);
        global::ᜁ.ᝃ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// Builds an iterator at the end address, the word at offset 4, which points one element past
    /// the last one.
    /// </summary>
    internal static unsafe global::ᜁ.ᝃ* VectorEnd(global::ᜁ.ᝂ* vector, global::ᜁ.ᝃ* iterator)
    {
        ConstructIterator(iterator, (global::f*)*(global::System.Int32*)((global::System.Byte*)vector + 4), (global::ᜁ.ᜠ*)vector);
        global::ᜁ.ᝃ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// True when begin equals end. A vector zeroed by ClearVectorFields is empty.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean VectorIsEmpty(global::ᜁ.ᝂ* vector)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((*(global::System.Int32*)vector == *(global::System.Int32*)((global::System.Byte*)vector + 4)))
        {
            flag = (global::System.Int32)1;
        }
        else
        {
            flag = (global::System.Int32)0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Passes position, a count of 1 and value to ᜀ, then returns the caller's iterator, which ᜀ
    /// may have filled.
    /// </summary>
    internal static unsafe global::ᜁ.ᝃ* VectorInsert(global::ᜁ.ᝂ* vector, global::ᜁ.ᝃ* iterator, global::ᜁ.ᜪ position, global::f* value)
    {
        ᜀ(vector, iterator, position, (global::System.UInt32)1, value);
        global::ᜁ.ᝃ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// Elements from begin to end are passed to DestroyElements first, and only then is end set back to begin.
    /// Storage and the field at offset 8 are kept for reuse.
    /// </summary>
    internal static unsafe void VectorClear(global::ᜁ.ᝂ* vector)
    {
        ᜀ((global::ᜁ.ᜠ*)vector);
        DestroyElements(vector, (global::f*)*(global::System.Int32*)vector, (global::f*)*(global::System.Int32*)((global::System.Byte*)vector + 4));
        *(global::System.Int32*)((global::System.Byte*)vector + 4) = *(global::System.Int32*)vector;
        return ;
    }

    /// <summary>
    /// Returns the element address the iterator holds, not a copy of the element.
    /// </summary>
    internal static unsafe global::f* IteratorDereference(global::ᜁ.ᝃ* iterator)
    {
        global::f* result;
        global::f* pointer;
        pointer = ConstIteratorDereference((global::ᜁ.ᜪ*)iterator);
        result = pointer;
        return result;
    }

    /// <summary>
    /// Gives the same address as IteratorDereference; Unwrap and AddressOfRect both return their
    /// argument.
    /// </summary>
    internal static unsafe global::f* IteratorArrow(global::ᜁ.ᝃ* iterator)
    {
        global::f* result;
        global::f* address;
        global::f* pointer;
        pointer = IteratorDereference(iterator);
        address = Unwrap(pointer);
        result = address;
        return result;
    }

    /// <summary>
    /// Steps the iterator forward by one 16-byte element.
    /// </summary>
    internal static unsafe global::ᜁ.ᝃ* IteratorIncrement(global::ᜁ.ᝃ* iterator)
    {
        ConstIteratorIncrement((global::ᜁ.ᜪ*)iterator);
        global::ᜁ.ᝃ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// Counts whole elements between two iterators by going through the const iterator arithmetic.
    /// </summary>
    internal static unsafe global::System.Int32 IteratorDifference(global::ᜁ.ᝃ* iterator, global::ᜁ.ᜪ* other)
    {
        global::System.Int32 result;
        global::System.Int32 difference;
        difference = ConstIteratorDifference((global::ᜁ.ᜪ*)iterator, other);
        result = difference;
        return result;
    }

    /// <summary>
    /// The negation of ConstIteratorEqual, so both compare only the stored addresses.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean ConstIteratorNotEqual(global::ᜁ.ᜪ* first, global::ᜁ.ᜪ* second)
    {
        global::System.Boolean result;
        global::System.Boolean notEqual;
        global::System.Int32 flag;
        if ((!ConstIteratorEqual(first, second)))
        {
            flag = (global::System.Int32)1;
        }
        else
        {
            flag = (global::System.Int32)0;
        }

        notEqual = (global::System.Boolean)(flag != 0);
        result = notEqual;
        return result;
    }

    /// <summary>
    /// Works like AssignReference but for an ᝄ holder of s items: the old item is released only
    /// when it differs from the new one and is not null.
    /// </summary>
    internal static unsafe global::ᜇ.ᝄ* AssignItemReference(global::ᜇ.ᝄ* holder, global::s* item)
    {
        if ((!(*(global::System.Int32*)holder == (global::System.Int32)item) && !(*(global::System.Int32*)holder == (global::System.Int32)NullItem())))
        {
            ReleasePointer((global::s*)*(global::System.Int32*)holder);
        }

        *(global::System.Int32*)holder = (global::System.Int32)item;
        global::ᜇ.ᝄ* result;
        result = holder;
        return result;
    }

    /// <summary>
    /// Returns the stored item without changing its ownership.
    /// </summary>
    internal static unsafe global::s* GetItem(global::ᜇ.ᝄ* holder)
    {
        global::s* result;
        result = (global::s*)*(global::System.Int32*)holder;
        return result;
    }

    internal static unsafe global::s* NullItem()
    {
        global::s* result;
        result = (global::s*)0;
        return result;
    }

    /// <summary>
    /// True when element lies in the half-open range from begin to end.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean VectorContains(global::ᜁ.ᝂ* vector, global::f* element)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        // Addresses are compared as unsigned numbers. For begin 0x1000 and end 0x1030, 0x1020 is
        // inside, while 0x1030, the end itself, is outside.
        if (((!(((global::System.UInt32)element) >= (global::System.UInt32)(*(global::System.Int32*)((global::System.Byte*)vector + 4)))) && !(((global::System.UInt32)(*(global::System.Int32*)vector)) > (global::System.UInt32)element)))
        {
            flag = (global::System.Int32)1;
        }
        else
        {
            flag = (global::System.Int32)0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Makes room for count more elements beyond the current size, changing storage only when the
    /// unused capacity is too small.
    /// </summary>
    internal static unsafe void VectorReserveExtra(global::ᜁ.ᝂ* vector, global::System.UInt32 count)
    {
        if (VectorUnusedCapacity(vector) < count)
        {
            // Calls xp when the value from yd minus the current size is less than count, before
            // any growth is attempted.
            if (yd(vector) - VectorSize(vector) < count)
            {
                xp(vector);
            }

            // The new capacity comes from VectorGrowTo. For size 4, capacity 4 and count 1, it is
            // max(4 + 2, 5) = 6.
            ᜁ(vector, VectorGrowTo(vector, VectorSize(vector) + count));
        }

        return ;
    }

    internal static unsafe void DestroyElements(global::ᜁ.ᝂ* vector, global::f* first, global::f* last)
    {

    }

    internal static unsafe global::ᜁ.ᝅ* InitializeAllocator(global::ᜁ.ᝅ* allocator)
    {
        global::ᜁ.ᝅ* result;
        result = allocator;
        return result;
    }

    /// <summary>
    /// Sets begin, end and capacity-end to zero, which gives an empty vector with no storage. The
    /// allocator argument is not read.
    /// </summary>
    internal static unsafe global::ᜁ.ᝆ* ConstructVectorValue(global::ᜁ.ᝆ* value, global::ᜁ.ᝅ* allocator)
    {
        ClearVectorFields((global::ᜁ.ᝈ*)value);
        global::ᜁ.ᝆ* result;
        result = value;
        return result;
    }

    /// <summary>
    /// Prepares the caller's allocator object and returns it; the vector value is not read.
    /// </summary>
    internal static unsafe global::ᜁ.ᝇ* GetAllocator(global::ᜁ.ᝆ* value, global::ᜁ.ᝇ* allocator)
    {
        InitializeAllocatorWrapper(allocator);
        global::ᜁ.ᝇ* result;
        result = allocator;
        return result;
    }

    /// <summary>
    /// Stores the element address in the iterator through the const version, so both kinds of
    /// iterator share one layout.
    /// </summary>
    internal static unsafe global::ᜁ.ᝃ* ConstructIterator(global::ᜁ.ᝃ* iterator, global::f* pointer, global::ᜁ.ᜠ* container)
    {
        ConstructConstIterator((global::ᜁ.ᜪ*)iterator, pointer, container);
        global::ᜁ.ᝃ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// offset counts elements, not bytes, and can be negative.
    /// </summary>
    internal static unsafe global::ᜁ.ᝃ* IteratorAdvance(global::ᜁ.ᝃ* iterator, global::System.Int32 offset)
    {
        ConstIteratorAdvance((global::ᜁ.ᜪ*)iterator, offset);
        global::ᜁ.ᝃ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// An iterator's first word is the element address it points at.
    /// </summary>
    internal static unsafe global::f* ConstIteratorDereference(global::ᜁ.ᜪ* iterator)
    {
        global::f* result;
        result = (global::f*)*(global::System.Int32*)iterator;
        return result;
    }

    /// <summary>
    /// Adds 16 bytes, the size of one element.
    /// </summary>
    internal static unsafe global::ᜁ.ᜪ* ConstIteratorIncrement(global::ᜁ.ᜪ* iterator)
    {
        *(global::System.Int32*)iterator = *(global::System.Int32*)iterator + 16;
        global::ᜁ.ᜪ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// Divides the byte distance by 16 with a right shift. Iterators at 0x1030 and 0x1000 give 0x30
    /// &gt;&gt; 4 = 3, and the reversed order gives -3.
    /// </summary>
    internal static unsafe global::System.Int32 ConstIteratorDifference(global::ᜁ.ᜪ* first, global::ᜁ.ᜪ* second)
    {
        global::System.Int32 result;
        CheckCompatible(first, second);
        result = *(global::System.Int32*)first - *(global::System.Int32*)second >> 4;
        return result;
    }

    /// <summary>
    /// Two iterators are equal when they hold the same address; the container is not compared.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean ConstIteratorEqual(global::ᜁ.ᜪ* first, global::ᜁ.ᜪ* second)
    {
        global::System.Boolean result;
        global::System.Boolean equal;
        global::System.Int32 flag;
        CheckCompatible(first, second);
        if ((*(global::System.Int32*)first == *(global::System.Int32*)second))
        {
            flag = (global::System.Int32)1;
        }
        else
        {
            flag = (global::System.Int32)0;
        }

        equal = (global::System.Boolean)(flag != 0);
        result = equal;
        return result;
    }

    internal static unsafe global::f* Unwrap(global::f* pointer)
    {
        global::f* result;
        global::f* address;
        address = AddressOfRect(pointer);
        result = address;
        return result;
    }

    /// <summary>
    /// Gives the free slots from end to capacity-end in elements. With end at 0x1020 and
    /// capacity-end at 0x1040, that is 2.
    /// </summary>
    internal static unsafe global::System.UInt32 VectorUnusedCapacity(global::ᜁ.ᝂ* vector)
    {
        global::System.UInt32 result;
        result = (global::System.UInt32)(*(global::System.Int32*)((global::System.Byte*)vector + 8) - *(global::System.Int32*)((global::System.Byte*)vector + 4) >> 4);
        return result;
    }

    /// <summary>
    /// Gives the element count: end minus begin, shifted right by 4.
    /// </summary>
    internal static unsafe global::System.UInt32 VectorSize(global::ᜁ.ᝂ* vector)
    {
        global::System.UInt32 result;
        result = (global::System.UInt32)(*(global::System.Int32*)((global::System.Byte*)vector + 4) - *(global::System.Int32*)vector >> 4);
        return result;
    }

    /// <summary>
    /// Picks a new capacity for a request: normally one and a half times the current capacity, but
    /// never below requested.
    /// </summary>
    internal static unsafe global::System.UInt32 VectorGrowTo(global::ᜁ.ᝂ* vector, global::System.UInt32 requested)
    {
        global::System.UInt32 result;
        global::System.UInt32 grown;
        global::System.UInt32 capacity;
        capacity = VectorCapacity(vector);
        global::System.Int32 candidate;
        // When adding half the capacity would pass the value from yd, the candidate drops to 0, so
        // requested alone decides the new capacity.
        if ((yd(vector) - capacity / 2u < capacity))
        {
            candidate = (global::System.Int32)0;
        }
        else
        {
            candidate = (global::System.Int32)(capacity + capacity / 2u);
        }

        capacity = (global::System.UInt32)candidate;
        // For capacity 4 and requested 5, the candidate is 6, which stays. For capacity 0 and
        // requested 1, the candidate is 0, so 1 wins.
        if ((((global::System.UInt32)capacity) < requested))
        {
            capacity = requested;
        }

        grown = capacity;
        result = grown;
        return result;
    }

    internal static unsafe global::ᜁ.ᝇ* InitializeAllocatorWrapper(global::ᜁ.ᝇ* allocator)
    {
        global::ᜁ.ᝇ* result;
        InitializeAllocator((global::ᜁ.ᝅ*)allocator);
        result = allocator;
        return result;
    }

    internal static unsafe global::f* WrapperAllocate(global::ᜁ.ᝇ* allocator, global::System.UInt32 count)
    {
        global::f* result;
        global::f* memory;
        memory = AllocatorAllocate((global::ᜁ.ᝅ*)allocator, count);
        result = memory;
        return result;
    }

    internal static unsafe void WrapperDeallocate(global::ᜁ.ᝇ* allocator, global::f* memory, global::System.UInt32 count)
    {
        AllocatorDeallocate((global::ᜁ.ᝅ*)allocator, memory, count);

    }

    /// <summary>
    /// Zeroing all three words makes size, capacity and unused capacity all 0 and makes
    /// VectorIsEmpty true.
    /// </summary>
    internal static unsafe global::ᜁ.ᝈ* ClearVectorFields(global::ᜁ.ᝈ* value)
    {
        *(global::System.Int32*)value = (global::System.Int32)0;
        *(global::System.Int32*)((global::System.Byte*)value + 4) = (global::System.Int32)0;
        *(global::System.Int32*)((global::System.Byte*)value + 8) = (global::System.Int32)0;
        return value;
    }

    /// <summary>
    /// Writes the element address into the first word and passes the iterator with its container to
    /// AdoptIterator, which returns without writing anything.
    /// </summary>
    internal static unsafe global::ᜁ.ᜪ* ConstructConstIterator(global::ᜁ.ᜪ* iterator, global::f* pointer, global::ᜁ.ᜠ* container)
    {
        *(global::System.Int32*)iterator = (global::System.Int32)pointer;
        AdoptIterator((global::ᜁ.k*)iterator, (void*)container);
        global::ᜁ.ᜪ* result;
        result = iterator;
        return result;
    }

    /// <summary>
    /// Multiplies offset by the 16-byte element size. For example, an offset of -2 moves the
    /// address back 32 bytes.
    /// </summary>
    internal static unsafe global::ᜁ.ᜪ* ConstIteratorAdvance(global::ᜁ.ᜪ* iterator, global::System.Int32 offset)
    {
        *(global::System.Int32*)iterator = *(global::System.Int32*)iterator + offset * 16;
        global::ᜁ.ᜪ* result;
        result = iterator;
        return result;
    }

    internal static unsafe void CheckCompatible(global::ᜁ.ᜪ* first, global::ᜁ.ᜪ* second)
    {

    }

    /// <summary>
    /// Total slots in elements: capacity-end minus begin, shifted right by 4.
    /// </summary>
    internal static unsafe global::System.UInt32 VectorCapacity(global::ᜁ.ᝂ* vector)
    {
        global::System.UInt32 result;
        result = (global::System.UInt32)(*(global::System.Int32*)((global::System.Byte*)vector + 8) - *(global::System.Int32*)vector >> 4);
        return result;
    }

    /// <summary>
    /// The element count is not used; the block goes to Free as a whole.
    /// </summary>
    internal static unsafe void AllocatorDeallocate(global::ᜁ.ᝅ* allocator, global::f* memory, global::System.UInt32 count)
    {
        Free((void*)memory);

    }

    /// <summary>
    /// Allocates room for count 16-byte elements through AllocateRects, with no placement hint.
    /// </summary>
    internal static unsafe global::f* AllocatorAllocate(global::ᜁ.ᝅ* allocator, global::System.UInt32 count)
    {
        global::f* result;
        global::f* memory;
        memory = AllocateRects(count, (global::f*)null);
        result = memory;
        return result;
    }

    internal static unsafe global::System.UInt32 WrapperMaxSize(global::ᜁ.ᝇ* allocator)
    {
        global::System.UInt32 result;
        global::System.UInt32 maximum;
        maximum = AllocatorMaxSize((global::ᜁ.ᝅ*)allocator);
        result = maximum;
        return result;
    }

    internal static unsafe global::System.UInt32 AllocatorMaxSize(global::ᜁ.ᝅ* allocator)
    {
        global::System.UInt32 result;
        global::System.UInt32 maximum;
        maximum = AllocatorMaxCount(allocator);
        result = maximum;
        return result;
    }

    /// <summary>
    /// 268435455 elements of 16 bytes come to 4294967280 bytes, which is the largest count whose
    /// byte size fits in a UInt32. AllocateRects rejects anything above it.
    /// </summary>
    internal static unsafe global::System.UInt32 AllocatorMaxCount(global::ᜁ.ᝅ* allocator)
    {
        global::System.UInt32 result;
        result = (global::System.UInt32)268435455;
        return result;
    }

    internal static unsafe global::f* PassRect(global::f* pointer)
    {
        global::f* result;
        result = pointer;
        return result;
    }

    internal static unsafe void WrapperConstruct(global::ᜁ.ᝇ* allocator, global::f* place, global::f* value)
    {
        AllocatorConstructRect((global::ᜁ.ᝅ*)allocator, place, ForwardRect(value));

    }

    internal static unsafe void WrapperConstructMove(global::ᜁ.ᝇ* allocator, global::f* place, global::f* value)
    {
        AllocatorConstructMove((global::ᜁ.ᝅ*)allocator, place, MoveRect(value));

    }

    /// <summary>
    /// Gets a default iterator category from the first and destination pointers and passes it, with
    /// the range, to ᜀ, returning ᜀ's result.
    /// </summary>
    internal static unsafe global::f* CopyRects(global::f* first, global::f* last, global::f* destination)
    {
        global::f* result;
        global::ᜁ.ᜬ category;
        category = GetIteratorCategory(first, destination);
        result = ᜀ(first, last, destination, category);
        return result;
    }

    /// <summary>
    /// Runs DestroyRectsTagged over the range with a default category.
    /// </summary>
    internal static unsafe void DestroyRects(global::f* first, global::f* last, global::ᜁ.ᝇ* allocator)
    {
        global::ᜁ.ᜬ category;
        category = GetIteratorCategory(first, last);
        DestroyRectsTagged(first, last, allocator, category);

    }

    internal static unsafe global::f* AddressOfRect(global::f* pointer)
    {
        global::f* result;
        result = pointer;
        return result;
    }

    internal static unsafe void CopyRectsUnchecked(global::f* first, global::f* last, global::f* destination)
    {
        yu(UncheckedRect(first), UncheckedRect(last), destination);

    }

    internal static unsafe global::f* MoveRects(global::f* first, global::f* last, global::f* destination)
    {
        global::f* result;
        global::ᜁ.ᜬ category;
        category = GetIteratorCategory(first, destination);
        result = ᜁ(first, last, destination, category);
        return result;
    }

    /// <summary>
    /// Hands the fill to ᜀ with a null pointer from NullRectFor and a default category.
    /// </summary>
    internal static unsafe void FillRects(global::f* first, global::System.UInt32 count, global::f* value, global::ᜁ.ᝇ* allocator)
    {
        global::ᜁ.ᜬ category;
        category = GetIteratorCategory(first, first);
        ᜀ(first, count, value, allocator, NullRectFor(first), category);

    }

    /// <summary>
    /// Returns storage for count 16-byte elements. A count of zero returns null without calling tp.
    /// A count above 268435455 is never allocated and goes to tp, and so does an allocation that
    /// comes back null.
    /// </summary>
    internal static unsafe global::f* AllocateRects(global::System.UInt32 count, global::f* hint)
    {
        void* memory = null;
        if ((count != (global::System.UInt32)0))
        {
            // This bound keeps count × 16 from wrapping past 32 bits.
            if (!(((global::System.UInt32)268435455) < count))
            {
                memory = Allocate(count * 16u);
            }

            if ((memory == null))
            {
                tp();
            }
        }

        global::f* rects;
        rects = (global::f*)memory;
        global::f* result;
        result = rects;
        return result;
    }

    internal static unsafe global::f* ForwardRect(global::f* pointer)
    {
        global::f* result;
        result = pointer;
        return result;
    }

    internal static unsafe void AllocatorConstructRect(global::ᜁ.ᝅ* allocator, global::f* place, global::f* value)
    {
        yy(allocator, place, ForwardRect(value));

    }

    internal static unsafe global::f* MoveRect(global::f* pointer)
    {
        global::f* result;
        result = pointer;
        return result;
    }

    internal static unsafe void AllocatorConstructMove(global::ᜁ.ᝅ* allocator, global::f* place, global::f* value)
    {
        yx(allocator, place, MoveRect(value));

    }

    /// <summary>
    /// Returns a default category; neither pointer is read.
    /// </summary>
    internal static unsafe global::ᜁ.ᜬ GetIteratorCategory(global::f* first, global::f* second)
    {
        global::ᜁ.ᜬ result;
        global::ᜁ.ᜬ category = default(global::ᜁ.ᜬ);
        result = category;
        return result;
    }

    /// <summary>
    /// Calls WrapperDestroy on each element from first up to last, stepping 16 bytes at a time.
    /// Equal pointers destroy nothing, and last must be an exact number of 16-byte steps at or
    /// after first.
    /// </summary>
    internal static unsafe void DestroyRectsTagged(global::f* first, global::f* last, global::ᜁ.ᝇ* allocator, global::ᜁ.ᜬ category)
    {
        while ((first != last))
        {
            WrapperDestroy(allocator, first);
            first = (global::f*)((global::System.Byte*)first + 16);
        }
    }

    internal static unsafe global::f* UncheckedRect(global::f* pointer)
    {
        global::f* result;
        result = pointer;
        return result;
    }

    /// <summary>
    /// Returns null whatever pointer is passed in.
    /// </summary>
    internal static unsafe global::f* NullRectFor(global::f* pointer)
    {
        global::f* result;
        result = (global::f*)0;
        return result;
    }

    internal static unsafe global::f* CheckedRect(global::f* pointer)
    {
        global::f* result;
        result = pointer;
        return result;
    }

    internal static unsafe void WrapperDestroy(global::ᜁ.ᝇ* allocator, global::f* pointer)
    {
        AllocatorDestroy((global::ᜁ.ᝅ*)allocator, pointer);

    }

    /// <summary>
    /// Moves a range into the storage at destination through ᜀ, passing the allocator, a null
    /// pointer and a default category, and returns ᜀ's result.
    /// </summary>
    internal static unsafe global::f* UninitializedMoveRects(global::f* first, global::f* last, global::f* destination, global::ᜁ.ᝇ* allocator)
    {
        global::f* result;
        global::ᜁ.ᜬ category;
        category = GetIteratorCategory(first, destination);
        result = ᜀ(first, last, destination, allocator, NullRectFor(first), category);
        return result;
    }

    /// <summary>
    /// Stores pointer in the target slot and returns the slot.
    /// </summary>
    internal static unsafe global::f** AssignRectPointer(global::f** target, global::f* pointer)
    {
        *(global::System.Int32*)target = (global::System.Int32)pointer;
        global::f** result;
        result = target;
        return result;
    }

    internal static unsafe void AllocatorDestroy(global::ᜁ.ᝅ* allocator, global::f* pointer)
    {
        DestroyRect(allocator, pointer);

    }

    internal static unsafe void DestroyRect(global::ᜁ.ᝅ* allocator, global::f* pointer)
    {

    }

    /// <summary>
    /// Copy-constructs one element at place from value, passing value through ForwardRectValue to
    /// za.
    /// </summary>
    internal static unsafe void WrapperConstructCopy(global::ᜁ.ᝇ* allocator, global::f* place, global::f* value)
    {
        AllocatorConstructCopy((global::ᜁ.ᝅ*)allocator, place, ForwardRectValue(value));

    }

    internal static unsafe global::f* ForwardRectValue(global::f* pointer)
    {
        global::f* result;
        result = pointer;
        return result;
    }

    internal static unsafe void AllocatorConstructCopy(global::ᜁ.ᝅ* allocator, global::f* place, global::f* value)
    {
        za(allocator, place, ForwardRectValue(value));

    }

    /// <summary>
    /// Releases the holder's handle through ReleaseHolder, then returns the holder's own address as
    /// a void** pointer.
    /// </summary>
    internal static unsafe void** DeleteHolder(global::ᜃ.ᜈ* holder)
    {
        ReleaseHolder(holder);
        void** pointer;
        pointer = (void**)holder;
        void** result;
        result = pointer;
        return result;
    }

    /// <summary>
    /// Reads point x and y from offsets 0 and 4, and rect left, top, right and bottom from offsets
    /// 0, 4, 8 and 12.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean RectContainsPoint(global::ᜊ* point, global::f* rect)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        // The rectangle is half-open: left and top edges count as inside, while right and bottom
        // do not. For rect (0, 0, 10, 10), point (0, 0) is inside and point (10, 5) is outside.
        if ((((!((*(global::System.Int32*)point < *(global::System.Int32*)rect))) && ((*(global::System.Int32*)point < *(global::System.Int32*)((global::System.Byte*)rect + 8)))) && (((*(global::System.Int32*)((global::System.Byte*)point + 4) >= *(global::System.Int32*)((global::System.Byte*)rect + 4)) && (*(global::System.Int32*)((global::System.Byte*)point + 4) < *(global::System.Int32*)((global::System.Byte*)rect + 12))))))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Tests bit 11, mask 2048, of the flag word.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsBit11Set(global::ᜈ.ah* flags)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((((*(global::System.Int32*)flags) & 2048) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// 1280 is 0x500, bits 8 and 10, and either bit alone makes the result true.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsMask500Set(global::ᜈ.ah* flags)
    {
        global::System.Boolean result;
        global::System.Boolean set;
        set = HasAnyFlag(flags, 1280u);
        result = set;
        return result;
    }

    /// <summary>
    /// True when the word shares at least one bit with mask; a mask of 0 always gives false.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean HasAnyFlag(global::ᜈ.ah* flags, global::System.UInt32 mask)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((((*(global::System.Int32*)flags) & (global::System.Int32)mask) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Copies one 32-bit word from source to target.
    /// </summary>
    internal static unsafe global::ᜈ.ai* Assign(global::ᜈ.ai* target, global::ᜈ.ai* source)
    {
        *(global::System.Int32*)target = *(global::System.Int32*)source;
        global::ᜈ.ai* result;
        result = target;
        return result;
    }

    /// <summary>
    /// Tests bit 1, mask 2, of the flag word.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsBit1Set(global::ᜈ.aj.ᜀ* flags)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((((*(global::System.Int32*)flags) & 2) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Sets bit 7, value 128, and keeps every other bit.
    /// </summary>
    internal static unsafe void SetBit7(global::ᜈ.aj.ᜀ* flags)
    {
        *(global::System.Int32*)flags = *(global::System.Int32*)flags | 128;
        return ;
    }

    /// <summary>
    /// -129 is the complement of 128, so only bit 7 is cleared.
    /// </summary>
    internal static unsafe void ClearBit7(global::ᜈ.aj.ᜀ* flags)
    {
        *(global::System.Int32*)flags = *(global::System.Int32*)flags & -129;
        return ;
    }

    /// <summary>
    /// Tests bit 8, mask 256.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsBit8Set(global::ᜈ.aj.ᜀ* flags)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((((*(global::System.Int32*)flags) & 256) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// 640 is 0x280, bits 7 and 9, and either one is enough.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsMask280Set(global::ᜈ.aj.ᜀ* flags)
    {
        global::System.Boolean result;
        global::System.Boolean set;
        set = HasAnyFlag(flags, (global::System.UInt32)640);
        result = set;
        return result;
    }

    internal static unsafe global::ᜈ.aj.ᜀ* SetValue(global::ᜈ.aj.ᜀ* target, global::System.UInt32 value)
    {
        *(global::System.Int32*)target = (global::System.Int32)value;
        global::ᜈ.aj.ᜀ* result;
        result = target;
        return result;
    }

    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean HasAnyFlag(global::ᜈ.aj.ᜀ* flags, global::System.UInt32 mask)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((((*(global::System.Int32*)flags) & (global::System.Int32)mask) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Overwrites the whole word with 4, which sets bit 2 and clears every other bit.
    /// </summary>
    internal static unsafe void InitializeFlags(global::ᜈ.aj.ᜁ* flags)
    {
        *(global::System.Int32*)flags = 4;
        return ;
    }

    /// <summary>
    /// Unlike InitializeFlags, this keeps the other bits set and only adds bit 2.
    /// </summary>
    internal static unsafe void SetBit2(global::ᜈ.aj.ᜁ* flags)
    {
        *(global::System.Int32*)flags = *(global::System.Int32*)flags | 4;
        return ;
    }

    internal static unsafe global::ᜈ.aj.ᜁ* Assign(global::ᜈ.aj.ᜁ* target, global::ᜈ.aj.ᜁ* source)
    {
        *(global::System.Int32*)target = *(global::System.Int32*)source;
        global::ᜈ.aj.ᜁ* result;
        result = target;
        return result;
    }

    internal static unsafe global::ᜈ.aj.ᜁ* SetValue(global::ᜈ.aj.ᜁ* target, global::System.UInt32 value)
    {
        *(global::System.Int32*)target = (global::System.Int32)value;
        global::ᜈ.aj.ᜁ* result;
        result = target;
        return result;
    }

    /// <summary>
    /// Does the same one-word copy as Assign for this type.
    /// </summary>
    internal static unsafe global::ᜈ.aj.ᜁ* CopyFrom(global::ᜈ.aj.ᜁ* target, global::ᜈ.aj.ᜁ* source)
    {
        *(global::System.Int32*)target = *(global::System.Int32*)source;
        global::ᜈ.aj.ᜁ* result;
        result = target;
        return result;
    }

    /// <summary>
    /// Compares the flag word with the word value points to, as a whole 32-bit value, not bit by
    /// bit.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean EqualsValue(global::ᜈ.aj.ᜁ* flags, global::System.UInt32* value)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((*(global::System.Int32*)flags == *(global::System.Int32*)value))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean NotEquals(global::ᜈ.aj.ᜁ* first, global::ᜈ.aj.ᜁ* second)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((*(global::System.Int32*)first != *(global::System.Int32*)second))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

    /// <summary>
    /// Tests bit 2, mask 4, of this flag type.
    /// </summary>
    [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.U1)]
    internal static unsafe global::System.Boolean IsBit2Set(global::ᜈ.ak.ᜀ* flags)
    {
        global::System.Boolean result;
        global::System.Int32 flag;
        if ((((*(global::System.Int32*)flags) & 4) != 0))
        {
            flag = 1;
        }
        else
        {
            flag = 0;
        }

        result = (global::System.Boolean)(flag != 0);
        return result;
    }

}
