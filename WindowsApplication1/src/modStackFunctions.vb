''' <summary>
''' The stack works as a FIFO queue. StackAdd inserts at index 1 and StackRemove takes from index
''' intStackLenghtCurrent, so the oldest entry leaves first. Index 0 is unused.
''' </summary>
Module modStackFunctions
    '###############################################################
    '# This is the Stack function Main Routine                     #
    '###############################################################
    'Main routine within the Stack Function
    Public Sub MainLoop()
        Dim lngX As Integer
        'call the stack execute procedure every cycle to execut a single item thats on the stack
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        If intStackLenghtCurrent > 0 And intStackPoppedOffHasBeenHandled Then
            StackRemove()
            lngX = lngX
        End If
        'if global shutdown command has been activated then shut down now
        If ShutDownAll Then
            ' Shutdown is checked only after this cycle's queue work is done.
            ControlledShutdown()
        End If

        '---------------------------------------------------------------------------------------------------------------------------------------------------------
        'the program will now proceed checking for time loops on devices, reading files or checking COm ports for incomming data on devices.
        '---------------------------------------------------------------------------------------------------------------------------------------------------------
        'Only proceed when the systgem is fully initialized already
        If bolSystemIsInitialized Then
            'check COM ports for incomming data.  Not sockets gets done next
            COMPort_CheckForDataPresent()
            'check devices that use sockets
            If Not strSocketDeviceIsReinitializing = "Yes" Then
                ' Socket devices are not polled while strSocketDeviceIsReinitializing is exactly
                ' "Yes".
                Device_Socket_ProcessData()
            End If
            If tcpModbusClient_IsConnected Then
                ModbusCheckSocketForData()
            End If
            'check device variables for change
            VariablelookForChange()
            'the below 2 functions should go in the stack.  Here is the only place thet it is automatically called as a part of the stack.
            GetTimeForChecks()
            CheckTimeForReadFromFiles()
            'this function should go in the Logic stack.  However it is not in because it should be first at each scan to check the 
            'timer functions on a 2nd by 2nd basis.
            CheckTimeForIntervalDevice()
            'fill system variables with current values(timestamp)
            UpdateSystemVariableData()
            'get socket data from remote clients
            If (strRemoteClientEnabled = "yes") Then
                ' Runs only when the first config line read exactly "yes".
                UDPProcessIncommingData()
            End If

            'this function called last so that system variables will be updated at end of big loop
            MainLoop_CheckAllCommandVariables()

        End If
    End Sub
    '###############################################################
    '# This is the start of the Stack function Subroutines         #
    '###############################################################
    Public Sub StackAdd(DeviceIndex As Integer, CurrentValue As String)
        ' Queues one device value change. Devices whose disabled flag is exactly "Yes" are only
        ' logged and never queued.
        Dim strX As String
        Dim intY As Integer
        'Check if device is disabled.  Just skip all of the adding to stack if so
        If strDeviceDisabled(DeviceIndex) <> "Yes" Then
            strX = "Device Name=" & strDeviceName(DeviceIndex) & " ,value=" & CurrentValue
            LogRecord("Stack", "Add", strX)
            'below is just for debugging, so that a device can be monitored.
            If DeviceIndex = 3 Then
                DeviceIndex = 3
            End If
            'add new value to next open position in stack
            intY = intStackLenghtCurrent
            ' Capacity is 10000 entries in indexes 1 to 10000. When the queue is full, the new
            ' value is dropped.
            If intY < 10000 Then
                ' Every entry shifts up one slot, so each add costs time in proportion to the
                ' queue length.
                Do Until intY <= 0
                    intStackDeviceIndex(intY + 1) = intStackDeviceIndex(intY)
                    strStackCurrentValue(intY + 1) = strStackCurrentValue(intY)
                    strStackTimeOntoStack(intY + 1) = strStackTimeOntoStack(intY)
                    strStackPriorValue(intY + 1) = strStackPriorValue(intY)
                    intY = intY - 1
                Loop
                intStackDeviceIndex(1) = DeviceIndex
                strStackCurrentValue(1) = CurrentValue
                strStackTimeOntoStack(1) = TimeOfDay.ToString
                intStackLenghtCurrent = intStackLenghtCurrent + 1
            End If
            ' This is logged once the queue holds 10000 entries and again for every later add
            ' while it stays full.
            If intStackLenghtCurrent > 9999 Then
                LogRecord("Error", "StackAdd", "Stack reached limit of 9999")
            End If
        Else 'This log just for device Disabled
            strX = "Device Name=" & strDeviceName(DeviceIndex) & " ,value=" & CurrentValue
            LogRecord("Stack", "Device Disabled", strX)
        End If
    End Sub

    ''' <summary>
    ''' Runs every logic whose associated device name matches, in logic index order, so one change
    ''' can trigger several logics. A device with an empty name triggers none. The name comes from
    ''' intStackPoppedDeviceIndex, which StackRemove sets to the same value as DeviceIndex.
    ''' </summary>
    Public Sub StackPoppedHandler(DeviceIndex As Integer, DeviceValue As String)
        Dim intX As Integer
        Dim strPoppedDeviceName As String
        Dim bolLogicFound As Boolean
        strPoppedDeviceName = strDeviceName(intStackPoppedDeviceIndex)
        bolLogicFound = False
        For intX = 1 To intCurrentNumberOfLogics
            If intX = 10 Then
                intX = intX
            End If
            If strLogicAssociatedDeviceName(intX) = strPoppedDeviceName And strPoppedDeviceName <> Nothing Then
                'call the conversion logic
                If intX = 7 Then
                    intX = intX
                End If
                LogicExecute(intX, DeviceIndex, DeviceValue)
                bolLogicFound = True
            End If
        Next intX
        ' Set only after all matching logics return. While this stays False, MainLoop pops nothing
        ' more.
        intStackPoppedOffHasBeenHandled = True
    End Sub

    Public Sub StackRemove()
        ' Takes the oldest entry from the highest used index.
        intStackPoppedDeviceIndex = intStackDeviceIndex(intStackLenghtCurrent)
        strStackPoppedCurrentValue = strStackCurrentValue(intStackLenghtCurrent)
        strStackPoppedTimeOffOfStack = TimeOfDay.ToString
        intStackDeviceIndex(intStackLenghtCurrent) = 0
        strStackCurrentValue(intStackLenghtCurrent) = ""
        intStackLenghtCurrent = intStackLenghtCurrent - 1
        ' Cleared before the handler runs, so a handler that does not return normally blocks all
        ' further pops.
        intStackPoppedOffHasBeenHandled = False
        StackPoppedHandler(intStackPoppedDeviceIndex, strStackPoppedCurrentValue)
        'log record only used for debug.  Log file can become size of GB in less than an hour
        LogRecord("Stack", "Remove", "Device Index=" & intStackPoppedDeviceIndex.ToString() & " ,value=" & strStackPoppedCurrentValue)

    End Sub

End Module
