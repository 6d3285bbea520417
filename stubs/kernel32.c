/* Stand-in for the four calls of Windows' kernel32 that the trainer's memory module makes, for
   Linux, where Mono loads it as libkernel32.so through LD_LIBRARY_PATH. It is not kernel32: a
   process handle is the process id itself, and memory moves with process_vm_readv/writev. */
#define _GNU_SOURCE
#include <signal.h>
#include <stdint.h>
#include <sys/uio.h>

intptr_t OpenProcess(int access, int inherit, int pid)
{
    return pid > 0 && kill(pid, 0) == 0 ? pid : 0;
}

int CloseHandle(intptr_t handle)
{
    return handle != 0;
}

static int Move(intptr_t process, void *address, void *buffer, size_t size, size_t *moved, int write)
{
    struct iovec local = { buffer, size }, remote = { address, size };
    ssize_t n = write ? process_vm_writev(process, &local, 1, &remote, 1, 0)
                      : process_vm_readv(process, &local, 1, &remote, 1, 0);
    if (moved)
        *moved = n < 0 ? 0 : n;
    return n == (ssize_t)size;
}

int ReadProcessMemory(intptr_t process, void *address, void *buffer, size_t size, size_t *read)
{
    return Move(process, address, buffer, size, read, 0);
}

int WriteProcessMemory(intptr_t process, void *address, void *buffer, size_t size, size_t *written)
{
    return Move(process, address, buffer, size, written, 1);
}
