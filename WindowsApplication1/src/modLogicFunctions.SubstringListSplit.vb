' Runs three kinds of logic-chart cells (substring, list and split) and two helpers that switch on
' follow-on cells in intLogicCellEnabled. The substring and list routines resolve each input the
' same way. A per-cell type string of Constant, Device or Variable picks either the stored cell
' text, the DeviceValue passed in, or the value GetVarRunTimeValue returns for a variable index.
' Results are written with SetVarRunTimeValue, and list slots with SetArrayVarRunTimeValue. The
' list member count is kept in intVarListItemCount, indexed by the list's variable. Detail text
' goes to LogLogicDetail and is also kept in debugLogicChartTracking_DetailedLoggingData for the
' same chart and cell, while bad settings are reported through LogRecord.
Partial Module modLogicFunctions

    ''' <summary>
    ''' Cuts part of a text out with Mid$ and writes it to the destination variable. The source,
    ''' start and length can each come from a constant, the device value or a variable, so one
    ''' DeviceValue can feed all three.
    ''' </summary>
    Public Sub ExecuteSubstring(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)

        Dim strSource As String
        Dim strStartchar As String
        Dim strLength As String
        Dim strOutputvar As String
        Dim strMsg As String
        Dim intStartCharPosition As Integer
        Dim intLengthValue As Integer
        Dim IntOutput As Integer
        Dim k As Integer

        ' The condition picks out one chart and cell so a breakpoint can sit on the assignment.
        ' The assignment itself does not change the result.
        If ChartIndex = 3 And CellIndex = 5 Then
            k = k 'for debugging
        End If

        strSource = ""
        strOutputvar = ""


        ' The three type checks are separate Ifs on the same setting. A type matching none of them
        ' leaves the source as the empty text set just above.
        If strLogicCell_Substring_Source_Type(ChartIndex, CellIndex) = "Constant" Then
            strSource = strLogicCell_Substring_Source(ChartIndex, CellIndex)
        End If

        If strLogicCell_Substring_Source_Type(ChartIndex, CellIndex) = "Device" Then
            strSource = DeviceValue
        End If

        If strLogicCell_Substring_Source_Type(ChartIndex, CellIndex) = "Variable" Then
            ' For a Variable source, the stored cell text is a variable index. CInt converts it,
            ' and the return of GetVarRunTimeValue becomes the source.
            strSource = GetVarRunTimeValue(CInt(strLogicCell_Substring_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        ' Each input is reset before its own type checks, so an unmatched type gives empty text,
        ' which then fails the IsNumeric test below.
        strStartchar = ""

        If strLogicCell_Substring_Startchar_Type(ChartIndex, CellIndex) = "Constant" Then
            strStartchar = strLogicCell_Substring_Startchar(ChartIndex, CellIndex)
        End If

        If strLogicCell_Substring_Startchar_Type(ChartIndex, CellIndex) = "Device" Then
            strStartchar = DeviceValue
        End If

        If strLogicCell_Substring_Startchar_Type(ChartIndex, CellIndex) = "Variable" Then
            strStartchar = GetVarRunTimeValue(CInt(strLogicCell_Substring_Startchar(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        strLength = ""

        If strLogicCell_Substring_Length_Type(ChartIndex, CellIndex) = "Constant" Then
            strLength = strLogicCell_Substring_Length(ChartIndex, CellIndex)
        End If

        If strLogicCell_Substring_Length_Type(ChartIndex, CellIndex) = "Device" Then
            strLength = DeviceValue
        End If

        If strLogicCell_Substring_Length_Type(ChartIndex, CellIndex) = "Variable" Then
            strLength = GetVarRunTimeValue(CInt(strLogicCell_Substring_Length(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        ' These flags gather the failures, so every bad input is logged before the single decision
        ' to write.
        Dim blnStart As Boolean = True
        Dim blnLength As Boolean = True

        ' IsNumeric also accepts decimal text, and CInt then rounds it. For example, "3.7" gives a
        ' start of 4.
        If IsNumeric(strStartchar) Then
            intStartCharPosition = CInt(strStartchar)
        Else
            strMsg = "Substring failed on logic chart " & strLogicName(ChartIndex) & ", cell " & CellIndex.ToString & ", Start Position was not numeric. Value was " & strStartchar
            LogRecord("Error", "ExecuteSubstring", strMsg)
            blnStart = False
        End If

        ' Mid$ counts from 1. When the start text was not numeric, the position is still 0 and
        ' this check logs a second message.
        If intStartCharPosition < 1 Then
            strMsg = "Substring failed on logic chart " & strLogicName(ChartIndex) & ", cell " & CellIndex.ToString & ", The start position was less than 1. Its value was " & intStartCharPosition
            LogRecord("Error", "ExecuteSubstring", strMsg)
            blnStart = False
        End If

        ' Length is checked like the start, but 0 is allowed and makes Mid$ return an empty
        ' result.
        If IsNumeric(strLength) Then
            intLengthValue = CInt(strLength)
        Else
            strMsg = "Substring failed on logic chart " & strLogicName(ChartIndex) & ", cell " & CellIndex.ToString & ", Length was not numeric. Value was " & strLength
            LogRecord("Error", "ExecuteSubstring", strMsg)
            blnLength = False
        End If

        ' A non-numeric length leaves the value at 0, which this check passes, so only one
        ' message is logged.
        If intLengthValue < 0 Then
            strMsg = "Substring failed on logic chart " & strLogicName(ChartIndex) & ", cell " & CellIndex.ToString & ", The Length was less than 0. Its value was " & intLengthValue
            LogRecord("Error", "ExecuteSubstring", strMsg)
            blnLength = False
        End If

        ' The destination index is converted before the flags are checked, so it is parsed even
        ' when nothing will be written.
        IntOutput = CInt(strLogicCell_Substring_Dest(ChartIndex, CellIndex))

        If blnStart And blnLength Then
            ' Mid$ counts from 1 and stops at the end of the text. For example, "ABCDEF" with
            ' start 3 and length 2 gives "CD", length 10 gives "CDEF", and start 9 gives an empty
            ' result.
            strOutputvar = Mid$(strSource, intStartCharPosition, intLengthValue)
            Dim strDetailedLoggingMessage As String = "Source-" & strSource & vbNewLine & "Starting Position-" & intStartCharPosition & vbNewLine & "Length-" & intLengthValue & vbNewLine & "Result-" & strOutputvar
            ' The same detail text is logged and kept for the chart and cell before the result is
            ' stored. When a flag is False, none of this happens, and the destination keeps its
            ' earlier value.
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "Substring", strDetailedLoggingMessage)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
            SetVarRunTimeValue(IntOutput, strOutputvar, ChartIndex, CellIndex, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs one named operation on a list held in an array variable. Slots 1 through the cell's
    ''' Length form a fixed-capacity list, and intVarListItemCount records how many of those slots
    ''' hold members. Empty slots hold the default value written by the extract and clear
    ''' operations.
    ''' </summary>
    Public Sub ExecuteList(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)
        Dim strMsg, strSource, strDefaultValue_Output, strOperation As String
        Dim strArrayName, strOutputVariable As Object
        Dim strLength As String
        Dim intStartCharPosition As Integer
        Dim strOutputVariableName As String
        Dim strOutputValue As String
        Dim intOutputVariable As Integer
        Dim blnOperationSuccess As Boolean
        Dim intPosition, i As Integer

        ' The condition picks out one chart and cell so a breakpoint can sit on the assignment.
        ' The assignment does not affect the operation.
        If ChartIndex = 3 And CellIndex = 15 Then
            i = i 'for debugging
        End If

        strSource = ""

        If strLogicCell_List_Source_Type(ChartIndex, CellIndex) = "Constant" Then
            strSource = strLogicCell_List_Source(ChartIndex, CellIndex)
        End If

        If strLogicCell_List_Source_Type(ChartIndex, CellIndex) = "Device" Then
            strSource = DeviceValue
        End If

        If strLogicCell_List_Source_Type(ChartIndex, CellIndex) = "Variable" Then
            ' A Variable source must be a numeric variable index. Any other text is logged, and
            ' the source stays empty.
            If IsNumeric(strLogicCell_List_Source(ChartIndex, CellIndex)) = True Then
                strSource = GetVarRunTimeValue(CInt(strLogicCell_List_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
            Else
                LogRecord("Error", "ExecuteList", "Invalid Source Variable, " & strLogicCell_List_Source(ChartIndex, CellIndex) & ", Chart = " & strLogicName(ChartIndex) & ", Cell = " & strLogicCellName(ChartIndex, CellIndex))
            End If
        End If

        ' The default value is the filler written into slots that an extract or clear empties. It
        ' is resolved the same way as the source.
        If strLogicCell_List_DefaultValue_Type(ChartIndex, CellIndex) = "Constant" Then
            strDefaultValue_Output = strLogicCell_List_DefaultValue(ChartIndex, CellIndex)
        End If

        If strLogicCell_List_DefaultValue_Type(ChartIndex, CellIndex) = "Device" Then
            strDefaultValue_Output = DeviceValue
        End If

        If strLogicCell_List_DefaultValue_Type(ChartIndex, CellIndex) = "Variable" Then
            ' A non-numeric default-value reference is logged, and no default is assigned.
            If IsNumeric(strLogicCell_List_DefaultValue(ChartIndex, CellIndex)) = True Then
                strDefaultValue_Output = GetVarRunTimeValue(CInt(strLogicCell_List_DefaultValue(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
            Else
                LogRecord("Error", "ExecuteList", "Invalid Default Value Variable, " & strLogicCell_List_DefaultValue(ChartIndex, CellIndex) & ", Chart = " & strLogicName(ChartIndex) & ", Cell = " & strLogicCellName(ChartIndex, CellIndex))
            End If
        End If

        strOperation = strLogicCell_List_Operation(ChartIndex, CellIndex)
        ' Despite the name, this holds the index of the list's array variable, and every slot read
        ' and write below goes through it. The name from strVarName is looked up only for the log
        ' text.
        strOutputVariable = CInt(strLogicCell_List_ArrayVariable(ChartIndex, CellIndex))
        strArrayName = strVarName(CInt(strOutputVariable))
        strLength = strLogicCell_List_Length(ChartIndex, CellIndex)
        ' The output variable receives the removed member, found index, count or failure text.
        ' When its setting is not numeric, the error is logged and the index stays 0.
        If IsNumeric(strLogicCell_List_OutputVariable(ChartIndex, CellIndex)) Then
            intOutputVariable = CInt(strLogicCell_List_OutputVariable(ChartIndex, CellIndex))
        Else
            LogRecord("Error", "ExecuteList", "Invalid Output Variable, " & strLogicCell_List_OutputVariable(ChartIndex, CellIndex) & ", Chart = " & strLogicName(ChartIndex) & ", Cell = " & strLogicCellName(ChartIndex, CellIndex))
        End If

        Dim blnValid As Boolean = True
        Dim strDetailedLoggingMessage As String
        Dim blnResult As Boolean = False

        ' The Length setting becomes intPosition, the list capacity. It is the highest slot that
        ' every operation reads or writes. A value of 0 passes the check, and then the loops below
        ' do not run.
        If IsNumeric(strLength) Then
            'check if this is numeric, if it is convert it to integer, 
            intPosition = CInt(strLength)
            If intPosition < 0 Then
                strMsg = "List failed on logic chart " & strLogicName(ChartIndex) & ", cell " & CellIndex.ToString & ", The Length was less than 0. Its value was " & intPosition
                LogRecord("Error", "ExecuteList", strMsg)
                blnValid = False
            End If
        Else
            strMsg = "List failed on logic chart " & strLogicName(ChartIndex) & ", cell " & CellIndex.ToString & ", Length was not numeric. Value was " & strLength
            LogRecord("Error", "ExecuteList", strMsg)
            blnValid = False 'in previous versions of the software this was true. As of version 2.7.0.7, it was changed to false.
        End If

        ' Each operation is a separate If on the operation name. A name matching none of them
        ' changes nothing.
        If blnValid = True Then
            If strOperation = "InsertIntoStartPosition" Then
                strDetailedLoggingMessage = "Source=" & strSource & ",DefaultValue=" & strDefaultValue_Output & ", Operation=" & strOperation & ", List Array Variable=" & strArrayName & ",Length" &
                                            strLength & ",Output variable=" & strOutputVariableName
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "List Cell", strDetailedLoggingMessage)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
                ' The member about to be pushed out of the last slot is read first and given to
                ' the output variable, because the shift overwrites that slot. On a list that is
                ' not full, this is whatever filler the last slot holds.
                strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), intPosition, ChartIndex, CellIndex)
                SetVarRunTimeValue(intOutputVariable, strOutputValue, ChartIndex, CellIndex, "")
                ' Shift from the highest slot down so each slot is read before it is overwritten.
                ' With capacity 3 and list A,B,C, inserting X puts C in the output variable and
                ' leaves X,A,B. The count goes up by one on every insert until it reaches the length.
                For i = intPosition To 2 Step -1
                    strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), (i - 1), ChartIndex, CellIndex)
                    SetArrayVarRunTimeValue(CInt(strOutputVariable), strOutputValue, i, ChartIndex, CellIndex)
                Next
                SetArrayVarRunTimeValue(CInt(strOutputVariable), strSource, 1, ChartIndex, CellIndex)
                ' The count never goes past the capacity, so inserting into a full list leaves it
                ' unchanged.
                If intVarListItemCount(CInt(strOutputVariable)) < intPosition Then intVarListItemCount(CInt(strOutputVariable)) = intVarListItemCount(CInt(strOutputVariable)) + 1
            End If

            If strOperation = "InsertIntoEndPosition" Then
                strDetailedLoggingMessage = "Source=" & strSource & ",DefaultValue=" & strDefaultValue_Output & ", Operation=" & strOperation & ", List Array Variable=" & strArrayName & ",Length" &
                                            strLength & ",Output variable=" & strOutputVariableName
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "List Cell", strDetailedLoggingMessage)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
                ' The value in the last slot goes to the output variable before the append, so on
                ' a full list the replaced member is not lost.
                strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), intPosition, ChartIndex, CellIndex)
                SetVarRunTimeValue(intOutputVariable, strOutputValue, ChartIndex, CellIndex, "")
                ' The count is raised first, so the new value lands one slot past the old last
                ' member. With a count of 2 it is written to slot 3. On a full list the count stays
                ' at the length, and the new value replaces the last member, which the output
                ' variable received.
                If intVarListItemCount(CInt(strOutputVariable)) < intPosition Then intVarListItemCount(CInt(strOutputVariable)) = intVarListItemCount(CInt(strOutputVariable)) + 1
                SetArrayVarRunTimeValue(CInt(strOutputVariable), strSource, intVarListItemCount(CInt(strOutputVariable)), ChartIndex, CellIndex)
            End If

            If strOperation = "ExtractFromStartPosition" Then
                ' An empty list writes a fixed failure text to the output variable. No slots
                ' change, and no detail is logged.
                If intVarListItemCount(CInt(strOutputVariable)) > 0 Then
                    strDetailedLoggingMessage = "Source=" & strSource & ",DefaultValue=" & strDefaultValue_Output & ", Operation=" & strOperation & ", List Array Variable=" & strArrayName & ",Length" &
                                                strLength & ",Output variable=" & strOutputVariableName
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "List Cell", strDetailedLoggingMessage)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
                    ' The first member goes to the output variable, and the rest move down one
                    ' slot. For example, with capacity 3 and list A,B,C, the output gets A, the
                    ' list becomes B,C and the default, and the count drops to 2.
                    strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), 1, ChartIndex, CellIndex)
                    SetVarRunTimeValue(intOutputVariable, strOutputValue, ChartIndex, CellIndex, "")
                    ' Ascending order is needed because each slot's old value has already moved
                    ' down before it is overwritten. The move spans the whole capacity, not just
                    ' the counted members.
                    For i = 2 To intPosition
                        strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), i, ChartIndex, CellIndex)
                        SetArrayVarRunTimeValue(CInt(strOutputVariable), strOutputValue, (i - 1), ChartIndex, CellIndex)
                    Next i
                    SetArrayVarRunTimeValue(CInt(strOutputVariable), strDefaultValue_Output, intPosition, ChartIndex, CellIndex)
                    intVarListItemCount(CInt(strOutputVariable)) = intVarListItemCount(CInt(strOutputVariable)) - 1
                Else
                    SetVarRunTimeValue(intOutputVariable, "Failed-Zero members present", ChartIndex, CellIndex, "")
                End If
            End If


            If strOperation = "ExtractFromEndPosition" Then
                If intVarListItemCount(CInt(strOutputVariable)) > 0 Then
                    strDetailedLoggingMessage = "Source=" & strSource & ",DefaultValue=" & strDefaultValue_Output & ", Operation=" & strOperation & ", List Array Variable=" & strArrayName & ",Length" &
                                                strLength & ",Output variable=" & strOutputVariableName
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "List Cell", strDetailedLoggingMessage)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
                    ' The last member sits at the slot equal to the count. For example, with count
                    ' 2 and list A,B, the output gets B, slot 2 gets the default, and the count
                    ' becomes 1.
                    strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), intVarListItemCount(CInt(strOutputVariable)), ChartIndex, CellIndex)
                    SetVarRunTimeValue(intOutputVariable, strOutputValue, ChartIndex, CellIndex, "")
                    SetArrayVarRunTimeValue(CInt(strOutputVariable), strDefaultValue_Output, intVarListItemCount(CInt(strOutputVariable)), ChartIndex, CellIndex)
                    intVarListItemCount(CInt(strOutputVariable)) = intVarListItemCount(CInt(strOutputVariable)) - 1
                Else
                    SetVarRunTimeValue(intOutputVariable, "Failed-Zero members present", ChartIndex, CellIndex, "")
                End If
            End If

            ' Only the count is reported, as text. No slots change, and no detail is logged.
            If strOperation = "GetCurrentCount" Then
                SetVarRunTimeValue(intOutputVariable, intVarListItemCount(CInt(strOutputVariable)).ToString, ChartIndex, CellIndex, "")
            End If


            If strOperation = "SearchForValue" Then
                blnOperationSuccess = False
                strDetailedLoggingMessage = "Source=" & strSource & ",DefaultValue=" & strDefaultValue_Output & ", Operation=" & strOperation & ", List Array Variable=" & strArrayName & ",Length" &
                                            strLength & ",Output variable=" & strOutputVariableName
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "List Cell", strDetailedLoggingMessage)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
                ' A linear scan over every slot up to the capacity, using exact string equality.
                ' The first match wins, so duplicates report the lowest index. Because slots past
                ' the count are scanned too, a source equal to the filler can match an empty slot.
                For i = 1 To intPosition
                    strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), i, ChartIndex, CellIndex)
                    If strOutputValue = strSource Then
                        blnOperationSuccess = True
                        intStartCharPosition = i
                        Exit For
                    End If
                Next
                ' The output is the 1-based slot number as text, or "-1" when no slot matched. For
                ' example, list A,B with source B gives "2".
                If blnOperationSuccess Then
                    strOutputValue = intStartCharPosition.ToString
                    SetVarRunTimeValue(intOutputVariable, strOutputValue, ChartIndex, CellIndex, "")
                Else
                    strOutputValue = "-1"
                    SetVarRunTimeValue(intOutputVariable, strOutputValue, ChartIndex, CellIndex, "")
                End If
            End If

            If strOperation = "ClearList" Then
                blnOperationSuccess = False
                strDetailedLoggingMessage = "Source=" & strSource & ",DefaultValue=" & strDefaultValue_Output & ", Operation=" & strOperation & ", List Array Variable=" & strArrayName & ",Length" &
                                            strLength & ",Output variable=" & strOutputVariableName
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "List:ClearList", strDetailedLoggingMessage)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
                ' Every slot up to the capacity gets the default value, and the count is reset to
                ' 0. The output variable is not touched.
                For i = 1 To intPosition
                    SetArrayVarRunTimeValue(CInt(strOutputVariable), strDefaultValue_Output, i, ChartIndex, CellIndex)
                Next i
                intVarListItemCount(CInt(strOutputVariable)) = 0
            End If

            ' The output is the 1-based index where the match was found, not the stored value.
            ' Later members move up one slot, the last slot gets the default value, and the count
            ' drops by one.
            If strOperation = "ExtractFromFoundPosition" Then
                blnOperationSuccess = False
                strDetailedLoggingMessage = "Source=" & strSource & ",DefaultValue=" & strDefaultValue_Output & ", Operation=" & strOperation & ", List Array Variable=" & strArrayName & ",Length" &
                                            strLength & ",Output variable=" & strOutputVariableName
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "List Cell", strDetailedLoggingMessage)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
                ' The same scan as the search operation, so the same first-match and filler-slot
                ' rules apply here.
                For i = 1 To intPosition
                    strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), i, ChartIndex, CellIndex)
                    If strOutputValue = strSource Then
                        blnOperationSuccess = True
                        intStartCharPosition = i
                        Exit For
                    End If
                Next

                If blnOperationSuccess Then
                    SetVarRunTimeValue(intOutputVariable, intStartCharPosition.ToString, ChartIndex, CellIndex, "")
                    ' Only the slots after the match move down, and slots before it keep their
                    ' places. For example, with capacity 4 and list A,B,C,D, finding B writes "2"
                    ' to the output and leaves A,C,D and the default, with a count of 3.
                    For i = intStartCharPosition + 1 To intPosition
                        strOutputValue = GetArrayVarRunTimeValue(CInt(strOutputVariable), i, ChartIndex, CellIndex)
                        SetArrayVarRunTimeValue(CInt(strOutputVariable), strOutputValue, i - 1, ChartIndex, CellIndex)
                    Next
                    SetArrayVarRunTimeValue(CInt(strOutputVariable), strDefaultValue_Output, intPosition, ChartIndex, CellIndex)
                    intVarListItemCount(CInt(strOutputVariable)) = intVarListItemCount(CInt(strOutputVariable)) - 1
                Else
                    strOutputValue = "-1"
                    SetVarRunTimeValue(intOutputVariable, strOutputValue, ChartIndex, CellIndex, "")
                End If
            End If
        End If

        ' Builds one multi-line text from the resolved inputs and the last value read or written.
        ' It uses the same "name-value" line format as the substring cell's detail message.
        strDetailedLoggingMessage = "Source-" & strSource & vbNewLine &
                                    "DefaultValue-" & strDefaultValue_Output & vbNewLine &
                                    "Operation-" & strOperation & vbNewLine &
                                    "List Array Variable-" & strArrayName & vbNewLine &
                                    "Length-" & strLength & vbNewLine &
                                    "Output Variable-" & strOutputVariableName & vbNewLine &
                                    "Output Value-" & strOutputValue
    End Sub

    ''' <summary>
    ''' A split cell does no work on data. It switches on the cell ten places further on and logs an
    ''' empty detail entry for the chart and cell.
    ''' </summary>
    Public Sub ExecuteSplit(ByVal ChartIndex As Integer, ByVal CellIndex As Integer)
        EnableBelowCell(CellIndex)
        Dim strDetailedLoggingMessage As String = ""
        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "Split", strDetailedLoggingMessage)
        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetailedLoggingMessage
    End Sub

    ''' <summary>
    ''' Cell indexes stop at 30, so only indexes below 30 can switch on their neighbour. For
    ''' example, 29 enables 30, and 30 enables nothing.
    ''' </summary>
    Public Sub EnableNextCell(ByVal currentCellIndex As Integer)
        If currentCellIndex < 30 Then
            intLogicCellEnabled(currentCellIndex + 1) = True 'cell number for the cell next to the current cell (currentCellIndex + 1), want to set intLogicCellEnabled for that
        End If
    End Sub

    ''' <summary>
    ''' The +10 step reaches the cell below, and the guard keeps the target at 30 or less. For
    ''' example, 20 enables 30, while 21 enables nothing.
    ''' </summary>
    Public Sub EnableBelowCell(ByVal currentCellIndex As Integer)
        If currentCellIndex + 10 < 31 Then
            intLogicCellEnabled(currentCellIndex + 10) = True 'cell number for the cell below (currentCellIndex + 10, want to set intLogicCellEnabled for that
        End If
    End Sub

End Module
