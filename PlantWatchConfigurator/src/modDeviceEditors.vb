''' <summary>
''' What the five device editor panels (Interval, COM port, Socket, Variable, Read from file) share:
''' the station list, the name check and the delete of the current device.
''' </summary>
Module modDeviceEditors
    Public Sub FillStationList(ByVal cbo As ComboBox)
        cbo.Items.Clear()
        For i As Integer = 1 To intCurrentNumberOfStations
            cbo.Items.Add(strStationName(i))
        Next i
    End Sub

    ''' <summary>True when a device, logic chart, OPC server, PLC device, database or IO rack has the name.</summary>
    Public Function DeviceNameIsTaken(ByVal name As String) As Boolean
        Return CheckForDuplicateDevice(name) Or CheckForDuplicateLogicChart(name) Or CheckForDuplicateOPCServer(name) Or CheckForDuplicatePLCDevices(name) Or CheckForDuplicateDatabase(name) Or CheckForDuplicateIORack(name)
    End Function

    ''' <summary>Deletes the device at intCurrentDeviceIndex; a device that a chart's cells read from stays (False).</summary>
    Public Function DeleteCurrentDeviceIfUnused() As Boolean
        If Not OkayToDeleteDevice(strDeviceName(intCurrentDeviceIndex)) Then
            MsgBox("The device is used by these logic charts:" & vbCrLf & ReturnNamesOfLogicsUsingDevice(strDeviceName(intCurrentDeviceIndex)))
            Return False
        End If
        DeviceDeleteCurrent()
        Return True
    End Function
End Module
