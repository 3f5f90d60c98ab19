/*
 * Holds one screen being designed: its name, description, background colour and its elements, both
 * by name and in insertion order. Elements added through addControl are renamed if their name is
 * already taken, so the two collections stay in step. Selection handling goes through a
 * SelectedControlsList, which must be set up with InitSelectionList (or the Panel constructor)
 * before SetActiveControl or SelectAllCtrls is called.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace DALVOTO.UI
{
    public class PWForm
    {
        public string Description;
        public string Name;
        public string BackgroundColor = "Gray";

        /// <summary>
        /// Keyed by control name; a renamed control keeps its old key here.
        /// </summary>
        public Dictionary<string, PWControl> PWControls = new Dictionary<string, PWControl>();
        /// <summary>
        /// Keeps the order in which elements were added.
        /// </summary>
        public readonly List<PWControl> PWControlsInOrder = new List<PWControl>();
        private int ctrlNum = 0;

        public PWForm() {
        }

        public PWForm(Panel editorPanel) {
            InitSelectionList(editorPanel);
        }

        private SelectedControlsList _selectedControls;
        /// <summary>
        /// Null until InitSelectionList runs, for example after the parameterless constructor.
        /// </summary>
        internal SelectedControlsList Selection => _selectedControls;

        public void InitSelectionList(Panel editorPanel)
        {
            _selectedControls = new SelectedControlsList(editorPanel);
        }

        /// <summary>
        /// Renames before adding because Dictionary.Add throws on a duplicate key.
        /// </summary>
        public void addControl(PWControl control) {
            ctrlNum ++;
            fixupDuplicateName(control);
            PWControls.Add(control.Name, control);
            PWControlsInOrder.Add(control);
            if (PWConfig.debug)
              Console.WriteLine("addControl -> Control name {0}", control.Name);
        }

        private void fixupDuplicateName(PWControl control) {
            var orgname = control.Name;
            int index = 0;
            // Appends a growing suffix to the original name, e.g. with "Label3" and "Label3_1"
            // taken, "Label3" becomes "Label3_2".
            while (PWControls.ContainsKey(control.Name)) {
                index++;
                control.Name = orgname + "_"+index;
                if (PWConfig.debug)
                    Console.WriteLine("Control name {0} already used, renamined to {1}", orgname, control.Name);
            }
        }

        /// <summary>
        /// Removes by the control's current name, so a rename after adding leaves the old key in
        /// PWControls.
        /// </summary>
        public void DeleteControl(PWControl control) {
            PWControls.Remove(control.Name);
            PWControlsInOrder.Remove(control);
        }

        public void SelectAllCtrls()
        {
            foreach (var control in PWControls)
            {
                // Adds each control to the selection without clearing it; there is no mouse event,
                // so null is passed.
                SetActiveControl(control.Value, null);
            }
        }

        public void SetActiveControl(PWControl pwControl, MouseEventArgs mouseEventArgs, bool ClearOldSelection = false)
        {
            if (ClearOldSelection)
            {
                _selectedControls.clear();
            }
            // The control is added to the selection before it becomes the active one.
            _selectedControls.AddResizerToControl(pwControl, mouseEventArgs);
            _selectedControls.ActiveControl = pwControl;
        }
    }
}
