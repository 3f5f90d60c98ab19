Imports System.IO
Imports System.Threading.Thread
Imports System.Diagnostics
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Printing
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub treeView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeView.Click
        'Close all previously opened configuration editors

        CloseAllUserControls()

        Dim i As Integer = 1

        On Error GoTo OOps

        If treeView.SelectedNode Is Nothing Then
            Exit Sub
        End If

        If TreeViewMouseButton = 2097152 Then
            'this is right click
            Exit Sub
        End If

        If treeView.SelectedNode.Name = "" Then

        End If

        If InStr(1, strClickedNodeTag, "Chart") <> 0 Then
            strClickedNodeType = "Chart"
            strClickedNodeTag = Trim(Mid(strClickedNodeTag, 11))
        End If

        If InStr(1, strClickedNodeTag, "Rack") <> 0 Then
            strClickedNodeType = "Rack"
            strClickedNodeTag = Trim(Mid(strClickedNodeTag, 11))
        End If

        If InStr(1, strClickedNodeTag, "PLC") <> 0 Then
            strClickedNodeType = "PLC"
            strClickedNodeTag = Trim(Mid(strClickedNodeTag, 11))
        End If


        If IsNumeric(strClickedNodeTag) = True Then
            intClickedNodeTypeIndex = CInt(strClickedNodeTag)

        End If

        'Devices
        If strClickedNodeParentType = "Devices" Then
            TreeEditOrNewMode = "Edit"
            intCurrentDeviceIndex = intClickedNodeTypeIndex
            If strDeviceType(intClickedNodeTypeIndex) = "Variable" Then
                UclDevVariableEditor.LoadData()
                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclDevVariableEditor.Location = temp
                UclDevVariableEditor.Visible = True
                UclDevVariableEditor.BringToFront()

            ElseIf strDeviceType(intClickedNodeTypeIndex) = "Interval" Then
                UclDevIntervalEditor.LoadData()
                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclDevIntervalEditor.Location = temp
                UclDevIntervalEditor.Visible = True
                UclDevIntervalEditor.BringToFront()
            ElseIf strDeviceType(intClickedNodeTypeIndex) = "Socket" Then
                UclDevSocketEditor.LoadData()
                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclDevSocketEditor.Location = temp
                UclDevSocketEditor.Visible = True
                UclDevSocketEditor.BringToFront()
            ElseIf strDeviceType(intClickedNodeTypeIndex) = "COMPort" Then
                UclDevCOMPortEditor.LoadData()
                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclDevCOMPortEditor.Location = temp
                UclDevCOMPortEditor.Visible = True
                UclDevCOMPortEditor.BringToFront()
            ElseIf strDeviceType(intClickedNodeTypeIndex) = "ReadFromFile" Then
                UclDevReadFromFileEditor.LoadData()
                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclDevReadFromFileEditor.Location = temp
                UclDevReadFromFileEditor.Visible = True
                UclDevReadFromFileEditor.BringToFront()
            End If

        End If

        'Variables Section
        If strClickedNodeParentType = "Variables" Then

            editorPanel.Text = "Editor - Variables"
            intCurrentVarIndex = intClickedNodeTypeIndex
            TreeEditOrNewMode = "Edit"
            UclVariableEditor.LoadData()

            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclVariableEditor.Location = temp
            UclVariableEditor.Visible = True
            UclVariableEditor.BringToFront()
        End If

        'IO Section
        If strClickedNodeType = "IO" Then

        End If

        If strClickedNodeType = "Rack" Then

            editorPanel.Text = "Editor - Rack Setup"

            intCurrentRackIndex = intClickedNodeTypeIndex
            TreeEditOrNewMode = "Edit"
            UclRackEditor.InitData()
            UclRackEditor.LoadData()

            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclRackEditor.Location = temp
            UclRackEditor.Visible = True
            UclRackEditor.BringToFront()

        End If

        'logic charts
        If strClickedNodeType = "Chart" Then
            intCurrentLogicIndex = intClickedNodeTypeIndex
            TreeEditOrNewMode = "Edit"
            UclNewLogicChart.LoadData()
            UclNewLogicChart.Location = New Point(editorPanel.Location.X + 10, editorPanel.Location.Y + 20)
            UclNewLogicChart.Visible = True
            UclNewLogicChart.BringToFront()

            ExposeLogicChartEditor(intCurrentLogicIndex) 'this makes the logic chart editor available 

        End If

        'plc groups
        If strClickedNodeType = "PLCs" Then

            If LCase(strPLCEnabled) <> "yes" Then

                MsgBox("PLC  is not enabled")
                Exit Sub

            End If

        End If

        If strClickedNodeType = "PLC" Then

            If LCase(strPLCEnabled) = "yes" Then
                'look through each PLC Device name and find the device index when the name matches
                For i = 1 To intCurrentNumberOf_PLC_Devices
                    If strClickedNodeTag = strPLC_Device(i) Then
                        intCurrentPLCDeviceIndex = i
                    End If
                Next

                intCurrentPLCDeviceIndex = Int(strClickedNodeTag)

                editorPanel.Text = "Editor - New PLC"
                TreeEditOrNewMode = "Edit"
                UclPLCDeviceEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclPLCDeviceEditor.Location = temp
                UclPLCDeviceEditor.Visible = True
                UclPLCDeviceEditor.BringToFront()
            End If

        End If

        'plc groups
        If strClickedNodeType = "PLCGroup" Then

            'one of the PLC groups was clicked but do not edit if OPC is not enabled
            If LCase(strOPCEnabled) = "yes" Then 'only allow this editor if OPC is enabled

                editorPanel.Text = "Editor - Edit PLC Group"
                TreeEditOrNewMode = "Edit"
                intCurrentPLCGroupIndex = Int(strClickedNodeTag)
                UclPLCGroupEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclPLCGroupEditor.Location = temp
                UclPLCGroupEditor.Visible = True
                UclPLCGroupEditor.BringToFront()
            End If

        End If

        'plc group var
        If strClickedNodeType = "PLCVar" Then
            intCurrentVarIndex = intClickedNodeTypeIndex

            editorPanel.Text = "Editor - Edit PLC Group Variable"
            UclPLCGroupVarEditor.LoadData()


            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclPLCGroupVarEditor.Location = temp
            UclPLCGroupVarEditor.Visible = True
            UclPLCGroupVarEditor.BringToFront()
        End If

        'opc servers
        If strClickedNodeType = "OPCServers" Then

            If LCase(strOPCEnabled) <> "yes" Then

                MsgBox("OPC is not enabled")
                Exit Sub

            End If

        End If

        'opc server
        If strClickedNodeType = "OPCServer" Then

            If LCase(strOPCEnabled) = "yes" Then

                'look through each OPC Server name and find the server index when the name matches
                For i = 1 To intCurrentNumberOf_OPC_Servers
                    If strClickedNodeTag = strOPC_Server(i) Then
                        intCurrentOPCServerIndex = i
                    End If
                Next


                editorPanel.Text = "Editor - Edit OPC Server"
                TreeEditOrNewMode = "Edit"
                UclOPCServerEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclOPCServerEditor.Location = temp
                UclOPCServerEditor.Visible = True
                UclOPCServerEditor.BringToFront()
            End If

        End If

        'OPC groups
        If strClickedNodeType = "OPCGroup" Then
            'the opc group is selected but only allow editing the group if the opc is enabled
            If LCase(strOPCEnabled) = "yes" Then
                editorPanel.Text = "Editor - Edit OPC Group"
                TreeEditOrNewMode = "Edit"


                intCurrentOPCGroupIndex = Int(strClickedNodeTag)
                UclOPCGroupEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclOPCGroupEditor.Location = temp
                UclOPCGroupEditor.Visible = True
                UclOPCGroupEditor.BringToFront()
            End If

        End If

        'OPC group variable
        If strClickedNodeType = "OPCVar" Then
            intCurrentVarIndex = intClickedNodeTypeIndex
            intCurrentOPCGroupIndex = Int(strClickedNodeParentTag)

            editorPanel.Text = "Editor - Edit OPC Group Variable"
            UclOPCGroupVarEditor.LoadData()

            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclOPCGroupVarEditor.Location = temp
            UclOPCGroupVarEditor.Visible = True
            UclOPCGroupVarEditor.BringToFront()
        End If

        'Traceability
        If strClickedNodeType = "Traceability" Then
            If LCase(strTraceabilityEnabled) <> "yes" Then
                MsgBox("Traceability is not enabled")
                Exit Sub
            End If
        End If

        'database
        If strClickedNodeType = "Database" Then
            UclTraceDBEditor.LoadData()

            editorPanel.Text = "Editor-Traceability Database Connection"

            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclTraceDBEditor.Location = temp
            UclTraceDBEditor.Visible = True
            UclTraceDBEditor.BringToFront()

        End If

        'part numbers
        If strClickedNodeType = "Part Numbers" Then

            frmPartNumber.Show()
            Me.Hide()
            frmPartNumber.Visible = True

        End If

        'routes
        If strClickedNodeType = "Routes" Then

            frmRoutes.Show()
            Me.Hide()
            frmRoutes.Visible = True

        End If

        'Company
        If strClickedNodeType = "Company" Then

            editorPanel.Text = "Editor - Company Setup"
            CloseAllUserControls()
            UclCompanyEditor.InitData()

            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclCompanyEditor.Location = temp
            UclCompanyEditor.Visible = True
            UclCompanyEditor.BringToFront()

        End If

        'users
        If strClickedNodeParentType = "UserRole" Then

            If strClickedNodeTag = "Users" Then
                editorPanel.Text = "Editor - Users & Roles - User Setup"

                UclUsersEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclUsersEditor.Location = temp
                UclUsersEditor.Visible = True
                UclUsersEditor.BringToFront()

            End If

            'Levels
            If strClickedNodeTag = "Levels" Then
                editorPanel.Text = "Editor - Users & Roles - Role Setup"

                UclLevelsEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclLevelsEditor.Location = temp
                UclLevelsEditor.Visible = True
                UclLevelsEditor.BringToFront()

            End If
        End If

        'user screen
        If strClickedNodeParentType = "UserScreen" Then

            'screen defaults
            If strClickedNodeType = "ScreenDefaults" Then

                editorPanel.Text = "Editor - Screen Defaults"

                UclScreenDefaultsEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclScreenDefaultsEditor.Location = temp
                UclScreenDefaultsEditor.Visible = True
                UclScreenDefaultsEditor.BringToFront()

            End If

            'screen editor
            If strClickedNodeType = "ScreenEditor" Then
                Dim path As String = Application.StartupPath
                path = path & ("\PlantWatchGraphicEditor.exe")
                MsgBox("Function not Available.")

            End If

        End If

        'Network clients
        If strClickedNodeType = "NetworkClients" Then

            If LCase(strNetworkClient_Enabled) = "yes" Then

                editorPanel.Text = "Editor - Network Clients"

                UclNetworkClientEditor.LoadData()

                Dim temp As Point = editorPanel.Location
                temp.X = temp.X + 10
                temp.Y = temp.Y + 20
                UclNetworkClientEditor.Location = temp
                UclNetworkClientEditor.Visible = True
                UclNetworkClientEditor.BringToFront()

            End If

        End If

        'logging setup
        If strClickedNodeType = "LoggingSetup" Then

            editorPanel.Text = "Editor - Logging Setup"


            UclDebugLoggingSetupEditor.LoadData()

            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclDebugLoggingSetupEditor.Location = temp
            UclDebugLoggingSetupEditor.Visible = True
            UclDebugLoggingSetupEditor.BringToFront()

        End If

        'Databases
        If strClickedNodeType = "Databases" Then

        End If

        'database connection editor
        If strClickedNodeParentType = "DBB_DB" Then
            TreeEditOrNewMode = "Edit"
            intCurrentDBBDatabaseIndex = intClickedNodeTypeIndex

            editorPanel.Text = "Editor - Database Connections"

            UclDatabaseEditor.LoadData()

            Dim temp As Point = editorPanel.Location
            temp.X = temp.X + 10
            temp.Y = temp.Y + 20
            UclDatabaseEditor.Location = temp
            UclDatabaseEditor.Visible = True
            UclDatabaseEditor.BringToFront()

        End If

        'barcode printers
        If strClickedNodeParentType = "Printers" Then

            If strClickedNodeType = "BCPrinters" Then

                editorPanel.Text = "Editor - Edit Barcode Printer"

                If TreeEditOrNewMode <> "Create" And TreeEditOrNewMode <> "New" Then
                    If intCurrentNumberOfBCPrinters > 0 Then
                        If strClickedNodeTag <> "Unused" Then
                            TreeEditOrNewMode = "Edit"
                            intCurrentBCPrinterIndex = intClickedNodeTypeIndex
                            editorPanel.Text = "Editor - Edit Barcode Printer"

                            UclBCPrinterEditor.LoadData()

                            Dim temp As Point = editorPanel.Location
                            temp.X = temp.X + 10
                            temp.Y = temp.Y + 20
                            UclBCPrinterEditor.Location = temp
                            UclBCPrinterEditor.Visible = True
                            UclBCPrinterEditor.BringToFront()
                        End If
                    End If
                End If
            End If

            'local printers
            If strClickedNodeType = "LocalPrinters" Then
                If intCurrentNumberOfLocalPrinters = 0 Then
                    Exit Sub
                End If
                TreeEditOrNewMode = "Edit"
                intCurrentLocalPrinterIndex = intClickedNodeTypeIndex
                editorPanel.Text = "Editor - Edit Local Printer"

            End If

            'network printers
            If strClickedNodeType = "NetworkPrinters" Then

                editorPanel.Text = "Editor - Edit Network Printer"

                If TreeEditOrNewMode <> "Create" And TreeEditOrNewMode <> "New" Then
                    If intCurrentNumberOfNetworkPrinters > 0 Then
                        If strClickedNodeTag <> "Unused" Then
                            TreeEditOrNewMode = "Edit"
                            intCurrentNetworkPrinterIndex = intClickedNodeTypeIndex
                            editorPanel.Text = "Editor - Edit Network Printer"

                            UclNetworkPrinterEditor.LoadData()

                            Dim temp As Point = editorPanel.Location
                            temp.X = temp.X + 10
                            temp.Y = temp.Y + 20
                            UclNetworkPrinterEditor.Location = temp
                            UclNetworkPrinterEditor.Visible = True
                            UclNetworkPrinterEditor.BringToFront()
                        End If
                    End If
                End If
            End If

        End If

        If strClickedNodeParentType = "BCPrinters" Then

            If intCurrentNumberOfBCPrinters > 0 Then
                If strClickedNodeTag <> "Unused" Then
                    TreeEditOrNewMode = "Edit"
                    intCurrentBCPrinterIndex = intClickedNodeTypeIndex
                    editorPanel.Text = "Editor - Edit Barcode Printer"

                    UclBCPrinterEditor.LoadData()

                    Dim temp As Point = editorPanel.Location
                    temp.X = temp.X + 10
                    temp.Y = temp.Y + 20
                    UclBCPrinterEditor.Location = temp
                    UclBCPrinterEditor.Visible = True
                    UclBCPrinterEditor.BringToFront()
                End If
            End If
        End If

        If strClickedNodeParentType = "NetworkPrinters" Then

            If intCurrentNumberOfNetworkPrinters > 0 Then
                If strClickedNodeTag <> "Unused" Then
                    TreeEditOrNewMode = "Edit"
                    intCurrentNetworkPrinterIndex = intClickedNodeTypeIndex
                    editorPanel.Text = "Editor - Edit Network Printer"

                    UclNetworkPrinterEditor.LoadData()

                    Dim temp As Point = editorPanel.Location
                    temp.X = temp.X + 10
                    temp.Y = temp.Y + 20
                    UclNetworkPrinterEditor.Location = temp
                    UclNetworkPrinterEditor.Visible = True
                    UclNetworkPrinterEditor.BringToFront()
                End If
            End If
        End If

        'utilities
        If strClickedNodeParentType = "Utilities" Then
            If strClickedNodeType = "CheckApp" Then
                CheckApplicationForValidConfiguration()
            End If
            If strClickedNodeType = "EraseAllDBData" Then

                Dim permissionForm As dlgPasswordEntryEmptyDB = New dlgPasswordEntryEmptyDB
                permissionForm.ShowDialog()

            End If
            If strClickedNodeType = "ClearConfig" Then

                Dim permissionForm As dlgPasswordEntryEraseAllConfiguration = New dlgPasswordEntryEraseAllConfiguration
                permissionForm.ShowDialog()
            End If
        End If

        Exit Sub
