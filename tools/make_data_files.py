#!/usr/bin/python3
"""Makes, once, the data files the program reads from its own folder (see stubs/README.md).

Needs Debian's python3-pil, xfonts-wqy (WenQuanYi Bitmap Song, 12 px), fonts-wqy-zenhei and
xfonts-base (the X11 6x12 font).
Writes into src/: hzk12f_8100N.dat, hzk24f.dat, fonts.h and the .lang files of Frm_Translate.
Not part of the build.
"""
import glob, gzip, io, os, re
from PIL import Image, ImageDraw, ImageFont

SRC = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
SONG12 = ImageFont.truetype('/usr/share/fonts/X11/misc/wenquanyi_9pt.pcf', 12)
ZENHEI23 = ImageFont.truetype('/usr/share/fonts/truetype/wqy/wqy-zenhei.ttc', 23)
FIXED6X12 = ImageFont.truetype(io.BytesIO(gzip.open('/usr/share/fonts/X11/misc/6x12.pcf.gz').read()), 12)


def literals(path):
    text = open(path, encoding='utf-8-sig').read()
    return [s.replace('""', '"') for s in re.findall(r'"((?:[^"\n]|"")*)"', text)]


def glyph(font, ch, w, h, dy):
    """Columns from the left, each in pages of 8 rows from the top, bit 0 the page's top row
    (the layout of Define.specialchar's 12x12 patterns); all pages of one row band first."""
    im = Image.new('1', (w, h), 0)
    ImageDraw.Draw(im).text((0, dy), ch, font=font, fill=1)
    return bytes(sum(1 << y for y in range(8) if 8 * p + y < h and im.getpixel((x, 8 * p + y)))
                 for p in range((h + 7) // 8) for x in range(w))


def table(font, size, dy, last):
    blank = glyph(font, '\uffff', size, size, dy)   # what the font draws for a missing glyph
    out = bytearray()
    for code in range(0x3000, last + 1):
        g = glyph(font, chr(code), size, size, dy)
        out += bytes(len(g)) if g == blank else g
    return bytes(out)


texts = [s for f in sorted(glob.glob(os.path.join(SRC, '*.vb'))) for s in literals(f)]
wide = sorted({c for s in texts for c in s if ord(c) >= 0x3000})
last = ord(wide[-1])
# Glyphs from U+3000 to the highest code the program's texts use, 24 and 72 bytes each.
open(os.path.join(SRC, 'hzk12f_8100N.dat'), 'wb').write(table(SONG12, 12, -1, last))
open(os.path.join(SRC, 'hzk24f.dat'), 'wb').write(table(ZENHEI23, 24, -3, last))

# fonts.h: the standard characters (those of the program's texts) in the /* */ block, then the
# 6x12 glyphs of codes 00H to F5H marked --XXH. No field after the block holds "//": ReadWords
# takes any such field as the start of an Hzk glyph (its Str(Wi) is the local array str(0 To 12)).
russian = 'абвгдеёжзийклмнопрстуфхцчшщъыьэюяАБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ'
lines = ['// Glyph tables read by Common.ReadWords; made by tools/make_data_files.py', '/*']
lines += [''.join(wide[i:i + 40]) for i in range(0, len(wide), 40)]
lines += ['*/', 'const unsigned char Ezk[][12] = {']
for code in range(246):
    c = chr(code) if 0x20 <= code < 0x7F else russian[code - 130] if 130 <= code <= 195 else ''
    g = glyph(FIXED6X12, c, 6, 12, 0) if c else bytes(12)
    lines += ['/*--%02XH*/' % code, ','.join('0x%02X' % b for b in g) + ',']
lines += ['};', '']
open(os.path.join(SRC, 'fonts.h'), 'w', encoding='utf-8', newline='\r\n').write('\n'.join(lines))

# .lang files: one text a line, UTF-16 with BOM as Frm_Translate reads and writes them; the
# input and output function names of the model class that stands for each group of models.
def names(model_file, lang):
    text = open(os.path.join(SRC, model_file), encoding='utf-8-sig').read()
    out = []
    for kind in ('Input', 'Output'):
        body = re.search(r'_%s_%s = New String\(\d*\) \{(.*?)\}' % (kind, lang), text, re.S).group(1)
        out += [s.replace('""', '"') for s in re.findall(r'"((?:[^"\n]|"")*)"', body)]
    return out


groups = [('', 'H', 'HGM8110DC.2.vb', 'HighMultiLang'),
          ('HGM8110ZDClanguageStandard', '_8110ZDC', 'HGM8110ZDC.2.vb', 'HGM8110ZDClanguage'),
          ('HGM815XlanguageStandard', '', 'HGM8151Z.2.vb', 'HGM815Xlanguage'),
          ('HGM815XZDClanguageStandard', '', 'HGM8151Z.2.vb', 'HGM815XZDClanguage'),
          ('HGM8100ZlanguageStandard', 'H', 'HGM8110ZDC.2.vb', 'HGM8100Zlanguage')]
for folder, suffix, model, transdir in groups:
    for name, lang in (('Chinese', 'C'), ('TraditionalChinese', 'TW'), ('English', 'E')):
        body = ''.join(s + '\r\n' for s in names(model, lang))
        for path in [os.path.join(SRC, folder, name + suffix + '.lang')] + \
                    ([os.path.join(SRC, transdir, 'English.lang')] if lang == 'E' else []):
            os.makedirs(os.path.dirname(path), exist_ok=True)
            open(path, 'wb').write(b'\xff\xfe' + body.encode('utf-16-le'))
