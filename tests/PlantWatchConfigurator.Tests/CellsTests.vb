Imports System.Reflection

''' <summary>
''' Logic-cell dialogs: the List, LotManagement and PartXfer dialogs and the DBBrowser child rows, opened as the
''' chart editor and the cross-reference grid open them, and the rules of the cross-reference and
''' the logic data check, on chart 1 of a copy of the sample configuration.
''' </summary>
<Collection("Configuration")>
Public Class CellsTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a fresh copy of the
    ''' sample configuration, fully loaded into the shared module arrays. The Configuration
    ''' collection keeps these tests from running in parallel over that shared state.
    ''' </summary>
    Public Sub New()
        UseSampleConfig()
        LoadAllConfig()
    End Sub

    ''' <summary>
    ''' Looks the array up by exact name among the public shared fields of modDeclaration and writes
    ''' entry (1, cell), so chart 1 is always the one changed. A name that matches no field leaves
    ''' GetField returning Nothing and the call fails.
    ''' </summary>
    Private Shared Sub SetField(name As String, cell As Integer, value As String)
        Dim a As Array = GetType(modDeclaration).GetField(name).GetValue(Nothing)
        a.SetValue(value, 1, cell)
    End Sub

    ''' <summary>Cell 2 of chart 1 becomes a cell of the type, its fields blank.</summary>
    Private Shared Sub PutCell(type As String, ParamArray fields() As String)
        ' Loading leaves the fields of other cell types in place: start from a blank cell.
        For Each f In GetType(modDeclaration).GetFields().Where(Function(fi) fi.Name.StartsWith("strLogicCell_") AndAlso fi.FieldType Is GetType(String(,)))
            ' Every String(,) field with this prefix loses entry (1, 2), whatever table it is.
            ' Tests that fill other entries of such tables therefore do so after PutCell.
            CType(f.GetValue(Nothing), String(,))(1, 2) = Nothing
        Next
        ' strLogicCellType and strLogicCellName lack the underscore after the prefix, so the loop
        ' above leaves them alone and they are set here.
        strLogicCellType(1, 2) = type
        strLogicCellName(1, 2) = "C2"
        ' The arguments are name/value pairs. For example, "strLogicCell_List_Source_Type",
        ' "Variable", "strLogicCell_List_Source", "Greeting" sets the source type at i = 0 and the
        ' source at i = 2. With no pairs the loop runs zero times.
        For i = 0 To fields.Length - 1 Step 2
            SetField(fields(i), 2, fields(i + 1))
        Next
    End Sub

    ''' <summary>Lists where Greeting is used; the rows of cell 2.</summary>
    Private Shared Function CrossReferenceRows() As List(Of DataGridViewRow)
        ' The default instance from My.Forms is the same form that OpenFromCrossReference and the
        ' filter test use.
        Dim x = Global.PlantWatchConfigurator.My.MyProject.Forms.frmCrossRef
        x.ReturnWhereVariableReferenced("Greeting")
        ' Only rows named C2, the name PutCell gives, are kept, so references from the sample
        ' configuration's own cells are left out.
        Return x.xrFlexGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("Cell Name").Value) = "C2").ToList()
    End Function

    ''' <summary>Double-clicks the cell type of the cell's row in the cross-reference grid.</summary>
    Private Shared Function OpenFromCrossReference() As Form
        ' Single fails unless exactly one C2 row references Greeting.
        Dim row = CrossReferenceRows().Single()
        Dim grid = Global.PlantWatchConfigurator.My.MyProject.Forms.frmCrossRef.xrFlexGrid
        GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid,
            {New DataGridViewCellMouseEventArgs(6, row.Index, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))})
        ' The form name comes from the type with "Action" removed. For example,
        ' "ActionLotManagement" gives "dlgLotManagementCell" and "List" gives "dlgListCell".
        ' Exactly one open form must carry that name.
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) f.Name = "dlg" & Replace(Replace(CStr(row.Cells(6).Value), "Action", ""), "ActionList", "List") & "Cell")
    End Function

    ''' <summary>The chart editor's cell 2 of chart 1, as frmScrollForm shows it.</summary>
    Private Shared Function ChartEditorCell() As uclLogicCellEditor
        ' The editor is never shown. After loadChart(1), the shared cells array is read at (0, 2)
        ' for cell 2.
        Dim editor As New uclLogicEditor
        editor.loadChart(1)
        Return cells(0, 2)
    End Function

    Private Shared Sub AddArrayVariable(name As String)
        ' The count is raised first so the variable lands at the next free index. With 5
        ' variables, for example, the new one becomes number 6.
        intCurrentNumberOfVars += 1
        strVarName(intCurrentNumberOfVars) = name
        strVarType(intCurrentNumberOfVars) = "Array"
        strVarArrayLength(intCurrentNumberOfVars) = "10"
        ' It is rerun after each change to the variable list, as the WriteToPLC test also does.
        AddSystemVariables()
    End Sub

    ''' <summary>Clicks and closes a message box it raises; its text, or "" when none shows.</summary>
    Private Shared Function ClickAndCloseMessage(c As Object) As String
        Return RunAndCloseMessage(Sub() Click(c))
    End Function

    Private Shared Sub SaveAndLoad()
        ' A save that shows any message fails the test. Reloading afterwards makes the checks read
        ' what loading gives back, not the values the dialog left in memory.
        Assert.Equal("", RunAndCloseMessage(Sub() SaveAllConfig363()))
        LoadAllConfig()
    End Sub

    <Fact>
    Public Sub ListCell_OpensFromCrossReference_EditsAndLoadsBackAfterSave()
        ' An Array variable, expected among the dialog's array choices but not among its output
        ' choices.
        AddArrayVariable("Queue")
        PutCell("List", "strLogicCell_List_Source_Type", "Variable", "strLogicCell_List_Source", "Greeting")
        Dim dlg As dlgListCell = OpenFromCrossReference()
        Assert.True(dlg.optSourceTypeVariable.Checked)
        Assert.Equal("Greeting", dlg.cboSourceVariable.Text)
        Assert.True(dlg.cboArrayVariable.Items.Contains("Queue"))
        Assert.False(dlg.cboOutputVariable.Items.Contains("Queue"))
        dlg.optDefaultValueTypeConstant.Checked = True
        dlg.txtDefaultValueConstant.Text = "none"
        dlg.cboOperation.SelectedItem = "ExtractFromStartPosition"
        dlg.cboArrayVariable.Text = "Queue"
        dlg.txtLength.Text = "10"
        dlg.cboOutputVariable.Text = "Greeting"
        ' OK must raise no message and close the dialog.
        Assert.Equal("", ClickAndCloseMessage(dlg.cmdOk))
        Assert.True(dlg.IsDisposed)
        ' The data check accepts the cell exactly as the dialog stored it.
        Assert.True(Logic_DataCheck_CheckCell(1, 2))

        SaveAndLoad()
        ' The expected values follow the order of the arrays listed below them.
        Assert.Equal({"List", "Variable", "Greeting", "Constant", "none", "ExtractFromStartPosition", "Queue", "10", "Greeting"},
                     {strLogicCellType(1, 2), strLogicCell_List_Source_Type(1, 2), strLogicCell_List_Source(1, 2), strLogicCell_List_DefaultValue_Type(1, 2),
                      strLogicCell_List_DefaultValue(1, 2), strLogicCell_List_Operation(1, 2), strLogicCell_List_ArrayVariable(1, 2),
                      strLogicCell_List_Length(1, 2), strLogicCell_List_OutputVariable(1, 2)})
    End Sub

    <Fact>
    Public Sub LotManagementCell_OpensFromCrossReference_EditsAndLoadsBackAfterSave()
        PutCell("ActionLotManagement", "strLogicCell_LotManagement_StatusVariable", "Greeting")
        Dim dlg As dlgLotManagementCell = OpenFromCrossReference()
        Assert.Equal("Greeting", dlg.cboStatusVariable.Text)
        dlg.optPartNumberTypeConstant.Checked = True
        dlg.txtPartNumberConstant.Text = "CAR"
        dlg.optPartProducerTypeVariable.Checked = True
        dlg.cboPartProducerVariable.Text = "Greeting"
        ' A Device serial number has no value, so it is saved and reloaded as "".
        dlg.optPartSerialNumberTypeDevice.Checked = True
        dlg.optLotQuantityTypeConstant.Checked = True
        dlg.txtLotQuantityConstant.Text = "25"
        dlg.cboAction.SelectedItem = "SetLotQuantityToValue"
        ' A ticked AutoBirth is stored as "Yes".
        dlg.chkAutoBirth.Checked = True
        dlg.cboResultVariable.Text = "Greeting"
        Assert.Equal("", ClickAndCloseMessage(dlg.cmdOk))
        Assert.True(dlg.IsDisposed)

        SaveAndLoad()
        Assert.Equal({"Constant", "CAR", "Variable", "Greeting", "Device", "", "Constant", "25", "SetLotQuantityToValue", "Yes", "Greeting", "Greeting"},
                     {strLogicCell_LotManagement_PartNumber_Type(1, 2), strLogicCell_LotManagement_PartNumber(1, 2), strLogicCell_LotManagement_PartProducer_Type(1, 2),
                      strLogicCell_LotManagement_PartProducer(1, 2), strLogicCell_LotManagement_PartSerialNumber_Type(1, 2), strLogicCell_LotManagement_PartSerialNumber(1, 2),
                      strLogicCell_LotManagement_LotQuantity_Type(1, 2), strLogicCell_LotManagement_LotQuantity(1, 2), strLogicCell_LotManagement_Action(1, 2),
                      strLogicCell_LotManagement_AutoBirth(1, 2), strLogicCell_LotManagement_ResultVariable(1, 2), strLogicCell_LotManagement_StatusVariable(1, 2)})
    End Sub

    <Fact>
    Public Sub PartXferCell_OpensFromChartEditor_EditsAndLoadsBackAfterSave()
        ' Exactly one route and one route operation are set, so the route list must be {"R1"} and
        ' nothing from the sample configuration.
        intCurrentNumberOfRtEf_Routes = 1 : strRtEf_Route_Name(1) = "R1"
        intCurrentNumberOfRtEf_RouteOps = 1 : strRtEf_RouteOp_Name(1) = "R1-10"
        PutCell("ActionPartXfer")
        ' ChooseActionForm gives back the dialog for the cell's type; the test shows it itself.
        Dim dlg As dlgPartXferCell = ChartEditorCell().ChooseActionForm()
        dlg.Show()
        Assert.Equal({"R1"}, dlg.cboRoute.Items.Cast(Of String))
        dlg.cboXferType.SelectedItem = "WithinRoute"
        dlg.chkCheckPartRouteAccess.Checked = True
        dlg.cboRoute.Text = "R1"
        dlg.cboRouteOp.Text = "R1-10"
        dlg.optPartNumberTypeVariable.Checked = True
        dlg.cboPartNumberVariable.Text = "Greeting"
        dlg.cboPartSerialNumberVariable.Text = "Greeting"
        dlg.cboStatusVariable.Text = "Greeting"
        Assert.Equal("", ClickAndCloseMessage(dlg.cmdOk))
        Assert.True(dlg.IsDisposed)

        SaveAndLoad()
        ' CheckCurrentLocation was never touched and comes back "No"; the ticked route access
        ' check comes back "Yes".
        Assert.Equal({"WithinRoute", "No", "Yes", "R1", "R1-10", "Variable", "Greeting", "Variable", "Greeting", "Greeting"},
                     {strLogicCell_PartXfer_XferType(1, 2), strLogicCell_PartXfer_CheckCurrentLocation(1, 2), strLogicCell_PartXfer_CheckPartRouteAccess(1, 2),
                      strLogicCell_PartXfer_Route(1, 2), strLogicCell_PartXfer_RouteOp(1, 2), strLogicCell_PartXfer_PartNumber_Type(1, 2),
                      strLogicCell_PartXfer_PartNumber(1, 2), strLogicCell_PartXfer_PartSerialNumber_Type(1, 2), strLogicCell_PartXfer_PartSerialNumber(1, 2),
                      strLogicCell_PartXfer_StatusVariable(1, 2)})
    End Sub

    <Fact>
    Public Sub LotManagementCell_RefusesAMissingVariable_AndKeepsTheCell()
        PutCell("ActionLotManagement", "strLogicCell_LotManagement_StatusVariable", "Greeting")
        Dim dlg As dlgLotManagementCell = ChartEditorCell().ChooseActionForm()
        dlg.Show()
        dlg.cboAction.SelectedItem = "GetLotQuantityValue"
        dlg.cboResultVariable.Text = "NoSuchVariable"
        Dim shown As Boolean = False
        ' Each 300 ms tick closes any modal form it finds and records that one appeared. This lets
        ' Click return even when OK blocks on a modal form.
        Using t As New Windows.Forms.Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal Then shown = True : f.Close()
                                   Next
                               End Sub
            t.Start()
            Click(dlg.cmdOk)
        End Using
        ' A modal form must have appeared, and the dialog must still be open afterwards.
        Assert.True(shown)
        Assert.False(dlg.IsDisposed)
        ' Appending "" turns Nothing into "", so a blank or never-set action both pass. OK must
        ' not have stored the action.
        Assert.Equal("", strLogicCell_LotManagement_Action(1, 2) & "")
        ' Closed here so the open dialog does not carry over into later tests.
        dlg.Close()
    End Sub

    <Fact>
    Public Sub DBBrowserChildRows_ShowWhatIsStored_PageAndKeepEdits()
        ' The cell points to child table 1, which holds 12 rows.
        PutCell("DBBrowser", "strLogicCell_DBBrowser_ChildIndex", "1")
        CurrentNumberOfDBBrowsers = 1
        For k = 1 To 12
            strLogicCell_DBBrowserChild_Variable(1, k) = "Greeting"
            strLogicCell_DBBrowserChild_Column(1, k) = "Col" & k
            strLogicCell_DBBrowserChild_ColumnType(1, k) = "String"
        Next
        ' The dialog reads the current chart, the current cell and the edit mode from these shared
        ' values, so they must be set before it loads.
        intCurrentLogicIndex = 1 : intCurrentLogicCellIndex = 2
        DBBrowserCreateOrEdit = "Edit"
        Dim dlg = Global.PlantWatchConfigurator.My.MyProject.Forms.dlgDBBrowserChildrenCell
        dlg.ClearChildRecordsObjects("False")
        dlg.SetChildVisiblilty("Select")
        dlg.Show()
        ' The first page shows rows from 1 onward, and it has at least ten slots.
        Assert.Equal("Col1", dlg._cboColumn_1.Text)
        Assert.Equal("Greeting", dlg._cboVariable_10.Text)
        Click(dlg.cmdPageDown)
        ' Paging down moves by five rows: slot 1 shows row 6, and slot 8 would be row 13, which is
        ' past the 12 rows stored, so it is blank.
        Assert.Equal("Col6", dlg._cboColumn_1.Text)
        Assert.Equal("", dlg._cboColumn_8.Text)
        dlg._cboColumn_1.Text = "Changed"
        Click(dlg.cmdPageUp)
        Assert.Equal("Col1", dlg._cboColumn_1.Text)
        ' The edit made to row 6 on the second page survives paging back, where row 6 sits in slot
        ' 6.
        Assert.Equal("Changed", dlg._cboColumn_6.Text)
        Click(dlg.OKButton)
        Assert.Equal("Changed", strLogicCell_DBBrowserChild_Column(1, 6))
        ' OK writes row 6 back and keeps the child count at 12.
        Assert.Equal(12, CInt(strLogicCell_DBBrowser_ChildCount(1, 2)))
    End Sub

    <Theory>
    <InlineData("ActionWriteToIO", "dlgWriteToIOCell")>
    <InlineData("If", "dlgIfCell")>
    <InlineData("IfThen", "dlgIfThenCell")>
    <InlineData("Math", "dlgMathCell")>
    <InlineData("FileManager", "dlgFileManagerCell")>
    <InlineData("DBBrowser", "dlgDBBrowserCell")>
    <InlineData("StoredProcedure", "dlgStoredProcedureCell")>
    <InlineData("PrintBarcode", "dlgPrintBarCodeCell")>
    <InlineData("NetworkPrint", "dlgPrintNetworkCell")>
    <InlineData("SubString", "dlgSubstringCell")>
    <InlineData("ActionConsumeMaterial", "dlgConsumeMaterialCell")>
    <InlineData("ActionUnconsumeMaterial", "dlgUnConsumeMaterialCell")>
    <InlineData("ActionBirth", "dlgBirthCell")>
    <InlineData("ActionWriteToDevice", "dlgWriteToDeviceCell")>
    <InlineData("ActionWriteToOPC", "dlgWriteToOPCCell")>
    <InlineData("ActionWriteToPLC", "dlgWriteToPLCCell")>
    <InlineData("ActionWriteToFile", "dlgWriteToFileCell")>
    <InlineData("ActionReadFromFile", "dlgReadFromFileCell")>
    <InlineData("ActionCollectDataPoint", "dlgCollectDataPointCell")>
    <InlineData("ActionTriggerExe", "dlgTriggerExeCell")>
    <InlineData("LoadWebPage", "dlgLoadWebPageCell")>
    <InlineData("ScreenControl", "dlgChangeScreenCell")>
    <InlineData("List", "dlgListCell")>
    <InlineData("ActionLotManagement", "dlgLotManagementCell")>
    <InlineData("ActionPartXfer", "dlgPartXferCell")>
    Public Sub ChartEditorAndCrossReference_PickTheCellTypesDialog(type As String, dialog As String)
        ' The chart editor and the cross-reference each choose the dialog on their own. Names such
        ' as dlgChangeScreenCell for ScreenControl do not follow the type, so each pair is listed.
        PutCell(type)
        Assert.Equal(dialog, ChartEditorCell().ChooseActionForm().GetType().Name)
        Dim x = Global.PlantWatchConfigurator.My.MyProject.Forms.frmCrossRef
        ' The cross-reference chooses from its private typ field, which is set here through
        ' reflection.
        GetType(frmCrossRef).GetField("typ", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(x, type)
        Assert.Equal(dialog, x.ChooseActionForm().GetType().Name)
    End Sub

    <Theory>
    <InlineData("If", "strLogicCell_If_Source_Type", "strLogicCell_If_Source_")>
    <InlineData("Math", "strLogicCell_Math_Source_Type", "strLogicCell_Math_Source")>
    <InlineData("SubString", "strLogicCell_SubString_Source_Type", "strLogicCell_SubString_Source")>
    <InlineData("List", "strLogicCell_List_Source_Type", "strLogicCell_List_Source")>
    <InlineData("ActionConsumeMaterial", "strLogicCell_Consume_ConsumedMaterial_PartNumber_Type", "strLogicCell_Consume_ConsumedMaterial_PartNumber")>
    <InlineData("ActionLotManagement", "strLogicCell_LotManagement_PartNumber_Type", "strLogicCell_LotManagement_PartNumber")>
    <InlineData("ActionWriteToDevice", "strLogicCell_WriteToDevice_Prefix_Type", "strLogicCell_WriteToDevice_Prefix")>
    <InlineData("ActionWriteToIO", "strLogicCell_WriteToIO_Source_Type", "strLogicCell_WriteToIO_Source")>
    <InlineData("ActionTriggerExe", "strLogicCell_TriggerExe_Path_Type", "strLogicCell_TriggerExe_Path")>
    <InlineData("LoadWebPage", "strLogicCell_LoadWebPage_Argument_Type", "strLogicCell_LoadWebPage_Argument")>
    Public Sub CrossReference_FindsTheVariableInEachCellType(type As String, typeField As String, valueField As String)
        ' The type field is set to "Variable" and the value field to "Greeting", so the search
        ' must find exactly one C2 row whose Cell Type is the cell's type.
        PutCell(type, typeField, "Variable", valueField, "Greeting")
        Dim rows = CrossReferenceRows()
        Assert.Equal(type, CStr(rows.Single().Cells("Cell Type").Value))
    End Sub

    <Fact>
    Public Sub WhereReferenced_ListsTheRightClickedVariableOnly()
        Dim main = OpenSampleMain()
        AddArrayVariable("Other")
        main.RefreshTreeData()
        ' Other is left-clicked first. The right-clicked Greeting, not the earlier selection, must
        ' then drive the search.
        ClickNode(Child(main.treeView.Nodes("Variables"), "Other"))
        ClickNode(Child(main.treeView.Nodes("Variables"), "Greeting"), rightButton:=True)
        main.WhereReferencedToolStripMenuItem.PerformClick()
        Dim listed = Global.PlantWatchConfigurator.My.MyProject.Forms.frmCrossRef.xrFlexGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Variable List").Value))
        Assert.NotEmpty(listed)
        ' Every listed row must name Greeting.
        Assert.All(listed, Sub(v) Assert.Equal("Greeting", v))
    End Sub

    <Theory>
    <InlineData("If")>
    <InlineData("IfThen")>
    <InlineData("Math")>
    <InlineData("FileManager")>
    <InlineData("SubString")>
    <InlineData("List")>
    <InlineData("ActionBirth")>
    <InlineData("ActionWriteToFile")>
    <InlineData("ActionTriggerExe")>
    <InlineData("LoadWebPage")>
    <InlineData("ScreenControl")>
    Public Sub LogicDataCheck_FlagsABlankCellOfEachCheckedType(type As String)
        PutCell(type)
        ' A blank variable name makes GetVariableIndex show a message; it is closed here.
        Dim result As Integer
        ' The result is captured inside the lambda, because RunAndCloseMessage returns the message
        ' text rather than the check's result. With the rest of the sample configuration
        ' unchanged, 1 is expected for each type.
        RunAndCloseMessage(Sub() result = Logic_DataCheck_CheckAllCharts())
        Assert.Equal(1, result)
    End Sub

    <Fact>
    Public Sub CrossReferenceFilter_NarrowsTheList_AndRemoveShowsAllAgain()
        PutCell("SubString", "strLogicCell_SubString_Source_Type", "Variable", "strLogicCell_SubString_Source", "Greeting")
        Dim x = Global.PlantWatchConfigurator.My.MyProject.Forms.frmCrossRef
        x.ReturnWhereVariableReferenced("Greeting")
        Dim all As Integer = x.xrFlexGrid.Rows.Count
        x.mnuAddFilter.PerformClick()
        ' The grid stays hidden while the filter form is open and shows again once the filter is
        ' applied.
        Assert.False(x.xrFlexGrid.Visible)
        Dim filter = Application.OpenForms.OfType(Of frmXREFFilter).Single()
        filter.cboFilterColumn.SelectedItem = "Cell Type"
        Assert.True(filter.cboFilterSelection.Items.Contains("SubString"))
        ' The lower-case text still matches "SubString", so the match ignores case.
        filter.cboFilterSelection.Text = "substring"
        Click(filter.cmdApply)
        Assert.True(x.xrFlexGrid.Visible)
        Assert.Equal({"SubString"}, x.xrFlexGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells("Cell Type").Value)))
        x.mnuRemoveFilter.PerformClick()
        ' Removing the filter must leave as many visible rows as the unfiltered search returned.
        Assert.Equal(all, x.xrFlexGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Visible))
        x.Close()
    End Sub

    <Fact>
    Public Sub StoredProcedureCell_WithSixInputs_OkChecksAndSavesTheRowsShown()
        ' One database, so "Plant" is the only connection on offer.
        intCurrentNumberOfDBBDatabases = 1 : strDBB_Database_Name(1) = "Plant"
        PutCell("StoredProcedure")
        Dim dlg As dlgStoredProcedureCell = ChartEditorCell().ChooseActionForm()
        dlg.Show()
        dlg.cboDatabaseConnection.Text = "Plant"
        dlg.txtName.Text = "GetOrder"
        dlg.cboNumberOfInputs.Text = "6"
        For r As Short = 1 To 5
            dlg.txtInputName(r).Text = "in" & r : dlg.cboInputDataSourceType(r).Text = "Constant" : dlg.txtInputConstantSource(r).Text = CStr(r) : dlg.cboInputDataType(r).Text = "Numeric"
        Next
        dlg.cboStatus.Text = "Greeting"
        Assert.Equal("", ClickAndCloseMessage(dlg.cmdOK))
        Assert.True(dlg.IsDisposed)
        ' The stored inputs sit in a child table, reached through the child index that OK gave the
        ' cell.
        Assert.Equal("in5", strLogicCell_StoredProcedureChild_Input_Name(CInt(strLogicCell_StoredProcedure_ChildIndex(1, 2)), 5))
    End Sub

    <Fact>
    Public Sub PrintBarcodeCell_PagingToAFieldWithNoSource_ShowsAndSavesItsDefault()
        ' Two fields: field 1 is filled below, and field 2 is left with no source.
        PutCell("PrintBarcode", "strLogicCell_PrintBarcode_NumberOfFields", "2")
        intCurrentNumberOfPrintBarCodes = 1
        strLogicCell_PrintBarcode_ChildIndex(1, 2) = "1"
        ' Child entries are indexed by child table and field number: table 1, field 1.
        strLogicCell_PrintBarcodeChild_FieldType(1, 1) = "Text"
        strLogicCell_PrintBarcodeChild_SourceType(1, 1) = "Variable"
        strLogicCell_PrintBarcodeChild_Source(1, 1) = "Greeting"
        Dim dlg As dlgPrintBarCodeCell = ChartEditorCell().ChooseActionForm()
        dlg.Show()
        Assert.True(dlg.optSourceTypeVariable.Checked)
        dlg.CheckForChangedIndexes()   ' what the housekeeping timer does: the field count takes effect
        Click(dlg.cmdPageDown)
        Assert.Equal("2", dlg.lblCurrentFieldIndex.Text)
        ' A field with no stored source shows the Constant source type and an empty source.
        Assert.True(dlg.optSourceTypeConstant.Checked)
        Assert.Equal("", dlg.cboSource.Text)
        Click(dlg.cmdOk)
        Assert.Equal({"Constant", ""}, {strLogicCell_PrintBarcodeChild_SourceType(1, 2), strLogicCell_PrintBarcodeChild_Source(1, 2)})
        ' OK saves field 2's defaults without touching field 1.
        Assert.Equal("Variable", strLogicCell_PrintBarcodeChild_SourceType(1, 1))
    End Sub

    <Fact>
    Public Sub WriteToPLCCell_StoredAsConstant_OkAgainKeepsTheCell()
        intCurrentNumberOf_PLC_Devices = 1 : strPLC_Device(1) = "PLC1"
        ' A PLC Tag variable at N7:0. The cell refers to it both by address and by its index in
        ' the variable list.
        intCurrentNumberOfVars += 1 : strVarName(intCurrentNumberOfVars) = "Speed" : strVarType(intCurrentNumberOfVars) = "PLC Tag" : strVarPLCItemAddress(intCurrentNumberOfVars) = "N7:0"
        AddSystemVariables()
        PutCell("ActionWriteToPLC", "strLogicCell_WriteToPLC_Data_Type", "Constant", "strLogicCell_WriteToPLC_Data", "5", "strLogicCell_WriteToPLC_DeviceName", "PLC1",
                "strLogicCell_WriteToPLC_ItemAddress", "N7:0", "strLogicCell_WriteToPLC_VarIndex", CStr(intCurrentNumberOfVars))
        Dim dlg As dlgWriteToPLCCell = ChartEditorCell().ChooseActionForm()
        dlg.Show()
        ' A cell stored as Constant opens with the constant option chosen.
        Assert.True(dlg.plcDataTypeConstant.Checked)
        dlg.txtConstantValue.Text = "7"
        Assert.Equal("", ClickAndCloseMessage(dlg.cmdOk))
        Assert.True(dlg.IsDisposed)
        ' After OK, only the data value changes; the address and variable index are kept.
        Assert.Equal({"Constant", "7", "N7:0", CStr(intCurrentNumberOfVars)}, {strLogicCell_WriteToPLC_Data_Type(1, 2), strLogicCell_WriteToPLC_Data(1, 2),
                     strLogicCell_WriteToPLC_ItemAddress(1, 2), strLogicCell_WriteToPLC_VarIndex(1, 2)})
    End Sub
End Class
