/* Stand-in for Windows' kernel32.dll: OpenProcess, ReadProcessMemory and CloseHandle, with the
   parameter types of the Declares in MemoryAndKeys.vb. The handle is the process id; the read
   is a real one of the other process's memory (process_vm_readv). */
#define _GNU_SOURCE
#include <stdint.h>
#include <sys/uio.h>

intptr_t OpenProcess(int access, int inherit, int pid)
{
    return pid;
}

int ReadProcessMemory(intptr_t process, int address, void *buffer, int size, int *read)
{
    struct iovec local = { buffer, (size_t)size };
    struct iovec remote = { (void *)(uintptr_t)(unsigned)address, (size_t)size };
    ssize_t n = process_vm_readv((pid_t)process, &local, 1, &remote, 1, 0);

    *read = n < 0 ? 0 : (int)n;
    return n == size;
}

int CloseHandle(intptr_t handle)
{
    return 1;
}
