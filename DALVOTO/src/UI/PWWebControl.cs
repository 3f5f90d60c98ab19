/*
 * Describes an embedded web page by URL, an argument for the page and a zoom factor. Its copy
 * constructor stands a captioned Label in for the control.
 */
using System;

using System.Windows.Forms;
using System.ComponentModel;

namespace DALVOTO.UI
{
    public  class PWWebControl : PWControl
    {
        public PWWebControl(Control newControl) :
            base(newControl)
        {
            webURL = "";
            // ZoomFactor is kept as text; new instances start at 1.0 with an empty URL.
            ZoomFactor = "1.0";
        }

        public PWWebControl(PWWebControl Original)
        {
            control = new System.Windows.Forms.Label();
            Copy(Original);
            // This is assigned after Copy, so the fixed caption replaces any Text that Copy
            // carried over.
            Text = "Web Control Object";
            Argument = Original.Argument;
        }
      

      
        [Category("Plant Watch")]
        [Description("Web URL to display")]
        public string webURL
        {
            get; set;
        }

        [Category("Plant Watch")]
        [Description("Any parameter to pass tp the webpage")]
        [DisplayName("Argument")]
        public string Argument
        {
            get; set;
        }

        [Category("Plant Watch")]
        [Description("Scale the Web Page to fit the screen size")]
        [DisplayName("ZoomFactor")]
        public string ZoomFactor
        {
            get; set;
        }



    }
}
