' Edits the child records of one database-browser logic cell: ten screen rows of variable, column,
' column type, length, operator and condition, laid over a longer stored list that pages five
' records at a time. ClearChildRecordsObjects binds the designer controls into the row arrays and
' fills their choice lists, so it must run before the form loads, because LoadData and
' SaveDisplayedChildData reach the controls only through those arrays. SaveDisplayedChildData
' writes the visible rows back into the program-wide per-cell arrays at their offset positions,
' and LoadData reads them out again. Every page move and OK saves before anything else happens.
' The cell is picked by intCurrentLogicIndex and intCurrentLogicCellIndex, and its child set by
' the number held in strLogicCell_DBBrowser_ChildIndex.
Option Strict Off
Option Explicit On

Friend Class dlgDBBrowserChildrenCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Row control arrays run from 1 to 10 and slot 0 is left empty. They stay Nothing until
	''' ClearChildRecordsObjects assigns the designer controls, so txtColumn holds combo boxes even
	''' though its prefix says text box.
	''' </summary>
	Private cboVariable(10) As System.Windows.Forms.ComboBox
	Private txtColumn(10) As System.Windows.Forms.ComboBox
	Private cboColumnType(10) As System.Windows.Forms.ComboBox
	Private txtColumnLength(10) As System.Windows.Forms.TextBox
	Private cboOperator(10) As System.Windows.Forms.ComboBox
	Private txtCondition(10) As System.Windows.Forms.TextBox
	Private lblRowIndex(10) As System.Windows.Forms.Label
	''' <summary>
	''' Count of stored records scrolled past. Screen row k shows stored record k +
	''' ScrollDown_Offset, and the value moves in steps of 5, so pages overlap: at offset 5 the
	''' screen shows records 6 to 15, and records 6 to 10 were also on the first page.
	''' </summary>
	Private ScrollDown_Offset As Short
	''' <summary>
	''' Closes without saving the visible rows. Records already written by an earlier page move stay
	''' in the stored arrays, and so does a child index allocated by that save.
	''' </summary>
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click

		Me.Close()
		
	End Sub
	
	Private Sub cmdPageDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPageDown.Click
        ' Saving before the offset changes writes the edits back to the records they came from.
        ' Doing it afterwards would store them five records too far down.
        SaveDisplayedChildData()
        ScrollDown_Offset = ScrollDown_Offset + 5

		Call LoadData()
		
	End Sub
	
	Private Sub cmdPageUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPageUp.Click
        SaveDisplayedChildData()
        ' Keeps the offset from going below 0: from 5 it returns to 0. At 0 the rows are still
        ' saved, but nothing reloads because the view doesn't move.
        If ScrollDown_Offset > 4 Then
			ScrollDown_Offset = ScrollDown_Offset - 5
			
			Call LoadData()
		End If
	End Sub
	
	Private Sub dlgDBBrowserChildrenCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Each load starts on the page that shows stored records 1 to 10.
        ScrollDown_Offset = 0

        Me.Text = "DBBrowser Record Setup - [" & "Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"

        Call LoadData()
		
	End Sub
	
	''' <summary>
	''' Saves the screen, then sets the cell's child count to the number of records before the first
	''' fully blank one and clears everything after it.
	''' </summary>
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		Dim indx As Short
		Dim ErrMessage As String
		Dim MandatoryCheckOK As Boolean
		Dim j, k, LastChildRecord As Short
		
		MandatoryCheckOK = True
		If MandatoryCheckOK = True Then
            SaveDisplayedChildData()
            ' The index is stored as a string and converted implicitly to Short here, which Option
            ' Strict Off allows. The save above has already given a new cell its index.
            j = strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)

			For k = 1 To MaxCount_DBBRowser_ChildRecords
				' A record counts as blank only when all six of its fields are empty. If records 1
				' to 3 are filled and record 4 is blank, LastChildRecord becomes 3.
				If strLogicCell_DBBrowserChild_Variable(j, k) = "" And strLogicCell_DBBrowserChild_Column(j, k) = "" And strLogicCell_DBBrowserChild_ColumnType(j, k) = "" And strLogicCell_DBBrowserChild_ColumnLength(j, k) = "" And strLogicCell_DBBrowserChild_Operator(j, k) = "" And strLogicCell_DBBrowserChild_Condition(j, k) = "" Then
					LastChildRecord = k - 1
                    Exit For
                End If
            Next k
			
			strLogicCell_DBBrowser_ChildCount(intCurrentLogicIndex, intCurrentLogicCellIndex) = LastChildRecord
			' Records after the first blank one are erased. In the example, a filled record 6
			' after a blank record 4 is discarded, so the stored list never has gaps below the
			' count.
			For k = LastChildRecord + 1 To MaxCount_DBBRowser_ChildRecords
				strLogicCell_DBBrowserChild_Variable(j, k) = ""
				strLogicCell_DBBrowserChild_Column(j, k) = ""
				strLogicCell_DBBrowserChild_ColumnType(j, k) = ""
				strLogicCell_DBBrowserChild_ColumnLength(j, k) = ""
				strLogicCell_DBBrowserChild_Operator(j, k) = ""
				strLogicCell_DBBrowserChild_Condition(j, k) = ""
			Next k
			
			Me.Close()
		Else
			MsgBox(ErrMessage)
		End If
	End Sub
	
	''' <summary>
	''' Shows the stored rows k + ScrollDown_Offset of the cell's child set in the ten screen rows;
	''' the inverse of SaveDisplayedChildData. A cell without a child set shows empty rows.
	''' </summary>
	Public Sub LoadData()
		Dim j, k As Short
		j = 0
		If strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "" Then
			j = CShort(strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex))
		End If
		For k = 1 To 10
			lblRowIndex(k).Text = CStr(k + ScrollDown_Offset)
			If j = 0 Then
				cboVariable(k).Text = ""
				txtColumn(k).Text = ""
				cboColumnType(k).Text = ""
				txtColumnLength(k).Text = ""
				cboOperator(k).Text = ""
				txtCondition(k).Text = ""
			Else
				cboVariable(k).Text = strLogicCell_DBBrowserChild_Variable(j, k + ScrollDown_Offset)
				txtColumn(k).Text = strLogicCell_DBBrowserChild_Column(j, k + ScrollDown_Offset)
				cboColumnType(k).Text = strLogicCell_DBBrowserChild_ColumnType(j, k + ScrollDown_Offset)
				txtColumnLength(k).Text = strLogicCell_DBBrowserChild_ColumnLength(j, k + ScrollDown_Offset)
				cboOperator(k).Text = strLogicCell_DBBrowserChild_Operator(j, k + ScrollDown_Offset)
				txtCondition(k).Text = strLogicCell_DBBrowserChild_Condition(j, k + ScrollDown_Offset)
			End If
		Next k
	End Sub

	''' <summary>
	''' Writes the ten screen rows into stored records k + ScrollDown_Offset of the cell's child
	''' set. For example, at offset 10 screen row 1 goes to record 11. It also copies the pending
	''' tmp header settings into the cell's arrays.
	''' </summary>
	Public Sub SaveDisplayedChildData()

		' In create mode the first save takes the next child-set number and stores it as the
		' cell's index. Switching to "Edit" makes later saves from paging or OK reuse that number
		' instead of allocating another.
		If DBBrowserCreateOrEdit = "Create" Then
			CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
            strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = CStr(CurrentNumberOfDBBrowsers)
            DBBrowserCreateOrEdit = "Edit"
        End If

        ' The tmp header values are copied on every save, so page moves and OK each store the
        ' current header settings along with the rows.
        strLogicCell_DBBrowser_DatabaseConnection(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_DatabaseConnection
        strLogicCell_DBBrowser_Database(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_Database
        strLogicCell_DBBrowser_Table(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_Table
        strLogicCell_DBBrowser_Command(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_Command
        strLogicCell_DBBrowser_ArraysAreUsed(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_ArraysAreUsed
        strLogicCell_DBBrowser_ArrayStart_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_ArrayStart_Type
        strLogicCell_DBBrowser_ArrayStart_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_ArrayStart_Value
        strLogicCell_DBBrowser_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_ArrayLength_Type
        strLogicCell_DBBrowser_ArrayLength_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_ArrayLength_Value
        strLogicCell_DBBrowser_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_UseResultVariable
        strLogicCell_DBBrowser_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = tmpLogicCell_DBBrowser_ResultVariable

        Dim j, k As Short
		j = 0
		
		' Without a stored index, j stays 0 and the rows are written into child set 0.
		If strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "" Then
			j = CShort(strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex))
        Else

        End If
		' Records which chart and cell own child set j, so the set can be traced back to its cell.
		strLogicCell_DBBrowser_AssociatedLogicChart(j) = CStr(intCurrentLogicIndex)
        strLogicCell_DBBrowser_AssociatedLogicCell(j) = CStr(intCurrentLogicCellIndex)
        For k = 1 To 10
			strLogicCell_DBBrowserChild_Variable(j, k + ScrollDown_Offset) = cboVariable(k).Text
			strLogicCell_DBBrowserChild_Column(j, k + ScrollDown_Offset) = txtColumn(k).Text
            strLogicCell_DBBrowserChild_ColumnType(j, k + ScrollDown_Offset) = cboColumnType(k).Text
            strLogicCell_DBBrowserChild_ColumnLength(j, k + ScrollDown_Offset) = txtColumnLength(k).Text
            strLogicCell_DBBrowserChild_Operator(j, k + ScrollDown_Offset) = cboOperator(k).Text
            strLogicCell_DBBrowserChild_Condition(j, k + ScrollDown_Offset) = txtCondition(k).Text
        Next k
	End Sub
	
	''' <summary>
	''' Runs row by row on the designer controls directly, so it doesn't depend on the row arrays.
	''' An empty column combo is handed, with the table name chosen in dlgDBBrowserCell, to
	''' LoadDBColumnNames, and the combo's text after that call is kept in strLastVariable for that
	''' row.
	''' </summary>
	Public Sub LoadDBBColumnNames()
		' Only empty column boxes are reloaded, so a column already chosen is left alone.
		If _cboColumn_1.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_1)
            strLastVariable(1) = _cboColumn_1.Text
        End If
        ' A row with no variable has its column text cleared, even if the text was set just above.
        If _cboVariable_1.Text = "" Then _cboColumn_1.Text = ""

        If _cboColumn_2.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_2)
            strLastVariable(2) = _cboColumn_2.Text
        End If
        If _cboVariable_2.Text = "" Then _cboColumn_2.Text = ""

        If _cboColumn_3.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_3)
            strLastVariable(3) = _cboColumn_3.Text
        End If
        If _cboVariable_3.Text = "" Then _cboColumn_3.Text = ""

        If _cboColumn_4.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_4)
            strLastVariable(4) = _cboColumn_4.Text
        End If
        If _cboVariable_4.Text = "" Then _cboColumn_4.Text = ""

        If _cboColumn_5.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_5)
            strLastVariable(5) = _cboColumn_5.Text
        End If
        If _cboVariable_5.Text = "" Then _cboColumn_5.Text = ""

        If _cboColumn_6.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_6)
            strLastVariable(6) = _cboColumn_6.Text
        End If
        If _cboVariable_6.Text = "" Then _cboColumn_6.Text = ""

        If _cboColumn_7.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_7)
            strLastVariable(7) = _cboColumn_7.Text
        End If
        If _cboVariable_7.Text = "" Then _cboColumn_7.Text = ""

        If _cboColumn_8.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_8)
            strLastVariable(8) = _cboColumn_8.Text
        End If
        If _cboVariable_8.Text = "" Then _cboColumn_8.Text = ""

        If _cboColumn_9.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_9)
            strLastVariable(9) = _cboColumn_9.Text
        End If
        If _cboVariable_9.Text = "" Then _cboColumn_9.Text = ""

        If _cboColumn_10.Text = "" Then
            Call LoadDBColumnNames(dlgDBBrowserCell.cboTableNames.Text, _cboColumn_10)
            strLastVariable(10) = _cboColumn_10.Text
        End If
        If _cboVariable_10.Text = "" Then _cboColumn_10.Text = ""

    End Sub

    ''' <summary>
    ''' Binds the named row controls into the row arrays and resets all ten rows to blank. It
    ''' rebuilds each row's choice lists, and the variable lists depend on ArrayMode.
    ''' </summary>
    Public Sub ClearChildRecordsObjects(ByRef ArrayMode As String)

		Dim k As Short
		Dim j, StartIndex, UpperBound, ArrayLength As Short

        ' These assignments are what make the arrays usable. LoadData, SaveDisplayedChildData and
        ' SetChildVisiblilty all index them and would fail on Nothing before this runs.
        cboVariable(1) = _cboVariable_1
        cboVariable(2) = _cboVariable_2
        cboVariable(3) = _cboVariable_3
        cboVariable(4) = _cboVariable_4
        cboVariable(5) = _cboVariable_5
        cboVariable(6) = _cboVariable_6
        cboVariable(7) = _cboVariable_7
        cboVariable(8) = _cboVariable_8
        cboVariable(9) = _cboVariable_9
        cboVariable(10) = _cboVariable_10

        txtColumn(1) = _cboColumn_1
        txtColumn(2) = _cboColumn_2
        txtColumn(3) = _cboColumn_3
        txtColumn(4) = _cboColumn_4
        txtColumn(5) = _cboColumn_5
        txtColumn(6) = _cboColumn_6
        txtColumn(7) = _cboColumn_7
        txtColumn(8) = _cboColumn_8
        txtColumn(9) = _cboColumn_9
        txtColumn(10) = _cboColumn_10

        cboColumnType(1) = _cboColumnType_1
        cboColumnType(2) = _cboColumnType_2
        cboColumnType(3) = _cboColumnType_3
        cboColumnType(4) = _cboColumnType_4
        cboColumnType(5) = _cboColumnType_5
        cboColumnType(6) = _cboColumnType_6
        cboColumnType(7) = _cboColumnType_7
        cboColumnType(8) = _cboColumnType_8
        cboColumnType(9) = _cboColumnType_9
        cboColumnType(10) = _cboColumnType_10

        txtColumnLength(1) = _txtColumnLength_1
        txtColumnLength(2) = _txtColumnLength_2
        txtColumnLength(3) = _txtColumnLength_3
        txtColumnLength(4) = _txtColumnLength_4
        txtColumnLength(5) = _txtColumnLength_5
        txtColumnLength(6) = _txtColumnLength_6
        txtColumnLength(7) = _txtColumnLength_7
        txtColumnLength(8) = _txtColumnLength_8
        txtColumnLength(9) = _txtColumnLength_9
        txtColumnLength(10) = _txtColumnLength_10

        cboOperator(1) = _cboOperator_1
        cboOperator(2) = _cboOperator_2
        cboOperator(3) = _cboOperator_3
        cboOperator(4) = _cboOperator_4
        cboOperator(5) = _cboOperator_5
        cboOperator(6) = _cboOperator_6
        cboOperator(7) = _cboOperator_7
        cboOperator(8) = _cboOperator_8
        cboOperator(9) = _cboOperator_9
        cboOperator(10) = _cboOperator_10

        txtCondition(1) = _txtCondition_1
        txtCondition(2) = _txtCondition_2
        txtCondition(3) = _txtCondition_3
        txtCondition(4) = _txtCondition_4
        txtCondition(5) = _txtCondition_5
        txtCondition(6) = _txtCondition_6
        txtCondition(7) = _txtCondition_7
        txtCondition(8) = _txtCondition_8
        txtCondition(9) = _txtCondition_9
        txtCondition(10) = _txtCondition_10

        lblRowIndex(1) = _lblRowIndex_1
        lblRowIndex(2) = _lblRowIndex_2
        lblRowIndex(3) = _lblRowIndex_3
        lblRowIndex(4) = _lblRowIndex_4
        lblRowIndex(5) = _lblRowIndex_5
        lblRowIndex(6) = _lblRowIndex_6
        lblRowIndex(7) = _lblRowIndex_7
        lblRowIndex(8) = _lblRowIndex_8
        lblRowIndex(9) = _lblRowIndex_9
        lblRowIndex(10) = _lblRowIndex_10


        ' Each of the ten rows gets its own copy of every list, so the variable loop below runs
        ' once per row.
        For k = 1 To 10
            cboVariable(k).Items.Clear()
            ' Owner drawing makes the DrawItem handlers at the end of the class fire for these
            ' combos, which pass the drawing to CommonComboBoxLogic.
            cboVariable(k).DrawMode = DrawMode.OwnerDrawVariable

            txtColumn(k).Text = ""

            cboColumnType(k).Items.Clear()
            cboColumnType(k).Items.Add("String")
            cboColumnType(k).Items.Add("Numeric")

            txtColumnLength(k).Text = ""

            cboOperator(k).Items.Clear()
            cboOperator(k).Items.Add("And")
            cboOperator(k).Items.Add("Or")
            cboOperator(k).Items.Add("Not")

            txtCondition(k).Text = ""
            txtCondition(k).Visible = True

            ' Labels show 1 to 10, which matches offset 0. LoadData later renumbers them with the
            ' current offset.
            lblRowIndex(k).Text = CStr(k)

            ' The variable list covers user and system variables counted together.
            If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
                UpperBound = intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                For j = 1 To UpperBound
                    ' When ArrayMode is exactly "True", only variables of type "Array" are
                    ' offered, and their length must be numeric to be converted. Any other value
                    ' offers only variables that aren't arrays, so the two modes never list the
                    ' same variable.
                    If ArrayMode = "True" Then
                        If strVarType(j) = "Array" Then
                            If IsNumeric(strVarArrayLength(j)) Then
                                ArrayLength = CShort(strVarArrayLength(j))
                            Else
                                MsgBox("DBBrowser Nonnumeric array index")
                            End If
                            If ArrayLength >= StartIndex Then
                                cboVariable(k).Items.Add(strVarName(j))
                            End If

                        End If

                    Else
                        If strVarType(j) <> "Array" Then
                            cboVariable(k).Items.Add(strVarName(j))
                        End If
                    End If
                Next j
            End If
        Next k

    End Sub

    ''' <summary>
    ''' Shows the row columns that the chosen command uses and hides the others. Insert shows
    ''' variable, field and type. Delete shows field, operator and condition. Update and Select show
    ''' all five. Any other mode leaves visibility as it was, and the column-length boxes are never
    ''' touched here.
    ''' </summary>
    Public Sub SetChildVisiblilty(ByRef cmdMode As String)
        Dim k As Short

        For k = 1 To 10
            ' The header labels are set on every pass of the loop. Only the per-row controls need
            ' k, so repeating the labels ten times gives the same result.
            If cmdMode = "Insert" Then
                lblVariable.Visible = True
                cboVariable(k).Visible = True

                lblFieldName.Visible = True
                txtColumn(k).Visible = True

                lblColumnType.Visible = True
                cboColumnType(k).Visible = True

                lblOperator.Visible = False
                cboOperator(k).Visible = False

                lblCondition.Visible = False
                txtCondition(k).Visible = False

            End If

            If cmdMode = "Delete" Then
                lblVariable.Visible = False
                cboVariable(k).Visible = False

                lblFieldName.Visible = True
                txtColumn(k).Visible = True

                lblColumnType.Visible = False
                cboColumnType(k).Visible = False

                lblOperator.Visible = True
                cboOperator(k).Visible = True

                lblCondition.Visible = True
                txtCondition(k).Visible = True

            End If

            ' Update and Select give the same layout, with every column visible.
            If cmdMode = "Update" Then
                lblVariable.Visible = True
                cboVariable(k).Visible = True

                lblFieldName.Visible = True
                txtColumn(k).Visible = True

                lblColumnType.Visible = True
                cboColumnType(k).Visible = True

                lblOperator.Visible = True
                cboOperator(k).Visible = True

                lblCondition.Visible = True
                txtCondition(k).Visible = True

            End If

            If cmdMode = "Select" Then
                lblVariable.Visible = True
                cboVariable(k).Visible = True

                lblFieldName.Visible = True
                txtColumn(k).Visible = True

                lblColumnType.Visible = True
                cboColumnType(k).Visible = True

                lblOperator.Visible = True
                cboOperator(k).Visible = True

                lblCondition.Visible = True
                txtCondition(k).Visible = True
            End If

        Next


    End Sub
	
    ''' <summary>
    ''' Each of the ten variable combos routes its owner-draw event to the same shared routine. The
    ''' event fires only because ClearChildRecordsObjects set OwnerDrawVariable.
    ''' </summary>
    Private Sub _cboVariable_1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_1.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub _cboVariable_2_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_2.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub _cboVariable_3_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_3.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub _cboVariable_4_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_4.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub _cboVariable_5_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_5.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub _cboVariable_6_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_6.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub _cboVariable_7_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_7.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub _cboVariable_8_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_8.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub _cboVariable_9_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_9.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub _cboVariable_10_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _cboVariable_10.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
End Class
