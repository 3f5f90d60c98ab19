/*
 * Reads a screen defaults file as sixteen lines in fixed order: width, height, the full-screen
 * setting, four colors, then name, size and bold flag for three fonts. Only the three resolution
 * values are copied into static PWConfig fields.
 */
using System;

namespace DALVOTO.IO
{
    internal class PWV5ScreenDefaultsReader : PWV5AbstractReader
    {
        public override void ReadConfig(string fileName, PWConfig pwConfig)
        {
            string tmpString = "";
            Int32 x;

            OpenFile(fileName);
            PWV5ScreenDefaults screen = new PWV5ScreenDefaults();

            // ResolutionWidth
            tmpString = ReadText();

            // Parsing and reformatting normalizes the number, so "0800" is stored as "800".
            // Non-numeric text throws FormatException, and a null line becomes "0".
            x = Convert.ToInt32(tmpString);
            screen.ResolutionWidth = x.ToString();

            // ResolutionHeight
            tmpString = ReadText();

            x = Convert.ToInt32(tmpString);
            screen.ResolutionHeight = x.ToString();

            // FullScreenResolution
            tmpString = ReadText();
            screen.FullScreenResolution = tmpString;

            PWConfig.screenResolutionWidth = screen.ResolutionWidth;
            PWConfig.screenResolutionHeight = screen.ResolutionHeight;
            PWConfig.FullScreenResolution = screen.FullScreenResolution;




            // These thirteen lines land only on the local screen object, which goes out of scope
            // when the method returns.
            screen.MainFormFGColor = ReadText();
            screen.MainFormBGColor = ReadText();
            screen.MainFormButtonFGColor = ReadText();
            screen.MainFormButtonBGColor = ReadText();
            screen.SmallFontName = ReadText();
            screen.SmallFontSize = ReadText();
            screen.SmallFontBold = ReadText();
            screen.MediumFontName = ReadText();
            screen.MediumFontSize = ReadText();
            screen.MediumFontBold = ReadText();
            screen.LargeFontName = ReadText();
            screen.LargeFontSize = ReadText();
            screen.LargeFontBold = ReadText();
        }

        private void checkIndex()
        {
            string s = ReadText();
            if (s.StartsWith("index = ")) return;
            System.Console.WriteLine("expected index missed {0} at line {1}", s, Line);
        }

        private void skip(int skipCount)
        {
            for (int i = 0; i < skipCount; i++) ReadText();
        }

    }
}
