''' <summary>
''' Asks for the configuration password (strPWPassword), then empties the configuration in memory
''' and rebuilds the default one (AddDefaultConfiguration), as for a new application, and
''' refreshes frmMain's tree. Nothing is written until the user saves. A wrong password changes
''' nothing and keeps the dialog open.
''' </summary>
Public Class dlgPasswordEntryEraseAllConfiguration

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtPassword.Text <> strPWPassword Then
            lblMessage.Text = "Wrong password"
            txtPassword.Text = ""
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        EraseAllConfiguration()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every list of the configuration is read and written by its count, so zero counts empty it.
    ''' The system variables follow the (now no) user variables again.
    ''' </summary>
    Private Sub EraseAllConfiguration()
        intCurrentNumberOfEntitys = 0
        intCurrentNumberOfLocations = 0
        intCurrentNumberOfPlants = 0
        intCurrentNumberOfLines = 0
        intCurrentNumberOfStations = 0
        intCurrentNumberOfPartnumbers = 0
        intCurrentNumberOfPartnumberSubparts = 0
        intCurrentNumberOfPartnumberAttributes = 0
        intCurrentNumberOfRtEf_Routes = 0
        intCurrentNumberOfRtEf_Operations = 0
        intCurrentNumberOfRtEf_RouteOps = 0
        intCurrentNumberOfRtEf_SourceOps = 0
        intCurrentNumberOfGUIs = 0
        intCurrentNumberOfDBBDatabases = 0
        intCurrentNumberOfBCPrinters = 0
        intCurrentNumberOfLocalPrinters = 0
        intCurrentNumberOfNetworkPrinters = 0
        intCurrentNumberOfDevices = 0
        intCurrentNumberOfLogics = 0
        CurrentNumberOfDBBrowsers = 0
        intCurrentNumberOfPrintBarCodes = 0
        intCurrentNumberOfPrintNetwork = 0
        intCurrentNumberOfStoredProcedures = 0
        intCurrentNumberOfVars = 0
        intCurrentNumberOfRacks = 0
        intCurrentNumberOf_OPC_Servers = 0
        intCurrentNumberOf_OPC_Groups = 0
        intCurrentNumberOf_PLC_Devices = 0
        intCurrentNumberOf_PLC_Groups = 0
        intNumberOfUsedSecuritylevels = 0
        intCurrentNumberOf_SecurityUsers = 0
        AddDefaultConfiguration()
        AddSystemVariables()
    End Sub
End Class
