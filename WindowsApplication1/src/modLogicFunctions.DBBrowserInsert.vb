' Builds SQL INSERT statements from a logic cell's database-browser settings and runs them on the
' database instance chosen for that cell. The cell's child rows each pair a runtime variable with
' a column and a column type. DBBrowser_Insert reads each variable's current value, quotes text
' values itself, and passes numeric values through DBBrowser_FormatNumericValue. Without arrays it
' runs one INSERT; with arrays it runs one INSERT per element, reading variables named base_index.
' Each statement is logged, kept as the cell's tracking text, and run through the native or ODBC
' command object held for that instance.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Partial Module modLogicFunctions

    ''' <summary>
    ''' Prepares one value for a Numeric column: text that parses as a finite number goes into the
    ''' SQL bare, and anything else becomes a quoted SQL string literal.
    ''' </summary>
    Private Function DBBrowser_FormatNumericValue(ByVal Value As String) As String
        Dim Number As Double
        ' Blank or whitespace-only input is returned exactly as given, without quotes or trimming.
        If String.IsNullOrWhiteSpace(Value) Then
            Return Value
        End If
        ' The invariant culture fixes the decimal point as ".", so " 3.5 " gives "3.5".
        ' NumberStyles.Float does not allow thousands separators, so "1,5" fails and is quoted.
        ' "NaN" parses but is rejected by the NaN check.
        If Double.TryParse(Value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Number) _
            AndAlso Not Double.IsNaN(Number) AndAlso Not Double.IsInfinity(Number) Then
            Return Value.Trim()
        End If
        ' Single quotes are doubled before wrapping, so O'Neil becomes 'O''Neil'.
        Return "'" & Replace(Value, "'", "''") & "'"
    End Function
	
    Public Function DBBrowser_Insert(ByVal ChartIndex As Integer, ByVal Cellindex As Integer) As Integer
        ' The database index is kept as text. It keys strDBBrowseDatabase_NativeOrODBCType
        ' directly and is converted with CInt wherever the command and status arrays are indexed.
        Dim DBInstance As String = CStr(intLogicCell_DBBrowser_DatabaseIndex(ChartIndex, Cellindex))
        ' Child rows are stored in their own two-dimensional arrays. This index selects the cell's
        ' block, and j from 1 to ChildCount walks its rows.
        Dim ChildArrayIndex As Integer = CInt(strLogicCell_DBBrowser_ChildIndex(ChartIndex, Cellindex))
        Dim SchemaName As String = DBBrowser_Rtn_SchemaName(DBInstance, strLogicCell_DBBrowser_Table(ChartIndex, Cellindex))


        Dim i As Integer
        Dim ArrayIndex As String
        Dim j As Integer
        Dim AdditionNeeded As Boolean

        Dim Field As String
        Dim FieldList As String
        Dim GoodToGo As Boolean
        Dim Values As String
        Dim ValueList As String
        Dim DBCommand As String
        Dim TempString As String
        Dim TempString1 As String
        Dim DBReturncode As String
        Dim varIndex As Integer
        Dim varNameBase As String
        Dim varName As String
        Dim StartVariable As String
        Dim ArrayStart As Integer
        Dim ArrayLength As Integer
        Dim ArrayEnd As Integer
        Dim varArrayIndex As Integer = 0


        ' Only the exact texts "False" and "True" are handled, so any other setting leaves the
        ' method without inserting anything.
        If strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, Cellindex) = "False" Then
            'No Arrays

            'Build DBCommand
            DBCommand = "Insert into " & SchemaName & "." & strLogicCell_DBBrowser_Table(ChartIndex, Cellindex) & " "
            ' The flags and string builders start fresh for this statement. Both flags are only
            ' ever set together, when a child row qualifies.
            AdditionNeeded = False
            GoodToGo = False
            DBReturncode = ""
            Field = "("
            Values = "Values ("

            For j = 1 To strLogicCell_DBBrowser_ChildCount(ChartIndex, Cellindex)
                ' A child row takes part only when it names both a variable and a column; rows
                ' missing either are skipped entirely.
                If strLogicCell_DBBrowserChild_Variable(ChildArrayIndex, j) <> "" And strLogicCell_DBBrowserChild_Column(ChildArrayIndex, j) <> "" Then
                    AdditionNeeded = True
                    GoodToGo = True
                    ' The child's variable setting holds a numeric variable index, and the
                    ' variable's current runtime value is read through it.
                    StartVariable = GetVarRunTimeValue(CInt(strLogicCell_DBBrowserChild_Variable(ChildArrayIndex, j)), ChartIndex, Cellindex, "")
                    ' String columns are always quoted with embedded single quotes doubled.
                    ' Numeric columns go through the helper, which may emit the value bare.
                    If strLogicCell_DBBrowserChild_ColumnType(ChildArrayIndex, j) = "String" Then
                        Values = Values & "'" & Replace(StartVariable, "'", "''") & "',"
                    End If
                    If strLogicCell_DBBrowserChild_ColumnType(ChildArrayIndex, j) = "Numeric" Then
                        Values = Values & DBBrowser_FormatNumericValue(StartVariable) & ","
                    End If
                    ' Columns are appended in the same order as their values, keeping the two
                    ' lists aligned position by position.
                    Field = Field & strLogicCell_DBBrowserChild_Column(ChildArrayIndex, j) & ","
                End If
            Next j

            If AdditionNeeded Then
                'Get rid of the extra comma
                ValueList = Mid(Values, 1, Len(Values) - 1)
                ValueList = ValueList & ")"
            End If

            If GoodToGo Then
                FieldList = Mid(Field, 1, Len(Field) - 1)
                FieldList = FieldList & ") "
            End If


            ' With children (Name, String, O'Brien) and (Qty, Numeric, 5), the result is "Insert
            ' into dbo.Orders (Name,Qty) Values ('O''Brien',5)".
            DBCommand = DBCommand & FieldList & ValueList

            'Log it
            TempString = DBCommand
            LogRecord("Trace", "modLogiclFunctions-DBBrowser Insert" _
                , TempString)
            LogLogicDetail(strLogicName(ChartIndex) _
                , ChartIndex, Cellindex.ToString, "DBBrowser", TempString)
            ' The cell's tracking text holds the statement on success and is replaced with a
            ' "Failed" report if execution throws.
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, Cellindex) = TempString

            ' The instance's type picks which command object runs the statement. A type other than
            ' "NativeSQL" or "ODBC" logs the statement but runs nothing.
            If strDBBrowseDatabase_NativeOrODBCType(DBInstance) = "NativeSQL" Then

                'setup the command
                myDBBrowserCommand(CInt(DBInstance)).CommandText = DBCommand
                myDBBrowserCommand(CInt(DBInstance)).CommandType = CommandType.Text

                'Execute the command
                Try
                    ' Exceptions are caught here and never reach the caller. The failure is
                    ' recorded in the tracking text, the error log and, when enabled, runtime
                    ' variables.
                    myDBBrowserCommand(CInt(DBInstance)).ExecuteNonQuery()
                Catch ex As Exception
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, Cellindex) = "Failed" & vbCrLf & TempString & vbCrLf & "Exception-" & ex.ToString
                    LogRecord("Error", "Logic Execute DBBrowser Insert Error", TempString & "-" & ex.ToString)
                    DBReturncode = "Logic Execute DBBrowser Insert Error-" & TempString & "-" & ex.ToString
                    ' In this branch a failure also sets the cell's result variable to "Failed"
                    ' when that option is "yes". Success leaves the result variable untouched.
                    If strLogicCell_DBBrowser_UseResultVariable(ChartIndex, Cellindex).ToLower = "yes" Then
                        strLogicCell_DBBrowser_ResultVariable(ChartIndex, Cellindex) = "Failed"
                    End If
                    ' When the instance keeps status variables, the full error text is written
                    ' into the variable whose index is stored as its last-error-message setting.
                    If strDBBrowseDatabase_UseCommandAndStatusVariables(CInt(DBInstance)).ToLower = "yes" Then
                        SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_LastErrorMsg(CInt(DBInstance))), DBReturncode, 0, 0, "")
                    End If
                End Try
            End If

            ' The ODBC path builds the same command text and handles errors the same way, through
            ' the ODBC command object for this instance.
            If strDBBrowseDatabase_NativeOrODBCType(DBInstance) = "ODBC" Then
                'setup the command
                myDBBrowserODBCCommand(CInt(DBInstance)).CommandText = DBCommand
                myDBBrowserODBCCommand(CInt(DBInstance)).CommandType = CommandType.Text
                'Execute the command
                Try
                    myDBBrowserODBCCommand(CInt(DBInstance)).ExecuteNonQuery()
                Catch ex As Exception
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, Cellindex) = "Failed" & vbCrLf & TempString & vbCrLf & "Exception-" & ex.ToString
                    LogRecord("Error", "Logic Execute DBBrowser Insert Error", TempString & "-" & ex.ToString)
                    DBReturncode = "Logic Execute DBBrowser Insert Error-" & TempString & "-" & ex.ToString
                    If strDBBrowseDatabase_UseCommandAndStatusVariables(CInt(DBInstance)).ToLower = "yes" Then
                        SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_LastErrorMsg(CInt(DBInstance))), DBReturncode, 0, 0, "")
                    End If
                End Try
            End If
            'End ODBC

        End If

        ' In array mode, the start and length each come either from a literal number or from the
        ' runtime value of a named variable.
        If strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, Cellindex) = "True" Then
            'copy the values from the array
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, Cellindex) = "Constant" Then
                ArrayStart = CInt(strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, Cellindex))
            End If
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, Cellindex) = "Variable" Then
                ' In variable mode, the setting holds a variable name, which is resolved to its
                ' index before the value is read.
                varIndex = CheckVariableIndex(strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, Cellindex))
                ArrayStart = CInt(GetVarRunTimeValue(varIndex, ChartIndex, Cellindex, ""))
            End If

            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, Cellindex) = "Constant" Then
                ArrayLength = CInt(strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, Cellindex))
            End If
            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, Cellindex) = "Variable" Then
                varIndex = CheckVariableIndex(strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, Cellindex))
                ArrayLength = CInt(GetVarRunTimeValue(varIndex, ChartIndex, Cellindex, ""))
            End If
            ' Start 3 and length 4 give elements 3 to 6. A length of 0 gives an end below the
            ' start, so the loop does not run.
            ArrayEnd = ArrayStart + ArrayLength - 1

            For i = ArrayStart To ArrayEnd
                ' Str puts a leading space before non-negative numbers, so Str(5) is " 5"; Trim
                ' removes the space so the variable name has no gap.
                ArrayIndex = Trim(Str(i))

                'Build DBCommand
                DBCommand = "Insert into " & SchemaName & "." & strLogicCell_DBBrowser_Table(ChartIndex, Cellindex) & " "
                AdditionNeeded = False
                GoodToGo = False
                DBReturncode = ""
                Field = "("
                Values = "Values ("

                For j = 1 To strLogicCell_DBBrowser_ChildCount(ChartIndex, Cellindex)
                    If strLogicCell_DBBrowserChild_Variable(ChildArrayIndex, j) <> "" And strLogicCell_DBBrowserChild_Column(ChildArrayIndex, j) <> "" Then
                        AdditionNeeded = True
                        GoodToGo = True
                        ' The child's variable index supplies only a base name. For base Temp and
                        ' element 3, the value is read from the variable named Temp_3.
                        TempString1 = strVarName(CInt(strLogicCell_DBBrowserChild_Variable(ChildArrayIndex, j)))
                        varNameBase = TempString1
                        varName = varNameBase & "_" & ArrayIndex
                        varArrayIndex = CheckVariableIndex(varName)
                        StartVariable = GetVarRunTimeValue(varArrayIndex, ChartIndex, Cellindex, "")
                        If strLogicCell_DBBrowserChild_ColumnType(ChildArrayIndex, j) = "String" Then
                            Values = Values & "'" & Replace(StartVariable, "'", "''") & "',"
                        End If
                        If strLogicCell_DBBrowserChild_ColumnType(ChildArrayIndex, j) = "Numeric" Then
                            Values = Values & DBBrowser_FormatNumericValue(StartVariable) & ","
                        End If
                        Field = Field & strLogicCell_DBBrowserChild_Column(ChildArrayIndex, j) & ","
                    End If
                Next j

                If AdditionNeeded Then
                    'Get rid of the extra comma
                    ValueList = Mid(Values, 1, Len(Values) - 1)
                    ValueList = ValueList & ")"
                End If

                If GoodToGo Then
                    FieldList = Mid(Field, 1, Len(Field) - 1)
                    FieldList = FieldList & ") "
                End If

                DBCommand = DBCommand & FieldList & ValueList

                'Log it
                TempString = "Insert" & vbCrLf & DBCommand & vbCrLf & "Array Length-" & ArrayLength
                LogRecord("Trace", "modLogiclFunctions-DBBrowser_Insert", TempString)
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, Cellindex.ToString, "DBBrowser Insert" _
                                    , TempString)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, Cellindex) = TempString

                If strDBBrowseDatabase_NativeOrODBCType(DBInstance) = "NativeSQL" Then

                    'setup the command
                    myDBBrowserCommand(CInt(DBInstance)).CommandText = DBCommand
                    myDBBrowserCommand(CInt(DBInstance)).CommandType = CommandType.Text

                    'Execute the command
                    Try
                        ' A failing element is logged and reported, and the loop then continues
                        ' with the next element, so earlier rows stay inserted.
                        myDBBrowserCommand(CInt(DBInstance)).ExecuteNonQuery()
                    Catch ex As Exception
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, Cellindex) = "Failed" & vbCrLf & TempString & vbCrLf & "Exception-" & ex.ToString
                        LogRecord("Error", "Logic Execute DBBrowser Insert Error", ex.ToString)
                        DBReturncode = "Logic Execute DBBrowser Insert Error-" & ex.ToString
                        If strDBBrowseDatabase_UseCommandAndStatusVariables(CInt(DBInstance)).ToLower = "yes" Then
                            SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_LastErrorMsg(CInt(DBInstance))), DBReturncode, 0, 0, "")
                        End If
                    End Try
                End If

                If strDBBrowseDatabase_NativeOrODBCType(DBInstance) = "ODBC" Then
                    'setup the command
                    myDBBrowserODBCCommand(CInt(DBInstance)).CommandText = DBCommand
                    myDBBrowserODBCCommand(CInt(DBInstance)).CommandType = CommandType.Text
                    'Execute the command
                    Try
                        myDBBrowserODBCCommand(CInt(DBInstance)).ExecuteNonQuery()
                    Catch ex As Exception
                        ' The ODBC failure path records only the exception in the error log and
                        ' last-error variable. The statement text appears only in the tracking
                        ' data.
                        debugLogicChartTracking_DetailedLoggingData(ChartIndex, Cellindex) = "Failed" & vbCrLf & TempString & vbCrLf & "Exception-" & ex.ToString
                        LogRecord("Error", "Logic Execute DBBrowser Insert Error", ex.ToString)
                        DBReturncode = "Logic Execute DBBrowser Insert Error-" & ex.ToString
                        If strDBBrowseDatabase_UseCommandAndStatusVariables(CInt(DBInstance)).ToLower = "yes" Then
                            SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_LastErrorMsg(CInt(DBInstance))), DBReturncode, 0, 0, "")
                        End If
                    End Try
                End If
            Next i
        End If

    End Function
	
End Module
