/* Stand-in for the Windows advapi32.dll token calls PFdotNet declares before ExitWindowsEx
   (OpenProcessToken, LookupPrivilegeValueA, AdjustTokenPrivileges), built as libadvapi32.so for
   Mono: there are no privileges to enable here, so each call succeeds. */
int OpenProcessToken(void *process, int access, void **token) { *token = (void *)1; return 1; }

int LookupPrivilegeValueA(const char *system, const char *name, int *luid) { luid[0] = 1; luid[1] = 0; return 1; }

int AdjustTokenPrivileges(void *token, int disable_all, void *new_state, int length, void *previous, int *needed) { return 1; }
