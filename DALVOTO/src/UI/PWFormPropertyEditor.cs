/*
 * Offers a closed list of the current configuration's form names for choosing a target screen,
 * without the form being edited.
 */
using System.Collections.Generic;
using System.ComponentModel;

namespace DALVOTO.UI {
  public class PWFormPropertyEditor : TypeConverter {
    public override bool GetStandardValuesSupported(ITypeDescriptorContext context) { return true; }
    public override bool GetStandardValuesExclusive(ITypeDescriptorContext context) { return true; }

    public override System.ComponentModel.TypeConverter.StandardValuesCollection GetStandardValues(ITypeDescriptorContext context) {
      var formNames = new List<string>(PWConfig.currentConfig.getFormNames());
      // Removes only the first matching entry, and does nothing if the current form name is not in
      // the list.
      formNames.Remove(PWConfig.currentConfig.currentFormName);
      return new StandardValuesCollection(formNames);
    }
  }
}
