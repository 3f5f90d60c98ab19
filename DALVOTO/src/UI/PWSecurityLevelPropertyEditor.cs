/*
 * Gives security-level properties a closed drop-down of the level names in the current
 * configuration.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
namespace DALVOTO.UI {
  public class PWSecurityLevelPropertyEditor: TypeConverter {
    public override bool GetStandardValuesSupported(ITypeDescriptorContext context) { return true; }
    public override bool GetStandardValuesExclusive(ITypeDescriptorContext context) { return true; }

    public override System.ComponentModel.TypeConverter.StandardValuesCollection GetStandardValues(ITypeDescriptorContext context) {
      // Both branches return the same list, so labels and every other control type see the same
      // choices.
      if (context.PropertyDescriptor.ComponentType.Name.Equals("PWLabel"))
        return new StandardValuesCollection(PWConfig.currentConfig.getSecurityLevelNames());
        return new StandardValuesCollection(PWConfig.currentConfig.getSecurityLevelNames());
    }
  }
}
