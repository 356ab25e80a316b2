/* Stand-in for Mono's MONO_IOMAP=all, which Mono 6 no longer has: a preload library (LD_PRELOAD)
 * that lets the Windows-style paths of the code work unchanged on Linux, as the Windows file system
 * would take them. In every path handed to the C library's file calls a backslash becomes a slash,
 * and a path that does not exist as written is matched component by component, ignoring case
 * (FrontEnd.mde finds Frontend.mde). Used only when MONO_IOMAP is set to "all". */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <sys/time.h>
#include <unistd.h>
#include <utime.h>

#define REAL(ret, name, ...) \
    static ret (*real_##name)(__VA_ARGS__); \
    if (!real_##name) real_##name = dlsym(RTLD_NEXT, #name)

static int enabled = -1;

static int exists(const char *p)
{
    static int (*real_lstat)(const char *, struct stat *);
    struct stat st;
    if (!real_lstat) real_lstat = dlsym(RTLD_NEXT, "lstat");
    return real_lstat(p, &st) == 0;
}

/* Returns the path to use: p itself, or buf holding the mapped path. */
static const char *map(const char *p, char *buf)
{
    static DIR *(*real_opendir)(const char *);
    char *s, *next;
    size_t n;
    if (!p) return p;
    if (enabled < 0) {
        const char *v = getenv("MONO_IOMAP");
        enabled = v && strstr(v, "all");
    }
    if (!enabled || (n = strlen(p)) >= PATH_MAX || (!strchr(p, '\\') && exists(p))) return p;
    memcpy(buf, p, n + 1);
    for (s = buf; *s; s++) if (*s == '\\') *s = '/';
    if (exists(buf)) return buf;
    if (!real_opendir) real_opendir = dlsym(RTLD_NEXT, "opendir");
    /* Walk the components; replace each missing one by an entry of its folder that differs in case only. */
    for (s = buf; *s == '/'; s++);
    for (; *s; s = next) {
        char save, *end = strchr(s, '/');
        if (!end) end = s + strlen(s);
        save = *end; *end = 0;
        next = save ? end + 1 : end;
        if (!exists(buf)) {
            DIR *d;
            struct dirent *e;
            char *dir = s > buf ? buf : ".";
            if (s > buf) s[-1] = 0;
            d = real_opendir(s > buf ? (s - 1 == buf ? "/" : dir) : ".");
            if (s > buf) s[-1] = '/';
            if (!d) { *end = save; break; }
            while ((e = readdir(d)))
                if (strlen(e->d_name) == (size_t)(end - s) && !strcasecmp(e->d_name, s)) { memcpy(s, e->d_name, end - s); break; }
            closedir(d);
        }
        *end = save;
    }
    return buf;
}

#define P1(ret, name, T1) \
    ret name(const char *p, T1 a) { char b[PATH_MAX]; REAL(ret, name, const char *, T1); return real_##name(map(p, b), a); }

int open(const char *p, int f, ...) { char b[PATH_MAX]; va_list ap; mode_t m; REAL(int, open, const char *, int, mode_t); va_start(ap, f); m = va_arg(ap, int); va_end(ap); return real_open(map(p, b), f, m); }
int open64(const char *p, int f, ...) { char b[PATH_MAX]; va_list ap; mode_t m; REAL(int, open64, const char *, int, mode_t); va_start(ap, f); m = va_arg(ap, int); va_end(ap); return real_open64(map(p, b), f, m); }
int openat(int d, const char *p, int f, ...) { char b[PATH_MAX]; va_list ap; mode_t m; REAL(int, openat, int, const char *, int, mode_t); va_start(ap, f); m = va_arg(ap, int); va_end(ap); return real_openat(d, map(p, b), f, m); }
int openat64(int d, const char *p, int f, ...) { char b[PATH_MAX]; va_list ap; mode_t m; REAL(int, openat64, int, const char *, int, mode_t); va_start(ap, f); m = va_arg(ap, int); va_end(ap); return real_openat64(d, map(p, b), f, m); }
FILE *fopen(const char *p, const char *m) { char b[PATH_MAX]; REAL(FILE *, fopen, const char *, const char *); return real_fopen(map(p, b), m); }
FILE *fopen64(const char *p, const char *m) { char b[PATH_MAX]; REAL(FILE *, fopen64, const char *, const char *); return real_fopen64(map(p, b), m); }
P1(int, stat, struct stat *)
P1(int, stat64, struct stat64 *)
P1(int, lstat, struct stat *)
P1(int, lstat64, struct stat64 *)
P1(int, access, int)
P1(int, chmod, mode_t)
P1(int, truncate, off_t)
P1(int, utime, const struct utimbuf *)
int utimes(const char *p, const struct timeval t[2]) { char b[PATH_MAX]; REAL(int, utimes, const char *, const struct timeval *); return real_utimes(map(p, b), t); }
P1(char *, realpath, char *)
int __xstat(int v, const char *p, struct stat *s) { char b[PATH_MAX]; REAL(int, __xstat, int, const char *, struct stat *); return real___xstat(v, map(p, b), s); }
int __xstat64(int v, const char *p, struct stat64 *s) { char b[PATH_MAX]; REAL(int, __xstat64, int, const char *, struct stat64 *); return real___xstat64(v, map(p, b), s); }
int __lxstat(int v, const char *p, struct stat *s) { char b[PATH_MAX]; REAL(int, __lxstat, int, const char *, struct stat *); return real___lxstat(v, map(p, b), s); }
int __lxstat64(int v, const char *p, struct stat64 *s) { char b[PATH_MAX]; REAL(int, __lxstat64, int, const char *, struct stat64 *); return real___lxstat64(v, map(p, b), s); }
int fstatat(int d, const char *p, struct stat *s, int f) { char b[PATH_MAX]; REAL(int, fstatat, int, const char *, struct stat *, int); return real_fstatat(d, map(p, b), s, f); }
int fstatat64(int d, const char *p, struct stat64 *s, int f) { char b[PATH_MAX]; REAL(int, fstatat64, int, const char *, struct stat64 *, int); return real_fstatat64(d, map(p, b), s, f); }
/* A folder path written with backslashes is one name to the caller, so its missing parents are made here. */
int mkdir(const char *p, mode_t m)
{
    char b[PATH_MAX], *s;
    const char *q = map(p, b);
    REAL(int, mkdir, const char *, mode_t);
    if (q == b && strchr(p, '\\'))
        for (s = b + 1; (s = strchr(s, '/')); *s++ = '/') { *s = 0; if (!exists(b)) real_mkdir(b, m); }
    return real_mkdir(q, m);
}
int rmdir(const char *p) { char b[PATH_MAX]; REAL(int, rmdir, const char *); return real_rmdir(map(p, b)); }
int unlink(const char *p) { char b[PATH_MAX]; REAL(int, unlink, const char *); return real_unlink(map(p, b)); }
int chdir(const char *p) { char b[PATH_MAX]; REAL(int, chdir, const char *); return real_chdir(map(p, b)); }
DIR *opendir(const char *p) { char b[PATH_MAX]; REAL(DIR *, opendir, const char *); return real_opendir(map(p, b)); }
int rename(const char *o, const char *n) { char b1[PATH_MAX], b2[PATH_MAX]; REAL(int, rename, const char *, const char *); return real_rename(map(o, b1), map(n, b2)); }
int link(const char *o, const char *n) { char b1[PATH_MAX], b2[PATH_MAX]; REAL(int, link, const char *, const char *); return real_link(map(o, b1), map(n, b2)); }
int symlink(const char *o, const char *n) { char b1[PATH_MAX], b2[PATH_MAX]; REAL(int, symlink, const char *, const char *); return real_symlink(map(o, b1), map(n, b2)); }
ssize_t readlink(const char *p, char *o, size_t n) { char b[PATH_MAX]; REAL(ssize_t, readlink, const char *, char *, size_t); return real_readlink(map(p, b), o, n); }
