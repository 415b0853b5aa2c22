/*
 * Stand-in for the Windows DLL entry points the program calls (shell32, user32, kernel32), which these machines lack.
 * Built by App.vbproj (gcc) into libwinstub.so; 002_part/src/App.config maps the Windows DLL names onto it with Mono
 * <dllmap> entries. Each call does its job on this machine's files where it has one:
 *   ShellExecute / ShellExecuteEx  open an existing path (or a URL) with xdg-open when it is installed;
 *   ExtractIconA / SHGetFileInfo   read an .ico/.png/.bmp file through libgdiplus into a handle Icon.FromHandle accepts;
 *   PickIconDlg (#62)              shows IconPicker.dll's dialog (beside this library) through Mono's embedding API;
 *   LoadLibraryA / LoadStringA     read a string from the string table (RT_STRING) of a PE file;
 *   SHChangeNotify / SendMessage   nothing listens here: no-ops.
 *   ExitWindowsEx                  there is no Windows session to log off or restart: it says so and succeeds.
 */
#define _GNU_SOURCE
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <dlfcn.h>
#include <spawn.h>
#include <sys/stat.h>

extern char **environ;
typedef uint16_t wchar16;

/* UTF-16 (Mono's Unicode marshalling) to a new UTF-8 string */
static char *utf8(const wchar16 *s)
{
    size_t n = 0, o = 0;
    if (!s) return NULL;
    while (s[n]) n++;
    char *r = malloc(n * 3 + 1);
    for (size_t i = 0; i < n; i++) {
        uint32_t c = s[i];
        if (c >= 0xD800 && c < 0xDC00 && i + 1 < n) c = 0x10000 + ((c - 0xD800) << 10) + (s[++i] - 0xDC00);
        if (c < 0x80) r[o++] = c;
        else if (c < 0x800) { r[o++] = 0xC0 | c >> 6; r[o++] = 0x80 | (c & 63); }
        else if (c < 0x10000) { r[o++] = 0xE0 | c >> 12; r[o++] = 0x80 | (c >> 6 & 63); r[o++] = 0x80 | (c & 63); }
        else { r[o++] = 0xF0 | c >> 18; r[o++] = 0x80 | (c >> 12 & 63); r[o++] = 0x80 | (c >> 6 & 63); r[o++] = 0x80 | (c & 63); }
    }
    r[o] = 0;
    return r;
}

/* a Windows path ("dir\\file") names this machine's file with '/' */
static char *unix_path(const char *p)
{
    char *r = strdup(p ? p : "");
    for (char *c = r; *c; c++) if (*c == '\\') *c = '/';
    return r;
}

static int exists(const char *p) { struct stat st; return p && stat(p, &st) == 0; }

/* ---- shell32: opening a path ---- */
static intptr_t open_path(const char *name)
{
    if (!name || !*name) return 2;                       /* ERROR_FILE_NOT_FOUND */
    char *file = strstr(name, "://") ? strdup(name) : unix_path(name);
    intptr_t r = 42;                                     /* > 32: success */
    char *argv[] = { "xdg-open", file, NULL };
    pid_t pid;
    if (!exists(file) && !strstr(file, "://")) r = 2;
    else if (posix_spawnp(&pid, "xdg-open", NULL, NULL, argv, environ) != 0) r = 31; /* SE_ERR_NOASSOC */
    free(file);
    return r;
}

intptr_t ShellExecute(void *hwnd, const wchar16 *op, const wchar16 *file, const wchar16 *args, const wchar16 *dir, int show)
{
    char *f = utf8(file);
    intptr_t r = open_path(f);
    free(f);
    return r;
}
intptr_t ShellExecuteW(void *hwnd, const wchar16 *op, const wchar16 *file, const wchar16 *args, const wchar16 *dir, int show)
{ return ShellExecute(hwnd, op, file, args, dir, show); }

/* SHELLEXECUTEINFOW up to hInstApp, as 006 ShellExecuteInfo lays it out */
struct exec_info { int32_t size, mask; void *hwnd; const wchar16 *verb, *file, *params, *dir; int32_t show; intptr_t inst; };
int ShellExecuteEx(struct exec_info *info)
{
    if (!info) return 0;
    char *f = utf8(info->file);
    intptr_t r = open_path(f);
    free(f);
    info->inst = r;
    return r > 32;
}
int ShellExecuteExW(struct exec_info *info) { return ShellExecuteEx(info); }

void SHChangeNotify(uint32_t event, uint32_t flags, void *item1, void *item2) { }

int ExitWindowsEx(uint32_t flags, uint32_t reason)
{
    fprintf(stderr, "ExitWindowsEx(%u): no Windows session here to end\n", flags);
    return 1;
}

