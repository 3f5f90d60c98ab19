' Runs three kinds of logic-chart cell actions: calling a stored procedure through one of the
' shared database browser commands, building a ZPL label and writing it to a barcode printer's
' network stream, and sending a file to a network printer. Every routine reads its settings from
' module-level arrays indexed by chart and cell. Per-field settings live in child arrays indexed
' by a child index and a 1-based field number. Stored procedure results go back into runtime
' variables through SetVarRunTimeValue, and each routine leaves a trace string in
' debugLogicChartTracking_DetailedLoggingData. ExecutePrintBarcode calls
' ExecutePrintBarcode_ReformatFieldData before building the label, because that routine rewrites
' the stored display labels in place into the ZPL codes the label builder concatenates.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Ports
Imports System.Data
Imports System.Data.OleDb
Imports System.Web.Mail
Imports System.Math
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.DateAndTime
Partial Module modLogicFunctions


    ''' <summary>
    ''' Binds configured inputs and outputs to the shared command for the cell's database index,
    ''' runs it, and copies output values into runtime variables. Any exception inside the Try is
    ''' logged, stored in the cell's trace, and recorded as the database's last error, so the caller
    ''' never sees it.
    ''' </summary>
    Public Sub ExecuteStoredProcedure(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)
        Dim sqlCommand As String
        Dim i As Integer
        Dim intNumberOfResults As Integer = 0
        Dim intNumberOfInputs As Integer = 0
        Dim stringValueHolder As String
        Dim stringNameHolder As String
        Dim intValueHolder As Integer
        Dim floatValueHolder As Double
        Dim tempDeviceString As String
        Dim tempFloatNumber As Double
        Dim varIndex As String
        Dim procStatus As String
        Dim DatabaseIndex As Integer
        Dim ChildIndex As Integer
        Dim logString As String = ""
        Dim inputParameters As String = ""
        Dim outputParameters As String = ""
        procStatus = "Starting"
        Dim procName As String
        ' Captured before the Try so the Catch block can name the procedure in the last-error
        ' message.
        procName = strLogicCell_StoredProcedure_Name(ChartIndex, CellIndex)
        ' A non-numeric count leaves the value at 0, so the input loop below is skipped entirely;
        ' the same holds for the result count.
        If IsNumeric(strLogicCell_StoredProcedure_NumberOfInputs(ChartIndex, CellIndex)) Then
            intNumberOfInputs = CInt(strLogicCell_StoredProcedure_NumberOfInputs(ChartIndex, CellIndex))
        End If
        If IsNumeric(strLogicCell_StoredProcedure_NumberOfResults(ChartIndex, CellIndex)) Then
            intNumberOfResults = CInt(strLogicCell_StoredProcedure_NumberOfResults(ChartIndex, CellIndex))
        End If

        ' If the child index text is not numeric, ChildIndex keeps its default of 0, and the child
        ' arrays are read at row 0.
        If IsNumeric(strLogicCell_StoredProcedure_ChildIndex(ChartIndex, CellIndex)) Then
            ChildIndex = CInt(strLogicCell_StoredProcedure_ChildIndex(ChartIndex, CellIndex))
        End If
        Try

            procStatus = "BuildingUpCommand"
            DatabaseIndex = intLogicCell_StoredProcedure_DatabaseIndex(ChartIndex, CellIndex)
            ' The command text is reassigned only when it differs from the configured name; either
            ' way it ends up equal to the procedure name.
            If myDBBrowserCommand(DatabaseIndex).CommandText = strLogicCell_StoredProcedure_Name(ChartIndex, CellIndex) Then
            Else
                myDBBrowserCommand(DatabaseIndex).CommandText = strLogicCell_StoredProcedure_Name(ChartIndex, CellIndex)
            End If
            myDBBrowserCommand(DatabaseIndex).CommandType = CommandType.StoredProcedure
            ' The command object is shared by every cell that uses this database index, so
            ' parameters from the previous call must be cleared or they would pile up.
            myDBBrowserCommand(DatabaseIndex).Parameters.Clear()
            ' Despite its name, sqlCommand holds the text of the current input value, not SQL.
            sqlCommand = ""

            procStatus = "AssigningInputs"
            If intNumberOfInputs > 0 Then
                ' Inputs are numbered from 1. If an input's source type is neither Constant nor
                ' Variable, sqlCommand keeps the previous input's value, or "" for the first
                ' input.
                For i = 1 To intNumberOfInputs
                    If strLogicCell_StoredProcedureChild_Input_DataSourceType(ChildIndex, i) = "Constant" Then
                        sqlCommand = strLogicCell_StoredProcedureChild_Input_DataSource(ChildIndex, i)
                    End If
                    If strLogicCell_StoredProcedureChild_Input_DataSourceType(ChildIndex, i) = "Variable" Then
                        ' The configured source is a variable name, resolved to an index and then
                        ' read as text in this chart and cell context.
                        varIndex = CStr(GetVariableIndex(strLogicCell_StoredProcedureChild_Input_DataSource(ChildIndex, i)))
                        sqlCommand = GetVarRunTimeValue(CInt(varIndex), ChartIndex, CellIndex, "")
                    End If
                    stringNameHolder = strLogicCell_StoredProcedureChild_Input_Name(ChildIndex, i)
                    ' CInt uses banker's rounding, so an input of "2.5" becomes 2 and "3.5"
                    ' becomes 4. A non-numeric value is only logged, and no parameter is added for
                    ' that input.
                    If strLogicCell_StoredProcedureChild_Input_DataType(ChildIndex, i) = "IntegerNumber" Then
                        If IsNumeric(sqlCommand) Then
                            intValueHolder = CInt(sqlCommand)
                            myDBBrowserCommand(DatabaseIndex).Parameters.AddWithValue(stringNameHolder, intValueHolder)
                        Else
                            LogRecord("Error", "ExecuteStoredfProcedure", "Non Numeric input value for stored procedure")
                        End If
                    End If
                    If strLogicCell_StoredProcedureChild_Input_DataType(ChildIndex, i) = "FloatNumber" Then
                        If IsNumeric(sqlCommand) Then
                            floatValueHolder = CDbl(sqlCommand)
                            myDBBrowserCommand(DatabaseIndex).Parameters.AddWithValue(stringNameHolder, floatValueHolder)
                        Else
                            LogRecord("Error", "ExecuteStoredfProcedure", "Non Numeric input value for stored procedure")
                        End If
                    End If
                    ' String inputs are passed unchanged. An input whose data type matches none of
                    ' the three names adds no parameter.
                    If strLogicCell_StoredProcedureChild_Input_DataType(ChildIndex, i) = "String" Then
                        stringValueHolder = sqlCommand
                        myDBBrowserCommand(DatabaseIndex).Parameters.AddWithValue(stringNameHolder, stringValueHolder)
                    End If
                Next
            End If
            procStatus = "AssigningResults"

            ' Output parameters are added after all inputs, so the parameter collection lists
            ' inputs first and outputs second, in configured order.
            If intNumberOfResults > 0 Then
                For i = 1 To intNumberOfResults

                    stringNameHolder = strLogicCell_StoredProcedureChild_Result_Name(ChildIndex, i)
                    ' The log's input section is built from the result names, each written as
                    ' "Parameter name-".
                    inputParameters = inputParameters & "Parameter " & stringNameHolder & "-"
                    If strLogicCell_StoredProcedureChild_Result_DataType(ChildIndex, i) = "IntegerNumber" Or strLogicCell_StoredProcedureChild_Result_DataType(ChildIndex, i) = "FloatNumber" Then
                        ' Numeric outputs are seeded with the Integer 0, which gives them an
                        ' integer type. They are then looked up by name and switched to Output
                        ' direction.
                        myDBBrowserCommand(DatabaseIndex).Parameters.AddWithValue(stringNameHolder, 0)
                        myDBBrowserCommand(DatabaseIndex).Parameters(stringNameHolder).Direction = ParameterDirection.Output
                    End If
                    If strLogicCell_StoredProcedureChild_Result_DataType(ChildIndex, i) = "String" Then
                        myDBBrowserCommand(DatabaseIndex).Parameters.AddWithValue(stringNameHolder, "")
                        myDBBrowserCommand(DatabaseIndex).Parameters(stringNameHolder).Direction = ParameterDirection.Output
                        ' String outputs need an explicit size; 255 caps the length of the
                        ' returned text.
                        myDBBrowserCommand(DatabaseIndex).Parameters(stringNameHolder).Size = 255
                    End If
                Next
            End If


            procStatus = "IssueingCommand"
            ' Output parameter values are filled in only by this call, so the gathering loop must
            ' run after it.
            myDBBrowserCommand(DatabaseIndex).ExecuteNonQuery()
            procStatus = "GatheringResults"
            If intNumberOfResults > 0 Then
                outputParameters = ""
                For i = 1 To intNumberOfResults
                    stringNameHolder = strLogicCell_StoredProcedureChild_Result_Name(ChildIndex, i)
                    outputParameters = outputParameters & stringNameHolder & "-"
                    ' The target variable is resolved by name, the same way as input variables.
                    varIndex = CStr(GetVariableIndex(strLogicCell_StoredProcedureChild_Result_Variable(ChildIndex, i)))
                    ' A DBNull output leaves the target variable untouched, and the log line for
                    ' it shows only the name and "-".
                    If IsDBNull(myDBBrowserCommand(DatabaseIndex).Parameters(stringNameHolder).Value) Then
                        'Dont do anything if the value is a DBNull
                    Else
                        If strLogicCell_StoredProcedureChild_Result_DataType(ChildIndex, i) = "IntegerNumber" Or strLogicCell_StoredProcedureChild_Result_DataType(ChildIndex, i) = "FloatNumber" Then
                            ' Integer and float results both pass through Double. An output of 42
                            ' is stored as "42" and 3.5 as "3.5". ToString follows the current
                            ' culture's decimal separator.
                            tempFloatNumber = CDbl(myDBBrowserCommand(DatabaseIndex).Parameters(stringNameHolder).Value)
                            SetVarRunTimeValue(CInt(varIndex), tempFloatNumber.ToString, ChartIndex, CellIndex, "")
                            outputParameters = outputParameters & tempFloatNumber.ToString
                        End If
                        If strLogicCell_StoredProcedureChild_Result_DataType(ChildIndex, i) = "String" Then
                            tempDeviceString = CStr(myDBBrowserCommand(DatabaseIndex).Parameters(stringNameHolder).Value)
                            SetVarRunTimeValue(CInt(varIndex), tempDeviceString, ChartIndex, CellIndex, "")
                            outputParameters = outputParameters & tempDeviceString
                        End If
                    End If
                    outputParameters = outputParameters & vbCrLf
                Next
            End If
            logString = "Called procedure name-" & strLogicCell_StoredProcedure_Name(ChartIndex, CellIndex) & vbCrLf & "Inputs to the Stored Procedure:" & vbCrLf & inputParameters & "Outputs from the Stored Procedure:" & vbCrLf & outputParameters
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logString
        Catch ex As Exception
            ' Holds whatever input and output text was gathered before the failure, followed by
            ' the full exception text.
            logString = "Called procedure name-" & strLogicCell_StoredProcedure_Name(ChartIndex, CellIndex) & vbCrLf & "Inputs to the Stored Procedure:" & vbCrLf & inputParameters & "Outputs from the Stored Procedure:" & vbCrLf & outputParameters & "Exception from DB-" & ex.ToString
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logString
            LogRecord("Error", "ExecuteStoredProcedure", ex.ToString)
            ' procName is joined with no separator, so a procedure named P1 yields "Failed to
            ' Execute Stored ProcedureP1".
            DBBrowserDB_SetLastError(DatabaseIndex, "Failed to Execute Stored Procedure" & procName, ChartIndex, CellIndex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one ZPL label from the cell's configured fields and writes it as ASCII to the named
    ''' printer's network stream, unless that printer is disabled. The label is logged whether or
    ''' not it was sent.
    ''' </summary>
    Public Sub ExecutePrintBarcode(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)
        Dim i As Integer
        Dim logString As String
        Dim locationName As String
        Dim printerName As String
        Dim childIndex As Integer
        Dim printerType As String = ""
        Dim bcPrinterIndex As Integer
        Dim verifiedPrinter As Boolean
        Dim bytesToSend As Byte()
        Dim zebraText(25) As String
        Dim iPosX(25) As Integer
        Dim iPosY(25) As Integer
        Dim sourceData(25) As String
        Dim tempString As String
        Dim numberOfFields As Integer
        Dim zebraField As String
        Dim zebraPrintString As String


        locationName = strLogicCellName(ChartIndex, CellIndex)
        printerName = strLogicCell_PrintBarcode_PrinterName(ChartIndex, CellIndex)
        verifiedPrinter = False
        ' The first printer whose name matches wins. If none matches, an error is logged but the
        ' label is still built, and printerType stays "", so nothing is sent.
        For i = 1 To intCurrentNumberOfBCPrinters
            If printerName = strBCPrinter_Name(i) Then
                verifiedPrinter = True
                bcPrinterIndex = i
                printerType = strBCPrinter_Type(bcPrinterIndex)
                ' Setting the loop variable to its upper bound makes Next end the loop after this
                ' pass.
                i = intCurrentNumberOfBCPrinters
            End If
        Next
        If Not verifiedPrinter Then
            LogRecord("Error", "ExecutePrintBarcode", "Failed to find printer " & printerName)
        End If
        ' CInt throws on non-numeric text, and nothing here catches it. zebraText holds indexes 0
        ' to 25, so field numbers 1 to 25 fit.
        numberOfFields = CInt(strLogicCell_PrintBarcode_NumberOfFields(ChartIndex, CellIndex))
        childIndex = CInt(strLogicCell_PrintBarcode_ChildIndex(ChartIndex, CellIndex))

        ' Must run before the loop: it turns labels such as "Rotated 90" or "Yes" into the single
        ' letters concatenated below.
        ExecutePrintBarcode_ReformatFieldData(ChartIndex, CellIndex)
        ' ^XA opens the label format and ^XZ closes it, with each field's commands placed between
        ' them.
        zebraPrintString = "^XA"
        For i = 1 To numberOfFields
            ' If a field's source type matches none of the three, tempString keeps the previous
            ' field's value.
            If strLogicCell_PrintBarcodeChild_SourceType(childIndex, i) = "Constant" Then
                tempString = strLogicCell_PrintBarcodeChild_Source(childIndex, i)
            End If
            If strLogicCell_PrintBarcodeChild_SourceType(childIndex, i) = "Device" Then
                tempString = DeviceValue
            End If
            If strLogicCell_PrintBarcodeChild_SourceType(childIndex, i) = "Variable" Then
                ' Unlike the stored procedure inputs, the Variable source here is already a
                ' numeric variable index, not a name.
                tempString = GetVarRunTimeValue(CInt(strLogicCell_PrintBarcodeChild_Source(childIndex, i)), ChartIndex, CellIndex, "")
            End If
            zebraText(i) = ""
            zebraField = ""
            ' ^FO sets the field origin from the configured X and Y positions.
            zebraField = "^FO" & strLogicCell_PrintBarcodeChild_PositionX(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_PositionY(childIndex, i)
            If strLogicCell_PrintBarcodeChild_FieldType(childIndex, i) = "Text" Then
                ' For example, font 0, orientation N, height 30, width 20 at position 50,100 with
                ' data ABC gives "^FO50,100^A0N,30,20^FDABC^FS".
                zebraField = zebraField & "^A" & strLogicCell_PrintBarcodeChild_Text_FontName(childIndex, i) & strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_Text_Height(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_Text_Width(childIndex, i) & "^FD" & tempString & "^FS"
                zebraText(i) = zebraField
            End If
            If strLogicCell_PrintBarcodeChild_FieldType(childIndex, i) = "Data Matrix" Then
                ' Data Matrix fields emit orientation, cell height and ECC after ^BX, followed by
                ' the data.
                zebraField = zebraField & "^BX" & strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_DMX_CellHeight(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_DMX_ECC(childIndex, i) & "^FD" & tempString & "^FS"
                zebraText(i) = zebraField
            End If
            If strLogicCell_PrintBarcodeChild_FieldType(childIndex, i) = "Code 39" Then
                ' Code 39 takes five settings in order: orientation, check digit, height, print
                ' text and print text above. The Y/N values come from the reformat step.
                zebraField = zebraField & "^B3" & strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_C39_CheckDigit(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_C39_Height(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_C39_PrintText(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(childIndex, i) & "^FD" & tempString & "^FS"
                zebraText(i) = zebraField
            End If
            If strLogicCell_PrintBarcodeChild_FieldType(childIndex, i) = "Box" Then
                ' Box fields carry no ^FD data, so the source value is not printed for them.
                zebraField = zebraField & "^GB" & strLogicCell_PrintBarcodeChild_Box_Width(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_Box_Height(childIndex, i) & "," & strLogicCell_PrintBarcodeChild_Box_LineThickness(childIndex, i) & "^FS"
                zebraText(i) = zebraField
            End If

            ' A field type that matches none of the four adds "" here, so that field produces no
            ' ZPL.
            zebraPrintString = zebraPrintString & zebraText(i)
        Next
        zebraPrintString = zebraPrintString & "^XZ"


        If printerType = "Network" Then

            ' Encoding.ASCII replaces any non-ASCII character in the label with "?".
            bytesToSend = System.Text.Encoding.ASCII.GetBytes(zebraPrintString)
            ' A printer marked Disabled "Yes" gets nothing written, but the built string is still
            ' logged below.
            If strBCPrinter_Disabled(bcPrinterIndex) <> "Yes" Then
                networkStreamBCprinter(bcPrinterIndex).Write(bytesToSend, 0, bytesToSend.Length)
            Else
                'In demo mode, stream would be null and we might as well dump the string to the log for debug checking

            End If

        End If


        If printerType = "COMPort" Then


        End If
        ' tempString here is only the source value of the last field processed, not of every
        ' field.
        logString = "Source-" & tempString & vbCrLf & "Number of Fields-" & numberOfFields.ToString & vbCrLf & "Zebra Code-" & zebraPrintString

        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = logString
        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "Print Bar Code", logString)
        ' The full ZPL string is also passed to LogRecord, under the "Error" category.
        LogRecord("Error", "ZPL String :", logString)

    End Sub
    ''' <summary>
    ''' Finds the network printer's address by name and sends a file to it, choosing the print
    ''' routine by the file's extension.
    ''' </summary>
    Public Sub ExecuteNetworkPrinter(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)

        Dim fileName As String
        Dim i As Short
        Dim locationAddress As String
        Dim fileExtension As String

        ' The first name match is used. With no match, locationAddress stays Nothing and is still
        ' passed to the print routines.
        For i = 1 To intCurrentNumberOfNetworkPrinters
            If strNetworkPrinter_Name(i) = strLogicCell_Network_PrinterName(ChartIndex, CellIndex) Then
                locationAddress = strNetworkPrinter_Address(i)
                Exit For
            End If
        Next

        If strLogicCell_Network_Printer_SourceType(ChartIndex, CellIndex) = "Variable" Then
            fileName = strLogicCell_Network_Printer_SourceData(ChartIndex, CellIndex)
            ' For a Variable source, the configured text is a variable name; the file name is that
            ' variable's runtime value.
            fileName = GetVarRunTimeValue(GetVariableIndex(strLogicCell_Network_Printer_SourceData(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        Else
            fileName = strLogicCell_Network_Printer_SourceData(ChartIndex, CellIndex)
        End If

        ' GetExtension keeps the dot, and UCase makes the match case-insensitive, so "Label.pdf"
        ' gives ".PDF". A file with no extension, or any other extension, prints nothing.
        fileExtension = UCase(Path.GetExtension(fileName))

        If fileExtension = ".PS" Then
            PrintPostScriptFileDirectlyToPrinter(locationAddress, fileName)
        End If
        If fileExtension = ".PDF" Then
            PrintPDFFileDirectlyToPrinter(locationAddress, fileName)
        End If
        If fileExtension = ".TXT" Then
            PrintTxtFileDirectlyToPrinter(locationAddress, fileName)
        End If

    End Sub

    ''' <summary>
    ''' Rewrites each field's display labels in place into the codes ZPL expects, for fields 1 to
    ''' the configured count. Matches are exact and case-sensitive. Values already converted, or not
    ''' recognised, are left unchanged, so calling this again on the same cell is harmless.
    ''' </summary>
    Public Sub ExecutePrintBarcode_ReformatFieldData(ByVal ChartIndex As Integer, ByVal CellIndex As Integer)
        Dim childIndex As Integer
        Dim j As Integer
        Dim numberOfFields As Integer

        childIndex = CInt(strLogicCell_PrintBarcode_ChildIndex(ChartIndex, CellIndex))
        numberOfFields = CInt(strLogicCell_PrintBarcode_NumberOfFields(ChartIndex, CellIndex))
        For j = 1 To numberOfFields
            'ZPLPrinter Data Matrix orientation - either normal, rotated 90 degrees, rotated 180 degrees, rotated 270 degrees
            'In the application, radio buttons shown on the screen
            'Value is held as normal, rotated 90, 180, 270
            'Need to convert to N, R, I, B
            If strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "Normal" Then strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "N"
            ' The checks run one after another, so a value just set to "N" cannot match any later
            ' label and is not converted twice.
            If strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "Rotated 90" Then strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "R"
            If strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "Rotated 180" Then strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "I"
            If strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "Rotated 270" Then strLogicCell_PrintBarcodeChild_DMX_Orientation(childIndex, j) = "B"
            'ZPLPrinter Data Matrix CharSet - either numeric, uppercase alphanumeric, uppercase alphanumeric +space + comma + period + slash, 
            'uppercase alphanumeric + space, full 128 ASCII 7 Bit Set, full 256 ISO 8 Bit Set
            'In the application, it is a drop list.
            'Values are held as Numeric, UpperCase Alphanumeric, UpperCase Alphanumeric + space + comma + period + slash and dash
            'UpperCase + Alphanumeric + Space, Full 128 ASCII 7-bit Set, Full 256 ISO 8-bit Set
            'Need to convert to 1, 2, 3, 4, 5, 6
            If strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "Numeric" Then strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "1"
            ' The character set labels must match exactly. A label with different wording or case
            ' keeps its text.
            If strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "Uppercase Alphanumeric" Then strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "2"
            If strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "Uppercase Alphanumeric + space , period, comma, dash, and slash" Then strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "3"
            If strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "Uppercase Alphanumeric + space" Then strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "4"
            If strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "Full 128 ASCII 7-bit set" Then strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "5"
            If strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "Full 256 ISO 8-bit set" Then strLogicCell_PrintBarcodeChild_DMX_CharSet(childIndex, j) = "6"
            'ZPLPRinter Data Matrix Aspect ratio - Either square or rectangle
            'In the app, radio buttons shown on the screen
            'Values are held as Square and Rectangle
            'Need to convert to 1 and 2 
            If strLogicCell_PrintBarcodeChild_DMX_AspectRatio(childIndex, j) = "Square" Then strLogicCell_PrintBarcodeChild_DMX_AspectRatio(childIndex, j) = "1"
            ' Any aspect ratio other than these two labels is left as it was.
            If strLogicCell_PrintBarcodeChild_DMX_AspectRatio(childIndex, j) = "Rectangle" Then strLogicCell_PrintBarcodeChild_DMX_AspectRatio(childIndex, j) = "2"

            'ZPLPrinter Text Orientation - either normal, rotated 90 degrees, rotated 180 degrees, rotated 270 degrees
            'In the application, radio buttons shown on the screen
            'Value is held as normal, rotated 90, 180, 270
            'Need to convert to N, R, I, B
            If strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "Normal" Then strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "N"
            ' Same mapping as the Data Matrix orientation, applied to the text field's own
            ' setting.
            If strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "Rotated 90" Then strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "R"
            If strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "Rotated 180" Then strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "I"
            If strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "Rotated 270" Then strLogicCell_PrintBarcodeChild_Text_Orientation(childIndex, j) = "B"

            'ZPLPrinter Code 39 Orientation - either normal, rotated 90 degrees, rotated 180 degrees, rotated 270 degrees
            'In the application, radio buttons shown on the screen
            'Value is held as normal, rotated 90, 180, 270
            'Need to convert to N, R, I, B
            If strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "Normal" Then strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "N"
            ' Same mapping again, for the Code 39 orientation setting.
            If strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "Rotated 90" Then strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "R"
            If strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "Rotated 180" Then strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "I"
            If strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "Rotated 270" Then strLogicCell_PrintBarcodeChild_C39_Orientation(childIndex, j) = "B"
            'ZPLPrinter Code 39 Check Digit - either yes or no - believe it adds the mod 43 check digit to the end of the data field
            'In the application, radio buttons shown on the screen
            'Values are held as Yes and No
            'Need to convert to Y and N
            If strLogicCell_PrintBarcodeChild_C39_CheckDigit(childIndex, j) = "Yes" Then strLogicCell_PrintBarcodeChild_C39_CheckDigit(childIndex, j) = "Y"
            ' "N" here means No, not Normal; each setting lives in its own array, so the two codes
            ' never collide.
            If strLogicCell_PrintBarcodeChild_C39_CheckDigit(childIndex, j) = "No" Then strLogicCell_PrintBarcodeChild_C39_CheckDigit(childIndex, j) = "N"
            'ZPLPrinter Code 39 Print Text - either yes or no
            'In the application, radio buttons shown on the screen
            'Values are held as Yes and No
            'Need to convert to Y and N
            If strLogicCell_PrintBarcodeChild_C39_PrintText(childIndex, j) = "Yes" Then strLogicCell_PrintBarcodeChild_C39_PrintText(childIndex, j) = "Y"
            ' Converted the same way as the check digit, into the fourth Code 39 setting.
            If strLogicCell_PrintBarcodeChild_C39_PrintText(childIndex, j) = "No" Then strLogicCell_PrintBarcodeChild_C39_PrintText(childIndex, j) = "N"
            'ZPLPrinter Code 39 Print Text Above Code - either yes or no
            'In the application, radio buttons shown on the screen
            'Values are held as Yes and No
            'Need to convert to Y and N
            If strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(childIndex, j) = "Yes" Then strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(childIndex, j) = "Y"
            ' Converted the same way, into the fifth Code 39 setting.
            If strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(childIndex, j) = "No" Then strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(childIndex, j) = "N"
            'Color of lines in a box - either black or white! Literally!
            If strLogicCell_PrintBarcodeChild_Box_LineColor(childIndex, j) = "Black" Then strLogicCell_PrintBarcodeChild_Box_LineColor(childIndex, j) = "B"
            ' Box line colour becomes "B" or "W"; any other value is left unchanged.
            If strLogicCell_PrintBarcodeChild_Box_LineColor(childIndex, j) = "White" Then strLogicCell_PrintBarcodeChild_Box_LineColor(childIndex, j) = "W"
        Next

    End Sub

End Module
