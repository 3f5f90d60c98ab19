''' <summary>
''' Issue 6 job 5 in the running program (RuntimeStartApp): the sample plus an IO rack on loopback
''' (pwIO.txt: rack 1 at 127.0.0.1, slot 1 "8 Dig Ins followed by 8 Dig Outs", polled every 100 ms,
''' 500 ms timeout) served by the stand-in ModbusRack, the IO variable Input3 on input 3 of slot 1,
''' and the chart SetLamp, run by Tick1s, whose WriteToIO cell turns on output 10 of slot 1. The
''' configuration is read and InitializeAll connects to the rack as at the program's start; the
''' main loop runs.
''' </summary>
<Collection("Runtime globals")>
Public Class OutsideModbusTests
    Implements IDisposable

    Private Const OutputWordOfSlot1 As Integer = 36864
    Private ReadOnly rack As New ModbusRack("127.0.0.1")
    Private ReadOnly frm As frmMain

    Public Sub New()
        Begin()
        RuntimeStartApp.End()
        frm = MainForm
        Dim cfg As String = SampleConfig.UseSampleConfig()
        OutsideConfig.Lines(cfg, "pwIO.txt", False, "1", "no", "1", "127.0.0.1", "100", "500", "8 Dig Ins followed by 8 Dig Outs", "Unused", "Unused", "Unused", "Unused", "Unused", "Unused", "Unused")
        OutsideConfig.Lines(cfg, "pwVariable.txt", True, "Input3", "input 3 of slot 1", "IO", "0", "", "", "", "", "", "", "1", "1", "3")
        OutsideConfig.Chart(cfg, "SetLamp", "ActionWriteToIO", "Constant", "1", "1", "1", "10")
        rack.Start()
        OutsideConfig.StartRuntime()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        OutsideConfig.StopRuntime()
        rack.Stop()
    End Sub

    <Fact>
    Public Sub Job5_InputsArePolledIntoVariablesAndTheWriteCellSetsTheOutput()
        Assert.True(tcpModbusClient_IsConnected)
        rack.Register(0) = 4   ' input 3 of slot 1 on
        Assert.True(WaitFor(Function() VarValue("Input3") = "1", 5))
        Assert.True(WaitFor(Function() rack.Register(OutputWordOfSlot1) = 2, 5))   ' output 10 is the second of 9..16
        rack.Register(0) = 0
        Assert.True(WaitFor(Function() VarValue("Input3") = "0", 5))
    End Sub

    <Fact>
    Public Sub SilentRack_TimesOutAndIsPolledAgain_AStoppedRackNoLongerAnswers()
        Assert.True(WaitFor(Function() rack.Requests > 2, 5))
        rack.Silent = True
        Assert.True(WaitFor(Function() Ui(Function() frm.lblFlashMessage.Text).Contains("No reply from IO rack 1 within 500 ms"), 5))
        rack.Silent = False
        rack.Register(0) = 4
        Assert.True(WaitFor(Function() VarValue("Input3") = "1", 5))

        rack.Stop()
        Ui(Sub() frm.lblFlashMessage.Text = "")
        Assert.True(WaitFor(Function() Ui(Function() frm.lblFlashMessage.Text).Contains("No reply from IO rack 1"), 5))
        Assert.Equal("1", VarValue("Input3"))
    End Sub
End Class

''' <summary>Writes the configuration of the Outside* tests and starts and stops the runtime on it.</summary>
Public Module OutsideConfig
    Public Sub Lines(ByVal cfg As String, ByVal name As String, ByVal append As Boolean, ByVal ParamArray text As String())
        Dim content As String = String.Join(vbLf, text) & vbLf
        If append Then File.AppendAllText(Path.Combine(cfg, name), content) Else File.WriteAllText(Path.Combine(cfg, name), content)
    End Sub

    ''' <summary>Adds a chart run by Tick1s whose first cell is of the given type with the given lines.</summary>
    Public Sub Chart(ByVal cfg As String, ByVal name As String, ByVal cellType As String, ByVal ParamArray cellLines As String())
        Dim chartLines As New List(Of String) From {name, "", "Station1", "Tick1s", "False", "", "", "Cell1", "Cell1", "", cellType}
        chartLines.AddRange(cellLines)
        For i As Integer = 2 To 30
            chartLines.AddRange({"Cell" & i.ToString, "", "", ""})
        Next
        Lines(cfg, "pwLogic.txt", True, chartLines.ToArray())
    End Sub

    ''' <summary>Reads the configuration of the current folder and initializes as the program's start does, then runs the main loop.</summary>
    Public Sub StartRuntime()
        Ui(Sub()
               strRemoteClientEnabled = "no"   ' the UDP listener of RuntimeStartApp's start keeps running
               intCurrentNumberOfSlots = 0     ' counted up by each reading of pwIO.txt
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
           End Sub)
    End Sub
End Module
