/*
 * Builds designer elements. CreateNew makes a fresh wrapper around a new WinForms control styled
 * from a TemplatesForm, and GetCopy clones an existing one through its type's copy constructor.
 * Both mark the configuration dirty and give the result a name from one shared counter.
 * GetPWControlType maps a wrapper instance back to its PwControlType, which drives GetCopy's
 * switch.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
namespace DALVOTO.UI
{
    public class PWControlFactory
    {
        public static PWControl CreateNew(PwControlType type)
        {
            // Any creation counts as an unsaved change to the configuration.
            PWConfig.isDirty = true;
            // The cached templates form is built on first use and reused by later calls.
            if (templates == null)
                templates = new TemplatesForm();

            PWControl control;
            // A styled button is created whatever the type; only the three button cases wrap it.
            Button btn = getStyledButton();
            switch (type)
            {
                case PwControlType.ChangeFormButton:
                    btn.Text = "Change Screen...";
                    control = new PWChangeFormButton(btn);
                    break;
                case PwControlType.ExecuteLogicButton:
                    btn.Text = "Execute Logic...";
                    control = new PWExecuteLogicButton(btn);
                    break;
                case PwControlType.SetToValueButton:
                    btn.Text = "Set Value...";
                    control = new PWSetToValueButton(btn);
                    break;
                case PwControlType.TextBox:
                    var txtbox = new TextBox();
                    txtbox.Width = templates.textBox.Width;
                    txtbox.BackColor = templates.textBox.BackColor;
                    txtbox.ForeColor = templates.textBox.ForeColor;
                    txtbox.Font = templates.textBox.Font;
                    txtbox.Multiline = true;
                    control = new PWTextBox(txtbox);
                    break;
                case PwControlType.Label:
                    var lbl = new Label();
                    control = new PWLabel(lbl);
                    // The label case reads its template from a newly constructed TemplatesForm
                    // rather than the cached one.
                    var labelTemplates = new TemplatesForm();
                    // These setters forward to the Label, so they work only after the wrapper
                    // exists.
                    control.FontSize = "14";
                    control.Height = 20;
                    control.Width = labelTemplates.label.Width;
                    control.FGColor = labelTemplates.label.ForeColor;
                    control.BGColor = labelTemplates.label.BackColor;
                    break;
                case PwControlType.Image:
                    var picBx = new PictureBox();
                    picBx.BorderStyle = BorderStyle.FixedSingle;
                    control = new PWImage(picBx);
                    break;
                case PwControlType.VariableList:
                    var lst = new ListBox();
                    control = new PWVariableList(lst);
                    break;
                case PwControlType.DropDown:
                    var dd = new ComboBox();
                    control = new PWDropDown(dd);
                    break;
                case PwControlType.WebControl:
                    var lbl2 = new Label();
                    lbl2.BorderStyle = BorderStyle.FixedSingle;
                    lbl2.TextAlign = ContentAlignment.MiddleCenter;
                    control = new PWWebControl(lbl2);
                    break;
                default:
                    // Enum values without a case end here, so a new PwControlType needs a case in
                    // both switches and in GetPWControlType.
                    throw (new Exception("Unsupported Type"));
            }

            control.Name = GetNextName(type);

            return control;
        }

        static TemplatesForm templates;
        /// <summary>
        /// Clones Original through its type's copy constructor, gives it a new name and offsets it
        /// so it does not cover the original.
        /// </summary>
        public static PWControl GetCopy(PWControl Original)
        {
            PWConfig.isDirty = true;


            // create the type of control based on the original
            PwControlType type = GetPWControlType(Original);
            PWControl control;
                
            switch (type)
            {
                case PwControlType.ChangeFormButton:
                    control = new PWChangeFormButton((PWChangeFormButton)Original);
                    break;
                case PwControlType.ExecuteLogicButton:
                    control = new PWExecuteLogicButton((PWExecuteLogicButton)Original);
                    break;
                case PwControlType.SetToValueButton:
                    control = new PWSetToValueButton((PWSetToValueButton)Original);
                    break;
                case PwControlType.TextBox:
                    control = new PWTextBox((PWTextBox)Original);
                    break;
                case PwControlType.Label:
                    control = new PWLabel((PWLabel)Original);
                    break;
                case PwControlType.Image:
                    control = new PWImage((PWImage)Original);
                    break;
                case PwControlType.VariableList:
                    control = new PWVariableList((PWVariableList)Original);
                    break;
                case PwControlType.DropDown:
                    control = new PWDropDown((PWDropDown)Original);
                    break;
                case PwControlType.WebControl:
                    control = new PWWebControl((PWWebControl)Original);
                    break;
                default:
                    throw (new Exception("Unsupported Type"));
            }
            control.Name = GetNextName(type);
            // Shifts the copy 5 pixels right and down, e.g. an original at (10, 20) gives a copy
            // at (15, 25).
            control.control.Location = new Point(Original.control.Location.X + 5, 
            Original.control.Location.Y + 5);

            return control;
        }

        /// <summary>
        /// Checks the concrete wrapper types one by one; null or any other object throws.
        /// </summary>
        public static PwControlType GetPWControlType(object pwCtrl)
        {
            if (pwCtrl is PWChangeFormButton) return  PwControlType.ChangeFormButton;
            if (pwCtrl is PWExecuteLogicButton) return  PwControlType.ExecuteLogicButton;
            if (pwCtrl is PWSetToValueButton) return  PwControlType.SetToValueButton; 
            if (pwCtrl is PWTextBox) return  PwControlType.TextBox; 
            if (pwCtrl is PWLabel) return  PwControlType.Label; 
            if (pwCtrl is PWImage) return  PwControlType.Image; 
            if (pwCtrl is PWVariableList) return  PwControlType.VariableList; 
            if (pwCtrl is PWDropDown) return  PwControlType.DropDown; 
            if (pwCtrl is PWWebControl) return PwControlType.WebControl;
            throw(new Exception("PW control type is unknown"));
        }



        /// <summary>
        /// Builds a new TemplatesForm on every call and copies its button template's font, size and
        /// colours.
        /// </summary>
        public static Button getStyledButton() {
            Button button = new Button();
            var templates = new TemplatesForm();
            button.Font = templates.button.Font;
            button.Height = templates.button.Height;
            button.Width = templates.button.Width;
            button.ForeColor = templates.button.ForeColor;
            button.BackColor = templates.button.BackColor;
            return button;
        }
        /// <summary>
        /// One counter for all types, e.g. Label1 followed by TextBox2; it starts at 1 for each
        /// run, and PWForm.addControl renames any name that is already taken.
        /// </summary>
        private static decimal _nextCtrlNumber = 1;
        private static string GetNextName(PwControlType type)
        { 
            return type.ToString() + _nextCtrlNumber++;
        }
    }
}
