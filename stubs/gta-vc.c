/* Stand-in for the game: it holds at 0x7E49C0 a 32-bit pointer to the player's record, whose
   X, Y and Z are floats at +52, +56 and +60. Each line "x y z" on stdin moves the player there,
   and the new position is printed. */
#define _GNU_SOURCE
#include <stdint.h>
#include <stdio.h>
#include <sys/mman.h>

#define PAGE 0x7E4000
#define PLAYER_POINTER 0x7E49C0
#define PLAYER 0x7E4C00

int main(void)
{
    float x, y, z, *position = (float *)(PLAYER + 52);
    char line[256];

    if (mmap((void *)PAGE, 0x1000, PROT_READ | PROT_WRITE, MAP_PRIVATE | MAP_ANONYMOUS | MAP_FIXED_NOREPLACE, -1, 0) != (void *)PAGE) {
        perror("gta-vc: mmap");
        return 1;
    }
    *(uint32_t *)PLAYER_POINTER = PLAYER;
    setvbuf(stdout, NULL, _IOLBF, 0);
    while (fgets(line, sizeof line, stdin))
        if (sscanf(line, "%f %f %f", &x, &y, &z) == 3) {
            position[0] = x;
            position[1] = y;
            position[2] = z;
            printf("%g %g %g\n", x, y, z);
        }
    return 0;
}
