using System.ComponentModel;

namespace DALVOTO.UI {
  /// <summary>
  /// Limits LogicChart to the logic charts in the current configuration.
  /// </summary>
  public class PWLogicChartPropertyEditor : TypeConverter {
    public override bool GetStandardValuesSupported(ITypeDescriptorContext context) { return true; }
    public override bool GetStandardValuesExclusive(ITypeDescriptorContext context) { return true; }

    public override System.ComponentModel.TypeConverter.StandardValuesCollection GetStandardValues(ITypeDescriptorContext context) {
      return new StandardValuesCollection(PWConfig.currentConfig.getLogicChartNames());
    }
  }
}
