''' <summary>
''' Logic cells in the running program (RuntimeStartApp): charts of the cells without outside
''' needs, each run as a screen button runs it (LogicExecute with a value), on the configuration
''' of a fresh copy of the sample with the variables and the chart the test adds.
''' </summary>
<Collection("Runtime globals")>
Public Class CellsLogicTests

    ''' <summary>Adds the variables (13 lines each) and a chart of the given cells, each its name, its type and then its lines, and reads the configuration in.</summary>
    Private Shared Sub ReadChart(ByVal variables As String(), ByVal chartName As String, ByVal ParamArray cells As String()())
        If MainForm Is Nothing Then Begin()
        Dim cfg As String = SampleConfig.UseSampleConfig()
        For Each name In variables
            File.AppendAllLines(Path.Combine(cfg, "pwVariable.txt"), {name, "", "Local", "0", "", "", "", "", "", "", "", "", ""})
        Next
        Dim chart As New List(Of String) From {chartName, "", "Station1", "", "False", "", ""}
        For i As Integer = 1 To 30
            Dim n As String = i.ToString
            Dim cell As String() = cells.FirstOrDefault(Function(c) c(0) = n)
            If cell Is Nothing Then chart.AddRange({"Cell" & i.ToString, "", "", ""}) Else chart.AddRange({"Cell" & i.ToString}.Concat(cell.Skip(1)))
        Next
        File.AppendAllLines(Path.Combine(cfg, "pwLogic.txt"), chart)
        Ui(Sub()
               MainForm.tmrMainLoop.Enabled = False
               ReadInConfig()
           End Sub)
    End Sub

    Private Shared Sub Run(ByVal chartName As String, ByVal value As String)
        Ui(Sub() LogicExecute(GetLogicIndex(chartName, 1, 1), 0, value))
    End Sub

    <Fact>
    Public Sub SubStringIfThenAndListCellsWorkOnTheValue()
        ReadChart({"Part", "Checked", "Queue", "Queue_1", "Queue_2", "Queue_3", "Pushed", "Count", "Above"}, "Text",
            {"1", "Part", "", "SubString", "Device", "", "Constant", "5", "Constant", "2", "Part"},
            {"2", "Is42", "", "IfThen", "Variable", "Part", "=", "Constant", "42", "Device", "", "SetToValue", "Checked"},
            {"3", "Push", "", "List", "Variable", "Part", "Constant", "-", "InsertIntoStartPosition", "Queue", "3", "Pushed"},
            {"4", "Count", "", "List", "Device", "", "Constant", "-", "GetCurrentCount", "Queue", "3", "Count"},
            {"5", "IsAbove", "", "IfThen", "Constant", "42.4", ">", "Constant", "42", "Constant", "above", "SetToValue", "Above"})
        Ui(Sub()
               For Each v In {"Queue_1", "Queue_2", "Queue_3"}
                   SetVarRunTimeValue(GetVariableIndex(v), "-", 0, 0)
               Next
               SetVarRunTimeValue(GetVariableIndex("Above"), "0", 0, 0)
               intVarListItemCount(GetVariableIndex("Queue")) = 0
           End Sub)

        Run("Text", "LOT-42-A")
        Run("Text", "LOT-43-B")

        Assert.Equal("43", VarValue("Part"))
        Assert.Equal("LOT-42-A", VarValue("Checked"))   ' the IfThen cell passed only for 42
        Assert.Equal({"43", "42", "-"}, {VarValue("Queue_1"), VarValue("Queue_2"), VarValue("Queue_3")})
        Assert.Equal("2", VarValue("Count"))
        Assert.Equal("above", VarValue("Above"))   ' compared as numbers, not rounded to whole ones
    End Sub

    ''' <summary>Math and IfThen cells take an output value of five or more characters as the number it is.</summary>
    <Fact>
    Public Sub MathAndIfThenCellsCountOnFromFiveDigits()
        ReadChart({"Counter", "Total"}, "Big",
            {"1", "Count", "", "Math", "Constant", "1", "", "", "Constant", "", "IncrementAsNumber", "Counter", "Constant", "0", "", ""},
            {"2", "Add", "", "IfThen", "Constant", "1", "=", "Constant", "1", "Constant", "5", "AddAsNumbers", "Total"})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Counter"), "10000", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Total"), "100.25", 0, 0)
           End Sub)

        Run("Big", "")

        Assert.Equal({"10001", "105.25"}, {VarValue("Counter"), VarValue("Total").Trim()})
    End Sub

    ''' <summary>A member taken out where it is found leaves one member fewer: the end extract then takes the member that moved up.</summary>
    <Fact>
    Public Sub ListExtractFromFoundPositionCountsTheMemberOut()
        ReadChart({"Queue", "Queue_1", "Queue_2", "Queue_3", "Found", "Last"}, "Take",
            {"1", "TakeFound", "", "List", "Device", "", "Constant", "-", "ExtractFromFoundPosition", "Queue", "3", "Found"},
            {"2", "TakeLast", "", "List", "Device", "", "Constant", "-", "ExtractFromEndPosition", "Queue", "3", "Last"})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Queue_1"), "A", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Queue_2"), "B", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Queue_3"), "-", 0, 0)
               intVarListItemCount(GetVariableIndex("Queue")) = 2
           End Sub)

        Run("Take", "A")

        Assert.Equal({"1", "B"}, {VarValue("Found"), VarValue("Last")})
    End Sub

    ''' <summary>A full list keeps its length: an insert at the start pushes the last member out, an insert at the end replaces it, and the count stays at the length.</summary>
    <Fact>
    Public Sub ListInsertsIntoAFullListKeepItsLength()
        ReadChart({"Queue", "Queue_1", "Queue_2", "Queue_3", "Pushed", "Replaced", "Count"}, "Full",
            {"1", "PushStart", "", "List", "Device", "", "Constant", "-", "InsertIntoStartPosition", "Queue", "2", "Pushed"},
            {"2", "PushEnd", "", "List", "Constant", "Y", "Constant", "-", "InsertIntoEndPosition", "Queue", "2", "Replaced"},
            {"3", "Count", "", "List", "Device", "", "Constant", "-", "GetCurrentCount", "Queue", "2", "Count"})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Queue_1"), "A", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Queue_2"), "B", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Queue_3"), "-", 0, 0)
               intVarListItemCount(GetVariableIndex("Queue")) = 2
           End Sub)

        Run("Full", "X")

        Assert.Equal({"X", "Y", "-"}, {VarValue("Queue_1"), VarValue("Queue_2"), VarValue("Queue_3")})
        Assert.Equal({"B", "A", "2"}, {VarValue("Pushed"), VarValue("Replaced"), VarValue("Count")})
    End Sub

    ''' <summary>ClearArrayVariable clears the slots from the start for the length: start 2, length 1 clears slot 2 only.</summary>
    <Fact>
    Public Sub MathClearsItsSlots()
        ReadChart({"Arr", "Arr_1", "Arr_2", "Arr_3"}, "ClearArr",
            {"1", "Clear", "", "Math", "Constant", "", "", "", "Constant", "", "ClearArrayVariable", "Arr", "Constant", "0", "2", "1"})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Arr_1"), "a", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Arr_2"), "b", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Arr_3"), "c", 0, 0)
           End Sub)

        Run("ClearArr", "")

        Assert.Equal({"a", "", "c"}, {VarValue("Arr_1"), VarValue("Arr_2"), VarValue("Arr_3")})
    End Sub

    ''' <summary>An IfThen sum is stored as the plain number, so a later text compare with that number passes.</summary>
    <Fact>
    Public Sub IfThenStoresThePlainNumber()
        ReadChart({"Total", "Matched"}, "Plain",
            {"1", "Add", "", "IfThen", "Constant", "1", "=", "Constant", "1", "Constant", "3", "AddAsNumbers", "Total"},
            {"2", "Is5", "", "IfThen", "Variable", "Total", "=", "Constant", "5", "Constant", "yes", "SetToValue", "Matched"})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Total"), "2", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Matched"), "no", 0, 0)
           End Sub)

        Run("Plain", "")

        Assert.Equal({"5", "yes"}, {VarValue("Total"), VarValue("Matched")})
    End Sub

    ''' <summary>SetArrayVariableToValue with an empty index variable writes no slot and the chart goes on.</summary>
    <Fact>
    Public Sub MathSetArrayWithAnEmptyIndexGoesOn()
        ReadChart({"Slot", "Slot_1", "Idx", "After"}, "EmptyIdx",
            {"1", "Put", "", "Math", "Constant", "v", "", "", "Constant", "", "SetArrayVariableToValue", "Slot", "Variable", "Idx", "", ""},
            {"2", "Next", "", "Math", "Constant", "went on", "", "", "Constant", "", "SetVariableToValue", "After", "Constant", "0", "", ""})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Slot_1"), "-", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Idx"), "", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("After"), "-", 0, 0)
           End Sub)

        Run("EmptyIdx", "")

        Assert.Equal({"-", "went on"}, {VarValue("Slot_1"), VarValue("After")})
    End Sub

    ''' <summary>Mid counts from 1: a start of 0 is refused (the destination keeps its value) and the chart goes on; a length past the end takes the rest.</summary>
    <Fact>
    Public Sub SubStringRefusesAStartBeforeTheFirstCharacter()
        ReadChart({"Bad", "Tail"}, "Bounds",
            {"1", "FromZero", "", "SubString", "Device", "", "Constant", "0", "Constant", "2", "Bad"},
            {"2", "PastEnd", "", "SubString", "Device", "", "Constant", "7", "Constant", "9", "Tail"})
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("Bad"), "kept", 0, 0))

        Run("Bounds", "LOT-42-A")

        Assert.Equal("kept", VarValue("Bad"))
        Assert.Equal("-A", VarValue("Tail"))
    End Sub

    <Fact>
    Public Sub LoopShiftArrayAndSplitCellsSteerTheChart()
        ReadChart({"Counter", "Arr_1", "Arr_2", "Arr_3", "Below"}, "Flow",
            {"1", "Count", "", "Math", "Constant", "1", "", "", "Constant", "", "IncrementAsNumber", "Counter", "Constant", "0", "", ""},
            {"2", "ForLoop_1_3", "", "NoOperation"},
            {"3", "ShiftArrayDown(Arr,3)", "", "NoOperation"},
            {"4", "Fork", "", "Split"},
            {"14", "SetBelow", "", "Math", "Constant", "split", "", "", "Constant", "", "SetVariableToValue", "Below", "Constant", "0", "", ""})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Counter"), "0", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Arr_1"), "a", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Arr_2"), "b", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Arr_3"), "c", 0, 0)
           End Sub)

        Run("Flow", "")

        Assert.Equal("4", VarValue("Counter"))   ' once, then three times more through the loop
        Assert.Equal({"0", "a", "b"}, {VarValue("Arr_1"), VarValue("Arr_2"), VarValue("Arr_3")})
        Assert.Equal("split", VarValue("Below"))
    End Sub

    <Fact>
    Public Sub FileCellsReadCopyAndStartAProgram()
        ReadChart({"FirstLine", "CopyStatus", "ExeFolder"}, "Files",
            {"1", "Read", "", "ActionReadFromFile", "Variable", "FirstLine", "Constant", "", "Constant", "", "Constant", "c:/PlantWatchTemp/", "Device", "", "Constant", "txt"},
            {"2", "Copy", "", "FileManager", "Constant", "c:/PlantWatchTemp/", "Device", "", "Constant", "txt", "Constant", "c:/PlantWatchTemp/", "Constant", "copy", "Constant", "txt",
                "Copy", "", "CopyStatus", "Variable", "CopyStatus", "Constant", "", "Constant", ""},
            {"3", "Start", "", "ActionTriggerExe", "Variable", "ExeFolder", "Constant", "mark", "sh", "Hidden", "Device", "", "False", ""})
        File.WriteAllLines(Path.Combine("c:", "PlantWatchTemp", "lot.txt"), {"lot 42", "second line"})
        File.WriteAllText(Path.Combine("c:", "PlantWatchTemp", "mark.sh"), "#!/bin/sh" & vbLf & "echo ""$1"" > ""$(dirname ""$0"")/ran.txt""" & vbLf)
        Process.Start("chmod", "+x c:/PlantWatchTemp/mark.sh").WaitForExit()
        ' Mono starts a program only from a full path (on Windows the path names the drive).
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("ExeFolder"), Path.GetFullPath(Path.Combine("c:", "PlantWatchTemp")) & "/", 0, 0))

        Run("Files", "lot")

        Assert.Equal("lot 42", VarValue("FirstLine"))
        Assert.Equal("Pass", VarValue("CopyStatus"))
        Assert.Equal(File.ReadAllText(Path.Combine("c:", "PlantWatchTemp", "lot.txt")), File.ReadAllText(Path.Combine("c:", "PlantWatchTemp", "copy.txt")))
        Dim ran As String = Path.Combine("c:", "PlantWatchTemp", "ran.txt")   ' the program's mark, with the device value as its argument
        Assert.True(WaitFor(Function() File.Exists(ran) AndAlso File.ReadAllText(ran) = "lot" & vbLf, 5))
    End Sub

    ''' <summary>LogicalOr2Tags takes an empty value as not set: the other tag's 1 passes the cell and the chart goes on.</summary>
    <Fact>
    Public Sub IfLogicalOrTakesAnEmptyTagAsNotSet()
        ReadChart({"Alarm1", "Alarm2", "Either"}, "OrTags",
            {"1", "AnyAlarm", "", "If", "Variable", "Alarm1", "LogicalOr2Tags", "", "", "Variable", "Alarm2"},
            {"2", "Raise", "", "Math", "Constant", "raised", "", "", "Constant", "", "SetVariableToValue", "Either", "Constant", "0", "", ""})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Alarm1"), "", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Alarm2"), "1", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Either"), "-", 0, 0)
           End Sub)

        Run("OrTags", "")

        Assert.Equal("raised", VarValue("Either"))
    End Sub

    ''' <summary>The IfThen cell's LogicalOr2Tags takes an empty tag as not set too: the other tag's 1 passes it.</summary>
    <Fact>
    Public Sub IfThenLogicalOrTakesAnEmptyTagAsNotSet()
        ReadChart({"Alarm1", "Alarm2", "Either"}, "OrThen",
            {"1", "AnyAlarm", "", "IfThen", "Variable", "Alarm1", "LogicalOr2Tags", "Variable", "Alarm2", "Constant", "raised", "SetToValue", "Either"})
        Ui(Sub()
               SetVarRunTimeValue(GetVariableIndex("Alarm1"), "", 0, 0)
               SetVarRunTimeValue(GetVariableIndex("Alarm2"), "1", 0, 0)
           End Sub)

        Run("OrThen", "")

        Assert.Equal("raised", VarValue("Either"))
    End Sub

    ''' <summary>A Dir with one result variable writes its status: Pass when a file matches, Fail when none does.</summary>
    <Fact>
    Public Sub FileManagerDirWritesItsStatus()
        ReadChart({"Found", "DirStatus"}, "Dir",
            {"1", "Find", "", "FileManager", "Constant", "c:/PlantWatchTemp/", "Constant", "dirjob", "Constant", "", "Constant", "", "Constant", "", "Constant", "",
                "Dir", "*.csv", "DirStatus", "Variable", "Found", "Constant", "1", "Constant", "1"})
        Dim folder As String = Path.Combine("c:", "PlantWatchTemp", "dirjob")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "lot42.csv"), "42")
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("DirStatus"), "Fail", 0, 0))

        Run("Dir", "")
        Assert.Equal("Pass", VarValue("DirStatus"))
        Assert.EndsWith("lot42.csv", VarValue("Found"))

        File.Delete(Path.Combine(folder, "lot42.csv"))
        Run("Dir", "")
        Assert.Equal("Fail", VarValue("DirStatus"))
    End Sub

    ''' <summary>A Dir into an array fills the slots from the start for the length, and clears the slots that no file fills.</summary>
    <Fact>
    Public Sub FileManagerDirToAnArrayFillsItsSlots()
        ReadChart({"Files", "Files_1", "Files_2", "Files_3", "DirCount"}, "DirArray",
            {"1", "Find", "", "FileManager", "Constant", "c:/PlantWatchTemp/", "Constant", "dirarray", "Constant", "", "Constant", "", "Constant", "", "Constant", "",
                "Dir", "*.csv", "DirCount", "Array", "Files", "Constant", "1", "Constant", "2"})
        Dim folder As String = Path.Combine("c:", "PlantWatchTemp", "dirarray")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        For Each f In {"a.csv", "b.csv", "c.csv"}
            File.WriteAllText(Path.Combine(folder, f), f)
        Next
        Ui(Sub()
               For Each v In {"Files", "Files_1", "Files_2", "Files_3"}
                   SetVarRunTimeValue(GetVariableIndex(v), "-", 0, 0)
               Next
           End Sub)

        Run("DirArray", "")
        Assert.Equal({"-", "-"}, {VarValue("Files"), VarValue("Files_3")})
        Assert.Equal({True, True}, {VarValue("Files_1").EndsWith(".csv"), VarValue("Files_2").EndsWith(".csv")})
        Assert.Equal("3", VarValue("DirCount"))

        File.Delete(Path.Combine(folder, "b.csv")) : File.Delete(Path.Combine(folder, "c.csv"))
        Run("DirArray", "")
        Assert.Equal({"a.csv", ""}, {Path.GetFileName(VarValue("Files_1")), VarValue("Files_2")})
    End Sub

    ''' <summary>The LoadWebPage cell adds its argument, a constant, a variable's value or the device value, right after the address.</summary>
    <Fact>
    Public Sub LoadWebPageAddsTheArgumentToTheAddress()
        ReadChart({"Query"}, "Web",
            {"1", "ByConstant", "", "LoadWebPage", "http://localhost/plantwatch/page", "Constant", "?id=7", "", ""},
            {"2", "ByVariable", "", "LoadWebPage", "http://localhost/plantwatch/page?id=", "Variable", "Query", "", ""},
            {"3", "ByDevice", "", "LoadWebPage", "http://localhost/plantwatch/lot/", "Device", "", "", ""})
        Dim visited As New List(Of String)
        Ui(Sub()
               WebViewInitalized = True   ' as the start leaves it (the InitializeAll of an Outside* test finds the view made and is told nothing)
               SetVarRunTimeValue(GetVariableIndex("Query"), "8", 0, 0)
           End Sub)
        Ui(Sub() AddHandler MainForm.WebView21.NavigationStarting, Sub(s, e) visited.Add(e.Uri))

        Run("Web", "42")

        Assert.Equal({"http://localhost/plantwatch/page?id=7", "http://localhost/plantwatch/page?id=8", "http://localhost/plantwatch/lot/42"}, visited)
    End Sub

    ''' <summary>ChangeScreen to a name that no screen has keeps the current screen.</summary>
    <Fact>
    Public Sub ChangeScreenToAnUnknownNameKeepsTheScreen()
        ReadChart({}, "Goto", {"1", "Go", "", "ScreenControl", "ChangeScreen", "Constant", "Nowhere"})
        Ui(Sub() ScreenChange("1"))

        Run("Goto", "")

        Assert.Equal("Main", Ui(Function() strGUI_Name(intCurrentGUIIndex)))
    End Sub

End Class
