Imports System.Reflection

''' <summary>
''' Part numbers, routes, the two password dialogs and the OPC and PLC deletes, driven
''' through their handlers on a copy of the sample configuration.
''' </summary>
<Collection("Configuration")>
Public Class FormsTests

    ''' <summary>
    ''' The frmMain these tests drive. OpenSampleMain fills it in the constructor, and xUnit builds
    ''' a new FormsTests for every Fact, so each test starts from its own form. The Configuration
    ''' collection keeps these classes from running in parallel over the shared global arrays.
    ''' </summary>
    Private ReadOnly Main As frmMain

    Public Sub New()
        Main = OpenSampleMain()
    End Sub

    ''' <summary>
    ''' Writes every configuration array to its file and then loads them back. The asserts that
    ''' follow therefore check what survives the files, not only what the handlers left in memory.
    ''' Saving must come first, or the load would bring back the configuration as it was before the
    ''' test.
    ''' </summary>
    Private Shared Sub SaveAndLoad()
        SaveAllConfig363()
        LoadAllConfig()
    End Sub

    ''' <summary>
    ''' Fills the new-part fields and accepts them. The description is always the name plus " desc",
    ''' so "WHEEL" gets "WHEEL desc", which the subpart label shows later. The Boolean from
    ''' ShowsMessageBox is what the tests assert on: False where the part is accepted, True where it
    ''' is refused.
    ''' </summary>
    Private Shared Function NewPart(frm As frmPartNumber, name As String, Optional serialized As Boolean = False) As Boolean
        Click(frm.cmdAddNewPart)
        frm.txtNewPartPartNumber.Text = name
        frm.txtNewpartDescription.Text = name & " desc"
        frm.chkUniqueSerialNumbers.Checked = serialized
        Return ShowsMessageBox(Sub() Click(frm.cmdAddNewPartAccept))
    End Function

    <Fact>
    Public Sub PartNumbers_AddEditSubpartAttribute_PageAndLeave_LoadBackAfterSave()
        Dim frm As New frmPartNumber
        ' frmMain is up (loaded) and hides itself when it opens the form.
        Main.Show() : Main.Hide()
        frm.Show()
        ' WHEEL and then CAR are both accepted. The second add leaves CAR selected in the combo,
        ' as the next assert expects.
        Assert.False(NewPart(frm, "WHEEL"))
        Assert.False(NewPart(frm, "CAR", serialized:=True))
        Assert.Equal("CAR", frm.cboPartnumber.Text)
        frm.txtPartDescriptionDisplay.Text = "Car body"
        frm.chkIsActiveDisplay.Checked = True
        ' Only the accept-changes click stores the edited description and active flag; the reload
        ' asserts on them afterwards.
        Click(frm.cmdPartTypeAcceptChanges)

        Click(frm.cmdAddSubPartnumber)
        frm.cboAddSubpartnumber.SelectedItem = "WHEEL"
        ' The description label follows the selected subpart; this value comes from NewPart's name
        ' plus " desc".
        Assert.Equal("WHEEL desc", frm.lblAddSubpartDescription.Text)
        frm.txtAddSubpartnumberQuantity.Text = "4"
        Click(frm.cmdAddNewSubpartAccept)
        ' The existing-row label arrays start at index 1, so (1) is the top row shown.
        Assert.Equal("WHEEL", frm.lblExistingSubpartName(1).Text)
        Assert.Equal("4", frm.lblExistingSubpartQuantity(1).Text)

        ' Eleven attributes fill one page of ten plus one more. From the asserts: the first page
        ' shows Attr1 to Attr10, and the second page shows Attr11 in row 1 with row 2 blank.
        For i = 1 To 11
            Click(frm.cmdAddAttribute)
            frm.txtAddAttributeName.Text = "Attr" & i
            frm.txtAddAttributeDescription.Text = "D" & i
            Click(frm.cmdAddNewAttributeAccept)
        Next
        ' The 11th attribute is on the second page, which the add shows.
        Assert.Equal("Attr11", frm.lblExistingAttributeName(1).Text)
        Click(frm.cmdAttributePageUp)
        Assert.Equal("Attr1", frm.lblExistingAttributeName(1).Text)
        Assert.Equal("Attr10", frm.lblExistingAttributeName(10).Text)
        Click(frm.cmdAttributePageDown)
        Assert.Equal("Attr11", frm.lblExistingAttributeName(1).Text)
        Assert.Equal("", frm.lblExistingAttributeName(2).Text)

        ' Leaving by the menu is expected to show frmMain again and dispose the part form.
        frm.mnuExitPartNumber.PerformClick()
        Assert.True(Main.Visible)
        Assert.True(frm.IsDisposed)
        ' Puts frmMain back into the hidden state it was in before the part form opened.
        Main.Hide()

        SaveAndLoad()
        ' The sample has no part numbers: BOLT alone gives a count of 1 in the next test. So WHEEL
        ' is part 1 and CAR is part 2 here.
        Assert.Equal(2, intCurrentNumberOfPartnumbers)
        ' Both "True" values come from the form: active from the display checkbox, serialized from
        ' serialized:=True.
        Assert.Equal({"CAR", "Car body", "True", "True"}, {strPartnumberName(2), strPartnumberDescription(2), strPartnumberIsActive(2), strPartnumberIsSerialized(2)})
        ' No control sets the prototype flag, so CAR is expected to be stored with "False".
        Assert.Equal("False", strPartnumberIsPrototype(2))
        ' Subpart record 1 ties the parent CAR to WHEEL with the quantity typed on the form.
        Assert.Equal({"CAR", "WHEEL", "4"}, {strPartnumberSubpartPartAssociation(1), strPartnumberSubpart(1), strPartnumberSubpartQuantity(1)})
        Assert.Equal(11, intCurrentNumberOfPartnumberAttributes)
        ' Attribute records are numbered across the whole file; the 11th belongs to CAR.
        Assert.Equal({"CAR", "Attr11", "D11"}, {strPartnumberAttributePartAssociation(11), strPartnumberAttributeName(11), strPartnumberAttributeDescription(11)})
    End Sub

    <Fact>
    Public Sub PartNumbers_RefuseEmptyOrDuplicatePart_BadQuantity_AndKeepPagingInBounds()
        Dim frm As New frmPartNumber
        frm.Show()
        Assert.False(NewPart(frm, "BOLT"))
        ' A name of only spaces is expected to be refused with a message.
        Assert.True(NewPart(frm, "  "))
        Assert.True(NewPart(frm, "BOLT"))
        ' The count is still 1, so neither the blank name nor the repeated BOLT added a record.
        Assert.Equal(1, intCurrentNumberOfPartnumbers)
        ' After two refusals the form still accepts a new part.
        Assert.False(NewPart(frm, "NUT"))

        Click(frm.cmdAddSubPartnumber)
        frm.cboAddSubpartnumber.SelectedItem = "BOLT"
        ' Neither a non-numeric quantity nor zero is accepted; each is expected to bring up a
        ' message.
        For Each bad In {"two", "0"}
            frm.txtAddSubpartnumberQuantity.Text = bad
            Assert.True(ShowsMessageBox(Sub() Click(frm.cmdAddNewSubpartAccept)))
        Next
        frm.txtAddSubpartnumberQuantity.Text = "1"
        Click(frm.cmdAddNewSubpartAccept)
        ' The same subpart twice is refused as well.
        Click(frm.cmdAddSubPartnumber)
        frm.cboAddSubpartnumber.SelectedItem = "BOLT"
        frm.txtAddSubpartnumberQuantity.Text = "2"
        Assert.True(ShowsMessageBox(Sub() Click(frm.cmdAddNewSubpartAccept)))
        ' Only the quantity-1 subpart was stored.
        Assert.Equal(1, intCurrentNumberOfPartnumberSubparts)

        ' One page only: neither page button moves it.
        Assert.False(frm.cmdSubpartPageDown.Enabled)
        ' Both page clicks run with a single page of subparts; the offset stays 0 and BOLT stays
        ' in the top row.
        Click(frm.cmdSubpartPageDown)
        Click(frm.cmdSubpartPageUp)
        Assert.Equal(0, intSubpart_DisplayOffset)
        Assert.Equal("BOLT", frm.lblExistingSubpartName(1).Text)
        ' Closing directly instead of through the exit menu leaves frmMain untouched.
        frm.Close()
    End Sub

    <Fact>
    Public Sub Routes_AddAndEditEachRecordKind_LoadBackAfterSave()
        Dim frm As New frmRoutes
        ' frmMain is up (loaded) and hides itself when it opens the form.
        Main.Show() : Main.Hide()
        frm.Show()
        ' Rows go straight into the grids. The route columns are name, description and version, in
        ' the order the reload reads them back.
        frm.grdRoutes.Rows.Add("R1", "Main route", "1")
        frm.grdOperations.Rows.Add("OP10", "Drill")
        frm.grdOperations.Rows.Add("OP20", "Paint")
        ' A route-operation row of eleven cells. The reload asserts on its name, route, operation,
        ' station, cycle time "30" and an out-of-route value of "1".
        frm.grdRouteOps.Rows.Add("R1-10", "first", "R1", "OP10", "Station1", "30", "1", "0", "0", "1", "0")
        ' The source-operation row links route operation R1-10 to operation OP20.
        frm.grdSourceOps.Rows.Add("R1-10", "OP20")
        ' The grids are stored into the arrays when the form is left by its exit menu; SaveAndLoad
        ' then writes them out.
        frm.mnuExitRoutes.PerformClick()
        Assert.True(Main.Visible)
        Main.Hide()
        SaveAndLoad()
        Assert.Equal({"R1", "Main route", "1"}, {strRtEf_Route_Name(1), strRtEf_Route_Desc(1), strRtEf_Route_Version(1)})
        Assert.Equal(2, intCurrentNumberOfRtEf_Operations)
        Assert.Equal("Paint", strRtEf_Operation_Desc(2))
        Assert.Equal({"R1-10", "R1", "OP10", "Station1", "30", "1"}, {strRtEf_RouteOp_Name(1), strRtEf_RouteOp_RouteName(1), strRtEf_RouteOp_OperationName(1),
                     strRtEf_RouteOp_StationName(1), strRtEf_RouteOp_CycleTime(1), strRtEf_RouteOp_XFromOutOfRoute(1)})
        Assert.Equal({"R1-10", "OP20"}, {strRtEf_SourceOp_AssociatedRouteOp(1), strRtEf_SourceOp(1)})

        ' Edit: the grids show what was stored; a changed cell and a cleared row are kept so.
        frm = New frmRoutes
        frm.Show()
        Assert.Equal("OP20", frm.grdOperations.Rows(1).Cells(0).Value)
        frm.grdRoutes.Rows(0).Cells(2).Value = "2"
        ' Both cells of the first operation row are blanked. After the exit the count drops from 2
        ' to 1 and OP20 moves into slot 1, so a blank row is not stored.
        frm.grdOperations.Rows(0).Cells(0).Value = "" : frm.grdOperations.Rows(0).Cells(1).Value = ""
        frm.mnuExitRoutes.PerformClick()
        Main.Hide()
        ' There is no save here: the exit alone has updated the arrays.
        Assert.Equal("2", strRtEf_Route_Version(1))
        Assert.Equal(1, intCurrentNumberOfRtEf_Operations)
        Assert.Equal("OP20", strRtEf_Operation_Name(1))
    End Sub

    <Fact>
    Public Sub Routes_RefuseUnnamedOrDuplicateRecord()
        Dim frm As New frmRoutes
        frm.Show()
        frm.grdRoutes.Rows.Add("R1", "a", "1")
        ' A second route with the same name, R1.
        frm.grdRoutes.Rows.Add("R1", "b", "1")
        Assert.True(ShowsMessageBox(Sub() frm.mnuExitRoutes.PerformClick()))
        ' Blanking the duplicate's name leaves an unnamed route with a description, which is
        ' refused as well.
        frm.grdRoutes.Rows(1).Cells(0).Value = ""
        Assert.True(ShowsMessageBox(Sub() frm.mnuExitRoutes.PerformClick()))
        Assert.False(frm.IsDisposed)
        ' The sample has no routes; a refused exit stores none and leaves the form open.
        Assert.Equal(0, intCurrentNumberOfRtEf_Routes)
        frm.Close()
    End Sub

    <Fact>
    Public Sub EraseTraceDatabase_AsksOnlyAfterTheRightPassword()
        ' Traceability is switched on before the dialog is used.
        strTraceabilityEnabled = "yes"
        Dim dlg As New dlgPasswordEntryEmptyDB
        dlg.Show()
        dlg.txtPassword.Text = "wrong"
        ' A wrong password gives no message box; it writes the label text and keeps the dialog
        ' open for another try.
        Assert.False(ShowsMessageBox(Sub() Click(dlg.OK_Button)))
        Assert.Equal("Wrong password", dlg.lblMessage.Text)
        Assert.False(dlg.IsDisposed)
        ' The right one goes on to EmptyTheDBOfAllData, which asks before it connects.
        dlg.txtPassword.Text = "secret"
        ' The right password is expected to bring up a message and dispose the dialog.
        Assert.True(ShowsMessageBox(Sub() Click(dlg.OK_Button)))
        Assert.True(dlg.IsDisposed)
    End Sub

    <Fact>
    Public Sub CreateBlankApplication_OnlyAfterTheRightPassword()
        ' The sample starts with one device, one logic chart and Greeting as variable 1.
        Assert.Equal(1, intCurrentNumberOfDevices)
        Dim dlg As New dlgPasswordEntryEraseAllConfiguration
        dlg.Show()
        ' This differs from the accepted password only in the case of its first letter. Nothing
        ' changes, so the comparison is case sensitive.
        dlg.txtPassword.Text = "Secret"
        Click(dlg.OK_Button)
        Assert.Equal(1, intCurrentNumberOfDevices)
        Assert.Equal(1, intCurrentNumberOfLogics)
        Assert.Equal("Greeting", strVarName(1))

        dlg.txtPassword.Text = "secret"
        Click(dlg.OK_Button)
        Assert.True(dlg.IsDisposed)
        ' The blank application has no devices, logics or variables. Its defaults still put Date
        ' in variable slot 1, an entity name in slot 1 and three security users.
        Assert.Equal(0, intCurrentNumberOfDevices)
        Assert.Equal(0, intCurrentNumberOfLogics)
        Assert.Equal(0, intCurrentNumberOfVars)
        Assert.Equal("Date", strVarName(1))
        Assert.Equal("ABCCompany", strEntityName(1))
        Assert.Equal(3, intCurrentNumberOf_SecurityUsers)
        ' The tree is rebuilt: the Devices node has no children.
        Assert.Equal(0, Main.treeView.Nodes("Devices").Nodes.Count)
    End Sub

    <Fact>
    Public Sub CreateBlankApplication_SavesNothingOfTheOldOne()
        Dim dlg As New dlgPasswordEntryEraseAllConfiguration
        dlg.Show()
        dlg.txtPassword.Text = "secret"
        Click(dlg.OK_Button)
        SaveAllConfig363()
        ' The sample's start screen, level descriptions, user levels, screen font and trace database.
        Dim saved = Directory.GetFiles("c:/PlantWatchConfig", "pw*.txt").Select(AddressOf File.ReadAllText)
        For Each old In {"Main", " level", "Supervisor", "Arial", "SQLEXPRESS"}
            ' Each old value must be absent from every saved file.
            Assert.DoesNotContain(saved, Function(text) text.Contains(old))
        Next
    End Sub

    <Fact>
    Public Sub DeleteOPCServer_RemovesItsGroupsOnly()
        ' Two servers, with the groups stored in reverse order, so group 1 (G2) belongs to the
        ' second server (S2).
        intCurrentNumberOf_OPC_Servers = 2 : strOPC_Server(1) = "S1" : strOPC_Server(2) = "S2"
        intCurrentNumberOf_OPC_Groups = 2
        strOPC_Group_Name(1) = "G2" : strOPC_Group_Server(1) = "S2"
        strOPC_Group_Name(2) = "G1" : strOPC_Group_Server(2) = "S1"
        Main.RefreshTreeData()
        ClickNode(Child(Main.treeView.Nodes("OPCServers"), "S2"))
        Click(Main.UclOPCServerEditor.cmdDelete)
        SaveAllConfig363()
        ' After the header line, the file holds the count 1 and then G1 with its server S1 in slot
        ' 1. Only S2's group went, and S1's group moved down into the freed slot.
        Assert.Equal({"1", "G1", "", "S1"}, File.ReadAllLines("c:/PlantWatchConfig/pwOPCGroups.txt").Skip(1).Take(4))
    End Sub

    <Fact>
    Public Sub DeletePLCDeviceOrGroup_LeavesTheOthersWithTheirOwn()
        ' Rebuilds two PLC devices, each with one group. It runs before each half so the group
        ' delete starts again from the full state.
        Dim twoPLCs As Action = Sub()
                                    strPLCEnabled = "Yes" : intCurrentNumberOf_PLC_Devices = 2 : intCurrentNumberOf_PLC_Groups = 2
                                    strPLC_Device(1) = "PA" : strPLC_IP_Address(1) = "127.0.0.1" : strPLC_Device(2) = "PB" : strPLC_IP_Address(2) = "127.0.0.2"
                                    strPLC_Group_Name(1) = "GA" : strPLC_Group_Description(1) = "ga desc" : strPLC_Group_Device_Name(1) = "PA" : strPLC_Group_RefreshRate(1) = "500"
                                    strPLC_Group_Name(2) = "GB" : strPLC_Group_Description(2) = "gb desc" : strPLC_Group_Device_Name(2) = "PB" : strPLC_Group_RefreshRate(2) = "600"
                                    Main.RefreshTreeData()
                                End Sub
        ' Every line of a saved file except the first.
        Dim saved = Function(name As String) File.ReadAllLines("c:/PlantWatchConfig/" & name).Skip(1)
        twoPLCs()
        ClickNode(Child(Main.treeView.Nodes("PLCs"), "PA"))
        Click(Main.UclPLCDeviceEditor.cmdDelete)
        SaveAllConfig363()
        ' Deleting PA leaves PB in slot 1 with its own address.
        Assert.Equal({"1", "PB", "127.0.0.2"}, saved("pwPLCDevices.txt"))
        ' PA's group GA went with the device; GB moved to slot 1 with all four of its fields.
        Assert.Equal({"1", "GB", "gb desc", "PB", "600"}, saved("pwPLCGroups.txt"))
        ' Deleting the first of the two groups leaves the other on its own device.
        twoPLCs()
        ClickNode(Child(Child(Main.treeView.Nodes("PLCs"), "PA"), "GA"))
        Click(Main.UclPLCGroupEditor.cmdDelete)
        SaveAllConfig363()
        Assert.Equal({"1", "GB", "gb desc", "PB", "600"}, saved("pwPLCGroups.txt"))
    End Sub
End Class
