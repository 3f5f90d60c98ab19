/*
 * Gives font-size properties a closed drop-down of sizes and maps each size string to a shared
 * bold Helvetica font.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DALVOTO.UI {
  public class PWFontPropertyEditor : TypeConverter {
    public override bool GetStandardValuesSupported(ITypeDescriptorContext context) { return true; }
    /// <summary>
    /// Exclusive values mean the grid offers only these keys, not free text.
    /// </summary>
    public override bool GetStandardValuesExclusive(ITypeDescriptorContext context) { return true; }

    public override System.ComponentModel.TypeConverter.StandardValuesCollection GetStandardValues(ITypeDescriptorContext context)
    {
        return new StandardValuesCollection(fontMap.Keys);
    }
    /// <summary>
    /// Each Font is created once and shared by every control that uses that size, so a control must
    /// not dispose its font.
    /// </summary>
    private static readonly Dictionary<string, Font> fontMap = new Dictionary<string, Font>() {
      { "8",  new Font("Helvetica",8, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "9",  new Font("Helvetica",9, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "10", new Font("Helvetica",10, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "11", new Font("Helvetica",11, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "12", new Font("Helvetica",12, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "14", new Font("Helvetica",14, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "16", new Font("Helvetica",16, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "18", new Font("Helvetica",18, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "20", new Font("Helvetica",20, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "22", new Font("Helvetica",22, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "24", new Font("Helvetica",24, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "26", new Font("Helvetica",26, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "28", new Font("Helvetica",28, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "32", new Font("Helvetica",36, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "48", new Font("Helvetica",48, FontStyle.Bold, GraphicsUnit.Point, 0)},
      { "72", new Font("Helvetica",72, FontStyle.Bold, GraphicsUnit.Point, 0)},
    };
    /// <summary>
    /// Unknown sizes fall back to the "14" entry; a null size throws, because
    /// Dictionary.ContainsKey rejects null.
    /// </summary>
    public static Font getFontFor(string size) {
      if (fontMap.ContainsKey(size)) {
        return fontMap[size];
      } else {
        return fontMap["14"];
      }
    }
  }
}
