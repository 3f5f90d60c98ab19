Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.treeView = New System.Windows.Forms.TreeView()
        Me.treeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewVariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowArrayMembersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoNotSortVAriablesAlphabeticallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortVAriablesAlphabeticallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportVariablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhereReferencedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideArrayMembersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntervalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COMPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SocketToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadFromFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewOPCServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewOPCGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateLogicChartForDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewBarcodePrinterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableOPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableOPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableTraceabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableTraceabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTraceabilityDBConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableNetworkClientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableNetworkClientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewLocalPrinterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewNetworkPrinterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewPLCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuNewIntervalDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dbstrTreeEditOrNewMode = New System.Windows.Forms.Label()
        Me.dbstrClickedNodeTag = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dbstrClickedNodeParentType = New System.Windows.Forms.Label()
        Me.dbstrClickedNodeParentTag = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.editorPanel = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dbstrClickedNodeType = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.UclVariableEditor = New PlantWatchConfigurator.uclVariableEditor()
        Me.UclRackEditor = New PlantWatchConfigurator.uclRackEditor()
        Me.UclUsersEditor = New PlantWatchConfigurator.uclUsersEditor()
        Me.UclTraceDBEditor = New PlantWatchConfigurator.uclTraceDBEditor()
        Me.UclScreenDefaultsEditor = New PlantWatchConfigurator.uclScreenDefaultsEditor()
        Me.UclOPCGroupVarEditor = New PlantWatchConfigurator.uclOPCGroupVarEditor()
        Me.UclPLCGroupVarEditor = New PlantWatchConfigurator.uclPLCGroupVarEditor()
        Me.UclOPCGroupEditor = New PlantWatchConfigurator.uclOPCGroupEditor()
        Me.UclPLCGroupEditor = New PlantWatchConfigurator.UclPLCGroupEditor()
        Me.UclNewLogicChart = New PlantWatchConfigurator.uclNewLogicChart()
        Me.UclLevelsEditor = New PlantWatchConfigurator.uclLevelsEditor()
        Me.UclImportVariable = New PlantWatchConfigurator.uclImportVariable()
        Me.UclIOAssignment = New PlantWatchConfigurator.uclIOAssignment()
        Me.UclDevVariableEditor = New PlantWatchConfigurator.UclDevVariableEditor()
        Me.UclDevSocketEditor = New PlantWatchConfigurator.uclDevSocketEditor()
        Me.UclDevReadFromFileEditor = New PlantWatchConfigurator.uclDevReadFromFileEditor()
        Me.UclDevIntervalEditor = New PlantWatchConfigurator.uclDevIntervalEditor()
        Me.UclDevCOMPortEditor = New PlantWatchConfigurator.uclDevCOMPortEditor()
        Me.UclDatabaseEditor = New PlantWatchConfigurator.uclDatabaseEditor()
        Me.UclCpyRenReorderLCharts = New PlantWatchConfigurator.uclCpyRenReorderLCharts()
        Me.UclCompanyEditor = New PlantWatchConfigurator.uclCompanyEditor()
        Me.UclBCPrinterEditor = New PlantWatchConfigurator.uclBCPrinterEditor()
        Me.UclNetworkPrinterEditor = New PlantWatchConfigurator.uclNetworkPrinterEditor()
        Me.UclNetworkClientEditor = New PlantWatchConfigurator.uclNetworkClientEditor()
        Me.UclOPCServerEditor = New PlantWatchConfigurator.uclOPCServerEditor()
        Me.UclPLCDeviceEditor = New PlantWatchConfigurator.UclPLCDeviceEditor()
        Me.UclDebugLoggingSetupEditor = New PlantWatchConfigurator.uclDebugLoggingSetupEditor()
        Me.MenuStrip.SuspendLayout()
        Me.ContextMenuStrip.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'treeView
        '
        Me.treeView.Location = New System.Drawing.Point(83, 146)
        Me.treeView.Margin = New System.Windows.Forms.Padding(4)
        Me.treeView.Name = "treeView"
        Me.treeView.Size = New System.Drawing.Size(332, 800)
        Me.treeView.TabIndex = 0
        '
        'treeImages
        '
        Me.treeImages.ImageStream = CType(resources.GetObject("treeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.treeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.treeImages.Images.SetKeyName(0, "Device_1_Icon.PNG")
        Me.treeImages.Images.SetKeyName(1, "Variable_icon.png")
        Me.treeImages.Images.SetKeyName(2, "Screen_Defaults_icon.ico")
        Me.treeImages.Images.SetKeyName(3, "Networking_icon_1.png")
        Me.treeImages.Images.SetKeyName(4, "Database_icon.ico")
        Me.treeImages.Images.SetKeyName(5, "IO_icon.jpg")
        Me.treeImages.Images.SetKeyName(6, "OPC_Servers_icon.ico")
        Me.treeImages.Images.SetKeyName(7, "OPC_Server_icon.jpg")
        Me.treeImages.Images.SetKeyName(8, "System_Variable_Icon.PNG")
        Me.treeImages.Images.SetKeyName(9, "Array_Variable_Icon.PNG")
        Me.treeImages.Images.SetKeyName(10, "Barcode_Icon.PNG")
        Me.treeImages.Images.SetKeyName(11, "Users_Icon.PNG")
        Me.treeImages.Images.SetKeyName(12, "User_Roles_Icon.PNG")
        Me.treeImages.Images.SetKeyName(13, "User_Icon.png")
        Me.treeImages.Images.SetKeyName(14, "Traceability_1_Icon.PNG")
        Me.treeImages.Images.SetKeyName(15, "Utilities_Icon.PNG")
        Me.treeImages.Images.SetKeyName(16, "Part_Number_Icon.PNG")
        Me.treeImages.Images.SetKeyName(17, "Route_Icon.PNG")
        Me.treeImages.Images.SetKeyName(18, "Company_Icon.PNG")
        Me.treeImages.Images.SetKeyName(19, "Interval_Icon.PNG")
        Me.treeImages.Images.SetKeyName(20, "Socket_Icon.PNG")
        Me.treeImages.Images.SetKeyName(21, "Serial_Port_Icon.PNG")
        Me.treeImages.Images.SetKeyName(22, "Read_From_File_Icon.PNG")
        Me.treeImages.Images.SetKeyName(23, "Logic_Chart_Icon.PNG")
        Me.treeImages.Images.SetKeyName(24, "Device_Icon.PNG")
        Me.treeImages.Images.SetKeyName(25, "Log_icon.ico")
        Me.treeImages.Images.SetKeyName(26, "GraphicalEditor_icon.ico")
        Me.treeImages.Images.SetKeyName(27, "UserScreen_icon.png")
        Me.treeImages.Images.SetKeyName(28, "LocalPrinter_Icon.png")
        Me.treeImages.Images.SetKeyName(29, "NetworkPrinter_Icon.png")
        Me.treeImages.Images.SetKeyName(30, "Printers_icon.png")
        Me.treeImages.Images.SetKeyName(31, "PLCvsdx.jpg")
        Me.treeImages.Images.SetKeyName(32, "PLC_Variable_Icon1.png")
        Me.treeImages.Images.SetKeyName(33, "OPC_Variable_Icon.png")
        Me.treeImages.Images.SetKeyName(34, "Interval_Icon.PNG")
        '
        'MenuStrip
        '
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1540, 28)
        Me.MenuStrip.TabIndex = 25
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(46, 24)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(123, 26)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(123, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ContextMenuStrip
        '
        Me.ContextMenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewVariableToolStripMenuItem, Me.ShowArrayMembersToolStripMenuItem, Me.DoNotSortVAriablesAlphabeticallyToolStripMenuItem, Me.SortVAriablesAlphabeticallyToolStripMenuItem, Me.ImportVariablesToolStripMenuItem, Me.WhereReferencedToolStripMenuItem, Me.HideArrayMembersToolStripMenuItem, Me.ToolStripMenuItem3, Me.NewOPCServerToolStripMenuItem, Me.NewOPCGroupToolStripMenuItem, Me.NewUserToolStripMenuItem, Me.NewLevelToolStripMenuItem, Me.NewScreenToolStripMenuItem, Me.CreateLogicChartForDeviceToolStripMenuItem, Me.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem, Me.ToolStripMenuItem4, Me.NewBarcodePrinterToolStripMenuItem, Me.EnableOPCToolStripMenuItem, Me.DisableOPCToolStripMenuItem, Me.EnableTraceabilityToolStripMenuItem, Me.DisableTraceabilityToolStripMenuItem, Me.EditTraceabilityDBConnectionToolStripMenuItem, Me.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem, Me.EnableNetworkClientsToolStripMenuItem, Me.DisableNetworkClientsToolStripMenuItem, Me.NewLocalPrinterToolStripMenuItem, Me.NewNetworkPrinterToolStripMenuItem, Me.NewPLCToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuNewIntervalDevice, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.DeleteToolStripMenuItem, Me.CancelToolStripMenuItem})
        Me.ContextMenuStrip.Name = "ContextMenuStrip"
        Me.ContextMenuStrip.Size = New System.Drawing.Size(423, 892)
        '
        'NewVariableToolStripMenuItem
        '
        Me.NewVariableToolStripMenuItem.Name = "NewVariableToolStripMenuItem"
        Me.NewVariableToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewVariableToolStripMenuItem.Text = "New Variable"
        '
        'ShowArrayMembersToolStripMenuItem
        '
        Me.ShowArrayMembersToolStripMenuItem.Name = "ShowArrayMembersToolStripMenuItem"
        Me.ShowArrayMembersToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.ShowArrayMembersToolStripMenuItem.Text = "Show Array Members"
        '
        'DoNotSortVAriablesAlphabeticallyToolStripMenuItem
        '
        Me.DoNotSortVAriablesAlphabeticallyToolStripMenuItem.Name = "DoNotSortVAriablesAlphabeticallyToolStripMenuItem"
        Me.DoNotSortVAriablesAlphabeticallyToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.DoNotSortVAriablesAlphabeticallyToolStripMenuItem.Text = "Do Not Sort Variables Alphabetically"
        '
        'SortVAriablesAlphabeticallyToolStripMenuItem
        '
        Me.SortVAriablesAlphabeticallyToolStripMenuItem.Name = "SortVAriablesAlphabeticallyToolStripMenuItem"
        Me.SortVAriablesAlphabeticallyToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.SortVAriablesAlphabeticallyToolStripMenuItem.Text = "Sort Variables Alphabetically"
        '
        'ImportVariablesToolStripMenuItem
        '
        Me.ImportVariablesToolStripMenuItem.Name = "ImportVariablesToolStripMenuItem"
        Me.ImportVariablesToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.ImportVariablesToolStripMenuItem.Text = "Import Variable(s)"
        '
        'WhereReferencedToolStripMenuItem
        '
        Me.WhereReferencedToolStripMenuItem.Name = "WhereReferencedToolStripMenuItem"
        Me.WhereReferencedToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.WhereReferencedToolStripMenuItem.Text = "Where Referenced"
        '
        'HideArrayMembersToolStripMenuItem
        '
        Me.HideArrayMembersToolStripMenuItem.Name = "HideArrayMembersToolStripMenuItem"
        Me.HideArrayMembersToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.HideArrayMembersToolStripMenuItem.Text = "Hide Array Members"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntervalToolStripMenuItem, Me.COMPortToolStripMenuItem, Me.SocketToolStripMenuItem, Me.VariableToolStripMenuItem, Me.ReadFromFileToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem3.Text = "New Device"
        '
        'IntervalToolStripMenuItem
        '
        Me.IntervalToolStripMenuItem.Name = "IntervalToolStripMenuItem"
        Me.IntervalToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.IntervalToolStripMenuItem.Text = "Interval "
        '
        'COMPortToolStripMenuItem
        '
        Me.COMPortToolStripMenuItem.Name = "COMPortToolStripMenuItem"
        Me.COMPortToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.COMPortToolStripMenuItem.Text = "COM Port"
        '
        'SocketToolStripMenuItem
        '
        Me.SocketToolStripMenuItem.Name = "SocketToolStripMenuItem"
        Me.SocketToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.SocketToolStripMenuItem.Text = "Socket"
        '
        'VariableToolStripMenuItem
        '
        Me.VariableToolStripMenuItem.Name = "VariableToolStripMenuItem"
        Me.VariableToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.VariableToolStripMenuItem.Text = "Variable"
        '
        'ReadFromFileToolStripMenuItem
        '
        Me.ReadFromFileToolStripMenuItem.Name = "ReadFromFileToolStripMenuItem"
        Me.ReadFromFileToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.ReadFromFileToolStripMenuItem.Text = "Read from File"
        '
        'NewOPCServerToolStripMenuItem
        '
        Me.NewOPCServerToolStripMenuItem.Name = "NewOPCServerToolStripMenuItem"
        Me.NewOPCServerToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewOPCServerToolStripMenuItem.Text = "New OPC Server"
        '
        'NewOPCGroupToolStripMenuItem
        '
        Me.NewOPCGroupToolStripMenuItem.Name = "NewOPCGroupToolStripMenuItem"
        Me.NewOPCGroupToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewOPCGroupToolStripMenuItem.Text = "New OPC Group"
        '
        'NewUserToolStripMenuItem
        '
        Me.NewUserToolStripMenuItem.Name = "NewUserToolStripMenuItem"
        Me.NewUserToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewUserToolStripMenuItem.Text = "New User"
        '
        'NewLevelToolStripMenuItem
        '
        Me.NewLevelToolStripMenuItem.Name = "NewLevelToolStripMenuItem"
        Me.NewLevelToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewLevelToolStripMenuItem.Text = "New Level"
        '
        'NewScreenToolStripMenuItem
        '
        Me.NewScreenToolStripMenuItem.Name = "NewScreenToolStripMenuItem"
        Me.NewScreenToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewScreenToolStripMenuItem.Text = "New Screen"
        '
        'CreateLogicChartForDeviceToolStripMenuItem
        '
        Me.CreateLogicChartForDeviceToolStripMenuItem.Name = "CreateLogicChartForDeviceToolStripMenuItem"
        Me.CreateLogicChartForDeviceToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.CreateLogicChartForDeviceToolStripMenuItem.Text = "Create Logic Chart For Device"
        '
        'DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem
        '
        Me.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem.Name = "DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem"
        Me.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.DeleteCopyRenameMoveOrReorderLogicChartToolStripMenuItem.Text = "Delete, Copy, Rename, Move or Reorder Logic Chart"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem4.Text = "New Rack"
        '
        'NewBarcodePrinterToolStripMenuItem
        '
        Me.NewBarcodePrinterToolStripMenuItem.Name = "NewBarcodePrinterToolStripMenuItem"
        Me.NewBarcodePrinterToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewBarcodePrinterToolStripMenuItem.Text = "New Barcode Printer"
        '
        'EnableOPCToolStripMenuItem
        '
        Me.EnableOPCToolStripMenuItem.Enabled = False
        Me.EnableOPCToolStripMenuItem.Name = "EnableOPCToolStripMenuItem"
        Me.EnableOPCToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.EnableOPCToolStripMenuItem.Text = "Enable OPC"
        '
        'DisableOPCToolStripMenuItem
        '
        Me.DisableOPCToolStripMenuItem.Enabled = False
        Me.DisableOPCToolStripMenuItem.Name = "DisableOPCToolStripMenuItem"
        Me.DisableOPCToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.DisableOPCToolStripMenuItem.Text = "Disable OPC"
        '
        'EnableTraceabilityToolStripMenuItem
        '
        Me.EnableTraceabilityToolStripMenuItem.Name = "EnableTraceabilityToolStripMenuItem"
        Me.EnableTraceabilityToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.EnableTraceabilityToolStripMenuItem.Text = "Enable Traceability"
        '
        'DisableTraceabilityToolStripMenuItem
        '
        Me.DisableTraceabilityToolStripMenuItem.Name = "DisableTraceabilityToolStripMenuItem"
        Me.DisableTraceabilityToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.DisableTraceabilityToolStripMenuItem.Text = "Disable Traceability"
        '
        'EditTraceabilityDBConnectionToolStripMenuItem
        '
        Me.EditTraceabilityDBConnectionToolStripMenuItem.Name = "EditTraceabilityDBConnectionToolStripMenuItem"
        Me.EditTraceabilityDBConnectionToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.EditTraceabilityDBConnectionToolStripMenuItem.Text = "Edit Traceability DB Connection"
        '
        'NewDatabaseBrowserDatabaseConnectionToolStripMenuItem
        '
        Me.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem.Name = "NewDatabaseBrowserDatabaseConnectionToolStripMenuItem"
        Me.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewDatabaseBrowserDatabaseConnectionToolStripMenuItem.Text = "New Database Browser Database Connection"
        '
        'EnableNetworkClientsToolStripMenuItem
        '
        Me.EnableNetworkClientsToolStripMenuItem.Name = "EnableNetworkClientsToolStripMenuItem"
        Me.EnableNetworkClientsToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.EnableNetworkClientsToolStripMenuItem.Text = "Enable Network Clients"
        '
        'DisableNetworkClientsToolStripMenuItem
        '
        Me.DisableNetworkClientsToolStripMenuItem.Name = "DisableNetworkClientsToolStripMenuItem"
        Me.DisableNetworkClientsToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.DisableNetworkClientsToolStripMenuItem.Text = "Disable Network Clients"
        '
        'NewLocalPrinterToolStripMenuItem
        '
        Me.NewLocalPrinterToolStripMenuItem.Name = "NewLocalPrinterToolStripMenuItem"
        Me.NewLocalPrinterToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewLocalPrinterToolStripMenuItem.Text = "New Local Printer"
        '
        'NewNetworkPrinterToolStripMenuItem
        '
        Me.NewNetworkPrinterToolStripMenuItem.Name = "NewNetworkPrinterToolStripMenuItem"
        Me.NewNetworkPrinterToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewNetworkPrinterToolStripMenuItem.Text = "New Network Printer"
        '
        'NewPLCToolStripMenuItem
        '
        Me.NewPLCToolStripMenuItem.Name = "NewPLCToolStripMenuItem"
        Me.NewPLCToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.NewPLCToolStripMenuItem.Text = "New PLC Device"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem1.Text = "New PLC Group"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem2.Text = "Add Device"
        '
        'ToolStripMenuNewIntervalDevice
        '
        Me.ToolStripMenuNewIntervalDevice.Name = "ToolStripMenuNewIntervalDevice"
        Me.ToolStripMenuNewIntervalDevice.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuNewIntervalDevice.Text = "Interval Device"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem6.Text = "COM Port Device"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem7.Text = "Socket Device"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem8.Text = "Variable Device"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(422, 24)
        Me.ToolStripMenuItem9.Text = "Read from File Device"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(422, 24)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'dbstrTreeEditOrNewMode
        '
        Me.dbstrTreeEditOrNewMode.AutoSize = True
        Me.dbstrTreeEditOrNewMode.Location = New System.Drawing.Point(850, 39)
        Me.dbstrTreeEditOrNewMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dbstrTreeEditOrNewMode.Name = "dbstrTreeEditOrNewMode"
        Me.dbstrTreeEditOrNewMode.Size = New System.Drawing.Size(140, 17)
        Me.dbstrTreeEditOrNewMode.TabIndex = 26
        Me.dbstrTreeEditOrNewMode.Text = "TreeEditOrNewMode"
        Me.dbstrTreeEditOrNewMode.Visible = False
        '
        'dbstrClickedNodeTag
        '
        Me.dbstrClickedNodeTag.AutoSize = True
        Me.dbstrClickedNodeTag.Location = New System.Drawing.Point(551, 67)
        Me.dbstrClickedNodeTag.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dbstrClickedNodeTag.Name = "dbstrClickedNodeTag"
        Me.dbstrClickedNodeTag.Size = New System.Drawing.Size(128, 17)
        Me.dbstrClickedNodeTag.TabIndex = 27
        Me.dbstrClickedNodeTag.Text = "strClickedNodeTag"
        Me.dbstrClickedNodeTag.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(704, 39)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 17)
        Me.Label3.TabIndex = 28
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(704, 67)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Visible = False
        '
        'dbstrClickedNodeParentType
        '
        Me.dbstrClickedNodeParentType.AutoSize = True
        Me.dbstrClickedNodeParentType.Location = New System.Drawing.Point(551, 93)
        Me.dbstrClickedNodeParentType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dbstrClickedNodeParentType.Name = "dbstrClickedNodeParentType"
        Me.dbstrClickedNodeParentType.Size = New System.Drawing.Size(177, 17)
        Me.dbstrClickedNodeParentType.TabIndex = 30
        Me.dbstrClickedNodeParentType.Text = "strClickedNodeParentType"
        Me.dbstrClickedNodeParentType.Visible = False
        '
        'dbstrClickedNodeParentTag
        '
        Me.dbstrClickedNodeParentTag.AutoSize = True
        Me.dbstrClickedNodeParentTag.Location = New System.Drawing.Point(551, 125)
        Me.dbstrClickedNodeParentTag.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dbstrClickedNodeParentTag.Name = "dbstrClickedNodeParentTag"
        Me.dbstrClickedNodeParentTag.Size = New System.Drawing.Size(170, 17)
        Me.dbstrClickedNodeParentTag.TabIndex = 31
        Me.dbstrClickedNodeParentTag.Text = "strClickedNodeParentTag"
        Me.dbstrClickedNodeParentTag.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(731, 93)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 17)
        Me.Label7.TabIndex = 32
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(745, 123)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Visible = False
        '
        'editorPanel
        '
        Me.editorPanel.BackColor = System.Drawing.SystemColors.Control
        Me.editorPanel.Location = New System.Drawing.Point(444, 146)
        Me.editorPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.editorPanel.Name = "editorPanel"
        Me.editorPanel.Padding = New System.Windows.Forms.Padding(4)
        Me.editorPanel.Size = New System.Drawing.Size(1537, 800)
        Me.editorPanel.TabIndex = 1
        Me.editorPanel.TabStop = False
        Me.editorPanel.Text = "Editor"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(850, 112)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 17)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Uncomment:'EnableTreeVariablesDebug()"
        Me.Label1.Visible = False
        '
        'dbstrClickedNodeType
        '
        Me.dbstrClickedNodeType.AutoSize = True
        Me.dbstrClickedNodeType.Location = New System.Drawing.Point(551, 39)
        Me.dbstrClickedNodeType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dbstrClickedNodeType.Name = "dbstrClickedNodeType"
        Me.dbstrClickedNodeType.Size = New System.Drawing.Size(135, 17)
        Me.dbstrClickedNodeType.TabIndex = 37
        Me.dbstrClickedNodeType.Text = "strClickedNodeType"
        Me.dbstrClickedNodeType.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(1044, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 17)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "*-*-**-*-*"
        Me.Label2.Visible = False
        '
        'PictureBox
        '
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(83, 34)
        Me.PictureBox.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(275, 76)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox.TabIndex = 2
        Me.PictureBox.TabStop = False
        '
        'UclVariableEditor
        '
        Me.UclVariableEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclVariableEditor.Location = New System.Drawing.Point(463, 1467)
        Me.UclVariableEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclVariableEditor.Name = "UclVariableEditor"
        Me.UclVariableEditor.Size = New System.Drawing.Size(580, 346)
        Me.UclVariableEditor.TabIndex = 24
        '
        'UclRackEditor
        '
        Me.UclRackEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclRackEditor.Location = New System.Drawing.Point(463, 1467)
        Me.UclRackEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclRackEditor.Name = "UclRackEditor"
        Me.UclRackEditor.Size = New System.Drawing.Size(703, 576)
        Me.UclRackEditor.TabIndex = 25
        '
        'UclUsersEditor
        '
        Me.UclUsersEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclUsersEditor.Location = New System.Drawing.Point(584, 1451)
        Me.UclUsersEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclUsersEditor.Name = "UclUsersEditor"
        Me.UclUsersEditor.Size = New System.Drawing.Size(807, 571)
        Me.UclUsersEditor.TabIndex = 23
        '
        'UclTraceDBEditor
        '
        Me.UclTraceDBEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclTraceDBEditor.Location = New System.Drawing.Point(805, 1417)
        Me.UclTraceDBEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclTraceDBEditor.Name = "UclTraceDBEditor"
        Me.UclTraceDBEditor.Size = New System.Drawing.Size(1036, 606)
        Me.UclTraceDBEditor.TabIndex = 22
        '
        'UclScreenDefaultsEditor
        '
        Me.UclScreenDefaultsEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclScreenDefaultsEditor.Location = New System.Drawing.Point(-223, 1434)
        Me.UclScreenDefaultsEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclScreenDefaultsEditor.Name = "UclScreenDefaultsEditor"
        Me.UclScreenDefaultsEditor.Size = New System.Drawing.Size(824, 593)
        Me.UclScreenDefaultsEditor.TabIndex = 21
        '
        'UclOPCGroupVarEditor
        '
        Me.UclOPCGroupVarEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclOPCGroupVarEditor.Location = New System.Drawing.Point(315, 1434)
        Me.UclOPCGroupVarEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclOPCGroupVarEditor.Name = "UclOPCGroupVarEditor"
        Me.UclOPCGroupVarEditor.Size = New System.Drawing.Size(427, 263)
        Me.UclOPCGroupVarEditor.TabIndex = 18
        '
        'UclPLCGroupVarEditor
        '
        Me.UclPLCGroupVarEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclPLCGroupVarEditor.Location = New System.Drawing.Point(315, 1434)
        Me.UclPLCGroupVarEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclPLCGroupVarEditor.Name = "UclPLCGroupVarEditor"
        Me.UclPLCGroupVarEditor.Size = New System.Drawing.Size(427, 263)
        Me.UclPLCGroupVarEditor.TabIndex = 39
        '
        'UclOPCGroupEditor
        '
        Me.UclOPCGroupEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclOPCGroupEditor.Location = New System.Drawing.Point(220, 1434)
        Me.UclOPCGroupEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclOPCGroupEditor.Name = "UclOPCGroupEditor"
        Me.UclOPCGroupEditor.Size = New System.Drawing.Size(523, 366)
        Me.UclOPCGroupEditor.TabIndex = 17
        '
        'UclPLCGroupEditor
        '
        Me.UclPLCGroupEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclPLCGroupEditor.Location = New System.Drawing.Point(220, 1434)
        Me.UclPLCGroupEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclPLCGroupEditor.Name = "UclPLCGroupEditor"
        Me.UclPLCGroupEditor.Size = New System.Drawing.Size(523, 366)
        Me.UclPLCGroupEditor.TabIndex = 39
        '
        'UclNewLogicChart
        '
        Me.UclNewLogicChart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclNewLogicChart.Location = New System.Drawing.Point(709, 1418)
        Me.UclNewLogicChart.Margin = New System.Windows.Forms.Padding(4)
        Me.UclNewLogicChart.Name = "UclNewLogicChart"
        Me.UclNewLogicChart.Size = New System.Drawing.Size(555, 310)
        Me.UclNewLogicChart.TabIndex = 16
        '
        'UclLevelsEditor
        '
        Me.UclLevelsEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclLevelsEditor.Location = New System.Drawing.Point(609, 1418)
        Me.UclLevelsEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclLevelsEditor.Name = "UclLevelsEditor"
        Me.UclLevelsEditor.Size = New System.Drawing.Size(611, 513)
        Me.UclLevelsEditor.TabIndex = 14
        '
        'UclImportVariable
        '
        Me.UclImportVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclImportVariable.Location = New System.Drawing.Point(851, 1343)
        Me.UclImportVariable.Margin = New System.Windows.Forms.Padding(5)
        Me.UclImportVariable.Name = "UclImportVariable"
        Me.UclImportVariable.Size = New System.Drawing.Size(933, 615)
        Me.UclImportVariable.TabIndex = 35
        '
        'UclIOAssignment
        '
        Me.UclIOAssignment.BackColor = System.Drawing.SystemColors.Control
        Me.UclIOAssignment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclIOAssignment.Location = New System.Drawing.Point(851, 1343)
        Me.UclIOAssignment.Margin = New System.Windows.Forms.Padding(4)
        Me.UclIOAssignment.Name = "UclIOAssignment"
        Me.UclIOAssignment.Size = New System.Drawing.Size(703, 576)
        Me.UclIOAssignment.TabIndex = 13
        '
        'UclDevVariableEditor
        '
        Me.UclDevVariableEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclDevVariableEditor.Location = New System.Drawing.Point(760, 1314)
        Me.UclDevVariableEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclDevVariableEditor.Name = "UclDevVariableEditor"
        Me.UclDevVariableEditor.Size = New System.Drawing.Size(533, 615)
        Me.UclDevVariableEditor.TabIndex = 12
        '
        'UclDevSocketEditor
        '
        Me.UclDevSocketEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclDevSocketEditor.Location = New System.Drawing.Point(760, 1365)
        Me.UclDevSocketEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclDevSocketEditor.Name = "UclDevSocketEditor"
        Me.UclDevSocketEditor.Size = New System.Drawing.Size(533, 615)
        Me.UclDevSocketEditor.TabIndex = 11
        '
        'UclDevReadFromFileEditor
        '
        Me.UclDevReadFromFileEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclDevReadFromFileEditor.Location = New System.Drawing.Point(869, 1365)
        Me.UclDevReadFromFileEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclDevReadFromFileEditor.Name = "UclDevReadFromFileEditor"
        Me.UclDevReadFromFileEditor.Size = New System.Drawing.Size(560, 615)
        Me.UclDevReadFromFileEditor.TabIndex = 10
        '
        'UclDevIntervalEditor
        '
        Me.UclDevIntervalEditor.BackColor = System.Drawing.SystemColors.Control
        Me.UclDevIntervalEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclDevIntervalEditor.Location = New System.Drawing.Point(851, 1365)
        Me.UclDevIntervalEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.UclDevIntervalEditor.Name = "UclDevIntervalEditor"
        Me.UclDevIntervalEditor.Size = New System.Drawing.Size(541, 615)
        Me.UclDevIntervalEditor.TabIndex = 9
        '
        'UclDevCOMPortEditor
        '
        Me.UclDevCOMPortEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclDevCOMPortEditor.Location = New System.Drawing.Point(851, 1343)
        Me.UclDevCOMPortEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclDevCOMPortEditor.Name = "UclDevCOMPortEditor"
        Me.UclDevCOMPortEditor.Size = New System.Drawing.Size(533, 615)
        Me.UclDevCOMPortEditor.TabIndex = 8
        '
        'UclDatabaseEditor
        '
        Me.UclDatabaseEditor.BackColor = System.Drawing.SystemColors.Control
        Me.UclDatabaseEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclDatabaseEditor.Location = New System.Drawing.Point(1264, 1451)
        Me.UclDatabaseEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclDatabaseEditor.Name = "UclDatabaseEditor"
        Me.UclDatabaseEditor.Size = New System.Drawing.Size(835, 730)
        Me.UclDatabaseEditor.TabIndex = 6
        '
        'UclCpyRenReorderLCharts
        '
        Me.UclCpyRenReorderLCharts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclCpyRenReorderLCharts.Location = New System.Drawing.Point(463, 1418)
        Me.UclCpyRenReorderLCharts.Margin = New System.Windows.Forms.Padding(4)
        Me.UclCpyRenReorderLCharts.Name = "UclCpyRenReorderLCharts"
        Me.UclCpyRenReorderLCharts.Size = New System.Drawing.Size(752, 412)
        Me.UclCpyRenReorderLCharts.TabIndex = 5
        '
        'UclCompanyEditor
        '
        Me.UclCompanyEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclCompanyEditor.Location = New System.Drawing.Point(1223, 1418)
        Me.UclCompanyEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclCompanyEditor.Name = "UclCompanyEditor"
        Me.UclCompanyEditor.Size = New System.Drawing.Size(800, 738)
        Me.UclCompanyEditor.TabIndex = 4
        '
        'UclBCPrinterEditor
        '
        Me.UclBCPrinterEditor.BackColor = System.Drawing.SystemColors.Control
        Me.UclBCPrinterEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclBCPrinterEditor.Location = New System.Drawing.Point(1341, 1259)
        Me.UclBCPrinterEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclBCPrinterEditor.Name = "UclBCPrinterEditor"
        Me.UclBCPrinterEditor.Size = New System.Drawing.Size(800, 500)
        Me.UclBCPrinterEditor.TabIndex = 3
        '
        'UclNetworkPrinterEditor
        '
        Me.UclNetworkPrinterEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclNetworkPrinterEditor.Location = New System.Drawing.Point(1341, 1259)
        Me.UclNetworkPrinterEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclNetworkPrinterEditor.Name = "UclNetworkPrinterEditor"
        Me.UclNetworkPrinterEditor.Size = New System.Drawing.Size(800, 500)
        Me.UclNetworkPrinterEditor.TabIndex = 3
        '
        'UclNetworkClientEditor
        '
        Me.UclNetworkClientEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclNetworkClientEditor.Location = New System.Drawing.Point(675, 1003)
        Me.UclNetworkClientEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclNetworkClientEditor.Name = "UclNetworkClientEditor"
        Me.UclNetworkClientEditor.Size = New System.Drawing.Size(545, 406)
        Me.UclNetworkClientEditor.TabIndex = 15
        '
        'UclOPCServerEditor
        '
        Me.UclOPCServerEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclOPCServerEditor.Location = New System.Drawing.Point(315, 1113)
        Me.UclOPCServerEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclOPCServerEditor.Name = "UclOPCServerEditor"
        Me.UclOPCServerEditor.Size = New System.Drawing.Size(551, 295)
        Me.UclOPCServerEditor.TabIndex = 19
        '
        'UclPLCDeviceEditor
        '
        Me.UclPLCDeviceEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclPLCDeviceEditor.Location = New System.Drawing.Point(315, 1113)
        Me.UclPLCDeviceEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclPLCDeviceEditor.Name = "UclPLCDeviceEditor"
        Me.UclPLCDeviceEditor.Size = New System.Drawing.Size(551, 295)
        Me.UclPLCDeviceEditor.TabIndex = 39
        '
        'UclDebugLoggingSetupEditor
        '
        Me.UclDebugLoggingSetupEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UclDebugLoggingSetupEditor.Location = New System.Drawing.Point(1145, 1025)
        Me.UclDebugLoggingSetupEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.UclDebugLoggingSetupEditor.Name = "UclDebugLoggingSetupEditor"
        Me.UclDebugLoggingSetupEditor.Size = New System.Drawing.Size(547, 385)
        Me.UclDebugLoggingSetupEditor.TabIndex = 7
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1540, 846)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dbstrClickedNodeType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.editorPanel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dbstrClickedNodeParentTag)
        Me.Controls.Add(Me.dbstrClickedNodeParentType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.UclVariableEditor)
        Me.Controls.Add(Me.UclRackEditor)
        Me.Controls.Add(Me.dbstrClickedNodeTag)
        Me.Controls.Add(Me.dbstrTreeEditOrNewMode)
        Me.Controls.Add(Me.UclUsersEditor)
        Me.Controls.Add(Me.UclTraceDBEditor)
        Me.Controls.Add(Me.UclScreenDefaultsEditor)
        Me.Controls.Add(Me.UclOPCGroupVarEditor)
        Me.Controls.Add(Me.UclPLCGroupVarEditor)
        Me.Controls.Add(Me.UclOPCGroupEditor)
        Me.Controls.Add(Me.UclPLCGroupEditor)
        Me.Controls.Add(Me.UclNewLogicChart)
        Me.Controls.Add(Me.UclLevelsEditor)
        Me.Controls.Add(Me.UclImportVariable)
        Me.Controls.Add(Me.UclIOAssignment)
        Me.Controls.Add(Me.UclDevVariableEditor)
        Me.Controls.Add(Me.UclDevSocketEditor)
        Me.Controls.Add(Me.UclDevReadFromFileEditor)
        Me.Controls.Add(Me.UclDevIntervalEditor)
        Me.Controls.Add(Me.UclDevCOMPortEditor)
        Me.Controls.Add(Me.UclDatabaseEditor)
        Me.Controls.Add(Me.UclCpyRenReorderLCharts)
        Me.Controls.Add(Me.UclCompanyEditor)
        Me.Controls.Add(Me.UclBCPrinterEditor)
        Me.Controls.Add(Me.UclNetworkPrinterEditor)
        Me.Controls.Add(Me.PictureBox)
        Me.Controls.Add(Me.treeView)
        Me.Controls.Add(Me.UclNetworkClientEditor)
        Me.Controls.Add(Me.UclOPCServerEditor)
        Me.Controls.Add(Me.UclPLCDeviceEditor)
        Me.Controls.Add(Me.UclDebugLoggingSetupEditor)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.Text = "Plant-Watch Configurator"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ContextMenuStrip.ResumeLayout(False)
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
