using System;

// Stand-in for the native part of the original library behind 002_part: the routines its helpers
// call under their compiled names but whose code is not in the checkout (the control record, its
// messages and windows, reference counting, the containers' storage, and the Windows memory-handle
// and pointer checks). It only declares what the helpers call, and every member throws
// NotImplementedException: nothing here pretends to work.
internal partial class Module1
{
    // Memory checks and movable-memory handles.
    internal static unsafe bool ᜁ(void* memory, uint size) => throw new NotImplementedException();
    internal static unsafe bool ᜀ(void* memory, uint size) => throw new NotImplementedException();
    internal static unsafe bool ᜂ(void* memory, uint size) => throw new NotImplementedException();
    internal static unsafe void* azt(void* handle) => throw new NotImplementedException();
    internal static unsafe int ve(void* handle) => throw new NotImplementedException();
    internal static unsafe uint uq(void* handle) => throw new NotImplementedException();
    internal static unsafe void* vd(void* handle) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜃ.ᜈ* holder) => throw new NotImplementedException();

    // Releasing objects.
    internal static unsafe int ᜁ(ᜋ* container) => throw new NotImplementedException();
    internal static unsafe int ᜁ(ᜉ* reference) => throw new NotImplementedException();
    internal static unsafe int ᜄ(void* pointer) => throw new NotImplementedException();
    internal static unsafe void ᜂ(void* pointer) => throw new NotImplementedException();
    internal static unsafe void sv(ᜋ* item) => throw new NotImplementedException();
    internal static unsafe void ut(int pointer) => throw new NotImplementedException();
    internal static unsafe void ut(ᝊ* target) => throw new NotImplementedException();
    internal static void ᜂ(int pointer) => throw new NotImplementedException();
    internal static void ᜃ(int pointer) => throw new NotImplementedException();

    // Container storage and iterators.
    internal static unsafe void ᜁ(ᜁ.ᝂ* vector, uint capacity) => throw new NotImplementedException();
    internal static unsafe void ᜂ(ᜁ.ᝂ* vector) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.ᝂ* vector, ᜁ.ᝃ* iterator, ᜁ.ᜪ position, uint count, f* value) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᜁ.រ* vector, uint capacity) => throw new NotImplementedException();
    internal static unsafe void aik(ᜁ.រ* vector) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.រ* vector, int first, int last) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.ᜠ* container) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.ល* iterator, int pointer, ᜁ.ᜠ* container) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.ch* buffer, int pointer) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.cj* buffer, int pointer) => throw new NotImplementedException();
    internal static unsafe int aqv(ᜁ.ម* buffer) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.ម* buffer, int pointer) => throw new NotImplementedException();
    internal static unsafe int aqy(ᜁ.យ* buffer) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜁ.យ* buffer, int pointer) => throw new NotImplementedException();

    // The control record and its flag words.
    internal static unsafe uint abl(ᜈ.ak* state) => throw new NotImplementedException();
    internal static unsafe uint abm(ᜈ.ak* state, uint slot) => throw new NotImplementedException();
    internal static unsafe bool abo(ᜈ.ak* state, uint slot) => throw new NotImplementedException();
    internal static unsafe uint abr(ᜈ.ak* state, int key) => throw new NotImplementedException();
    internal static unsafe uint adl(ᜈ.ak* state, uint slot) => throw new NotImplementedException();
    internal static unsafe void adh(ᜈ.ak* state) => throw new NotImplementedException();
    internal static unsafe void aez(ᜈ.ak* state) => throw new NotImplementedException();
    internal static unsafe void ᜆ(ᜈ.ak* state) => throw new NotImplementedException();
    internal static unsafe uint ᜀ(ᜈ.ak* state, uint command, int first, int last) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜈ.ak* state, int value, uint high, uint low) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜈ.ak* state, uint value) => throw new NotImplementedException();
    internal static unsafe void ᜂ(ᜈ.ak* state, bool enable) => throw new NotImplementedException();
    internal static unsafe bool aes(ᜈ.ak.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe void od(ᜈ.ak.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe void ᜉ(ᜈ.ak.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe void ᜊ(ᜈ.ak.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe void aar(ᜈ.ak.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe bool ᜀ(ᜈ.ah* flags) => throw new NotImplementedException();
    internal static unsafe bool ᜉ(ᜈ.ah* flags) => throw new NotImplementedException();
    internal static unsafe bool ᜊ(ᜈ.ah* flags) => throw new NotImplementedException();
    internal static unsafe bool ᜀ(ᜈ.ah* flags, uint mask) => throw new NotImplementedException();
    internal static unsafe bool ᜀ(ᜆ.o* flags, uint mask) => throw new NotImplementedException();
    internal static unsafe bool aaa(ᜈ.aj.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe bool ᜂ(ᜈ.aj.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe bool ᜄ(ᜈ.aj.ᜀ* flags) => throw new NotImplementedException();
    internal static unsafe ᜈ.ak* ayu(ᜌ* list, int index) => throw new NotImplementedException();
    internal static unsafe uint ayx(ᜌ* source, int index) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ* target, int first, int second, uint value) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ* list, int index, ᜈ.ak* state) => throw new NotImplementedException();
    internal static unsafe int xz(ᜇ.ᝄ* holder) => throw new NotImplementedException();

    // Windows, messages and drawing.
    internal static int ᜈ(int window, uint message, uint key, int argument) => throw new NotImplementedException();
    internal static void ᜀ(int window, uint message, uint value, int first, int second) => throw new NotImplementedException();
    internal static void ᜀ(uint key, uint color) => throw new NotImplementedException();
    internal static void ᜁ(uint key, uint color) => throw new NotImplementedException();
    internal static int baa(int key) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜋ* control, ᜊ* points, int count) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᜋ* control, ᜊ* points, int count) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜋ* control, int first, int second, uint third, f* rect, int fourth, uint flags, int fifth) => throw new NotImplementedException();
    internal static unsafe ᝁ* ᜀ(ᜋ* control, int kind, bool first, bool second, int value, uint options) => throw new NotImplementedException();
    internal static unsafe bool ᜀ(ᜊ* point, int key) => throw new NotImplementedException();
}
