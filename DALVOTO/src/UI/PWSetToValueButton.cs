/*
 * A button configured with a variable and a Value to send to it, a security level, and a variable
 * that hides it. Its background image is found with the same three-step lookup PWImage uses, then
 * resized to fit inside the button while keeping its aspect ratio. The copy constructor takes a
 * fresh styled button from PWControlFactory and copies the variable, value, security and hide
 * settings.
 */
using System;
using System.Drawing.Design;
using System.Windows.Forms;
using System.ComponentModel;
using System.Xml.Serialization;
using System.IO;

namespace DALVOTO.UI
{
    class PWSetToValueButton : PWButton
    {
        private string _fixedImagePath;

        public PWSetToValueButton(Control newBtn) :
            base(newBtn)
        {
            // New buttons default to a font size of 14, stored as text.
            FontSize = "14";
        }

        public PWSetToValueButton(PWSetToValueButton Original)
        {
            // The clone gets its own styled button rather than sharing the original's control.
            control = PWControlFactory.getStyledButton();
            Copy(Original);
            Variable = Original.Variable;
            Value    = Original.Value;
            SecurityLevel = Original.SecurityLevel;
            HideVariable = Original.HideVariable;
  
        }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Plant Watch")]
        [Description("Name of the variable to associate this control to")]
        public string Variable { get; set; }

        [Category("Plant Watch")]
        [Description("Value to Send")]
        public string Value { get; set; }

        [TypeConverter(typeof(PWSecurityLevelPropertyEditor))]
        [Category("Security Level")]
        [Description("Security Level needed to change the value")]
        public string SecurityLevel { get; set; }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Visual")]
        [Description("Variable that will Hide the Animation")]
        public string HideVariable { get; set; }

        [Editor(typeof(PWExecuteLogicButton.PWFileNameEditor), typeof(System.Drawing.Design.UITypeEditor))]
        [Category("Visual")]
        [Description("Background Image File Path")]
        [DisplayName("BackGround Image")]
        public string BackgroundImageFile
        {
            get
            { return _fixedImagePath; }
            set
            {
                Button p = (Button)control;
                try
                {
                    // A missing file sets Image to null, clearing any earlier image, and the path
                    // is still stored below.
                    p.Image = LoadImageFromFile(value);
                    if (p.Image == null)
                    {
                    }
                    else
                    {
                        System.Drawing.Image image;
                        // The image is scaled to the largest size that fits the button at its
                        // current size. For example, a 200x100 image (ratio 2.0) on a 150x60
                        // button fits by height as 120x60. On a 100x60 button, 120 exceeds 100, so
                        // it fits by width as 100x50.
                        double ImageAspectRatio = ((double)p.Image.Width/(double)p.Image.Height);
                        if (((int)(p.Height * ImageAspectRatio)) <= p.Width)
                        {
                           image = new System.Drawing.Bitmap(p.Image, (int)(p.Height * ImageAspectRatio), p.Height);
                        }
                        else
                        {
                           image = new System.Drawing.Bitmap(p.Image, p.Width, (int)(p.Width / ImageAspectRatio));
                        }

                        p.Image = image;
                        p.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter;
                    }
                    _fixedImagePath = value;
                }
                catch (Exception err)
                {
                    Console.WriteLine("Ignored missing image file {0} [{1}]", value, err.Message);
                }
            }
        }

        /// <summary>
        /// Uses the same lookup order as PWImage.LoadImageFromFile: the path itself, the path plus
        /// .bmp, then that .bmp under PWConfig.imageLocation. Returns null if none of these exists.
        /// </summary>
        public static System.Drawing.Image LoadImageFromFile(string value)
        {
            if (File.Exists(value))
            {
                return System.Drawing.Image.FromFile(value);
            }
            else if (File.Exists(value + ".bmp"))
            {
                return System.Drawing.Image.FromFile(value + ".bmp");
            }
            else if (File.Exists(PWConfig.imageLocation + "\\" + value + ".bmp"))
            {
                return System.Drawing.Image.FromFile(PWConfig.imageLocation + "\\" + value + ".bmp");
            }
            else
                return null;
        }
    }
}
