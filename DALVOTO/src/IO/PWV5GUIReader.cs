/*
 * Builds screen definitions from a line-oriented text file. It opens the file, stores the startup
 * screen name in a static field of MainForm, then reads a counted list of screens. Each screen's
 * fields and control blocks are read strictly in file order through the base reader's ReadText,
 * ReadInt, ReadColor and CheckMarker, so each helper relies on the one before it having consumed
 * exactly its own lines. Each control wraps a new Windows Forms control, takes its settings from
 * the following fields and is added to its PWForm, and each finished form goes to
 * PWConfig.AddForm.
 */
using System;
using DALVOTO.UI;
using System.Windows.Forms;
using System.Drawing;

namespace DALVOTO.IO 
{
    class PWV5GUIReader : PWV5AbstractReader
    {

        /// <summary>
        /// Fills pwConfig with one PWForm per screen record; an exception from the mandatory blocks
        /// or from an unrecognized button kind leaves the loop and propagates to the caller, so
        /// forms added before it stay in pwConfig.
        /// </summary>
        public override void ReadConfig(string fileName, PWConfig pwConfig)
        {
            OpenFile(fileName);
            // The startup screen name is the first field of the file, read before the screen
            // marker is checked.
            MainForm.strGUI_StartupScreen = ReadText();
            CheckMarker("Screens, count is next line");
            // A count of zero skips the loop and adds no forms.
            int formct = ReadInt();
            for (int i = 0; i < formct; i++)
            {
                PWForm form = new PWForm();
                form.Name = ReadText();
                form.Description = ReadText();
                form.BackgroundColor = ReadText();
                // The button, label, input and image blocks are mandatory and must appear in this
                // order; none of them is wrapped in a try, so a missing marker here aborts the
                // load.
                ReadButtons(form);
                ReadLabels(form);
                ReadTextBoxes(form);
                ReadImages(form);
                try
                {
                    // A missing marker leaves its line unread, so each block is tried in file order
                    // on the same line.
                    ReadListBoxes(form);
                }
                catch (Exception)
                {
                    // Any exception in the list box block is swallowed here, so loading goes on
                    // with the dropdown block.
                    Console.WriteLine("No ListBox Tag Found, must be PW v5 format");
                }
                try
                {
                    ReadDropDowns(form);
                }
                catch (Exception)
                {
                    Console.WriteLine("No Dropdown Tag Found, must be PW v5 format");
                }
                try
                {
                    ReadWebPages(form);
                }
                catch (Exception)
                {
                    Console.WriteLine("No WebPage Tag Found, must be PW v5 format");
                }
                // The form is added only after all its blocks have been read, so a failure in a
                // mandatory block adds no partial form for that screen.
                pwConfig.AddForm(form);
                if(PWConfig.debug) Console.WriteLine("Line:   {0} pwConfig.AddForm [{1}] ", Line, form.Name);
            }
        }

        /// <summary>
        /// Reads a marker line and a count, then that many button records; a count of zero reads
        /// nothing past the count.
        /// </summary>
        private void ReadButtons(PWForm form)
        {
            CheckMarker("Buttons, count is next line");
            int btnct = ReadInt();
            for (int i = 0; i < btnct; i++)
            {
                ReadButton(form);
            }
        }

