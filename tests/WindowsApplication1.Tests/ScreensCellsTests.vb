''' <summary>
''' Logic cells in the running program (RuntimeStartApp): the chart Cells, as a screen button runs
''' it with a value, passes its If cell only for "go"; then its Math cell sets Greeting, its
''' WriteToFile cell writes the value to c:\PlantWatchTemp\cells.txt and its ScreenControl cell
''' changes to the screen Second (of sample/PlantWatchScreens). A failed If skips the rest of its row.
''' </summary>
<Collection("Runtime globals")>
Public Class ScreensCellsTests

    <Fact>
    Public Sub ChartOfCellsRunsItsRowOnlyWhenTheIfPasses()
        If MainForm Is Nothing Then Begin()
        Dim cfg As String = SampleConfig.UseSampleConfig()
        For Each f In Directory.GetFiles(Path.Combine(RepositoryRoot(), "sample", "PlantWatchScreens"))
            File.Copy(f, Path.Combine(cfg, Path.GetFileName(f)), True)
        Next
        Dim chart As New List(Of String) From {"Cells", "cells without outside needs", "Station1", "", "False", "", "",
            "Cell1", "IsGo", "", "If", "Device", "", "=", "", "", "Constant", "go",
            "Cell2", "Copy", "", "Math", "Device", "", "", "", "Constant", "", "SetVariableToValue", "Greeting", "Constant", "0", "", "",
            "Cell3", "Write", "", "ActionWriteToFile", "Device", "", "No", "Constant", "c:\PlantWatchTemp\", "Constant", "cells", "Constant", "txt", "No",
            "Cell4", "Big", "", "ScreenControl", "ChangeScreen", "Constant", "Second"}
        For i As Integer = 5 To 30
            chart.AddRange({"Cell" & i.ToString, "", "", ""})
        Next
        File.AppendAllLines(Path.Combine(cfg, "pwLogic.txt"), chart)
        Dim runCells = Sub(value As String) Ui(Sub() LogicExecute(GetLogicIndex("Cells", 1, 1), 0, value))

        Ui(Sub()
               MainForm.tmrMainLoop.Enabled = False
               ReadInConfig()
               SetVarRunTimeValue(GetVariableIndex("Greeting"), "before", 0, 0)
               ScreenChange(CStr(GetScreenIndex("Main")))
           End Sub)
        runCells("stop")
        Assert.Equal("before", VarValue("Greeting"))
        Assert.False(File.Exists(Path.Combine("c:", "PlantWatchTemp", "cells.txt")))

        runCells("go")
        Assert.Equal("go", VarValue("Greeting"))
        Assert.Equal("go", File.ReadAllText(Path.Combine("c:", "PlantWatchTemp", "cells.txt")))
        Ui(Sub() MainForm.RefreshScreenObjects())
        Assert.Equal("Second", strCurrentGUIName)
        Ui(Sub()
               ScreenChange(CStr(GetScreenIndex("Main")))
               intLastGUIIndex = 0   ' the next refresh builds the screen of the configuration read then
           End Sub)
    End Sub

End Class
