' Runs the two kinds of logic-chart cell that compute a value: an If/Then test that can write a
' result, and a Math step that transforms values into a variable. Both look up the cell's settings
' in module-level arrays keyed by chart and cell index. Each operand comes from a constant, the
' device value passed in, or a runtime variable, read through GetVarRunTimeValue. Results go back
' through SetVarRunTimeValue or SetArrayVarRunTimeValue. Each call then stores a detail text in
' debugLogicChartTracking_DetailedLoggingData and passes it to LogLogicDetail. ExecuteIfThen also
' leaves its verdict in the shared strLogicCell_IfThen_Passed flag.
Partial Module modLogicFunctions

    ''' <summary>
    ''' Works out the source and compare-to strings, then tests them with the cell's compare
    ''' operator. The verdict goes into the module-level flag strLogicCell_IfThen_Passed, which ends
    ''' this method and can be read by other code. Only a matching operator branch writes the flag,
    ''' so for any other operator it keeps the value from the previous call. When it is True, a
    ''' result operator combines the result source with the output variable's current value and
    ''' writes the outcome back.
    ''' </summary>
    Public Sub ExecuteIfThen(DeviceValue As String, ChartIndex As Integer, CellIndex As Integer)

        Dim theData, theData2 As String
        Dim intValue, intValue2 As Integer
        Dim S1, S3, S5 As Double
        Dim strValue As String
        Dim strResultValue As String = ""
        theData = ""
        Dim SourceString, compareString As String
        Dim SourceInt, CompareToInt As Double
        Dim strResultType As String
        Dim Result1, resultstring, resultstring2 As String
        Dim Result1Number, Result2Number As Double

        ' A source type other than the three listed leaves theData empty. The Variable case
        ' converts the stored setting with CInt outside any Try, so a non-numeric variable
        ' reference throws out of this method.
        If strLogicCell_IfThen_Source_Type(ChartIndex, CellIndex) = "Constant" Then theData = strLogicCell_IfThen_Source(ChartIndex, CellIndex)
        If strLogicCell_IfThen_Source_Type(ChartIndex, CellIndex) = "Device" Then theData = DeviceValue
        If strLogicCell_IfThen_Source_Type(ChartIndex, CellIndex) = "Variable" Then theData = GetVarRunTimeValue(CInt(strLogicCell_IfThen_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        ' SourceString keeps the untouched source for the detail log, because theData is
        ' overwritten with the result source when the test passes.
        theData2 = theData
        SourceString = theData

        ' The compare-to value is resolved the same way as the source; with an unknown type it
        ' stays the empty string set at its declaration.
        If strLogicCell_IfThen_CompareTo_Type(ChartIndex, CellIndex) = "Constant" Then strResultValue = strLogicCell_IfThen_CompareTo(ChartIndex, CellIndex)
        If strLogicCell_IfThen_CompareTo_Type(ChartIndex, CellIndex) = "Device" Then strResultValue = DeviceValue
        If strLogicCell_IfThen_CompareTo_Type(ChartIndex, CellIndex) = "Variable" Then strResultValue = GetVarRunTimeValue(CInt(strLogicCell_IfThen_CompareTo(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        ' "=" and "<>" compare the values as text, so "5" and "5.0" are not equal here, although
        ' ">" and "<" treat them as the same number.
        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = "=" Then
            If theData = strResultValue Then
                strLogicCell_IfThen_Passed = True
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        ' Both sides must be numeric for a numeric test; if either is not, the result is False for
        ' ">" and also for "<", never an error.
        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = ">" Then
            If IsNumeric(theData) And IsNumeric(strResultValue) Then
                SourceInt = CDbl(theData)
                CompareToInt = CDbl(strResultValue)
                If SourceInt > CompareToInt Then
                    strLogicCell_IfThen_Passed = True
                Else
                    strLogicCell_IfThen_Passed = False
                End If
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = "<" Then
            If IsNumeric(theData) And IsNumeric(strResultValue) Then
                SourceInt = CDbl(theData)
                CompareToInt = CDbl(strResultValue)
                If SourceInt < CompareToInt Then
                    strLogicCell_IfThen_Passed = True
                Else
                    strLogicCell_IfThen_Passed = False
                End If
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        ' "<>" is the exact inverse of the "=" branch above, again a text comparison.
        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = "<>" Then
            If theData <> strResultValue Then
                strLogicCell_IfThen_Passed = True
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        ' InStr gives the 1-based position of the compare-to text inside the source, or 0 when it
        ' is absent, so any positive value means a match.
        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = "Contains" Then
            S1 = InStr(theData, strResultValue)
            If S1 > 0 Then
                strLogicCell_IfThen_Passed = True
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = "DoesNotContain" Then
            S1 = InStr(theData, strResultValue)
            If S1 = 0 Then
                strLogicCell_IfThen_Passed = True
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = "LogicalOr2Tags" Then
            ' A value that is not numeric, such as an empty tag, counts as 0. Only a value equal
            ' to 1 counts as true, and "2" is false.
            intValue = If(IsNumeric(theData), CInt(theData), 0)
            ' CInt rounds before the test, so a tag of "0.6" becomes 1 and counts as true, while
            ' "1.5" becomes 2 and counts as false.
            intValue2 = If(IsNumeric(strResultValue), CInt(strResultValue), 0)
            If intValue = 1 Or intValue2 = 1 Then
                strLogicCell_IfThen_Passed = True
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        ' Same conversion as LogicalOr2Tags, but both tags must equal 1; for example "1" and ""
        ' gives 1 and 0, so the test fails.
        If strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) = "LogicalAnd2Tags" Then
            intValue = If(IsNumeric(theData), CInt(theData), 0)
            intValue2 = If(IsNumeric(strResultValue), CInt(strResultValue), 0)
            If intValue = 1 And intValue2 = 1 Then
                strLogicCell_IfThen_Passed = True
            Else
                strLogicCell_IfThen_Passed = False
            End If
        End If

        ' Nothing is written when the test fails; only the detail log below still runs.
        If strLogicCell_IfThen_Passed = True Then
            'set theresult value
            If strLogicCell_IfThen_ResultSource_Type(ChartIndex, CellIndex) = "Constant" Then theData = strLogicCell_IfThen_ResultSource(ChartIndex, CellIndex)
            If strLogicCell_IfThen_ResultSource_Type(ChartIndex, CellIndex) = "Device" Then theData = DeviceValue
            If strLogicCell_IfThen_ResultSource_Type(ChartIndex, CellIndex) = "Variable" Then theData = GetVarRunTimeValue(CInt(strLogicCell_IfThen_ResultSource(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
            theData2 = theData
            resultstring2 = theData
            ' Assigning 0 to the String gives "0", so when the output variable reference is "-1"
            ' the numeric base is 0, not the -1 fallback below.
            Result1 = 0
            If strLogicCell_IfThen_ResultOutputVariable(ChartIndex, CellIndex) <> "-1" Then
                Result1 = GetVarRunTimeValue(CInt(strLogicCell_IfThen_ResultOutputVariable(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
            Else
                LogRecord("error", "ExecuteIfThen", "Bad variable reference chart " & Str(ChartIndex) & "Cell = " & Str(CellIndex))
            End If
            ' A value that is not numeric gives -1, so adding 3 to it stores 2.
            If IsNumeric(Result1) Then
                Result1Number = CDbl(Result1)
            Else
                Result1Number = -1
            End If
            Dim strResultVarType As String
            ' A CDbl on a non-numeric result source throws inside any of the numeric operators;
            ' the Catch logs it and no value is written.
            Try
                If strLogicCell_IfThen_ResultOperator(ChartIndex, CellIndex) = "SetToValue" Then 'text
                    resultstring = theData
                    strResultVarType = "String"

                End If
                ' The result source is added to the output variable's current value; for example a
                ' variable holding 10 and a constant "3" stores "13".
                If strLogicCell_IfThen_ResultOperator(ChartIndex, CellIndex) = "AddAsNumbers" Then
                    S1 = CDbl(theData) + Result1Number
                    strResultVarType = "Number"
                End If


                ' Order is variable minus result source: a variable of 10 and a source of 3 stores
                ' "7". Multiply and divide below also take the variable as the left operand.
                If strLogicCell_IfThen_ResultOperator(ChartIndex, CellIndex) = "SubtractAsNumber" Then
                    S1 = Result1Number - CDbl(theData)
                    strResultVarType = "Number"
                End If
                If strLogicCell_IfThen_ResultOperator(ChartIndex, CellIndex) = "MutiplyAsNumber" Then
                    S1 = Result1Number * CDbl(theData)
                    strResultVarType = "Number"
                End If

                ' A zero divisor leaves strResultVarType unset, so nothing is written and the
                ' detail's result value stays empty.
                If strLogicCell_IfThen_ResultOperator(ChartIndex, CellIndex) = "DevideAsNumber" Then
                    If CDbl(theData) <> 0 Then
                        S1 = Result1Number / CDbl(theData)
                        strResultVarType = "Number"
                    Else
                        'do nothing so as not to divide by zero error
                    End If
                End If
                ' Both operands are strings, so + concatenates: a variable "AB" and a source "C"
                ' give "ABC"; the variant below gives "CAB".
                If strLogicCell_IfThen_ResultOperator(ChartIndex, CellIndex) = "AddStringToEnd" Then
                    resultstring = Result1 + theData
                    strResultVarType = "String"
                End If
                If strLogicCell_IfThen_ResultOperator(ChartIndex, CellIndex) = "AddStringToBegining" Then
                    resultstring = theData + Result1
                    strResultVarType = "String"
                End If
                ' strResultVarType is set only by a recognised result operator; any other operator
                ' name writes nothing.
                If strResultVarType = "String" Then
                    SetVarRunTimeValue(strLogicCell_IfThen_ResultOutputVariable(ChartIndex, CellIndex), resultstring, ChartIndex, CellIndex, "")
                End If
                If strResultVarType = "Number" Then
                    ' CStr puts no leading space before the number, so 5 is stored as "5", as
                    ' ExecuteMath stores it.
                    SetVarRunTimeValue(strLogicCell_IfThen_ResultOutputVariable(ChartIndex, CellIndex), CStr(S1), ChartIndex, CellIndex, "")
                    resultstring = CStr(S1)
                End If

            Catch
                LogRecord("Error", "modLogicFunctions", "Error in math-executeifThen")
            Finally

            End Try
        End If
        Dim strDetail As String
        ' SourceString shows the value before any result was applied. The Boolean flag prints as
        ' True or False, and an unset resultstring adds nothing.
        strDetail = "Source-" & SourceString & vbCrLf & "ComparedToValue =" & strResultValue & vbCrLf & "Operator " & strLogicCell_IfThen_Compare_Operator(ChartIndex, CellIndex) & vbCrLf & "Result=" & strLogicCell_IfThen_Passed & vbCrLf & "Result Value=" & resultstring
        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetail

        ' The same detail text goes to both the per-cell debug array and LogLogicDetail, tagged as
        ' an IfThen cell.
        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "IfThen", strDetail)
    End Sub

    ''' <summary>
    ''' Resolves a first source (which may be an array slot), an optional second source and the
    ''' current value of the target variable. It then applies the cell's math or string operator and
    ''' writes the result to the target variable or array. Conversion errors in the operator section
    ''' are caught and logged, but index conversions before the Try are not.
    ''' </summary>
    Public Sub ExecuteMath(DeviceValue As String, ChartIndex As Integer, CellIndex As Integer)
        Dim theData As String
        Dim theData2 As String
        Dim intValue As Double
        ' The second operand defaults to "1" when its type is not set, so AddAsNumbers with a
        ' source of 4 and no second source stores "5".
        theData2 = "1"
        theData = ""
        Dim intValue2 As Double
        Dim result As String
        Dim result1 As String
        Dim ColonPos1, ColonPos2, tempLength, tempCount As Integer, result1int As Double
        Dim result2 As String
        Dim resultnumber As Double
        Dim strResultType As String = ""
        Dim myStr As String
        result2 = ""
        Dim tempstring1 As String
        Dim tempstring2 As String
        Dim tempCount2 As Integer
        Dim tempChar As Char
        Dim arrayIndex As Integer
        Dim searchstring As String
        Dim replacestring As String

        ' Source resolution mirrors ExecuteIfThen, with an extra ArrayVariable case that first
        ' needs an index.
        If strLogicCell_Math_Source_Type(ChartIndex, CellIndex) = "Constant" Then theData = strLogicCell_Math_Source(ChartIndex, CellIndex)
        If strLogicCell_Math_Source_Type(ChartIndex, CellIndex) = "Device" Then theData = DeviceValue
        If strLogicCell_Math_Source_Type(ChartIndex, CellIndex) = "Variable" Then theData = GetVarRunTimeValue(CInt(strLogicCell_Math_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        If strLogicCell_Math_Source_Type(ChartIndex, CellIndex) = "ArrayVariable" Then
            If strLogicCell_Math_Source_ArrayIndex_Type(ChartIndex, CellIndex) = "Constant" Then
                If IsNumeric(strLogicCell_Math_Source_ArrayIndex(ChartIndex, CellIndex)) Then
                    ' Only numeric index text is accepted; otherwise arrayIndex stays 0. The
                    ' implicit conversion rounds, so "2.5" becomes 2.
                    arrayIndex = strLogicCell_Math_Source_ArrayIndex(ChartIndex, CellIndex)
                End If
            End If
            If strLogicCell_Math_Source_ArrayIndex_Type(ChartIndex, CellIndex) = "Variable" Then
                myStr = GetVarRunTimeValue(CInt(strLogicCell_Math_Source_ArrayIndex(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
                If IsNumeric(myStr) Then
                    arrayIndex = myStr
                End If
            End If


            ' The array reference itself is converted with CInt outside the Try, so a non-numeric
            ' array reference throws from here.
            theData = GetArrayVarRunTimeValue(CInt(strLogicCell_Math_Source(ChartIndex, CellIndex)), arrayIndex, ChartIndex, CellIndex)
        End If
        If strLogicCell_Math_Source2_Type(ChartIndex, CellIndex) = "Constant" Then theData2 = strLogicCell_Math_Source2(ChartIndex, CellIndex)
        If strLogicCell_Math_Source2_Type(ChartIndex, CellIndex) = "Device" Then theData2 = DeviceValue
        If strLogicCell_Math_Source2_Type(ChartIndex, CellIndex) = "Variable" Then theData2 = GetVarRunTimeValue(CInt(strLogicCell_Math_Source2(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        ' result1 is the target variable's current value, used only by the append, prepend,
        ' increment and decrement operators.
        If strLogicCell_Math_Variable(ChartIndex, CellIndex) <> "-1" Then
            result1 = GetVarRunTimeValue(CInt(strLogicCell_Math_Variable(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        Else
            LogRecord("error", "ExecuteMath", "Bad variable reference chart " & Str(ChartIndex) & "Cell = " & Str(CellIndex))
        End If
        ' A value that is not numeric gives -1, so an increment from it stores 0.
        If IsNumeric(result1) Then
            result1int = CDbl(result1)
        Else
            result1int = -1
        End If
        ' The target index is read only after the source array value has been fetched with the
        ' source index, so arrayIndex can be reused only in this order. These conversions sit
        ' outside the Try, so a non-numeric constant index throws out of ExecuteMath. A variable
        ' index that is not numeric, such as an empty one, gives 0, which names no slot: nothing
        ' is written, the error is logged and the chart goes on.
        If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "SetArrayVariableToValue" Then
            If strLogicCell_Math_Variable_ArrayIndex_Type(ChartIndex, CellIndex) = "Constant" Then
                arrayIndex = strLogicCell_Math_Variable_ArrayIndex(ChartIndex, CellIndex)
            End If
            If strLogicCell_Math_Variable_ArrayIndex_Type(ChartIndex, CellIndex) = "Variable" Then
                tempCount = strLogicCell_Math_Variable_ArrayIndex(ChartIndex, CellIndex)
                myStr = GetVarRunTimeValue(tempCount, ChartIndex, CellIndex, "")
                arrayIndex = If(IsNumeric(myStr), CInt(myStr), 0)
            End If
        End If

        ' Only the first source passes through the control-character replacement; the second
        ' source and the target's value are used as read. The replaced text is also what the
        ' detail log shows.
        If strLogicControlCharsEnabled(ChartIndex) = "True" Then
            theData = ControlCharsSearchAndReplace(theData, strLogicControlCharsPrefix(ChartIndex), strLogicControlCharsSuffix(ChartIndex))
        End If

        ' Any conversion failure from here on skips the write and the normal detail log; the Catch
        ' logs the values gathered so far.
        Try
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "AddAsNumbers" Then
                intValue = CDbl(theData)
                intValue2 = CDbl(theData2)
                resultnumber = intValue + intValue2
                strResultType = "Number"
            End If

            ' Len counts characters, so a source of "hello" stores "5".
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "StringLength" Then
                resultnumber = Len(theData)
                strResultType = "Number"
            End If

            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "AddStringToEnd" Then
                result2 = result1 & theData
                strResultType = "String"
            End If
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "Add2StringsToEnd" Then
                result2 = result1 & theData & theData2
                strResultType = "String"
            End If
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "AddStringToBegining" Then
                result2 = theData & result1
                strResultType = "String"
            End If
            ' The second source is subtracted from the first; the target variable's current value
            ' plays no part, so 9 and 4 store "5".
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "SubtractFromVariableAsNumber" Then
                intValue = CDbl(theData)
                intValue2 = CDbl(theData2)
                resultnumber = intValue - intValue2
                strResultType = "Number"
            End If
            ' Both set operators store the source text unchanged. The array form differs only in
            ' where the final write goes.
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "SetVariableToValue" Then  'text
                result2 = theData
                strResultType = "String"
            End If
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "SetArrayVariableToValue" Then  'text
                result2 = theData
                strResultType = "String"
            End If


            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "MutiplyAsNumber" Then
                intValue = CDbl(theData)
                intValue2 = CDbl(theData2)
                resultnumber = intValue * intValue2
                strResultType = "Number"
            End If
            ' A zero second operand leaves strResultType empty, so nothing is written and the
            ' logged result stays empty.
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "DevideAsNumber" Then
                intValue = CDbl(theData)
                intValue2 = CDbl(theData2)
                If intValue2 <> 0 Then
                    resultnumber = intValue / intValue2
                    strResultType = "Number"
                Else
                    'do nothing so as not to divide by zero error
                End If
            End If
            ' Increment and decrement work on the target's own value: "7" stores "8", and a
            ' non-numeric value (treated as -1) stores "0" or "-2".
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "IncrementAsNumber" Then
                resultnumber = result1int + 1
                strResultType = "Number"
            End If
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "DecrementAsNumber" Then
                resultnumber = result1int - 1
                strResultType = "Number"
            End If
            Dim myStartIndex, myLength As Integer
            ' Produces one character for values under 256 and two characters, low byte first,
            ' above that. For example, 300 gives Chr(44) followed by Chr(1).
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "ConvertDecimalToASCII" Then
                intValue = CDbl(theData)
                Dim arg1 As Integer
                Dim arg2 As Integer
                ' Mod keeps the low byte and \ the high byte: for 300 these are 44 and 1.
                arg1 = intValue Mod 256
                arg2 = intValue \ 256
                Dim string1, string2 As String
                string1 = Chr(arg1)
                string2 = Chr(arg2)
                If intValue < 256 Then
                    result2 = string1
                Else
                    result2 = string1 & string2

                End If
                strResultType = "String"
            End If
            ' Only the first character is converted, and an empty source makes Asc throw, which
            ' the Catch logs.
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "ConvertASCIIToDecimal" Then
                theData = Mid(theData, 1, 1)
                resultnumber = Asc(theData)
                strResultType = "Number"
            End If
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "ConvertToLowerCase" Then
                result2 = theData.ToLower()
                strResultType = "String"
            End If
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "ConvertToUpperCase" Then
                result2 = theData.ToUpper()
                strResultType = "String"
            End If
            ' This rounds rather than truncates, with halves away from zero: "2.345" stores "2.35"
            ' and "-2.345" stores "-2.35". Convert.ToDecimal reads the text with the current
            ' culture.
            If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "TruncateTo2DecimalPlaces" Then
                Dim RoundedDecimal As Decimal
                RoundedDecimal = Convert.ToDecimal(theData)
                RoundedDecimal = Math.Round(RoundedDecimal, 2, MidpointRounding.AwayFromZero)
                result2 = RoundedDecimal.ToString
                strResultType = "String"
            End If

            If strResultType = "Number" Then
                ' Implicit Double-to-String conversion, so 5 is stored as "5" with no leading
                ' space, as in ExecuteIfThen.
                result2 = resultnumber
            End If
            ' ClearArrayVariable sets no result type, so it is admitted by name; every other
            ' operator writes only if it produced a result.
            If strResultType <> "" Or strLogicCell_Math_Operator(ChartIndex, CellIndex) = "ClearArrayVariable" Then
                ' Scalar operators write to the target variable; the two array operators are
                ' handled in the Else branch.
                If strLogicCell_Math_Operator(ChartIndex, CellIndex) <> "SetArrayVariableToValue" And strLogicCell_Math_Operator(ChartIndex, CellIndex) <> "ClearArrayVariable" Then
                    SetVarRunTimeValue(strLogicCell_Math_Variable(ChartIndex, CellIndex), result2, ChartIndex, CellIndex, "")
                    strResultType = ""
                Else
                    If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "SetArrayVariableToValue" Then
                        SetArrayVarRunTimeValue(strLogicCell_Math_Variable(ChartIndex, CellIndex), result2, arrayIndex, ChartIndex, CellIndex)
                        strResultType = ""
                    End If
                    If strLogicCell_Math_Operator(ChartIndex, CellIndex) = "ClearArrayVariable" Then
                        ' Both values start at 0. Either setting being non-numeric sets the start
                        ' to -1, which skips the loop entirely.
                        myStartIndex = 0
                        myLength = 0
                        If IsNumeric(strLogicCell_Math_ClearStartIndex(ChartIndex, CellIndex)) Then
                            ' The start index is 1-based in the cell settings and is kept one lower
                            ' here. A non-numeric start or length sets -1, which skips clearing.
                            myStartIndex = CInt(strLogicCell_Math_ClearStartIndex(ChartIndex, CellIndex)) - 1
                        Else
                            myStartIndex = -1
                        End If
                        If IsNumeric(strLogicCell_Math_ClearLength(ChartIndex, CellIndex)) Then
                            ' A zero length makes the loop run from start+1 to start, so no slot
                            ' is touched.
                            myLength = strLogicCell_Math_ClearLength(ChartIndex, CellIndex)
                        Else
                            myStartIndex = -1
                        End If
                        If myStartIndex > -1 Then
                            ' The slots from the start for the length: start 3 and length 4 clear
                            ' slots 3 through 6, as the configurator checks them.
                            For k As Integer = myStartIndex + 1 To myStartIndex + myLength
                                ' Each cleared slot receives the first source value (after
                                ' control-character replacement), not a fixed empty value.
                                SetArrayVarRunTimeValue(strLogicCell_Math_Variable(ChartIndex, CellIndex), theData, k, ChartIndex, CellIndex)
                                strResultType = ""
                            Next
                        End If

                    End If

                End If
            End If
            ' This detail is built only when no exception occurred, and it shows the first source
            ' after control-character replacement.
            myStr = "Source1-" & theData & vbCrLf & "Source2-" & theData2 & vbCrLf & "Operator-" & strLogicCell_Math_Operator(ChartIndex, CellIndex) & vbCrLf & "Result-" & result2
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = myStr
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "Math", myStr)
        Catch
            ' The error text uses the same fields as the detail log, comma-separated on one line.
            ' result2 holds whatever it had reached when the exception occurred.
            myStr = "Source1-" & theData & ", Source2-" & theData2 & ", Operator-" & strLogicCell_Math_Operator(ChartIndex, CellIndex) & ", Result-" & result2
            LogRecord("Error", "modLogicFunctions", "error in math executeMath - Chart " & strLogicName(ChartIndex) & " Cell " & CellIndex.ToString & " - " & myStr)
        Finally

        End Try
    End Sub

End Module
