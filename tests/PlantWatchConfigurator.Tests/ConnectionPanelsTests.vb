Imports System.Reflection

''' <summary>
''' The OPC, PLC-tag, IO-rack, database and trace-database panels, driven as frmMain joins them
''' (menus, tree clicks, buttons) on a copy of the sample configuration.
''' </summary>
<Collection("Configuration")>
Public Class ConnectionPanelsTests

    ''' <summary>
    ''' The frmMain default instance that ConfiguratorUi drives; every test class in the
    ''' Configuration collection shares it, and xUnit runs the tests of one collection one at a
    ''' time, so they never act on it at once.
    ''' </summary>
    Private ReadOnly Main As frmMain

    Public Sub New()
        ' xUnit builds a new instance for each test, so each test starts on a fresh copy of the
        ' sample configuration with the tree rebuilt from it.
        Main = OpenSampleMain()
    End Sub

    ''' <summary>
    ''' Writes the configuration and reads it back, so the asserts after it check what the files
    ''' hold, not what the editors left in memory.
    ''' </summary>
    Private Shared Sub SaveAndLoad()
        SaveAllConfig363()
        ' The OPC group, rack and database counts are zeroed before the load, so a count asserted
        ' after SaveAndLoad must come from the files and cannot be left over from the edits.
        intCurrentNumberOf_OPC_Groups = 0 : intCurrentNumberOfRacks = 0 : intCurrentNumberOfDBBDatabases = 0
        LoadAllConfig()
    End Sub

    <Fact>
    Public Sub OPCServerAndGroup_NewAndEdit_LoadBackAfterSave()
        ' The menu item opens the OPC server editor for a new server; OK adds it under the
        ' OPCServers node, where Child then finds it by its text.
        Main.NewOPCServerToolStripMenuItem.PerformClick()
        With Main.UclOPCServerEditor
            .txtServerName.Text = "Sim.OPCServer.1" : .txtDescription.Text = "Simulator" : Click(.cmdOK)
        End With
        Dim server = Child(Main.treeView.Nodes("OPCServers"), "Sim.OPCServer.1")
        ' The right button also runs setupMenuOptions on the server node; the New OPC Group item
        ' then opens the group editor with that server's name filled in, which the next assert
        ' checks.
        ClickNode(server, rightButton:=True)
        Main.NewOPCGroupToolStripMenuItem.PerformClick()
        With Main.UclOPCGroupEditor
            Assert.Equal("Sim.OPCServer.1", .txtServerName.Text)
            .txtName.Text = "Line1" : .txtRefreshRate.Text = "500" : Click(.cmdOK)
        End With

        ' A left click on the group node loads the existing group into the same editor, so OK on
        ' it edits the group rather than adding another.
        ClickNode(Child(Child(Main.treeView.Nodes("OPCServers"), "Sim.OPCServer.1"), "Line1"))
        Assert.Equal("Line1", Main.UclOPCGroupEditor.txtName.Text)
        Main.UclOPCGroupEditor.txtDescription.Text = "Line one tags" : Click(Main.UclOPCGroupEditor.cmdOK)
        ClickNode(Child(Main.treeView.Nodes("OPCServers"), "Sim.OPCServer.1"))
        Assert.Equal("Simulator", Main.UclOPCServerEditor.txtDescription.Text)
        Main.UclOPCServerEditor.txtDescription.Text = "Simulator 2" : Click(Main.UclOPCServerEditor.cmdOK)

        ' The asserts take index 1 as the new server and group, and check both the first values
        ' and the later edits to the description fields.
        SaveAndLoad()
        Assert.Equal({"Line1", "Line one tags", "Sim.OPCServer.1", "Simulator 2", "500"},
                     {strOPC_Group_Name(1), strOPC_Group_Description(1), strOPC_Group_Server(1), strOPC_Group_Server_Description(1), strOPC_Group_RefreshRate(1)})
        Assert.Equal({"Sim.OPCServer.1", "Simulator 2"}, {strOPC_Server(1), strOPC_Server_Description(1)})
    End Sub

    <Fact>
    Public Sub PLCTagVariable_Edit_LoadsBackAfterSave()
        ' Writes a PLC device with two groups straight into the arrays and turns variable 1 into a
        ' PLC tag of group Fast; RefreshTreeData must run after that so the tree shows it under
        ' PLCs, PLC1, Fast.
        intCurrentNumberOf_PLC_Devices = 1 : strPLC_Device(1) = "PLC1"
        intCurrentNumberOf_PLC_Groups = 2 : strPLC_Group_Name(1) = "Fast" : strPLC_Group_Name(2) = "Slow"
        strPLC_Group_Device_Name(1) = "PLC1" : strPLC_Group_Device_Name(2) = "PLC1"
        strVarType(1) = "PLC Tag" : strVarPLCGroupName(1) = "Fast"
        Main.RefreshTreeData()

        ClickNode(Child(Child(Child(Main.treeView.Nodes("PLCs"), "PLC1"), "Fast"), "Greeting"))
        With Main.UclPLCGroupVarEditor
            Assert.Equal("Greeting", .cboVar.Text)
            ' Moving the tag to group Slow and pressing OK must move its node from the Fast branch
            ' to the Slow branch, which is checked before the save.
            .cboPLCGroup.Text = "Slow" : .txtPLCAddress.Text = "0" : .txtPLCItemAddress.Text = "Program:Main.Greeting" : .cboPLCDataType.Text = "STRING"
            Click(.cmdOK)
        End With
        Assert.NotNull(Child(Child(Child(Main.treeView.Nodes("PLCs"), "PLC1"), "Slow"), "Greeting"))

        SaveAndLoad()
        Assert.Equal({"PLC Tag", "Slow", "0", "Program:Main.Greeting", "STRING"},
                     {strVarType(1), strVarPLCGroupName(1), strVarPLCAddress(1), strVarPLCItemAddress(1), strVarPLCDataType(1)})
    End Sub

    <Fact>
    Public Sub Rack_NewFromMenu_EditDelete_LoadsBackAfterSave()
        For Each number In {"1", "2"}
            ' The editor panel's caption shows that the menu item opened the rack editor in its
            ' new-rack mode.
            Main.ToolStripMenuItem4.PerformClick()   ' "New Rack"
            Assert.Equal("Editor - New Rack", Main.editorPanel.Text)
            With Main.UclRackEditor
                .txtRackNumber.Text = number : .txtRackIP.Text = "127.0.0." & number
                .txtPollRate.Text = "10" & number : .txtTimeout.Text = "50" & number : .chkDisabled.Checked = (number = "2")
                .cboSlot3.Text = "8 Dig Ins followed by 8 Dig Outs"
                Click(.cmdOK)
            End With
        Next
        ClickNode(Child(Main.treeView.Nodes("IO"), "Rack2"))
        Assert.Equal("127.0.0.2", Main.UclRackEditor.txtRackIP.Text)
        Main.UclRackEditor.cboSlot8.Text = "Turck Dual Channel RFID (BL67-2RFID_S)" : Click(Main.UclRackEditor.cmdOK)

        ' Deleting rack 1 shifts rack 2 down to index 1, so the asserts read index 1 and find rack
        ' 2's values, with its disabled flag stored as "yes".
        ClickNode(Child(Main.treeView.Nodes("IO"), "Rack1"))
        Click(Main.UclRackEditor.cmdDelete)
        Assert.Equal(1, intCurrentNumberOfRacks)
        Assert.Equal({"yes", "2", "127.0.0.2", "102", "502"},
                     {strIORackDisabled(1), strIORackNumber(1), strIORackIP(1), strIORackReadInputsPollRate(1), strIORackCommunicationTimeout(1)})

        SaveAndLoad()
        Assert.Equal(1, intCurrentNumberOfRacks)
        ' After the reload, the slots left untouched read "Unused", slot 3 keeps the type set when
        ' the rack was made and slot 8 the type from the later edit.
        Assert.Equal({"Unused", "Unused", "8 Dig Ins followed by 8 Dig Outs", "Unused", "Unused", "Unused", "Unused", "Turck Dual Channel RFID (BL67-2RFID_S)"},
                     Enumerable.Range(1, 8).Select(Function(j) strIOSlotType(1, j)))
        Assert.Equal("127.0.0.2", strIORackIP(1))
    End Sub

    <Fact>
    Public Sub Database_NewEditDelete_LoadsBackAfterSave()
        ' MES is added with only a name and ERP with every field; deleting MES later must shift
        ' ERP to index 1 with all thirteen of its fields intact.
        Main.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem.PerformClick()
        Main.UclDatabaseEditor.txtName.Text = "MES" : Click(Main.UclDatabaseEditor.cmdOK)
        Main.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem.PerformClick()
        With Main.UclDatabaseEditor
            .txtName.Text = "ERP" : .txtDescription.Text = "orders" : .txtConnectionString.Text = "DSN=erp" : .txtTimeout.Text = "15"
            .cboSQLorODBCType.Text = "ODBC" : .txtConnectionTestQuery.Text = "select 1" : .txtConnectionTestQueryPeriod.Text = "60"
            .chkDisabled.Checked = True : .chkUseCommandAndStatusVariables.Checked = True
            .cboStartCommandVariable.Text = "Greeting" : .cboStatusVariable.Text = "Greeting"
            Click(.cmdOK)
        End With
        ClickNode(Child(Main.treeView.Nodes("DBB_DB"), "ERP"))
        Assert.Equal("DSN=erp", Main.UclDatabaseEditor.txtConnectionString.Text)
        Main.UclDatabaseEditor.cboLastErrorMsgVariable.Text = "Greeting" : Click(Main.UclDatabaseEditor.cmdOK)

        ClickNode(Child(Main.treeView.Nodes("DBB_DB"), "MES"))
        Click(Main.UclDatabaseEditor.cmdDelete)
        ' The expected ERP fields in array order: both check boxes come back as "Yes", and the
        ' stop command variable was never set, so it stays "".
        Dim erp = {"ERP", "orders", "DSN=erp", "15", "ODBC", "select 1", "60", "Yes", "Yes", "Greeting", "", "Greeting", "Greeting"}
        ' A function rather than an array, so it reads the globals again each time it is called,
        ' once after the delete and once after the reload.
        Dim first = Function() {strDBB_Database_Name(1), strDBB_Database_Description(1), strDBB_Database_ConnectionString(1), strDBB_Database_Timeout(1),
            strDBB_Database_SQLorODBCType(1), strDBB_Database_ConnectionTestQuery(1), strDBB_Database_ConnectionTestQuery_Period(1),
            strDBB_Database_Disabled(1), strDBB_Database_UseCommandAndStatusVariables(1), strDBB_Database_StartCommandVariable(1),
            strDBB_Database_StopCommandVariable(1), strDBB_Database_StatusVariable(1), strDBB_Database_LastErrorMsgVariable(1)}
        Assert.Equal(1, intCurrentNumberOfDBBDatabases)
        Assert.Equal(erp, first())

        SaveAndLoad()
        Assert.Equal(1, intCurrentNumberOfDBBDatabases)
        Assert.Equal(erp, first())
    End Sub

    <Fact>
    Public Sub TraceDatabase_Edit_LoadsBackAfterSave()
        ' Traceability is enabled first, so the edit dialog opens with its check box set and its
        ' connection string filled from strTraceDB_ConnectionString.
        Main.EnableTraceabilityToolStripMenuItem.PerformClick()
        Main.EditTraceabilityDBConnectionToolStripMenuItem.PerformClick()
        With Main.UclTraceDBEditor
            Assert.True(.chkTraceabilityEnabled.Checked)
            Assert.Equal(strTraceDB_ConnectionString, .txtConnectionString.Text)
            .txtConnectionString.Text = "Data Source=127.0.0.1;Initial Catalog=PW" : .chkUseCommandAndStatusVariables.Checked = True
            .cboStatusVariable.Text = "Greeting"
            Click(.cmdOK)
        End With
        ' Clicking the Database node under Traceability reloads the editor from the stored values,
        ' so it shows the status variable chosen before.
        ClickNode(Child(Main.treeView.Nodes("Traceability"), "Database"))
        Assert.Equal("Greeting", Main.UclTraceDBEditor.cboStatusVariable.Text)

        SaveAndLoad()
        ' The enabled flag comes back as "yes" and the command-and-status flag as "Yes"; the
        ' asserts take each case as it is stored.
        Assert.Equal({"yes", "Data Source=127.0.0.1;Initial Catalog=PW", "Yes", "Greeting"},
                     {strTraceabilityEnabled, strTraceDB_ConnectionString, strTraceDB_UseCommandAndStatusVariables, strTraceDB_StatusVariable})
    End Sub

    <Fact>
    Public Sub DuplicateNamesAreRefused()
        Main.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem.PerformClick()
        ' A database may not take a name a device already uses; the timer in ShowsMessageBox
        ' closes the message box that OK shows, and no database is added.
        Main.UclDatabaseEditor.txtName.Text = "Tick1s"   ' a device's name
        Assert.True(ShowsMessageBox(Sub() Click(Main.UclDatabaseEditor.cmdOK)))
        Assert.Equal(0, intCurrentNumberOfDBBDatabases)

        ' A second rack with number 1 is refused the same way, so only the first rack is kept.
        Main.ToolStripMenuItem4.PerformClick()
        Main.UclRackEditor.txtRackNumber.Text = "1" : Click(Main.UclRackEditor.cmdOK)
        Main.ToolStripMenuItem4.PerformClick()
        Main.UclRackEditor.txtRackNumber.Text = "1"
        Assert.True(ShowsMessageBox(Sub() Click(Main.UclRackEditor.cmdOK)))
        Assert.Equal(1, intCurrentNumberOfRacks)
    End Sub
End Class
