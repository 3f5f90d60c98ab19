using System.ComponentModel;

namespace DALVOTO.UI {
  /// <summary>
  /// Limits a variable property to the variables that are not arrays, plus the built-in fields.
  /// </summary>
  public class PWVariableNotArrayPropertyEditor : TypeConverter {
    public override bool GetStandardValuesSupported(ITypeDescriptorContext context) { return true; }
    public override bool GetStandardValuesExclusive(ITypeDescriptorContext context) { return true; }

    public override System.ComponentModel.TypeConverter.StandardValuesCollection GetStandardValues(ITypeDescriptorContext context) {
      return new StandardValuesCollection(PWConfig.currentConfig.getVariableNamesNotArray());
    }
  }
}
