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

End Class
