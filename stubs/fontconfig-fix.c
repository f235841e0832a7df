/* Workaround for Debian's libgdiplus (pango backend), not part of the program: a font from a
 * PrivateFontCollection can be drawn but not measured, because each private collection gets an
 * empty fontconfig configuration. Preloaded by mono-env.sh, this makes private collections look
 * fonts up in the system's fontconfig set, where the same family (DejaVu Sans Mono, the stand-in
 * for the ProFontWindows resource) is installed. */
void pango_fc_font_map_set_config(void *fcfontmap, void *fcconfig) {
    (void)fcfontmap;
    (void)fcconfig;
}
