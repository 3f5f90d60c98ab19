Option Strict Off
Option Explicit On

''' <summary>
''' The grid of the logic-chart editor (hosted by frmScrollForm): three rows of ten
''' uclLogicCellEditor cells, kept in cells/ctl(row, col) with row 0 to 2 and col 1 to 10. The
''' cell at (row, col) holds the chart's cell row * 10 + col, the numbering the runtime follows
''' (the next cell is one on, the cell below ten on).
''' </summary>
Public Class uclLogicEditor

    Public Const Rows As Short = 3
    Public Const Cols As Short = 10

    Dim chartId As Short
    Dim activeRow As Short
    Dim activeCol As Short

    Public Sub New()
        InitializeComponent()

        For row As Short = 0 To Rows - 1
            For col As Short = 1 To Cols
                Dim cell As New uclLogicCellEditor
                cell.Location = New Point((col - 1) * cell.Width, row * cell.Height)
                cell.Name = "Cell" & CellIndexOf(row, col)
                cells(row, col) = cell
                ctl(row, col) = cell
                Controls.Add(cell)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The cells keep their designed size (the grid scrolls), so a scaled host form shifts no cell
    ''' over its neighbour.
    ''' </summary>
    Protected Overrides ReadOnly Property ScaleChildren As Boolean
        Get
            Return False
        End Get
    End Property

    Public Shared Function CellIndexOf(ByVal row As Short, ByVal col As Short) As Short
        Return row * Cols + col
    End Function

    Public Function getChartId() As Short
        Return chartId
    End Function

    ''' <summary>Shows the cells of a chart.</summary>
    Public Sub loadChart(ByRef chartId_ As Short)
        chartId = chartId_
        RefreshChart(chartId_)
    End Sub

    ''' <summary>
    ''' Rereads every cell of the chart from the cell tables. The links are drawn after all the
    ''' cells are set up, because each one reads its neighbours' states.
    ''' </summary>
    Public Sub RefreshChart(ByRef chartId_ As Short)
        chartId = chartId_
        For row As Short = 0 To Rows - 1
            For col As Short = 1 To Cols
                Dim cellIndex As Short = CellIndexOf(row, col)
                cells(row, col).setupCell(row, col, cellIndex, Me)
            Next
        Next
        For row As Short = 0 To Rows - 1
            For col As Short = 1 To Cols
                cells(row, col).setupLinks()
            Next
        Next
    End Sub

    Public Function getLeftCell(ByRef row As Short, ByRef col As Short) As uclLogicCellEditor
        If col > 1 Then Return cells(row, col - 1)
        Return Nothing
    End Function

    Public Function getRightCell(ByRef row As Short, ByRef col As Short) As uclLogicCellEditor
        If col < Cols Then Return cells(row, col + 1)
        Return Nothing
    End Function

    Public Function getAboveCell(ByRef row As Short, ByRef col As Short) As uclLogicCellEditor
        If row > 0 Then Return cells(row - 1, col)
        Return Nothing
    End Function

    Public Function getBelowCell(ByRef row As Short, ByRef col As Short) As uclLogicCellEditor
        If row < Rows - 1 Then Return cells(row + 1, col)
        Return Nothing
    End Function

    ''' <summary>
    ''' The cell that has the focus is the one the cell menu acts on, as for a cell clicked with
    ''' the mouse.
    ''' </summary>
    Public Sub setActiveCell(ByRef row As Short, ByRef col As Short)
        activeRow = row
        activeCol = col
        intCurrentLogicCellRowIndex = row
        intCurrentLogicCellColIndex = col
    End Sub

    ''' <summary>Opens dlgNewCell to give the cell at (row, col) a new type.</summary>
    Public Sub DisplaydlgNewCell(ByVal row As Short, ByVal col As Short)
        If Not IsCellPosition(row, col) Then Exit Sub
        Dim cellIndex As Short = CellIndexOf(row, col)
        intCurrentLogicIndex = chartId
        intCurrentLogicCellIndex = cellIndex
        dlgNewCell.setCellIndex(cellIndex)
        dlgNewCell.chartId = chartId
        cells(row, col).ChangeCellType()
    End Sub

    Private Function IsCellPosition(ByVal row As Integer, ByVal col As Integer) As Boolean
        Return row >= 0 And row < Rows And col >= 1 And col <= Cols
    End Function

    ' The menu commands act on the cell last clicked (intCurrentLogicCellRowIndex/ColIndex), within
    ' its row of the chart shown.

    ''' <summary>Empties the selected cell.</summary>
    Public Sub DeleteCellMenuItemCommonLogic(ByVal sender As Object, ByVal e As EventArgs)
        Dim row As Integer = intCurrentLogicCellRowIndex, col As Integer = intCurrentLogicCellColIndex
        If Not IsCellPosition(row, col) Then Exit Sub
        ClearCell(CellIndexOf(row, col))
        RefreshChart(chartId)
    End Sub

    ''' <summary>Moves the selected cell and those right of it one place on, leaving the selected place empty.</summary>
    Public Sub InsertCellBeforeCellMenuItemCommonLogic(ByVal sender As Object, ByVal e As EventArgs)
        InsertEmptyCell(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex)
    End Sub

    ''' <summary>Moves the cells right of the selected one one place on, leaving an empty place after it.</summary>
    Public Sub InsertCellAfterCellMenuItemCommonLogic(ByVal sender As Object, ByVal e As EventArgs)
        InsertEmptyCell(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex + 1)
    End Sub

    ''' <summary>Exchanges the selected cell with its left neighbour.</summary>
    Public Sub ShiftCellLeftCellMenuItemCommonLogic(ByVal sender As Object, ByVal e As EventArgs)
        SwapCells(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex, intCurrentLogicCellColIndex - 1)
    End Sub

    ''' <summary>Exchanges the selected cell with its right neighbour.</summary>
    Public Sub ShiftCellRightCellMenuItemCommonLogic(ByVal sender As Object, ByVal e As EventArgs)
        SwapCells(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex, intCurrentLogicCellColIndex + 1)
    End Sub

    ''' <summary>
    ''' Opens an empty place at (row, col) by moving that cell and the rest of the row one place
    ''' right. The row's last cell must be empty; a full row, or a place off the row, changes nothing.
    ''' </summary>
    Private Sub InsertEmptyCell(ByVal row As Integer, ByVal col As Integer)
        If Not IsCellPosition(row, col) OrElse strLogicCellType(chartId, CellIndexOf(row, Cols)) <> "" Then
            Beep()
            Exit Sub
        End If
        For c As Integer = Cols - 1 To col Step -1
            LogicEditCopy(chartId, CellIndexOf(row, c), chartId, CellIndexOf(row, c + 1), True)
        Next
        ClearCell(CellIndexOf(row, col))
        RefreshChart(chartId)
    End Sub

    ''' <summary>
    ''' Exchanges the cells at (row, col1) and (row, col2) through the scratch chart 0; a place off
    ''' the row changes nothing. The selection follows the moved cell.
    ''' </summary>
    Private Sub SwapCells(ByVal row As Integer, ByVal col1 As Integer, ByVal col2 As Integer)
        If Not IsCellPosition(row, col1) Or Not IsCellPosition(row, col2) Then
            Beep()
            Exit Sub
        End If
        Dim index1 As Short = CellIndexOf(row, col1), index2 As Short = CellIndexOf(row, col2)
        LogicEditCopy(chartId, index1, 0, index1, True)
        LogicEditCopy(chartId, index2, chartId, index1, True)
        LogicEditCopy(0, index1, chartId, index2, True)
        ClearCell(index1, 0)
        intCurrentLogicCellColIndex = col2
        RefreshChart(chartId)
    End Sub

    ''' <summary>
    ''' Empties the cell as a place never used: every field of the cell tables at (chart, cellIndex),
    ''' of whatever type (LogicEditCopy copies only the source type's fields, so copying an empty
    ''' cell over it would leave them). The child tables, indexed by slot, not by cell, stay.
    ''' </summary>
    Private Sub ClearCell(ByVal cellIndex As Integer, Optional ByVal chart As Integer = -1)
        If chart = -1 Then chart = chartId
        For Each f As Reflection.FieldInfo In GetType(modDeclaration).GetFields()
            Dim table As Array = TryCast(f.GetValue(Nothing), Array)
            If f.Name.StartsWith("strLogicCell") And Not f.Name.Contains("Child_") And table IsNot Nothing AndAlso table.Rank = 2 Then table.SetValue(Nothing, chart, cellIndex)
        Next
        strLogicCellName(chart, cellIndex) = ""
        strLogicCellDescription(chart, cellIndex) = ""
        strLogicCellType(chart, cellIndex) = ""
    End Sub

    Private Sub ChangeCellTypeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangeCellTypeToolStripMenuItem.Click
        DisplaydlgNewCell(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToolStripMenuItem.Click
        If Not IsCellPosition(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex) Then Exit Sub
        bolLogicEditorClipboardFilled = True
        intCopyLogicIndex = chartId
        intCopyLogicCellIndex = CellIndexOf(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PasteToolStripMenuItem.Click
        If Not bolLogicEditorClipboardFilled Or Not IsCellPosition(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex) Then Exit Sub
        LogicEditCopy(intCopyLogicIndex, intCopyLogicCellIndex, chartId, CellIndexOf(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex), False)
        RefreshChart(chartId)
    End Sub

    Private Sub DeleteCellToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteCellToolStripMenuItem.Click
        DeleteCellMenuItemCommonLogic(sender, e)
    End Sub

    Private Sub InsertCellBeforeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertCellBeforeToolStripMenuItem.Click
        InsertCellBeforeCellMenuItemCommonLogic(sender, e)
    End Sub

    Private Sub InsertCellAfterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertCellAfterToolStripMenuItem.Click
        InsertCellAfterCellMenuItemCommonLogic(sender, e)
    End Sub

    Private Sub ShiftCellLeftToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShiftCellLeftToolStripMenuItem.Click
        ShiftCellLeftCellMenuItemCommonLogic(sender, e)
    End Sub

    Private Sub ShiftCellRightToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShiftCellRightToolStripMenuItem.Click
        ShiftCellRightCellMenuItemCommonLogic(sender, e)
    End Sub

End Class
