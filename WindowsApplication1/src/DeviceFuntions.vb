' Polls device inputs (COM ports, TCP socket devices, watched variables, timed intervals and
' files) and queues each item it receives with StackAdd under the device index it belongs to. COM
' port and socket text is split into messages by SocketOrComportProcessInput. That function
' returns an unfinished tail, which the caller keeps in a per-port remainder array and puts in
' front of the next read. Each socket device runs Device_Socket_GetData on its own thread, which
' passes data to Device_Socket_ProcessData through a per-socket flag and string. SocketReadInput
' instead reads and splits socket data on the caller's thread. All state lives in module-level
' arrays indexed from 1 to the current device counts, shared by the caller and the socket threads.
Imports System.Net.Sockets
Imports System.Text
Imports System.IO

Module DeviceFuntions
	''' <summary>
	''' Checks each open COM port from 1 to intCurrentNumberOfComPorts for unread bytes. For each
	''' port that has them, it sets the port's flag and enables frmMain.tmrComPortReceiveDelay. This
	''' routine only sets flags and never clears them.
	''' </summary>
	Friend Sub COMPort_CheckForDataPresent()
		Dim intCounter As Integer
		Dim bolDataFound As Boolean

		bolDataFound = False
		For intCounter = 1 To intCurrentNumberOfComPorts
			' AndAlso short-circuits, so a port with no object is skipped without reading IsOpen.
			If COMPortDotNet(intCounter) IsNot Nothing AndAlso COMPortDotNet(intCounter).IsOpen Then
				If COMPortDotNet(intCounter).BytesToRead > 0 Then
					bolDataFound = True
					bolDevice_COMPort_DataPresent(intCounter) = True
				End If
			End If
			' bolDataFound is reset for every port, so the flag and timer step runs once per port
			' that had bytes. Several ports with data each enable the same timer again.
			If bolDataFound = True Then
				bolDataFound = False
				bolDevice_COMPort_DataPresent(intCounter) = True
				frmMain.tmrComPortReceiveDelay.Enabled = True
			End If
		Next
	End Sub

	''' <summary>
	''' For each enabled port whose flag is set, adds whatever is buffered to the tail kept from the
	''' previous call and splits the result using the port's own search settings. For example, with
	''' suffix "|", a stored tail of "12" and a read of "3|45", it queues "123|" and keeps "45" as
	''' the new tail.
	''' </summary>
	Friend Sub COMPort_ReadInValues()
		Dim intCounter As Integer
		Dim strDataFromPort As String
		Dim strNewDataToProcess As String

		For intCounter = 1 To intCurrentNumberOfComPorts
			' AssociatedDeviceIndexComPort maps the port index to the device index that holds the
			' Disabled setting and receives the queued entries.
			If strDeviceDisabled(AssociatedDeviceIndexComPort(intCounter)) = "Yes" Then
				'do not process data that comes in when the device is disabled.  
				'Just discard it to not use up memory
			Else
				If bolDevice_COMPort_DataPresent(intCounter) = True Then
					strDataFromPort = COMPortDotNet(intCounter).ReadExisting
					strNewDataToProcess = ComPort_RemainingDataToProcess(intCounter) & strDataFromPort
					' The returned tail replaces the stored one, so a message split across reads
					' is finished on a later call.
					ComPort_RemainingDataToProcess(intCounter) = SocketOrComportProcessInput(strNewDataToProcess, intCounter, AssociatedDeviceIndexComPort(intCounter), bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCounter), CStr(intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCounter)), bolDevice_COMPort_SearchMethodPrefix_Used(intCounter), strDevice_COMPort_SearchMethodPrefix_Prefix(intCounter), bolDevice_COMPort_SearchMethodSuffix_Used(intCounter), strDevice_COMPort_SearchMethodSuffix_Suffix(intCounter))
					strDataFromPort = ""
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' For each variable device, compares the watched variable's current runtime value with the
	''' value saved last time and queues the new value when it changes. For example, with prior "5",
	''' current "0" and trigger-on-zero "No", nothing is queued but the prior becomes "0". A later
	''' change to "3" then queues "3".
	''' </summary>
	Friend Sub VariablelookForChange()
		Dim intCounter As Integer
		Dim intVariableIndex As Integer
		Dim intDeviceVariableToProcess As Integer

		For intDeviceVariableToProcess = 1 To intCurrentNumberOfVariableDevices
			' The variable index is kept as a string. Non-numeric entries are skipped, and index
			' values from 0 upward are used.
			If IsNumeric(strDeviceVariableAssociatedVariableIndex(intDeviceVariableToProcess)) = True Then
				intVariableIndex = strDeviceVariableAssociatedVariableIndex(intDeviceVariableToProcess)
				If intVariableIndex > -1 Then
					If strVariableDevicePriorValue(intDeviceVariableToProcess) <> GetVarRunTimeValue(intVariableIndex, 0, 0, "DeviceFunctions, VariableLookForChange") Then
						'Value has changed
						If GetVarRunTimeValue(intVariableIndex, 0, 0, "DeviceFunctions, VariableLookForChange") <> "0" Or strDeviceVariableTriggerOnChangeToZero(intDeviceVariableToProcess) = "Yes" Then StackAdd(AssociatedDeviceIndexVariable(intDeviceVariableToProcess), GetVarRunTimeValue(intVariableIndex, 0, 0, "DeviceFunctions, VariableLookForChange"))
						' The prior value is updated even when a change to "0" was not queued, so
						' the same zero does not count as a change again.
						strVariableDevicePriorValue(intDeviceVariableToProcess) = GetVarRunTimeValue(intVariableIndex, 0, 0, "DeviceFunctions, VariableLookForChange")
					End If
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Scans the socket thread states and stops at the first one that is not "Running". It does
	''' this by setting the counter to the last index, which ends the For loop at its next
	''' increment.
	''' </summary>
	Friend Sub Device_Socket_ReconnectToDisconnectedSocketDevices()
		Dim intCounter As Integer

		For intCounter = 1 To intCurrentNumberOfSockets
			If strDevice_Socket_Thread_State(intCounter) <> "Running" Then
				intCounter = intCurrentNumberOfSockets
			End If
		Next
	End Sub

	''' <summary>
	''' Maps the heartbeat string to a thread state: "1" gives "Running" and "0" gives "Dropped".
	''' Any other value, such as the "2" to "9999" written by Device_Socket_GetData, leaves the
	''' state as it was.
	''' </summary>
	Friend Sub Device_Socket_Thread_CheckState()
		Dim intCounter As Integer

		For intCounter = 1 To intCurrentNumberOfSockets
			If strDevice_Thread_Heartbeat(intCounter) = "1" Then strDevice_Socket_Thread_State(intCounter) = "Running"
			If strDevice_Thread_Heartbeat(intCounter) = "0" Then strDevice_Socket_Thread_State(intCounter) = "Dropped"
		Next
	End Sub

	''' <summary>
	''' Runs as one socket device's thread. It pings the device, opens a TcpClient, then loops while
	''' connected: it pings again about every four seconds, bumps the heartbeat, and reads waiting
	''' bytes into strDevice_Socket_NewDataFromPort. It reads only when the previous data has been
	''' taken by Device_Socket_ProcessData.
	''' </summary>
	Friend Sub Device_Socket_GetData(SocketIndex As Integer)
		'This procedure started as a thread before main starts.
		Dim bytes(100) As Byte
		Dim intCounter As Integer
		Dim strLogMsg As String
		Dim NumberOfCharsInBuffer As Integer
		Dim bolTestPingOK As Boolean
		Dim dtmPingStartTime As Date
		Dim ts As TimeSpan

		intCounter = SocketIndex
		LogRecord("Device", "DeviceFunctions", "ThreadStartedForSocketDevice-IP " & strDevice_Socket_IPAddress(intCounter) & "-Port " & strDevice_Socket_PortID(intCounter))
		' For a disabled device the sub ends after the start log entry, without pinging or
		' connecting.
		If strDeviceDisabled(AssociatedDeviceIndexSocket(intCounter)) = "Yes" Then
			'Stop execution if the device is disabled
		Else
			Try
				LogRecord("Device", "DeviceFunctions", "First Ping OK-IP " & strDevice_Socket_IPAddress(intCounter) & "-Port " & strDevice_Socket_PortID(intCounter))
				bolTestPingOK = False
				' A successful first ping starts the four-second timer that the loop below uses
				' for its next ping.
				If My.Computer.Network.Ping(strDevice_Socket_IPAddress(intCounter)) Then
					dtmPingStartTime = Now
					bolTestPingOK = True
				Else
					bolTestPingOK = False
					LogRecord("Device", "DeviceFunctions", "StartupTestPingFailed-IP " & strDevice_Socket_IPAddress(intCounter) & "-Port " & strDevice_Socket_PortID(intCounter))
					' The status and error-message variables are given as index strings, which
					' CInt turns into runtime variable numbers.
					SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "FailedToStart", 0, 0, "Device_Socket_GetData")
					SetVarRunTimeValue(CInt(strDevice_Socket_LastErrorMgsVariable(intCounter)), Now & "-FailedToPing IP=" & strDevice_Socket_IPAddress(intCounter) & ", Port=" & strDevice_Socket_PortID(intCounter), 0, 0, "Device_Socket_GetData")
					bolDevice_Socket_Connected(intCounter) = False
				End If
			Catch ex As Exception
				bolTestPingOK = False
				LogRecord("Device", "DeviceFunctions", "StartupTestPingFailed-IP " & strDevice_Socket_IPAddress(intCounter) & "-Port " & strDevice_Socket_PortID(intCounter))
				SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "FailedToStart", 0, 0, "Device_Socket_GetData")
				SetVarRunTimeValue(CInt(strDevice_Socket_LastErrorMgsVariable(intCounter)), Now & "-FailedToPing IP=" & strDevice_Socket_IPAddress(intCounter) & ", Port=" & strDevice_Socket_PortID(intCounter), 0, 0, "Device_Socket_GetData")
				bolDevice_Socket_Connected(intCounter) = False
				LogRecord("Error", "DeviceFunctions", "Failed trying to ping - Device_Socket_GetData - Connect to the socket device-IP " & strDevice_Socket_IPAddress(intCounter) & " Port " & strDevice_Socket_PortID(intCounter))
				' Ending here leaves strDevice_Socket_Thread_State unchanged. Only a failed
				' connect sets "ShutdownDueToBadSocket".
				Exit Sub
			End Try
			Try
				' When the ping failed, bolDevice_Socket_Connected stays False, so the While loop
				' below never runs and the thread returns.
				If bolTestPingOK Then
					SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "TryingToStart", 0, 0, "Device_Socket_GetData")
					bolDevice_Socket_Connected(intCounter) = False
					' A new TcpClient is created on each start. Connect blocks until it connects
					' or throws, and a throw lands in the Catch below.
					tcpClient(intCounter) = New TcpClient
					tcpClient(intCounter).Connect(strDevice_Socket_IPAddress(intCounter), CInt(strDevice_Socket_PortID(intCounter)))
					networkStream(intCounter) = tcpClient(intCounter).GetStream
					If networkStream(intCounter).CanWrite And networkStream(intCounter).CanRead Then
						bolDevice_Socket_Connected(intCounter) = True
						SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "Running", 0, 0, "Device_Socket_GetData")
					Else
						LogRecord("Error", "DeviceFunctions", "Device_Socket_GetData-ConnectToSocket IP=" & strDevice_Socket_IPAddress(intCounter) & ", Port=" & strDevice_Socket_PortID(intCounter))
						bolDevice_Socket_Connected(intCounter) = False
						SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "FailedToStart", 0, 0, "Device_Socket_GetData")
					End If
				End If
			Catch ex As Exception
				SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "FailedToStart", 0, 0, "Device_Socket_GetData")
				SetVarRunTimeValue(CInt(strDevice_Socket_LastErrorMgsVariable(intCounter)), Now & "-FailedToStart IP=" & strDevice_Socket_IPAddress(intCounter) & ", Port=" & strDevice_Socket_PortID(intCounter), 0, 0, "Device_Socket_GetData")
				LogRecord("Error", "DeviceFunctions", "exception in - Device_Socket_GetData - Connect to the socket device-IP " & strDevice_Socket_IPAddress(intCounter) & " Port " & strDevice_Socket_PortID(intCounter))
				strDevice_Socket_Thread_State(intCounter) = "ShutdownDueToBadSocket"
				Exit Sub
			End Try

			' The loop ends only when a ping fails or throws. Read errors are logged and the loop
			' goes on. Application.DoEvents processes pending window messages on this thread each
			' pass.
			While bolDevice_Socket_Connected(intCounter)
				Application.DoEvents()
				ts = Now - dtmPingStartTime
				' For example, with the last ping at 10:00:00, the pass at 10:00:04.5 pings again.
				' A successful ping restarts the count; a failed one clears Connected and ends the
				' loop.
				If ts.TotalSeconds > 4 Then
					Try
						bolTestPingOK = False
						If My.Computer.Network.Ping(strDevice_Socket_IPAddress(intCounter)) Then
							dtmPingStartTime = Now
							bolTestPingOK = True
						Else
							bolTestPingOK = False
							LogRecord("Device", "DeviceFunctions", "Check for Existance Ping failed-IP " & strDevice_Socket_IPAddress(intCounter) & "-Port " & strDevice_Socket_PortID(intCounter))
							SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "LostConnection", 0, 0, "Device_Socket_GetData")
							SetVarRunTimeValue(CInt(strDevice_Socket_LastErrorMgsVariable(intCounter)), Now & "-Check for Existance Ping Failed-IP=" & strDevice_Socket_IPAddress(intCounter) & ", Port=" & strDevice_Socket_PortID(intCounter), 0, 0, "Device_Socket_GetData")
							bolDevice_Socket_Connected(intCounter) = False
						End If
					Catch ex As Exception
						bolTestPingOK = False
						LogRecord("Device", "DeviceFunctions", "Check for Existance TestPing Failed-IP " & strDevice_Socket_IPAddress(intCounter) & "-Port " & strDevice_Socket_PortID(intCounter))
						SetVarRunTimeValue(CInt(strDevice_Socket_StatusVariable(intCounter)), "LostConnection", 0, 0, "Device_Socket_GetData")
						SetVarRunTimeValue(CInt(strDevice_Socket_LastErrorMgsVariable(intCounter)), Now & "-FailedToPing IP=" & strDevice_Socket_IPAddress(intCounter) & ", Port=" & strDevice_Socket_PortID(intCounter), 0, 0, "Device_Socket_GetData")
						bolDevice_Socket_Connected(intCounter) = False
						LogRecord("Error", "DeviceFunctions", "Failed trying to ping - Device_Socket_GetData - Connect to the socket device-IP " & strDevice_Socket_IPAddress(intCounter) & " Port " & strDevice_Socket_PortID(intCounter))
						Exit Sub
					End Try
				End If
				' The heartbeat counts from 1 to 9999 and then wraps: 9999 + 1 gives 10000, which
				' is reset to 1.
				intDevice_Thread_Heartbeat_NumericValue(intCounter) = intDevice_Thread_Heartbeat_NumericValue(intCounter) + 1
				If intDevice_Thread_Heartbeat_NumericValue(intCounter) > 9999 Then intDevice_Thread_Heartbeat_NumericValue(intCounter) = 1
				strDevice_Thread_Heartbeat(intCounter) = CStr(intDevice_Thread_Heartbeat_NumericValue(intCounter))
				' The reader and Device_Socket_ProcessData hand data over through this flag. New
				' bytes are read only after the previous string has been cleared and the flag
				' reset.
				If bolDevice_Socket_NewDataPresent(intCounter) = False And bolDevice_Socket_Connected(intCounter) = True Then
					'Only get data from socket if data from prior read has already been processed
					Try
						'This code has not been adequatelty tested with high repetion small inputs
						ReDim bytes(tcpClient(intCounter).ReceiveBufferSize)
						' ReDim takes an upper bound, so the buffer holds ReceiveBufferSize + 1
						' bytes. Only the count reported by Available is requested.
						NumberOfCharsInBuffer = tcpClient(intCounter).Available
						If NumberOfCharsInBuffer > 0 Then
							networkStream(intCounter).Read(bytes, 0, NumberOfCharsInBuffer)
							'The buffer is checked for new data first, then read.
							strDevice_Socket_NewDataFromPort(intCounter) = Encoding.ASCII.GetString(bytes)
							' GetString decodes the whole buffer, including the unused zero bytes
							' at its end. Mid keeps the first NumberOfCharsInBuffer characters, so
							' 5 waiting bytes give a 5-character string. ASCII decoding turns
							' bytes above 127 into "?".
							strDevice_Socket_NewDataFromPort(intCounter) = Mid(strDevice_Socket_NewDataFromPort(intCounter), 1, NumberOfCharsInBuffer)
							' The flag is set only after the string is complete, so the processing
							' side never sees it half written.
							bolDevice_Socket_NewDataPresent(intCounter) = True
						Else
							'No data
						End If
					Catch ex As Exception
						' A read error is logged but does not clear Connected, so the loop keeps
						' trying.
						LogRecord("Error", "DeviceFunctions", "Device_Socket_GetData - Error reading Socket - IP " & strDevice_Socket_IPAddress(intCounter) & " Port " & strDevice_Socket_PortID(intCounter))
					End Try
				End If
			End While
		End If
	End Sub

	''' <summary>
	''' Takes each socket's waiting string from Device_Socket_GetData, adds it to the stored tail
	''' and splits it. It then releases the slot for the next read.
	''' </summary>
	Friend Sub Device_Socket_ProcessData()
		Dim intCounter As Integer
		Dim strNewDataToProcess As String
		'This procedure calls the procedure to process the input from the socket that has been received

		If intCurrentNumberOfSockets > 0 Then
			For intCounter = 1 To intCurrentNumberOfSockets
				If bolDevice_Socket_NewDataPresent(intCounter) = True Then
					strNewDataToProcess = Socket_RemainingDataToProcess(intCounter) & strDevice_Socket_NewDataFromPort(intCounter).ToString
					Socket_RemainingDataToProcess(intCounter) = SocketOrComportProcessInput(strNewDataToProcess, intCounter, AssociatedDeviceIndexSocket(intCounter), bolDevice_Socket_SearchMethodNumberOfChars_Used(intCounter), CStr(intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCounter)), bolDevice_Socket_SearchMethodPrefix_Used(intCounter), strDevice_Socket_SearchMethodPrefix_Prefix(intCounter), bolDevice_Socket_SearchMethodSuffix_Used(intCounter), strDevice_Socket_SearchMethodSuffix_Suffix(intCounter))
					' The string is emptied before the flag is reset. The reader thread only
					' writes when the flag is False, so it cannot write new data before the old
					' string is cleared.
					strDevice_Socket_NewDataFromPort(intCounter) = ""
					bolDevice_Socket_NewDataPresent(intCounter) = False
				End If
			Next
		End If
	End Sub

	''' <summary>
	''' Reads and splits socket data directly on the caller's thread, with no flag handshake, for
	''' each enabled and connected socket that has bytes waiting.
	''' </summary>
	Friend Sub SocketReadInput()
		Dim intCounter As Integer
		Dim strDataFromSocket As String
		Dim strNewDataToProcess As String
		Dim bytes(100) As Byte
		Dim NumberOfCharsInBuffer As Integer
		'First checks if new data is available before attempting.

		If intCurrentNumberOfSockets > 0 Then
			For intCounter = 1 To intCurrentNumberOfSockets
				If strDeviceDisabled(AssociatedDeviceIndexSocket(intCounter)) = "Yes" Then
					'do not process data that comes in when the device is disabled.  
					'Just discard it to not use up memory
				Else
					If bolDevice_Socket_Connected(intCounter) Then
						' The buffer is sized to the client's receive buffer plus one, because
						' ReDim takes an upper bound. The read asks only for the bytes currently
						' Available.
						ReDim bytes(tcpClient(intCounter).ReceiveBufferSize)
						NumberOfCharsInBuffer = tcpClient(intCounter).Available
						If NumberOfCharsInBuffer > 0 Then
							Try
								'This code has not been adequatelty tested with high repetion small inputs
								networkStream(intCounter).Read(bytes, 0, NumberOfCharsInBuffer)
								strDataFromSocket = Encoding.ASCII.GetString(bytes)
								' Drops the trailing zero-byte characters that GetString produced
								' from the unused part of the buffer.
								strDataFromSocket = Mid(strDataFromSocket, 1, NumberOfCharsInBuffer)
								' The tail left from the last call goes first, so a message that
								' arrived in two pieces is joined before it is split.
								strNewDataToProcess = Socket_RemainingDataToProcess(intCounter) & strDataFromSocket
								'Pass both data just added and data hanging over waiting for next message to complete (strSocket_RemainingdataToProcess)
								Socket_RemainingDataToProcess(intCounter) = SocketOrComportProcessInput(strNewDataToProcess, intCounter, AssociatedDeviceIndexSocket(intCounter), bolDevice_Socket_SearchMethodNumberOfChars_Used(intCounter), CStr(intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCounter)), bolDevice_Socket_SearchMethodPrefix_Used(intCounter), strDevice_Socket_SearchMethodPrefix_Prefix(intCounter), bolDevice_Socket_SearchMethodSuffix_Used(intCounter), strDevice_Socket_SearchMethodSuffix_Suffix(intCounter))
							Catch ex As Exception
								' On an error, the stored tail is left as it was before this read.
								LogRecord("Error", "DeviceFunctions", "SocketReadInput-Error reading Socket" & intCounter.ToString & ex.ToString)
							End Try
						Else
							strDataFromSocket = ""
						End If
					End If
				End If
			Next
		End If
	End Sub

	''' <summary>
	''' Splits a buffer into messages and queues each one for the device. It returns the unfinished
	''' tail for the caller to store. Supported modes are fixed length, suffix only, or prefix plus
	''' suffix. With no mode set, the whole buffer becomes one entry. Prefix without suffix queues
	''' nothing and drops the data. The loop runs until the data is used up or no complete message
	''' is left.
	''' </summary>
	Friend Function SocketOrComportProcessInput(DataFromSocket As String, SocketOrComPort_DeviceIndex As Integer, AssociatedDeviceIndexSocketOrComport As Integer,
												 SearchMethodNumberOfChars_Used As Boolean, SearchMethodNumberOfChars_NumberOfChars As String,
												 SearchMethodPrefix_Used As Boolean, SearchMethodPrefix_Prefix As String,
												 SearchMethodSuffix_Used As Boolean, SearchMethodSuffix_Suffix As String) As String
		Dim I As Integer
		Dim Start1 As Integer
		Dim EndingChar1 As Integer
		Dim start2 As Integer
		Dim EndingChar2 As Integer
		Dim StringBetweenChars As String
		Dim C As Integer
		Dim SuffixLen As Integer
		Dim Remainder As String
		Dim PrefixLen As Integer
		Dim NumberOfChars As Integer
		Dim Start3 As Integer
		Dim LastCharLoc As Integer

		NumberOfChars = 0
		Do Until Len(DataFromSocket) <= 0 'more than one message could be present in the socket read cycle duration, so handle each one
			' With no mode set, the whole buffer is one entry and no tail is kept.
			If SearchMethodPrefix_Used = False And SearchMethodSuffix_Used = False And SearchMethodNumberOfChars_Used = False Then
				StackAdd(AssociatedDeviceIndexSocketOrComport, DataFromSocket)
				Remainder = ""
				Exit Do
			End If
			' Fixed-length mode. For example, with 4 and "ABCDEFGHIJ", it queues "ABCD" and
			' "EFGH", then returns "IJ" because it is shorter than 4.
			If SearchMethodNumberOfChars_Used = True Then
				If IsNumeric(SearchMethodNumberOfChars_NumberOfChars) = True Then
					NumberOfChars = CInt(SearchMethodNumberOfChars_NumberOfChars)
				Else
					' A non-numeric count falls back to 1, so each character becomes its own
					' entry.
					NumberOfChars = 1
					LogRecord("Error", "SocketOrComPortProcessInput", "Non numeric number of characters")
				End If
				If Len(DataFromSocket) >= NumberOfChars Then
					If SearchMethodPrefix_Used = False And SearchMethodSuffix_Used = False Then
						StringBetweenChars = Mid(DataFromSocket, 1, NumberOfChars)
						StackAdd(AssociatedDeviceIndexSocketOrComport, StringBetweenChars)
						' When the data is exactly one message long, the loop exits with Remainder
						' never assigned. It is then Nothing, which the callers' & treats as an
						' empty string.
						If Len(DataFromSocket) > NumberOfChars Then
							DataFromSocket = Mid(DataFromSocket, NumberOfChars + 1)
						Else
							Exit Do
						End If
					Else
						' With a prefix or suffix also set, nothing is queued here. Flow continues
						' to the prefix and suffix blocks below, which then do the splitting.
						LogRecord("Error", "SocketorComPortProcessInput", "Cannot use prefix or suffix with number of characters")
						Remainder = ""
					End If
					If SearchMethodPrefix_Used = True And SearchMethodSuffix_Used = False Then
						LogRecord("Error", "SocketOrComPortProcessInput", "Cannot require prefix without suffix")
						Remainder = ""
					End If
				Else
					' Data shorter than one message is kept whole as the tail.
					Remainder = DataFromSocket
					Exit Do
				End If
			End If
			' Prefix without suffix queues nothing and discards the data.
			If SearchMethodPrefix_Used = True And SearchMethodSuffix_Used = False Then
				LogRecord("Error", "SocketorComPortProcessInput", "Cannot require prefix without suffix")
				Remainder = ""
				Exit Do
			End If
			' Suffix-only mode: each message runs from the start of the data through the end of
			' the suffix. For example, with suffix "|" and "12|34|5", it queues "12|" and "34|"
			' and returns "5".
			If SearchMethodPrefix_Used = False And SearchMethodSuffix_Used = True Then
				SuffixLen = Len(SearchMethodSuffix_Suffix)
				EndingChar1 = InStr(DataFromSocket, SearchMethodSuffix_Suffix)
				If EndingChar1 > 0 Then
					Start1 = 1
					EndingChar2 = EndingChar1 + SuffixLen - 1
					C = EndingChar2
					' Mid's third argument is a length. Starting at 1, a length of EndingChar2
					' ends on the suffix's last character.
					StringBetweenChars = Mid(DataFromSocket, Start1, C)
					StackAdd(AssociatedDeviceIndexSocketOrComport, StringBetweenChars)
					DataFromSocket = Mid(DataFromSocket, EndingChar1 + SuffixLen)
				Else
					Remainder = DataFromSocket
					Exit Do
				End If
			End If
			' Prefix and suffix mode: each queued message includes both markers, and text before
			' the prefix is dropped. For example, with "<" and ">" and "ab<x1>c<y", start2 = 3 and
			' EndingChar2 = 6, so it queues "<x1>". The second pass finds a prefix but no suffix
			' and returns "c<y".
			If SearchMethodPrefix_Used = True And SearchMethodSuffix_Used = True Then
				SuffixLen = Len(SearchMethodSuffix_Suffix)
				start2 = InStr(DataFromSocket, SearchMethodPrefix_Prefix)
				EndingChar1 = start2 + Len(SearchMethodPrefix_Prefix) - 1
				EndingChar2 = InStr(DataFromSocket, SearchMethodSuffix_Suffix)
				' A suffix found within the prefix itself (the same marker, as "#A1#" with "#" and "#") is
				' looked for again after the prefix.
				If EndingChar2 >= start2 And EndingChar2 <= EndingChar1 Then EndingChar2 = InStr(EndingChar1 + 1, DataFromSocket, SearchMethodSuffix_Suffix)
				LastCharLoc = EndingChar2 + Len(SearchMethodSuffix_Suffix) - 1
				If start2 > 0 And EndingChar2 > 0 And EndingChar1 < EndingChar2 Then
					Start3 = start2
					C = LastCharLoc - start2 + 1
					StringBetweenChars = Mid(DataFromSocket, Start3, C)
					StackAdd(AssociatedDeviceIndexSocketOrComport, StringBetweenChars)
					DataFromSocket = Mid(DataFromSocket, LastCharLoc + 1)
				End If
				' A suffix that comes before the prefix is stale. The data is cut to start at the
				' prefix and the loop tries again. For example, "x>ab<c>" becomes "<c>" and is
				' queued on the next pass.
				If start2 > 0 And EndingChar2 > 0 And EndingChar2 < EndingChar1 Then
					DataFromSocket = Mid(DataFromSocket, start2)
					'Getting rid of the first chars before the start of the message
				End If
				' An opened but unfinished message becomes the tail.
				If start2 > 0 And EndingChar2 = 0 Then
					Remainder = DataFromSocket
					Exit Do
				End If
				' When no prefix is present, the data is discarded whether or not a suffix was
				' found, so noise without a prefix is never carried over to the next call.
				If start2 = 0 And EndingChar2 > 0 Then
					Remainder = ""
					Exit Do
				End If
				If start2 = 0 And EndingChar2 = 0 Then
					Remainder = ""
					Exit Do
				End If
			End If
		Loop
		Return Remainder
	End Function

	Friend Sub Modbus_ReadDigitalInputs_ProcessReturn(Rack As Integer, Slot As Integer, Result As Byte)
	End Sub

	''' <summary>
	''' Queues a time entry for each interval device whose configured period has passed since its
	''' last entry. It recognizes the strings ".1", "1", "5", "10", "15", "30" and "60"; any other
	''' value never fires. The queued time comes from A_SEC and A_TENTHOFSEC, so it is only as
	''' current as the last GetTimeForChecks call.
	''' </summary>
	Friend Sub CheckTimeForIntervalDevice()
		Dim IntervalDevice As Integer
		Dim Dtm1 As Date

		' Now is read once, so every device is compared with the same moment and reset to it.
		Dtm1 = Now
		Dim ts As TimeSpan
		For IntervalDevice = 1 To intCurrentNumberOfIntervals
			ts = Dtm1.Subtract(DeviceInterval_PreviouseDateTime(IntervalDevice))
			If strDevice_Interval_Sec(IntervalDevice) = ".1" Then
				' The test is strictly greater than the period. For example, a last entry at
				' 10:00:00.000 and now at 10:00:00.105 gives 105 ms, which fires.
				If ts.TotalMilliseconds > 100 Then
					' The tenth-second rate queues "second.tenth", such as "42.7". All other rates
					' queue only the second.
					StackAdd(AssociatedDeviceIndexInterval(IntervalDevice), CStr(A_SEC) + "." + CStr(A_TENTHOFSEC))
					DeviceInterval_PreviouseDateTime(IntervalDevice) = Dtm1
				End If
			End If
			If strDevice_Interval_Sec(IntervalDevice) = "1" Then
				If ts.TotalMilliseconds > 1000 Then
					StackAdd(AssociatedDeviceIndexInterval(IntervalDevice), CStr(A_SEC))
					DeviceInterval_PreviouseDateTime(IntervalDevice) = Dtm1
				End If
			End If
			If strDevice_Interval_Sec(IntervalDevice) = "5" Then
				If ts.TotalMilliseconds > 5000 Then
					StackAdd(AssociatedDeviceIndexInterval(IntervalDevice), CStr(A_SEC))
					DeviceInterval_PreviouseDateTime(IntervalDevice) = Dtm1
				End If
			End If
			If strDevice_Interval_Sec(IntervalDevice) = "10" Then
				If ts.TotalMilliseconds > 10000 Then
					StackAdd(AssociatedDeviceIndexInterval(IntervalDevice), CStr(A_SEC))
					DeviceInterval_PreviouseDateTime(IntervalDevice) = Dtm1
				End If
			End If
			If strDevice_Interval_Sec(IntervalDevice) = "15" Then
				If ts.TotalMilliseconds > 15000 Then
					StackAdd(AssociatedDeviceIndexInterval(IntervalDevice), CStr(A_SEC))
					DeviceInterval_PreviouseDateTime(IntervalDevice) = Dtm1
				End If
			End If
			If strDevice_Interval_Sec(IntervalDevice) = "30" Then
				If ts.TotalMilliseconds > 30000 Then
					StackAdd(AssociatedDeviceIndexInterval(IntervalDevice), CStr(A_SEC))
					DeviceInterval_PreviouseDateTime(IntervalDevice) = Dtm1
				End If
			End If
			If strDevice_Interval_Sec(IntervalDevice) = "60" Then
				If ts.TotalMilliseconds > 60000 Then
					StackAdd(AssociatedDeviceIndexInterval(IntervalDevice), CStr(A_SEC))
					DeviceInterval_PreviouseDateTime(IntervalDevice) = Dtm1
				End If
			End If
		Next
	End Sub


	''' <summary>
	''' Stores the current second, minute and tenth of a second in A_SEC, A_MIN and A_TENTHOFSEC.
	''' The tenth is the milliseconds divided by 100 and truncated by Int, so 987 ms gives 9 and 0
	''' ms gives 0.
	''' </summary>
	Friend Sub GetTimeForChecks()
		Dim theDate As Date
		Dim TenthOfSec1 As Double
		Dim TenthOfSec2 As Double

		theDate = Now
		TenthOfSec1 = theDate.Millisecond
		A_SEC = theDate.Second
		A_MIN = theDate.Minute
		If TenthOfSec1 <> 0 Then
			TenthOfSec2 = TenthOfSec1 / 100
			A_TENTHOFSEC = Int(TenthOfSec2)
		Else
			A_TENTHOFSEC = 0
		End If
	End Sub

	''' <summary>
	''' Calls ProcessReadFromFile for each file device whose scan period has passed, using the same
	''' elapsed-time rule as the interval devices. It recognizes ".1", "1", "5", "15", "30" and
	''' "60".
	''' </summary>
	Friend Sub CheckTimeForReadFromFiles()
		Dim ReadFromFileDevice As Integer
		Dim Dtm1 As Date

		Dtm1 = Now
		Dim ts As TimeSpan
		For ReadFromFileDevice = 1 To intCurrentNumberOfReadFromFiles
			ts = Dtm1.Subtract(DeviceReadFromFile_PreviouseDateTime(ReadFromFileDevice))
			If strDevice_ReadFromFile_ScanRate(ReadFromFileDevice) = ".1" Then
				If ts.TotalMilliseconds > 100 Then
					ProcessReadFromFile(ReadFromFileDevice)
					DeviceReadFromFile_PreviouseDateTime(ReadFromFileDevice) = Dtm1
				End If
			End If
			If strDevice_ReadFromFile_ScanRate(ReadFromFileDevice) = "1" Then
				If ts.TotalMilliseconds > 1000 Then
					ProcessReadFromFile(ReadFromFileDevice)
					DeviceReadFromFile_PreviouseDateTime(ReadFromFileDevice) = Dtm1
				End If
			End If
			If strDevice_ReadFromFile_ScanRate(ReadFromFileDevice) = "5" Then
				If ts.TotalMilliseconds > 5000 Then
					ProcessReadFromFile(ReadFromFileDevice)
					DeviceReadFromFile_PreviouseDateTime(ReadFromFileDevice) = Dtm1
				End If
			End If
			If strDevice_ReadFromFile_ScanRate(ReadFromFileDevice) = "15" Then
				If ts.TotalMilliseconds > 15000 Then
					ProcessReadFromFile(ReadFromFileDevice)
					DeviceReadFromFile_PreviouseDateTime(ReadFromFileDevice) = Dtm1
				End If
			End If
			If strDevice_ReadFromFile_ScanRate(ReadFromFileDevice) = "30" Then
				If ts.TotalMilliseconds > 30000 Then
					ProcessReadFromFile(ReadFromFileDevice)
					DeviceReadFromFile_PreviouseDateTime(ReadFromFileDevice) = Dtm1
				End If
			End If
			If strDevice_ReadFromFile_ScanRate(ReadFromFileDevice) = "60" Then
				If ts.TotalMilliseconds > 60000 Then
					ProcessReadFromFile(ReadFromFileDevice)
					DeviceReadFromFile_PreviouseDateTime(ReadFromFileDevice) = Dtm1
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Opens the device's file if it exists and reads only its first line. It queues that line when
	''' the search method matches: "IsPresent" means the compare value occurs in the line,
	''' "IsNotNull" means the line is not empty, and "Equals" means an exact match. It then closes
	''' the file and, when configured, deletes it.
	''' </summary>
	Friend Sub ProcessReadFromFile(DeviceIndex As Integer)
		Dim strLine As String
		Dim strFileSpec As String
		Dim strResult As String
		Dim intDevice As Integer
		Dim strReaderClosed As String

		intDevice = DeviceIndex
		strResult = ""
		strReaderClosed = ""
		Try
			strFileSpec = strDevice_ReadFromFile_FileSpec(intDevice)
			If File.Exists(strFileSpec) Then
				' The reader is stored in the per-device array and strReaderClosed is set to "No",
				' so the Finally block can close it if a later step throws.
				objStreamReaderForReadFromFileDevices(intDevice) = New StreamReader(strFileSpec)
				strReaderClosed = "No"
				strLine = objStreamReaderForReadFromFileDevices(intDevice).ReadLine
				If strDevice_ReadFromFile_SearchMethod(DeviceIndex) = "IsPresent" Then
					' InStr returns the 1-based position of the compare value, or 0 when it is
					' absent, so "0" means no match.
					strResult = CStr(InStr(strLine, strDevice_ReadFromFile_CompareToValue(intDevice)))
					If strResult <> "0" Then StackAdd(AssociatedDeviceIndexReadFromFile(intDevice), strLine)
				End If
				If strDevice_ReadFromFile_SearchMethod(DeviceIndex) = "IsNotNull" Then
					strResult = CStr(Len(strLine))
					If CDbl(strResult) > 0 Then StackAdd(AssociatedDeviceIndexReadFromFile(intDevice), strLine)
				End If
				If strDevice_ReadFromFile_SearchMethod(DeviceIndex) = "Equals" Then
					If strLine = strDevice_ReadFromFile_CompareToValue(intDevice) Then StackAdd(AssociatedDeviceIndexReadFromFile(intDevice), strLine)
				End If
				' The reader is closed before File.Delete, because an open reader keeps the file
				' in use.
				objStreamReaderForReadFromFileDevices(intDevice).Close()
				strReaderClosed = "Yes"
				' The file is deleted whether or not its line was queued.
				If strDevice_ReadFromFile_DeleteFileAfterRead(DeviceIndex) = "Yes" Then File.Delete(strFileSpec)
			End If
		Catch ex As Exception
			LogRecord("Error", "ProcessReadFromFile", "Error in DeviceFuntions, sub ProcessReadFromFile")
		Finally
			' Closes the reader when an exception happened after it was opened and before the
			' normal Close.
			If strReaderClosed = "No" Then objStreamReaderForReadFromFileDevices(intDevice).Close()
		End Try
	End Sub
End Module
