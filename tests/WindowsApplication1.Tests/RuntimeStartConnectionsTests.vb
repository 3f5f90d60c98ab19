Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The PLC, the OPC server and remote clients from the runtime's start (RuntimeStartApp's configuration): the chart
''' WriteOut writes the PLC and the OPC server through their stand-ins and the variables follow the
''' tag and the item; a remote client on loopback is served over UDP.
''' </summary>
<Collection("Runtime globals")>
Public Class RuntimeStartConnectionsTests
    Implements IDisposable

    Public Sub New()
        Begin()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RuntimeStartApp.End()
    End Sub

    ''' <summary>
    ''' The tag and the item are first set to 0 through the program's own write routines while Tick1s
    ''' is off, so each test sees the chart's write arrive whatever ran before.
    ''' </summary>
    Private Shared Sub FromZero(ByVal variable As String, ByVal writeZero As Action)
        Ui(Sub() strDeviceDisabled(1) = "Yes")
        Try
            Threading.Thread.Sleep(1100)   ' a run of WriteOut queued before Tick1s went off ends first
            Ui(Sub()
                   SetVarRunTimeValue(GetVariableIndex(variable), "", 0, 0)
                   writeZero()
               End Sub)
            Assert.True(WaitFor(Function() VarValue(variable) = "0", 5))
        Finally
            Ui(Sub() strDeviceDisabled(1) = "No")
        End Try
    End Sub

    <Fact>
    Public Sub Plc_TheWriteCellWritesTheTagAndThePlcTagVariableFollowsIt()
        FromZero("PLCCounter", Sub() ASComm_Write_Data_Item("Counter_Tag", "0"))
        Assert.True(WaitFor(Function() VarValue("PLCCounter") = "7", 5))
        Assert.Contains(modASCommFunctions.Log, Function(m) m IsNot Nothing AndAlso m.EndsWith("PLC Changed value-tag PLCCounter=7"))
    End Sub

    <Fact>
    Public Sub Opc_TheWriteCellWritesTheItemAndTheOpcVariableFollowsIt()
        FromZero("OPCSetpoint", Sub() OPCWriteToItem("Tank.Setpoint", "0"))
        Assert.True(WaitFor(Function() VarValue("OPCSetpoint") = "42.5", 5))
    End Sub

    <Fact>
    Public Sub RemoteClient_GetsTheUpdatesAndItsCommandsAct()
        Using client As New UdpClient(New IPEndPoint(IPAddress.Loopback, SendPort))
            client.Client.ReceiveTimeout = 5000
            Dim sendToRuntime = Sub(message As String) client.Send(Text.Encoding.ASCII.GetBytes(message), message.Length, New IPEndPoint(IPAddress.Loopback, ListenPort))
            Dim receiveUntil = Function(prefix As String) As String
                                   Dim from As New IPEndPoint(IPAddress.Any, 0)
                                   Do
                                       Dim message As String = Text.Encoding.ASCII.GetString(client.Receive(from))
                                       If message.StartsWith(prefix) Then Return message
                                   Loop
                               End Function

            sendToRuntime("@ClientAnounce-127.0.0.1-End")
            Assert.Equal("@ConnectionAccepted-127.0.0.1", receiveUntil("@ConnectionAccepted"))
            Assert.Contains("Hello PlantWatch", receiveUntil("@InitialConnectionUpdate--InitialC"))

            sendToRuntime("@Input-127.0.0.1-1-1-55-End")
            Assert.True(WaitFor(Function() VarValue("Setpoint") = "55", 5))
            Dim update As String = receiveUntil("@UpdateVariables--")
            Do Until update.Contains(GetVariableIndex("Setpoint").ToString("0000") & "000255")
                update = receiveUntil("@UpdateVariables--")
            Loop

            Ui(Sub() strDeviceDisabled(1) = "Yes")   ' Tick1s would set Greeting again
            Try
                sendToRuntime("@SetVariable-127.0.0.1-1-1-End")
                Assert.True(WaitFor(Function() VarValue("Greeting") = "Pressed", 5))
            Finally
                Ui(Sub() strDeviceDisabled(1) = "No")
            End Try
        End Using
    End Sub

    ''' <summary>Two commands that arrive together both act: the second waits for the main loop to take the first.</summary>
    <Fact>
    Public Sub RemoteClient_CommandsSentTogetherBothAct()
        Ui(Sub() strDeviceDisabled(1) = "Yes")   ' Tick1s would set Greeting again
        Try
            Threading.Thread.Sleep(1100)   ' a run of SetGreeting queued before Tick1s went off ends first
            Ui(Sub()
                   SetVarRunTimeValue(GetVariableIndex("Setpoint"), "0", 0, 0)
                   SetVarRunTimeValue(GetVariableIndex("Greeting"), "0", 0, 0)
               End Sub)
            Using client As New UdpClient()
                For Each message As String In {"@Input-127.0.0.1-1-1-77-End", "@SetVariable-127.0.0.1-1-1-End"}
                    client.Send(Text.Encoding.ASCII.GetBytes(message), message.Length, New IPEndPoint(IPAddress.Loopback, ListenPort))
                Next
            End Using
            Assert.True(WaitFor(Function() VarValue("Greeting") = "Pressed", 5), "second command")
            Assert.True(WaitFor(Function() VarValue("Setpoint") = "77", 5), "first command")
        Finally
            Ui(Sub() strDeviceDisabled(1) = "No")
            WaitFor(Function() VarValue("Greeting") = "Hello PlantWatch", 5)
        End Try
    End Sub

    ''' <summary>One of the ten remote clients that the runtime holds disconnects; the test leaves the clients as it found them.</summary>
    <Fact>
    Public Sub RemoteClient_OneOfTenDisconnects()
        Dim before As Integer = Ui(Function() Client_CurrentNumberOfClients)   ' 127.0.0.1 or none, from the test above
        Ui(Sub()
               For n As Integer = 1 To 10 : Client_Connections_Add("127.0.0." & n.ToString) : Next
               Client_Connections_Remove("127.0.0.10")
           End Sub)
        Assert.Equal(9, Ui(Function() Client_CurrentNumberOfClients))
        Ui(Sub()
               For n As Integer = If(before = 0, 1, 2) To 9 : Client_Connections_Remove("127.0.0." & n.ToString) : Next
           End Sub)
    End Sub
End Class
