''' <summary>
''' The Modbus TCP IO rack in the running program (RuntimeStartApp): the sample plus an IO rack on loopback
''' (pwIO.txt: rack 1 at a loopback address 127.0.x.y, slot 1 "8 Dig Ins followed by 8 Dig Outs", polled every 100 ms,
''' 500 ms timeout) served by the stand-in ModbusRack, the IO variable Input3 on input 3 of slot 1,
''' and the chart SetLamp, run by Tick1s, whose WriteToIO cell turns on output 10 of slot 1. The
''' configuration is read and InitializeAll connects to the rack as at the program's start; the
''' main loop runs.
''' </summary>
<Collection("Runtime globals")>
Public Class OutsideModbusTests
    Implements IDisposable

    Private Const OutputWordOfSlot1 As Integer = 36864
    Private Shared ReadOnly random As New Random()
    ' A loopback address of this run's own, as the rack's port is the fixed 502
    Private ReadOnly address As String = "127.0." & random.Next(1, 255).ToString & "." & random.Next(1, 255).ToString
    Private ReadOnly rack As New ModbusRack(address)
    Private ReadOnly frm As frmMain

    Public Sub New()
        Begin()
        RuntimeStartApp.End()
        frm = MainForm
        Dim cfg As String = SampleConfig.UseSampleConfig()
        OutsideConfig.Lines(cfg, "pwIO.txt", False, "1", "no", "1", address, "100", "500", "8 Dig Ins followed by 8 Dig Outs", "Unused", "Unused", "Unused", "Unused", "Unused", "Unused", "Unused")
        OutsideConfig.Lines(cfg, "pwVariable.txt", True, "Input3", "input 3 of slot 1", "IO", "0", "", "", "", "", "", "", "1", "1", "3")
        OutsideConfig.Chart(cfg, "SetLamp", {"ActionWriteToIO", "Constant", "1", "1", "1", "10"})
        rack.Start()
        OutsideConfig.StartRuntime()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        OutsideConfig.StopRuntime()
        rack.Stop()
    End Sub

    <Fact>
    Public Sub InputsArePolledIntoVariablesAndTheWriteCellSetsTheOutput()
        Assert.True(tcpModbusClient_IsConnected)
        rack.Register(0) = 4   ' input 3 of slot 1 on
        Assert.True(WaitFor(Function() VarValue("Input3") = "1", 5), "input polled")
        Assert.True(WaitFor(Function() rack.Register(OutputWordOfSlot1) = 2, 5), "output written")   ' output 10 is the second of 9..16
        rack.Register(0) = 0
        Assert.True(WaitFor(Function() VarValue("Input3") = "0", 5), "input polled again")
    End Sub

    ''' <summary>Modbus_ResetAllOutputs, which the shutdown (ShutDownPW) and the start run, turns off the output that SetLamp turned on.</summary>
    <Fact>
    Public Sub ResetAllOutputs_TurnsTheOutputsOff()
        Assert.True(WaitFor(Function() rack.Register(OutputWordOfSlot1) = 2, 5), "output written")
        Ui(Sub()
               frm.tmrMainLoop.Enabled = False   ' SetLamp would turn it on again
               Modbus_ResetAllOutputs()
           End Sub)
        Assert.True(WaitFor(Function() rack.Register(OutputWordOfSlot1) = 0, 5), "outputs off")
    End Sub

    <Fact>
    Public Sub SilentRack_TimesOutAndIsPolledAgain()
        Assert.True(WaitFor(Function() rack.Requests > 2, 5), "rack polled")
        rack.Silent = True
        Assert.True(WaitFor(Function() Ui(Function() frm.lblFlashMessage.Text).Contains("No reply from IO rack 1 within 500 ms"), 5), "silent rack timed out")
        rack.Silent = False
        rack.Register(0) = 4
        Assert.True(WaitFor(Function() VarValue("Input3") = "1", 5), "polled after the timeout")
    End Sub
End Class
