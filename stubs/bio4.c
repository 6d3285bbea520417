/* Stand-in for the game, not the game: a process named bio4 that holds zeroed memory at the
   game's fixed addresses (0x400000 up to 0xB00000) for the trainer to read and write, and waits
   until it is ended. */
#include <stdio.h>
#include <sys/mman.h>
#include <sys/prctl.h>
#include <unistd.h>

int main(void)
{
    if (mmap((void *)0x400000, 0x700000, PROT_READ | PROT_WRITE, MAP_PRIVATE | MAP_ANONYMOUS | MAP_FIXED_NOREPLACE, -1, 0) != (void *)0x400000) {
        perror("bio4: mmap");
        return 1;
    }
    /* Lets a trainer that is not its parent read and write it where Yama restricts ptrace. */
    prctl(PR_SET_PTRACER, PR_SET_PTRACER_ANY);
    for (;;)
        pause();
}
