using System;
using System.Diagnostics;
using System.IO;

namespace DALVOTO.Tests
{
    /// <summary>
    /// Lays out a fresh working folder with sample/layout.sh (the paths the code names resolve there,
    /// under MONO_IOMAP=all, to a copy of the sample configuration) and makes it the current directory.
    /// Returns the configuration folder.
    /// </summary>
    static class SampleConfig
    {
        public static string UseSampleConfig()
        {
            string root = Path.Combine(Path.GetTempPath(), "pwtest-" + Guid.NewGuid().ToString("N"));
            using (Process p = Process.Start(new ProcessStartInfo("sh", "\"" + Path.Combine(RepositoryRoot(), "sample", "layout.sh") + "\" \"" + root + "\"") { UseShellExecute = false }))
                p.WaitForExit();
            Environment.CurrentDirectory = root;
            return Path.Combine(root, "c:", "PlantWatchConfig");
        }

        public static string RepositoryRoot()
        {
            string d = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(d, "sample", "layout.sh")))
                d = Path.GetDirectoryName(d.TrimEnd(Path.DirectorySeparatorChar));
            return d;
        }
    }
}
