using System;
using tc.solvavan;

// Stand-in for the native part of the original library behind 005_part: the routines its helpers
// call under their compiled names but whose code is not in the checkout (the image record and its
// decoders and writers, metafiles, devices, windows, threads, interface pointers, the row decoder's
// input, and the Windows text conversions). It only declares what the helpers call, and every member
// throws NotImplementedException: nothing here pretends to work.
internal partial class Module1
{
    // Runtime and Windows calls.
    internal static unsafe bool ᜁ(void* memory, uint size) => throw new NotImplementedException();
    internal static unsafe void* ᜂ(uint size, uint alignment) => throw new NotImplementedException();
    internal static unsafe int ᜀ(uint codePage, uint flags, char* wide, int length, sbyte* target, int size, int defaultChar, int usedDefault) => throw new NotImplementedException();
    internal static unsafe int ᜀ(uint codePage, uint flags, sbyte* text, int length, char* target, int size) => throw new NotImplementedException();
    internal static int ᜀ(int value, int numerator, int denominator) => throw new NotImplementedException();
    internal static unsafe void* axw(void* handle) => throw new NotImplementedException();
    internal static unsafe void* bdg(void* handle) => throw new NotImplementedException();
    internal static unsafe int axx(void* handle) => throw new NotImplementedException();
    internal static unsafe uint aad(void* handle) => throw new NotImplementedException();
    internal static int aac(int reserved) => throw new NotImplementedException();
    internal static void aem() => throw new NotImplementedException();
    internal static uint xv() => throw new NotImplementedException();
    internal static void ᜀ(int first, int second) => throw new NotImplementedException();
    internal static void axz(int handle) => throw new NotImplementedException();
    internal static void ᜃ(int handle, int count) => throw new NotImplementedException();
    internal static unsafe int ᜀ(void* source, int size, void* info) => throw new NotImplementedException();
    internal static unsafe void afi(void* thread) => throw new NotImplementedException();
    internal static unsafe void afk(void* thread, uint milliseconds) => throw new NotImplementedException();

