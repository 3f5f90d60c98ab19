/*
 * Abstract base for button wrappers; wrapping a control sets the Button's flat style to Popup.
 */
using System.Windows.Forms;
namespace DALVOTO.UI
{
    public abstract class PWButton : PWControl
    {
        public PWButton(Control newBtn) : base(newBtn)
        {
            ((Button)control).FlatStyle = FlatStyle.Popup;
        }

        public PWButton() { }
    }
}
