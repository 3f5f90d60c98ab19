/*
 * Reads security levels as pairs of lines, a name followed by a description, and adds each pair to
 * the configuration.
 */
using System;

namespace DALVOTO.IO
{
    public class PWSecurityLevel
    {
        public string Name { get; set; }
        public string Description { get; set; }
    }


    class PWSecurityLevelReader : PWV5AbstractReader
    {
        public override void ReadConfig(string fileName, PWConfig pwConfig)
        {
            OpenFile(fileName);
            while (true)
            {
                PWSecurityLevel sec = new PWSecurityLevel();
                sec.Name = ReadText();
                if (PWConfig.debug) Console.WriteLine("Read sec level [{0}] at {1} ", sec.Name, Line);
                // A blank line or end of file in the name position ends the list, and the level is
                // not added.
                if (String.IsNullOrEmpty(sec.Name)) return;
                sec.Description = ReadText();
                pwConfig.AddSecurityLevel(sec);
            }
        }
    }
}
