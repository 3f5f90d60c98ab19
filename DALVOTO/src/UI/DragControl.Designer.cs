namespace DALVOTO.UI
{
    partial class DragControl
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.Name = "DragControl";
            this.Size = new System.Drawing.Size(118, 28);
            this.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ChangeScreenBtn_MouseDown);
            this.MouseMove += new System.Windows.Forms.MouseEventHandler(this.ChangeScreenBtn_MouseMove);
            this.ResumeLayout(false);
        }
    }
}
