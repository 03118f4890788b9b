/* Stand-in for the Windows kernel32.dll calls WatchDog3 declares (OpenProcess, TerminateProcess),
   built as libkernel32.so for Mono: a process handle is the process id, and terminating it ends
   that process. */
#include <signal.h>

int OpenProcess(int access, int inherit, long pid) { return (int)pid; }

int TerminateProcess(long handle, int exit_code) { return handle > 0 && kill((int)handle, SIGKILL) == 0; }
