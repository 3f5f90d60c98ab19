Public Class uclLevelsEditor

    ''' <summary>
    ''' Shows the 10 security level slots. Users hold their levels by name, so OK renames a
    ''' changed level in every user that holds it.
    ''' </summary>
    Public Sub LoadData()

        Dim i As Integer

        TreeEditOrNewMode = "Edit"
        For i = 1 To 10
            LevelNameBox(i).Text = Security_Level_Name(i)
            LevelDescriptionBox(i).Text = Security_Level_Description(i)
        Next i

    End Sub

    Private Function LevelNameBox(ByVal i As Integer) As TextBox
        Return CType(Me.Controls("txtLevelName" & Trim(Str(i))), TextBox)
    End Function

    Private Function LevelDescriptionBox(ByVal i As Integer) As TextBox
        Return CType(Me.Controls("txtLevelDescription" & Trim(Str(i))), TextBox)
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclLevelsEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim count As Integer
        Dim strOldName(10) As String
        Dim strMsg As String

        strMsg = CheckForValidData()
        If strMsg <> "" Then
            MsgBox(strMsg)
            Exit Sub
        End If

        intNumberOfUsedSecuritylevels = 0
        For i = 1 To 10
            strOldName(i) = Security_Level_Name(i)
            Security_Level_Name(i) = Trim(LevelNameBox(i).Text)
            Security_Level_Description(i) = LevelDescriptionBox(i).Text
            If Security_Level_Name(i) <> "" Then
                intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
            End If
        Next i

        ' Each assigned level is matched against the old names before any is changed, so two
        ' levels that swap names stay apart. A cleared level is cleared in the users too.
        For i = 1 To intCurrentNumberOf_SecurityUsers
            count = 0
            For j = 1 To 10
                For k = 1 To 10
                    If strOldName(k) <> "" And Security_User_AssignedLevels(i, j) = strOldName(k) Then
                        Security_User_AssignedLevels(i, j) = Security_Level_Name(k)
                        Exit For
                    End If
                Next k
                If Security_User_AssignedLevels(i, j) <> "" Then
                    count = count + 1
                End If
            Next j
            Security_User_NumberOfAssignedLevels(i) = count
        Next i

        'Close the editor and refresh the tree control
        frmMain.UclLevelsEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Friend Function CheckForValidData() As String

        ' An empty result means the data is valid.
        Dim strMessage As String = ""
        Dim i As Integer
        Dim j As Integer

        For i = 1 To 10
            For j = i + 1 To 10
                If Trim(LevelNameBox(i).Text) <> "" And LCase(Trim(LevelNameBox(i).Text)) = LCase(Trim(LevelNameBox(j).Text)) Then
                    strMessage = "You must use a unique name for each level: " & Trim(LevelNameBox(i).Text)
                End If
            Next j
        Next i

        Return strMessage

    End Function
End Class
