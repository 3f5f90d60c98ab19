Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the runtime once for the tests as the program does (its default frmMain on a thread of
''' its own, through Application.Run) on a copy of the sample configuration to which RuntimeConfig
''' adds what the jobs need. The modules reach the default frmMain of the thread they run on, so
''' every test step that calls them runs on that thread (Ui). Other test classes of the collection
''' "Runtime globals" read their configuration into the same globals: Begin reads this one back
''' in, and the main loop runs only during these tests.
''' </summary>
Public Module RuntimeStartApp
    Private ReadOnly Started As New ManualResetEventSlim(False)
    Private _form As frmMain
    Private _workFolder As String

    ''' <summary>The loopback ports of pwServerConnections.txt: the runtime listens on the first and sends to the second.</summary>
    Public ListenPort, SendPort As Integer

    Public ReadOnly Property MainForm As frmMain
        Get
            Return _form
        End Get
    End Property

    Public Sub Begin()
        If _form Is Nothing Then
            Start()
        ElseIf Environment.CurrentDirectory <> _workFolder Then
            Environment.CurrentDirectory = _workFolder
            Ui(Sub()
                   ReadInServerIPandPort()
                   ReadInConfig()
                   _form.ShowScreen()
               End Sub)
        End If
        Ui(Sub() _form.tmrMainLoop.Enabled = True)
    End Sub

    ''' <summary>
    ''' Stops the main loop. ReadInConfig counts PLC devices and OPC servers on from what it finds, so
    ''' the counts are cleared for the next reading (each InitializeAll of another test class would
    ''' connect them again, and ASCommInit holds at most 10 channels).
    ''' </summary>
    Public Sub [End]()
        Ui(Sub()
               _form.tmrMainLoop.Enabled = False
               intCurrentNumberOfPLCDevices = 0
               intOPC_NumberOf_OPCServers = 0
           End Sub)
    End Sub

    Private Sub Start()
        RuntimeConfig(SampleConfig.UseSampleConfig())
        _workFolder = Environment.CurrentDirectory
        Dim uiThread As New Thread(Sub()
                                       _form = Global.WindowsApplication1.My.MyProject.Forms.frmMain
                                       AddHandler _form.Shown, Sub() Started.Set()
                                       Application.Run(_form)
                                   End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        If Not Started.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The runtime did not start.")
    End Sub

    ''' <summary>
    ''' The sample plus: an auto-logout after 2 minutes for admin; an input on the new variable Setpoint; a PLC (PLC1 at loopback, group Group1)
    ''' with the "PLC Tag" variable PLCCounter on tag Counter_Tag; an OPC group on the server
    ''' Sim.OPCServer.1 with the OPC variable OPCSetpoint on item Tank.Setpoint; a chart WriteOut,
    ''' run by Tick1s, whose cells write 7 to Counter_Tag and 42.5 to Tank.Setpoint; remote clients on.
    ''' </summary>
    Private Sub RuntimeConfig(ByVal cfg As String)
        Directory.CreateDirectory(Path.Combine("c:", "PlantWatchTemp", "LogFiles"))
        ListenPort = FreeUdpPort()
        SendPort = FreeUdpPort()
        Lines(cfg, "pwServerConnections.txt", False, "yes", "127.0.0.1", ListenPort.ToString, SendPort.ToString)
        Dim gui As String = Path.Combine(cfg, "pwGui.txt")
        File.WriteAllText(gui, File.ReadAllText(gui).Replace("Inputs, count is next line" & vbLf & "0" & vbLf,
            "Inputs, count is next line" & vbLf & "1" & vbLf & String.Join(vbLf, "txtSetpoint", "enters Setpoint", "20", "140", "2400", "30", "Black", "White", "Medium", "Setpoint", "", "", "") & vbLf))
        Lines(cfg, "pwVariable.txt", True, "Setpoint", "entered on the screen", "Local", "0", "", "", "", "", "", "", "", "", "",
                                           "PLCCounter", "follows Counter_Tag", "PLC Tag", "0", "", "", "Group1", "", "Counter_Tag", "DINT", "", "", "",
                                           "OPCSetpoint", "follows Tank.Setpoint", "OPC", "0", "OPCGroup1", "Tank.Setpoint", "", "", "", "", "", "", "")
        Dim users As String = Path.Combine(cfg, "pwUsers.txt")
        File.WriteAllText(users, File.ReadAllText(users).Replace("admin" & vbLf & "admin" & vbLf & "10" & vbLf, "admin" & vbLf & "admin" & vbLf & "2" & vbLf))
        Lines(cfg, "pwPLCDevices.txt", False, "yes", "1", "PLC1", "127.0.0.1")
        Lines(cfg, "pwPLCGroups.txt", False, "yes", "1", "Group1", "PLC group", "PLC1", "100")
        Lines(cfg, "pwOPCGroups.txt", False, "yes", "1", "OPCGroup1", "OPC group", "Sim.OPCServer.1", "Simulated server", "500")
        Dim chart As New List(Of String) From {"WriteOut", "writes the PLC and OPC", "Station1", "Tick1s", "False", "", "",
            "Cell1", "WritePLC", "", "ActionWriteToPLC", "Constant", "7", "PLC1", "Counter_Tag", "",
            "Cell2", "WriteOPC", "", "ActionWriteToOPC", "Constant", "", "Constant", "42.5", "Constant", "", "Sim.OPCServer.1", "Simulated server", "Tank.Setpoint"}
        For i As Integer = 3 To 30
            chart.AddRange({"Cell" & i.ToString, "", "", ""})
        Next
        Lines(cfg, "pwLogic.txt", True, chart.ToArray())
    End Sub

    Private Sub Lines(ByVal cfg As String, ByVal name As String, ByVal append As Boolean, ByVal ParamArray text As String())
        Dim content As String = String.Join(vbLf, text) & vbLf
        If append Then File.AppendAllText(Path.Combine(cfg, name), content) Else File.WriteAllText(Path.Combine(cfg, name), content)
    End Sub

    Private Function FreeUdpPort() As Integer
        Using u As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Return CType(u.Client.LocalEndPoint, IPEndPoint).Port
        End Using
    End Function

    ''' <summary>Runs the step on the runtime's thread.</summary>
    Public Sub Ui(ByVal stepToRun As Action)
        MainForm.Invoke(stepToRun)
    End Sub

    Public Function Ui(Of T)(ByVal valueToGet As Func(Of T)) As T
        Return CType(MainForm.Invoke(valueToGet), T)
    End Function

    ''' <summary>Waits (the runtime keeps running) until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Return False
            Thread.Sleep(50)
        Loop
        Return True
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return Ui(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible))
    End Function

    Public Function VarValue(ByVal name As String) As String
        Return GetVarRunTimeValue(GetVariableIndex(name), 0, 0)
    End Function
End Module

''' <summary>
''' Ends the runtime's UDP listening thread (a foreground thread that waits in Receive) when the
''' collection's tests are done, as ShutDownAll does in the program, so the test process can end.
''' </summary>
<CollectionDefinition("Runtime globals")>
Public Class RuntimeGlobalsCollection
    Implements ICollectionFixture(Of RuntimeStartStop)
End Class

Public Class RuntimeStartStop
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If MainForm Is Nothing Then Exit Sub
        RuntimeStartApp.End()
        ShutDownAll = True
        Using u As New UdpClient()
            u.Send(New Byte() {0}, 1, New IPEndPoint(IPAddress.Loopback, ListenPort))
        End Using
        Thread.Sleep(200)
    End Sub
End Class
