/*
 * Checks that a configuration file was written for this assembly's version, and throws when the
 * numbers differ.
 */
using System;

namespace DALVOTO.IO
{
    class PWV5SystemReader : PWV5AbstractReader
    {
        public bool bExceptionExit { get; set;}

        public override void ReadConfig(string fileName, PWConfig pwConfig)
        {
            bExceptionExit = false;
            OpenFile(fileName);
            // Reads and discards the first line before the version marker.
            ReadText();
            CheckMarker("PlantwatchApplicationVersion:");
            string currentVersion = ReadText();
            Console.WriteLine("Version Number of Configuration Data: "+ currentVersion );
            string major = this.GetType().Assembly.GetName().Version.Major.ToString();
            string  minor = this.GetType().Assembly.GetName().Version.Minor.ToString();
            string  build = this.GetType().Assembly.GetName().Version.Build.ToString();

            // The parts are joined with no separators, so version 5.2.13 gives "5213", and the
            // file line must be exactly that text.
            if(major + minor + build != currentVersion)
            {
                // Set before throwing so the mismatch can be told apart from other read failures;
                // LoadConfig catches the exception, reports it and closes the reader.
                bExceptionExit = true;
                throw new Exception(String.Format(" Expected Configuration Version [{0}] at line {1} but found [{2}] ", major + minor + build, Line, currentVersion ) );
            }

        }
        
    }
}
