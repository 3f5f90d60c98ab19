/*
 * Reads chart names from a text file, one per line, and registers each as a PWV5LogicChart
 * carrying only its name, stopping at the first empty or missing line.
 */
using System;
using DALVOTO.IO;

namespace DALVOTO.IO
{
    internal class PWV5LogicChartReader : PWV5AbstractReader
    {
        public override void ReadConfig(string fileName, PWConfig pwConfig)
        {
            OpenFile(fileName);
            while (true)
            {
                PWV5LogicChart chart = new PWV5LogicChart();
                chart.Name = ReadText();
                if (string.IsNullOrEmpty(chart.Name)) return;

                try
                {
                    // A failure to add one chart is logged with its line number, and reading
                    // continues with the next name.
                    pwConfig.AddLogicChart(chart);
                    if (PWConfig.debug) System.Console.WriteLine("Line:   {0} pwConfig.AddLogicChart [{1}] ", Line, chart.Name);
                }
                catch (Exception x)
                {
                    System.Console.WriteLine("{0} adding {1} at line {2}", x.Message, chart.Name, Line);
                }
            }
        }

        /// <summary>
        /// Consumes one line either way; a line without the index prefix is only logged, not
        /// rejected.
        /// </summary>
        private void checkIndex()
        {
            string s = ReadText();
            if (s.StartsWith("index = ")) return;
            System.Console.WriteLine("expected index missed {0} at line {1}", s, Line);
        }

        private void skip(int skipCount)
        {
            for (int i = 0; i < skipCount; i++) ReadText();
        }

    }
}
