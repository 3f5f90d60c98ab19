''' <summary>
''' The runtime's main window. The modules write to its default instance (frmMain.xxx). It starts the
''' system on Load, runs MainLoop on its main-loop timer, owns the timers that the modules enable and
''' holds the system buttons (password frame, debug, logic debug, login, numpad, flash message, side
''' panel). The operator screens are built in frmMainScreens.vb.
''' </summary>
Public Class frmMain

    Private Const SysLogLines As Integer = 100

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ReadInServerIPandPort()
        Call ReadInConfig()
        Call InitializeAll()
        Call ShowScreen()
        bolSystemIsInitialized = True
        System_Current_ScanCompletionDateTime = Date.Now
        tmrMainLoop.Enabled = True
    End Sub

    ''' <summary>
    ''' Under Mono the window stacking can leave frameScreen over the system buttons once the
    ''' windows are made: restack the form's own controls over it, in their designer order.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        For Each c As Control In Controls.Cast(Of Control)().Reverse().ToArray()
            If c IsNot frameScreen Then c.BringToFront()
        Next
    End Sub

    Private Sub tmrMainLoop_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMainLoop.Tick
        Call MainLoop()
        Call RefreshScreenObjects()

        System_Prior_ScanCompletionDateTime = System_Current_ScanCompletionDateTime
        System_Current_ScanCompletionDateTime = Date.Now
        System_Scantime = System_Current_ScanCompletionDateTime - System_Prior_ScanCompletionDateTime
        System_Scantime_Result = System_Scantime.TotalMilliseconds.ToString("0") & " ms"
    End Sub

    ''' <summary>
    ''' Called by LogRecord with each message it flashes: keeps the newest messages on top of the
    ''' list in the side panel.
    ''' </summary>
    Public Sub LogSysLog(ByVal Message As String)
        lstSysLog.Items.Insert(0, Message)
        If lstSysLog.Items.Count > SysLogLines Then lstSysLog.Items.RemoveAt(SysLogLines)
    End Sub

    ''' <summary>
    ''' The value entered on the numpad for input InputIndex of the current screen is entered into
    ''' that input (and so its variable). Index 0 is the numpad's Cancel.
    ''' </summary>
    Public Sub ProcessUserInput(ByVal InputIndex As Integer, ByVal InputValue As String)
        If InputIndex = 0 Then Exit Sub
        Call SetScreenInputValue(InputIndex, InputValue)
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Password frame: shutdown and debug ask for the password of pwClodbuster.txt
    '-------------------------------------------------------------------------------------------
    Private Sub cmdShutdownRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShutdownRequest.Click, cmdMenuShutdown.Click
        Call ShowPasswordRequest("Shutdown")
    End Sub

    Private Sub cmdDebugRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDebugRequest.Click, cmdMenuDebug.Click
        Call ShowPasswordRequest("Debug")
    End Sub

    Private Sub ShowPasswordRequest(ByVal Request As String)
        strPasswordRequest = Request
        txtPassword.Text = ""
        frameProcessPWRequest.Text = Request & " - Password Required"
        frameProcessPWRequest.Visible = True
        frameProcessPWRequest.BringToFront()
        txtPassword.Focus()
    End Sub

    Private Sub cmdProcessPWRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcessPWRequest.Click
        frameProcessPWRequest.Visible = False
        If txtPassword.Text <> strPassword Then
            Call LogRecord("Error", "frmMain-cmdProcessPWRequest", "Incorrect password for " & strPasswordRequest)
        ElseIf strPasswordRequest = "Shutdown" Then
            Call LogRecord("System", "frmMain-cmdProcessPWRequest", "Shutdown requested by the operator")
            Call ShutDownPW()
        ElseIf strPasswordRequest = "Debug" Then
            frmDebug.Show()
            frmDebug.BringToFront()
        End If
        txtPassword.Text = ""
        strPasswordRequest = ""
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then cmdProcessPWRequest.PerformClick()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frameProcessPWRequest.Visible = False
        txtPassword.Text = ""
        strPasswordRequest = ""
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Other system buttons
    '-------------------------------------------------------------------------------------------
    Private Sub cmdLogicDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogicDebug.Click
        frmLogicDebug.Show()
        frmLogicDebug.BringToFront()
    End Sub

    Private Sub cmdOpenLoginScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenLoginScreen.Click, cmdMenuLogin.Click
        Dim frmNew As New frmLogin
        frmNew.SetFormDuration_Long()
        frmNew.LoadData("", "")
        frmNew.Show()
    End Sub

    Private Sub cmdEnableNumpad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnableNumpad.Click
        bolNumpad_Enabled = Not bolNumpad_Enabled
        If bolNumpad_Enabled Then cmdEnableNumpad.Text = "Numpad On" Else cmdEnableNumpad.Text = "Numpad Off"
    End Sub

    Private Sub cmdClearlblFlashMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearlblFlashMessage.Click, cmdMenuClearMessage.Click
        lblFlashMessage.Text = ""
        lstSysLog.Items.Clear()
    End Sub

    ''' <summary>Collapses the side panel to its tab, or expands it again (140 pixels, as InitializeAll does).</summary>
    Private Sub lblExpandCollapseSySTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExpandCollapseSySTab.Click
        Dim intShift As Integer
        bCollapseMenu = Not bCollapseMenu
        If bCollapseMenu Then intShift = 140 Else intShift = -140
        CtrlPanel.SetBounds(CtrlPanel.Left + intShift, CtrlPanel.Top, CtrlPanel.Width - intShift, CtrlPanel.Height)
        If bCollapseMenu Then lblExpandCollapseSySTab.Text = "<<" Else lblExpandCollapseSySTab.Text = ">>"
    End Sub

    '-------------------------------------------------------------------------------------------
    ' Timers the modules enable
    '-------------------------------------------------------------------------------------------
    Private Sub tmrComPortReceiveDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrComPortReceiveDelay.Tick
        Dim i As Integer
        tmrComPortReceiveDelay.Enabled = False
        Call COMPort_ReadInValues()
        For i = 1 To intCurrentNumberOfComPorts
            bolDevice_COMPort_DataPresent(i) = False
        Next i
    End Sub

    ''' <summary>Each poll either sends the next buffered output write or reads the inputs of all slots of rack 1 (32 registers a slot).</summary>
    Private Sub tmrModbusTCPPollRate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrModbusTCPPollRate.Tick
        tmrModbusTCPPollRate.Enabled = False
        If MbusNeedToWrite And tcpModbusClient_WriteBufferCurrentCount >= 1 Then
            Call Modbus_WriteOutputValueFromBuffer()
        Else
            Call Modbus_Read(0, intCurrentNumberOfSlots * 32)
        End If
    End Sub

    Private Sub tmrModbusTCPTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrModbusTCPTimeout.Tick
        tmrModbusTCPTimeout.Enabled = False
        Call LogRecord("Error", "frmMain-tmrModbusTCPTimeout", "No reply from IO rack " & strIORackNumber(1) & " within " & tmrModbusTCPTimeout.Interval.ToString & " ms")
        tmrModbusTCPPollRate.Enabled = True
    End Sub

    Private Sub tmrDBBrowserDatabaseConnectionTest_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDBBrowserDatabaseConnectionTest.Tick
        Call DBBrowseDatabase_ConnectionTest()
    End Sub

    Private Sub tmrClientInitialSend_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClientInitialSend.Tick
        tmrClientInitialSend.Enabled = False
        Call Client_RefreshData_SendAllForInitialConnection(Client_CurrentNumberOfClients)
        tmrClientRefreshData.Enabled = True
    End Sub

    Private Sub tmrClientRefreshData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClientRefreshData.Tick
        If strRemoteClientEnabled = "yes" Then Call Client_RefreshData()
    End Sub

    ''' <summary>ReInitSockets waits until this timer has fired once.</summary>
    Private Sub tmrSocketReInit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSocketReInit.Tick
        tmrSocketReInit.Enabled = False
    End Sub

    Private Sub tmrShutDownDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrShutDownDelay.Tick
        tmrShutDownDelay.Enabled = False
        Call ShutDownPW()
    End Sub

    ''' <summary>Runs each minute while a user with a timeout is logged in; logs the user out when the minutes run out.</summary>
    Private Sub tmrAutoLogout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoLogout.Tick
        If Not GraphicsSecurity_UserLoggedIn Or Not GraphicsSecurity_TimeoutEnabled Then
            tmrAutoLogout.Enabled = False
            Exit Sub
        End If
        GraphicsSecurity_TimeoutMinutesRemaining = GraphicsSecurity_TimeoutMinutesRemaining - 1
        If GraphicsSecurity_TimeoutMinutesRemaining <= 0 Then
            Call LogRecord("System", "frmMain-tmrAutoLogout", "User " & ScreenSecurity_User_Name(GraphicsSecurity_CurrentUserIndex) & " logged out after the timeout")
            GraphicsSecurity_UserLoggedIn = False
            GraphicsSecurity_CurrentUserIndex = 0
            tmrAutoLogout.Enabled = False
        End If
    End Sub

End Class
