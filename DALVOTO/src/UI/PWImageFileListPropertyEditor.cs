/*
 * Modal editor for a PWVariableImageMap array: it fills a grid with one Key and file row per slot,
 * up to PWImage.NumImages, with empty cells for null entries. OK builds a fresh array from the
 * grid, while Cancel or closing the dialog returns the array it was given, so the property grid
 * sees no change.
 */
using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;

namespace DALVOTO.UI
{
    /// <summary>
    /// Edits PWImage.ImageMap in a dialog of eight rows, one Key and image file per row. OK gives a
    /// new array of the eight pairs; Cancel keeps the old one.
    /// </summary>
    public class PWImageFileListPropertyEditor : UITypeEditor
    {
        public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
        {
            return UITypeEditorEditStyle.Modal;
        }

        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            // The incoming array is read up to NumImages entries; a null entry shows as an empty
            // row through the ?. operators.
            PWImage.PWVariableImageMap[] map = (PWImage.PWVariableImageMap[])value;
            using (Form dialog = new Form { Text = "Image Map", Width = 460, Height = 330 })
            {
                DataGridView rows = new DataGridView { Dock = DockStyle.Fill, AllowUserToAddRows = false, AllowUserToDeleteRows = false };
                rows.Columns.Add("Key", "Key");
                rows.Columns.Add("TargetFile", "Image File");
                rows.Columns[1].Width = 300;
                for (int i = 0; i < PWImage.NumImages; i++)
                    rows.Rows.Add(map[i]?.Key, map[i]?.TargetFile);
                Button ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
                Button cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Dock = DockStyle.Bottom };
                dialog.Controls.Add(rows);
                dialog.Controls.Add(ok);
                dialog.Controls.Add(cancel);
                dialog.AcceptButton = ok;
                dialog.CancelButton = cancel;
                // Returning the same array object leaves the property unchanged.
                if (dialog.ShowDialog() != DialogResult.OK) return value;
                // Commits a cell still being typed in, so its text is read below.
                rows.EndEdit();
                PWImage.PWVariableImageMap[] edited = new PWImage.PWVariableImageMap[PWImage.NumImages];
                for (int i = 0; i < PWImage.NumImages; i++)
                    edited[i] = new PWImage.PWVariableImageMap { Key = (string)rows.Rows[i].Cells[0].Value ?? "", TargetFile = (string)rows.Rows[i].Cells[1].Value ?? "" };
                return edited;
            }
        }
    }
}
