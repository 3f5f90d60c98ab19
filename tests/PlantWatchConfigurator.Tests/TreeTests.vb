''' <summary>
''' The jobs of frmMain's tree: browsing, the
''' variable editor and import, where referenced, the PLC and OPC-variable editors, the chart
''' manager and the enable/disable items, driven as the user drives them on a copy of the sample.
''' </summary>
<Collection("Configuration")>
Public Class TreeTests
    Implements IDisposable

    ''' <summary>
    ''' The default frmMain instance. It is shown for each test and hidden again in Dispose.
    ''' </summary>
    Private ReadOnly Main As frmMain

    Public Sub New()
        UseSampleConfig()
        LoadAllConfig()
        ' Array members stay hidden and variables stay in stored order, which the child-order
        ' asserts below rely on.
        TreeDisplayArrayMembers = False : TreeSortVariables = False
        Main = Global.PlantWatchConfigurator.My.MyProject.Forms.frmMain
        ' Control.Visible is false for a control whose parent form is hidden. ShownEditors can
        ' only find a visible panel while frmMain is shown.
        Main.Show()
        Main.RefreshTreeData()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each Fact, so the shared form is hidden again before the next
    ''' test's constructor shows it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Hide()
    End Sub

    ''' <summary>The node reached from the roots by the texts shown in the tree.</summary>
    Private Function Node(ParamArray texts() As String) As TreeNode
        Dim nodes As TreeNodeCollection = Main.treeView.Nodes
        Dim found As TreeNode = Nothing
        For Each t In texts
            ' Where siblings share a text, the first one wins.
            found = nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) n.Text = t)
            If found Is Nothing Then Return Nothing
            nodes = found.Nodes
        Next
        Return found
    End Function

    Private Function ChildTexts(parent As TreeNode) As String()
        Return parent.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
    End Function

    ''' <summary>The editor panels that frmMain shows at the moment.</summary>
    Private Function ShownEditors() As String()
        ' Editors can sit on the form itself or in editorPanel, so both control lists are
        ' searched. Only visible UserControls count, reported by Name.
        Return Main.Controls.Cast(Of Control).Concat(Main.editorPanel.Controls.Cast(Of Control)).
            Where(Function(c) TypeOf c Is UserControl AndAlso c.Visible).Select(Function(c) c.Name).ToArray()
    End Function

    Private Shared Function Descendants(c As Control) As IEnumerable(Of Control)
        ' Depth first: each control comes before its own descendants.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    <Fact>
    Public Sub Browse_EachNodeShowsItsEditorPanel_AndTheChartEditorGivesTheWindowBack()
        ' One PLC device with one group, plus traceability and network clients switched on, so
        ' every node in the list below exists.
        intCurrentNumberOf_PLC_Devices = 1 : strPLC_Device(1) = "PLC1" : strPLCEnabled = "Yes"
        intCurrentNumberOf_PLC_Groups = 1 : strPLC_Group_Name(1) = "Fast" : strPLC_Group_Device_Name(1) = "PLC1"
        strTraceabilityEnabled = "yes" : strNetworkClient_Enabled = "yes"
        Main.RefreshTreeData()
        ' Paths use the texts the tree shows, such as "PLC" and "Users & Roles". Nothing means
        ' that clicking the Devices root shows no editor.
        Dim expected = {({"Devices", "Tick1s"}, "UclDevIntervalEditor"), ({"Variables", "Greeting"}, "UclVariableEditor"),
                        ({"PLC", "PLC1"}, "UclPLCDeviceEditor"), ({"PLC", "PLC1", "Fast"}, "UclPLCGroupEditor"),
                        ({"Traceability", "Database"}, "UclTraceDBEditor"), ({"Traceability", "Company"}, "UclCompanyEditor"),
                        ({"Network Clients"}, "UclNetworkClientEditor"), ({"User Interface", "Screen Defaults"}, "UclScreenDefaultsEditor"),
                        ({"Users & Roles", "Users"}, "UclUsersEditor"), ({"Users & Roles", "User Roles"}, "UclLevelsEditor"),
                        ({"Logging Setup"}, "UclDebugLoggingSetupEditor"), ({"Devices"}, Nothing)}
        For Each e In expected
            ClickNode(Node(e.Item1))
            ' Exactly one editor is expected each time, so the click also hid the panel shown
            ' before it.
            Assert.Equal(If(e.Item2 Is Nothing, {}, {e.Item2}), ShownEditors())
        Next

        ' A chart shows its header panel and the modal chart editor; leaving the editor by its Exit
        ' gives the main window back.
        Dim shownChart As String = Nothing
        ' The click opens the chart editor modally. The second lambda runs while it is open,
        ' records which chart is loaded and leaves by the editor's Exit.
        WithModal(Sub() ClickNode(Node("Devices", "Tick1s", "SetGreeting")),
                  Sub(f)
                      shownChart = strLogicName(intCurrentLogicIndex)
                      Global.PlantWatchConfigurator.My.MyProject.Forms.frmScrollForm.mnuExit.PerformClick()
                  End Sub)
        Assert.Equal("SetGreeting", shownChart)
        ' The chart's header panel stays shown after the modal editor closes.
        Assert.Equal({"UclNewLogicChart"}, ShownEditors())
        Assert.True(Main.Enabled)
    End Sub

    <Fact>
    Public Sub Variables_NewArray_ShowHideMembers_SortUnsort_EditLengthAndDescription()
        Main.NewVariableToolStripMenuItem.PerformClick()
        With Main.UclVariableEditor
            ' The trailing space in the description is kept as typed, as the later edit assert
            ' shows.
            .txtName.Text = "Counts" : .txtDescription.Text = "Part counts " : .cboType.Text = "Array" : .txtArrayLength.Text = "3"
            Click(.cmdOK)
            Click(.cmdDone)
        End With
        Dim vars = Node("Variables")
        ' Unsorted, the new variable follows the sample's Greeting. Date comes after them although
        ' it is not one of the counted variables.
        Assert.Equal({"Greeting", "Counts", "Date"}, ChildTexts(vars).Take(3))

        ' The right click opens the context menu, so Available reflects what that menu offers.
        ClickNode(vars, rightButton:=True)
        Assert.True(Main.ShowArrayMembersToolStripMenuItem.Available)
        Main.ShowArrayMembersToolStripMenuItem.PerformClick()
        ' Members are named with the array name, an underscore and 1 to 3, and follow their array.
        Assert.Equal({"Greeting", "Counts", "Counts_1", "Counts_2", "Counts_3", "Date"}, ChildTexts(Node("Variables")).Take(6))
        ClickNode(Node("Variables"), rightButton:=True)
        Main.HideArrayMembersToolStripMenuItem.PerformClick()
        Assert.DoesNotContain("Counts_1", ChildTexts(Node("Variables")))

        ClickNode(Node("Variables"), rightButton:=True)
        Main.SortVAriablesAlphabeticallyToolStripMenuItem.PerformClick()
        ' Sorted, ActiveScreenName leads and Greeting falls further down the list.
        Assert.Equal({"ActiveScreenName", "Counts", "Date"}, ChildTexts(Node("Variables")).Take(3))
        ClickNode(Node("Variables"), rightButton:=True)
        Assert.True(Main.DoNotSortVAriablesAlphabeticallyToolStripMenuItem.Available)
        Main.DoNotSortVAriablesAlphabeticallyToolStripMenuItem.PerformClick()
        Assert.Equal({"Greeting", "Counts"}, ChildTexts(Node("Variables")).Take(2))

        ' Edit: the array is the last user variable; shrinking it drops its last member.
        ClickNode(Node("Variables", "Counts"))
        With Main.UclVariableEditor
            Assert.Equal("3", .txtArrayLength.Text)
            .txtArrayLength.Text = "2" : .txtDescription.Text = "Edited counts "
            Click(.cmdOK)
        End With
        ' Before the edit there were 1 + 1 + 3 = 5 variables. Length 2 leaves 4: Greeting, Counts
        ' and two members. Date is not among the counted ones.
        Assert.Equal({"Greeting", "Counts", "Counts_1", "Counts_2"}, Enumerable.Range(1, intCurrentNumberOfVars).Select(Function(i) strVarName(i)))
        Assert.Equal({"2", "Edited counts ", "Array"}, {strVarArrayLength(2), strVarDescription(2), strVarType(2)})
    End Sub

    <Fact>
    Public Sub Variables_NewPLCTagWithoutGroupAddressOrTypeIsRefused()
        Main.NewVariableToolStripMenuItem.PerformClick()
        With Main.UclVariableEditor
            .txtName.Text = "Speed" : .cboType.Text = "PLC Tag"
            ' A PLC tag with no group, address or data type is expected to be refused.
            Assert.True(ShowsMessageBox(Sub() Click(.cmdOK)))
        End With
        ' Only the sample's Greeting remains.
        Assert.Equal(1, intCurrentNumberOfVars)
    End Sub

    <Fact>
    Public Sub Variables_NewArrayOnASlotLeftWithABlankLength()
        ' An import that replaced the list leaves the next slot with the blank length of a Local variable.
        strVarArrayLength(intCurrentNumberOfVars + 1) = ""
        Main.NewVariableToolStripMenuItem.PerformClick()
        With Main.UclVariableEditor
            .txtName.Text = "Counts" : .cboType.Text = "Array" : .txtArrayLength.Text = "2"
            Click(.cmdOK)
        End With
        ' The blank length in the slot does not stop the array from getting both members.
        Assert.Equal({"Greeting", "Counts", "Counts_1", "Counts_2"}, Enumerable.Range(1, intCurrentNumberOfVars).Select(Function(i) strVarName(i)))
    End Sub

    <Fact>
    Public Sub Variables_GrowingAnArrayGivesItsNewMemberNoIO()
        Main.NewVariableToolStripMenuItem.PerformClick()
        With Main.UclVariableEditor
            .txtName.Text = "Counts" : .cboType.Text = "Array" : .txtArrayLength.Text = "1" : Click(.cmdOK)
            .txtName.Text = "Sensor" : .cboType.Text = "Local" : Click(.cmdOK)
        End With
        ' Slot 4 is Sensor: Greeting, Counts and Counts_1 fill slots 1 to 3.
        strVarIORack(4) = "1" : strVarIOSlot(4) = "2" : strVarIOInput(4) = "3"     ' as pwVariable.txt gives an IO input
        Main.RefreshTreeData()
        ClickNode(Node("Variables", "Counts"))
        Main.UclVariableEditor.txtArrayLength.Text = "2" : Click(Main.UclVariableEditor.cmdOK)
        ' Growing the array puts Counts_2 in slot 4 with no IO rack, and Sensor moves to slot 5
        ' with its rack still "1".
        Assert.Equal({"Counts_2", "", "Sensor", "1"}, {strVarName(4), strVarIORack(4), strVarName(5), strVarIORack(5)})
    End Sub

    <Fact>
    Public Sub Variables_EditingALocalIntoAnArrayAddsItsMembersAfterIt()
        Main.NewVariableToolStripMenuItem.PerformClick()
        With Main.UclVariableEditor
            .txtName.Text = "Counts" : .cboType.Text = "Local" : Click(.cmdOK)
            .txtName.Text = "Sensor" : .cboType.Text = "Local" : Click(.cmdOK)
        End With
        Main.RefreshTreeData()
        ClickNode(Node("Variables", "Counts"))
        Main.UclVariableEditor.cboType.Text = "Array" : Main.UclVariableEditor.txtArrayLength.Text = "2" : Click(Main.UclVariableEditor.cmdOK)
        ' The two members are inserted right after Counts, and Sensor moves from slot 3 to slot 5.
        Assert.Equal({"Greeting", "Counts", "Counts_1", "Counts_2", "Sensor"}, Enumerable.Range(1, intCurrentNumberOfVars).Select(Function(i) strVarName(i)))
        ' Members are typed ArrayMember, while the array keeps the length typed.
        Assert.Equal({"Array", "2", "ArrayMember", "Local"}, {strVarType(2), strVarArrayLength(2), strVarType(3), strVarType(5)})
    End Sub

    <Fact>
    Public Sub Variables_NewArrayOnSlotsLeftWithIOGetsNoIO()
        ' Slots past the count that still hold the rack, slot and input of variables that stood there.
        For i = 2 To 3
            strVarIORack(i) = "1" : strVarIOSlot(i) = "2" : strVarIOInput(i) = CStr(i)
        Next
        Main.NewVariableToolStripMenuItem.PerformClick()
        With Main.UclVariableEditor
            .txtName.Text = "Counts" : .cboType.Text = "Array" : .txtArrayLength.Text = "1" : Click(.cmdOK)
        End With
        ' The array and its member take slots 2 and 3 with all three IO fields cleared.
        Assert.Equal({"Counts", "", "", "", "Counts_1", "", "", ""}, {strVarName(2), strVarIORack(2), strVarIOSlot(2), strVarIOInput(2), strVarName(3), strVarIORack(3), strVarIOSlot(3), strVarIOInput(3)})
    End Sub

    <Fact>
    Public Sub Variables_DeletingOneMovesTheNextWithItsPLCTag()
        Main.NewVariableToolStripMenuItem.PerformClick()
        With Main.UclVariableEditor
            .txtName.Text = "A" : .cboType.Text = "Local" : Click(.cmdOK)
            .txtName.Text = "P" : .cboType.Text = "PLC Tag" : .cboPLCGroup.Text = "Fast" : .txtPLCItem.Text = "N7:0" : .cboPLCDataType.Text = "INT" : Click(.cmdOK)
        End With
        Main.RefreshTreeData()
        ClickNode(Node("Variables", "A"))
        Click(Main.UclVariableEditor.cmdDelete)
        ' Deleting A (slot 2) moves P from slot 3 into slot 2 with its group, address and data
        ' type.
        Assert.Equal({"P", "Fast", "N7:0", "INT"}, {strVarName(2), strVarPLCGroupName(2), strVarPLCItemAddress(2), strVarPLCDataType(2)})
    End Sub

    <Fact>
    Public Sub ImportVariables_AppendFromAChosenFile()
        ' A file in the current directory, which the constructor set to this test's working
        ' folder.
        Dim file As String = Path.GetFullPath("import.txt")
        ' After the format line, records come in threes of name, description and type. Greeting
        ' repeats the sample's variable.
        IO.File.WriteAllLines(file, {"ImportFileFormat", "Speed", "Line speed", "Local", "Greeting", "", "Local", "Feed", "Feed rate", "Local"})
        ClickNode(Node("Variables"), rightButton:=True)
        Main.ImportVariablesToolStripMenuItem.PerformClick()
        Assert.Equal({"UclImportVariable"}, ShownEditors())
        Main.UclImportVariable.Append_Option.Checked = True
        Dim fileDialogs As Integer = 0, messageBoxes As Integer = 0
        ' The file dialog gets the path typed and Open pressed; the duplicate "Greeting" is reported.
        WithModal(Sub() Click(Main.UclImportVariable.btnOkay),
                  Sub(f)
                      ' A window holding a ComboBox is treated as the file dialog; any other modal
                      ' is closed as a message box.
                      If Descendants(f).OfType(Of ComboBox).Any() Then
                          fileDialogs += 1
                          ' The editable drop-down is the file-name box. The ampersand is stripped
                          ' because it marks the button's access key.
                          Descendants(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                          Descendants(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                      Else
                          messageBoxes += 1
                          f.Close()
                      End If
                  End Sub)
        Assert.Equal({1, 1}, {fileDialogs, messageBoxes})
        ' Speed and Feed are appended after Greeting, and the repeated Greeting is not added
        ' again.
        Assert.Equal({"Greeting", "Speed", "Feed"}, ChildTexts(Node("Variables")).Take(3))
        ' Feed is the third variable and keeps its imported description and type.
        Assert.Equal({"Feed rate", "Local"}, {strVarDescription(3), strVarType(3)})
        Assert.False(Main.UclImportVariable.Visible)
    End Sub

    <Fact>
    Public Sub ImportVariables_ReplaceGivesTheImportedNoIOOfTheVariablesReplaced()
        ' Greeting in slot 1 gets an IO input before the import.
        strVarIORack(1) = "1" : strVarIOSlot(1) = "2" : strVarIOInput(1) = "3"     ' as pwVariable.txt gives Greeting an IO input
        Dim file As String = Path.GetFullPath("import.txt")
        IO.File.WriteAllLines(file, {"ImportFileFormat", "Speed", "Line speed", "Local"})
        ClickNode(Node("Variables"), rightButton:=True)
        Main.ImportVariablesToolStripMenuItem.PerformClick()
        Main.UclImportVariable.Insert_Option.Checked = True
        WithModal(Sub() Click(Main.UclImportVariable.btnOkay),
                  Sub(f)
                      Descendants(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                      Descendants(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                  End Sub)
        ' Speed takes slot 1 with none of Greeting's rack, slot or input.
        Assert.Equal({"Speed", "Local", "", "", ""}, {strVarName(1), strVarType(1), strVarIORack(1), strVarIOSlot(1), strVarIOInput(1)})
    End Sub

    <Fact>
    Public Sub WhereReferenced_ListsTheChartThatUsesTheVariable()
        ' Greeting is selected first, so it is the current variable when the menu item is used
        ' from the Variables root.
        ClickNode(Node("Variables", "Greeting"))
        ClickNode(Node("Variables"), rightButton:=True)
        Assert.True(Main.WhereReferencedToolStripMenuItem.Available)
        Main.WhereReferencedToolStripMenuItem.PerformClick()
        Dim xref = Global.PlantWatchConfigurator.My.MyProject.Forms.frmCrossRef
        Dim rows = xref.xrFlexGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
            Select(Function(r) String.Join("|", r.Cells("Source").Value, r.Cells("Device Name").Value, r.Cells("Logic Chart Name").Value, r.Cells("Cell Name").Value, r.Cells("Variable List").Value))
        Assert.Contains("Logic|Tick1s|SetGreeting|SetText|Greeting", rows)
        xref.Close()
    End Sub

    <Fact>
    Public Sub WhereReferencedFilter_CountsTheRowsItLeaves()
        ClickNode(Node("Variables", "Greeting"), rightButton:=True)
        Main.WhereReferencedToolStripMenuItem.PerformClick()
        Dim xref = Global.PlantWatchConfigurator.My.MyProject.Forms.frmCrossRef
        Assert.Equal("2", xref.NoOfReferencesText.Text)      ' the chart's cell and the screen's label
        xref.mnuAddFilter.PerformClick()
        ' The filter form just opened by the menu is the last of its type in the open-forms list.
        Dim filter = Application.OpenForms.OfType(Of frmXREFFilter).Last()
        filter.cboFilterColumn.SelectedItem = "Source" : filter.cboFilterSelection.Text = "Logic"
        Click(filter.cmdApply)
        ' Keeping only Source = Logic leaves the chart's row, so 2 becomes 1.
        Assert.Equal("1", xref.NoOfReferencesText.Text)
        xref.mnuRemoveFilter.PerformClick()
        Assert.Equal("2", xref.NoOfReferencesText.Text)
        xref.Close()
    End Sub

    <Fact>
    Public Sub PLCDeviceAndGroup_NewAndEdit_OPCGroupVariable_Edit()
        ClickNode(Node("PLC"), rightButton:=True)
        Main.NewPLCToolStripMenuItem.PerformClick()
        With Main.UclPLCDeviceEditor
            .txtPLCLogicalName.Text = "Press1" : .txtPLCIPAddress.Text = "127.0.0.1" : .txtDescription.Text = "Press" : Click(.cmdOK)
        End With
        ' A second PLC device of the same name is refused.
        Dim refusals As Integer = 0
        Main.NewPLCToolStripMenuItem.PerformClick()
        Main.UclPLCDeviceEditor.txtPLCLogicalName.Text = "Press1"
        WithModal(Sub() Click(Main.UclPLCDeviceEditor.cmdOK),
                  Sub(f)
                      refusals += 1
                      f.Close()
                  End Sub)
        ' One modal was shown, and the count is still 1, so the second Press1 was not added.
        Assert.Equal({1, 1}, {refusals, intCurrentNumberOf_PLC_Devices})
        ClickNode(Node("PLC", "Press1"))
        Assert.Equal({"UclPLCDeviceEditor"}, ShownEditors())
        Main.UclPLCDeviceEditor.txtDescription.Text = "Stamping press" : Click(Main.UclPLCDeviceEditor.cmdOK)
        ClickNode(Node("PLC", "Press1"), rightButton:=True)
        Assert.True(Main.ToolStripMenuItem1.Available)      ' "New PLC Group"
        Main.ToolStripMenuItem1.PerformClick()
        With Main.UclPLCGroupEditor
            ' The group editor is filled with the device whose node was right-clicked.
            Assert.Equal("Press1", .txtPLCName.Text)
            .txtName.Text = "Fast" : .txtRefreshRate.Text = "500" : Click(.cmdOK)
        End With
        ClickNode(Node("PLC", "Press1", "Fast"))
        Main.UclPLCGroupEditor.txtDescription.Text = "Fast tags" : Click(Main.UclPLCGroupEditor.cmdOK)
        ' The edit changed only the description; the address from the first save stays.
        Assert.Equal({"Press1", "127.0.0.1", "Stamping press"}, {strPLC_Device(1), strPLC_IP_Address(1), strPLC_Device_Description(1)})
        Assert.Equal({"Fast", "Fast tags", "Press1", "500"}, {strPLC_Group_Name(1), strPLC_Group_Description(1), strPLC_Group_Device_Name(1), strPLC_Group_RefreshRate(1)})

        ' An OPC variable is edited under its own group, whichever group was clicked before.
        intCurrentNumberOf_OPC_Servers = 1 : strOPC_Server(1) = "Sim"
        intCurrentNumberOf_OPC_Groups = 2 : strOPC_Group_Name(1) = "G1" : strOPC_Group_Name(2) = "G2"
        strOPC_Group_Server(1) = "Sim" : strOPC_Group_Server(2) = "Sim"
        ' Greeting becomes an OPC variable in G2 on the single server Sim.
        strVarType(1) = "OPC" : strVarOPCGroupName(1) = "G2" : strVarOPCAddress(1) = "Item.A"
        Main.RefreshTreeData()
        ' G1 is clicked first. The variable must still be stored under G2 after the edit, not
        ' under the group clicked before.
        ClickNode(Node("OPC Server", "Sim", "G1"))
        ClickNode(Node("OPC Server", "Sim", "G2", "Greeting"))
        With Main.UclOPCGroupVarEditor
            Assert.True(.Visible)
            Assert.Equal({"Greeting", "Item.A"}, {.cboVar.Text, .txtOPCItemAddress.Text})
            .txtOPCItemAddress.Text = "Item.B" : Click(.cmdOK)
        End With
        Assert.Equal({"OPC", "G2", "Item.B"}, {strVarType(1), strVarOPCGroupName(1), strVarOPCAddress(1)})
    End Sub

    <Fact>
    Public Sub OPCGroupVariable_NewLinkAttachesALocalVariable()
        ' The current group is set directly and InitData is called, so the editor is used without
        ' the tree.
        intCurrentNumberOf_OPC_Groups = 1 : strOPC_Group_Name(1) = "G1" : intCurrentOPCGroupIndex = 1
        With Main.UclOPCGroupVarEditor
            .InitData()
            .cboVar.Text = "Greeting" : .txtOPCItemAddress.Text = "Item.A"
            ' No message appears, and the local Greeting is attached to G1 with the address typed.
            Assert.False(ShowsMessageBox(Sub() Click(.cmdOK)))
        End With
        Assert.Equal({"OPC", "G1", "Item.A"}, {strVarType(1), strVarOPCGroupName(1), strVarOPCAddress(1)})
    End Sub

    <Fact>
    Public Sub LogicCharts_CopyRenameReorderMoveDelete()
        intCurrentNumberOfStations = 1 : strStationName(1) = "Station1" : intCurrentStationIndex = 1
        ' The device count becomes 2 with an Interval device, Tick2s, giving the chart somewhere
        ' to move.
        intCurrentNumberOfDevices = 2 : strDeviceName(2) = "Tick2s" : strDeviceType(2) = "Interval"
        Main.RefreshTreeData()
        ' The left click selects the device before the right click opens its menu.
        ClickNode(Node("Devices", "Tick1s"))
        ClickNode(Node("Devices", "Tick1s"), rightButton:=True)
        Assert.True(Main.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem.Available)
        Main.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem.PerformClick()
        With Main.UclCpyRenReorderLCharts
            Assert.True(.Visible)
            .lstName.SelectedIndex = 0 : Click(.cmdCopy)
            .lstName.SelectedIndex = 0 : Click(.cmdRename)
            .txtRenameNewName.Text = "SetGreetingB" : Click(.cmdConfirmNewName)
            Assert.Equal({"SetGreetingB", "SetGreeting"}, .lstName.Items.Cast(Of String))
            .lstName.SelectedIndex = 1 : Click(.cmdMoveUp)
            Assert.Equal({"SetGreeting", "SetGreetingB"}, .lstName.Items.Cast(Of String))
            .lstName.SelectedIndex = 1 : Click(.cmdChangeAssociatedDevice)
            .cboNewDevice.Text = "Tick2s" : Click(.cmdConfirmChangeAssociatedDevice)
            .lstName.SelectedIndex = 0 : Click(.cmdDelete)
            ' The list is empty: one chart moved to Tick2s and the other was deleted.
            Assert.Empty(.lstName.Items)
            Click(.cmdExit)
        End With
        Assert.Equal(1, intCurrentNumberOfLogics)
        ' One chart is left, on Tick2s, and it keeps its first cell.
        Assert.Equal({"SetGreetingB", "Tick2s", "SetText"}, {strLogicName(1), strLogicAssociatedDeviceName(1), strLogicCellName(1, 1)})
        Assert.Equal({"SetGreetingB"}, ChildTexts(Node("Devices", "Tick2s")))
        Assert.Empty(ChildTexts(Node("Devices", "Tick1s")))
    End Sub

    <Fact>
    Public Sub TraceabilityAndNetworkClients_OnAndOff()
        ' Each tuple holds the disabled node's text, the enable item, the enabled node's text and
        ' the disable item.
        For Each s In {("Traceability - Disabled", Main.EnableTraceabilityToolStripMenuItem, "Traceability", Main.DisableTraceabilityToolStripMenuItem),
                       ("Network Clients - Disabled", Main.EnableNetworkClientsToolStripMenuItem, "Network Clients", Main.DisableNetworkClientsToolStripMenuItem)}
            ClickNode(Node(s.Item1), rightButton:=True)
            Assert.True(s.Item2.Available) : Assert.False(s.Item4.Available)
            s.Item2.PerformClick()
            ClickNode(Node(s.Item3), rightButton:=True)
            Assert.True(s.Item4.Available) : Assert.False(s.Item2.Available)
            s.Item4.PerformClick()
            ' Disabling brings back the node whose text ends in "- Disabled".
            Assert.NotNull(Node(s.Item1))
        Next
        Main.EnableTraceabilityToolStripMenuItem.PerformClick()
        Assert.Equal({"Database", "Part Numbers", "Routes", "Company"}, ChildTexts(Node("Traceability")))
        ' Only traceability was switched on again, so network clients end as "no".
        Assert.Equal({"no", "yes"}, {strNetworkClient_Enabled, strTraceabilityEnabled})
    End Sub

    <Fact>
    Public Sub Variables_DeleteIsRefusedForTheVariableAMathCellWrites()
        ' The sample chart's Math cell sets Greeting; its array index is a constant.
        ClickNode(Node("Variables", "Greeting"))
        ' The delete is expected to be refused with a message; the variable stays in slot 1 and in
        ' the tree.
        Assert.True(ShowsMessageBox(Sub() Click(Main.UclVariableEditor.cmdDelete)))
        Assert.Equal("Greeting", strVarName(1))
        Assert.Contains("Greeting", ChildTexts(Node("Variables")))
    End Sub

    <Fact>
    Public Sub LogicCharts_MoveUpKeepsEachStoredProcedureCellWithItsOwnRecord()
        intCurrentNumberOfStations = 1 : strStationName(1) = "Station1" : intCurrentStationIndex = 1
        ' Cell 2 of chart 1 becomes a stored-procedure cell, tied to record 1, which points back
        ' at chart " 1". CInt reads the leading space as 1.
        strLogicCellType(1, 2) = "StoredProcedure" : strLogicCell_StoredProcedure_NumberOfInputs(1, 2) = "0" : strLogicCell_StoredProcedure_NumberOfResults(1, 2) = "1"
        intCurrentNumberOfStoredProcedures = 1 : strLogicCell_StoredProcedure_ChildIndex(1, 2) = "1" : strLogicCell_StoredProcedure_AssociatedLogicChart(1) = " 1"
        ClickNode(Node("Devices", "Tick1s"))
        ClickNode(Node("Devices", "Tick1s"), rightButton:=True)
        Main.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem.PerformClick()
        With Main.UclCpyRenReorderLCharts
            .lstName.SelectedIndex = 0 : Click(.cmdCopy)
            .lstName.SelectedIndex = 0 : Click(.cmdRename)
            .txtRenameNewName.Text = "SetGreetingB" : Click(.cmdConfirmNewName)
            .lstName.SelectedIndex = 1 : Click(.cmdMoveUp)
            Assert.Equal({"SetGreeting", "SetGreetingB"}, .lstName.Items.Cast(Of String))
            Click(.cmdExit)
        End With
        ' The copy (record 2) is now chart 1 and the original (record 1) chart 2; each record points back at its chart.
        Assert.Equal({2, 1}, {CInt(strLogicCell_StoredProcedure_ChildIndex(1, 2)), CInt(strLogicCell_StoredProcedure_ChildIndex(2, 2))})
        ' Record 2 points back at chart 1 and record 1 at chart 2, matching the swapped order of
        ' the charts.
        Assert.Equal({1, 2}, {CInt(strLogicCell_StoredProcedure_AssociatedLogicChart(2)), CInt(strLogicCell_StoredProcedure_AssociatedLogicChart(1))})
    End Sub

End Class
