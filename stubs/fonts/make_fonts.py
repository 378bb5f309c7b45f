#!/usr/bin/python3
"""Placeholder fonts for TN Braille Editor.

The program loads six font families by name (QUABETO-Prop, -Mono, -Braille, -Pseudo,
-Braille0, -Pseudo0), installed or as .ttf files beside TNEditor.exe. The real fonts can't
be had, so this writes stand-ins into the folder given: free DejaVu fonts from Debian
(fonts-dejavu-core) with the family renamed, as their licence asks of a changed font.
DejaVu Sans, which has Lao, stands in for Prop and Mono; DejaVu Sans Mono for the braille
and pseudo fonts.
Mono's GDI+ measures a font only when fontconfig knows it, so this also writes fonts.conf:
the system's font setup plus this folder. The start command names it in FONTCONFIG_FILE, and
the fonts then count as installed.
fonts.conf also maps Microsoft Sans Serif, Windows' dialog font that the forms are scaled from
(AutoScaleDimensions 6x13), to Liberation Sans (fonts-liberation), which has Arial's metrics.
Otherwise fontconfig answers it with DejaVu Sans, which measures larger, and Mono scales every
control up while the forms keep their size: the editor then ends under the F1-F10 bar.
Usage: make_fonts.py OUTPUT_DIR
"""
import os
import sys

from fontTools.ttLib import TTFont

DEJAVU = "/usr/share/fonts/truetype/dejavu/"
SOURCES = {
    "QUABETO-Prop": "DejaVuSans.ttf",
    "QUABETO-Mono": "DejaVuSans.ttf",
    "QUABETO-Braille": "DejaVuSansMono.ttf",
    "QUABETO-Pseudo": "DejaVuSansMono.ttf",
    "QUABETO-Braille0": "DejaVuSansMono.ttf",
    "QUABETO-Pseudo0": "DejaVuSansMono.ttf",
}


def main(out_dir):
    for family, source in SOURCES.items():
        font = TTFont(os.path.join(DEJAVU, source))
        names = font["name"]
        # 1 family, 3 unique id, 4 full name, 6 PostScript name, 16/17 typographic family/style
        for record in list(names.names):
            if record.nameID in (16, 17):
                names.removeNames(nameID=record.nameID)
        for name_id, value in ((1, family), (2, "Regular"), (3, family), (4, family), (6, family)):
            names.setName(value, name_id, 3, 1, 0x409)
            names.setName(value, name_id, 1, 0, 0)
        font.save(os.path.join(out_dir, family + ".ttf"))
    with open(os.path.join(out_dir, "fonts.conf"), "w") as conf:
        conf.write('<?xml version="1.0"?>\n<!DOCTYPE fontconfig SYSTEM "fonts.dtd">\n<fontconfig>\n'
                   '  <include ignore_missing="yes">/etc/fonts/fonts.conf</include>\n'
                   '  <dir>%s</dir>\n'
                   '  <alias binding="same"><family>Microsoft Sans Serif</family>'
                   '<prefer><family>Liberation Sans</family></prefer></alias>\n'
                   '</fontconfig>\n' % os.path.abspath(out_dir))


if __name__ == "__main__":
    main(sys.argv[1])
