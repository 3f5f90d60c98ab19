''' <summary>
''' Adds or edits one Variable device in the shared device arrays, which are indexed from 1.
''' InitData puts the control in Create mode with empty fields, and LoadData puts it in Edit mode
''' with the stored fields of the device at intCurrentDeviceIndex; one of them must run before OK is
''' pressed. cmdOK_Click reads TreeEditOrNewMode to decide whether to validate the input and append
''' a new slot or to overwrite the current one. It then hides the control and has frmMain rebuild
''' its tree. Both modes refill the associated variable list through LoadVariables.
''' </summary>
Public Class UclDevVariableEditor

    ''' <summary>
    ''' Prepares Create mode for a new Variable device. The new device takes the slot after the
    ''' last device, whose station the caller may have set already (dlgNewDeviceType does).
    ''' </summary>
    Public Sub InitData()
        TreeEditOrNewMode = "Create"
        FillStationList(cboStation)
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        txtType.Text = "Variable"
        ' The slot at intCurrentNumberOfDevices + 1 is the same one cmdOK_Click fills in Create
        ' mode, so a station stored there beforehand is shown as the default.
        cboStation.Text = strDeviceStation(intCurrentNumberOfDevices + 1)
        ' An empty slot falls back to the station at intCurrentStationIndex.
        If cboStation.Text = "" Then cboStation.Text = strStationName(intCurrentStationIndex)
        chkDisabled.Checked = False
        ' LoadVariables runs before the associated variable is cleared, so the list already holds
        ' the current variables when the user opens it.
        LoadVariables()
        cboAssociatedVariable.Text = ""
        chkTriggerOnChangeToZero.Checked = False
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the device at intCurrentDeviceIndex. The name is locked, because the logic charts
    ''' find their device by name.
    ''' </summary>
    Public Sub LoadData()
        TreeEditOrNewMode = "Edit"
        FillStationList(cboStation)
        txtName.Text = strDeviceName(intCurrentDeviceIndex)
        txtName.Enabled = False
        txtDescription.Text = strDeviceDescription(intCurrentDeviceIndex)
        txtType.Text = strDeviceType(intCurrentDeviceIndex)
        cboStation.Text = strDeviceStation(intCurrentDeviceIndex)
        ' Only the exact string "Yes" checks the box. Empty or any other stored value shows the
        ' device as enabled.
        chkDisabled.Checked = (strDeviceDisabled(intCurrentDeviceIndex) = "Yes")
        LoadVariables()
        ' The text is set directly, so a stored name that is no longer in the list still shows.
        cboAssociatedVariable.Text = strDevice_Variable_AssociatedVariable(intCurrentDeviceIndex)
        chkTriggerOnChangeToZero.Checked = (strDevice_Variable_TriggerOnChangetoZero(intCurrentDeviceIndex) = "Yes")
        cmdDelete.Visible = True
    End Sub

    Private Sub LoadVariables()
        cboAssociatedVariable.Items.Clear()
        ' Only user variables are listed here, at indexes 1 to intCurrentNumberOfVars, with no
        ' type filter. When there are none, the list stays empty.
        For i As Integer = 1 To intCurrentNumberOfVars
            cboAssociatedVariable.Items.Add(strVarName(i))
        Next i
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel writes nothing, so the tree is not rebuilt and only the panel caption is put
        ' back.
        frmMain.UclDevVariableEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' When DeleteCurrentDeviceIfUnused returns False, the editor stays open and the tree is
        ' left as it is.
        If Not DeleteCurrentDeviceIfUnused() Then Exit Sub
        frmMain.UclDevVariableEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim strMsg As String

        ' As in the other editors, the name and data checks gate Create mode only; Edit writes
        ' back to the current index.
        If TreeEditOrNewMode = "Create" Then
            If DeviceNameIsTaken(txtName.Text) Then
                MsgBox("You must use a unique name for the device")
                Exit Sub
            End If
            strMsg = CheckForValidData()
            If strMsg <> "" Then
                MsgBox(strMsg)
                Exit Sub
            End If
            ' The count grows only after both checks pass, so a rejected Create leaves the arrays
            ' unchanged. Example: with 4 devices, the new one goes to slot 5, and 5 becomes
            ' intCurrentDeviceIndex.
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            intCurrentDeviceIndex = intCurrentNumberOfDevices
        End If

        strDeviceName(intCurrentDeviceIndex) = txtName.Text
        strDeviceDescription(intCurrentDeviceIndex) = txtDescription.Text
        ' The type is always written as Variable, whatever txtType shows.
        strDeviceType(intCurrentDeviceIndex) = "Variable"
        strDeviceStation(intCurrentDeviceIndex) = cboStation.Text
        ' "Yes" and "No" are the strings LoadData compares against when the device is shown again.
        strDeviceDisabled(intCurrentDeviceIndex) = IIf(chkDisabled.Checked, "Yes", "No")
        strDevice_Variable_AssociatedVariable(intCurrentDeviceIndex) = cboAssociatedVariable.Text
        strDevice_Variable_TriggerOnChangetoZero(intCurrentDeviceIndex) = IIf(chkTriggerOnChangeToZero.Checked, "Yes", "No")

        frmMain.UclDevVariableEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Function CheckForValidData() As String
        Dim strMessage As String = ""
        ' Each check overwrites strMessage, so only the last failure is reported. Example: an
        ' empty name with no variable chosen reports the variable message. IsNumeric is False for
        ' an empty string, so an empty name does not trigger the numeric message.
        If txtName.Text = "" Then strMessage = "You must have a name for a device"
        If IsNumeric(txtName.Text) Then strMessage = "The name for the device must contain 1 alphanumeric character"
        If Not VariableExists(cboAssociatedVariable.Text) Then strMessage = "You must select an existing variable"
        Return strMessage
    End Function
End Class
