/* Stand-in for the Windows DLL functions that BHplayer declares (User32.dll: ReleaseCapture and
 * SendMessage; Shell32.dll: SHChangeNotify and ShellExecuteA). The program's .config maps those
 * DLL names to this library under Mono. The window manager and the shell are hosts and are not
 * rebuilt: the calls answer as Windows would, and ShellExecuteA hands the file to xdg-open.
 * Each call writes one line naming it to standard error. */
#include <stdio.h>
#include <unistd.h>
#include <sys/wait.h>

int ReleaseCapture(void)
{
    fprintf(stderr, "win32: ReleaseCapture\n");
    return 1;
}

/* The title-bar drag (WM_NCLBUTTONDOWN) has no window manager to run it: nothing moves. */
int SendMessage(void *hwnd, int msg, int wparam, int lparam)
{
    fprintf(stderr, "win32: SendMessage 0x%x %d %d\n", msg, wparam, lparam);
    return 0;
}

/* There is no shell to tell that the file type links changed. */
void SHChangeNotify(int event, unsigned int flags, void *item1, void *item2)
{
    fprintf(stderr, "win32: SHChangeNotify 0x%x\n", event);
}

/* Opens the file with xdg-open. Returns 2 (file not found) when it does not exist, 31 (no
 * association) when xdg-open fails or is missing, and 42 when it opened it or is still opening
 * it after two seconds. xdg-open runs in a grandchild, so that nothing is left to reap. */
int ShellExecuteA(int hwnd, const char *operation, const char *file, const char *parameters,
                  const char *directory, int show)
{
    fprintf(stderr, "win32: ShellExecuteA %s\n", file ? file : "");
    if (file == NULL || access(file, F_OK) != 0)
        return 2;
    pid_t helper = fork();
    if (helper == 0) {
        pid_t opener = fork();
        if (opener == 0) {
            execlp("xdg-open", "xdg-open", file, (char *)NULL);
            _exit(127);
        }
        for (int tenth = 0; tenth < 20; tenth++) {
            int status;
            if (waitpid(opener, &status, WNOHANG) == opener)
                _exit(WIFEXITED(status) && WEXITSTATUS(status) == 0 ? 0 : 1);
            usleep(100000);
        }
        _exit(0);
    }
    int status;
    if (helper < 0 || waitpid(helper, &status, 0) != helper)
        return 31;
    return WIFEXITED(status) && WEXITSTATUS(status) == 0 ? 42 : 31;
}
