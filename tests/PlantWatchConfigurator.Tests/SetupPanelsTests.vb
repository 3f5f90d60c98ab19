Imports System.Reflection

''' <summary>
''' The company, network-client, printer, screen-default, user, level and logging panels, driven as
''' frmMain joins them (menus, tree clicks, buttons) on a copy of the sample configuration.
''' </summary>
<Collection("Configuration")>
Public Class SetupPanelsTests

    ''' <summary>
    ''' The default frmMain instance from My.Forms, so the same form object carries over between
    ''' Facts. The constructor reloads the configuration and rebuilds its tree for each test.
    ''' </summary>
    Private ReadOnly Main As frmMain
    ''' <summary>
    ''' Each constructor run gives a new configuration folder, because UseSampleConfig names its
    ''' root with a new GUID.
    ''' </summary>
    Private ReadOnly Cfg As String

    Public Sub New()
        Cfg = UseSampleConfig()
        LoadAllConfig()
        Main = Global.PlantWatchConfigurator.My.MyProject.Forms.frmMain
        Main.RefreshTreeData()
    End Sub

    Private Shared Sub SaveAndLoad()
        SaveAllConfig363()
        ' These three counts are zeroed before the load. A count read back afterwards can then be
        ' the pre-save value only if the load sets it again.
        intCurrentNumberOfStations = 0 : intCurrentNumberOfBCPrinters = 0 : intCurrentNumberOf_SecurityUsers = 0
        LoadAllConfig()
    End Sub

    Private Function ConfigLines(file As String) As String()
        Return IO.File.ReadAllLines(Path.Combine(Cfg, file))
    End Function

    ''' <summary>
    ''' Each add is applied below the node selected at that moment. The tree's FullPath assert shows
    ''' that every new item becomes the selection the next add goes under.
    ''' </summary>
    Private Sub AddBelowSelected(name As String)
        With Main.UclCompanyEditor
            Click(.cmdAdd)
            .txtItemName.Text = name
            Click(.cmdApply)
        End With
    End Sub

    <Fact>
    Public Sub Company_AddLocationPlantLineStation_TreeShowsThem_AndLoadBack()
        ' The Company node is reached under Traceability, which is enabled first.
        Main.EnableTraceabilityToolStripMenuItem.PerformClick()
        ClickNode(Main.treeView.Nodes("Traceability").Nodes("Company"))
        With Main.UclCompanyEditor
            .txtEntityName.Text = "Acme" : .txtEntityCity.Text = "Springfield" : Click(.cmdApply)
            AddBelowSelected("South")
            AddBelowSelected("Plant2")
            AddBelowSelected("Line2")
            AddBelowSelected("Station2")
            ' FullPath joins the node texts with the tree's backslash separator. Five levels:
            ' company, location, plant, line, station.
            Assert.Equal("Acme\South\Plant2\Line2\Station2", .tvCompany.SelectedNode.FullPath)
            Click(.cmdOK)
        End With

        SaveAndLoad()
        Assert.Equal("Springfield", strEntityCity(1))
        ' The sample has one station, so the new one is station 2.
        Assert.Equal(2, intCurrentNumberOfStations)
        Assert.Equal({"Station2", "Line2"}, {strStationName(2), strStationsAssociatedLine(2)})
        ' Each level's second record names its parent: Line2 to Plant2, Plant2 to South, and South
        ' to the company.
        Assert.Equal({"Line2", "Plant2", "Plant2", "South", "South", "Acme"},
                     {strLineName(2), strLinesAssociatedPlant(2), strPlantName(2), strPlantsAssociatedLocation(2), strLocationName(2), strLocationsAssociatedCompany(2)})
    End Sub

    <Fact>
    Public Sub NetworkClients_Edit_LoadBack()
        Main.EnableNetworkClientsToolStripMenuItem.PerformClick()
        ClickNode(Main.treeView.Nodes("NetworkClients"))
        With Main.UclNetworkClientEditor
            ' The sample's network-client settings are expected to show as enabled.
            Assert.True(.chkEnabled.Checked)
            .txtServerIPAddress.Text = "127.0.0.1" : .txtTransmitPort.Text = "6001" : .txtReceivePort.Text = "6002" : Click(.cmdOK)
        End With

        SaveAndLoad()
        ' The saved file has exactly four lines: the enabled flag, the server address, then the
        ' transmit and receive ports.
        Assert.Equal({"yes", "127.0.0.1", "6001", "6002"}, ConfigLines("pwServerConnections.txt"))
    End Sub

    <Fact>
    Public Sub Printers_NewEditDelete_TreeAndLoadBack()
        Main.NewBarcodePrinterToolStripMenuItem.PerformClick()
        With Main.UclBCPrinterEditor
            .txtName.Text = "Zebra1" : .txtIPAddress.Text = "127.0.0.1" : .txtPortID.Text = "9100" : Click(.cmdOK)
        End With
        Main.NewNetworkPrinterToolStripMenuItem.PerformClick()
        With Main.UclNetworkPrinterEditor
            .txtName.Text = "Office" : .txtAddress.Text = "\\srv\office" : Click(.cmdOK)
        End With
        Dim printers = Main.treeView.Nodes("Printers")
        ClickNode(Child(printers.Nodes("BCPrinters"), "Zebra1"))
        With Main.UclBCPrinterEditor
            Assert.Equal("127.0.0.1", .txtIPAddress.Text)
            ' The second edit, reached through the tree, adds a description and the disabled flag
            ' to the printer made above.
            .txtDescription.Text = "Dock label printer" : .chkDisabled.Checked = True : Click(.cmdOK)
        End With
        ClickNode(Child(printers.Nodes("NetworkPrinters"), "Office"))
        Click(Main.UclNetworkPrinterEditor.cmdDelete)
        ' The tree loses the deleted printer at once, before any save.
        Assert.Null(Child(Main.treeView.Nodes("Printers").Nodes("NetworkPrinters"), "Office"))

        SaveAndLoad()
        Assert.Equal(0, intCurrentNumberOfNetworkPrinters)
        ' The disabled checkbox is stored as "Yes". The type is expected to be "Network" although
        ' this test never sets it.
        Assert.Equal({"Zebra1", "Dock label printer", "Network", "Yes"},
                     {strBCPrinter_Name(1), strBCPrinter_Description(1), strBCPrinter_Type(1), strBCPrinter_Disabled(1)})
    End Sub

    <Fact>
    Public Sub ScreenDefaults_Edit_WritesTheValuesTheRuntimeReads()
        ClickNode(Main.treeView.Nodes("UserScreen").Nodes("ScreenDefaults"))
        With Main.UclScreenDefaultsEditor
            ' The sample's screen width.
            Assert.Equal("800", .txtWidth.Text)
            .txtWidth.Text = "1024" : .txtHeight.Text = "768" : .chkFullScreen.Checked = True
            .cboMainFormBGColor.Text = "LightSteelBlue" : .chkLargeFontBold.Checked = True : .txtLargeFontSize.Text = "18"
            Click(.cmdOK)
        End With

        SaveAndLoad()
        ' The first five lines are width, height, the full-screen mode, a colour this test leaves
        ' alone, and the main back colour. Skip(13) reads the last three of sixteen lines: font,
        ' large size and bold.
        Assert.Equal({"1024", "768", "FullScreen", "White", "LightSteelBlue"}, ConfigLines("pwScreenDefaults.txt").Take(5))
        Assert.Equal({"Arial", "18", "yes"}, ConfigLines("pwScreenDefaults.txt").Skip(13))
    End Sub

    <Fact>
    Public Sub Users_NewEditDelete_AndTheLevelFollowsARename()
        Dim roles = Main.treeView.Nodes("UserRole")
        ' The Users node is found by its Tag "Users", not by its displayed text.
        ClickNode(roles.Nodes.Cast(Of TreeNode).First(Function(n) CStr(n.Tag) = "Users"))
        With Main.UclUsersEditor
            Click(.cmdNew)
            .txtUserName.Text = "bob" : .txtPassword.Text = "pw" : .txtTimeout.Text = "5"
            .clbLevels.SetItemChecked(.clbLevels.Items.IndexOf("Operator"), True)
            Click(.cmdOK)
        End With
        Main.NewUserToolStripMenuItem.PerformClick()
        With Main.UclUsersEditor
            ' Index 0 is the sample's admin user; only the password is changed.
            .lstUsers.SelectedIndex = 0
            .txtPassword.Text = "secret" : Click(.cmdOK)
        End With
        Main.NewLevelToolStripMenuItem.PerformClick()
        With Main.UclLevelsEditor
            ' Level 1 was Operator, the level checked for bob. The asserts after the reload show
            ' the rename reaching both users' assigned levels.
            .txtLevelName1.Text = "Op" : Click(.cmdOK)
        End With
        Assert.Equal({"admin", "bob"}, Child(Main.treeView.Nodes("UserRole"), "Users").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

        SaveAndLoad()
        ' Admin's first level now reads Op; the second, Supervisor, is untouched.
        Assert.Equal({"secret", "Op", "Supervisor"}, {Security_User_Password(1), Security_User_AssignedLevels(1, 1), Security_User_AssignedLevels(1, 2)})
        Assert.Equal({"bob", "pw", "5", "Op"}, {Security_User_Name(2), Security_User_Password(2), Security_User_TimeoutPeriod(2), Security_User_AssignedLevels(2, 1)})
        Main.NewUserToolStripMenuItem.PerformClick()
        ' Index 1 is bob, the user added above.
        Main.UclUsersEditor.lstUsers.SelectedIndex = 1
        Click(Main.UclUsersEditor.cmdDelete)
        Assert.Equal(1, intCurrentNumberOf_SecurityUsers)
    End Sub

    <Fact>
    Public Sub LoggingSetup_Edit_WritesYesNo()
        ClickNode(Main.treeView.Nodes("LoggingSetup"))
        With Main.UclDebugLoggingSetupEditor
            Assert.True(.chkLogicChart.Checked)
            .chkLogicChart.Checked = False : .chkDevice.Checked = True : Click(.cmdOK)
        End With

        SaveAndLoad()
        ' The file holds eight yes/no lines in its own order, and the two "yes" values sit at
        ' positions 1 and 6 after this edit.
        Assert.Equal({"yes", "no", "no", "no", "no", "yes", "no", "no"}, ConfigLines("pwDebugLoggingSetup.txt"))
    End Sub

    <Fact>
    Public Sub Duplicates_AreRefused()
        Main.NewBarcodePrinterToolStripMenuItem.PerformClick()
        Main.UclBCPrinterEditor.txtName.Text = "Zebra1" : Click(Main.UclBCPrinterEditor.cmdOK)
        Main.NewBarcodePrinterToolStripMenuItem.PerformClick()
        ' The lower-case form of an existing name is still refused, so printer names are compared
        ' without regard to case.
        Main.UclBCPrinterEditor.txtName.Text = "zebra1"
        Assert.True(ShowsMessageBox(Sub() Click(Main.UclBCPrinterEditor.cmdOK)))
        Assert.Equal(1, intCurrentNumberOfBCPrinters)

        Main.NewUserToolStripMenuItem.PerformClick()
        Click(Main.UclUsersEditor.cmdNew)
        Main.UclUsersEditor.txtUserName.Text = "admin"
        Assert.True(ShowsMessageBox(Sub() Click(Main.UclUsersEditor.cmdOK)))
        Assert.Equal(1, intCurrentNumberOf_SecurityUsers)

        Main.NewLevelToolStripMenuItem.PerformClick()
        ' Supervisor is already a level name, so putting it in slot 3 is refused and the slot
        ' stays empty.
        Main.UclLevelsEditor.txtLevelName3.Text = "Supervisor"
        Assert.True(ShowsMessageBox(Sub() Click(Main.UclLevelsEditor.cmdOK)))
        Assert.Equal("", Security_Level_Name(3))

        Main.EnableTraceabilityToolStripMenuItem.PerformClick()
        ClickNode(Main.treeView.Nodes("Traceability").Nodes("Company"))
        With Main.UclCompanyEditor
            .tvCompany.SelectedNode = .tvCompany.Nodes(0)
            Click(.cmdAdd)
            .txtItemName.Text = "NORTH"
            ' ApplyItem returns its refusal text, so the test compares the string instead of
            ' handling a message box.
            Assert.Equal("You must use a unique name for the location", .ApplyItem())
        End With
    End Sub

    <Fact>
    Public Sub Delete_ShiftsEveryFieldOfTheFollowingEntries()
        ' Both printers fill every field. If a delete moved only some fields, P1's values would be
        ' left in slot 1.
        For Each name In {"P1", "P2"}
            Main.NewBarcodePrinterToolStripMenuItem.PerformClick()
            With Main.UclBCPrinterEditor
                .txtName.Text = name : .txtDescription.Text = name & " desc" : .cboType.Text = "COMPort" : .cboCOMPortID.Text = "COM4"
                .cboBaudrate.Text = "19200" : .cboDataBits.Text = "7" : .cboParity.Text = "Even" : .cboStopBits.Text = "2"
                .txtIPAddress.Text = "127.0.0.2" : .txtPortID.Text = "9101" : .chkDisabled.Checked = True : Click(.cmdOK)
            End With
        Next
        ClickNode(Child(Main.treeView.Nodes("Printers").Nodes("BCPrinters"), "P1"))
        Click(Main.UclBCPrinterEditor.cmdDelete)
        ' P1 is deleted and P2 moves into slot 1 with all eleven fields.
        Assert.Equal(1, intCurrentNumberOfBCPrinters)
        Assert.Equal({"P2", "P2 desc", "COMPort", "COM4", "19200", "7", "Even", "2", "127.0.0.2", "9101", "Yes"},
                     {strBCPrinter_Name(1), strBCPrinter_Description(1), strBCPrinter_Type(1), strBCPrinter_COMPort_PortID(1), strBCPrinter_COMPort_Baudrate(1),
                      strBCPrinter_COMPort_DataBits(1), strBCPrinter_COMPort_Parity(1), strBCPrinter_COMPort_StopBits(1), strBCPrinter_Socket_IPAddress(1),
                      strBCPrinter_Socket_PortID(1), strBCPrinter_Disabled(1)})

        Main.NewUserToolStripMenuItem.PerformClick()
        Click(Main.UclUsersEditor.cmdNew)
        Main.UclUsersEditor.txtUserName.Text = "bob" : Main.UclUsersEditor.txtTimeout.Text = "7"
        ' Item 1 in the level list is Supervisor, which the assert below expects as bob's only
        ' level.
        Main.UclUsersEditor.clbLevels.SetItemChecked(1, True)
        Click(Main.UclUsersEditor.cmdOK)
        Main.NewUserToolStripMenuItem.PerformClick()
        Main.UclUsersEditor.lstUsers.SelectedIndex = 0
        Click(Main.UclUsersEditor.cmdDelete)
        ' Admin, in slot 1, is deleted and bob moves up. His second level is blank and his level
        ' count is "1", so admin's second level does not remain behind in the slot.
        Assert.Equal({"bob", "7", "Supervisor", ""}, {Security_User_Name(1), Security_User_TimeoutPeriod(1), Security_User_AssignedLevels(1, 1), Security_User_AssignedLevels(1, 2)})
        Assert.Equal("1", Security_User_NumberOfAssignedLevels(1))
    End Sub

    <Fact>
    Public Sub LevelRename_SwappedNamesStayApartInTheUsers()
        ' Admin is left with only level 1, Operator.
        Security_User_AssignedLevels(1, 2) = ""
        Main.NewLevelToolStripMenuItem.PerformClick()
        With Main.UclLevelsEditor
            ' The names of levels 1 and 2 are swapped. Renamed one at a time, Operator to
            ' Supervisor and then Supervisor to Operator, admin's level would end as Operator
            ' again; the assert expects Supervisor.
            .txtLevelName1.Text = "Supervisor" : .txtLevelName2.Text = "Operator" : Click(.cmdOK)
        End With
        Assert.Equal("Supervisor", Security_User_AssignedLevels(1, 1))
    End Sub
End Class