        /// <summary>
        /// Every field of a button record is read before the kind is examined, so each record
        /// consumes the same fields whatever its kind, and fields not used by that kind are read
        /// and dropped.
        /// </summary>
        private void ReadButton(PWForm form)
        {
            Button btn = PWControlFactory.getStyledButton();
            ReadNameAndLocation(btn);

            int width = ReadInt();
            // Only the width passes through ScaleButtonWidthToScreen; the height is used exactly
            // as stored.
            btn.Width = ScaleUtility.ScaleButtonWidthToScreen(width);
            
            btn.Height = ReadInt();
            btn.ForeColor = ReadColor();
            btn.BackColor = ReadColor();

            string fontSize = ReadText();
            string kind = ReadText();

            string screenName = ReadText();

            string logicChart = ReadText();

            string availableOption = ReadText();

            string dataType = ReadText();
            
            string devVal = ReadText();

            string variable = ReadText();
            string value = ReadText();

            string securityLevel = ReadText();
            string hideVariable = ReadText();

            string backgroundImage = ReadText();

            PWControl control;

            // The kind string is compared case-sensitively, so "screenchange" falls through to the
            // failure branch.
            if ("ScreenChange".Equals(kind))
            {
                control = new PWChangeFormButton(btn);
                PWChangeFormButton pcfb = (PWChangeFormButton)control;
                pcfb.ScreenName = screenName;
                pcfb.FontSize = fontSize;
                pcfb.SecurityLevel = securityLevel;
                pcfb.HideVariable = hideVariable;
                pcfb.BackgroundImageFile = backgroundImage;
            }
            else if ("ExecuteLogic".Equals(kind))
            {
                control = new PWExecuteLogicButton(btn);
                PWExecuteLogicButton pelb = (PWExecuteLogicButton)control;
                pelb.LogicChart = logicChart;

                // With availableOption "Constant" and devVal "42", DeviceValue becomes "42" and
                // Variable "". With "Variable" and devVal "Speed", Variable becomes "Speed" and
                // DeviceValue "". Any other option leaves those three properties as the
                // constructor set them.
                if ("Constant".Equals(availableOption))
                {
                    pelb.IsConstant = true;
                    pelb.Variable = "";
                    pelb.DeviceValue = devVal;
                }
                if ("Variable".Equals(availableOption))
                {
                    pelb.IsConstant = false;
                    pelb.Variable = devVal;
                    pelb.DeviceValue = "";
                }
                pelb.DeviceDataType = dataType;
                pelb.FontSize = fontSize;
                pelb.SecurityLevel = securityLevel;
                pelb.HideVariable = hideVariable;
                pelb.BackgroundImageFile = backgroundImage;
            }
            else if ("SetToValue".Equals(kind))
            {
                control = new PWSetToValueButton(btn);
                PWSetToValueButton pstvb = (PWSetToValueButton)control;
                pstvb.Value = value;
                pstvb.Variable = variable;
                pstvb.FontSize = fontSize;
                pstvb.SecurityLevel = securityLevel;
                pstvb.HideVariable = hideVariable;
                pstvb.BackgroundImageFile = backgroundImage;
            }
            else
            {
                // An unknown kind stops the whole load, because ReadButtons and ReadConfig do not
                // catch this exception.
                Console.WriteLine("{0} [{1} is not a recognized type ]", Line, kind);
                throw new Exception("Load Failure");
            }
            form.addControl(control);
        }

        /// <summary>
        /// Shared by every control type: the first four fields of each record are name, text, left
        /// and top, in that order.
        /// </summary>
        private void ReadNameAndLocation(Control ctrl)
        {
            ctrl.Name = ReadText();
            ctrl.Text = ReadText();
            ctrl.Left = ReadInt();
            ctrl.Top = ReadInt();
        }

        private void ReadImages(PWForm form)
        {
            CheckMarker("Images, count is next line");
            int ct = ReadInt();
            for (int i = 0; i < ct; i++)
            {
                form.addControl(ReadImage());
            }

        }

        /// <summary>
        /// Unlike buttons, image width is stored without screen scaling.
        /// </summary>
        private PWImage ReadImage()
        {
            PictureBox pct = new PictureBox();
            PWImage pwi = new PWImage(pct);
            ReadNameAndLocation(pct);
            pwi.Width = ReadInt();
            pwi.Height = ReadInt();
            string file = ReadText();
            // The same file field becomes FixedImage or Variable depending on the option read
            // next, and the other property is left unset here.
            pwi.IsConstant = IsOpionFromString("Constant", "Variable");
            if (pwi.IsConstant)
            {
                pwi.FixedImage = file;
            }
            else
            {
                pwi.Variable = file;
            }

            // The image map has a fixed number of key and target pairs, PWImage.NumImages, with no
            // count in the file, so each image record always holds that many pairs.
            for (int i = 0; i < PWImage.NumImages; i++)
            {
                PWImage.PWVariableImageMap map = new PWImage.PWVariableImageMap();
                map.Key = ReadText();
                map.TargetFile = ReadText();
                pwi.ImageMap[i] = map;
            }
            // The last field of an image record sets OnlyUpdateOnNameChange from a Yes or No
            // option.
            pwi.OnlyUpdateOnNameChange = IsOpionFromString("Yes", "No");
            return pwi;
        }

        private void ReadTextBoxes(PWForm form)
        {
            CheckMarker("Inputs, count is next line");
            int textct = ReadInt();
            for (int i = 0; i < textct; i++)
            {
                form.addControl(ReadTextBox());
            }

        }

        /// <summary>
        /// Reads the input record: the scaled width, then height, colors, font, the bound variable,
        /// security, hide and keypad fields, all in fixed order.
        /// </summary>
        private PWTextBox ReadTextBox()
        {
            TextBox txt = new TextBox();
            PWTextBox pwt = new PWTextBox(txt);
            ReadNameAndLocation(txt);
            pwt.Width = ScaleUtility.ScaleButtonWidthToScreen(ReadInt());
            pwt.Height = ReadInt();
            pwt.FGColor = ReadColor();
            pwt.BGColor = ReadColor();
            pwt.FontSize = ReadText();
            pwt.Variable = ReadText();
            pwt.SecurityLevel = ReadText();
            pwt.HideVariable = ReadText();
            pwt.UseKeypadVariable = ReadText();
            return pwt;
        }

