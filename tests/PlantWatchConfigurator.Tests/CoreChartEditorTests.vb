''' <summary>
''' The logic-chart editor (uclLogicEditor) on the sample chart 1, whose cell 1 is the Math cell
''' "SetText" and whose other cells are empty; and the logic data check.
''' </summary>
Public Class CoreChartEditorTests

    ''' <summary>
    ''' Each test builds its own uclLogicEditor on a fresh copy of the sample and loads chart 1 into
    ''' it; that fills the shared cells grid the asserts read.
    ''' </summary>
    Private Function OpenSampleChart() As uclLogicEditor
        UseSampleConfig()
        LoadAllConfig()
        Dim editor As New uclLogicEditor
        editor.loadChart(1)
        Return editor
    End Function

    ''' <summary>
    ''' The menu commands act on the cell at these two global indexes, not on a parameter, so the
    ''' indexes must be set before each command is called.
    ''' </summary>
    Private Sub SelectCell(row As Integer, col As Integer)
        intCurrentLogicCellRowIndex = row
        intCurrentLogicCellColIndex = col
    End Sub

    <Fact>
    Public Sub LoadChart_ShowsTheChartsCellsInTheGrid()
        Dim editor = OpenSampleChart()
        ' cells is indexed from 0 by row and column, while the strLogicCell arrays take the chart
        ' number and a place counted from 1; cells(r, c) is place r*10+c, so cells(0, 1) is place
        ' 1 and cells(1, 4) is place 14.
        Assert.Equal("SetText", cells(0, 1).txtName.Text)
        Assert.Equal("[Math]", cells(0, 1).txtType.Text)
        ' The empty place right after the used one reads Available, and the place after that reads
        ' UnAvailable.
        Assert.Equal("Available", cells(0, 2).getState())
        Assert.Equal("UnAvailable", cells(0, 3).getState())
        ' getLeftCell and getBelowCell return the neighbouring grid objects themselves, which is
        ' why Assert.Same is used.
        Assert.Same(cells(0, 1), editor.getLeftCell(0, 2))
        Assert.Same(cells(1, 1), editor.getBelowCell(0, 1))
    End Sub

    <Fact>
    Public Sub MenuCommands_InsertShiftCopyPasteAndDeleteCells()
        Dim editor = OpenSampleChart()

        SelectCell(0, 1)
        ' Inserting before place 1 moves the Math cell and its source to place 2, leaves place 1
        ' empty and redraws the grid.
        editor.InsertCellBeforeCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        Assert.Equal("", strLogicCellType(1, 1))
        Assert.Equal("Math", strLogicCellType(1, 2))
        Assert.Equal("Hello PlantWatch", strLogicCell_Math_Source(1, 2))
        Assert.Equal("[Math]", cells(0, 2).txtType.Text)

        SelectCell(0, 2)
        editor.ShiftCellLeftCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        Assert.Equal("Math", strLogicCellType(1, 1))
        Assert.Equal("", strLogicCellType(1, 2))

        SelectCell(0, 1)
        ' Copying place 1 and pasting at row 1, column 4 (place 14) carries over the name and the
        ' operation fields; the delete after it acts on place 14, which is still selected.
        editor.CopyToolStripMenuItem.PerformClick()
        SelectCell(1, 4)
        editor.PasteToolStripMenuItem.PerformClick()
        Assert.Equal("SetText", strLogicCellName(1, 14))
        Assert.Equal("Greeting", strLogicCell_Math_Variable(1, 14))

        editor.DeleteCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        Assert.Equal("", strLogicCellType(1, 14))
        Assert.Equal("[]", cells(1, 4).txtType.Text)
    End Sub

    <Fact>
    Public Sub DeleteAndInsert_LeaveNothingOfTheOldCell()
        Dim editor = OpenSampleChart()
        SelectCell(0, 1)
        editor.InsertCellBeforeCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        SelectCell(0, 2)
        ' Appending "" turns any slot left as Nothing into "", so the assert passes whether a
        ' cleared slot holds Nothing or an empty string.
        editor.DeleteCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        ' The Math cell moved from place 1 to 2, then was deleted: neither place keeps its operation.
        Assert.Equal({"", "", "", ""}, {strLogicCell_Math_Source(1, 1), strLogicCell_Math_Variable(1, 1), strLogicCell_Math_Source(1, 2), strLogicCell_Math_Variable(1, 2)}.Select(Function(v) v & ""))
    End Sub

    <Fact>
    Public Sub MenuCommands_ChangeNothingAtTheEndsOfARow()
        Dim editor = OpenSampleChart()

        SelectCell(0, 1)
        ' Shifting left at place 1 and shifting right at place 10, the two ends of row 1, change
        ' nothing; the cell at place 10 does not spill into place 11.
        editor.ShiftCellLeftCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        Assert.Equal("Math", strLogicCellType(1, 1))

        ' NoOperation at place 10 fills the row's last place, so the later insert before place 1
        ' must leave the row as it was.
        strLogicCellType(1, 10) = "NoOperation"
        SelectCell(0, 10)
        editor.ShiftCellRightCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        Assert.Equal("NoOperation", strLogicCellType(1, 10))
        Assert.Equal("", strLogicCellType(1, 11))

        ' The row is full once its last place is used: nothing is pushed off it.
        SelectCell(0, 1)
        editor.InsertCellBeforeCellMenuItemCommonLogic(Nothing, EventArgs.Empty)
        Assert.Equal("Math", strLogicCellType(1, 1))
        Assert.Equal("NoOperation", strLogicCellType(1, 10))
    End Sub

    <Fact>
    Public Sub LogicDataCheck_ReportsTheChartWithAnInvalidCell()
        UseSampleConfig()
        LoadAllConfig()
        ' The sample charts pass with 0; clearing the source type of chart 1's Math cell makes the
        ' check return 1.
        Assert.Equal(0, Logic_DataCheck_CheckAllCharts())

        strLogicCell_Math_Source_Type(1, 1) = ""
        Assert.Equal(1, Logic_DataCheck_CheckAllCharts())
    End Sub

End Class
