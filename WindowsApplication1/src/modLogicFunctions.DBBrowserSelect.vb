Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO.Ports
Imports AutomatedSolutions.ASCommStd
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports OpcDaNet
Imports System.Data.SqlClient

Partial Module modLogicFunctions
    '##########################################################################################################################
    Public Function DBBrowser_Select(ChartIndex As Integer, CellIndex As Integer) As Integer
        'SELECT variable1, variable2 INTO var1, var2 FROM Table WHERE x = y
        Dim ArrayIndex, ArrayReaderCtr, SelectColumnCtr As Integer
        Dim ColumnLst, ColumnIndexStr As String
        ' Both arrays are filled from slot 1 upward and share the slot number. ColumnIndex holds
        ' the column name and VariableIndex holds the target variable index as text, so at most
        ' 270 columns can be mapped. Slot 0 stays empty.
        Dim ColumnIndex(270), VariableIndex(270) As String
        Dim Variable, ChildCriteriaStr, ChildOperatorStr, ChildColumnStr, ChildColumnTypeStr, VariableDataStr As String
        Dim dbBrowseChildIndex, dbBrowseIndex As Integer
        Dim WhereStr, OperatorStr, VariableValue, ArrayIndexStr, SQLstr As String
        Dim ArraysUsedFlag As Boolean
        Dim SchemaNameStr As String
        Dim SelectStr, SelectWhereStr, ArrayTagStr As String
        ' VariableIndexStr is an Integer despite its name. It holds the resolved variable index
        ' that is passed to SetVarRunTimeValue.
        Dim SelectColumnStrLen, VariableIndexStr As Integer
        ' A start and a length come from either a constant or a variable's runtime value. They
        ' choose which numbered array elements receive the returned rows.
        Dim ArrayStartIndex, ArrayLengthIndex, ArrayStartValue, ArrayLengthValue As Integer
        Dim ArrayStopValue As Integer
        Dim AggregateFcnFlg As Boolean
        Dim AggregateFcnCount As Integer
        ' Results reach the caller only through SetVarRunTimeValue; the function's own return
        ' value is never assigned, so it returns 0. The child index selects this cell's row of
        ' child settings, and the database index selects the command objects and driver type used
        ' below.
        dbBrowseChildIndex = strLogicCell_DBBrowser_ChildIndex(ChartIndex, CellIndex)
        dbBrowseIndex = intLogicCell_DBBrowser_DatabaseIndex(ChartIndex, CellIndex)
        ColumnLst = ""
        ' The schema name is looked up for this database and table, and it is placed in front of
        ' the table name in the FROM clause as Schema.Table.
        SchemaNameStr = DBBrowser_Rtn_SchemaName(dbBrowseIndex, strLogicCell_DBBrowser_Table(ChartIndex, CellIndex))
        'In this section, we are going to process the "Select" part of a Select statement which has to do with column names in the database
        If strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, CellIndex) = False Then
            ArraysUsedFlag = False
            AggregateFcnFlg = False
            ArraysUsedFlag = False
            Variable = ""
            OperatorStr = ""
            AggregateFcnFlg = False
            ' AggregateFcnCount is not reset per child. If any child produced an aggregate, every
            ' column read back later is written to the cell's single result variable and not to
            ' the per-child variables.
            AggregateFcnCount = 0
            For ArrayIndex = 1 To CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                ChildCriteriaStr = ""
                ColumnIndexStr = ""
                AggregateFcnFlg = False
                ' And binds tighter than Or, so this test is (chart 15 and cell 2) or (chart 14
                ' and cell 2). Only these two chart/cell pairs are checked for aggregate-function
                ' text.
                If ChartIndex = 15 And CellIndex = 2 Or ChartIndex = 14 And CellIndex = 2 Then
                    If strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) <> "" Then
                        ' The child's Variable field holds a variable index as text. The runtime
                        ' value of that variable is read, and if it is an aggregate expression,
                        ' that text itself becomes a select column.
                        Variable = GetVarRunTimeValue(CInt(strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex)), ChartIndex, CellIndex, "")
                        If IsSQLAggregateFunction(Variable) = True Then
                            AggregateFcnFlg = True
                            AggregateFcnCount = AggregateFcnCount + 1
                            ' The aggregate text is added with no separating comma.
                            ' SelectColumnCtr still counts it so that one reader column is read
                            ' back for it.
                            ColumnLst = ColumnLst & Variable ' NOTE: Variable is an inbuilt SQL aggregate function  should contain a leading space
                            SelectColumnCtr = SelectColumnCtr + 1
                        End If
                    End If
                End If
                ' This case has no variable, but it does have a column and a condition. The child
                ' adds only a WHERE term, " <operator> <column> <converted condition>", so each
                ' child's operator sits in front of its column. The first child's operator
                ' therefore follows "Where" directly.
                If AggregateFcnFlg = False And strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) = "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) <> "" Then
                    VariableValue = strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex)
                    VariableDataStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnStr = strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnTypeStr = strLogicCell_DBBrowserChild_ColumnType(dbBrowseChildIndex, ArrayIndex)
                    ChildOperatorStr = strLogicCell_DBBrowserChild_Operator(dbBrowseChildIndex, ArrayIndex)
                    ' DBBRowser_Where_VariableDataConversion turns the raw condition text into SQL
                    ' text according to the column type. The same call with "False" and 0 is used
                    ' in every pattern.
                    WhereStr = DBBRowser_Where_VariableDataConversion(VariableDataStr, ChildColumnTypeStr, "False", 0, ChartIndex, CellIndex)
                    SelectWhereStr = SelectWhereStr & " " & ChildOperatorStr & " " & ChildColumnStr & " " & WhereStr
                End If
                ' This case has a variable and a column but no condition. The column is only
                ' selected, and its value is later written to the child's variable.
                If AggregateFcnFlg = False And strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) = "" Then
                    VariableValue = strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex)
                    VariableDataStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnStr = strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnTypeStr = strLogicCell_DBBrowserChild_ColumnType(dbBrowseChildIndex, ArrayIndex)
                    ChildOperatorStr = strLogicCell_DBBrowserChild_Operator(dbBrowseChildIndex, ArrayIndex)
                    WhereStr = DBBRowser_Where_VariableDataConversion(VariableDataStr, ChildColumnTypeStr, "False", 0, ChartIndex, CellIndex)
                    ' Each selected column is followed by " ,". For example, columns Temp and Line
                    ' give " Temp , Line ,". The final comma is trimmed after the loop.
                    ColumnLst = ColumnLst & " " & ChildColumnStr & " ,"
                    SelectColumnCtr = SelectColumnCtr + 1
                    ' The column name and target variable share the slot number SelectColumnCtr.
                    ' Slot n is read back from reader ordinal n-1, so the order of children fixes
                    ' the order of columns and targets.
                    ColumnIndex(SelectColumnCtr) = ChildColumnStr
                    VariableIndex(SelectColumnCtr) = VariableValue
                End If
                ' This case has a variable, a column and a condition. The column is both selected
                ' and filtered, which combines the two patterns above.
                If AggregateFcnFlg = False And strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) <> "" Then
                    VariableValue = strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex)
                    VariableDataStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnStr = strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnTypeStr = strLogicCell_DBBrowserChild_ColumnType(dbBrowseChildIndex, ArrayIndex)
                    ChildOperatorStr = strLogicCell_DBBrowserChild_Operator(dbBrowseChildIndex, ArrayIndex)
                    WhereStr = DBBRowser_Where_VariableDataConversion(VariableDataStr, ChildColumnTypeStr, "False", 0, ChartIndex, CellIndex)
                    ColumnLst = ColumnLst & " " & ChildColumnStr & " ,"
                    SelectWhereStr = SelectWhereStr & " " & ChildOperatorStr & " " & ChildColumnStr & " " & WhereStr
                    SelectColumnCtr = SelectColumnCtr + 1
                    ColumnIndex(SelectColumnCtr) = ChildColumnStr
                    VariableIndex(SelectColumnCtr) = VariableValue
                End If
                ' A child that holds only a condition supplies trailing text that is appended
                ' verbatim after the FROM/WHERE part. If several children match, the last one
                ' wins.
                If AggregateFcnFlg = False And strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) = "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) = "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) <> "" Then
                    OperatorStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                End If
            Next
            'Delete last comma from the column string
            SelectColumnStrLen = Len(ColumnLst)
            ' The trim only runs when the list has more than one character. An empty list is left
            ' as is, which produces "Select  From ...".
            If SelectColumnStrLen > 1 Then
                ' In the example, " Temp , Line ," has length 14. Its 14th character is ",", so
                ' the first 13 characters " Temp , Line " are kept.
                If Mid(ColumnLst, SelectColumnStrLen, 1) = "," Then
                    ColumnLst = Mid(ColumnLst, 1, SelectColumnStrLen - 1)
                End If
            End If
            'This is where the SELECT statement string is defined and assembled
            SelectColumnStrLen = Len(SelectWhereStr)
            ' With no WHERE terms, the statement ends at the table name. Otherwise " Where " is
            ' followed by the concatenated terms.
            If SelectColumnStrLen = 0 Then
                SQLstr = "Select " & ColumnLst & " From " & SchemaNameStr & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex)
            Else
                SQLstr = "Select " & ColumnLst & " From " & SchemaNameStr & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " Where " & SelectWhereStr
            End If
            If OperatorStr <> "" Then
                SQLstr = SQLstr & " " & OperatorStr
            End If
            ' SelectStr is used only for logging here. Each driver branch below rebuilds it from
            ' SQLstr.
            SelectStr = "Select" & vbCrLf & SQLstr
            Call LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Delete", "Succeeded-" & SelectStr)
            ' The tracking entry starts as "Failed". If the driver type matches neither
            ' "NativeSQL" nor "ODBC", nothing runs and the entry keeps that value.
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & SelectStr
            ' The two driver checks are separate If blocks with identical logic. Each one reuses
            ' the command object stored for this database index and only replaces its text.
            If strDBBrowseDatabase_NativeOrODBCType(dbBrowseIndex) = "NativeSQL" Then
                myDBBrowserCommand(dbBrowseIndex).CommandText = SQLstr
                myDBBrowserCommand(dbBrowseIndex).CommandType = CommandType.Text
                SelectStr = SQLstr
                Call LogRecord("Trace", "modLogiclFunctions-DBBrowsert Select", SelectStr)
                Call LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Select", SelectStr)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = SelectStr
                Try
                    ' The reader is a shared module-level field. Only one Read is done, so only
                    ' the first returned row is used.
                    myDBBrowserReader = myDBBrowserCommand(dbBrowseIndex).ExecuteReader
                    myDBBrowserReader.Read()
                    ' HasRows is tested after the Read. With at least one row, the first row's
                    ' columns are copied to variables; with none, every mapped variable is
                    ' cleared.
                    If myDBBrowserReader.HasRows = True Then
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            If AggregateFcnCount > 0 Then
                                ' When an aggregate is present, all columns go to the cell's
                                ' result variable. With several columns, the last one written is
                                ' the value that remains.
                                VariableIndexStr = CInt(strLogicCell_DBBrowser_ResultVariable(ChartIndex, CellIndex))
                            Else
                                VariableIndexStr = CInt(VariableIndex(ReaderIndex))
                            End If
                            ' On the native driver, an empty column value, including a database
                            ' null whose ToString is empty, is stored as "0". The ODBC branch
                            ' stores the text unchanged.
                            If myDBBrowserReader(ReaderIndex - 1).ToString = "" Then
                                Call SetVarRunTimeValue(VariableIndexStr, "0", ChartIndex, CellIndex, "")
                            Else
                                Call SetVarRunTimeValue(VariableIndexStr, myDBBrowserReader(ReaderIndex - 1).ToString, ChartIndex, CellIndex, "")
                            End If
                        Next
                    Else
                        ' When there are no rows, every mapped variable is set to an empty string.
                        ' The value is taken from VariableIndex, even in the aggregate case.
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            VariableIndexStr = CInt(VariableIndex(ReaderIndex))
                            Call SetVarRunTimeValue(VariableIndexStr, "", ChartIndex, CellIndex, "")
                        Next
                    End If
                    ' The reader is closed on success. The catch block closes it too, so the
                    ' shared reader is not left open on this connection.
                    myDBBrowserReader.Close()
                Catch ex As Exception
                    ' A reader still open on the connection would block later commands on it, so
                    ' it is closed before the error is logged and recorded.
                    If myDBBrowserReader IsNot Nothing AndAlso Not myDBBrowserReader.IsClosed Then myDBBrowserReader.Close()
                    Call LogRecord("Error", "Logic Execute DBBrowser Select Error", SelectStr & ex.ToString)
                    ' On failure, the tracking entry is overwritten with "Failed", the statement
                    ' text and the exception, in place of the statement text set before execution.
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & SelectStr & vbCrLf & "Exception-" & ex.ToString
                End Try
            End If
            ' The ODBC path mirrors the native one: one Read, first row only, and values cleared
            ' when there are no rows. The exception is that empty values are not turned into "0".
            If strDBBrowseDatabase_NativeOrODBCType(dbBrowseIndex) = "ODBC" Then
                myDBBrowserODBCCommand(dbBrowseIndex).CommandText = SQLstr
                myDBBrowserODBCCommand(dbBrowseIndex).CommandType = CommandType.Text
                SelectStr = SQLstr
                Call LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Select", SelectStr)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = SelectStr
                Try
                    ' This uses the ODBC reader field, which is separate from the native reader,
                    ' so each driver closes only its own reader.
                    myDBBrowserODBCReader = myDBBrowserODBCCommand(dbBrowseIndex).ExecuteReader
                    myDBBrowserODBCReader.Read()
                    If myDBBrowserODBCReader.HasRows = True Then
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            If AggregateFcnCount > 0 Then
                                VariableIndexStr = CInt(strLogicCell_DBBrowser_ResultVariable(ChartIndex, CellIndex))
                            Else
                                VariableIndexStr = CInt(VariableIndex(ReaderIndex))
                            End If
                            ' Values are copied as their ToString text with no empty-to-"0"
                            ' substitution. An empty column therefore stores an empty string.
                            Call SetVarRunTimeValue(VariableIndexStr, myDBBrowserODBCReader(ReaderIndex - 1).ToString, ChartIndex, CellIndex, "")
                        Next
                    Else
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            VariableIndexStr = CInt(VariableIndex(ReaderIndex))
                            Call SetVarRunTimeValue(VariableIndexStr, "", ChartIndex, CellIndex, "")
                        Next
                    End If
                    myDBBrowserODBCReader.Close()
                Catch ex As Exception
                    ' The ODBC reader is closed on failure for the same reason as in the native
                    ' branch.
                    If myDBBrowserODBCReader IsNot Nothing AndAlso Not myDBBrowserODBCReader.IsClosed Then myDBBrowserODBCReader.Close()
                    Call LogRecord("Error", "Logic Execute DBBrowser Select Error", SelectStr & ex.ToString)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & SelectStr & vbCrLf & "Exception-" & ex.ToString
                End Try
            End If
        End If

        ' The array branch is a separate If and not an Else. It builds its statement the same way,
        ' but it writes each returned row into numbered array elements.
        If strLogicCell_DBBrowser_ArraysAreUsed(ChartIndex, CellIndex) = True Then
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, CellIndex) = "Constant" Then
                ' A constant start is parsed directly from the configured text.
                ArrayStartIndex = CInt(strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, CellIndex))
            End If
            If strLogicCell_DBBrowser_ArrayStart_Type(ChartIndex, CellIndex) = "Variable" Then
                ' CheckVariableIndex resolves a variable name to its index. The start then comes
                ' from that variable's current runtime value.
                ArrayStartValue = CheckVariableIndex(strLogicCell_DBBrowser_ArrayStart_Value(ChartIndex, CellIndex))
                ArrayStartIndex = CInt(GetVarRunTimeValue(ArrayStartValue, ChartIndex, CellIndex, ""))
            End If
            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then
                ArrayLengthIndex = CInt(strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, CellIndex))
            End If
            If strLogicCell_DBBrowser_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
                ' The length, like the start, comes either from a constant or from a named
                ' variable's runtime value.
                ArrayLengthValue = CheckVariableIndex(strLogicCell_DBBrowser_ArrayLength_Value(ChartIndex, CellIndex))
                ArrayLengthIndex = CInt(GetVarRunTimeValue(ArrayLengthValue, ChartIndex, CellIndex, ""))
            End If
            ' For example, start 3 and length 4 give stop 6, so elements 3 through 6 are filled.
            ' Start 0 and length 4 give stop 3, and because the counter begins at 0, elements 1
            ' through 3 are filled.
            ArrayStopValue = ArrayStartIndex + ArrayLengthIndex - 1
            ArraysUsedFlag = False
            AggregateFcnFlg = False
            ArraysUsedFlag = False
            Variable = ""
            ' The WHERE and trailing texts are reset here. ColumnLst and SelectColumnCtr still
            ' hold their initial empty and 0 values, because the non-array branch did not run.
            SelectWhereStr = ""
            OperatorStr = ""
            ' There is no aggregate check in this branch. The same four child patterns decide
            ' between selected columns, WHERE terms and trailing text.
            For ArrayIndex = 1 To CInt(strLogicCell_DBBrowser_ChildCount(ChartIndex, CellIndex))
                ChildCriteriaStr = ""
                ColumnIndexStr = ""
                'Pattern 0: If Variable = "" and Column <> "" and Condition <> "" then Where using a pass by value field
                If strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) = "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) <> "" Then
                    VariableValue = strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex)
                    VariableDataStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnStr = strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnTypeStr = strLogicCell_DBBrowserChild_ColumnType(dbBrowseChildIndex, ArrayIndex)
                    ChildOperatorStr = strLogicCell_DBBrowserChild_Operator(dbBrowseChildIndex, ArrayIndex)
                    WhereStr = DBBRowser_Where_VariableDataConversion(VariableDataStr, ChildColumnTypeStr, "False", 0, ChartIndex, CellIndex)
                    ' As in the non-array branch, each term is " <operator> <column> <converted
                    ' condition>".
                    SelectWhereStr = SelectWhereStr & " " & ChildOperatorStr & " " & ChildColumnStr & " " & WhereStr
                End If
                If strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) = "" Then
                    VariableValue = strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex)
                    VariableDataStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnStr = strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnTypeStr = strLogicCell_DBBrowserChild_ColumnType(dbBrowseChildIndex, ArrayIndex)
                    ChildOperatorStr = strLogicCell_DBBrowserChild_Operator(dbBrowseChildIndex, ArrayIndex)
                    WhereStr = DBBRowser_Where_VariableDataConversion(VariableDataStr, ChildColumnTypeStr, "False", 0, ChartIndex, CellIndex)
                    ColumnLst = ColumnLst & " " & ChildColumnStr & " ,"
                    SelectColumnCtr = SelectColumnCtr + 1
                    ColumnIndex(SelectColumnCtr) = ChildColumnStr
                    ' VariableIndex stores the base variable of each column. Array elements are
                    ' found later by name from that base variable.
                    VariableIndex(SelectColumnCtr) = VariableValue
                End If
                If strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) <> "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) <> "" Then
                    VariableValue = strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex)
                    VariableDataStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnStr = strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex)
                    ChildColumnTypeStr = strLogicCell_DBBrowserChild_ColumnType(dbBrowseChildIndex, ArrayIndex)
                    ChildOperatorStr = strLogicCell_DBBrowserChild_Operator(dbBrowseChildIndex, ArrayIndex)
                    WhereStr = DBBRowser_Where_VariableDataConversion(VariableDataStr, ChildColumnTypeStr, "False", 0, ChartIndex, CellIndex)
                    ColumnLst = ColumnLst & " " & ChildColumnStr & " ,"
                    SelectWhereStr = SelectWhereStr & " " & ChildOperatorStr & " " & ChildColumnStr & " " & WhereStr
                    SelectColumnCtr = SelectColumnCtr + 1
                    ColumnIndex(SelectColumnCtr) = ChildColumnStr
                    VariableIndex(SelectColumnCtr) = VariableValue
                End If
                If strLogicCell_DBBrowserChild_Variable(dbBrowseChildIndex, ArrayIndex) = "" And
                                    strLogicCell_DBBrowserChild_Column(dbBrowseChildIndex, ArrayIndex) = "" And
                                    strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex) <> "" Then
                    ' Trailing text comes from a condition-only child, and the last such child
                    ' wins.
                    OperatorStr = strLogicCell_DBBrowserChild_Condition(dbBrowseChildIndex, ArrayIndex)
                End If
            Next
            'Delete last comma from the column string

            SelectColumnStrLen = Len(ColumnLst)
            If SelectColumnStrLen > 1 Then
                If Mid(ColumnLst, SelectColumnStrLen, 1) = "," Then
                    ' The final " ," left by the column loop is removed here, the same way as in
                    ' the non-array branch.
                    ColumnLst = Mid(ColumnLst, 1, SelectColumnStrLen - 1)
                End If
            End If
            'This is where the SELECT statement string is defined and assembled
            SelectColumnStrLen = Len(SelectWhereStr)
            If SelectColumnStrLen = 0 Then
                SQLstr = "Select " & ColumnLst & " From " & SchemaNameStr & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex)
            Else
                SQLstr = "Select " & ColumnLst & " From " & SchemaNameStr & "." & strLogicCell_DBBrowser_Table(ChartIndex, CellIndex) & " Where " & SelectWhereStr
            End If
            If OperatorStr <> "" Then
                SQLstr = SQLstr & " " & OperatorStr
            End If
            ' The array length is added to the logged statement so the trace shows how many
            ' elements were requested.
            SelectStr = "Select" & vbCrLf & SQLstr & vbCrLf & "Array Length-" & ArrayLengthIndex
            Call LogRecord("Trace", "modLogiclFunctions-DBBrowser  Select", SelectStr)
            Call LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Select", "Succeeded-" & SelectStr)
            ' As before, the entry stays "Failed" unless a driver branch overwrites it.
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & SelectStr
            If strDBBrowseDatabase_NativeOrODBCType(dbBrowseIndex) = "NativeSQL" Then
                myDBBrowserCommand(dbBrowseIndex).CommandText = SQLstr
                myDBBrowserCommand(dbBrowseIndex).CommandType = CommandType.Text
                ' This text is what the tracking entry shows on success and what the failure entry
                ' embeds.
                SelectStr = "Select:" & SQLstr & ",Array Length = " & ArrayLengthIndex.ToString
                Call LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Select", SelectStr)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = SelectStr
                Try
                    myDBBrowserReader = myDBBrowserCommand(dbBrowseIndex).ExecuteReader
                    ' The counter starts one below the first element, because it is incremented
                    ' before use. A start of zero or less makes numbering begin at element 1.
                    If ArrayStartIndex > 0 Then
                        ArrayReaderCtr = ArrayStartIndex - 1
                    Else
                        ArrayReaderCtr = 0
                    End If
                    ' A row is fetched on every pass, and the loop continues only while the
                    ' counter is below the stop value. Extra rows are ignored once the requested
                    ' elements are filled.
                    Do While myDBBrowserReader.Read = True And ArrayReaderCtr < ArrayStopValue
                        ArrayReaderCtr = ArrayReaderCtr + 1
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            ' Under Option Strict Off, the integer counter is converted implicitly
                            ' to text, which becomes the element suffix.
                            ArrayIndexStr = ArrayReaderCtr
                            ' Each element is a separate variable named "<base name>_<n>". For
                            ' example, base Flow at counter 3 gives the tag Flow_3.
                            ArrayTagStr = strVarName(CInt(VariableIndex(ReaderIndex))) & "_" & ArrayIndexStr
                            VariableIndexStr = CheckVariableIndex(ArrayTagStr)
                            ' CheckVariableIndex returns -1 when no variable has that name. The
                            ' element is then logged as an error and skipped, while the other
                            ' columns in the row are still written.
                            If VariableIndexStr <> -1 Then
                                Call SetVarRunTimeValue(VariableIndexStr, myDBBrowserReader(ReaderIndex - 1).ToString, ChartIndex, CellIndex, "")
                            Else
                                Call LogRecord("Error", "modLogicFunctions-DBBrowser_Select", "Error in DBBRowser Select Tag Search:" & ArrayTagStr)
                            End If
                        Next
                    Loop
                    ' The reader is closed before padding, because the loop below only writes
                    ' variables.
                    myDBBrowserReader.Close()
                    ' If the query returned fewer rows than the length, the remaining elements up
                    ' to the stop value are set to empty strings. This keeps values from an
                    ' earlier run from remaining.
                    Do While ArrayReaderCtr < ArrayStopValue
                        ArrayReaderCtr = ArrayReaderCtr + 1
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            ArrayIndexStr = ArrayReaderCtr
                            ArrayTagStr = strVarName(CInt(VariableIndex(ReaderIndex))) & "_" & ArrayIndexStr
                            VariableIndexStr = CheckVariableIndex(ArrayTagStr)
                            If VariableIndexStr <> -1 Then
                                ' Padding writes an empty string to every mapped column of each
                                ' missing element.
                                Call SetVarRunTimeValue(VariableIndexStr, "", ChartIndex, CellIndex, "")
                            Else
                                Call LogRecord("Error", "modLogicFunctions-DBBrowser_Select", "Error in DBBRowser Select Tag Search:" & ArrayTagStr)
                            End If
                        Next
                    Loop
                Catch ex As Exception
                    ' On failure, the shared reader is closed if it is still open. Elements not
                    ' yet written keep their earlier values, because padding is skipped.
                    If myDBBrowserReader IsNot Nothing AndAlso Not myDBBrowserReader.IsClosed Then myDBBrowserReader.Close()
                    Call LogRecord("Error", "Logic Execute DBBrowser Select Error", ex.ToString)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & SelectStr & vbCrLf & "Exception-" & ex.ToString
                End Try
            End If
            ' The ODBC array path repeats the native one using the ODBC command and reader.
            If strDBBrowseDatabase_NativeOrODBCType(dbBrowseIndex) = "ODBC" Then
                myDBBrowserODBCCommand(dbBrowseIndex).CommandText = SQLstr
                myDBBrowserODBCCommand(dbBrowseIndex).CommandType = CommandType.Text
                SelectStr = "Select:" & SQLstr & ",Array Length = " & ArrayLengthIndex.ToString
                Call LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "DBBrowser Select", SelectStr)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = SelectStr
                Try
                    ' The counter's start rule and the stop value are the same as in the native
                    ' array path.
                    myDBBrowserODBCReader = myDBBrowserODBCCommand(dbBrowseIndex).ExecuteReader
                    If ArrayStartIndex > 0 Then
                        ArrayReaderCtr = ArrayStartIndex - 1
                    Else
                        ArrayReaderCtr = 0
                    End If
                    ' Each row fills element n of every mapped column until the stop value or the
                    ' end of the rows.
                    Do While myDBBrowserODBCReader.Read = True And ArrayReaderCtr < ArrayStopValue
                        ArrayReaderCtr = ArrayReaderCtr + 1
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            ArrayIndexStr = ArrayReaderCtr
                            ArrayTagStr = strVarName(CInt(VariableIndex(ReaderIndex))) & "_" & ArrayIndexStr
                            ' A missing element name returns -1 and is logged instead of written.
                            VariableIndexStr = CheckVariableIndex(ArrayTagStr)
                            If VariableIndexStr <> -1 Then
                                Call SetVarRunTimeValue(VariableIndexStr, myDBBrowserODBCReader(ReaderIndex - 1).ToString, ChartIndex, CellIndex, "")
                            Else
                                Call LogRecord("Error", "modLogicFunctions-DBBRowser Select", "Error in DBBRowser Select Tag Search:" & ArrayTagStr)
                            End If
                        Next
                    Loop
                    ' Closing happens before padding, as in the native path.
                    myDBBrowserODBCReader.Close()
                    ' Elements beyond the returned rows are cleared up to the stop value.
                    Do While ArrayReaderCtr < ArrayStopValue
                        ArrayReaderCtr = ArrayReaderCtr + 1
                        For ReaderIndex As Integer = 1 To CInt(SelectColumnCtr)
                            ArrayIndexStr = ArrayReaderCtr
                            ArrayTagStr = strVarName(CInt(VariableIndex(ReaderIndex))) & "_" & ArrayIndexStr
                            VariableIndexStr = CheckVariableIndex(ArrayTagStr)
                            If VariableIndexStr <> -1 Then
                                Call SetVarRunTimeValue(VariableIndexStr, "", ChartIndex, CellIndex, "")
                            Else
                                Call LogRecord("Error", "modLogicFunctions-DBBrowser Select", "Error in DBBRowser Select Tag Search:" & ArrayTagStr)
                            End If
                        Next
                    Loop
                Catch ex As Exception
                    ' The ODBC reader is closed on failure, and the exception is recorded in the
                    ' tracking entry.
                    If myDBBrowserODBCReader IsNot Nothing AndAlso Not myDBBrowserODBCReader.IsClosed Then myDBBrowserODBCReader.Close()
                    Call LogRecord("Error", "Logic Execute DBBrowser Select Error", ex.ToString)
                    debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = "Failed" & vbCrLf & SelectStr & vbCrLf & "Exception-" & ex.ToString
                End Try
            End If
        End If
    End Function


End Module
