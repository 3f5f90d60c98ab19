/*
 * Wraps a TextBox bound to a variable, with a security level needed to change the value, a
 * variable that hides it, and UseKeypadVariable. The copy constructor builds a new TextBox from
 * the original's width, height, colours and font, then runs Copy and copies the four variable
 * settings.
 */
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;

namespace DALVOTO.UI
{
    public class PWTextBox : PWControl
    {
        public PWTextBox(Control newControl) :
            base(newControl)
        {}

        public PWTextBox(PWTextBox Original)
        {
            TextBox addedTextBox = new TextBox();
            
            // The size, colours and font are read from Original.control, so the original must
            // already have a control.
            addedTextBox.Width = Original.control.Width;
            addedTextBox.Height = Original.control.Height;
            addedTextBox.BackColor = Original.control.BackColor;
            addedTextBox.ForeColor = Original.control.ForeColor;
            addedTextBox.Font = Original.control.Font;
            // Multiline lets the copied Height take effect; a single-line TextBox sets its own
            // height from its font.
            addedTextBox.Multiline = true;
            control = addedTextBox;
            Copy(Original);
            Variable = Original.Variable;
            SecurityLevel = Original.SecurityLevel;
            UseKeypadVariable = Original.UseKeypadVariable;
            HideVariable = Original.HideVariable;
        }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Plant Watch")]
        [Description("Name of the variable to associate this control to")]
        public string Variable { get; set; }

        [TypeConverter(typeof(PWSecurityLevelPropertyEditor))]
        [Category("Security Level")]
        [Description("Security Level needed to change the value")]
        public string SecurityLevel { get; set; }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Visual")]
        [Description("Variable that will Hide the Animation")]
        public string HideVariable { get; set; }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Visual")]
        [Description("Variable that will Hide the Animation")]
        public string UseKeypadVariable { get; set; }
    }
}
