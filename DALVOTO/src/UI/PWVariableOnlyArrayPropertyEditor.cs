using System.ComponentModel;

namespace DALVOTO.UI {
  /// <summary>
  /// Limits an array variable property to the variables of type Array.
  /// </summary>
  public class PWVariableOnlyArrayPropertyEditor : TypeConverter {
    public override bool GetStandardValuesSupported(ITypeDescriptorContext context) { return true; }
    public override bool GetStandardValuesExclusive(ITypeDescriptorContext context) { return true; }

    public override System.ComponentModel.TypeConverter.StandardValuesCollection GetStandardValues(ITypeDescriptorContext context) {
      return new StandardValuesCollection(PWConfig.currentConfig.getVariableNamesOnlyArray());
    }
  }
}
