Public Class uclNewLogicChart

    ''' <summary>
    ''' Prepares Create mode for a new chart of the device that was clicked in the tree (else the
    ''' current device). The chart starts in the device's station.
    ''' </summary>
    Public Sub InitData()
        TreeEditOrNewMode = "Create"
        LoadLists()
        If strClickedNodeParentType = "Devices" And IsNumeric(strClickedNodeTag) Then intCurrentDeviceIndex = CInt(strClickedNodeTag)
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        cboDevice.Text = strDeviceName(intCurrentDeviceIndex)
        cboStation.Text = strDeviceStation(intCurrentDeviceIndex)
        chkControlCharsEnabled.Checked = False
        txtControlCharsPrefix.Text = ""
        txtControlCharsSuffix.Text = ""
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the header of the chart at intCurrentLogicIndex. The name is changed only through
    ''' the rename of uclCpyRenReorderLCharts, which checks it.
    ''' </summary>
    Public Sub LoadData()
        TreeEditOrNewMode = "Edit"
        LoadLists()
        txtName.Text = strLogicName(intCurrentLogicIndex)
        txtName.Enabled = False
        txtDescription.Text = strLogicDescription(intCurrentLogicIndex)
        cboDevice.Text = strLogicAssociatedDeviceName(intCurrentLogicIndex)
        cboStation.Text = strLogicStation(intCurrentLogicIndex)
        chkControlCharsEnabled.Checked = (strLogicControlCharsEnabled(intCurrentLogicIndex) = "True")
        txtControlCharsPrefix.Text = strLogicControlCharsPrefix(intCurrentLogicIndex)
        txtControlCharsSuffix.Text = strLogicControlCharsSuffix(intCurrentLogicIndex)
        cmdDelete.Visible = True
    End Sub

    Private Sub LoadLists()
        cboDevice.Items.Clear()
        For i As Integer = 1 To intCurrentNumberOfDevices
            cboDevice.Items.Add(strDeviceName(i))
        Next i
        cboStation.Items.Clear()
        For i As Integer = 1 To intCurrentNumberOfStations
            cboStation.Items.Add(strStationName(i))
        Next i
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclNewLogicChart.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        LogicChartManagement("Delete", intCurrentLogicIndex, 0)
        frmMain.UclNewLogicChart.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim strMsg As String = CheckForValidData()

        If strMsg <> "" Then
            MsgBox(strMsg)
            Exit Sub
        End If

        If TreeEditOrNewMode = "Create" Then
            If CheckForDuplicateLogicChart(txtName.Text) Then
                MsgBox("You must use a unique name for the logic chart")
                Exit Sub
            End If
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            intCurrentLogicIndex = intCurrentNumberOfLogics

            ' A new chart has 30 empty cells; the slot may still hold a deleted chart's cells.
            For i As Integer = 1 To MaxCount_LogicChartCells
                strLogicCellName(intCurrentLogicIndex, i) = ""
                strLogicCellDescription(intCurrentLogicIndex, i) = ""
                strLogicCellType(intCurrentLogicIndex, i) = ""
            Next i
            strLogicName(intCurrentLogicIndex) = txtName.Text
        End If

        strLogicDescription(intCurrentLogicIndex) = txtDescription.Text
        strLogicStation(intCurrentLogicIndex) = cboStation.Text
        strLogicAssociatedDeviceName(intCurrentLogicIndex) = cboDevice.Text
        ' The runtime expands control characters only when this is exactly "True".
        strLogicControlCharsEnabled(intCurrentLogicIndex) = IIf(chkControlCharsEnabled.Checked, "True", "False")
        strLogicControlCharsPrefix(intCurrentLogicIndex) = txtControlCharsPrefix.Text
        strLogicControlCharsSuffix(intCurrentLogicIndex) = txtControlCharsSuffix.Text

        frmMain.UclNewLogicChart.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Function CheckForValidData() As String
        Dim strMessage As String = ""
        If txtName.Text = "" Then strMessage = "You must have a name for a logic chart"
        ' The tree hangs a chart under the device of that name, so the device must exist.
        If Not CheckForDuplicateDevice(cboDevice.Text) Then strMessage = "You must select a device"
        Return strMessage
    End Function
End Class
