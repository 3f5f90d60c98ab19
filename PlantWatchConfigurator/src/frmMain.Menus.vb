Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the chart with the given id into the scroll form and keeps that form hidden, so the
    ''' chart is ready without being shown. ExposeLogicChartEditor is the call that actually
    ''' displays the editor.
    ''' </summary>
    Public Sub openLogicChartEditor(ByVal chartId As Integer)
        frmScrollForm.loadChart(chartId)
        frmScrollForm.Hide()
    End Sub

    ''' <summary>
    ''' Puts the plain caption back on the editor panel and hides every editor control through
    ''' CloseAllUserControls, which also resets the current variable index to 0.
    ''' </summary>
    Public Sub ResetEditorPanel()
        editorPanel.Text = "Editor"
        CloseAllUserControls()
    End Sub


    ''' <summary>
    ''' Has no Handles clause, so it runs only when called by name. Shows the routes form, hides
    ''' this main window and then sets the routes form's Visible property explicitly.
    ''' </summary>
    Private Sub mnuRouteConfig_Click()
        frmRoutes.Show()
        Hide()
        frmRoutes.Visible = True
    End Sub

    ''' <summary>
    ''' Refreshes the chart in the scroll form and then shows it modally, so this method does not
    ''' return until the user hides or closes the editor. The line after ShowDialog therefore runs
    ''' only once the editor is gone.
    ''' </summary>
    Public Sub ExposeLogicChartEditor(ByVal chartId As Integer)
        frmScrollForm.RefreshChart(chartId)
        frmScrollForm.ShowDialog()
        Enabled = True ' Mono leaves this window disabled when the modal editor is hidden rather than closed
    End Sub

    ''' <summary>
    ''' Rebuilds the tree view's context menu for the node recorded by treeView_MouseDown, so it
    ''' must run after the strClickedNode fields are set. Items are addressed by position, so
    ''' inserting or reordering menu items in the designer shifts every index used here. Each
    ''' condition is tested on its own, so one click can reveal items from several blocks, and
    ''' parent-based tests apply to child nodes as well as type-based tests.
    ''' </summary>
    Private Sub setupMenuOptions()

        Dim lngT As Integer


        ' Starts from a fully hidden menu so that no item left over from the previous right-click
        ' stays visible. The blocks below then switch items on.
        For lngT = 0 To ContextMenuStrip.Items.Count - 1
            ContextMenuStrip.Items(lngT).Visible = False
        Next lngT

        ' Item 36 is shown for every node, whatever its type or parent.
        ContextMenuStrip.Items(36).Visible = True


        ' For the Variables node, the array-member items and the sort items each come as a pair,
        ' and the current flag picks one of each pair. For example, with TreeDisplayArrayMembers
        ' True only item 6 of items 1 and 6 appears.
        If strClickedNodeType = "Variables" Then
            ContextMenuStrip.Items(0).Visible = True
            ContextMenuStrip.Items(5).Visible = True ' mnuTreeviewParentDelete
            ContextMenuStrip.Items(4).Visible = True ' mnuTreeviewWhereReferenced
            If TreeDisplayArrayMembers = True Then
                ContextMenuStrip.Items(6).Visible = True ' mnuSetupHideArrayMembers
            Else
                ContextMenuStrip.Items(1).Visible = True ' mnuSetupShowArrayMembers
            End If

            If TreeSortVariables = True Then
                ContextMenuStrip.Items(2).Visible = True ' mnuSetupSortVariables
            Else
                ContextMenuStrip.Items(3).Visible = True ' mnuSetupDoNotSortVariables
            End If
        End If


        If strClickedNodeType = "DBB_DB" Then
            ContextMenuStrip.Items(22).Visible = True ' mnuTreeviewSetupDatabaseBrowserDatabase UPDATE DATABASE VIEWER
        End If
        If strClickedNodeType = "Traceability" Then
            ' The flag is compared through LCase, so "Yes", "yes" and "YES" all count as enabled.
            ' This matters because the enable handlers below write "Yes" for OPC and "yes" for
            ' traceability. Any other value, including an empty one, counts as disabled and offers
            ' item 19.
            If LCase(strTraceabilityEnabled) <> "yes" Then
                ContextMenuStrip.Items(19).Visible = True ' mnuTreeviewSetupEnableTraceability
            Else
                ContextMenuStrip.Items(20).Visible = True ' mnuTreeviewSetupDisableTraceability
                ContextMenuStrip.Items(21).Visible = True ' mnuTreeviewSetupTraceabilityDatabase
            End If
        End If
        If strClickedNodeType = "BCPrinters" Then
            ContextMenuStrip.Items(16).Visible = True ' mnuTreeviewSetupNewBarcodePrinter
        End If
        If strClickedNodeType = "LocalPrinters" Then
            ContextMenuStrip.Items(25).Visible = True ' mnuTreeviewRenameLocalPrinter
        End If
        If strClickedNodeType = "NetworkPrinters" Then
            ContextMenuStrip.Items(26).Visible = True ' mnuTreeviewSetupNetworkPrinter
        End If
        If strClickedNodeType = "OPCServers" Then
            ' When OPC is enabled, item 8 is shown. Both branches set an item hidden (18 or 17),
            ' which leaves it as the opening loop already set it.
            If LCase(strOPCEnabled) = "yes" Then
                ContextMenuStrip.Items(8).Visible = True 'NewOPCServerToolStripMenuItem
                ContextMenuStrip.Items(18).Visible = False
            Else
                ContextMenuStrip.Items(17).Visible = False 'mnuTreeviewSetupEnableOPC
            End If
        End If
        If strClickedNodeType = "PLCs" Then
            ContextMenuStrip.Items(27).Visible = True ' mnuTreeviewSetupNewPLC
        End If

        If strClickedNodeType = "PLC" Then
            ContextMenuStrip.Items(28).Visible = True ' mnuTreeviewSetupRename PLC
        End If

        If strClickedNodeType = "NetworkClients" Then
            ' The same case-insensitive test chooses between item 24, shown when network clients
            ' are enabled, and item 23, shown otherwise.
            If LCase(strNetworkClient_Enabled) = "yes" Then
                ContextMenuStrip.Items(24).Visible = True  'mnuTreeviewSetupDisableNetworkClient
            Else
                ContextMenuStrip.Items(23).Visible = True  'mnuTreeviewSetupEnableNetworkClient
            End If
        End If
        ' This block tests the parent's type, so it applies to nodes one level under the
        ' OPCServers node and not to that node itself.
        If strClickedNodeParentType = "OPCServers" Then
            ContextMenuStrip.Items(9).Visible = True 'mnuTreeviewSetupNewLogicChartEditor
        End If
        If strClickedNodeParentTag = "OPCServer" Then
        End If
        If strClickedNodeType = "Devices" Then
            ContextMenuStrip.Items(7).Visible = True ' mnuTreeviewSetupNewDevice
        End If
        If strClickedNodeType = "IO" Then
            ' Only an IO node with no parent offers item 15. For such a node, treeView_MouseDown
            ' stores "" as the parent type, so IO nodes nested under another node get nothing from
            ' this block.
            If strClickedNodeParentType = "" Then
                ContextMenuStrip.Items(15).Visible = True ' mnuTreeviewSetupIOAssignment
            End If
        End If
        If strClickedNodeType = "Rack" Then
        End If
        ' Any direct child of the Devices node offers both items 13 and 14.
        If strClickedNodeParentType = "Devices" Then
            ContextMenuStrip.Items(13).Visible = True ' mnuTreeviewParentPasteVariable
            ContextMenuStrip.Items(14).Visible = True ' mnuTreeviewSetupDeviceEditCopyDelete
        End If
        If strClickedNodeParentType = "Variables" Then
            ContextMenuStrip.Items(5).Visible = True ' mnuTreeviewParentDelete
        End If

        ' These two blocks match on the node's Tag rather than its Name, unlike the type tests
        ' above.
        If strClickedNodeTag = "Levels" Then
            ContextMenuStrip.Items(11).Visible = True ' mnuTreeviewSetupNewLevel
        End If
        If strClickedNodeTag = "Users" Then
            ContextMenuStrip.Items(10).Visible = True ' mnuTreeviewSetupNewUser
        End If


    End Sub


    ''' <summary>
    ''' Hides every editor user control so that a handler can then show exactly one on the editor
    ''' panel. It also resets intCurrentVarIndex to 0, so the variable selection held for the
    ''' variable editor is cleared whenever the editors are cleared. Handlers that skip this call
    ''' leave earlier editors visible underneath and rely on BringToFront to keep the new one on
    ''' top.
    ''' </summary>
    Public Sub CloseAllUserControls()

        UclCpyRenReorderLCharts.Visible = False
        UclDevVariableEditor.Visible = False
        UclDevIntervalEditor.Visible = False
        UclDevSocketEditor.Visible = False
        UclDevCOMPortEditor.Visible = False
        UclDevReadFromFileEditor.Visible = False
        UclOPCGroupEditor.Visible = False
        UclOPCGroupVarEditor.Visible = False
        UclOPCServerEditor.Visible = False
        UclVariableEditor.Visible = False
        intCurrentVarIndex = 0
        UclRackEditor.Visible = False
        UclDatabaseEditor.Visible = False
        UclTraceDBEditor.Visible = False
        UclCompanyEditor.Visible = False
        UclBCPrinterEditor.Visible = False
        UclNetworkPrinterEditor.Visible = False
        UclIOAssignment.Visible = False
        UclNewLogicChart.Visible = False
        UclNetworkClientEditor.Visible = False
        UclDebugLoggingSetupEditor.Visible = False
        UclUsersEditor.Visible = False
        UclLevelsEditor.Visible = False
        UclScreenDefaultsEditor.Visible = False
        UclPLCDeviceEditor.Visible = False
        UclPLCGroupEditor.Visible = False
        UclPLCGroupVarEditor.Visible = False
        UclOPCGroupVarEditor.Visible = False
        UclImportVariable.Visible = False

    End Sub
    ''' <summary>
    ''' End stops the application at once, and form closing events do not run. Configuration is
    ''' written only through the save dialog.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Show opens the save dialog without blocking, so this handler returns immediately and the
    ''' main form stays usable while the dialog is open.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        dlgSaveConfig.Show()
    End Sub

    ''' <summary>
    ''' Shared pattern for the editor handlers in this file: set the caption, hide all editors,
    ''' initialise one control, then place it 10 pixels right of and 20 pixels below the panel's
    ''' Location and bring it forward. Point is a structure, so the copy is changed and assigned
    ''' back. For example, a panel at (200, 50) puts the editor at (210, 70).
    ''' </summary>
    Private Sub NewVariableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVariableToolStripMenuItem.Click
        Dim lngLocation As Point
        editorPanel.Text = "Editor - New Variable"
        CloseAllUserControls()
        UclVariableEditor.InitData()
        lngLocation = editorPanel.Location

        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclVariableEditor.Location = lngLocation
        UclVariableEditor.Visible = True
        UclVariableEditor.BringToFront()

    End Sub

    ''' <summary>
    ''' Only sets the flag and rebuilds the tree. The matching menu pair is chosen again by
    ''' setupMenuOptions on the next right-click.
    ''' </summary>
    Private Sub ShowArrayMembersToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowArrayMembersToolStripMenuItem.Click
        editorPanel.Text = "Setup - Show array memebers"
        TreeDisplayArrayMembers = True
        RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Also switches menu items 2 and 3 directly, so the menu matches the new setting before the
    ''' tree is rebuilt.
    ''' </summary>
    Private Sub DoNotSortVAriablesAlphabeticallyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoNotSortVAriablesAlphabeticallyToolStripMenuItem.Click
        TreeSortVariables = False
        ContextMenuStrip.Items(2).Visible = False
        ContextMenuStrip.Items(3).Visible = True
        RefreshTreeData()
    End Sub

    Private Sub SortVAriablesAlphabeticallyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortVAriablesAlphabeticallyToolStripMenuItem.Click
        TreeSortVariables = True
        ContextMenuStrip.Items(2).Visible = True
        ContextMenuStrip.Items(3).Visible = False
        RefreshTreeData()
    End Sub

    ''' <summary>
    ''' The import control is placed and shown before Import_Variables runs. The tree is refreshed
    ''' only after the import returns, so the imported variables appear in it.
    ''' </summary>
    Private Sub ImportVariablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportVariablesToolStripMenuItem.Click
        Dim lngLocation As Point
        editorPanel.Text = "Editor - Import Variable(s)"
        CloseAllUserControls()

        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclImportVariable.Location = lngLocation
        UclImportVariable.Visible = True
        UclImportVariable.BringToFront()
        UclImportVariable.Import_Variables()
        RefreshTreeData()
    End Sub

    ''' <summary>
    ''' A variable name is taken only when the clicked node sits under the Variables node. The index
    ''' is intClickedNodeTypeIndex, set from a numeric Tag in treeView_MouseDown; for example, tag
    ''' "4" looks up strVarName(4). Any other node passes an empty string to the cross-reference
    ''' form.
    ''' </summary>
    Private Sub WhereReferencedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WhereReferencedToolStripMenuItem.Click
        Dim strVariable As String
        If strClickedNodeParentType = "Variables" Then
            strVariable = strVarName(intClickedNodeTypeIndex)
        Else
            strVariable = ""
        End If
        frmCrossRef.ReturnWhereVariableReferenced(strVariable)
    End Sub

    Private Sub HideArrayMembersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideArrayMembersToolStripMenuItem.Click
        editorPanel.Text = "Setup - Hide array memebers"
        TreeDisplayArrayMembers = False
        RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Sets the mode to "Create" before opening the device type dialog. Show does not block, so
    ''' RefreshTreeData runs as soon as the dialog opens, not when the user finishes with it.
    ''' </summary>
    Private Sub NewDeviceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        TreeEditOrNewMode = "Create"
        dlgNewDeviceType.Show()
        RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Does not call CloseAllUserControls first, so editors shown earlier stay visible beneath this
    ''' one; BringToFront keeps it on top. Placement uses the same 10 and 20 pixel offset.
    ''' </summary>
    Private Sub NewOPCServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewOPCServerToolStripMenuItem.Click
        Dim lngLocation As Point

        editorPanel.Text = "Editor - New OPC Server"
        UclOPCServerEditor.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclOPCServerEditor.Location = lngLocation
        UclOPCServerEditor.Visible = True
        UclOPCServerEditor.BringToFront()

    End Sub

    ''' <summary>
    ''' The PLC editor is prepared through Init rather than InitData. It is placed the same way, and
    ''' the other editors are not hidden first.
    ''' </summary>
    Private Sub NewPLCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPLCToolStripMenuItem.Click
        Dim lngLocation As Point

        editorPanel.Text = "Editor - New PLC"
        UclPLCDeviceEditor.Init()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclPLCDeviceEditor.Location = lngLocation
        UclPLCDeviceEditor.Visible = True
        UclPLCDeviceEditor.BringToFront()

    End Sub

    Private Sub NewOPCGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewOPCGroupToolStripMenuItem.Click
        Dim lngLocation As Point

        editorPanel.Text = "Editor - New OPC Group"
        UclOPCGroupEditor.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclOPCGroupEditor.Location = lngLocation
        UclOPCGroupEditor.Visible = True
        UclOPCGroupEditor.BringToFront()
    End Sub

    ''' <summary>
    ''' Loads the user data into the users editor and shows it on top, without hiding the other
    ''' editors first.
    ''' </summary>
    Private Sub NewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUserToolStripMenuItem.Click
        Dim lngLocation As Point

        editorPanel.Text = "Editor - User & Roles - User Setup"
        UclUsersEditor.LoadData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclUsersEditor.Location = lngLocation
        UclUsersEditor.Visible = True
        UclUsersEditor.BringToFront()

    End Sub

    ''' <summary>
    ''' Loads the level data into the levels editor and places it the same way as the users editor.
    ''' </summary>
    Private Sub NewLevelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewLevelToolStripMenuItem.Click
        Dim lngLocation As Point

        editorPanel.Text = "Editor - Users & Roles - Roles Setup"
        UclLevelsEditor.LoadData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclLevelsEditor.Location = lngLocation
        UclLevelsEditor.Visible = True
        UclLevelsEditor.BringToFront()
    End Sub

    Private Sub NewScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewScreenToolStripMenuItem.Click


    End Sub

    Private Sub CreateLogicChartForDeviceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateLogicChartForDeviceToolStripMenuItem.Click
        Dim lngLocation As Point

        editorPanel.Text = "Editor - New Logic Chart"
        CloseAllUserControls()
        UclNewLogicChart.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclNewLogicChart.Location = lngLocation
        UclNewLogicChart.Visible = True
        UclNewLogicChart.BringToFront()
    End Sub

    ''' <summary>
    ''' An intCurrentDeviceIndex of 0 means no device is selected. Only a nonzero index opens the
    ''' editor; otherwise a message box appears and the panel caption stays unchanged.
    ''' </summary>
    Private Sub DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem.Click
        Dim lngLocation As Point

        If intCurrentDeviceIndex <> 0 Then
            editorPanel.Text = "Editor - Copy Rename Reorder Move Logic Charts"
            UclCpyRenReorderLCharts.InitData()
            lngLocation = editorPanel.Location
            lngLocation.X = lngLocation.X + 10
            lngLocation.Y = lngLocation.Y + 20
            UclCpyRenReorderLCharts.Location = lngLocation
            UclCpyRenReorderLCharts.Visible = True
            UclCpyRenReorderLCharts.BringToFront()
        Else
            MsgBox("A device must be selected!")
        End If


    End Sub

    ''' <summary>
    ''' Sets the mode to "New" rather than "Create" before InitData, so the mode is already set when
    ''' the rack editor initialises.
    ''' </summary>
    Private Sub NewRackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim lngLocation As Point

        editorPanel.Text = "Editor - New Rack"
        TreeEditOrNewMode = "New"
        CloseAllUserControls()
        UclRackEditor.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclRackEditor.Location = lngLocation
        UclRackEditor.Visible = True
        UclRackEditor.BringToFront()
    End Sub

    ''' <summary>
    ''' Label2 shows the current mode string on the form, the same way treeView_MouseDown updates it
    ''' on every click.
    ''' </summary>
    Private Sub NewBarcodePrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewBarcodePrinterToolStripMenuItem.Click
        Dim lngLocation As Point
        editorPanel.Text = "Editor - New Barcode Printer"
        TreeEditOrNewMode = "Create"
        Label2.Text = TreeEditOrNewMode
        CloseAllUserControls()
        UclBCPrinterEditor.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclBCPrinterEditor.Location = lngLocation
        UclBCPrinterEditor.Visible = True
        UclBCPrinterEditor.BringToFront()
        UclBCPrinterEditor.Visible = True

    End Sub

    ''' <summary>
    ''' Shows the barcode printer editor control with the mode set to "New", and does not call that
    ''' control's InitData here.
    ''' </summary>
    Private Sub NewLocalPrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewLocalPrinterToolStripMenuItem.Click
        Dim lngLocation As Point
        editorPanel.Text = "Editor - New Local Printer"
        TreeEditOrNewMode = "New"
        Label2.Text = TreeEditOrNewMode
        CloseAllUserControls()

        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclBCPrinterEditor.Location = lngLocation
        UclBCPrinterEditor.Visible = True
        UclBCPrinterEditor.BringToFront()
    End Sub

    ''' <summary>
    ''' Sets the mode to "Create" and shows it in Label2 before initialising and showing the network
    ''' printer editor.
    ''' </summary>
    Private Sub NewNetworkPrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewNetworkPrinterToolStripMenuItem.Click
        Dim lngLocation As Point
        editorPanel.Text = "Editor - New Network Printer"
        TreeEditOrNewMode = "Create"
        Label2.Text = TreeEditOrNewMode

        CloseAllUserControls()
        UclNetworkPrinterEditor.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclNetworkPrinterEditor.Location = lngLocation
        UclNetworkPrinterEditor.Visible = True
        UclNetworkPrinterEditor.BringToFront()
        UclNetworkPrinterEditor.Visible = True


    End Sub

    ''' <summary>
    ''' Writes "Yes" and rebuilds the tree. setupMenuOptions compares this flag through LCase, so
    ''' the capital letter does not change which menu items appear.
    ''' </summary>
    Private Sub EnableOPCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableOPCToolStripMenuItem.Click
        strOPCEnabled = "Yes"
        RefreshTreeData()
    End Sub

    Private Sub DisableOPCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableOPCToolStripMenuItem.Click
        strOPCEnabled = "No"
        RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Writes the lowercase "yes". The menu test ignores case, so it reads this the same way as the
    ''' OPC flag's "Yes".
    ''' </summary>
    Private Sub EnableTraceabilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableTraceabilityToolStripMenuItem.Click
        strTraceabilityEnabled = "yes"
        RefreshTreeData()
    End Sub

    Private Sub DisableTraceabilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableTraceabilityToolStripMenuItem.Click
        strTraceabilityEnabled = "no"
        RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Runs in this order: LoadData, then every editor is hidden, then InitData, then the
    ''' traceability editor is placed and shown.
    ''' </summary>
    Private Sub EditTraceabilityDBConnectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditTraceabilityDBConnectionToolStripMenuItem.Click
        Dim lngLocation As Point
        UclTraceDBEditor.LoadData()
        editorPanel.Text = "Editor-Traceability Database Setup"
        CloseAllUserControls()
        UclTraceDBEditor.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclTraceDBEditor.Location = lngLocation
        UclTraceDBEditor.Visible = True
        UclTraceDBEditor.BringToFront()
        UclTraceDBEditor.Visible = True

    End Sub

    ''' <summary>
    ''' Sets the mode to "New" before InitData, clears the other editors, and then places the
    ''' database editor with the usual offset.
    ''' </summary>
    Private Sub NewDatabaseBrowserDatabaseConnectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDatabaseBrowserDatabaseConnectionToolStripMenuItem.Click
        Dim lngLocation As Point
        editorPanel.Text = "Editor - New Database Browser"
        TreeEditOrNewMode = "New"

        CloseAllUserControls()
        UclDatabaseEditor.InitData()
        lngLocation = editorPanel.Location
        lngLocation.X = lngLocation.X + 10
        lngLocation.Y = lngLocation.Y + 20
        UclDatabaseEditor.Location = lngLocation
        UclDatabaseEditor.Visible = True
        UclDatabaseEditor.BringToFront()
        UclDatabaseEditor.Visible = True


    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        MsgBox("Not sure, no code to execute, hmmm")
    End Sub

    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        MsgBox("Not sure, no code to execute, hmmm")
    End Sub

    ''' <summary>
    ''' Records which node was hit in the shared fields that setupMenuOptions and the menu handlers
    ''' read. A click on empty space returns early, so the fields keep the previous node's values.
    ''' </summary>
    Private Sub treeView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeView.MouseDown
        ' Select the node at the mouse position. 
        Dim tvhti As TreeViewHitTestInfo

        tvhti = treeView.HitTest(e.X, e.Y)

        If tvhti.Node Is Nothing Then Return

        TreeViewMouseButton = e.Button

        ' The node's Name serves as its type and its Tag as its tag. With Option Strict Off, the
        ' Tag object is converted to String implicitly. A root node gets "" for both parent
        ' fields, which setupMenuOptions relies on for IO nodes.
        strClickedNodeType = tvhti.Node.Name
        strClickedNodeTag = tvhti.Node.Tag
        If tvhti.Node.Parent Is Nothing Then
            strClickedNodeParentType = ""
            strClickedNodeParentTag = ""
        Else
            strClickedNodeParentType = tvhti.Node.Parent.Name
            strClickedNodeParentTag = tvhti.Node.Parent.Tag
        End If
        ' These labels show the recorded node values and the edit mode on the form.
        Label3.Text = strClickedNodeType
        Label4.Text = strClickedNodeTag
        Label7.Text = strClickedNodeParentType
        Label8.Text = strClickedNodeParentTag
        Label2.Text = TreeEditOrNewMode


        ' Only a numeric tag updates the index. For example, tag "7" sets it to 7, while a tag
        ' such as "Levels" leaves the previous index in place.
        If IsNumeric(strClickedNodeTag) Then intClickedNodeTypeIndex = CInt(strClickedNodeTag)
        ' The menu is rebuilt only for the right button, after the fields above are updated. It is
        ' then shown at the click point, relative to the control that raised the event.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            setupMenuOptions()
            ContextMenuStrip.Show(CType(sender, Control), e.Location)
        End If
    End Sub


End Class
