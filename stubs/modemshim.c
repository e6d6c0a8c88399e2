/*
 * タグプリンター（シリアル接続）の代替（スタブ）の一部。
 * socat の pty にはモデム制御線が無く、TIOCMGET などは ENOTTY になるため、LD_PRELOAD で読み込み
 * その時だけ代わりに答えます（DTR/RTS の設定は覚え、CTS・CD は常に ON）。
 * DSR は ON。環境変数 SK0310_PRINTER_DSR=0 で OFF（プリンター準備未完了）になります。
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>

static int lines = TIOCM_DTR | TIOCM_RTS;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    const char *dsr;
    va_list ap;
    void *arg;
    int ret;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    ret = real_ioctl(fd, request, arg);
    if (ret != -1 || errno != ENOTTY)
        return ret;

    switch (request) {
    case TIOCMGET:
        dsr = getenv("SK0310_PRINTER_DSR");
        *(int *)arg = lines | TIOCM_CTS | TIOCM_CD | (dsr && strcmp(dsr, "0") == 0 ? 0 : TIOCM_DSR);
        return 0;
    case TIOCMSET:
        lines = *(int *)arg;
        return 0;
    case TIOCMBIS:
        lines |= *(int *)arg;
        return 0;
    case TIOCMBIC:
        lines &= ~*(int *)arg;
        return 0;
    }
    return ret;
}
