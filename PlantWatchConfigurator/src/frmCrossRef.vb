''' <summary>
''' Shows a grid of where program variables are referenced, and lets the user open the matching
''' logic chart or cell dialog and delete unused variables. ReturnWhereVariableReferenced rebuilds
''' the grid from the xrf* lookup functions, turns rows whose Source is "Unused" red with a
''' Wingdings delete mark, and then shows the form. Double-clicking a Logic Chart Name or Cell Type
''' cell maps the row back into the shared logic arrays and opens the matching editor;
''' double-clicking a Delete cell toggles its mark. The Delete Selected button is visible only while
''' at least one unused row is marked. Deleting compacts the shared variable arrays and then calls
''' ReturnWhereVariableReferenced("") so the grid is rebuilt from the changed data. The filter menu
''' opens a filter form, and Remove Filter shows every row again in Index order.
''' </summary>
Public Class frmCrossRef
    Inherits System.Windows.Forms.Form

    Const SCROLL_BAR_WIDTH = 320
    Dim bSortOrder As Boolean
    Dim devices As Object()
    ''' <summary>
    ''' Written in this file only by the right-click handler, just before the popup menu is shown.
    ''' </summary>
    Public gxfSelectedColumn As Integer
    Public gxfSelectedRow As Integer
    ''' <summary>
    ''' Holds the Cell Type text of the double-clicked row; ChooseActionForm reads it to pick a
    ''' dialog.
    ''' </summary>
    Dim typ As String

    ''' <summary>
    ''' Undoes a filter: it unhides every row, re-sorts by Index and resets the count label to the
    ''' full row count. The grid is hidden while this runs so it is not redrawn for each row.
    ''' </summary>
    Private Sub restoreFlexGridRowHeight()
        xrFlexGrid.Visible = False
        For i = 0 To xrFlexGrid.Rows.Count - 1
            xrFlexGrid.Rows(i).Visible = True
        Next
        xrFlexGrid.ClearSelection()
        xrFlexGrid.Sort(xrFlexGrid.Columns("Index"), System.ComponentModel.ListSortDirection.Ascending)
        NoOfReferencesText.Text = xrFlexGrid.Rows.Count
        xrFlexGrid.Visible = True
    End Sub

    Private Sub btnDeleteSelected_Click()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: columns are removed and re-added on each call, so their
    ''' styles and order below always hold. An empty VariableName lists references for every user
    ''' variable; any other value lists references for that one name only.
    ''' </summary>
    Public Function ReturnWhereVariableReferenced(VariableName As String) As String
        Dim str As String
        Dim vIdx As Integer
        Dim fidx As Integer

        'determine where variable is referenced to
        xrFlexGrid.Rows.Clear()
        xrFlexGrid.Columns.Clear()
        ' Runs before any xrfVariableWhereReferenced call, because the rows below are read back
        ' only through the xrf* functions.
        xrfClear()

        'set grid properties for consistency
        xrFlexGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        xrFlexGrid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        xrFlexGrid.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        xrFlexGrid.EnableHeadersVisualStyles = False
        xrFlexGrid.ColumnHeadersDefaultCellStyle.Font = New Font("Calibri", 10, FontStyle.Bold)
        xrFlexGrid.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised

        'add columns
        xrFlexGrid.Columns.Add("Index", "Index")
        xrFlexGrid.Columns.Add("Source", "Source")
        xrFlexGrid.Columns.Add("Device Name", "Device Name")
        xrFlexGrid.Columns.Add("Device Type", "Device Type")
        xrFlexGrid.Columns.Add("Logic Chart Name", "Logic Chart Name")
        xrFlexGrid.Columns.Add("Cell Name", "Cell Name")
        xrFlexGrid.Columns.Add("Cell Type", "Cell Type")
        xrFlexGrid.Columns.Add("Cell No.", "Cell No.")
        xrFlexGrid.Columns.Add("Variable List", "Variable List")
        xrFlexGrid.Columns.Add("Delete", "Delete")

        'align the data to center
        With xrFlexGrid
            .Columns("Index").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Source").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Device Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Device Type").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Logic Chart Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Cell Type").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Cell Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Cell No.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Variable List").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Delete").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        ' strVarName is read from index 1 up to intCurrentNumberOfVars inclusive, so the variable
        ' arrays are 1-based; a count of zero adds no rows.
        If VariableName = "" Then 'if variable is empty string "" then get all the variables
            For vIdx = 1 To intCurrentNumberOfVars 'iterate through the variable list
                xrfVariableWhereReferenced(strVarName(vIdx))
            Next
        Else
            xrfVariableWhereReferenced(VariableName)
        End If

        'display results in the grid
        'also, display the total number of referenced variables and individual countbers based on variable sources... Logic or Table or DEvice
        NoOfReferencesText.Text = xrfNumberOfReferences()
        ' The reference list is 1-based and its position becomes the Index value; with 3
        ' references the rows get Index 1, 2 and 3. Only nine values are given, so the Delete cell
        ' starts empty for every row.
        For fidx = 1 To xrfNumberOfReferences()
            xrFlexGrid.Rows.Add(New Object() {fidx, xrfReturnSource(fidx), xrfReturnDeviceName(fidx), xrfReturnDeviceType(fidx),
                xrfReturnLogicChartName(fidx), xrfReturnCellName(fidx), xrfReturnCellType(fidx), xrfReturnCellNo(fidx), xrfReturnVariableName(fidx)})
        Next

        'insert symbols "q" or "þ" to determine if the variable is referenced or not. Symbol Credit: Wing
        'put red color if value endss with "Unused" when placed under the column named, "Source"
        For r = 0 To xrFlexGrid.Rows.Count - 1
            If xrFlexGrid.Rows(r).Cells("Source").Value = "Unused" Then
                For c = 0 To xrFlexGrid.Columns.Count - 1
                    xrFlexGrid.Rows(r).Cells(c).Style.ForeColor = Color.Red
                Next
                xrFlexGrid.Rows(r).Cells("Delete").Style.Font = New Font("Wingdings", 10, FontStyle.Bold)
                xrFlexGrid.Rows(r).Cells("Delete").Value = "q"
                xrFlexGrid.Rows(r).Cells("Delete").Style.ForeColor = Color.Red

                'do not allow system variables to be deleted...???
                If IsSystemVariable(xrFlexGrid.Rows(r).Cells("Variable List").Value) = True Then
                    xrFlexGrid.Rows(r).Cells("Delete").Value = " "
                End If
            End If
            'make the strings look like hyperlinks for Logic names and Cell Types to undeerline 'em.
            If xrFlexGrid.Rows(r).Cells("Source").Value = "Logic" Then
                xrFlexGrid.Rows(r).Cells("Logic Chart Name").Style.Font = New Font("Calibri", 10, FontStyle.Underline)
                xrFlexGrid.Rows(r).Cells("Logic Chart Name").Style.ForeColor = Color.Blue
                xrFlexGrid.Rows(r).Cells("Cell Type").Style.Font = New Font("Calibri", 10, FontStyle.Underline)
                xrFlexGrid.Rows(r).Cells("Cell Type").Style.ForeColor = Color.Blue
            End If
        Next

        Me.Show()
        Return str
    End Function

    ''' <summary>
    ''' The delete button starts hidden and is shown only by the double-click handler once a row is
    ''' marked.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Me.Text = "DALVOTO - PlantWatch - Cross Reference Map (" + Application.ProductVersion.ToString() + ")"
        Dim Cancel As Integer
        Cancel = Cancel
        btnDeleteSelected.Visible = False
    End Sub

    ''' <summary>
    ''' Clearing the rows on close means a later ReturnWhereVariableReferenced call never mixes in
    ''' stale rows.
    ''' </summary>
    Private Sub Form_Unload() Handles MyBase.FormClosed
        xrFlexGrid.Rows.Clear()
        btnDeleteSelected.Visible = False
    End Sub

    ''' <summary>
    ''' Opens a new filter form with an empty selection and, unlike the menu handler below, does not
    ''' call Form_Init.
    ''' </summary>
    Private Sub mnuAddFilter_Click()
        Dim i As Integer
        Dim frmFilter As New frmXREFFilter

        frmFilter.cboFilterSelection.Text = ""

        frmFilter.Show()

    End Sub

    ''' <summary>
    ''' Copies the current logic chart and cell into the public* globals, then maps typ to the
    ''' default instance of its cell dialog. For example, typ "Math" returns dlgMathCell. Any type
    ''' not listed returns Nothing. The globals are read at intCurrentLogicIndex and
    ''' intCurrentLogicCellIndex as they are at the time of the call.
    ''' </summary>
    Function ChooseActionForm() As Form
        Dim i As Integer, f As Form

        publicCurrentLogicName = strLogicName(intCurrentLogicIndex)
        publicCurrentDevice = strLogicAssociatedDeviceName(intCurrentLogicIndex)
        publictxtname = strLogicCellName(intCurrentLogicIndex, intCurrentLogicCellIndex)
        publicdescription = strLogicCellDescription(intCurrentLogicIndex, intCurrentLogicCellIndex)
        publicCurrentLogicChartDesc = strLogicDescription(intCurrentLogicIndex)

        If typ = "If" Then
            f = dlgIfCell
        ElseIf typ = "IfThen" Then
            f = dlgIfThenCell
        ElseIf typ = "Math" Then
            f = dlgMathCell
        ElseIf typ = "FileManager" Then
            f = dlgFileManagerCell
        ElseIf typ = "DBBrowser" Then
            f = dlgDBBrowserCell
        ElseIf typ = "StoredProcedure" Then
            f = dlgStoredProcedureCell
        ElseIf typ = "PrintBarcode" Then
            f = dlgPrintBarCodeCell
        ElseIf typ = "NetworkPrint" Then
            f = dlgPrintNetworkCell
        ElseIf typ = "SubString" Then
            f = dlgSubstringCell
        ElseIf typ = "List" Then
            f = dlgListCell
        ElseIf typ = "ActionConsumeMaterial" Then
            f = dlgConsumeMaterialCell
        ElseIf typ = "ActionUnconsumeMaterial" Then
            f = dlgUnConsumeMaterialCell
        ElseIf typ = "ActionBirth" Then
            f = dlgBirthCell
        ElseIf typ = "ActionLotManagement" Then
            f = dlgLotManagementCell
        ElseIf typ = "ActionWriteToDevice" Then
            f = dlgWriteToDeviceCell
        ElseIf typ = "ActionWriteToOPC" Then
            f = dlgWriteToOPCCell
        ElseIf typ = "ActionWriteToPLC" Then
            f = dlgWriteToPLCCell
        ElseIf typ = "ActionWriteToIO" Then
            f = dlgWriteToIOCell
        ElseIf typ = "ActionWriteToFile" Then
            f = dlgWriteToFileCell
        ElseIf typ = "ActionReadFromFile" Then
            f = dlgReadFromFileCell
        ElseIf typ = "ActionCollectDataPoint" Then
            f = dlgCollectDataPointCell
        ElseIf typ = "ActionPartXfer" Then
            f = dlgPartXferCell
        ElseIf typ = "ActionTriggerExe" Then
            f = dlgTriggerExeCell
        ElseIf typ = "LoadWebPage" Then
            f = dlgLoadWebPageCell
        ElseIf typ = "ScreenControl" Then
            f = dlgChangeScreenCell
        End If

        ChooseActionForm = f
    End Function

    Private Sub xrFlexGrid_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles xrFlexGrid.CellMouseDoubleClick
        Dim i As Integer, s As String, logic_idx As Integer, dev_idx As Integer, cell_idx As Integer, v_idx As Integer

        ' Column 4 is Logic Chart Name. The first logic whose name matches is opened, and setting
        ' i to the loop bound ends the search.
        If e.RowIndex >= 0 And e.ColumnIndex = 4 Then    'double clicked on logic name
            s = xrFlexGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            For i = 1 To intCurrentNumberOfLogics
                If s = strLogicName(i) Then
                    frmMain.ExposeLogicChartEditor(i)
                    i = intCurrentNumberOfLogics
                End If
            Next
        End If

        ' Column 6 is Cell Type. ChooseActionForm is called twice: the first call only tests
        ' whether the type has a dialog. The second call runs after the logic and cell indices are
        ' updated, so the globals it copies describe the clicked row.
        If e.RowIndex >= 0 And e.ColumnIndex = 6 Then    'double clicked on logic cell name and below will activate corressponding Logic Cell dialogs

            typ = xrFlexGrid.Rows(e.RowIndex).Cells(6).Value
            If ChooseActionForm() IsNot Nothing Then
                ' If no logic name matches, intCurrentLogicIndex keeps its earlier value. If
                ' several match, the last one wins.
                For i = 1 To intCurrentNumberOfLogics
                    If xrFlexGrid.Rows(e.RowIndex).Cells(4).Value = strLogicName(i) Then
                        intCurrentLogicIndex = i
                    End If
                Next
                ' A cell matches only when its type, its name (column 5) and its number all agree.
                ' The number is compared as text against column 7, so cell 12 matches only the
                ' string "12".
                For i = 1 To MaxCount_LogicChartCells
                    If strLogicCellType(intCurrentLogicIndex, i) = xrFlexGrid.Rows(e.RowIndex).Cells(6).Value Then
                        If strLogicCellName(intCurrentLogicIndex, i) = xrFlexGrid.Rows(e.RowIndex).Cells(5).Value Then
                            If CStr(i) = xrFlexGrid.Rows(e.RowIndex).Cells(7).Value Then
                                intCurrentLogicCellIndex = i
                            End If
                        End If
                    End If
                Next i
                ChooseActionForm().Show()
            End If
        End If

        'if user doubleclicks in Delete Column, then do below
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso xrFlexGrid.Columns(e.ColumnIndex).HeaderText = "Delete" Then
            If xrFlexGrid.Rows(e.RowIndex).Cells("Source").Value = "Unused" Then  'if the variable is not used in any of the logicchart, table or devices collection, then..
                If IsSystemVariable(xrFlexGrid.Rows(e.RowIndex).Cells("Variable List").Value) = False Then 'system variables cannot be deleted
                    If xrFlexGrid.Rows(e.RowIndex).Cells("Delete").Value = "q" Then 'if the variable is not marked yet, then mark it for deletion
                        xrFlexGrid.Rows(e.RowIndex).Cells("Delete").Value = "þ"
                        xrFlexGrid.Rows(e.RowIndex).Cells("Delete").Style.ForeColor = Color.Red
                    Else
                        xrFlexGrid.Rows(e.RowIndex).Cells("Delete").Value = "q"
                        If xrFlexGrid.Rows(e.RowIndex).Cells("Source").Value <> "Unused" Then
                            xrFlexGrid.Rows(e.RowIndex).Cells("Delete").Style.ForeColor = Color.Black
                        End If
                    End If
                End If
            End If
        End If

        'show button in case a user wants to delete a variable
        btnDeleteSelected.Visible = False

        For rowNo As Integer = 0 To xrFlexGrid.Rows.Count - 1
            'if value equals Unused, then check the column, "Delete". Enable the button "Delete Selected Items" if "Delete" column is populated with þ
            If xrFlexGrid.Rows(rowNo).Cells("Source").Value = "Unused" Then
                If xrFlexGrid.Rows(rowNo).Cells("Delete").Value = "þ" Then
                    btnDeleteSelected.Visible = True
                End If
            End If
        Next
        xrFlexGrid.Visible = True
    End Sub


    Private Sub xrFlexGrid_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles xrFlexGrid.CellMouseDown
        ' Existing comment covers placement; the indices are stored after Show, so they hold this
        ' click's cell by the time a menu item runs.
        If e.Button = MouseButtons.Right Then
            ' The menu is placed at the cursor in grid coordinates. The stored row or column index
            ' is -1 when a header is clicked.
            mnuXREFPopUp.Show(sender, xrFlexGrid.PointToClient(Cursor.Position))
            gxfSelectedColumn = e.ColumnIndex
            gxfSelectedRow = e.RowIndex
        End If
    End Sub

    Private Sub xrFlexGrid_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles xrFlexGrid.ColumnHeaderMouseClick
    End Sub

    ''' <summary>
    ''' The grid is left hidden here. restoreFlexGridRowHeight, reached through Remove Filter, is
    ''' one path that makes it visible again.
    ''' </summary>
    Private Sub mnuAddFilter_Click1(sender As Object, e As EventArgs) Handles mnuAddFilter.Click
        Dim fIdx As Integer, frmFilter As New frmXREFFilter
        xrFlexGrid.Visible = False
        frmFilter.cboFilterSelection.Text = ""
        frmFilter.Form_Init()
        frmFilter.Show()
        xrFlexGrid.Visible = False
    End Sub

    Private Sub mnuRemoveFilter_Click(sender As Object, e As EventArgs) Handles mnuRemoveFilter.Click
        restoreFlexGridRowHeight()
    End Sub

    ''' <summary>
    ''' Each marked unused row is removed by finding the variable's index by name and copying every
    ''' later entry down one place. For example, with 5 entries and varIdx 2, the copies are 3→2,
    ''' 4→3 and 5→4, and intCurrentNumberOfVars drops by one. The lookup is by name, so earlier
    ''' deletions in the same pass do not throw off later rows.
    ''' </summary>
    Private Sub btnDeleteSelected_Click(sender As Object, e As EventArgs) Handles btnDeleteSelected.Click
        Dim rowNum As Integer, varIdx As Integer, varload As Integer, fIdx As Integer
        xrFlexGrid.Visible = False
        btnDeleteSelected.Visible = False
        varload = 0
        For rowNum = 0 To xrFlexGrid.Rows.Count - 1 'iterate through all the rows
            If xrFlexGrid.Rows(rowNum).Cells("Source").Value = "Unused" Then  'if the variable is not used in any of the logicchart, table or devices collection, then..
                If xrFlexGrid.Rows(rowNum).Cells("Delete").Value = "þ" Then 'check the delete column to see if the column has been selected to be deleted
                    varIdx = GetVariableIndex(xrFlexGrid.Rows(rowNum).Cells("Variable List").Value) 'get the exact variable index in the database to delete
                    ' The range also covers the system variable entries, so they shift down along
                    ' with the user variables.
                    For fIdx = 1 To (intCurrentNumberOfVars + intCurrentNumberOfSystemVars)
                        If fIdx < varIdx Then

                        End If
                        If fIdx = varIdx Then

                        End If
                        If fIdx > varIdx Then
                            VarEditCopy(fIdx, fIdx - 1)
                        End If
                    Next fIdx
                    intCurrentNumberOfVars = intCurrentNumberOfVars - 1
                    xrFlexGrid.Visible = False
                    varload = varload + 1
                End If
            End If
        Next rowNum
        ' The grid is rebuilt for all variables, so rows and Index values reflect the compacted
        ' arrays and any filter is dropped.
        ReturnWhereVariableReferenced("")
        xrFlexGrid.Visible = True
    End Sub
End Class
