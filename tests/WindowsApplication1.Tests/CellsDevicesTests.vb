Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Devices in the running program (RuntimeStartApp, started and stopped by OutsideConfig):
''' a Socket device, the runtime's TCP client of a peer on loopback whose port pwDevice.txt sets,
''' fires its chart with what the peer sends, and the chart's WriteToDevice cell answers on the
''' same connection; the socket's command and status variables report and stop it.
''' </summary>
<Collection("Runtime globals")>
Public Class CellsDevicesTests

    ''' <summary>A socket device on each port, framed by ";", with the command and status variables Sock*, and the chart OnScan it fires; the second device's names end in 2. Returns the configuration folder.</summary>
    Private Shared Function SocketConfig(ByVal ParamArray ports As Integer()) As String
        If MainForm Is Nothing Then Begin()
        Dim cfg As String = SampleConfig.UseSampleConfig()
        For k As Integer = 0 To ports.Length - 1
            Dim n As String = If(k = 0, "", (k + 1).ToString)
            For Each name In {"Scanned", "SockStart", "SockStop", "SockStatus", "SockError"}
                Lines(cfg, "pwVariable.txt", True, name & n, "", "Local", "0", "", "", "", "", "", "", "", "", "")
            Next
            Lines(cfg, "pwDevice.txt", True, "Scanner" & n, "scanner on a socket", "Socket", "Station1", "No",
                  ports(k).ToString, "127.0.0.1", "n", "0", "n", "", "y", ";", "yes", "SockStart" & n, "SockStop" & n, "SockStatus" & n, "SockError" & n)
            Dim chart As New List(Of String) From {"OnScan" & n, "answers the scanner", "Station1", "Scanner" & n, "False", "", "",
                "Cell1", "Keep", "", "Math", "Device", "", "", "", "Constant", "", "SetVariableToValue", "Scanned" & n, "Constant", "0", "", "",
                "Cell2", "Answer", "", "ActionWriteToDevice", "Constant", "ack:", "Device", "", "Constant", "", "No", "Scanner" & n}
            For i As Integer = 3 To 30
                chart.AddRange({"Cell" & i.ToString, "", "", ""})
            Next
            Lines(cfg, "pwLogic.txt", True, chart.ToArray())
        Next
        Return cfg
    End Function

    <Fact>
    Public Sub SocketDeviceFiresItsChartAndTheChartAnswersThePeer()
        Dim peer As New TcpListener(IPAddress.Loopback, 0)
        peer.Start()
        SocketConfig(CType(peer.LocalEndpoint, IPEndPoint).Port)
        StartRuntime()
        Try
            Using scanner As TcpClient = peer.AcceptTcpClient()
                scanner.ReceiveTimeout = 5000
                scanner.GetStream().Write(Text.Encoding.ASCII.GetBytes("LOT42;LO"), 0, 8)
                Assert.True(WaitFor(Function() VarValue("Scanned") = "LOT42;", 5))
                Dim answer(99) As Byte
                Dim n As Integer = scanner.GetStream().Read(answer, 0, answer.Length)
                Assert.Equal("ack:LOT42;", Text.Encoding.ASCII.GetString(answer, 0, n))

                Ui(Sub() SetVarRunTimeValue(GetVariableIndex("SockStop"), "1", 0, 0))
                Assert.True(WaitFor(Function() VarValue("SockStatus") = "Stopped", 5))
            End Using
        Finally
            StopRuntime()
            peer.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A socket device framed by the prefix "&lt;" and no suffix, which the runtime cannot frame: what the
    ''' peer sends is dropped, the chart is not fired and the main loop runs on (the stop command acts).
    ''' </summary>
    <Fact>
    Public Sub PrefixWithoutSuffixDropsTheInputAndTheMainLoopRunsOn()
        Dim peer As New TcpListener(IPAddress.Loopback, 0)
        peer.Start()
        Dim devices As String = Path.Combine(SocketConfig(CType(peer.LocalEndpoint, IPEndPoint).Port), "pwDevice.txt")
        File.WriteAllText(devices, File.ReadAllText(devices).Replace("n" & vbLf & vbLf & "y" & vbLf & ";" & vbLf, "y" & vbLf & "<" & vbLf & "n" & vbLf & vbLf))
        StartRuntime()
        Dim answered As IAsyncResult = Nothing
        Try
            Using scanner As TcpClient = peer.AcceptTcpClient()
                scanner.GetStream().Write(Text.Encoding.ASCII.GetBytes("<LOT42;"), 0, 7)
                Threading.Thread.Sleep(1000)   ' the socket thread reads it and the main loop takes it
                answered = MainForm.BeginInvoke(New Action(Sub() SetVarRunTimeValue(GetVariableIndex("SockStop"), "1", 0, 0)))
                Assert.True(answered.AsyncWaitHandle.WaitOne(5000), "main loop runs on")
                Assert.True(WaitFor(Function() VarValue("SockStatus") = "Stopped", 5))
                Assert.Equal("0", VarValue("Scanned"))
            End Using
        Finally
            If answered IsNot Nothing AndAlso answered.IsCompleted Then StopRuntime()
            peer.Stop()
        End Try
    End Sub

    ''' <summary>A socket device whose prefix and suffix are the same marker "#" fires its chart with each framed message.</summary>
    <Fact>
    Public Sub SamePrefixAndSuffixFrameTheMessage()
        Dim peer As New TcpListener(IPAddress.Loopback, 0)
        peer.Start()
        Dim devices As String = Path.Combine(SocketConfig(CType(peer.LocalEndpoint, IPEndPoint).Port), "pwDevice.txt")
        File.WriteAllText(devices, File.ReadAllText(devices).Replace("n" & vbLf & vbLf & "y" & vbLf & ";" & vbLf, "y" & vbLf & "#" & vbLf & "y" & vbLf & "#" & vbLf))
        StartRuntime()
        Try
            Using scanner As TcpClient = peer.AcceptTcpClient()
                scanner.GetStream().Write(Text.Encoding.ASCII.GetBytes("#LOT5#"), 0, 6)
                Assert.True(WaitFor(Function() VarValue("Scanned") = "#LOT5#", 5))
            End Using
        Finally
            StopRuntime()
            peer.Stop()
        End Try
    End Sub

    ''' <summary>The stop command of the first of two socket devices ends its own reading only: the second still fires its chart.</summary>
    <Fact>
    Public Sub StoppingOneSocketDeviceLeavesTheOtherReading()
        Dim first As New TcpListener(IPAddress.Loopback, 0)
        Dim second As New TcpListener(IPAddress.Loopback, 0)
        first.Start()
        second.Start()
        SocketConfig(CType(first.LocalEndpoint, IPEndPoint).Port, CType(second.LocalEndpoint, IPEndPoint).Port)
        StartRuntime()
        Try
            Using one As TcpClient = first.AcceptTcpClient(), two As TcpClient = second.AcceptTcpClient()
                Ui(Sub() SetVarRunTimeValue(GetVariableIndex("SockStop"), "1", 0, 0))
                Assert.True(WaitFor(Function() VarValue("SockStatus") = "Stopped", 5))
                two.GetStream().Write(Text.Encoding.ASCII.GetBytes("LOT7;"), 0, 5)
                Assert.True(WaitFor(Function() VarValue("Scanned2") = "LOT7;", 5))
            End Using
        Finally
            StopRuntime()
            first.Stop()
            second.Stop()
        End Try
    End Sub

    ''' <summary>A peer that is not listening: the device reports FailedToStart and the reason, and fires nothing.</summary>
    <Fact>
    Public Sub RefusedSocketConnectionIsReportedInTheStatusVariables()
        Dim closed As New TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        Dim port As Integer = CType(closed.LocalEndpoint, IPEndPoint).Port
        closed.Stop()
        SocketConfig(port)
        StartRuntime()
        Try
            ' InitializeAll sets every variable to 0 after it starts the socket threads, which may
            ' write their status before that: the start command tries again once it has run.
            Ui(Sub() SetVarRunTimeValue(GetVariableIndex("SockStart"), "1", 0, 0))
            Assert.True(WaitFor(Function() VarValue("SockStatus") = "FailedToStart", 5))
            Assert.Contains("FailedToStart IP=127.0.0.1, Port=" & port.ToString, VarValue("SockError"))
        Finally
            StopRuntime()
        End Try
    End Sub

    ''' <summary>A disabled COM port device is idle and the main loop runs on (Tick1s runs SetGreeting).</summary>
    <Fact>
    Public Sub DisabledComPortDeviceLeavesTheMainLoopRunning()
        If MainForm Is Nothing Then Begin()
        Lines(SampleConfig.UseSampleConfig(), "pwDevice.txt", True, "Scale", "scale on a COM port", "COMPort", "Station1", "Yes", "1", "9600,n,8,1", "n", "0", "n", "", "n", "")
        StartRuntime()   ' InitializeAll sets Greeting to 0
        Assert.True(WaitFor(Function() VarValue("Greeting") = "Hello PlantWatch", 5))
        StopRuntime()
    End Sub

    ''' <summary>A COM port device set to even parity ("9600,e,7,1") is opened with even parity. No serial port is here, so the open fails after the settings are made.</summary>
    <Fact>
    Public Sub ComPortDeviceTakesTheParityOfItsSettings()
        If MainForm Is Nothing Then Begin()
        Lines(SampleConfig.UseSampleConfig(), "pwDevice.txt", True, "Scale", "scale on a COM port", "COMPort", "Station1", "No", "1", "9600,e,7,1", "n", "0", "n", "", "n", "")
        StartRuntime()
        Assert.Equal(System.IO.Ports.Parity.Even, COMPortDotNet(1).Parity)
        StopRuntime()
    End Sub

End Class
