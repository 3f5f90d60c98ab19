using System.Drawing;
using System.Windows.Forms;

namespace DALVOTO.UI
{
    /// <summary>
    /// The default look of new buttons, labels and text boxes. Every instance shares the same three
    /// sample controls, so a change made in the window reaches the next control PWControlFactory
    /// builds. Shown, it lists the samples; clicking one puts it in the property grid.
    /// </summary>
    public class TemplatesForm : Form
    {
        private static readonly Button sharedButton = new Button { Text = "Button", Width = 120, Height = 40, ForeColor = Color.Black, BackColor = Color.White, Font = PWFontPropertyEditor.getFontFor("14") };
        private static readonly Label sharedLabel = new Label { Text = "Label", Width = 200, ForeColor = Color.Black, BackColor = Color.White };
        private static readonly TextBox sharedTextBox = new TextBox { Width = 120, ForeColor = Color.Black, BackColor = Color.White, Font = PWFontPropertyEditor.getFontFor("14") };

        public Button button = sharedButton;
        public Label label = sharedLabel;
        public TextBox textBox = sharedTextBox;

        private PropertyGrid grid;
        private FlowLayoutPanel samples;

        protected override void OnLoad(System.EventArgs e)
        {
            grid = new PropertyGrid { Dock = DockStyle.Fill, SelectedObject = button };
            samples = new FlowLayoutPanel { Dock = DockStyle.Left, Width = 230, FlowDirection = FlowDirection.TopDown };
            Text = "Templates";
            Size = new Size(560, 480);
            samples.Controls.AddRange(new Control[] { button, label, textBox });
            button.Click += Sample_Click;
            label.Click += Sample_Click;
            textBox.Enter += Sample_Click;
            Button close = new Button { Text = "Close", Dock = DockStyle.Bottom, DialogResult = DialogResult.OK };
            CancelButton = close;
            Controls.Add(grid);
            Controls.Add(samples);
            Controls.Add(close);
            base.OnLoad(e);
        }

        private void Sample_Click(object sender, System.EventArgs e)
        {
            grid.SelectedObject = sender;
        }

        /// <summary>
        /// The samples outlive the window: they leave it before it is disposed.
        /// </summary>
        protected override void OnFormClosed(FormClosedEventArgs e)
        {
            button.Click -= Sample_Click;
            label.Click -= Sample_Click;
            textBox.Enter -= Sample_Click;
            samples.Controls.Clear();
            base.OnFormClosed(e);
        }
    }
}
