/* 代替 Windows Kernel32 的 INI 文件函数 GetPrivateProfileStringA / WritePrivateProfileStringA
 * （Mono 把 Lib "Kernel32" 找成程序旁的 libKernel32.so）。Mono 下字符串是 UTF-8，文件按 UTF-8 读写
 * （"第0轴" 这样的节名原样写入）；".\name" 中的 \ 当作 /，相对路径以当前目录为准。
 * 节名、键名不分大小写；值两端的空格去掉。返回值的字符数。 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* 把值 [b, b+len) 复制进 size 字节的缓冲区（不截断多字节字符）；返回复制的字符数 */
static int copy_out(const char *b, size_t len, char *out, int size)
{
    size_t n = 0;
    int chars = 0;
    if (size <= 0) return 0;
    while (n < len) {
        unsigned char c = b[n];
        size_t w = c >= 0xF0 ? 4 : c >= 0xE0 ? 3 : c >= 0xC0 ? 2 : 1;
        if (n + w > len || n + w > (size_t)size - 1) break;
        n += w;
        chars++;
    }
    memcpy(out, b, n);
    out[n] = 0;
    return chars;
}

static char *file_path(const char *name)
{
    char *p = strdup(name), *c;
    for (c = p; *c; c++) if (*c == '\\') *c = '/';
    return p;
}

static char *read_all(const char *path, size_t *len)
{
    FILE *f = fopen(path, "rb");
    char *buf;
    long n;
    *len = 0;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END); n = ftell(f); fseek(f, 0, SEEK_SET);
    buf = malloc(n + 1);
    *len = fread(buf, 1, n, f);
    buf[*len] = 0;
    fclose(f);
    return buf;
}

/* 行 [b, e) 两端去空白 */
static void trim(const char **b, const char **e)
{
    while (*b < *e && (**b == ' ' || **b == '\t')) (*b)++;
    while (*e > *b && ((*e)[-1] == ' ' || (*e)[-1] == '\t' || (*e)[-1] == '\r')) (*e)--;
}

static int same(const char *b, const char *e, const char *name)
{
    return (size_t)(e - b) == strlen(name) && strncasecmp(b, name, e - b) == 0;
}

/* 在 buf 里找节与键。*sec_end：该节最后一个非空行之后的位置（无节时为 NULL）；
 * 找到键时 line_b..line_e 是键所在行，val_b..val_e 是值 */
static int find(const char *buf, const char *sec, const char *key, const char **sec_end,
                const char **line_b, const char **line_e, const char **val_b, const char **val_e)
{
    const char *p = buf, *in = NULL;
    *sec_end = NULL;
    while (p && *p) {
        const char *nl = strchr(p, '\n'), *e = nl ? nl : p + strlen(p), *b = p, *eq;
        trim(&b, &e);
        if (b < e && *b == '[') {
            const char *nb = b + 1, *ne = memchr(b, ']', e - b);
            in = NULL;
            if (ne) { trim(&nb, &ne); if (same(nb, ne, sec)) { in = p; *sec_end = nl ? nl + 1 : e; } }
        } else if (in && b < e) {
            *sec_end = nl ? nl + 1 : p + strlen(p);
            eq = memchr(b, '=', e - b);
            if (eq) {
                const char *kb = b, *ke = eq, *vb = eq + 1, *ve = e;
                trim(&kb, &ke); trim(&vb, &ve);
                if (same(kb, ke, key)) { *line_b = p; *line_e = *sec_end; *val_b = vb; *val_e = ve; return 1; }
            }
        }
        p = nl ? nl + 1 : NULL;
    }
    return 0;
}

int GetPrivateProfileStringA(const char *sec, const char *k, const char *def, char *ret, int size,
                             const char *file)
{
    char *path, *buf;
    const char *se, *lb, *le, *vb, *ve;
    size_t len;
    int n;
    if (!def) def = "";
    if (!file || !sec || !k) return copy_out(def, strlen(def), ret, size);  /* 没有文件名、节名或键名：给默认值 */
    path = file_path(file);
    buf = read_all(path, &len);
    if (buf && find(buf, sec, k, &se, &lb, &le, &vb, &ve)) {
        n = copy_out(vb, ve - vb, ret, size);
    } else {
        n = copy_out(def, strlen(def), ret, size);
    }
    free(buf); free(path);
    return n;
}

int WritePrivateProfileStringA(const char *sec, const char *k, const char *v, const char *file)
{
    char *path, *buf;
    const char *se, *lb, *le, *vb, *ve;
    size_t len;
    FILE *f;
    if (!file || !sec || !k || !v) return 0;
    path = file_path(file);
    buf = read_all(path, &len);
    if (!buf) { buf = malloc(1); buf[0] = 0; }
    f = fopen(path, "wb");
    if (f) {
        if (find(buf, sec, k, &se, &lb, &le, &vb, &ve)) {          /* 换掉键所在行 */
            fwrite(buf, 1, lb - buf, f);
            fprintf(f, "%s=%s\r\n", k, v);
            fputs(le, f);
        } else if (se) {                                        /* 加在节末 */
            fwrite(buf, 1, se - buf, f);
            if (se > buf && se[-1] != '\n') fputs("\r\n", f);
            fprintf(f, "%s=%s\r\n", k, v);
            fputs(se, f);
        } else {                                                /* 新节加在文件末 */
            fputs(buf, f);
            if (len && buf[len - 1] != '\n') fputs("\r\n", f);
            fprintf(f, "[%s]\r\n%s=%s\r\n", sec, k, v);
        }
        fclose(f);
    }
    free(buf); free(path);
    return f != NULL;
}