OOps:
        MsgBox(Err.Description)
    End Sub

    Private Sub EnableNetworkClientsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EnableNetworkClientsToolStripMenuItem.Click
        strNetworkClient_Enabled = "yes"
        RefreshTreeData()
    End Sub


    Private Sub DisableNetworkClientsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisableNetworkClientsToolStripMenuItem.Click
        strNetworkClient_Enabled = "no"
        RefreshTreeData()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        editorPanel.Text = "Editor - New PLC Group"
        UclPLCGroupEditor.InitData()

        Dim temp As Point = editorPanel.Location
        temp.X = temp.X + 10
        temp.Y = temp.Y + 20
        UclPLCGroupEditor.Location = temp
        UclPLCGroupEditor.Visible = True
        UclPLCGroupEditor.BringToFront()

    End Sub

    Private Sub IntervalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IntervalToolStripMenuItem.Click
        TreeEditOrNewMode = "Create"
        strDeviceType(intCurrentNumberOfDevices + 1) = "Interval"
        CloseAllUserControls()
        UclDevIntervalEditor.InitData()

        Dim temp As Point = editorPanel.Location
        temp.X = temp.X + 10
        temp.Y = temp.Y + 20
        UclDevIntervalEditor.Location = temp
        UclDevIntervalEditor.Visible = True
        UclDevIntervalEditor.BringToFront()

    End Sub

    Private Sub COMPortToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles COMPortToolStripMenuItem.Click
        TreeEditOrNewMode = "Create"
        strDeviceType(intCurrentNumberOfDevices + 1) = "COMPort"
        CloseAllUserControls()
        UclDevCOMPortEditor.InitData()

        Dim temp As Point = editorPanel.Location
        temp.X = temp.X + 10
        temp.Y = temp.Y + 20
        UclDevCOMPortEditor.Location = temp
        UclDevCOMPortEditor.Visible = True
        UclDevCOMPortEditor.BringToFront()

    End Sub

    Private Sub SocketToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SocketToolStripMenuItem.Click

        TreeEditOrNewMode = "Create"
        strDeviceType(intCurrentNumberOfDevices + 1) = "Socket"
        CloseAllUserControls()
        UclDevSocketEditor.InitData()

        Dim temp As Point = editorPanel.Location
        temp.X = temp.X + 10
        temp.Y = temp.Y + 20
        UclDevSocketEditor.Location = temp
        UclDevSocketEditor.Visible = True
        UclDevSocketEditor.BringToFront()

    End Sub

    Private Sub VariableToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VariableToolStripMenuItem.Click

        TreeEditOrNewMode = "Create"
        strDeviceType(intCurrentNumberOfDevices + 1) = "Variable"
        CloseAllUserControls()
        UclDevVariableEditor.InitData()

        Dim temp As Point = editorPanel.Location
        temp.X = temp.X + 10
        temp.Y = temp.Y + 20
        UclDevVariableEditor.Location = temp
        UclDevVariableEditor.Visible = True
        UclDevVariableEditor.BringToFront()

    End Sub

    Private Sub ReadFromFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadFromFileToolStripMenuItem.Click

        TreeEditOrNewMode = "Create"
        strDeviceType(intCurrentNumberOfDevices + 1) = "ReadFromFile"
        CloseAllUserControls()
        UclDevReadFromFileEditor.InitData()

        Dim temp As Point = editorPanel.Location
        temp.X = temp.X + 10
        temp.Y = temp.Y + 20
        UclDevReadFromFileEditor.Location = temp
        UclDevReadFromFileEditor.Visible = True
        UclDevReadFromFileEditor.BringToFront()

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
