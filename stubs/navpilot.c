/*
 * Stand-in for the two host devices that PilotAid sits between: the navigation program, which
 * sends APB sentences, and the autopilot, which receives them.
 *
 *   navpilot FOLDER SECONDS [XTE,... BEARING,... WAYPOINT,...]
 *
 * Makes two pseudo-terminals linked as FOLDER/COM10 (PilotAid's input) and FOLDER/COM11 (its
 * output). Every SECONDS it writes to COM10 an APB sentence, with its checksum, built from the
 * next value of each list, each list taken in turn: the XTE with the direction to steer
 * (0.010L), the bearing (100.0 for all three bearings, or origin/position/heading as
 * 100.0/101.0/102.0) and the destination waypoint id. SECONDS 0 sends none. Each line typed on
 * standard input goes to COM10 as it is, and each line that arrives from PilotAid, on either
 * terminal, is printed.
 */
#define _DEFAULT_SOURCE
#define _XOPEN_SOURCE 600
#include <fcntl.h>
#include <poll.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <termios.h>
#include <time.h>
#include <unistd.h>

#define BUFFER_SIZE 4096

/* Opens a pseudo-terminal, raw, linked as FOLDER/NAME; returns its master side. */
static int open_port(const char *folder, const char *name)
{
    char link[4096];
    struct termios settings;
    int master = posix_openpt(O_RDWR | O_NOCTTY), slave;

    if (master < 0 || grantpt(master) || unlockpt(master)) {
        perror("posix_openpt");
        exit(1);
    }
    /* The slave stays open here, so the master reads no hang-up while PilotAid has it closed. */
    slave = open(ptsname(master), O_RDWR | O_NOCTTY);
    tcgetattr(slave, &settings);
    cfmakeraw(&settings);
    tcsetattr(slave, TCSANOW, &settings);
    snprintf(link, sizeof link, "%s/%s", folder, name);
    unlink(link);
    if (symlink(ptsname(master), link)) {
        perror(link);
        exit(1);
    }
    dprintf(STDOUT_FILENO, "%s -> %s\n", link, ptsname(master));
    return master;
}

/* The index-th item, taken in turn, of a comma-separated list, copied to item. */
static void list_item(const char *list, long index, char *item, size_t size)
{
    long count = 1;
    const char *start = list, *end;

    for (const char *c = list; *c; c++)
        count += *c == ',';
    for (index %= count; index > 0; index--)
        start = strchr(start, ',') + 1;
    end = strchr(start, ',');
    if (!end)
        end = start + strlen(start);
    snprintf(item, size, "%.*s", (int)(end - start), start);
}

static void send_apb(int port, char **lists, long index)
{
    char xte[64], bearing[64], waypoint[64], origin[64], position[64], heading[64], sentence[512];
    char direction;
    unsigned char checksum = 0;

    list_item(lists[0], index, xte, sizeof xte);
    list_item(lists[1], index, bearing, sizeof bearing);
    list_item(lists[2], index, waypoint, sizeof waypoint);
    direction = xte[0] ? xte[strlen(xte) - 1] : 'L';
    if (direction == 'L' || direction == 'R')
        xte[strlen(xte) - 1] = '\0';
    else
        direction = 'L';
    origin[0] = '\0';
    if (sscanf(bearing, "%63[^/]/%63[^/]/%63s", origin, position, heading) != 3) {
        strcpy(position, origin);
        strcpy(heading, origin);
    }
    snprintf(sentence, sizeof sentence, "$GPAPB,A,A,%s,%c,N,V,V,%s,M,%s,%s,M,%s,M", xte, direction,
             origin, waypoint, position, heading);
    for (const char *c = sentence + 1; *c; c++)
        checksum ^= (unsigned char)*c;
    dprintf(port, "%s*%02X\r\n", sentence, checksum);
}

/* Passes each whole line that arrives on from to to, ended as line_end, and keeps the rest in
   buffer; returns 0 at the end of the input. */
static int pass_lines(int from, int to, const char *line_end, char *buffer, size_t *length)
{
    ssize_t got = read(from, buffer + *length, BUFFER_SIZE - 1 - *length);
    char *start = buffer, *end;

    if (got <= 0)
        return 0;
    *length += got;
    buffer[*length] = '\0';
    while ((end = strpbrk(start, "\r\n"))) {
        if (end > start)
            dprintf(to, "%.*s%s", (int)(end - start), start, line_end);
        start = end + 1;
    }
    *length -= start - buffer;
    memmove(buffer, start, *length);
    if (*length == BUFFER_SIZE - 1)
        *length = 0;
    return 1;
}

static double clock_seconds(void)
{
    struct timespec now;

    clock_gettime(CLOCK_MONOTONIC, &now);
    return now.tv_sec + now.tv_nsec / 1e9;
}

int main(int argc, char **argv)
{
    static char buffers[3][BUFFER_SIZE];
    size_t lengths[3] = {0, 0, 0};
    double seconds;
    long index = 0;
    double next = clock_seconds();
    struct pollfd polls[3];

    if (argc < 3 || (atof(argv[2]) > 0 && argc < 6)) {
        fprintf(stderr, "usage: %s FOLDER SECONDS [XTE,... BEARING,... WAYPOINT,...]\n", argv[0]);
        return 2;
    }
    seconds = atof(argv[2]);
    polls[0].fd = open_port(argv[1], "COM10");
    polls[1].fd = open_port(argv[1], "COM11");
    polls[2].fd = STDIN_FILENO;
    for (int i = 0; i < 3; i++)
        polls[i].events = POLLIN;

    for (;;) {
        int wait = -1;
        if (seconds > 0) {
            double left = next - clock_seconds();
            if (left <= 0) {
                send_apb(polls[0].fd, argv + 3, index++);
                next += seconds;
                continue;
            }
            wait = (int)(left * 1000) + 1;
        }
        if (poll(polls, 3, wait) < 0)
            return 1;
        for (int i = 0; i < 2; i++)
            if (polls[i].revents & POLLIN)
                pass_lines(polls[i].fd, STDOUT_FILENO, "\n", buffers[i], &lengths[i]);
        if (polls[2].revents & (POLLIN | POLLHUP) &&
            !pass_lines(STDIN_FILENO, polls[0].fd, "\r\n", buffers[2], &lengths[2]))
            polls[2].fd = -1;
    }
}
