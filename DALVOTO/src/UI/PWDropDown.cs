/*
 * Wraps a ComboBox bound to an array variable, with grid properties for the array length, the
 * output variable, the security level and the hide and reset variables. New drop-downs start with
 * array length 1 and font size "14". The copy constructor builds a new ComboBox and copies the
 * base visual state and the Plant Watch settings from the original.
 */
using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;

namespace DALVOTO.UI {
  public class PWDropDown: PWControl {
    public PWDropDown(Control newControl): base(newControl)
    {
        ArrayLength = 1;
        FontSize = "14";
    }

    /* special copy constructor */
    public PWDropDown(PWDropDown Original)
    {
        // The control must exist before Copy, because Copy's setters write to it.
        control = new ComboBox();
        Copy(Original);
        Variable = Original.Variable;
        ArrayLength = Original.ArrayLength;
        OutputVariable = Original.OutputVariable;
        SecurityLevel = Original.SecurityLevel;
        HideVariable = Original.HideVariable;
    }

    /// <summary>
    /// The editor limits the choices to array variables, while OutputVariable's editor allows only
    /// non-array ones.
    /// </summary>
    [TypeConverter(typeof(PWVariableOnlyArrayPropertyEditor))]
    [Category("Plant Watch")]
    [Description("Name of the variable to associate this control to")]
    [DisplayName("Variable")]
    public string Variable { get; set; }
    [Category("Plant Watch")]
    [Description("Length of the Array")]
    [DisplayName("Array Length")]
    public int ArrayLength { get; set; }
    [Category("Plant Watch")]
    [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
    [Description("Name of the output variable")]
    [DisplayName("Output Variable")]
    public string OutputVariable { get; set; }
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
    [Description("Variable that will Reset the Animation")]
    public string ResetVariable { get; set; }
  }
}
