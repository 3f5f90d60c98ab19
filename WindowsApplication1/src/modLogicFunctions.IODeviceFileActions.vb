Option Strict On
Option Explicit On
Partial Module modLogicFunctions
    ''' <summary>
    ''' Queues one output write instead of sending it. It resolves the value and the rack, slot and
    ''' output numbers from the cell's configuration. Only when the slot's type text contains "8 Dig
    ''' Ins followed by 8 Dig Outs" does it add an entry to the parallel tcpModbusClient_Write*
    ''' arrays and set MbusNeedToWrite. The Modbus transfer is left to code that reads those arrays.
    ''' DeviceIndex and StationName are not read here.
    ''' </summary>
    Public Sub ExecuteActionWriteToIO(DeviceIndex As Integer, DeviceValue As String, ChartIndex As Integer, CellIndex As Integer, StationName As String)
        Dim Message, ValueToWrite As String
        Message = ""
        Dim IoRack As Integer
        Dim IoSlot As Integer
        Dim IoOutput As Integer
        Dim CardIndex As Integer
        Dim CardSlotIndex(32) As Integer
        ' Increments the shared debug counter and copies its text into strStackTimeOnStack.
        ' ExecuteActionWriteToDevice does the same on entry.
        intDebugCount += 1
        strStackTimeOnStack = intDebugCount.ToString
        ValueToWrite = ""
        ' "Constant" uses the configured text as it is, "Device" uses the DeviceValue passed in,
        ' and "Variable" treats the configured text as a variable index. Any other type leaves
        ' ValueToWrite empty, which later queues a 0.
        If strLogicCell_WriteToIOP_Source_Type(ChartIndex, CellIndex) = "Constant" Then ValueToWrite = strLogicCell_WriteToIOP_Source(ChartIndex, CellIndex)
        If strLogicCell_WriteToIOP_Source_Type(ChartIndex, CellIndex) = "Device" Then ValueToWrite = DeviceValue
        If strLogicCell_WriteToIOP_Source_Type(ChartIndex, CellIndex) = "Variable" Then
            ' The configured text must parse as an integer here. CInt raises an exception
            ' otherwise, and this method does not catch it.
            ValueToWrite = GetVarRunTimeValue(CInt(strLogicCell_WriteToIOP_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        ' The three numbers are used only when all three fields are numeric. Otherwise the error
        ' is logged and rack, slot and output all become 1, so the rest of the method still runs.
        If IsNumeric(strLogicCell_WriteToIOP_Rack(ChartIndex, CellIndex)) And IsNumeric(strLogicCell_WriteToIOP_Slot(ChartIndex, CellIndex)) And IsNumeric(strLogicCell_WriteToIOP_Output(ChartIndex, CellIndex)) Then
            IoRack = CInt(strLogicCell_WriteToIOP_Rack(ChartIndex, CellIndex))
            IoSlot = CInt(strLogicCell_WriteToIOP_Slot(ChartIndex, CellIndex))
            IoOutput = CInt(strLogicCell_WriteToIOP_Output(ChartIndex, CellIndex))
        Else
            LogRecord("Error", "ExecuteActionWriteTOIO", "Bad data in logic cellChart " & Str(ChartIndex) & "-" & Str(CellIndex) & ",  config for Rack-Group-Slot")
            IoRack = 1
            IoSlot = 1
            IoOutput = 1
        End If
        ' The rack is matched by comparing the raw rack text with strIORackNumber entries, and the
        ' first match wins. The comparison is on text, so " 2" does not match "2". CardIndex stays
        ' 0 when nothing matches, including the fallback case above.
        For index As Integer = 1 To intCurrentNumberOfRacks
            If strIORackNumber(index) = strLogicCell_WriteToIOP_Rack(ChartIndex, CellIndex) Then
                CardIndex = index
                Exit For
            End If
        Next
        'default =0
        If InStr(1, strIO_SlotType(CardIndex, IoSlot), "8 Dig Ins followed by 8 Dig Outs") <> 0 Then
            ' The comparison is exact and case-sensitive. Marking rack entry 1 as "yes" refuses
            ' writes to every rack, not only rack 1.
            If strIORackDisabled(1) <> "yes" And strIORackDisabled(CardIndex) <> "yes" Then
                ' The counter is incremented before use, so entries start at index 1 and the
                ' counter equals the number of queued writes. All four arrays share this index.
                tcpModbusClient_WriteBufferCurrentCount += 1
                ' Any value other than "0" or empty counts as on. For example, "5", "ON" and
                ' "false" all queue 1.
                If ValueToWrite <> "0" And ValueToWrite <> "" Then
                    tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 1
                Else
                    tcpModbusClient_WriteBuffer(tcpModbusClient_WriteBufferCurrentCount) = 0
                End If
                tcpModbusClient_WriteRack(tcpModbusClient_WriteBufferCurrentCount) = IoRack
                tcpModbusClient_WriteSlot(tcpModbusClient_WriteBufferCurrentCount) = IoSlot
                tcpModbusClient_WriteOutput(tcpModbusClient_WriteBufferCurrentCount) = IoOutput
                ' The flag is set only after the entry's four fields are stored.
                MbusNeedToWrite = True
            Else
                LogRecord("Error", "ExecuteActionWriteToIO", "IO Not enabled, Write to IO not allowed")
            End If
        End If
        ' This message is built on every path, including refused writes and other slot types. It
        ' shows the numeric location, which is 1/1/1 after bad configuration, and the current
        ' buffer count.
        Message = "Rack-" & IoRack & vbNewLine & "Slot-" & IoSlot & vbNewLine & "Ouput-" & IoOutput & vbNewLine & "CardType-" & strIO_SlotType(CardIndex, IoSlot) & vbNewLine & "Value-" & ValueToWrite & vbNewLine & "Number of buffered writes-" & tcpModbusClient_WriteBufferCurrentCount.ToString
        ' The same message goes to the per-chart detail log, to the per-cell debug slot and to the
        ' general "Logic" log.
        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "WriteToIO", Message)
        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Message
        LogRecord("Logic", "WriteToIO", Message)
    End Sub
    ''' <summary>
    ''' Builds a string from a prefix, a source and a suffix, adds a line break if configured, then
    ''' sends it to each device whose configured name matches. Network sockets, COM ports and
    ''' file-backed devices are searched in that order. A name found in more than one list is
    ''' written to each of them. A name found in none produces only the log entries.
    ''' </summary>
    Public Sub ExecuteActionWriteToDevice(DeviceIndex As Integer, DeviceValue As String, ChartIndex As Integer, CellIndex As Integer, StationName As String)
        Dim Message As String
        intDebugCount += 1
        strStackTimeOnStack = intDebugCount.ToString
        Message = ""
        Dim i As Integer
        Dim ValueToWrite As String
        Dim ValuePrefix As String = ""
        Dim ValueSource As String = ""
        Dim ValueSuffix As String = ""
        Dim TargetDevice, DeviceValueAsciiChar, DeviceWrittenTo, TargetDeviceType, ErrorMessage As String
        Dim DeviceValueAsciiCode, TargetDeviceIndex, InstanceCount As Integer
        Dim bytes() As Byte
        Dim sr As System.IO.StreamWriter
        Dim LoopCount As Integer
        ' The prefix and the suffix accept only "Constant" or "Variable", while the source also
        ' accepts "Device". An unrecognised type leaves that part empty. For example, prefix
        ' Constant "ID:", source Device with DeviceValue "42" and suffix Constant ";" give
        ' "ID:42;".
        If strLogicCell_WriteToDevice_Prefix_Type(ChartIndex, CellIndex) = "Constant" Then ValuePrefix = strLogicCell_WriteToDevice_Prefix(ChartIndex, CellIndex)
        If strLogicCell_WriteToDevice_Prefix_Type(ChartIndex, CellIndex) = "Variable" Then ValuePrefix = GetVarRunTimeValue(CInt(strLogicCell_WriteToDevice_Prefix(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")


        If strLogicCell_WriteToDevice_Source_Type(ChartIndex, CellIndex) = "Constant" Then ValueSource = strLogicCell_WriteToDevice_Source(ChartIndex, CellIndex)
        If strLogicCell_WriteToDevice_Source_Type(ChartIndex, CellIndex) = "Variable" Then ValueSource = GetVarRunTimeValue(CInt(strLogicCell_WriteToDevice_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_WriteToDevice_Source_Type(ChartIndex, CellIndex) = "Device" Then ValueSource = DeviceValue

        If strLogicCell_WriteToDevice_Suffix_Type(ChartIndex, CellIndex) = "Constant" Then ValueSuffix = strLogicCell_WriteToDevice_Suffix(ChartIndex, CellIndex)
        If strLogicCell_WriteToDevice_Suffix_Type(ChartIndex, CellIndex) = "Variable" Then ValueSuffix = GetVarRunTimeValue(CInt(strLogicCell_WriteToDevice_Suffix(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        ValueToWrite = ValuePrefix & ValueSource & ValueSuffix
        If ChartIndex = 8 Then
            i = i
        End If
        If Len(ValueToWrite) > 0 Then
            LoopCount = Len(ValueToWrite)
            i = 1
            Do While i <= LoopCount
                DeviceValueAsciiChar = Mid(ValueToWrite, i, 1)
                DeviceValueAsciiCode = Asc(DeviceValueAsciiChar)
                i += 1
            Loop
        End If
        ' Only the exact text "Yes" adds vbNewLine. ValueWritten is copied after this, so the
        ' error and summary logs include the break.
        If strLogicCell_WriteToDevice_Addcrlf(ChartIndex, CellIndex) = "Yes" Then ValueToWrite += vbNewLine
        Dim ValueWritten As String = ValueToWrite
        TargetDevice = strLogicCell_WriteToDevice_Device(ChartIndex, CellIndex)
        DeviceWrittenTo = strLogicCell_WriteToDevice_Device(ChartIndex, CellIndex)
        ' This is logged before any write is tried, so the detail log records the intended write
        ' even when it later fails. A failure then overwrites the debug slot with "Failed" plus
        ' this message.
        Message = "Value to Write-" & ValueToWrite & vbNewLine & "Device written to-" & DeviceWrittenTo
        ' strLogicCell_WriteToDevice_Device - Work out the type of device
        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "WriteToDevice", Message)
        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Message

        TargetDeviceIndex = 0
        ' Setting i to the upper bound ends the loop after the current pass, so the first socket
        ' with a matching name wins. TargetDeviceIndex stays 0 when no socket matches.
        For i = 1 To intCurrentNumberOfSockets
            If AssociatedDeviceNameSocket(i) = TargetDevice Then
                TargetDeviceIndex = i
                i = intCurrentNumberOfSockets
                TargetDeviceType = "Socket"
            End If
        Next
        If TargetDeviceIndex > 0 Then
            Try
                ' Encoding.ASCII replaces any character outside 0-127 with '?', so non-ASCII text
                ' arrives altered. The bytes go to the networkStream entry at the same index as
                ' the matched socket name.
                bytes = System.Text.Encoding.ASCII.GetBytes(ValueToWrite)
                networkStream(TargetDeviceIndex).Write(bytes, 0, bytes.Length)
            Catch ex As Exception
                ErrorMessage = ", Device=" & DeviceWrittenTo & ", Type=" & TargetDeviceType & ", Value=" & ValueWritten
                LogRecord("Error", "modLogicFunctions", "ExecuteActionWriteToDevice-Error Device" & ErrorMessage)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbNewLine & Message & vbNewLine & "Exception-" & ex.ToString
                LogRecord("Error", "WriteToDevice", ErrorMessage)
            End Try
        End If
        ' The index is reset so a socket match does not carry into the COM-port branch, which also
        ' takes the first matching name.
        TargetDeviceIndex = 0
        For i = 1 To intCurrentNumberOfComPorts
            If AssociatedDeviceNameComPort(i) = TargetDevice Then
                TargetDeviceIndex = i
                i = intCurrentNumberOfComPorts
                TargetDeviceType = "ComPort"
            End If
        Next
        If TargetDeviceIndex > 0 Then
            Try
                ' The string is passed to the port object's Write as it is, with no ASCII
                ' conversion done here.
                COMPortDotNet(TargetDeviceIndex).Write(ValueToWrite)
            Catch ex As Exception
                LogRecord("Error", "modLogicFunctions", "ExecuteActionWriteToDevice-COMPort Type - Error Device" & ex.ToString)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbNewLine & Message & vbNewLine & "Exception-" & ex.ToString
            End Try
        End If
        ' ReadFromFileType
        TargetDeviceIndex = 0
        ' For file-backed devices, the device's own file spec is the target, not a path built from
        ' the cell.
        For i = 1 To intCurrentNumberOfReadFromFiles
            If AssociatedDeviceNameReadFromFile(i) = TargetDevice Then
                TargetDeviceIndex = i
                i = intCurrentNumberOfReadFromFiles
                TargetDeviceType = "ReadFromFile"
            End If
        Next
        If TargetDeviceIndex > 0 Then
            Try
                ' The True argument opens the file in append mode, creating it if it is absent.
                ' WriteLine always adds its own line break, so with Addcrlf set to "Yes" each
                ' value ends with two.
                sr = New System.IO.StreamWriter(strDevice_ReadFromFile_FileSpec(TargetDeviceIndex), True)
                sr.WriteLine(ValueToWrite)
            Catch ex As Exception
                LogRecord("Error", "modLogicFunctions", "ExecuteActionWriteToDevice-ReadFromFile Type of Device - Error filespec was " & strDevice_ReadFromFile_FileSpec(TargetDeviceIndex) & ex.ToString)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbNewLine & Message & vbNewLine & "Exception-" & ex.ToString
            Finally
                ' The writer is closed whether or not WriteLine threw. If the constructor threw,
                ' sr is still Nothing and nothing is closed.
                If sr IsNot Nothing Then sr.Close()
            End Try
        End If
        ' The summary shows each part as type+configured text=resolved value, for example "prefix
        ' from Constant+ID:=ID:". It is logged even when no device matched or a write failed.
        Message = " " & strLogicCell_WriteToDevice_Device(ChartIndex, CellIndex) & _
            ", prefix from " & strLogicCell_WriteToDevice_Prefix_Type(ChartIndex, CellIndex) & "+" & strLogicCell_WriteToDevice_Prefix(ChartIndex, CellIndex) & "=" & ValuePrefix & _
            ", source from " & strLogicCell_WriteToDevice_Source_Type(ChartIndex, CellIndex) & "+" & strLogicCell_WriteToDevice_Source(ChartIndex, CellIndex) & "=" & ValueSource & _
            ", suffix from " & strLogicCell_WriteToDevice_Suffix_Type(ChartIndex, CellIndex) & "+" & strLogicCell_WriteToDevice_Suffix(ChartIndex, CellIndex) & "=" & ValueSuffix & ", Value written =" & ValueWritten
        LogRecord("Logic", "WriteToDevice", Message)
    End Sub
    ''' <summary>
    ''' Resolves the value, directory, file name and extension, each from Constant, Variable or
    ''' Device. It joins the path parts and then either appends to the file or replaces it.
    ''' DeviceValue may feed any of the four parts.
    ''' </summary>
    Public Sub ExecuteActionWriteToFile(DeviceValue As String, ChartIndex As Integer, CellIndex As Integer, StationName As String)
        Dim Message As String
        Dim ValueToWrite As String
        ValueToWrite = ""
        Dim FilePath As String = ""
        Dim Filename As String = ""
        Dim FileExtension As String = ""
        If strLogicCell_WriteToFile_Value_Type(ChartIndex, CellIndex) = "Constant" Then ValueToWrite = strLogicCell_WriteToFile_Value(ChartIndex, CellIndex)
        If strLogicCell_WriteToFile_Value_Type(ChartIndex, CellIndex) = "Variable" Then ValueToWrite = GetVarRunTimeValue(CInt(strLogicCell_WriteToFile_Value(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_WriteToFile_Value_Type(ChartIndex, CellIndex) = "Device" Then ValueToWrite = DeviceValue
        If strLogicCell_WriteToFile_FileSpec_Path_Type(ChartIndex, CellIndex) = "Constant" Then FilePath = strLogicCell_WriteToFile_FileSpec_Path(ChartIndex, CellIndex)
        If strLogicCell_WriteToFile_FileSpec_Path_Type(ChartIndex, CellIndex) = "Variable" Then FilePath = GetVarRunTimeValue(CInt(strLogicCell_WriteToFile_FileSpec_Path(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_WriteToFile_FileSpec_Path_Type(ChartIndex, CellIndex) = "Device" Then FilePath = DeviceValue
        If strLogicCell_WriteToFile_FileSpec_Filename_Type(ChartIndex, CellIndex) = "Constant" Then Filename = strLogicCell_WriteToFile_FileSpec_Filename(ChartIndex, CellIndex)
        If strLogicCell_WriteToFile_FileSpec_Filename_Type(ChartIndex, CellIndex) = "Variable" Then Filename = GetVarRunTimeValue(CInt(strLogicCell_WriteToFile_FileSpec_Filename(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_WriteToFile_FileSpec_Filename_Type(ChartIndex, CellIndex) = "Device" Then Filename = DeviceValue
        If strLogicCell_WriteToFile_FileSpec_Fileextension_Type(ChartIndex, CellIndex) = "Constant" Then FileExtension = strLogicCell_WriteToFile_FileSpec_Fileextension(ChartIndex, CellIndex)
        If strLogicCell_WriteToFile_FileSpec_Fileextension_Type(ChartIndex, CellIndex) = "Variable" Then FileExtension = GetVarRunTimeValue(CInt(strLogicCell_WriteToFile_FileSpec_Fileextension(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_WriteToFile_FileSpec_Fileextension_Type(ChartIndex, CellIndex) = "Device" Then FileExtension = DeviceValue

        If strLogicCell_WriteToFile_Addcrlf(ChartIndex, CellIndex) = "Yes" Then ValueToWrite += vbNewLine
        ' The parts are joined as plain text with no separator added, so the path part must end
        ' with its own directory separator. For example, "data\" + "out" + "txt" gives
        ' "data\out.txt". An empty extension gives "data\out" with no dot.
        If FileExtension = "" Then
            FilePath += Filename
        Else
            FilePath = FilePath + Filename + "." + FileExtension
        End If

        Dim sr As System.IO.StreamWriter
        Try
            ' With "Yes" the writer appends, creating the file if needed. Any other text uses the
            ' overwrite constructor, which replaces the existing contents. Write adds no line
            ' break of its own, so only Addcrlf supplies one.
            If strLogicCell_WriteToFile_Append(ChartIndex, CellIndex) = "Yes" Then
                sr = New System.IO.StreamWriter(FilePath, True)
                sr.Write(ValueToWrite)
                sr.Close()
            Else
                sr = New System.IO.StreamWriter(FilePath)
                sr.Write(ValueToWrite)
                sr.Close()
            End If
            ' Message is assigned only after a successful write. If the write throws, the catch
            ' block's entries hold "Failed", an empty line and the exception text.
            Message = "File Name-" & FilePath & vbNewLine & "Value to Write-" & ValueToWrite
            If strLogicCell_WriteToFile_Append(ChartIndex, CellIndex) = "Yes" Then
                Message += vbNewLine & "AppendToExistingFile"
            Else
                Message += vbNewLine & "CreateNewFile"
            End If
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "WriteToFile", Message)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Message
        Catch ex As Exception
            ' Only this error record includes the computed path.
            LogRecord("Error", "modLogicFuntions", "ExecuteActionWriteToFile-Error filespec was " & FilePath & " " & ex.ToString)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbNewLine & Message & vbNewLine & "Exception-" & ex.ToString

            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "WriteToFile", "Failed" & vbNewLine & Message & vbNewLine & "Exception=" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads lines from a file into one variable or into a run of array element variables. Each
    ''' target takes the next line in order. The file path is built the same way as in
    ''' ExecuteActionWriteToFile.
    ''' </summary>
    Public Sub ExecuteActionReadFromFile(DeviceValue As String, ChartIndex As Integer, CellIndex As Integer, StationName As String)
        Dim Message As String
        Dim VarLocalIndex As Integer
        Dim ValueRead As String = ""
        Dim FilePath As String = ""
        Dim Filename As String = ""
        Dim FileExtension As String = ""
        Dim LoopNumber, TempVarIndex, StartIndex, EndIndex As Integer
        If ChartIndex = 3 And CellIndex = 3 Then LoopNumber = LoopNumber
        ' For "Array", the range is inclusive: EndIndex = StartIndex + length - 1. Start and
        ' length come either from constant text or from a variable whose runtime value is passed
        ' through CInt. For example, start 3 and length 4 give elements 3 to 6. A length of 0 puts
        ' EndIndex below StartIndex, so the read loop runs zero times.
        If strLogicCell_ReadFromFile_ResultVariable_Type(ChartIndex, CellIndex) = "Array" Then
            If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Constant" Then StartIndex = CInt(strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(ChartIndex, CellIndex))
            If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Variable" Then
                Dim strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_TempVarNumber As String
                Dim LogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_TempVarNumber As Integer
                strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_TempVarNumber = strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(ChartIndex, CellIndex)
                LogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_TempVarNumber = CInt(strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_TempVarNumber)
                StartIndex = CInt(GetVarRunTimeValue(LogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_TempVarNumber, ChartIndex, CellIndex, ""))
            End If
            If strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then EndIndex = StartIndex + CInt(strLogicCell_ReadFromFile_ResultVariable_ArrayLength(ChartIndex, CellIndex)) - 1
            If strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
                Dim strLogicCell_ReadFromFile_ResultVariable_ArrayLength_TempVarNumber As String
                Dim LogicCell_ReadFromFile_ResultVariable_ArrayLength_TempVarNumber As Integer
                strLogicCell_ReadFromFile_ResultVariable_ArrayLength_TempVarNumber = strLogicCell_ReadFromFile_ResultVariable_ArrayLength(ChartIndex, CellIndex)
                LogicCell_ReadFromFile_ResultVariable_ArrayLength_TempVarNumber = CInt(strLogicCell_ReadFromFile_ResultVariable_ArrayLength_TempVarNumber)
                EndIndex = StartIndex + CInt(GetVarRunTimeValue(LogicCell_ReadFromFile_ResultVariable_ArrayLength_TempVarNumber, ChartIndex, CellIndex, "")) - 1
            End If
        End If
        ' For "Variable", the trimmed configured text is the variable index. Non-numeric text is
        ' logged, and TempVarIndex becomes -1, which is the index SetVarRunTimeValue later
        ' receives.
        If strLogicCell_ReadFromFile_ResultVariable_Type(ChartIndex, CellIndex) = "Variable" Then
            If IsNumeric(Trim(strLogicCell_ReadFromFile_ResultVariable(ChartIndex, CellIndex))) Then
                TempVarIndex = CInt(Trim(strLogicCell_ReadFromFile_ResultVariable(ChartIndex, CellIndex)))
            Else
                LogRecord("error", "ExecuteActionReadFromFile", "Non numeric varible index, Chart-Cell = " & Str(ChartIndex) & "-" & Str(CellIndex))
                TempVarIndex = -1
            End If
        End If
        If strLogicCell_ReadFromFile_FileSpec_Path_Type(ChartIndex, CellIndex) = "Constant" Then FilePath = strLogicCell_ReadFromFile_FileSpec_Path(ChartIndex, CellIndex)
        If strLogicCell_ReadFromFile_FileSpec_Path_Type(ChartIndex, CellIndex) = "Variable" Then FilePath = GetVarRunTimeValue(CInt(strLogicCell_ReadFromFile_FileSpec_Path(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_ReadFromFile_FileSpec_Path_Type(ChartIndex, CellIndex) = "Device" Then FilePath = DeviceValue
        If strLogicCell_ReadFromFile_FileSpec_Filename_Type(ChartIndex, CellIndex) = "Constant" Then Filename = strLogicCell_ReadFromFile_FileSpec_Filename(ChartIndex, CellIndex)
        If strLogicCell_ReadFromFile_FileSpec_Filename_Type(ChartIndex, CellIndex) = "Variable" Then Filename = GetVarRunTimeValue(CInt(strLogicCell_ReadFromFile_FileSpec_Filename(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_ReadFromFile_FileSpec_Filename_Type(ChartIndex, CellIndex) = "Device" Then Filename = DeviceValue
        If strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(ChartIndex, CellIndex) = "Constant" Then FileExtension = strLogicCell_ReadFromFile_FileSpec_Fileextension(ChartIndex, CellIndex)
        If strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(ChartIndex, CellIndex) = "Variable" Then FileExtension = GetVarRunTimeValue(CInt(strLogicCell_ReadFromFile_FileSpec_Fileextension(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(ChartIndex, CellIndex) = "Device" Then FileExtension = DeviceValue
        ' Same plain concatenation as in ExecuteActionWriteToFile, so the path part needs its own
        ' trailing separator.
        If FileExtension = "" Then
            FilePath += Filename
        Else
            FilePath = FilePath + Filename + "." + FileExtension
        End If
        Dim sr As System.IO.StreamReader

        ' This is logged before reading, while ValueRead is still empty, so the first entry shows
        ' only the path. It is replaced after a successful read.
        Message = "File Path-" & FilePath & vbNewLine & "Value Read-" & ValueRead
        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ReadFromFile", Message)
        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Message

        Try
            'read the file
            sr = New System.IO.StreamReader(FilePath)
            ' if the variable is an array
            If strLogicCell_ReadFromFile_ResultVariable_Type(ChartIndex, CellIndex) = "Array" Then
                Dim TargetStringbase As String
                Dim TargetString As String
                ' Array elements are separate variables named base name + "_" + index and located
                ' by CheckVariableIndex. For example, base "Temp" with range 3 to 4 looks up
                ' "Temp_3" and "Temp_4".
                TargetStringbase = strVarName(CInt(strLogicCell_ReadFromFile_ResultVariable(ChartIndex, CellIndex)))
                For LoopNumber = StartIndex To EndIndex

                    TargetString = TargetStringbase & "_" & LoopNumber.ToString
                    VarLocalIndex = CheckVariableIndex(TargetString)
                    ' A line is read only when the element is found, so a missing element uses up
                    ' no line and the next found element takes it. At end of file,
                    ' StreamReader.ReadLine returns Nothing, and that is what gets stored.
                    If VarLocalIndex > 0 Then
                        ValueRead = sr.ReadLine
                        SetVarRunTimeValue(VarLocalIndex, ValueRead, ChartIndex, CellIndex, "")
                    Else
                        Message = "Failed to find " & TargetString
                        LogRecord("Error", "ExecuteActionReadFromFile", Message)
                    End If
                Next
            End If

            ' A single variable receives only the first line of the file.
            If strLogicCell_ReadFromFile_ResultVariable_Type(ChartIndex, CellIndex) = "Variable" Then
                ValueRead = sr.ReadLine
                SetVarRunTimeValue(TempVarIndex, ValueRead, ChartIndex, CellIndex, "")
            End If

            ' This closes the reader on the success path. The Finally block closes it again, which
            ' StreamReader allows.
            sr.Close()
            Message = "File Path-" & FilePath & vbNewLine & "Value Read-" & ValueRead
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ReadFromFile", Message)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Message
            ' Exit Sub inside Try still runs the Finally block before returning.
            Exit Sub
        Catch ex As Exception
            ' The catch handles, for example, a missing file or a failed CInt inside the Try.
            ' Message at this point holds the pre-read text, or the last "Failed to find" text if
            ' an element lookup failed.
            LogRecord("Error", "modLogicFunctions", "ExecuteActionReadFromFile-Error filespec was " & FilePath & ex.ToString)
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ReadFromFile", "Failed" & vbNewLine & Message & vbNewLine & "Exception-" & ex.ToString)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbNewLine & Message & vbNewLine & "Exception-" & ex.ToString
        Finally
            If sr IsNot Nothing Then sr.Close()
        End Try
    End Sub
End Module
