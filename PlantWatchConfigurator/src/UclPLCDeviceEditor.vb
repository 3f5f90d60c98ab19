Public Class UclPLCDeviceEditor

    ''' <summary>
    ''' Call this before showing the editor for a new device. It resets the mode so OK takes the
    ''' Create path, and it re-enables the fields LoadData locks.
    ''' </summary>
    Public Sub Init()
        TreeEditOrNewMode = "Create"
        txtPLCLogicalName.Text = ""
        txtPLCIPAddress.Text = ""
        txtDescription.Text = ""
        txtPLCLogicalName.Enabled = True
        txtPLCIPAddress.Enabled = True
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Expects intCurrentPLCDeviceIndex to point at an existing device. Name and IP are locked, so
    ''' an edit only changes the description.
    ''' </summary>
    Public Sub LoadData()

        'Populate the fields with application data
        TreeEditOrNewMode = "Edit"

        'Connection
        txtPLCLogicalName.Text = strPLC_Device(intCurrentPLCDeviceIndex)
        txtPLCLogicalName.Enabled = False
        txtPLCIPAddress.Text = strPLC_IP_Address(intCurrentPLCDeviceIndex)
        txtPLCIPAddress.Enabled = False
        txtDescription.Text = strPLC_Device_Description(intCurrentPLCDeviceIndex)

        'Show the delete button
        cmdDelete.Visible = True

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclPLCDeviceEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        PLCDeviceDeleteCurrent()
        frmMain.UclPLCDeviceEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'Verify we have required data

        Dim blnDuplicateFound As Boolean
        Dim blnDuplicateDeviceFound As Boolean = False
        Dim blnDuplicateLogicFound As Boolean = False
        Dim blnDuplicateServerFound As Boolean = False
        Dim blnDuplicatePLCDevice As Boolean = False
        Dim blnDuplicateDatabase As Boolean = False
        Dim blnDuplicateIORack As Boolean = False
        Dim blnIsDataValid As Boolean = False

        'Determine if we have a duplicate name
        blnDuplicateDeviceFound = CheckForDuplicateDevice(txtPLCLogicalName.Text)
        blnDuplicateLogicFound = CheckForDuplicateLogicChart(txtPLCLogicalName.Text)
        blnDuplicateServerFound = CheckForDuplicateOPCServer(txtPLCLogicalName.Text)
        blnDuplicatePLCDevice = CheckForDuplicatePLCDevices(txtPLCLogicalName.Text)
        blnDuplicateDatabase = CheckForDuplicateDatabase(txtPLCLogicalName.Text)
        blnDuplicateIORack = CheckForDuplicateIORack(txtPLCLogicalName.Text)

        'Determine if we have a duplicate
        If (blnDuplicateDeviceFound Or blnDuplicateLogicFound Or blnDuplicateServerFound Or blnDuplicatePLCDevice Or blnDuplicateDatabase Or blnDuplicateIORack) = False Then
            blnDuplicateFound = False
        Else
            blnDuplicateFound = True
        End If


        'Check for valid data
        Dim strMsg As String
        strMsg = CheckForValidData()
        If strMsg = "" Then
            blnIsDataValid = True
        End If

        ' Duplicate and validity results only gate Create mode; in Edit mode the entry is written
        ' straight back to the current index with neither check.
        If TreeEditOrNewMode = "Create" Then

            'Adding a new device
            If blnDuplicateFound = False Then
                ' The count is raised before the index is set to it, so devices fill slots from 1:
                ' with 3 devices, the new one goes to index 4.
                If blnIsDataValid = True Then
                    'Increase the number of PLC Devices
                    intCurrentNumberOf_PLC_Devices = intCurrentNumberOf_PLC_Devices + 1

                    'Set the current PLC Device index to the value just set
                    intCurrentPLCDeviceIndex = intCurrentNumberOf_PLC_Devices
                Else
                    'We got an error on the required data
                    MsgBox(strMsg)
                    Exit Sub
                End If
            Else
                'Duplicate PLC Device name
                MsgBox("You must use a unique name for the PLC Server")
                Exit Sub
            End If
        Else
            'We are in edit mode- we go to the update scenario
            TreeEditOrNewMode = TreeEditOrNewMode
        End If

        'Enter data into the configuration structure 
        strPLC_Device(intCurrentPLCDeviceIndex) = txtPLCLogicalName.Text
        strPLC_Device_Description(intCurrentPLCDeviceIndex) = txtDescription.Text
        strPLC_IP_Address(intCurrentPLCDeviceIndex) = txtPLCIPAddress.Text

        ' This only ever sets the flag to "Yes"; it is never cleared here.
        If intCurrentNumberOf_PLC_Devices > 0 Then
            strPLCEnabled = "Yes"
        End If

        'Close the editor and refresh the tree control
        frmMain.UclPLCDeviceEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Private Function CheckForValidData() As String

        ' An empty result means the data is valid.
        Dim strMessage As String = ""

        If txtPLCLogicalName.Text = "" Then
            strMessage = "You must have a name for a PLC"
        End If

        ' IsNumeric("") is False, so an empty name keeps the first message. Names such as "12" or
        ' "3.5" are rejected. When several checks fail, only the last message is returned.
        If IsNumeric(txtPLCLogicalName.Text) Then
            strMessage = "The name for the PLC must contain 1 alphnumeric character"
        End If

        Return strMessage

    End Function
End Class
