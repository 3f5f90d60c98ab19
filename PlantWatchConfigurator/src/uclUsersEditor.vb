Public Class uclUsersEditor

    ''' <summary>
    ''' Lists the users and shows the one at intCurrentUserIndex (else the first) for editing. New
    ''' User clears the fields for Create mode. The levels offered are the named security levels;
    ''' a user holds up to 10 of them, by name.
    ''' </summary>
    Public Sub LoadData()

        Dim i As Integer

        lstUsers.Items.Clear()
        For i = 1 To intCurrentNumberOf_SecurityUsers
            lstUsers.Items.Add(Security_User_Name(i))
        Next i

        If intCurrentUserIndex < 1 Or intCurrentUserIndex > intCurrentNumberOf_SecurityUsers Then
            intCurrentUserIndex = 1
        End If
        If intCurrentNumberOf_SecurityUsers > 0 Then
            lstUsers.SelectedIndex = intCurrentUserIndex - 1
            ShowUser(intCurrentUserIndex)
        Else
            InitData()
        End If

    End Sub

    ''' <summary>
    ''' Prepares Create mode: the fields are cleared and OK appends a user.
    ''' </summary>
    Public Sub InitData()

        TreeEditOrNewMode = "Create"
        lstUsers.ClearSelected()
        txtUserName.Text = ""
        txtPassword.Text = ""
        txtTimeout.Text = "0"
        LoadLevels(0)
        cmdDelete.Visible = False

    End Sub

    Private Sub ShowUser(ByVal userIndex As Integer)

        TreeEditOrNewMode = "Edit"
        intCurrentUserIndex = userIndex
        txtUserName.Text = Security_User_Name(userIndex)
        txtPassword.Text = Security_User_Password(userIndex)
        txtTimeout.Text = Security_User_TimeoutPeriod(userIndex)
        LoadLevels(userIndex)
        cmdDelete.Visible = True

    End Sub

    ''' <summary>
    ''' Offers the named levels, checking those the user holds. A level the user holds by a name
    ''' no level has is listed too, so OK keeps it.
    ''' </summary>
    Private Sub LoadLevels(ByVal userIndex As Integer)

        Dim i As Integer
        Dim j As Integer

        clbLevels.Items.Clear()
        For i = 1 To 10
            If Security_Level_Name(i) <> "" Then
                clbLevels.Items.Add(Security_Level_Name(i))
            End If
        Next i
        If userIndex = 0 Then Exit Sub

        For j = 1 To 10
            If Security_User_AssignedLevels(userIndex, j) <> "" Then
                i = clbLevels.Items.IndexOf(Security_User_AssignedLevels(userIndex, j))
                If i < 0 Then
                    i = clbLevels.Items.Add(Security_User_AssignedLevels(userIndex, j))
                End If
                clbLevels.SetItemChecked(i, True)
            End If
        Next j

    End Sub

    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged
        If lstUsers.SelectedIndex >= 0 Then
            ShowUser(lstUsers.SelectedIndex + 1)
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        InitData()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclUsersEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim i As Integer
        Dim j As Integer

        'Move every following user down one slot
        For i = intCurrentUserIndex To intCurrentNumberOf_SecurityUsers - 1
            Security_User_Name(i) = Security_User_Name(i + 1)
            Security_User_Password(i) = Security_User_Password(i + 1)
            Security_User_TimeoutPeriod(i) = Security_User_TimeoutPeriod(i + 1)
            Security_User_NumberOfAssignedLevels(i) = Security_User_NumberOfAssignedLevels(i + 1)
            For j = 1 To 10
                Security_User_AssignedLevels(i, j) = Security_User_AssignedLevels(i + 1, j)
            Next j
        Next i
        intCurrentNumberOf_SecurityUsers = intCurrentNumberOf_SecurityUsers - 1
        intCurrentUserIndex = 0

        frmMain.UclUsersEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim j As Integer
        Dim strMsg As String

        strMsg = CheckForValidData()
        If strMsg <> "" Then
            MsgBox(strMsg)
            Exit Sub
        End If

        If TreeEditOrNewMode = "Create" Then
            intCurrentNumberOf_SecurityUsers = intCurrentNumberOf_SecurityUsers + 1
            intCurrentUserIndex = intCurrentNumberOf_SecurityUsers
        End If

        'Enter data into the configuration structure
        Security_User_Name(intCurrentUserIndex) = Trim(txtUserName.Text)
        Security_User_Password(intCurrentUserIndex) = txtPassword.Text
        Security_User_TimeoutPeriod(intCurrentUserIndex) = Trim(txtTimeout.Text)
        For j = 1 To 10
            If j <= clbLevels.CheckedItems.Count Then
                Security_User_AssignedLevels(intCurrentUserIndex, j) = clbLevels.CheckedItems(j - 1).ToString
            Else
                Security_User_AssignedLevels(intCurrentUserIndex, j) = ""
            End If
        Next j
        Security_User_NumberOfAssignedLevels(intCurrentUserIndex) = clbLevels.CheckedItems.Count
        intCurrentUserNumberOfAssignedLevels = clbLevels.CheckedItems.Count

        'Close the editor and refresh the tree control
        frmMain.UclUsersEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Friend Function CheckForValidData() As String

        ' An empty result means the data is valid; when several checks fail, the last one is shown.
        Dim strMessage As String = ""
        Dim i As Integer

        If Trim(txtUserName.Text) = "" Then
            strMessage = "You must have a name for a user"
        End If

        If Not IsNumeric(txtTimeout.Text) Then
            strMessage = "The timeout must be a number of minutes"
        End If

        If clbLevels.CheckedItems.Count > 10 Then
            strMessage = "A user can hold at most 10 levels"
        End If

        ' The runtime has room for 50 users.
        If TreeEditOrNewMode = "Create" And intCurrentNumberOf_SecurityUsers >= 50 Then
            strMessage = "No more users can be added"
        End If

        For i = 1 To intCurrentNumberOf_SecurityUsers
            If LCase(Security_User_Name(i)) = LCase(Trim(txtUserName.Text)) And (TreeEditOrNewMode = "Create" Or i <> intCurrentUserIndex) Then
                strMessage = "You must use a unique name for the user"
            End If
        Next i

        Return strMessage

    End Function
End Class
