Imports System.Reflection

''' <summary>
''' The runtime's jobs, each through frmMain as the program joins it, on the sample
''' configuration, plus the rules they rest on.
''' </summary>
<Collection("Runtime globals")>
Public Class RuntimeStartTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts through Begin: the first one
    ''' starts the runtime, and a later one reads the runtime's configuration back in if another
    ''' class moved the working folder, then turns the main loop on.
    ''' </summary>
    Public Sub New()
        Begin()
    End Sub

    ''' <summary>
    ''' Turns the main loop off and clears the PLC device and OPC server counts, so the next class
    ''' that reads its configuration counts from zero.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        RuntimeStartApp.End()
    End Sub

    ''' <summary>
    ''' A Label has no PerformClick, so the protected Control.OnClick is called through reflection;
    ''' it raises the label's Click handlers as a user's click would.
    ''' </summary>
    Private Shared Sub ClickLabel(ByVal lbl As Label)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lbl, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' All three steps run in one Invoke on the runtime's thread, so the program has acted on the
    ''' password by the time this returns and the caller can read the result at once.
    ''' </summary>
    Private Shared Sub EnterPassword(ByVal request As Button, ByVal password As String)
        Ui(Sub()
               request.PerformClick()
               MainForm.txtPassword.Text = password
               MainForm.cmdProcessPWRequest.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub Job1_StartReadsConfigAndTheIntervalDeviceRunsTheChart()
        Dim frm = MainForm
        Assert.True(bolSystemIsInitialized)
        Assert.True(Ui(Function() frm.tmrMainLoop.Enabled))
        ' Greeting is set to "0" so that only a new run of the chart can bring back "Hello
        ' PlantWatch"; the sample's Interval device has to run it within 5 seconds.
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex("Greeting"), "0", 0, 0))
        Assert.True(WaitFor(Function() VarValue("Greeting") = "Hello PlantWatch", 5))
    End Sub

    <Fact>
    Public Sub Job2_ShutdownNeedsThePasswordAndTheDelayTimerShutsDown()
        Dim frm = MainForm
        Ui(Sub() frm.tmrMainLoop.Enabled = False)   ' the next MainLoop would end the process
        Try
            ' A wrong password must leave ShutDownAll false and show the refusal in the flash
            ' message.
            EnterPassword(frm.cmdShutdownRequest, "wrong")
            Assert.False(ShutDownAll)
            Assert.Contains("Incorrect password for Shutdown", Ui(Function() frm.lblFlashMessage.Text))

            EnterPassword(frm.cmdShutdownRequest, strPassword)
            Assert.True(ShutDownAll)

            ' ShutDownAll is cleared again so that only the delay timer can set it. At a 100 ms
            ' interval the timer sets it and turns itself off.
            ShutDownAll = False
            Ui(Sub()
                   frm.tmrShutDownDelay.Interval = 100
                   frm.tmrShutDownDelay.Enabled = True
               End Sub)
            Assert.True(WaitFor(Function() ShutDownAll, 5))
            Assert.False(Ui(Function() frm.tmrShutDownDelay.Enabled))
        Finally
            ' Cleared before the main loop is turned back on, so that the loop does not end the
            ' process.
            ShutDownAll = False
            Ui(Sub() frm.tmrMainLoop.Enabled = True)
        End Try
    End Sub

    <Fact>
    Public Sub Job3_DebugWindowsOpenThroughThePasswordFrame()
        Dim frm = MainForm
        ' OpenForm returns Nothing when no frmDebug is visible, so a refused password shows no
        ' debug window.
        EnterPassword(frm.cmdDebugRequest, "wrong")
        Assert.Null(OpenForm(Of frmDebug)())

        EnterPassword(frm.cmdDebugRequest, strPassword)
        Dim dbg = OpenForm(Of frmDebug)()
        Assert.NotNull(dbg)
        ' The watch list holds one entry for each user variable and each system variable.
        Assert.Equal(intCurrentNumberOfVars + intCurrentNumberOfSystemVars, Ui(Function() dbg.cboWatchTagList.Items.Count))

        Ui(Sub() dbg.btnShowPLCComm.PerformClick())
        Assert.NotNull(OpenForm(Of frmASCComm)())
        Ui(Sub() dbg.cmdOpenFormLiveMonitor.PerformClick())
        Assert.NotNull(OpenForm(Of frmLiveMonitor)())
        Ui(Sub() frm.cmdLogicDebug.PerformClick())
        Assert.NotNull(OpenForm(Of frmLogicDebug)())

        ' Every window but frmMain is closed, so later OpenForm calls do not find these. ToArray
        ' copies the list first, because closing a form changes Application.OpenForms.
        Ui(Sub()
               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot frm).ToArray()
                   f.Close()
               Next
           End Sub)
    End Sub

    <Fact>
    Public Sub Job4_LoginWithAUserAndAutoLogoutAfterItsTimeout()
        Dim frm = MainForm
        Ui(Sub() frm.cmdOpenLoginScreen.PerformClick())
        Dim login = OpenForm(Of frmLogin)()
        Ui(Sub()
               login.cboUsers.Text = "admin"
               login.txtPassword.Text = "admin"
               login.cmdLoginNow.PerformClick()
           End Sub)
        Assert.True(GraphicsSecurity_UserLoggedIn)
        Assert.Equal("admin", ScreenSecurity_User_Name(GraphicsSecurity_CurrentUserIndex))
        ' RuntimeConfig set admin's timeout to 2, replacing the sample's 10.
        Assert.Equal(2, GraphicsSecurity_TimeoutMinutesRemaining)
        Assert.True(Ui(Function() frm.tmrAutoLogout.Enabled))

        Ui(Sub() frm.tmrAutoLogout.Interval = 20)   ' a minute per tick, shortened
        Assert.True(WaitFor(Function() Not GraphicsSecurity_UserLoggedIn, 20))
        ' After the logout no user is selected: the index goes back to 0, which no user has.
        Assert.Equal(0, GraphicsSecurity_CurrentUserIndex)
        Assert.False(Ui(Function() frm.tmrAutoLogout.Enabled))
        ' The one-minute tick is restored for the tests that follow.
        Ui(Sub() frm.tmrAutoLogout.Interval = 60000)
    End Sub

    <Fact>
    Public Sub Job5_NumpadOnOffAndATypedValueReachesTheInput()
        Dim frm = MainForm
        ' Clicking twice must bring the numpad back to where it was, whatever an earlier test
        ' left.
        Dim wasOn As Boolean = bolNumpad_Enabled
        Ui(Sub() frm.cmdEnableNumpad.PerformClick())
        Assert.NotEqual(wasOn, bolNumpad_Enabled)
        Ui(Sub() frm.cmdEnableNumpad.PerformClick())
        Assert.Equal(wasOn, bolNumpad_Enabled)

        ' Input 1 of the screen is the one RuntimeConfig added for Setpoint. Keys 4 and 2 build
        ' "42", and Enter writes it to the variable.
        Ui(Sub() Numpad_Display(1))
        Dim pad = OpenForm(Of frmNumpad)()
        Ui(Sub()
               pad.cmdNumber4.PerformClick()
               pad.cmdNumber2.PerformClick()
               pad.cmdEnter.PerformClick()
           End Sub)
        Assert.Equal("42", VarValue("Setpoint"))

        ' Cancel drops the typed 7, so Setpoint keeps 42.
        Ui(Sub() Numpad_Display(1))
        pad = OpenForm(Of frmNumpad)()
        Ui(Sub()
               pad.cmdNumber7.PerformClick()
               pad.cmdCancel.PerformClick()
           End Sub)
        Assert.Equal("42", VarValue("Setpoint"))
    End Sub

    <Fact>
    Public Sub Job6_FlashMessageIsClearedAndTheSidePanelCollapsesAndExpands()
        Dim frm = MainForm
        ' LogRecord puts the message in the flash label and at the top of the system log list
        ' (Items(0)).
        Ui(Sub() LogRecord("Error", "RuntimeStartTests", "flash me"))
        Assert.EndsWith("flash me", Ui(Function() frm.lblFlashMessage.Text))
        Assert.EndsWith("flash me", Ui(Function() CStr(frm.lstSysLog.Items(0))))
        Ui(Sub() frm.cmdClearlblFlashMessage.PerformClick())
        Assert.Equal("", Ui(Function() frm.lblFlashMessage.Text))
        Assert.Equal(0, Ui(Function() frm.lstSysLog.Items.Count))

        ' The panel's bounds are taken while it is expanded. Collapsing must keep its right edge
        ' and take 140 off its width, and a second click must bring the bounds back exactly.
        Dim expanded As System.Drawing.Rectangle = Ui(Function() frm.CtrlPanel.Bounds)
        ' Mono may apply the X server's reply to an earlier resize after the click, so each
        ' state is read once the panel has it.
        Ui(Sub() ClickLabel(frm.lblExpandCollapseSySTab))
        ' WaitFor's result is not checked here; if the width never arrives, the assertions below
        ' fail.
        WaitFor(Function() Ui(Function() frm.CtrlPanel.Width) = expanded.Width - 140)
        Dim collapsed As System.Drawing.Rectangle = Ui(Function() frm.CtrlPanel.Bounds)
        Assert.Equal(expanded.Right, collapsed.Right)
        Assert.Equal(expanded.Width - 140, collapsed.Width)
        Ui(Sub() ClickLabel(frm.lblExpandCollapseSySTab))
        WaitFor(Function() Ui(Function() frm.CtrlPanel.Bounds) = expanded)
        Assert.Equal(expanded, Ui(Function() frm.CtrlPanel.Bounds))
    End Sub

    <Fact>
    Public Sub Job7_LogsGoToTheLogFolderAsTheLoggingSetupSays()
        ' The session log name carries the day of the year, so a run on the 45th day writes
        ' SystemLog_DOY45.Log.
        Dim log As String = Path.Combine("c:", "PlantWatchTemp", "SystemLog_DOY" & Now.DayOfYear.ToString & ".Log")
        Assert.True(bolLogFile_Logic_Enabled)
        Assert.False(bolLogFile_Stack_Enabled)
        ' Logic logging writes a line for each Math cell that SetGreeting runs. Stack logging is
        ' off, so no "-Stack-" line may appear anywhere in the file.
        Assert.True(WaitFor(Function() File.ReadAllText(log).Contains("-Logic-Function = Math:ChartName = SetGreeting"), 5))
        Dim text As String = File.ReadAllText(log)
        Assert.Contains("***************System Startup********", text)
        Assert.DoesNotContain("-Stack-", text)
    End Sub

    <Fact>
    Public Sub KeepLogOpen_TheLoggedLinesGoToTheSessionLog()
        ' StartRuntime reads this eight-line logging setup. The Finally below clears
        ' bolLogFile_KeepLogOpen, so later readings start without it.
        File.WriteAllLines(Path.Combine(SampleConfig.UseSampleConfig(), "pwDebugLoggingSetup.txt"), {"yes", "yes", "yes", "no", "no", "no", "no", "no"})
        StartRuntime()
        Try
            Ui(Sub()
                   LogRecord("Error", "RuntimeStartTests", "kept open")
                   ' Closing the writer flushes the lines it has buffered, so the file read next
                   ' holds the logged line.
                   objLogFile_StreamWriter.Close()   ' as ControlledShutdown does
               End Sub)
            Assert.Contains("kept open", File.ReadAllText(Path.Combine("c:", "PlantWatchTemp", "SystemLog_DOY" & Now.DayOfYear.ToString & ".Log")))
        Finally
            StopRuntime()
            bolLogFile_KeepLogOpen = False
        End Try
    End Sub

    <Fact>
    Public Sub ReadInConfig_ReadsEachFileOfTheSample()
        ' The values come from the sample and from RuntimeConfig's additions. For example, two
        ' charts (the sample's and WriteOut), and the OPC item of WriteOut's second cell.
        Assert.Equal("secret", strPassword)
        Assert.Equal("363", strConfigurationFilesVersion)
        Assert.Equal("yes", strRemoteClientEnabled)
        Assert.True(bolLogFile_Enabled And bolLogFile_Client_Enabled And Not bolLogFile_KeepLogOpen)
        Assert.Equal(1, intCurrentNumberOfUsers)
        Assert.Equal("admin", ScreenSecurity_User_Password(1))
        Assert.Equal("Supervisor", ScreenSecurity_User_AssignedLevels(1, 2))
        Assert.Equal("Interval", strDeviceType(1))
        Assert.Equal(2, intCurrentNumberOfLogics)
        Assert.Equal(strDeviceName(1), strLogicAssociatedDeviceName(1))
        Assert.Equal("Math", strLogicCellType(1, 1))
        Assert.Equal("Tank.Setpoint", strLogicCell_WriteToOPC_ItemAddress(2, 2))
        Assert.Equal("127.0.0.1", strPLC_IP_Address(1))
        Assert.Equal("PLC1", strPLC_Group_Device_Name(1))
        Assert.Equal("Write", strOPC_Group_ReadOrWrite(intOPC_NumberOf_OPCGroups))
        Assert.Equal(GetVariableIndex("OPCSetpoint"), intOPC_Group_Items_VariableIndex(1, 1))
        Assert.Equal(SendPort.ToString, PlantwatchServerSendingPort)
        Assert.Equal("Main", strGUI_Name(intCurrentGUIIndex))
        Assert.Equal("SetToValue", strGUI_Button_Type(intCurrentGUIIndex, 1))
        Assert.Equal(1, intGUI_NumberOf_Used_Inputs(intCurrentGUIIndex))
        Assert.Equal(GetVariableIndex("Setpoint"), CInt(strGUI_Input_Variable(intCurrentGUIIndex, 1)))
    End Sub

    <Fact>
    Public Sub Stack_TheOldestEntryLeavesFirst()
        Dim frm = MainForm
        Ui(Sub()
               frm.tmrMainLoop.Enabled = False
               Dim before As Integer = intStackLenghtCurrent
               StackAdd(1, "first")
               StackAdd(1, "second")
               Assert.Equal(before + 2, intStackLenghtCurrent)
               intStackPoppedOffHasBeenHandled = True
               ' The loop runs before + 1 times, removing the entries that were already there and
               ' then "first". With before = 3, four pops leave "second" as the only entry.
               For i As Integer = 0 To before
                   StackRemove()
               Next
               Assert.Equal("first", strStackPoppedCurrentValue)
               StackRemove()
               Assert.Equal("second", strStackPoppedCurrentValue)
               Assert.Equal(0, intStackLenghtCurrent)
               frm.tmrMainLoop.Enabled = True
           End Sub)
    End Sub

    <Fact>
    Public Sub SecurityCheck_NeedsALoggedInUserWithTheLevel()
        Ui(Sub()
               ' An empty level needs no login. User 1 (admin) has Supervisor among its levels but
               ' not Engineer. Afterwards the user is logged out and any login window is closed.
               Assert.True(GUI_ScreenSecurityCheck(""))
               GraphicsSecurity_UserLoggedIn = False
               Assert.False(GUI_ScreenSecurityCheck("Operator"))
               GraphicsSecurity_CurrentUserIndex = 1
               GraphicsSecurity_UserLoggedIn = True
               Assert.True(GUI_ScreenSecurityCheck("Supervisor"))
               Assert.False(GUI_ScreenSecurityCheck("Engineer"))
               GraphicsSecurity_UserLoggedIn = False
               GraphicsSecurity_CurrentUserIndex = 0
               For Each f In Application.OpenForms.OfType(Of frmLogin)().ToArray()
                   f.Close()
               Next
           End Sub)
    End Sub

    ''' <summary>
    ''' Reads a fresh copy of the sample, changed by the step, and returns what the reading gave;
    ''' then reads the runtime's own configuration back in, as Begin does.
    ''' </summary>
    Private Shared Function ReadInSampleConfig(Of T)(ByVal change As Action(Of String), ByVal result As Func(Of T)) As T
        ' UseSampleConfig moves the working folder to a fresh copy, so the runtime's own folder is
        ' kept here and restored in the Finally.
        Dim runtimeFolder As String = Environment.CurrentDirectory
        change(SampleConfig.UseSampleConfig())
        Try
            Return Ui(Function()
                          ' The main loop stays off while the other configuration is loaded. It is
                          ' not turned back on here: the next test's Begin does that.
                          MainForm.tmrMainLoop.Enabled = False
                          ReadInConfig()
                          Return result()
                      End Function)
        Finally
            Environment.CurrentDirectory = runtimeFolder
            Ui(Sub()
                   ' The runtime's own configuration is read again and its screen shown, so the
                   ' tests that follow see the globals that RuntimeConfig set up.
                   ReadInConfig()
                   MainForm.ShowScreen()
               End Sub)
        End Try
    End Function

    <Fact>
    Public Sub ReadInConfig_ADbBrowserCellNamingTheFourthDatabaseGetsItsIndex()
        Dim index As Integer = ReadInSampleConfig(
            Sub(cfg)
                ' Each of the four databases takes 13 lines after the count line. The chart's
                ' DBBrowser cell names DB4, so reading it must resolve the cell to database index
                ' 4.
                Dim databases As New List(Of String) From {"4"}
                For i As Integer = 1 To 4
                    databases.AddRange({"DB" & i.ToString, "", "", "30", "ODBC", "select 1", "60", "No", "no", "", "", "", ""})
                Next
                File.WriteAllLines(Path.Combine(cfg, "pwDBBDatabase.txt"), databases)
                OutsideConfig.Chart(cfg, "Lookup", {"DBBrowser", "DB4", "plantwatch", "parts", "Select", "False", "", "", "", "", "False", "", "0"})
            End Sub,
            Function() intLogicCell_DBBrowser_DatabaseIndex(GetLogicIndex("Lookup", 1, 1), 1))
        Assert.Equal(4, index)
    End Sub

    <Fact>
    Public Sub ReadInConfig_ReadsFiftyOneScreens()
        Dim lastScreen As String = ReadInSampleConfig(
            Sub(cfg)
                ' Each of the 51 screens is a name, a blank line and a colour, then seven sections
                ' with count 0. The last name read must be Screen51.
                Dim gui As New List(Of String) From {"Main", "Screens, count is next line", "51"}
                For s As Integer = 1 To 51
                    gui.AddRange({If(s = 1, "Main", "Screen" & s.ToString), "", "Gray"})
                    For Each section In {"Buttons", "Labels", "Inputs", "Images", "Listboxes", "Dropdowns", "WebPages"}
                        gui.AddRange({section & ", count is next line", "0"})
                    Next
                Next
                File.WriteAllLines(Path.Combine(cfg, "pwGui.txt"), gui)
            End Sub,
            Function() strGUI_Name(intCurrentNumberOfGUIs))
        Assert.Equal("Screen51", lastScreen)
    End Sub

    <Fact>
    Public Sub LiveMonitor_ACellNumberBeyondTheIntegerRangeWatchesCellOne()
        ' The form is built on the runtime's thread, so its window belongs to the thread that runs
        ' the modules.
        Dim monitor As frmLiveMonitor = Ui(Function() New frmLiveMonitor())
        Try
            Ui(Sub()
                   monitor.Show()
                   ' A valid cell comes first, so the out-of-range text is a change away from 5.
                   ' The number does not fit an Integer, so the monitor falls back to cell 1 and
                   ' shows "1".
                   monitor.txtCellNumberToWatch.Text = "5"
                   monitor.txtCellNumberToWatch.Text = "99999999999"
               End Sub)
            Assert.Equal(1, debugLiveMonitor_SelectedCell)
            Assert.Equal("1", Ui(Function() monitor.txtCellNumberToWatch.Text))
        Finally
            Ui(Sub() monitor.Close())
        End Try
    End Sub
End Class
