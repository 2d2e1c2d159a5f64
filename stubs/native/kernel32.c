/*
 * Stand-in for kernel32.dll's profile-string API, GetPrivateProfileStringW and
 * WritePrivateProfileStringW, as 001's Class_Datei.vb calls them (INI files such as
 * vermoegensbilanz.ini [Pfade] DBPfad and db.ini [datensicherung]). Built as libkernel32.so
 * beside the programs, where Mono looks for "kernel32".
 *
 * Strings come and go as UTF-16 (the W functions). The INI file is plain text, read and
 * written as UTF-8 (a byte that is no UTF-8 is read as Latin-1, as an ANSI file would be);
 * lines are written with CRLF. Section and key names compare without regard to case.
 * A backslash in the file name counts as a folder separator; missing folders of the file
 * are created on write (on Windows the installer has made them).
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>

typedef uint16_t WCHAR;

/* UTF-16 -> UTF-8 (malloc'd), NULL stays NULL */
static char *to_utf8(const WCHAR *w)
{
    size_t n = 0, i, o = 0;
    char *s;
    if (!w) return NULL;
    while (w[n]) n++;
    s = malloc(n * 3 + 1);
    for (i = 0; i < n; i++) {
        uint32_t c = w[i];
        if (c >= 0xD800 && c < 0xDC00 && w[i + 1] >= 0xDC00 && w[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (w[++i] - 0xDC00);
        if (c < 0x80) s[o++] = c;
        else if (c < 0x800) { s[o++] = 0xC0 | c >> 6; s[o++] = 0x80 | (c & 0x3F); }
        else if (c < 0x10000) { s[o++] = 0xE0 | c >> 12; s[o++] = 0x80 | (c >> 6 & 0x3F); s[o++] = 0x80 | (c & 0x3F); }
        else { s[o++] = 0xF0 | c >> 18; s[o++] = 0x80 | (c >> 12 & 0x3F); s[o++] = 0x80 | (c >> 6 & 0x3F); s[o++] = 0x80 | (c & 0x3F); }
    }
    s[o] = 0;
    return s;
}

/* UTF-8 text of len bytes -> UTF-16 into out (at most cap units); returns the units written */
static int put_utf16(WCHAR *out, int cap, const char *t, int len)
{
    const unsigned char *s = (const unsigned char *)t;
    int i = 0, o = 0;
    while (i < len && o < cap) {
        uint32_t c = s[i];
        int k = c >= 0xF0 ? 3 : c >= 0xE0 ? 2 : c >= 0xC0 ? 1 : 0, j;
        for (j = 1; j <= k; j++)
            if (i + j >= len || (s[i + j] & 0xC0) != 0x80) k = 0;
        if (k) {
            c &= 0x3F >> k;
            for (j = 1; j <= k; j++) c = c << 6 | (s[i + j] & 0x3F);
        }
        i += k + 1;
        if (c >= 0x10000) {
            if (o + 2 > cap) break;
            c -= 0x10000;
            out[o++] = 0xD800 + (c >> 10);
            c = 0xDC00 + (c & 0x3FF);
        }
        out[o++] = c;
    }
    return o;
}

static char *file_name(const WCHAR *w)
{
    char *f = to_utf8(w), *p;
    for (p = f; p && *p; p++)
        if (*p == '\\') *p = '/';
    return f;
}

/* the file as an array of lines without line ends (the text itself after the last one);
   *count = 0 when it does not exist */
static char **read_lines(const char *file, int *count)
{
    FILE *fp = fopen(file, "rb");
    char **lines, *text, *p;
    long size = 0;
    *count = 0;
    if (fp) {
        fseek(fp, 0, SEEK_END);
        size = ftell(fp);
        fseek(fp, 0, SEEK_SET);
    }
    text = malloc(size + 1);
    size = fp ? (long)fread(text, 1, size, fp) : 0;
    if (fp) fclose(fp);
    text[size] = 0;
    lines = malloc(sizeof(char *) * (size + 2));
    for (p = text; *p;) {
        char *e = strchr(p, '\n');
        if (e) *e = 0;
        if (e > p && e[-1] == '\r') e[-1] = 0;
        if (!e && p[strlen(p) - 1] == '\r') p[strlen(p) - 1] = 0;
        lines[(*count)++] = p;
        if (!e) break;
        p = e + 1;
    }
    lines[*count] = text;
    return lines;
}

static void free_lines(char **lines, int count)
{
    free(lines[count]);
    free(lines);
}

/* trims blanks; returns start, writes the trimmed length */
static const char *trim(const char *s, int len, int *out)
{
    while (len > 0 && (*s == ' ' || *s == '\t')) { s++; len--; }
    while (len > 0 && (s[len - 1] == ' ' || s[len - 1] == '\t')) len--;
    *out = len;
    return s;
}

/* section header: returns the trimmed name and its length, else NULL */
static const char *section_of(const char *line, int *len)
{
    const char *s = trim(line, strlen(line), len), *e;
    if (*len == 0 || *s != '[') return NULL;
    e = memchr(s, ']', *len);
    if (!e) e = s + *len;
    return trim(s + 1, e - s - 1, len);
}

/* key line: returns the trimmed key name and its length, else NULL */
static const char *key_of(const char *line, int *len)
{
    const char *e = strchr(line, '=');
    int l;
    const char *s = trim(line, strlen(line), &l);
    if (!e || l == 0 || *s == ';' || *s == '[') return NULL;
    return trim(line, e - line, len);
}

static int same(const char *a, int alen, const char *b)
{
    return (int)strlen(b) == alen && strncasecmp(a, b, alen) == 0;
}

/* index of the header line of section app, or -1 */
static int find_section(char **lines, int count, const char *app)
{
    int i, l;
    const char *s;
    for (i = 0; i < count; i++)
        if ((s = section_of(lines[i], &l)) && same(s, l, app)) return i;
    return -1;
}

/* first line after the section that starts at sec */
static int section_end(char **lines, int count, int sec)
{
    int i, l;
    for (i = sec + 1; i < count; i++)
        if (section_of(lines[i], &l)) break;
    return i;
}

/* list of names, each ended by a null, plus a final null; as the API, cut off when too long */
static int put_list(WCHAR *buf, int n, const char **names, const int *lens, int count)
{
    int o = 0, i, w;
    for (i = 0; i < count; i++) {
        w = put_utf16(buf + o, n - o, names[i], lens[i]);
        o += w;
        if (o >= n - 1) {
            if (n < 2) { if (n == 1) buf[0] = 0; return 0; }
            buf[n - 2] = 0;
            buf[n - 1] = 0;
            return n - 2;
        }
        buf[o++] = 0;
    }
    buf[o] = 0;
    return o;
}

int GetPrivateProfileStringW(const WCHAR *lpAppName, const WCHAR *lpKeyName, const WCHAR *lpDefault,
                             WCHAR *lpReturnedString, int nSize, const WCHAR *lpFileName)
{
    char *file, *app, *key, **lines;
    int count, i, l, r = -1, k = 0, sec, end;
    const char *s, **names;
    int *lens;
    if (!lpReturnedString || nSize <= 0 || !lpFileName) return 0;
    file = file_name(lpFileName);
    app = to_utf8(lpAppName);
    key = to_utf8(lpKeyName);
    lines = read_lines(file, &count);
    names = malloc(sizeof(char *) * (count + 1));
    lens = malloc(sizeof(int) * (count + 1));
    sec = app ? find_section(lines, count, app) : -1;
    end = sec < 0 ? sec : section_end(lines, count, sec);

    if (!app) {
        /* all section names */
        for (i = 0; i < count; i++)
            if ((s = section_of(lines[i], &l))) { names[k] = s; lens[k++] = l; }
        r = put_list(lpReturnedString, nSize, names, lens, k);
    } else if (!key) {
        /* all key names of the section */
        for (i = sec + 1; sec >= 0 && i < end; i++)
            if ((s = key_of(lines[i], &l))) { names[k] = s; lens[k++] = l; }
        r = put_list(lpReturnedString, nSize, names, lens, k);
    } else {
        for (i = sec + 1; sec >= 0 && i < end && r < 0; i++) {
            if ((s = key_of(lines[i], &l)) && same(s, l, key)) {
                /* the value, trimmed and without enclosing quotes */
                s = strchr(lines[i], '=') + 1;
                s = trim(s, strlen(s), &l);
                if (l >= 2 && (s[0] == '"' || s[0] == '\'') && s[l - 1] == s[0]) { s++; l -= 2; }
                r = put_utf16(lpReturnedString, nSize - 1, s, l);
                lpReturnedString[r] = 0;
            }
        }
        if (r < 0) {
            /* missing: the default without its trailing blanks */
            for (r = 0; lpDefault && lpDefault[r] && r < nSize - 1; r++) lpReturnedString[r] = lpDefault[r];
            while (r > 0 && lpReturnedString[r - 1] == ' ') r--;
            lpReturnedString[r] = 0;
        }
    }
    free_lines(lines, count);
    free(names);
    free(lens);
    free(file);
    free(app);
    free(key);
    return r;
}

static void make_folders(const char *file)
{
    char *d = strdup(file), *p;
    for (p = d + 1; *p; p++)
        if (*p == '/') { *p = 0; mkdir(d, 0777); *p = '/'; }
    free(d);
}

int WritePrivateProfileStringW(const WCHAR *lpAppName, const WCHAR *lpKeyName, const WCHAR *lpString,
                               const WCHAR *lpFileName)
{
    char *file, *app, *key, *value, *line = NULL, *head = NULL, **lines, **out;
    int count, i, l, sec, end, o = 0, at = -1, skip_from = -1, skip_to = -1, r = 1;
    const char *s;
    FILE *fp;
    if (!lpAppName || !lpFileName) return 0;
    file = file_name(lpFileName);
    app = to_utf8(lpAppName);
    key = to_utf8(lpKeyName);
    value = to_utf8(lpString);
    lines = read_lines(file, &count);
    sec = find_section(lines, count, app);
    end = sec < 0 ? sec : section_end(lines, count, sec);

    if (!key) {
        /* delete the whole section */
        skip_from = sec;
        skip_to = end;
    } else {
        for (i = sec + 1; sec >= 0 && i < end; i++)
            if ((s = key_of(lines[i], &l)) && same(s, l, key)) break;
        if (sec >= 0 && i < end) {
            /* replace or delete this key line */
            skip_from = at = i;
            skip_to = i + 1;
        } else if (sec >= 0) {
            /* a new key goes after the section's last line that is not blank */
            for (at = end; at > sec + 1 && (trim(lines[at - 1], strlen(lines[at - 1]), &l), l == 0); at--);
        }
        if (value) {
            line = malloc(strlen(key) + strlen(value) + 2);
            sprintf(line, "%s=%s", key, value);
        }
    }

    if (skip_from >= 0 || line) {
        out = malloc(sizeof(char *) * (count + 3));
        for (i = 0; i <= count; i++) {
            if (i == at && line) out[o++] = line;
            if (i == count) break;
            if (i >= skip_from && i < skip_to) continue;
            out[o++] = lines[i];
        }
        if (line && sec < 0) {
            /* a new section at the end */
            head = malloc(strlen(app) + 3);
            sprintf(head, "[%s]", app);
            out[o++] = head;
            out[o++] = line;
        }
        make_folders(file);
        fp = fopen(file, "wb");
        if (fp) {
            for (i = 0; i < o; i++) fprintf(fp, "%s\r\n", out[i]);
            r = fclose(fp) == 0;
        } else {
            r = 0;
        }
        free(out);
    }
    free_lines(lines, count);
    free(line);
    free(head);
    free(file);
    free(app);
    free(key);
    free(value);
    return r;
}
