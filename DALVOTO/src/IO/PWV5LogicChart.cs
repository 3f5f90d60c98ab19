using System.Collections.Generic;
using DALVOTO.IO;

namespace DALVOTO.IO
{
    /// <summary>
    /// Holds a chart name and description with its cells. PWV5LogicChartReader fills only Name.
    /// </summary>
    public class PWV5LogicChart
    {
        private List<PWCell> cells = new List<PWCell>();
        public string Name { get; set; }
        public string Description { get; set; }
        
        public void addCell(PWCell cell)
        {
            cells.Add(cell);
        }
    }
}
