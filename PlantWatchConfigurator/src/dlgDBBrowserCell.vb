' Edits the settings of one database-browser logic cell, chosen by intCurrentLogicIndex and
' intCurrentLogicCellIndex, then hands off to the children dialog for its column records. On load,
' LoadData fills the combo boxes from the shared database and variable arrays and restores the
' cell's saved values over the defaults. Next runs CheckForValidNewDataEntry, copies the accepted
' entries into the shared tmpLogicCell_DBBrowser_* values, closes this form and opens
' dlgDBBrowserChildrenCell modally. The LostFocus and SelectedIndexChanged handlers keep
' intDatabaseConnectionStringIndex, strLastDatabase, strLastTable and the table list in step with
' what the user picks.
Option Strict Off
Option Explicit On

Friend Class dlgDBBrowserCell
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Closes without writing anything to the tmpLogicCell_DBBrowser_* values, so the saved cell
	''' data stays as it was.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Nothing is copied unless validation returns exactly "DataOK"; any other string is a user
	''' message, shown by the Else branch.
	''' </summary>
	Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
		Dim DataOK As Boolean
		Dim strResult As String
		
		DataOK = False
		' ****************************************
		' ** Check for Valid Data
		' ****************************************
		strResult = CheckForValidNewDataEntry()
		If strResult = "DataOK" Then
			DataOK = True
		End If
		If DataOK = True Then
			tmpLogicCell_DBBrowser_DatabaseConnection = cboDatabaseConnection.Text
            ' The connection string is taken by the index that LoadData or the connection
            ' LostFocus handler last matched, not by looking up the text again here.
            tmpLogicCell_DBBrowser_DatabaseConnectionString = strDBB_Database_ConnectionString(intDatabaseConnectionStringIndex)
			tmpLogicCell_DBBrowser_Database = txtDatabase.Text
			tmpLogicCell_DBBrowser_Table = cboTableNames.Text
			tmpLogicCell_DBBrowser_Command = cboCommand.Text
			If optTagIndexingUsed.Checked = True Then
				tmpLogicCell_DBBrowser_ArraysAreUsed = "True"
				If optArrayStartConstant.Checked = True Then
					tmpLogicCell_DBBrowser_ArrayStart_Type = "Constant"
					tmpLogicCell_DBBrowser_ArrayStart_Value = txtArrayStartConstant.Text
				End If
				If optArrayStartVariable.Checked = True Then
					tmpLogicCell_DBBrowser_ArrayStart_Type = "Variable"
					tmpLogicCell_DBBrowser_ArrayStart_Value = cboArrayStartVariable.Text
				End If
				If optArrayLengthConstant.Checked = True Then
					tmpLogicCell_DBBrowser_ArrayLength_Type = "Constant"
					tmpLogicCell_DBBrowser_ArrayLength_Value = txtArrayLengthConstant.Text
				End If
				If optArrayLengthVariable.Checked = True Then
					tmpLogicCell_DBBrowser_ArrayLength_Type = "Variable"
					tmpLogicCell_DBBrowser_ArrayLength_Value = cboArrayLengthVariable.Text
				End If
			End If
			' With indexing off, start and length are stored as Constant "1", whatever the
			' now-hidden array controls held.
			If optTagIndexingNotUsed.Checked = True Then
				tmpLogicCell_DBBrowser_ArraysAreUsed = "False"
				tmpLogicCell_DBBrowser_ArrayStart_Type = "Constant"
				tmpLogicCell_DBBrowser_ArrayStart_Value = "1"
				tmpLogicCell_DBBrowser_ArrayLength_Type = "Constant"
				tmpLogicCell_DBBrowser_ArrayLength_Value = "1"
			End If
			If optUseResult.Checked = True Then
				tmpLogicCell_DBBrowser_UseResultVariable = "True"
				tmpLogicCell_DBBrowser_ResultVariable = cboResult.Text
			End If
			If optDoNotUseResult.Checked = True Then
				tmpLogicCell_DBBrowser_UseResultVariable = "False"
				tmpLogicCell_DBBrowser_ResultVariable = ""
			End If
			' A new browser gets the next number after the current count, for example 3 existing
			' browsers give child index 4; an edited one reuses its stored index converted from
			' text, so "2" gives 2.
			If DBBrowserCreateOrEdit = "Create" Then
				intLogicCell_DBBrowser_ChildIndex = CurrentNumberOfDBBrowsers + 1
			Else
				If DBBrowserCreateOrEdit = "Edit" Then
					intLogicCell_DBBrowser_ChildIndex = CShort(strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex))
				Else
					' The message does not stop the handler; the form still closes and the
					' children dialog still opens with the child index left unchanged.
					MsgBox("Null value on Create Or Edit for DBBrowser")
				End If
			End If
			' The statements below still run in this handler after Close, so the children dialog
			' is prepared and shown once this form has been asked to close.
			Me.Close()
			
			' ****************************************
			' ** Clear out remaining sub stuff
            ' ****************************************
            dlgDBBrowserChildrenCell.ClearChildRecordsObjects(tmpLogicCell_DBBrowser_ArraysAreUsed)
			
			' ****************************************
			' ** Load Children Records Of Current DBBrowser
            ' ****************************************
            If DBBrowserCreateOrEdit = "Create" Then
                ' Only a new browser loads data into the children dialog; for an edit the dialog
                ' is shown with what it already holds after the clear above.
                dlgDBBrowserChildrenCell.LoadData()
            End If
            dlgDBBrowserChildrenCell.SetChildVisiblilty((tmpLogicCell_DBBrowser_Command))
            dlgDBBrowserChildrenCell.lblQueryType.Text = "Query Type [" & tmpLogicCell_DBBrowser_Command & "],  Database [" & tmpLogicCell_DBBrowser_DatabaseConnection & "], Table [" & tmpLogicCell_DBBrowser_Table & "]"
            dlgDBBrowserChildrenCell.ShowDialog()
        Else
			MsgBox(strResult)
		End If
	End Sub
	
	Private Sub dlgDBBrowserCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short
		' The title names the logic chart, device and cell taken from shared public values.
		Me.Text = "DB Browser Cell Editor - " & "[Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        ' Seeding the last database and table from the saved cell lets LoadData restore the saved
        ' table, and keeps the connection LostFocus handler from reloading tables until the user
        ' picks a different connection.
        strLastDatabase = strLogicCell_DBBrowser_DatabaseConnection(intCurrentLogicIndex, intCurrentLogicCellIndex)
        strLastTable = strLogicCell_DBBrowser_Table(intCurrentLogicIndex, intCurrentLogicCellIndex)
        For I = 1 To 10
            strLastVariable(I) = ""
        Next I
        LoadData()
    End Sub
	
	''' <summary>
	''' Gives every control a starting value; LoadData calls this first, so anything the saved cell
	''' does not set keeps these values.
	''' </summary>
	Sub SetDefaultValues()
		optTagIndexingNotUsed.Checked = True
		cboDatabaseConnection.Text = ""
		cboCommand.Text = "Insert"
		optArrayStartConstant.Checked = True
		txtArrayStartConstant.Text = "1"
		optArrayLengthConstant.Checked = True
		txtArrayLengthConstant.Text = "1"
		optUseResult.Checked = False
		cboResult.Text = ""
	End Sub
	
	''' <summary>
	''' Every check runs in order and each failure overwrites strResult, so the message returned is
	''' the last failing check; for example an empty connection and an empty table name return only
	''' the table message.
	''' </summary>
	Function CheckForValidNewDataEntry() As String
		Dim tmp As Boolean
		Dim strResult As String
		Dim num As Short
		
		strResult = "DataOK"
		
		If cboDatabaseConnection.Text = "" Then
			strResult = "You must choose a Database Connection"
		End If
		If cboTableNames.Text = "" Then
			strResult = "You must enter the Table Name"
		End If
		tmp = False
		If cboCommand.Text = "Insert" Then
			tmp = True
		End If
		If cboCommand.Text = "Update" Then
			tmp = True
		End If
		If cboCommand.Text = "Select" Then
			tmp = True
		End If
		If cboCommand.Text = "Delete" Then
			tmp = True
		End If
		' The command must be one of the four names added in LoadData, compared case-sensitively,
		' so typed text such as "insert" fails.
		If tmp = False Then
			strResult = "You must select a Command Type"
		End If
		If optTagIndexingUsed.Checked = True Then
			If optArrayStartConstant.Checked = False And optArrayStartVariable.Checked = False Then
				strResult = "You must select a Array Variable - Start Index Type"
			End If
			If optArrayStartConstant.Checked = True Then
				If IsNumeric(txtArrayStartConstant.Text) Then
					' IsNumeric accepts decimals and they are rounded, so "1.6" passes as 2.
					If Math.Round(CDbl(txtArrayStartConstant.Text)) > 999 Or Math.Round(CDbl(txtArrayStartConstant.Text)) < 1 Then
						strResult = "You must enter a numeric entry from 1 to 999 for Array Start constant value"
					End If
				Else
					strResult = "You must enter a numeric entry for Array Start Index constant value"
				End If
			End If
			If optArrayStartVariable.Checked = True Then
				num = GetVariableIndex(cboArrayStartVariable.Text)
				' A variable name whose index from GetVariableIndex is below 1 is rejected.
				If num < 1 Then
					strResult = "You must enter a numeric entry for Array Start Index variable"
				End If
			End If
			If optArrayLengthConstant.Checked = False And optArrayLengthVariable.Checked = False Then
				strResult = "You must select a Array Variable - Length Type"
			End If
			If optArrayLengthConstant.Checked = True Then
				If IsNumeric(txtArrayLengthConstant.Text) Then
					If Math.Round(CDbl(txtArrayLengthConstant.Text)) > 999 Or Math.Round(CDbl(txtArrayLengthConstant.Text)) < 1 Then
						strResult = "You must enter a numeric entry from 1 to 999 for Array Length constant value"
					End If
				Else
					strResult = "You must enter a numeric entry for Array Length constant value"
				End If
			End If
			If optArrayLengthVariable.Checked = True Then
				num = GetVariableIndex(cboArrayLengthVariable.Text)
				If num < 1 Then
					strResult = "You must enter a numeric entry for Array Length variable"
				End If
			End If
		Else
			' When indexing is off, validation also resets the array controls to Constant 1 and
			' blanks the variable choices, a side effect visible on the form even if another check
			' fails.
			optArrayStartConstant.Checked = True
			optArrayStartVariable.Checked = False
			txtArrayStartConstant.Text = CStr(1)
			cboArrayStartVariable.Text = ""
			optArrayLengthConstant.Checked = True
			optArrayLengthVariable.Checked = False
			txtArrayLengthConstant.Text = CStr(1)
			cboArrayLengthVariable.Text = ""
		End If
		If optUseResult.Checked = True Then
			num = GetVariableIndex(cboResult.Text)
			If num < 1 Then
				strResult = "You must enter a valid Variable Name for Result Variable"
			End If
		End If
		CheckForValidNewDataEntry = strResult
		
	End Function

    ''' <summary>
    ''' Public so it can be run again from outside; it rebuilds every list from the shared arrays
    ''' and so discards unsaved edits on the form.
    ''' </summary>
    Public Sub LoadData()
        Dim I As Short
        ' OwnerDrawVariable makes these three combos raise DrawItem, which the handlers below pass
        ' to CommonComboBoxLogic.
        cboArrayLengthVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboArrayStartVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

        SetDefaultValues()

        ' *******************************
        ' ** Add Database Connections
        ' *******************************
        cboDatabaseConnection.Items.Clear()
        If intCurrentNumberOfDBBDatabases > 0 Then
            For I = 1 To intCurrentNumberOfDBBDatabases
                cboDatabaseConnection.Items.Add(strDBB_Database_Name(I))
            Next I
            If strLogicCell_DBBrowser_DatabaseConnection(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "" Then
                cboDatabaseConnection.Text = strLogicCell_DBBrowser_DatabaseConnection(intCurrentLogicIndex, intCurrentLogicCellIndex)
            End If
        Else
            ' Leaving here skips the commands, variables, array settings and the Create or Edit
            ' choice, so those keep whatever values they held before.
            MsgBox("You must have at least one Database Connection")
            Exit Sub
        End If

        ' ***************************
        ' ** Pre Load Connection
        ' **  Now, cboDatabaseConnection.Text holds the Current Connection
        ' ***************************
        intDatabaseConnectionStringIndex = 1
        For I = 1 To intCurrentNumberOfDBBDatabases
            If cboDatabaseConnection.Text = strDBB_Database_Name(I) Then
                intDatabaseConnectionStringIndex = I
                Exit For
            End If
        Next I

        ' *******************************
        ' ** Add Database Table Names
        ' *******************************
        If cboDatabaseConnection.Text <> "" Then
            LoadDBTableNames(cboTableNames)
            ' strLastTable is seeded from the saved cell on load, so this empty branch runs only
            ' when that value is blank; the saved table text is then used only if no table names
            ' were loaded.
            If strLastTable = "" Then
                ' ******************************************
                ' ** Now we restore
                ' **  last current connection 
                ' ******************************************
                If cboTableNames.Items.Count > 0 Then
                Else
                    cboTableNames.Text = strLogicCell_DBBrowser_Table(intCurrentLogicIndex, intCurrentLogicCellIndex)
                End If
            Else
                ' ******************************************
                ' ** Now we restore
                ' **  last current table 
                ' ******************************************
                cboTableNames.Text = strLastTable
            End If
        End If

        ' *******************************
        ' ** Add Commands
        ' *******************************
        cboCommand.Items.Clear()
        cboCommand.Items.Add(CObj("Insert"))
        cboCommand.Items.Add(CObj("Select"))
        cboCommand.Items.Add(CObj("Delete"))
        cboCommand.Items.Add(CObj("Update"))
        ' The saved command replaces the "Insert" default set by SetDefaultValues.
        cboCommand.Text = strLogicCell_DBBrowser_Command(intCurrentLogicIndex, intCurrentLogicCellIndex)

        ' *******************************
        ' ** Add Variables
        ' *******************************
        cboResult.Items.Clear()
        cboArrayStartVariable.Items.Clear()
        cboArrayLengthVariable.Items.Clear()
        cboResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboArrayStartVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboArrayLengthVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            ' Variables of type "Array" are left out of all three lists.
            For I = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                If strVarType(I) <> "Array" Then
                    cboResult.Items.Add(strVarName(I))
                    cboArrayStartVariable.Items.Add(strVarName(I))
                    cboArrayLengthVariable.Items.Add(strVarName(I))
                End If
            Next I
        End If

        ' ******************************************
        ' **  Get Arrays Are Used In Parameters              
        ' ******************************************
        If strLogicCell_DBBrowser_ArraysAreUsed(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True" Then
            optTagIndexingUsed.Checked = True
            optTagIndexingNotUsed.Checked = False
            If strLogicCell_DBBrowser_ArrayStart_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
                txtArrayStartConstant.Text = strLogicCell_DBBrowser_ArrayStart_Value(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayStartConstant.Checked = True
            End If
            If strLogicCell_DBBrowser_ArrayStart_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
                cboArrayStartVariable.Text = strLogicCell_DBBrowser_ArrayStart_Value(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayStartVariable.Checked = True
            End If
            If strLogicCell_DBBrowser_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
                txtArrayLengthConstant.Text = strLogicCell_DBBrowser_ArrayLength_Value(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayLengthConstant.Checked = True
            End If
            If strLogicCell_DBBrowser_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
                cboArrayLengthVariable.Text = strLogicCell_DBBrowser_ArrayLength_Value(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayLengthVariable.Checked = True
            End If
        Else
            ' The saved cell's start and length are overwritten here with Constant "0", while Next
            ' stores Constant "1" for the same case.
            optTagIndexingNotUsed.Checked = True
            optTagIndexingUsed.Checked = False
            ' *******************************************
            ' ** Blank All Data Off If Not Used
            ' *******************************************
            strLogicCell_DBBrowser_ArrayStart_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
            strLogicCell_DBBrowser_ArrayStart_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = "0"
            strLogicCell_DBBrowser_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
            strLogicCell_DBBrowser_ArrayLength_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = "0"
        End If

        ' Any stored value other than exactly "True" is treated as not using a result variable.
        If strLogicCell_DBBrowser_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True" Then
            cboResult.Text = strLogicCell_DBBrowser_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optUseResult.Checked = True
            optDoNotUseResult.Checked = False
        Else
            cboResult.Text = ""
            optUseResult.Checked = False
            optDoNotUseResult.Checked = True
        End If

        ' A non-empty stored child index marks the cell as already having children, which decides
        ' whether Next assigns a new index or reuses this one.
        If Len(strLogicCell_DBBrowser_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)) > 0 Then
            DBBrowserCreateOrEdit = "Edit"
        Else
            DBBrowserCreateOrEdit = "Create"
        End If

        ' ***********************************
        ' ** Load Column Names Of Databases
        ' ***********************************
        dlgDBBrowserChildrenCell.LoadDBBColumnNames()

        ' *******************************
        ' ** Refresh zoomed combobox
        ' *******************************
        If cboTableNames.Text <> "" Then
            cboTableNames.Text = cboTableNames.Text
        End If

    End Sub

    Private Sub cboArrayLengthVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayLengthVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboArrayStartVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayStartVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboResult_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResult.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboDatabaseConnection_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboDatabaseConnection.LostFocus
        Dim intIndex1 As Integer

        ' *************************************
        ' ** Only Do if Different
        ' *************************************
        If cboDatabaseConnection.Text <> strLastDatabase Then
            For intIndex1 = 1 To intCurrentNumberOfDBBDatabases
                ' Text that matches no known connection leaves the index, the last database and
                ' the table list unchanged.
                If cboDatabaseConnection.Text = strDBB_Database_Name(intIndex1) Then
                    ' ***************************
                    ' ** Set connection string
                    ' ***************************
                    intDatabaseConnectionStringIndex = intIndex1
                    If cboDatabaseConnection.Text <> strLastDatabase Then
                        LoadDBTableNames(cboTableNames)
                        ' Recording the new name means a later focus loss with the same text will
                        ' not reload tables again.
                        strLastDatabase = cboDatabaseConnection.Text
                    End If
                    Exit For
                End If
            Next intIndex1
        End If

    End Sub

    Private Sub cboTableNames_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboTableNames.LostFocus
        ' Remembers the typed or chosen table so a later LoadData restores it instead of the saved
        ' one.
        strLastTable = cboTableNames.Text
    End Sub

    Private Sub cboDatabaseConnection_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDatabaseConnection.SelectedIndexChanged
        ' The old table name belongs to the previous connection, so it is cleared before the list
        ' is reloaded; intDatabaseConnectionStringIndex and strLastDatabase change only in the
        ' LostFocus handler.
        cboTableNames.Text = ""
        LoadDBTableNames(cboTableNames)
    End Sub

End Class