        private void ReadLabels(PWForm form)
        {
            CheckMarker("Labels, count is next line");
            int lblct = ReadInt();
            for (int i = 0; i < lblct; i++)
            {
                form.addControl(ReadLabel());
            }
        }

        /// <summary>
        /// Label width, like image width, is taken unscaled.
        /// </summary>
        private PWLabel ReadLabel()
        {
            Label lbl = new Label();
            PWLabel pwl = new PWLabel(lbl);

            ReadNameAndLocation(lbl);

            pwl.Width = ReadInt();
            pwl.Height = ReadInt();
            pwl.FGColor = ReadColor();
            pwl.BGColor = ReadColor();
            pwl.FontSize = ReadText();
            string val = ReadText();
            // The value field read before this option is used as the displayed text for a constant
            // label, or as the variable name otherwise.
            pwl.ConstantValue = IsOpionFromString("Constant", "Variable");
            if (pwl.ConstantValue)
            {
                pwl.Text = val;
            }
            else
            {
                pwl.Variable = val;
            }

            pwl.FGColorVariable = ReadText();
            pwl.BGColorVariable = ReadText();
            pwl.HideVariable = ReadText();

            val = ReadText();
            // Enum.Parse matches names such as Left, Center or Right case-sensitively, and also
            // accepts a numeric string; any other value throws and ends the load.
            pwl.TextAlign = (HorizontalAlignment)Enum.Parse(typeof(HorizontalAlignment), val);
            return pwl;
        }

        private void ReadListBoxes(PWForm form)
        {
            CheckMarker("Listboxes, count is next line");
            int lbct = ReadInt();
            for (int i = 0; i < lbct; i++)
            {
                form.addControl(ReadListBox());
            }
        }

        /// <summary>
        /// The list box record has the input fields plus an ArrayLength integer and an
        /// OutputVariable placed between Variable and SecurityLevel.
        /// </summary>
        private PWVariableList ReadListBox()
        {
            ListBox lb = new ListBox();
            PWVariableList pwl = new PWVariableList(lb);


            ReadNameAndLocation(lb);

            pwl.Width = ScaleUtility.ScaleButtonWidthToScreen(ReadInt());
            pwl.Height = ReadInt();
            pwl.FGColor = ReadColor();
            pwl.BGColor = ReadColor();
            pwl.FontSize = ReadText();
            pwl.Variable = ReadText();
            pwl.ArrayLength = ReadInt();
            pwl.OutputVariable = ReadText();
            pwl.SecurityLevel = ReadText();
            pwl.HideVariable = ReadText();
            return pwl;
        }

        private void ReadDropDowns(PWForm form)
        {
            CheckMarker("Dropdowns, count is next line");
            int ddct = ReadInt();
            for (int i = 0; i < ddct; i++)
            {
                form.addControl(ReadDropDown());
            }
        }

        /// <summary>
        /// Matches the list box record layout, with one extra trailing ResetVariable field.
        /// </summary>
        private PWDropDown ReadDropDown()
        {
            ComboBox cb = new ComboBox();
            PWDropDown pwd = new PWDropDown(cb);

            ReadNameAndLocation(cb);

            pwd.Width = ScaleUtility.ScaleButtonWidthToScreen(ReadInt());
            pwd.Height = ReadInt();
            pwd.FGColor = ReadColor();
            pwd.BGColor = ReadColor();
            pwd.FontSize = ReadText();
            pwd.Variable = ReadText();
            pwd.ArrayLength = ReadInt();
            pwd.OutputVariable = ReadText();
            pwd.SecurityLevel = ReadText();
            pwd.HideVariable = ReadText();
            pwd.ResetVariable = ReadText();
            return pwd;
        }

        private void ReadWebPages(PWForm form)
        {
            CheckMarker("WebPages, count is next line");
            int ct = ReadInt();
            for (int i = 0; i < ct; i++)
            {
                form.addControl(ReadWebPage());
            }
        }

        /// <summary>
        /// A bordered, centred Label serves as the display control; the border and alignment come
        /// from code, not from the file.
        /// </summary>
        private PWWebControl ReadWebPage()
        {
            System.Windows.Forms.Label label = new System.Windows.Forms.Label();
            PWWebControl pwct = new PWWebControl(label);
            ReadNameAndLocation(label);

            label.BorderStyle = BorderStyle.FixedSingle;
            label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // Web page width is taken unscaled, as for labels and images.
            pwct.Width = ReadInt();
            pwct.Height = ReadInt();
            pwct.FGColor = ReadColor();
            pwct.BGColor = ReadColor();
            pwct.FontSize = ReadText();
            pwct.ZoomFactor = ReadText();
            // Argument is the last field of a web page record, so the next line is either the next
            // web page or the next screen's name.
            pwct.Argument = ReadText();
            return pwct;
        }
    }
}
