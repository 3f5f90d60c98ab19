' Edits one stored-procedure logic cell, held in shared arrays keyed by the current logic chart
' and cell indexes, through a window of five input rows and five result rows. LoadData rebuilds
' every drop-down list from the variable and database tables, then copies stored values into the
' on-screen rows, shifted by the two scroll offsets. OK and the four scroll buttons first run
' CheckForValidNewDataEntry. Only when it returns "DataOK" does SaveData write the visible rows
' back, before the offset moves and LoadData redraws, or before the dialog closes. SaveData
' allocates a child record number the first time a cell is saved.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class dlgStoredProcedureCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Number of input rows scrolled past: screen row k (1 to 5) shows stored input k plus this
	''' value, so with an offset of 3 the rows show inputs 4 to 8. It is reset to 0 on load and
	''' never goes below 0.
	''' </summary>
	Private Inputs_ScrollDown_Offset As Short
	''' <summary>
	''' Same windowing offset as Inputs_ScrollDown_Offset, applied to the five result rows.
	''' </summary>
	Private Results_ScrollDown_Offset As Short
	
	''' <summary>
	''' Closes without saving the visible rows, but rows already written by a scroll button stay in
	''' the shared arrays.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' Validates and saves, then increments the result offset with no upper limit; once the offset
	''' reaches the result count, LoadData leaves every result row blank.
	''' </summary>
	Private Sub cmdResultsSaveScrollDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdResultsSaveScrollDown.Click
		Dim strMsgBoxResponse As String
		Dim blnVarOK As Boolean
		' Returns "DataOK", or else the message of the last check that failed.
		strMsgBoxResponse = CheckForValidNewDataEntry
		If strMsgBoxResponse = "DataOK" Then
			blnVarOK = True
		Else
			blnVarOK = False
		End If
		If blnVarOK Then
			SaveData()
		Else
			Call MsgBox(strMsgBoxResponse)
			Exit Sub
		End If
		' Moved only after the save, so the rows being left are stored under the old offset.
		Results_ScrollDown_Offset = Results_ScrollDown_Offset + 1
		Call LoadData()
	End Sub
	
	''' <summary>
	''' Input counterpart of the results scroll-down handler, with the same validate, save, move and
	''' reload order.
	''' </summary>
	Private Sub cmdInputsSaveScrollDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInputsSaveScrollDown.Click
		Dim strMsgBoxResponse As String
		Dim blnVarOK As Boolean
		strMsgBoxResponse = CheckForValidNewDataEntry
		If strMsgBoxResponse = "DataOK" Then
			blnVarOK = True
			SaveData()
		Else
			blnVarOK = False
			Call MsgBox(strMsgBoxResponse)
			Exit Sub
		End If
		' The offset moves only once the page has passed validation and is saved, since LoadData
		' then refills every row from the stored arrays.
		Inputs_ScrollDown_Offset = Inputs_ScrollDown_Offset + 1
		Call LoadData()
	End Sub
	
	''' <summary>
	''' Saves, then steps the result window back one row; at offset 0 the first page just reloads
	''' unchanged.
	''' </summary>
	Private Sub cmdResultsSaveScrollUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdResultsSaveScrollUp.Click
		Dim strMsgBoxResponse As String
		Dim blnVarOK As Boolean
		strMsgBoxResponse = CheckForValidNewDataEntry
		If strMsgBoxResponse = "DataOK" Then
			blnVarOK = True
			SaveData()
		Else
			blnVarOK = False
			Call MsgBox(strMsgBoxResponse)
			Exit Sub
		End If
		If Results_ScrollDown_Offset > 0 Then
			Results_ScrollDown_Offset = Results_ScrollDown_Offset - 1
		End If
		Call LoadData()
	End Sub
	
	''' <summary>
	''' Input counterpart of the results scroll-up handler, with the same clamp at zero.
	''' </summary>
	Private Sub cmdInputsSaveScrollUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInputsSaveScrollUp.Click
		Dim strMsgBoxResponse As String
		Dim blnVarOK As Boolean
		strMsgBoxResponse = CheckForValidNewDataEntry
		If strMsgBoxResponse = "DataOK" Then
			blnVarOK = True
			SaveData()
		Else
			blnVarOK = False
			Call MsgBox(strMsgBoxResponse)
			Exit Sub
		End If
		If Inputs_ScrollDown_Offset > 0 Then
			Inputs_ScrollDown_Offset = Inputs_ScrollDown_Offset - 1
		End If
		Call LoadData()
	End Sub
	''' <summary>
	''' On a failed check the message is shown and the dialog stays open with the user's edits
	''' intact.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim strMsgBoxResponse As String
		Dim blnVarOK As Boolean
		strMsgBoxResponse = CheckForValidNewDataEntry
		If strMsgBoxResponse = "DataOK" Then
			blnVarOK = True
			SaveData()
			Me.Close()
		Else
			blnVarOK = False
			Call MsgBox(strMsgBoxResponse)
		End If
	End Sub
	
	''' <summary>
	''' Cell-level fields are stored by chart and cell index, while row fields are stored by child
	''' record number and stored row number. Only rows currently on screen are written, so rows on
	''' other pages keep their earlier values.
	''' </summary>
	Private Sub SaveData()
		Dim i, tmpLogicCellChildIndex As Short
		Dim tmpInputs, tmpResults As Short
		Dim tmpChild As String
		
		tmpChild = strLogicCell_StoredProcedure_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
		' A cell saved for the first time takes the next child number from the global count and
		' records the chart and cell that own it.
		If tmpChild = "" Then
			intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
			strLogicCell_StoredProcedure_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = CStr(intCurrentNumberOfStoredProcedures)
			strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = CStr(intCurrentLogicIndex)
			strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = CStr(intCurrentLogicCellIndex)
			tmpLogicCellChildIndex = intCurrentNumberOfStoredProcedures
		Else
			' Option Strict Off lets the stored string convert implicitly to Short here.
			tmpLogicCellChildIndex = strLogicCell_StoredProcedure_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
		End If
		
		strLogicCell_StoredProcedure_DatabaseConnection(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboDatabaseConnection.Text
		strLogicCell_StoredProcedure_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtName.Text
		strLogicCell_StoredProcedure_NumberOfInputs(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboNumberOfInputs.Text
		' Safe to convert only because callers run CheckForValidNewDataEntry first, which rejects
		' non-numeric counts.
		tmpInputs = CShort(cboNumberOfInputs.Text)
		strLogicCell_StoredProcedure_NumberOfResults(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboNumberOfResults.Text
		tmpResults = CShort(cboNumberOfResults.Text)
		strLogicCell_StoredProcedure_Status(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStatus.Text
        
		If tmpInputs > 0 Then
			' i runs over stored rows from offset plus 1, and the less-than-6 guard limits writes
			' to the five screen rows. With 10 inputs and offset 3, rows 4 to 8 are written from
			' controls 1 to 5, and rows 9 and 10 are skipped.
			For i = 1 + Inputs_ScrollDown_Offset To tmpInputs
				If i - Inputs_ScrollDown_Offset < 6 Then
					strLogicCell_StoredProcedureChild_Input_Name(tmpLogicCellChildIndex, i) = txtInputName(i - Inputs_ScrollDown_Offset).Text
					strLogicCell_StoredProcedureChild_Input_DataSourceType(tmpLogicCellChildIndex, i) = cboInputDataSourceType(i - Inputs_ScrollDown_Offset).Text
					' The data source is written only for "Variable" or "Constant"; any other type
					' text leaves the previously stored source in place.
					If cboInputDataSourceType(i - Inputs_ScrollDown_Offset).Text = "Variable" Then
						strLogicCell_StoredProcedureChild_Input_DataSource(tmpLogicCellChildIndex, i) = cboInputVariableSource(i - Inputs_ScrollDown_Offset).Text
					End If
					If cboInputDataSourceType(i - Inputs_ScrollDown_Offset).Text = "Constant" Then
						strLogicCell_StoredProcedureChild_Input_DataSource(tmpLogicCellChildIndex, i) = txtInputConstantSource(i - Inputs_ScrollDown_Offset).Text
					End If
					strLogicCell_StoredProcedureChild_Input_DataType(tmpLogicCellChildIndex, i) = cboInputDataType(i - Inputs_ScrollDown_Offset).Text
					strLogicCell_StoredProcedureChild_Input_DataLength(tmpLogicCellChildIndex, i) = txtInputDataLength(i - Inputs_ScrollDown_Offset).Text
				End If
			Next 
		End If
		If tmpResults > 0 Then
			' Same windowed write as the inputs loop, using the result offset.
			For i = 1 + Results_ScrollDown_Offset To tmpResults
				If i - Results_ScrollDown_Offset < 6 Then
					strLogicCell_StoredProcedureChild_Result_Name(tmpLogicCellChildIndex, i) = txtResultName(i - Results_ScrollDown_Offset).Text
					strLogicCell_StoredProcedureChild_Result_DataType(tmpLogicCellChildIndex, i) = cboResultDataType(i - Results_ScrollDown_Offset).Text
					strLogicCell_StoredProcedureChild_Result_Variable(tmpLogicCellChildIndex, i) = cboResultVariable(i - Results_ScrollDown_Offset).Text
				End If
			Next 	
		End If
	End Sub
	
	''' <summary>
	''' Both offsets start at 0 on each opening, so the first page is always shown first.
	''' </summary>
	Private Sub dlgStoredProcedureCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Inputs_ScrollDown_Offset = 0
        Results_ScrollDown_Offset = 0
        Me.Text = "Stored Procedure Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        Call LoadData()
	End Sub
	
	''' <summary>
	''' Clears the header fields; LoadData calls it after emptying the lists and before loading
	''' stored values.
	''' </summary>
	Public Sub SetDefaultValues()
		cboDatabaseConnection.Text = ""
		txtName.Text = ""
		cboNumberOfInputs.Text = "0"
		cboNumberOfResults.Text = "0"
	End Sub
	
	''' <summary>
	''' Runs on load and again after every scroll, after the offsets have changed. It rebuilds all
	''' lists, blanks the rows and fills them from the arrays for the current window.
	''' </summary>
	Public Sub LoadData()
		Dim i, j As Short
		
		For i = 1 To 5 'Initialize 5 Line Items
			' Owner drawing makes these combo boxes raise DrawItem, which the handlers at the end
			' pass to CommonComboBoxLogic.
			cboInputVariableSource(i).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
			cboResultVariable(i).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
			cboStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		Next 
		
		' Clearing is required because LoadData runs repeatedly; without it, each scroll would
		' append duplicate list entries.
		cboDatabaseConnection.Items.Clear()
		cboNumberOfInputs.Items.Clear()
		cboNumberOfResults.Items.Clear()
		For i = 1 To 5 'Initialize 5 Line Items
			cboInputDataSourceType(i).Items.Clear()
			cboInputVariableSource(i).Items.Clear()
			cboInputDataType(i).Items.Clear()
			cboResultDataType(i).Items.Clear()
			cboResultVariable(i).Items.Clear()
		Next 
		cboStatus.Items.Clear()
		
		Call SetDefaultValues()
		
		' The loop covers user and system variables. Array variables never appear in the status or
		' variable lists.
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
				If strVarType(i) <> "Array" Then
					cboStatus.Items.Add(strVarName(i))
					For j = 1 To 5
						cboInputVariableSource(j).Items.Add(strVarName(i))
						cboResultVariable(j).Items.Add(strVarName(i))
					Next j
				End If
			Next 
		End If
		
		' All list filling and value loading depend on at least one database existing; otherwise
		' the user is told and the form closes.
		If intCurrentNumberOfDBBDatabases > 0 Then
			For i = 1 To intCurrentNumberOfDBBDatabases
				cboDatabaseConnection.Items.Add(strDBB_Database_Name(i))
			Next 
			' The count lists offer every value from 0 up to
			' MaxCount_StoredProcedure_ChildRecords.
			For i = 0 To MaxCount_StoredProcedure_ChildRecords
				cboNumberOfInputs.Items.Add(CStr(i))
				cboNumberOfResults.Items.Add(CStr(i))
			Next 
			For i = 1 To 5
				txtInputName(i).Text = ""
				txtInputConstantSource(i).Text = ""
				cboInputDataSourceType(i).Items.Add("Variable")
				cboInputDataSourceType(i).Items.Add("Constant")
				cboInputDataType(i).Items.Add("Numeric")
				cboInputDataType(i).Items.Add("String")
				txtResultName(i).Text = ""
			Next 
			For i = 1 To 5
				cboResultDataType(i).Items.Add("Numeric")
				cboResultDataType(i).Items.Add("String")
				
				' Labels show stored row numbers, not screen positions: with an offset of 3 they
				' read 4 to 8.
				lblInputLineNumber(i).Text = CShort(i + Inputs_ScrollDown_Offset)
				lblResultLineNumber(i).Text = CShort(i + Results_ScrollDown_Offset)
				
			Next i
			
			cboDatabaseConnection.Text = strLogicCell_StoredProcedure_DatabaseConnection(intCurrentLogicIndex, intCurrentLogicCellIndex)
			txtName.Text = strLogicCell_StoredProcedure_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
			' An empty stored count is written back as "0" in the array itself, so the CShort
			' below has a number to convert.
			If strLogicCell_StoredProcedure_NumberOfInputs(intCurrentLogicIndex, intCurrentLogicCellIndex) = "" Then
				strLogicCell_StoredProcedure_NumberOfInputs(intCurrentLogicIndex, intCurrentLogicCellIndex) = "0"
			End If
			cboNumberOfInputs.Text = strLogicCell_StoredProcedure_NumberOfInputs(intCurrentLogicIndex, intCurrentLogicCellIndex)
			Dim intTmpNumberOfInputs As Short
			intTmpNumberOfInputs = CShort(strLogicCell_StoredProcedure_NumberOfInputs(intCurrentLogicIndex, intCurrentLogicCellIndex))
			If strLogicCell_StoredProcedure_NumberOfResults(intCurrentLogicIndex, intCurrentLogicCellIndex) = "" Then
				strLogicCell_StoredProcedure_NumberOfResults(intCurrentLogicIndex, intCurrentLogicCellIndex) = "0"
			End If
			cboNumberOfResults.Text = strLogicCell_StoredProcedure_NumberOfResults(intCurrentLogicIndex, intCurrentLogicCellIndex)
			Dim intTmpNumberOfResults As Short
			intTmpNumberOfResults = CShort(strLogicCell_StoredProcedure_NumberOfResults(intCurrentLogicIndex, intCurrentLogicCellIndex))
			
			cboStatus.Text = strLogicCell_StoredProcedure_Status(intCurrentLogicIndex, intCurrentLogicCellIndex)
			
			Dim intTmpLogicCellChildIndex As Short
			' Val is used rather than CShort so that a cell without a child record yet does not
			' raise a conversion error.
			intTmpLogicCellChildIndex = CShort(Val(strLogicCell_StoredProcedure_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)))
			
			' Every row is blanked first, so rows beyond the stored count, or beyond the last
			' page, show empty.
			For i = 1 To 5
				txtInputName(i).Text = ""
				cboInputDataSourceType(i).Text = ""
				cboInputVariableSource(i).Text = ""
				txtInputConstantSource(i).Text = ""
				cboInputDataType(i).Text = ""
				txtInputDataLength(i).Text = ""
			Next 
			
			If intTmpNumberOfInputs > 0 Then
				' Skips filling when the offset has scrolled past every stored input.
				If intTmpNumberOfInputs > Inputs_ScrollDown_Offset Then
					For i = 1 + Inputs_ScrollDown_Offset To intTmpNumberOfInputs
						If i - Inputs_ScrollDown_Offset < 6 Then
							txtInputName(i - Inputs_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Input_Name(intTmpLogicCellChildIndex, i)
							cboInputDataSourceType(i - Inputs_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Input_DataSourceType(intTmpLogicCellChildIndex, i)
							If strLogicCell_StoredProcedureChild_Input_DataSourceType(intTmpLogicCellChildIndex, i) = "Variable" Then
								cboInputVariableSource(i - Inputs_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Input_DataSource(intTmpLogicCellChildIndex, i)
							End If
							If strLogicCell_StoredProcedureChild_Input_DataSourceType(intTmpLogicCellChildIndex, i) = "Constant" Then
								txtInputConstantSource(i - Inputs_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Input_DataSource(intTmpLogicCellChildIndex, i)
							End If
							cboInputDataType(i - Inputs_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Input_DataType(intTmpLogicCellChildIndex, i)
							txtInputDataLength(i - Inputs_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Input_DataLength(intTmpLogicCellChildIndex, i)
						End If
					Next 
				End If
			Else
				i = 1
			End If
			
			For i = 1 To 5
				txtResultName(i).Text = ""
				cboResultDataType(i).Text = ""
				cboResultVariable(i).Text = ""
			Next 
			
			' Result rows fill the same way as inputs, from the same child record.
			If intTmpNumberOfResults > 0 Then
				If intTmpNumberOfResults > Results_ScrollDown_Offset Then
					For i = 1 + Results_ScrollDown_Offset To intTmpNumberOfResults
						If i - Results_ScrollDown_Offset < 6 Then
							txtResultName(i - Results_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Result_Name(intTmpLogicCellChildIndex, i)
							cboResultDataType(i - Results_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Result_DataType(intTmpLogicCellChildIndex, i)
							cboResultVariable(i - Results_ScrollDown_Offset).Text = strLogicCell_StoredProcedureChild_Result_Variable(intTmpLogicCellChildIndex, i)
						End If
					Next 
				End If
			End If
			
		Else
			Call MsgBox("You must have at least one Database Connection")
			Me.Close()
		End If
	End Sub
	
	''' <summary>
	''' Every check runs, and each failure overwrites the result, so the message returned is from
	''' the last failing check. With an empty name and an invalid status, only the status message
	''' comes back.
	''' </summary>
	Public Function CheckForValidNewDataEntry() As String
		Dim i As Short
		Dim intVarIndex As Short
		Dim blnValidDBBConnection As Boolean
		
		CheckForValidNewDataEntry = "DataOK"
		blnValidDBBConnection = False
		If intCurrentNumberOfDBBDatabases > 0 Then
			For i = 1 To intCurrentNumberOfDBBDatabases
				If cboDatabaseConnection.Text = strDBB_Database_Name(i) Then
					blnValidDBBConnection = True
				End If
			Next 
		End If
		If blnValidDBBConnection = False Then
			CheckForValidNewDataEntry = "You must choose valid Database Connection"
		End If
		If txtName.Text = "" Then
			CheckForValidNewDataEntry = "You must enter the Stored Priocedure Name"
		End If
		If Not IsNumeric(cboNumberOfInputs.Text) Then
			CheckForValidNewDataEntry = "The number of inputs must be numeric"
		End If
		If Not IsNumeric(cboNumberOfResults.Text) Then
			CheckForValidNewDataEntry = "The number of results must be numeric"
		End If
		' Any index below 1 from GetVariableIndex is treated as no matching variable.
		intVarIndex = GetVariableIndex(cboStatus.Text)
		If intVarIndex < 1 Then
			CheckForValidNewDataEntry = "You must select a valid Variable Name for Status"
		End If
		' CShort runs only after IsNumeric has passed for the same text.
		If IsNumeric(cboNumberOfInputs.Text) Then
			If CShort(cboNumberOfInputs.Text) > 0 Then
				' Only visible rows are checked: with 7 inputs and offset 3 the bound is 4. When
				' the offset is at or past the count, the bound is 0 or less and no row is
				' checked. Messages report the screen row, not the stored row number.
				For i = 1 To Math.Min(CShort(cboNumberOfInputs.Text) - Inputs_ScrollDown_Offset, 5)
					If txtInputName(i).Text = "" Then
						CheckForValidNewDataEntry = "You must enter a valid Data Input Name for Input " & i
					End If
					If cboInputDataSourceType(i).Text = "" Then
						CheckForValidNewDataEntry = "You must enter a valid Data Source Type for Input " & i
					End If
					If cboInputDataSourceType(i).Text = "Variable" Then
						intVarIndex = GetVariableIndex(cboInputVariableSource(i).Text)
						If intVarIndex < 1 Then
							CheckForValidNewDataEntry = "You must select a valid Variable Name for Input " & i
						End If
					End If
					If cboInputDataType(i).Text = "" Then
						CheckForValidNewDataEntry = "You must select a valid Data Source Type for Input " & i
					End If
					' A numeric data length is required only for String inputs.
					If cboInputDataType(i).Text = "String" Then
						If Not IsNumeric(txtInputDataLength(i).Text) Then
							CheckForValidNewDataEntry = "You must enter a numeric value for Data Length for Input " & i
						End If
					End If
				Next 
			End If
		End If
		If IsNumeric(cboNumberOfResults.Text) Then
			If CShort(cboNumberOfResults.Text) > 0 Then
				' Result rows use the same visible-row bound, based on the result offset.
				For i = 1 To Math.Min(CShort(cboNumberOfResults.Text) - Results_ScrollDown_Offset, 5)
					If cboResultDataType(i).Text = "" Then
						CheckForValidNewDataEntry = "You must select a valid Result Type for Result " & i
					End If
					intVarIndex = GetVariableIndex(cboResultVariable(i).Text)
					If intVarIndex < 1 Then
						CheckForValidNewDataEntry = "You must select a valid Variable Name for Result " & i
					End If
				Next 
			End If
		End If

    End Function
    ''' <summary>
    ''' All three owner-drawn lists share one drawing routine, so their item rendering stays the
    ''' same.
    ''' </summary>
    Private Sub cboInputVariableSource_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboInputVariableSource.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboResultVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResultVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboStatus_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStatus.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

End Class
