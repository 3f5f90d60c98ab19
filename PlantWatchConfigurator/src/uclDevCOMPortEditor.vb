''' <summary>
''' Edits one COMPort device held in the shared device arrays at intCurrentDeviceIndex. InitData or
''' LoadData sets TreeEditOrNewMode and fills the form. cmdOK_Click validates only when creating,
''' grows the device count, and then writes every field to the chosen index. Delete goes through
''' DeleteCurrentDeviceIfUnused, and the editor stays open when that call refuses. OK and Delete
''' hide the editor and rebuild the tree, while Cancel only hides it and writes nothing.
''' </summary>
Public Class uclDevCOMPortEditor

    ''' <summary>
    ''' Prepares Create mode for a new COMPort device. The new device takes the slot after the
    ''' last device, whose station the caller may have set already (dlgNewDeviceType does).
    ''' </summary>
    Public Sub InitData()
        TreeEditOrNewMode = "Create"
        FillStationList(cboStation)
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        txtType.Text = "COMPort"
        cboStation.Text = strDeviceStation(intCurrentNumberOfDevices + 1)
        ' Without a preset station, the new device joins the currently selected station.
        If cboStation.Text = "" Then cboStation.Text = strStationName(intCurrentStationIndex)
        chkDisabled.Checked = False
        txtPortID.Text = ""
        txtPortSettings.Text = "9600,n,8,1"
        chkNumberOfChars.Checked = False
        txtNumberOfChars.Text = "0"
        chkPrefix.Checked = False
        txtPrefix.Text = ""
        chkSuffix.Checked = False
        txtSuffix.Text = ""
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
        ' Exact, case-sensitive match: only "Yes" checks the box, and OK writes back "Yes" or
        ' "No".
        chkDisabled.Checked = (strDeviceDisabled(intCurrentDeviceIndex) = "Yes")
        txtPortID.Text = strDevice_COMPort_PortID(intCurrentDeviceIndex)
        txtPortSettings.Text = strDevice_COMPort_PortSettings(intCurrentDeviceIndex)
        chkNumberOfChars.Checked = bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentDeviceIndex)
        ' The stored integer is shown as text, and OK parses it back with Val.
        txtNumberOfChars.Text = intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentDeviceIndex)
        chkPrefix.Checked = bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentDeviceIndex)
        txtPrefix.Text = strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentDeviceIndex)
        chkSuffix.Checked = bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentDeviceIndex)
        txtSuffix.Text = strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentDeviceIndex)
        cmdDelete.Visible = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclDevCOMPortEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' When the helper returns False, the device is kept and the editor remains open with its
        ' fields intact.
        If Not DeleteCurrentDeviceIfUnused() Then Exit Sub
        frmMain.UclDevCOMPortEditor.Visible = False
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
            ' The count grows only after both checks pass, so a rejected entry leaves the list
            ' unchanged; with 5 devices the new one is written at index 6, the slot InitData read
            ' its station from.
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            intCurrentDeviceIndex = intCurrentNumberOfDevices
        End If

        strDeviceName(intCurrentDeviceIndex) = txtName.Text
        strDeviceDescription(intCurrentDeviceIndex) = txtDescription.Text
        ' The type is written as "COMPort" whatever txtType shows.
        strDeviceType(intCurrentDeviceIndex) = "COMPort"
        strDeviceStation(intCurrentDeviceIndex) = cboStation.Text
        strDeviceDisabled(intCurrentDeviceIndex) = IIf(chkDisabled.Checked, "Yes", "No")
        strDevice_COMPort_PortID(intCurrentDeviceIndex) = txtPortID.Text
        strDevice_COMPort_PortSettings(intCurrentDeviceIndex) = txtPortSettings.Text
        bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentDeviceIndex) = chkNumberOfChars.Checked
        ' Val reads the leading number and ignores spaces, so "12 chars" stores 12 and "abc"
        ' stores 0; CInt then rounds fractions, so "2.5" becomes 2.
        intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentDeviceIndex) = CInt(Val(txtNumberOfChars.Text))
        bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentDeviceIndex) = chkPrefix.Checked
        strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentDeviceIndex) = txtPrefix.Text
        bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentDeviceIndex) = chkSuffix.Checked
        strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentDeviceIndex) = txtSuffix.Text

        frmMain.UclDevCOMPortEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Each check may overwrite the message, so the last failing one is reported: an empty name
    ''' with port "COM3" returns only the COM port message, because IsNumeric("COM3") is False. An
    ''' empty result means every check passed.
    ''' </summary>
    Private Function CheckForValidData() As String
        Dim strMessage As String = ""
        If txtName.Text = "" Then strMessage = "You must have a name for a device"
        If IsNumeric(txtName.Text) Then strMessage = "The name for the device must contain 1 alphanumeric character"
        If Not IsNumeric(txtPortID.Text) Then strMessage = "The COM port must be a number"
        Return strMessage
    End Function
End Class
