Imports System.Reflection

''' <summary>
''' Logic-cell dialogs: each cell type's dialog opened as the chart editor opens it for
''' cell 2 of chart 1 of a copy of the sample configuration, edited and OKed; the cell's fields are
''' checked, then saved and loaded back.
''' </summary>
<Collection("Configuration")>
Public Class CellDialogsTests

    Public Sub New()
        UseSampleConfig()
        LoadAllConfig()
    End Sub

    ''' <summary>Cell 2 of chart 1 becomes a blank cell of the type; its dialog, shown as the chart editor picks it.</summary>
    Private Shared Function Open(type As String) As Object
        ' Each two-dimensional string field whose name starts with strLogicCell_ is found by
        ' reflection and its (1, 2) entry is cleared, so nothing from the sample's cell 2 carries
        ' over into the new blank cell. The type filter leaves out strLogicCell_ fields of any
        ' other shape, which would not cast to String(,).
        For Each f In GetType(modDeclaration).GetFields().Where(Function(fi) fi.Name.StartsWith("strLogicCell_") AndAlso fi.FieldType Is GetType(String(,)))
            CType(f.GetValue(Nothing), String(,))(1, 2) = Nothing
        Next
        ' The type and name are set after the clearing loop so that the loop does not wipe them.
        ' The cell's type is what ChooseActionForm later uses to pick the dialog.
        strLogicCellType(1, 2) = type
        strLogicCellName(1, 2) = "C2"
        ' The chart is rebuilt from the module fields, which fills cells. Without this step
        ' cells(0, 2) would not reflect the type just written.
        Call New uclLogicEditor().loadChart(1)
        ' The return type is Object so that each test can assign the result straight to its own
        ' dialog class. If the editor picks a different dialog for the type, the test fails at
        ' that assignment rather than later.
        Dim dlg As Form = cells(0, 2).ChooseActionForm()
        ' Show is non-modal, so the test keeps control and can set the dialog's controls directly
        ' before clicking its buttons.
        dlg.Show()
        Return dlg
    End Function

    ''' <summary>OKs the dialog (it must close with no message), then checks the cell's fields as Kept does.</summary>
    Private Shared Sub OkAndReload(dlg As Form, ok As Button, expected() As String, ParamArray fields() As String)
        ' The OK click must bring up no message at all.
        Assert.Equal("", RunAndCloseMessage(Sub() Click(ok)))
        ' Closing a form that was shown non-modally disposes it. IsDisposed is therefore the
        ' evidence that OK validated the input and closed the dialog, instead of refusing and
        ' staying open.
        Assert.True(dlg.IsDisposed)
        Kept(expected, fields)
    End Sub

    ''' <summary>Checks the cell's strLogicCell_* fields, then again after a save and reload.</summary>
    Private Shared Sub Kept(expected() As String, ParamArray fields() As String)
        ' read is a lambda, so the reflection lookup runs again after the reload and reads the
        ' arrays as they are then. Field names are passed without the strLogicCell_ prefix, so
        ' "If_Source_" reads strLogicCell_If_Source_(1, 2). A misspelled name makes GetField
        ' return Nothing, and the read then throws.
        Dim read = Function() fields.Select(Function(f) CStr(CType(GetType(modDeclaration).GetField("strLogicCell_" & f).GetValue(Nothing), String(,))(1, 2))).ToArray()
        Assert.Equal(expected, read())
        ' The save must also run without a message. LoadAllConfig then replaces the fields with
        ' what was saved, so the second check proves the values survived the file round trip and
        ' are not just what the dialog wrote into memory.
        Assert.Equal("", RunAndCloseMessage(Sub() SaveAllConfig363()))
        LoadAllConfig()
        Assert.Equal(expected, read())
    End Sub

    <Fact>
    Public Sub NewCell_NotUsed_SetsTheCellTheDialogWasOpenedFor()
        ' The chart is loaded here without Open, so cell 2 stays as the sample has it. The
        ' double-click below relies on cell 2 being empty there.
        Call New uclLogicEditor().loadChart(1)
        intCurrentLogicIndex = 1 : intCurrentLogicCellIndex = 1   ' the Math cell was clicked last
        ' A double-click on the label of the empty cell 0 2 opens dlgNewCell; "Set to Not Used" is pressed.
        WithModal(Sub() cells(0, 2).lblNoImage.GetType().GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cells(0, 2).lblNoImage, {EventArgs.Empty}),
                  Sub(f) Click(CType(f, dlgNewCell).btnNotUsed))
        ' Cell 1 must still be Math and cell 2 must become UnUsed. This proves that the new-cell
        ' dialog wrote to the cell it was opened for, not to the one held in intCurrentLogicIndex
        ' / intCurrentLogicCellIndex.
        Assert.Equal({"Math", "UnUsed"}, {strLogicCellType(1, 1), strLogicCellType(1, 2)})
    End Sub

    <Fact>
    Public Sub IfCell()
        Dim dlg As dlgIfCell = Open("If")
        dlg.optSourceTypeConstant.Checked = True : dlg.txtSourceConstant.Text = "5"
        dlg.cboCompareOperator.Text = ">"
        dlg.optComparedToTypeVariable.Checked = True : dlg.cboComparedToVariable.Text = "Greeting"
        ' The expected values follow the order of the field names after them. Field names such as
        ' If_Source_ are used exactly as they stand in modDeclaration.
        OkAndReload(dlg, dlg.cmdOk, {"Constant", "5", ">", "Variable", "Greeting"}, "If_Source_Type", "If_Source_", "If_CompareOperator", "If_ComparedTo_Type", "If_ComparedTo")
    End Sub

    <Fact>
    Public Sub IfThenCell()
        Dim dlg As dlgIfThenCell = Open("IfThen")
        dlg.optSourceTypeVariable.Checked = True : dlg.cboSourceVariable.Text = "Greeting"
        dlg.cboCompareOperator.Text = "="
        dlg.optComparedToTypeConstant.Checked = True : dlg.txtComparedToConstant.Text = "hi"
        dlg.optResultSourceTypeConstant.Checked = True : dlg.txtResultSourceConstant.Text = "yes"
        dlg.cboResultOutputVariable.Text = "Greeting"
        ' The test never chooses a result operator. The expected SetToValue is therefore what the
        ' dialog stores when that choice is left as the dialog opened it.
        OkAndReload(dlg, dlg.cmdOk, {"Variable", "Greeting", "=", "Constant", "hi", "Constant", "yes", "SetToValue", "Greeting"}, "IfThen_Source_Type", "IfThen_Source_", "IfThen_CompareOperator",
                    "IfThen_ComparedTo_Type", "IfThen_ComparedTo", "IfThen_ResultSource_Type", "IfThen_ResultSource_", "IfThen_ResultOperator", "IfThen_ResultOutputVariable")
    End Sub

    <Fact>
    Public Sub MathCell()
        Dim dlg As dlgMathCell = Open("Math")
        dlg.cboOperator.Text = "AddStringToEnd"
        dlg.optSourceTypeConstant.Checked = True : dlg.txtSourceConstant.Text = "!"
        dlg.cboOutputVariable.Text = "Greeting"
        ' Here the source field is Math_Source with no trailing underscore, unlike If_Source_.
        ' Each name must match its field exactly.
        OkAndReload(dlg, dlg.cmdOK, {"AddStringToEnd", "Constant", "!", "Greeting"}, "Math_Operator", "Math_Source_Type", "Math_Source", "Math_Variable")
    End Sub

    <Fact>
    Public Sub FileManagerCell()
        Dim dlg As dlgFileManagerCell = Open("FileManager")
        dlg.cboOperator.Text = "Copy"
        dlg.optSourceTypeConstant.Checked = True : dlg.txtSource.Text = "a.txt"
        dlg.optDestTypeVariable.Checked = True : dlg.cboDest.Text = "Greeting"
        dlg.cboStatusVariable.Text = "Greeting"
        dlg.optResultVariable.Checked = True : dlg.cboResultVariable.Text = "Greeting"
        ' Only the result variable's type is checked, and it is Variable because optResultVariable
        ' was selected. The text chosen in cboResultVariable is not among the fields read back.
        OkAndReload(dlg, dlg.cmdOk, {"Copy", "Constant", "a.txt", "Variable", "Greeting", "Greeting", "Variable"}, "FileManager_Operator", "FileManager_Source_Type", "FileManager_Source",
                    "FileManager_Dest_Type", "FileManager_Dest", "FileManager_StatusVariable", "FileManager_ResultVariable_Type")
    End Sub

    <Fact>
    Public Sub SubStringCell()
        Dim dlg As dlgSubstringCell = Open("SubString")
        dlg.optSourceTypeVariable.Checked = True : dlg.cboSourceVariable.Text = "Greeting"
        dlg.optStartCharTypeConstant.Checked = True : dlg.txtStartcharConstant.Text = "2"
        dlg.optLengthTypeConstant.Checked = True : dlg.txtLengthConstant.Text = "3"
        dlg.cboDestVariable.Text = "Greeting"
        OkAndReload(dlg, dlg.cmdOk, {"Variable", "Greeting", "Constant", "2", "Constant", "3", "Greeting"}, "SubString_Source_Type", "SubString_Source", "SubString_StartChar_Type",
                    "SubString_StartChar", "SubString_Length_Type", "SubString_Length", "SubString_Dest")
    End Sub

    <Fact>
    Public Sub DBBrowserCell_ThroughItsChildRows()
        intCurrentNumberOfDBBDatabases = 1 : strDBB_Database_Name(1) = "Plant"
        ' The connection string points at port 1 on the local machine with a two-second connect
        ' timeout. The failed connection is therefore reported quickly instead of stalling the
        ' test.
        strDBB_Database_ConnectionString(1) = "Server=127.0.0.1,1;Database=Plant;User ID=pw;Password=pw;Connect Timeout=2"
        ' Opening asks SQL Server for the table's columns, and picking the connection for its tables:
        ' it cannot connect here, and says so.
        Dim dlg As dlgDBBrowserCell = Nothing
        ' dlg is assigned inside the lambda, so the dialog opened under RunAndCloseMessage is
        ' still available once the message has been dealt with. The assertion requires that some
        ' message appeared.
        Assert.NotEqual("", RunAndCloseMessage(Sub() dlg = Open("DBBrowser")))
        ' Picking the connection triggers the lookup of table names, which fails in the same way.
        ' The table and command are then typed in directly.
        Assert.NotEqual("", RunAndCloseMessage(Sub() dlg.cboDatabaseConnection.SelectedItem = "Plant"))
        dlg.cboTableNames.Text = "Orders"
        dlg.cboCommand.Text = "Select"
        dlg.optUseResult.Checked = True : dlg.cboResult.Text = "Greeting"
        ' cmdNext opens the child-row dialog modally. Any other form that reaches the handler is
        ' closed. The row dialog is filled and OKed only while it is the only modal form open, so
        ' it is not driven while something else is still showing over it.
        WithModal(Sub() Click(dlg.cmdNext), Sub(f)
                                                Dim rows = TryCast(f, dlgDBBrowserChildrenCell)
                                                If rows Is Nothing Then
                                                    f.Close()
                                                ElseIf Application.OpenForms.Cast(Of Form).Count(Function(o) o.Modal) = 1 Then
                                                    rows._cboVariable_1.Text = "Greeting" : rows._cboColumn_1.Text = "OrderNo"
                                                    Click(rows.OKButton)
                                                End If
                                            End Sub)
        ' The main cell records a child count of 1 and stores UseResultVariable as the text True.
        ' Both are checked again after the save and reload.
        Kept({"Plant", "Orders", "Select", "True", "Greeting", "1"}, "DBBrowser_DatabaseConnection", "DBBrowser_Table", "DBBrowser_Command", "DBBrowser_UseResultVariable",
             "DBBrowser_ResultVariable", "DBBrowser_ChildCount")
        Dim child = CInt(strLogicCell_DBBrowser_ChildIndex(1, 2))
        Assert.Equal({"Greeting", "OrderNo"}, {strLogicCell_DBBrowserChild_Variable(child, 1), strLogicCell_DBBrowserChild_Column(child, 1)})
    End Sub

    <Fact>
    Public Sub StoredProcedureCell()
        ' The database is registered before Open so that the dialog's connection list can offer
        ' Plant.
        intCurrentNumberOfDBBDatabases = 1 : strDBB_Database_Name(1) = "Plant"
        Dim dlg As dlgStoredProcedureCell = Open("StoredProcedure")
        dlg.cboDatabaseConnection.Text = "Plant"
        dlg.txtName.Text = "GetOrder"
        dlg.cboNumberOfInputs.Text = "1" : dlg.cboNumberOfResults.Text = "0"
        ' _txtInputName_1 and its neighbours are the members at index 1 of the dialog's control
        ' arrays. The scroll test reaches the same controls through txtInputName(r) and the other
        ' indexers.
        dlg._txtInputName_1.Text = "id" : dlg._cboInputDataSourceType_1.Text = "Constant" : dlg._txtInputConstantSource_1.Text = "7" : dlg._cboInputDataType_1.Text = "Numeric"
        dlg.cboStatus.Text = "Greeting"
        OkAndReload(dlg, dlg.cmdOK, {"Plant", "GetOrder", "1", "0", "Greeting"}, "StoredProcedure_DatabaseConnection", "StoredProcedure_Name", "StoredProcedure_NumberOfInputs",
                    "StoredProcedure_NumberOfResults", "StoredProcedure_Status")
        ' The input row is stored in the StoredProcedureChild arrays at (child, 1), where child is
        ' the index saved in the cell.
        Dim child = CInt(strLogicCell_StoredProcedure_ChildIndex(1, 2))
        Assert.Equal({"id", "Constant", "7", "Numeric"}, {strLogicCell_StoredProcedureChild_Input_Name(child, 1), strLogicCell_StoredProcedureChild_Input_DataSourceType(child, 1),
                     strLogicCell_StoredProcedureChild_Input_DataSource(child, 1), strLogicCell_StoredProcedureChild_Input_DataType(child, 1)})
    End Sub

    <Fact>
    Public Sub StoredProcedureCell_ScrollRefusedForARowLeftBlank_KeepsWhatWasTyped()
        intCurrentNumberOfDBBDatabases = 1 : strDBB_Database_Name(1) = "Plant"
        Dim dlg As dlgStoredProcedureCell = Open("StoredProcedure")
        ' Six inputs are declared, but only rows 1 to 4 are filled in the loop below. This leaves
        ' row 5 blank when the scroll is tried.
        dlg.cboDatabaseConnection.Text = "Plant" : dlg.txtName.Text = "GetOrder" : dlg.cboNumberOfInputs.Text = "6" : dlg.cboStatus.Text = "Greeting"
        For r As Short = 1 To 4
            dlg.txtInputName(r).Text = "in" & r : dlg.cboInputDataSourceType(r).Text = "Constant" : dlg.txtInputConstantSource(r).Text = CStr(r) : dlg.cboInputDataType(r).Text = "Numeric"
        Next
        Assert.True(ShowsMessageBox(Sub() Click(dlg.cmdInputsSaveScrollDown)))      ' input 5 is still blank
        ' After the refusal the first visible line is still numbered 1, and the name, the count
        ' and row 1's text are unchanged. So the refused scroll neither moved the rows nor cleared
        ' what was typed.
        Assert.Equal({"1", "GetOrder", "6", "in1", "1"}, {dlg.lblInputLineNumber(1).Text, dlg.txtName.Text, dlg.cboNumberOfInputs.Text, dlg.txtInputName(1).Text, dlg.txtInputConstantSource(1).Text})
        dlg.txtInputName(5).Text = "in5" : dlg.cboInputDataSourceType(5).Text = "Constant" : dlg.txtInputConstantSource(5).Text = "5" : dlg.cboInputDataType(5).Text = "Numeric"
        ' With row 5 filled in, OK is accepted without a message even though input 6 was never
        ' typed.
        OkAndReload(dlg, dlg.cmdOK, {"GetOrder", "6"}, "StoredProcedure_Name", "StoredProcedure_NumberOfInputs")
        ' Input 1's name is checked after the reload, so the rows typed before the refused scroll
        ' were stored too.
        Assert.Equal("in1", strLogicCell_StoredProcedureChild_Input_Name(CInt(strLogicCell_StoredProcedure_ChildIndex(1, 2)), 1))
    End Sub

    <Fact>
    Public Sub PrintBarcodeCell()
        ' The printer is registered first so that cboPrinter can offer Zebra.
        intCurrentNumberOfBCPrinters = 1 : strBCPrinter_Name(1) = "Zebra"
        Dim dlg As dlgPrintBarCodeCell = Open("PrintBarcode")
        dlg.cboPrinter.Text = "Zebra" : dlg.cboNumberOfFields.Text = "1"
        dlg.cboFieldType.Text = "Text" : dlg.txtName.Text = "Serial" : dlg.txtXPosition.Text = "10" : dlg.txtYPosition.Text = "20"
        dlg.optSourceTypeVariable.Checked = True : dlg.cboSource.Text = "Greeting"
        OkAndReload(dlg, dlg.cmdOk, {"Zebra", "1"}, "PrintBarcode_PrinterName", "PrintBarcode_NumberOfFields")
        ' The barcode field itself is stored in the PrintBarcodeChild arrays at (child, 1), not in
        ' the cell's own fields.
        Dim child = CInt(strLogicCell_PrintBarcode_ChildIndex(1, 2))
        Assert.Equal({"Serial", "Text", "10", "20", "Variable", "Greeting"}, {strLogicCell_PrintBarcodeChild_FieldName(child, 1), strLogicCell_PrintBarcodeChild_FieldType(child, 1),
                     strLogicCell_PrintBarcodeChild_PositionX(child, 1), strLogicCell_PrintBarcodeChild_PositionY(child, 1), strLogicCell_PrintBarcodeChild_SourceType(child, 1),
                     strLogicCell_PrintBarcodeChild_Source(child, 1)})
    End Sub

    <Fact>
    Public Sub ConsumeMaterialCell()
        Dim dlg As dlgConsumeMaterialCell = Open("ActionConsumeMaterial")
        dlg.optConsumedMaterialPartNumberTypeConstant.Checked = True : dlg.cboConsumedMaterialPartNumberConstant.Text = "BOLT"
        dlg.optConsumedMaterialSerialNumberTypeDevice.Checked = True
        dlg.optBOMCheckFalse.Checked = True
        dlg.optParentPartNumberTypeVariable.Checked = True : dlg.cboParentPartNumberVariable.Text = "Greeting"
        dlg.optParentSerialNumberTypeDevice.Checked = True
        dlg.cboStatusVariable.Text = "Greeting"
        ' A serial-number source of type Device has no value of its own, so only its _Type field
        ' appears among the expected values.
        OkAndReload(dlg, dlg.cmdOk, {"Constant", "BOLT", "Device", "False", "Variable", "Greeting", "Device", "Greeting"}, "Consume_ConsumedMaterial_PartNumber_Type",
                    "Consume_ConsumedMaterial_PartNumber", "Consume_ConsumedMaterial_SerialNumber_Type", "Consume_BOMCheck", "Consume_Parent_PartNumber_Type", "Consume_Parent_PartNumber",
                    "Consume_Parent_SerialNumber_Type", "Consume_StatusVariable")
    End Sub

    <Fact>
    Public Sub BirthCell()
        Dim dlg As dlgBirthCell = Open("ActionBirth")
        dlg.optPartNumberConstant.Checked = True : dlg.cboPartNumberConstant.Text = "CAR"
        dlg.optPartProducerVariable.Checked = True : dlg.cboPartProducerVariable.Text = "Greeting"
        dlg.optSerialNumberDevice.Checked = True
        dlg.optLotQuantityConstant.Checked = True : dlg.txtLotQuantityConstant.Text = "1"
        dlg.cboStatusVariable.Text = "Greeting"
        OkAndReload(dlg, dlg.cmdOk, {"Constant", "CAR", "Variable", "Greeting", "Device", "Constant", "1", "Greeting"}, "Birth_PartNumber_Type", "Birth_PartNumber", "Birth_PartProducer_Type",
                    "Birth_PartProducer", "Birth_PartSerialNumber_Type", "Birth_LotQuantity_Type", "Birth_LotQuantity", "Birth_StatusVariable")
    End Sub

    <Fact>
    Public Sub CollectDataPointCell()
        Dim dlg As dlgCollectDataPointCell = Open("ActionCollectDataPoint")
        dlg.optPartNumberConstant.Checked = True : dlg.cboPartNumberConstant.Text = "CAR"
        dlg.optSerialNumberVariable.Checked = True : dlg.cboSerialNumberVariable.Text = "Greeting"
        dlg.optNameVariable.Checked = True : dlg.cboNameVariable.Text = "Greeting"
        dlg.optValueVariable.Checked = True : dlg.cboValueVariable.Text = "Greeting"
        dlg.cboStatusVariable.Text = "Greeting"
        OkAndReload(dlg, dlg.cmdOk, {"Constant", "CAR", "Variable", "Greeting", "Variable", "Greeting", "Variable", "Greeting", "Greeting"}, "CollectDataPoint_PartNumber_Type",
                    "CollectDataPoint_PartNumber", "CollectDataPoint_PartSerialNumber_Type", "CollectDataPoint_PartSerialNumber", "CollectDataPoint_Name_Type", "CollectDataPoint_Name",
                    "CollectDataPoint_Value_Type", "CollectDataPoint_Value", "CollectDataPoint_StatusVariable")
    End Sub

    <Fact>
    Public Sub PrintNetworkCell()
        intCurrentNumberOfNetworkPrinters = 1 : strNetworkPrinter_Name(1) = "NP1"
        Dim dlg As dlgPrintNetworkCell = Open("NetworkPrint")
        dlg.cboPrinter.Text = "NP1"
        dlg.optSourceTypeConstant.Checked = True : dlg.txtSource.Text = "report"
        OkAndReload(dlg, dlg.cmdOk, {"NP1", "Constant", "report"}, "Network_PrinterName", "Network_Printer_SourceType", "Network_Printer_SourceData")
    End Sub

    <Fact>
    Public Sub UnconsumeMaterialCell()
        Dim dlg As dlgUnConsumeMaterialCell = Open("ActionUnconsumeMaterial")
        dlg.optModeRemoveAll.Checked = True
        dlg.optParentPartNumberTypeConstant.Checked = True : dlg.txtParentPartNumberConstant.Text = "CAR"
        dlg.optParentSerialNumberTypeVariable.Checked = True : dlg.cboParentSerialNumberVariable.Text = "Greeting"
        dlg.cboStatusVariable.Text = "Greeting"
        OkAndReload(dlg, dlg.cmdOk, {"RemoveAll", "Constant", "CAR", "Variable", "Greeting", "Greeting"}, "Unconsume_Mode", "Unconsume_Parent_PartNumber_Type", "Unconsume_Parent_PartNumber",
                    "Unconsume_Parent_SerialNumber_Type", "Unconsume_Parent_SerialNumber", "Unconsume_StatusVariable")
    End Sub

    <Fact>
    Public Sub WriteToDeviceCell()
        Dim dlg As dlgWriteToDeviceCell = Open("ActionWriteToDevice")
        ' The sample's first device name is used instead of a literal, so the test follows
        ' whatever devices the sample configuration defines.
        dlg.cboDestDevice.Text = strDeviceName(1)
        dlg.optSourceTypeVariable.Checked = True : dlg.cboSourceVariable.Text = "Greeting"
        dlg.optAddcrlfYes.Checked = True
        OkAndReload(dlg, dlg.cmdOk, {strDeviceName(1), "Variable", "Greeting", "Yes"}, "WriteToDevice_Device", "WriteToDevice_Source_Type", "WriteToDevice_Source", "WriteToDevice_Addcrlf")
    End Sub

    <Fact>
    Public Sub WriteToOPCCell()
        intCurrentNumberOf_OPC_Servers = 1 : strOPC_Server(1) = "OPC1"
        Dim dlg As dlgWriteToOPCCell = Open("ActionWriteToOPC")
        ' The server is set through SelectedItem, which takes only an entry already in the list.
        ' This is why OPC1 is registered before the dialog opens.
        dlg.cboServers.SelectedItem = "OPC1"
        dlg.txtItemAddress.Text = "Line1.Count"
        dlg.optSourceTypeConstant.Checked = True : dlg.txtSourceConstant.Text = "7"
        OkAndReload(dlg, dlg.cmdOk, {"OPC1", "Line1.Count", "Constant", "7"}, "WriteToOPC_ServerName", "WriteToOPC_ItemAddress", "WriteToOPC_Source_Type", "WriteToOPC_Source")
    End Sub

    <Fact>
    Public Sub WriteToPLCCell()
        intCurrentNumberOf_PLC_Devices = 1 : strPLC_Device(1) = "PLC1"
        ' A user variable of type PLC Tag with address N7:0 is appended before the system
        ' variables are added again. The expected WriteToPLC_ItemAddress of N7:0 is never typed
        ' into the dialog, so it comes from the chosen variable.
        intCurrentNumberOfVars += 1 : strVarName(intCurrentNumberOfVars) = "Speed" : strVarType(intCurrentNumberOfVars) = "PLC Tag" : strVarPLCItemAddress(intCurrentNumberOfVars) = "N7:0"
        AddSystemVariables()
        Dim dlg As dlgWriteToPLCCell = Open("ActionWriteToPLC")
        dlg.cboPLCDevices.SelectedItem = "PLC1"
        dlg.plcDataTypeVariable.Checked = True : dlg.cboPWVars.SelectedItem = "Speed"
        OkAndReload(dlg, dlg.cmdOk, {"PLC1", "N7:0", "Variable", "Speed"}, "WriteToPLC_DeviceName", "WriteToPLC_ItemAddress", "WriteToPLC_Data_Type", "WriteToPLC_Data")
    End Sub

    <Fact>
    Public Sub WriteToIOCell()
        ' Rack 1 gets a module type in slot 3 so that the rack and slot the test picks exist in
        ' the configuration. The value 2108 is used exactly as the sample's data would give it.
        intCurrentNumberOfRacks = 1 : strIORackNumber(1) = "1" : strIOSlotType(1, 3) = "2108"
        Dim dlg As dlgWriteToIOCell = Open("ActionWriteToIO")
        dlg.cboRack.Text = "1" : dlg.cboSlot.Text = "3"
        dlg.cboOutput.Text = "9"
        dlg.optSourceTypeConstant.Checked = True : dlg.txtSourceConstant.Text = "1"
        OkAndReload(dlg, dlg.cmdOK, {"1", "3", "9", "Constant", "1"}, "WriteToIO_Rack", "WriteToIO_Slot", "WriteToIO_Output", "WriteToIO_Source_Type", "WriteToIO_Source")
    End Sub

    <Fact>
    Public Sub WriteToFileCell()
        Dim dlg As dlgWriteToFileCell = Open("ActionWriteToFile")
        dlg.optFileSpecPathTypeConstant.Checked = True : dlg.txtFileSpecPathConstant.Text = "c:\out"
        dlg.optFileSpecFileNameTypeConstant.Checked = True : dlg.txtFileSpecFilenameConstant.Text = "log"
        dlg.optFileSpecFileextensionTypeConstant.Checked = True : dlg.txtFileSpecFileextensionConstant.Text = "txt"
        dlg.optValueTypeVariable.Checked = True : dlg.cboValueVariable.Text = "Greeting"
        dlg.optFileSpecAppend.Checked = True
        ' Choosing optFileSpecAppend is stored as the text Yes in WriteToFile_Append.
        OkAndReload(dlg, dlg.cmdOk, {"c:\out", "log", "txt", "Variable", "Greeting", "Yes"}, "WriteToFile_FileSpecPath", "WriteToFile_FileSpecFilename", "WriteToFile_FileSpecFileextension",
                    "WriteToFile_Value_Type", "WriteToFile_Value", "WriteToFile_Append")
    End Sub

    <Fact>
    Public Sub ReadFromFileCell()
        Dim dlg As dlgReadFromFileCell = Open("ActionReadFromFile")
        dlg.optFileSpecPathTypeConstant.Checked = True : dlg.txtFileSpecPathConstant.Text = "c:\in"
        dlg.optFileSpecFileNameTypeConstant.Checked = True : dlg.txtFileSpecFilenameConstant.Text = "data"
        dlg.optFileSpecFileextensionTypeConstant.Checked = True : dlg.txtFileSpecFileextensionConstant.Text = "csv"
        dlg.cboResultVariable.Text = "Greeting"
        OkAndReload(dlg, dlg.cmdOk, {"c:\in", "data", "csv", "Greeting"}, "ReadFromFile_FileSpecPath", "ReadFromFile_FileSpecFilename", "ReadFromFile_FileSpecFileextension", "ReadFromFile_ResultVariable")
    End Sub

    <Fact>
    Public Sub TriggerExeCell()
        Dim dlg As dlgTriggerExeCell = Open("ActionTriggerExe")
        dlg.optPathTypeConstant.Checked = True : dlg.txtPath.Text = "c:\tools"
        dlg.optNameTypeConstant.Checked = True : dlg.txtName.Text = "report"
        dlg.cboExtension.Text = "Bat"
        dlg.cboWindowStyle.Text = "Hidden"
        dlg.optArgumentTypeNone.Checked = True
        dlg.optUseResult.Checked = True : dlg.cboResult.Text = "Greeting"
        ' The option buttons are stored as text: no argument becomes None and optUseResult becomes
        ' True.
        OkAndReload(dlg, dlg.cmdOk, {"c:\tools", "report", "Bat", "Hidden", "None", "True", "Greeting"}, "TriggerExe_Path", "TriggerExe_Name", "TriggerExe_Extension", "TriggerExe_WindowStyle",
                    "TriggerExe_Argument_Type", "TriggerExe_UseResultVariable", "TriggerExe_ResultVariable")
    End Sub

    <Fact>
    Public Sub LoadWebPageCell()
        Dim dlg As dlgLoadWebPageCell = Open("LoadWebPage")
        dlg.txtWebURL.Text = "http://localhost/report"
        dlg.optArgumentTypeVariable.Checked = True : dlg.cboArgument.Text = "Greeting"
        dlg.optDoNotUseResult.Checked = True
        ' optDoNotUseResult is stored as the text False in LoadWebPage_UseResultVariable.
        OkAndReload(dlg, dlg.cmdOk, {"http://localhost/report", "Variable", "Greeting", "False"}, "LoadWebPage_Name", "LoadWebPage_Argument_Type", "LoadWebPage_Argument", "LoadWebPage_UseResultVariable")
    End Sub

    <Fact>
    Public Sub ScreenControlCell()
        Dim dlg As dlgChangeScreenCell = Open("ScreenControl")
        dlg.optChangeScreen.Checked = True
        dlg.optSourceTypeConstant.Checked = True : dlg.cboSourceConstant.Text = strGUI_Name(1)
        ' The constant source is the sample's first screen name, taken from strGUI_Name(1), so the
        ' dialog's list contains it.
        OkAndReload(dlg, dlg.cmdOk, {"ChangeScreen", "Constant", strGUI_Name(1)}, "ScreenControl_Action", "ScreenControl_Source_Type", "ScreenControl_Source")
    End Sub

    <Fact>
    Public Sub MathCell_ClearStartAboveShortRange_IsRefusedWithAMessage()
        ' An array variable of length 5 is added so that ClearArrayVariable has an array to clear.
        intCurrentNumberOfVars += 1 : strVarName(intCurrentNumberOfVars) = "Buffer" : strVarType(intCurrentNumberOfVars) = "Array" : strVarArrayLength(intCurrentNumberOfVars) = "5"
        AddSystemVariables()
        Dim dlg As dlgMathCell = Open("Math")
        dlg.cboOperator.Text = "ClearArrayVariable"
        dlg.optSourceTypeConstant.Checked = True : dlg.cboOutputVariable.Text = "Buffer"
        dlg.txtClearStartIndex.Text = "40000" : dlg.txtClearLength.Text = "1"
        ' The start index 40000 is above Short's maximum of 32767. OK must refuse it with a
        ' message that names Clear Start.
        Assert.Contains("Clear Start", RunAndCloseMessage(Sub() Click(dlg.cmdOK)))
        ' A refused OK leaves the dialog open and undisposed. The test then closes it itself.
        Assert.False(dlg.IsDisposed)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub DBBrowserCell_ArrayStartAboveShortRange_IsRefusedWithAMessage()
        intCurrentNumberOfDBBDatabases = 1 : strDBB_Database_Name(1) = "Plant"
        strDBB_Database_ConnectionString(1) = "Server=127.0.0.1,1;Database=Plant;User ID=pw;Password=pw;Connect Timeout=2"
        Dim dlg As dlgDBBrowserCell = Nothing
        ' The connection failure message is accepted here but its text is not checked. Only the
        ' range check on Next matters in this test.
        RunAndCloseMessage(Sub() dlg = Open("DBBrowser"))
        dlg.cboTableNames.Text = "Orders" : dlg.cboCommand.Text = "Select"
        dlg.optTagIndexingUsed.Checked = True
        dlg.optArrayStartConstant.Checked = True : dlg.txtArrayStartConstant.Text = "40000"
        dlg.optArrayLengthConstant.Checked = True : dlg.txtArrayLengthConstant.Text = "1"
        ' The array start 40000 is above 32767, so Next must refuse it with a message naming Array
        ' Start and must not go on to the child-row dialog.
        Assert.Contains("Array Start", RunAndCloseMessage(Sub() Click(dlg.cmdNext)))
        Assert.False(dlg.IsDisposed)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub NewCell_ClickOnTheTypeListWithNothingSelected_KeepsTheDialogUsable()
        ' For the Split type the editor's choice is dlgNewCell, as the declared type requires. Its
        ' type list opens with nothing selected.
        Dim dlg As dlgNewCell = Open("Split")
        Assert.Equal(-1, dlg.lstType.SelectedIndex)
        ' OnMouseClick is protected, so it is invoked through reflection just as a real click
        ' would raise it. Any exception it throws would surface wrapped in a
        ' TargetInvocationException and fail the test.
        dlg.lstType.GetType().GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dlg.lstType, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        ' With nothing selected, no icon must be shown.
        Assert.Null(dlg.pbIconImage.Image)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub LoadWebPageCell_BlankUrlRefusedThenCancelled_KeepsTheStoredCell()
        Dim dlg As dlgLoadWebPageCell = Open("LoadWebPage")
        ' The stored cell is written after Open, and LoadData copies it into the dialog. The
        ' dialog therefore starts from an existing cell rather than a blank one.
        strLogicCell_LoadWebPage_Name(1, 2) = "http://localhost/report" : strLogicCell_LoadWebPage_Argument_Type(1, 2) = "None"
        dlg.LoadData()
        dlg.txtWebURL.Text = ""
        dlg.optArgumentTypeConstant.Checked = True : dlg.txtArgument.Text = "x"
        ' A blank URL is refused with a message naming Web URL, and the dialog stays open so that
        ' Cancel can be pressed.
        Assert.Contains("Web URL", RunAndCloseMessage(Sub() Click(dlg.cmdOk)))
        Click(dlg.cmdCancel)
        ' After Cancel, the stored URL and the argument type None must be unchanged, both in
        ' memory and after the save and reload. The constant argument typed before the refusal
        ' must not have been stored.
        Kept({"http://localhost/report", "None"}, "LoadWebPage_Name", "LoadWebPage_Argument_Type")
    End Sub

    <Fact>
    Public Sub IfCell_NoUserVariables_ListsTheSystemVariables()
        ' The user variable count is set to zero before AddSystemVariables runs, so the system
        ' variables are the only entries the source list can offer.
        intCurrentNumberOfVars = 0
        AddSystemVariables()
        Dim dlg As dlgIfCell = Open("If")
        ' Date must be listed among the source variables.
        Assert.Contains("Date", dlg.cboSourceVariable.Items.Cast(Of String))
        dlg.Close()
    End Sub
End Class
