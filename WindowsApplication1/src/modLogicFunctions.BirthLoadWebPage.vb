' Two logic-chart actions, each configured per chart and cell through arrays that pair a value
' with a type such as "Constant", "Variable", "Device" or "Array". The birth action resolves a
' part number, serial source and lot quantity. It runs the Item_Insert stored procedure on the
' shared myCommand once for a single serial, or once per element of a serial-number variable
' array, then logs each outcome and stores the result codes in the cell's status variable. The web
' page action joins a configured address and an argument and hands the result to frmMain's
' WebView, but only after WebViewInitalized is set.
Imports System.Data.SqlClient

Partial Module modLogicFunctions
	' *******************************************
	' Added for version: 2.4.9.3
	' *******************************************
	Public Sub ExecuteActionBirth(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)
		'
		Dim tmpPartNumber As String
		tmpPartNumber = ""
		'
		Dim tmpPartType As Integer
		Dim tmpLotQuantity As Integer
		'
		Dim tmpVarIndex As String
		Dim tmpSN As String
		tmpSN = ""
		Dim tmpProducer As String
		tmpProducer = ""
		Dim intVarIndex As Integer
		Dim tmpString As String
		tmpString = ""
		Dim tmpStarterIndex As Integer
		Dim tmpLotCount As Integer
		Dim i As Integer
		Dim blnFound As Boolean
		blnFound = False
		Dim tmpParts As String
		Dim tmpSerial_Partial As String
		Dim tmpSerial_Full As String
		Dim intCount As Integer
		Dim x As Integer
		Dim intReturnBirth As Integer
		Dim tmpMessage As String
		Dim tmpSPResults As String
		tmpSPResults = ""
		'
		If strLogicCell_Birth_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
			tmpPartNumber = strLogicCell_Birth_PartNumber(ChartIndex, CellIndex)
		End If
		'
		If strLogicCell_Birth_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
			tmpPartNumber = GetVarRunTimeValue(strLogicCell_Birth_PartNumber(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
		End If
		'
		blnFound = False
		' The scan does not stop at a match, so with duplicate entries the last one decides. A
		' serialized part gets lot quantity -1, which later keeps the configured lot quantity from
		' being read.
		For intCount = 1 To intCurrentNumberOfPartnumbers
			If strPartnumber(intCount) = tmpPartNumber Then
				blnFound = True
				If strPartnumberIsSerialized(intCount) = "True" Then
					tmpPartType = 1
					tmpLotQuantity = -1
				Else
					tmpPartType = 2
				End If
			End If
		Next
		'
		If strLogicCell_Birth_PartProducer_Type(ChartIndex, CellIndex) = "Constant" Then
			tmpProducer = strLogicCell_Birth_PartProducer(ChartIndex, CellIndex)
		End If
		'
		If strLogicCell_Birth_PartProducer_Type(ChartIndex, CellIndex) = "Variable" Then
			tmpProducer = GetVarRunTimeValue(strLogicCell_Birth_PartProducer(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
		End If
		'
		If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
			tmpVarIndex = strLogicCell_Birth_PartSerialNumber(ChartIndex, CellIndex)
			' The serial field holds a variable index stored as text, and CInt raises an exception
			' if that text is not numeric.
			intVarIndex = CInt(tmpVarIndex)
			tmpSN = GetVarRunTimeValue(intVarIndex, ChartIndex, CellIndex, "")
		End If
		'
		If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
			tmpSN = DeviceValue
		End If
		'
		If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, CellIndex) = "Array" Then
			If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Constant" Then
				tmpStarterIndex = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(ChartIndex, CellIndex)
			End If
			If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Variable" Then
				tmpVarIndex = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(ChartIndex, CellIndex)
				intVarIndex = CInt(tmpVarIndex)
				tmpStarterIndex = GetVarRunTimeValue(intVarIndex, ChartIndex, CellIndex, "")
			End If
			If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then
				' tmpLotCount is the last array index, not a count. For example, start 3 and
				' length 4 give 3 + 4 - 1 = 6, so the loop below visits 3, 4, 5 and 6. A length of
				' 0 gives an end below the start, and no element is processed.
				tmpLotCount = (tmpStarterIndex + CInt(strLogicCell_Birth_PartSerialNumber_ArrayLength(ChartIndex, CellIndex))) - 1
			End If
			If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
				tmpVarIndex = strLogicCell_Birth_PartSerialNumber_ArrayLength(ChartIndex, CellIndex)
				intVarIndex = CInt(tmpVarIndex)
				tmpLotCount = tmpStarterIndex + CInt(GetVarRunTimeValue(intVarIndex, ChartIndex, CellIndex, "")) - 1
			End If
		End If
		'
		If tmpLotQuantity <> -1 Then
			If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, CellIndex) = "Array" Then
			Else
				If strLogicCell_Birth_LotQuantity_Type(ChartIndex, CellIndex) = "Constant" Then
					tmpLotQuantity = strLogicCell_Birth_LotQuantity(ChartIndex, CellIndex)
				End If
				If strLogicCell_Birth_LotQuantity_Type(ChartIndex, CellIndex) = "Variable" Then
					tmpLotQuantity = GetVarRunTimeValue(strLogicCell_Birth_LotQuantity(ChartIndex, CellIndex), ChartIndex, CellIndex, "")
				End If
			End If
		End If
		'
		StationName = strLogicStation(ChartIndex)
		'
		If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, CellIndex) <> "Array" Then
			Try
				' myCommand is shared, so the parameters are cleared before each call. Otherwise
				' parameters from an earlier execution would stay attached. @Status is always sent
				' as 2.
				If myCommand.CommandText <> "Item_Insert" Then myCommand.CommandText = "Item_Insert"
				myCommand.CommandType = CommandType.StoredProcedure
				myCommand.Parameters.Clear()
				myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
				myCommand.Parameters.AddWithValue("@SN", tmpSN)
				myCommand.Parameters.AddWithValue("@Part_Name", tmpPartNumber)
				myCommand.Parameters.AddWithValue("@Status", 2)
				myCommand.Parameters.AddWithValue("@LotQuantity", tmpLotQuantity)

				' @SP_Result is an output parameter of size 20. After execution its value is
				' converted implicitly to Integer. The messages below treat 0 as success, 1 as a
				' bad part number and 2 as a serial number already in use.
				myCommand.Parameters.AddWithValue("@SP_Result", "")
				myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
				myCommand.Parameters("@SP_Result").Size = 20
				'
				myCommand.ExecuteNonQuery()
				'
				intReturnBirth = myCommand.Parameters("@SP_Result").Value
			Catch ex As Exception
				' -1 marks an exception raised here, which keeps it apart from the codes the
				' procedure returns.
				intReturnBirth = -1
				tmpMessage = "Failed Birth" & vbNewLine
				tmpMessage = tmpMessage & "PartNumber-" & tmpPartNumber & vbNewLine
				tmpMessage = tmpMessage & "SerialNumber-" & tmpSN & vbNewLine
				tmpMessage = tmpMessage & ex.ToString
				LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ActionBirth", tmpMessage)
				LogRecord("Error", "Birth", tmpMessage)
			End Try
			'
			SetVarRunTimeValue(strLogicCell_Birth_StatusVariable(ChartIndex, CellIndex), intReturnBirth.ToString, ChartIndex, CellIndex, "")
			'
			If intReturnBirth = 0 Then
				tmpMessage = "Successfull Birth" & vbNewLine
				tmpMessage = tmpMessage & "PartNumber-" & tmpPartNumber & vbNewLine
				tmpMessage = tmpMessage & "SerialNumber-" & tmpSN & vbNewLine
			Else
				tmpSPResults = ""
				' Only codes 1 and 2 get a reason. Any other nonzero code, including -1, produces
				' a failure message with an empty reason.
				If intReturnBirth = 1 Then
					tmpSPResults = "Bad part number"
				End If
				If intReturnBirth = 2 Then
					tmpSPResults = "Serial number already used"
				End If
				tmpMessage = "Failed Birth" & vbNewLine
				tmpMessage = tmpMessage & "PartNumber-" & tmpPartNumber & vbNewLine
				tmpMessage = tmpMessage & "SerialNumber-" & tmpSN & vbNewLine
				tmpMessage = tmpMessage & tmpSPResults
			End If
			'
			LogRecord("Logic", "Birth", tmpMessage)
			LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ActionBirth", tmpMessage)
			'
			debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = tmpMessage
			'
		End If
		'
		If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, CellIndex) = "Array" Then
			' The serial field holds the index of a base variable. Each element is looked up by
			' the name base_N, so base "SN" with indexes 1 to 3 gives SN_1, SN_2 and SN_3.
			tmpSerial_Partial = strVarName(strLogicCell_Birth_PartSerialNumber(ChartIndex, CellIndex))
			'
			For intCount = tmpStarterIndex To tmpLotCount
				tmpSerial_Full = tmpSerial_Partial & "_" & intCount.ToString
				' A result greater than 0 means the element variable exists. A missing element
				' adds -1 to the status string and skips the insert, so the other elements are
				' still processed.
				x = CheckVariableIndex(tmpSerial_Full)
				If x > 0 Then
					tmpSN = GetVarRunTimeValue(x, ChartIndex, CellIndex, "")
				Else
					tmpMessage = "Failed to find " & tmpSerial_Full & "for Serial Number array variable"
					LogRecord("Error", "ExecuteActionBirth", tmpMessage)
					intReturnBirth = -1
					tmpString = tmpString & intReturnBirth.ToString
					Continue For
				End If
				Try
					If myCommand.CommandText <> "Item_Insert" Then myCommand.CommandText = "Item_Insert"
					myCommand.CommandType = CommandType.StoredProcedure
					myCommand.Parameters.Clear()
					myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
					myCommand.Parameters.AddWithValue("@SN", tmpSN)
					myCommand.Parameters.AddWithValue("@Part_Name", tmpPartNumber)
					myCommand.Parameters.AddWithValue("@Status", 2)
					myCommand.Parameters.AddWithValue("@LotQuantity", tmpLotQuantity)
					'
					myCommand.Parameters.AddWithValue("@SP_Result", "")
					myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
					myCommand.Parameters("@SP_Result").Size = 20
					'
					myCommand.ExecuteNonQuery()
					'
					intReturnBirth = myCommand.Parameters("@SP_Result").Value
				Catch ex As Exception
					intReturnBirth = -1
					tmpMessage = "Failed Birth" & vbNewLine
					tmpMessage = tmpMessage & "PartNumber-" & tmpPartNumber & vbNewLine
					tmpMessage = tmpMessage & "SerialNumber-" & tmpSN & vbNewLine
					tmpMessage = tmpMessage & ex.ToString
					LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ActionBirth", tmpMessage)
					LogRecord("Error", "Birth", tmpMessage)
				End Try
				' Codes are concatenated with no separator. For example, success, then a duplicate
				' serial, then a missing element gives "02-1".
				tmpString = tmpString & intReturnBirth.ToString
				If intReturnBirth = 0 Then
					tmpMessage = "Successfull Birth" & vbNewLine
					tmpMessage = tmpMessage & "PartNumber-" & tmpPartNumber & vbNewLine
					tmpMessage = tmpMessage & "SerialNumber-" & tmpSN & vbNewLine
				Else
					tmpSPResults = ""
					If intReturnBirth = 1 Then
						tmpSPResults = "Bad part number"
					End If
					If intReturnBirth = 2 Then
						tmpSPResults = "Serial number already used"
					End If
					tmpMessage = "Failed Birth" & vbNewLine
					tmpMessage = tmpMessage & "PartNumber-" & tmpPartNumber & vbNewLine
					tmpMessage = tmpMessage & "SerialNumber-" & tmpSN & vbNewLine
					tmpMessage = tmpMessage & tmpSPResults
				End If
				LogRecord("Logic", "Birth", tmpMessage)
				LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ActionBirth", tmpMessage)
				debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = tmpMessage
			Next
			' The status variable is written once, after every element has been attempted. An
			' empty range writes an empty string.
			SetVarRunTimeValue(strLogicCell_Birth_StatusVariable(ChartIndex, CellIndex), tmpString, ChartIndex, CellIndex, "")
		End If
	End Sub

	' *******************************************
	' Added for version: 2.4.14.0
	' *******************************************
	Public Sub ExecuteLoadWebPage(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)
		Dim localURI As Uri
		Dim localURIArgument As String
		Dim CommentString As String
		Try
			localURIArgument = ""


			'
			If strLogicCell_LoadWebPage_Argument_Type(ChartIndex, CellIndex) = "Constant" Then
				localURIArgument = strLogicCell_LoadWebPage_Argument(ChartIndex, CellIndex)
			End If
			'
			If strLogicCell_LoadWebPage_Argument_Type(ChartIndex, CellIndex) = "Variable" Then
				' Unlike the birth action, which converts a stored index with CInt, this action
				' looks the variable up by name through GetVariableIndex.
				localURIArgument = GetVarRunTimeValue(GetVariableIndex(strLogicCell_LoadWebPage_Argument(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
			End If
			'
			If strLogicCell_LoadWebPage_Argument_Type(ChartIndex, CellIndex) = "Device" Then
				localURIArgument = DeviceValue
			End If
			'
			If strLogicCell_LoadWebPage_Argument_Type(ChartIndex, CellIndex) = "None" Then
				' Any argument type other than Constant, Variable or Device also leaves the
				' argument empty.
				localURIArgument = ""
			End If

			' The argument follows the configured URL directly. The same string is used to build
			' the Uri below, so this trace shows exactly what is loaded.
			CommentString = " Configured URL " & strLogicCell_LoadWebPage_Name(ChartIndex, CellIndex) & localURIArgument
			' The trace is written before the Uri is built, so a malformed address is still
			' recorded. The Uri constructor's exception then falls to the outer Catch and is
			' logged as an Error, and nothing is loaded.
			LogRecord("Trace", "ExecuteLoadWebPage", CommentString)

			'========================================================================================================================================

			localURI = New Uri(strLogicCell_LoadWebPage_Name(ChartIndex, CellIndex) & localURIArgument)


			'========================================================================================================================================

			Try
				' *******************************************
				' Added for version: 3.6.0.7
				' *******************************************
				If WebViewInitalized Then
					' Assigning Source on the WebView2 control starts navigation. Exceptions
					' raised here are caught by the inner Try and logged only at Trace level, and
					' the value is read back to show what the control accepted.
					frmMain.WebView21.Source = localURI
					LogRecord("Trace", "frmMain.WebView21.Source = localURI ", ">>>" & frmMain.WebView21.Source.ToString & "<<<")
				Else
					' If the WebView is not initialized, the request is dropped with a trace entry
					' and is not queued for later.
					LogRecord("Trace", "frmMain.WebView21.Source = localURI ", ">>><<<, WebView NOT Initialized")
				End If
			Catch ex As Exception
				LogRecord("Trace", "ExecuteLoadWebPage", ex.ToString)
			End Try
			'
		Catch ex As Exception
			' This outer handler catches failures from building the argument or the Uri, so
			' neither failure reaches the caller.
			LogRecord("Error", "ExecuteLoadWebPage", ex.ToString)
		End Try
	End Sub
End Module
