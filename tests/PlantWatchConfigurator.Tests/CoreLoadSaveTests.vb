<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Start (load) and save of the configuration, and the rules the load rests on.</summary>
Public Class CoreLoadSaveTests

    ''' <summary>
    ''' UseSampleConfig returns the working configuration folder, and LoadAllConfig reads it into
    ''' the global arrays the asserts look at.
    ''' </summary>
    <Fact>
    Public Sub LoadAllConfig_ReadsTheSampleConfiguration()
        UseSampleConfig()
        LoadAllConfig()
        Assert.Equal("secret", strPWPassword)
        ' The sample is data set version 363, the version that SaveAllConfig363 writes.
        Assert.Equal("363", strPWDataSetVersion)
        Assert.Equal("No", strDoNotReadSecurityDongle)
        Assert.Equal(1, intCurrentNumberOfDevices)
        Assert.Equal("Tick1s", strDeviceName(1))
        Assert.Equal(1, intCurrentNumberOfLogics)
        Assert.Equal("SetGreeting", strLogicName(1))
    End Sub

    <Fact>
    Public Sub LoadAllConfig_FallsBackWithoutSystemFileAndRefusesUnknownVersions()
        ' Without pwsystem.txt the load still sets up a default operator user but reads no
        ' devices; the count is zeroed first, so the 0 shows that nothing was read.
        Dim cfg As String = UseSampleConfig()
        File.Delete(Path.Combine(cfg, "pwsystem.txt"))
        intCurrentNumberOfDevices = 0
        LoadAllConfig()
        Assert.Equal("DefaultOperator", Security_User_Name(1))
        Assert.Equal(0, intCurrentNumberOfDevices)

        ' LoadConfigurationOfVersion returns False and reads nothing for version 362, and returns
        ' True with the device read for version 363.
        Assert.False(LoadConfigurationOfVersion("362"))
        Assert.Equal(0, intCurrentNumberOfDevices)
        Assert.True(LoadConfigurationOfVersion("363"))
        Assert.Equal(1, intCurrentNumberOfDevices)
    End Sub

    <Fact>
    Public Sub CheckForDuplicateLogicChartOnLoad_ComparesWithTheChartsReadBefore()
        ' Only charts before the given index count: at index 3, "Fill" matches chart 1 and "Drain"
        ' matches nothing, and at index 1 no chart comes before it.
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
        ' A save, a load of that save and a second save must give the same set of files with the
        ' same text, so the save loses nothing that the load reads.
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
        ' Each call takes a new folder from UseSampleConfig and empties it, so only the files
        ' SaveAllConfig363 writes end up there, pwsystem.txt among them.
        Dim cfg As String = UseSampleConfig()
        For Each f In Directory.GetFiles(cfg)
            File.Delete(f)
        Next
        SaveAllConfig363()
        Assert.True(File.Exists(Path.Combine(cfg, "pwsystem.txt")))
        Return cfg
    End Function

    <Fact>
    Public Sub SaveAllConfig363_KeepsTheResultsOfAStoredProcedureWithoutInputs()
        UseSampleConfig()
        LoadAllConfig()
        ' Makes a stored-procedure cell at place 2 with no inputs and one result; its result lives
        ' in a new child slot after the existing ones and is linked by the child index stored on
        ' the cell.
        strLogicCellType(1, 2) = "StoredProcedure" : strLogicCellName(1, 2) = "GetOrder"
        strLogicCell_StoredProcedure_NumberOfInputs(1, 2) = "0" : strLogicCell_StoredProcedure_NumberOfResults(1, 2) = "1"
        intCurrentNumberOfStoredProcedures += 1
        Dim child As Integer = intCurrentNumberOfStoredProcedures
        strLogicCell_StoredProcedure_ChildIndex(1, 2) = CStr(child)
        strLogicCell_StoredProcedureChild_Result_Name(child, 1) = "OrderNo"
        strLogicCell_StoredProcedureChild_Result_DataType(child, 1) = "Numeric"
        strLogicCell_StoredProcedureChild_Result_Variable(child, 1) = "Greeting"
        SaveAllConfig363()

        ' The load must show no modal window, and the child index is read back from the cell
        ' rather than reused from before the save.
        Assert.Equal("", RunAndCloseMessage(Sub() LoadAllConfig()))
        child = CInt(strLogicCell_StoredProcedure_ChildIndex(1, 2))
        Assert.Equal({"OrderNo", "Numeric", "Greeting"}, {strLogicCell_StoredProcedureChild_Result_Name(child, 1),
                     strLogicCell_StoredProcedureChild_Result_DataType(child, 1), strLogicCell_StoredProcedureChild_Result_Variable(child, 1)})
        ' Place 3 stays empty and the last chart is still the sample chart, so reading the cell's
        ' result did not shift what was read after it.
        Assert.Equal({"GetOrder", "", "SetGreeting"}, {strLogicCellName(1, 2), strLogicCellType(1, 3), strLogicName(intCurrentNumberOfLogics)})
    End Sub

    <Fact>
    Public Sub LoadAllConfig_SkipsAbsentOptionalFiles_AndReadsTheFilesAfterThem()
        Dim cfg As String = UseSampleConfig()
        ' With these three files gone, the load shows no message box and still reads the charts
        ' and devices from the files after them.
        For Each f In {"pwServerConnections.txt", "pwDebugLoggingSetup.txt", "pwScreenDefaults.txt"}
            File.Delete(Path.Combine(cfg, f))
        Next
        intCurrentNumberOfLogics = 0 : intCurrentNumberOfDevices = 0
        Assert.False(ShowsMessageBox(Sub() LoadAllConfig()))
        Assert.Equal({1, 1}, {intCurrentNumberOfLogics, intCurrentNumberOfDevices})
        Assert.Equal("SetGreeting", strLogicName(1))
    End Sub

    <Fact>
    Public Sub LoadAllConfig_DropsADuplicateChart_AndLeavesTheChartBeforeItWhole()
        Dim cfg As String = UseSampleConfig()
        Dim logic As String() = File.ReadAllLines(Path.Combine(cfg, "pwLogic.txt"))
        ' The sample chart's header and its Math cell (cell 1), placed at mathAt; every other cell empty.
        Dim chart = Function(name As String, mathAt As Integer) {name}.Concat(logic.Skip(1).Take(6)).Concat(
            Enumerable.Range(1, 30).SelectMany(Function(c) If(c = mathAt, {"Cell" & c}.Concat(logic.Skip(8).Take(15)), {"Cell" & c, "", "", ""})))
        File.WriteAllLines(Path.Combine(cfg, "pwLogic.txt"), chart("SetGreeting", 1).Concat(chart("Second", 0)).Concat(chart("SetGreeting", 2)))
        Assert.True(ShowsMessageBox(Sub() LoadAllConfig()))
        Assert.Equal(2, intCurrentNumberOfLogics)
        Assert.Equal({"SetGreeting", "Math", "Second", "", ""},
                     {strLogicName(1), strLogicCellType(1, 1), strLogicName(2), strLogicCellType(2, 1), strLogicCellType(2, 2)})
    End Sub

    <Fact>
    Public Sub LoadAllConfig_KeepsTheSelectedEntityLocationPlantLineAndStation()
        UseSampleConfig()
        LoadAllConfig()
        ' The selected entity, location, plant, line and station indexes are set before the second
        ' load and must keep their values after it.
        intCurrentEntityIndex = 1 : intCurrentLocationIndex = 1 : intCurrentPlantIndex = 1 : intCurrentLineIndex = 1 : intCurrentStationIndex = 1
        LoadAllConfig()
        Assert.Equal({1, 1, 1, 1, 1}, {intCurrentEntityIndex, intCurrentLocationIndex, intCurrentPlantIndex, intCurrentLineIndex, intCurrentStationIndex})
    End Sub

    <Fact>
    Public Sub LoadAllConfig_WithoutTheEntityFile_ReportsTheError()
        Dim cfg As String = UseSampleConfig()
        ' The load does not skip pwEntity.txt when it is missing; it shows a message box instead.
        File.Delete(Path.Combine(cfg, "pwEntity.txt"))
        Assert.True(ShowsMessageBox(Sub() LoadAllConfig()))
    End Sub

End Class
