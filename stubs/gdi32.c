/* Stand-in for Windows' Gdi32.dll EnumFontFamiliesEx, for Mono on Linux: lists font
 * families via fontconfig. Mapped in by <dllmap dll="Gdi32.dll" target="libgdi32stub.so"/>.
 *
 * Layouts follow FontListControl.vb's CharSet.Auto structures as Mono marshals them on
 * Linux: Auto means Ansi there, so every TCHAR/Char is one byte and strings are UTF-8.
 * FullName is 32 chars (as declared in the VB, not LF_FULLFACESIZE). Mono finds the
 * plain name "EnumFontFamiliesEx" first, so no A/W suffixed exports are needed.
 * Build: gcc -shared -fPIC -O2 -o OUT/libgdi32stub.so stubs/gdi32.c $(pkg-config --cflags --libs fontconfig) */
#include <fontconfig/fontconfig.h>
#include <stdint.h>
#include <string.h>

#define FACE 32
typedef struct {
    int32_t height, width, escapement, orientation, weight;
    uint8_t italic, underline, strikeout, charset, outprec, clipprec, quality, pitchfamily;
    char face[FACE];
} LogFont;                                          /* LogFontRecord: 60 bytes */
typedef struct { LogFont lf; char full[FACE], style[FACE], script[FACE]; } EnumLogFontEx;
typedef struct {
    int32_t height, ascent, descent, intleading, extleading, avgwidth, maxwidth, weight,
            overhang, aspectx, aspecty;
    char first, last, deflt, brk;
    uint8_t italic, underline, strikeout, pitchfamily, charset;
    int32_t flags;
    uint32_t ntmsizeem, ntmcellheight, ntmavgwidth;
    int32_t codepage[2], unicoderange[4];           /* FontSignatureData */
} NewTextMetricEx;                                  /* FontEnumMetrics: 96 bytes */
_Static_assert(sizeof(EnumLogFontEx) == 156, "FontEnumRecord layout");
_Static_assert(sizeof(NewTextMetricEx) == 96, "FontEnumMetrics layout");

typedef int32_t (*FontEnumProc)(EnumLogFontEx *, NewTextMetricEx *, int32_t, int32_t);

/* Windows charset -> fontconfig language a family must cover (NULL: no filter). */
static const struct { uint8_t charset; const char *lang, *script; } charsets[] = {
    {0, "en", "Western"}, {0x80, "ja", "Japanese"}, {0x81, "ko", "Hangul"},
    {0x86, "zh-cn", "CHINESE_GB2312"}, {0x88, "zh-tw", "CHINESE_BIG5"},
    {0xA1, "el", "Greek"}, {0xA2, "tr", "Turkish"}, {0xB1, "he", "Hebrew"},
    {0xB2, "ar", "Arabic"}, {0xCC, "ru", "Cyrillic"}, {0xDE, "th", "Thai"},
    {0xEE, "pl", "Central European"},
};

static void copy_name(char *dst, const char *src)
{
    size_t n = strnlen(src, FACE - 1);
    memcpy(dst, src, n);
    dst[n] = 0;
}

int32_t EnumFontFamiliesEx(void *hdc, const LogFont *want, FontEnumProc proc, int32_t lparam,
                           unsigned short flags)
{
    (void)hdc; (void)flags;
    if (!want || !proc || !FcInit()) return 0;
    FcPattern *pat = FcPatternCreate();
    FcPatternAddBool(pat, FC_SCALABLE, FcTrue);     /* reported as TRUETYPE_FONTTYPE */
    if (want->face[0]) {
        char face[FACE];
        copy_name(face, want->face);
        FcPatternAddString(pat, FC_FAMILY, (const FcChar8 *)face);
    }
    const char *script = "";
    if (want->charset == 2) {                       /* SYMBOL_CHARSET: symbol-encoded fonts only */
        FcPatternAddBool(pat, FC_SYMBOL, FcTrue);
        script = "Symbol";
    }
    for (size_t i = 0; i < sizeof charsets / sizeof charsets[0]; i++)
        if (charsets[i].charset == want->charset) {
            FcLangSet *ls = FcLangSetCreate();
            FcLangSetAdd(ls, (const FcChar8 *)charsets[i].lang);
            FcPatternAddLangSet(pat, FC_LANG, ls);
            FcLangSetDestroy(ls);
            script = charsets[i].script;
        }
    FcObjectSet *os = FcObjectSetBuild(FC_FAMILY, (char *)0);
    FcFontSet *fs = FcFontList(NULL, pat, os);
    FcStrSet *seen = FcStrSetCreate();
    int32_t ret = 1;
    for (int i = 0; fs && i < fs->nfont && ret != 0; i++) {
        FcChar8 *family;
        /* Value 0 is the family's primary (usually English) name. Names that do not fit in
         * 31 bytes are skipped: a truncated name would not resolve to a font anyway. */
        if (FcPatternGetString(fs->fonts[i], FC_FAMILY, 0, &family) != FcResultMatch
            || strlen((const char *)family) >= FACE || FcStrSetMember(seen, family))
            continue;
        FcStrSetAdd(seen, family);
        EnumLogFontEx elf;
        NewTextMetricEx ntm;
        memset(&elf, 0, sizeof elf);
        memset(&ntm, 0, sizeof ntm);
        elf.lf.weight = ntm.weight = 400;
        elf.lf.charset = ntm.charset = want->charset;
        elf.lf.outprec = 4;                         /* OUT_TT_PRECIS */
        elf.lf.quality = 1;                         /* DRAFT_QUALITY */
        copy_name(elf.lf.face, (const char *)family);
        copy_name(elf.full, (const char *)family);
        copy_name(elf.style, "Regular");
        copy_name(elf.script, script);
        ntm.flags = 0x40;                           /* NTM_REGULAR */
        ret = proc(&elf, &ntm, 4 /* TRUETYPE_FONTTYPE */, lparam);
    }
    FcStrSetDestroy(seen);
    if (fs) FcFontSetDestroy(fs);
    FcObjectSetDestroy(os);
    FcPatternDestroy(pat);
    return ret;
}