    // Windows and devices.
    internal static unsafe void bcu(ᜬ* window, uint message, uint parameter, ᜬ* control) => throw new NotImplementedException();
    internal static unsafe ᜬ* bam(ᜬ* control) => throw new NotImplementedException();
    internal static unsafe int ᜀ(ᜬ* control, int index) => throw new NotImplementedException();
    internal static unsafe ᜫ* aay(int window) => throw new NotImplementedException();
    internal static unsafe ᜫ* ᜀ(int first, int second, int third, int fourth) => throw new NotImplementedException();
    internal static unsafe ᜫ* bak(ᜬ* control) => throw new NotImplementedException();
    internal static unsafe ᜫ* abt(ᜫ* device) => throw new NotImplementedException();
    internal static unsafe ᜰ* ban(ᜫ* device, int width, int height) => throw new NotImplementedException();
    internal static unsafe int agf(ᜫ* device) => throw new NotImplementedException();
    internal static unsafe void abo(ᜫ* device) => throw new NotImplementedException();
    internal static void abp(int device) => throw new NotImplementedException();
    internal static unsafe int ᜆ(void* handle) => throw new NotImplementedException();
    internal static unsafe int ᜅ(void* handle) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᜫ* device, int mode) => throw new NotImplementedException();

    // Metafiles.
    internal static unsafe aj* abr(ᜫ* device) => throw new NotImplementedException();
    internal static unsafe ah* abs(ᜫ* device) => throw new NotImplementedException();
    internal static unsafe ah* ᜀ(uint size, byte* data) => throw new NotImplementedException();
    internal static unsafe aj* bdj(uint size, byte* data) => throw new NotImplementedException();
    internal static unsafe uint ᜀ(aj* source, uint size, byte* buffer) => throw new NotImplementedException();
    internal static unsafe aj* ᜀ(aj* source, int target) => throw new NotImplementedException();
    internal static unsafe aj* xx() => throw new NotImplementedException();
    internal static unsafe aj* ze() => throw new NotImplementedException();
    internal static unsafe int ᜁ(aj* handle) => throw new NotImplementedException();
    internal static unsafe int ᜁ(ah* handle) => throw new NotImplementedException();
    internal static unsafe bool agp(ᜆ.ᝬ* holder) => throw new NotImplementedException();
    internal static unsafe bool agk(ᜆ.ᝫ* holder) => throw new NotImplementedException();
    internal static unsafe void agl(ᜆ.ᝬ* holder, ah* value) => throw new NotImplementedException();
    internal static unsafe void agg(ᜆ.ᝫ* holder, aj* value) => throw new NotImplementedException();
    internal static unsafe ah* akg(ᜌ.ឥ* buffer) => throw new NotImplementedException();
    internal static unsafe aj* akh(ᜌ.ឥ* buffer) => throw new NotImplementedException();
    internal static unsafe bool aki(ᜌ.ឥ* buffer) => throw new NotImplementedException();
    internal static unsafe bool akk(ᜌ.ឥ* buffer) => throw new NotImplementedException();
    internal static unsafe bool ᜁ(ᜌ.ឥ* buffer, byte* data, uint size) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᜌ.ឥ* buffer) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឥ* buffer, int value) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឥ* buffer, ah* value) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឥ* buffer, aj* value) => throw new NotImplementedException();
    internal static unsafe void ᜀ(aj* source, void* buffer) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ah* source, ᝇ* bounds, int resolution, void* buffer) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, du* frame, ah* source, ᝇ* bounds, int resolution) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, du* frame, aj* source, ᝇ* bounds, int resolution) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, du* frame, ah* source) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, du* frame, aj* source) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, ah* source, ᝇ* bounds, int resolution) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, aj* source, ᝇ* bounds, int resolution) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, ah* source) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, aj* source) => throw new NotImplementedException();

    // Interface pointers, variants, threads and items.
    internal static unsafe void aok(bg* slot) => throw new NotImplementedException();
    internal static unsafe void bax(ᠿ* slot) => throw new NotImplementedException();
    internal static unsafe void bbh(ᡂ* slot) => throw new NotImplementedException();
    internal static unsafe void bbo(ᡄ* slot) => throw new NotImplementedException();
    internal static unsafe void bbw(ᡆ* slot) => throw new NotImplementedException();
    internal static unsafe void bca(ᡇ* slot) => throw new NotImplementedException();
    internal static unsafe void bck(ᡊ* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(bh* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(dg* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(dj* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(dk* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(dl* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(dm* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(dn* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᡀ* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᡁ* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᡃ* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᡅ* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᡈ* slot) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᡉ* slot) => throw new NotImplementedException();
    internal static unsafe int bde(d* variant) => throw new NotImplementedException();
    internal static unsafe void ᜀ(d* variant) => throw new NotImplementedException();
    internal static unsafe void bao(ᝢ* block) => throw new NotImplementedException();
    internal static unsafe void ᜁ(Win32Thread* thread) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜍ.ឨ* item) => throw new NotImplementedException();
    internal static unsafe void ᜀ(StringDataItem* item) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ExtendedDataItem* item) => throw new NotImplementedException();

    // The image record, its format info, frames and writers.
    internal static unsafe bool avj(ᜌ.ឧ* image, byte* data, uint size) => throw new NotImplementedException();
    internal static unsafe void auj(ᜌ.ឧ* image, byte* data, uint size) => throw new NotImplementedException();
    internal static unsafe void ᜆ(ᜌ.ឧ* image, byte* data, uint size) => throw new NotImplementedException();
    internal static unsafe void ᜄ(ᜌ.ឧ* image, byte* data, uint size) => throw new NotImplementedException();
    internal static unsafe void axc(ᜌ.ឧ* image, int status) => throw new NotImplementedException();
    internal static unsafe bool ᜀ(ᜌ.ឧ* image, ᜊ.ប kind) => throw new NotImplementedException();
    internal static unsafe void* ᜀ(ᜌ.ឧ* image) => throw new NotImplementedException();
    internal static unsafe bool ᜁ(ᜌ.ឧ* image) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* target, ᜌ.ឧ* source) => throw new NotImplementedException();
    internal static unsafe bool ajy(ᜌ.ហ* image) => throw new NotImplementedException();
    internal static unsafe int ajx(ᜌ.ហ* image) => throw new NotImplementedException();
    internal static unsafe void akc(ᜌ.ហ* image, int format) => throw new NotImplementedException();
    internal static unsafe int ᜁ(byte* data, uint size, ᜌ.ល* info) => throw new NotImplementedException();
    internal static unsafe void ᜀ(int format, ᜌ.ល* info) => throw new NotImplementedException();
    internal static unsafe int ᜀ(dg* decoder, ᜌ.ល* info) => throw new NotImplementedException();
    internal static unsafe void ᜂ(ᜌ.ល* info) => throw new NotImplementedException();
    internal static bool wk(int format) => throw new NotImplementedException();
    internal static int wl(int type) => throw new NotImplementedException();
    internal static uint wm(int kind) => throw new NotImplementedException();
    internal static uint afe(int format) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᜌ.ឧ* image, uint index, du* frame) => throw new NotImplementedException();
    internal static unsafe void ᜃ(ᜌ.ឧ* image, uint index, du* frame) => throw new NotImplementedException();
    internal static unsafe void ᜅ(ᜌ.ឧ* image, uint index, du* frame) => throw new NotImplementedException();
    internal static unsafe void ᜇ(ᜌ.ឧ* image, uint index, du* frame) => throw new NotImplementedException();
    internal static unsafe void ᜃ(ᜌ.ឧ* image, du* frame) => throw new NotImplementedException();
    internal static unsafe void ᜉ(ᜌ.ឧ* image) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឧ* image, du* frame, bool first, bool second, uint quality) => throw new NotImplementedException();
    internal static unsafe void ᜁ(ᜌ.ឧ* image, du* frame, bool first, bool second, uint quality) => throw new NotImplementedException();
    internal static unsafe void ᜂ(ᜌ.ឧ* image, du* frame, bool first, bool second, uint quality) => throw new NotImplementedException();
    internal static unsafe uint awr(ᜌ.ឧ* image, du* frame) => throw new NotImplementedException();
    internal static unsafe uint ᜁ(ᜌ.ឧ* image, du* frame) => throw new NotImplementedException();
    internal static unsafe uint ᜀ(ᜌ.ឤ* data, uint size) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜌ.ឤ* data, int value, uint first, uint second) => throw new NotImplementedException();
    internal static unsafe ᜰ* ᜀ(ᜌ.ឧ* image, void* data, int size, ab* options, int* status, int value, int flags, bool copy) => throw new NotImplementedException();
    internal static unsafe int ᜀ(ᜌ.ឧ* image, uint message, char* text) => throw new NotImplementedException();
    internal static unsafe int ᜀ(ᜌ.ឧ* image, uint message, int value) => throw new NotImplementedException();
    internal static unsafe bool ald(ᜌ.ឧ.ᜄ* flags, uint mask) => throw new NotImplementedException();
    internal static unsafe void ayd(ᜌ.ហ* target, ᜌ.ហ* source) => throw new NotImplementedException();
    internal static unsafe void aye(ᜌ.ឤ* target, ᜌ.ឤ* source) => throw new NotImplementedException();
    internal static unsafe void ayf(ᜌ.ឥ* target, ᜌ.ឥ* source) => throw new NotImplementedException();
    internal static unsafe void azp(ᜌ.ស* target, ᜌ.ស* source) => throw new NotImplementedException();
    internal static unsafe void ajp(ᜌ.ល* target, ᜌ.ល* source) => throw new NotImplementedException();
    internal static unsafe void ajf(ᜌ.ល* info) => throw new NotImplementedException();

    // The row decoder's input and tables.
    internal static unsafe int ahd(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe int ahh(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe int ahk(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe bool ahl(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe uint ahj(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe bool ahb(ᜉ.at* state, uint value) => throw new NotImplementedException();
    internal static unsafe void so(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe void su(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe void sw(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe void sl(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe void ᜈ(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe void ᜉ(ᜉ.at* state) => throw new NotImplementedException();
    internal static unsafe void ᜃ(ᜉ.at* state, uint count) => throw new NotImplementedException();
    internal static unsafe void ᜀ(ᜉ.at* state, uint run, ᜉ.aq color) => throw new NotImplementedException();
}
