/*
 * Wraps a button that runs a logic chart, with grid properties for the chart, the value sent to
 * the device (a constant or a variable), the security level, the hide variable and a background
 * image. New buttons default to font size "14", a constant device value and DeviceValue "1". The
 * nested PWFileNameEditor opens a file dialog for the image path and is also used by
 * PWChangeFormButton. Image loading and scaling work the same way as in PWChangeFormButton.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Drawing;
using System.Drawing.Design;
using System.IO;

namespace DALVOTO.UI {
  public class PWExecuteLogicButton: PWButton {
    /// <summary>
    /// Defaults mean a new button sends the constant "1" until it is changed.
    /// </summary>
    public PWExecuteLogicButton(Control newBtn): base(newBtn)
    {
        FontSize = "14";
        IsConstant = true;
        DeviceValue = "1";
    }

    /* special copy constructor */
    public PWExecuteLogicButton(PWExecuteLogicButton Original)
    {
        control = PWControlFactory.getStyledButton();
        Copy(Original);
        Variable = Original.Variable;
        Value = Original.Value;
        SecurityLevel = Original.SecurityLevel;
        HideVariable = Original.HideVariable;
        LogicChart = Original.LogicChart;
        IsConstant = Original.IsConstant;
        DeviceDataType = Original.DeviceDataType;
        DeviceValue = Original.DeviceValue;
        Variable = Original.Variable;
        Variable = Original.Variable;
    }

    [TypeConverter(typeof(PWLogicChartPropertyEditor))]
    [Category("Plant Watch")]
    [Description("The Logic Chart to execute")]
    public string LogicChart { get; set; }

    [Category("Plant Watch")]
    [DisplayName("Device value is constant")]
    [Description("Use Constant(true) or Variable(false)")]
    public bool IsConstant { get; set; }

    [Category("Plant Watch")]
    [Browsable(false)]
    [Description("Type of data to expect from the device")]
    public string DeviceDataType { get; set; }

    [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
    [Category("Plant Watch")]
    [Description("Send the contents of this variable to the device")]
    public string Variable { get; set; }

    [Category("Plant Watch")]
    [Browsable(false)]
    [Description("Send this constant to the device (only applicable if variable is not set)")]
    public string Value { get; set; }

    [Category("Plant Watch")]
    [DisplayName("Constant value")]
    [Description("TODO")]
    public string DeviceValue { get; set; }

    [TypeConverter(typeof(PWSecurityLevelPropertyEditor))]
    [Category("Security Level")]
    [Description("Security Level needed to change the value")]
    public string SecurityLevel { get; set; }

    [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
    [Category("Visual")]
    [Description("Variable that will Hide the Animation")]
    public string HideVariable { get; set; }

    string _fixedImagePath;

   [Editor(typeof(PWFileNameEditor),typeof(UITypeEditor))]
    [Category("Visual")]
    [Description("Background Image File Path")]
    [DisplayName("BackGround Image")]
    public string BackgroundImageFile {
      get { return _fixedImagePath; }
      // Scales to fit while keeping the aspect ratio, e.g. a 100x200 image (a = 0.5) on a 118x28
      // button gives 14x28; the path is kept even when no file was found.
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
          _fixedImagePath = value;
        } catch (Exception ex) {
          // A missing or unreadable file only logs, so the button keeps its text and the old path
          // remains.
          Console.WriteLine("Ignored missing image file {0} [{1}]", value, ex.Message);
        }
      }
    }

    /// <summary>
    /// Search order: the exact path, then the path plus ".bmp", then imageLocation plus "\\" plus
    /// the value plus ".bmp"; null if none exists.
    /// </summary>
    public static Image LoadImageFromFile(string value) {
        if (File.Exists(value))
            return Image.FromFile(value);
        else if (File.Exists(value + ".bmp"))
            return Image.FromFile(value + ".bmp");
        else if (File.Exists(PWConfig.imageLocation + "\\" + value + ".bmp"))
            return Image.FromFile(PWConfig.imageLocation + "\\" + value + ".bmp");

        return null;
    }

    /// <summary>
    /// A property-grid editor that shows a "..." button opening a file dialog for JPEG or BMP
    /// files.
    /// </summary>
    public class PWFileNameEditor : UITypeEditor
    {
        public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
        {
            // With no instance being edited the default style applies, so no dialog is offered.
            if (context.Instance == null)
                return base.GetEditStyle(context);

            return UITypeEditorEditStyle.Modal;
        }

        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            if (context.Instance == null)
                return value;

            provider.GetService(typeof(IWindowsFormsEditorService));

            using (OpenFileDialog openFile = new OpenFileDialog())
            {
                openFile.Filter = "Jpeg Files (*.jpg)|*.jpg|Bitmap Files (*.bmp)|*.bmp";
                openFile.CheckFileExists = true;

                string file = (string)value;
                // A path that no longer exists is dropped so the dialog does not preselect it.
                if (!File.Exists(file)) file = null;

                openFile.FileName = file;

                // Cancelling returns the starting path, which is null if that file did not exist,
                // so cancelling can clear the property.
                if (openFile.ShowDialog() == DialogResult.OK)
                {
                    file = openFile.FileName;
                }

                return file;
            }
        }
    }
  }
}
