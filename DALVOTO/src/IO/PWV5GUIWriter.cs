/*
 * Saves every screen of the current configuration to a line-based text file, and separately checks
 * each screen's controls before a save. For each form, BreakDownFormControlsByType sorts its
 * controls into seven static per-type lists. WriteConfig and ValidateConfig then walk those lists,
 * so the breakdown for a form must run before any Write or Validate call for it. Writing emits a
 * marker line, a count, then one fixed-layout record per control, section by section. Validation
 * reports through static MainForm fields: each validator returns an error string and stores the
 * failing control's name and type there.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows;
using System.Windows.Forms;
using DALVOTO.UI;

namespace DALVOTO.IO
{
    /// <summary>
    /// This class stores the PlantWatch Forms settings into a text file
    /// </summary>
    internal class PWV5GUIWriter : PWV5AbstractWriter
    {
        /// <summary>
        /// Per-form buckets shared by writing and validation. Each call to
        /// BreakDownFormControlsByType replaces all seven with fresh lists, so they only describe
        /// the form processed most recently. Being static, they are shared by every instance of
        /// this writer.
        /// </summary>
        private static List<PWButton> _buttons;
        private static List<PWImage> _images;
        private static List<PWLabel> _labels;
        private static List<PWTextBox> _textBoxes;
        private static List<PWVariableList> _listBoxes;
        private static List<PWDropDown> _dropDowns;
        private static List<PWWebControl> _webPages;

        /// <summary>
        /// Opens the file and writes the startup screen name and the screens marker, then the form
        /// count and each form's record. The forms are read from PWConfig.currentConfig, and
        /// pwConfig is only tested for null; when it is null, no count line follows the marker. The
        /// dirty flag is cleared and the writer closed only after all writes return, so an
        /// exception partway through leaves both untouched.
        /// </summary>
        public override void WriteConfig(string fileName, PWConfig pwConfig)
        {
            OpenFile(fileName);
            WriteText(MainForm.strGUI_StartupScreen);
            WriteMarker("Screens, count is next line");
            if (pwConfig != null)
            {
                WriteInt(PWConfig.currentConfig.forms.Count);
                foreach (PWForm form in PWConfig.currentConfig.forms.Values)
                {
                    // Each form record opens with three text lines, name, description and
                    // background color, followed by the seven control sections.
                    WriteText(form.Name);
                    WriteText(form.Description);
                    WriteText(form.BackgroundColor);
                    // Must run before the section writers below, which read the static lists this
                    // call fills for the current form.
                    BreakDownFormControlsByType(form);
                    // Sections go to the file in the order buttons, labels, inputs, images, list
                    // boxes, drop-downs, web pages. This differs from the order the lists are
                    // filled in, and changing it changes the file layout.
                    WriteButtons();
                    WriteLabels();
                    WriteTextBoxes();
                    WriteImages();
                    WriteListBoxes();
                    WriteDropDowns();
                    WriteWebPages();
                }
            }

            PWConfig.isDirty = false;
            _writer.Close();
        }

        /// <summary>
        /// Ensures the configuration is valid before writing it
        /// </summary>
        public void ValidateConfig(PWConfig pwConfig)
        {
            string sRc = "";
            string sError = "";

            // All five result fields are cleared first, so nothing from an earlier validation
            // carries over. With a null config the loop is skipped and the result ends as Pass.
            MainForm.ValidateConfigResult = "";
            MainForm.ValidateConfigErrorCode_Screen = "";
            MainForm.ValidateConfigErrorCode_Item = "";
            MainForm.ValidateConfigErrorCode_ItemType = "";
            MainForm.ValidateConfigErrorCode_Error = "";

            if (pwConfig != null)
            {
                // Do one Screen at a time to make it easier to loop through the different Widgets
                // and do the appropriate checking, store each screen in _forms

                foreach (PWForm form in PWConfig.currentConfig.forms.Values)
                {
                    // The screen name is stored before validating so that an error message can
                    // name the screen. Item and ItemType are not reset per screen and keep
                    // whatever a validator last stored.
                    MainForm.ValidateConfigErrorCode_Screen = form.Name;

                    // breakout each form based on the type of form item 
                    // store each instance of a type of form item in _....
                    BreakDownFormControlsByType(form);

                    // Each non-empty validator result overwrites the shared error field. When
                    // several controls on one screen fail, only the last failure is reported,
                    // taken in the order buttons, labels, text boxes, images, list boxes,
                    // drop-downs, web pages.
                    foreach (PWButton btn in _buttons)
                    {
                        sError = ValidateButton(btn);

                        if (sError != "")
                            MainForm.ValidateConfigErrorCode_Error = sError;
                    }

                    foreach (PWLabel lbl in _labels)
                    {
                        sError = ValidateLabel(lbl);

                        if (sError != "")
                        {
                            MainForm.ValidateConfigErrorCode_Error = sError;
                        }
                    }

                    foreach (PWTextBox tbx in _textBoxes)
                    {
                        sError = ValidateTextBox(tbx);

                        if (sError != "")
                            MainForm.ValidateConfigErrorCode_Error = sError;
                    }

                    foreach (PWImage obj in _images)
                    {
                        sError = ValidateImage(obj);

                        if (sError != "")
                            MainForm.ValidateConfigErrorCode_Error = sError;
                    }

                    foreach (PWVariableList vlist in _listBoxes)
                    {
                        sError = ValidateListBox(vlist);

                        if (sError != "")
                            MainForm.ValidateConfigErrorCode_Error = sError;
                    }

                    foreach (PWDropDown ddown in _dropDowns)
                    {
                        sError = ValidateDropDown(ddown);

                        if (sError != "")
                            MainForm.ValidateConfigErrorCode_Error = sError;
                    }

                    foreach (PWWebControl wpage in _webPages)
                    {
                        sError = ValidateWebPages(wpage);

                        if (sError != "")
                            MainForm.ValidateConfigErrorCode_Error = sError;
                    }

                    // see if there where any errors
                    if (MainForm.ValidateConfigErrorCode_Error != "")
                    {
                        // print out a message box for each screen with an error
                        MainForm.ValidateConfigResult = "Fail";

                        // The message joins the screen name with the type, name and error text
                        // last recorded by the validators, for example Screen = Main, Animation
                        // Type = Input Text, Animation Name = tb1, Error = You must select a
                        // Variable.
                        sRc = "Screen = " + MainForm.ValidateConfigErrorCode_Screen + ", Animation Type = " + MainForm.ValidateConfigErrorCode_ItemType;
                        sRc = sRc + ", Animation Name = " + MainForm.ValidateConfigErrorCode_Item + ", Error = " + MainForm.ValidateConfigErrorCode_Error;

                        // One message box is shown per failing screen. The error field is then
                        // cleared so the next screen starts with no error, while the Fail result
                        // stays set.
                        MessageBox.Show("Invalid Configuration: " + sRc, "Error in Configuration, No save occured!");
                        MainForm.ValidateConfigErrorCode_Error = "";
                    }

                }
            }

            // Because the error field is cleared after each failing screen, the overall outcome
            // rests on ValidateConfigResult already being Fail. Pass is set only when no screen
            // failed.
            if (MainForm.ValidateConfigErrorCode_Error == "" && MainForm.ValidateConfigResult != "Fail")
            {
                MainForm.ValidateConfigResult = "Pass";
            }
            else
            {
                MainForm.ValidateConfigResult = "Fail";
            }
        }


        /// <summary>
        /// This will extract a list of each animation type (shapes, text boxes, etc)
        /// so they can be stored in the correct order
        /// </summary>
        /// <param name="form"></param>
        private static void BreakDownFormControlsByType(PWForm form)
        {
            // New lists on every call keep controls from the previous form out of this one.
            _buttons = new List<PWButton>();
            _images = new List<PWImage>();
            _labels = new List<PWLabel>();
            _textBoxes = new List<PWTextBox>();
            _listBoxes = new List<PWVariableList>();
            _dropDowns = new List<PWDropDown>();
            _webPages = new List<PWWebControl>();

            // Controls are added in the enumeration order of PWControls, which becomes their order
            // in the file. Each type test is separate, so a control matching more than one type
            // lands in every matching list. A control matching none is neither written nor
            // validated.
            foreach (PWControl ctrl in form.PWControls.Values)
            {
                if (ctrl is PWButton) _buttons.Add((PWButton)ctrl);
                if (ctrl is PWImage) _images.Add((PWImage)ctrl);
                if (ctrl is PWLabel) _labels.Add((PWLabel)ctrl);
                if (ctrl is PWTextBox) _textBoxes.Add((PWTextBox)ctrl);
                if (ctrl is PWVariableList) _listBoxes.Add((PWVariableList)ctrl);
                if (ctrl is PWDropDown) _dropDowns.Add((PWDropDown)ctrl);
                if (ctrl is PWWebControl) _webPages.Add((PWWebControl)ctrl);
            }
        }

        private void WriteButtons()
        {
            // Every section has the same shape: a marker line, the item count, then one record per
            // item, so the count always equals the number of records that follow.
            WriteMarker("Buttons, count is next line");
            WriteInt(_buttons.Count);
            foreach (PWButton button in _buttons)
            {
                WriteButton(button);
            }
        }

        /// <summary>
        /// Writes the fields shared by all buttons, then a type tag and a type-specific block.
        /// </summary>
        private void WriteButton(PWButton btn)
        {
            WriteNameAndLocation(btn.control);
            // Only the width goes through ScaleUtility.ScaleButtonWidthFromScreen; the height and
            // the left and top position are written as stored.
            WriteInt(ScaleUtility.ScaleButtonWidthFromScreen(btn.Width));
            WriteInt(btn.Height);
            WriteColor(btn.FGColor);
            WriteColor(btn.BGColor);
            WriteText(btn.FontSize);

            // Each of the three button types writes a tag line plus ten more, eleven lines in all.
            // Blank lines pad unused slots so each field keeps one slot across types: slot 2 is
            // the screen name, slot 3 the logic chart, slots 9 to 11 security level, hide variable
            // and background image. A button of none of these types ends after the font size.
            if (btn is PWChangeFormButton)
            {
                WriteText("ScreenChange");

                PWChangeFormButton chgBtn = (PWChangeFormButton)btn;

                WriteText(chgBtn.ScreenName);
                WriteText("");
                WriteText("");
                WriteText("");
                WriteText("");
                WriteText("");
                WriteText("");
                WriteText(chgBtn.SecurityLevel);
                WriteText(chgBtn.HideVariable);
                WriteText(chgBtn.BackgroundImageFile);
            }

            if (btn is PWExecuteLogicButton)
            {
                WriteText("ExecuteLogic");

                PWExecuteLogicButton logBtn = (PWExecuteLogicButton)btn;

                WriteText("");
                WriteText(logBtn.LogicChart);
                // Slots 4 and 5 hold the mode word and the device data type. Slot 6 then carries
                // the constant value or the variable name according to the mode, and slots 7 and 8
                // stay blank.
                WriteOptionFromString(logBtn.IsConstant, "Constant", "Variable");
                WriteText(logBtn.DeviceDataType);

                if (logBtn.IsConstant == true)
                {
                    WriteText(logBtn.DeviceValue);
                    WriteText("");
                    WriteText("");
                }

                if (logBtn.IsConstant == false)
                {
                    WriteText(logBtn.Variable);
                    WriteText("");
                    WriteText("");
                }

                WriteText(logBtn.SecurityLevel);
                WriteText(logBtn.HideVariable);
                WriteText(logBtn.BackgroundImageFile);
            }

            if (btn is PWSetToValueButton)
            {
                WriteText("SetToValue");

                PWSetToValueButton setBtn = (PWSetToValueButton)btn;

                // Five blanks fill slots 2 to 6 so that the variable and value land in slots 7 and
                // 8.
                WriteText("");
                WriteText("");
                WriteText("");
                WriteText("");
                WriteText("");
                WriteText(setBtn.Variable);
                WriteText(setBtn.Value);
                WriteText(setBtn.SecurityLevel);
                WriteText(setBtn.HideVariable);
                WriteText(setBtn.BackgroundImageFile);
            }
        }

        /// <summary>
        /// Returns an empty string when the button passes, otherwise one message. Checks run in
        /// sequence and later failures overwrite sRc, so a set-to-value button missing both
        /// variable and value reports the value. Null and empty count alike, except for an
        /// execute-logic constant: there only a null DeviceValue fails, and an empty one passes.
        /// </summary>
        private string ValidateButton(PWButton btn)
        {
            string sRc = "";

            if (btn is PWChangeFormButton)
            {
                PWChangeFormButton chgBtn = (PWChangeFormButton)btn;

                if (chgBtn.ScreenName != null)
                {
                    if (chgBtn.ScreenName == "")
                    {
                        sRc = "You must select a ScreenName";
                        MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                        MainForm.ValidateConfigErrorCode_ItemType = "Change Screen";
                    }
                }
                else
                {
                    sRc = "You must select a ScreenName";
                    MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Change Screen";
                }
            }

            if (btn is PWExecuteLogicButton)
            {
                PWExecuteLogicButton logBtn = (PWExecuteLogicButton)btn;

                if (logBtn.LogicChart != null)
                {
                    if (logBtn.LogicChart == "")
                    {
                        sRc = "You must select a Logic Chart";
                        MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                        MainForm.ValidateConfigErrorCode_ItemType = "Execute Logic";
                    }
                }
                else
                {
                    sRc = "You must select a Logic Chart";
                    MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Execute Logic";
                }

                // Only the branch for the current IsConstant value runs, the same choice
                // WriteButton makes for slot 6.
                if (logBtn.IsConstant == true)
                {
                    if (logBtn.DeviceValue != null)
                    {
                        if (logBtn.DeviceValue == "")
                        {
                            // dont do anything
                        }
                    }
                    else
                    {
                        sRc = "You must select a Constant Value";
                        MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                        MainForm.ValidateConfigErrorCode_ItemType = "Execute Logic";
                    }
                }

                if (logBtn.IsConstant == false)
                {
                    if (logBtn.Variable != null)
                    {
                        if (logBtn.Variable == "")
                        {
                            sRc = "You must select a Variable";
                            MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                            MainForm.ValidateConfigErrorCode_ItemType = "Execute Logic";
                        }
                    }
                    else
                    {
                        sRc = "You must select a Variable";
                        MainForm.ValidateConfigErrorCode_ItemType = "Execute Logic";
                    }
                }
            }

            if (btn is PWSetToValueButton)
            {
                PWSetToValueButton setBtn = (PWSetToValueButton)btn;

                if (setBtn.Variable != null)
                {
                    if (setBtn.Variable == "")
                    {
                        sRc = "You must select a Variable";
                        MainForm.ValidateConfigErrorCode_ItemType = "Set Variable";
                        MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                    }
                }
                else
                {
                    sRc = "You must select a Variable";
                    MainForm.ValidateConfigErrorCode_ItemType = "Set Variable";
                    MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                }

                if (setBtn.Value != null)
                {
                    if (setBtn.Value == "")
                    {
                        sRc = "You must select a Value";
                        MainForm.ValidateConfigErrorCode_ItemType = "Set Variable";
                        MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                    }
                }
                else
                {
                    sRc = "You must select a Value";
                    MainForm.ValidateConfigErrorCode_ItemType = "Set Variable";
                    MainForm.ValidateConfigErrorCode_Item = btn.control.Name;
                }
            }

            return(sRc);
        }


        /// <summary>
        /// A constant label needs non-empty Text; otherwise Variable must be set. These are the
        /// same two fields WriteLabel chooses between.
        /// </summary>
        private string ValidateLabel(PWLabel lbl)
        {
            string sRc = "";

            if (lbl.ConstantValue == true)
            {
                if (lbl.Text != null)
                {
                    if (lbl.Text == "")
                    {
                        sRc = "You must enter some Text";
                        MainForm.ValidateConfigErrorCode_Item = lbl.control.Name;
                        MainForm.ValidateConfigErrorCode_ItemType = "Output Text";
                    }
                }
                else
                {
                    sRc = "You must enter some Text";
                    MainForm.ValidateConfigErrorCode_Item = lbl.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Output Text";
                }
            }
            else
            {
                if (lbl.Variable != null)
                {
                    if (lbl.Variable == "")
                    {
                        sRc = "You must select a Variable";
                        MainForm.ValidateConfigErrorCode_Item = lbl.control.Name;
                        MainForm.ValidateConfigErrorCode_ItemType = "Output Text";
                    }
                }
                else
                {
                    sRc = "You must select a Variable";
                    MainForm.ValidateConfigErrorCode_Item = lbl.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Output Text";
                }
            }

            return(sRc);
        }


        /// <summary>
        /// Passes only when Variable is neither null nor empty.
        /// </summary>
        private string ValidateTextBox(PWTextBox tbx)
        {
            string sRc = "";

            if (tbx.Variable != null)
            {
                if (tbx.Variable == "")
                {
                    sRc = "You must select a Variable";
                    MainForm.ValidateConfigErrorCode_Item = tbx.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Input Text";
                }
            }
            else
            {
                sRc = "You must select a Variable";
                MainForm.ValidateConfigErrorCode_Item = tbx.control.Name;
                MainForm.ValidateConfigErrorCode_ItemType = "Input Text";
            }

            return(sRc);
        }


        /// <summary>
        /// Checks the source array variable, then the output variable. When both are missing, the
        /// output-variable message wins because it is assigned last.
        /// </summary>
        private string ValidateListBox(PWVariableList vlist)
        {
            string sRc = "";

            if (vlist.Variable != null)
            {
                if (vlist.Variable == "")
                {
                    sRc = "You must select a array type Variable";
                    MainForm.ValidateConfigErrorCode_Item = vlist.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Variable List";
                }
            }
            else
            {
                sRc = "You must select a array type Variable";
            }

            if (vlist.OutputVariable != null)
            {
                if (vlist.OutputVariable == "")
                {
                    sRc = "You must select a Output Variable";
                    MainForm.ValidateConfigErrorCode_Item = vlist.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Variable List";
                }
            }
            else
            {
                sRc = "You must select a Output Variable";
                MainForm.ValidateConfigErrorCode_Item = vlist.control.Name;
                MainForm.ValidateConfigErrorCode_ItemType = "Variable List";
            }


            return(sRc);
        }



        /// <summary>
        /// Same two checks and the same precedence as ValidateListBox, reported as Drop Down.
        /// </summary>
        private string ValidateDropDown(PWDropDown ddown)
        {
            string sRc = "";

            if (ddown.Variable != null)
            {
                if (ddown.Variable == "")
                {
                    sRc = "You must select a array type Variable";
                    MainForm.ValidateConfigErrorCode_Item = ddown.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Drop Down";
                }
            }
            else
            {
                sRc = "You must select a array type Variable";
                MainForm.ValidateConfigErrorCode_Item = ddown.control.Name;
                MainForm.ValidateConfigErrorCode_ItemType = "Drop Down";
            }

            if (ddown.OutputVariable != null)
            {
                if (ddown.OutputVariable == "")
                {
                    sRc = "You must select a Output Variable";
                    MainForm.ValidateConfigErrorCode_Item = ddown.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Drop Down";
                }
            }
            else
            {
                sRc = "You must select a Output Variable";
                MainForm.ValidateConfigErrorCode_Item = ddown.control.Name;
                MainForm.ValidateConfigErrorCode_ItemType = "Drop Down";
            }

            return(sRc);
        }


        /// <summary>
        /// The result depends only on how many web controls the current form has; the control
        /// passed in supplies just its name. With two web controls on a screen both calls fail, and
        /// the second control's name is the one left in ValidateConfigErrorCode_Item.
        /// </summary>
        private string ValidateWebPages(PWWebControl wpage)
        {
            string sRc = "";

            if (_webPages.Count > 1)
            {
                sRc = "Only one Web Browser control allowed per screen";
                MainForm.ValidateConfigErrorCode_Item = wpage.control.Name;
                MainForm.ValidateConfigErrorCode_ItemType = "Web Control";
            }

            return(sRc);
        }


        /// <summary>
        /// Follows the image mode: a constant image needs a fixed image path, and a variable image
        /// needs a variable name.
        /// </summary>
        private string ValidateImage(PWImage iCtrl)
        {
            string sRc = "";

            if (iCtrl.IsConstant == true)
            {
                if (iCtrl.FixedImage != null)
                {
                    if (iCtrl.FixedImage == "")
                    {
                        sRc = "You must enter a fixed image path and filename";
                        MainForm.ValidateConfigErrorCode_Item = iCtrl.control.Name;
                        MainForm.ValidateConfigErrorCode_ItemType = "Image";
                    }
                }
                else
                {
                    sRc = "You must enter a fixed image path and filename";
                    MainForm.ValidateConfigErrorCode_Item = iCtrl.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Image";
                }
            }
            else
            {
                if (iCtrl.Variable != null)
                {
                    if (iCtrl.Variable == "")
                    {
                        sRc = "You must select a Variable";
                        MainForm.ValidateConfigErrorCode_Item = iCtrl.control.Name;
                        MainForm.ValidateConfigErrorCode_ItemType = "Image";
                    }
                }
                else
                {
                    sRc = "You must select a Variable";
                    MainForm.ValidateConfigErrorCode_Item = iCtrl.control.Name;
                    MainForm.ValidateConfigErrorCode_ItemType = "Image";
                }
            }

            return(sRc);
        }


        /// <summary>
        /// These four lines, name, displayed text, left and top, open every control record in every
        /// section.
        /// </summary>
        private void WriteNameAndLocation(Control ctrl)
        {
            WriteText(ctrl.Name);
            WriteText(ctrl.Text);
            WriteInt(ctrl.Left);
            WriteInt(ctrl.Top);
        }

        private void WriteImages()
        {
            WriteMarker("Images, count is next line");
            WriteInt(_images.Count);
            foreach (PWImage imageCtrl in _images)
            {
                WriteImage(imageCtrl);
            }
        }

        /// <summary>
        /// Image record: common prefix, unscaled width and height, the image source, the mode word,
        /// the image-map pairs and a Yes/No update flag.
        /// </summary>
        private void WriteImage(PWImage imageCtrl)
        {
            // For a variable image, Text is set to the variable name before saving, so writing
            // changes the in-memory control as a side effect.
            if (!imageCtrl.IsConstant)
            {
                imageCtrl.Text = imageCtrl.Variable;
            }

            WriteNameAndLocation(imageCtrl.control);
            WriteInt(imageCtrl.Width);
            WriteInt(imageCtrl.Height);

            // The source line is picked from the fixed image path and the variable name using
            // IsConstant, and the mode word follows on the next line.
            WriteOptionFromString(imageCtrl.IsConstant, imageCtrl.FixedImage, imageCtrl.Variable);
            WriteOptionFromString(imageCtrl.IsConstant, "Constant", "Variable");

            // Each map entry writes two lines and no count precedes them, so the number of pairs
            // comes only from the size of ImageMap. A null entry still writes two blank lines to
            // keep the pairing.
            foreach (PWImage.PWVariableImageMap pair in imageCtrl.ImageMap)
            {
                if (pair != null)
                {
                    WriteText(pair.Key);
                    WriteText(pair.TargetFile);
                }
                else
                {
                    WriteText("");
                    WriteText("");
                }
            }
            // The update flag comes after the map entries and is the last line of the image
            // record.
            WriteOptionFromString(imageCtrl.OnlyUpdateOnNameChange, "Yes", "No");
        }

        private void WriteTextBoxes()
        {
            WriteMarker("Inputs, count is next line");
            WriteInt(_textBoxes.Count);
            foreach (PWTextBox tboxCtrl in _textBoxes)
            {
                WriteTextBox(tboxCtrl);
            }
        }

        private void WriteTextBox(PWTextBox tbx)
        {

            WriteNameAndLocation(tbx.control);
            
            // Text box widths are scaled like button widths; height, colors and font size follow
            // unchanged, then the bound variable, security level, hide variable and keypad
            // variable.
            WriteInt(ScaleUtility.ScaleButtonWidthFromScreen(tbx.Width));
            WriteInt(tbx.Height);
            WriteColor(tbx.FGColor);
            WriteColor(tbx.BGColor);
            WriteText(tbx.FontSize);
            WriteText(tbx.Variable);
            WriteText(tbx.SecurityLevel);
            WriteText(tbx.HideVariable);
            WriteText(tbx.UseKeypadVariable);
        }

        private void WriteLabels()
        {
            WriteMarker("Labels, count is next line");
            WriteInt(_labels.Count);
            foreach (PWLabel lblCtrl in _labels)
            {
                WriteLabel(lblCtrl);
            }
        }

        private void WriteLabel(PWLabel lbl)
        {
            WriteNameAndLocation(lbl.control);
            // Label widths are written unscaled, unlike buttons, text boxes, list boxes and
            // drop-downs.
            WriteInt(lbl.Width);
            WriteInt(lbl.Height);
            WriteColor(lbl.FGColor);
            WriteColor(lbl.BGColor);
            WriteText(lbl.FontSize);

            // One slot holds either the literal text or the variable name, and the mode word
            // written next tells which one it is.
            if (lbl.ConstantValue)
            {
                WriteText(lbl.Text);
            }
            else
            {
                WriteText(lbl.Variable);
            }

            WriteOptionFromString(lbl.ConstantValue, "Constant", "Variable");
            WriteText(lbl.FGColorVariable);
            WriteText(lbl.BGColorVariable);
            WriteText(lbl.HideVariable);
            // Alignment is stored as the enum member name that ToString produces.
            WriteText(lbl.TextAlign.ToString());
        }

        private void WriteListBoxes()
        {
            WriteMarker("Listboxes, count is next line");
            WriteInt(_listBoxes.Count);
            foreach (PWVariableList lstCtrl in _listBoxes)
            {
                WriteListBox(lstCtrl);
            }
        }

        private void WriteListBox(PWVariableList listBox)
        {
            WriteNameAndLocation(listBox.control);

            WriteInt(ScaleUtility.ScaleButtonWidthFromScreen(listBox.Width));
            WriteInt(listBox.Height);
            WriteColor(listBox.FGColor);
            WriteColor(listBox.BGColor);
            WriteText(listBox.FontSize);
            WriteText(listBox.Variable);
            // The array length is written as a number between the source variable and the output
            // variable.
            WriteInt(listBox.ArrayLength);
            WriteText(listBox.OutputVariable);
            WriteText(listBox.SecurityLevel);
            WriteText(listBox.HideVariable);
        }

        private void WriteDropDowns()
        {
            WriteMarker("Dropdowns, count is next line");
            WriteInt(_dropDowns.Count);
            foreach (PWDropDown ddownCtrl in _dropDowns)
            {
                WriteDropDown(ddownCtrl);
            }
        }

        private void WriteDropDown(PWDropDown dropDown)
        {
            WriteNameAndLocation(dropDown.control);

            WriteInt(ScaleUtility.ScaleButtonWidthFromScreen(dropDown.Width));
            WriteInt(dropDown.Height);
            WriteColor(dropDown.FGColor);
            WriteColor(dropDown.BGColor);
            WriteText(dropDown.FontSize);
            WriteText(dropDown.Variable);
            WriteInt(dropDown.ArrayLength);
            WriteText(dropDown.OutputVariable);
            WriteText(dropDown.SecurityLevel);
            WriteText(dropDown.HideVariable);
            // Drop-down records match the list box layout except for this final reset-variable
            // line.
            WriteText(dropDown.ResetVariable);
        }


        private void WriteWebPages()
        {
            WriteMarker("WebPages, count is next line");
            WriteInt(_webPages.Count);
            foreach (PWWebControl wpageCtrl in _webPages)
            {
                WriteWebPage(wpageCtrl);
            }
        }

        private void WriteWebPage(PWWebControl wpage)
        {
            WriteNameAndLocation(wpage.control);
            // Web page width is written unscaled, followed by height, colors, font size, zoom
            // factor and argument.
            WriteInt(wpage.Width);
            WriteInt(wpage.Height);
            WriteColor(wpage.FGColor);
            WriteColor(wpage.BGColor);
            WriteText(wpage.FontSize);
            WriteText(wpage.ZoomFactor);
            WriteText(wpage.Argument);
        }
    }
}
