''' <summary>
''' Edits one OPC server in the shared strOPC_Server arrays. InitData sets Create mode with an open
''' ProgID box, and LoadData sets Edit mode on intCurrentOPCServerIndex. cmdOK_Click reads
''' TreeEditOrNewMode to decide whether to append. After writing the server, it copies the
''' description into each group that names that server, then hides the panel and has frmMain rebuild
''' the tree.
''' </summary>
Public Class uclOPCServerEditor

    ''' <summary>
    ''' Prepares Create mode for a new OPC server: clears the fields and unlocks the ProgID.
    ''' </summary>
    Public Sub InitData()
        TreeEditOrNewMode = "Create"
        txtServerName.Text = ""
        txtServerName.Enabled = True
        txtDescription.Text = ""
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the server at intCurrentOPCServerIndex. The ProgID is locked, so an edit only changes
    ''' the description.
    ''' </summary>
    Public Sub LoadData()
        TreeEditOrNewMode = "Edit"
        txtServerName.Text = strOPC_Server(intCurrentOPCServerIndex)
        txtServerName.Enabled = False
        txtDescription.Text = strOPC_Server_Description(intCurrentOPCServerIndex)
        cmdDelete.Visible = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclOPCServerEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' The delete runs before the tree refresh, so the rebuilt tree no longer lists the server.
        OPCServerDeleteCurrent()
        frmMain.UclOPCServerEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim blnDuplicateFound As Boolean
        Dim strMsg As String
        Dim i As Integer

        'Determine if we have a duplicate name
        blnDuplicateFound = CheckForDuplicateDevice(txtServerName.Text) Or CheckForDuplicateLogicChart(txtServerName.Text) _
            Or CheckForDuplicateOPCServer(txtServerName.Text) Or CheckForDuplicatePLCDevices(txtServerName.Text) _
            Or CheckForDuplicateDatabase(txtServerName.Text) Or CheckForDuplicateIORack(txtServerName.Text)

        strMsg = CheckForValidData()

        ' Name and duplicate checks are enforced only when creating; in Edit the description is
        ' written straight back to the current index.
        If TreeEditOrNewMode = "Create" Then
            If blnDuplicateFound Then
                MsgBox("You must use a unique name for the OPC Server")
                Exit Sub
            End If
            If strMsg <> "" Then
                MsgBox(strMsg)
                Exit Sub
            End If
            ' With 2 servers the new one goes to slot 3, which becomes intCurrentOPCServerIndex.
            intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
            intCurrentOPCServerIndex = intCurrentNumberOf_OPC_Servers
        End If

        strOPC_Server(intCurrentOPCServerIndex) = txtServerName.Text
        strOPC_Server_Description(intCurrentOPCServerIndex) = txtDescription.Text

        'The server list is saved only through its groups, so they carry the description
        For i = 1 To intCurrentNumberOf_OPC_Groups
            ' Matching is by exact text. The name cannot change in Edit, so every save finds the
            ' same groups.
            If strOPC_Group_Server(i) = txtServerName.Text Then
                strOPC_Group_Server_Description(i) = txtDescription.Text
            End If
        Next i

        frmMain.UclOPCServerEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Function CheckForValidData() As String
        Dim strMessage As String = ""

        ' The last failing check sets the message. An empty name is not numeric, so only the first
        ' check applies to it.
        If txtServerName.Text = "" Then
            strMessage = "You must have a name for an OPC Server"
        End If
        If IsNumeric(txtServerName.Text) Then
            strMessage = "The name for the OPC Server must contain 1 alphnumeric character"
        End If

        Return strMessage
    End Function
End Class
