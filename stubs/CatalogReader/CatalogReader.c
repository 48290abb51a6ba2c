/* Stand-in for the native Windows catalog library CatalogReaderDll.dll / CatalogReaderDll64.dll
 * called by 001 cCatalogreaderdll32.vb / cCatalogreaderdll64.vb. Written from those callers only.
 * Built twice from this file as libCatalogReaderDll.so and libCatalogReaderDll64.so (see
 * CatalogReader.targets), so Mono resolves both DllImport names.
 *
 * Data file: CATALOG_READER_DATA if set, else CatalogReader.cat beside this library.
 * One record per line, fields separated by blanks, "-" for an empty field, '#' starts a comment:
 *   P <catalog> <part> <list price> <weight> <image> <category> <volume> <description...>
 *   O <catalog> <part> <group> <option> <code> <price> <description...>
 * A part's option groups (G0=, G1=, ...) come in the order they first appear; inside a group each
 * distinct <option> name is one option (PO=) whose O lines list the codes that can be chosen for it.
 *
 * CatalogReader writes pX as KK=value lines: PN PD PL WT PZ IM CG VO, then per group "Gn=<group>"
 * and per option "PO=<n>", "OG=<option>", "ON=<chosen code or ?>", "OD=<its description>",
 * "OL=<its price>". The chosen codes are read from the first line of pY (blank or NBSP separated).
 * An unknown catalog/part leaves pX empty and returns 1; success returns 0, file errors -1.
 * PriceInformation writes PN PD PL PZ to lpsTempFile, PL = list price plus the chosen options. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <libgen.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define SEP " \t\r\n\xA0\xC2" /* NBSP as ANSI byte 160 or as UTF-8 C2 A0 */
#define MAXO 64

typedef struct { char grp[64], opt[64], code[64], desc[256]; double price; } Opt;
typedef struct { char pn[64], pd[256], im[128], cg[64], vo[64]; double pl, wt; Opt o[MAXO]; int n; } Part;

static void data_path(char *buf, size_t len)
{
    Dl_info di;
    const char *env = getenv("CATALOG_READER_DATA");
    if (env && *env) { snprintf(buf, len, "%s", env); return; }
    char lib[4096] = ".";
    if (dladdr((void *)data_path, &di) && di.dli_fname) snprintf(lib, sizeof lib, "%s", di.dli_fname);
    snprintf(buf, len, "%s/CatalogReader.cat", dirname(lib));
}

static const char *dash(const char *s) { return strcmp(s, "-") ? s : ""; }

/* Copies the rest of the line after n blank-separated fields (the description). */
static void rest(const char *ln, int n, char *out, size_t len)
{
    while (n-- > 0) { ln += strspn(ln, " \t"); ln += strcspn(ln, " \t\r\n"); }
    ln += strspn(ln, " \t");
    snprintf(out, len, "%.*s", (int)strcspn(ln, "\r\n"), ln);
}

/* Loads the part and its options; returns 0 when found, 1 when unknown, -1 without data file. */
static int load(const char *cat, const char *pn, Part *p)
{
    char path[4200], ln[1024], k[8], c[64], n[64];
    FILE *f;
    memset(p, 0, sizeof *p);
    data_path(path, sizeof path);
    if (!(f = fopen(path, "r"))) return -1;
    int found = 0;
    while (fgets(ln, sizeof ln, f)) {
        if (sscanf(ln, "%7s %63s %63s", k, c, n) != 3 || strcasecmp(c, cat) || strcasecmp(n, pn)) continue;
        if (!strcmp(k, "P") && sscanf(ln, "%*s %*s %63s %lf %lf %127s %63s %63s", p->pn, &p->pl, &p->wt,
                                      p->im, p->cg, p->vo) == 6) {
            rest(ln, 8, p->pd, sizeof p->pd);
            found = 1;
        } else if (!strcmp(k, "O") && p->n < MAXO) {
            Opt *o = &p->o[p->n];
            if (sscanf(ln, "%*s %*s %*s %63s %63s %63s %lf", o->grp, o->opt, o->code, &o->price) != 4) continue;
            rest(ln, 7, o->desc, sizeof o->desc);
            p->n++;
        }
    }
    fclose(f);
    return found ? 0 : 1;
}

