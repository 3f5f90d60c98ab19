' Holds the debug window's refresh routines, panel layout handlers and operator tools. A timer
' tick calls UpdateDebugeObjects, which copies shared runtime state such as stack length, OPC
' status, database connection state and scan time into the form's controls. Button handlers let
' the operator switch single-step and stop modes, keep a watch list, write a variable, enable or
' disable devices and set logging flags, all by changing shared module-level arrays and flags.
' Collapsible panels are resized and moved by paired Expand/Hide routines, some of which hide a
' neighbouring panel that would overlap. A decoder turns a queued outgoing client message into a
' readable name/value list.
Partial Public Class frmDebug
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the connection details of the database named in cboDatabaseConnections. The name
    ''' arrays are read from index 1 up to intCurrentNumberOfDBBrowserDatabases. With zero databases
    ''' the four labels are blanked instead.
    ''' </summary>
    Public Sub RefreshDBBrowserDatabases()
        Dim x As Integer

        If intCurrentNumberOfDBBrowserDatabases > 0 Then
            ' An empty combo defaults to the first database, so the labels show something on the
            ' first refresh.
            If cboDatabaseConnections.Text = "" Then
                myDBBrowseDatabase_frmDebugSelectedDBIndex = 1
                cboDatabaseConnections.Text = strDBBrowseDatabase_Name(myDBBrowseDatabase_frmDebugSelectedDBIndex)
            End If

            ' Maps the combo text back to its 1-based index. The match is stored in the shared
            ' selected-index variable, so it persists between refreshes.
            For x = 1 To intCurrentNumberOfDBBrowserDatabases
                If cboDatabaseConnections.Text = strDBBrowseDatabase_Name(x) Then
                    myDBBrowseDatabase_frmDebugSelectedDBIndex = x
                    Exit For
                End If
            Next

            ' A VB For loop that runs to completion leaves x one past its upper bound. So x >
            ' count means no name matched, and the labels keep their old text. Example: with 3
            ' databases and no match, x ends at 4.
            If x > intCurrentNumberOfDBBrowserDatabases Then Exit Sub  'Cant find the selected index

            lblDatabaseConnectionState.Text = DBBrowseDatabase_ConnectionState(myDBBrowseDatabase_frmDebugSelectedDBIndex)
            lblDatabaseConnectedSince.Text = DBBrowseDatabase_ConnectedSince(myDBBrowseDatabase_frmDebugSelectedDBIndex)
            lblDatabaseDisconnectedSince.Text = DBBrowseDatabase_DisconnectedSince(myDBBrowseDatabase_frmDebugSelectedDBIndex)
            lblDatabaseLastConnectionAttempt.Text = DBBrowseDatabase_LastConnectionAttempt(myDBBrowseDatabase_frmDebugSelectedDBIndex)
        Else
            lblDatabaseConnectionState.Text = ""
            lblDatabaseConnectedSince.Text = ""
            lblDatabaseDisconnectedSince.Text = ""
            lblDatabaseLastConnectionAttempt.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Shows the current stack length as text.
    ''' </summary>
    Public Sub RefreshStack()
        txtStackSize.Text = intStackLenghtCurrent.ToString
    End Sub

    ''' <summary>
    ''' Copies the OPC state strings kept elsewhere into text boxes; only slot 1 of
    ''' strOPC_Server_Status is shown.
    ''' </summary>
    Public Sub RefreshOPC()
        txtOPCWriteLastErrorMessage.Text = strOPC_OPCWriteAction_ErrorMessage
        txtOPC_OPCNewValue_Timestamp.Text = strOPC_OPCNewValue_Timestamp
        txtServerStatus.Text = strOPC_Server_Status(1)
    End Sub
    ''' <summary>
    ''' Clears the shared message itself, not only the text box. RefreshOPC then shows the empty
    ''' value on the next timer tick.
    ''' </summary>
    Private Sub cmdOPCClearErrorMessage_Click(sender As Object, e As EventArgs) Handles cmdOPCClearErrorMessage.Click
        strOPC_OPCWriteAction_ErrorMessage = ""
    End Sub

    ''' <summary>
    ''' Each tick redraws the whole window, so how often the panels update depends on the timer
    ''' interval.
    ''' </summary>
    Private Sub tmrUpdateDebugObjects_Tick(sender As Object, e As EventArgs) Handles tmrUpdateDebugObjects.Tick
        UpdateDebugeObjects()
    End Sub

    ''' <summary>
    ''' Runs every panel refresh in turn and then shows the last scan time. Each refresh routine
    ''' only reads shared state into controls.
    ''' </summary>
    Private Sub UpdateDebugeObjects()
        RefreshLogicDebug()
        RefreshVars()
        RefreshStack()
        RefreshOPC()
        RefreshClientConnections()
        RefreshModbusIO()
        RefreshDBBrowserDatabases()
        RefreshDeviceSocketThreads()
        txtScantime.Text = System_Scantime_Result
    End Sub


    ''' <summary>
    ''' Copies each logging checkbox into its matching shared flag. The CheckedChanged handlers
    ''' below do nothing, so ticking a box alone changes no flag. The new settings take effect when
    ''' this runs, as it does from the Save button.
    ''' </summary>
    Private Sub UpdateLoggingSettings()

        If chkEnableLogging.Checked Then
            bolLogFile_Enabled = True
        Else
            bolLogFile_Enabled = False
        End If
        If chkKeepLogfileOpen.Checked Then
            bolLogFile_KeepLogOpen = True
        Else
            bolLogFile_KeepLogOpen = False
        End If
        If chkEnableLogicLogging.Checked Then
            bolLogFile_Logic_Enabled = True
        Else
            bolLogFile_Logic_Enabled = False
        End If
        If chkEnableDetailedLogicLogging.Checked Then
            bolLogFile_DetailedLogic_Enabled = True
        Else
            bolLogFile_DetailedLogic_Enabled = False
        End If
        If chkEnableStackLogging.Checked Then
            bolLogFile_Stack_Enabled = True
        Else
            bolLogFile_Stack_Enabled = False
        End If
        If chkEnableDeviceLogging.Checked Then
            bolLogFile_Device_Enabled = True
        Else
            bolLogFile_Device_Enabled = False
        End If
        If chkEnableVariableLogging.Checked Then
            bolLogFile_Variable_Enabled = True
        Else
            bolLogFile_Variable_Enabled = False
        End If
        If chkEnableClientLogging.Checked Then
            bolLogFile_Client_Enabled = True
        Else
            bolLogFile_Client_Enabled = False
        End If
        If chkEnableOPCLogging.Checked Then
            bolLogFile_OPC_Enabled = True
        Else
            bolLogFile_OPC_Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The label text doubles as the toggle state: "Enabled" flips to "Disabled", and any other
    ''' text becomes "Enabled". UpdateMode is called after the label has changed.
    ''' </summary>
    Private Sub cmdLogicSingleStepEnable_Click1(sender As Object, e As EventArgs) Handles cmdLogicSingleStepEnable.Click
        If lblSingleStepEnabled.Text = "Enabled" Then
            lblSingleStepEnabled.Text = "Disabled"
        Else
            lblSingleStepEnabled.Text = "Enabled"
        End If
        UpdateMode()
    End Sub

    ''' <summary>
    ''' Selecting a chart finds its logic index by name and refills the cell combo with that chart's
    ''' cells. It then records both names as the run-to target.
    ''' </summary>
    Private Sub cbodebugRunningTo_SpecificChartCell_ChartName_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbodebugRunningTo_SpecificChartCell_ChartName.SelectedIndexChanged
        '***Used for single step interface control***


        For x = 1 To intCurrentNumberOfLogics
            ' If no logic name matches, intCurrentLogicIndex keeps its previous value, so the cell
            ' list is built from the previously chosen chart.
            If cbodebugRunningTo_SpecificChartCell_ChartName.Text = strLogicName(x) Then
                intCurrentLogicIndex = x
                Exit For
            End If
        Next

        'Refresh Chart and cell combo box
        cbodebugRunningTo_SpecificChartCell_CellName.Items.Clear()
        ' Cell slots run from 1 to MaxCount_LogicChartCells. Empty names are skipped, so only
        ' defined cells are listed.
        For x = 1 To MaxCount_LogicChartCells

            If strLogicCellName(intCurrentLogicIndex, x) <> "" Then
                cbodebugRunningTo_SpecificChartCell_CellName.Items.Add(strLogicCellName(intCurrentLogicIndex, x))
            End If
        Next

        debugRunningTo_SpecificChartCell_ChartName = strLogicName(intCurrentLogicIndex)
        debugRunningTo_SpecificChartCell_CellName = cbodebugRunningTo_SpecificChartCell_CellName.Text
    End Sub



    ''' <summary>
    ''' Sets the shared continue flag and hides the button; the flag is cleared elsewhere.
    ''' </summary>
    Private Sub cmdContinue_Click_1(sender As Object, e As EventArgs) Handles cmdContinue.Click
        bolDebugContinue = True
        bolDebugShowContinueButton = False
        cmdContinue.Visible = False
    End Sub

    ''' <summary>
    ''' Cycles the stop mode through three label texts: end of logic, then end of cell, then
    ''' specific chart and cell, then back. Any other label text is left as it is. UpdateMode then
    ''' runs.
    ''' </summary>
    Private Sub cmdStopMode_Click_1(sender As Object, e As EventArgs) Handles cmdStopMode.Click
        If lblStopMode.Text = "Stop At End Of Logic" Then
            lblStopMode.Text = "Stop At End Of Cell"
        ElseIf lblStopMode.Text = "Stop At End Of Cell" Then
            lblStopMode.Text = "Stop At Specific Chart and Cell"
        ElseIf lblStopMode.Text = "Stop At Specific Chart and Cell" Then
            lblStopMode.Text = "Stop At End Of Logic"
        End If
        UpdateMode()
    End Sub

    ''' <summary>
    ''' Keeps the run-to cell name in step with the operator's choice after the chart handler has
    ''' filled the list.
    ''' </summary>
    Private Sub cbodebugRunningTo_SpecificChartCell_CellName_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbodebugRunningTo_SpecificChartCell_CellName.SelectedIndexChanged
        debugRunningTo_SpecificChartCell_CellName = cbodebugRunningTo_SpecificChartCell_CellName.Text
    End Sub

    ''' <summary>
    ''' Adds the chosen variable to the watch list. Indices of zero or below are treated as "not
    ''' found" and ignored.
    ''' </summary>
    Private Sub cmdAddWatch_Click(sender As Object, e As EventArgs) Handles cmdAddWatch.Click
        Dim varindex As Integer


        varindex = GetVariableIndex(cboWatchTagList.Text)
        If varindex <= 0 Then Return
        ' The count goes up before the store, so the first watch lands in slot 1. Adding the same
        ' variable twice creates two entries.
        intCurrentNumberOfWatches = intCurrentNumberOfWatches + 1
        intWatchIndex(intCurrentNumberOfWatches) = GetVariableIndex(cboWatchTagList.Text)
    End Sub

    ''' <summary>
    ''' Removes a watched variable by shifting every later entry down one slot over it. If anything
    ''' matched, the count drops by one.
    ''' </summary>
    Private Sub cmdRemoveWatch_Click(sender As Object, e As EventArgs) Handles cmdRemoveWatch.Click
        Dim x As Integer
        Dim y As Integer
        Dim bolWatchFound As Boolean

        bolWatchFound = False
        If cboWatchTagList.Text <> "" Then
            y = GetVariableIndex(cboWatchTagList.Text)
            For x = 0 To intCurrentNumberOfWatches
                If y = intWatchIndex(x) Then
                    bolWatchFound = True
                    ' Example: with watches [1]=7, [2]=9, [3]=4 and 9 selected, slot 2 takes 4,
                    ' then the count drops from 3 to 2.
                    While x + 1 <= intCurrentNumberOfWatches
                        intWatchIndex(x) = intWatchIndex(x + 1)
                        x = x + 1
                    End While
                End If
            Next
        End If
        If bolWatchFound = True Then
            intCurrentNumberOfWatches = intCurrentNumberOfWatches - 1
        End If
    End Sub


    ''' <summary>
    ''' Writes the text box value into the selected variable at run time. -1 marks "no variable
    ''' chosen or found".
    ''' </summary>
    Private Sub cmdWriteValue_Click(sender As Object, e As EventArgs) Handles cmdWriteValue.Click
        Dim varIndex As Integer

        varIndex = -1
        If cboWatchTagList.Text <> "" Then
            varIndex = GetVariableIndex(cboWatchTagList.Text)
        End If
        If varIndex <> -1 Then
            ' "FrmDebug" is passed as the caller name with the value; the two zero arguments are
            ' passed as given.
            SetVarRunTimeValue(varIndex, txtWriteValue.Text, 0, 0, "FrmDebug")
        Else
            ' The text box is reused to report that the variable was not found.
            txtWriteValue.Text = "Var Not Found"
        End If
    End Sub

    ''' <summary>
    ''' Starts the OPC connection through the shared OPCInit routine.
    ''' </summary>
    Private Sub cmdOPCConnect_Click(sender As Object, e As EventArgs) Handles cmdOPCConnect.Click
        OPCInit()
    End Sub

    Private Sub cmdOPCDisconnect_Click(sender As Object, e As EventArgs) Handles cmdOPCDisconnect.Click
        OPCDisconnect()
    End Sub

    Private Sub cmdOpenFormLogicDebug_Click(sender As Object, e As EventArgs)
        ' Creates a new, separate logic debug window each time it runs.
        Dim pwFormDebug As New frmLogicDebug
        pwFormDebug.Show()

    End Sub

    Private Sub pnlSingleStep_Paint(sender As Object, e As PaintEventArgs) Handles pnlSingleStep.Paint

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    Private Sub cmdExpandClient_Click(sender As Object, e As EventArgs) Handles cmdExpandClient.Click
        ExpandRemoteClients()
    End Sub

    ''' <summary>
    ''' Enlarges the remote client panel upward over the IO panel's area and hides the IO panel so
    ''' the two do not overlap.
    ''' </summary>
    Private Sub ExpandRemoteClients()
        pnlRemoteClients.Width = 638
        pnlRemoteClients.Height = 300
        pnlRemoteClients.Location = New System.Drawing.Point(12, 398)
        pnlIO.Visible = False
    End Sub
    ''' <summary>
    ''' Shrinks the client panel back to its narrow strip at (12,547) and shows the IO panel again.
    ''' </summary>
    Private Sub HideRemoteClients()
        pnlRemoteClients.Width = 60
        pnlRemoteClients.Height = 148
        pnlRemoteClients.Location = New System.Drawing.Point(12, 547)
        pnlIO.Visible = True
    End Sub

    Private Sub cmdHideClientInfo_Click(sender As Object, e As EventArgs) Handles cmdHideClientInfo.Click
        HideRemoteClients()
    End Sub

    Private Sub cmdExpandIOArea_Click(sender As Object, e As EventArgs) Handles cmdExpandIOArea.Click
        ExpandIOArea()
    End Sub

    ''' <summary>
    ''' The expanded IO panel sits at x=12, the same place as the collapsed client strip.
    ''' </summary>
    Private Sub ExpandIOArea()
        pnlIO.Width = 598
        pnlIO.Height = 148
        pnlIO.Location = New System.Drawing.Point(12, 547)
    End Sub
    Private Sub cmdHideIOArea_Click(sender As Object, e As EventArgs) Handles cmdHideIOArea.Click
        HideIOArea()
    End Sub


    ''' <summary>
    ''' The collapsed IO strip moves to x=76, just right of the 60-wide client strip at x=12, so
    ''' both strips sit side by side.
    ''' </summary>
    Private Sub HideIOArea()
        pnlIO.Width = 60
        pnlIO.Height = 148
        pnlIO.Location = New System.Drawing.Point(76, 547)
    End Sub

    Private Sub cmdExpandOPCArea_Click(sender As Object, e As EventArgs) Handles cmdExpandOPCArea.Click
        ExpandOPCArea()
    End Sub
    ''' <summary>
    ''' Widens the OPC panel over the database panel's area and hides the database panel for the
    ''' time it stays expanded.
    ''' </summary>
    Private Sub ExpandOPCArea()
        pnlOPCstatus.Width = 598
        pnlOPCstatus.Height = 148
        pnlOPCstatus.Location = New System.Drawing.Point(12, 398)
        pnlDatabase.Visible = False
    End Sub

    Private Sub pnlRemoteClients_Paint(sender As Object, e As PaintEventArgs) Handles pnlRemoteClients.Paint

    End Sub

    ''' <summary>
    ''' Collapses the OPC panel to a 60-wide strip in the same place and shows the database panel
    ''' again.
    ''' </summary>
    Private Sub cmdHideOPCArea_Click(sender As Object, e As EventArgs) Handles cmdHideOPCArea.Click
        pnlOPCstatus.Width = 60
        pnlOPCstatus.Height = 148
        pnlOPCstatus.Location = New System.Drawing.Point(12, 398)
        pnlDatabase.Visible = True
    End Sub

    Private Sub LoggingPath_Click(sender As Object, e As EventArgs) Handles LoggingPath.Click

    End Sub

    Private Sub Label30_Click(sender As Object, e As EventArgs) Handles Label30.Click

    End Sub

    ''' <summary>
    ''' Each click opens an independent logic debug window; earlier ones stay open.
    ''' </summary>
    Private Sub cmdOpenFormLogicDebug_Click_1(sender As Object, e As EventArgs) Handles cmdOpenFormLogicDebug.Click
        Dim _frmLogicDebug As New frmLogicDebug()
        _frmLogicDebug.Show()
    End Sub

    ''' <summary>
    ''' Each click opens a new live monitor window.
    ''' </summary>
    Private Sub cmdOpenFormLiveMonitor_Click(sender As Object, e As EventArgs) Handles cmdOpenFormLiveMonitor.Click
        Dim frmMonitor As New frmLiveMonitor()
        frmMonitor.Show()
    End Sub

    Private Sub cmdExpandSingleStepArea_Click(sender As Object, e As EventArgs) Handles cmdExpandSingleStepArea.Click
        ExpandSingleStepArea()
    End Sub

    ''' <summary>
    ''' The single-step and disables panels use the same 404x387 area at (143,4). Each Expand hides
    ''' the other first, so only one is visible at a time.
    ''' </summary>
    Private Sub ExpandSingleStepArea()
        HideDisablesArea()
        pnlSingleStep.Width = 404
        pnlSingleStep.Height = 387
        pnlSingleStep.Location = New System.Drawing.Point(143, 4)
        pnlSingleStep.Visible = True
    End Sub
    Private Sub HideSingleStepArea()
        pnlSingleStep.Visible = False
    End Sub
    ''' <summary>
    ''' Fills both device lists before showing the panel, so it opens with current data.
    ''' </summary>
    Private Sub ExpandDisablesArea()
        HideSingleStepArea()
        Disables_UpdateListOfAllDevices()
        Disables_UpdateListOfDisabledDevices()
        pnlDisables.Width = 404
        pnlDisables.Height = 387
        pnlDisables.Location = New System.Drawing.Point(143, 4)
        pnlDisables.Visible = True
    End Sub
    Private Sub HideDisablesArea()
        pnlDisables.Visible = False
    End Sub

    Private Sub cmdHideSingleStepArea_Click(sender As Object, e As EventArgs) Handles cmdHideSingleStepArea.Click
        HideSingleStepArea()
    End Sub

    Private Sub cmdHideDisablesArea_Click(sender As Object, e As EventArgs) Handles cmdHideDisablesArea.Click
        HideDisablesArea()
    End Sub


    Private Sub cmdExpandDisablesArea_Click(sender As Object, e As EventArgs) Handles cmdExpandDisablesArea.Click
        ExpandDisablesArea()
    End Sub

    Private Sub cmdUpdateListOfDisabledDevices_Click(sender As Object, e As EventArgs) Handles cmdUpdateListOfDisabledDevices.Click
        Disables_UpdateListOfDisabledDevices()
    End Sub

    ''' <summary>
    ''' Rebuilds the disabled list from scratch. A device counts as disabled only when its flag is
    ''' exactly "Yes".
    ''' </summary>
    Private Sub Disables_UpdateListOfDisabledDevices()
        Dim x As Integer

        lstDisables_DisabledDevices.Items.Clear()
        For x = 1 To intCurrentNumberOfDevices
            If strDeviceDisabled(x) = "Yes" Then
                lstDisables_DisabledDevices.Items.Add(strDeviceName(x))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists every device name from index 1 to intCurrentNumberOfDevices, disabled or not.
    ''' </summary>
    Private Sub Disables_UpdateListOfAllDevices()
        Dim x As Integer

        lstDisables_AllDevices.Items.Clear()
        For x = 1 To intCurrentNumberOfDevices
            lstDisables_AllDevices.Items.Add(strDeviceName(x))

        Next
    End Sub

    Private Sub cmdDisables_EnableDevice_Click(sender As Object, e As EventArgs) Handles cmdDisables_EnableDevice.Click
        Disables_EnableDevice()
    End Sub

    ''' <summary>
    ''' Finds the device chosen in the disabled list by name and sets its flag to "No". The loop has
    ''' no early exit, so with duplicate names the last match wins. With nothing selected no name
    ''' matches, the index stays -1 and nothing changes.
    ''' </summary>
    Private Sub Disables_EnableDevice()
        Dim x As Integer
        Dim intDeviceIndex As Integer

        intDeviceIndex = -1

        For x = 1 To intCurrentNumberOfDevices
            If strDeviceName(x) = lstDisables_DisabledDevices.Text Then
                intDeviceIndex = x
            End If
        Next
        If intDeviceIndex > 0 Then
            strDeviceDisabled(intDeviceIndex) = "No"
        End If
        ' Refreshes the disabled list after the change. The all-devices list needs no rebuild
        ' because names do not change.
        Disables_UpdateListOfDisabledDevices()
    End Sub

    ''' <summary>
    ''' Mirrors Disables_EnableDevice but reads the all-devices list and sets the flag to "Yes".
    ''' </summary>
    Private Sub Disables_DisableDevice()
        Dim x As Integer
        Dim intDeviceIndex As Integer

        intDeviceIndex = -1

        For x = 1 To intCurrentNumberOfDevices
            If strDeviceName(x) = lstDisables_AllDevices.Text Then
                intDeviceIndex = x
            End If
        Next
        If intDeviceIndex > 0 Then
            strDeviceDisabled(intDeviceIndex) = "Yes"
        End If
        Disables_UpdateListOfDisabledDevices()

    End Sub
    Private Sub cmdDisables_DisableDevice_Click(sender As Object, e As EventArgs) Handles cmdDisables_DisableDevice.Click
        Disables_DisableDevice()
    End Sub

    Private Sub cmdHideDBBrowserDatabase_Click(sender As Object, e As EventArgs) Handles cmdHideDBBrowserDatabase.Click
        HideDBBrowserDatabase()
    End Sub


    ''' <summary>
    ''' Only the width changes; height and position stay as they are.
    ''' </summary>
    Private Sub HideDBBrowserDatabase()
        pnlDatabase.Width = 60
    End Sub

    Private Sub cmdExpandDBBrowserDatabase_Click(sender As Object, e As EventArgs) Handles cmdExpandDBBrowserDatabase.Click
        ExpandDBBrowserDatabase()
    End Sub


    Private Sub ExpandDBBrowserDatabase()
        pnlDatabase.Width = 533
    End Sub

    ''' <summary>
    ''' Runs Device_Socket_GetData for the index typed in. Non-numeric text does nothing.
    ''' </summary>
    Private Sub cmdStartThread_Click(sender As Object, e As EventArgs) Handles cmdStartThread.Click
        Dim intThreadIndex As Integer

        If IsNumeric(txtStartThreadIndex.Text) Then
            intThreadIndex = CInt(txtStartThreadIndex.Text)
            Device_Socket_GetData(intThreadIndex)
        End If
    End Sub


    ''' <summary>
    ''' Copies the three client debug queues into their combo boxes for inspection.
    ''' </summary>
    Private Sub RefreshAllQues()
        Dim dmsg As String
        Dim item As String


        cboOutgoingMsgQue.Items.Clear()
        For Each dmsg In Client_Debug_SentMessages_Que
            cboOutgoingMsgQue.Items.Add(dmsg)
        Next

        cboIncommingMsgQue.Items.Clear()
        ' Holds a lock on the received queue while copying it, so writers that lock the same
        ' object cannot change it during enumeration.
        SyncLock Client_Debug_ReceivedMessages_Que
            For Each item In Client_Debug_ReceivedMessages_Que
                cboIncommingMsgQue.Items.Add(item)
            Next
        End SyncLock

        cboClientMissedMsgs.Items.Clear()
        For Each dmsg In Client_Debug_ReceivedMissedMessageAlerts_Que
            cboClientMissedMsgs.Items.Add(dmsg)
        Next

    End Sub

    ''' <summary>
    ''' Decodes the selected outgoing message into one "name value" line per variable. Layout after
    ''' the skipped prefix: a 4-digit count, then per variable a 4-digit index, a 4-digit length and
    ''' that many value characters, then "-End". Example: "0001000300054hello-End" gives count 1,
    ''' index 3, length 5, value "hello". The next position is 5+8+5=18, where "-End" starts.
    ''' </summary>
    Private Sub Client_DecodeQuedOutgoingMessage()
        Dim strMsgToDecode As String
        Dim strVarIndex As String
        Dim intVarIndex As Integer
        Dim strDataLength As String
        Dim intDataLength As Integer
        Dim strVarValue As String
        Dim strDataStartIndicator As String
        Dim intNumberOfVariables As Integer
        Dim strNumberOfVariables As String
        Dim x As Integer
        Dim dataPossition As Integer
        Dim strDecode As String
        Dim strEnd As String

        Dim strMessage As String

        lstClientLastRefreshDecoded.Items.Clear()

        'Get the selected message from the combo box-
        strMsgToDecode = Mid(cboOutgoingMsgQue.Text, 37)

        ' Get number of variables-
        'PWSU00254C0231
        strNumberOfVariables = Mid(strMsgToDecode, 1, 4)
        ' A non-numeric count only logs an error. The count then stays 0, the loop is skipped and
        ' the tail check starts at position 5.
        If IsNumeric(strNumberOfVariables) Then
            intNumberOfVariables = CInt(strNumberOfVariables)
        Else
            LogRecord("Error", "PWserverUpdateVariable", "Error parsing command to client-NumberOfVariables is not numeric-" & strNumberOfVariables & " Position In Dataset=" & x.ToString)
            LogRecord("Error", "PWserverUpdateVariable", "Data=" & strMsgToDecode)
        End If

        'Its reasonable to assume that you will always start with the same message designator so strDataStartIndicator may not be unnecessary
        'Since the command type and data length were received and parsed succesfully there should be no need to error check the start indicator

        dataPossition = 5

        ' Each pass reads index and length at fixed offsets from dataPossition. The loop stops at
        ' the first field that is not numeric.
        For x = 1 To intNumberOfVariables
            strVarIndex = Mid(strMsgToDecode, dataPossition, 4)
            strDataLength = Mid(strMsgToDecode, dataPossition + 4, 4)

            If IsNumeric(strVarIndex) Then
                intVarIndex = CInt(strVarIndex)
            Else
                LogRecord("Error", "PWserverUpdateVariable", "Error parsing command to client-Variable Index is not numeric-" & strVarIndex & " Position In Dataset=" & x.ToString)
                LogRecord("Error", "PWserverUpdateVariable", "Data=" & strMsgToDecode)
                Exit For
            End If
            If IsNumeric(strDataLength) Then
                intDataLength = CInt(strDataLength)
            Else
                LogRecord("Error", "PWserverUpdateVariable", "Error parsing command to client-Data Length is not numeric-" & intDataLength.ToString & " Position In Dataset=" & x.ToString)
                LogRecord("Error", "PWserverUpdateVariable", "Data=" & strMsgToDecode)
                Exit For
            End If
            strVarValue = Mid(strMsgToDecode, dataPossition + 8, intDataLength)
            ' Pads the name with spaces and cuts it to 30 characters, then adds two spaces, so
            ' every value starts in column 33.
            strDecode = strVarName(intVarIndex) & "                              "
            strDecode = Mid(strDecode, 1, 30)

            strDecode = strDecode & "  "
            strDecode = strDecode & strVarValue

            lstClientLastRefreshDecoded.Items.Add(strDecode)

            ' Moves past the 8 header characters and the value to the next entry.
            dataPossition = dataPossition + 8 + intDataLength
        Next
        ' Anything other than exactly "-End" after the last entry is logged as an error. A message
        ' that decoded correctly returns silently.
        strEnd = Mid(strMsgToDecode, dataPossition)
        If strEnd = "-End" Then
            Exit Sub
        Else
            LogRecord("Error", "PWserverUpdateVariable", "Error parsing command to client-Data Length is not numeric-" & intDataLength.ToString & " Position In Dataset=" & x.ToString)
            LogRecord("Error", "PWserverUpdateVariable", "Data=" & strMsgToDecode)
        End If
    End Sub

    Private Sub cmdDatabaseForceReconnect_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub lblDatabaseDisconnectedSince_Click(sender As Object, e As EventArgs) Handles lblDatabaseDisconnectedSince.Click

    End Sub

    Private Sub chkEnableLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableLogging.CheckedChanged

    End Sub

    Private Sub chkKeepLogfileOpen_CheckedChanged(sender As Object, e As EventArgs) Handles chkKeepLogfileOpen.CheckedChanged

    End Sub


    Private Sub chkEnableLogicLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableLogicLogging.CheckedChanged

    End Sub
    Private Sub chkEnableDetailedLogicLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableDetailedLogicLogging.CheckedChanged

    End Sub
    Private Sub chkEnableStackLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableStackLogging.CheckedChanged

    End Sub
    Private Sub chkEnableDeviceLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableDeviceLogging.CheckedChanged

    End Sub
    Private Sub chkEnableVariableLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableVariableLogging.CheckedChanged

    End Sub
    Private Sub chkEnableClientLogging_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableClientLogging.CheckedChanged

    End Sub
    ''' <summary>
    ''' Calls the shared Log_CoreDump routine.
    ''' </summary>
    Private Sub cmdCoreDump_Click(sender As Object, e As EventArgs) Handles cmdCoreDump.Click
        Log_CoreDump()


    End Sub

    ''' <summary>
    ''' The only place in this form that applies the logging checkboxes.
    ''' </summary>
    Private Sub cmdSaveLoggingSettings_Click(sender As Object, e As EventArgs) Handles cmdSaveLoggingSettings.Click
        UpdateLoggingSettings()

    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label50_Click(sender As Object, e As EventArgs) Handles Label50.Click

    End Sub

    Private Sub cboOutgoingMsgQue_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOutgoingMsgQue.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Decodes whichever message is currently shown in cboOutgoingMsgQue.
    ''' </summary>
    Private Sub cmdDecodeOutgoingMsg_Click(sender As Object, e As EventArgs) Handles cmdDecodeOutgoingMsg.Click
        Client_DecodeQuedOutgoingMessage()
    End Sub

    ''' <summary>
    ''' The queue combos are filled only on this click, not by the timer.
    ''' </summary>
    Private Sub cmdRefreshAllQues_Click(sender As Object, e As EventArgs) Handles cmdRefreshAllQues.Click
        RefreshAllQues()
    End Sub

    Private Sub ClearDataBuffer_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' A Static flag remembers across clicks whether the PLC comm form was last shown. Clicks
    ''' alternate between Show and Close on the VB default instance of frmASCComm.
    ''' </summary>
    Private Sub btnShowPLCComm_Click(sender As Object, e As EventArgs) Handles btnShowPLCComm.Click
        Static fPLCDebuggerShown As Boolean
        fPLCDebuggerShown = Not fPLCDebuggerShown
        If fPLCDebuggerShown Then
            frmASCComm.Show()
        Else
            frmASCComm.Close()
        End If
    End Sub
End Class
