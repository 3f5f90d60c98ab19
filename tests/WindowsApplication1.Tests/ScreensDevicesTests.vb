''' <summary>
''' Devices in the running program (RuntimeStartApp), its main loop running: a Variable
''' device fires its chart when its variable changes, and a ReadFromFile device fires its chart
''' with the first line of a file that appears (and deletes the file).
''' </summary>
<Collection("Runtime globals")>
Public Class ScreensDevicesTests

    <Fact>
    Public Sub VariableAndFileDevicesTriggerTheirCharts()
        If MainForm Is Nothing Then Begin()
        Dim cfg As String = SampleConfig.UseSampleConfig()
        Dim inFile As String = Path.Combine("c:", "PlantWatchTemp", "in.txt")
        File.AppendAllLines(Path.Combine(cfg, "pwDevice.txt"), {
            "VarDev", "fires on change", "Variable", "Station1", "No", "Trigger", "No",
            "FileDev", "fires on a file", "ReadFromFile", "Station1", "No", "c:/PlantWatchTemp/in.txt", "IsNotNull", "", ".1", "Yes"})
        For Each name In {"Trigger", "FromVariable", "FromFile"}
            File.AppendAllLines(Path.Combine(cfg, "pwVariable.txt"), {name, "", "Local", "0", "", "", "", "", "", "", "", "", ""})
        Next
        For Each c In {({"OnVariable", "VarDev", "FromVariable"}), ({"OnFile", "FileDev", "FromFile"})}
            Dim chart As New List(Of String) From {c(0), "copies the device value", "Station1", c(1), "False", "", "",
                "Cell1", "Copy", "", "Math", "Device", "", "", "", "Constant", "", "SetVariableToValue", c(2), "Constant", "0", "", ""}
            For i As Integer = 2 To 30
                chart.AddRange({"Cell" & i.ToString, "", "", ""})
            Next
            File.AppendAllLines(Path.Combine(cfg, "pwLogic.txt"), chart)
        Next

        Ui(Sub()
               ReadInConfig()
               MainForm.tmrMainLoop.Enabled = True
           End Sub)
        Try
            Ui(Sub() SetVarRunTimeValue(GetVariableIndex("Trigger"), "5", 0, 0))
            Assert.True(WaitFor(Function() VarValue("FromVariable") = "5", 5))
            File.WriteAllText(inFile, "lot 42" & vbLf)
            Assert.True(WaitFor(Function() VarValue("FromFile") = "lot 42", 5))
            Assert.True(WaitFor(Function() Not File.Exists(inFile), 5))
        Finally
            RuntimeStartApp.End()
            Ui(Sub() intLastGUIIndex = 0)   ' the next refresh builds the screen of the configuration read then
        End Try
    End Sub

End Class
