''' <summary>
''' Edits the PLC fields of an existing variable in the shared strVar* arrays. LoadData fills the
''' group and data type lists and shows the variable at intCurrentVarIndex. OK and Delete find the
''' variable again by name through FindVariable and check that its type is "PLC Tag". They then
''' write or blank the fields and have frmMain rebuild the tree.
''' </summary>
Public Class uclPLCGroupVarEditor

    ''' <summary>
    ''' Shows the PLC fields of the "PLC Tag" variable at intCurrentVarIndex. The variable itself is
    ''' locked; its group, addresses and data type can be changed.
    ''' </summary>
    Public Sub LoadData()
        Dim i As Integer

        cboPLCGroup.Items.Clear()
        ' Group names are read from slot 1 up to the current count, so the list includes groups
        ' added since the last load.
        For i = 1 To intCurrentNumberOf_PLC_Groups
            cboPLCGroup.Items.Add(strPLC_Group_Name(i))
        Next i

        cboPLCDataType.Items.Clear()
        cboPLCDataType.Items.AddRange(New Object() {"AUTO", "BOOL", "SINT", "INT", "DINT", "REAL", "STRING", "LINT", "USINT", "UINT", "UDINT", "ULINT", "LREAL", "DWORD"})

        ' The variable box is locked, so FindVariable later searches by this same name.
        cboVar.Text = strVarName(intCurrentVarIndex)
        cboVar.Enabled = False
        cboPLCGroup.Text = strVarPLCGroupName(intCurrentVarIndex)
        txtPLCAddress.Text = strVarPLCAddress(intCurrentVarIndex)
        txtPLCItemAddress.Text = strVarPLCItemAddress(intCurrentVarIndex)
        cboPLCDataType.Text = strVarPLCDataType(intCurrentVarIndex)
    End Sub

    ''' <summary>
    ''' Finds the shown variable by name; the tree's index is reset when the panels close.
    ''' </summary>
    Private Function FindVariable() As Integer
        Dim i As Integer
        ' Returns the first variable whose name matches exactly, or 0 when none matches.
        For i = 1 To intCurrentNumberOfVars
            If strVarName(i) = cboVar.Text Then
                Return i
            End If
        Next i
        Return 0
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclPLCGroupVarEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        intCurrentVarIndex = FindVariable()

        If strVarType(intCurrentVarIndex) <> "PLC Tag" Then
            MsgBox("Note that variable " & cboVar.Text & " is not declared as a PLC Tag variable")
            Exit Sub
        End If

        'The variable stays, as a local variable without its PLC fields
        strVarType(intCurrentVarIndex) = "Local"
        strVarPLCGroupName(intCurrentVarIndex) = ""
        strVarPLCAddress(intCurrentVarIndex) = ""
        strVarPLCItemAddress(intCurrentVarIndex) = ""
        strVarPLCDataType(intCurrentVarIndex) = ""

        frmMain.UclPLCGroupVarEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        intCurrentVarIndex = FindVariable()

        If strVarType(intCurrentVarIndex) <> "PLC Tag" Then
            MsgBox("Note that variable " & cboVar.Text & " is not declared as a PLC Tag variable")
            Exit Sub
        End If

        ' Only the four PLC fields change; the variable's name and type stay as they were.
        strVarPLCGroupName(intCurrentVarIndex) = cboPLCGroup.Text
        strVarPLCAddress(intCurrentVarIndex) = txtPLCAddress.Text
        strVarPLCItemAddress(intCurrentVarIndex) = txtPLCItemAddress.Text
        strVarPLCDataType(intCurrentVarIndex) = cboPLCDataType.Text

        frmMain.UclPLCGroupVarEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub
End Class
