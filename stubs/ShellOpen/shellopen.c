/* Stand-in for the desktop's "open with the default application" step of Mono's
 * Process.Start(document) (UseShellExecute). Mono 6.8 on Linux first tries to run the document
 * itself and then gives up instead of handing it to xdg-open (its ShellExecuteEx leaves with the
 * first attempt's failure). Loaded into mono with LD_PRELOAD, this hands it on: for mono only,
 * a readable regular file that is not executable passes the X_OK check, and when running it fails,
 * the child runs the xdg-open found on PATH with the file instead. A web address (scheme://...)
 * passes the same way: Mono looks for it as a program, found here (access and stat), and xdg-open is
 * given the address.
 * Build: gcc -shared -fPIC -O2 -o shellopen.so shellopen.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

static int in_mono(void)
{
    char exe[256];
    ssize_t n = readlink("/proc/self/exe", exe, sizeof exe - 1);
    if (n <= 0) return 0;
    exe[n] = 0;
    return strstr(exe, "/mono") != NULL;
}

static int is_document(const char *path)
{
    struct stat st;
    return path && path[0] == '/' && stat(path, &st) == 0 && S_ISREG(st.st_mode) && !(st.st_mode & 0111);
}

/* The address in a path that Mono built from it (the current folder or a PATH folder before it). */
static const char *web_address(const char *path)
{
    const char *sep = path ? strstr(path, "://") : NULL;
    if (!sep || sep == path) return NULL;
    const char *start = sep;
    while (start > path && ((start[-1] >= 'a' && start[-1] <= 'z') || (start[-1] >= 'A' && start[-1] <= 'Z')))
        start--;
    return start < sep && (start == path || start[-1] == '/') ? start : NULL;
}

int access(const char *path, int mode)
{
    static int (*real)(const char *, int);
    if (!real) real = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
    int r = real(path, mode);
    if (r != 0 && mode == X_OK && errno == EACCES && in_mono() && is_document(path) && real(path, R_OK) == 0)
        return 0;
    if (r != 0 && mode == X_OK && in_mono() && web_address(path))
        return 0;
    return r;
}

int stat(const char *path, struct stat *st)
{
    static int (*real)(const char *, struct stat *);
    if (!real) real = (int (*)(const char *, struct stat *))dlsym(RTLD_NEXT, "stat");
    int r = real(path, st);
    if (r != 0 && in_mono() && web_address(path)) {
        memset(st, 0, sizeof *st);
        st->st_mode = S_IFREG | 0755;
        return 0;
    }
    return r;
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    static int (*real)(const char *, char *const[], char *const[]);
    if (!real) real = (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
    const char *address = in_mono() ? web_address(path) : NULL;
    if (!in_mono() || !(is_document(path) || address))
        return real(path, argv, envp);
    const char *dirs = getenv("PATH");
    char opener[4096];
    char *args[64];
    int n = 0;
    args[n++] = "xdg-open";
    args[n++] = (char *)(address ? address : path);
    for (int i = 1; argv[i] && n < 63; i++) args[n++] = argv[i];
    args[n] = NULL;
    while (dirs && *dirs) {
        size_t len = strcspn(dirs, ":");
        if (len > 0 && len < sizeof opener - 10) {
            memcpy(opener, dirs, len);
            strcpy(opener + len, "/xdg-open");
            if (access(opener, X_OK) == 0) {
                args[0] = opener;
                return real(opener, args, envp);
            }
        }
        dirs += len + (dirs[len] == ':');
    }
    errno = ENOENT;
    return -1;
}
