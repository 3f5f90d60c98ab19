' A debug form that shows the program's global runtime state and writes a few debugger settings
' back to globals. On load it stores itself in myFormLibrary, fills its combo boxes from the
' shared 1-based name arrays, copies the logging flags into checkboxes and hides the panels that
' are opened later. The public Refresh methods each re-read one group of globals and overwrite the
' matching controls, so the display is only as current as the last call. Single-step and stop mode
' are kept as label text, and UpdateMode turns that text into the global debug flags.
Imports System.Net.Sockets
Imports System.Data.OleDb
Partial Public Class frmDebug
    Inherits System.Windows.Forms.Form

    Private Sub frmDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intTemp As Integer

        ' Stores this instance in myFormLibrary.frmDebug so code holding that library can reach
        ' the open form.
        myFormLibrary.frmDebug = Me

        ' UpdateMode compares this exact text, so it must match one of the three strings tested
        ' there.
        lblStopMode.Text = "Stop At End Of Cell"

        cbodebugRunningTo_SpecificChartCell_ChartName.Items.Clear()
        ' The name arrays are read from index 1 through the count; a count of 0 skips the loop and
        ' leaves the list empty.
        For intTemp = 1 To intCurrentNumberOfLogics
            cbodebugRunningTo_SpecificChartCell_ChartName.Items.Add(strLogicName(intTemp))
            cbodebugRunningTo_SpecificChartCell_CellName.Text = ""
        Next


        ' Variables and system variables share strVarName, read as one range; for example, 10
        ' variables and 3 system variables list indexes 1 to 13.
        For intTemp = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
            cboWatchTagList.Items.Add(strVarName(intTemp))
        Next intTemp


        cboDatabaseConnections.Items.Clear()
        For intTemp = 1 To intCurrentNumberOfDBBrowserDatabases
            cboDatabaseConnections.Items.Add(strDBBrowseDatabase_Name(intTemp))
        Next

        ' Copies the current global logging flags into the logging checkboxes before the form is
        ' shown.
        LoggingPanel_SetCurrentValues()

        'Hide all areas that need to be triggered..we dont want to include the variable watch area because we want
        ' to incrimentaly update that big listview based on the state of a small checkbox
        HideIOArea()
        HideDBBrowserDatabase()

        ' Set default values for watch list options
        chkWatchlist_ShowValue.Checked = True ' Default to showing values

        ' Remote client connections
        If strRemoteClientEnabled = "yes" Then
            ' The comparison is case-sensitive under the default Option Compare Binary, so only
            ' the lowercase "yes" shows these options.
            chkWatchlist_ShowValue.Visible = True
            chkWatchlist_ShowClientOpdate.Visible = True
        Else

        End If
        ' Runs whatever the remote-client setting is, so that panel starts hidden either way.
        HideRemoteClients()
    End Sub
    ''' <summary>
    ''' Copies each global logging Boolean into its checkbox, one way only; nothing here writes
    ''' checkbox state back to the globals.
    ''' </summary>
    Private Sub LoggingPanel_SetCurrentValues()
        'Set visual values
        If bolLogFile_Enabled = True Then
            chkEnableLogging.Checked = True
        Else
            chkEnableLogging.Checked = False
        End If

        If bolLogFile_KeepLogOpen = True Then
            chkKeepLogfileOpen.Checked = True
        Else
            chkKeepLogfileOpen.Checked = False
        End If


        If bolLogFile_Logic_Enabled = True Then
            chkEnableLogicLogging.Checked = True
        Else
            chkEnableLogicLogging.Checked = False
        End If

        If bolLogFile_DetailedLogic_Enabled = True Then
            chkEnableDetailedLogicLogging.Checked = True
        Else
            chkEnableDetailedLogicLogging.Checked = False
        End If


        If bolLogFile_Stack_Enabled = True Then
            chkEnableStackLogging.Checked = True
        Else
            chkEnableStackLogging.Checked = False
        End If

        If bolLogFile_Device_Enabled = True Then
            chkEnableDeviceLogging.Checked = True
        Else
            chkEnableDeviceLogging.Checked = False
        End If

        If bolLogFile_Variable_Enabled = True Then
            chkEnableVariableLogging.Checked = True
        Else
            chkEnableVariableLogging.Checked = False
        End If

        If bolLogFile_Client_Enabled = True Then
            bolLogFile_Client_Enabled = True
            chkEnableClientLogging.Checked = True
        Else
            chkEnableClientLogging.Checked = False
        End If

        If bolLogFile_OPC_Enabled = True Then
            bolLogFile_OPC_Enabled = True
            chkEnableOPCLogging.Checked = True
        Else
            chkEnableOPCLogging.Checked = False
        End If

    End Sub

    Private Sub cmdExitfrmDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitfrmDebug.Click
        Me.Close()
        ' Closing the debug form also closes frmASCComm.
        frmASCComm.Close()
    End Sub

    ''' <summary>
    ''' CInt throws if txtPushIndex is empty or not numeric, for example "abc", and rounds a
    ''' fraction, so "3.6" becomes index 4.
    ''' </summary>
    Private Sub cmdPush_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Stack debugtags
        StackAdd(CInt(txtPushIndex.Text), txtPushValue.Text)

    End Sub

    ''' <summary>
    ''' The label text is the stored single-step state, so it is flipped first and UpdateMode then
    ''' copies it into the global flag.
    ''' </summary>
    Private Sub cmdLogicSingleStepEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Logic Single step and break modes
        If lblSingleStepEnabled.Text = "Enabled" Then
            lblSingleStepEnabled.Text = "Disabled"
        Else
            lblSingleStepEnabled.Text = "Enabled"
        End If
        UpdateMode()

    End Sub


    ''' <summary>
    ''' Each matching stop-mode block sets all three flags, leaving exactly one True; label text
    ''' matching none of the three leaves the flags as they were.
    ''' </summary>
    Sub UpdateMode()

        If lblSingleStepEnabled.Text = "Enabled" Then
            debugLogic_SingleStep_Enabled = True
        Else
            debugLogic_SingleStep_Enabled = False
        End If

        'Finally, set stopmode
        If lblStopMode.Text = "Stop At End Of Logic" Then
            debugRunningToEndOfCell = False
            debugRunningToEndOfChart = True
            debugRunningTo_SpecificChartCell = False
        End If

        If lblStopMode.Text = "Stop At End Of Cell" Then
            debugRunningToEndOfCell = True
            debugRunningToEndOfChart = False
            debugRunningTo_SpecificChartCell = False
        End If

        If lblStopMode.Text = "Stop At Specific Chart and Cell" Then
            debugRunningToEndOfCell = False
            debugRunningToEndOfChart = False
            debugRunningTo_SpecificChartCell = True
        End If

    End Sub

    Private Sub cbodebugRunningTo_SpecificChartCell_CellName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stores the selected cell name as the run-to target each time the selection changes.
        debugRunningTo_SpecificChartCell_CellName = cbodebugRunningTo_SpecificChartCell_CellName.Text
    End Sub

    'Variable command panel
    Public Sub RefreshVars()
        Dim intTemp As Integer
        Dim strCheckTag As String
        Dim strTempClientLine As String

        ' The list is cleared and rebuilt from the watch table on every call.
        lstWatches.Items.Clear()

        For intTemp = 1 To intCurrentNumberOfWatches
            ' Always show variable name and ID
            strCheckTag = strVarName(intWatchIndex(intTemp)) + " (" + intWatchIndex(intTemp).ToString + ")                                      "
            ' The padded name and ID are cut to at most 50 characters so the values start near the
            ' same column; a longer name is truncated and loses its ID.
            strCheckTag = Mid(strCheckTag, 1, 50)

            ' When values are hidden, only the name and ID are added.
            If chkWatchlist_ShowValue.Checked = True Then
                ' The last argument is a caller label passed along with the request for the
                ' variable's current value.
                strCheckTag = strCheckTag + "  " + GetVarRunTimeValue(intWatchIndex(intTemp), 0, 0, "frmDebug, RefreshVars")

                ' Show client opdate info if checkbox is checked
                If chkWatchlist_ShowClientOpdate.Checked = False Then
                    lstWatches.Items.Add(strCheckTag)

                Else
                    ' The client refresh time and message ID are looked up by variable index, not
                    ' by position in the watch list.
                    strTempClientLine = Client_ChangedVariables_LastRefreshTime(intWatchIndex(intTemp)) + "     " + Client_ChangedVariables_LastRefreshMessageID(intWatchIndex(intTemp))
                    strCheckTag = strCheckTag + "  " + strTempClientLine
                    lstWatches.Items.Add(strCheckTag)

                End If
            Else
                lstWatches.Items.Add(strCheckTag)
            End If
        Next intTemp
    End Sub

    'Logic command Panel
    Public Sub RefreshLogicDebug()


        txtCurrentLogicChartName.Text = debugCurrentLogicChart_Name
        txtCurrentLogicChartNumber.Text = debugCurrentLogicChart_Number
        txtCurrentLogicChartDesc.Text = debugCurrentLogicChart_Description

        txtLastCompletedCellName.Text = debugLastCompletedCell_Name
        txtLastCompletedCellNumber.Text = debugLastCompletedCell_Number.ToString
        txtLastCompletedCellType.Text = debugLastCompletedCell_Type

        txtNextCellWillExecute.Text = debugNextCell_WillExecute

        txtLastCompletedCellName.Text = debugLastCompletedCell_Name
        txtNextCellName.Text = debugNextCell_Name
        txtNextCellType.Text = debugNextCell_Type

        txtDeviceName.Text = debugDevice_Name
        txtDeviceValue.Text = debugDevice_Value


        ' This method only ever shows the Continue button; a later call with the flag False does
        ' not hide it.
        If bolDebugShowContinueButton = True Then
            cmdContinue.Visible = True
        End If

        lblContinue.Text = bolDebugContinueLableText
    End Sub


    'Deal with socket Client
    Public Sub RefreshClientConnections()

        ' The client count is converted with CStr to text for display.
        txtNumberOfActiveClientConnections.Text = CStr(Client_CurrentNumberOfClients)
        txtLastIncomingData.Text = Client_LastDataReceived
        txtTimestampOfLastIncommingData.Text = Client_TimestampOfLastDataReceived


        txtLastOutgoingData.Text = Client_LastDataSent
        txtTimestampOfLastOutgoingData.Text = Client_TimestampOfLastDataSent

        ' Shows the last message count as text; lblLastMessageID is a label, not a text box.
        lblLastMessageID.Text = Client_LastDataRefresh_MessageCountInt.ToString

    End Sub

    Public Sub RefreshModbusIO()

        txtModbusLastOutgoingValue.Text = tcpModbusClient_LastValueSent
        txtModbusLastOutgoingValueTimestamp.Text = tcpModbusClient_LastValueSentTimestamp

        txtModbusLastIncommingValue.Text = tcpModbusClient_LastValueReceived
        txtModbusLastIncommingValueTimestamp.Text = tcpModbusClient_LastValueReceivedTimestamp
        ' ElapsedMilliseconds is the total elapsed time in milliseconds. For example, 1.25 s shows as 1250.
        txtModbusLastReponseTime.Text = tcpModbusClient_Stopwatch.ElapsedMilliseconds.ToString

        ' The three checks run in order and each overwrites the text, so the highest-numbered
        ' checked slot wins; with slots 1 and 3 checked, slot 3's data shows, and with none
        ' checked, the old text stays.
        If chkModbusSlotSelection1.Checked = True Then
            txtModbusLastInBySlot.Text = strIO_SlotLastReturnedData(1)
        End If

        If chkModbusSlotSelection2.Checked = True Then
            txtModbusLastInBySlot.Text = strIO_SlotLastReturnedData(2)
        End If

        If chkModbusSlotSelection3.Checked = True Then
            txtModbusLastInBySlot.Text = strIO_SlotLastReturnedData(3)
        End If

    End Sub

    'Device sockert threads
    Public Sub RefreshDeviceSocketThreads()
        Dim intTemp As Integer
        ' Rebuilt on every call, one line per socket from 1 through intCurrentNumberOfSockets.
        lstDeviceSocketThreadState.Items.Clear()
        For intTemp = 1 To intCurrentNumberOfSockets
            ' Each line holds the device name, thread state and heartbeat value, separated by
            ' three spaces.
            lstDeviceSocketThreadState.Items.Add(strDeviceName(intTemp) + "   " + strDevice_Socket_Thread_State(intTemp) + "   " + intDevice_Thread_Heartbeat_NumericValue(intTemp).ToString)
        Next intTemp

    End Sub

End Class