/* ---- icons: a GpBitmap from libgdiplus is the HICON Mono's System.Drawing works with ---- */
static void *gdip;
static uintptr_t gdip_token;
static void *gdi(const char *name)
{
    if (!gdip) gdip = dlopen("libgdiplus.so.0", RTLD_NOW | RTLD_GLOBAL);
    if (!gdip) gdip = dlopen("libgdiplus.so", RTLD_NOW | RTLD_GLOBAL);
    if (gdip && !gdip_token) {                                    /* GDI+ must be started before any call */
        struct { uint32_t version; void *callback; int nothread, nocodecs; } in = { 1, NULL, 0, 0 };
        int (*startup)(uintptr_t *, void *, void *) = dlsym(gdip, "GdiplusStartup");
        if (startup) startup(&gdip_token, &in, NULL);
    }
    return gdip ? dlsym(gdip, name) : NULL;
}

static intptr_t icon_from_path(const char *path);
static intptr_t icon_from_file(const char *name)
{
    char *path = unix_path(name);
    intptr_t h = icon_from_path(path);
    free(path);
    return h;
}

static intptr_t icon_from_path(const char *path)
{
    if (!exists(path)) return 0;
    const char *ext = strrchr(path, '.');
    if (!ext || (strcasecmp(ext, ".ico") && strcasecmp(ext, ".png") && strcasecmp(ext, ".bmp"))) return 0;
    int (*load)(const wchar16 *, void **) = gdi("GdipCreateBitmapFromFile");
    int (*hicon)(void *, void **) = gdi("GdipCreateHICONFromBitmap");
    int (*dispose)(void *) = gdi("GdipDisposeImage");
    if (!load || !hicon) return 0;
    size_t n = strlen(path);
    wchar16 *w = calloc(n + 1, sizeof(wchar16));
    for (size_t i = 0; i < n; i++) w[i] = (unsigned char)path[i];   /* ASCII paths; others load no icon */
    void *bmp = NULL, *h = NULL;
    int st = load(w, &bmp);
    free(w);
    if (st != 0 || !bmp) return 0;
    if (hicon(bmp, &h) != 0) h = NULL;
    if (dispose) dispose(bmp);
    return (intptr_t)h;
}

/* ExtractIcon returns 0 when the file holds no icon; only index 0 of an image file exists */
intptr_t ExtractIconA(void *inst, const char *file, int index) { return index == 0 ? icon_from_file(file) : 0; }
intptr_t ExtractIcon(void *inst, const char *file, int index) { return ExtractIconA(inst, file, index); }

/* handles are 32-bit Integers in this declaration, too narrow for a pointer here: no icon is handed out */
int ExtractIconExA(const char *file, int index, int32_t *large, int32_t *small, int n)
{
    if (large) *large = 0;
    if (small) *small = 0;
    return 0;
}

struct file_info { intptr_t icon; int32_t index, attrs; char *display, *type; };
intptr_t SHGetFileInfo(const char *path, int attrs, struct file_info *info, int size, int flags)
{
    if (!info) return 0;
    info->icon = (flags & 0x100) ? icon_from_file(path) : 0;
    char *p = unix_path(path);
    intptr_t r = info->icon != 0 || exists(p);
    free(p);
    return r;
}
intptr_t SHGetFileInfoA(const char *path, int attrs, struct file_info *info, int size, int flags)
{ return SHGetFileInfo(path, attrs, info, size, flags); }

/* PickIconDlg: the running Mono shows IconPicker.Pick's dialog, which writes the chosen file and index; 0 when cancelled */
int PickIconDlg(void *hwnd, wchar16 *path, int size, int *index)
{
    void *(*domain_get)(void) = dlsym(RTLD_DEFAULT, "mono_domain_get");
    void *(*assembly_open)(void *, const char *) = dlsym(RTLD_DEFAULT, "mono_domain_assembly_open");
    void *(*get_image)(void *) = dlsym(RTLD_DEFAULT, "mono_assembly_get_image");
    void *(*class_from_name)(void *, const char *, const char *) = dlsym(RTLD_DEFAULT, "mono_class_from_name");
    void *(*method_from_name)(void *, const char *, int) = dlsym(RTLD_DEFAULT, "mono_class_get_method_from_name");
    void *(*invoke)(void *, void *, void **, void **) = dlsym(RTLD_DEFAULT, "mono_runtime_invoke");
    void *(*unbox)(void *) = dlsym(RTLD_DEFAULT, "mono_object_unbox");
    Dl_info self;
    if (!path || !index || !domain_get || !assembly_open || !get_image || !class_from_name || !method_from_name || !invoke || !unbox
        || !dladdr((void *)PickIconDlg, &self)) return 0;
    const char *slash = strrchr(self.dli_fname, '/');
    char *file = malloc(strlen(self.dli_fname) + sizeof "IconPicker.dll");
    sprintf(file, "%.*sIconPicker.dll", slash ? (int)(slash - self.dli_fname + 1) : 0, self.dli_fname);
    void *assembly = assembly_open(domain_get(), file);
    free(file);
    void *picker = assembly ? class_from_name(get_image(assembly), "", "IconPicker") : NULL;
    void *pick = picker ? method_from_name(picker, "Pick", 3) : NULL;
    if (!pick) return 0;
    intptr_t path_arg = (intptr_t)path, index_arg = (intptr_t)index;
    void *args[] = { &path_arg, &size, &index_arg }, *exc = NULL;
    void *result = invoke(pick, NULL, args, &exc);
    return exc || !result ? 0 : *(int32_t *)unbox(result);
}

