/*
 * Reads variable definitions as consecutive thirteen-line records and adds each to the
 * configuration, ending at the first record whose name line is empty or missing.
 */
using System;
using DALVOTO.IO;

namespace DALVOTO.IO
{
    internal class PWV5VariableReader : PWV5AbstractReader
    {
        public override void ReadConfig(string fileName, PWConfig pwConfig)
        {
            OpenFile(fileName);
            PWVariable variable;
            while (true)
            {
                variable = new PWVariable();
                variable.Name = ReadText();
                if (string.IsNullOrEmpty(variable.Name)) return;
                variable.Description = ReadText();
                variable.vType = ReadText();
                variable.ArrayLength = ReadText();
                variable.OPCGroup = ReadText();
                variable.OPCItem = ReadText();
                // will be position and length after OPC support is backed out
                string tmp_position = ReadText();
                string tmp_length = ReadText();
                variable.PLCItem = ReadText();
                variable.PLCIDataType = ReadText();
                variable.IORack = ReadText();
                variable.IOSlot = ReadText();
                variable.IOInput = ReadText();
                                                
                // Unlike the chart reader, an exception from AddVariable is not caught and ends
                // the read.
                pwConfig.AddVariable(variable);
                if (PWConfig.debug) System.Console.WriteLine("Line:   {0} PWConfig.AddVariable [{1}] ", Line, variable.Name);
            }
        }
    }
}
