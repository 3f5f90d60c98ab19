' Records that one consumed material item belongs to a parent item, for one cell of a logic chart.
' The cell's settings, held in module-level arrays indexed by chart and cell, decide where each of
' the four identifiers comes from: a constant, the DeviceValue argument, a runtime variable, or,
' for the consumed serial number only, an indexed run of variables. The Consume_BOMCheck stored
' procedure can run first, and the Item_Gene_Insert stored procedure records the link only when
' the check returns 0 or checking is off. Both calls go through the shared myCommand object.
' Outcomes are reported through LogRecord, LogLogicDetail, the per-cell debug text and the cell's
' status variable.
Partial Module modLogicFunctions

    ''' <summary>
    ''' DeviceValue is used only where a serial number source is set to "Device". StationName is
    ''' replaced by strLogicStation(ChartIndex) before any database call, so the value passed in
    ''' never reaches a procedure; being ByVal, the caller's variable is not changed. Nothing is
    ''' returned. The outcome is the text written to the status variable, whose index is the numeric
    ''' text in strLogicCell_Consume_StatusVariable.
    ''' </summary>
    Public Sub ExecuteActionConsumeMaterial(DeviceValue As String, ChartIndex As Integer, CellIndex As Integer, ByVal StationName As String)

        ' An identifier stays empty when its source type matches none of the tested strings, and
        ' that empty text is then sent to the stored procedures as is. The comparisons are exact
        ' and case-sensitive, so "constant" would not match "Constant".
        Dim ConsumedPN As String = ""
        Dim ConsumedSN As String = ""
        Dim ParentPN As String = ""
        Dim ParentSN As String = ""

        ' StartIndex and highIndex stay 0 unless the consumed serial number source is "Array".
        ' They bound the loop at the end of the method, and both ends are included.
        Dim index As Integer
        Dim highIndex As Integer
        Dim StartIndex As Integer
        Dim varBaseName As String
        Dim varIndexName As String
        Dim varIndex As Integer

        ' These hold the variable index read from the cell while the array start or length is
        ' taken from a variable.
        Dim ArrayText As String
        Dim ArrayIndex As Integer

        Dim logMessage As String
        Dim bomError As String
        Dim result As Integer
        ' Collects one result code for each array element that reaches the insert, and becomes the
        ' status variable's value after the loop. It stays empty when no element is inserted.
        Dim allResults As String = ""

        '-------------------------------------------------
        '##Part Number------------------------------------
        '------------------------------------------------- 
        If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
            ' A constant is used exactly as stored in the cell, with no conversion.
            ConsumedPN = strLogicCell_Consume_ConsumedMaterial_PartNumber(ChartIndex, CellIndex)
        End If
        If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            ' For "Variable" the cell stores a variable index as text. CInt turns it into a
            ' number, and GetVarRunTimeValue returns that variable's current value. Text that is
            ' not numeric makes CInt throw here, outside any Try, so the exception leaves this
            ' method before any database call.
            ConsumedPN = CStr(GetVarRunTimeValue(CInt(strLogicCell_Consume_ConsumedMaterial_PartNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, ""))
        End If
        '-----------------------------------------------------
        'Consumed Material Serial Number ---------------------------
        '-----------------------------------------------------
        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
            ' The same DeviceValue feeds both the consumed and the parent serial number if both
            ' are set to "Device".
            ConsumedSN = DeviceValue
        End If
        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            ConsumedSN = CStr(GetVarRunTimeValue(CInt(strLogicCell_Consume_ConsumedMaterial_SerialNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, ""))
        End If
        ' For "Array", ConsumedSN is left empty here. This block only works out the element range,
        ' and the serial numbers are read one element at a time in the loop at the end.
        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(ChartIndex, CellIndex) = "Array" Then
            'If  array is variable type it must be dereferenced
            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Constant" Then
                ' Worked example: a start of 3 and a length of 4 give highIndex 3 + 4 - 1 = 6, so
                ' elements 3, 4, 5 and 6 are processed. A length of 0 gives highIndex 2, which is
                ' below StartIndex, so the loop runs zero times and the status variable is set to
                ' empty text.
                StartIndex = CInt(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(ChartIndex, CellIndex))
            End If
            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Variable" Then
                ArrayText = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(ChartIndex, CellIndex)
                ' The start index is itself a variable. Its runtime value must convert with CInt,
                ' or the exception leaves the method.
                ArrayIndex = CInt(ArrayText)
                StartIndex = CInt(GetVarRunTimeValue(ArrayIndex, ChartIndex, CellIndex, ""))
            End If
            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then
                highIndex = StartIndex + CInt(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(ChartIndex, CellIndex)) - 1 '20210331
            End If
            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
                ArrayText = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(ChartIndex, CellIndex)
                ArrayIndex = CInt(ArrayText)
                ' This is the same formula with the length taken from a variable's runtime value:
                ' a variable holding 4 with a start of 3 again gives highIndex 6.
                highIndex = StartIndex + CInt(GetVarRunTimeValue(ArrayIndex, ChartIndex, CellIndex, "")) - 1 '20210331
            End If
        End If
        '===============================================================
        '##Consumed material parent part number
        If strLogicCell_Consume_Parent_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
            ParentPN = strLogicCell_Consume_Parent_PartNumber(ChartIndex, CellIndex)
        End If
        If strLogicCell_Consume_Parent_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            ParentPN = CStr(GetVarRunTimeValue(CInt(strLogicCell_Consume_Parent_PartNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, ""))
        End If

        '==========================================================
        '##Consumed material parent serial number
        If strLogicCell_Consume_Parent_SerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
            ' The parent serial number has only "Device" and "Variable" sources and no array form,
            ' so every array element is linked to the same ParentSN.
            ParentSN = DeviceValue
        End If
        If strLogicCell_Consume_Parent_SerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            ParentSN = CStr(GetVarRunTimeValue(CInt(strLogicCell_Consume_Parent_SerialNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, ""))
        End If

        '=============================================================
        'Call BOM Stored procedure Runtime Database data (table - BOM)
        '=============================================================
        StationName = strLogicStation(ChartIndex)

        ' This is the single-item path: one optional BOM check and at most one insert. It excludes
        ' the "Array" path below, because both test the same setting.
        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(ChartIndex, CellIndex) <> "Array" Then

            result = 0
            bomError = ""
            ' BOM checking is on only when the setting is exactly the text "True". When it is off,
            ' result stays at the 0 set above, and that is what lets the insert run.
            If strLogicCell_Consume_BOMChecking(ChartIndex, CellIndex) = "True" Then
                myCommand.CommandText = "Consume_BOMCheck"
                myCommand.CommandType = CommandType.StoredProcedure
                ' myCommand is shared by every stored procedure call in this method, so its
                ' parameters are cleared before each setup. Without this, parameters from the
                ' earlier call would still be attached.
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                myCommand.Parameters.AddWithValue("@Station_Name", StationName)
                myCommand.Parameters.AddWithValue("@ConsumedPN", ConsumedPN)
                myCommand.Parameters.AddWithValue("@ConsumedSN", ConsumedSN)
                myCommand.Parameters.AddWithValue("@ParentPN", ParentPN)
                myCommand.Parameters.AddWithValue("@ParentSN", ParentSN)
                myCommand.Parameters.AddWithValue("@SP_Result", "")
                myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                ' @SP_Result is added with an empty string, so its inferred text length is 0.
                ' Setting Size to 20 lets the output value come back with up to 20 characters.
                myCommand.Parameters("@SP_Result").Size = 20
                Try
                    myCommand.ExecuteNonQuery()
                    ' If the call or the CInt conversion throws, result is set to -1, and the
                    ' insert below is skipped.
                    result = CInt(myCommand.Parameters("@SP_Result").Value)
                Catch ex As Exception
                    ' -1 marks a failed call, not a code from the procedure. Because it is
                    ' nonzero, the failure branch below also runs and logs a second message; that
                    ' message has no "Error-" line, since -1 maps to no text.
                    result = -1
                    logMessage = "Consume Material Failed-Code exception" & vbCrLf &
                        "Consumed material part number-" & ConsumedPN & vbCrLf &
                        "Consumed material serial number-" & ConsumedSN & vbCrLf &
                        "Parent material part number-" & ParentPN & vbCrLf &
                        "Parent material serial number-" & ParentSN
                    logMessage = logMessage & vbCrLf & "Exception-" & ex.ToString
                    LogRecord("Error", "ActionConsumeMaterial", "Failed, " & logMessage)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                    ' On this single-item check, the exception path tags its detail entry
                    ' "TriggerExe", while results that come back as codes are tagged
                    ' "ConsumeMaterial".
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "TriggerExe", logMessage)
                End Try
                ' The raw check code, or -1, is written to the status variable as text even when
                ' it is 0, so a later step can read "0" for a pass. If the insert below runs, it
                ' overwrites this value with its own outcome.
                SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), result.ToString, ChartIndex, CellIndex, "")
                If result <> 0 Then
                    bomError = ""
                    ' The BOM check has texts for codes 1, 2, 4 and 5. Any other nonzero code,
                    ' such as 3 or -1, leaves bomError empty, and the message then carries only
                    ' the four identifiers.
                    If result = 1 Then bomError = "Bad station"
                    If result = 2 Then bomError = "Bad Parent Part Number"
                    If result = 4 Then bomError = "Bad Child Part Number"
                    If result = 5 Then bomError = "Not allowed by BOM"

                    logMessage = "Consume Material Failed" & vbCrLf &
                        "Consumed material part number-" & ConsumedPN & vbCrLf &
                        "Consumed material serial number-" & ConsumedSN & vbCrLf &
                        "Parent material part number-" & ParentPN & vbCrLf &
                        "Parent material serial number-" & ParentSN & vbCrLf
                    If bomError <> "" Then logMessage = logMessage & vbCrLf & "Error-" & bomError
                    'Update system table
                    LogRecord("Error", "ActionConsumeMaterial", "Failed " & logMessage)
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                Else
                    logMessage = "Consumed material part number-" & ConsumedPN & vbCrLf &
                        "Consumed material serial number-" & ConsumedSN & vbCrLf &
                        "Parent material part number-" & ParentPN & vbCrLf &
                        "Parent material serial number-" & ParentSN & vbCrLf
                    LogRecord("Error", "ActionConsumeMaterial", "Passed " & logMessage)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                    'Update system table
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                End If
            End If
            'If Consumed material pass or bom check is off------------
            If result = 0 Or strLogicCell_Consume_BOMChecking(ChartIndex, CellIndex) <> "True" Then
                ' This is reached when the check returned 0 or checking is off. A nonzero check
                ' result skips the insert, so the status variable keeps the check's code. The
                ' insert takes the same six parameters as the check, with @SP_Result again as a
                ' 20-character output.
                myCommand.CommandText = "Item_Gene_Insert"
                myCommand.CommandType = CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                myCommand.Parameters.AddWithValue("@Station_Name", StationName)
                myCommand.Parameters.AddWithValue("@ConsumedPN", ConsumedPN)
                myCommand.Parameters.AddWithValue("@ConsumedSN", ConsumedSN)
                myCommand.Parameters.AddWithValue("@ParentPN", ParentPN)
                myCommand.Parameters.AddWithValue("@ParentSN", ParentSN)
                myCommand.Parameters.AddWithValue("@SP_Result", "")
                myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                myCommand.Parameters("@SP_Result").Size = 20
                Try
                    myCommand.ExecuteNonQuery()
                    result = CInt(myCommand.Parameters("@SP_Result").Value)
                    ' On success, the insert's code replaces the status variable's value. On an
                    ' exception, the catch writes "-1" instead. Either way, the variable ends up
                    ' holding the insert's outcome.
                    SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), CStr(result), ChartIndex, CellIndex, "")
                Catch ex As Exception
                    result = -1
                    logMessage = "Consume Material Failed-Code exception" & vbCrLf &
                        "Consumed material part number-" & ConsumedPN & vbCrLf &
                        "Consumed material serial number-" & ConsumedSN & vbCrLf &
                        "Parent material part number-" & ParentPN & vbCrLf &
                        "Parent material serial number-" & ParentSN & vbCrLf
                    logMessage = logMessage & vbCrLf & "Exception-" & ex.ToString
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "TriggerExe", logMessage)
                    LogRecord("Error", "ActionConsumematerial", "Failed-Exception, " & logMessage)
                    SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), "-1", ChartIndex, CellIndex, "")
                End Try
                If result <> 0 Then
                    bomError = ""
                    If result = 1 Then bomError = "Bad station"
                    If result = 2 Then bomError = "Bad Parent Part Number"
                    ' The insert's codes differ from the check's: here 3 means a bad parent serial
                    ' number and 5 a bad child serial number, while the check reads 5 as not
                    ' allowed by the BOM. A -1 from the catch maps to no text.
                    If result = 3 Then bomError = "Bad Parent Serial Number"
                    If result = 4 Then bomError = "Bad Child Part Number"
                    If result = 5 Then bomError = "Bad Child serial Number"

                    logMessage = "Consume Material Failed" & vbCrLf &
                        "Consumed material part number-" & ConsumedPN & vbCrLf &
                        "Consumed material serial number-" & ConsumedSN & vbCrLf &
                        "Parent material part number-" & ParentPN & vbCrLf &
                        "Parent material serial number-" & ParentSN & vbCrLf
                    If bomError <> "" Then logMessage = logMessage & vbCrLf & "Error-" & bomError
                    'Update system table
                    LogRecord("Error", "ActionConsumeMaterial", logMessage)
                    'Update system table
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                    LogRecord("Error", "ActionConsumeMaterial", "Failed, " & logMessage)
                Else
                    logMessage = "Consume Material Successfull" & vbCrLf &
                        "Consumed material part number-" & ConsumedPN & vbCrLf &
                        "Consumed material serial number-" & ConsumedSN & vbCrLf &
                        "Parent material part number-" & ParentPN & vbCrLf &
                        "Parent material serial number-" & ParentSN & vbCrLf
                    LogRecord("Error", "ActionConsumeMaterial", "Passed " & logMessage)
                    'Update system table
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                End If
            End If
        End If
        '===========================================================
        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(ChartIndex, CellIndex) = "Array" Then
            'Chart cell with array data type--------------------
            varBaseName = strVarName(CInt(strLogicCell_Consume_ConsumedMaterial_SerialNumber(ChartIndex, CellIndex)))
            ' The bounds come from the "Array" block above and are inclusive. ConsumedPN, ParentPN
            ' and ParentSN are the same for every element; only ConsumedSN changes.
            For index = StartIndex To highIndex
                ' Each element's variable is found by name: the base variable's name, an
                ' underscore, then the element number. For a base variable named SN and elements 3
                ' to 6, the names looked up are SN_3 through SN_6.
                varIndexName = varBaseName & "_" & index.ToString
                varIndex = CheckVariableIndex(varIndexName)
                ' Only a result above 0 counts as found. A missing element is logged and skipped,
                ' so it sends nothing to either procedure and adds nothing to allResults.
                If varIndex > 0 Then
                    ConsumedSN = GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, "")
                Else
                    logMessage = "Failed to find " & varIndexName & " for Consumed Material Serial Number array variable"
                    LogRecord("Error", "ExecuteActionConsumeMaterial", logMessage)
                    Continue For
                End If
                ConsumedSN = GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, "")

                ' Each element starts with result 0 and no error text, so nothing carries over
                ' from the previous element's check or insert.
                result = 0
                bomError = ""
                If strLogicCell_Consume_BOMChecking(ChartIndex, CellIndex) = "True" Then
                    myCommand.CommandText = "Consume_BOMCheck"
                    myCommand.CommandType = CommandType.StoredProcedure
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                    myCommand.Parameters.AddWithValue("@Station_Name", StationName)
                    myCommand.Parameters.AddWithValue("@ConsumedPN", ConsumedPN)
                    myCommand.Parameters.AddWithValue("@ConsumedSN", ConsumedSN)
                    myCommand.Parameters.AddWithValue("@ParentPN", ParentPN)
                    myCommand.Parameters.AddWithValue("@ParentSN", ParentSN)
                    myCommand.Parameters.AddWithValue("@SP_Result", "")
                    myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                    myCommand.Parameters("@SP_Result").Size = 20
                    Try
                        myCommand.ExecuteNonQuery()
                        result = CInt(myCommand.Parameters("@SP_Result").Value)
                    Catch ex As Exception
                        ' A failed call counts as -1. That fails the check for this element and
                        ' skips its insert, and the message records the exception text.
                        result = -1
                        bomError = ""
                        If result = 1 Then bomError = "Bad station"
                        If result = 2 Then bomError = "Bad Parent Part Number"
                        If result = 4 Then bomError = "Bad Child Part Number"
                        If result = 5 Then bomError = "Not allowed by BOM"

                        logMessage = "Consume Material BOM Check Failed-Code Exception" & vbCrLf &
                            "Consumed material part number-" & ConsumedPN & vbCrLf &
                            "Consumed material serial number-" & ConsumedSN & vbCrLf &
                            "Parent material part number-" & ParentPN & vbCrLf &
                            "Parent material serial number-" & ParentSN
                        If bomError <> "" Then logMessage = logMessage & vbCrLf & "Error-" & bomError & vbCrLf
                        logMessage = logMessage & vbCrLf & "Exception-" & ex.ToString
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                        LogRecord("Error", "ActionConsumematerial", "Failed, " & logMessage)
                    End Try
                    ' On this path, the status variable gets "Fail" for a nonzero code and "Pass"
                    ' for 0, not the number used on the single-item path. These values are
                    ' temporary: after the loop, the status variable is overwritten with
                    ' allResults.
                    If result <> 0 Then
                        If result = 1 Then bomError = "Bad station"
                        If result = 2 Then bomError = "Bad Parent Part Number"
                        If result = 4 Then bomError = "Bad Child Part Number"
                        If result = 5 Then bomError = "Not allowed by BOM"

                        logMessage = "Consume Material Failed" & vbCrLf &
                            "Consumed material part number-" & ConsumedPN & vbCrLf &
                            "Consumed material serial number-" & ConsumedSN & vbCrLf &
                            "Parent material part number-" & ParentPN & vbCrLf &
                            "Parent material serial number-" & ParentSN
                        If bomError <> "" Then
                            logMessage = logMessage & vbCrLf & "Error-" & bomError
                        End If
                        'Update system table
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                        LogRecord("Error", "ActionConsumematerial", "Failed " & logMessage)
                        '01-10-2020
                        SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), "Fail", ChartIndex, CellIndex, "")
                    Else
                        logMessage = "Consume Material Successfull" & vbCrLf &
                            "Consumed material part number-" & ConsumedPN & vbCrLf &
                            "Consumed material serial number-" & ConsumedSN & vbCrLf &
                            "Parent material part number-" & ParentPN & vbCrLf &
                            "Parent material serial number-" & ParentSN
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                        '01-10-2020
                        SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), "Pass", ChartIndex, CellIndex, "")
                        '01-10-2020
                        SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), "Pass", ChartIndex, CellIndex, "")

                    End If
                End If

                'Result stored procedure, Passed = 0, Failed > 0
                'If consumed material pass or bom check is off result =0 --------------------
                '---------------------------------------------------------------------
                If result = 0 Or strLogicCell_Consume_BOMChecking(ChartIndex, CellIndex) <> "True" Then
                    ' As on the single-item path, the insert runs only after a zero check result
                    ' or with checking off. An element that fails the check is neither inserted
                    ' nor counted in allResults.
                    myCommand.CommandText = "Item_Gene_Insert"
                    myCommand.CommandType = CommandType.StoredProcedure
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                    myCommand.Parameters.AddWithValue("@Station_Name", StationName)
                    myCommand.Parameters.AddWithValue("@ConsumedPN", ConsumedPN)
                    myCommand.Parameters.AddWithValue("@ConsumedSN", ConsumedSN)
                    myCommand.Parameters.AddWithValue("@ParentPN", ParentPN)
                    myCommand.Parameters.AddWithValue("@ParentSN", ParentSN)
                    myCommand.Parameters.AddWithValue("@SP_Result", "")
                    myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                    myCommand.Parameters("@SP_Result").Size = 20
                    Try
                        myCommand.ExecuteNonQuery()
                        result = CInt(myCommand.Parameters("@SP_Result").Value)
                        ' Codes are joined with no separator. For example, three elements where
                        ' the second insert returns 2 give "020". An insert that throws adds -1.
                        ' Elements stopped by the BOM check add nothing, so the text can be
                        ' shorter than the number of elements.
                        allResults = allResults & result.ToString
                    Catch ex As Exception
                        ' -1 is appended as two characters, so allResults does not have a fixed
                        ' width per element. The "-1" written to the status variable here is also
                        ' replaced after the loop.
                        result = -1
                        allResults = allResults & result.ToString
                        logMessage = "Consume Material Failed-Code Exception" & vbCrLf &
                            "Consumed material part number-" & ConsumedPN & vbCrLf &
                            "Consumed material serial number-" & ConsumedSN & vbCrLf &
                            "Parent material part number-" & ParentPN & vbCrLf &
                            "Parent material serial number-" & ParentSN
                        logMessage = logMessage & vbCrLf & "Exception-" & ex.ToString
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logMessage
                        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "ConsumeMaterial", logMessage)
                        LogRecord("Error", "ActionConsumematerial", "Failed-Exception, " & logMessage)
                        SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), "-1", ChartIndex, CellIndex, "")
                    End Try
                    ' For a nonzero insert code, only this one-line message is logged. The debug
                    ' text and the logic detail keep whatever the element's check, or an earlier
                    ' element, wrote.
                    If result <> 0 Then
                        logMessage = "Failed-Consume Material, Consumed material part number =" & ConsumedPN & ", Consumed material serial number =" & ConsumedSN & ", Parent material part number =" & ParentPN & ", Parent material serial number =" & ParentSN
                        LogRecord("Error", "ActionConsumematerial", "Failed, " & logMessage)
                    End If
                End If
            Next
            ' The joined codes replace any "Pass", "Fail" or "-1" written during the loop. With
            ' four elements all inserted with code 0, the status becomes "0000". If every element
            ' was skipped or stopped by the check, it becomes empty text.
            SetVarRunTimeValue(CInt(strLogicCell_Consume_StatusVariable(ChartIndex, CellIndex)), allResults, ChartIndex, CellIndex, "")
        End If
    End Sub


End Module
