''' <summary>
''' A UserControl for creating or editing one variable in the configurator's shared, 1-based
''' parallel arrays (strVarName, strVarType, strVarArrayLength and so on). InitData prepares it in
''' "Create" mode and LoadData fills it from the entry at intClickedNodeTypeIndex in "Edit" mode;
''' both set the shared TreeEditOrNewMode flag that cmdOK_Click branches on. Changing the type shows
''' only the OPC, PLC Tag or Array inputs that apply. OK validates, writes the entry, adds, removes
''' or resizes array members, then recalculates indexes through AddSystemVariables. Delete, Done and
''' OK all end by asking frmMain to refresh its tree.
''' </summary>
Public Class uclVariableEditor
    Private Sub cboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboType.SelectedIndexChanged
        ' Shared loop counter for both group lists; each loop runs from 1 to the group count, so a
        ' count of zero leaves that list empty.
        Dim ptr As Short

        'OPC filling
        If cboType.Text = "OPC" Then
            ' The OPC group list is rebuilt on every switch to "OPC", so it always shows the
            ' current contents of strOPC_Group_Name, and any earlier group and item entries are
            ' blanked.
            cboOPCGroup.Text = ""
            cboOPCGroup.Items.Clear()
            For ptr = 1 To intCurrentNumberOf_OPC_Groups
                cboOPCGroup.Items.Add(strOPC_Group_Name(ptr))
            Next ptr
            cboOPCGroup.Visible = True
            cboOPCGroup.BringToFront()
            txtOPCItem.Visible = True
            txtOPCItem.Text = ""
            txtOPCItem.BringToFront()
            lblOPCGroup.Visible = True
            lblOPCGroup.BringToFront()
            lblOPCItem.Visible = True
            lblOPCItem.BringToFront()
        Else
            ' Any type other than "OPC" hides the OPC inputs but leaves their text, and
            ' cmdOK_Click blanks the stored OPC fields for non-OPC types anyway.
            cboOPCGroup.Visible = False
            txtOPCItem.Visible = False
            lblOPCGroup.Visible = False
            lblOPCItem.Visible = False
        End If
        'PLC Tag filling
        If cboType.Text = "PLC Tag" Then
            ' Same rebuild as the OPC branch, using the PLC group arrays; the data type combo is
            ' also shown because PLC tags need a type.
            cboPLCGroup.Text = ""
            cboPLCGroup.Items.Clear()
            For ptr = 1 To intCurrentNumberOf_PLC_Groups
                cboPLCGroup.Items.Add(strPLC_Group_Name(ptr))
            Next ptr
            cboPLCGroup.Visible = True
            cboPLCGroup.BringToFront()
            txtPLCItem.Visible = True
            txtPLCItem.Text = ""
            txtPLCItem.BringToFront()
            lblPLCGroup.Visible = True
            lblOPCGroup.BringToFront()
            lblPLCItem.Visible = True
            lblPLCItem.BringToFront()
            lblPLCDataType.Visible = True
            lblPLCDataType.BringToFront()
            cboPLCDataType.Visible = True
            cboPLCDataType.BringToFront()
        Else
            cboPLCGroup.Visible = False
            txtPLCItem.Visible = False
            lblPLCGroup.Visible = False
            lblPLCItem.Visible = False
            lblPLCDataType.Visible = False
            cboPLCDataType.Visible = False
        End If
        ' Only "Array" shows the length box; its text stays as is, so a hidden box keeps the "1"
        ' set by InitData or LoadData.
        If cboType.Text = "Array" Then
            lblArrayLength.Visible = True
            txtArrayLength.Visible = True
        Else
            lblArrayLength.Visible = False
            txtArrayLength.Visible = False
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Deletes the entry at intClickedNodeTypeIndex, the same index LoadData read, then closes
        ' the editor the same way Done does.
        VarManagement("Delete", intClickedNodeTypeIndex, 0)
        frmMain.UclVariableEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdDone_Click(sender As Object, e As EventArgs) Handles cmdDone.Click
        ' Closes without saving; changes are written only by OK.
        frmMain.UclVariableEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim ErrCode As String
        Dim ErrCodeNewArray As String

        ' For arrays the length must be numeric and, once rounded, at most 999; e.g. "12.6" rounds
        ' to 13 and passes, while "1200" fails. Other types skip the length check.
        If cboType.Text = "Array" Then
            If IsNumeric(txtArrayLength.Text) Then
                ' Length is checked as numeric before it is rounded; a length over the limit below is
                ' passed as 1000, which the limit check then refuses.
                ErrCodeNewArray = ArrayVar_CheckIfNewArrayVarExceedsMaxVariableCount(Math.Min(Math.Round(CDbl(txtArrayLength.Text)), 1000))
            Else
                MsgBox("Array Length must be numeric")
                Exit Sub
            End If
            If IsNumeric(txtArrayLength.Text) Then
                If Math.Round(CDbl(txtArrayLength.Text)) > 999 Then
                    MsgBox("Array length exceeds the limit of 999")
                    Exit Sub
                End If
            End If
        Else
            ErrCodeNewArray = "OK"
        End If

        ' Only new variables have their name checked, since LoadData disables the name box for
        ' edits.
        If TreeEditOrNewMode = "Create" Then
            ErrCode = CheckForGoodVariableName(txtName.Text)
        Else
            ErrCode = "OK"
        End If

        'perform PLC Tag checks
        If cboType.Text = "PLC Tag" Then
            If cboPLCGroup.Text = "" Then
                ErrCode = "Group must be selected!"
            ElseIf txtPLCItem.Text = "" Then
                ErrCode = "PLC Item Address must be specified!"
            ElseIf cboPLCDataType.Text = "" Then
                ErrCode = "PLC data type must be specified!"
            End If
        End If

        If ErrCode = "OK" Then
            ' A new entry is appended one past the current count and becomes the current index. In
            ' Edit mode this handler leaves intCurrentVarIndex unchanged, so the entry written is
            ' whatever that index already points to.
            If TreeEditOrNewMode = "Create" Then
                'store the data in the internal data structures
                intCurrentNumberOfVars = intCurrentNumberOfVars + 1
                intCurrentVarIndex = intCurrentNumberOfVars

                strVarName(intCurrentVarIndex) = txtName.Text
                strVarDescription(intCurrentVarIndex) = txtDescription.Text
                strVarType(intCurrentVarIndex) = cboType.Text
                strVarPLCGroupName(intCurrentVarIndex) = cboPLCGroup.Text
                strVarPLCDataType(intCurrentVarIndex) = cboPLCDataType.Text
                ' The new slot's address and IO fields are blanked, so it starts empty whatever it
                ' held before.
                strVarPLCAddress(intCurrentVarIndex) = ""
                strVarIORack(intCurrentVarIndex) = ""
                strVarIOSlot(intCurrentVarIndex) = ""
                strVarIOInput(intCurrentVarIndex) = ""
            End If

            'Manage array members if necessary
            If strVarType(intCurrentVarIndex) = "Array" And TreeEditOrNewMode = "Edit" Then
                If cboType.Text <> "Array" Then
                    'an array is changed to a non-array type so we have to delete the array members
                    ArrayVar_ArrayMembers_Delete(strVarName(intCurrentVarIndex), 1, CShort(strVarArrayLength(intCurrentVarIndex)))
                End If
                'If array length is increased, add array members
                If CShort(strVarArrayLength(intCurrentVarIndex)) < CShort(txtArrayLength.Text) Then
                    Arrayvar_ArrayMembers_AdjustCount_Add(strVarName(intCurrentVarIndex), strVarDescription(intCurrentVarIndex), CShort(strVarArrayLength(intCurrentVarIndex)), CShort(txtArrayLength.Text))
                End If

                'If array length is decreased, delete array members
                If CShort(strVarArrayLength(intCurrentVarIndex)) > CShort(txtArrayLength.Text) Then
                    ArrayVar_ArrayMembers_AdjustCount_Delete(intCurrentVarIndex, CShort(strVarArrayLength(intCurrentVarIndex)), CShort(txtArrayLength.Text))
                End If
            ElseIf cboType.Text = "Array" And TreeEditOrNewMode = "Edit" AndAlso CShort(txtArrayLength.Text) > 0 Then
                'a non-array type is changed to an array so we have to add the array members
                Arrayvar_ArrayMembers_AdjustCount_Add(strVarName(intCurrentVarIndex), strVarDescription(intCurrentVarIndex), 0, CShort(txtArrayLength.Text))
            End If
            If TreeEditOrNewMode = "Edit" Then strVarDescription(intCurrentVarIndex) = txtDescription.Text : strVarType(intCurrentVarIndex) = cboType.Text

            'Save ArrayLength
            If strVarType(intCurrentVarIndex) = "Array" Then
                strVarArrayLength(intCurrentVarIndex) = txtArrayLength.Text
            Else
                strVarArrayLength(intCurrentVarIndex) = ""
            End If

            'Save OPC values
            If strVarType(intCurrentVarIndex) = "OPC" Then
                strVarOPCGroupName(intCurrentVarIndex) = cboOPCGroup.Text
                strVarOPCAddress(intCurrentVarIndex) = txtOPCItem.Text
            Else
                strVarOPCGroupName(intCurrentVarIndex) = ""
                strVarOPCAddress(intCurrentVarIndex) = ""
            End If

            'Save PLC Tag values
            If strVarType(intCurrentVarIndex) = "PLC Tag" Then
                strVarPLCGroupName(intCurrentVarIndex) = cboPLCGroup.Text
                strVarPLCItemAddress(intCurrentVarIndex) = txtPLCItem.Text
                strVarPLCDataType(intCurrentVarIndex) = cboPLCDataType.Text
            Else
                strVarPLCGroupName(intCurrentVarIndex) = ""
                strVarPLCItemAddress(intCurrentVarIndex) = ""
                strVarPLCDataType(intCurrentVarIndex) = ""
            End If

            'If we are creating new variable - set up array members
            If strVarType(intCurrentVarIndex) = "Array" And TreeEditOrNewMode = "Create" Then
                ArrayMembers_Create(strVarName(intCurrentVarIndex), strVarDescription(intCurrentVarIndex), strVarArrayLength(intCurrentVarIndex))
            End If

            'calculate variable and array member assigned indexes
            AddSystemVariables()
        Else
            MsgBox(ErrCode)
        End If
        ' This reset runs in Create mode whether or not validation passed, so after an error
        ' message the entries are cleared too. Focus goes back to the name box for the next
        ' variable.
        If TreeEditOrNewMode = "Create" Then
            'Clear for next entry

            txtName.Text = ""
            txtDescription.Text = ""
            txtOPCItem.Text = ""
            txtPLCItem.Text = ""
            txtArrayLength.Text = ""
            AddSystemVariables()
            txtName.Focus()
        End If
        ' Both success and error paths refresh the tree, so it reflects the arrays as they stand.
        frmMain.RefreshTreeData()
    End Sub

    Public Sub LoadData()
        ' Edit mode: the name is shown but locked, and Delete is offered.
        TreeEditOrNewMode = "Edit"
        cmdDelete.Visible = True

        txtName.Text = strVarName(intClickedNodeTypeIndex)
        txtName.Enabled = False
        txtDescription.Text = strVarDescription(intClickedNodeTypeIndex)

        ' The type and PLC data type lists are rebuilt each time, so repeated loads don't stack
        ' duplicate items.
        cboType.Items.Clear()
        cboType.Items.Add("Local")
        cboType.Items.Add("OPC")
        cboType.Items.Add("PLC Tag")
        cboType.Items.Add("Array")

        cboPLCDataType.Items.Clear()
        cboPLCDataType.Items.Add("AUTO")
        cboPLCDataType.Items.Add("BOOL")
        cboPLCDataType.Items.Add("SINT")
        cboPLCDataType.Items.Add("INT")
        cboPLCDataType.Items.Add("DINT")
        cboPLCDataType.Items.Add("REAL")
        cboPLCDataType.Items.Add("STRING")
        cboPLCDataType.Items.Add("LINT")
        cboPLCDataType.Items.Add("USINT")
        cboPLCDataType.Items.Add("UINT")
        cboPLCDataType.Items.Add("UDINT")
        cboPLCDataType.Items.Add("ULINT")
        cboPLCDataType.Items.Add("LREAL")
        cboPLCDataType.Items.Add("DWORD")

        ' The type is set before the group and item fields are filled. Any type-change handling
        ' this raises, which blanks those fields, therefore runs first, and the stored values
        ' written below are not lost.
        cboType.Text = strVarType(intClickedNodeTypeIndex)

        'If type is OPC Tag
        If strVarType(intClickedNodeTypeIndex) = "OPC" Then
            cboOPCGroup.Visible = True
            cboOPCGroup.Text = strVarOPCGroupName(intClickedNodeTypeIndex)
            txtOPCItem.Visible = True
            txtOPCItem.Text = strVarOPCAddress(intClickedNodeTypeIndex)
            lblOPCGroup.Visible = True
            lblPLCDataType.Visible = True
        Else
            cboOPCGroup.Visible = False
            txtOPCItem.Visible = False
            lblOPCGroup.Visible = False
            lblPLCDataType.Visible = False
        End If

        'If type is PLC Tag
        If strVarType(intClickedNodeTypeIndex) = "PLC Tag" Then
            cboPLCGroup.Visible = True
            cboPLCGroup.Text = strVarPLCGroupName(intClickedNodeTypeIndex)
            txtPLCItem.Visible = True
            txtPLCItem.Text = strVarPLCItemAddress(intClickedNodeTypeIndex)
            lblPLCGroup.Visible = True
            lblPLCItem.Visible = True
            lblPLCDataType.Visible = True
            cboPLCDataType.Text = strVarPLCDataType(intClickedNodeTypeIndex)
        Else
            cboPLCGroup.Visible = False
            txtPLCItem.Visible = False
            lblPLCGroup.Visible = False
            lblPLCItem.Visible = False
            lblPLCDataType.Visible = False
            cboPLCDataType.Visible = False
        End If

        'if array
        If strVarType(intClickedNodeTypeIndex) = "Array" Then
            lblArrayLength.Visible = True
            txtArrayLength.Visible = True
            txtArrayLength.Text = strVarArrayLength(intClickedNodeTypeIndex)
        Else
            lblArrayLength.Visible = False
            txtArrayLength.Visible = False
            txtArrayLength.Text = "1"
        End If
    End Sub

    Public Sub InitData()
        Dim ptr As Short
        ' Create mode: the name box is cleared and enabled, and Delete is hidden because there is
        ' no entry to remove yet.
        TreeEditOrNewMode = "Create"
        cmdDelete.Visible = False

        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""

        cboType.Items.Clear()
        cboType.Items.Add("Local")
        cboType.Items.Add("OPC")
        cboType.Items.Add("PLC Tag")
        cboType.Items.Add("Array")
        ' "Local" is the default type, and all type-specific inputs are hidden below to match.
        cboType.Text = "Local"

        cboPLCDataType.Items.Clear()
        cboPLCDataType.Items.Add("AUTO")
        cboPLCDataType.Items.Add("BOOL")
        cboPLCDataType.Items.Add("SINT")
        cboPLCDataType.Items.Add("INT")
        cboPLCDataType.Items.Add("DINT")
        cboPLCDataType.Items.Add("REAL")
        cboPLCDataType.Items.Add("STRING")
        cboPLCDataType.Items.Add("LINT")
        cboPLCDataType.Items.Add("USINT")
        cboPLCDataType.Items.Add("UINT")
        cboPLCDataType.Items.Add("UDINT")
        cboPLCDataType.Items.Add("ULINT")
        cboPLCDataType.Items.Add("LREAL")
        cboPLCDataType.Items.Add("DWORD")

        ' Both group lists are filled now, but cboType_SelectedIndexChanged rebuilds them when
        ' their type is chosen.
        cboOPCGroup.Items.Clear()
        For ptr = 1 To intCurrentNumberOf_OPC_Groups
            cboOPCGroup.Items.Add(strOPC_Group_Name(ptr))
        Next ptr

        cboPLCGroup.Text = ""
        cboPLCGroup.Items.Clear()
        For ptr = 1 To intCurrentNumberOf_PLC_Groups
            cboPLCGroup.Items.Add(strPLC_Group_Name(ptr))
        Next ptr

        cboOPCGroup.Visible = False
        cboPLCGroup.Visible = False
        txtOPCItem.Visible = False
        txtPLCItem.Visible = False
        lblOPCGroup.Visible = False
        lblPLCGroup.Visible = False
        lblPLCDataType.Visible = False
        lblPLCGroup.Visible = False
        lblArrayLength.Visible = False
        txtArrayLength.Visible = False
        ' Defaults the array length to 1, so choosing "Array" without typing a length still passes
        ' the numeric check.
        txtArrayLength.Text = "1"
        txtName.Text = ""
        txtName.Enabled = True
    End Sub

End Class
