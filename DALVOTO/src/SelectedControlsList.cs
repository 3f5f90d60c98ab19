/*
 * Manages a multi-selection of PWControl items on a panel. Each selected control gets a
 * ResizeControl, stored in _resizeControls, and ActiveControl is the reference that the alignment,
 * sizing and style commands copy from. Mouse events from any resizer drive a group move: a press
 * records the offset, each move shifts every resizer by the same delta, and release ends the move
 * through StopMoveControl. The geometry commands hide each resizer's boxes, change the control,
 * and then show the boxes again so the handles follow the new bounds. Removing a control or
 * clearing the selection unsubscribes the handlers and detaches the resizers.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DALVOTO
{
    class SelectedControlsList
    {
        /// <summary>
        /// Mouse position at the last resizer press; moves are measured as deltas from this point.
        /// </summary>
        private int XOffset, YOffset;

        /**
         * This is the control that will be used for the resize actions
         **/
        public DALVOTO.UI.PWControl ActiveControl;
        private Panel _panel;
        /// <summary>
        /// True from a resizer's MouseDown until its MouseUp; MouseMove does nothing at other
        /// times.
        /// </summary>
        private bool moving = false;

        /**
        *  A resize control is created for each control when it is selected
        **/
        public readonly Dictionary<DALVOTO.UI.PWControl, ResizeControl> _resizeControls = new Dictionary<DALVOTO.UI.PWControl, ResizeControl>();

        public SelectedControlsList(Panel panel)
        {
            _resizeControls = new Dictionary<DALVOTO.UI.PWControl, ResizeControl>();
            _panel = panel;
        }

        /// <summary>
        /// Every existing resizer is highlighted before the branch. A control that is already
        /// selected only becomes ActiveControl here; a new one gets its resizer and handlers but
        /// becomes active through AddSelectedControl.
        /// </summary>
        public void AddResizerToControl(DALVOTO.UI.PWControl pwControl, MouseEventArgs mouseEventArgs)
        {
            foreach (DALVOTO.UI.PWControl pwc in _resizeControls.Keys)
                _resizeControls[pwc].hilight(Color.White);

            if (_resizeControls.ContainsKey(pwControl))
            {
                _resizeControls[pwControl].hilight(Color.White);
                ActiveControl = pwControl;
            }
            else
            {
                ResizeControl rzCtrl = new ResizeControl(pwControl.control, true);
                _resizeControls.Add(pwControl, rzCtrl);
                _resizeControls[pwControl].hilight(Color.White);
                rzCtrl.MouseDown += new ResizeControl.MouseParams(ResizeControl_MouseDown);
                rzCtrl.MouseMove += new ResizeControl.MouseParams(ResizeControl_MouseMove);
                rzCtrl.MouseUp += new ResizeControl.MouseParams(ResizeControl_MouseUp);
                if (mouseEventArgs != null)
                {
                    // Forwards the mouse press that caused the selection to the new resizer;
                    // callers pass null when there was no press.
                    rzCtrl.MouseDownParent(null, mouseEventArgs);
                }
            }
        }
        /***
         * Capture the mouse offset
         ***/
        private void ResizeControl_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            XOffset = e.X;
            YOffset = e.Y;
            moving = true;
        }
        /***
         *  Move the item where the mouse has gone, keeping 
         * all controls in formation with each other
         ***/
        private void ResizeControl_MouseMove(object sender, MouseEventArgs e)
        {
            if (moving)
            {
                // For example, a press at (10,20) followed by a move to (15,18) gives moveX 5 and
                // moveY -2, and every selected resizer moves by that amount, so the group keeps
                // its layout.
                int moveY = e.Y - YOffset;
                int moveX = e.X - XOffset;
                foreach (ResizeControl rzCtrl in _resizeControls.Values)
                {
                    rzCtrl.MoveControl(moveX, moveY);
                }
            }
        }
        private void ResizeControl_MouseUp(object sender, MouseEventArgs e)
        {
            moving = false;
            // The final delta is calculated the same way as during the drag and passed to every
            // resizer to finish the move.
            int moveY = e.Y - YOffset;
            int moveX = e.X - XOffset;
            foreach (var rzCtrl in _resizeControls.Values)
            {
                rzCtrl.StopMoveControl(moveX, moveY);
            }
        }

        /**
         * Add a control to the selection
         **/
        public void AddSelectedControl(DALVOTO.UI.PWControl pwControl, MouseEventArgs mouseEventArgs)
        {
            AddResizerToControl(pwControl, mouseEventArgs);
            ActiveControl = pwControl;
        }

        /**
         * Remove an item from the active list
         **/
        public void RemoveSelectedControl(DALVOTO.UI.PWControl pwControl)
        {
            if (IsSelected(pwControl))
            {
                DeleteResizerFor(pwControl);
                // When the removed control was active, whichever remaining key enumerates first
                // becomes active: AddResizerToControl finds it already selected and assigns
                // ActiveControl.
                if (ActiveControl == pwControl)
                {
                    if (_resizeControls.Count > 0)
                    {
                        AddResizerToControl(_resizeControls.Keys.First(), null);
                    }
                    else
                    {
                        ActiveControl = null;
                    }
                }
            }
        }


        /**
         * Delete the resize control currently associated with the given DALVOTO control
         **/
        public void DeleteResizerFor(DALVOTO.UI.PWControl pwCtrl)
        {
            if (_resizeControls.ContainsKey(pwCtrl))
            {
                ResizeControl rz = _resizeControls[pwCtrl];
                // Unsubscribing with a new delegate works because delegates compare equal when
                // their target and method match.
                rz.MouseDown -= new ResizeControl.MouseParams(ResizeControl_MouseDown);
                rz.MouseMove -= new ResizeControl.MouseParams(ResizeControl_MouseMove);
                rz.MouseUp -= new ResizeControl.MouseParams(ResizeControl_MouseUp);

                rz.Detach();
                _resizeControls.Remove(pwCtrl);
            }
        }

        /***
         * Return true if the item associated with the control is selected
         ***/
        public bool IsSelected(DALVOTO.UI.PWControl pwCtrl)
        {
            return _resizeControls.ContainsKey(pwCtrl);
        }

        /// <summary>
        /// Detaches and forgets every resizer but leaves ActiveControl unchanged.
        /// </summary>
        public void clear()
        {
            foreach (var rzCtrl in _resizeControls.Values)
            {
                rzCtrl.MouseDown -= new ResizeControl.MouseParams(ResizeControl_MouseDown);
                rzCtrl.MouseMove -= new ResizeControl.MouseParams(ResizeControl_MouseMove);
                rzCtrl.MouseUp -= new ResizeControl.MouseParams(ResizeControl_MouseUp);
                rzCtrl.Detach();
            }
            _resizeControls.Clear();
        }

        /// <summary>
        /// The alignment and sizing handlers below need ActiveControl to be set. The active control
        /// is part of the loop, so it is assigned its own value.
        /// </summary>
        public void AlignLeft_Click(object sender, System.EventArgs e)
        {
            foreach (DALVOTO.UI.PWControl pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Left = ActiveControl.control.Left;
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }


        public void AlignCentersVert_Click(object sender, System.EventArgs e)
        {
            // For example, an active Left of 100 and Width of 40 give a centre of 120, and a
            // control 30 wide is then placed at Left 105.
            int x = ActiveControl.Left + (ActiveControl.Width / 2);
            foreach (DALVOTO.UI.PWControl pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Left = x - (pwc.Width / 2);
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }


        public void AlignRight_Click(object sender, System.EventArgs e)
        {
            // Right edge of the active control; each control's Left is set so that its own right
            // edge lands there.
            int x = ActiveControl.control.Left + ActiveControl.Width;
            foreach (DALVOTO.UI.PWControl pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Left = x - pwc.Width;
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }

        public void AlignTop_Click(object sender, System.EventArgs e)
        {
            foreach (DALVOTO.UI.PWControl pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Top = ActiveControl.Top;
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }

        public void AlignBottom_Click(object sender, System.EventArgs e)
        {
            // Bottom edge of the active control; each control's Top is set so that its bottom edge
            // matches it.
            int y = ActiveControl.Top + ActiveControl.Height;
            foreach (DALVOTO.UI.PWControl pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Top = y - pwc.Height;
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }
        public void UpdateResizeBoxes()
        {
            foreach (DALVOTO.UI.PWControl pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }

        public void AlignCentersHoriz_Click(object sender, System.EventArgs e)
        {
            // Centre line of the active control; integer division rounds odd heights down.
            int y = ActiveControl.Top + (ActiveControl.Height / 2);
            foreach (var pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Top = y - pwc.Height / 2;
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }

        public void SameWidth_Click(object sender, System.EventArgs e)
        {
            foreach (var pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Width = ActiveControl.Width;
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }

        public void SameHeight_Click(object sender, System.EventArgs e)
        {
            foreach (var pwc in _resizeControls.Keys)
            {
                _resizeControls[pwc].HideResizeBoxes();
                pwc.Height = ActiveControl.Height;
                _resizeControls[pwc].ShowResizeBoxes();
            }
        }
        /// <summary>
        /// Spacing uses the union of all bounds and the summed sizes, and gap = (span - total) / (n
        /// - 1). For example, three controls 20 high in a span of 100 give (100 - 60) / 2 = 20, so
        /// their tops land at boundary.Top, +40 and +80. Controls are placed in dictionary order,
        /// not sorted by position.
        /// </summary>
        public void SpaceEvenly_Click(object sender, System.EventArgs e)
        {
            bool first = true;
            Rectangle boundary = new Rectangle();
            int height = 0;
            int width = 0;
            int n = 0;
            foreach (var pwc in _resizeControls.Keys)
            {
                if (first)
                {
                    boundary = pwc.control.Bounds;
                    first = false;
                }
                else
                {
                    boundary = Rectangle.Union(boundary, pwc.control.Bounds);
                }
                height += pwc.Height;
                width += pwc.Width;
                n++;
            }
            // Stops early so that n - 1 is never zero in the divisions below.
            if (n < 2) return;
            int extvert = (boundary.Height - height) / (n - 1);
            int exthoriz = (boundary.Width - width) / (n - 1);
            // Each axis is handled on its own; a gap of zero or less, as when controls overlap on
            // that axis, leaves that axis unchanged.
            if (extvert > 0)
            {
                int vertPos = boundary.Top;
                foreach (var pwc in _resizeControls.Keys)
                {
                    _resizeControls[pwc].HideResizeBoxes();
                    pwc.Top = vertPos;
                    vertPos += pwc.Height + extvert;
                    _resizeControls[pwc].ShowResizeBoxes();
                }
            }
            if (exthoriz > 0)
            {
                int horizPos = boundary.Left;
                foreach (var pwc in _resizeControls.Keys)
                {
                    _resizeControls[pwc].HideResizeBoxes();
                    pwc.Left = horizPos;
                    horizPos += pwc.Width + exthoriz;
                    _resizeControls[pwc].ShowResizeBoxes();
                }
            }

        }

        /// <summary>
        /// Only colours change, so the resize boxes do not need to be redrawn.
        /// </summary>
        public void CopyStyle_Click(object sender, System.EventArgs e)
        {
            foreach (var pwc in _resizeControls.Keys)
            {
                pwc.BGColor = ActiveControl.BGColor;
                pwc.FGColor = ActiveControl.FGColor;
            }
        }
        /// <summary>
        /// Only the font size is copied from the active control.
        /// </summary>
        public void CopyFont_Click(object sender, System.EventArgs e)
        {
            foreach (var pwc in _resizeControls.Keys)
            {
                pwc.FontSize = ActiveControl.FontSize;
            }
        }

    }
}
