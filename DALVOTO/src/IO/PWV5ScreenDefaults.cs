/*
 * Plain property bag for screen-level defaults: the resolution, main form and button colors, and
 * small, medium and large font settings. Every value, including sizes and bold flags, is held as
 * text.
 */
namespace DALVOTO.IO
{
    public class PWV5ScreenDefaults
    {
        public string ResolutionWidth { get; set; }
        public string ResolutionHeight { get; set; }
        public string FullScreenResolution { get; set; }

        public string MainFormFGColor { get; set; }
        public string MainFormBGColor { get; set; }
        public string MainFormButtonFGColor { get; set; }
        public string MainFormButtonBGColor { get; set; }
        public string SmallFontName { get; set; }
        public string SmallFontSize { get; set; }
        public string SmallFontBold { get; set; }
        public string MediumFontName { get; set; }
        public string MediumFontSize { get; set; }
        public string MediumFontBold { get; set; }
        public string LargeFontName { get; set; }
        public string LargeFontSize { get; set; }
        public string LargeFontBold { get; set; }
    }
}
