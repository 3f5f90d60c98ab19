Imports System.Reflection

''' <summary>
''' The device editors and the chart header panel, driven as frmMain joins them (menus, dialog,
''' buttons) on a copy of the sample configuration.
''' </summary>
<Collection("Configuration")>
Public Class DevicesTests

    ''' <summary>
    ''' The same shared frmMain instance as the other test classes in the Configuration collection,
    ''' one at a time.
    ''' </summary>
    Private ReadOnly Main As frmMain

    Public Sub New()
        Main = OpenSampleMain()
    End Sub

    Private Function DeviceNode(name As String) As TreeNode
        ' The key lookup returns Nothing once the node is gone, which the delete test relies on.
        Return Main.treeView.Nodes("Devices").Nodes(name)
    End Function

    <Fact>
    Public Sub NewDevicesOfEachKind_AppearInTree_AndLoadBackAfterSave()
        ' The New Device dialog is driven directly: InitData fills its type list before a type is
        ' chosen, and OK leads to the Interval editor filled in next.
        Dim dlg = Global.PlantWatchConfigurator.My.MyProject.Forms.dlgNewDeviceType
        dlg.InitData()
        dlg.cboNewType.Text = "Interval"
        Click(dlg.OKButton)
        With Main.UclDevIntervalEditor
            .txtName.Text = "Tick5s" : .cboIntervalSec.Text = "5" : Click(.cmdOK)
        End With
        ' The other kinds are added from their menu items; each OK adds one device.
        Main.COMPortToolStripMenuItem.PerformClick()
        With Main.UclDevCOMPortEditor
            .txtName.Text = "Scanner" : .txtPortID.Text = "3" : .chkSuffix.Checked = True : .txtSuffix.Text = "13" : Click(.cmdOK)
        End With
        Main.SocketToolStripMenuItem.PerformClick()
        With Main.UclDevSocketEditor
            .txtName.Text = "Gauge" : .txtIPAddress.Text = "127.0.0.1" : .txtPortID.Text = "5100"
            .chkUseCommandAndStatusVariables.Checked = True : .cboStatusVariable.Text = "Greeting" : Click(.cmdOK)
        End With
        Main.VariableToolStripMenuItem.PerformClick()
        With Main.UclDevVariableEditor
            .txtName.Text = "OnGreeting" : .cboAssociatedVariable.Text = "Greeting" : .chkTriggerOnChangeToZero.Checked = True : Click(.cmdOK)
        End With
        Main.ReadFromFileToolStripMenuItem.PerformClick()
        With Main.UclDevReadFromFileEditor
            .txtName.Text = "Drop" : .txtFileSpec.Text = "in.txt" : .cboSearchMethod.Text = "Equals" : .txtCompareToValue.Text = "go" : Click(.cmdOK)
        End With

        ' The sample's Tick1s and the five new devices make six, and after the reload they are in
        ' the order they were added.
        Assert.Equal(6, intCurrentNumberOfDevices)
        For Each name In {"Tick5s", "Scanner", "Gauge", "OnGreeting", "Drop"}
            Assert.NotNull(DeviceNode(name))
        Next

        SaveAllConfig363()
        intCurrentNumberOfDevices = 0
        LoadAllConfig()

        Assert.Equal({"Tick1s", "Tick5s", "Scanner", "Gauge", "OnGreeting", "Drop"}, strDeviceName.Skip(1).Take(intCurrentNumberOfDevices))
        ' Each LoadData fills its editor from the device at intCurrentDeviceIndex, so the index is
        ' set first: 2 is Tick5s, 3 is Scanner, and so on in the order added.
        intCurrentDeviceIndex = 2
        Main.UclDevIntervalEditor.LoadData()
        Assert.Equal("5", Main.UclDevIntervalEditor.cboIntervalSec.Text)
        intCurrentDeviceIndex = 3
        Main.UclDevCOMPortEditor.LoadData()
        Assert.True(Main.UclDevCOMPortEditor.chkSuffix.Checked)
        Assert.Equal("13", Main.UclDevCOMPortEditor.txtSuffix.Text)
        intCurrentDeviceIndex = 4
        Main.UclDevSocketEditor.LoadData()
        Assert.Equal("5100", Main.UclDevSocketEditor.txtPortID.Text)
        Assert.Equal("Greeting", Main.UclDevSocketEditor.cboStatusVariable.Text)
        intCurrentDeviceIndex = 5
        Main.UclDevVariableEditor.LoadData()
        Assert.True(Main.UclDevVariableEditor.chkTriggerOnChangeToZero.Checked)
        intCurrentDeviceIndex = 6
        Main.UclDevReadFromFileEditor.LoadData()
        Assert.Equal("go", Main.UclDevReadFromFileEditor.txtCompareToValue.Text)
    End Sub

    <Fact>
    Public Sub EditThenDeleteDevice()
        ' Device 1 is the sample's Tick1s; LoadData must run before the edits so that OK writes
        ' them back to index 1, with the Disabled box stored as "Yes".
        intCurrentDeviceIndex = 1
        With Main.UclDevIntervalEditor
            .LoadData()
            Assert.Equal("Tick1s", .txtName.Text)
            .txtDescription.Text = "Every five seconds" : .cboIntervalSec.Text = "5" : .chkDisabled.Checked = True
            Click(.cmdOK)
        End With
        Assert.Equal({"Every five seconds", "5", "Yes"}, {strDeviceDescription(1), strDevice_Interval_Sec(1), strDeviceDisabled(1)})

        ' The editor is loaded again before the delete so it acts on device 1; deleting the only
        ' device leaves a count of 0 and removes its tree node.
        Main.UclDevIntervalEditor.LoadData()
        Click(Main.UclDevIntervalEditor.cmdDelete)
        Assert.Equal(0, intCurrentNumberOfDevices)
        Assert.Null(DeviceNode("Tick1s"))
    End Sub

    <Fact>
    Public Sub NewChartForDevice_HasEmptyCells_AndHeaderEdits()
        ' Chart 2 is the next free chart slot; a cell type left in it beforehand must be cleared
        ' when the new chart is made, as the check of all 30 places shows.
        strLogicCellType(2, 5) = "Math"   ' left over in the next slot
        ' The create-chart item reads the clicked node's parent type and tag, set here as if
        ' device 1's node had been clicked, and preselects that device.
        strClickedNodeParentType = "Devices" : strClickedNodeTag = "1"
        Main.CreateLogicChartForDeviceToolStripMenuItem.PerformClick()
        With Main.UclNewLogicChart
            Assert.Equal("Tick1s", .cboDevice.Text)
            .txtName.Text = "Count" : .chkControlCharsEnabled.Checked = True : .txtControlCharsPrefix.Text = "<"
            Click(.cmdOK)
        End With
        Assert.Equal(2, intCurrentNumberOfLogics)
        ' The control-characters flag is stored as the text "True" or "False", and the chart takes
        ' the station Station1.
        Assert.Equal({"Count", "Tick1s", "Station1", "True", "<"}, {strLogicName(2), strLogicAssociatedDeviceName(2), strLogicStation(2), strLogicControlCharsEnabled(2), strLogicControlCharsPrefix(2)})
        Assert.All(Enumerable.Range(1, 30), Sub(i) Assert.Equal("", strLogicCellType(2, i)))
        ' The new chart shows up as the second child of the device's node.
        Assert.Equal("Count", DeviceNode("Tick1s").Nodes(1).Text)

        ' With intCurrentLogicIndex at 2, LoadData opens the new chart's header, so OK edits it
        ' rather than adding a third chart.
        intCurrentLogicIndex = 2
        With Main.UclNewLogicChart
            .LoadData()
            .txtDescription.Text = "counts ticks" : .chkControlCharsEnabled.Checked = False
            Click(.cmdOK)
        End With
        Assert.Equal({"counts ticks", "False"}, {strLogicDescription(2), strLogicControlCharsEnabled(2)})
    End Sub

    <Fact>
    Public Sub DeleteShiftsEveryFieldOfTheFollowingDevices()
        ' Reflection finds each one-dimensional array field of modDeclaration whose name is str,
        ' bol or int, then Device, then an underscore or capital, such as strDeviceName or
        ' strDevice_Interval_Sec, so every such field is covered without listing it.
        Dim fields = GetType(frmMain).Assembly.GetType("PlantWatchConfigurator.modDeclaration").GetFields().
            Where(Function(f) f.FieldType.IsArray AndAlso f.FieldType.GetArrayRank() = 1 AndAlso
                  Text.RegularExpressions.Regex.IsMatch(f.Name, "^(str|bol|int)Device(_|[A-Z])")).ToList()
        intCurrentNumberOfDevices = 2
        ' Slot 2 gets a mark for each field: True for Boolean arrays, 7 for Integer arrays, and
        ' otherwise the field's own name, so each string field holds a value no other field
        ' shares.
        Dim following As Func(Of FieldInfo, Object) = Function(f) If(f.FieldType Is GetType(Boolean()), CObj(True), If(f.FieldType Is GetType(Integer()), CObj(7), CObj(f.Name)))
        For Each f In fields
            CType(f.GetValue(Nothing), Array).SetValue(following(f), 2)
        Next

        ' Deleting device 1 must move every one of these fields from index 2 to index 1; a field
        ' the delete misses keeps its old value and fails the assert.
        intCurrentDeviceIndex = 1
        Main.UclDevIntervalEditor.LoadData()
        Click(Main.UclDevIntervalEditor.cmdDelete)

        Assert.Equal(1, intCurrentNumberOfDevices)
        Assert.All(fields, Sub(f) Assert.Equal(following(f), CType(f.GetValue(Nothing), Array).GetValue(1)))
    End Sub
End Class
