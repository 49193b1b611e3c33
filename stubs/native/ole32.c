/*
 * Stand-in for ole32.dll's CoCreateInstance (Windows COM), built as libole32.so: Mono maps the DllImport
 * "ole32.dll" to libole32.so found on LD_LIBRARY_PATH. Under Mono, "New playerLib.controlClass()" calls
 * CoCreateInstance for the native player control (CLSID 33BADE95-73B3-405D-8F98-1BCFD1492E54), a video
 * renderer that is not available here. This CoCreateInstance serves that one class with the managed
 * stand-in stubs/player (PlayerStandIn.dll): it loads the assembly into the running Mono domain through
 * Mono's embedding API (the mono executable exports the mono_* symbols; this library is not linked to
 * libmono) and calls PlayerStandIn.ComServer.CreateInstance(riid, ppv), which returns
 * Marshal.GetIUnknownForObject of a new PlayerControl, asked for the requested IID. Every other class is
 * answered "not registered", as Windows does for a class nobody registered.
 *
 * Where PlayerStandIn.dll is looked for, first found wins:
 *   1. $PLAYER_STANDIN: the assembly's path, or the folder that holds it;
 *   2. the folder of the program's main assembly (the .exe that mono runs);
 *   3. beside this library, then ../../player/bin/ from it (the repo layout: stubs/native/bin/libole32.so
 *      and stubs/player/bin/PlayerStandIn.dll).
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#include <mono/jit/jit.h>
#include <mono/metadata/appdomain.h>
#include <mono/metadata/assembly.h>
#include <mono/metadata/class.h>
#include <mono/metadata/image.h>
#include <mono/metadata/object.h>
#include <mono/metadata/threads.h>

typedef int32_t HRESULT;
typedef uint32_t DWORD;
typedef struct {
    uint32_t Data1;
    uint16_t Data2;
    uint16_t Data3;
    uint8_t Data4[8];
} GUID;

#define S_OK ((HRESULT)0)
#define E_POINTER ((HRESULT)0x80004003u)
#define E_FAIL ((HRESULT)0x80004005u)
#define CLASS_E_NOAGGREGATION ((HRESULT)0x80040110u)
#define REGDB_E_CLASSNOTREG ((HRESULT)0x80040154u)

#define STANDIN_FILE "PlayerStandIn.dll"

static const GUID CLSID_control = {
    0x33BADE95, 0x73B3, 0x405D, {0x8F, 0x98, 0x1B, 0xCF, 0xD1, 0x49, 0x2E, 0x54}};

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static MonoMethod *create_method; /* PlayerStandIn.ComServer.CreateInstance, found once */

static int is_file(const char *path)
{
    struct stat st;
    return path != NULL && stat(path, &st) == 0 && S_ISREG(st.st_mode);
}

static int is_dir(const char *path)
{
    struct stat st;
    return path != NULL && stat(path, &st) == 0 && S_ISDIR(st.st_mode);
}

/* Writes dir + "/" + rel into out; returns whether that is an existing file. */
static int try_path(char *out, size_t size, const char *dir, const char *rel)
{
    if (out == NULL || dir == NULL || *dir == '\0')
        return 0;
    snprintf(out, size, "%s/%s", dir, rel);
    return is_file(out);
}

/* The folder of path (a copy in out); empty when path has no folder part. */
static void dir_of(char *out, size_t size, const char *path)
{
    const char *slash = path ? strrchr(path, '/') : NULL;
    size_t n = slash ? (size_t)(slash - path) : 0;
    if (n >= size)
        n = size - 1;
    if (n)
        memcpy(out, path, n);
    out[n] = '\0';
}

static int find_standin(char *out, size_t size)
{
    char dir[4096];
    const char *env = getenv("PLAYER_STANDIN");
    if (env && *env) {
        if (is_dir(env))
            return try_path(out, size, env, STANDIN_FILE);
        snprintf(out, size, "%s", env);
        return is_file(out);
    }

    MonoAssembly *main_assembly = mono_assembly_get_main();
    if (main_assembly) {
        dir_of(dir, sizeof dir, mono_image_get_filename(mono_assembly_get_image(main_assembly)));
        if (try_path(out, size, dir, STANDIN_FILE))
            return 1;
    }

    Dl_info info;
    if (dladdr((void *)&find_standin, &info) && info.dli_fname) {
        char real[4096];
        dir_of(dir, sizeof dir, realpath(info.dli_fname, real) ? real : info.dli_fname);
        if (try_path(out, size, dir, STANDIN_FILE) ||
            try_path(out, size, dir, "../../player/bin/" STANDIN_FILE))
            return 1;
    }
    return 0;
}

static void report_exception(MonoObject *exc)
{
    MonoObject *inner = NULL;
    MonoString *text = mono_object_to_string(exc, &inner);
    char *utf8 = text && !inner ? mono_string_to_utf8(text) : NULL;
    fprintf(stderr, "ole32 stand-in: %s\n", utf8 ? utf8 : "the player stand-in threw an exception");
    if (utf8)
        mono_free(utf8);
}

static MonoMethod *get_create_method(MonoDomain *domain)
{
    char path[4096];
    if (create_method)
        return create_method;
    if (!find_standin(path, sizeof path)) {
        fprintf(stderr, "ole32 stand-in: " STANDIN_FILE " not found (set PLAYER_STANDIN to its path)\n");
        return NULL;
    }
    MonoAssembly *assembly = mono_domain_assembly_open(domain, path);
    if (!assembly) {
        fprintf(stderr, "ole32 stand-in: cannot load %s\n", path);
        return NULL;
    }
    MonoClass *klass = mono_class_from_name(mono_assembly_get_image(assembly), "PlayerStandIn", "ComServer");
    MonoMethod *method = klass ? mono_class_get_method_from_name(klass, "CreateInstance", 2) : NULL;
    if (!method)
        fprintf(stderr, "ole32 stand-in: PlayerStandIn.ComServer.CreateInstance missing in %s\n", path);
    create_method = method;
    return method;
}

HRESULT CoCreateInstance(const GUID *rclsid, void *pUnkOuter, DWORD dwClsContext, const GUID *riid, void **ppv)
{
    (void)dwClsContext;
    if (ppv == NULL || rclsid == NULL || riid == NULL)
        return E_POINTER;
    *ppv = NULL;
    if (memcmp(rclsid, &CLSID_control, sizeof(GUID)) != 0)
        return REGDB_E_CLASSNOTREG;
    if (pUnkOuter != NULL)
        return CLASS_E_NOAGGREGATION;

    MonoDomain *domain = mono_domain_get();
    if (domain == NULL)
        mono_thread_attach(domain = mono_get_root_domain());
    pthread_mutex_lock(&lock);
    MonoMethod *method = get_create_method(domain);
    pthread_mutex_unlock(&lock);
    if (!method)
        return REGDB_E_CLASSNOTREG;

    void *args[2] = {&riid, &ppv};
    MonoObject *exc = NULL;
    MonoObject *result = mono_runtime_invoke(method, NULL, args, &exc);
    if (exc) {
        report_exception(exc);
        *ppv = NULL;
        return E_FAIL;
    }
    return result ? *(HRESULT *)mono_object_unbox(result) : E_FAIL;
}
