/*
 * Wraps a Label as a screen element bound to a main variable, with separate variables for its
 * foreground colour, its background colour and hiding it. ConstantValue marks whether the text is
 * used as a constant or as a variable name. The copy constructor builds a new Label and copies
 * each variable setting after Copy.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

namespace DALVOTO.UI
{
    public class PWLabel : PWControl
    {
        public PWLabel(Control newControl) :
            base(newControl)
        {}

        public PWLabel(PWLabel Original)
        {
            // The clone gets its own new Label with AutoSize off and no anchoring, so its size
            // neither follows its text nor its parent's resizing.
            control = new System.Windows.Forms.Label();
            control.AutoSize = false;
            control.Anchor = AnchorStyles.None;
            Copy(Original);
            Variable = Original.Variable;
            FGColorVariable = Original.FGColorVariable;
            BGColorVariable = Original.BGColorVariable;
            HideVariable = Original.HideVariable;
            ConstantValue = Original.ConstantValue;
            
        }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Plant Watch")]
        [Description("Name of the relevant variable Chart")]
        public string Variable { get; set; }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Visual")]
        [Description("Variable that will control the FG Color")]
        public string FGColorVariable { get; set; }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Visual")]
        [Description("Variable that will control the BG Color")]
        public string BGColorVariable { get; set; }

        [TypeConverter(typeof(PWVariableNotArrayPropertyEditor))]
        [Category("Visual")]
        [Description("Variable that will Hide the Animation")]
        public string HideVariable { get; set; }

        [Category("Plant Watch")]
        [Description("Use the text as constant or variable name")]
        public Boolean ConstantValue { get; set; }



        [Category("Visual")]
        [Description("Alignment for Text")]
        public HorizontalAlignment TextAlign { get; set; }


    }
}
