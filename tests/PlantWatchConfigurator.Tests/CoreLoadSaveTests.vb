<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Start (load) and save of the configuration, and the rules the load rests on.</summary>
Public Class CoreLoadSaveTests

    <Fact>
    Public Sub LoadAllConfig_ReadsTheSampleConfiguration()
        UseSampleConfig()
        LoadAllConfig()
        Assert.Equal("secret", strPWPassword)
        Assert.Equal("363", strPWDataSetVersion)
        Assert.Equal("No", strDoNotReadSecurityDongle)
        Assert.Equal(1, intCurrentNumberOfDevices)
        Assert.Equal("Tick1s", strDeviceName(1))
        Assert.Equal(1, intCurrentNumberOfLogics)
        Assert.Equal("SetGreeting", strLogicName(1))
    End Sub

    <Fact>
    Public Sub LoadAllConfig_FallsBackWithoutSystemFileAndRefusesUnknownVersions()
        Dim cfg As String = UseSampleConfig()
        File.Delete(Path.Combine(cfg, "pwsystem.txt"))
        intCurrentNumberOfDevices = 0
        LoadAllConfig()
        Assert.Equal("DefaultOperator", Security_User_Name(1))
        Assert.Equal(0, intCurrentNumberOfDevices)

        Assert.False(LoadConfigurationOfVersion("362"))
        Assert.Equal(0, intCurrentNumberOfDevices)
        Assert.True(LoadConfigurationOfVersion("363"))
        Assert.Equal(1, intCurrentNumberOfDevices)
    End Sub

    <Fact>
    Public Sub CheckForDuplicateLogicChartOnLoad_ComparesWithTheChartsReadBefore()
        strLogicName(1) = "Fill"
        strLogicName(2) = "Empty"
        Assert.True(CheckForDuplicateLogicChartOnLoad(3, "Fill"))
        Assert.False(CheckForDuplicateLogicChartOnLoad(3, "Drain"))
        Assert.False(CheckForDuplicateLogicChartOnLoad(1, "Fill"))
    End Sub

    <Fact>
    Public Sub SaveAllConfig363_WritesFilesThatLoadBackUnchanged()
        UseSampleConfig()
        LoadAllConfig()
        Dim first As String = SaveIntoNewFolder()
        LoadAllConfig()
        Assert.Equal("secret", strPWPassword)
        Assert.Equal("SetGreeting", strLogicName(1))
        Dim second As String = SaveIntoNewFolder()

        Assert.Equal(Directory.GetFiles(first).Length, Directory.GetFiles(second).Length)
        For Each f In Directory.GetFiles(first)
            Assert.Equal(File.ReadAllText(f), File.ReadAllText(Path.Combine(second, Path.GetFileName(f))))
        Next
    End Sub

    ''' <summary>Saves into a new working folder whose configuration folder is emptied first.</summary>
    Private Function SaveIntoNewFolder() As String
        Dim cfg As String = UseSampleConfig()
        For Each f In Directory.GetFiles(cfg)
            File.Delete(f)
        Next
        SaveAllConfig363()
        Assert.True(File.Exists(Path.Combine(cfg, "pwsystem.txt")))
        Return cfg
    End Function

End Class
