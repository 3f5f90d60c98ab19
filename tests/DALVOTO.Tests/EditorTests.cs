/*
 * xUnit tests that drive MainForm on a sample configuration copied to a folder by
 * SampleConfig.UseSampleConfig. Each test opens the window through Open, which resets the static
 * state (configuration, startup screen, dirty flag) and reloads every configuration file, so tests
 * rely on those statics being set only there. They work through internal members, menu items found
 * by text, and protected mouse methods called by reflection. ClosingReports closes the message
 * boxes raised by saving or closing and counts them, which lets a test check how many dialogs an
 * action raised.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DALVOTO.IO;
using DALVOTO.UI;
using Xunit;

namespace DALVOTO.Tests
{
    /// <summary>
    /// The editor's jobs on the sample configuration, through MainForm as Program starts it.
    /// </summary>
    public class EditorTests
    {
        /// <summary>
        /// The folder of the last sample copy; Open(false) reuses it so a test can rewrite a file
        /// before opening or read back what a save wrote.
        /// </summary>
        static string cfg;

        /// <summary>
        /// Loads the configuration as Program.Main does and opens the window on it.
        /// </summary>
        static MainForm Open(bool freshFolder = true)
        {
            if (freshFolder) cfg = SampleConfig.UseSampleConfig();
            PWConfig.currentConfig = new PWConfig();
            // The statics keep their values from earlier tests and windows, so they are reset
            // before loading.
            MainForm.strGUI_StartupScreen = "";
            PWConfig.isDirty = false;
            string at = PWConfig.currentLocation + @"\";
            PWV5SystemReader system = new PWV5SystemReader();
            system.LoadConfig(at + "pwsystem.txt");
            // A load that ended on an exception stops the test here rather than later.
            Assert.False(system.bExceptionExit);
            new PWV5GUIReader().LoadConfig(at + "pwGui.txt");
            new PWV5VariableReader().LoadConfig(at + "pwVariable.txt");
            new PWV5LogicChartReader().LoadConfig(at + "pwLogicNames.txt");
            new PWV5ScreenDefaultsReader().LoadConfig(at + "pwScreenDefaults.txt");
            new PWSecurityLevelReader().LoadConfig(at + "pwSecurityLevels.txt");
            return new MainForm();
        }

        static void Click(MainForm form, string menu, string item)
        {
            // PerformClick runs the same handler a real menu click would.
            ToolStripMenuItem top = form.MainMenuStrip.Items.Cast<ToolStripMenuItem>().First(m => m.Text == menu);
            top.DropDownItems.Cast<ToolStripItem>().First(i => i.Text == item).PerformClick();
        }

        static void Raise(Control control, string method, int x, int y)
        {
            // Calls the protected OnMouse method so the control raises its event as for a real
            // left-button action at (x, y).
            typeof(Control).GetMethod(method, BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(control, new object[] { new MouseEventArgs(MouseButtons.Left, 1, x, y, 0) });
        }

        /// <summary>
        /// Runs an action that may raise modal reports or questions, closing each with the answer; returns how many.
        /// </summary>
        static int ClosingReports(Action action, DialogResult answer = DialogResult.Cancel)
        {
            int closed = 0;
            // A Windows Forms timer ticks only while a message loop runs, as it does inside a
            // modal dialog, so an action that shows no dialog returns 0.
            using (Timer timer = new Timer { Interval = 100 })
            {
                timer.Tick += (s, e) =>
                {
                    // Every open window other than the editor is given the answer and closed; the
                    // list is copied because closing changes OpenForms.
                    foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => !(f is MainForm)).ToList()) { f.DialogResult = answer; f.Close(); closed++; }
                };
                timer.Start();
                action();
            }
            return closed;
        }

        [Fact]
        public void StartListsScreensAndShowsStartupScreen()
        {
            using (MainForm form = Open())
            {
                // The sample configuration has a single screen, Main.
                Assert.Equal(new object[] { "Main" }, form.screens.Items.Cast<object>());
                Assert.Equal("Main", form.startup.SelectedItem);
                Assert.Equal("Main", form.cur.Name);
                // Canvas size follows the resolution in pwsystem.txt or the 800 by 600 fallback.
                Assert.Equal(new Size(800, 600), form.canvas.Size);
            }
        }

        [Fact]
        public void ShowScreenPutsItsControlsOnTheCanvas()
        {
            using (MainForm form = Open())
            {
                // btnReset and lblGreeting are the two controls of the sample screen.
                PWSetToValueButton button = (PWSetToValueButton)form.cur.PWControls["btnReset"];
                Assert.Contains(button.control, form.canvas.Controls.Cast<Control>());
                Assert.Contains(form.cur.PWControls["lblGreeting"].control, form.canvas.Controls.Cast<Control>());
                Assert.Equal(new Rectangle(20, 80, 120, 40), button.control.Bounds);
                Assert.Equal("Greeting", button.Variable);
            }
        }

        [Fact]
        public void DroppingEachToolAddsItsControl()
        {
            using (MainForm form = Open())
            {
                // Each tool is dropped at canvas point (300, 200); the new control must land
                // there, sit on the canvas and be in the grid.
                foreach (PwControlType type in Enum.GetValues(typeof(PwControlType)))
                {
                    DataObject data = new DataObject(new DragControl { ControlType = type });
                    Point screen = form.canvas.PointToScreen(new Point(300, 200));
                    // Canvas_DragDrop takes screen coordinates, so the canvas point is turned into
                    // a screen point first.
                    form.Canvas_DragDrop(form.canvas, new DragEventArgs(data, 0, screen.X, screen.Y, DragDropEffects.All, DragDropEffects.Copy));
                    PWControl added = form.cur.PWControlsInOrder.Last();
                    Assert.Equal(type, PWControlFactory.GetPWControlType(added));
                    Assert.Equal(new Point(300, 200), added.control.Location);
                    Assert.Same(form.canvas, added.control.Parent);
                    Assert.Same(added, form.grid.SelectedObject);
                }
                // The two sample controls plus one per control type: 2 + 9 = 11.
                Assert.Equal(11, form.cur.PWControls.Count);
                Assert.True(PWConfig.isDirty);
            }
        }

        [Fact]
        public void DropWithNoScreenAddsNothing()
        {
            cfg = SampleConfig.UseSampleConfig();
            // A GUI file with zero screens, so the window opens with no screen and cur null.
            File.WriteAllText(Path.Combine(cfg, "pwGui.txt"), "\nScreens, count is next line\n0\n");
            using (MainForm form = Open(false))
            {
                DataObject data = new DataObject(new DragControl { ControlType = PwControlType.Label });
                form.Canvas_DragDrop(form.canvas, new DragEventArgs(data, 0, 10, 10, DragDropEffects.All, DragDropEffects.Copy));
                Assert.Null(form.cur);
                Assert.Empty(form.canvas.Controls);
            }
        }

        [Fact]
        public void AnOlderLayoutWithoutListSectionsLoadsEveryScreen()
        {
            cfg = SampleConfig.UseSampleConfig();
            // Each screen block has a background colour and only the Buttons, Labels, Inputs and
            // Images counts, all zero.
            string screen = "\n\nGray\nButtons, count is next line\n0\nLabels, count is next line\n0\nInputs, count is next line\n0\nImages, count is next line\n0\n";
            // The first line names the startup screen, as the save test checks.
            File.WriteAllText(Path.Combine(cfg, "pwGui.txt"), "Main\nScreens, count is next line\n2\nMain" + screen + "Second" + screen);
            MainForm form = null;
            // Zero means loading raised no report.
            Assert.Equal(0, ClosingReports(() => form = Open(false)));
            using (form) Assert.Equal(new object[] { "Main", "Second" }, form.screens.Items.Cast<object>());
        }

        [Fact]
        public void DraggingASelectedControlMovesTheWholeSelection()
        {
            using (MainForm form = Open())
            {
                PWControl button = form.cur.PWControls["btnReset"], label = form.cur.PWControls["lblGreeting"];
                // The press selects the button alone, then SetActiveControl with two arguments
                // adds the label to the selection.
                form.Control_MouseDown(button, new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0));
                form.cur.SetActiveControl(label, null);
                Assert.True(form.cur.Selection.IsSelected(button) && form.cur.Selection.IsSelected(label));
                // Moving from the press at (5, 5) to (15, 25) is a shift of (10, 20): the button
                // goes from (20, 80) to (30, 100) and the label moves by the same amount.
                Raise(button.control, "OnMouseMove", 15, 25);
                Raise(button.control, "OnMouseUp", 5, 5);
                Assert.Equal(new Point(30, 100), button.control.Location);
                Assert.Equal(new Point(30, 40), label.control.Location);
                // A press on empty canvas empties the selection.
                Raise(form.canvas, "OnMouseDown", 1, 1);
                Assert.Empty(form.cur.Selection._resizeControls);
            }
        }

        [Fact]
        public void FormatCommandsFollowTheActiveControl()
        {
            using (MainForm form = Open())
            {
                PWControl button = form.cur.PWControls["btnReset"], label = form.cur.PWControls["lblGreeting"];
                label.FGColor = Color.Red;
                label.FontSize = "20";
                // The button is selected first and the label last, so the label is the reference
                // the Format commands copy from.
                form.cur.SetActiveControl(button, null, true);
                form.cur.SetActiveControl(label, null);
                label.Left = 50;
                Click(form, "Format", "Align Lefts");
                Click(form, "Format", "Same Width");
                Click(form, "Format", "Copy Style");
                Click(form, "Format", "Copy Font");
                // Align Lefts moves the button to the label's Left of 50, Same Width gives it the
                // label's width of 300, and the label's Top of 20 is untouched.
                Assert.Equal(new[] { 50, 300, 20 }, new[] { button.Left, button.Width, label.Top });
                Assert.Equal(Color.Red, button.FGColor);
                Assert.Equal("20", button.FontSize);
            }
        }

        [Fact]
        public void PropertyListsComeFromTheConfiguration()
        {
            using (MainForm form = Open())
            {
                PWControl logic = form.AddControl(PwControlType.ExecuteLogicButton, new Point(10, 10));
                PWControl list = form.AddControl(PwControlType.VariableList, new Point(10, 60));
                // Reads the list the property's TypeConverter offers, as the grid's drop-down
                // would.
                string[] Values(object o, string property) =>
                    TypeDescriptor.GetProperties(o)[property].Converter.GetStandardValues(null).Cast<string>().ToArray();
                Assert.Equal(new[] { "SetGreeting" }, Values(logic, "LogicChart"));
                // The sample has no array variables, so the array-only list of the VariableList is
                // empty.
                Assert.Equal(new[] { "", "Greeting", "Date" }, Values(logic, "Variable").Take(3));
                Assert.Empty(Values(list, "Variable"));
                form.NewScreen("Second");
                // The test expects only "Main" for a button added to "Second", the screen being
                // shown.
                Assert.Equal(new[] { "Main" }, Values(form.AddControl(PwControlType.ChangeFormButton, new Point(10, 10)), "ScreenName"));
            }
        }

        [Fact]
        public void RenameCopyAndDeleteKeepTheScreenInStep()
        {
            using (MainForm form = Open())
            {
                PWControl button = form.cur.PWControls["btnReset"];
                // Set through the descriptor, which raises no grid event, so the test calls
                // Renamed itself.
                TypeDescriptor.GetProperties(button)["Name"].SetValue(button, "btnGo");
                form.Renamed(button);
                Assert.Same(button, form.cur.PWControls["btnGo"]);
                Assert.False(form.cur.PWControls.ContainsKey("btnReset"));
                form.cur.SetActiveControl(button, null, true);
                Click(form, "Edit", "Copy");
                PWControl copy = form.cur.PWControlsInOrder.Last();
                // The copy sits 5 pixels right and down from the button at (20, 80) and keeps its
                // Variable.
                Assert.Equal(new Point(25, 85), copy.control.Location);
                Assert.Equal("Greeting", ((PWSetToValueButton)copy).Variable);
                Click(form, "Edit", "Delete");
                Assert.DoesNotContain(copy, form.cur.PWControls.Values);
                Assert.DoesNotContain(copy.control, form.canvas.Controls.Cast<Control>());
                // Copying and then deleting the copy leaves the two original controls.
                Assert.Equal(2, form.cur.PWControls.Count);
            }
        }

        [Fact]
        public void NameClashOnAddOrRenameGetsASuffix()
        {
            using (MainForm form = Open())
            {
                PWControl button = form.cur.PWControls["btnReset"];
                button.Name = "lblGreeting";
                form.Renamed(button);
                // A rename onto a used name gets _1; an added control with the same name then gets
                // _2.
                Assert.Equal("lblGreeting_1", button.Name);
                Assert.Same(button, form.cur.PWControls["lblGreeting_1"]);
                PWControl label = PWControlFactory.CreateNew(PwControlType.Label);
                label.Name = "lblGreeting";
                form.cur.addControl(label);
                Assert.Equal("lblGreeting_2", label.Name);
                Assert.Equal(3, form.cur.PWControls.Count);
            }
        }

        [Fact]
        public void NewAndDeleteScreenAndChooseStartup()
        {
            using (MainForm form = Open())
            {
                form.NewScreen("Second");
                form.NewScreen("Second");
                Assert.Equal(new object[] { "Main", "Second" }, form.screens.Items.Cast<object>());
                // Adding a screen shows it at once, empty.
                Assert.Equal("Second", form.cur.Name);
                Assert.Empty(form.canvas.Controls);
                Assert.Equal(Color.Gray, form.canvas.BackColor);
                form.startup.SelectedItem = "Second";
                Assert.Equal("Second", MainForm.strGUI_StartupScreen);
                form.DeleteScreen();
                Assert.False(PWConfig.currentConfig.containsForm("Second"));
                Assert.Equal("Main", MainForm.strGUI_StartupScreen);
                Assert.Equal("Main", form.cur.Name);
            }
        }

        [Fact]
        public void SaveWritesAValidConfigurationThatReadsBack()
        {
            using (MainForm form = Open())
            {
                form.NewScreen("Second");
                PWChangeFormButton change = (PWChangeFormButton)form.AddControl(PwControlType.ChangeFormButton, new Point(40, 50));
                change.ScreenName = "Main";
                form.startup.SelectedItem = "Second";
                // A save that passes clears the dirty flag.
                Assert.True(form.Save());
                Assert.False(PWConfig.isDirty);
            }
            using (MainForm form = Open(false))
            {
                Assert.Equal("Second", form.cur.Name);
                // The reloaded window opens on the saved startup screen, whose only control kept
                // its target screen.
                Assert.Equal("Main", ((PWChangeFormButton)form.cur.PWControlsInOrder.Single()).ScreenName);
                Assert.Equal(2, PWConfig.currentConfig.getForm("Main").PWControls.Count);
            }
        }

        [Fact]
        public void ClosingWithUnsavedChangesAsksToSave()
        {
            using (MainForm form = Open())
            {
                // Shown so that Close goes through FormClosing and its question.
                form.Show();
                Assert.False(PWConfig.isDirty);
                PWControl button = form.cur.PWControls["btnReset"];
                form.Control_MouseDown(button, new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0));
                Raise(button.control, "OnMouseMove", 15, 25);
                Raise(button.control, "OnMouseUp", 5, 5);
                // Dragging marked the configuration dirty, so closing asks once and Cancel keeps
                // the window open.
                Assert.Equal(1, ClosingReports(form.Close, DialogResult.Cancel));
                form.NewScreen("Second");
                Assert.True(form.Save());
                form.startup.SelectedItem = "Second";
                // Changing the startup screen after a save makes the configuration dirty again.
                Assert.Equal(1, ClosingReports(form.Close, DialogResult.Cancel));
                PWChangeFormButton change = (PWChangeFormButton)form.AddControl(PwControlType.ChangeFormButton, new Point(40, 50));
                // Yes on an invalid configuration raises the question and then the validation
                // report: two dialogs, and the window stays.
                Assert.Equal(2, ClosingReports(form.Close, DialogResult.Yes));
                change.ScreenName = "Main";
                Assert.Equal(1, ClosingReports(form.Close, DialogResult.Cancel));
                Assert.False(form.IsDisposed);
                // With the target screen set, Yes saves and closes the shown window, which
                // disposes it.
                Assert.Equal(1, ClosingReports(form.Close, DialogResult.Yes));
                Assert.True(form.IsDisposed);
                Assert.False(PWConfig.isDirty);
                Assert.Contains(change.Name, File.ReadAllLines(Path.Combine(cfg, "pwGui.txt")));
                Assert.Equal("Second", File.ReadLines(Path.Combine(cfg, "pwGui.txt")).First());
            }
        }

        [Fact]
        public void AnInvalidScreenIsReportedAndNotSaved()
        {
            using (MainForm form = Open())
            {
                string before = File.ReadAllText(Path.Combine(cfg, "pwGui.txt"));
                form.AddControl(PwControlType.ChangeFormButton, new Point(40, 50));
                bool saved = true;
                // The new ChangeFormButton has no target screen, so validation reports once and
                // nothing is written.
                Assert.Equal(1, ClosingReports(() => saved = form.Save()));
                Assert.False(saved);
                Assert.Equal("Fail", MainForm.ValidateConfigResult);
                Assert.Equal("Change Screen", MainForm.ValidateConfigErrorCode_ItemType);
                Assert.Equal(before, File.ReadAllText(Path.Combine(cfg, "pwGui.txt")));
            }
        }

        [Fact]
        public void NewControlsOfEachKindFailValidationUntilSet()
        {
            using (MainForm form = Open())
            {
                // The item type each new, unset control is reported under.
                var expected = new (PwControlType, string)[] { (PwControlType.ExecuteLogicButton, "Execute Logic"), (PwControlType.SetToValueButton, "Set Variable"),
                    (PwControlType.Label, "Output Text"), (PwControlType.TextBox, "Input Text"), (PwControlType.Image, "Image"),
                    (PwControlType.VariableList, "Variable List"), (PwControlType.DropDown, "Drop Down") };
                foreach (var (type, itemType) in expected)
                {
                    // Clearing the screen first makes the new control the only item that can fail.
                    form.cur.SelectAllCtrls();
                    form.DeleteSelected();
                    PWControl pwc = form.AddControl(type, new Point(10, 10));
                    Assert.Equal(1, ClosingReports(() => form.Save()));
                    Assert.Equal((itemType, pwc.Name), (MainForm.ValidateConfigErrorCode_ItemType, MainForm.ValidateConfigErrorCode_Item));
                }
                form.cur.SelectAllCtrls();
                form.DeleteSelected();
                form.AddControl(PwControlType.WebControl, new Point(10, 10));
                // One WebControl passes validation as it is; a second one on the same screen
                // fails.
                Assert.Equal(0, ClosingReports(() => form.Save()));
                form.AddControl(PwControlType.WebControl, new Point(10, 60));
                Assert.Equal(1, ClosingReports(() => form.Save()));
                Assert.Equal("Web Control", MainForm.ValidateConfigErrorCode_ItemType);
            }
        }

        [Fact]
        public void EachControlTypeSurvivesWriteAndRead()
        {
            using (MainForm form = Open())
            {
                foreach (PwControlType type in Enum.GetValues(typeof(PwControlType)))
                {
                    // Positions spread out by enum value, so for example value 3 lands at (70,
                    // 150).
                    PWControl pwc = form.AddControl(type, new Point(10 + (int)type * 20, 30 + (int)type * 40));
                    pwc.FGColor = Color.Blue;
                    pwc.FontSize = "18";
                }
                // Skipping the two sample controls leaves the new ones in enum order, which the
                // casts below rely on.
                var controls = form.cur.PWControlsInOrder.Skip(2).ToArray();
                ((PWChangeFormButton)controls[0]).ScreenName = "Main";
                ((PWExecuteLogicButton)controls[1]).LogicChart = "SetGreeting";
                ((PWSetToValueButton)controls[2]).Value = "7";
                ((PWImage)controls[3]).ImageMap[2] = new PWImage.PWVariableImageMap { Key = "2", TargetFile = "pump.bmp" };
                ((PWLabel)controls[4]).Variable = "Greeting";
                ((PWLabel)controls[4]).TextAlign = HorizontalAlignment.Center;
                ((PWTextBox)controls[5]).UseKeypadVariable = "Greeting";
                ((PWVariableList)controls[6]).ArrayLength = 4;
                ((PWDropDown)controls[7]).ResetVariable = "Greeting";
                ((PWWebControl)controls[8]).Argument = "page";
                // Written straight through the writer, without the validation Save runs.
                new PWV5GUIWriter().WriteConfig(PWConfig.currentLocation + @"\pwGui.txt", PWConfig.currentConfig);
                using (MainForm again = Open(false))
                {
                    foreach (PWControl before in controls)
                    {
                        PWControl after = again.cur.PWControls[before.Name];
                        Assert.Equal(before.GetType(), after.GetType());
                        Assert.Equal((before.Left, before.Top, before.Width), (after.Left, after.Top, after.Width));
                        // The image's foreground colour is left out of the check.
                        if (!(before is PWImage)) Assert.Equal("Blue", after.FGColor.Name);
                    }
                    PWControl[] read = controls.Select(c => again.cur.PWControls[c.Name]).ToArray();
                    Assert.Equal("Main", ((PWChangeFormButton)read[0]).ScreenName);
                    Assert.Equal("SetGreeting", ((PWExecuteLogicButton)read[1]).LogicChart);
                    Assert.Equal("7", ((PWSetToValueButton)read[2]).Value);
                    // A map entry prints as its key and file joined by "->".
                    Assert.Equal("2->pump.bmp", ((PWImage)read[3]).ImageMap[2].ToString());
                    Assert.Equal(("Greeting", HorizontalAlignment.Center), (((PWLabel)read[4]).Variable, ((PWLabel)read[4]).TextAlign));
                    Assert.Equal("Greeting", ((PWTextBox)read[5]).UseKeypadVariable);
                    Assert.Equal(4, ((PWVariableList)read[6]).ArrayLength);
                    Assert.Equal("Greeting", ((PWDropDown)read[7]).ResetVariable);
                    Assert.Equal("page", ((PWWebControl)read[8]).Argument);
                }
            }
        }

        [Fact]
        public void TemplatesGiveNewControlsTheirLook()
        {
            using (MainForm form = Open())
            {
                // The templates share static sample controls, so a change here reaches controls
                // the factory builds without the window being shown.
                TemplatesForm templates = new TemplatesForm();
                templates.button.BackColor = Color.Yellow;
                templates.label.BackColor = Color.Cyan;
                templates.textBox.ForeColor = Color.Green;
                try
                {
                    Assert.Equal(Color.Yellow, form.AddControl(PwControlType.SetToValueButton, new Point(1, 1)).BGColor);
                    Assert.Equal(Color.Cyan, form.AddControl(PwControlType.Label, new Point(1, 1)).BGColor);
                    Assert.Equal(Color.Green, form.AddControl(PwControlType.TextBox, new Point(1, 1)).FGColor);
                }
                finally
                {
                    // Restored in finally, since the static samples outlive this test and would
                    // change later ones.
                    templates.button.BackColor = templates.label.BackColor = Color.White;
                    templates.textBox.ForeColor = Color.Black;
                }
            }
        }
    }
}
