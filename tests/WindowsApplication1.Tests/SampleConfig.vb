<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lays out a fresh working folder with sample/layout.sh (the paths the code names resolve there,
''' under MONO_IOMAP=all, to a copy of the sample configuration) and makes it the current directory.
''' Returns the configuration folder.
''' </summary>
Module SampleConfig
    Public Function UseSampleConfig() As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "pwtest-" & Guid.NewGuid().ToString("N"))
        Using p = Process.Start(New ProcessStartInfo("sh", """" & Path.Combine(RepositoryRoot(), "sample", "layout.sh") & """ """ & root & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        Environment.CurrentDirectory = root
        Return Path.Combine(root, "c:", "PlantWatchConfig")
    End Function

    Public Function RepositoryRoot() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(d, "sample", "layout.sh"))
            d = Path.GetDirectoryName(d.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return d
    End Function
End Module
