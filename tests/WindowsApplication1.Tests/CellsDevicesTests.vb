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

    ''' <summary>A socket device on the port, framed by ";", with the command and status variables Sock*, and the chart OnScan it fires.</summary>
    Private Shared Sub SocketConfig(ByVal port As Integer)
        If MainForm Is Nothing Then Begin()
        Dim cfg As String = SampleConfig.UseSampleConfig()
        For Each name In {"Scanned", "SockStart", "SockStop", "SockStatus", "SockError"}
            Lines(cfg, "pwVariable.txt", True, name, "", "Local", "0", "", "", "", "", "", "", "", "", "")
        Next
        Lines(cfg, "pwDevice.txt", True, "Scanner", "scanner on a socket", "Socket", "Station1", "No",
              port.ToString, "127.0.0.1", "n", "0", "n", "", "y", ";", "yes", "SockStart", "SockStop", "SockStatus", "SockError")
        Dim chart As New List(Of String) From {"OnScan", "answers the scanner", "Station1", "Scanner", "False", "", "",
            "Cell1", "Keep", "", "Math", "Device", "", "", "", "Constant", "", "SetVariableToValue", "Scanned", "Constant", "0", "", "",
            "Cell2", "Answer", "", "ActionWriteToDevice", "Constant", "ack:", "Device", "", "Constant", "", "No", "Scanner"}
        For i As Integer = 3 To 30
            chart.AddRange({"Cell" & i.ToString, "", "", ""})
        Next
        Lines(cfg, "pwLogic.txt", True, chart.ToArray())
    End Sub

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

End Class
