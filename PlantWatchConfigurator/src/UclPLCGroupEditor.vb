Imports VB = Microsoft.VisualBasic
Public Class UclPLCGroupEditor


    ''' <summary>
    ''' Prepares Create mode. The parent is fixed to the current PLC device and the other fields are
    ''' cleared.
    ''' </summary>
    Public Sub InitData()
        'This routine initializes the data for the templated user control
        'Note that the user control is embedded and loaded into the editor panel. It is controlled by the tree view
        TreeEditOrNewMode = "Create"
        txtPLCName.Text = strPLC_Device(intCurrentPLCDeviceIndex)
        txtPLCName.Enabled = False
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        txtDescription.Enabled = True
        ' The default refresh rate is 1000 microseconds, as the label states. It is kept as text.
        txtRefreshRate.Text = "1000"
        txtRefreshRate.Enabled = True

    End Sub
    'This routine is called from the [Tree] module
    Public Sub LoadData()

        txtRefreshRate.TextAlign = HorizontalAlignment.Right

        TreeEditOrNewMode = "Edit"
        'do not read in, since records are store in ram
        txtPLCName.Text = strPLC_Group_Device_Name(intCurrentPLCGroupIndex)
        txtPLCName.Enabled = False
        txtName.Text = strPLC_Group_Name(intCurrentPLCGroupIndex)
        ' The name is locked in Edit mode, so saving writes back the stored name unchanged.
        txtName.Enabled = False
        txtDescription.Text = strPLC_Group_Description(intCurrentPLCGroupIndex)
        txtRefreshRate.Text = strPLC_Group_RefreshRate(intCurrentPLCGroupIndex)

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' This routine is for canceling out of the user supplied data input
        ' If you cancel out of the editor. Go back to the default menu screen.
        frmMain.UclPLCGroupEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        'If you click OK. Save the data and go back to the default menu screen.
        Dim blnDuplicateDeviceExists As Boolean
        Dim blnDuplicateLogicChartExists As Boolean
        Dim blnDuplicateOPCServerExists As Boolean
        Dim blnDuplicateUserNameExists As Boolean
        Dim blnDuplicatePasswordExists As Boolean
        Dim blnDuplicateIORackExists As Boolean

        'Figure out if it is a duplicate value and print an error message to the user

        'Don't allow duplicate devices
        blnDuplicateDeviceExists = CheckForDuplicateDevice(Me.txtName.Text)
        blnDuplicateLogicChartExists = CheckForDuplicateLogicChart(Me.txtName.Text)
        blnDuplicateOPCServerExists = CheckForDuplicateOPCServer(Me.txtName.Text)
        blnDuplicateUserNameExists = CheckForDuplicatePLCDevices(Me.txtName.Text)
        blnDuplicatePasswordExists = CheckForDuplicateDatabase(Me.txtName.Text)
        blnDuplicateIORackExists = CheckForDuplicateIORack(Me.txtName.Text)

        ' A match in any of the six name lists counts as a duplicate; the combined result is kept
        ' in blnDuplicateDeviceExists.
        If blnDuplicateDeviceExists = False And blnDuplicateLogicChartExists = False And blnDuplicateOPCServerExists = False And blnDuplicateUserNameExists = False And blnDuplicatePasswordExists = False And blnDuplicateIORackExists = False Then
            blnDuplicateDeviceExists = False
        Else
            blnDuplicateDeviceExists = True
        End If

        Dim strMsg As String
        Dim blnValidData As Boolean

        blnValidData = False
        strMsg = CheckForValidData()

        If strMsg = "" Then
            blnValidData = True
        End If

        ' In Edit mode the duplicate flag and the validation message are both ignored, and the
        ' entry at intCurrentPLCGroupIndex is overwritten.
        If TreeEditOrNewMode = "Create" Then
            If Not blnDuplicateDeviceExists Then
                If blnValidData Then
                    ' If the data is valid increment the Number of groups so the data can be stored into the array
                    intCurrentNumberOf_PLC_Groups = intCurrentNumberOf_PLC_Groups + 1
                    ' The new index equals the new count, so groups fill from index 1: with 2
                    ' groups stored, the new one goes to index 3.
                    intCurrentPLCGroupIndex = intCurrentNumberOf_PLC_Groups
                Else
                    MsgBox(strMsg)
                    Exit Sub
                End If
            Else
                MsgBox("You must use a unique name for the PLC Group")
                Exit Sub
            End If
        End If

        strPLC_Group_Name(intCurrentPLCGroupIndex) = txtName.Text
        strPLC_Group_Description(intCurrentPLCGroupIndex) = txtDescription.Text
        ' The parent is always taken from the current device index, not from txtPLCName, in Edit
        ' mode as well.
        strPLC_Group_Device_Name(intCurrentPLCGroupIndex) = strPLC_Device(intCurrentPLCDeviceIndex)
        strPLC_Group_RefreshRate(intCurrentPLCGroupIndex) = txtRefreshRate.Text

        frmMain.UclPLCGroupEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"

        frmMain.RefreshTreeData()
        'Force the [Tree] to reload
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Call PLCGroupDeleteCurrent()
        frmMain.UclPLCGroupEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
        'Force the [Tree] to reload
    End Sub

    Private Function CheckForValidData() As String

        CheckForValidData = ""
        If txtName.Text = "" Then
            CheckForValidData = "You must have a name for a PLC Group"
        End If

        ' This runs after the empty check. An empty name is not numeric, so its message stays. A
        ' name such as "123" is rejected, while "123A" passes.
        If IsNumeric(txtName.Text) Then
            CheckForValidData = "The name for the PLC must contain 1 alphnumeric character"
        End If
    End Function


End Class
