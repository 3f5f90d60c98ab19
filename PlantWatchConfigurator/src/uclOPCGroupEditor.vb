''' <summary>
''' Edits one OPC group held in the shared strOPC_Group_* arrays. InitData starts Create mode under
''' the clicked server node, and LoadData starts Edit mode on intCurrentOPCGroupIndex. Both set
''' TreeEditOrNewMode, which cmdOK_Click reads to decide whether to append. On OK the fields are
''' written at the current index, and the group copies its server's description from the
''' strOPC_Server arrays. Delete, OK and Cancel all hide the panel through frmMain, but only Delete
''' and OK reset the editor panel and rebuild the tree.
''' </summary>
Public Class uclOPCGroupEditor

    ''' <summary>
    ''' Prepares Create mode for a group under the OPC server node that was right-clicked (its tag
    ''' is the server name).
    ''' </summary>
    Public Sub InitData()
        TreeEditOrNewMode = "Create"
        txtServerName.Text = strClickedNodeTag
        txtServerName.Enabled = False
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        ' A new group starts with a refresh rate of "1000", kept as text like the other fields.
        txtRefreshRate.Text = "1000"
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the group at intCurrentOPCGroupIndex; its name and server are locked.
    ''' </summary>
    Public Sub LoadData()
        TreeEditOrNewMode = "Edit"
        txtServerName.Text = strOPC_Group_Server(intCurrentOPCGroupIndex)
        txtServerName.Enabled = False
        txtName.Text = strOPC_Group_Name(intCurrentOPCGroupIndex)
        txtName.Enabled = False
        txtDescription.Text = strOPC_Group_Description(intCurrentOPCGroupIndex)
        txtRefreshRate.Text = strOPC_Group_RefreshRate(intCurrentOPCGroupIndex)
        cmdDelete.Visible = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclOPCGroupEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        OPCGroupDeleteCurrent()
        frmMain.UclOPCGroupEditor.Visible = False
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

        strMsg = CheckForValidData()

        ' The six duplicate lookups and the data check run in both modes, but they are acted on
        ' only when creating; in Edit the name is locked and the fields are written straight back.
        If TreeEditOrNewMode = "Create" Then
            If blnDuplicateFound Then
                MsgBox("You must use a unique name for the OPC Group")
                Exit Sub
            End If
            If strMsg <> "" Then
                MsgBox(strMsg)
                Exit Sub
            End If
            ' Groups are stored from index 1, so with 3 groups the new one takes slot 4, which
            ' becomes the current index for the writes below.
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            intCurrentOPCGroupIndex = intCurrentNumberOf_OPC_Groups
        End If

        strOPC_Group_Name(intCurrentOPCGroupIndex) = txtName.Text
        strOPC_Group_Description(intCurrentOPCGroupIndex) = txtDescription.Text
        strOPC_Group_Server(intCurrentOPCGroupIndex) = txtServerName.Text
        strOPC_Group_RefreshRate(intCurrentOPCGroupIndex) = txtRefreshRate.Text
        'The group carries its server's description, from which the loader rebuilds the server list
        For i = 1 To intCurrentNumberOf_OPC_Servers
            ' A group whose server matches no entry keeps whatever description its slot already
            ' held. If several servers match, the last one wins.
            If strOPC_Server(i) = txtServerName.Text Then
                strOPC_Group_Server_Description(intCurrentOPCGroupIndex) = strOPC_Server_Description(i)
            End If
        Next i

        frmMain.UclOPCGroupEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Function CheckForValidData() As String
        Dim strMessage As String = ""

        ' An empty name sets the first message, and IsNumeric("") is False, so the second check
        ' leaves it. A name such as "42" fails the second check, while "G42" passes both.
        If txtName.Text = "" Then
            strMessage = "You must have a name for an OPC Group"
        End If
        If IsNumeric(txtName.Text) Then
            strMessage = "The name for the OPC Group must contain 1 alphnumeric character"
        End If

        Return strMessage
    End Function
End Class
