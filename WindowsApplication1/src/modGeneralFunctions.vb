Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.IO.FileStream
Imports System.IO
Imports System.Data.Odbc
Imports AutomatedSolutions.Communications
Imports OpcDa
Imports OpcDa.Constants
Imports System.Math


''' <summary>
''' Module-level home for startup and shutdown, runtime variable access, Modbus TCP rack I/O,
''' configuration upload to the genealogy database, screen helpers, remote-client UDP messaging and
''' logging. Its methods share global arrays that are 1-based, and counts such as
''' intCurrentNumberOfVars bound each loop.
''' </summary>
Module modGeneralFunctions

    ''' <summary>
    ''' Runs the startup sequence once, in an order the later steps depend on. The genealogy
    ''' connection opens before the configuration upload near the end. Variables are zeroed before
    ''' the system clock variables are filled. WebView handlers are attached before InitializeAsync
    ''' starts. The screen size is settled before controls are placed. ASComm starts last.
    ''' </summary>
    Public Sub InitializeAll()

        Dim intIndex As Integer
        Dim i As Integer
        Dim intFontSize As Integer
        Dim intFontBold As Integer
        Dim strComportSub As String
        Dim CommaLocation As Integer
        Dim FontSizeString As String
        Dim ControlPoint As System.Drawing.Point

        ' LogRecord and the keep-open writer build file names by appending directly to this value,
        ' so the trailing backslash must stay.
        strLogFile_FileSpec = "c:\PlantWatchTemp\"

        ' Every formatted log line starts with a timestamp, so none can equal "-". Starting the
        ' last-message markers there means the first error LogRecord sees is shown on the flash
        ' label instead of being suppressed as a repeat.
        strLogFile_LastLoggedMessage_ForErrorLogging = "-"
        strLogFile_LastLoggedMessage_ForSystemLogging = "-"
        strLogFile_LastLoggedMessage_ForDeviceLogging = "-"
        strLogFile_LastLoggedMessage_ForLogicLogging = "-"
        strLogFile_LastLoggedMessage_ForStackLogging = "-"
        strLogFile_LastLoggedMessage_ForVariableLogging = "-"

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Enter InitializeAll")

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize Trace DB Connection")

        intStackPoppedOffHasBeenHandled = True

        ' LCase lets "Yes", "YES" and "yes" all enable the trace database. An open connection is
        ' closed first because SqlConnection refuses a new ConnectionString while it is open.
        If LCase(strTraceDB_Enabled) = "yes" Then
            If myConnection.State = ConnectionState.Open Then myConnection.Close()

            ' An empty configured string falls back to a local server instance with catalog PW and
            ' Windows integrated security.
            If strTraceDB_ConnectionString = "" Then
                myConnection.ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
            Else
                myConnection.ConnectionString = strTraceDB_ConnectionString
            End If

            Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "DB Connection String: " & myConnection.ConnectionString)

            Try
                ' The flag is cleared before Open, so a failed Open leaves it False; the
                ' configuration upload near the end of this method and ControlledShutdown both
                ' test it. intRoutingKeyValue is seeded to 1 only when the connection succeeds.
                DBGenealogy_IsConnected = False
                myConnection.Open()
                myCommand.Connection = myConnection
                DBGenealogy_IsConnected = True
                intRoutingKeyValue = 1
            Catch ex As Exception
                Call LogRecord("Error", "modGeneralFunctions-InitializeAll", "Genealogy DB Failed to connect - " & ex.ToString)
            End Try
        End If

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize DBBrowser DB Connection")

        'Start the other database connections.  The "-Stop" command can only be issued when the DB is in a connected state
        If intCurrentNumberOfDBBrowserDatabases > 0 Then
            ' Each DB browser slot starts as "Connecting", and DBBrowser_StartDBConnection moves
            ' it to "Connected" or "FailedToConnect". The disabled test compares to "Yes" exactly,
            ' so any other spelling leaves the database enabled and it is started.
            For i = 1 To intCurrentNumberOfDBBrowserDatabases
                DBBrowseDatabase_ConnectionState(i) = "Connecting"
                If Not strDBBrowseDatabase_Disabled(i) = "Yes" Then
                    Call DBBrowser_StartDBConnection(i)
                Else
                    DBBrowseDatabase_ConnectionState(i) = "Stopped"
                End If

                ' The status setting holds a variable index as text. CInt turns it into the index
                ' SetVarRunTimeValue needs, and a non-numeric setting throws here.
                If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower = "yes" Then Call SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_Status(i)), DBBrowseDatabase_ConnectionState(i), 0, 0, "InitializeAll")
            Next i
            ' The connection-test timer runs only when at least one browser database is
            ' configured.
            frmMain.tmrDBBrowserDatabaseConnectionTest.Enabled = True 'Database connection-test timer
        End If

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize Socket")

        'Initalize socket communications flags
        '-----------------------------------------------------------
        For i = 1 To intCurrentNumberOfSockets
            ' Thread state and heartbeat are reset before the start decision. A socket whose
            ' associated device is disabled (exact "Yes") never gets a reader thread and is marked
            ' "Disabled".
            strDevice_Socket_Thread_State(i) = "Unused"
            intDevice_Thread_Heartbeat_NumericValue(i) = 0
            If Not strDeviceDisabled(AssociatedDeviceIndexSocket(i)) = "Yes" Then Call Device_Socket_Startup_Connection(i) Else strDevice_Socket_Thread_State(i) = "Disabled"
        Next i

        ' Prior values for variable devices are seeded from runtime values here, and are reset to
        ' "0" again once the variables themselves are zeroed further down.
        For i = 1 To intCurrentNumberOfVariableDevices : strVariableDevicePriorValue(intCurrentNumberOfVariableDevices) = GetVarRunTimeValue(intCurrentNumberOfVariableDevices, 0, 0, "InitializeAll") : Next i

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize COM Port")

        For intIndex = 1 To intCurrentNumberOfComPorts
            Try
                ' Disabled ports are skipped without creating a SerialPort. ControlledShutdown's
                ' Close on such an entry is swallowed by its Catch.
                If Not strDeviceDisabled(AssociatedDeviceIndexComPort(intIndex)) = "Yes" Then

                    COMPortDotNet(intIndex) = New System.IO.Ports.SerialPort
                    ' The port id is trimmed and prefixed, so " 3" becomes "COM3".
                    strComportSub = "COM" & Trim(strDevice_COMPort_PortID(intIndex))

                    COMPortDotNet(intIndex).PortName = strComportSub
                    ' Port settings are "baud,parity,dataBits,stopBits". For "9600,e,8,1", the
                    ' first comma at position 5 gives baud "9600" and leaves "e,8,1". The next
                    ' comma gives parity "e" and leaves "8,1", and the last gives dataBits "8" and
                    ' stopBits "1". With fewer commas, the later fields keep the values an earlier
                    ' port left in the shared COMPort_ variables.
                    FontSizeString = strDevice_COMPort_PortSettings(intIndex)
                    CommaLocation = InStr(FontSizeString, ",")
                    If CommaLocation > 0 Then
                        COMPort_baudRate = Mid(FontSizeString, 1, CommaLocation - 1)
                        FontSizeString = Mid(FontSizeString, CommaLocation + 1)
                        CommaLocation = InStr(FontSizeString, ",")
                        If CommaLocation > 0 Then
                            COMPort_parity = Mid(FontSizeString, 1, CommaLocation - 1)
                            FontSizeString = Mid(FontSizeString, CommaLocation + 1)
                            CommaLocation = InStr(FontSizeString, ",")
                            If CommaLocation > 0 Then
                                COMPort_dataBits = Mid(FontSizeString, 1, CommaLocation - 1)
                                COMPort_stopBits = Mid(FontSizeString, CommaLocation + 1)
                            End If
                        End If
                    End If

                    COMPortDotNet(intIndex).BaudRate = CInt(COMPort_baudRate)
                    COMPortDotNet(intIndex).DataBits = CInt(COMPort_dataBits)
                    ' Parity defaults to None and only "e" or "o", in any case, override it; any
                    ' other letter stays None.
                    COMPortDotNet(intIndex).Parity = System.IO.Ports.Parity.None
                    If LCase(COMPort_parity) = "e" Then COMPortDotNet(intIndex).Parity = System.IO.Ports.Parity.Even
                    If LCase(COMPort_parity) = "o" Then COMPortDotNet(intIndex).Parity = System.IO.Ports.Parity.Odd

                    ' Stop bits match the exact strings "1", "2" or "none"; any other text leaves
                    ' the SerialPort's own default.
                    If COMPort_stopBits = "1" Then COMPortDotNet(intIndex).StopBits = System.IO.Ports.StopBits.One
                    If COMPort_stopBits = "2" Then COMPortDotNet(intIndex).StopBits = System.IO.Ports.StopBits.Two
                    If COMPort_stopBits = "none" Then COMPortDotNet(intIndex).StopBits = System.IO.Ports.StopBits.None

                    COMPortDotNet(intIndex).Handshake = System.IO.Ports.Handshake.None

                    ' Any failure in this block jumps to the Catch, which logs the port id and
                    ' settings and moves on to the next port. This includes CInt on a non-numeric
                    ' baud or data-bits field, and Open on a port that cannot be opened.
                    COMPortDotNet(intIndex).Open()

                End If
            Catch ex As Exception

                Call LogRecord("Error", "modGeneralFunctions-InitializeAll", "Comport Init Failed - Comport ID" & strDevice_COMPort_PortID(intIndex) & "Comport settings" & strDevice_COMPort_PortSettings(intIndex))

            End Try
        Next intIndex


        'Setup the OPC Connections
        '------------------------------------------------------------------------------------
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize OPC")
        ' strOPCEnabled is set to "yes" only here, when servers exist, and ControlledShutdown
        ' calls OPCDisconnect only in that case.
        If intOPC_NumberOf_OPCServers > 0 Then
            strOPCEnabled = "yes"
            Call OPCInit()
        End If


        'Subroutine to connect to the IO modules.  This really only needs to run once on the startup
        'It uses the modbus command to set the output value to all off
        '----------------------------------------------------------------------------------
        If intCurrentNumberOfRacks > 0 And Not strIORackDisabled(1) = "yes" Then

            ' Only rack 1 is connected, over Modbus TCP on the standard port 502. The
            ' rack-disabled test compares to lowercase "yes" exactly.
            Try

                tcpModbusClient = New System.Net.Sockets.TcpClient
                tcpModbusClient.Connect(strIORackIP(1), 502)

                ' Both rack intervals come from text settings in milliseconds. CInt throws on
                ' non-numeric text; that lands in the Catch and leaves the rack marked not
                ' connected.
                frmMain.tmrModbusTCPPollRate.Interval = CInt(strIORackReadInputsPollRate(1))
                frmMain.tmrModbusTCPTimeout.Interval = CInt(strIORackCommunicationTimeout(1))

                networkStreamModbus = tcpModbusClient.GetStream

                ' Only a stream that can both read and write marks the rack connected and starts
                ' polling. ModbusCheckSocketForData and the Modbus senders all test
                ' tcpModbusClient_IsConnected before touching the stream.
                If networkStreamModbus.CanWrite And networkStreamModbus.CanRead Then
                    tcpModbusClient_IsConnected = True
                    frmMain.tmrModbusTCPPollRate.Enabled = True
                Else
                    Call LogRecord("Error", "modGeneralFunctions", "InitializeAll - Socket Connect Error for IO, Connect to the Rack" & strIORackNumber(1))
                    tcpModbusClient_IsConnected = False
                End If

                ' Outputs are driven off even when the stream check failed. Modbus_Write skips the
                ' socket write while the rack is not connected, so in that case only the
                ' remembered output values are cleared.
                Call Modbus_ResetAllOutputs()

            Catch ex As Exception
                Call LogRecord("Error", "modGeneralFunctions", "InitializeAll - Socket Connect Error for IO Connect to the Rack = " & strIORackNumber(1) & ", IP = " & strIORackIP(1) & ", Ex = " & ex.ToString)
                tcpModbusClient_IsConnected = False
            End Try

        End If

        'Initialize BarcodePrinter
        '----------------------------------------------------------
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize Printer")
        For i = 1 To intCurrentNumberOfBCPrinters
            ' Each enabled printer (anything but exact "Yes") gets its own TcpClient and stream. A
            ' failed connection is only logged, and no connected flag is kept for printers.
            If strBCPrinter_Disabled(i) <> "Yes" Then
                Try
                    tcpBCprinterClient(i) = New System.Net.Sockets.TcpClient
                    tcpBCprinterClient(i).Connect(strBCPrinter_Socket_IPAddress(i), CInt(strBCPrinter_Socket_PortID(i)))
                    networkStreamBCprinter(i) = tcpBCprinterClient(i).GetStream


                    If networkStreamBCprinter(i).CanWrite And networkStreamBCprinter(i).CanRead Then

                    Else
                        Call LogRecord("Error", "modGeneralFunctions", "InitializeAll - Socket Error Connect to the socket for BCPrinter")
                    End If
                Catch
                    Call LogRecord("Error", "modGeneralFunctions", "InitializeAll - exception in Connect to the socket for BCPrinter-IP " & strBCPrinter_Socket_IPAddress(i) & " Port " & strBCPrinter_Socket_PortID(i))
                End Try
            End If
        Next i

        'Set the GUI to the startup screen 
        '----------------------------------------------------------
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize startup screen")
        If intCurrentNumberOfGUIs > 0 Then
            For i = 1 To intCurrentNumberOfGUIs
                ' The startup screen is chosen by exact name, and the first match wins.
                If strGUI_Name(i) = strGUI_StartupScreen Then
                    intCurrentGUIIndex = i
                    Exit For
                End If
            Next i
        End If
        ' If no screen name matched and the index was still 0, screen 1 is shown, so later lookups
        ' by intCurrentGUIIndex get a valid index.
        If intCurrentGUIIndex = 0 Then intCurrentGUIIndex = 1


        'Set the fonts for the GUI
        '-----------------------------------------------------------
        intFontSize = CInt(strGUISmallFontSize)
        ' The flag is cast to FontStyle, where 1 is Bold and 0 is Regular, so lowercase "yes"
        ' gives a bold font and anything else a regular one. Sizes pass through CInt, so "10.5"
        ' becomes 10.
        If strGUISmallFontBold = "yes" Then intFontBold = 1 Else intFontBold = 0
        FontSmall = New Font(strGUISmallFontName, intFontSize, CType(intFontBold, FontStyle))

        intFontSize = CInt(strGUIMediumFontSize)
        If strGUIMediumFontBold = "yes" Then intFontBold = 1 Else intFontBold = 0
        FontMedium = New Font(strGUIMediumFontName, intFontSize, CType(intFontBold, FontStyle))

        intFontSize = CInt(strGUILargeFontSize)
        If strGUILargeFontBold = "yes" Then intFontBold = 1 Else intFontBold = 0
        FontLarge = New Font(strGUILargeFontName, intFontSize, CType(intFontBold, FontStyle))

        ' Empty color names are replaced by defaults, so every Color.FromName call below receives
        ' a color name.
        If strGUIMainFormBGColor = "" Then strGUIMainFormBGColor = "Gray"
        If strGUIMainFormFGColor = "" Then strGUIMainFormFGColor = "White"
        If strGUIMainFormButtonBGColor = "" Then strGUIMainFormButtonBGColor = "Black"
        If strGUIMainFormButtonFGColor = "" Then strGUIMainFormButtonFGColor = "White"

        'Set the Button colors on the Main form
        '------------------------------------------------------------
        frmMain.BackColor = System.Drawing.Color.FromName(strGUIMainFormBGColor)
        frmMain.lblFlashMessage.ForeColor = System.Drawing.Color.FromName(strGUIMainFormFGColor)
        frmMain.cmdShutdownRequest.BackColor = System.Drawing.Color.FromName(strGUIMainFormButtonBGColor)
        frmMain.cmdClearlblFlashMessage.BackColor = System.Drawing.Color.FromName(strGUIMainFormButtonBGColor)
        frmMain.cmdDebugRequest.BackColor = System.Drawing.Color.FromName(strGUIMainFormButtonBGColor)
        frmMain.cmdCancel.BackColor = System.Drawing.Color.FromName(strGUIMainFormButtonBGColor)
        frmMain.cmdProcessPWRequest.BackColor = System.Drawing.Color.FromName(strGUIMainFormButtonBGColor)


        frmMain.cmdShutdownRequest.ForeColor = System.Drawing.Color.FromName(strGUIMainFormButtonFGColor)
        frmMain.cmdClearlblFlashMessage.ForeColor = System.Drawing.Color.FromName(strGUIMainFormButtonFGColor)
        frmMain.cmdDebugRequest.ForeColor = System.Drawing.Color.FromName(strGUIMainFormButtonFGColor)
        frmMain.cmdProcessPWRequest.ForeColor = System.Drawing.Color.FromName(strGUIMainFormButtonFGColor)
        frmMain.cmdCancel.ForeColor = System.Drawing.Color.FromName(strGUIMainFormButtonFGColor)

        'Initialize timers for ReadFromFiles
        '-----------------------------------------------------------
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initialize timers for ReadFromFiles")
        Call GetTimeForChecks()
        ' Interval and read-from-file timers start counting from now, so their first elapsed
        ' checks are measured from startup.
        For i = 1 To intCurrentNumberOfIntervals : DeviceInterval_PreviouseDateTime(i) = Now() : Next i
        For i = 1 To intCurrentNumberOfReadFromFiles : DeviceReadFromFile_PreviouseDateTime(i) = Now() : Next i

        'Initialize the variables to 0 (or value from plc/database if mapped)
        '------------------------------------------------------------------------
        For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
            ' Every user and system variable is reset to "0" through SetVarRunTimeValue. With
            ' remote clients enabled, each value that differs from its prior value is also queued
            ' for the next client update.
            Call SetVarRunTimeValue(i, "0", 0, 0, "Initialize_All")
        Next i

        For i = 1 To intCurrentNumberOfVariableDevices
            strVariableDevicePriorValue(i) = "0"
        Next i

        'Set the system clock variables
        '-------------------------------------------------------------------------------
        Call UpdateSystemVariableData()

        'Open the PlantWatch logfile for the session
        '------------------------------------------------------------
        If bolLogFile_KeepLogOpen Then
            Try
                ' The name matches the one LogRecord builds, so both write to the same daily file;
                ' day 45 gives SystemLog_DOY45.Log. The writer is opened in append mode.
                objLogFile_StreamWriter = New StreamWriter(strLogFile_FileSpec & "SystemLog_DOY" & Now.DayOfYear.ToString & ".Log", True)
            Catch ex As Exception
                Call LogRecord("Error", "modGeneralFunctions", "InitializeAll-Failed to open " & strLogFile_FileSpec)
            End Try

        End If

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initiaize All Configurations")

        'Update the configuration data in the Genealogy database
        '------------------------------------------------------------------------------------
        If LCase(strTraceDB_Enabled) = "yes" And DBGenealogy_IsConnected Then
            Call UpdateCompanyDataToDatabase()
            Call UpdateLocationDataToDatabase()
            Call UpdatePlantDataToDatabase()
            Call UpdateLineDataToDatabase()
            Call UpdateStationDataToDatabase()
            Call UpdatePartDataToDatabase()
            Call UpdateSubPartDataToDatabase()
            Call UpdatePartAttributeDataToDatabase()
            Call UpdateRtEf_RouteDataToDatabase()
            Call UpdateRtEf_OperationDataToDatabase()
            Call UpdateRtEf_RouteOpDataToDatabase()
            Call UpdateRtEf_SourceOpDataToDatabase()
            Call UpdateItemTypeDataToDatabase()
            Call UpdateItemStatusDataToDatabase()

        End If

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initiaize c:\Plantwatchtemp\LogFiles dir exists")
        'Make sure that the LogFiles directory exists in c:\PLantWatchTemp
        '-------------------------------------------------------------------------
        Try
            ' LogLogicDetail and Log_CoreDump write into the LogFiles subfolder created here.
            If Not (System.IO.Directory.Exists("C:\PlantWatchTemp")) Then
                System.IO.Directory.CreateDirectory("C:\PlantWatchTemp")
            End If
            If Not (System.IO.Directory.Exists("C:\PlantWatchTemp\LogFiles")) Then
                System.IO.Directory.CreateDirectory("C:\PlantWatchTemp\LogFiles")
            End If
        Catch ex As Exception
            Call LogRecord("Error", "InitializeAll", "Error Creating temporary file c:\PlantWatchTemp\LogFiles")
        End Try

        ' Handlers are attached before InitializeAsync starts, so the completion event cannot fire
        ' unobserved. WebViewInitalized stays False until the completion handler sees success.
        AddHandler frmMain.WebView21.CoreWebView2InitializationCompleted, AddressOf WebView21_CoreWebView2InitializationCompleted
        AddHandler frmMain.WebView21.NavigationStarting, AddressOf WebView21_NavigationStarting
        AddHandler frmMain.WebView21.NavigationCompleted, AddressOf WebView21_NavigationCompleted

        WebViewInitalized = False
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "WebViewInitialized to False")


        ' InitializeAsync is an Async Sub, so control comes back here at its first Await. The rest
        ' of startup runs while WebView2 is still being created.
        Call InitializeAsync()

        Call LogRecord("System", "***************System Startup********", "")

        'UDP Listening thread - Initialized, enabled and accepting clients.
        '------------------------------------------------------------------------------------------------
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initiaize Remote Clients")

        ' The thread object is always created but only started when remote clients are enabled
        ' (exact "yes"). It is not marked as a background thread.
        Dim Client_UDPListeningThread As New System.Threading.Thread(AddressOf UDPListen)
        If strRemoteClientEnabled = "yes" Then Client_UDPListeningThread.Start()

        'Setup location and size of screen and main screen controls
        '-------------------------------------------------------------------------------------------
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Initiaize Screen Locations")

        frmMain.WindowState = FormWindowState.Normal

        ' Only "FullScreen" uses the primary screen's bounds. Otherwise the configured width and
        ' height strings are used, and they must be numeric for the CInt calls below.
        If strGUIFullScreenResolution = "FullScreen" Then
            strGUI_ScreenResolution_Width = CStr(Screen.PrimaryScreen.Bounds.Width)
            strGUI_ScreenResolution_Height = CStr(Screen.PrimaryScreen.Bounds.Height)
        End If

        intGUI_ScreenResolution_Width = CInt(strGUI_ScreenResolution_Width) 'DEMO
        intGUI_ScreenResolution_Height = CInt(strGUI_ScreenResolution_Height) 'DEMO

        frmMain.Size = New Size(intGUI_ScreenResolution_Width, intGUI_ScreenResolution_Height)
        frmMain.frameScreen.Size = New Size(intGUI_ScreenResolution_Width, intGUI_ScreenResolution_Height)
        ' Screens narrower than 601 pixels get scrollbars on the frame.
        If frmMain.frameScreen.Width < 601 Then frmMain.frameScreen.AutoScroll = True

        ' Bottom-row controls are placed relative to the bottom edge. With a height of 768, the
        ' shutdown and clear buttons sit at y = 640 and the flash label at y = 603.
        frmMain.cmdShutdownRequest.Location = New Point(72, intGUI_ScreenResolution_Height - 128)
        frmMain.cmdClearlblFlashMessage.Location = New Point(148, intGUI_ScreenResolution_Height - 128)
        frmMain.lblFlashMessage.Location = New Point(20, intGUI_ScreenResolution_Height - 165)
        frmMain.cmdQuickStart.Location = New Point(344, intGUI_ScreenResolution_Height - 186)
        ' Centring subtracts the frame's full width and height, so its right and bottom edges land
        ' on the screen centre. With width 1024 and a frame 300 pixels wide, x = 512 - 300 = 212.
        ' The division gives a Double, hence CInt.
        frmMain.frameProcessPWRequest.Location = New Point(CInt(intGUI_ScreenResolution_Width / 2 - frmMain.frameProcessPWRequest.Width), CInt(intGUI_ScreenResolution_Height / 2 - frmMain.frameProcessPWRequest.Height))
        frmMain.cmdLogicDebug.Location = New Point(378, intGUI_ScreenResolution_Height - 110)
        frmMain.cmdEnableNumpad.Location = New Point(intGUI_ScreenResolution_Width - 325, intGUI_ScreenResolution_Height - 128)
        frmMain.cmdOpenLoginScreen.Location = New Point(intGUI_ScreenResolution_Width - 261, intGUI_ScreenResolution_Height - 131)
        frmMain.cmdDebugRequest.Location = New Point(intGUI_ScreenResolution_Width - 177, intGUI_ScreenResolution_Height - 131)

        frmMain.frameScreen.Location = New Point(5, 5)

        ' The classic layout hides the control panel and gives it zero size.
        If bClassicGUI = True Then ' collapses menu 
            ControlPoint.X = 0
            ControlPoint.Y = 0
            frmMain.CtrlPanel.Size = CType(ControlPoint, Size)
            frmMain.CtrlPanel.Visible = False
        Else 'sets GUI to right placement 
            ' Collapsing narrows the panel by 140 and moves it right by 140, so its right edge
            ' stays put. A panel at x 800 with width 200 becomes x 940 with width 60. Size and
            ' Point convert to each other through CType.
            If bCollapseMenu Then
                frmMain.lblExpandCollapseSySTab.Text = "<<"
                ControlPoint = CType(frmMain.CtrlPanel.Size, Point)
                ControlPoint.X -= 140
                frmMain.CtrlPanel.Size = CType(ControlPoint, Size)
                ControlPoint = frmMain.CtrlPanel.Location
                ControlPoint.X += 140
                frmMain.CtrlPanel.Location = ControlPoint
            End If
            frmMain.CtrlPanel.BringToFront()
            frmMain.CtrlPanel.Visible = True
            ' In the panel layout, the legacy bottom-row controls are shrunk to zero size rather
            ' than hidden.
            ControlPoint.X = 0
            ControlPoint.Y = 0
            frmMain.lblFlashMessage.Size = CType(ControlPoint, Size)
            frmMain.cmdClearlblFlashMessage.Size = CType(ControlPoint, Size)
            frmMain.cmdDebugRequest.Size = CType(ControlPoint, Size)
            frmMain.cmdOpenLoginScreen.Size = CType(ControlPoint, Size)
            frmMain.cmdQuickStart.Size = CType(ControlPoint, Size)
            frmMain.cmdShutdownRequest.Size = CType(ControlPoint, Size)
        End If


        ' The debug queues start empty each run. Every enqueue site trims them to 1000 entries by
        ' dequeuing once the count passes 999.
        Client_Debug_SentMessages_Que = New System.Collections.Generic.Queue(Of String)
        Client_Debug_ReceivedMessages_Que = New System.Collections.Generic.Queue(Of String)
        Client_Debug_ReceivedMissedMessageAlerts_Que = New System.Collections.Generic.Queue(Of String)
        Client_LastDataRefresh_MessageCountInt = 0
        Client_LastDataRefresh_RefreshCountInt = 0

        'ASComm
        '---------------------------------------------------------------
        If intCurrentNumberOfPLCDevices > 0 Then
            ' ASComm is initialised only when PLC devices are configured, after every other
            ' startup step.
            Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "Initialize ASComm")
            Call ASCommInit()
        End If

        Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "++Exit InitializeAll")
    End Sub

    ''' <summary>
    ''' On failure the exception is shown in a message box and WebViewInitalized stays False. On
    ''' success the flag is set and WebView2's built-in JavaScript dialogs are turned off.
    ''' </summary>
    Private Sub WebView21_CoreWebView2InitializationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2InitializationCompletedEventArgs)

        Call LogRecord("Trace", "modGeneralFunctions-WebView21_CoreWebView2InitializationCompleted", "++Entry")

        If e.IsSuccess = False Then
            MessageBox.Show($"WebView2 creation failed with exception = {e.InitializationException}")
        Else

            WebViewInitalized = True
            Call LogRecord("Trace", "modGeneralFunctions-WebView21_CoreWebView2InitializationCompleted", "Initialized.>>>" & frmMain.WebView21.Source.ToString)

            'Pops up a box when calling Alert
            frmMain.WebView21.CoreWebView2.Settings.AreDefaultScriptDialogsEnabled = False
            Call LogRecord("Trace", "modGeneralFunctions-WebView21_CoreWebView2InitializationCompleted", "++Exit")
        End If
    End Sub

    ''' <summary>
    ''' Navigation events are only traced, each with the control's current Source.
    ''' </summary>
    Private Sub WebView21_NavigationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationCompletedEventArgs)

        Call LogRecord("Trace", "WebView21_NavigationCompleted", "Navigation completed. >>>" & frmMain.WebView21.Source.ToString)
    End Sub

    Private Sub WebView21_NavigationStarting(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationStartingEventArgs)

        Call LogRecord("Trace", "WebView21_NavigationCompleted", "Navigation starting.>>>" & frmMain.WebView21.Source.ToString)
    End Sub

    ''' <summary>
    ''' Starts a reader thread for one socket and passes the index through Thread.Start, so
    ''' Device_Socket_GetData knows which socket it serves. Device_Socket_Threads is a single shared
    ''' variable and refers only to the most recently started thread. The state becomes "Running"
    ''' once Start returns; a failure is logged and the state stays "Starting the Thread".
    ''' </summary>
    Private Sub Device_Socket_Startup_Connection(SocketDeviceIndex As Integer)
        Dim i As Integer
        i = SocketDeviceIndex
        Try
            Device_Socket_Threads = New System.Threading.Thread(AddressOf Device_Socket_GetData)
            strDevice_Socket_Thread_State(i) = "Starting the Thread"
            ' The status variable is written only when command and status variables are enabled
            ' (exact "yes"). Its setting is a variable index in text form.
            If strDevice_Socket_UseCommandAndStatusVariables(i) = "yes" Then SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(i)), "Starting", 0, 0, "Device_Socket_Startup_Connection " & i.ToString)
            Device_Socket_Threads.Start(i)
            strDevice_Socket_Thread_State(i) = "Running"
        Catch
            Call LogRecord("Error", "ModGeneralFunctions", "Device_Socket_Startup_Connection " & i.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Closes one device socket and reports it. The status variable is written whatever the
    ''' command-and-status setting is. Any failure, such as a non-numeric status setting or a client
    ''' that was never created, is caught and logged, and the steps after the failing one are
    ''' skipped.
    ''' </summary>
    Private Sub Device_Socket_Shutdown_Connection(SocketDeviceIndex As Integer)
        Dim i As Integer
        i = SocketDeviceIndex
        Try
            tcpClient(i).Close()
            Call LogRecord("Device", "DeviceFunctions", "Socket Stopped By Command-IP " & strDevice_Socket_IPAddress(i) & "-Port " & strDevice_Socket_PortID(i))
            Call SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(i)), "Stopped", 0, 0, "Device_Socket_Shutdown_Connection")
            bolDevice_Socket_Connected(i) = False
            ' The thread's read loop ends by itself once the connected flag is cleared.
            strDevice_Socket_Thread_State(i) = "Aborted"
        Catch
            Call LogRecord("Error", "ModGeneralFunctions", "Device_Socket_Shutdown_Connection " & i.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Stops sockets 1 to intCurrentNumberOfSockets in turn. Each failure is caught inside
    ''' Device_Socket_Shutdown_Connection, so one bad socket does not stop the rest.
    ''' </summary>
    Private Sub Device_Socket_Shutdown_Connections_All()
        Dim i As Integer
        For i = 1 To intCurrentNumberOfSockets
            Call Device_Socket_Shutdown_Connection(i)
        Next
    End Sub


    ''' <summary>
    ''' Timer Elapsed handler that writes fixed text to the shutdown button and the current time to
    ''' a logic-debug label.
    ''' </summary>
    Private Sub TimerFired(sender As Object, e As System.Timers.ElapsedEventArgs)

        frmMain.cmdShutdownRequest.Text = "345"
        frmLogicDebug.lblChartName1.Text = Now.ToLongTimeString.ToString

    End Sub

    ''' <summary>
    ''' Linear search over user and system variable names, from 1 to vars + system vars. It returns
    ''' the first matching index, so duplicate names resolve to the lowest index, and -1 when
    ''' nothing matches. With no user variables at all it returns -1 without searching, even for a
    ''' system variable's name.
    ''' </summary>
    Public Function CheckVariableIndex(ByVal VariableName As String) As Integer

        Dim intIndex As Integer
        Dim intLoop As Integer
        Dim intReturnIndex As Integer

        intReturnIndex = 0

        If intCurrentNumberOfVars > 0 Then
            For intLoop = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                If VariableName = strVarName(intLoop) Then
                    intIndex = intLoop
                    intReturnIndex = 1
                    Exit For
                End If
            Next
        End If

        If intReturnIndex = 0 Then Return -1

        Return intIndex

    End Function

    ''' <summary>
    ''' Central writer for runtime variables. Indexes 1 to vars + system vars are valid; anything
    ''' else, including 0 and negatives, is logged as an error and the value is dropped. After
    ''' storing the value, it may queue the variable for the remote-client packet that
    ''' Client_RefreshData sends.
    ''' </summary>
    Public Sub SetVarRunTimeValue(ByVal VariableIndex As Integer, ByVal SetToValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, Optional ByVal CallersID As String = "")

        Dim strLoopCheck As String
        Dim myVariableName As String

        If VariableIndex > 0 And VariableIndex <= intCurrentNumberOfVars + intCurrentNumberOfSystemVars Then

            'Set the value
            '-------------------------------------------------
            strVarRunTimeValue(VariableIndex) = SetToValue

            'Only refresh if there is a large enough count remaining.  
            If strRemoteClientEnabled = "yes" And Client_ChangedVariables_Count < 10000 Then


                ' Each variable is queued once per packet: its already-changed flag blocks a
                ' second entry until Client_RefreshData clears it. The refresh reads values when
                ' it sends, so the latest value still goes out. For example, variable 5 changes
                ' "0" to "1" with count 3: count becomes 4, Index(4) = 5 and its flag is set. A
                ' later change to "2" before the refresh only stores "2". The OPC data-change
                ' caller skips both tests and can list an index twice.
                If CallersID = "DataChangeHandler for OPC" Or (Client_ChangedVariables_VariableHasAlreadyChanged(VariableIndex) = False _
                    And strVarRunTimeValue(VariableIndex) <> strVarRunTimePriorValue(VariableIndex)) Then

                    'Add to the updates server que
                    '---------------------------------------------------------------------
                    If VariableIndex <= intCurrentNumberOfVars Then
                        ' Only user variables enter the client queue. System variables, above
                        ' intCurrentNumberOfVars, still update their prior value and the debug
                        ' slot below without raising the count.
                        Client_ChangedVariables_Count += 1
                        Client_ChangedVariables_Index(Client_ChangedVariables_Count) = VariableIndex
                        Client_ChangedVariables_VariableHasAlreadyChanged(VariableIndex) = True
                    End If

                    'Add to the debug que
                    '-----------------------------------------------------------------------
                    myVariableName = strVarName(VariableIndex)

                    ' The prior value moves only on this path. Changes made while clients are
                    ' disabled, or while the queue holds 10000 entries, are later compared against
                    ' an older prior.
                    strVarRunTimePriorValue(VariableIndex) = strVarRunTimeValue(VariableIndex)

                    ' The debug arrays mirror the queue slot by count, so a system-variable change
                    ' overwrites the slot of the last queued user variable.
                    Client_DebugTheRefresh_Values(Client_ChangedVariables_Count) = strVarRunTimeValue(VariableIndex)
                    Client_DebugTheRefresh_VariableName(Client_ChangedVariables_Count) = strVarName(VariableIndex)
                    Client_DebugTheRefresh_VariableIndexes(Client_ChangedVariables_Count) = VariableIndex

                    Client_DebugTheRefresh_ChangedVariableCount = Client_ChangedVariables_Count
                End If
            End If
        Else
            ' Out-of-range messages name the chart and cell when the caller passed them. Str adds
            ' a leading space for non-negative numbers, so 12 prints as " 12".
            If ChartIndex = 0 And CellIndex = 0 Then
                strLoopCheck = "Variable index out of range (ChartIndex = 0 And CellIndex = 0), " & Str(VariableIndex) & "."
            Else
                strLoopCheck = "Variable index out of range, " & Str(VariableIndex) & ". Chart-Cell =" & strLogicName(ChartIndex) & "-" & strLogicCellName(ChartIndex, CellIndex)
            End If
            Call LogRecord("Error", "SetVarRunTimeValue", strLoopCheck)
        End If


    End Sub

    ''' <summary>
    ''' Returns the stored string for indexes 1 to vars + system vars. Any other index is logged and
    ''' "-9999" is returned, which callers cannot tell apart from a variable that really holds
    ''' "-9999".
    ''' </summary>
    Public Function GetVarRunTimeValue(ByVal VariableIndex As Integer, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, Optional ByVal CallersIDForLogging As String = "") As String

        If VariableIndex = 36 Then
            VariableIndex = VariableIndex
        End If

        If VariableIndex > 0 And VariableIndex <= intCurrentNumberOfVars + intCurrentNumberOfSystemVars Then
            Return strVarRunTimeValue(VariableIndex)

        Else
            Dim strLoopCheck As String
            If ChartIndex = 0 And CellIndex = 0 Then
                strLoopCheck = "Varible index out of range, " & Str(VariableIndex) & ". " & CallersIDForLogging
            Else
                strLoopCheck = "Varible index out of range, " & Str(VariableIndex) & ". Chart-Cell =" & strLogicName(ChartIndex) & "-" & strLogicCellName(ChartIndex, CellIndex)
            End If
            Call LogRecord("Error", "GetVarRunTimeValue", strLoopCheck)
            Return "-9999"
        End If


    End Function

    ''' <summary>
    ''' Replaces the first prefix-number-suffix group in DataString with the character of that code.
    ''' With prefix "&lt;" and suffix "&gt;", "AB&lt;13&gt;CD" has "&lt;" at 0-based 2, so
    ''' PrefixStartLocation is 3. The text after the prefix is "13&gt;CD", and "&gt;" sits at
    ''' position 3 there. The number is "13", the left part "AB" and the right part "CD", giving
    ''' "AB" &amp; Chr(13) &amp; "CD". Only the first group changes.
    ''' </summary>
    Public Function ControlCharsSearchAndReplace(ByVal DataString As String, ByVal ControlPrefix As String, ByVal ControlSuffix As String) As String

        Dim NewString As String
        Dim TempString As String
        Dim TempStringLeft As String
        Dim TempStringMiddle As String
        Dim TempStringRight As String
        Dim TempStringNumericPart As String
        Dim PrefixStartLocation As Integer
        Dim PrefixLength As Integer
        Dim SuffixStartLocation As Integer
        Dim SuffixLength As Integer
        Dim NumericPartLoc As Integer
        Dim IntegerNumericPart As Integer

        NewString = DataString
        TempString = DataString

        ' IndexOf is 0-based and returns -1 when the prefix is absent, so adding 1 gives a 1-based
        ' position usable with Mid, with 0 meaning not found.
        PrefixStartLocation = DataString.IndexOf(ControlPrefix) + 1

        If PrefixStartLocation > 0 Then
            PrefixLength = ControlPrefix.Length
            SuffixLength = ControlSuffix.Length

            TempStringRight = Mid(TempString, PrefixStartLocation + PrefixLength)
            SuffixStartLocation = TempStringRight.IndexOf(ControlSuffix) + 1

            If SuffixStartLocation > 0 Then

                ' The number runs from the start of the remaining text up to the suffix. If the
                ' suffix follows the prefix directly, the number is empty, IsNumeric rejects it,
                ' and the string comes back unchanged.
                NumericPartLoc = SuffixStartLocation - 1
                TempStringNumericPart = Mid(TempStringRight, 1, NumericPartLoc)


                ' IsNumeric accepts forms such as " 13" or "1.5", and CInt rounds "1.5" to 2.
                ' Codes outside 1 to 255 leave the string unchanged. Chr maps codes above 127
                ' through the system's ANSI code page.
                If IsNumeric(TempStringNumericPart) Then
                    IntegerNumericPart = CInt(TempStringNumericPart)

                    If IntegerNumericPart > 0 And IntegerNumericPart < 256 Then

                        If PrefixStartLocation < 2 Then
                            TempStringLeft = ""
                        Else
                            TempStringLeft = Mid(TempString, 1, PrefixStartLocation - 1)
                        End If

                        TempStringMiddle = Chr(IntegerNumericPart)
                        ' The right part skips both the number and the suffix: NumericPartLoc + 1
                        ' is where the suffix starts, and SuffixLength more moves past it.
                        TempStringRight = Mid(TempStringRight, NumericPartLoc + 1 + SuffixLength)

                        NewString = TempStringLeft & TempStringMiddle & TempStringRight
                    End If
                End If
            End If
        End If

        Return NewString

    End Function

    ''' <summary>
    ''' Polls the command variables once per call. A start or stop command is any value other than
    ''' "0" or empty; after acting on it, the command is reset to "0", so one setting triggers one
    ''' action. Status variables are rewritten on each pass.
    ''' </summary>
    Public Sub MainLoop_CheckAllCommandVariables()

        Dim i As Integer
        Dim strTempValue As String

        'Check the commands for the DBBrowser dataablse connections/disconnections/statuses.  
        '-------------------------------------------------------------------------------------------
        For i = 1 To intCurrentNumberOfDBBrowserDatabases
            If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower = "yes" Then

                ' The start-command and status settings must be numeric text, because CInt turns
                ' them into variable indexes.
                strTempValue = GetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_StartCommand(i)), 0, 0, "MainLoop_CheckAllCommandVariables")
                If strTempValue <> "0" And strTempValue <> "" Then
                    Call DBBrowser_StartDBConnection(i)
                    Call SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_StartCommand(i)), "0", 0, 0, "MainLoop_CheckAllCommandVariables")
                End If

                ' A stop-command setting of "-1" means no stop variable is configured, and the
                ' stop check is skipped.
                If strDBBrowseDatabase_Variable_StopCommand(i) <> "-1" Then
                    strTempValue = GetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_StopCommand(i)), 0, 0, "MainLoop_CheckAllCommandVariables")
                    If strTempValue <> "0" And strTempValue <> "" Then
                        Call DBBrowser_StopDBConnection(i)
                        Call SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_StopCommand(i)), "0", 0, 0, "MainLoop_CheckAllCommandVariables")
                    End If
                End If

                ' Status is pushed on every pass, so state changes made by
                ' DBBrowseDatabase_ConnectionTest reach the status variable within one pass.
                Call SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_Status(i)), DBBrowseDatabase_ConnectionState(i), 0, 0, "MainLoop_CheckAllCommandVariables")
            End If
        Next i


        'Check the commands for the socket connections/disconnections/statuses.  
        '-------------------------------------------------------------------------------------------
        For i = 1 To intCurrentNumberOfSockets

            ' Socket settings compare to exact "yes", whereas the database settings above are
            ' lowercased before comparing.
            If strDevice_Socket_UseCommandAndStatusVariables(i) = "yes" Then

                strTempValue = GetVarRunTimeValue(CInt(strDevice_Socket_StartCommandVariable(i)), 0, 0, "MainLoop_CheckAllCommandVariables")
                If strTempValue <> "0" And strTempValue <> "" Then
                    Call LogRecord("Device", "ModGeneralFunctions", "Process Start Command-IP " & strDevice_Socket_IPAddress(i) & "-Port " & strDevice_Socket_PortID(i))
                    Call Device_Socket_Startup_Connection(i)
                End If
                ' Socket command variables are reset to "0" on every pass whether or not they
                ' fired. The database commands are reset only after acting.
                Call SetVarRunTimeValue(CInt(strDevice_Socket_StartCommandVariable(i)), "0", 0, 0, "MainLoop_CheckAllCommandVariables")

                strTempValue = GetVarRunTimeValue(CInt(strDevice_Socket_StopCommandVariable(i)), 0, 0, "MainLoop_CheckAllCommandVariables")
                If strTempValue <> "0" And strTempValue <> "" Then
                    Call LogRecord("Device", "ModGeneralFunctions", "Process Stop Command-IP " & strDevice_Socket_IPAddress(i) & "-Port " & strDevice_Socket_PortID(i))
                    Call Device_Socket_Shutdown_Connection(i)
                End If
                Call SetVarRunTimeValue(CInt(strDevice_Socket_StopCommandVariable(i)), "0", 0, 0, "")

                ' The status value is read and written back unchanged. Going through
                ' SetVarRunTimeValue lets it be queued for remote clients whenever it differs from
                ' the last queued prior.
                strTempValue = GetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(i)), 0, 0, "MainLoop_CheckAllCommandVariables")
                Call SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(i)), strTempValue, 0, 0, "MainLoop_CheckAllCommandVariables")
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Opens one DB browser connection by type: "NativeSQL" through SqlClient or "ODBC" through the
    ''' ODBC provider. Any other type string changes nothing except the status push at the end. New
    ''' connection and command objects are created on every call.
    ''' </summary>
    Public Sub DBBrowser_StartDBConnection(ByVal DBIndex As Integer)

        Dim i As Integer
        Dim strTempLastError As String

        strTempLastError = ""
        i = DBIndex

        If strDBBrowseDatabase_NativeOrODBCType(i) = "NativeSQL" Then
            Try

                'Connect to the Systems database
                '------------------------------------------------------------------------------------
                myDBBrowserConnection(i) = New System.Data.SqlClient.SqlConnection
                myDBBrowserCommand(i) = New System.Data.SqlClient.SqlCommand

                If myDBBrowserConnection(i).State = ConnectionState.Open Then myDBBrowserConnection(i).Close()

                myDBBrowserConnection(i).ConnectionString = strDBBrowseDatabase_ConnectionString(i)
                Call LogRecord("Trace", "modGeneralFunctions-InitializeAll", "DB Connection String: " & myDBBrowserConnection(i).ConnectionString)

                ' The attempt time is stamped before Open, so it is recorded even when Open
                ' throws.
                DBBrowseDatabase_LastConnectionAttempt(i) = Now.ToString
                myDBBrowserConnection(i).Open()
                myDBBrowserCommand(i).Connection = myDBBrowserConnection(i)

                DBBrowseDatabase_ConnectionState(i) = "Connected"
                DBBrowseDatabase_ConnectedSince(i) = Now.ToString
                ' After a successful Open, the test query runs for every browser database, not
                ' only this one.
                DBBrowseDatabase_ConnectionTest()
            Catch ex As Exception
                ' LogRecord with "Error" has just put the formatted error line on the flash label,
                ' so reading the label back captures that line as the last error text.
                Call LogRecord("Error", "modGeneralFunctions", "Connect to Native SQL Database for DBBrowser failed-" & ex.ToString)
                strTempLastError = frmMain.lblFlashMessage.Text
                DBBrowseDatabase_ConnectionState(i) = "FailedToConnect"
            End Try
        End If    'Connect to a native SQL Database

        If strDBBrowseDatabase_NativeOrODBCType(i) = "ODBC" Then
            Try
                myDBBrowserODBCConnection(i) = New System.Data.Odbc.OdbcConnection
                myDBBrowserODBCCommand(i) = New System.Data.Odbc.OdbcCommand

                If myDBBrowserODBCConnection(i).State = ConnectionState.Open Then myDBBrowserODBCConnection(i).Close()

                myDBBrowserODBCConnection(i).ConnectionString = strDBBrowseDatabase_ConnectionString(i)

                DBBrowseDatabase_LastConnectionAttempt(i) = Now.ToString
                myDBBrowserODBCConnection(i).Open()

                myDBBrowserODBCCommand(i).Connection = myDBBrowserODBCConnection(i)

                DBBrowseDatabase_ConnectionState(i) = "Connected"
                DBBrowseDatabase_ConnectedSince(i) = Now.ToString
                DBBrowseDatabase_ConnectionTest()

            Catch ex As Exception
                Call LogRecord("Error", "modGeneralFunctions", "Connect to ODBC Database for DBBrowser failed-" & ex.ToString)
                strTempLastError = frmMain.lblFlashMessage.Text
                DBBrowseDatabase_ConnectionState(i) = "FailedToConnect"
            End Try 'ODBC Database
        End If

        ' On success the last-error variable receives an empty string, which clears any earlier
        ' failure text.
        If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower = "yes" Then
            Call SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_Status(i)), DBBrowseDatabase_ConnectionState(i), 0, 0, "DBBrowser_StartDBConnection")
            Call SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_LastErrorMsg(i)), strTempLastError, 0, 0, "DBBrowser_StartDBConnection")
        End If

    End Sub

    ''' <summary>
    ''' Closes the connection only when its state is "Connected". Databases in "Disconnected" or
    ''' "FailedToConnect" skip Close and still become "Stopped". DBBrowseDatabase_ConnectionTest
    ''' then leaves stopped databases out.
    ''' </summary>
    Public Sub DBBrowser_StopDBConnection(ByVal DBIndex As Integer)

        Dim i As Integer

        i = DBIndex
        If strDBBrowseDatabase_NativeOrODBCType(i) = "NativeSQL" And DBBrowseDatabase_ConnectionState(i) = "Connected" Then myDBBrowserConnection(i).Close()
        If strDBBrowseDatabase_NativeOrODBCType(i) = "ODBC" And DBBrowseDatabase_ConnectionState(i) = "Connected" Then myDBBrowserODBCConnection(i).Close()

        DBBrowseDatabase_ConnectionState(i) = "Stopped"
        If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower = "yes" Then Call SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_Status(i)), DBBrowseDatabase_ConnectionState(i), 0, 0, "DBBrowser_StopDBConnection")

        'Update the timing/connection status variables
        '---------------------------------------------------------------------------------
        DBBrowseDatabase_DisconnectedSince(i) = Now.ToString
        DBBrowseDatabase_ConnectedSince(i) = ""

    End Sub

    ''' <summary>
    ''' Array elements live as separate variables named base name, underscore, element number. For
    ''' variable 12 named "Temps" and ArrayIndex 3, the name "Temps_3" is looked up with
    ''' CheckVariableIndex and that variable's value is returned. An unknown element or an
    ''' out-of-range base index gives "-9999" after logging.
    ''' </summary>
    Public Function GetArrayVarRunTimeValue(ByVal VariableIndex As Integer, ByVal ArrayIndex As Integer, ByVal ChartIndex As Integer, ByVal CellIndex As Integer) As String
        Dim strLoopCheck As String

        If VariableIndex = 36 Then
            VariableIndex = VariableIndex
        End If

        If VariableIndex > 0 And VariableIndex <= intCurrentNumberOfVars + intCurrentNumberOfSystemVars Then
            Dim myArrayName As String
            Dim myVariableName As String
            Dim NewArrayIndex As Integer
            Dim NewArrayValue As String
            myVariableName = strVarName(VariableIndex)
            myArrayName = myVariableName & "_" & ArrayIndex.ToString
            ' The element is found by a linear name search on every call, so the cost grows with
            ' the number of variables.
            NewArrayIndex = CheckVariableIndex(myArrayName)

            If NewArrayIndex > 0 And NewArrayIndex <= intCurrentNumberOfVars + intCurrentNumberOfSystemVars Then
                NewArrayValue = GetVarRunTimeValue(NewArrayIndex, ChartIndex, CellIndex)
                Return NewArrayValue
            Else
                strLoopCheck = "Array Varible " & myArrayName & " not recognized, " & Str(NewArrayIndex) & ". Chart-Cell =" & Str(ChartIndex) & "-" & Str(CellIndex)
                Call LogRecord("Error", "GetArrayVarRunTimeValue", strLoopCheck)
                Return "-9999"
            End If

        Else
            If ChartIndex = 0 And CellIndex = 0 Then
                strLoopCheck = "Varible index out of range, " & Str(VariableIndex) & "."
            Else
                strLoopCheck = "Varible index out of range, " & Str(VariableIndex) & ". Chart-Cell =" & Str(ChartIndex) & "-" & Str(CellIndex)
            End If
            Call LogRecord("Error", "GetVarRunTimeValue", strLoopCheck)

            Return "-9999"
        End If
    End Function

    ''' <summary>
    ''' Writes one array element, located the same way as in GetArrayVarRunTimeValue. The write goes
    ''' through SetVarRunTimeValue with chart and cell 0, so it is queued for clients like any other
    ''' change. The chart and cell passed in appear only in this method's own error messages.
    ''' </summary>
    Public Sub SetArrayVarRunTimeValue(ByVal VariableIndex As Integer, ByVal SetToValue As String, ByVal ArrayIndex As Integer, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)
        Dim strLoopCheck As String

        If VariableIndex > 0 And VariableIndex <= intCurrentNumberOfVars + intCurrentNumberOfSystemVars Then
            Dim myArrayName As String
            Dim myVariableName As String
            Dim NewArrayIndex As Integer
            myVariableName = strVarName(VariableIndex)
            myArrayName = myVariableName & "_" & ArrayIndex.ToString
            NewArrayIndex = CheckVariableIndex(myArrayName)

            If NewArrayIndex > 0 And NewArrayIndex <= intCurrentNumberOfVars + intCurrentNumberOfSystemVars Then
                Call SetVarRunTimeValue(NewArrayIndex, SetToValue, 0, 0, "modGeneralFunctions, SetArrayVarRunTimeValue")
            Else
                strLoopCheck = "Array Varible " & myArrayName & " not recognized, " & Str(NewArrayIndex) & ". Chart-Cell =" & Str(ChartIndex) & "-" & Str(CellIndex)
                Call LogRecord("Error", "SetArrayVarRunTimeValue", strLoopCheck)
            End If
        Else
            If ChartIndex = 0 And CellIndex = 0 Then
                strLoopCheck = "Varible index out of range, " & Str(VariableIndex) & "."
            Else
                strLoopCheck = "Varible index out of range, " & Str(VariableIndex) & ". Chart-Cell =" & Str(ChartIndex) & "-" & Str(CellIndex)
            End If
            Call LogRecord("Error", "SetArrayVarRunTimeValue", strLoopCheck)
        End If

    End Sub

    ''' <summary>
    ''' Sends the head entry of the Modbus write buffer to the rack and then removes it. The buffer
    ''' is four parallel 1-based arrays (value, rack, slot, output) holding
    ''' tcpModbusClient_WriteBufferCurrentCount entries. Modbus_ResetAllOutputs and the RFID
    ''' handling in ModbusCheckSocketForData fill it.
    ''' </summary>
    Public Sub Modbus_WriteOutputValueFromBuffer()

        Dim intLoop As Integer
        Dim intTestForTrue As Integer
        Dim intDigitalOutVal As Integer
        Dim LogDetails As String
        Dim intSlotIndex As Integer
        Dim intRackIndex As Integer
        Dim intOutputIndex As Integer
        Dim intNewWriteValue As Integer


        intSlotIndex = tcpModbusClient_WriteSlot(1)
        intRackIndex = tcpModbusClient_WriteRack(1)
        intOutputIndex = tcpModbusClient_WriteOutput(1)
        intNewWriteValue = tcpModbusClient_WriteBuffer(1)

        If Not tcpModbusClient_WriteBufferCurrentCount >= 1 Then
            MbusNeedToWrite = False
        Else

            MbusWrite = True

            ' For the RFID slot type, the buffered value is sent as the whole word.
            If strIO_SlotType(1, intSlotIndex) = "Turck Dual Channel RFID (BL67-2RFID_S)" Then
                intDigitalOutVal = tcpModbusClient_WriteBuffer(1)
            End If

            'Write the 8 digital outputs of the slot as one word
            '----------------------------------------------------------------------------------------------------
            If strIO_SlotType(1, intSlotIndex) = "8 Dig Ins followed by 8 Dig Outs" Then

                ' For the digital slot type, outputs 9 to 16 are packed into one word, output 16
                ' first, so it ends up as bit 7 and output 9 as bit 0. The target output takes the
                ' new value; the others come from strIO_IOLastValue. With all last values 0 and
                ' output 11 set to 1, outputs 16 to 12 add zeros, output 11 adds a 1, and outputs
                ' 10 and 9 shift it to 4, binary 100. Other slot types send 0.
                intDigitalOutVal = 0
                If intSlotIndex = 2 Then intSlotIndex = 2
                For intLoop = 16 To 9 Step -1
                    'Output 16 is 1st value in array, 9 is last (8th) value in array
                    'Get the current values for all but the current output we are changing.  The current value is still
                    'where we are going to write to.  We'll get that value by writing a 2 (for don't replace) to that output in the output file
                    'and live with the current value in that part of the array.  When we write that array, it will replace that value with the values
                    'already in the output data
                    If intLoop = intOutputIndex Then
                        intTestForTrue = intNewWriteValue
                        ' The new value is remembered, so a later write to another output of this
                        ' slot keeps this one as it is.
                        strIO_IOLastValue(1, intSlotIndex, intLoop) = intNewWriteValue 'New output value
                    Else
                        intTestForTrue = CInt(strIO_IOLastValue(1, intSlotIndex, intLoop))   'CurrentOutput
                    End If
                    If intTestForTrue = 1 Then
                        intDigitalOutVal = intDigitalOutVal * 2 + 1
                    Else
                        intDigitalOutVal = intDigitalOutVal * 2
                    End If
                Next intLoop

            End If

            MbusWriteArray(0) = intDigitalOutVal
            Dim myTempSlot As Integer
            Dim myTempSlotMod As Integer
            Dim myTempSlotIncr As Integer
            myTempSlot = tcpModbusClient_WriteSlot(1)


            ' Register address: slot 1 writes at 36864 and each later slot 32 higher, so slot 3
            ' writes at 36864 + 64 = 36928.
            If myTempSlot > 1 Then myTempSlotMod = (myTempSlot - 1) * 32 Else myTempSlotMod = 0
            myTempSlotIncr = 36864 + myTempSlotMod
            ' MbusWriteArray(0) carries the word. Modbus_Write stops polling and starts the
            ' response timeout.
            Call Modbus_Write(myTempSlotIncr, MbusWriteArray)

            If intSlotIndex = 2 And intOutputIndex = 15 Then intSlotIndex = intSlotIndex

            LogDetails = "Rack = " & intRackIndex.ToString & ", Slot=" & intSlotIndex.ToString & ", Output=" & intOutputIndex.ToString & ", Value=" & intNewWriteValue.ToString
            LogDetails = LogDetails & ", Number of buffered writes =" & (tcpModbusClient_WriteBufferCurrentCount - 1).ToString
            Call LogRecord("IO", "ValueWrittenToRack", LogDetails)

            ' With one entry, the head slot is zeroed. With more, every entry moves down one and
            ' the old last slot is zeroed: A, B, C become B, C and the count drops from 3 to 2.
            If tcpModbusClient_WriteBufferCurrentCount = 1 Then
                tcpModbusClient_WriteBufferCurrentCount = 0
                tcpModbusClient_WriteBuffer(1) = 0
                tcpModbusClient_WriteRack(1) = 0
                tcpModbusClient_WriteSlot(1) = 0
                tcpModbusClient_WriteOutput(1) = 0
            End If


            If tcpModbusClient_WriteBufferCurrentCount > 1 Then
                For intLoop = 1 To tcpModbusClient_WriteBufferCurrentCount - 1
                    tcpModbusClient_WriteBuffer(intLoop) = tcpModbusClient_WriteBuffer(intLoop + 1)
                    tcpModbusClient_WriteRack(intLoop) = tcpModbusClient_WriteRack(intLoop + 1)
                    tcpModbusClient_WriteSlot(intLoop) = tcpModbusClient_WriteSlot(intLoop + 1)
                    tcpModbusClient_WriteOutput(intLoop) = tcpModbusClient_WriteOutput(intLoop + 1)

                Next intLoop
                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 0
                tcpModbusClient_WriteRack(tcpModbusClient_WriteBufferCurrentCount) = 0
                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = 0
                tcpModbusClient_WriteOutput(tcpModbusClient_WriteBufferCurrentCount) = 0
                tcpModbusClient_WriteBufferCurrentCount = tcpModbusClient_WriteBufferCurrentCount - 1
            End If

        End If

        MbusNeedToWrite = True

        ' MbusWrite ends True on every path, so the next reply on the socket goes through the
        ' write branch of ModbusCheckSocketForData.
        MbusWrite = True

    End Sub

    ''' <summary>
    ''' Sends a Modbus TCP Read Holding Registers request (function 3) to unit 1. The 12-byte frame
    ''' is a 7-byte header (transaction 0, protocol 0, length 6, unit) and five PDU bytes, with
    ''' address and count big-endian. StartAddress 1000 and Length 64 give address bytes 3 and 232
    ''' (3 × 256 + 232 = 1000) and count bytes 0 and 64. Values below 0 or above 65535 make CByte
    ''' throw.
    ''' </summary>
    Public Sub Modbus_Read(ByVal StartAddress As Integer, ByVal Length As Integer)
        Dim command(11) As Byte
        Dim intStarAddressLSB As Integer
        Dim intStarAddressMSB As Integer
        Dim intValueLSB As Integer
        Dim intValueMSB As Integer
        Dim i As Integer


        intStarAddressLSB = StartAddress Mod 256
        intStarAddressMSB = StartAddress \ 256
        intValueLSB = Length Mod 256
        intValueMSB = Length \ 256

        command(0) = CByte(0)    'tTrasaction ID MSB, fixed to 00
        command(1) = CByte(0)   'tTrasaction ID LSB, fixed to 00
        command(2) = CByte(0)    'Protocol ID MSB, fixed to 00
        command(3) = CByte(0)    'Protocol ID LSB, fixed to 00
        command(4) = CByte(0)    'Message Length MSB, fixed to 00
        command(5) = CByte(6)   'Message Length LSB
        command(6) = CByte(1)   'Unit ID = 1, Rack IP address as server
        command(7) = CByte(3)    'Modbus Function Code, Read = 3
        command(8) = CByte(intStarAddressMSB)    'Reference number of data to be read, MSB
        command(9) = CByte(intStarAddressLSB)    'Reference number of data to be read, LSB
        command(10) = CByte(intValueMSB)  ' MSB of number of data to be read
        command(11) = CByte(intValueLSB)  ' LSB of number of data to be read

        ' MbusRead tells ModbusCheckSocketForData to decode the reply as input data, and clearing
        ' MbusWrite keeps its write branch from running.
        MbusRead = True
        MbusWrite = False

        Dim watch = System.Diagnostics.Stopwatch.StartNew()

        ' The frame is built even when the rack is not connected; only the socket write is
        ' skipped.
        If tcpModbusClient_IsConnected Then networkStreamModbus.Write(command, 0, command.Length)


        ' The debug text lists each byte with a leading comma, such as
        ' ",0,0,0,0,0,6,1,3,3,232,0,64" for the example above.
        i = 0
        tcpModbusClient_LastValueSent = ""
        For i = 0 To 11
            tcpModbusClient_LastValueSent = tcpModbusClient_LastValueSent & "," & command(i).ToString
        Next i
        tcpModbusClient_LastValueSentTimestamp = Now.ToString("HH:mm:ss.fff")

        ' The timeout timer runs until ModbusCheckSocketForData sees reply bytes and disables it.
        frmMain.tmrModbusTCPTimeout.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds and sends the same 12-byte read frame as Modbus_Read, with the same flags, debug text
    ''' and timeout start.
    ''' </summary>
    Public Sub Modbus_Read_6Words(ByVal StartAddress As Integer, ByVal Length As Integer)
        Dim command(11) As Byte
        Dim intStarAddressLSB As Integer
        Dim intStarAddressMSB As Integer
        Dim intValueLSB As Integer
        Dim intValueMSB As Integer
        Dim i As Integer


        intStarAddressLSB = StartAddress Mod 256
        intStarAddressMSB = StartAddress \ 256
        intValueLSB = Length Mod 256
        intValueMSB = Length \ 256

        command(0) = CByte(0)    'tTrasaction ID MSB, fixed to 00
        command(1) = CByte(0)   'tTrasaction ID LSB, fixed to 00
        command(2) = CByte(0)    'Protocol ID MSB, fixed to 00
        command(3) = CByte(0)    'Protocol ID LSB, fixed to 00
        command(4) = CByte(0)    'Message Length MSB, fixed to 00
        command(5) = CByte(6)   'Message Length LSB
        command(6) = CByte(1)   'Unit ID = 1, Rack IP address as server
        command(7) = CByte(3)    'Modbus Function Code, Read = 3
        command(8) = CByte(intStarAddressMSB)    'Reference number of data to be read, MSB
        command(9) = CByte(intStarAddressLSB)    'Reference number of data to be read, LSB
        command(10) = CByte(intValueMSB)  ' MSB of number of data to be read
        command(11) = CByte(intValueLSB)  ' LSB of number of data to be read


        MbusRead = True
        MbusWrite = False

        Dim watch = System.Diagnostics.Stopwatch.StartNew()
        If tcpModbusClient_IsConnected Then networkStreamModbus.Write(command, 0, command.Length)


        i = 0
        tcpModbusClient_LastValueSent = ""
        For i = 0 To 11
            tcpModbusClient_LastValueSent = tcpModbusClient_LastValueSent & "," & command(i).ToString
        Next i
        tcpModbusClient_LastValueSentTimestamp = Now.ToString("HH:mm:ss.fff")

        frmMain.tmrModbusTCPTimeout.Enabled = True

    End Sub

    'Length is the number of registers - 1 for each bit
    Public Sub Modbus_Write(ByVal StartAddress As Integer, ByVal WriteData() As Integer)
        ' Sends a Modbus TCP Write Multiple Registers request (function 16). The register count is
        ' UBound minus LBound of WriteData. The loop sends elements LBound to UBound - 1, so with
        ' bounds 0 to 1, exactly one register, WriteData(0), is sent.
        Dim command(22) As Byte
        Dim intStarAddressLSB As Integer
        Dim intStarAddressMSB As Integer
        Dim intValueLSB As Integer
        Dim intValueMSB As Integer
        Dim i As Integer
        Dim k As Integer

        MbusWriteArrayLen = UBound(WriteData) - LBound(WriteData)
        intStarAddressLSB = StartAddress Mod 256
        intStarAddressMSB = StartAddress \ 256
        intValueLSB = MbusWriteArrayLen Mod 256
        intValueMSB = MbusWriteArrayLen \ 256


        command(0) = CByte(0)    'tTrasaction ID MSB, fixed to 00
        command(1) = CByte(0)    'tTrasaction ID LSB, fixed to 00
        command(2) = CByte(0)    'Protocol ID MSB, fixed to 00
        command(3) = CByte(0)    'Protocol ID LSB, fixed to 00
        command(4) = CByte(0)    'Message Length MSB, fixed to 00
        ' Byte 5 counts the bytes that follow it: unit, function, two address bytes, two count
        ' bytes, the byte count and two bytes per register, which is 7 + 2n. One register gives 9.
        command(5) = CByte(7 + 2 * MbusWriteArrayLen)    'Subsequent Bytes (Dependent on command)
        command(6) = CByte(1)   'Unit ID = 1, Rack IP address as server
        command(7) = CByte(16)   'Function Code, Write = 16
        command(8) = CByte(intStarAddressMSB)    'Starting address of register to be written, MSB
        command(9) = CByte(intStarAddressLSB)    'Starting address of register to be writen, LSB
        command(10) = CByte(0)    'MSB of number of registers written
        command(11) = CByte(MbusWriteArrayLen)    'LSB of number of registers written. Command.Length MUST equal Command.Length @7 & 11 + 13
        command(12) = CByte(2 * MbusWriteArrayLen) ' (2*number of registers).  = Bytecount

        k = 0
        Dim intLoop As Integer
        ' Each value is split big-endian: 4 becomes 0, 4 and 300 becomes 1, 44. The 23-byte buffer
        ' holds at most five registers (13 + 2 × 5). Negative values or values above 65535 make
        ' CByte throw.
        For intLoop = LBound(WriteData) To UBound(WriteData) - 1
            intValueLSB = WriteData(intLoop) Mod 256
            intValueMSB = WriteData(intLoop) \ 256

            k = k + 1
            command(k + 12) = CByte(intValueMSB)
            k = k + 1
            command(k + 12) = CByte(intValueLSB)
        Next


        i = 0
        tcpModbusClient_LastValueSent = ""
        ' Only the first 15 bytes, one register's frame, go into the debug text.
        For i = 0 To 14
            tcpModbusClient_LastValueSent = tcpModbusClient_LastValueSent & "," & command(i).ToString
        Next i
        tcpModbusClient_LastValueSentTimestamp = Now.ToString("HH:mm:ss.fff")

        MbusRead = False
        MbusWrite = True

        ' Polling stops while a write is in flight. ModbusCheckSocketForData turns it back on once
        ' the write buffer is empty.
        frmMain.tmrModbusTCPPollRate.Enabled = False

        ' k + 13 is the real frame length, 15 bytes for one register.
        If tcpModbusClient_IsConnected Then networkStreamModbus.Write(command, 0, k + 13)
        frmMain.tmrModbusTCPTimeout.Enabled = True

    End Sub
    ''' <summary>
    ''' Collects one rack reply. It reads the bytes waiting on the socket and records them for
    ''' display. Then, by the MbusRead and MbusWrite flags the last sender set, it either decodes
    ''' input data and resumes polling, or sends the next buffered write. Nothing happens while no
    ''' bytes are available.
    ''' </summary>
    Public Sub ModbusCheckSocketForData()

        Dim i As Integer
        Dim n As Integer
        ' The receive array is allocated on each call, so positions beyond the bytes read hold 0.
        Dim bytesReceived(tcpModbusClient.ReceiveBufferSize) As Byte
        Dim TempbytesReceivedSlot As Byte
        Dim IO_bit_status(0 To 9) As Integer
        Dim intAvailable As Integer
        Dim intLoop As Integer

        If intCurrentNumberOfRacks = 0 Then Exit Sub

        'Check for data on the Modbus TCP socket, read if it is there
        '---------------------------------------------------------------------------
        intAvailable = tcpModbusClient.Available
        If intAvailable > 0 Then

            'There is data on the socket
            frmMain.tmrModbusTCPTimeout.Enabled = False
            ' The timeout timer stops as soon as any reply bytes arrive.
            If tcpModbusClient_IsConnected Then networkStreamModbus.Read(bytesReceived, 0, intAvailable)

            i = 0
            tcpModbusClient_LastValueReceived = ""
            For i = 0 To intAvailable - 1
                tcpModbusClient_LastValueReceived = tcpModbusClient_LastValueReceived & "," & bytesReceived(i).ToString
            Next i
            tcpModbusClient_LastValueReceivedTimestamp = Now.ToString("HH:mm:ss.fff")

            tcpModbusClient_LastResponseTime = frmMain.tmrModbusTCPTimeout.ToString

            If MbusRead Then
                'This will update the new input data

                If intCurrentNumberOfSlots > 0 Then

                    ' Each slot takes 64 bytes, starting at offset 10 of the reply: slot 1 uses
                    ' bytes 10 to 73, slot 2 bytes 74 to 137, and so on.
                    intLoop = 10
                    For n = 1 To intCurrentNumberOfSlots
                        strIO_SlotLastReturnedData(n) = ""
                        For i = 1 To 64
                            bytIO_SlotReturnedData(n, i) = bytesReceived(intLoop)
                            strIO_SlotLastReturnedData(n) = strIO_SlotLastReturnedData(n) & bytesReceived(intLoop).ToString & ","
                            intLoop += 1
                        Next i
                    Next n

                    For n = 1 To intCurrentNumberOfSlots

                        ' For digital slots, the first data byte holds inputs 1 to 8, least
                        ' significant bit first; byte 5 (binary 101) sets inputs 1 and 3 to 1 and
                        ' the rest to 0. Each input's mapped variable is written on every poll.
                        ' Unchanged values are not queued for clients, because they equal the
                        ' prior value.
                        If strIO_SlotType(1, n) = "8 Dig Ins followed by 8 Dig Outs" Then
                            TempbytesReceivedSlot = bytIO_SlotReturnedData(n, 1)
                            For i = 1 To 8
                                If TempbytesReceivedSlot Mod 2 <> 0 Then
                                    lngIO_IOCurrentInputValues(1, n, i) = 1
                                    Call SetVarRunTimeValue(intIO_MappingVarIndex(1, n, i), "1", 0, 0, "ModbusCheckSocketForData")
                                Else
                                    lngIO_IOCurrentInputValues(1, n, i) = 0
                                    Call SetVarRunTimeValue(intIO_MappingVarIndex(1, n, i), "0", 0, 0, "ModbusCheckSocketForData")
                                End If

                                TempbytesReceivedSlot = CByte(TempbytesReceivedSlot \ 2)
                            Next i

                        End If

                        ' For the RFID slot type, the first data byte is split into
                        ' IO_bit_status(1) to (8), least significant bit first. A per-slot state
                        ' string in strIO_SlotState then decides which commands to queue. Queued
                        ' entries carry only value and slot and set MbusNeedToWrite. The values 0,
                        ' 128 and 144 are queued under the code's own Trigger1 and Reset1 labels.
                        If strIO_SlotType(1, n) = "Turck Dual Channel RFID (BL67-2RFID_S)" Then

                            TempbytesReceivedSlot = bytIO_SlotReturnedData(n, 1)
                            For i = 1 To 8
                                If TempbytesReceivedSlot Mod 2 <> 0 Then
                                    IO_bit_status(i) = 1
                                Else
                                    IO_bit_status(i) = 0
                                End If
                                TempbytesReceivedSlot = CByte(TempbytesReceivedSlot \ 2)
                            Next i

                            ' An empty state becomes "InitialStart" on the first reply for the
                            ' slot.
                            If strIO_SlotState(1, n) = "" Then strIO_SlotState(1, n) = "InitialStart"
                            ' While bit 4 is 0, the slot is queued 0 and then 128, only once,
                            ' guarded by the "RFID_EnableCommandSent" state.
                            If IO_bit_status(4) = 0 And strIO_SlotState(1, n) <> "RFID_EnableCommandSent" Then
                                tcpModbusClient_WriteBufferCurrentCount += 1 'Trigger1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 0
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n

                                tcpModbusClient_WriteBufferCurrentCount += 1 'Reset1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 128
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n

                                MbusNeedToWrite = True
                                strIO_SlotState(1, n) = "RFID_EnableCommandSent"
                            End If

                            ' In "InitialStart", the slot is queued 128 and then 144 and moves to
                            ' "RFID_ReadCommandSent".
                            If strIO_SlotState(1, n) = "InitialStart" Then
                                tcpModbusClient_WriteBufferCurrentCount += 1 'Reset1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 128
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n

                                tcpModbusClient_WriteBufferCurrentCount += 1 'Trigger1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 144
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n

                                MbusNeedToWrite = True
                                strIO_SlotState(1, n) = "RFID_ReadCommandSent"
                            End If

                            ' The same 128, 144 pair is queued again whenever bits 7 and 3 are
                            ' both 0 and the state is not already "RFID_ReadCommandSent".
                            If strIO_SlotState(1, n) <> "RFID_ReadCommandSent" And IO_bit_status(7) = 0 And IO_bit_status(3) = 0 Then

                                tcpModbusClient_WriteBufferCurrentCount += 1 'Reset1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 128
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n

                                tcpModbusClient_WriteBufferCurrentCount += 1 'Trigger1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 144
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n

                                MbusNeedToWrite = True

                                strIO_SlotState(1, n) = "RFID_ReadCommandSent"
                            End If

                            ' With bit 3 low, bits 4, 5 and 7 high and bit 8 low, a single 128 is
                            ' queued. The state passes through "Triggered_WaitingForTag" and ends
                            ' as "RFID_ResetReadCommandSent".
                            If IO_bit_status(3) = 0 And IO_bit_status(4) = 1 And IO_bit_status(5) = 1 And IO_bit_status(7) = 1 And IO_bit_status(8) = 0 Then

                                strIO_SlotState(1, n) = "Triggered_WaitingForTag"

                                tcpModbusClient_WriteBufferCurrentCount += 1 'Reset1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 128
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n

                                MbusNeedToWrite = True

                                strIO_SlotState(1, n) = "RFID_ResetReadCommandSent"

                            End If

                            ' When bits 2 to 5 are high and bit 7 is not, byte 5 of the slot data
                            ' is stored as input 1 and written to its variable as a number. This
                            ' happens once per reading, guarded by "Done_WithTagPresent".
                            If strIO_SlotState(1, n) <> "Done_WithTagPresent" And IO_bit_status(2) = 1 And IO_bit_status(3) = 1 And IO_bit_status(4) = 1 And IO_bit_status(5) = 1 And IO_bit_status(7) <> 1 Then

                                lngIO_IOCurrentInputValues(1, n, 1) = bytIO_SlotReturnedData(n, 5)
                                Call SetVarRunTimeValue(intIO_MappingVarIndex(1, n, 1), bytIO_SlotReturnedData(n, 5).ToString, 0, 0, "ModbusCheckSocketForData")

                                strIO_SlotState(1, n) = "Done_WithTagPresent"

                            End If

                            'Untested - it should set the variable with no tag in the reader
                            If strIO_SlotState(1, n) = "Done_WithTagPresent" And IO_bit_status(3) = 0 And IO_bit_status(4) = 1 And IO_bit_status(5) = 1 Then

                                ' Leaving the tag-present state sets input 1 to 0 and its variable
                                ' to an empty string, then queues 128.
                                strIO_SlotState(1, n) = "Done_WithTagNotPresent"
                                lngIO_IOCurrentInputValues(1, n, 1) = 0
                                Call SetVarRunTimeValue(intIO_MappingVarIndex(1, n, 1), "", 0, 0, "ModbusCheckSocketForData")

                                tcpModbusClient_WriteBufferCurrentCount += 1 'Reset1
                                tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 128
                                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = n
                                MbusNeedToWrite = True

                            End If

                            Dim bolSlotHasData As Boolean
                            bolSlotHasData = False

                        End If
                    Next n

                End If
                ' Polling resumes after every decoded read reply, even when no slots are
                ' configured.
                frmMain.tmrModbusTCPPollRate.Enabled = True
            End If                                    'If MbusRead  

            If MbusWrite Then

                ' A write reply with an empty buffer restarts polling. Otherwise the next entry is
                ' sent at once, and since Modbus_Write stops polling, queued writes drain one per
                ' reply before reads start again.
                If Not tcpModbusClient_WriteBufferCurrentCount >= 1 Then
                    MbusNeedToWrite = False
                    frmMain.tmrModbusTCPPollRate.Enabled = True
                Else
                    Call Modbus_WriteOutputValueFromBuffer()

                End If
            End If

        End If          '!ntAvailable > 0 then

    End Sub

    ''' <summary>
    ''' Drives every output on rack 1 off. For each slot, a single 0 is loaded into the buffer head
    ''' with count 1, which discards any entries already queued, and is sent at once; the send
    ''' empties the buffer again.
    ''' </summary>
    Public Sub Modbus_ResetAllOutputs()

        Dim i As Integer
        Dim j As Integer

        If intCurrentNumberOfRacks = 0 Then Exit Sub


        For i = 1 To intCurrentNumberOfSlots

            If strIO_SlotType(1, i) = "Turck Dual Channel RFID (BL67-2RFID_S)" Then

                tcpModbusClient_WriteBuffer(1) = 0
                tcpModbusClient_WriteSlot(1) = i
                tcpModbusClient_WriteBufferCurrentCount = 1
                Modbus_WriteOutputValueFromBuffer()
            End If

            'Turn all outputs off
            '------------------------------------------------------------------
            If strIO_SlotType(1, i) = "8 Dig Ins followed by 8 Dig Outs" Then

                ' The remembered values of outputs 9 to 16 are set to "0" first. The new value is
                ' also 0, so the packed word is 0 whatever output index sits at the buffer head.
                For j = 9 To 16 : strIO_IOLastValue(1, i, j) = "0" : Next j
                tcpModbusClient_WriteBuffer(1) = 0
                tcpModbusClient_WriteSlot(1) = i
                tcpModbusClient_WriteBufferCurrentCount = 1
                Modbus_WriteOutputValueFromBuffer()
            End If

        Next i

    End Sub

    Public Sub UpdatePartDataToDatabase()

        Dim i As Integer
        Dim strTempIndex As Integer

        For i = 1 To intCurrentNumberOfPartnumbers

            myCommand.CommandText = "Part_Query"
            myCommand.CommandType = Data.CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Entity", strPartnumberCompany(i))
            myCommand.Parameters.AddWithValue("@Part_Number", strPartnumber(i))
            myCommand.Parameters.AddWithValue("@Part_Desc", strPartnumberDescription(i))
            myCommand.Parameters.AddWithValue("@Part_Key", "")
            ' SqlClient needs a Size for string output parameters, so 20 characters are reserved.
            ' CInt turns the returned text into the key and throws if it is not numeric or is
            ' null.
            myCommand.Parameters("@Part_Key").Direction = ParameterDirection.Output
            myCommand.Parameters("@Part_Key").Size = 20
            myCommand.ExecuteScalar()
            strTempIndex = CInt(myCommand.Parameters("@Part_Key").Value)

            If strTempIndex = -1 Then

                myCommand.CommandText = "Part_Insert"
                myCommand.CommandType = Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Entity", strPartnumberCompany(i))
                myCommand.Parameters.AddWithValue("@Part_Number", strPartnumber(i))
                myCommand.Parameters.AddWithValue("@Part_Desc", strPartnumberDescription(i))
                myCommand.Parameters.AddWithValue("@Is_Prototype", strPartnumberIsPrototype(i))
                myCommand.Parameters.AddWithValue("@Is_Production", strPartnumberIsProduction(i))
                myCommand.Parameters.AddWithValue("@Is_Active", strPartnumberIsActive(i))
                myCommand.Parameters.AddWithValue("@Part_Key", "")
                myCommand.Parameters("@Part_Key").Direction = ParameterDirection.Output
                myCommand.Parameters("@Part_Key").Size = 20
                myCommand.ExecuteScalar()
                strTempIndex = CInt(myCommand.Parameters("@Part_Key").Value)
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Uses the same query-then-insert pattern for subparts, matched by parent part, child part and
    ''' quantity through SubPart_Query and Subpart_Insert.
    ''' </summary>
    Public Sub UpdateSubPartDataToDatabase()

        Dim i As Integer
        Dim strTempIndex As Integer

        For i = 1 To intCurrentNumberOfPartnumberSubparts


            myCommand.CommandText = "SubPart_Query"
            myCommand.CommandType = Data.CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Parent_Part_Name", strPartnumberSubpartPartAssociation(i))
            myCommand.Parameters.AddWithValue("@Child_Part_Name", strPartnumberSubpart(i))
            myCommand.Parameters.AddWithValue("@Quantity", strPartnumberSubpartQuantity(i))
            myCommand.Parameters.AddWithValue("@Subpart_Key", "")
            myCommand.Parameters("@Subpart_Key").Direction = ParameterDirection.Output
            myCommand.Parameters("@Subpart_Key").Size = 20
            myCommand.ExecuteScalar()
            strTempIndex = CInt(myCommand.Parameters("@Subpart_Key").Value)

            If strTempIndex = -1 Then

                myCommand.CommandText = "Subpart_Insert"
                myCommand.CommandType = Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Parent_Part_Name", strPartnumberSubpartPartAssociation(i))
                myCommand.Parameters.AddWithValue("@Child_Part_Name", strPartnumberSubpart(i))
                myCommand.Parameters.AddWithValue("@Quantity", strPartnumberSubpartQuantity(i))
                myCommand.Parameters.AddWithValue("@Subpart_Key", "")
                myCommand.Parameters("@Subpart_Key").Direction = ParameterDirection.Output
                myCommand.Parameters("@Subpart_Key").Size = 20
                myCommand.ExecuteScalar()
                strTempIndex = CInt(myCommand.Parameters("@Subpart_Key").Value)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Attributes use the same pattern and pass intEntityKeyValue, which holds the entity key of
    ''' the last location UpdateLocationDataToDatabase processed.
    ''' </summary>
    Public Sub UpdatePartAttributeDataToDatabase()

        Dim i As Integer
        Dim strTempIndex As Integer

        For i = 1 To intCurrentNumberOfPartnumberAttributes


            myCommand.CommandText = "Attribute_Query"
            myCommand.CommandType = Data.CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Part_PN", strPartnumberAttributePartAssociation(i))
            myCommand.Parameters.AddWithValue("@Attribute_Name", strPartnumberAttributeName(i))
            myCommand.Parameters.AddWithValue("@Attribute_Description", strPartnumberAttributeDescription(i))
            myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
            myCommand.Parameters.AddWithValue("@Attribute_Key", "")
            myCommand.Parameters("@Attribute_Key").Direction = ParameterDirection.Output
            myCommand.Parameters("@Attribute_Key").Size = 20
            myCommand.ExecuteScalar()
            strTempIndex = CInt(myCommand.Parameters("@Attribute_Key").Value)

            If strTempIndex = -1 Then

                myCommand.CommandText = "Attribute_Insert"
                myCommand.CommandType = Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Part_PN", strPartnumberAttributePartAssociation(i))
                myCommand.Parameters.AddWithValue("@Attribute_Name", strPartnumberAttributeName(i))
                myCommand.Parameters.AddWithValue("@Attribute_Description", strPartnumberAttributeDescription(i))
                myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                myCommand.Parameters.AddWithValue("@Attribute_Key", "")
                myCommand.Parameters("@Attribute_Key").Direction = ParameterDirection.Output
                myCommand.Parameters("@Attribute_Key").Size = 20
                myCommand.ExecuteScalar()
                strTempIndex = CInt(myCommand.Parameters("@Attribute_Key").Value)

            End If
        Next i
    End Sub

    Public Sub UpdateRtEf_RouteDataToDatabase()

        Dim i As Integer
        Dim strTempIndex As Integer
        For i = 1 To intCurrentNumberOfRtEf_Routes

            myCommand.CommandText = "RtEf_Route_Get"
            myCommand.CommandType = Data.CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Route_Name", strRtEf_Route_Name(i))
            myCommand.Parameters.AddWithValue("@Route_Version", strRtEf_Route_Version(i))
            myCommand.Parameters.AddWithValue("@Route_Key", "")
            myCommand.Parameters("@Route_Key").Direction = ParameterDirection.Output
            myCommand.Parameters("@Route_Key").Size = 20
            myCommand.ExecuteScalar()
            strTempIndex = CInt(myCommand.Parameters("@Route_Key").Value)

            If strTempIndex = -1 Then
                myCommand.CommandText = "RtEf_Route_Add"
                myCommand.CommandType = Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Route_Name", strRtEf_Route_Name(i))
                myCommand.Parameters.AddWithValue("@Route_Desc", strRtEf_Route_Desc(i))
                myCommand.Parameters.AddWithValue("@Route_Version", strRtEf_Route_Version(i))
                myCommand.Parameters.AddWithValue("@Responce", "")
                myCommand.Parameters("@Responce").Direction = ParameterDirection.Output
                myCommand.Parameters("@Responce").Size = 20
                myCommand.ExecuteScalar()
                strTempIndex = CInt(myCommand.Parameters("@Responce").Value)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Operations are matched by name only; the description is sent only when inserting.
    ''' </summary>
    Public Sub UpdateRtEf_OperationDataToDatabase()

        Dim i As Integer
        Dim strTempIndex As Integer
        For i = 1 To intCurrentNumberOfRtEf_Operations

            myCommand.CommandText = "RtEf_Operation_Get"
            myCommand.CommandType = Data.CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Operation_Name", strRtEf_Operation_Name(i))
            myCommand.Parameters.AddWithValue("@Operation_Key", "")
            myCommand.Parameters("@Operation_Key").Direction = ParameterDirection.Output
            myCommand.Parameters("@Operation_Key").Size = 20
            myCommand.ExecuteScalar()
            strTempIndex = CInt(myCommand.Parameters("@Operation_Key").Value)

            If strTempIndex = -1 Then
                myCommand.CommandText = "RtEf_Operation_Add"
                myCommand.CommandType = Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Operation_Name", strRtEf_Operation_Name(i))
                myCommand.Parameters.AddWithValue("@Operation_Desc", strRtEf_Operation_Desc(i))
                myCommand.Parameters.AddWithValue("@Responce", "")
                myCommand.Parameters("@Responce").Direction = ParameterDirection.Output
                myCommand.Parameters("@Responce").Size = 20
                myCommand.ExecuteScalar()
                strTempIndex = CInt(myCommand.Parameters("@Responce").Value)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Route operations send every field to both the lookup and the insert procedure, and a key of
    ''' -1 triggers RtEf_RouteOp_Add.
    ''' </summary>
    Public Sub UpdateRtEf_RouteOpDataToDatabase()

        Dim i As Integer
        Dim strTempIndex As Integer


        For i = 1 To intCurrentNumberOfRtEf_RouteOps
            myCommand.CommandText = "RtEf_RouteOp_Get"
            myCommand.CommandType = Data.CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@RouteOp_Name", strRtEf_RouteOp_Name(i))
            myCommand.Parameters.AddWithValue("@RouteOp_Desc", strRtEf_RouteOp_Desc(i))
            myCommand.Parameters.AddWithValue("@RouteOp_RouteName", strRtEf_RouteOp_RouteName(i))
            myCommand.Parameters.AddWithValue("@RouteOp_OperationName", strRtEf_RouteOp_OperationName(i))
            myCommand.Parameters.AddWithValue("@RouteOp_StationName", strRtEf_RouteOp_StationName(i))
            myCommand.Parameters.AddWithValue("@RouteOp_CycleTime", strRtEf_RouteOp_CycleTime(i))
            myCommand.Parameters.AddWithValue("@RouteOp_XToScrap", strRtEf_RouteOp_XToScrap(i))
            myCommand.Parameters.AddWithValue("@RouteOp_XToNewRoute", strRtEf_RouteOp_XToNewRoute(i))
            myCommand.Parameters.AddWithValue("@RouteOp_XFromOtherRoute", strRtEf_RouteOp_XFromOtherRoute(i))
            myCommand.Parameters.AddWithValue("@RouteOp_XFromOutOfRoute", strRtEf_RouteOp_XFromOutOfRoute(i))
            myCommand.Parameters.AddWithValue("@RouteOp_XOutOfRoute", strRtEf_RouteOp_XOutOfRoute(i))
            myCommand.Parameters.AddWithValue("@RouteOp_Key", "")
            myCommand.Parameters("@RouteOp_Key").Direction = ParameterDirection.Output
            myCommand.Parameters("@RouteOp_Key").Size = 20
            myCommand.ExecuteScalar()
            strTempIndex = CInt(myCommand.Parameters("@RouteOp_Key").Value)

            If strTempIndex = -1 Then
                myCommand.CommandText = "RtEf_RouteOp_Add"
                myCommand.CommandType = Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@RouteOp_Name", strRtEf_RouteOp_Name(i))
                myCommand.Parameters.AddWithValue("@RouteOp_Desc", strRtEf_RouteOp_Desc(i))
                myCommand.Parameters.AddWithValue("@RouteOp_RouteName", strRtEf_RouteOp_RouteName(i))
                myCommand.Parameters.AddWithValue("@RouteOp_OperationName", strRtEf_RouteOp_OperationName(i))
                myCommand.Parameters.AddWithValue("@RouteOp_StationName", strRtEf_RouteOp_StationName(i))
                myCommand.Parameters.AddWithValue("@RouteOp_CycleTime", strRtEf_RouteOp_CycleTime(i))
                myCommand.Parameters.AddWithValue("@RouteOp_XToScrap", strRtEf_RouteOp_XToScrap(i))
                myCommand.Parameters.AddWithValue("@RouteOp_XToNewRoute", strRtEf_RouteOp_XToNewRoute(i))
                myCommand.Parameters.AddWithValue("@RouteOp_XFromOtherRoute", strRtEf_RouteOp_XFromOtherRoute(i))
                myCommand.Parameters.AddWithValue("@RouteOp_XFromOutOfRoute", strRtEf_RouteOp_XFromOutOfRoute(i))
                myCommand.Parameters.AddWithValue("@RouteOp_XOutOfRoute", strRtEf_RouteOp_XOutOfRoute(i))
                myCommand.Parameters.AddWithValue("@Responce", "")
                myCommand.Parameters("@Responce").Direction = ParameterDirection.Output
                myCommand.Parameters("@Responce").Size = 20
                myCommand.ExecuteScalar()
                strTempIndex = CInt(myCommand.Parameters("@Responce").Value)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Source operations are matched on the associated route operation together with the source
    ''' operation name.
    ''' </summary>
    Public Sub UpdateRtEf_SourceOpDataToDatabase()
        Dim i As Integer
        Dim strTempIndex As Integer

        For i = 1 To intCurrentNumberOfRtEf_SourceOps
            myCommand.CommandText = "RtEf_SourceOp_Get"
            myCommand.CommandType = Data.CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@SourceOp_AssociatedRouteOp", strRtEf_SourceOp_AssociatedRouteOp(i))
            myCommand.Parameters.AddWithValue("@SourceOp", strRtEf_SourceOp(i))
            myCommand.Parameters.AddWithValue("@SourceOp_Key", "")
            myCommand.Parameters("@SourceOp_Key").Direction = ParameterDirection.Output
            myCommand.Parameters("@SourceOp_Key").Size = 20
            myCommand.ExecuteScalar()
            strTempIndex = CInt(myCommand.Parameters("@SourceOp_Key").Value)

            If strTempIndex = -1 Then
                myCommand.CommandText = "RtEf_SourceOp_Add"
                myCommand.CommandType = Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@SourceOp_AssociatedRouteOp", strRtEf_SourceOp_AssociatedRouteOp(i))
                myCommand.Parameters.AddWithValue("@SourceOp", strRtEf_SourceOp(i))
                myCommand.Parameters.AddWithValue("@Responce", "")
                myCommand.Parameters("@Responce").Direction = ParameterDirection.Output
                myCommand.Parameters("@Responce").Size = 20
                myCommand.ExecuteScalar()
                strTempIndex = CInt(myCommand.Parameters("@Responce").Value)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Makes sure item_type rows 1 to 3 exist with fixed names: each index is read, then updated if
    ''' present or inserted if not. Each reader is closed before the next command, because a
    ''' SqlConnection without multiple active result sets allows only one open reader. myCommand is
    ''' replaced with a new SqlCommand every time.
    ''' </summary>
    Public Sub UpdateItemTypeDataToDatabase()

        Dim strSQL As String
        Dim result As Integer
        Dim myData As SqlDataReader

        strSQL = "Select * from item_type where item_type_index = 1"
        myCommand = New SqlCommand(strSQL, myConnection)
        myData = myCommand.ExecuteReader
        ' HasRows reports whether the query returned any row, independently of the Read call
        ' before it.
        myData.Read()


        If myData.HasRows Then
            myData.Close()
            strSQL = "update item_type Set item_type_name = 'Serilized', item_type_desc = 'Serialized parts' where item_type_index = 1"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()

        Else
            myData.Close()
            strSQL = "Insert into item_type (item_type_name, item_type_desc, item_type_index) values ('Serialized','Serilized Parts',1)"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        End If

        strSQL = "Select * from item_type where item_type_index = 2"
        myCommand = New SqlCommand(strSQL, myConnection)
        myData = myCommand.ExecuteReader
        myData.Read()

        If myData.HasRows Then
            myData.Close()
            strSQL = "update item_type Set item_type_name = 'Lot', item_type_desc = 'Lot Based' where item_type_index = 2"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()

        Else
            myData.Close()
            strSQL = "Insert into item_type (item_type_name, item_type_desc, item_type_index) values ('Lot','Lot based',2)"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        End If

        strSQL = "Select * from item_type where item_type_index = 3"
        myCommand = New SqlCommand(strSQL, myConnection)
        myData = myCommand.ExecuteReader
        myData.Read()

        If myData.HasRows Then
            myData.Close()
            strSQL = "update item_type Set item_type_name = 'UnTracked', item_type_desc = 'UnTracked Parts' where item_type_index = 3"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()

        Else
            myData.Close()
            strSQL = "Insert into item_type (item_type_name, item_type_desc, item_type_index) values ('UnTracked','UnTracked Parts',3)"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same read-then-update-or-insert pattern for the four fixed item_status rows,
    ''' indexes 1 to 4.
    ''' </summary>
    Public Sub UpdateItemStatusDataToDatabase()

        Dim strSQL As String
        Dim result As Integer
        Dim myData As SqlDataReader

        strSQL = "Select * from item_status where status_index = 1"
        myCommand = New SqlCommand(strSQL, myConnection)
        myData = myCommand.ExecuteReader
        myData.Read()


        If myData.HasRows Then
            myData.Close()
            strSQL = "update item_status Set status_name = 'OutOfRoute', status_desc = '' where status_index = 1"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()

        Else
            myData.Close()
            strSQL = "Insert into item_status (status_name, status_desc, status_index) values ('OutOfRoute','',1)"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        End If

        strSQL = "Select * from item_status where status_index = 2"
        myCommand = New SqlCommand(strSQL, myConnection)
        myData = myCommand.ExecuteReader
        myData.Read()

        If myData.HasRows Then
            myData.Close()
            strSQL = "update item_status Set status_name = 'InRoute', status_desc = '' where status_index = 2"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        Else
            myData.Close()
            strSQL = "Insert into item_status (status_name, status_desc, status_index) values ('InRoute','',2)"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        End If

        strSQL = "Select * from item_status where status_index = 3"
        myCommand = New SqlCommand(strSQL, myConnection)
        myData = myCommand.ExecuteReader
        myData.Read()

        If myData.HasRows Then
            myData.Close()
            strSQL = "update item_status Set status_name = 'Quarantined', status_desc = '' where status_index = 3"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()

        Else
            myData.Close()
            strSQL = "Insert into item_status (status_name, status_desc, status_index) values ('Quarantined','',3)"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        End If

        strSQL = "Select * from item_status where status_index = 4"
        myCommand = New SqlCommand(strSQL, myConnection)
        myData = myCommand.ExecuteReader
        myData.Read()

        If myData.HasRows Then
            myData.Close()
            strSQL = "update item_status Set status_name = 'Scrap', status_desc = 'Scrapped' where status_index = 4"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        Else
            myData.Close()
            strSQL = "Insert into item_status (status_name, status_desc, status_index) values ('Scrap','Scrapped',4)"
            myCommand = New SqlCommand(strSQL, myConnection)
            result = myCommand.ExecuteNonQuery()
        End If

    End Sub

    'value of the var with key = 0 is the unique id.  
    Public Sub UpdateCompanyDataToDatabase()

        Dim strSQL As String
        Dim strSQL2 As String
        Dim strSQL3 As String
        Dim result As Integer
        Dim i As Integer
        Dim myData As SqlDataReader

        ' Upserts one entity row per configured company, matched by name. All values go in as
        ' parameters, and If(value, "") sends an empty string in place of Nothing. The update
        ' leaves address2 as stored; only the insert writes it.
        For i = 1 To intCurrentNumberOfEntitys
            strSQL = "Select * from entity where entity = @Entity"
            myCommand = New SqlCommand(strSQL, myConnection)
            myCommand.Parameters.AddWithValue("@Entity", If(strEntityName(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()

            If myData.HasRows = True Then
                myData.Close()

                strSQL = "update entity Set description = @Description, " & _
                        "address1 = @Address1, " & _
                        "city = @City, " & _
                        "state = @State, " & _
                        "zipcode = @Zipcode, " & _
                        "country = @Country "

                strSQL2 = " where Entity = @Entity"
                strSQL3 = strSQL & strSQL2

                myCommand = New SqlCommand(strSQL3, myConnection)
                myCommand.Parameters.AddWithValue("@Description", If(strEntityDescription(i), ""))
                myCommand.Parameters.AddWithValue("@Address1", If(strEntityAddress1(i), ""))
                myCommand.Parameters.AddWithValue("@City", If(strEntityCity(i), ""))
                myCommand.Parameters.AddWithValue("@State", If(strEntityState(i), ""))
                myCommand.Parameters.AddWithValue("@Zipcode", If(strEntityZip(i), ""))
                myCommand.Parameters.AddWithValue("@Country", If(strEntityCountry(i), ""))
                myCommand.Parameters.AddWithValue("@Entity", If(strEntityName(i), ""))
                result = myCommand.ExecuteNonQuery

            Else

                myData.Close()
                strSQL = "Insert into entity(Entity, description, Address1, address2, City, State,  zipcode,  Country ) values  "
                strSQL2 = "(@Entity, @Description, @Address1, @Address2, @City, @State, @Zipcode, @Country)"


                strSQL3 = strSQL & strSQL2

                myCommand = New SqlCommand(strSQL3, myConnection)
                myCommand.Parameters.AddWithValue("@Entity", If(strEntityName(i), ""))
                myCommand.Parameters.AddWithValue("@Description", If(strEntityDescription(i), ""))
                myCommand.Parameters.AddWithValue("@Address1", If(strEntityAddress1(i), ""))
                myCommand.Parameters.AddWithValue("@Address2", If(strEntityAddress2(i), ""))
                myCommand.Parameters.AddWithValue("@City", If(strEntityCity(i), ""))
                myCommand.Parameters.AddWithValue("@State", If(strEntityState(i), ""))
                myCommand.Parameters.AddWithValue("@Zipcode", If(strEntityZip(i), ""))
                myCommand.Parameters.AddWithValue("@Country", If(strEntityCountry(i), ""))
                result = myCommand.ExecuteNonQuery


            End If

        Next i

    End Sub

    ''' <summary>
    ''' Upserts location rows. For each location, the parent entity's key is looked up first; when
    ''' the entity is not found, the key from the previous location is reused, or "" for the first
    ''' one. intEntityKeyValue is set along the way for the routines that run later.
    ''' </summary>
    Public Sub UpdateLocationDataToDatabase()

        Dim strSQL2 As String
        Dim result As Integer
        Dim i As Integer
        Dim myData As SqlDataReader
        Dim strTempEntityKey As String
        Dim strTempDescription As String
        Dim strTempEntity As String

        strTempEntityKey = ""
        strSQL2 = ""

        For i = 1 To intCurrentNumberOfLocations

            strSQL2 = "Select Entity_Key from entity where entity = @Entity"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Entity", If(strLocationsAssociatedEntity(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()

            If myData.HasRows Then
                ' The key comes back as an Object and is converted implicitly, to String for the
                ' comparison and to Integer for intEntityKeyValue.
                strTempEntityKey = myData(0)
                intEntityKeyValue = myData(0)
            End If
            myData.Close()


            strSQL2 = "Select * from location where Location = @Location"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Location", If(strLocationName(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()

            If myData.HasRows Then

                ' Existing rows are compared by column position, with column 1 as the entity key
                ' and column 3 as the description. When both match, nothing is written.
                strTempEntity = myData(1)
                strTempDescription = myData(3)
                myData.Close()


                If strTempEntity = strTempEntityKey And _
                   strTempDescription = strLocationDescription(i) Then
                    'Do Nothing
                Else

                    strSQL2 = "update Location Set " & _
                                            "Entity_Key = @Entity_Key, " & _
                                            "Description = @Description " & _
                                            "where Location = @Location"

                    myCommand = New SqlCommand(strSQL2, myConnection)
                    myCommand.Parameters.AddWithValue("@Entity_Key", If(strTempEntityKey, ""))
                    myCommand.Parameters.AddWithValue("@Description", If(strLocationDescription(i), ""))
                    myCommand.Parameters.AddWithValue("@Location", If(strLocationName(i), ""))
                    result = myCommand.ExecuteNonQuery
                End If

            Else

                myData.Close()
                strSQL2 = "Insert into location(Entity_Key, Location, Description ) values " & _
                    "(@Entity_Key, @Location, @Description)"

                myCommand = New SqlCommand(strSQL2, myConnection)
                myCommand.Parameters.AddWithValue("@Entity_Key", If(strTempEntityKey, ""))
                myCommand.Parameters.AddWithValue("@Location", If(strLocationName(i), ""))
                myCommand.Parameters.AddWithValue("@Description", If(strLocationDescription(i), ""))
                result = myCommand.ExecuteNonQuery

            End If

        Next i

        ' Only the last SQL text built in the loop is traced, and "" when there are no locations.
        Call LogRecord("Trace", "UpdateLocationDataToDatabase ", strSQL2)


    End Sub

    ''' <summary>
    ''' The same upsert for plants, matched by plant name. The parent location key is looked up
    ''' first and reused from the previous plant when not found.
    ''' </summary>
    Public Sub UpdatePlantDataToDatabase()

        Dim strSQL2 As String
        Dim result As Integer
        Dim i As Integer
        Dim myData As SqlDataReader
        Dim strTempLocationKey As String
        Dim strTempDescription As String
        Dim strTempLocation As String

        strTempLocationKey = ""

        For i = 1 To intCurrentNumberOfPlants

            strSQL2 = "Select Location_Key from location where Location = @Location"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Location", If(strPlantsAssociatedLocation(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()

            If myData.HasRows Then
                strTempLocationKey = myData(0)
            End If
            myData.Close()

            strSQL2 = "Select * from Plant where Plant = @Plant"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Plant", If(strPlantName(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()

            If myData.HasRows Then

                strTempLocation = myData(1)
                strTempDescription = myData(3)
                myData.Close()


                If strTempLocation = strTempLocationKey And _
                   strTempDescription = strPlantDescription(i) Then
                    'Do Nothing
                Else

                    strSQL2 = "update Plant Set " & _
                                            "Location_Key = @Location_Key, " & _
                                            "Description = @Description " & _
                                            "where Plant = @Plant"

                    myCommand = New SqlCommand(strSQL2, myConnection)
                    myCommand.Parameters.AddWithValue("@Location_Key", If(strTempLocationKey, ""))
                    myCommand.Parameters.AddWithValue("@Description", If(strPlantDescription(i), ""))
                    myCommand.Parameters.AddWithValue("@Plant", If(strPlantName(i), ""))
                    result = myCommand.ExecuteNonQuery
                End If

            Else

                myData.Close()
                strSQL2 = "Insert into Plant(Location_Key, Plant, Description ) values " & _
                    "(@Location_Key, @Plant, @Description)"

                myCommand = New SqlCommand(strSQL2, myConnection)
                myCommand.Parameters.AddWithValue("@Location_Key", If(strTempLocationKey, ""))
                myCommand.Parameters.AddWithValue("@Plant", If(strPlantName(i), ""))
                myCommand.Parameters.AddWithValue("@Description", If(strPlantDescription(i), ""))
                result = myCommand.ExecuteNonQuery

            End If
        Next i

    End Sub

    ''' <summary>
    ''' The same upsert for lines under plants, comparing columns 1 and 3 with the plant key and the
    ''' description.
    ''' </summary>
    Public Sub UpdateLineDataToDatabase()

        Dim strSQL2 As String
        Dim result As Integer
        Dim i As Integer
        Dim myData As SqlDataReader
        Dim strTempPlantKey As String
        Dim strTempDescription As String
        Dim strTempPlant As String

        strTempPlantKey = ""

        For i = 1 To intCurrentNumberOfLines

            strSQL2 = "Select Plant_Key from Plant where Plant = @Plant"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Plant", If(strLinesAssociatedPlant(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()
            If myData.HasRows Then strTempPlantKey = myData(0)
            myData.Close()

            strSQL2 = "Select * from Line where Line = @Line"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Line", If(strLineName(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()

            If myData.HasRows Then

                strTempPlant = myData(1)
                strTempDescription = myData(3)
                myData.Close()


                If strTempPlant = strTempPlantKey And _
                   strTempDescription = strLineDescription(i) Then
                    'Do Nothing
                Else

                    strSQL2 = "update Line Set " & _
                                            "Plant_Key = @Plant_Key, " & _
                                            "Description = @Description " & _
                                            "where Line = @Line"

                    myCommand = New SqlCommand(strSQL2, myConnection)
                    myCommand.Parameters.AddWithValue("@Plant_Key", If(strTempPlantKey, ""))
                    myCommand.Parameters.AddWithValue("@Description", If(strLineDescription(i), ""))
                    myCommand.Parameters.AddWithValue("@Line", If(strLineName(i), ""))
                    result = myCommand.ExecuteNonQuery
                End If

            Else

                myData.Close()
                strSQL2 = "Insert into Line(Plant_Key, Line, Description ) values " & _
                    "(@Plant_Key, @Line, @Description)"

                myCommand = New SqlCommand(strSQL2, myConnection)
                myCommand.Parameters.AddWithValue("@Plant_Key", If(strTempPlantKey, ""))
                myCommand.Parameters.AddWithValue("@Line", If(strLineName(i), ""))
                myCommand.Parameters.AddWithValue("@Description", If(strLineDescription(i), ""))
                result = myCommand.ExecuteNonQuery

            End If
        Next i

    End Sub

    ''' <summary>
    ''' The same upsert for stations under lines, but column 2 is compared with the line key and
    ''' column 4 with the description. New stations also get Entity_Key from intEntityKeyValue
    ''' through Str, which adds a leading space for non-negative numbers, so 7 becomes " 7".
    ''' </summary>
    Public Sub UpdateStationDataToDatabase()

        Dim strSQL2 As String
        Dim result As Integer
        Dim i As Integer
        Dim myData As SqlDataReader
        Dim strTempLineKey As String
        Dim strTempDescription As String
        Dim strTempLine As String

        strTempLineKey = ""

        For i = 1 To intCurrentNumberOfStations

            strSQL2 = "Select Line_Key from Line where Line = @Line"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Line", If(strStationsAssociatedLine(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()
            If myData.HasRows Then strTempLineKey = myData(0)
            myData.Close()

            strSQL2 = "Select * from Station where Station = @Station"
            myCommand = New SqlCommand(strSQL2, myConnection)
            myCommand.Parameters.AddWithValue("@Station", If(strStationName(i), ""))
            myData = myCommand.ExecuteReader
            myData.Read()

            If myData.HasRows Then

                strTempLine = myData(2)
                strTempDescription = myData(4)
                myData.Close()


                If strTempLine = strTempLineKey And _
                   strTempDescription = strStationDescription(i) Then
                    'Do Nothing
                Else

                    strSQL2 = "update Station Set " & _
                                            "Line_Key = @Line_Key, " & _
                                            "Description = @Description " & _
                                            "where Station = @Station"

                    myCommand = New SqlCommand(strSQL2, myConnection)
                    myCommand.Parameters.AddWithValue("@Line_Key", If(strTempLineKey, ""))
                    myCommand.Parameters.AddWithValue("@Description", If(strStationDescription(i), ""))
                    myCommand.Parameters.AddWithValue("@Station", If(strStationName(i), ""))
                    result = myCommand.ExecuteNonQuery
                End If

            Else

                myData.Close()
                strSQL2 = "Insert into Station(Line_Key, Entity_Key, Station, Description ) values " & _
                    "(@Line_Key, @Entity_Key, @Station, @Description)"

                myCommand = New SqlCommand(strSQL2, myConnection)
                myCommand.Parameters.AddWithValue("@Line_Key", If(strTempLineKey, ""))
                myCommand.Parameters.AddWithValue("@Entity_Key", Str(intEntityKeyValue))
                myCommand.Parameters.AddWithValue("@Station", If(strStationName(i), ""))
                myCommand.Parameters.AddWithValue("@Description", If(strStationDescription(i), ""))
                result = myCommand.ExecuteNonQuery

            End If
        Next i


    End Sub

    ''' <summary>
    ''' Switches the current screen to the given index (CInt of the text) and raises every refresh
    ''' flag. The listbox and dropdown maps are rebuilt here because they hold entries for one
    ''' screen only.
    ''' </summary>
    Public Sub ScreenChange(ByVal NewIndex As String)

        intCurrentGUIIndex = CInt(NewIndex)

        Call GUI_SetFlagsToRefreshPositions()
        Call GUI_SetFlagsToRefreshImages()
        Call GUI_SetFlagsToRefreshListsValues()
        Call GUI_Listbox_Update_VariableLists(intCurrentGUIIndex)
        Call GUI_Dropdown_Update_VariableLists(intCurrentGUIIndex)

    End Sub

    ''' <summary>
    ''' Blanks the last-loaded image name of each used picture on the current screen.
    ''' </summary>
    Public Sub GUI_SetFlagsToRefreshImages()

        Dim i As Integer

        For i = 1 To intGUI_NumberOf_Used_Pictures(intCurrentGUIIndex)
            strGUI_Image_LastName(intCurrentGUIIndex, i) = ""
        Next i

    End Sub

    ''' <summary>
    ''' Returns True when no level is required, or when the logged-in user has the required level in
    ''' one of their 10 assigned slots. Otherwise it shows a login form with the reason and returns
    ''' False. A logged-in user without the level gets the default frmLogin instance; with nobody
    ''' logged in, a new instance is created.
    ''' </summary>
    Public Function GUI_ScreenSecurityCheck(ByVal RequiredSecurityLevel As String) As Boolean

        Dim i As Integer

        'First, check if any security is required ("")
        GUI_ScreenSecurityCheck = False
        If RequiredSecurityLevel = "" Then
            GUI_ScreenSecurityCheck = True
        End If

        If RequiredSecurityLevel <> "" Then

            'If no user is logged in and the screen was not changed to the login screen, then log in
            If GraphicsSecurity_UserLoggedIn = True Then
                'Check the user's security level for this screen
                For i = 1 To 10
                    If RequiredSecurityLevel = ScreenSecurity_User_AssignedLevels(GraphicsSecurity_CurrentUserIndex, i) Then
                        Return True 'If a match is found, then return success
                    End If
                Next i
                'If the user is already logged in and they do not have sufficent rights, then change the screen
                '-----------------------------------
                frmLogin.SetFormDuration_Medium()
                frmLogin.LoadData("Action Failed, Insufficient User Rights", "Current User does not have " & RequiredSecurityLevel & " Security level")
                frmLogin.Show()
            End If

            If GraphicsSecurity_UserLoggedIn = False Then
                Dim frmNew As frmLogin
                frmNew = New frmLogin
                frmNew.SetFormDuration_Medium()
                frmNew.LoadData("Action Failed, No User is logged in", "")
                frmNew.Show()
            End If
        End If


    End Function

    ''' <summary>
    ''' Raises the position-refresh flag for every control type, so all of them are repositioned.
    ''' </summary>
    Public Sub GUI_SetFlagsToRefreshPositions()

        RefreshInputPositions = True
        RefreshButtonPositions = True
        RefreshLabelPositions = True
        RefreshImagePositions = True
        RefreshListboxPositions = True
        RefreshDropdownPositions = True
        RefreshWebBrowserPositions = True

    End Sub

    ''' <summary>
    ''' Raises the flags that make listboxes, dropdowns and web views reload their values.
    ''' </summary>
    Public Sub GUI_SetFlagsToRefreshListsValues()

        ResetListboxesForScreenChange = True
        RefreshDropdownValues = True
        RefreshWebBroswerValues = True

    End Sub

    ''' <summary>
    ''' Maps each listbox element on a screen to its variable index. For a listbox bound to "Parts"
    ''' with length 3, elements 1 to 3 map to "Parts_1" to "Parts_3". Names without a positive index
    ''' are logged and their slot keeps its old value. The map is indexed by listbox and element
    ''' only, so it describes one screen at a time.
    ''' </summary>
    Public Sub GUI_Listbox_Update_VariableLists(ByVal ScreenIndex As Integer)

        Dim i As Integer
        Dim intArrayLoop As Integer
        Dim strTempVarName As String
        Dim strTempVarIndexName As String
        Dim intVariableIndex As Integer
        Dim strLoopCheck As String
        Dim strLogicListArray(30, 1000) As String
        Dim strLogicListArrayVarTitle(60) As String
        Dim intNumberOfListboxLoops As Integer
        Dim strTempArrayIndex As String
        Dim intTempVarIndex As Integer
        Dim intVarArrayLen As Integer

        For i = 1 To intGUI_NumberOf_Used_Listboxes(ScreenIndex)
            ' The listbox's configured length, not the variable's array length, sets how many
            ' elements are mapped.
            intNumberOfListboxLoops = CInt(strGUI_Listbox_ArrayLength(ScreenIndex, i)) 'This is the array length and number of listbox items

            intTempVarIndex = CInt(strGUI_Listbox_Variable(ScreenIndex, i))
            strTempVarName = strVarName(intTempVarIndex)
            intVarArrayLen = Int(strVarArrayLength(intTempVarIndex))

            For intArrayLoop = 1 To intNumberOfListboxLoops ' intArrayLength
                strTempArrayIndex = "_" & intArrayLoop.ToString

                strTempVarIndexName = strTempVarName & strTempArrayIndex

                intVariableIndex = GetVariableIndex(strTempVarIndexName)

                If intVariableIndex > 0 Then
                    intGUI_Listbox_CurrentScreen_VariableLists(i, intArrayLoop) = intVariableIndex
                Else
                    strLoopCheck = "Error finding variable:" & strTempVarIndexName
                    Call LogRecord("Error", "GUI_Listbox_Update_VariableLists", strLoopCheck)
                End If
            Next intArrayLoop
        Next i

    End Sub

    ''' <summary>
    ''' The same mapping for dropdowns, except that elements beyond the variable's own array length
    ''' are skipped without logging.
    ''' </summary>
    Public Sub GUI_Dropdown_Update_VariableLists(ByVal ScreenIndex As Integer)

        Dim i As Integer
        Dim intArrayLoop As Integer
        Dim strTempVarName As String
        Dim strTempVarIndexName As String
        Dim intVariableIndex As Integer
        Dim strLoopCheck As String
        Dim strLogicListArray(30, 1000) As String
        Dim strLogicListArrayVarTitle(60) As String
        Dim intNumberOfListboxLoops As Integer
        Dim strTempArrayIndex As String
        Dim intTempVarIndex As Integer
        Dim intVarArrayLen As Integer

        For i = 1 To intGUI_NumberOf_Used_Dropdowns(ScreenIndex)
            intNumberOfListboxLoops = CInt(strGUI_Dropdown_ArrayLength(ScreenIndex, i)) 'This is the array length and number of listbox items

            intTempVarIndex = CInt(strGUI_Dropdown_Variable(ScreenIndex, i))
            intVarArrayLen = CInt(strVarArrayLength(intTempVarIndex))
            For intArrayLoop = 1 To intNumberOfListboxLoops ' intArrayLength

                If intArrayLoop <= intVarArrayLen Then
                    strTempVarName = strVarName(intTempVarIndex)
                    strTempArrayIndex = "_" & intArrayLoop.ToString
                    strTempVarIndexName = strTempVarName & strTempArrayIndex

                    intVariableIndex = GetVariableIndex(strTempVarIndexName)

                    If intVariableIndex > 0 Then
                        intGUI_Dropdown_CurrentScreen_VariableLists(i, intArrayLoop) = intVariableIndex
                    Else
                        strLoopCheck = "Error updating:" & strTempVarIndexName
                        Call LogRecord("Error", "GUI_Dropdown_Update_VariableLists", strLoopCheck)
                    End If
                End If
            Next intArrayLoop
        Next i

    End Sub

    ''' <summary>
    ''' The MethodImpl options stop the JIT from inlining or optimising this method. Shutdown runs
    ''' in this order: genealogy DB, browser DBs, device sockets, COM ports, OPC, the shutdown log
    ''' line, the keep-open log, then the client announcement. End, the last statement, stops the
    ''' process at once.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Public Sub ControlledShutdown()

        Dim intLoop As Integer

        ' This trace DB test is exact lowercase "yes", while startup lowercases the setting first.
        If strTraceDB_Enabled = "yes" And DBGenealogy_IsConnected Then

            myConnection.Close()

        End If

        If intCurrentNumberOfDBBrowserDatabases > 0 Then
            For intLoop = 1 To intCurrentNumberOfDBBrowserDatabases
                DBBrowser_StopDBConnection(intLoop)
            Next intLoop
        End If

        'close socket connections
        '----------------------------------------------------------
        For intLoop = 1 To intCurrentNumberOfSockets
            ' Any connected socket whose device is enabled triggers
            ' Device_Socket_Shutdown_Connections_All, which closes every socket.
            If bolDevice_Socket_Connected(intLoop) = True Then
                If Not strDeviceDisabled(AssociatedDeviceIndexSocket(intLoop)) = "Yes" Then
                    Call Device_Socket_Shutdown_Connections_All()
                End If
            End If
        Next intLoop

        'Close COM Port Connections
        For intLoop = 1 To intCurrentNumberOfComPorts
            Try
                ' Ports that were disabled or never opened throw on Close. The exception is
                ' ignored so the remaining ports still close.
                COMPortDotNet(intLoop).Close()
            Catch ex As Exception
                'do nothing
            End Try
        Next intLoop

        'close OPC Server Connection
        '----------------------------------------------------------
        If strOPCEnabled = "yes" Then Call OPCDisconnect()

        ' The shutdown line is logged before the keep-open writer closes, so it reaches the file.
        Call LogRecord("System", "***************System Shutdown********", "")

        If bolLogFile_KeepLogOpen Then
            Try
                objLogFile_StreamWriter.Close()
            Catch
            End Try
        Else
            'Nothing to do
        End If

        'Announce the shutdown to the remote clients
        '-------------------------------------------------------
        If strRemoteClientEnabled = "yes" Then Call Client_Announce_Shutdown()

        End

    End Sub

    ''' <summary>
    ''' Refreshes the 14 system variables placed directly after the user variables, at
    ''' intCurrentNumberOfVars + 1 to + 14. The fixed order is: date, year, month, day, weekday
    ''' name, time, hour, minute, second, two timestamps, day of year, current screen name and an
    ''' empty value.
    ''' </summary>
    Public Sub UpdateSystemVariableData()


        SetVarRunTimeValue(intCurrentNumberOfVars + 1, Date.Now.ToShortDateString, 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 2, Date.Now.Year.ToString, 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 3, Date.Now.Month.ToString, 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 4, Date.Now.Day.ToString, 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 5, Date.Now.DayOfWeek.ToString, 0, 0, "UpdateSystemVaribleData")
        ' TimeOfDay formats as hh:mm:ss plus fractions, so its first 8 characters are the time;
        ' 09:05:07.1234567 gives 09:05:07.
        SetVarRunTimeValue(intCurrentNumberOfVars + 6, Mid(Date.Now.TimeOfDay.ToString, 1, 8), 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 7, Date.Now.Hour.ToString, 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 8, Date.Now.Minute.ToString, 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 9, Date.Now.Second.ToString, 0, 0, "UpdateSystemVaribleData")

        Dim TimestampYMDHMS As String

        TimestampYMDHMS = Date.Now.Year

        ' Single-digit parts get a leading zero, so month 3, day 7 and hour 9 become "03", "07"
        ' and "09". The compact stamp is the year followed by five 2-digit fields with no
        ' separators.
        If Len(Date.Now.Month.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Month.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Month.ToString
        End If

        If Len(Date.Now.Day.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Day.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Day.ToString
        End If

        If Len(Date.Now.Hour.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Hour.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Hour.ToString
        End If

        If Len(Date.Now.Minute.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Minute.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Minute.ToString
        End If

        If Len(Date.Now.Second.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Second.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Second.ToString
        End If

        SetVarRunTimeValue(intCurrentNumberOfVars + 10, TimestampYMDHMS, 0, 0, "UpdateSystemVaribleData")

        ' The second stamp pads the same way, with "-" between the date parts, a space, and ":"
        ' between the time parts.
        TimestampYMDHMS = Date.Now.Year
        TimestampYMDHMS = TimestampYMDHMS & "-"

        If Len(Date.Now.Month.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Month.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Month.ToString
        End If

        TimestampYMDHMS = TimestampYMDHMS & "-"

        If Len(Date.Now.Day.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Day.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Day.ToString
        End If

        TimestampYMDHMS = TimestampYMDHMS & " "

        If Len(Date.Now.Hour.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Hour.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Hour.ToString
        End If

        TimestampYMDHMS = TimestampYMDHMS & ":"

        If Len(Date.Now.Minute.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Minute.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Minute.ToString
        End If

        TimestampYMDHMS = TimestampYMDHMS & ":"

        If Len(Date.Now.Second.ToString) = 1 Then
            TimestampYMDHMS = TimestampYMDHMS & "0" & Date.Now.Second.ToString
        Else
            TimestampYMDHMS = TimestampYMDHMS & Date.Now.Second.ToString
        End If

        SetVarRunTimeValue(intCurrentNumberOfVars + 11, TimestampYMDHMS, 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 12, Date.Now.DayOfYear.ToString, 0, 0, "UpdateSystemVaribleData")
        ' Slot + 13 holds the current screen's name, so it follows ScreenChange on the next
        ' refresh.
        SetVarRunTimeValue(intCurrentNumberOfVars + 13, strGUI_Name(intCurrentGUIIndex), 0, 0, "UpdateSystemVaribleData")
        SetVarRunTimeValue(intCurrentNumberOfVars + 14, "", 0, 0, "UpdateSystemVaribleData")

    End Sub ' UpdateSystemVaribleData

    Public Sub UDPProcessIncommingData()

        Dim intOutputIndex As Integer
        Dim intListboxInputNumber As Integer
        Dim strListboxOutputVarIndex As Integer = 0
        Dim strDropdownOutputVarIndex As Integer = 0
        Dim intDropdownReadIndex As Integer
        Dim intTempVarIndex As Integer
        Dim intTempLogicIndex As Integer
        Dim intCommandsIndex As Integer
        Dim strLoopCheck As String
        Dim intLoop As Integer
        Dim strCommand1 As String
        Dim strTempCommand As String
        Dim strCommand2 As String
        Dim strValue As String
        Dim strTempValue As String
        Dim intItemArchiveLoop As Integer

        ' In VB, comparing a String to Nothing with = is also True for "", so an empty buffer is
        ' skipped just like "Empty".
        If Not Client_IncommingData = "Empty" And Not Client_IncommingData = Nothing Then
            Call LogRecord("Client", "UDPProcessIncommingData", Client_IncommingData)
            strLoopCheck = Client_IncommingData
            SyncLock Client_Debug_ReceivedMessages_Que
                ' The timestamp uses hh, a 12-hour hour, with no AM/PM marker.
                Client_Debug_ReceivedMessages_Que.Enqueue(System.DateTime.Now.ToString("MM:dd-hh:mm:ss") & "_" & strLoopCheck)
                If Client_Debug_ReceivedMessages_Que.Count > 999 Then Client_Debug_ReceivedMessages_Que.Dequeue()
            End SyncLock

            'Execute Logic Command
            '-----------------------------------------------------------------------------------------------------------------------------------
            If InStr(Client_IncommingData, "@ExecuteLogic-") Then

                ' Mid starts one past the tag; "@ExecuteLogic-" is 14 characters. For
                ' "@ExecuteLogic-x-2-5-End", Mid leaves "x-2-5-End". The first field is dropped,
                ' leaving "2-5-End", which gives screen 2. Then "5-End" gives button 5, and "End"
                ' remains. A missing dash makes InStr return 0 and Mid throw.
                strCommand2 = Mid(Client_IncommingData, 15)
                intLoop = InStr(strCommand2, "-")
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intCommandsIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intOutputIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)
                ' A wrong trailer is only logged; the command still runs.
                If Not strCommand2 = "End" Then Call LogRecord("Error", "modGeneralFunctions-UDPProcessIncommingData", "Webclient message to Server Incorrect Format:" & Client_IncommingData)


                intTempLogicIndex = CInt(strGUI_Button_ExecuteLogic_LogicIndex(intCommandsIndex, intOutputIndex))
                strTempCommand = "not Found"

                ' The value handed to the logic chart is the button's constant, the runtime value
                ' of its configured variable, or "not Found" for any other source type.
                If strGUI_Button_ExecuteLogic_DeviceValue_SourceType(intCommandsIndex, intOutputIndex) = "Constant" Then
                    strTempCommand = strGUI_Button_ExecuteLogic_DeviceValue(intCommandsIndex, intOutputIndex)
                End If

                If strGUI_Button_ExecuteLogic_DeviceValue_SourceType(intCommandsIndex, intOutputIndex) = "Variable" Then
                    intTempVarIndex = CInt(strGUI_Button_ExecuteLogic_DeviceValue(intCommandsIndex, intOutputIndex))
                    strTempCommand = GetVarRunTimeValue(intTempVarIndex, 0, 0, "UDPProcessIncommingData")
                End If


                Call LogicExecute(intTempLogicIndex, 0, strTempCommand)
                Client_IncommingData = "Empty"
            End If


            'set Variable Command
            '-----------------------------------------------------------------------------------------------------------------------------------
            If InStr(Client_IncommingData, "@SetVariable-") Then

                strCommand2 = Mid(Client_IncommingData, 14)
                intLoop = InStr(strCommand2, "-")
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intCommandsIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intOutputIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)


                If Not strCommand2 = "End" Then Call LogRecord("Error", "modGeneralFunctions-UDPProcessIncommingData", "Webclient message to Server Incorrect Format:" & Client_IncommingData)

                ' Both the variable and the value come from the button's configuration; the
                ' message only selects the button.
                intTempVarIndex = CInt(strGUI_Button_SetToValue_Variable(intCommandsIndex, intOutputIndex))
                strTempValue = strGUI_Button_SetToValue_Value(intCommandsIndex, intOutputIndex)

                Call SetVarRunTimeValue(intTempVarIndex, strTempValue, 0, 0, "UDPProcessIncommingdata")
                Client_IncommingData = "Empty"
            End If


            'Select new Listbox command from the WebClient
            '-----------------------------------------------------------------------------------------------------------------------------------
            If InStr(Client_IncommingData, "@Listbox-") Then

                ' Listbox messages carry the chosen value as the fourth field, so a value
                ' containing "-" shifts the trailer check.
                strCommand2 = Mid(Client_IncommingData, 10)
                intLoop = InStr(strCommand2, "-")
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intCommandsIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)

                intListboxInputNumber = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)
                intLoop = InStr(strCommand2, "-")
                strValue = Mid(strCommand2, 1, intLoop - 1)
                strCommand2 = Mid(strCommand2, intLoop + 1)


                If Not strCommand2 = "End" Then Call LogRecord("Error", "modGeneralFunctions-UDPProcessIncommingData", "Webclient message to Server Incorrect Format:" & Client_IncommingData)


                'Load value into var to send to Excel
                '-------------------------------------------------------------------------
                strListboxOutputVarIndex = intGUI_Listbox_OutputVariable(intCommandsIndex, intListboxInputNumber)
                ' The chosen value goes to the listbox's output variable and is queued for clients
                ' like any other change.
                Call SetVarRunTimeValue(strListboxOutputVarIndex, strValue, 0, 0, "UDPProcessIncommingData")

                Client_IncommingData = "Empty"

            End If

            'Select new Dropdown command from the WebClient
            '-----------------------------------------------------------------------------------------------------------------------------------
            If InStr(Client_IncommingData, "@Dropdown-") Then

                ' Dropdown messages use the listbox layout; their tag is 10 characters long.
                strCommand2 = Mid(Client_IncommingData, 11)
                intLoop = InStr(strCommand2, "-")
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intCommandsIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)

                intDropdownReadIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)
                intLoop = InStr(strCommand2, "-")
                strValue = Mid(strCommand2, 1, intLoop - 1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                If Not strCommand2 = "End" Then Call LogRecord("Error", "modGeneralFunctions-UDPProcessIncommingData", "Webclient message to Server Incorrect Format:" & Client_IncommingData)

                'Load value into var to send to Excel
                '-------------------------------------------------------------------------
                strDropdownOutputVarIndex = intGUI_Dropdown_OutputVariable(intCommandsIndex, intDropdownReadIndex)
                Call SetVarRunTimeValue(strDropdownOutputVarIndex, strValue, 0, 0, "UDPProcessIncommingData")

                Client_IncommingData = "Empty"   'Command has been processed, clear it out

            End If

            'Input Command = Place input in Plantwatch name space
            '-----------------------------------------------------------------------------------------------------------------------------------
            If InStr(Client_IncommingData, "@Input-") Then

                ' Input messages carry screen, input number and the typed value. The value goes
                ' straight to the input's configured variable.
                strCommand2 = Mid(Client_IncommingData, 8)
                intLoop = InStr(strCommand2, "-")
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intCommandsIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strCommand1 = Mid(strCommand2, 1, intLoop - 1)
                intOutputIndex = CInt(strCommand1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                intLoop = InStr(strCommand2, "-")
                strValue = Mid(strCommand2, 1, intLoop - 1)
                strCommand2 = Mid(strCommand2, intLoop + 1)

                If Not strCommand2 = "End" Then Call LogRecord("Error", "modGeneralFunctions-UDPProcessIncommingData", "Webclient message to Server Incorrect Format:" & Client_IncommingData)

                intTempVarIndex = CInt(strGUI_Input_Variable(intCommandsIndex, intOutputIndex))
                Call SetVarRunTimeValue(intTempVarIndex, strValue, 0, 0, "UDPProcessIncommingdata")

                Client_IncommingData = "Empty" 'Command has been processed, clear it out

            End If 'close "Select new Input command from the WebClient"

        End If  'Close if(not empty...)
        '-----------------------------------------------------------------------------------------------------------------------------------

        'Connect command
        '-----------------------------------------------------------------------------------------------------------------------------------
        If InStr(Client_IncommingData, "@ClientAnounce-") Then

            ' The announce message carries the client address as its only field before End. The
            ' address is registered and a connection reply is sent.
            strCommand2 = Mid(Client_IncommingData, 16)
            intLoop = InStr(strCommand2, "-")
            strCommand1 = Mid(strCommand2, 1, intLoop - 1)
            strCommand2 = Mid(strCommand2, intLoop + 1)

            If Not strCommand2 = "End" Then Call LogRecord("Error", "modGeneralFunctions-UDPProcessIncommingData", "Webclient message to Server Incorrect Format:" & Client_IncommingData)

            Call Client_Connections_Add(strCommand1)
            Client_IncommingData = "Empty"

        End If

        'Disconnect Command
        '-----------------------------------------------------------------------------------------------------------------------------------
        If InStr(Client_IncommingData, "@ClientDisconnect-") Then

            ' Disconnect removes the address from the client list; unknown addresses are ignored.
            strCommand2 = Mid(Client_IncommingData, 19)
            intLoop = InStr(strCommand2, "-")
            strCommand1 = Mid(strCommand2, 1, intLoop - 1)
            strCommand2 = Mid(strCommand2, intLoop + 1)

            If Not strCommand2 = "End" Then Call LogRecord("Error", "modGeneralFunctions-UDPProcessIncommingData", "Webclient message to Server Incorrect Format:" & Client_IncommingData)

            Call Client_Connections_Remove(strCommand1)
            Client_IncommingData = "Empty"
        End If

        'Request to refresh missing messsage
        '----------------------------------------------------------------------------------------------------------
        If InStr(Client_IncommingData, "@MissedRefresh-") Then

            ' Everything from character 21 on is taken as the missed message id. The last 30 ids
            ' are kept newest first: slots shift down and slot 1 takes the new id. Every user
            ' variable is then resent to all clients.
            strCommand2 = Mid(Client_IncommingData, 21)
            Client_Debug_ReceivedMissedMessageAlerts_Que.Enqueue(System.DateTime.Now.ToString("MM:dd-hh:mm:ss") & "_" & strLoopCheck)
            If Client_Debug_ReceivedMissedMessageAlerts_Que.Count > 999 Then Client_Debug_ReceivedMissedMessageAlerts_Que.Dequeue()

            For intItemArchiveLoop = 30 To 2 Step -1
                Client_MissedMessage_MessageIDs(intItemArchiveLoop) = Client_MissedMessage_MessageIDs(intItemArchiveLoop - 1)
            Next intItemArchiveLoop

            Client_MissedMessage_MessageIDs(1) = strCommand2 'Use the messageID from the desktop client
            Call Client_RefreshData_SendAllForMissingMessage(strCommand2)
            Client_MissedMessage_CurrentCount += 1
            Client_IncommingData = "Empty"

        End If

        'A message that no command took is done with too: UDPListen stores the next one only once this is "Empty"
        If strLoopCheck IsNot Nothing AndAlso Client_IncommingData Is strLoopCheck Then Client_IncommingData = "Empty"

    End Sub

    ''' <summary>
    ''' Removes the first entry equal to the address and shifts later entries down by one. Removing
    ''' B from A, B, C gives A, C with count 2; the third slot keeps its old text outside the count.
    ''' </summary>
    Public Sub Client_Connections_Remove(ByVal IncommingClientIP As String)

        Dim i As Integer
        Dim bolClientFound As Boolean
        Dim intClientFoundIndex As Integer

        For i = 1 To Client_CurrentNumberOfClients
            If Client_ConnectedClientIPs(i) = IncommingClientIP Then
                bolClientFound = True
                intClientFoundIndex = i
                Exit For
            End If
        Next i

        If bolClientFound Then
            For i = 1 To Client_CurrentNumberOfClients - 1
                If i >= intClientFoundIndex Then
                    Client_ConnectedClientIPs(i) = Client_ConnectedClientIPs(i + 1)
                End If
            Next i
            Client_CurrentNumberOfClients -= 1
        Else
            'Do nothing
        End If

    End Sub

    ''' <summary>
    ''' A new address is appended and sent an acceptance. The refresh timer is then turned off and
    ''' the initial-send timer on. A known address only gets a "Reconnect" reply, and the timers are
    ''' left alone.
    ''' </summary>
    Public Sub Client_Connections_Add(ByVal IncommingClientIP As String)

        Dim i As Integer
        Dim bolClientFound As Boolean
        Dim intClientFoundIndex As Integer

        For i = 1 To Client_CurrentNumberOfClients
            If Client_ConnectedClientIPs(i) = IncommingClientIP Then
                bolClientFound = True
                intClientFoundIndex = i
                Exit For
            End If
        Next i

        If Not bolClientFound Then
            Client_CurrentNumberOfClients = Client_CurrentNumberOfClients + 1
            Client_ConnectedClientIPs(Client_CurrentNumberOfClients) = IncommingClientIP
            Call UDPSendMessage("@ConnectionAccepted-" & IncommingClientIP, IncommingClientIP, PlantwatchServerSendingPort)
            Call LogRecord("Client", "UDPSendMessageClient_Connections_Add", "@ConnectionAccepted-" & IncommingClientIP)
            frmMain.tmrClientRefreshData.Enabled = False
            frmMain.tmrClientInitialSend.Enabled = True
        Else
            Call UDPSendMessage("@ConnectionAccepted-Reconnect-" & IncommingClientIP, IncommingClientIP, PlantwatchServerSendingPort)
        End If

    End Sub

    ''' <summary>
    ''' Left-pads with zeros to 4 digits: 7 gives "0007", 42 gives "0042" and 999 gives "0999".
    ''' Values of 10000 or more come back longer. Negatives fall into the first branch, so -5 gives
    ''' "000-5". Client packets use these 4-digit fields for counts, indexes and lengths.
    ''' </summary>
    Public Function ConvertIntegerTo4PlacePaddedString(ByVal IncommingInt As Integer) As String

        If IncommingInt < 10 Then
            ConvertIntegerTo4PlacePaddedString = "000" & IncommingInt.ToString
        Else
            If IncommingInt < 100 Then
                ConvertIntegerTo4PlacePaddedString = "00" & IncommingInt.ToString
            Else
                If IncommingInt < 1000 Then
                    ConvertIntegerTo4PlacePaddedString = "0" & IncommingInt.ToString
                Else
                    ConvertIntegerTo4PlacePaddedString = IncommingInt.ToString
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' The same padding to 8 digits for message ids, so 5 gives "00000005". Client_RefreshData
    ''' wraps its counter after 99999999, which keeps ids at 8 digits.
    ''' </summary>
    Public Function ConvertIntegerTo8PlacePaddedString(ByVal IncommingInt As Integer) As String

        If IncommingInt < 10 Then
            ConvertIntegerTo8PlacePaddedString = "0000000" & IncommingInt.ToString
        Else
            If IncommingInt < 100 Then
                ConvertIntegerTo8PlacePaddedString = "000000" & IncommingInt.ToString
            Else
                If IncommingInt < 1000 Then
                    ConvertIntegerTo8PlacePaddedString = "00000" & IncommingInt.ToString
                Else
                    If IncommingInt < 10000 Then
                        ConvertIntegerTo8PlacePaddedString = "0000" & IncommingInt.ToString
                    Else
                        If IncommingInt < 100000 Then
                            ConvertIntegerTo8PlacePaddedString = "000" & IncommingInt.ToString
                        Else
                            If IncommingInt < 1000000 Then
                                ConvertIntegerTo8PlacePaddedString = "00" & IncommingInt.ToString
                            Else
                                If IncommingInt < 10000000 Then
                                    ConvertIntegerTo8PlacePaddedString = "0" & IncommingInt.ToString
                                Else
                                    ConvertIntegerTo8PlacePaddedString = IncommingInt.ToString
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Function

    Public Sub Client_ResendMissedMessages()

        If Client_MissedMessage_CurrentCount > 0 Then


        End If

    End Sub

    Public Sub Client_RefreshData()

        Dim intVarIndexLoop As Integer
        Dim myClientDataPacketString1 As String
        Dim myClientDataPacketString2 As String
        Dim myClientDataPacketString3 As String
        Dim intStringSize As Integer
        Dim MainDataPacket As String
        Dim myMessageID As String

        If Client_CurrentNumberOfClients > 0 Then

            If Client_ChangedVariables_Count > 0 Then

                'Update the unique key for each update (always increase by one for myMessageID, then process)
                If Client_LastDataRefresh_RefreshCountInt < 99999999 Then
                    ' The id rises by one per packet and wraps from 99999999 back to 1.
                    Client_LastDataRefresh_RefreshCountInt += 1
                Else
                    Client_LastDataRefresh_RefreshCountInt = 1
                End If

                'Initialize the MessageID to the current Unique ID
                '--------------------------------------------------------------------------------------
                myMessageID = ConvertIntegerTo8PlacePaddedString(Client_LastDataRefresh_RefreshCountInt)

                myClientDataPacketString2 = ConvertIntegerTo4PlacePaddedString(Client_ChangedVariables_Count)

                'Add the variables that have been flagged to have changed values to the package.  They are stored in the buffer array
                '--------------------------------------------------------------------------------------------------------------------------------------
                MainDataPacket = "@UpdateVariables--" & myMessageID & myClientDataPacketString2
                For intVarIndexLoop = 1 To Client_ChangedVariables_Count
                    myClientDataPacketString2 = ConvertIntegerTo4PlacePaddedString(Client_ChangedVariables_Index(intVarIndexLoop))

                    If Client_ChangedVariables_Index(intVarIndexLoop) = 1 Then
                        intVarIndexLoop = intVarIndexLoop
                    End If

                    ' Values are read at send time, so a variable changed twice since the last
                    ' packet is sent once, with its latest value.
                    myClientDataPacketString3 = GetVarRunTimeValue(Client_ChangedVariables_Index(intVarIndexLoop), 0, 0, "Client_RefreshData")
                    intStringSize = Len(myClientDataPacketString3)
                    myClientDataPacketString1 = ConvertIntegerTo4PlacePaddedString(intStringSize)

                    MainDataPacket = MainDataPacket & myClientDataPacketString2 & myClientDataPacketString1 & myClientDataPacketString3

                    'Reset the variable changed flag back to false for this variable 
                    Client_ChangedVariables_VariableHasAlreadyChanged(Client_ChangedVariables_Index(intVarIndexLoop)) = False
                    ' Clearing the flag lets the next change queue this variable again. Refresh
                    ' time and message id are kept per variable for the debug views.
                    Client_ChangedVariables_LastRefreshTime(Client_ChangedVariables_Index(intVarIndexLoop)) = Now.ToString("HH:mm:ss.fff")
                    Client_ChangedVariables_LastRefreshMessageID(Client_ChangedVariables_Index(intVarIndexLoop)) = myMessageID

                Next intVarIndexLoop

                'Add the terminator
                '-------------------------------------------------------------------------------------------------------------------------------------
                MainDataPacket = MainDataPacket & "-End"

                Call UDPSendMessagesToAllClients(MainDataPacket)

                ' Only the count is reset; index slots are reused from 1 with the next change.
                Client_ChangedVariables_Count = 0

            Else
                'Nothing to send
            End If 'If Client_ChangedVariablesAllCount > 0 Then
        End If

    End Sub

    ''' <summary>
    ''' Sends every user variable, but not the system ones, to one newly added client. The id field
    ''' holds "InitialC", which has the same 8-character width as numeric ids. Change flags are
    ''' cleared for all user variables.
    ''' </summary>
    Public Sub Client_RefreshData_SendAllForInitialConnection(ByVal NewClientIndex As Integer)

        Dim intVarIndexLoop As Integer
        Dim myClientDataPacketString1 As String
        Dim myClientDataPacketString2 As String
        Dim myClientDataPacketString3 As String
        Dim intStringSize As Integer
        Dim MainDataPacket As String
        Dim myMessageID As String

        'Initialize the MessageID to the current Unique ID
        '--------------------------------------------------------------------------------------
        myMessageID = "InitialC"
        myClientDataPacketString2 = ConvertIntegerTo4PlacePaddedString(intCurrentNumberOfVars)

        'Add all the variables to the package
        '--------------------------------------------------------------------------------------------------------------------------------------
        MainDataPacket = "@InitialConnectionUpdate--" & myMessageID & myClientDataPacketString2

        If Client_CurrentNumberOfClients > 0 Then

            For intVarIndexLoop = 1 To intCurrentNumberOfVars
                myClientDataPacketString2 = ConvertIntegerTo4PlacePaddedString(intVarIndexLoop)
                myClientDataPacketString3 = GetVarRunTimeValue(intVarIndexLoop, 0, 0, "Client_RefreshData")
                intStringSize = Len(myClientDataPacketString3)
                myClientDataPacketString1 = ConvertIntegerTo4PlacePaddedString(intStringSize)

                MainDataPacket = MainDataPacket & myClientDataPacketString2 & myClientDataPacketString1 & myClientDataPacketString3

                'Reset the variable changed flag back to false for this variable 
                Client_ChangedVariables_VariableHasAlreadyChanged(intVarIndexLoop) = False
                Client_ChangedVariables_LastRefreshTime(intVarIndexLoop) = Now.ToString("HH:mm:ss.fff")
                Client_ChangedVariables_LastRefreshMessageID(intVarIndexLoop) = myMessageID

            Next intVarIndexLoop

            'Add the terminator
            '-------------------------------------------------------------------------------------------------------------------------------------
            MainDataPacket = MainDataPacket & "-End"

            Client_Debug_SentMessages_Que.Enqueue(System.DateTime.Now.ToString("MM:dd-hh:mm:ss") & "_" & "SendAllForInitialConnection")
            If Client_Debug_SentMessages_Que.Count > 999 Then Client_Debug_SentMessages_Que.Dequeue()

            UDPSendMessageToOneClient(MainDataPacket, Client_ConnectedClientIPs(NewClientIndex))

        End If

    End Sub

    ''' <summary>
    ''' Resends every user variable to all clients after one reports a missed packet, with
    ''' "MissedMg" in the 8-character id field.
    ''' </summary>
    Public Sub Client_RefreshData_SendAllForMissingMessage(ByVal MissedMessageNumber As String)

        Dim intClientLoop As Integer
        Dim intVarIndexLoop As Integer
        Dim myClientDataPacketString1 As String
        Dim myClientDataPacketString2 As String
        Dim myClientDataPacketString3 As String
        Dim intStringSize As Integer
        Dim MainDataPacket As String
        Dim myMessageID As String
        Dim strDataPacket As String

        myClientDataPacketString2 = ConvertIntegerTo4PlacePaddedString(intCurrentNumberOfVars)

        'Add all the variables to the package
        '--------------------------------------------------------------------------------------------------------------------------------------
        MainDataPacket = "@UpdateVariables--" & "MissedMg" & myClientDataPacketString2

        If Client_CurrentNumberOfClients > 0 Then

            For intVarIndexLoop = 1 To intCurrentNumberOfVars
                myClientDataPacketString2 = ConvertIntegerTo4PlacePaddedString(intVarIndexLoop)
                myClientDataPacketString3 = GetVarRunTimeValue(intVarIndexLoop, 0, 0, "Client_RefreshData_SendAllForMissingMessage")
                intStringSize = Len(myClientDataPacketString3)
                myClientDataPacketString1 = ConvertIntegerTo4PlacePaddedString(intStringSize)

                MainDataPacket = MainDataPacket & myClientDataPacketString2 & myClientDataPacketString1 & myClientDataPacketString3

                'Reset the variable changed flag back to false for this variable 
                Client_ChangedVariables_VariableHasAlreadyChanged(intVarIndexLoop) = False
                Client_ChangedVariables_LastRefreshTime(intVarIndexLoop) = Now.ToString("HH:mm:ss.fff")
                Client_ChangedVariables_LastRefreshMessageID(intVarIndexLoop) = myMessageID

            Next intVarIndexLoop



            'Add the terminator
            '-------------------------------------------------------------------------------------------------------------------------------------
            MainDataPacket = MainDataPacket & "-End"

            'Send to all connected clients
            '-----------------------------------------------------------------------------------------------------------------------------------
            For intClientLoop = 1 To Client_CurrentNumberOfClients
                Call UDPSendMessage(MainDataPacket, Client_ConnectedClientIPs(intClientLoop), PlantwatchServerSendingPort)
                Client_Debug_SentMessages_Que.Enqueue(System.DateTime.Now.ToString("MM:dd-hh:mm:ss") & "_" & "Client_RefreshData_SendAllForMissingMessage")
                If Client_Debug_SentMessages_Que.Count > 999 Then Client_Debug_SentMessages_Que.Dequeue()


                strDataPacket = "To= " & Client_ConnectedClientIPs(intClientLoop).ToString & ", MessageID = " & Client_LastDataRefresh_MessageCountInt.ToString & MainDataPacket
                LogRecord("Client", "UDPSendMessageClient_RefreshData_SendAllForMissingMessage", MainDataPacket)
            Next intClientLoop

        End If

    End Sub

    Public Sub Client_Announce_Shutdown()

        Dim intClientLoop As Integer

        For intClientLoop = 1 To Client_CurrentNumberOfClients
            Call UDPSendMessage("@ServerShutdown-End", Client_ConnectedClientIPs(intClientLoop), PlantwatchServerSendingPort)
        Next intClientLoop

    End Sub

    ''' <summary>
    ''' Listener thread body. It binds a UDP socket to the configured port; when the setting is not
    ''' numeric the port is 0, which lets the system pick one. Each datagram, decoded as ASCII, is
    ''' handed to the main loop through Client_IncommingData, one at a time.
    ''' </summary>
    Public Sub UDPListen()

        Dim udpClient As System.Net.Sockets.UdpClient
        Dim groupEP As New System.Net.IPEndPoint(System.Net.IPAddress.Any, 0)
        Dim ListeningPort As Integer
        Dim bytes() As Byte
        Dim msg As String

        If IsNumeric(PlantwatchServerListeningPort) Then
            ListeningPort = CInt(PlantwatchServerListeningPort)
        Else
        End If

        udpClient = New System.Net.Sockets.UdpClient(ListeningPort)

        While Not ShutDownAll

            ' Receive blocks until a datagram arrives, so ShutDownAll is seen only after the next
            ' one. groupEP is filled in with the sender's endpoint.
            bytes = udpClient.Receive(groupEP)
            msg = System.Text.Encoding.ASCII.GetString(bytes)
            'Wait until the main loop has taken the last message (UDPProcessIncommingData sets "Empty")
            Do Until Client_IncommingData = "Empty" Or Client_IncommingData = Nothing Or ShutDownAll : System.Threading.Thread.Sleep(1) : Loop
            Client_IncommingData = msg


            Client_TimestampOfLastDataReceived = Now.ToString("HH:mm:ss.fff")
            Client_LastDataReceived = msg
            SyncLock Client_Debug_ReceivedMessages_Que
                Client_Debug_ReceivedMessages_Que.Enqueue(System.DateTime.Now.ToString("MM:dd-hh:mm:ss") & "_" & Client_LastDataReceived)
                If Client_Debug_ReceivedMessages_Que.Count > 999 Then Client_Debug_ReceivedMessages_Que.Dequeue()
            End SyncLock

        End While

    End Sub

    ''' <summary>
    ''' Sets ShutDownAll first, so the listener's receive and wait loops can stop. It then resets
    ''' rack outputs unless rack 1 is disabled (exact "yes"), sends a ping, and disconnects ASComm
    ''' when PLC devices exist.
    ''' </summary>
    Public Sub ShutDownPW()

        ShutDownAll = True

        If Not strIORackDisabled(1) = "yes" Then Call Modbus_ResetAllOutputs()
        UDP_Ping()
        CloseAllCOMPorts()
        CloseAllRackConnections()
        If intCurrentNumberOfPLCDevices > 0 Then ASCommDisconnect()

    End Sub

    Public Sub CloseAllRackConnections()


    End Sub

    Public Sub CloseAllCOMPorts()


    End Sub

    ''' <summary>
    ''' Sends one ASCII datagram; characters outside ASCII go out as "?". Nothing is sent or
    ''' recorded unless remote clients are enabled. The port text must be numeric for CInt.
    ''' </summary>
    Public Sub UDPSendMessage(ByVal StringToSend As String, ByVal SendToIP As String, ByVal SendToPort As String)

        Dim SendBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(StringToSend)
        Dim udpClientPW As New System.Net.Sockets.UdpClient()
        If strRemoteClientEnabled = "yes" Then
            udpClientPW.Send(SendBytes, SendBytes.Length, SendToIP, CInt(SendToPort))
            udpClientPW.Close()

            'client debug trace log
            Client_TimestampOfLastDataSent = Now.ToString("HH:mm:ss.fff")
            Client_LastDataSent = StringToSend
            Client_Debug_SentMessages_Que.Enqueue(System.DateTime.Now.ToString("MM:dd-hh:mm:ss") & "_" & StringToSend)
            If Client_Debug_SentMessages_Que.Count > 999 Then Client_Debug_SentMessages_Que.Dequeue()

        End If

    End Sub

    ''' <summary>
    ''' Sends to one client on the server sending port and logs the text as a Client entry.
    ''' </summary>
    Public Sub UDPSendMessageToOneClient(ByVal StringToSend As String, ByVal SendToIP As String)

        Call UDPSendMessage(StringToSend, SendToIP, PlantwatchServerSendingPort)
        Call LogRecord("Client", "UDPSendMEssageToOneClient", StringToSend)

    End Sub

    ''' <summary>
    ''' The broadcast is added to the debug queue once here and again per client inside
    ''' UDPSendMessage, so N clients add N + 1 entries.
    ''' </summary>
    Public Sub UDPSendMessagesToAllClients(ByVal StringToSend As String)

        Dim i As Integer

        If strRemoteClientEnabled = "yes" Then
            Client_Debug_SentMessages_Que.Enqueue(System.DateTime.Now.ToString("MM:dd-hh:mm:ss") & "_" & StringToSend)
            If Client_Debug_SentMessages_Que.Count > 999 Then Client_Debug_SentMessages_Que.Dequeue()

            For i = 1 To Client_CurrentNumberOfClients
                Call UDPSendMessage(StringToSend, Client_ConnectedClientIPs(i), PlantwatchServerSendingPort)
                Call LogRecord("Client", "UDPSendMessagesToAllClients", StringToSend)
            Next i
        End If
    End Sub

    Public Sub UDP_Ping()

        Call UDPSendMessage("@Ping", PlantwatchServerIPAddress, PlantwatchServerSendingPort)
        Call LogRecord("Client", "UDPSendMEssageToOneClient", "@Ping " & PlantwatchServerIPAddress)


    End Sub

    ''' <summary>
    ''' Runs each non-empty test query against browser databases whose state is neither "Stopped"
    ''' nor empty. A test succeeds when the query runs and its first row reads without error.
    ''' Success moves "Disconnected" or "Connecting" to "Connected", but leaves "FailedToConnect"
    ''' unchanged. Failure moves "Connected" to "Disconnected", clears ConnectedSince and stamps
    ''' DisconnectedSince. The readers go into the shared myDBBrowserReader and
    ''' myDBBrowserODBCReader variables.
    ''' </summary>
    Public Sub DBBrowseDatabase_ConnectionTest()
        Dim i As Integer
        Dim bolConnectionTestSuccess As Boolean
        Dim strQuery As String

        For i = 1 To intCurrentNumberOfDBBrowserDatabases
            If strDBBrowseDatabase_ConnectionTestQuery(i) <> "" Then

                'If any characters return successfully, then the database is connected
                '-------------------------------------------------------------------
                If DBBrowseDatabase_ConnectionState(i) <> "Stopped" And DBBrowseDatabase_ConnectionState(i) <> "" Then

                    bolConnectionTestSuccess = False
                    If strDBBrowseDatabase_NativeOrODBCType(i) = "NativeSQL" Then
                        myDBBrowserCommand(i).CommandText = strDBBrowseDatabase_ConnectionTestQuery(i)
                        myDBBrowserCommand(i).CommandType = CommandType.Text
                        strQuery = strDBBrowseDatabase_ConnectionTestQuery(i)
                        Try
                            myDBBrowserReader = myDBBrowserCommand(i).ExecuteReader
                            myDBBrowserReader.Read()
                            myDBBrowserReader.Close()
                            bolConnectionTestSuccess = True
                        Catch ex As Exception
                            Call LogRecord("Error", "Connection Test Query Select Error-NativeSQL type", ex.ToString)
                            bolConnectionTestSuccess = False
                        End Try
                    End If


                    If strDBBrowseDatabase_NativeOrODBCType(i) = "ODBC" Then
                        myDBBrowserODBCCommand(i).CommandText = strDBBrowseDatabase_ConnectionTestQuery(i)
                        myDBBrowserODBCCommand(i).CommandType = CommandType.Text
                        strQuery = strDBBrowseDatabase_ConnectionTestQuery(i)
                        Try
                            myDBBrowserODBCReader = myDBBrowserODBCCommand(i).ExecuteReader
                            myDBBrowserODBCReader.Read()
                            myDBBrowserODBCReader.Close()
                            bolConnectionTestSuccess = True
                        Catch ex As Exception
                            Call LogRecord("Error", "Connection Test Query Select Error-ODBC type", ex.ToString)
                            bolConnectionTestSuccess = False
                        End Try
                    End If
                End If

                If bolConnectionTestSuccess = True Then
                    If DBBrowseDatabase_ConnectionState(i) = "Disconnected" Or DBBrowseDatabase_ConnectionState(i) = "Connecting" Then
                        DBBrowseDatabase_ConnectionState(i) = "Connected"
                    End If
                Else
                    If DBBrowseDatabase_ConnectionState(i) = "Connected" Then
                        DBBrowseDatabase_ConnectionState(i) = "Disconnected"
                    End If
                    DBBrowseDatabase_ConnectedSince(i) = ""
                    DBBrowseDatabase_DisconnectedSince(i) = CStr(Date.Now)
                End If

            End If


        Next i
    End Sub

    ''' <summary>
    ''' Logs that it should not be used, then closes and recreates every device socket. Both
    ''' DoEvents loops keep the UI message pump running while waiting for tmrSocketReInit to become
    ''' disabled. The interval is 2000 ms during the rebuild and 120000 ms afterwards. A connection
    ''' error ends the loop for the remaining sockets and is caught silently.
    ''' </summary>
    Public Sub ReInitSockets()

        Dim i As Integer

        Call LogRecord("Error", "ModGeneralFunctions", "ReInitSockets ahould not be used")

        strSocketDeviceIsReinitializing = "Yes"
        frmMain.tmrSocketReInit.Interval = 2000 'Wait 2 seconds for each device before processing all devices
        frmMain.tmrSocketReInit.Enabled = True

        Do Until frmMain.tmrSocketReInit.Enabled = False
            Application.DoEvents()
        Loop

        For i = 1 To intCurrentNumberOfSockets
            tcpClient(i).Close()
        Next i

        frmMain.tmrSocketReInit.Enabled = True
        Do Until frmMain.tmrSocketReInit.Enabled = False
            Application.DoEvents()
        Loop

        Try
            For i = 1 To intCurrentNumberOfSockets

                'IP address is valid, so try to create a socket
                '---------------------------------------------------------------------------------
                tcpClient(i) = New System.Net.Sockets.TcpClient
                tcpClient(i).Connect(strDevice_Socket_IPAddress(i), CInt(strDevice_Socket_PortID(i)))
                networkStream(i) = tcpClient(i).GetStream


                If networkStream(i).CanWrite And networkStream(i).CanRead Then

                    'Connect returned a socket.  The new creation "Succeeded"
                    '------------------------------------------------------------------
                    bolDevice_Socket_Connected(i) = False

                Else

                    'Connect returned a socket.  The new creation "Failed"
                    '------------------------------------------------------------------
                    bolDevice_Socket_Connected(i) = True
                End If
            Next i
        Catch
        End Try

        strSocketDeviceIsReinitializing = "No"
        frmMain.tmrSocketReInit.Interval = 120000 'Load normal run settings
        frmMain.tmrSocketReInit.Enabled = True

    End Sub

    ''' <summary>
    ''' Stores an error text in the database's last-error variable when command and status variables
    ''' are enabled and the setting is numeric, and always logs it as an Error. On Error GoTo erep
    ''' sends any runtime error to the end of the method, so it never raises.
    ''' </summary>
    Public Sub DBBrowserDB_SetLastError(ByVal DBIndex As Integer, ByVal NewError As String, ByVal ChartID As Integer, ByVal CellID As Integer)

        On Error GoTo erep

        Dim myVarToUpdate As String
        Dim varIndexToUpdate As Integer

        If strDBBrowseDatabase_UseCommandAndStatusVariables(DBIndex).ToLower = "yes" Then
            myVarToUpdate = strDBBrowseDatabase_Variable_LastErrorMsg(DBIndex)
            If IsNumeric(myVarToUpdate) Then
                varIndexToUpdate = CInt(myVarToUpdate)
                Call SetVarRunTimeValue(varIndexToUpdate, NewError, ChartID, CellID, "")
            Else
                LogRecord("Error", "DBBroserDB_SetLastError", "Bad Variable Index " & myVarToUpdate)
            End If
        End If

        Call LogRecord("Error", "DBBrowserDB", NewError)

        Exit Sub
erep:
    End Sub

    ''' <summary>
    ''' Formats one log line and routes it. The line is the timestamp, the type, "Function = " with
    ''' the function name, a colon, and the text with trailing spaces removed. Error, System and
    ''' Trace entries are always taken. Variable, Stack, Logic, Device, Client and OPC entries are
    ''' taken only when their flag is on.
    ''' </summary>
    Public Sub LogRecord(ByVal LogType As String, ByVal LogFunction As String, ByVal LogString As String)

        Dim strSysLogFileFullPath As String
        Dim strLogString As String
        Dim LogThisEntry As Boolean
        Dim LogThisEntryAsError As Boolean
        Dim TempEndPart As String
        Dim intTempVarIndex As Integer
        Dim LogThisEntryForVariableToScreen As Boolean

        LogThisEntry = False
        LogThisEntryAsError = False

        strSysLogFileFullPath = strLogFile_FileSpec & "SystemLog_DOY" & Now.DayOfYear.ToString & ".Log"
        LogThisEntry = False

        'Set variables and determine whether to log this event
        '========================================================================================================
        TempEndPart = RTrim(LogString)
        strLogString = CStr(Now) & "-" & LogType & "-" & "Function = " & LogFunction & ":" & TempEndPart


        ' Every type except System and Client is treated as an error. It is shown on the flash
        ' label, written to the system log, and stored in the ErrorMessageFromSystem variable when
        ' that variable exists.
        If LogType = "Error" Then
            LogThisEntry = True
            LogThisEntryAsError = True
        End If

        If LogType = "System" Then
            LogThisEntry = True
            LogThisEntryAsError = False
        End If

        If LogType = "Trace" Then
            LogThisEntry = True
            LogThisEntryAsError = True
        End If

        If LogType = "Variable" And bolLogFile_Variable_Enabled Then
            LogThisEntry = True
            LogThisEntryAsError = True
        End If

        If LogType = "Stack" And bolLogFile_Stack_Enabled Then
            LogThisEntry = True
            LogThisEntryAsError = True
        End If

        If LogType = "Logic" Then
            If bolLogFile_Logic_Enabled Then
                LogThisEntry = True
                LogThisEntryAsError = True
            End If
        End If

        If LogType = "Device" And bolLogFile_Device_Enabled Then
            LogThisEntry = True
            LogThisEntryAsError = True
        End If

        If LogType = "Client" And bolLogFile_Client_Enabled Then
            LogThisEntry = True
            LogThisEntryAsError = False
        End If

        If LogType = "OPC" And bolLogFile_OPC_Enabled Then
            LogThisEntry = True
            LogThisEntryAsError = True
        End If


        'Put errors in the variable and flash message
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        If LogThisEntryAsError Then

            'Output the last error status to the variable for the screen
            '---------------------------------------------------------------------------------------------------
            If Not strLogFile_LastLoggedMessage_ForErrorLogging = strLogString Then
                ' A line is shown only when it differs from the last one shown. The line includes
                ' the timestamp, so the same message repeated a second later is shown again.
                frmMain.lblFlashMessage.Text = strLogString
                frmMain.LogSysLog(frmMain.lblFlashMessage.Text)

                intTempVarIndex = CheckVariableIndex("ErrorMessageFromSystem")
                If intTempVarIndex > 0 Then
                    Call SetVarRunTimeValue(intTempVarIndex, strLogString, 0, 0, "LogRecord")
                End If
                strLogFile_LastLoggedMessage_ForErrorLogging = strLogString
            End If

        End If


        'Write to the log file if it is turned on or its an Error or its for client debugger
        '-----------------------------------------------------------------------------------------------
        If bolLogFile_Enabled Or LogType = "Error" Or LogType = "Client" Or LogType = "Trace" Then

            ' File writing also needs bolLogFile_Enabled unless the type is Error, Client or
            ' Trace. A System entry with file logging off is dropped. A Variable entry with its
            ' flag on but file logging off reaches only the flash label.
            If LogThisEntry Then

                'If Keep open is true use global to write
                '---------------------------------------------------------------------------------------
                If bolLogFile_KeepLogOpen Then
                    ' With keep-open on, the shared writer opened by InitializeAll is used and the
                    ' method returns, skipping the per-line open and close.
                    Try
                        objLogFile_StreamWriter.WriteLine(strLogString)
                    Catch
                        frmMain.lblFlashMessage.Text = "Error writing line to logfile"
                        frmMain.LogSysLog(frmMain.lblFlashMessage.Text)
                    End Try
                    Exit Sub
                End If

                'Otherwise open the logfile, write the line and close it
                '---------------------------------------------------------------------------------------
                Try
                    ' The flag records that this call created the writer, so Finally closes only a
                    ' writer this call opened. Without keep-open, the file is reopened in append
                    ' mode for every line.
                    LogThisEntryForVariableToScreen = False

                    objLogFile_StreamWriter = New StreamWriter(strSysLogFileFullPath, True)
                    LogThisEntryForVariableToScreen = True
                    objLogFile_StreamWriter.WriteLine(strLogString)
                Catch ex As Exception
                    frmMain.lblFlashMessage.Text = "Error writing line to logfile " & strLogFile_FileSpec
                    frmMain.LogSysLog(frmMain.lblFlashMessage.Text)
                Finally
                    If LogThisEntryForVariableToScreen = True Then
                        objLogFile_StreamWriter.Close()
                    End If
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends one line per logic-cell event, for charts with detail logging on. Time parts are not
    ''' padded, so 9:05:07.042 gives "9_5_7.42".
    ''' </summary>
    Public Sub LogLogicDetail(ByVal ChartName As String, ByVal ChartIndex As Integer, ByVal ChartCellNumber As String, ByVal ChartCellType As String, ByVal Detail As String)

        Dim strSysLogFileFullPath As String
        Dim strLogString As String
        Dim LogEntryToDetailFile As Boolean

        strLogString = ""
        LogEntryToDetailFile = False

        If bolLogicChartLogDetail(ChartIndex) = True Then

            strLogString = Now.Hour.ToString() & "_" & Now.Minute.ToString & "_" & Now.Second.ToString & "." & Now.Millisecond.ToString
            strLogString = strLogString & ",Chartname =" & ChartName
            strLogString = strLogString & ",Cell Number =" & ChartCellNumber
            strLogString = strLogString & ",CellType =" & ChartCellType & "," & Detail

            ' The day of year names the file, so day 45 writes LogicDetail45.txt in the LogFiles
            ' folder.
            strSysLogFileFullPath = "c:\plantWatchtemp\LogFiles\LogicDetail" & Date.Now.DayOfYear.ToString & ".txt"

            Dim LogVariableDetailToFile As Boolean

            LogVariableDetailToFile = False

            Try
                objLogLogicDetailFile_StreamWriter = New StreamWriter(strSysLogFileFullPath, True)
                objLogLogicDetailFile_StreamWriter.WriteLine(strLogString)
            Catch ex As Exception
                frmMain.lblFlashMessage.Text = "Error writing line to Logic Chart Detail file" & strSysLogFileFullPath
            Finally
                objLogLogicDetailFile_StreamWriter.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Writes a CSV snapshot of every user variable and every logic chart's tracking data. The file
    ''' name joins the day of year with the unpadded hour, minute and second, so day 45 at 9:05:07
    ''' gives CoreDump_D45_957.csv. An existing file with that name is overwritten. The System log
    ''' line is written whether or not the dump succeeded.
    ''' </summary>
    Public Sub Log_CoreDump()

        Dim strSysLogFileFullPath As String
        Dim strTempString As String
        Dim LogThisEntry As Boolean
        Dim i As Integer
        Dim j As Integer

        LogThisEntry = False

        strSysLogFileFullPath = "c:\plantWatchtemp\LogFiles\CoreDump_D" & Date.Now.DayOfYear.ToString & "_" & Date.Now.Hour.ToString & Date.Now.Minute.ToString & Date.Now.Second.ToString & ".csv"

        LogThisEntry = False

        'Write the variables and the logic chart tracking data to the dump file
        '========================================================================================================
        Try
            objLogCoreDumpFile_StreamWriter = New StreamWriter(strSysLogFileFullPath, False)
            strTempString = "Core Dump File"
            objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)
            strTempString = Date.Now.Date.ToString & Date.Now.TimeOfDay.ToString
            objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)

            strTempString = "******Variables********"
            objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)
            strTempString = "Name,OPC Address,Value"
            objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)

            For i = 1 To intCurrentNumberOfVars
                strTempString = strVarName(i) & ","
                ' OPC variables get their address in the second column; other variables leave it
                ' empty, so every row keeps three columns.
                If strVarType(i) = "OPC" Then strTempString = strTempString & "OPCAddress =" & strVarOPCAddress(i) & "," Else strTempString = strTempString & ","
                strTempString = strTempString & GetVarRunTimeValue(i, 0, 0, "Log_CoreDump")

                objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)
            Next

            strTempString = "******Logic Charts********"
            objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)
            strTempString = "Name, Last Execution Start, Last Execution Start, Execution Count"
            objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)

            strTempString = "CellName:Cellindex, Cell Type, Executed Last time Chart Ran, Last Execution Start, Last Execution End, Execution Count, Detailed Cell Data"
            objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)
            For i = 1 To intCurrentNumberOfLogics
                strTempString = "New Logic Chart"
                objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)

                strTempString = strLogicName(i) & "," & debugLogicChartTracking_LastChartExecutionStartTime(i) & "," & debugLogicChartTracking_LastChartExecutionEndTime(i) & "," & debugLogicChartTracking_ChartExecutionCount(i).ToString

                objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)
                For j = 1 To MaxCount_LogicChartCells
                    If i = 1 And j = 2 Then

                    End If
                    ' Cells of type Unused, NoOp, Split or empty are left out. Each listed cell
                    ' shows T or F for whether it ran in the chart's last execution, then its
                    ' start, end, count and detail text.
                    If Not strLogicCellType(i, j) = "Unused" And Not strLogicCellType(i, j) = "NoOp" And Not strLogicCellType(i, j) = "" And Not strLogicCellType(i, j) = "Split" Then
                        strTempString = strLogicCellName(i, j) & ":" & j.ToString & "," & strLogicCellType(i, j) & ","
                        If debugLogicChartTracking_CellExecuted(i, j) Then strTempString = strTempString & "T," Else strTempString = strTempString & "F,"

                        strTempString = strTempString & debugLogicChartTracking_LastCellExecutionStartTime(i, j) & "," & _
                            debugLogicChartTracking_LastCellExecutionEndTime(i, j) & "," & _
                            debugLogicChartTracking_CellExecutionCount(i, j).ToString & ","

                        strTempString = strTempString & debugLogicChartTracking_DetailedLoggingData(i, j)

                        objLogCoreDumpFile_StreamWriter.WriteLine(strTempString)

                    End If

                Next j

            Next i

            objLogCoreDumpFile_StreamWriter.Close()

        Catch ex As Exception
            frmMain.lblFlashMessage.Text = "Error creating Core Dump file:" & strSysLogFileFullPath

        Finally
        End Try

        Call LogRecord("System", "Log_CoreDump", "User Initiated Code Dump")

    End Sub

    ''' <summary>
    ''' Stores the input index in intNumpad_InputIndex for the numpad form and opens a new numpad on
    ''' each call.
    ''' </summary>
    Public Sub Numpad_Display(ByVal InputIndex As Integer)

        Dim frmNew As frmNumpad
        frmNew = New frmNumpad
        intNumpad_InputIndex = InputIndex

        frmNew.Show()

    End Sub

    ''' <summary>
    ''' Matches case-sensitively against the KnownColor names, so "Red" gives True and "red" gives
    ''' False.
    ''' </summary>
    Public Function IsColor(ByVal TextName As String) As Boolean
        Return [Enum].GetNames(GetType(System.Drawing.KnownColor)).Contains(TextName)
    End Function

    ''' <summary>
    ''' Creates the WebView2 environment with the installed runtime (empty browser folder) and a
    ''' fixed user-data folder, then attaches it to the main form's control. Completion is reported
    ''' through CoreWebView2InitializationCompleted. Errors are shown in a message box; as an Async
    ''' Sub, this method cannot pass them back to InitializeAll, which has already moved on.
    ''' </summary>
    Private Async Sub InitializeAsync()
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAsync", "++Entry")

        Dim ex1 As Exception


        'Executable-independent WebView2 environment
        '---------------------------------------------------------------------------------------
        Try

            Await frmMain.WebView21.EnsureCoreWebView2Async(Await Microsoft.Web.WebView2.Core.CoreWebView2Environment.CreateAsync("", "C:\\ProgramData\\DALVOTO-Inc\\PlantWatch"))

        Catch ex As Exception
            ex1 = ex
            MsgBox(ex1.ToString)
        End Try
        Call LogRecord("Trace", "modGeneralFunctions-InitializeAsync", "++Exit")
    End Sub


End Module
