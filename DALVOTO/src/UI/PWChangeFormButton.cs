/*
 * Wraps a button that switches to another screen, with designer-grid properties for the target
 * screen, security level and hide variable. The factory creates it around a styled button and
 * gives it font size "14"; copying goes through the copy constructor, which builds a fresh styled
 * button. Setting BackgroundImageFile loads the image from disk and scales it to fit inside the
 * button's current size, so the button should already have its final size when the path is set.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Design;
using System.IO;

namespace DALVOTO.UI {
  public class PWChangeFormButton: PWButton {
    public PWChangeFormButton(Control newBtn): base(newBtn)
    {
        FontSize = "14";
    }

    /* special copy constructor */
    public PWChangeFormButton(PWChangeFormButton Original)
    {
        // The parameterless base constructor leaves control null, so the new button must be
        // assigned before Copy, whose setters all forward to control.
        control = PWControlFactory.getStyledButton();
        Copy(Original);
        ScreenName = Original.ScreenName;
        SecurityLevel = Original.SecurityLevel;
        HideVariable = Original.HideVariable;
    }

    [TypeConverter(typeof(PWFormPropertyEditor))]
    [Category("Plant Watch")]
    [Description("The screen to change to")]
    public string ScreenName { get { return screenName; } set { screenName = value; } }

    [TypeConverter(typeof(PWSecurityLevelPropertyEditor))]
    [Category("Security Level")]
    [Description("Security Level needed to change the value")]
    public string SecurityLevel { get; set; }

    [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
    [Category("Visual")]
    [Description("Variable that will Hide the Animation")]
    public string HideVariable { get; set; }

    string _fixedImagePath;
    private string screenName;

    [Editor(typeof(PWExecuteLogicButton.PWFileNameEditor),typeof(UITypeEditor))]
    [Category("Visual")]
    [Description("Background Image File Path")]
    [DisplayName("BackGround Image")]
    public string BackgroundImageFile {
      get { return _fixedImagePath; }
      // Scales the image to fit the button while keeping its aspect ratio, e.g. a 200x100 image (a
      // = 2) on a 118x28 button: 28*2 = 56 <= 118, so it becomes 56x28; on a 40-wide button 56 >
      // 40, so it becomes 40x20.
      set {
        Button c = (Button) control;
        try {
          c.Image = LoadImageFromFile(value);
          if (c.Image != null) {
            Image i;
            double a = (double)c.Image.Width / (double)c.Image.Height;
            if ((int)(c.Height * a) > c.Width) {
              i = new Bitmap(c.Image, c.Width, (int)(c.Width / a));
            } else {
              i = new Bitmap(c.Image,  (int)(c.Height * a), c.Height);
            }
            c.Image = i;
            c.ImageAlign = ContentAlignment.MiddleCenter;
          }
          // The path is stored even when no file was found (image null); it is not stored if
          // loading or scaling throws.
          _fixedImagePath = value;
        } catch (Exception ex) {
          Console.WriteLine("Ignored missing image file {0} [{1}]", value, ex.Message);
        }
      }
    }

    /// <summary>
    /// Tries the path as given, then with ".bmp" added, then under PWConfig.imageLocation with
    /// ".bmp"; returns null if none exists.
    /// </summary>
    public static Image LoadImageFromFile(string value) {
      if (File.Exists(value))
        return Image.FromFile(value);
      else if (File.Exists( value + ".bmp"))
        return Image.FromFile(value + ".bmp");
      else if (File.Exists(PWConfig.imageLocation + "\\" + value + ".bmp"))
        return Image.FromFile(PWConfig.imageLocation + "\\" + value + ".bmp");

      return null;
    }
  }
}
