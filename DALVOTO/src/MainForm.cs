/*
 * Builds the screen editor window around the static PWConfig.currentConfig: the toolbar picks the
 * shown screen and the startup screen, toolbox buttons are dragged onto a canvas panel to add
 * controls, and a property grid edits the pressed control. The screen on show is held in cur;
 * ShowScreen swaps the canvas contents and, the first time a screen is shown, sets up its
 * selection list and hooks mouse handlers onto each of its controls. Most edits set
 * PWConfig.isDirty, which FormClosing checks before asking to save. Save runs PWV5GUIWriter's
 * validation, reads its verdict from the static ValidateConfig fields and writes pwGui.txt only on
 * "Pass".
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DALVOTO.IO;
using DALVOTO.UI;

namespace DALVOTO
{
    /// <summary>
    /// The editor's window: the screens of PWConfig.currentConfig on a canvas, a toolbox of
    /// DragControl buttons to drop new controls, and a property grid for the selected control.
    /// </summary>
    public class MainForm : Form
    {
        /// <summary>
        /// Static, so it is shared with the readers and writers and outlives any one window; the
        /// constructor and FillScreenLists treat a name that is not among the screens as no startup
        /// screen.
        /// </summary>
        public static string strGUI_StartupScreen = "";
        /// <summary>
        /// Save reads this after the writer's ValidateConfig and goes on only when it is exactly
        /// "Pass"; the tests read "Fail" here after a failed save.
        /// </summary>
        public static string ValidateConfigResult = "";
        /// <summary>
        /// Together with the three fields below, these describe the failing screen, item, item type
        /// and error; the tests check the item type and item name.
        /// </summary>
        public static string ValidateConfigErrorCode_Screen = "";
        public static string ValidateConfigErrorCode_Item = "";
        public static string ValidateConfigErrorCode_ItemType = "";
        public static string ValidateConfigErrorCode_Error = "";

        /// <summary>
        /// AllowDrop is needed for DragEnter and DragDrop to fire; ShowScreen sizes the canvas to
        /// the screen resolution inside a scrolling area.
        /// </summary>
        internal readonly Panel canvas = new Panel { AllowDrop = true };
        internal readonly PropertyGrid grid = new PropertyGrid { Dock = DockStyle.Right, Width = 320 };
        internal readonly ToolStripComboBox screens = new ToolStripComboBox { DropDownStyle = ComboBoxStyle.DropDownList };
        internal readonly ToolStripComboBox startup = new ToolStripComboBox { DropDownStyle = ComboBoxStyle.DropDownList };
        internal readonly TextBox newScreenName = new TextBox { Width = 125 };
        /// <summary>
        /// Null before any screen is shown, when the configuration has no screens, and briefly
        /// during DeleteScreen; the commands that start with a null check do nothing then.
        /// </summary>
        internal PWForm cur;

        public MainForm()
        {
            Text = "PlantWatch Screen Editor";
            Size = new Size(1260, 860);
            MenuStrip menu = new MenuStrip();
            // The templates window is disposed by the using block once its modal run ends.
            menu.Items.Add(MenuOf("File", ("Save", (s, e) => Save()), ("Templates...", (s, e) => { using (var t = new TemplatesForm()) t.ShowDialog(this); }), ("Exit", (s, e) => Close())));
            menu.Items.Add(MenuOf("Edit", ("Copy", (s, e) => CopySelected()), ("Delete", (s, e) => DeleteSelected()), ("Select All", (s, e) => cur?.SelectAllCtrls())));
            // Each Format item goes through Fmt, so it does nothing while nothing is selected.
            menu.Items.Add(MenuOf("Format", ("Align Lefts", Fmt(l => l.AlignLeft_Click)), ("Align Centers", Fmt(l => l.AlignCentersVert_Click)),
                ("Align Rights", Fmt(l => l.AlignRight_Click)), ("Align Tops", Fmt(l => l.AlignTop_Click)), ("Align Middles", Fmt(l => l.AlignCentersHoriz_Click)),
                ("Align Bottoms", Fmt(l => l.AlignBottom_Click)), ("Same Width", Fmt(l => l.SameWidth_Click)), ("Same Height", Fmt(l => l.SameHeight_Click)),
                ("Space Evenly", Fmt(l => l.SpaceEvenly_Click)), ("Copy Style", Fmt(l => l.CopyStyle_Click)), ("Copy Font", Fmt(l => l.CopyFont_Click))));
            // NewScreen takes the trimmed text of the toolbox text box and ignores an empty name
            // or one already used.
            menu.Items.Add(MenuOf("Screen", ("New Screen", (s, e) => NewScreen(newScreenName.Text.Trim())), ("Delete Screen", (s, e) => DeleteScreen())));
            ToolStrip tools = new ToolStrip();
            tools.Items.AddRange(new ToolStripItem[] { new ToolStripLabel("Screen:"), screens, new ToolStripLabel("Startup screen:"), startup });
            FlowLayoutPanel toolbox = new FlowLayoutPanel { Dock = DockStyle.Left, Width = 140, FlowDirection = FlowDirection.TopDown };
            // One DragControl per PwControlType value, so a new control type gets a toolbox button
            // without changes here.
            foreach (PwControlType type in Enum.GetValues(typeof(PwControlType)))
                toolbox.Controls.Add(new DragControl { ControlType = type, Text = type.ToString() });
            toolbox.Controls.AddRange(new Control[] { new Label { Text = "New screen name:", AutoSize = true, Margin = new Padding(3, 20, 3, 3) }, newScreenName });
            Panel area = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = Color.DimGray };
            area.Controls.Add(canvas);
            // The fill panel comes first in the collection; WinForms docks from the end of the
            // collection, so the menu, toolbar, toolbox and grid take their edges first and the
            // area gets only what remains.
            Controls.AddRange(new Control[] { area, grid, toolbox, tools, menu });
            MainMenuStrip = menu;

            // Only a DragControl payload is accepted, so Canvas_DragDrop can cast the data without
            // checking.
            canvas.DragEnter += (s, e) => e.Effect = e.Data.GetDataPresent(typeof(DragControl)) ? DragDropEffects.Copy : DragDropEffects.None;
            canvas.DragDrop += Canvas_DragDrop;
            // A press on empty canvas clears the selection and empties the grid.
            canvas.MouseDown += (s, e) => { cur?.Selection.clear(); grid.SelectedObject = null; };
            grid.PropertyValueChanged += Grid_PropertyValueChanged;
            // Refilling the list sets the index to -1 and raises this event, which the guard
            // ignores.
            screens.SelectedIndexChanged += (s, e) => { if (screens.SelectedIndex >= 0) ShowScreen(screens.Text); };
            // Re-selecting the name that is already the startup screen, as FillScreenLists does,
            // does not mark the configuration dirty.
            startup.SelectedIndexChanged += (s, e) => { if (startup.SelectedIndex >= 0 && startup.Text != strGUI_StartupScreen) { strGUI_StartupScreen = startup.Text; PWConfig.isDirty = true; } };
            FormClosing += MainForm_FormClosing;

            // Shows the startup screen if it exists, else the first one; with no screens
            // FirstOrDefault gives null, nothing is selected and cur stays null.
            string[] names = PWConfig.currentConfig.getFormNames();
            FillScreenLists(names.Contains(strGUI_StartupScreen) ? strGUI_StartupScreen : names.FirstOrDefault());
        }

        private static ToolStripMenuItem MenuOf(string text, params (string, EventHandler)[] items)
        {
            ToolStripMenuItem menu = new ToolStripMenuItem(text);
            foreach (var (itemText, handler) in items) menu.DropDownItems.Add(itemText, null, handler);
            return menu;
        }

        /// <summary>
        /// A Format command runs the selection's own handler, when something is selected.
        /// </summary>
        private EventHandler Fmt(Func<SelectedControlsList, EventHandler> handler) => (s, e) =>
        {
            // Nothing selected, nothing happens and the configuration stays clean.
            if (cur == null || cur.Selection._resizeControls.Count == 0) return;
            handler(cur.Selection)(s, e);
            PWConfig.isDirty = true;
            grid.Refresh();
        };

        /// <summary>
        /// Refills both lists from the configuration. Setting screens.SelectedItem raises
        /// SelectedIndexChanged, which calls ShowScreen; a null name leaves both lists unselected
        /// and shows nothing.
        /// </summary>
        private void FillScreenLists(string show)
        {
            string[] names = PWConfig.currentConfig.getFormNames();
            screens.Items.Clear();
            screens.Items.AddRange(names);
            startup.Items.Clear();
            startup.Items.AddRange(names);
            startup.SelectedItem = names.Contains(strGUI_StartupScreen) ? strGUI_StartupScreen : null;
            screens.SelectedItem = show;
        }

        internal void ShowScreen(string name)
        {
            // The outgoing screen's selection is cleared before its controls leave the canvas.
            if (cur != null) cur.Selection.clear();
            canvas.Controls.Clear();
            grid.SelectedObject = null;
            PWConfig.currentConfig.currentFormName = name;
            cur = PWConfig.currentConfig.getForm(name);
            // A null Selection marks a screen that has never been shown, so the selection list and
            // the mouse hooks are set up once per screen; showing it again reuses them instead of
            // stacking duplicate handlers.
            if (cur.Selection == null)
            {
                cur.InitSelectionList(canvas);
                foreach (PWControl pwc in cur.PWControlsInOrder) Hook(pwc);
            }
            canvas.BackColor = cur.BackgroundColor.GetColorFromString();
            // TryParse leaves 0 for empty or bad text, and 0 or less falls back, so an empty width
            // gives a canvas 800 wide.
            int.TryParse(PWConfig.screenResolutionWidth, out int w);
            int.TryParse(PWConfig.screenResolutionHeight, out int h);
            canvas.Size = new Size(w > 0 ? w : 800, h > 0 ? h : 600);
            // Controls go back onto the canvas in their stored order.
            foreach (PWControl pwc in cur.PWControlsInOrder) canvas.Controls.Add(pwc.control);
        }

        private void Hook(PWControl pwc)
        {
            // Presses go through Control_MouseDown; each release refreshes the grid so it shows
            // the position and size left by a drag.
            pwc.control.MouseDown += (s, e) => Control_MouseDown(pwc, e);
            pwc.control.MouseUp += (s, e) => grid.Refresh();
        }

        /// <summary>
        /// A click selects the control alone, a shift-click adds it to the selection; a press on a
        /// control that is already selected keeps the selection, so the group can be dragged.
        /// </summary>
        internal void Control_MouseDown(PWControl pwc, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left) return;
            // A plain press on an unselected control passes true to SetActiveControl to start a
            // new selection; shift, or a press on an already selected control, passes false to
            // keep it.
            bool add = (ModifierKeys & Keys.Shift) != 0 || cur.Selection.IsSelected(pwc);
            cur.SetActiveControl(pwc, e, !add);
            grid.SelectedObject = pwc;
        }

        internal void Canvas_DragDrop(object sender, DragEventArgs e)
        {
            // DragEnter accepted only DragControl data, so this cast holds.
            DragControl tool = (DragControl)e.Data.GetData(typeof(DragControl));
            // e.X and e.Y are screen coordinates; PointToClient turns them into canvas
            // coordinates, so the control lands where the mouse was released.
            if (cur != null) AddControl(tool.ControlType, canvas.PointToClient(new Point(e.X, e.Y)));
        }

        internal PWControl AddControl(PwControlType type, Point at)
        {
            PWControl pwc = PWControlFactory.CreateNew(type);
            pwc.control.Location = at;
            // The control is put on the canvas and brought to the front before it joins the
            // screen, then hooked and selected alone.
            canvas.Controls.Add(pwc.control);
            pwc.control.BringToFront();
            cur.addControl(pwc);
            Hook(pwc);
            Select(pwc);
            return pwc;
        }

        private void Select(PWControl pwc)
        {
            cur.SetActiveControl(pwc, null, true);
            grid.SelectedObject = pwc;
        }

        internal void CopySelected()
        {
            if (cur == null) return;
            // The snapshot is needed because Select changes the selection while the loop runs.
            foreach (PWControl original in cur.Selection._resizeControls.Keys.ToList())
            {
                PWControl copy = PWControlFactory.GetCopy(original);
                copy.control.BringToFront();
                cur.addControl(copy);
                Hook(copy);
                Select(copy);
            }
        }

        internal void DeleteSelected()
        {
            if (cur == null) return;
            // A snapshot, since RemoveSelectedControl changes the dictionary being walked.
            foreach (PWControl pwc in cur.Selection._resizeControls.Keys.ToList())
            {
                // Each control leaves the selection before it is deleted from the screen and taken
                // off the canvas.
                cur.Selection.RemoveSelectedControl(pwc);
                cur.DeleteControl(pwc);
                canvas.Controls.Remove(pwc.control);
            }
            grid.SelectedObject = null;
            PWConfig.isDirty = true;
        }

        private void Grid_PropertyValueChanged(object sender, PropertyValueChangedEventArgs e)
        {
            PWConfig.isDirty = true;
            // Only a change to Name re-files the control; other properties just mark the
            // configuration dirty and refresh the grid.
            if (e.ChangedItem.PropertyDescriptor.Name == "Name") Renamed((PWControl)grid.SelectedObject);
            grid.Refresh();
        }

        /// <summary>
        /// Files the control under its new name, found by the control itself rather than by the
        /// grid's old value (under Mono that holds the new name); a name that another control
        /// holds gets a suffix, as on add.
        /// </summary>
        internal void Renamed(PWControl pwc)
        {
            // First throws if the control is no longer on this screen. addControl files it again
            // and adds a suffix on a clash: renaming btnReset to lblGreeting beside an existing
            // lblGreeting gives lblGreeting_1.
            cur.PWControls.Remove(cur.PWControls.First(entry => entry.Value == pwc).Key);
            cur.PWControlsInOrder.Remove(pwc);
            cur.addControl(pwc);
        }

        internal void NewScreen(string name)
        {
            // Empty and already used names are ignored, so adding "Second" twice gives one screen.
            if (name == "" || PWConfig.currentConfig.containsForm(name)) return;
            PWConfig.currentConfig.AddForm(new PWForm { Name = name, Description = name });
            PWConfig.isDirty = true;
            // Refilling the lists with the new name selected shows the new, empty screen.
            FillScreenLists(name);
        }

        internal void DeleteScreen()
        {
            // The last remaining screen cannot be deleted.
            if (cur == null || PWConfig.currentConfig.getNumScreens() < 2) return;
            cur.Selection.clear();
            PWConfig.currentConfig.DeleteForm(cur);
            // cur is cleared so no command works on the deleted screen until FillScreenLists shows
            // the first one.
            cur = null;
            string first = PWConfig.currentConfig.getFormNames()[0];
            // If the startup screen was the deleted one it moves to the first remaining screen:
            // deleting a startup screen "Second" leaves "Main".
            if (!PWConfig.currentConfig.containsForm(strGUI_StartupScreen)) strGUI_StartupScreen = first;
            PWConfig.isDirty = true;
            FillScreenLists(first);
        }

        /// <summary>
        /// Validates every screen (each failing one is reported by the writer) and writes pwGui.txt
        /// only when all pass.
        /// </summary>
        internal bool Save()
        {
            // Validation runs over the whole configuration; the result comes back through the
            // static fields, not a return value.
            PWV5GUIWriter writer = new PWV5GUIWriter();
            writer.ValidateConfig(PWConfig.currentConfig);
            // On failure the file is left as it was and false is returned, which FormClosing uses
            // to keep the window open.
            if (ValidateConfigResult != "Pass") return false;
            // The file path is built by joining currentLocation and the file name with a
            // backslash.
            writer.WriteConfig(PWConfig.currentLocation + @"\pwGui.txt", PWConfig.currentConfig);
            return true;
        }

        /// <summary>
        /// Unsaved changes ask whether to save: Yes saves as File > Save does and stays open when
        /// that fails, No closes, Cancel stays.
        /// </summary>
        private void MainForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (!PWConfig.isDirty) return;
            DialogResult answer = MessageBox.Show(this, "Save the changes to the screens?", Text, MessageBoxButtons.YesNoCancel);
            // && binds tighter than ||, so Save runs only on Yes; closing is cancelled on Cancel,
            // or on Yes when Save returns false.
            e.Cancel = answer == DialogResult.Cancel || answer == DialogResult.Yes && !Save();
        }
    }
}
