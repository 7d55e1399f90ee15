/* Stand-in for the Windows DLL entry points the program calls: KERNEL32 GetPrivateProfileStringA
 * and WritePrivateProfileStringA, USER32 SendMessage(A) and GetCaretPos. Mono maps kernel32.dll
 * and user32.dll to this library (stubs/build.sh registers it); each call is handed to the class
 * SyvebexStubs.WinApi in SyvebexStubs.dll beside it, on the caller's own thread. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdint.h>
#include <string.h>
#include <mono/jit/jit.h>
#include <mono/metadata/assembly.h>
#include <mono/metadata/debug-helpers.h>

static MonoClass *winapi;

static MonoMethod *method(const char *name, int params)
{
    if (!winapi) {
        Dl_info self;
        char path[4096];
        dladdr((void *)method, &self);
        strncpy(path, self.dli_fname, sizeof path - 32);
        path[sizeof path - 32] = 0;
        char *slash = strrchr(path, '/');
        strcpy(slash ? slash + 1 : path, "SyvebexStubs.dll");
        MonoAssembly *assembly = mono_domain_assembly_open(mono_domain_get(), path);
        winapi = mono_class_from_name(mono_assembly_get_image(assembly), "SyvebexStubs", "WinApi");
    }
    return mono_class_get_method_from_name(winapi, name, params);
}

static MonoString *str(const char *s)
{
    return s ? mono_string_new(mono_domain_get(), s) : NULL;
}

static MonoObject *call(const char *name, int params, void **args)
{
    MonoObject *exc = NULL;
    MonoObject *result = mono_runtime_invoke(method(name, params), NULL, args, &exc);
    return exc ? NULL : result;
}

/* Copies the value into the caller's buffer of nSize bytes, cut at a whole UTF-8 character and
 * ended with a null; returns the bytes copied. */
int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *ret, int nSize, const char *file)
{
    void *args[] = { str(app), str(key), str(def), str(file) };
    MonoObject *value = call("GetPrivateProfileString", 4, args);
    if (nSize <= 0)
        return 0;
    char *utf8 = value ? mono_string_to_utf8((MonoString *)value) : NULL;
    int len = utf8 ? (int)strlen(utf8) : 0;
    if (len > nSize - 1) {
        len = nSize - 1;
        while (len > 0 && (utf8[len] & 0xC0) == 0x80)
            len--;
    }
    if (len)
        memcpy(ret, utf8, len);
    ret[len] = 0;
    mono_free(utf8);
    return len;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    void *args[] = { str(app), str(key), str(value), str(file) };
    MonoObject *result = call("WritePrivateProfileString", 4, args);
    return result ? *(int *)mono_object_unbox(result) : 0;
}

int SendMessage(intptr_t hWnd, int msg, int wParam, int lParam)
{
    void *args[] = { &hWnd, &msg, &wParam, &lParam };
    MonoObject *result = call("SendMessage", 4, args);
    return result ? *(int *)mono_object_unbox(result) : 0;
}

int SendMessageA(intptr_t hWnd, int msg, int wParam, int lParam)
{
    return SendMessage(hWnd, msg, wParam, lParam);
}

typedef struct { int x, y; } POINT;

int GetCaretPos(POINT *point)
{
    void *args[] = { &point->x, &point->y };
    MonoObject *result = call("GetCaretPos", 2, args);
    return result ? *(int *)mono_object_unbox(result) : 0;
}
