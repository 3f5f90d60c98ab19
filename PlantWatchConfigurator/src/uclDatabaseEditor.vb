''' <summary>
''' Edits one database browser connection held in the shared strDBB_Database_* arrays at
''' intCurrentDBBDatabaseIndex. The caller runs InitData for a new entry or LoadData for an existing
''' one. Each of these sets TreeEditOrNewMode, and cmdOK_Click later reads it to decide whether to
''' append a slot or overwrite the current one. OK and Delete hide the editor and rebuild the tree
''' through frmMain, while Cancel only hides it, so unsaved edits are dropped. The test button opens
''' a temporary connection from the form fields and stores nothing.
''' </summary>
Public Class uclDatabaseEditor

    ''' <summary>
    ''' Prepares Create mode for a new database browser connection.
    ''' </summary>
    Public Sub InitData()
        TreeEditOrNewMode = "Create"
        LoadCBOs()
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        txtConnectionString.Text = ""
        txtTimeout.Text = ""
        ' New connections start as native SQL, one of the two types LoadCBOs lists.
        cboSQLorODBCType.Text = "NativeSQL"
        txtConnectionTestQuery.Text = ""
        txtConnectionTestQueryPeriod.Text = ""
        chkDisabled.Checked = False
        chkUseCommandAndStatusVariables.Checked = False
        cboStartCommandVariable.Text = ""
        cboStopCommandVariable.Text = ""
        cboStatusVariable.Text = ""
        cboLastErrorMsgVariable.Text = ""
        ' Nothing is stored yet in Create mode, so there is nothing to delete.
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the connection at intCurrentDBBDatabaseIndex; its name is locked.
    ''' </summary>
    Public Sub LoadData()
        Dim i As Integer = intCurrentDBBDatabaseIndex

        TreeEditOrNewMode = "Edit"
        LoadCBOs()
        txtName.Text = strDBB_Database_Name(i)
        txtName.Enabled = False
        txtDescription.Text = strDBB_Database_Description(i)
        txtConnectionString.Text = strDBB_Database_ConnectionString(i)
        txtTimeout.Text = strDBB_Database_Timeout(i)
        cboSQLorODBCType.Text = strDBB_Database_SQLorODBCType(i)
        txtConnectionTestQuery.Text = strDBB_Database_ConnectionTestQuery(i)
        txtConnectionTestQueryPeriod.Text = strDBB_Database_ConnectionTestQuery_Period(i)
        ' LCase makes the match case-insensitive, so "YES" or "Yes" both check the box; OK writes
        ' back "Yes" or "No".
        chkDisabled.Checked = (LCase(strDBB_Database_Disabled(i)) = "yes")
        chkUseCommandAndStatusVariables.Checked = (LCase(strDBB_Database_UseCommandAndStatusVariables(i)) = "yes")
        cboStartCommandVariable.Text = strDBB_Database_StartCommandVariable(i)
        cboStopCommandVariable.Text = strDBB_Database_StopCommandVariable(i)
        cboStatusVariable.Text = strDBB_Database_StatusVariable(i)
        cboLastErrorMsgVariable.Text = strDBB_Database_LastErrorMsgVariable(i)
        cmdDelete.Visible = True
    End Sub

    ''' <summary>
    ''' Clears each list before adding, so opening the editor repeatedly does not stack duplicate
    ''' items; all four variable lists get the same names.
    ''' </summary>
    Private Sub LoadCBOs()
        Dim i As Integer

        cboSQLorODBCType.Items.Clear()
        cboSQLorODBCType.Items.AddRange(New Object() {"NativeSQL", "ODBC"})
        For Each cbo As ComboBox In New ComboBox() {cboStartCommandVariable, cboStopCommandVariable, cboStatusVariable, cboLastErrorMsgVariable}
            cbo.Items.Clear()
            ' Variable names are read from index 1 to intCurrentNumberOfVars; with zero variables
            ' the four lists stay empty.
            For i = 1 To intCurrentNumberOfVars
                cbo.Items.Add(strVarName(i))
            Next i
        Next
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Hides without writing back, so the arrays keep their previous values.
        frmMain.UclDatabaseEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Removes the entry at the current index before the editor closes and the tree is rebuilt.
        DatabaseDeleteCurrent()
        frmMain.UclDatabaseEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim blnDuplicateFound As Boolean
        Dim strMsg As String
        Dim i As Integer

        'Determine if we have a duplicate name
        blnDuplicateFound = CheckForDuplicateDevice(txtName.Text) Or CheckForDuplicateLogicChart(txtName.Text) _
            Or CheckForDuplicateOPCServer(txtName.Text) Or CheckForDuplicatePLCDevices(txtName.Text) _
            Or CheckForDuplicateDatabase(txtName.Text) Or CheckForDuplicateIORack(txtName.Text)

        strMsg = ""
        ' IsNumeric("") is False, so an empty name keeps the first message, while a name like "42"
        ' gets the second.
        If txtName.Text = "" Then strMsg = "You must have a name for a database"
        If IsNumeric(txtName.Text) Then strMsg = "The name for the database must contain 1 alphnumeric character"

        ' Both checks gate Create mode only, and the duplicate test wins: a name like "42" that
        ' also exists elsewhere reports the unique-name message. The test spans devices, logic
        ' charts, OPC servers, PLC devices, IO racks and databases, so a database name must be
        ' unique across all of them.
        If TreeEditOrNewMode = "Create" Then
            If blnDuplicateFound Then
                MsgBox("You must use a unique name for the database")
                Exit Sub
            End If
            If strMsg <> "" Then
                MsgBox(strMsg)
                Exit Sub
            End If
            ' The count grows only after validation passes, so a rejected name leaves it
            ' unchanged; with 3 databases the new entry is written at index 4.
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            intCurrentDBBDatabaseIndex = intCurrentNumberOfDBBDatabases
        End If

        ' In Edit mode i is the index LoadData showed; in Create mode it is the new last slot.
        i = intCurrentDBBDatabaseIndex
        strDBB_Database_Name(i) = txtName.Text
        strDBB_Database_Description(i) = txtDescription.Text
        strDBB_Database_ConnectionString(i) = txtConnectionString.Text
        strDBB_Database_Timeout(i) = txtTimeout.Text
        strDBB_Database_SQLorODBCType(i) = cboSQLorODBCType.Text
        strDBB_Database_ConnectionTestQuery(i) = txtConnectionTestQuery.Text
        strDBB_Database_ConnectionTestQuery_Period(i) = txtConnectionTestQueryPeriod.Text
        'The runtime compares the disabled flag with "Yes"
        strDBB_Database_Disabled(i) = IIf(chkDisabled.Checked, "Yes", "No")
        strDBB_Database_UseCommandAndStatusVariables(i) = IIf(chkUseCommandAndStatusVariables.Checked, "Yes", "No")
        strDBB_Database_StartCommandVariable(i) = cboStartCommandVariable.Text
        strDBB_Database_StopCommandVariable(i) = cboStopCommandVariable.Text
        strDBB_Database_StatusVariable(i) = cboStatusVariable.Text
        strDBB_Database_LastErrorMsgVariable(i) = cboLastErrorMsgVariable.Text

        frmMain.UclDatabaseEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Opens and closes a connection with the shown connection string, native SQL or ODBC.
    ''' </summary>
    Private Sub cmdTestConnection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTestConnection.Click
        Dim objConnection As System.Data.Common.DbConnection

        Try
            ' Only the exact text "ODBC" selects OdbcConnection; anything else, including an empty
            ' type, uses SqlConnection.
            If cboSQLorODBCType.Text = "ODBC" Then
                objConnection = New System.Data.Odbc.OdbcConnection(txtConnectionString.Text)
            Else
                objConnection = New System.Data.SqlClient.SqlConnection(txtConnectionString.Text)
            End If
            ' Using disposes the connection when Open returns and also when it throws; errors
            ' raised by the constructor for a malformed string also reach the Catch.
            Using objConnection
                objConnection.Open()
            End Using
            MsgBox("Connection to " & txtName.Text & " succeeded")
        Catch ex As Exception
            MsgBox("Connection to " & txtName.Text & " failed: " & ex.Message)
        End Try
    End Sub
End Class
