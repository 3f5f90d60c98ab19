/*
 * Surrounds a target control with eight small handle panels on the target's parent and resizes the
 * target when a handle is dragged. Mouse presses, moves and releases on the target itself are
 * raised again through this class's own events, only when it is movable, for the selection list to
 * act on; moving goes through MoveControl, which marks the configuration dirty. While shown, the
 * handles follow the target through its LocationChanged and SizeChanged events. Detach drops those
 * subscriptions and disposes the handles, after which ShowResizeBoxes does nothing.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DALVOTO
{
    /// <summary>
    /// The grab handles of one selected control: eight boxes on the control's parent that resize
    /// it, while presses, moves and releases on the control itself are passed on to the selection
    /// list, which moves the whole selection with MoveControl and StopMoveControl.
    /// </summary>
    class ResizeControl
    {
        /// <summary>
        /// Same shape as MouseEventHandler, but the events are raised with this ResizeControl as
        /// sender rather than the control.
        /// </summary>
        public delegate void MouseParams(object sender, MouseEventArgs e);
        public event MouseParams MouseDown, MouseMove, MouseUp;

        private const int BoxSize = 7;
        private readonly Control _target;
        private readonly bool _movable;
        private readonly Panel[] _boxes = new Panel[8];
        /// <summary>
        /// Screen coordinates from Control.MousePosition, since the handle being dragged moves with
        /// the target and coordinates relative to it would shift mid-drag.
        /// </summary>
        private Point _pressAt;
        /// <summary>
        /// Every move measures from these bounds, not from the current ones, so the drag does not
        /// pile up its own changes.
        /// </summary>
        private Rectangle _boundsAtPress;
        /// <summary>
        /// Set by Detach so a later ShowResizeBoxes cannot put disposed handles back.
        /// </summary>
        private bool _detached;

        public ResizeControl(Control target, bool movable)
        {
            _target = target;
            _movable = movable;
            for (int i = 0; i < _boxes.Length; i++)
            {
                Panel box = new Panel { Size = new Size(BoxSize, BoxSize), BorderStyle = BorderStyle.FixedSingle, Tag = i };
                // Cursor by handle index: 1 and 6 are the top and bottom middles, 3 and 4 the
                // sides, 0 and 7 top-left and bottom-right, 2 and 5 the other two corners.
                box.Cursor = (i == 1 || i == 6) ? Cursors.SizeNS : (i == 3 || i == 4) ? Cursors.SizeWE : (i == 0 || i == 7) ? Cursors.SizeNWSE : Cursors.SizeNESW;
                box.MouseDown += Box_MouseDown;
                box.MouseMove += Box_MouseMove;
                // A resize marks the configuration dirty when the handle is released.
                box.MouseUp += (s, e) => PWConfig.isDirty = true;
                _boxes[i] = box;
            }
            _target.MouseDown += Target_MouseDown;
            _target.MouseMove += Target_MouseMove;
            _target.MouseUp += Target_MouseUp;
            _target.LocationChanged += Target_BoundsChanged;
            _target.SizeChanged += Target_BoundsChanged;
            // The handles show at once; a target without a parent yet gets none.
            ShowResizeBoxes();
        }

        /// <summary>
        /// Takes the press that selected the control, so that the same press can start dragging it.
        /// </summary>
        public void MouseDownParent(object sender, MouseEventArgs e)
        {
            // Unlike a press on the target, this one is passed on whatever the button.
            if (_movable) MouseDown?.Invoke(this, e);
        }

        public void hilight(Color color)
        {
            foreach (Panel box in _boxes) box.BackColor = color;
        }

        public void MoveControl(int dx, int dy)
        {
            _target.Location = new Point(_target.Left + dx, _target.Top + dy);
            // A zero move leaves the dirty flag alone.
            if (dx != 0 || dy != 0) PWConfig.isDirty = true;
        }

        public void StopMoveControl(int dx, int dy)
        {
            MoveControl(dx, dy);
        }

        public void HideResizeBoxes()
        {
            foreach (Panel box in _boxes) box.Visible = false;
        }

        public void ShowResizeBoxes()
        {
            if (_detached || _target.Parent == null) return;
            Rectangle r = _target.Bounds;
            // Columns just left of, centred on and just right of the target; for bounds (20, 80,
            // 120, 40) xs is 13, 76 and 140 and ys is 73, 96 and 120, with integer halving.
            int[] xs = { r.Left - BoxSize, r.Left + (r.Width - BoxSize) / 2, r.Right };
            int[] ys = { r.Top - BoxSize, r.Top + (r.Height - BoxSize) / 2, r.Bottom };
            int i = 0;
            for (int row = 0; row < 3; row++)
                for (int col = 0; col < 3; col++)
                {
                    // Skipping the centre gives eight handles numbered row by row: 0 to 2 on top,
                    // 3 and 4 on the sides, 5 to 7 below.
                    if (row == 1 && col == 1) continue;
                    Panel box = _boxes[i++];
                    box.Location = new Point(xs[col], ys[row]);
                    // Each handle is added to the target's parent only when it is not there
                    // already.
                    if (box.Parent != _target.Parent) _target.Parent.Controls.Add(box);
                    box.Visible = true;
                    // Keeps the handles above the controls they sit over.
                    box.BringToFront();
                }
        }

        public void Detach()
        {
            _detached = true;
            _target.MouseDown -= Target_MouseDown;
            _target.MouseMove -= Target_MouseMove;
            _target.MouseUp -= Target_MouseUp;
            _target.LocationChanged -= Target_BoundsChanged;
            _target.SizeChanged -= Target_BoundsChanged;
            foreach (Panel box in _boxes)
            {
                if (box.Parent != null) box.Parent.Controls.Remove(box);
                box.Dispose();
            }
        }

        private void Target_BoundsChanged(object sender, EventArgs e)
        {
            // Handles follow only while shown, so a hidden set is not brought back by a move.
            if (_boxes[0].Visible) ShowResizeBoxes();
        }

        private void Target_MouseDown(object sender, MouseEventArgs e)
        {
            if (_movable && e.Button == MouseButtons.Left) MouseDown?.Invoke(this, e);
        }

        private void Target_MouseMove(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left) return;
            if (_movable) MouseMove?.Invoke(this, e);
        }

        private void Target_MouseUp(object sender, MouseEventArgs e)
        {
            if (_movable) MouseUp?.Invoke(this, e);
        }

        private void Box_MouseDown(object sender, MouseEventArgs e)
        {
            _pressAt = Control.MousePosition;
            _boundsAtPress = _target.Bounds;
        }

        /// <summary>
        /// Boxes 0-2 are the top row, 3-4 the sides, 5-7 the bottom row; each moves the edges it
        /// stands on, by the distance the mouse has gone since the press.
        /// </summary>
        private void Box_MouseMove(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left) return;
            int i = (int)((Control)sender).Tag;
            int dx = Control.MousePosition.X - _pressAt.X;
            int dy = Control.MousePosition.Y - _pressAt.Y;
            Rectangle r = _boundsAtPress;
            int left = r.Left, top = r.Top, right = r.Right, bottom = r.Bottom;
            // Each edge is clamped to keep at least one pixel: with left 20, right 140 and dx 200,
            // the left handle gives min(220, 139) = 139, a width of 1.
            if (i == 0 || i == 3 || i == 5) left = Math.Min(r.Left + dx, r.Right - 1);
            if (i == 2 || i == 4 || i == 7) right = Math.Max(r.Right + dx, r.Left + 1);
            // Indexes 0 to 2 are the top row and move the top edge; 5 to 7 the bottom row.
            if (i <= 2) top = Math.Min(r.Top + dy, r.Bottom - 1);
            if (i >= 5) bottom = Math.Max(r.Bottom + dy, r.Top + 1);
            _target.Bounds = Rectangle.FromLTRB(left, top, right, bottom);
        }
    }
}
