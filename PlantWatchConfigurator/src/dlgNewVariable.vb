' Collects the definition of one new variable and appends it to the program's shared variable
' tables. Choosing a type in the type combo clears the type-specific fields and shows only those
' that belong to that type. For OPC and PLC types, it also refills the group list from the shared
' group tables. Accept checks the name, then writes one slot in each parallel array, using the
' same index for every array. It then adds array members when needed, refreshes the main tree and
' hides the dialog.
Imports Microsoft.VisualBasic.Compatibility
Friend Class dlgNewVariable
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Values are blanked on every type change, so text typed for an earlier type is never stored
    ''' under the new one. The array length also becomes empty, although Load first sets it to "1".
    ''' The type checks compare exact strings, so they must match the items added in Load.
    ''' </summary>
    Private Sub cboNewVarType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboNewVarType.SelectedIndexChanged
        txtNewVarArrayLength.Text = ""
        cboNewVarOPCGroupName.Text = ""
        cboNewVarPLCGroupName.Text = ""
        cboPLCDataType.Text = ""
        txtNewVarOPCAddress.Text = ""
        ' Both OPC labels start hidden here and are shown again only by the OPC branch below.
        lblNewVarOPCAddress.Visible = False
        lblNewVarOPCGroupName.Visible = False
        If cboNewVarType.Text = "Local" Then 'local
            txtNewVarArrayLength.Visible = False
            lblNewVarArrayLength.Visible = False
            cboNewVarOPCGroupName.Visible = False
            txtNewVarOPCAddress.Visible = False
            cboNewVarPLCGroupName.Visible = False
            txtNewVarPLCItemAddress.Visible = False
            lblNewVarPLCGroupName.Visible = False
            lblNewVarPLCAddress.Visible = False
            lblPLCDataType.Visible = False
            cboPLCDataType.Visible = False
        End If
        If cboNewVarType.Text = "OPC" Then ' OPC
            lblNewVarOPCGroupName.Visible = True
            cboNewVarOPCGroupName.Visible = True
            txtNewVarOPCAddress.Visible = True
            lblNewVarOPCAddress.Visible = True
            txtNewVarArrayLength.Visible = False
            lblNewVarArrayLength.Visible = False
        End If
        If cboNewVarType.Text = "PLC Tag" Then ' PLC Tag
            cboNewVarPLCGroupName.Visible = True
            lblNewVarPLCGroupName.Visible = True
            ' BringToFront keeps the PLC label, address box and address label above any control
            ' placed at the same position on the form.
            lblNewVarPLCGroupName.BringToFront()
            txtNewVarPLCItemAddress.Visible = True
            txtNewVarPLCItemAddress.BringToFront()
            lblNewVarPLCAddress.Visible = True
            lblNewVarPLCAddress.BringToFront()
            txtNewVarArrayLength.Visible = False
            lblNewVarArrayLength.Visible = False
            cboPLCDataType.Visible = True
            lblPLCDataType.Visible = True
        End If
        If cboNewVarType.Text = "Array" Then ' Array
            txtNewVarArrayLength.Visible = True
            lblNewVarArrayLength.Visible = True
            cboNewVarOPCGroupName.Visible = False
            txtNewVarOPCAddress.Visible = False
            lblNewVarOPCGroupName.Visible = False
            lblNewVarOPCAddress.Visible = False
            cboNewVarPLCGroupName.Visible = False
            txtNewVarPLCItemAddress.Visible = False
            lblNewVarPLCGroupName.Visible = False
            lblNewVarPLCAddress.Visible = False
            cboPLCDataType.Visible = False
            lblPLCDataType.Visible = False
        End If
        ' The group list is rebuilt each time OPC or PLC Tag is chosen, so groups added after the
        ' dialog loaded appear in it.
        If cboNewVarType.Text = "OPC" Then 'OPC Variable
            UpdateOPCGroupList()
        ElseIf cboNewVarType.Text = "PLC Tag" Then 'PLC Variable
            UpdatePLCGroupList()
        End If
    End Sub

    Private Sub cmdAcceptNewVar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAcceptNewVar.Click
        'Accepts the new variable inputed and adds it to the variable table.
        Dim badName As String

        ' CheckForGoodVariableName returns "OK" when the name is accepted. Any other string is
        ' treated as the message to show the user.
        badName = CheckForGoodVariableName(txtNewVarName.Text)

        If badName = "OK" Then
            ' The count is raised before any writes, so the variables fill slots 1 to
            ' intCurrentNumberOfVars. For example, with 4 variables, the new one goes into slot 5
            ' of every array.
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            strVarName(intCurrentNumberOfVars) = txtNewVarName.Text
            strVarDescription(intCurrentNumberOfVars) = txtNewVarDescription.Text
            strVarType(intCurrentNumberOfVars) = cboNewVarType.Text
            ' Fields that don't belong to the chosen type are stored as empty strings, so every
            ' array holds a value at the new index.
            If strVarType(intCurrentNumberOfVars) = "OPC" Then
                strVarOPCGroupName(intCurrentNumberOfVars) = cboNewVarOPCGroupName.Text
                strVarOPCAddress(intCurrentNumberOfVars) = txtNewVarOPCAddress.Text
            Else
                strVarOPCGroupName(intCurrentNumberOfVars) = ""
                strVarOPCAddress(intCurrentNumberOfVars) = ""
            End If
            If strVarType(intCurrentNumberOfVars) = "PLC Tag" Then
                strVarPLCGroupName(intCurrentNumberOfVars) = cboNewVarPLCGroupName.Text
                strVarPLCItemAddress(intCurrentNumberOfVars) = txtNewVarPLCItemAddress.Text
                strVarPLCDataType(intCurrentNumberOfVars) = cboPLCDataType.Text
            Else
                strVarPLCGroupName(intCurrentNumberOfVars) = ""
                strVarPLCItemAddress(intCurrentNumberOfVars) = ""
                strVarPLCDataType(intCurrentNumberOfVars) = ""
            End If
            If strVarType(intCurrentNumberOfVars) = "Array" Then
                ' The length is stored exactly as typed, with no numeric check here. That same
                ' text is passed to ArrayMembers_Create.
                strVarArrayLength(intCurrentNumberOfVars) = txtNewVarArrayLength.Text
            Else
                strVarArrayLength(intCurrentNumberOfVars) = ""
            End If
            If strVarType(intCurrentNumberOfVars) = "Array" Then
                ArrayMembers_Create(strVarName(intCurrentNumberOfVars), strVarDescription(intCurrentNumberOfVars), strVarArrayLength(intCurrentNumberOfVars))
            End If
            ' This runs only after the new slot is fully written, and the main tree is refreshed
            ' after both steps.
            AddSystemVariables()

            frmMain.RefreshTreeData()
            ' Hiding rather than closing keeps the form instance and its field contents for the
            ' next time it is shown. Load does not run again when it is reshown.
            Me.Hide()
        Else
            ' When the name is rejected, nothing is stored and the dialog stays open so the name
            ' can be corrected.
            MsgBox(badName)
        End If
    End Sub
    Public Sub UpdateOPCGroupList()
        Dim I As Short

        cboNewVarOPCGroupName.Items.Clear()
        ' Group names are read from 1-based slots. When the group count is zero, the loop does not
        ' run and the list stays empty.
        For I = 1 To intCurrentNumberOf_OPC_Groups
            cboNewVarOPCGroupName.Items.Add(strOPC_Group_Name(I))
        Next I

    End Sub
    Public Sub UpdatePLCGroupList()
        Dim I As Short

        cboNewVarPLCGroupName.Items.Clear()
        For I = 1 To intCurrentNumberOf_PLC_Groups
            cboNewVarPLCGroupName.Items.Add(strPLC_Group_Name(I))
        Next I

    End Sub
    Private Sub cmdCancelNewVar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelNewVar.Click
        Me.Hide()
    End Sub

    Private Sub dlgNewVariable_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtNewVarName.Text = ""
        txtNewVarDescription.Text = ""
        ' The four type strings added here are the exact values the change handler and the accept
        ' handler compare against.
        cboNewVarType.Items.Clear()
        cboNewVarType.Items.Add("Local")
        cboNewVarType.Items.Add("OPC")
        cboNewVarType.Items.Add("PLC Tag")
        cboNewVarType.Items.Add("Array")
        cboNewVarType.Text = "Local"
        txtNewVarOPCAddress.Text = ""
        txtNewVarArrayLength.Text = "1"
        ' Only the OPC group list is filled at load. The PLC list is filled when PLC Tag is
        ' chosen.
        UpdateOPCGroupList()
        txtNewVarOPCAddress.Visible = False
        cboNewVarOPCGroupName.Visible = False
        txtNewVarPLCItemAddress.Visible = False
        cboNewVarPLCGroupName.Visible = False
        ' PLC Data Types

        cboPLCDataType.Items.Clear()
        ' The chosen data type is stored as its text only when the type is PLC Tag.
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
    End Sub
End Class
