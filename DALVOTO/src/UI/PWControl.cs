/*
 * Serializable base for every designer element: it wraps one WinForms control and exposes its
 * position, size, colours, font size, text and name as property-grid properties that read and
 * write the wrapped control directly. Derived types add their own settings and copy constructors,
 * which assign a new control and then call Copy.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DALVOTO.UI {
  [Serializable]
  public abstract class PWControl {

    /// <summary>
    /// Every property below forwards to this control, so it must be set before any of them is used.
    /// </summary>
    public Control control;

    public PWControl(Control newControl) {
      control = newControl;
    }

    public PWControl() { }

    /// <summary>
    /// Copies shared visual state and puts the new control in the same parent container as the
    /// original.
    /// </summary>
    public void Copy(PWControl Original) {
        Top = Original.Top;
        Left = Original.Left;
        Width = Original.Width;
        Height = Original.Height;
        FGColor = Original.FGColor;
        BGColor = Original.BGColor;
        // An empty font size on the original leaves this control's own font unchanged.
        if (!String.IsNullOrEmpty(Original._fontSize))
        FontSize = Original._fontSize;
        Text = Original.Text;
        control.Parent = Original.control.Parent;
    }

    [Category("Position and Size")]
    [Description("Top of control")]
    public int Top { get { return control.Top; } set { control.Top = value; } }

    [Category("Position and Size")]
    [Description("Left Hand side of control")]
    public int Left { get { return control.Left; } set { control.Left = value; } }

    [Category("Position and Size")]
    [Description("Width of control")]
    public int Width { get { return control.Width; } set { control.Width = value; } }

    [Category("Position and Size")]
    [Description("Height of control")]
    public int Height { get { return control.Height; } set { control.Height = value; } }

    [Category("Visual")]
    [Description("Foreground Color")]
    public Color FGColor { get { return control.ForeColor; } set { control.ForeColor = value; } }

    [Category("Visual")]
    [Description("Backround Color")]
    public Color BGColor { get { return control.BackColor; } set { control.BackColor = value; } }

   public string _fontSize;
    [TypeConverter(typeof(PWFontPropertyEditor))]
    [Category("Visual")]
    [Description("Font Size")]
    public string FontSize {
        get { return _fontSize; }
        // Stores the raw string but applies the mapped font; an unknown size such as "13" keeps
        // "13" here while the control shows the 14-point font.
        set { _fontSize = value; control.Font = PWFontPropertyEditor.getFontFor(value); }
    }

    [Category("Visual")]
    [Description("Text for the Button")]
    public string Text { get { return control.Text; } set { control.Text = value; } }

        [Category("Structural")]
        [Description("Name of control")]
        public string Name { get { return control.Name; } set { control.Name = value; } }

        public string _dataType;
    public string pwType;
  }
}
