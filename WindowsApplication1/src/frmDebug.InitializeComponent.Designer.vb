Partial Class frmDebug
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebug))
        Me.cmdExitfrmDebug = New System.Windows.Forms.Button
        Me.pnlVariables = New System.Windows.Forms.Panel
        Me.chkWatchlist_ShowClientOpdate = New System.Windows.Forms.CheckBox
        Me.chkWatchlist_ShowValue = New System.Windows.Forms.CheckBox
        Me.txtWriteValue = New System.Windows.Forms.TextBox
        Me.cmdWriteValue = New System.Windows.Forms.Button
        Me.cmdRemoveWatch = New System.Windows.Forms.Button
        Me.cmdAddWatch = New System.Windows.Forms.Button
        Me.cboWatchTagList = New System.Windows.Forms.ComboBox
        Me.lstWatches = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.pnlIO = New System.Windows.Forms.Panel
        Me.chkModbusSlotSelection3 = New System.Windows.Forms.CheckBox
        Me.chkModbusSlotSelection2 = New System.Windows.Forms.CheckBox
        Me.chkModbusSlotSelection1 = New System.Windows.Forms.CheckBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtModbusLastInBySlot = New System.Windows.Forms.TextBox
        Me.cmdHideIOArea = New System.Windows.Forms.Button
        Me.cmdExpandIOArea = New System.Windows.Forms.Button
        Me.txtModbusLastOutgoingValueTimestamp = New System.Windows.Forms.TextBox
        Me.txtModbusLastOutgoingValue = New System.Windows.Forms.TextBox
        Me.txtModbusLastIncommingValueTimestamp = New System.Windows.Forms.TextBox
        Me.txtModbusLastIncommingValue = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtModbusLastReponseTime = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.pnlLogging = New System.Windows.Forms.Panel
        Me.chkEnableOPCLogging = New System.Windows.Forms.CheckBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.cmdSaveLoggingSettings = New System.Windows.Forms.Button
        Me.chkEnableClientLogging = New System.Windows.Forms.CheckBox
        Me.chkEnableVariableLogging = New System.Windows.Forms.CheckBox
        Me.chkEnableDeviceLogging = New System.Windows.Forms.CheckBox
        Me.chkEnableStackLogging = New System.Windows.Forms.CheckBox
        Me.chkEnableDetailedLogicLogging = New System.Windows.Forms.CheckBox
        Me.chkEnableLogicLogging = New System.Windows.Forms.CheckBox
        Me.chkKeepLogfileOpen = New System.Windows.Forms.CheckBox
        Me.chkEnableLogging = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtLoggingPath = New System.Windows.Forms.TextBox
        Me.LoggingPath = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.pnlSingleStep = New System.Windows.Forms.Panel
        Me.cbodebugRunningTo_SpecificChartCell_CellName = New System.Windows.Forms.ComboBox
        Me.txtCurrentLogicChartNumber = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtDeviceValue = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtDeviceName = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cbodebugRunningTo_SpecificChartCell_ChartName = New System.Windows.Forms.ComboBox
        Me.lblContinue = New System.Windows.Forms.Label
        Me.cmdContinue = New System.Windows.Forms.Button
        Me.lblStopMode = New System.Windows.Forms.Label
        Me.cmdStopMode = New System.Windows.Forms.Button
        Me.lblSingleStepEnabled = New System.Windows.Forms.Label
        Me.txtCurrentLogicChartDesc = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdLogicSingleStepEnable = New System.Windows.Forms.Button
        Me.txtLastCompletedCellType = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNextCellType = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtNextCellName = New System.Windows.Forms.TextBox
        Me.txtNextCellWillExecute = New System.Windows.Forms.TextBox
        Me.txtLastCompletedCellName = New System.Windows.Forms.TextBox
        Me.txtLastCompletedCellNumber = New System.Windows.Forms.TextBox
        Me.txtCurrentLogicChartName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.tmrUpdateDebugObjects = New System.Windows.Forms.Timer(Me.components)
        Me.pnlStack = New System.Windows.Forms.Panel
        Me.txtScantime = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtStackSize = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPopValue = New System.Windows.Forms.TextBox
        Me.txtPopIndex = New System.Windows.Forms.TextBox
        Me.txtPushValue = New System.Windows.Forms.TextBox
        Me.txtPushIndex = New System.Windows.Forms.TextBox
        Me.pnlOPCstatus = New System.Windows.Forms.Panel
        Me.cmdHideOPCArea = New System.Windows.Forms.Button
        Me.cmdExpandOPCArea = New System.Windows.Forms.Button
        Me.txtServerStatus = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cmdOPCConnect = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOPC_OPCNewValue_Timestamp = New System.Windows.Forms.TextBox
        Me.cmdOPCClearErrorMessage = New System.Windows.Forms.Button
        Me.txtOPCWriteLastErrorMessage = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdOPCDisconnect = New System.Windows.Forms.Button
        Me.pnlRemoteClients = New System.Windows.Forms.Panel
        Me.lstClientLastRefreshDecoded = New System.Windows.Forms.ListBox
        Me.cmdDecodeOutgoingMsg = New System.Windows.Forms.Button
        Me.cboClientMissedMsgs = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtLastClientErrorTimestamp = New System.Windows.Forms.TextBox
        Me.txtLastClientError = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdRefreshAllQues = New System.Windows.Forms.Button
        Me.cboOutgoingMsgQue = New System.Windows.Forms.ComboBox
        Me.cboIncommingMsgQue = New System.Windows.Forms.ComboBox
        Me.lblLastMessageID = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.cmdHideClientInfo = New System.Windows.Forms.Button
        Me.cmdExpandClient = New System.Windows.Forms.Button
        Me.txtTimestampOfLastOutgoingData = New System.Windows.Forms.TextBox
        Me.txtLastOutgoingData = New System.Windows.Forms.TextBox
        Me.txtTimestampOfLastIncommingData = New System.Windows.Forms.TextBox
        Me.txtLastIncomingData = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNumberOfActiveClientConnections = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.pnlDatabase = New System.Windows.Forms.Panel
        Me.lblDatabaseDisconnectedSince = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblDatabaseLastConnectionAttempt = New System.Windows.Forms.Label
        Me.lblDatabaseConnectedSince = New System.Windows.Forms.Label
        Me.lblDatabaseConnectionState = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.cboDatabaseConnections = New System.Windows.Forms.ComboBox
        Me.cmdHideDBBrowserDatabase = New System.Windows.Forms.Button
        Me.cmdExpandDBBrowserDatabase = New System.Windows.Forms.Button
        Me.cmdOpenFormLogicDebug = New System.Windows.Forms.Button
        Me.cmdOpenFormLiveMonitor = New System.Windows.Forms.Button
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.cmdHideDisablesArea = New System.Windows.Forms.Button
        Me.cmdExpandDisablesArea = New System.Windows.Forms.Button
        Me.cmdHideSingleStepArea = New System.Windows.Forms.Button
        Me.cmdExpandSingleStepArea = New System.Windows.Forms.Button
        Me.pnlDisables = New System.Windows.Forms.Panel
        Me.txtStartThreadIndex = New System.Windows.Forms.TextBox
        Me.cmdStartThread = New System.Windows.Forms.Button
        Me.lstDeviceSocketThreadState = New System.Windows.Forms.ListBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.lstDisables_AllDevices = New System.Windows.Forms.ListBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.cmdDisables_DisableDevice = New System.Windows.Forms.Button
        Me.cmdDisables_EnableDevice = New System.Windows.Forms.Button
        Me.lstDisables_DisabledDevices = New System.Windows.Forms.ListBox
        Me.cmdUpdateListOfDisabledDevices = New System.Windows.Forms.Button
        Me.cmdCoreDump = New System.Windows.Forms.Button
        Me.btnShowPLCComm = New System.Windows.Forms.Button
        Me.pnlVariables.SuspendLayout()
        Me.pnlIO.SuspendLayout()
        Me.pnlLogging.SuspendLayout()
        Me.pnlSingleStep.SuspendLayout()
        Me.pnlStack.SuspendLayout()
        Me.pnlOPCstatus.SuspendLayout()
        Me.pnlRemoteClients.SuspendLayout()
        Me.pnlDatabase.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.pnlDisables.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExitfrmDebug
        '
        Me.cmdExitfrmDebug.Location = New System.Drawing.Point(28, 866)
        Me.cmdExitfrmDebug.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExitfrmDebug.Name = "cmdExitfrmDebug"
        Me.cmdExitfrmDebug.Size = New System.Drawing.Size(177, 39)
        Me.cmdExitfrmDebug.TabIndex = 115
        Me.cmdExitfrmDebug.Text = "Exit Debug"
        Me.cmdExitfrmDebug.UseVisualStyleBackColor = True
        '
        'pnlVariables
        '
        Me.pnlVariables.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlVariables.Controls.Add(Me.chkWatchlist_ShowClientOpdate)
        Me.pnlVariables.Controls.Add(Me.chkWatchlist_ShowValue)
        Me.pnlVariables.Controls.Add(Me.txtWriteValue)
        Me.pnlVariables.Controls.Add(Me.cmdWriteValue)
        Me.pnlVariables.Controls.Add(Me.cmdRemoveWatch)
        Me.pnlVariables.Controls.Add(Me.cmdAddWatch)
        Me.pnlVariables.Controls.Add(Me.cboWatchTagList)
        Me.pnlVariables.Controls.Add(Me.lstWatches)
        Me.pnlVariables.Controls.Add(Me.Label1)
        Me.pnlVariables.Controls.Add(Me.Label15)
        Me.pnlVariables.Location = New System.Drawing.Point(883, 5)
        Me.pnlVariables.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlVariables.Name = "pnlVariables"
        Me.pnlVariables.Size = New System.Drawing.Size(1015, 475)
        Me.pnlVariables.TabIndex = 124
        '
        'chkWatchlist_ShowClientOpdate
        '
        Me.chkWatchlist_ShowClientOpdate.AutoSize = True
        Me.chkWatchlist_ShowClientOpdate.Location = New System.Drawing.Point(331, 30)
        Me.chkWatchlist_ShowClientOpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWatchlist_ShowClientOpdate.Name = "chkWatchlist_ShowClientOpdate"
        Me.chkWatchlist_ShowClientOpdate.Size = New System.Drawing.Size(160, 21)
        Me.chkWatchlist_ShowClientOpdate.TabIndex = 125
        Me.chkWatchlist_ShowClientOpdate.Text = "Show Client Updates"
        Me.chkWatchlist_ShowClientOpdate.UseVisualStyleBackColor = True
        Me.chkWatchlist_ShowClientOpdate.Visible = False
        '
        'chkWatchlist_ShowValue
        '
        Me.chkWatchlist_ShowValue.AutoSize = True
        Me.chkWatchlist_ShowValue.Location = New System.Drawing.Point(185, 28)
        Me.chkWatchlist_ShowValue.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWatchlist_ShowValue.Name = "chkWatchlist_ShowValue"
        Me.chkWatchlist_ShowValue.Size = New System.Drawing.Size(111, 21)
        Me.chkWatchlist_ShowValue.TabIndex = 124
        Me.chkWatchlist_ShowValue.Text = "Show Values"
        Me.chkWatchlist_ShowValue.UseVisualStyleBackColor = True
        Me.chkWatchlist_ShowValue.Visible = False
        '
        'txtWriteValue
        '
        Me.txtWriteValue.Location = New System.Drawing.Point(355, 390)
        Me.txtWriteValue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWriteValue.Name = "txtWriteValue"
        Me.txtWriteValue.Size = New System.Drawing.Size(141, 22)
        Me.txtWriteValue.TabIndex = 123
        '
        'cmdWriteValue
        '
        Me.cmdWriteValue.Location = New System.Drawing.Point(369, 426)
        Me.cmdWriteValue.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdWriteValue.Name = "cmdWriteValue"
        Me.cmdWriteValue.Size = New System.Drawing.Size(128, 32)
        Me.cmdWriteValue.TabIndex = 122
        Me.cmdWriteValue.Text = "Write Value"
        Me.cmdWriteValue.UseVisualStyleBackColor = True
        '
        'cmdRemoveWatch
        '
        Me.cmdRemoveWatch.Location = New System.Drawing.Point(191, 426)
        Me.cmdRemoveWatch.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRemoveWatch.Name = "cmdRemoveWatch"
        Me.cmdRemoveWatch.Size = New System.Drawing.Size(125, 32)
        Me.cmdRemoveWatch.TabIndex = 121
        Me.cmdRemoveWatch.Text = "Remove Watch"
        Me.cmdRemoveWatch.UseVisualStyleBackColor = True
        '
        'cmdAddWatch
        '
        Me.cmdAddWatch.Location = New System.Drawing.Point(47, 426)
        Me.cmdAddWatch.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddWatch.Name = "cmdAddWatch"
        Me.cmdAddWatch.Size = New System.Drawing.Size(136, 32)
        Me.cmdAddWatch.TabIndex = 120
        Me.cmdAddWatch.Text = "Add Watch"
        Me.cmdAddWatch.UseVisualStyleBackColor = True
        '
        'cboWatchTagList
        '
        Me.cboWatchTagList.FormattingEnabled = True
        Me.cboWatchTagList.Location = New System.Drawing.Point(44, 390)
        Me.cboWatchTagList.Margin = New System.Windows.Forms.Padding(4)
        Me.cboWatchTagList.Name = "cboWatchTagList"
        Me.cboWatchTagList.Size = New System.Drawing.Size(284, 24)
        Me.cboWatchTagList.TabIndex = 119
        '
        'lstWatches
        '
        Me.lstWatches.FormattingEnabled = True
        Me.lstWatches.HorizontalScrollbar = True
        Me.lstWatches.ItemHeight = 16
        Me.lstWatches.Location = New System.Drawing.Point(32, 52)
        Me.lstWatches.Margin = New System.Windows.Forms.Padding(4)
        Me.lstWatches.Name = "lstWatches"
        Me.lstWatches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWatches.ScrollAlwaysVisible = True
        Me.lstWatches.Size = New System.Drawing.Size(939, 308)
        Me.lstWatches.TabIndex = 118
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(31, 30)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 17)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "WatchList"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(123, 370)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 17)
        Me.Label15.TabIndex = 84
        Me.Label15.Text = "Varible Name"
        '
        'pnlIO
        '
        Me.pnlIO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIO.Controls.Add(Me.chkModbusSlotSelection3)
        Me.pnlIO.Controls.Add(Me.chkModbusSlotSelection2)
        Me.pnlIO.Controls.Add(Me.chkModbusSlotSelection1)
        Me.pnlIO.Controls.Add(Me.Label41)
        Me.pnlIO.Controls.Add(Me.txtModbusLastInBySlot)
        Me.pnlIO.Controls.Add(Me.cmdHideIOArea)
        Me.pnlIO.Controls.Add(Me.cmdExpandIOArea)
        Me.pnlIO.Controls.Add(Me.txtModbusLastOutgoingValueTimestamp)
        Me.pnlIO.Controls.Add(Me.txtModbusLastOutgoingValue)
        Me.pnlIO.Controls.Add(Me.txtModbusLastIncommingValueTimestamp)
        Me.pnlIO.Controls.Add(Me.txtModbusLastIncommingValue)
        Me.pnlIO.Controls.Add(Me.Label32)
        Me.pnlIO.Controls.Add(Me.Label33)
        Me.pnlIO.Controls.Add(Me.Label34)
        Me.pnlIO.Controls.Add(Me.Label35)
        Me.pnlIO.Controls.Add(Me.txtModbusLastReponseTime)
        Me.pnlIO.Controls.Add(Me.Label36)
        Me.pnlIO.Location = New System.Drawing.Point(73, 380)
        Me.pnlIO.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlIO.Name = "pnlIO"
        Me.pnlIO.Size = New System.Drawing.Size(713, 181)
        Me.pnlIO.TabIndex = 129
        '
        'chkModbusSlotSelection3
        '
        Me.chkModbusSlotSelection3.AutoSize = True
        Me.chkModbusSlotSelection3.Location = New System.Drawing.Point(211, 101)
        Me.chkModbusSlotSelection3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkModbusSlotSelection3.Name = "chkModbusSlotSelection3"
        Me.chkModbusSlotSelection3.Size = New System.Drawing.Size(38, 21)
        Me.chkModbusSlotSelection3.TabIndex = 16
        Me.chkModbusSlotSelection3.Text = "3"
        Me.chkModbusSlotSelection3.UseVisualStyleBackColor = True
        '
        'chkModbusSlotSelection2
        '
        Me.chkModbusSlotSelection2.AutoSize = True
        Me.chkModbusSlotSelection2.Location = New System.Drawing.Point(160, 101)
        Me.chkModbusSlotSelection2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkModbusSlotSelection2.Name = "chkModbusSlotSelection2"
        Me.chkModbusSlotSelection2.Size = New System.Drawing.Size(38, 21)
        Me.chkModbusSlotSelection2.TabIndex = 15
        Me.chkModbusSlotSelection2.Text = "2"
        Me.chkModbusSlotSelection2.UseVisualStyleBackColor = True
        '
        'chkModbusSlotSelection1
        '
        Me.chkModbusSlotSelection1.AutoSize = True
        Me.chkModbusSlotSelection1.Location = New System.Drawing.Point(109, 101)
        Me.chkModbusSlotSelection1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkModbusSlotSelection1.Name = "chkModbusSlotSelection1"
        Me.chkModbusSlotSelection1.Size = New System.Drawing.Size(38, 21)
        Me.chkModbusSlotSelection1.TabIndex = 14
        Me.chkModbusSlotSelection1.Text = "1"
        Me.chkModbusSlotSelection1.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(83, 86)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(112, 17)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "Slot Sorted Data"
        '
        'txtModbusLastInBySlot
        '
        Me.txtModbusLastInBySlot.Location = New System.Drawing.Point(333, 86)
        Me.txtModbusLastInBySlot.Margin = New System.Windows.Forms.Padding(4)
        Me.txtModbusLastInBySlot.Name = "txtModbusLastInBySlot"
        Me.txtModbusLastInBySlot.Size = New System.Drawing.Size(428, 22)
        Me.txtModbusLastInBySlot.TabIndex = 12
        '
        'cmdHideIOArea
        '
        Me.cmdHideIOArea.Location = New System.Drawing.Point(4, 86)
        Me.cmdHideIOArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHideIOArea.Name = "cmdHideIOArea"
        Me.cmdHideIOArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdHideIOArea.TabIndex = 11
        Me.cmdHideIOArea.Text = "Hide IO Info"
        Me.cmdHideIOArea.UseVisualStyleBackColor = True
        '
        'cmdExpandIOArea
        '
        Me.cmdExpandIOArea.Location = New System.Drawing.Point(4, 0)
        Me.cmdExpandIOArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpandIOArea.Name = "cmdExpandIOArea"
        Me.cmdExpandIOArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdExpandIOArea.TabIndex = 10
        Me.cmdExpandIOArea.Text = "Expand IO Info"
        Me.cmdExpandIOArea.UseVisualStyleBackColor = True
        '
        'txtModbusLastOutgoingValueTimestamp
        '
        Me.txtModbusLastOutgoingValueTimestamp.Location = New System.Drawing.Point(333, 140)
        Me.txtModbusLastOutgoingValueTimestamp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtModbusLastOutgoingValueTimestamp.Name = "txtModbusLastOutgoingValueTimestamp"
        Me.txtModbusLastOutgoingValueTimestamp.Size = New System.Drawing.Size(428, 22)
        Me.txtModbusLastOutgoingValueTimestamp.TabIndex = 9
        '
        'txtModbusLastOutgoingValue
        '
        Me.txtModbusLastOutgoingValue.Location = New System.Drawing.Point(333, 113)
        Me.txtModbusLastOutgoingValue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtModbusLastOutgoingValue.Name = "txtModbusLastOutgoingValue"
        Me.txtModbusLastOutgoingValue.Size = New System.Drawing.Size(428, 22)
        Me.txtModbusLastOutgoingValue.TabIndex = 8
        '
        'txtModbusLastIncommingValueTimestamp
        '
        Me.txtModbusLastIncommingValueTimestamp.Location = New System.Drawing.Point(333, 59)
        Me.txtModbusLastIncommingValueTimestamp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtModbusLastIncommingValueTimestamp.Name = "txtModbusLastIncommingValueTimestamp"
        Me.txtModbusLastIncommingValueTimestamp.Size = New System.Drawing.Size(428, 22)
        Me.txtModbusLastIncommingValueTimestamp.TabIndex = 7
        '
        'txtModbusLastIncommingValue
        '
        Me.txtModbusLastIncommingValue.Location = New System.Drawing.Point(333, 32)
        Me.txtModbusLastIncommingValue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtModbusLastIncommingValue.Name = "txtModbusLastIncommingValue"
        Me.txtModbusLastIncommingValue.Size = New System.Drawing.Size(428, 22)
        Me.txtModbusLastIncommingValue.TabIndex = 6
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(83, 140)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(223, 17)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Timestamp Of Last Outgoing Data"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(83, 122)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(131, 17)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Last Outgoing Data"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(83, 59)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(229, 17)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Timestamp of Last Incomming Data"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(83, 32)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(129, 17)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Last Incoming Data"
        '
        'txtModbusLastReponseTime
        '
        Me.txtModbusLastReponseTime.Location = New System.Drawing.Point(333, 5)
        Me.txtModbusLastReponseTime.Margin = New System.Windows.Forms.Padding(4)
        Me.txtModbusLastReponseTime.Name = "txtModbusLastReponseTime"
        Me.txtModbusLastReponseTime.Size = New System.Drawing.Size(428, 22)
        Me.txtModbusLastReponseTime.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(83, 5)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(125, 17)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Last Elasped Time"
        '
        'pnlLogging
        '
        Me.pnlLogging.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLogging.Controls.Add(Me.chkEnableOPCLogging)
        Me.pnlLogging.Controls.Add(Me.Label47)
        Me.pnlLogging.Controls.Add(Me.cmdSaveLoggingSettings)
        Me.pnlLogging.Controls.Add(Me.chkEnableClientLogging)
        Me.pnlLogging.Controls.Add(Me.chkEnableVariableLogging)
        Me.pnlLogging.Controls.Add(Me.chkEnableDeviceLogging)
        Me.pnlLogging.Controls.Add(Me.chkEnableStackLogging)
        Me.pnlLogging.Controls.Add(Me.chkEnableDetailedLogicLogging)
        Me.pnlLogging.Controls.Add(Me.chkEnableLogicLogging)
        Me.pnlLogging.Controls.Add(Me.chkKeepLogfileOpen)
        Me.pnlLogging.Controls.Add(Me.chkEnableLogging)
        Me.pnlLogging.Controls.Add(Me.Label43)
        Me.pnlLogging.Controls.Add(Me.Label12)
        Me.pnlLogging.Controls.Add(Me.Label23)
        Me.pnlLogging.Controls.Add(Me.txtLoggingPath)
        Me.pnlLogging.Controls.Add(Me.LoggingPath)
        Me.pnlLogging.Controls.Add(Me.Label22)
        Me.pnlLogging.Controls.Add(Me.Label21)
        Me.pnlLogging.Controls.Add(Me.Label20)
        Me.pnlLogging.Controls.Add(Me.Label19)
        Me.pnlLogging.Controls.Add(Me.Label18)
        Me.pnlLogging.Location = New System.Drawing.Point(880, 490)
        Me.pnlLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlLogging.Name = "pnlLogging"
        Me.pnlLogging.Size = New System.Drawing.Size(1003, 323)
        Me.pnlLogging.TabIndex = 123
        '
        'chkEnableOPCLogging
        '
        Me.chkEnableOPCLogging.AutoSize = True
        Me.chkEnableOPCLogging.Location = New System.Drawing.Point(367, 222)
        Me.chkEnableOPCLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableOPCLogging.Name = "chkEnableOPCLogging"
        Me.chkEnableOPCLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableOPCLogging.TabIndex = 97
        Me.chkEnableOPCLogging.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(128, 222)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(140, 17)
        Me.Label47.TabIndex = 96
        Me.Label47.Text = "Enable OPC Logging"
        '
        'cmdSaveLoggingSettings
        '
        Me.cmdSaveLoggingSettings.Location = New System.Drawing.Point(24, 26)
        Me.cmdSaveLoggingSettings.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSaveLoggingSettings.Name = "cmdSaveLoggingSettings"
        Me.cmdSaveLoggingSettings.Size = New System.Drawing.Size(71, 84)
        Me.cmdSaveLoggingSettings.TabIndex = 95
        Me.cmdSaveLoggingSettings.Text = "Save Logging Settings"
        Me.cmdSaveLoggingSettings.UseVisualStyleBackColor = True
        '
        'chkEnableClientLogging
        '
        Me.chkEnableClientLogging.AutoSize = True
        Me.chkEnableClientLogging.Location = New System.Drawing.Point(367, 197)
        Me.chkEnableClientLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableClientLogging.Name = "chkEnableClientLogging"
        Me.chkEnableClientLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableClientLogging.TabIndex = 94
        Me.chkEnableClientLogging.UseVisualStyleBackColor = True
        '
        'chkEnableVariableLogging
        '
        Me.chkEnableVariableLogging.AutoSize = True
        Me.chkEnableVariableLogging.Location = New System.Drawing.Point(367, 172)
        Me.chkEnableVariableLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableVariableLogging.Name = "chkEnableVariableLogging"
        Me.chkEnableVariableLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableVariableLogging.TabIndex = 93
        Me.chkEnableVariableLogging.UseVisualStyleBackColor = True
        '
        'chkEnableDeviceLogging
        '
        Me.chkEnableDeviceLogging.AutoSize = True
        Me.chkEnableDeviceLogging.Location = New System.Drawing.Point(367, 148)
        Me.chkEnableDeviceLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableDeviceLogging.Name = "chkEnableDeviceLogging"
        Me.chkEnableDeviceLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableDeviceLogging.TabIndex = 92
        Me.chkEnableDeviceLogging.UseVisualStyleBackColor = True
        '
        'chkEnableStackLogging
        '
        Me.chkEnableStackLogging.AutoSize = True
        Me.chkEnableStackLogging.Location = New System.Drawing.Point(367, 123)
        Me.chkEnableStackLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableStackLogging.Name = "chkEnableStackLogging"
        Me.chkEnableStackLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableStackLogging.TabIndex = 91
        Me.chkEnableStackLogging.UseVisualStyleBackColor = True
        '
        'chkEnableDetailedLogicLogging
        '
        Me.chkEnableDetailedLogicLogging.AutoSize = True
        Me.chkEnableDetailedLogicLogging.Location = New System.Drawing.Point(367, 98)
        Me.chkEnableDetailedLogicLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableDetailedLogicLogging.Name = "chkEnableDetailedLogicLogging"
        Me.chkEnableDetailedLogicLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableDetailedLogicLogging.TabIndex = 90
        Me.chkEnableDetailedLogicLogging.UseVisualStyleBackColor = True
        '
        'chkEnableLogicLogging
        '
        Me.chkEnableLogicLogging.AutoSize = True
        Me.chkEnableLogicLogging.Location = New System.Drawing.Point(367, 74)
        Me.chkEnableLogicLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableLogicLogging.Name = "chkEnableLogicLogging"
        Me.chkEnableLogicLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableLogicLogging.TabIndex = 89
        Me.chkEnableLogicLogging.UseVisualStyleBackColor = True
        '
        'chkKeepLogfileOpen
        '
        Me.chkKeepLogfileOpen.AutoSize = True
        Me.chkKeepLogfileOpen.Location = New System.Drawing.Point(367, 49)
        Me.chkKeepLogfileOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.chkKeepLogfileOpen.Name = "chkKeepLogfileOpen"
        Me.chkKeepLogfileOpen.Size = New System.Drawing.Size(18, 17)
        Me.chkKeepLogfileOpen.TabIndex = 88
        Me.chkKeepLogfileOpen.UseVisualStyleBackColor = True
        '
        'chkEnableLogging
        '
        Me.chkEnableLogging.AutoSize = True
        Me.chkEnableLogging.Location = New System.Drawing.Point(367, 25)
        Me.chkEnableLogging.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableLogging.Name = "chkEnableLogging"
        Me.chkEnableLogging.Size = New System.Drawing.Size(18, 17)
        Me.chkEnableLogging.TabIndex = 87
        Me.chkEnableLogging.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(128, 98)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(201, 17)
        Me.Label43.TabIndex = 85
        Me.Label43.Text = "Enable Detailed Logic Logging"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(128, 197)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(146, 17)
        Me.Label12.TabIndex = 83
        Me.Label12.Text = "Enable Client Logging"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(128, 74)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(145, 17)
        Me.Label23.TabIndex = 79
        Me.Label23.Text = "Enable Logic Logging"
        '
        'txtLoggingPath
        '
        Me.txtLoggingPath.Enabled = False
        Me.txtLoggingPath.Location = New System.Drawing.Point(132, 287)
        Me.txtLoggingPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLoggingPath.Name = "txtLoggingPath"
        Me.txtLoggingPath.Size = New System.Drawing.Size(291, 22)
        Me.txtLoggingPath.TabIndex = 78
        Me.txtLoggingPath.Text = "c:\PlantWatchTemp\"
        '
        'LoggingPath
        '
        Me.LoggingPath.AutoSize = True
        Me.LoggingPath.Location = New System.Drawing.Point(8, 287)
        Me.LoggingPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LoggingPath.Name = "LoggingPath"
        Me.LoggingPath.Size = New System.Drawing.Size(92, 17)
        Me.LoggingPath.TabIndex = 77
        Me.LoggingPath.Text = "Logging Path"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(128, 172)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(163, 17)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "Enable Variable Logging"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(128, 148)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(154, 17)
        Me.Label21.TabIndex = 73
        Me.Label21.Text = "Enable Device Logging"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(128, 123)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(146, 17)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "Enable Stack Logging"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(128, 49)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 17)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = "Keep Logfile Open"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(128, 25)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 17)
        Me.Label18.TabIndex = 67
        Me.Label18.Text = "Enable Logging"
        '
        'pnlSingleStep
        '
        Me.pnlSingleStep.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSingleStep.Controls.Add(Me.cbodebugRunningTo_SpecificChartCell_CellName)
        Me.pnlSingleStep.Controls.Add(Me.txtCurrentLogicChartNumber)
        Me.pnlSingleStep.Controls.Add(Me.Label10)
        Me.pnlSingleStep.Controls.Add(Me.Label30)
        Me.pnlSingleStep.Controls.Add(Me.txtDeviceValue)
        Me.pnlSingleStep.Controls.Add(Me.Label29)
        Me.pnlSingleStep.Controls.Add(Me.txtDeviceName)
        Me.pnlSingleStep.Controls.Add(Me.Label28)
        Me.pnlSingleStep.Controls.Add(Me.cbodebugRunningTo_SpecificChartCell_ChartName)
        Me.pnlSingleStep.Controls.Add(Me.lblContinue)
        Me.pnlSingleStep.Controls.Add(Me.cmdContinue)
        Me.pnlSingleStep.Controls.Add(Me.lblStopMode)
        Me.pnlSingleStep.Controls.Add(Me.cmdStopMode)
        Me.pnlSingleStep.Controls.Add(Me.lblSingleStepEnabled)
        Me.pnlSingleStep.Controls.Add(Me.txtCurrentLogicChartDesc)
        Me.pnlSingleStep.Controls.Add(Me.Label6)
        Me.pnlSingleStep.Controls.Add(Me.cmdLogicSingleStepEnable)
        Me.pnlSingleStep.Controls.Add(Me.txtLastCompletedCellType)
        Me.pnlSingleStep.Controls.Add(Me.Label7)
        Me.pnlSingleStep.Controls.Add(Me.txtNextCellType)
        Me.pnlSingleStep.Controls.Add(Me.Label9)
        Me.pnlSingleStep.Controls.Add(Me.Label17)
        Me.pnlSingleStep.Controls.Add(Me.txtNextCellName)
        Me.pnlSingleStep.Controls.Add(Me.txtNextCellWillExecute)
        Me.pnlSingleStep.Controls.Add(Me.txtLastCompletedCellName)
        Me.pnlSingleStep.Controls.Add(Me.txtLastCompletedCellNumber)
        Me.pnlSingleStep.Controls.Add(Me.txtCurrentLogicChartName)
        Me.pnlSingleStep.Controls.Add(Me.Label24)
        Me.pnlSingleStep.Controls.Add(Me.Label25)
        Me.pnlSingleStep.Controls.Add(Me.Label26)
        Me.pnlSingleStep.Controls.Add(Me.Label27)
        Me.pnlSingleStep.Location = New System.Drawing.Point(468, 314)
        Me.pnlSingleStep.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlSingleStep.Name = "pnlSingleStep"
        Me.pnlSingleStep.Size = New System.Drawing.Size(268, 166)
        Me.pnlSingleStep.TabIndex = 116
        Me.pnlSingleStep.Visible = False
        '
        'cbodebugRunningTo_SpecificChartCell_CellName
        '
        Me.cbodebugRunningTo_SpecificChartCell_CellName.FormattingEnabled = True
        Me.cbodebugRunningTo_SpecificChartCell_CellName.Location = New System.Drawing.Point(296, 401)
        Me.cbodebugRunningTo_SpecificChartCell_CellName.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodebugRunningTo_SpecificChartCell_CellName.Name = "cbodebugRunningTo_SpecificChartCell_CellName"
        Me.cbodebugRunningTo_SpecificChartCell_CellName.Size = New System.Drawing.Size(212, 24)
        Me.cbodebugRunningTo_SpecificChartCell_CellName.TabIndex = 36
        '
        'txtCurrentLogicChartNumber
        '
        Me.txtCurrentLogicChartNumber.Location = New System.Drawing.Point(468, 434)
        Me.txtCurrentLogicChartNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCurrentLogicChartNumber.Name = "txtCurrentLogicChartNumber"
        Me.txtCurrentLogicChartNumber.Size = New System.Drawing.Size(40, 22)
        Me.txtCurrentLogicChartNumber.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(404, 438)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 17)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Chart #"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(25, 375)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(161, 17)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "Chart And Cell to stop at"
        '
        'txtDeviceValue
        '
        Me.txtDeviceValue.Location = New System.Drawing.Point(231, 94)
        Me.txtDeviceValue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeviceValue.Name = "txtDeviceValue"
        Me.txtDeviceValue.Size = New System.Drawing.Size(263, 22)
        Me.txtDeviceValue.TabIndex = 32
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(57, 94)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 17)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "Device Value"
        '
        'txtDeviceName
        '
        Me.txtDeviceName.Location = New System.Drawing.Point(231, 66)
        Me.txtDeviceName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDeviceName.Name = "txtDeviceName"
        Me.txtDeviceName.Size = New System.Drawing.Size(263, 22)
        Me.txtDeviceName.TabIndex = 30
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(57, 66)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(124, 17)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Associated Device"
        '
        'cbodebugRunningTo_SpecificChartCell_ChartName
        '
        Me.cbodebugRunningTo_SpecificChartCell_ChartName.FormattingEnabled = True
        Me.cbodebugRunningTo_SpecificChartCell_ChartName.Location = New System.Drawing.Point(16, 401)
        Me.cbodebugRunningTo_SpecificChartCell_ChartName.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodebugRunningTo_SpecificChartCell_ChartName.Name = "cbodebugRunningTo_SpecificChartCell_ChartName"
        Me.cbodebugRunningTo_SpecificChartCell_ChartName.Size = New System.Drawing.Size(264, 24)
        Me.cbodebugRunningTo_SpecificChartCell_ChartName.TabIndex = 25
        '
        'lblContinue
        '
        Me.lblContinue.AutoSize = True
        Me.lblContinue.Location = New System.Drawing.Point(228, 437)
        Me.lblContinue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblContinue.Name = "lblContinue"
        Me.lblContinue.Size = New System.Drawing.Size(59, 17)
        Me.lblContinue.TabIndex = 23
        Me.lblContinue.Text = "Label28"
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(16, 426)
        Me.cmdContinue.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(183, 38)
        Me.cmdContinue.TabIndex = 22
        Me.cmdContinue.Text = "Click to Continue"
        Me.cmdContinue.UseVisualStyleBackColor = True
        Me.cmdContinue.Visible = False
        '
        'lblStopMode
        '
        Me.lblStopMode.AutoSize = True
        Me.lblStopMode.Location = New System.Drawing.Point(376, 342)
        Me.lblStopMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStopMode.Name = "lblStopMode"
        Me.lblStopMode.Size = New System.Drawing.Size(63, 17)
        Me.lblStopMode.TabIndex = 21
        Me.lblStopMode.Text = "Disabled"
        '
        'cmdStopMode
        '
        Me.cmdStopMode.Location = New System.Drawing.Point(99, 335)
        Me.cmdStopMode.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStopMode.Name = "cmdStopMode"
        Me.cmdStopMode.Size = New System.Drawing.Size(205, 33)
        Me.cmdStopMode.TabIndex = 20
        Me.cmdStopMode.Text = "Stop Mode"
        Me.cmdStopMode.UseVisualStyleBackColor = True
        '
        'lblSingleStepEnabled
        '
        Me.lblSingleStepEnabled.AutoSize = True
        Me.lblSingleStepEnabled.Location = New System.Drawing.Point(372, 294)
        Me.lblSingleStepEnabled.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSingleStepEnabled.Name = "lblSingleStepEnabled"
        Me.lblSingleStepEnabled.Size = New System.Drawing.Size(63, 17)
        Me.lblSingleStepEnabled.TabIndex = 19
        Me.lblSingleStepEnabled.Text = "Disabled"
        '
        'txtCurrentLogicChartDesc
        '
        Me.txtCurrentLogicChartDesc.Location = New System.Drawing.Point(231, 39)
        Me.txtCurrentLogicChartDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCurrentLogicChartDesc.Name = "txtCurrentLogicChartDesc"
        Me.txtCurrentLogicChartDesc.Size = New System.Drawing.Size(263, 22)
        Me.txtCurrentLogicChartDesc.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 202)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Next Cell Will Execute"
        '
        'cmdLogicSingleStepEnable
        '
        Me.cmdLogicSingleStepEnable.Location = New System.Drawing.Point(100, 293)
        Me.cmdLogicSingleStepEnable.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLogicSingleStepEnable.Name = "cmdLogicSingleStepEnable"
        Me.cmdLogicSingleStepEnable.Size = New System.Drawing.Size(205, 33)
        Me.cmdLogicSingleStepEnable.TabIndex = 16
        Me.cmdLogicSingleStepEnable.Text = "Enable Logic Single Step"
        Me.cmdLogicSingleStepEnable.UseVisualStyleBackColor = True
        '
        'txtLastCompletedCellType
        '
        Me.txtLastCompletedCellType.Location = New System.Drawing.Point(231, 148)
        Me.txtLastCompletedCellType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastCompletedCellType.Name = "txtLastCompletedCellType"
        Me.txtLastCompletedCellType.Size = New System.Drawing.Size(263, 22)
        Me.txtLastCompletedCellType.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(44, 256)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 17)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Next Cell Type"
        '
        'txtNextCellType
        '
        Me.txtNextCellType.Location = New System.Drawing.Point(231, 256)
        Me.txtNextCellType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNextCellType.Name = "txtNextCellType"
        Me.txtNextCellType.Size = New System.Drawing.Size(263, 22)
        Me.txtNextCellType.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(43, 229)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 17)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Next Cell Name"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 148)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(169, 17)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Last Completed Cell Type"
        '
        'txtNextCellName
        '
        Me.txtNextCellName.Location = New System.Drawing.Point(231, 229)
        Me.txtNextCellName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNextCellName.Name = "txtNextCellName"
        Me.txtNextCellName.Size = New System.Drawing.Size(263, 22)
        Me.txtNextCellName.TabIndex = 9
        '
        'txtNextCellWillExecute
        '
        Me.txtNextCellWillExecute.Location = New System.Drawing.Point(231, 202)
        Me.txtNextCellWillExecute.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNextCellWillExecute.Name = "txtNextCellWillExecute"
        Me.txtNextCellWillExecute.Size = New System.Drawing.Size(263, 22)
        Me.txtNextCellWillExecute.TabIndex = 8
        '
        'txtLastCompletedCellName
        '
        Me.txtLastCompletedCellName.Location = New System.Drawing.Point(231, 121)
        Me.txtLastCompletedCellName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastCompletedCellName.Name = "txtLastCompletedCellName"
        Me.txtLastCompletedCellName.Size = New System.Drawing.Size(263, 22)
        Me.txtLastCompletedCellName.TabIndex = 7
        '
        'txtLastCompletedCellNumber
        '
        Me.txtLastCompletedCellNumber.Location = New System.Drawing.Point(231, 175)
        Me.txtLastCompletedCellNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastCompletedCellNumber.Name = "txtLastCompletedCellNumber"
        Me.txtLastCompletedCellNumber.Size = New System.Drawing.Size(263, 22)
        Me.txtLastCompletedCellNumber.TabIndex = 6
        '
        'txtCurrentLogicChartName
        '
        Me.txtCurrentLogicChartName.Location = New System.Drawing.Point(231, 12)
        Me.txtCurrentLogicChartName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCurrentLogicChartName.Name = "txtCurrentLogicChartName"
        Me.txtCurrentLogicChartName.Size = New System.Drawing.Size(263, 22)
        Me.txtCurrentLogicChartName.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 121)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(174, 17)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Last Completed Cell Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(57, 39)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(167, 17)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Current Logic Chart Desc"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(39, 175)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(145, 17)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Last Completed Cell #"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(57, 12)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(131, 17)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Current Logic Chart"
        '
        'tmrUpdateDebugObjects
        '
        Me.tmrUpdateDebugObjects.Enabled = True
        Me.tmrUpdateDebugObjects.Interval = 500
        '
        'pnlStack
        '
        Me.pnlStack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStack.Controls.Add(Me.txtScantime)
        Me.pnlStack.Controls.Add(Me.Label46)
        Me.pnlStack.Controls.Add(Me.txtStackSize)
        Me.pnlStack.Controls.Add(Me.Label5)
        Me.pnlStack.Controls.Add(Me.Label3)
        Me.pnlStack.Controls.Add(Me.Label4)
        Me.pnlStack.Controls.Add(Me.txtPopValue)
        Me.pnlStack.Controls.Add(Me.txtPopIndex)
        Me.pnlStack.Controls.Add(Me.txtPushValue)
        Me.pnlStack.Controls.Add(Me.txtPushIndex)
        Me.pnlStack.Location = New System.Drawing.Point(879, 821)
        Me.pnlStack.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStack.Name = "pnlStack"
        Me.pnlStack.Size = New System.Drawing.Size(1004, 37)
        Me.pnlStack.TabIndex = 125
        '
        'txtScantime
        '
        Me.txtScantime.Enabled = False
        Me.txtScantime.Location = New System.Drawing.Point(133, 6)
        Me.txtScantime.Margin = New System.Windows.Forms.Padding(4)
        Me.txtScantime.Name = "txtScantime"
        Me.txtScantime.Size = New System.Drawing.Size(47, 22)
        Me.txtScantime.TabIndex = 37
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(20, 9)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(107, 17)
        Me.Label46.TabIndex = 36
        Me.Label46.Text = "Scan Time (ms)"
        '
        'txtStackSize
        '
        Me.txtStackSize.Enabled = False
        Me.txtStackSize.Location = New System.Drawing.Point(315, 4)
        Me.txtStackSize.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStackSize.Name = "txtStackSize"
        Me.txtStackSize.Size = New System.Drawing.Size(52, 22)
        Me.txtStackSize.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(215, 9)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 17)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Stack Size"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(661, 229)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 17)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Value"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(663, 198)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Index"
        '
        'txtPopValue
        '
        Me.txtPopValue.Enabled = False
        Me.txtPopValue.Location = New System.Drawing.Point(719, 229)
        Me.txtPopValue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPopValue.Name = "txtPopValue"
        Me.txtPopValue.Size = New System.Drawing.Size(85, 22)
        Me.txtPopValue.TabIndex = 28
        '
        'txtPopIndex
        '
        Me.txtPopIndex.Enabled = False
        Me.txtPopIndex.Location = New System.Drawing.Point(715, 185)
        Me.txtPopIndex.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPopIndex.Name = "txtPopIndex"
        Me.txtPopIndex.Size = New System.Drawing.Size(89, 22)
        Me.txtPopIndex.TabIndex = 27
        '
        'txtPushValue
        '
        Me.txtPushValue.Location = New System.Drawing.Point(719, 114)
        Me.txtPushValue.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPushValue.Name = "txtPushValue"
        Me.txtPushValue.Size = New System.Drawing.Size(85, 22)
        Me.txtPushValue.TabIndex = 23
        '
        'txtPushIndex
        '
        Me.txtPushIndex.Location = New System.Drawing.Point(715, 70)
        Me.txtPushIndex.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPushIndex.Name = "txtPushIndex"
        Me.txtPushIndex.Size = New System.Drawing.Size(89, 22)
        Me.txtPushIndex.TabIndex = 22
        '
        'pnlOPCstatus
        '
        Me.pnlOPCstatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOPCstatus.Controls.Add(Me.cmdHideOPCArea)
        Me.pnlOPCstatus.Controls.Add(Me.cmdExpandOPCArea)
        Me.pnlOPCstatus.Controls.Add(Me.txtServerStatus)
        Me.pnlOPCstatus.Controls.Add(Me.Label31)
        Me.pnlOPCstatus.Controls.Add(Me.cmdOPCConnect)
        Me.pnlOPCstatus.Controls.Add(Me.Label16)
        Me.pnlOPCstatus.Controls.Add(Me.txtOPC_OPCNewValue_Timestamp)
        Me.pnlOPCstatus.Controls.Add(Me.cmdOPCClearErrorMessage)
        Me.pnlOPCstatus.Controls.Add(Me.txtOPCWriteLastErrorMessage)
        Me.pnlOPCstatus.Controls.Add(Me.Label2)
        Me.pnlOPCstatus.Controls.Add(Me.cmdOPCDisconnect)
        Me.pnlOPCstatus.Location = New System.Drawing.Point(16, 490)
        Me.pnlOPCstatus.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOPCstatus.Name = "pnlOPCstatus"
        Me.pnlOPCstatus.Size = New System.Drawing.Size(79, 175)
        Me.pnlOPCstatus.TabIndex = 127
        '
        'cmdHideOPCArea
        '
        Me.cmdHideOPCArea.Location = New System.Drawing.Point(4, 86)
        Me.cmdHideOPCArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHideOPCArea.Name = "cmdHideOPCArea"
        Me.cmdHideOPCArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdHideOPCArea.TabIndex = 13
        Me.cmdHideOPCArea.Text = "Hide OPC Info"
        Me.cmdHideOPCArea.UseVisualStyleBackColor = True
        '
        'cmdExpandOPCArea
        '
        Me.cmdExpandOPCArea.Location = New System.Drawing.Point(4, 0)
        Me.cmdExpandOPCArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpandOPCArea.Name = "cmdExpandOPCArea"
        Me.cmdExpandOPCArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdExpandOPCArea.TabIndex = 12
        Me.cmdExpandOPCArea.Text = "Expand OPC Info"
        Me.cmdExpandOPCArea.UseVisualStyleBackColor = True
        '
        'txtServerStatus
        '
        Me.txtServerStatus.Location = New System.Drawing.Point(364, 4)
        Me.txtServerStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtServerStatus.Name = "txtServerStatus"
        Me.txtServerStatus.Size = New System.Drawing.Size(423, 22)
        Me.txtServerStatus.TabIndex = 8
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(185, 12)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(139, 17)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "OPC Server 1 Status"
        '
        'cmdOPCConnect
        '
        Me.cmdOPCConnect.Location = New System.Drawing.Point(389, 127)
        Me.cmdOPCConnect.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOPCConnect.Name = "cmdOPCConnect"
        Me.cmdOPCConnect.Size = New System.Drawing.Size(147, 25)
        Me.cmdOPCConnect.TabIndex = 6
        Me.cmdOPCConnect.Text = "OPC Connect"
        Me.cmdOPCConnect.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(197, 103)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(222, 17)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Timestamp of last Incomming data"
        '
        'txtOPC_OPCNewValue_Timestamp
        '
        Me.txtOPC_OPCNewValue_Timestamp.Location = New System.Drawing.Point(463, 95)
        Me.txtOPC_OPCNewValue_Timestamp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOPC_OPCNewValue_Timestamp.Name = "txtOPC_OPCNewValue_Timestamp"
        Me.txtOPC_OPCNewValue_Timestamp.Size = New System.Drawing.Size(367, 22)
        Me.txtOPC_OPCNewValue_Timestamp.TabIndex = 4
        '
        'cmdOPCClearErrorMessage
        '
        Me.cmdOPCClearErrorMessage.Location = New System.Drawing.Point(439, 38)
        Me.cmdOPCClearErrorMessage.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOPCClearErrorMessage.Name = "cmdOPCClearErrorMessage"
        Me.cmdOPCClearErrorMessage.Size = New System.Drawing.Size(229, 25)
        Me.cmdOPCClearErrorMessage.TabIndex = 3
        Me.cmdOPCClearErrorMessage.Text = "Reset Last OPCWrite Error Message"
        Me.cmdOPCClearErrorMessage.UseVisualStyleBackColor = True
        '
        'txtOPCWriteLastErrorMessage
        '
        Me.txtOPCWriteLastErrorMessage.Location = New System.Drawing.Point(193, 70)
        Me.txtOPCWriteLastErrorMessage.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOPCWriteLastErrorMessage.Name = "txtOPCWriteLastErrorMessage"
        Me.txtOPCWriteLastErrorMessage.Size = New System.Drawing.Size(536, 22)
        Me.txtOPCWriteLastErrorMessage.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(193, 43)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(198, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Last OPCWrite Error Message"
        '
        'cmdOPCDisconnect
        '
        Me.cmdOPCDisconnect.Location = New System.Drawing.Point(201, 127)
        Me.cmdOPCDisconnect.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOPCDisconnect.Name = "cmdOPCDisconnect"
        Me.cmdOPCDisconnect.Size = New System.Drawing.Size(148, 26)
        Me.cmdOPCDisconnect.TabIndex = 0
        Me.cmdOPCDisconnect.Text = "OPC Disconnect"
        Me.cmdOPCDisconnect.UseVisualStyleBackColor = True
        '
        'pnlRemoteClients
        '
        Me.pnlRemoteClients.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRemoteClients.Controls.Add(Me.lstClientLastRefreshDecoded)
        Me.pnlRemoteClients.Controls.Add(Me.cmdDecodeOutgoingMsg)
        Me.pnlRemoteClients.Controls.Add(Me.cboClientMissedMsgs)
        Me.pnlRemoteClients.Controls.Add(Me.Label51)
        Me.pnlRemoteClients.Controls.Add(Me.txtLastClientErrorTimestamp)
        Me.pnlRemoteClients.Controls.Add(Me.txtLastClientError)
        Me.pnlRemoteClients.Controls.Add(Me.Label49)
        Me.pnlRemoteClients.Controls.Add(Me.Label48)
        Me.pnlRemoteClients.Controls.Add(Me.Label14)
        Me.pnlRemoteClients.Controls.Add(Me.cmdRefreshAllQues)
        Me.pnlRemoteClients.Controls.Add(Me.cboOutgoingMsgQue)
        Me.pnlRemoteClients.Controls.Add(Me.cboIncommingMsgQue)
        Me.pnlRemoteClients.Controls.Add(Me.lblLastMessageID)
        Me.pnlRemoteClients.Controls.Add(Me.Label50)
        Me.pnlRemoteClients.Controls.Add(Me.cmdHideClientInfo)
        Me.pnlRemoteClients.Controls.Add(Me.cmdExpandClient)
        Me.pnlRemoteClients.Controls.Add(Me.txtTimestampOfLastOutgoingData)
        Me.pnlRemoteClients.Controls.Add(Me.txtLastOutgoingData)
        Me.pnlRemoteClients.Controls.Add(Me.txtTimestampOfLastIncommingData)
        Me.pnlRemoteClients.Controls.Add(Me.txtLastIncomingData)
        Me.pnlRemoteClients.Controls.Add(Me.Label13)
        Me.pnlRemoteClients.Controls.Add(Me.Label11)
        Me.pnlRemoteClients.Controls.Add(Me.txtNumberOfActiveClientConnections)
        Me.pnlRemoteClients.Controls.Add(Me.Label8)
        Me.pnlRemoteClients.Location = New System.Drawing.Point(16, 489)
        Me.pnlRemoteClients.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlRemoteClients.Name = "pnlRemoteClients"
        Me.pnlRemoteClients.Size = New System.Drawing.Size(849, 365)
        Me.pnlRemoteClients.TabIndex = 128
        '
        'lstClientLastRefreshDecoded
        '
        Me.lstClientLastRefreshDecoded.FormattingEnabled = True
        Me.lstClientLastRefreshDecoded.HorizontalScrollbar = True
        Me.lstClientLastRefreshDecoded.ItemHeight = 16
        Me.lstClientLastRefreshDecoded.Location = New System.Drawing.Point(60, 262)
        Me.lstClientLastRefreshDecoded.Margin = New System.Windows.Forms.Padding(4)
        Me.lstClientLastRefreshDecoded.Name = "lstClientLastRefreshDecoded"
        Me.lstClientLastRefreshDecoded.Size = New System.Drawing.Size(727, 84)
        Me.lstClientLastRefreshDecoded.TabIndex = 32
        '
        'cmdDecodeOutgoingMsg
        '
        Me.cmdDecodeOutgoingMsg.Location = New System.Drawing.Point(761, 162)
        Me.cmdDecodeOutgoingMsg.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDecodeOutgoingMsg.Name = "cmdDecodeOutgoingMsg"
        Me.cmdDecodeOutgoingMsg.Size = New System.Drawing.Size(72, 28)
        Me.cmdDecodeOutgoingMsg.TabIndex = 31
        Me.cmdDecodeOutgoingMsg.Text = "Decode"
        Me.cmdDecodeOutgoingMsg.UseVisualStyleBackColor = True
        '
        'cboClientMissedMsgs
        '
        Me.cboClientMissedMsgs.FormattingEnabled = True
        Me.cboClientMissedMsgs.Location = New System.Drawing.Point(229, 197)
        Me.cboClientMissedMsgs.Margin = New System.Windows.Forms.Padding(4)
        Me.cboClientMissedMsgs.Name = "cboClientMissedMsgs"
        Me.cboClientMissedMsgs.Size = New System.Drawing.Size(521, 24)
        Me.cboClientMissedMsgs.TabIndex = 30
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(85, 198)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(128, 17)
        Me.Label51.TabIndex = 29
        Me.Label51.Text = "Client Missed Msgs"
        '
        'txtLastClientErrorTimestamp
        '
        Me.txtLastClientErrorTimestamp.Location = New System.Drawing.Point(676, 68)
        Me.txtLastClientErrorTimestamp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastClientErrorTimestamp.Name = "txtLastClientErrorTimestamp"
        Me.txtLastClientErrorTimestamp.Size = New System.Drawing.Size(164, 22)
        Me.txtLastClientErrorTimestamp.TabIndex = 28
        '
        'txtLastClientError
        '
        Me.txtLastClientError.Location = New System.Drawing.Point(227, 68)
        Me.txtLastClientError.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastClientError.Name = "txtLastClientError"
        Me.txtLastClientError.Size = New System.Drawing.Size(428, 22)
        Me.txtLastClientError.TabIndex = 27
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(87, 70)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(110, 17)
        Me.Label49.TabIndex = 26
        Me.Label49.Text = "Last Client Error"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(85, 167)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(127, 17)
        Me.Label48.TabIndex = 25
        Me.Label48.Text = "Outgoing Msg Que"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(85, 139)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(125, 17)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Incoming Msg Que"
        '
        'cmdRefreshAllQues
        '
        Me.cmdRefreshAllQues.Location = New System.Drawing.Point(360, 230)
        Me.cmdRefreshAllQues.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRefreshAllQues.Name = "cmdRefreshAllQues"
        Me.cmdRefreshAllQues.Size = New System.Drawing.Size(152, 28)
        Me.cmdRefreshAllQues.TabIndex = 23
        Me.cmdRefreshAllQues.Text = "Refresh All Ques"
        Me.cmdRefreshAllQues.UseVisualStyleBackColor = True
        '
        'cboOutgoingMsgQue
        '
        Me.cboOutgoingMsgQue.FormattingEnabled = True
        Me.cboOutgoingMsgQue.Location = New System.Drawing.Point(231, 164)
        Me.cboOutgoingMsgQue.Margin = New System.Windows.Forms.Padding(4)
        Me.cboOutgoingMsgQue.Name = "cboOutgoingMsgQue"
        Me.cboOutgoingMsgQue.Size = New System.Drawing.Size(521, 24)
        Me.cboOutgoingMsgQue.TabIndex = 22
        '
        'cboIncommingMsgQue
        '
        Me.cboIncommingMsgQue.FormattingEnabled = True
        Me.cboIncommingMsgQue.Location = New System.Drawing.Point(231, 133)
        Me.cboIncommingMsgQue.Margin = New System.Windows.Forms.Padding(4)
        Me.cboIncommingMsgQue.Name = "cboIncommingMsgQue"
        Me.cboIncommingMsgQue.Size = New System.Drawing.Size(521, 24)
        Me.cboIncommingMsgQue.TabIndex = 21
        '
        'lblLastMessageID
        '
        Me.lblLastMessageID.AutoSize = True
        Me.lblLastMessageID.Location = New System.Drawing.Point(196, 101)
        Me.lblLastMessageID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLastMessageID.Name = "lblLastMessageID"
        Me.lblLastMessageID.Size = New System.Drawing.Size(44, 17)
        Me.lblLastMessageID.TabIndex = 20
        Me.lblLastMessageID.Text = "XXXX"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(81, 102)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(106, 17)
        Me.Label50.TabIndex = 19
        Me.Label50.Text = "Last Transmit #"
        '
        'cmdHideClientInfo
        '
        Me.cmdHideClientInfo.Location = New System.Drawing.Point(4, 86)
        Me.cmdHideClientInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHideClientInfo.Name = "cmdHideClientInfo"
        Me.cmdHideClientInfo.Size = New System.Drawing.Size(71, 76)
        Me.cmdHideClientInfo.TabIndex = 11
        Me.cmdHideClientInfo.Text = "Hide Client Info" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdHideClientInfo.UseVisualStyleBackColor = True
        '
        'cmdExpandClient
        '
        Me.cmdExpandClient.Location = New System.Drawing.Point(4, 0)
        Me.cmdExpandClient.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpandClient.Name = "cmdExpandClient"
        Me.cmdExpandClient.Size = New System.Drawing.Size(71, 76)
        Me.cmdExpandClient.TabIndex = 10
        Me.cmdExpandClient.Text = "Expand Client Info" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdExpandClient.UseVisualStyleBackColor = True
        '
        'txtTimestampOfLastOutgoingData
        '
        Me.txtTimestampOfLastOutgoingData.Location = New System.Drawing.Point(676, 5)
        Me.txtTimestampOfLastOutgoingData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTimestampOfLastOutgoingData.Name = "txtTimestampOfLastOutgoingData"
        Me.txtTimestampOfLastOutgoingData.Size = New System.Drawing.Size(164, 22)
        Me.txtTimestampOfLastOutgoingData.TabIndex = 9
        '
        'txtLastOutgoingData
        '
        Me.txtLastOutgoingData.Location = New System.Drawing.Point(227, 5)
        Me.txtLastOutgoingData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastOutgoingData.Name = "txtLastOutgoingData"
        Me.txtLastOutgoingData.Size = New System.Drawing.Size(428, 22)
        Me.txtLastOutgoingData.TabIndex = 8
        '
        'txtTimestampOfLastIncommingData
        '
        Me.txtTimestampOfLastIncommingData.Location = New System.Drawing.Point(676, 37)
        Me.txtTimestampOfLastIncommingData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTimestampOfLastIncommingData.Name = "txtTimestampOfLastIncommingData"
        Me.txtTimestampOfLastIncommingData.Size = New System.Drawing.Size(164, 22)
        Me.txtTimestampOfLastIncommingData.TabIndex = 7
        '
        'txtLastIncomingData
        '
        Me.txtLastIncomingData.Location = New System.Drawing.Point(227, 36)
        Me.txtLastIncomingData.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastIncomingData.Name = "txtLastIncomingData"
        Me.txtLastIncomingData.Size = New System.Drawing.Size(428, 22)
        Me.txtLastIncomingData.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(87, 10)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 17)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Last Outgoing Data"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(87, 38)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 17)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Last Incoming Msg"
        '
        'txtNumberOfActiveClientConnections
        '
        Me.txtNumberOfActiveClientConnections.Location = New System.Drawing.Point(455, 101)
        Me.txtNumberOfActiveClientConnections.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumberOfActiveClientConnections.Name = "txtNumberOfActiveClientConnections"
        Me.txtNumberOfActiveClientConnections.Size = New System.Drawing.Size(56, 22)
        Me.txtNumberOfActiveClientConnections.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(320, 105)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Number of Clients"
        '
        'pnlDatabase
        '
        Me.pnlDatabase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDatabase.Controls.Add(Me.lblDatabaseDisconnectedSince)
        Me.pnlDatabase.Controls.Add(Me.Label42)
        Me.pnlDatabase.Controls.Add(Me.lblDatabaseLastConnectionAttempt)
        Me.pnlDatabase.Controls.Add(Me.lblDatabaseConnectedSince)
        Me.pnlDatabase.Controls.Add(Me.lblDatabaseConnectionState)
        Me.pnlDatabase.Controls.Add(Me.Label40)
        Me.pnlDatabase.Controls.Add(Me.Label39)
        Me.pnlDatabase.Controls.Add(Me.Label38)
        Me.pnlDatabase.Controls.Add(Me.Label37)
        Me.pnlDatabase.Controls.Add(Me.cboDatabaseConnections)
        Me.pnlDatabase.Controls.Add(Me.cmdHideDBBrowserDatabase)
        Me.pnlDatabase.Controls.Add(Me.cmdExpandDBBrowserDatabase)
        Me.pnlDatabase.Location = New System.Drawing.Point(101, 490)
        Me.pnlDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDatabase.Name = "pnlDatabase"
        Me.pnlDatabase.Size = New System.Drawing.Size(709, 175)
        Me.pnlDatabase.TabIndex = 130
        '
        'lblDatabaseDisconnectedSince
        '
        Me.lblDatabaseDisconnectedSince.AutoSize = True
        Me.lblDatabaseDisconnectedSince.Location = New System.Drawing.Point(335, 123)
        Me.lblDatabaseDisconnectedSince.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDatabaseDisconnectedSince.Name = "lblDatabaseDisconnectedSince"
        Me.lblDatabaseDisconnectedSince.Size = New System.Drawing.Size(129, 17)
        Me.lblDatabaseDisconnectedSince.TabIndex = 24
        Me.lblDatabaseDisconnectedSince.Text = "DisconnectedSince"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(83, 121)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(133, 17)
        Me.Label42.TabIndex = 23
        Me.Label42.Text = "Disconnected Since"
        '
        'lblDatabaseLastConnectionAttempt
        '
        Me.lblDatabaseLastConnectionAttempt.AutoSize = True
        Me.lblDatabaseLastConnectionAttempt.Location = New System.Drawing.Point(335, 150)
        Me.lblDatabaseLastConnectionAttempt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDatabaseLastConnectionAttempt.Name = "lblDatabaseLastConnectionAttempt"
        Me.lblDatabaseLastConnectionAttempt.Size = New System.Drawing.Size(59, 17)
        Me.lblDatabaseLastConnectionAttempt.TabIndex = 22
        Me.lblDatabaseLastConnectionAttempt.Text = "Label41"
        '
        'lblDatabaseConnectedSince
        '
        Me.lblDatabaseConnectedSince.AutoSize = True
        Me.lblDatabaseConnectedSince.Location = New System.Drawing.Point(332, 97)
        Me.lblDatabaseConnectedSince.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDatabaseConnectedSince.Name = "lblDatabaseConnectedSince"
        Me.lblDatabaseConnectedSince.Size = New System.Drawing.Size(111, 17)
        Me.lblDatabaseConnectedSince.TabIndex = 21
        Me.lblDatabaseConnectedSince.Text = "ConnectedSince"
        '
        'lblDatabaseConnectionState
        '
        Me.lblDatabaseConnectionState.AutoSize = True
        Me.lblDatabaseConnectionState.Location = New System.Drawing.Point(335, 70)
        Me.lblDatabaseConnectionState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDatabaseConnectionState.Name = "lblDatabaseConnectionState"
        Me.lblDatabaseConnectionState.Size = New System.Drawing.Size(66, 17)
        Me.lblDatabaseConnectionState.TabIndex = 20
        Me.lblDatabaseConnectionState.Text = "ConState"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(83, 148)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(171, 17)
        Me.Label40.TabIndex = 19
        Me.Label40.Text = "Last  Reconnenct Attempt"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(83, 94)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(115, 17)
        Me.Label39.TabIndex = 18
        Me.Label39.Text = "Connected Since"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(83, 66)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(112, 17)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "ConnectionState"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(99, 7)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(151, 17)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "Database Connections"
        '
        'cboDatabaseConnections
        '
        Me.cboDatabaseConnections.FormattingEnabled = True
        Me.cboDatabaseConnections.Location = New System.Drawing.Point(103, 30)
        Me.cboDatabaseConnections.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDatabaseConnections.Name = "cboDatabaseConnections"
        Me.cboDatabaseConnections.Size = New System.Drawing.Size(160, 24)
        Me.cboDatabaseConnections.TabIndex = 14
        '
        'cmdHideDBBrowserDatabase
        '
        Me.cmdHideDBBrowserDatabase.Location = New System.Drawing.Point(4, 89)
        Me.cmdHideDBBrowserDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHideDBBrowserDatabase.Name = "cmdHideDBBrowserDatabase"
        Me.cmdHideDBBrowserDatabase.Size = New System.Drawing.Size(71, 76)
        Me.cmdHideDBBrowserDatabase.TabIndex = 13
        Me.cmdHideDBBrowserDatabase.Text = "Hide DBBR DB Info"
        Me.cmdHideDBBrowserDatabase.UseVisualStyleBackColor = True
        '
        'cmdExpandDBBrowserDatabase
        '
        Me.cmdExpandDBBrowserDatabase.Location = New System.Drawing.Point(4, 2)
        Me.cmdExpandDBBrowserDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpandDBBrowserDatabase.Name = "cmdExpandDBBrowserDatabase"
        Me.cmdExpandDBBrowserDatabase.Size = New System.Drawing.Size(71, 76)
        Me.cmdExpandDBBrowserDatabase.TabIndex = 12
        Me.cmdExpandDBBrowserDatabase.Text = "Expand DBBR DB Info"
        Me.cmdExpandDBBrowserDatabase.UseVisualStyleBackColor = True
        '
        'cmdOpenFormLogicDebug
        '
        Me.cmdOpenFormLogicDebug.Location = New System.Drawing.Point(457, 864)
        Me.cmdOpenFormLogicDebug.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOpenFormLogicDebug.Name = "cmdOpenFormLogicDebug"
        Me.cmdOpenFormLogicDebug.Size = New System.Drawing.Size(220, 39)
        Me.cmdOpenFormLogicDebug.TabIndex = 131
        Me.cmdOpenFormLogicDebug.Text = "Setup Detailed Logic Logging"
        Me.cmdOpenFormLogicDebug.UseVisualStyleBackColor = True
        '
        'cmdOpenFormLiveMonitor
        '
        Me.cmdOpenFormLiveMonitor.Location = New System.Drawing.Point(694, 866)
        Me.cmdOpenFormLiveMonitor.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOpenFormLiveMonitor.Name = "cmdOpenFormLiveMonitor"
        Me.cmdOpenFormLiveMonitor.Size = New System.Drawing.Size(155, 39)
        Me.cmdOpenFormLiveMonitor.TabIndex = 132
        Me.cmdOpenFormLiveMonitor.Text = "Live Monitor"
        Me.cmdOpenFormLiveMonitor.UseVisualStyleBackColor = True
        '
        'pnlButtons
        '
        Me.pnlButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlButtons.Controls.Add(Me.pnlIO)
        Me.pnlButtons.Controls.Add(Me.cmdHideDisablesArea)
        Me.pnlButtons.Controls.Add(Me.cmdExpandDisablesArea)
        Me.pnlButtons.Controls.Add(Me.cmdHideSingleStepArea)
        Me.pnlButtons.Controls.Add(Me.cmdExpandSingleStepArea)
        Me.pnlButtons.Location = New System.Drawing.Point(16, 5)
        Me.pnlButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(161, 475)
        Me.pnlButtons.TabIndex = 133
        '
        'cmdHideDisablesArea
        '
        Me.cmdHideDisablesArea.Location = New System.Drawing.Point(87, 91)
        Me.cmdHideDisablesArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHideDisablesArea.Name = "cmdHideDisablesArea"
        Me.cmdHideDisablesArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdHideDisablesArea.TabIndex = 17
        Me.cmdHideDisablesArea.Text = "Hide Disable States"
        Me.cmdHideDisablesArea.UseVisualStyleBackColor = True
        '
        'cmdExpandDisablesArea
        '
        Me.cmdExpandDisablesArea.Location = New System.Drawing.Point(87, 5)
        Me.cmdExpandDisablesArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpandDisablesArea.Name = "cmdExpandDisablesArea"
        Me.cmdExpandDisablesArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdExpandDisablesArea.TabIndex = 16
        Me.cmdExpandDisablesArea.Text = "Expand Disable States"
        Me.cmdExpandDisablesArea.UseVisualStyleBackColor = True
        '
        'cmdHideSingleStepArea
        '
        Me.cmdHideSingleStepArea.Location = New System.Drawing.Point(9, 91)
        Me.cmdHideSingleStepArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHideSingleStepArea.Name = "cmdHideSingleStepArea"
        Me.cmdHideSingleStepArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdHideSingleStepArea.TabIndex = 15
        Me.cmdHideSingleStepArea.Text = "Hide Single Step"
        Me.cmdHideSingleStepArea.UseVisualStyleBackColor = True
        '
        'cmdExpandSingleStepArea
        '
        Me.cmdExpandSingleStepArea.Location = New System.Drawing.Point(9, 5)
        Me.cmdExpandSingleStepArea.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpandSingleStepArea.Name = "cmdExpandSingleStepArea"
        Me.cmdExpandSingleStepArea.Size = New System.Drawing.Size(71, 76)
        Me.cmdExpandSingleStepArea.TabIndex = 14
        Me.cmdExpandSingleStepArea.Text = "Expand Single Step"
        Me.cmdExpandSingleStepArea.UseVisualStyleBackColor = True
        '
        'pnlDisables
        '
        Me.pnlDisables.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDisables.Controls.Add(Me.txtStartThreadIndex)
        Me.pnlDisables.Controls.Add(Me.cmdStartThread)
        Me.pnlDisables.Controls.Add(Me.lstDeviceSocketThreadState)
        Me.pnlDisables.Controls.Add(Me.Label45)
        Me.pnlDisables.Controls.Add(Me.lstDisables_AllDevices)
        Me.pnlDisables.Controls.Add(Me.Label44)
        Me.pnlDisables.Controls.Add(Me.cmdDisables_DisableDevice)
        Me.pnlDisables.Controls.Add(Me.cmdDisables_EnableDevice)
        Me.pnlDisables.Controls.Add(Me.lstDisables_DisabledDevices)
        Me.pnlDisables.Controls.Add(Me.cmdUpdateListOfDisabledDevices)
        Me.pnlDisables.Location = New System.Drawing.Point(191, 5)
        Me.pnlDisables.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDisables.Name = "pnlDisables"
        Me.pnlDisables.Size = New System.Drawing.Size(546, 444)
        Me.pnlDisables.TabIndex = 134
        Me.pnlDisables.Visible = False
        '
        'txtStartThreadIndex
        '
        Me.txtStartThreadIndex.Location = New System.Drawing.Point(408, 175)
        Me.txtStartThreadIndex.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStartThreadIndex.Name = "txtStartThreadIndex"
        Me.txtStartThreadIndex.Size = New System.Drawing.Size(84, 22)
        Me.txtStartThreadIndex.TabIndex = 9
        '
        'cmdStartThread
        '
        Me.cmdStartThread.Location = New System.Drawing.Point(187, 170)
        Me.cmdStartThread.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStartThread.Name = "cmdStartThread"
        Me.cmdStartThread.Size = New System.Drawing.Size(188, 39)
        Me.cmdStartThread.TabIndex = 8
        Me.cmdStartThread.Text = "Start Thread"
        Me.cmdStartThread.UseVisualStyleBackColor = True
        '
        'lstDeviceSocketThreadState
        '
        Me.lstDeviceSocketThreadState.FormattingEnabled = True
        Me.lstDeviceSocketThreadState.ItemHeight = 16
        Me.lstDeviceSocketThreadState.Location = New System.Drawing.Point(16, 352)
        Me.lstDeviceSocketThreadState.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDeviceSocketThreadState.Name = "lstDeviceSocketThreadState"
        Me.lstDeviceSocketThreadState.Size = New System.Drawing.Size(477, 68)
        Me.lstDeviceSocketThreadState.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(11, 309)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(140, 17)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Threads For Sockets"
        '
        'lstDisables_AllDevices
        '
        Me.lstDisables_AllDevices.FormattingEnabled = True
        Me.lstDisables_AllDevices.ItemHeight = 16
        Me.lstDisables_AllDevices.Location = New System.Drawing.Point(308, 228)
        Me.lstDisables_AllDevices.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDisables_AllDevices.Name = "lstDisables_AllDevices"
        Me.lstDisables_AllDevices.ScrollAlwaysVisible = True
        Me.lstDisables_AllDevices.Size = New System.Drawing.Size(215, 36)
        Me.lstDisables_AllDevices.TabIndex = 5
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(68, 228)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(118, 17)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "List of all Devices"
        '
        'cmdDisables_DisableDevice
        '
        Me.cmdDisables_DisableDevice.Location = New System.Drawing.Point(168, 273)
        Me.cmdDisables_DisableDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDisables_DisableDevice.Name = "cmdDisables_DisableDevice"
        Me.cmdDisables_DisableDevice.Size = New System.Drawing.Size(216, 44)
        Me.cmdDisables_DisableDevice.TabIndex = 3
        Me.cmdDisables_DisableDevice.Text = "Disable Device"
        Me.cmdDisables_DisableDevice.UseVisualStyleBackColor = True
        '
        'cmdDisables_EnableDevice
        '
        Me.cmdDisables_EnableDevice.Location = New System.Drawing.Point(181, 106)
        Me.cmdDisables_EnableDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDisables_EnableDevice.Name = "cmdDisables_EnableDevice"
        Me.cmdDisables_EnableDevice.Size = New System.Drawing.Size(181, 49)
        Me.cmdDisables_EnableDevice.TabIndex = 2
        Me.cmdDisables_EnableDevice.Text = "Enable Device"
        Me.cmdDisables_EnableDevice.UseVisualStyleBackColor = True
        '
        'lstDisables_DisabledDevices
        '
        Me.lstDisables_DisabledDevices.FormattingEnabled = True
        Me.lstDisables_DisabledDevices.ItemHeight = 16
        Me.lstDisables_DisabledDevices.Location = New System.Drawing.Point(295, 44)
        Me.lstDisables_DisabledDevices.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDisables_DisabledDevices.Name = "lstDisables_DisabledDevices"
        Me.lstDisables_DisabledDevices.ScrollAlwaysVisible = True
        Me.lstDisables_DisabledDevices.Size = New System.Drawing.Size(215, 36)
        Me.lstDisables_DisabledDevices.TabIndex = 1
        '
        'cmdUpdateListOfDisabledDevices
        '
        Me.cmdUpdateListOfDisabledDevices.Location = New System.Drawing.Point(56, 37)
        Me.cmdUpdateListOfDisabledDevices.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUpdateListOfDisabledDevices.Name = "cmdUpdateListOfDisabledDevices"
        Me.cmdUpdateListOfDisabledDevices.Size = New System.Drawing.Size(191, 46)
        Me.cmdUpdateListOfDisabledDevices.TabIndex = 0
        Me.cmdUpdateListOfDisabledDevices.Text = "Update List Of Disabled Devices"
        Me.cmdUpdateListOfDisabledDevices.UseVisualStyleBackColor = True
        '
        'cmdCoreDump
        '
        Me.cmdCoreDump.Image = CType(resources.GetObject("cmdCoreDump.Image"), System.Drawing.Image)
        Me.cmdCoreDump.Location = New System.Drawing.Point(880, 870)
        Me.cmdCoreDump.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCoreDump.Name = "cmdCoreDump"
        Me.cmdCoreDump.Size = New System.Drawing.Size(121, 33)
        Me.cmdCoreDump.TabIndex = 135
        Me.cmdCoreDump.UseVisualStyleBackColor = True
        '
        'btnShowPLCComm
        '
        Me.btnShowPLCComm.Location = New System.Drawing.Point(234, 864)
        Me.btnShowPLCComm.Name = "btnShowPLCComm"
        Me.btnShowPLCComm.Size = New System.Drawing.Size(205, 41)
        Me.btnShowPLCComm.TabIndex = 136
        Me.btnShowPLCComm.Text = "Display PLC Communication"
        Me.btnShowPLCComm.UseVisualStyleBackColor = True
        '
        'frmDebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1924, 912)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnShowPLCComm)
        Me.Controls.Add(Me.cmdCoreDump)
        Me.Controls.Add(Me.pnlDisables)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.cmdOpenFormLiveMonitor)
        Me.Controls.Add(Me.cmdOpenFormLogicDebug)
        Me.Controls.Add(Me.pnlRemoteClients)
        Me.Controls.Add(Me.pnlOPCstatus)
        Me.Controls.Add(Me.pnlStack)
        Me.Controls.Add(Me.pnlSingleStep)
        Me.Controls.Add(Me.pnlVariables)
        Me.Controls.Add(Me.pnlLogging)
        Me.Controls.Add(Me.cmdExitfrmDebug)
        Me.Controls.Add(Me.pnlDatabase)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDebug"
        Me.Text = "PlantWatch Debug"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlVariables.ResumeLayout(False)
        Me.pnlVariables.PerformLayout()
        Me.pnlIO.ResumeLayout(False)
        Me.pnlIO.PerformLayout()
        Me.pnlLogging.ResumeLayout(False)
        Me.pnlLogging.PerformLayout()
        Me.pnlSingleStep.ResumeLayout(False)
        Me.pnlSingleStep.PerformLayout()
        Me.pnlStack.ResumeLayout(False)
        Me.pnlStack.PerformLayout()
        Me.pnlOPCstatus.ResumeLayout(False)
        Me.pnlOPCstatus.PerformLayout()
        Me.pnlRemoteClients.ResumeLayout(False)
        Me.pnlRemoteClients.PerformLayout()
        Me.pnlDatabase.ResumeLayout(False)
        Me.pnlDatabase.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlDisables.ResumeLayout(False)
        Me.pnlDisables.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
