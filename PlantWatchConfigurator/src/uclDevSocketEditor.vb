''' <summary>
''' Edits one Socket device held in the shared per-device arrays at a 1-based slot. InitData (new
''' device) or LoadData (existing device at intCurrentDeviceIndex) must run first, since each sets
''' TreeEditOrNewMode, which cmdOK_Click reads to decide between appending a slot and overwriting
''' the current one. Both fill the station list and the four variable combos before setting their
''' text. OK writes each field back to the same arrays LoadData reads, then hides the editor and
''' rebuilds the tree. Cancel hides it and writes nothing.
''' </summary>
Public Class uclDevSocketEditor

    ''' <summary>
    ''' Prepares Create mode for a new Socket device. The new device takes the slot after the
    ''' last device, whose station the caller may have set already (dlgNewDeviceType does).
    ''' </summary>
    Public Sub InitData()
        TreeEditOrNewMode = "Create"
        FillStationList(cboStation)
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        txtType.Text = "Socket"
        ' The slot after the last device is where cmdOK_Click will put the new device, so any
        ' station already stored there is kept. An empty station falls back to the current
        ' station's name on the next line.
        cboStation.Text = strDeviceStation(intCurrentNumberOfDevices + 1)
        If cboStation.Text = "" Then cboStation.Text = strStationName(intCurrentStationIndex)
        chkDisabled.Checked = False
        ' Refills the variable lists before their text is set below, so the combos offer the
        ' current variables even though their text starts cleared.
        LoadVariables()
        txtIPAddress.Text = ""
        txtPortID.Text = ""
        chkNumberOfChars.Checked = False
        txtNumberOfChars.Text = "0"
        chkPrefix.Checked = False
        txtPrefix.Text = ""
        chkSuffix.Checked = False
        txtSuffix.Text = ""
        chkUseCommandAndStatusVariables.Checked = False
        cboStartCommandVariable.Text = ""
        cboStopCommandVariable.Text = ""
        cboStatusVariable.Text = ""
        cboLastErrorMsgVariable.Text = ""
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
        ' The comparison is case-sensitive and matches the "Yes" that cmdOK_Click writes. Any
        ' other stored value shows as not disabled.
        chkDisabled.Checked = (strDeviceDisabled(intCurrentDeviceIndex) = "Yes")
        LoadVariables()
        txtIPAddress.Text = strDevice_Socket_IPAddress(intCurrentDeviceIndex)
        txtPortID.Text = strDevice_Socket_PortID(intCurrentDeviceIndex)
        chkNumberOfChars.Checked = bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentDeviceIndex)
        ' The stored integer is shown as its text form in the box.
        txtNumberOfChars.Text = intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentDeviceIndex)
        chkPrefix.Checked = bolDevice_Socket_SearchMethodPrefix_Used(intCurrentDeviceIndex)
        txtPrefix.Text = strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentDeviceIndex)
        chkSuffix.Checked = bolDevice_Socket_SearchMethodSuffix_Used(intCurrentDeviceIndex)
        txtSuffix.Text = strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentDeviceIndex)
        ' Lowercase "yes" here, unlike the disabled flag, matching the value cmdOK_Click writes
        ' for this flag.
        chkUseCommandAndStatusVariables.Checked = (strDevice_Socket_UseCommandAndStatusVariables(intCurrentDeviceIndex) = "yes")
        cboStartCommandVariable.Text = strDevice_Socket_StartCommandVariable(intCurrentDeviceIndex)
        cboStopCommandVariable.Text = strDevice_Socket_StopCommandVariable(intCurrentDeviceIndex)
        cboStatusVariable.Text = strDevice_Socket_StatusVariable(intCurrentDeviceIndex)
        cboLastErrorMsgVariable.Text = strDevice_Socket_LastErrorMsgVariable(intCurrentDeviceIndex)
        cmdDelete.Visible = True
    End Sub

    ''' <summary>
    ''' Fills each of the four variable combos with the names of variables 1 to
    ''' intCurrentNumberOfVars. Clearing first keeps repeated loads from stacking duplicates. With
    ''' no variables, the lists stay empty.
    ''' </summary>
    Private Sub LoadVariables()
        For Each cbo As ComboBox In New ComboBox() {cboStartCommandVariable, cboStopCommandVariable, cboStatusVariable, cboLastErrorMsgVariable}
            cbo.Items.Clear()
            For i As Integer = 1 To intCurrentNumberOfVars
                cbo.Items.Add(strVarName(i))
            Next i
        Next cbo
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclDevSocketEditor.Visible = False
        ' Only the caption is reset; the tree is not refreshed because no data changed.
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' When the device is not deleted, the editor stays open with its fields unchanged.
        If Not DeleteCurrentDeviceIfUnused() Then Exit Sub
        frmMain.UclDevSocketEditor.Visible = False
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
            ' The new device takes the slot after the last one, and the shared index now points
            ' there so the writes below fill that slot.
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            intCurrentDeviceIndex = intCurrentNumberOfDevices
        End If

        strDeviceName(intCurrentDeviceIndex) = txtName.Text
        strDeviceDescription(intCurrentDeviceIndex) = txtDescription.Text
        strDeviceType(intCurrentDeviceIndex) = "Socket"
        strDeviceStation(intCurrentDeviceIndex) = cboStation.Text
        strDeviceDisabled(intCurrentDeviceIndex) = IIf(chkDisabled.Checked, "Yes", "No")
        strDevice_Socket_IPAddress(intCurrentDeviceIndex) = txtIPAddress.Text
        strDevice_Socket_PortID(intCurrentDeviceIndex) = txtPortID.Text
        bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentDeviceIndex) = chkNumberOfChars.Checked
        ' Val reads the leading number of the text and gives 0 when there is none, so "12abc"
        ' stores 12 and "" or "abc" store 0. CInt then rounds any fraction.
        intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentDeviceIndex) = CInt(Val(txtNumberOfChars.Text))
        bolDevice_Socket_SearchMethodPrefix_Used(intCurrentDeviceIndex) = chkPrefix.Checked
        strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentDeviceIndex) = txtPrefix.Text
        bolDevice_Socket_SearchMethodSuffix_Used(intCurrentDeviceIndex) = chkSuffix.Checked
        strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentDeviceIndex) = txtSuffix.Text
        ' The runtime takes the four variables only when this flag is exactly "yes".
        strDevice_Socket_UseCommandAndStatusVariables(intCurrentDeviceIndex) = IIf(chkUseCommandAndStatusVariables.Checked, "yes", "no")
        strDevice_Socket_StartCommandVariable(intCurrentDeviceIndex) = cboStartCommandVariable.Text
        strDevice_Socket_StopCommandVariable(intCurrentDeviceIndex) = cboStopCommandVariable.Text
        strDevice_Socket_StatusVariable(intCurrentDeviceIndex) = cboStatusVariable.Text
        strDevice_Socket_LastErrorMsgVariable(intCurrentDeviceIndex) = cboLastErrorMsgVariable.Text

        frmMain.UclDevSocketEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Returns an empty string when the data passes. Each later failing check overwrites the
    ''' message, so only the last failure shows: an empty name together with an empty IP address
    ''' reports only the IP address.
    ''' </summary>
    Private Function CheckForValidData() As String
        Dim strMessage As String = ""
        If txtName.Text = "" Then strMessage = "You must have a name for a device"
        ' IsNumeric("") is False, so an empty name keeps the earlier message, while a name such as
        ' "123" fails here.
        If IsNumeric(txtName.Text) Then strMessage = "The name for the device must contain 1 alphanumeric character"
        ' An empty port is not numeric, so it fails here as well.
        If Not IsNumeric(txtPortID.Text) Then strMessage = "The port must be a number"
        If txtIPAddress.Text = "" Then strMessage = "You must have an IP address"
        Return strMessage
    End Function
End Class
