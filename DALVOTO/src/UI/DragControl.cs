using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing.Design;

namespace DALVOTO.UI
{
    public partial class DragControl : Button
    {
        [Category("Plant Watch")]
        [Description("Type of PW object")]
        public PwControlType ControlType
        { get; set; }

        /// <summary>
        /// Set on mouse down and cleared on the next mouse move, so a drag starts only once per
        /// press.
        /// </summary>
        private bool mouseIsDown = false;

        public DragControl()
        {
            InitializeComponent();
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            Cursor = Cursors.Default;
        }
        protected override void OnMouseEnter(EventArgs e)
        {
            base.OnMouseEnter(e);
            Cursor = Cursors.Hand;
        }

        /// <summary>
        /// Overridden without calling base, so the MouseDown event never fires and
        /// ChangeScreenBtn_MouseDown is not reached; this override is what sets the flag.
        /// </summary>
        protected override void OnMouseDown(MouseEventArgs e)
        {
            mouseIsDown = true;
        }

        private void ChangeScreenBtn_MouseDown(object sender, MouseEventArgs e)
        {
            mouseIsDown = true;
        }

        private void ChangeScreenBtn_MouseMove(object sender, MouseEventArgs e)
        {
            if (mouseIsDown)
            {
                // The flag is cleared before DoDragDrop, which blocks until the drop ends: moves
                // during the drag (Mono still delivers them) and later moves without a new press
                // start no second drag.
                mouseIsDown = false;
                this.DoDragDrop(this, DragDropEffects.All);
            }
            mouseIsDown = false;
        }
    }
}