int DestroyIcon(intptr_t h) { return 1; }

intptr_t SendMessage(void *hwnd, uint32_t msg, uintptr_t wp, intptr_t lp) { return 0; }
intptr_t SendMessageW(void *hwnd, uint32_t msg, uintptr_t wp, intptr_t lp) { return 0; }

/* ---- kernel32/user32: string resources of a PE file ---- */
struct module { unsigned char *data; size_t size; };

void *LoadLibraryA(const char *file)
{
    char *p = unix_path(file);
    FILE *f = fopen(p, "rb");
    free(p);
    if (!f) return NULL;
    struct module *m = calloc(1, sizeof *m);
    fseek(f, 0, SEEK_END);
    m->size = ftell(f);
    fseek(f, 0, SEEK_SET);
    m->data = malloc(m->size ? m->size : 1);
    if (fread(m->data, 1, m->size, f) != m->size) m->size = 0;
    fclose(f);
    return m;
}
void *LoadLibrary(const char *file) { return LoadLibraryA(file); }

int FreeLibrary(void *h)
{
    struct module *m = h;
    if (!m) return 0;
    free(m->data);
    free(m);
    return 1;
}

static uint32_t rd32(struct module *m, size_t o) { return o + 4 <= m->size ? *(uint32_t *)(m->data + o) : 0; }
static uint16_t rd16(struct module *m, size_t o) { return o + 2 <= m->size ? *(uint16_t *)(m->data + o) : 0; }

/* the entry with this id in a resource directory (at rsrc + dir); returns its offset field, 0 when missing */
static uint32_t res_entry(struct module *m, size_t rsrc, uint32_t dir, int id, int first)
{
    size_t d = rsrc + dir;
    int named = rd16(m, d + 12), ids = rd16(m, d + 14);
    for (int i = 0; i < named + ids; i++) {
        size_t e = d + 16 + i * 8;
        uint32_t name = rd32(m, e);
        if (first || (!(name & 0x80000000u) && name == (uint32_t)id)) return rd32(m, e + 4);
    }
    return 0;
}

int LoadStringA(void *h, uint32_t id, char *buf, int max)
{
    struct module *m = h;
    if (!m || !buf || max <= 0) return 0;
    buf[0] = 0;
    if (m->size < 0x40 || m->data[0] != 'M' || m->data[1] != 'Z') return 0;
    size_t pe = rd32(m, 0x3C);
    if (rd32(m, pe) != 0x4550) return 0;
    int sections = rd16(m, pe + 6), optsize = rd16(m, pe + 20);
    size_t opt = pe + 24, sec = opt + optsize;
    size_t ddir = opt + (rd16(m, opt) == 0x20B ? 112 : 96);
    uint32_t rva = rd32(m, ddir + 2 * 8);
    size_t rsrc = 0; uint32_t secrva = 0;
    for (int i = 0; i < sections; i++) {
        size_t s = sec + i * 40;
        uint32_t va = rd32(m, s + 12), vs = rd32(m, s + 8), raw = rd32(m, s + 20);
        if (rva >= va && rva < va + (vs ? vs : rd32(m, s + 16))) { rsrc = raw + (rva - va); secrva = va - raw; }
    }
    if (!rsrc) return 0;
    uint32_t t = res_entry(m, rsrc, 0, 6, 0);                       /* RT_STRING */
    if (!(t & 0x80000000u)) return 0;
    uint32_t b = res_entry(m, rsrc, t & 0x7FFFFFFF, id / 16 + 1, 0);  /* block of 16 strings */
    if (!(b & 0x80000000u)) return 0;
    uint32_t l = res_entry(m, rsrc, b & 0x7FFFFFFF, 0, 1);           /* first language */
    if (!l || (l & 0x80000000u)) return 0;
    size_t data = rd32(m, rsrc + l) - secrva;
    for (uint32_t i = 0; i < id % 16; i++) data += 2 + 2 * rd16(m, data);
    int len = rd16(m, data), o = 0;
    for (int i = 0; i < len && o < max - 1; i++) {
        uint16_t c = rd16(m, data + 2 + 2 * i);
        buf[o++] = c < 0x80 ? (char)c : '?';                        /* the ANSI call: other text becomes '?' */
    }
    buf[o] = 0;
    return o;
}
