Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.Odbc
Imports AutomatedSolutions.ASCommStd
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Module modLogicFunctions
    ''' <summary>
    ''' Builds DELETE statements from this cell's child rows and runs each one on the native or ODBC
    ''' command picked by the database index. Without arrays it runs one statement. With arrays it
    ''' runs one statement per index in the range. Execution errors are caught and logged, not
    ''' rethrown.
    ''' </summary>
    Public Function DBBrowser_Delete(ByVal ChartIndex As Integer, ByVal CellIndex As Integer) As Integer
        'This will delete records matching the where clause in a table
        Dim xy As String = intLogicCell_DBBrowser_DatabaseIndex(ChartIndex, CellIndex)
        Dim j As Integer
        Dim i As Integer
        Dim Trace As String
        Dim strWhere As String
        Dim strWhereHeader As String
        Dim strWhereCond As String = ""
        Dim strWhereValue As String
        Dim strSelectCommand As String
        Dim strSelect As String
        Dim UseWhere As Boolean = False
        Dim UseSelect As Boolean = False
        Dim UseOnce As Boolean = False
        Dim strWhereColumn As String
        Dim strWhereFixedOrVar As String
        Dim strWhereOperator As String
        Dim strWhereColumnType As String
        Dim intWhereRowIndex As Integer
        Dim arrayendindex As Integer
        Dim arraystarttempindex As Integer, arraystartvalue As Integer
        Dim arraylengthtempindex As Integer, arraylengthvalue As Integer
        Dim strSchema As String

        ' The schema is looked up by table name through a separate catalog query before anything
        ' runs. If the lookup finds nothing or fails, the name is empty and the statement begins
        ' with "Delete from ." followed by the table.
        strSchema = DBBrowser_Rtn_SchemaName(xy, strLogicCell_DBBrowser_Table(ChartIndex, CellIndex))

        ' This is the row of the child tables that holds this cell's where conditions. Both paths
        ' read children 1 through ChildCount from this row.
        intWhereRowIndex = CInt(strLogicCell_DBBrowser_ChildIndex(ChartIndex, CellIndex))

        ' The flag is converted with CBool, so text that is neither a boolean nor a number throws
        ' here.
        If CBool(strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, CellIndex)) = False Then
            UseWhere = False
            UseSelect = False
            UseOnce = False
            strWhereCond = ""
            strWhereHeader = ""

            ' Worked example with three children. Child 1 has a column and a condition, so it is
            ' added. Child 2 has a column but an empty condition, so it is skipped. Child 3 has no
            ' column, so it sets UseSelect and ends the loop. Only child 1 reaches the clause.
            For j = 1 To CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                'First where just build the condition string

                If strLogicCell_DBBrowserChild_Column(intWhereRowIndex, j) <> "" Then UseWhere = True
                ' Once any column has been seen, the first later child with an empty column marks
                ' the end of the condition list.
                If UseWhere = True And strLogicCell_DBBrowserChild_Column(intWhereRowIndex, j) = "" Then UseSelect = True
                ' If the very first child has no column, UseWhere is still False, so the loop
                ' stops after one pass and no condition is added.
                If UseWhere = False Then
                    strWhereValue = strLogicCell_DBBrowserChild_Condition(intWhereRowIndex, j)
                    UseSelect = True
                End If

                If UseWhere = True Then
                    'if intwherecondition is empty, must be time to run the where clause
                    If strLogicCell_DBBrowserChild_Column(intWhereRowIndex, j) <> "" And strLogicCell_DBBrowserChild_Condition(intWhereRowIndex, j) <> "" Then
                        'if we are using where, we only reach here if condition is not empty and column not empty
                        strWhereColumn = strLogicCell_DBBrowserChild_Column(intWhereRowIndex, j)
                        strWhereValue = strLogicCell_DBBrowserChild_Condition(intWhereRowIndex, j)
                        strWhereOperator = strLogicCell_DBBrowserChild_Operator(intWhereRowIndex, j)
                        strWhereColumnType = strLogicCell_DBBrowserChild_ColumnType(intWhereRowIndex, j)
                        ' The non-array call passes "False" and index 0. The array path passes
                        ' "True" and the current array index instead.
                        strWhereFixedOrVar = DBBRowser_Where_VariableDataConversion(strWhereValue, strWhereColumnType, "False", 0, ChartIndex, CellIndex)
                        ' Each added condition contributes its operator, column and converted
                        ' value, separated by spaces. Two children give "op1 c1 v1 op2 c2 v2 ",
                        ' appended directly after the Where keyword, so the first child's operator
                        ' sits right after Where.
                        strWhereHeader = strWhereHeader & strWhereOperator & " " & strWhereColumn & " " & strWhereFixedOrVar & " "
                        'we have something to where
                        UseOnce = True
                    End If
                End If

                ' Setting the loop variable to ChildCount makes Next step past the bound, so the
                ' loop ends after this pass.
                If UseSelect = True Then
                    'time to do the select command
                    j = CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                End If
            Next j

            ' Where is added only when at least one condition was built. Otherwise the statement
            ' has no filter and targets every row of the table.
            If UseOnce = True Then
                strSelect = "Delete from" & " " & strSchema & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " " & "Where"
            Else
                strSelect = "Delete from" & " " & strSchema & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex)
            End If
            strSelectCommand = strSelect & strWhereHeader

            ' The statement is logged and stored in the cell's detail slot before it runs, so it
            ' is recorded even if execution throws. A failure then replaces the slot with the
            ' failure text.
            Trace = strSelectCommand
            LogRecord("Trace", "modLogiclFunctions-DBBrowser Delete", Trace)
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString(), "DBBrowser", Trace)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Trace
            ' The native and ODBC checks are independent. Any other type builds and logs the
            ' statement but executes nothing.
            If strDBBrowseDatabase_NativeOrODBCType(xy) = "NativeSQL" Then
                myDBBrowserCommand(xy).CommandText = strSelectCommand
                myDBBrowserCommand(xy).CommandType = System.Data.CommandType.Text
                ' A failure is written to the log, the detail log and the detail slot and is not
                ' rethrown, so execution continues after this block.
                Try
                    myDBBrowserCommand(xy).ExecuteNonQuery()
                Catch ex As Exception
                    LogRecord("Error", "Logic Execute DBBrowser Delete Error", ex.ToString)
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString(), "DBBrowser", "Failed-" & Trace & "-" & ex.ToString)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Trace & vbCrLf & "Exception-" & ex.ToString
                End Try
            End If

            ' ODBC statements go through a separate command array, indexed by the same database
            ' index as the native one.
            If strDBBrowseDatabase_NativeOrODBCType(xy) = "ODBC" Then
                myDBBrowserODBCCommand(xy).CommandText = strSelectCommand
                myDBBrowserODBCCommand(xy).CommandType = System.Data.CommandType.Text
                Try
                    myDBBrowserODBCCommand(xy).ExecuteNonQuery()
                Catch ex As Exception
                    LogRecord("Error", "Logic Execute DBBrowser Delete Error", ex.ToString)
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString(), "DBBrowser", "Failed-" & Trace & "-" & ex.ToString)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Trace & vbCrLf & "Exception-" & ex.ToString
                End Try

            End If
        End If

        ' Start and length each come from a constant or from a runtime variable found by name.
        ' With any other type they stay 0.
        If CBool(strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, CellIndex)) = True Then
            'we have to find whatever variable holds the starting and ending index of the array to read from or write to
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, CellIndex) = "Constant" Then arraystartvalue = CInt(strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, CellIndex))
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, CellIndex) = "Variable" Then
                arraystarttempindex = modGeneralFunctions.CheckVariableIndex((strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, CellIndex)))
                arraystartvalue = CInt(modGeneralFunctions.GetVarRunTimeValue(arraystarttempindex, ChartIndex, CellIndex, ""))
            End If
            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then arraylengthvalue = CInt(strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, CellIndex))
            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
                arraylengthtempindex = modGeneralFunctions.CheckVariableIndex((strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, CellIndex)))
                arraylengthvalue = CInt(modGeneralFunctions.GetVarRunTimeValue(arraylengthtempindex, ChartIndex, CellIndex, ""))
            End If
            'array length set, so repeat fields as needed

            arrayendindex = arraystartvalue + arraylengthvalue - 1

            ' The range is inclusive, so start 3 with length 4 gives indexes 3 through 6. A length
            ' of 0 or less runs no deletes.
            For j = arraystartvalue To arrayendindex
            ' The builders are reset for every index so each statement starts empty. The same
            ' child rows are re-read on every pass.
            UseWhere = False
            UseSelect = False
            UseOnce = False
            strWhereCond = ""
            strWhereHeader = ""

            ' The same stopping rules as the non-array loop apply here. The loop uses i so that j
            ' keeps the array index.
            For i = 1 To CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                'First where just build the condition string

                If strLogicCell_DBBrowserChild_Column(intWhereRowIndex, i) <> "" Then UseWhere = True
                If UseWhere = True And strLogicCell_DBBrowserChild_Column(intWhereRowIndex, i) = "" Then UseSelect = True
                If UseWhere = False Then
                    strWhereValue = strLogicCell_DBBrowserChild_Condition(intWhereRowIndex, i)
                    UseSelect = True
                End If

                If UseWhere = True Then
                    'if intwherecondition is empty, must be time to run the where clause
                    If strLogicCell_DBBrowserChild_Column(intWhereRowIndex, i) <> "" And strLogicCell_DBBrowserChild_Condition(intWhereRowIndex, i) <> "" Then
                        'if we are using where, we only reach here if condition is not empty and column not empty
                        strWhereColumn = strLogicCell_DBBrowserChild_Column(intWhereRowIndex, i)
                        strWhereValue = strLogicCell_DBBrowserChild_Condition(intWhereRowIndex, i)
                        strWhereOperator = strLogicCell_DBBrowserChild_Operator(intWhereRowIndex, i)
                        strWhereColumnType = strLogicCell_DBBrowserChild_ColumnType(intWhereRowIndex, i)
                        ' The current array index goes into the conversion along with "True", so
                        ' the same child can produce a different value on each pass.
                        strWhereFixedOrVar = DBBRowser_Where_VariableDataConversion(strWhereValue, strWhereColumnType, "True", j, ChartIndex, CellIndex)
                        strWhereHeader = strWhereHeader & strWhereOperator & " " & strWhereColumn & " " & strWhereFixedOrVar & " "

                        'we have something to where
                        UseOnce = True
                    End If
                End If

                If UseSelect = True Then
                    'time to do the select command
                    i = CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                End If
            Next i

            If UseOnce = True Then
                strSelect = "Delete from" & " " & strSchema & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " " & "Where"
            Else
                strSelect = "Delete from" & " " & strSchema & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex)
            End If
            strSelectCommand = strSelect & strWhereHeader
            ' Unlike the non-array trace, this one starts with "Delete" and ends with the array
            ' length, so a length of 4 appends "Array Length-4".
            Trace = "Delete" & vbCrLf & strSelectCommand & vbCrLf & "Array Length-" & CStr(arraylengthvalue)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = Trace
            LogRecord("Trace", "modLogiclFunctions-DBBrowser_Delete", Trace)
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString(), "DBBrowser Delete", Trace)

            If strDBBrowseDatabase_NativeOrODBCType(xy) = "NativeSQL" Then
                myDBBrowserCommand(xy).CommandText = strSelectCommand
                myDBBrowserCommand(xy).CommandType = System.Data.CommandType.Text
                ' In the native branch the trace is written to the detail log a second time, just
                ' before execution.
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString(), "DBBrowser Delete", Trace)
                Try
                    myDBBrowserCommand(xy).ExecuteNonQuery()
                Catch ex As Exception
                    LogRecord("Error", "Logic Execute DBBrowser Delete Error", ex.ToString)
                    ' The detail log gets only the statement here. The exception text goes to the
                    ' error log and the detail slot.
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString(), "DBBrowser Delete", "Failed-" & Trace)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Trace & vbCrLf & "Exception-" & ex.ToString
                End Try
            End If


            If strDBBrowseDatabase_NativeOrODBCType(xy) = "ODBC" Then
                myDBBrowserODBCCommand(xy).CommandText = strSelectCommand
                myDBBrowserODBCCommand(xy).CommandType = System.Data.CommandType.Text
                Try
                    myDBBrowserODBCCommand(xy).ExecuteNonQuery()
                Catch ex As Exception
                    ' Unlike the native branch, the ODBC error log entry includes the statement
                    ' before the exception text.
                    LogRecord("Error", "Logic Execute DBBrowser Delete Error", Trace & "-" & ex.ToString)
                    LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString(), "DBBrowser Delete", "Failed-" & Trace)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & Trace & vbCrLf & "Exception-" & ex.ToString
                    ' Only the ODBC branch writes LastErrorMsg. A failing index does not stop the
                    ' loop, so after several failures the variable holds the last one.
                    If strDBBrowseDatabase_UseCommandAndStatusVariables(xy).ToLower() = "yes" Then
                        SetVarRunTimeValue(CInt(strDBBrowseDatabase_Variable_LastErrorMsg(xy)), "Logic Execute DBBrowser Delete Error-" & Trace & "-" & ex.ToString, 0, 0, "")
                    End If
                End Try
            End If
            Next j


        End If
    End Function

    ''' <summary>
    ''' Takes the text before the first "(" and compares it with AVG, COUNT, SUM, MAX and MIN,
    ''' ignoring case. "count(*)" is true, "SUM" with no parenthesis is false, and " SUM(x)" is
    ''' false because the leading space is not trimmed.
    ''' </summary>
    Public Function IsSQLAggregateFunction(ByVal Token As String) As Boolean
        'we pass in the section of data between commas as token. We will test it for the name field
        'operation will uppercase everything, but because it is mssql case does not matter
        'if the name returns true then return true else false.
        Dim j As Integer
        j = Token.IndexOf("(")
        ' Text with no parenthesis cannot be a call, so it is never treated as an aggregate.
        If j < 0 Then Return False
        Token = Token.Substring(0, j)
        ' A "(" at position 0 leaves an empty name, which falls through to False.
        If Token <> "" Then
            If Token.ToUpper = "AVG" Then Return True
            If Token.ToUpper = "COUNT" Then Return True
            If Token.ToUpper = "SUM" Then Return True
            If Token.ToUpper = "MAX" Then Return True
            If Token.ToUpper = "MIN" Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Opens a fresh connection with this database's connection string and lists every schema and
    ''' table pair from the SQL Server catalog views. It returns the schema whose table name
    ''' matches, ignoring case. It returns an empty string when nothing matches or any step throws.
    ''' </summary>
    Public Function DBBrowser_Rtn_SchemaName(ByVal intDBIndex As Short, ByVal strTableName As String) As String
        Dim strQuery As String = "SELECT s.name AS SchemaName, t.name As TableName  From sys.schemas s INNER Join sys.tables t ON s.schema_id = t.schema_id;"
        DBBrowser_Rtn_SchemaName = ""
        Try
            ' Any type other than ODBC, including NativeSQL, gets a SqlConnection. Both connection
            ' types go through the common DbConnection base, so the rest of the code is shared.
            ' Using disposes the connection, command and reader even when an exception is thrown.
            Using connection As System.Data.Common.DbConnection = If(strDBBrowseDatabase_NativeOrODBCType(intDBIndex) = "ODBC", New System.Data.Odbc.OdbcConnection(strDBBrowseDatabase_ConnectionString(intDBIndex)), CType(New SqlConnection(strDBBrowseDatabase_ConnectionString(intDBIndex)), System.Data.Common.DbConnection))
                connection.Open()

                Using cmd As System.Data.Common.DbCommand = connection.CreateCommand()
                    cmd.CommandText = strQuery
                    Using dr As System.Data.Common.DbDataReader = cmd.ExecuteReader()
                        While dr.Read()
                            ' The loop does not stop on a match, so if the same table name exists
                            ' in several schemas, the last row read wins.
                            If String.Compare(dr("TableName").ToString(), strTableName, True) = 0 Then DBBrowser_Rtn_SchemaName = dr("SchemaName").ToString()
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' The exception is logged and swallowed. The result stays empty, or keeps any match
            ' found before the failure.
            LogRecord("Error", "DBBrowser_Rtn_SchemaName Failed", "-" & ex.ToString)
        End Try
        DBBrowser_Rtn_SchemaName = DBBrowser_Rtn_SchemaName
    End Function

End Module
