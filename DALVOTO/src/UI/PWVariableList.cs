/*
 * Wraps a ListBox bound to an array variable, with ArrayLength recording the array's length and
 * OutputVariable naming a separate variable. It also carries a security level needed to change the
 * value and a variable that hides it. The copy constructor creates a fresh ListBox and copies each
 * of these settings after Copy.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;

namespace DALVOTO.UI
{
    public class PWVariableList : PWControl
    {
        public PWVariableList(Control newControl) :
            base(newControl)
        {
            // New lists start with an array length of 1 and a font size of 14.
            ArrayLength = 1;
            FontSize = "14";
        }

        public PWVariableList(PWVariableList Original)
        {
            control = new System.Windows.Forms.ListBox();
            Copy(Original);
            Variable = Original.Variable;
            ArrayLength = Original.ArrayLength;
            OutputVariable = Original.OutputVariable;
            SecurityLevel = Original.SecurityLevel;
            HideVariable = Original.HideVariable;

        }

        /// <summary>
        /// This property's converter is PWVariableOnlyArrayPropertyEditor, while OutputVariable
        /// uses PWVariableNotArrayPropertyEditor.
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






    }

}
