/*
 * Wraps a PictureBox as a screen element that shows a fixed image file and also holds ImageMap, a
 * fixed-size set of key-to-file pairs. The constructors build NumImages map slots. The copy
 * constructor gives the clone its own PictureBox, deep-copies each slot, and then replays the
 * properties through their setters, so image loading and border styling run again on the new
 * control. FixedImage resolves a path through LoadImageFromFile, which tries up to three file
 * locations. Switching IsConstant off clears the fixed image.
 */
using System;
using System.Windows.Forms;
using System.IO;
using System.ComponentModel;
using System.Xml.Serialization;

namespace DALVOTO.UI
{
    public class PWImage : PWControl
    {
        /// <summary>
        /// Number of ImageMap slots; both constructors allocate exactly this many, so after
        /// construction the map always has eight entries.
        /// </summary>
        public const int NumImages = 8;

        private string _fixedImagePath;
        private string _variable;
        private Boolean _isConstant = true;

        public PWImage(PictureBox newControl) :
            base(newControl)
        {
            ImageMap = new PWVariableImageMap[NumImages];
            for (int i = 0; i < NumImages; i++)
            {
                ImageMap[i] = new PWVariableImageMap();
            }
        }

        public PWImage(PWImage Original):
        base()
        {
            // A fresh PictureBox is created before Copy so the clone never shares the original's
            // control; the border stays visible until FixedImage decides otherwise.
            PictureBox pb = new PictureBox();
            pb.BorderStyle = BorderStyle.FixedSingle;
            control = pb;
            Copy(Original);
            ImageMap = new PWVariableImageMap[NumImages];
            for (int i = 0; i < NumImages; i++)
            {
                // Each slot is copied through its copy constructor, so editing the clone's keys or
                // files leaves the original untouched; Original.ImageMap must hold at least
                // NumImages non-null entries.
                ImageMap[i] = new PWVariableImageMap(Original.ImageMap[i]);
            }
            Variable = Original.Variable;
            // FixedImage is set before IsConstant, so for a non-constant original the IsConstant
            // setter then resets the clone's FixedImage to an empty path.
            FixedImage   = Original.FixedImage;
            IsConstant   = Original.IsConstant;
            OnlyUpdateOnNameChange = Original.OnlyUpdateOnNameChange;
        }

        [Editor(typeof(PWImageFileListPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
        [Category("Plant Watch")]
        [Description("Mapping of Variable values to Images")]
        public PWVariableImageMap[] ImageMap {
            get; set;
        }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Plant Watch")]
        [Description("Name of the relevant variable Chart")]
        public string Variable {
            get { return _variable;}
            set {
                _variable = value;
                // This cast requires control to be a PictureBox; any other control type makes it
                // throw.
                PictureBox p = (PictureBox)control;
                p.BorderStyle = BorderStyle.FixedSingle;}
        }

        [Editor(typeof(PWExecuteLogicButton.PWFileNameEditor), typeof(System.Drawing.Design.UITypeEditor))]
        [Category("Plant Watch")]
        [Description("Path to image to be displayed")]
        public string FixedImage {
            get
            { return _fixedImagePath; }
            set
            {
                PictureBox p = (PictureBox) control;
                try
                {
                    // When no file is found the image becomes null, and the box gets a border and
                    // a Firebrick fill as a visible marker. If loading throws, the catch leaves
                    // both the shown image and the stored path unchanged.
                    p.Image = LoadImageFromFile(value);
                    if (p.Image == null)
                    {
                        p.BorderStyle = BorderStyle.FixedSingle;
                        p.BackColor = System.Drawing.Color.Firebrick;
                    }
                    else
                    {
                        p.BorderStyle = BorderStyle.None;
                    }
                    _fixedImagePath = value;
                }catch(Exception err)
                {
                    Console.WriteLine("Ignored missing image file {0} [{1}]", value, err.Message);
                }
            }
        }

        [Category("Plant Watch"),
        Description("Use a constant image")]
        public Boolean IsConstant {
            get { return _isConstant;}
            set
            {
                // Switching off pushes an empty path through the FixedImage setter, so the loaded
                // fixed image is replaced before the flag changes.
                if (!value)
                {
                    FixedImage = "";
                }
                _isConstant = value;
            }
        }

       
       [Category("Plant Watch")]
       [Description("Only Update on Name Change")]
        public bool OnlyUpdateOnNameChange
        {
            get; set;
        }

        public class PWVariableImageMap
        {
            public PWVariableImageMap()
            {

            }
            public PWVariableImageMap(PWVariableImageMap Original)
            {
                Key = Original.Key;
                TargetFile = Original.TargetFile;
            }
            public string Key {get;set;}
            
            public string TargetFile {get; set;}

            public override string ToString()
            {
                return Key+"->"+TargetFile;
            }

}
        /// <summary>
        /// Tries the path as given, then with .bmp appended, then as a .bmp under
        /// PWConfig.imageLocation; for pump that means pump, then pump.bmp, then
        /// imageLocation\pump.bmp. Returns null when none of these exists, and errors from
        /// Image.FromFile propagate to the caller.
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
