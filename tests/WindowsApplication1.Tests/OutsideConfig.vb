''' <summary>Writes the configuration of the Outside* tests and starts and stops the runtime on it.</summary>
Public Module OutsideConfig
    Public Sub Lines(ByVal cfg As String, ByVal name As String, ByVal append As Boolean, ByVal ParamArray text As String())
        Dim content As String = String.Join(vbLf, text) & vbLf
        If append Then File.AppendAllText(Path.Combine(cfg, name), content) Else File.WriteAllText(Path.Combine(cfg, name), content)
    End Sub

    ''' <summary>Adds a chart run by Tick1s whose first cells are the given ones, each its type and then its lines.</summary>
    Public Sub Chart(ByVal cfg As String, ByVal name As String, ByVal ParamArray cells As String()())
        Dim chartLines As New List(Of String) From {name, "", "Station1", "Tick1s", "False", "", ""}
        For i As Integer = 1 To 30
            chartLines.AddRange({"Cell" & i.ToString, If(i <= cells.Length, "Cell" & i.ToString, ""), ""})
            If i <= cells.Length Then chartLines.AddRange(cells(i - 1)) Else chartLines.Add("")
        Next
        Lines(cfg, "pwLogic.txt", True, chartLines.ToArray())
    End Sub

    ''' <summary>Reads the configuration of the current folder and initializes as the program's start does, then runs the main loop.</summary>
    Public Sub StartRuntime()
        Ui(Sub()
               strRemoteClientEnabled = "no"   ' the UDP listener of RuntimeStartApp's start keeps running
               ' ReadInConfig counts these up from what they hold (RuntimeStartApp's PLC and OPC server,
               ' Tick1s of each earlier reading, which would run the charts once more each second)
               intCurrentNumberOfSlots = 0
               intCurrentNumberOfIntervals = 0
               intCurrentNumberOfPLCDevices = 0
               intOPC_NumberOf_OPCServers = 0
               ReadInConfig()
               InitializeAll()
               MainForm.tmrMainLoop.Enabled = True
           End Sub)
    End Sub

    ''' <summary>Stops the main loop and the timers and connections the tests' outside systems use.</summary>
    Public Sub StopRuntime()
        Ui(Sub()
               MainForm.tmrMainLoop.Enabled = False
               MainForm.tmrModbusTCPPollRate.Enabled = False
               MainForm.tmrModbusTCPTimeout.Enabled = False
               MainForm.tmrDBBrowserDatabaseConnectionTest.Enabled = False
               If tcpModbusClient IsNot Nothing Then tcpModbusClient.Close()
               tcpModbusClient_IsConnected = False
               tcpModbusClient_WriteBufferCurrentCount = 0
               MbusNeedToWrite = False
               For i As Integer = 1 To intCurrentNumberOfDBBrowserDatabases
                   If myDBBrowserODBCConnection(i) IsNot Nothing Then myDBBrowserODBCConnection(i).Close()
                   DBBrowseDatabase_ConnectionState(i) = ""   ' as at a fresh start: the next start's connection test skips it until it is reached
               Next
           End Sub)
    End Sub
End Module