/* Is code among the blank/NBSP separated codes in list? */
static int chosen(const char *list, const char *code)
{
    char buf[1024], *save, *t;
    snprintf(buf, sizeof buf, "%s", list ? list : "");
    for (t = strtok_r(buf, SEP, &save); t; t = strtok_r(NULL, SEP, &save))
        if (!strcasecmp(t, code)) return 1;
    return 0;
}

/* Index of the first earlier option line with the same group (and option name when opt is set). */
static int first(const Part *p, int i, int opt)
{
    for (int j = 0; j < i; j++)
        if (!strcmp(p->o[j].grp, p->o[i].grp) && (!opt || !strcmp(p->o[j].opt, p->o[i].opt))) return j;
    return i;
}

intptr_t CatalogReader(char *pM, char *pP, char *pT1, char *pT2, char *pT3, char *pT4, char *pT5,
                       char *pZ, char *pX, char *pY, int bF, int bS, char *pI, int nPID, int bPO,
                       char *chCallSeelctMfg, char *chCallSelectPartNum)
{
    static Part p;
    char sel[1024] = "";
    FILE *f = fopen(pX, "w");
    if (!f) return -1;
    int rc = load(pM, pP, &p);
    if (rc) { fclose(f); return rc; }
    FILE *y = fopen(pY, "r");
    if (y) { if (!fgets(sel, sizeof sel, y)) sel[0] = 0; fclose(y); }
    fprintf(f, "PN=%s\nPD=%s\nPL=%.2f\nWT=%g\nPZ=1\nIM=%s\nCG=%s\nVO=%s\n", p.pn, p.pd, p.pl, p.wt,
            dash(p.im), dash(p.cg), dash(p.vo));
    int g = 0;
    for (int i = 0; i < p.n; i++) {
        if (first(&p, i, 0) != i) continue; /* each group once, in order of appearance */
        fprintf(f, "G%d=%s\n", g++, p.o[i].grp);
        int po = 0;
        for (int j = i; j < p.n; j++) {
            if (strcmp(p.o[j].grp, p.o[i].grp) || first(&p, j, 1) != j) continue;
            const Opt *c = NULL;
            for (int k = j; k < p.n && !c; k++)
                if (!strcmp(p.o[k].grp, p.o[j].grp) && !strcmp(p.o[k].opt, p.o[j].opt) && chosen(sel, p.o[k].code))
                    c = &p.o[k];
            fprintf(f, "PO=%d\nOG=%s\nON=%s\nOD=%s\nOL=", ++po, p.o[j].opt, c ? c->code : "?", c ? c->desc : "");
            if (c) fprintf(f, "%.2f", c->price);
            fputc('\n', f);
        }
    }
    fclose(f);
    return 0;
}

int PriceInformation(char *chPN, char *chMFC, char *chPZ, char *chON, char *chOD, char *chPL, char *chPD,
                     char *lpsTempFile, int bUpdatePD, int nPID)
{
    static Part p;
    FILE *f = fopen(lpsTempFile, "w");
    if (!f) return -1;
    int rc = load(chMFC, chPN, &p);
    if (rc) { fclose(f); return rc; }
    double pl = p.pl;
    for (int i = 0; i < p.n; i++)
        if (chosen(chON, p.o[i].code)) pl += p.o[i].price;
    fprintf(f, "PN=%s\nPD=%s\nPL=%.2f\nPZ=%s\n", p.pn, bUpdatePD || !chPD || !*chPD ? p.pd : chPD, pl,
            chPZ && *chPZ ? chPZ : "1");
    fclose(f);
    return 0;
}
