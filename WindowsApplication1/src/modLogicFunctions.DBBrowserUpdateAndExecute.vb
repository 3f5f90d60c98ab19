Partial Module modLogicFunctions
#Region "DBBrowser"
    ''' <summary>
    ''' Builds one SQL UPDATE from this cell's child rows and runs it on the cell's database, once
    ''' for a plain cell or once per array index when arrays are used. Each child row adds a SET
    ''' assignment when it names a variable, a WHERE fragment when it has a condition, or both.
    ''' Nothing assigns the function result, so callers receive 0.
    ''' </summary>
    Public Function DBBrowser_Update(ChartIndex As Integer, CellIndex As Integer) As Integer
        '**************************************************************************************
        Dim TempDBName As String
        Dim TempJ As Integer
        Dim TempI As Integer
        Dim Temp_ColumnValue As String
        Dim TempVarName As String
        Dim TempVarConditionType As String
        Dim TempVarColumn As String
        Dim TempVarColumnType As String
        Dim TempVarOperator As String
        Dim TempVarValue As String
        ' Holds a variable's runtime value while the rows are read, then is reused for the
        ' finished statement text.
        Dim tstring As String
        ' Collects the SET list as " column =value," pieces.
        Dim tstring2 As String
        ' Collects the WHERE text as " operator column condition" pieces, in child order.
        Dim temp_Where_Partial As String
        Dim tlen1 As Integer
        Dim temp_ChildIndex As Integer
        ' Both bounds are set only when their type text is exactly "Constant" or "Variable", and
        ' stay 0 otherwise.
        Dim ArrayStart As Integer
        Dim ArrayEnd As Integer
        Dim ArrayLength As Integer
        Dim Temp_Varname As String
        Dim ConvArrayLength As String
        Dim intTempVarIndex As Integer
        Dim intArrayLengthVarIndex As Integer
        '***************************************************************************
        TempDBName = DBBrowser_Rtn_SchemaName(intLogicCell_DBBrowser_DatabaseIndex(ChartIndex, CellIndex), strLogicCell_DBBrowser_Table(ChartIndex, CellIndex))

        ' Holds the database index as text; each use converts it back with CInt to pick the
        ' command object and the NativeSQL/ODBC type.
        ConvArrayLength = CStr(intLogicCell_DBBrowser_DatabaseIndex(ChartIndex, CellIndex))

        ' Selects this cell's row in the strLogicCell_DBBrowserChild_* tables, and TempJ then
        ' walks columns 1 to ChildCount of that row.
        temp_ChildIndex = CInt(strLogicCell_DBBrowser_ChildIndex(ChartIndex, CellIndex))

        '**************************************
        'Update statement without tag indexing.
        '***************************************
        If CBool(strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, CellIndex)) = False Then
            ' Both accumulators start empty, so a cell with no usable child rows yields "Set "
            ' with nothing after it.
            temp_Where_Partial = ""
            tstring2 = ""
            ' The three tests below depend on which of Variable and Condition are empty, so at
            ' most one of them matches per row. A row with an empty Column, or with both Variable
            ' and Condition empty, adds nothing.
            For TempJ = 1 To CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                '**** Variable Name/No Column/No Operator ****
                If strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ) = "" _
        And strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ) <> "" _
        And strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ) <> "" Then
                    ' Condition-only row: it adds to the WHERE text only. For example, operator
                    ' "And", column "Qty" and condition "> %Limit%" with Limit = 5 add " And Qty >
                    ' 5".
                    TempVarName = strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ)
                    TempVarConditionType = strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ)
                    TempVarColumn = strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ)
                    TempVarColumnType = strLogicCell_DBBrowserChild_ColumnType(temp_ChildIndex, TempJ)
                    TempVarOperator = strLogicCell_DBBrowserChild_Operator(temp_ChildIndex, TempJ)
                    ' "False" and 0 make the %name% placeholder resolve to the plain variable
                    ' name, with no index suffix.
                    TempVarValue = DBBRowser_Where_VariableDataConversion(TempVarConditionType, TempVarColumnType, "False", 0, ChartIndex, CellIndex)
                    temp_Where_Partial = temp_Where_Partial & " " & TempVarOperator & " " & TempVarColumn & " " & TempVarValue
                End If
                '**** No Variable Name/Column/Variable Condition Type ****
                If strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ) <> "" _
        And strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ) <> "" _
        And strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ) = "" Then
                    ' Variable holds a variable index as text, which CInt turns into the index
                    ' passed to GetVarRunTimeValue.
                    TempVarName = strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ)
                    tstring = GetVarRunTimeValue(CInt(TempVarName), ChartIndex, CellIndex, "")
                    TempVarConditionType = strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ)
                    TempVarColumn = strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ)
                    TempVarColumnType = strLogicCell_DBBrowserChild_ColumnType(temp_ChildIndex, TempJ)
                    TempVarOperator = strLogicCell_DBBrowserChild_Operator(temp_ChildIndex, TempJ)
                    TempVarValue = DBBRowser_Where_VariableDataConversion(TempVarConditionType, TempVarColumnType, "False", 0, ChartIndex, CellIndex)
                    ' String values are quoted with apostrophes doubled, so O'Brien becomes
                    ' 'O''Brien'. Each piece ends with a comma that is trimmed after the loop.
                    If TempVarColumnType = "String" Then _
                        tstring2 = tstring2 & " " & TempVarColumn & " =" & "'" & Replace(tstring, "'", "''") & "'" & ","

                    ' A value that parses as a finite number goes in bare, and anything else comes
                    ' back quoted from DBBrowser_NumericLiteral. Column types other than "String"
                    ' and "Numeric" add no assignment.
                    If TempVarColumnType = "Numeric" Then _
                        tstring2 = tstring2 & " " & TempVarColumn & " =" & DBBrowser_NumericLiteral(tstring) & ","
                End If
                '**** Variable Name/Column/Variable Condition Type ****
                If strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ) <> "" _
        And strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ) <> "" _
        And strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ) <> "" Then
                    ' Row with both a variable and a condition: it adds the assignment and the
                    ' WHERE fragment, using the same steps as the two cases above.
                    TempVarName = strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ)
                    tstring = GetVarRunTimeValue(CInt(TempVarName), ChartIndex, CellIndex, "")
                    TempVarConditionType = strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ)
                    TempVarColumn = strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ)
                    TempVarColumnType = strLogicCell_DBBrowserChild_ColumnType(temp_ChildIndex, TempJ)
                    TempVarOperator = strLogicCell_DBBrowserChild_Operator(temp_ChildIndex, TempJ)
                    TempVarValue = DBBRowser_Where_VariableDataConversion(TempVarConditionType, TempVarColumnType, "False", 0, ChartIndex, CellIndex)
                    If TempVarColumnType = "String" Then _
                        tstring2 = tstring2 & " " & TempVarColumn & " =" & "'" & Replace(tstring, "'", "''") & "'" & ","

                    If TempVarColumnType = "Numeric" Then _
                        tstring2 = tstring2 & " " & TempVarColumn & " =" & DBBrowser_NumericLiteral(tstring) & ","
                    temp_Where_Partial = temp_Where_Partial & " " & TempVarOperator & " " & TempVarColumn & " " & TempVarValue
                End If
            Next
            ' Removes one trailing comma, e.g. " A ='x', B =5," becomes " A ='x', B =5". Only the
            ' last character is checked.
            tlen1 = Len(tstring2)
            If tlen1 > 1 Then
                If Mid(tstring2, tlen1, 1) = "," Then
                    tstring2 = Mid(tstring2, 1, tlen1 - 1)
                End If
            End If
            ' With no condition fragments the statement has no WHERE clause and applies to every
            ' row of the table. Otherwise the first fragment's operator follows "Where" directly,
            ' e.g. "Update dbo.Tags Set  A ='x' Where  And Qty > 5" for schema dbo and table Tags.
            tlen1 = Len(temp_Where_Partial)
            If tlen1 = 0 Then
                tstring = "Update " & TempDBName & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " Set " & tstring2
            Else
                tstring = "Update " & TempDBName & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " Set " & tstring2 & " Where " & temp_Where_Partial
            End If
            Temp_ColumnValue = tstring
            ' The tracking data is first set to "Failed" plus the statement. The matching
            ' NativeSQL or ODBC branch below replaces it, so the "Failed" text remains when the
            ' type is neither.
            LogRecord("Trace", "modLogiclFunctions-DBBrowser Update", Temp_ColumnValue)
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Update", "Succeeded-" & Temp_ColumnValue)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Temp_ColumnValue

            ' NativeSQL uses myDBBrowserCommand and ODBC uses myDBBrowserODBCCommand. Both are
            ' indexed by the database index, and their CommandText is replaced on every call.
            If strDBBrowseDatabase_NativeOrODBCType(CInt(ConvArrayLength)) = "NativeSQL" Then
                myDBBrowserCommand(CInt(ConvArrayLength)).CommandText = tstring
                myDBBrowserCommand(CInt(ConvArrayLength)).CommandType = CommandType.Text
                Temp_ColumnValue = tstring
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Update", Temp_ColumnValue)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Temp_ColumnValue
                ' An exception from ExecuteNonQuery is logged and stored in the tracking data, and
                ' the function then returns normally, so the result does not show whether the
                ' update ran.
                Try
                    myDBBrowserCommand(CInt(ConvArrayLength)).ExecuteNonQuery()
                Catch ex As Exception
                    LogRecord("Error", "modLogicFunctions-Logic Execute DBBrowser Update Error", ex.ToString)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Temp_ColumnValue & vbCrLf & "Exception-" & ex.ToString

                End Try
            End If
            If strDBBrowseDatabase_NativeOrODBCType(CInt(ConvArrayLength)) = "ODBC" Then
                myDBBrowserODBCCommand(CInt(ConvArrayLength)).CommandText = tstring
                myDBBrowserODBCCommand(CInt(ConvArrayLength)).CommandType = CommandType.Text
                Temp_ColumnValue = tstring
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Update", Temp_ColumnValue)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Temp_ColumnValue
                Try
                    myDBBrowserODBCCommand(CInt(ConvArrayLength)).ExecuteNonQuery()
                Catch ex As Exception
                    LogRecord("Error", "modLogicFunctions-Logic Execute DBBrowser Update Error", ex.ToString)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Temp_ColumnValue & vbCrLf & "Exception-" & ex.ToString
                    Exit Try
                End Try
            End If
        End If
        '*******************************************
        'Update statement with tag indexing.
        'Outer For Loop loops through the array.
        '*******************************************
        If CBool(strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, CellIndex)) Then
            ' Array mode: the start index and the length each come either from a constant or from
            ' a variable's runtime value.
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, CellIndex) = "Constant" Then
                ArrayStart = CInt(strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, CellIndex))
            End If
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, CellIndex) = "Variable" Then
                ' The variable is looked up by name. CInt throws on text that is not numeric, and
                ' no handler in this function catches it.
                intTempVarIndex = CheckVariableIndex(strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, CellIndex))
                ArrayStart = CInt(GetVarRunTimeValue(intTempVarIndex, ChartIndex, CellIndex, ""))
            End If

            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then
                ArrayLength = CInt(strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, CellIndex))
            End If
            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
                intArrayLengthVarIndex = CheckVariableIndex(strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, CellIndex))
                ArrayLength = CInt(GetVarRunTimeValue(intArrayLengthVarIndex, ChartIndex, CellIndex, ""))
            End If

            ' For example, start 3 and length 4 give end 6, so the loop runs for 3, 4, 5 and 6. A
            ' length of 0 or less runs no statement.
            ArrayEnd = ArrayStart + ArrayLength - 1
            For TempI = ArrayStart To ArrayEnd
                ' The array index as text, appended to variable names below.
                Temp_Varname = CStr(TempI)

                ' The accumulators are reset on every pass, so each index builds and runs its own
                ' statement.
                temp_Where_Partial = ""
                tstring2 = ""
                For TempJ = 1 To CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                    '**** Variable Name/No Column/No Operator ****
                    If strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ) = "" _
            And strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ) <> "" _
            And strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ) <> "" Then
                        TempVarName = strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ)
                        TempVarConditionType = strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ)
                        TempVarColumn = strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ)
                        TempVarColumnType = strLogicCell_DBBrowserChild_ColumnType(temp_ChildIndex, TempJ)
                        TempVarOperator = strLogicCell_DBBrowserChild_Operator(temp_ChildIndex, TempJ)
                        ' "True" with TempI makes the placeholder resolve to name_index, e.g.
                        ' %Limit% at index 4 looks up Limit_4.
                        TempVarValue = DBBRowser_Where_VariableDataConversion(TempVarConditionType, TempVarColumnType, "True", TempI, ChartIndex, CellIndex)
                        temp_Where_Partial = temp_Where_Partial & " " & TempVarOperator & " " & TempVarColumn & " " & TempVarValue
                    End If
                    '**** No Variable Name/Column/Variable Condition Type ****
                    If strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ) <> "" _
            And strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ) <> "" _
            And strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ) = "" Then
                        TempVarName = strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ)
                        ' The value variable's name is the base variable's name followed directly
                        ' by the index, with no underscore. Base "Temp" at index 4 gives "Temp4",
                        ' while a condition placeholder at the same index gives "name_4".
                        TempVarName = strVarName(CInt(TempVarName)) & Temp_Varname
                        intTempVarIndex = CheckVariableIndex(TempVarName)
                        tstring = GetVarRunTimeValue(intTempVarIndex, ChartIndex, CellIndex, "")
                        TempVarConditionType = strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ)
                        TempVarColumn = strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ)
                        TempVarColumnType = strLogicCell_DBBrowserChild_ColumnType(temp_ChildIndex, TempJ)
                        TempVarOperator = strLogicCell_DBBrowserChild_Operator(temp_ChildIndex, TempJ)
                        TempVarValue = DBBRowser_Where_VariableDataConversion(TempVarConditionType, TempVarColumnType, "False", 0, ChartIndex, CellIndex)
                        If TempVarColumnType = "String" Then _
                            tstring2 = tstring2 & " " & TempVarColumn & " =" & "'" & Replace(tstring, "'", "''") & "'" & ","

                        If TempVarColumnType = "Numeric" Then _
                            tstring2 = tstring2 & " " & TempVarColumn & " =" & DBBrowser_NumericLiteral(tstring) & ","
                    End If
                    '**** Variable Name/Column/Variable Condition Type ****
                    If strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ) <> "" _
            And strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ) <> "" _
            And strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ) <> "" Then
                        ' Combined row in array mode: the assigned value comes from name+index and
                        ' the condition placeholder from name_index.
                        TempVarName = strLogicCell_DBBrowserChild_Variable(temp_ChildIndex, TempJ)
                        TempVarName = strVarName(CInt(TempVarName)) & Temp_Varname
                        intTempVarIndex = CheckVariableIndex(TempVarName)
                        tstring = GetVarRunTimeValue(intTempVarIndex, ChartIndex, CellIndex, "")
                        TempVarConditionType = strLogicCell_DBBrowserChild_Condition(temp_ChildIndex, TempJ)
                        TempVarColumn = strLogicCell_DBBrowserChild_Column(temp_ChildIndex, TempJ)
                        TempVarColumnType = strLogicCell_DBBrowserChild_ColumnType(temp_ChildIndex, TempJ)
                        TempVarOperator = strLogicCell_DBBrowserChild_Operator(temp_ChildIndex, TempJ)
                        TempVarValue = DBBRowser_Where_VariableDataConversion(TempVarConditionType, TempVarColumnType, "True", TempI, ChartIndex, CellIndex)
                        If TempVarColumnType = "String" Then _
                            tstring2 = tstring2 & " " & TempVarColumn & " =" & "'" & Replace(tstring, "'", "''") & "'" & ","

                        If TempVarColumnType = "Numeric" Then _
                            tstring2 = tstring2 & " " & TempVarColumn & " =" & DBBrowser_NumericLiteral(tstring) & ","
                        temp_Where_Partial = temp_Where_Partial & " " & TempVarOperator & " " & TempVarColumn & " " & TempVarValue
                    End If
                Next
                ' The same trailing-comma trim as in the plain case, done once for each index.
                tlen1 = Len(tstring2)
                If tlen1 > 1 Then
                    If Mid(tstring2, tlen1, 1) = "," Then
                        tstring2 = Mid(tstring2, 1, tlen1 - 1)
                    End If
                End If
                tlen1 = Len(temp_Where_Partial)
                If tlen1 = 0 Then
                    tstring = "Update " & TempDBName & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " Set " & tstring2
                Else
                    tstring = "Update " & TempDBName & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " Set " & tstring2 & " Where " & temp_Where_Partial
                End If
                ' The log text adds the array length to the statement.
                Temp_ColumnValue = "Update" & vbCrLf & tstring & vbCrLf & "Array Length-" & ArrayLength
                LogRecord("Trace", "modLogiclFunctions-DBBrowser_Update", Temp_ColumnValue)
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Delete", "Succeeded-" & Temp_ColumnValue)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Temp_ColumnValue
                ' Each index's statement runs on its own, and a failure at one index is logged
                ' while the loop goes on with the next index.
                If strDBBrowseDatabase_NativeOrODBCType(CInt(ConvArrayLength)) = "NativeSQL" Then
                    myDBBrowserCommand(CInt(ConvArrayLength)).CommandText = tstring
                    myDBBrowserCommand(CInt(ConvArrayLength)).CommandType = CommandType.Text
                    Temp_ColumnValue = "Update:" & tstring & ", Array Length = " & ArrayLength

                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Select", Temp_ColumnValue)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Temp_ColumnValue

                    Try
                        myDBBrowserCommand(CInt(ConvArrayLength)).ExecuteNonQuery()
                    Catch ex As Exception
                        LogRecord("Error", "modLogicFunctions-Logic Execute DBBrowser Update Error", ex.ToString)
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Temp_ColumnValue & vbCrLf & "Exception-" & ex.ToString
                        Exit Try
                    End Try
                End If

                If strDBBrowseDatabase_NativeOrODBCType(CInt(ConvArrayLength)) = "ODBC" Then
                    myDBBrowserODBCCommand(CInt(ConvArrayLength)).CommandText = tstring
                    myDBBrowserODBCCommand(CInt(ConvArrayLength)).CommandType = CommandType.Text
                    Temp_ColumnValue = "Update:" & tstring & ", Array Length = " & ArrayLength

                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Select", Temp_ColumnValue)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Temp_ColumnValue

                    Try
                        myDBBrowserODBCCommand(CInt(ConvArrayLength)).ExecuteNonQuery()
                    Catch ex As Exception
                        LogRecord("Error", "modLogicFunctions-Logic Execute DBBrowser Update Error", ex.ToString)
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Temp_ColumnValue & vbCrLf & "Exception-" & ex.ToString
                        Exit Try
                    End Try
                End If

            Next TempI

        End If

    End Function
    ''' <summary>
    ''' Replaces the first %name% placeholder in a condition with that variable's runtime value. The
    ''' text is returned unchanged when it has no closing %, or when the variable is not found.
    ''' Placeholders after the first one are left as they are.
    ''' </summary>
    Public Function DBBRowser_Where_VariableDataConversion(IncommingWhere As String, ColumnDataType As String, TagIndexingUsed As String, TagIndex As Integer, ChartIndex As Integer, CellIndex As Integer) As String
        '**************************************************************
        Dim i As Integer
        Dim ii As Integer
        Dim temp_Return1 As String
        Dim temp_Return5 As String
        Dim temp_VarName As String
        Dim IntVarIndex As Integer
        Dim temp_VarRunTimeValue As String
        Dim FoundVariable As Boolean = False
        '*******************************************************************
        temp_Return5 = ""
        ' i is the position of the opening %, e.g. 3 in "> %Limit% ".
        i = InStr(IncommingWhere, "%")
        If i > 0 Then
            ' temp_Return5 is the text after the opening %, "Limit% " in the example, and ii is
            ' the position of the closing % within it.
            temp_Return5 = Mid(IncommingWhere, i + 1)
            ii = InStr(temp_Return5, "%")
            If ii > 0 Then
                If TagIndexingUsed = "True" Then
                    ' With tag indexing the lookup name gets "_" and the index, e.g. "Limit_4" for
                    ' index 4.
                    temp_VarName = Mid(temp_Return5, 1, ii - 1) & "_" & TagIndex
                Else
                    temp_VarName = Mid(temp_Return5, 1, ii - 1)
                End If

                IntVarIndex = CheckVariableIndex(temp_VarName)
                ' Only a positive index counts as found. Otherwise FoundVariable stays False and
                ' the original text, placeholder included, is returned.
                If IntVarIndex > 0 Then
                    FoundVariable = True
                    temp_VarRunTimeValue = GetVarRunTimeValue(IntVarIndex, ChartIndex, CellIndex, "")
                End If
            End If
        End If

        ' For example, "> %Limit% " with Limit = 5 on a Numeric column becomes "> 5 ".
        If FoundVariable Then
            '*** The variable value replaces the %name% placeholder without apostrophes ***
            temp_Return1 = Mid(IncommingWhere, 1, i - 1)

            If ColumnDataType = "Numeric" Then
                ' Numeric columns take the value bare when it is a finite number, and quoted
                ' otherwise.
                temp_Return1 = temp_Return1 & DBBrowser_NumericLiteral(temp_VarRunTimeValue)
            Else
                ' Other column types only have their apostrophes doubled and get no quotes here,
                ' so the condition text has to supply them, e.g. "= '%Name%'" gives "=
                ' 'O''Brien'".
                temp_Return1 = temp_Return1 & Replace(temp_VarRunTimeValue, "'", "''")
            End If
            ' Appends whatever follows the closing %.
            temp_Return1 = temp_Return1 & Mid(temp_Return5, ii + 1)
            Return temp_Return1
        Else
            Return IncommingWhere
        End If

    End Function

    ''' <summary>
    ''' Returns the text unchanged when it parses as a finite Double, and otherwise returns it
    ''' quoted with its apostrophes doubled. For example, "1.5e3" stays bare, while "NaN" and "12,5"
    ''' come back quoted.
    ''' </summary>
    Private Function DBBrowser_NumericLiteral(Value As String) As String
        Dim dblParsed As Double
        ' Float style allows surrounding white space, a leading sign, a decimal point and an
        ' exponent, but no thousands separator. The invariant culture makes "." the only decimal
        ' separator whatever the machine's culture.
        If Value IsNot Nothing AndAlso Double.TryParse(Value, Global.System.Globalization.NumberStyles.Float, Global.System.Globalization.CultureInfo.InvariantCulture, dblParsed) _
            AndAlso Not Double.IsNaN(dblParsed) AndAlso Not Double.IsInfinity(dblParsed) Then
            Return Value
        End If
        Return "'" & Replace(Value, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Finds the cell's database by name and, if that database is connected, runs the cell's
    ''' Delete, Insert, Select or Update command.
    ''' </summary>
    Public Sub ExecuteDBBrowser(DeviceValue As String, ChartIndex As Integer, CellIndex As Integer)
        '*****************************************************************************
        Dim tempCMDVal1 As String
        Dim temp_DatabaseName As String
        Dim temp_DatabaseIndex As Integer
        Dim TempI As Integer
        Dim FoundCommand As Boolean = False
        '*****************************************************************************
        temp_DatabaseName = strLogicCell_DBBrowser_DatabaseConnection(ChartIndex, CellIndex)
        ' The first name match wins, because setting TempI to the upper bound ends the loop after
        ' that pass. When nothing matches, temp_DatabaseIndex stays 0, so the state stored at
        ' index 0 decides whether a command runs.
        For TempI = 1 To intCurrentNumberOfDBBrowserDatabases
            If strDBBrowseDatabase_Name(TempI) = temp_DatabaseName Then
                FoundCommand = True
                temp_DatabaseIndex = TempI
                TempI = intCurrentNumberOfDBBrowserDatabases
            End If
        Next

        '**********************************************
        'Proceed if the Database Browser is connected.
        '**********************************************
        If DBBrowseDatabase_ConnectionState(temp_DatabaseIndex) = "Connected" Then
            ' Command names are compared exactly, and any other name runs nothing. Each result is
            ' converted to text and kept in tempCMDVal1.
            If strLogicCell_DBBrowser_Command(ChartIndex, CellIndex) = "Delete" Then
                tempCMDVal1 = CStr(DBBrowser_Delete(ChartIndex, CellIndex))
            End If
            If strLogicCell_DBBrowser_Command(ChartIndex, CellIndex) = "Insert" Then
                tempCMDVal1 = CStr(DBBrowser_Insert(ChartIndex, CellIndex))
            End If
            If strLogicCell_DBBrowser_Command(ChartIndex, CellIndex) = "Select" Then
                tempCMDVal1 = CStr(DBBrowser_Select(ChartIndex, CellIndex))
            End If
            If strLogicCell_DBBrowser_Command(ChartIndex, CellIndex) = "Update" Then
                tempCMDVal1 = CStr(DBBrowser_Update(ChartIndex, CellIndex))
            End If
        Else
            ' When the database is not connected, no command runs and only this error is logged.
            LogRecord("Error", "ExecuteDBBrowser", "Database is not connected")
        End If
    End Sub
#End Region
End Module
