/* Stand-in for the Windows kernel32.dll calls the suite declares (OpenProcess, TerminateProcess,
   CloseHandle), built as libkernel32.so for Mono: a process handle is the process id, and
   terminating it ends that process. Such a handle, like the advapi32 stand-in's token, holds
   nothing to release, so CloseHandle only checks that it is one. */
#include <signal.h>

int OpenProcess(int access, int inherit, long pid) { return (int)pid; }

int TerminateProcess(long handle, int exit_code) { return handle > 0 && kill((int)handle, SIGKILL) == 0; }

int CloseHandle(long handle) { return handle > 0; }
