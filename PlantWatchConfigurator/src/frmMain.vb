' Builds and refreshes the main configurator window's tree, which shows the configuration held in
' shared arrays and counters: devices with their logic charts, variables, database browser
' entries, OPC and PLC servers with their groups and variables, IO racks, traceability, network
' clients, printers, the user interface, users and roles, logging and utilities. On load the form
' calls LoadAllConfig to fill that shared state, then RefreshTreeData rebuilds every branch from
' it. Each node's Tag keeps a 1-based array index, or a prefixed index such as "Chart_____3", so a
' selected node can be traced back to its array entry. Several builders find nodes added just
' before them by Name through treeView.Nodes(key), so the order of the setup calls matters.
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before Load, because every method below uses the
    ''' designer-created treeView, treeImages and debug labels.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The steps run in a fixed order: configuration is loaded before RefreshTreeData reads the
    ''' shared arrays, and edit windows are closed before the logic chart editor is opened, so that
    ''' editor is the only panel shown at startup.
    ''' </summary>
    Private Sub frmMain_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load

        'Import visual styles for the Tree.
        Application.EnableVisualStyles()

        'Load all the configuration information from the XML file.
        LoadAllConfig()

        'Refresh All Tree Data
        RefreshTreeData()

        'Set the default configurator starting frame.
        Me.Text = "DALVOTO - PlantWatch Configurator (" + Application.ProductVersion.ToString + ")"

        'Close all edit windows.
        CloseAllUserControls()

        'Set the current logic screen page.
        intCurrentLogicIndex = 0

        ' Station, line and entity selections start at index 1, the first slot of their 1-based
        ' arrays, while the logic index starts at 0 to match the openLogicChartEditor(0) call
        ' below.
        intCurrentStationIndex = 1
        intCurrentLineIndex = 1
        intCurrentEntityIndex = 1

        ' These are the starting colour and font remembered for the graphical editor; later edits
        ' can overwrite them as the last choice made.
        strGUILastFGColor = "Black"
        strGUILastBGColor = "Gray"
        strGUILastFont = "Medium"

        'Setup the logic editor.
        openLogicChartEditor(0)

    End Sub
    ''' <summary>
    ''' Shows the labels that display the clicked node's type, tag, parent type, parent tag and
    ''' edit/new mode; nothing in this class hides them again, so once called they stay visible for
    ''' the session.
    ''' </summary>
    Public Sub EnableTreeVariablesDebug()
        dbstrClickedNodeType.Visible = True
        dbstrClickedNodeTag.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        dbstrClickedNodeParentType.Visible = True
        dbstrClickedNodeParentTag.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        dbstrTreeEditOrNewMode.Visible = True
        Label2.Visible = True
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree from the shared configuration arrays. When sorting is off, the order
    ''' of the setup calls below is the order of the root nodes the user sees.
    ''' </summary>
    Public Sub RefreshTreeData()
        ' Hiding the tree while Nodes.Clear runs and showing it again right after stops the
        ' control from repainting in the middle of the clear, and leaves an empty tree ready for
        ' the builders.
        treeView.Visible = False
        treeView.Nodes.Clear()
        treeView.Visible = True
        ' The ImageList must be attached before nodes are built, because every node names its icon
        ' by ImageKey, and those keys resolve only against treeImages.
        treeView.ImageList = treeImages

        ' SetupDeviceTree also builds the logic chart nodes, and SetupOPCTree and SetupPLCTree
        ' also build their group nodes, so these calls cover more branches than their names show.
        Call SetupDeviceTree()
        Call SetupVarTree()
        Call SetupDBBrowseDBTree()
        Call SetupOPCTree()
        Call SetupPLCTree()
        Call SetupIOTree()
        Call SetupTraceabilityTree()
        Call SetupNetworkClients()
        Call SetupPrinterTree()
        Call SetupGUITree()
        Call SetupUsersandRolesTree()
        Call SetupLoggingSetup()
        Call SetupUtilitiesTree()

    End Sub
    ''' <summary>
    ''' Adds the "Devices" root with one child per configured device, for indexes 1 to
    ''' intCurrentNumberOfDevices, then hangs each logic chart under its device.
    ''' </summary>
    Private Sub SetupDeviceTree()

        Dim i As Integer
        Dim objNewNode As TreeNode
        Dim objParentNode As TreeNode

        'Create the parent node.
        objParentNode = New TreeNode
        ' The root's Tag is "Unused" and not a number, so code that reads numeric tags can tell
        ' the root apart from a real device.
        objParentNode.Tag = "Unused"
        objParentNode.Text = "Devices"
        objParentNode.Name = "Devices"
        objParentNode.ImageKey = "Device_1_Icon.png"
        objParentNode.SelectedImageKey = "Device_1_Icon.png"

        'Create device nodes.
        For i = 1 To intCurrentNumberOfDevices
            objNewNode = New TreeNode

            'Set the device name as the node text.
            objNewNode.Text = strDeviceName(i)
            ' Text and Name both hold the device name, because SetupChartTree matches charts to
            ' devices by comparing node Text with the chart's device name. Only the five type
            ' strings checked below get an icon; any other type leaves ImageKey unset.
            objNewNode.Name = strDeviceName(i)

            'Set the node image.
            If strDeviceType(i) = "Interval" Then
                objNewNode.ImageKey = "Interval_Icon.PNG"
                objNewNode.SelectedImageKey = "Interval_Icon.PNG"
            End If
            If strDeviceType(i) = "Socket" Then
                objNewNode.ImageKey = "Socket_Icon.png"
                objNewNode.SelectedImageKey = "Socket_Icon.png"
            End If

            If strDeviceType(i) = "Variable" Then
                objNewNode.ImageKey = "Variable_Icon.png"
                objNewNode.SelectedImageKey = "Variable_Icon.png"
            End If
            If strDeviceType(i) = "COMPort" Then
                objNewNode.ImageKey = "Serial_Port_Icon.png"
                objNewNode.SelectedImageKey = "Serial_Port_Icon.png"
            End If
            If strDeviceType(i) = "ReadFromFile" Then
                objNewNode.ImageKey = "Read_From_File_icon.png"
                objNewNode.SelectedImageKey = "Read_From_File_icon.png"
            End If
            ' The Tag is the trimmed index: Str(3) gives " 3" with a leading sign space, and Trim
            ' turns it into "3", so IsNumeric and integer conversion in SetupChartTree work on it.
            objParentNode.Nodes.Add(objNewNode)

            'Associate the device number with the node.
            objNewNode.Tag = Trim(Str(i))
        Next i

        'Add the device parent node to the tree.
        treeView.Nodes.Add(objParentNode)

        'Set the tree sorting.
        treeView.Sorted = False

        ' This must run after the "Devices" root is added to treeView, because SetupChartTree
        ' finds it by key through treeView.Nodes("Devices").
        Call SetupChartTree()
    End Sub
    ''' <summary>
    ''' Adds a fixed "Utilities" root with three action nodes. Every node here is tagged "Unused",
    ''' so only its Name ("CheckApp", "EraseAllDBData", "ClearConfig") tells the actions apart.
    ''' </summary>
    Private Sub SetupUtilitiesTree()
        Dim objParentNode As TreeNode
        Dim objNewNode As TreeNode

        'Create the parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "Utilities"
        objParentNode.Text = "Utilities"
        objParentNode.ImageKey = "Utilities_Icon.png"
        objParentNode.SelectedImageKey = "Utilities_Icon.png"
        objParentNode.Tag = "Unused"
        treeView.Nodes.Add(objParentNode)

        'Create child nodes.
        'Check Application for Valid Configuration
        objNewNode = New TreeNode
        objNewNode.Name = "CheckApp"
        objNewNode.Text = "Check Application for Valid Configuration"
        objNewNode.ImageKey = "Utilities_Icon.png"
        objNewNode.SelectedImageKey = "Utilities_Icon.png"
        objNewNode.Tag = "Unused"
        objParentNode.Nodes.Add(objNewNode)

        'Erase all config data.
        objNewNode = New TreeNode
        objNewNode.Name = "EraseAllDBData"
        objNewNode.Text = "Erase all Database Information"
        objNewNode.ImageKey = "Utilities_Icon.png"
        objNewNode.SelectedImageKey = "Utilities_Icon.png"
        objNewNode.Tag = "Unused"
        objParentNode.Nodes.Add(objNewNode)

        'Create blank application.
        objNewNode = New TreeNode
        objNewNode.Name = "ClearConfig"
        objNewNode.Text = "Create Blank Application"
        objNewNode.ImageKey = "Utilities_Icon.png"
        objNewNode.SelectedImageKey = "Utilities_Icon.png"
        objNewNode.Tag = "Unused"
        objParentNode.Nodes.Add(objNewNode)

    End Sub
    ''' <summary>
    ''' For each logic chart, walks the device nodes in order and adds the chart under the first
    ''' device whose Text equals strLogicAssociatedDeviceName(i). A chart that names no existing
    ''' device gets no node.
    ''' </summary>
    Private Sub SetupChartTree()
        Dim objParentNode As TreeNode
        Dim objNewNode As TreeNode
        Dim i As Integer
        Dim k As Integer
        Dim intDeviceNodeCount As Integer
        Dim intDevNumber As Integer

        'Find logic chart associated device parent and set parernt node to the first Device child.
        For i = 1 To intCurrentNumberOfLogics

            'Set the first device node found as the objParentNode.
            objParentNode = treeView.Nodes("Devices").FirstNode
            ' GetNodeCount(True) counts all descendants, including charts already added, so it is
            ' an upper bound and at least the number of devices. The walk ends at the matching
            ' device through Exit For, or after the last sibling, where objParentNode becomes
            ' Nothing and later passes do nothing.
            intDeviceNodeCount = treeView.Nodes("Devices").GetNodeCount(True)

            'Search for the correct device node to add the chart beneath it. 
            For k = 1 To intDeviceNodeCount
                ' With no devices, FirstNode is Nothing, this branch is skipped on every pass, and
                ' the chart is left out.
                If Not objParentNode Is Nothing Then
                    ' Matching is exact and case-sensitive on the device name. For example, a
                    ' chart whose associated device is "Press1" lands under the device node whose
                    ' Text is "Press1".
                    If objParentNode.Text = strLogicAssociatedDeviceName(i) Then
                        'Get the device index.
                        If (IsNumeric(objParentNode.Tag)) Then
                            ' The Tag is a string such as "4" set in SetupDeviceTree; assigning it
                            ' to an Integer converts it to 4, and that value indexes strDeviceName
                            ' for the chart node's Name.
                            intDevNumber = objParentNode.Tag
                        Else
                            MsgBox("Error-Tree has bad device index")
                        End If

                        'Create new device childnode.
                        objNewNode = New TreeNode

                        'Set the device name as the node text.
                        objNewNode.Text = strLogicName(i)
                        ' The chart node's Name is its parent device's name, not the chart name,
                        ' while Text shows the chart name. Its Tag, such as "Chart_____2" for
                        ' chart 2, carries the logic index after five underscores and differs from
                        ' the bare-number tags of device nodes.
                        objNewNode.Name = strDeviceName(intDevNumber)

                        'Set the node image.
                        objNewNode.ImageKey = "Logic_Chart_Icon.png"
                        objNewNode.SelectedImageKey = "Logic_Chart_Icon.png"

                        'Set the node tag.
                        objNewNode.Tag = "Chart" + "_____" + Trim(Str(i))

                        ' Exit For stops the device walk after the first match, so a chart is
                        ' added once even when two devices share the same name.
                        objParentNode.Nodes.Add(objNewNode)
                        Exit For
                    End If
                    'Go to the next device.
                    objParentNode = objParentNode.NextNode
                Else
                    'Do nothing.
                    'No devices in the list.
                End If
            Next k
        Next i

    End Sub
    ''' <summary>
    ''' Adds the "Variables" root and one node per variable, over user variables and then system
    ''' variables in the shared arrays. Array members are shown only when TreeDisplayArrayMembers is
    ''' True.
    ''' </summary>
    Public Sub SetupVarTree()
        Dim i As Integer
        Dim objParentNode As TreeNode
        Dim objNewNode As TreeNode
        Dim strChild As String

        objParentNode = New TreeNode
        objParentNode.Text = "Variables"
        objParentNode.Name = "Variables"
        objParentNode.ImageKey = "Variable_icon.png"
        objParentNode.SelectedImageKey = "Variable_icon.png"
        objParentNode.Tag = "Unused"
        treeView.Nodes.Add(objParentNode)

        ' TreeView.Sorted applies to the whole control, so turning it on here sorts every level of
        ' the tree alphabetically by Text, including the root nodes and the device and chart nodes
        ' already added, and places later nodes in sorted position.
        If TreeSortVariables = True Then
            treeView.Sorted = True
        Else
            treeView.Sorted = False
        End If

        ' The range covers user and system variables together. For example, 10 user variables and
        ' 4 system variables give indexes 1 to 14, and each node's Tag keeps its own index.
        For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars

            ' The two branches below differ only for variables of type "ArrayMember": the first
            ' adds them with the array icon, and the second, taken when TreeDisplayArrayMembers is
            ' False, skips them.
            If TreeDisplayArrayMembers = True Then

                'Add regular (not array member) variables.
                If strVarType(i) <> "ArrayMember" Then
                    ' The icon is chosen in a fixed order: system, then OPC, then PLC, then array,
                    ' else plain. A variable that passes more than one check gets the first
                    ' matching icon. Every variable node has the Name "Variable", so handlers tell
                    ' them apart by Tag or Text.
                    objNewNode = New TreeNode
                    objNewNode.Text = strVarName(i)
                    objNewNode.Name = "Variable"

                    'Check for system variable and set the correct icon.
                    If IsSystemVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "System_Variable_icon.png"
                        objNewNode.SelectedImageKey = "System_Variable_icon.png"

                    ElseIf IsOPCVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "OPC_Variable_icon.png"
                        objNewNode.SelectedImageKey = "OPC_Variable_icon.png"

                    ElseIf IsPLCVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "PLC_Variable_icon1.png"
                        objNewNode.SelectedImageKey = "PLC_Variable_icon1.png"

                    ElseIf IsArrayVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "Array_Variable_icon.png"
                        objNewNode.SelectedImageKey = "Array_Variable_icon.png"
                    Else
                        objNewNode.ImageKey = "Variable_icon.png"
                        objNewNode.SelectedImageKey = "Variable_icon.png"
                    End If

                    'Add the correct node index as a tag.
                    objNewNode.Tag = Str(i)
                    ' The Tag is Str(i) without Trim, so it keeps a leading space (" 7" for index
                    ' 7). Code reading it must trim it or convert it numerically.
                    objParentNode.Nodes.Add(objNewNode)
                Else

                    ' Array members skip the type checks and always get the array icon.
                    objNewNode = New TreeNode
                    objNewNode.Text = strVarName(i)
                    objNewNode.Name = "Variable"
                    objNewNode.ImageKey = "Array_Variable_icon.png"
                    objNewNode.SelectedImageKey = "Array_Variable_icon.png"
                    objNewNode.Tag = Str(i)
                    objParentNode.Nodes.Add(objNewNode)
                End If
            End If

            ' With array members hidden, only entries whose type is not "ArrayMember" make it into
            ' the tree, but each keeps its real index in Tag, so shown tags can skip numbers.
            If TreeDisplayArrayMembers = False Then

                'Add regular (not array member) variables.
                If strVarType(i) <> "ArrayMember" Then
                    objNewNode = New TreeNode
                    objNewNode.Text = strVarName(i)
                    objNewNode.Name = "Variable"

                    'Check for system variable and set the correct icon.
                    If IsSystemVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "System_Variable_icon.png"
                        objNewNode.SelectedImageKey = "System_Variable_icon.png"

                    ElseIf IsOPCVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "OPC_Variable_icon.png"
                        objNewNode.SelectedImageKey = "OPC_Variable_icon.png"

                    ElseIf IsPLCVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "PLC_Variable_icon1.png"
                        objNewNode.SelectedImageKey = "PLC_Variable_icon1.png"

                    ElseIf IsArrayVariable(strVarName(i)) = True Then
                        objNewNode.ImageKey = "Array_Variable_icon.png"
                        objNewNode.SelectedImageKey = "Array_Variable_icon.png"
                    Else
                        objNewNode.ImageKey = "Variable_icon.png"
                        objNewNode.SelectedImageKey = "Variable_icon.png"
                    End If

                    'Add the correct node index as a tag.
                    objNewNode.Tag = Str(i)
                    objParentNode.Nodes.Add(objNewNode)
                Else

                End If
            End If

        Next i

    End Sub
    ''' <summary>
    ''' Adds the OPC root, labelled enabled or disabled, lists each configured server under it, then
    ''' builds the group and variable levels.
    ''' </summary>
    Private Sub SetupOPCTree()
        Dim objParentNode As TreeNode
        Dim objChild As TreeNode
        Dim i As Integer

        'Add the parent node to the tree view.
        objParentNode = New TreeNode

        ' The check below reduces strOPCEnabled to exactly one of "yes" or "no", compared without
        ' regard to case, so exactly one of the two branches that follow adds the root.
        strOPCEnabled = "Yes"

        'If strOPCEnabled can not be determined from the file set it to no.
        If LCase(strOPCEnabled) <> "yes" And LCase(strOPCEnabled) <> "no" Then
            strOPCEnabled = "No"
        End If

        ' Both branches give the root the Name "OPCServers"; SetupOPCGroupTree finds it by that
        ' key, so the Name must stay the same even though the Text changes.
        If LCase(strOPCEnabled) = "yes" Then
            objParentNode.Name = "OPCServers"
            objParentNode.Text = "OPC Server"
            objParentNode.ImageKey = "OPC_Servers_icon.ico"
            objParentNode.SelectedImageKey = "OPC_Servers_icon.ico"
            objParentNode.Tag = "Unused"
            treeView.Nodes.Add(objParentNode)
        End If

        If LCase(strOPCEnabled) = "no" Then
            objParentNode.Name = "OPCServers"
            objParentNode.Text = "OPC Servers - Disabled"
            objParentNode.ImageKey = "OPC_Servers_icon.ico"
            objParentNode.SelectedImageKey = "OPC_Servers_icon.ico"
            objParentNode.Tag = "Unused"
            treeView.Nodes.Add(objParentNode)
        End If

        ' OPC servers are listed for indexes 1 to intCurrentNumberOf_OPC_Servers whether OPC is
        ' enabled or not.
        For i = 1 To intCurrentNumberOf_OPC_Servers
            objChild = New TreeNode
            objChild.Name = "OPCServer"
            objChild.Text = strOPC_Server(i)
            objChild.ImageKey = "OPC_server_icon.jpg"
            objChild.SelectedImageKey = "OPC_server_icon.jpg"
            ' Unlike most child nodes, an OPC server's Tag is the server name and not an index.
            objChild.Tag = strOPC_Server(i)
            objParentNode.Nodes.Add(objChild)
        Next i

        ' Groups are placed by matching server node Text, so this must run after the server
        ' children above are added.
        Call SetupOPCGroupTree()
    End Sub
    ''' <summary>
    ''' For each OPC group, finds the server node whose Text equals the group's server name, adds
    ''' the group under it, then adds every OPC variable whose group name equals the group's name.
    ''' </summary>
    Private Sub SetupOPCGroupTree()
        Dim objParentNode As TreeNode
        Dim objGroupNode As TreeNode
        Dim objVarNode As TreeNode
        Dim i As Integer
        Dim k As Integer
        Dim intOPCServerChildCount As Integer
        Dim intCurrentParentNode As Integer

        For i = 1 To intCurrentNumberOf_OPC_Groups

            'Find OPC group associated server parent and set parernt node to the first Server child.
            objParentNode = treeView.Nodes("OPCServers").FirstNode
            ' This is an upper bound on the walk; the Nothing check below ends it after the last
            ' server, so a group whose server is not in the tree is left out.
            intOPCServerChildCount = treeView.Nodes("OPCServers").GetNodeCount(True)

            'Search for the correct server node to add the group beneath it. 
            For k = 1 To intOPCServerChildCount
                'No more servers to search.
                If objParentNode Is Nothing Then Exit For
                ' The first server whose name matches exactly gets the group. The group's Tag is
                ' its trimmed group index, for example "2".
                If objParentNode.Text = strOPC_Group_Server(i) Then

                    'Set the index the for the targeted parent node in the tree.
                    intCurrentParentNode = i

                    'Create new group node.
                    objGroupNode = New TreeNode
                    objGroupNode.Name = "OPCGroup"
                    objGroupNode.Text = strOPC_Group_Name(i)
                    objGroupNode.ImageKey = "OPC_server_icon.jpg"
                    objGroupNode.SelectedImageKey = "OPC_server_icon.jpg"
                    objGroupNode.Tag = Trim(Str(i))
                    objParentNode.Nodes.Add(objGroupNode)

                    'Add the variables associated with this group.
                    Dim z As Integer
                    For z = 1 To intCurrentNumberOfVars
                        ' Only indexes 1 to intCurrentNumberOfVars are scanned, so system
                        ' variables never appear under a group. Variables are matched by group
                        ' name alone, so two groups with the same name under different servers
                        ' each list the same variables.
                        If strVarType(z) = "OPC" And strVarOPCGroupName(z) = objGroupNode.Text Then
                            objVarNode = New TreeNode
                            objVarNode.Name = "OPCVar"
                            objVarNode.Text = strVarName(z)
                            objVarNode.ImageKey = "OPC_Variable_Icon.png"
                            objVarNode.SelectedImageKey = "OPC_Variable_Icon.png"
                            objVarNode.Tag = Trim(Str(z))
                            objGroupNode.Nodes.Add(objVarNode)

                        End If
                    Next z
                    ' Exit For stops the server walk once the group is placed, so each group
                    ' appears at most once.
                    Exit For
                End If
                'Go to the next server.
                objParentNode = objParentNode.NextNode
            Next k

        Next i

    End Sub
    ''' <summary>
    ''' Adds the "IO" root and one node per configured IO rack.
    ''' </summary>
    Private Sub SetupIOTree()
        Dim i As Integer
        Dim objParentNode As TreeNode
        Dim objNewNode As TreeNode

        'Create parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "IO"
        objParentNode.Text = "IO"
        objParentNode.ImageKey = "IO_icon.jpg"
        objParentNode.SelectedImageKey = "IO_icon.jpg"
        objParentNode.Tag = "Unsued"
        treeView.Nodes.Add(objParentNode)

        'Create IO rack nodes.
        For i = 1 To intCurrentNumberOfRacks
            objNewNode = New TreeNode
            objNewNode.Name = "IO"
            ' The text joins "Rack" with the trimmed rack number, so a rack number of " 2" shows
            ' as "Rack2".
            objNewNode.Text = "Rack" + Trim(strIORackNumber(i))
            objNewNode.ImageKey = "IO_icon.jpg"
            objNewNode.SelectedImageKey = "IO_icon.jpg"
            ' The Tag is "Rack", six underscores, then Str(i) with its leading space, for example
            ' "Rack______ 1" for the first rack. It keeps the array index, not the rack number
            ' shown in Text.
            objNewNode.Tag = "Rack" + "______" + Str(i)
            objParentNode.Nodes.Add(objNewNode)
        Next i

    End Sub
    ''' <summary>
    ''' Adds the "PLCs" root and one node per PLC device, then builds the PLC group and variable
    ''' levels beneath them.
    ''' </summary>
    Private Sub SetupPLCTree()
        Dim objParentNode As TreeNode
        Dim objNewNode As TreeNode
        Dim i As Integer

        'Create parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "PLCs"
        objParentNode.Text = "PLC"
        objParentNode.ImageKey = "PLCvsdx.jpg"
        objParentNode.SelectedImageKey = "PLCvsdx.jpg"
        objParentNode.Tag = "Unsued"
        treeView.Nodes.Add(objParentNode)

        'Create PLC device nodes.
        For i = 1 To intCurrentNumberOf_PLC_Devices
            objNewNode = New TreeNode
            objNewNode.Name = "PLC"
            objNewNode.Text = strPLC_Device(i)
            objNewNode.ImageKey = "PLCvsdx.jpg"
            objNewNode.SelectedImageKey = "PLCvsdx.jpg"
            ' The Tag is "PLC", six underscores and Str(i) with its leading space, for example
            ' "PLC______ 3" for the third device.
            objNewNode.Tag = "PLC" + "______" + Str(i)
            objParentNode.Nodes.Add(objNewNode)
        Next i

        ' This must follow the device loop, because groups are placed by matching the device
        ' nodes' Text under the "PLCs" key.
        Call SetupPLCGroupTree()
    End Sub
    ''' <summary>
    ''' Works the same way as the OPC group pass: each group goes under the first PLC device whose
    ''' Text equals strPLC_Group_Device_Name(i), and collects its variables.
    ''' </summary>
    Private Sub SetupPLCGroupTree()
        Dim objParentNode As TreeNode
        Dim objGroupNode As TreeNode
        Dim objVarNode As TreeNode
        Dim i As Integer
        Dim k As Integer
        Dim intParentNodeCount As Integer
        Dim intCurrentParentNode As Integer

        For i = 1 To intCurrentNumberOf_PLC_Groups

            'Find PLC group associated device parent and set parernt node to the first Device child.
            objParentNode = treeView.Nodes("PLCs").FirstNode
            intParentNodeCount = treeView.Nodes("PLCs").GetNodeCount(True)

            'Search for the correct PLC device node to add the child group node beneath it. 
            For k = 1 To intParentNodeCount
                'No more PLC devices to search.
                If objParentNode Is Nothing Then Exit For
                ' The match is exact. A group whose device name matches no node is skipped once
                ' objParentNode becomes Nothing.
                If objParentNode.Text = strPLC_Group_Device_Name(i) Then

                    'Set the index the for the targeted parent node in the tree.
                    intCurrentParentNode = i

                    'Create new group node.
                    objGroupNode = New TreeNode
                    objGroupNode.Name = "PLCGroup"
                    objGroupNode.Text = strPLC_Group_Name(i)
                    objGroupNode.ImageKey = "PLCvsdx.jpg"
                    objGroupNode.SelectedImageKey = "PLCvsdx.jpg"
                    objGroupNode.Tag = Trim(Str(i))
                    objParentNode.Nodes.Add(objGroupNode)

                    'Add the variables associated with this group.
                    Dim z As Integer
                    For z = 1 To intCurrentNumberOfVars
                        ' Only user variables of type "PLC Tag" whose PLC group name equals this
                        ' group's Text are added. Each variable node's Tag is its trimmed variable
                        ' index.
                        If strVarType(z) = "PLC Tag" And strVarPLCGroupName(z) = objGroupNode.Text Then
                            objVarNode = New TreeNode
                            objVarNode.Name = "PLCVar"
                            objVarNode.Text = strVarName(z)
                            objVarNode.ImageKey = "PLC_Variable_Icon1.png"
                            objVarNode.SelectedImageKey = "PLC_Variable_Icon1.png"
                            objVarNode.Tag = Trim(Str(z))
                            objGroupNode.Nodes.Add(objVarNode)

                        End If
                    Next z
                    Exit For
                End If
                'Go to the next device parent.
                objParentNode = objParentNode.NextNode
            Next k

        Next i

    End Sub
    ''' <summary>
    ''' Adds the Traceability root, labelled as disabled unless strTraceabilityEnabled is "yes" in
    ''' any case, and adds its four header children only when it is enabled.
    ''' </summary>
    Private Sub SetupTraceabilityTree()
        Dim objParentNode As TreeNode
        Dim objChildNode As TreeNode

        objParentNode = New TreeNode
        ' The same node object is set up by only one of the two branches, because their conditions
        ' are exact opposites.
        If LCase(strTraceabilityEnabled) = "yes" Then

            objParentNode.Name = "Traceability"
            'Find node text title.
            objParentNode.Text = "Traceability"
            objParentNode.ImageKey = "Traceability_1_icon.png"
            objParentNode.SelectedImageKey = "Traceability_1_icon.png"
            objParentNode.Tag = "Unused"
            'Add then node.
            treeView.Nodes.Add(objParentNode)
        End If

        'If traceabilty is disabled then disple it in the tree.
        If LCase(strTraceabilityEnabled) <> "yes" Then
            objParentNode.Name = "Traceability"
            objParentNode.Text = "Traceability - Disabled"
            objParentNode.ImageKey = "Traceability_1_icon.png"
            objParentNode.SelectedImageKey = "Traceability_1_icon.png"
            objParentNode.Tag = "Unused"
            treeView.Nodes.Add(objParentNode)
            ' Any value other than "yes", including empty, "No" or an unknown word, is rewritten
            ' to "no", so the shared flag holds a normalised value after a refresh.
            strTraceabilityEnabled = "no"
        End If

        ' The four headers, Database, Part Numbers, Routes and Company, are fixed nodes tagged
        ' "Unused" and told apart by Name; they carry no configured items here.
        If LCase(strTraceabilityEnabled) = "yes" Then
            'Add traceability databases node child.
            objChildNode = New TreeNode
            objChildNode.Name = "Database"
            'Find node text title.
            objChildNode.Text = "Database"
            objChildNode.ImageKey = "Database_icon.ico"
            objChildNode.SelectedImageKey = "Database_icon.ico"
            objChildNode.Tag = "Unused"
            objParentNode.Nodes.Add(objChildNode)

            'Add traceability part numbers child node.
            objChildNode = New TreeNode
            objChildNode.Name = "Part Numbers"
            objChildNode.Text = "Part Numbers"
            objChildNode.ImageKey = "Part_Number_Icon.png"
            objChildNode.SelectedImageKey = "Part_Number_Icon.png"
            objChildNode.Tag = "Unused"
            objParentNode.Nodes.Add(objChildNode)

            'Add traceability data part number compatibility tree header node.
            objChildNode = New TreeNode
            objChildNode.Name = "Routes"
            objChildNode.Text = "Routes"
            objChildNode.ImageKey = "Route_Icon.png"
            objChildNode.SelectedImageKey = "Route_Icon.png"
            objChildNode.Tag = "Unused"

            objParentNode.Nodes.Add(objChildNode)


            'Add traceability data company tree header node.
            objChildNode = New TreeNode
            objChildNode.Name = "Company"
            objChildNode.Text = "Company"
            objChildNode.ImageKey = "Company_Icon.png"
            objChildNode.SelectedImageKey = "Company_Icon.png"
            objChildNode.Tag = "Unused"
            objParentNode.Nodes.Add(objChildNode)


        End If

    End Sub

    ''' <summary>
    ''' Adds the "Database Browser" root and one node per browser database, each tagged with its
    ''' trimmed index, for example "1".
    ''' </summary>
    Private Sub SetupDBBrowseDBTree()
        Dim objParentDBNode As TreeNode
        Dim objDBNode As TreeNode
        Dim i As Integer

        'Create parent node.
        objParentDBNode = New TreeNode
        ' The root and its database children share the Name "DBB_DB", so the Name alone does not
        ' tell them apart; the root's Tag is "Unused" while each child's Tag is numeric.
        objParentDBNode.Name = "DBB_DB"
        objParentDBNode.Text = "Database Browser"
        objParentDBNode.ImageKey = "Database_icon.ico"
        objParentDBNode.SelectedImageKey = "Database_icon.ico"
        objParentDBNode.Tag = "Unused"
        treeView.Nodes.Add(objParentDBNode)

        'Create dbb databases.
        For i = 1 To intCurrentNumberOfDBBDatabases
            objDBNode = New TreeNode
            objDBNode.Name = "DBB_DB"
            objDBNode.Text = strDBB_Database_Name(i)
            objDBNode.ImageKey = "Database_icon.ico"
            objDBNode.SelectedImageKey = "Database_icon.ico"
            objDBNode.Tag = Trim(Str(i))
            objParentDBNode.Nodes.Add(objDBNode)
        Next i

    End Sub
    ''' <summary>
    ''' Builds a "Printers" root with three fixed category nodes, barcode, local and network, each
    ''' followed by the printers configured for it, all tagged with trimmed 1-based indexes.
    ''' </summary>
    Private Sub SetupPrinterTree()
        '***************************************************************************
        '   Set tree parent node.
        '***************************************************************************
        Dim objParentNode As TreeNode
        Dim objChildNode As TreeNode

        'Create parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "Printers"
        objParentNode.Text = "Printers"
        objParentNode.ImageKey = "Printers_Icon.png"
        objParentNode.SelectedImageKey = "Printers_Icon.png"
        objParentNode.Tag = "Unused"
        treeView.Nodes.Add(objParentNode)

        '***************************************************************************
        '   Create barcode printer tree nodes if any are configured.
        '***************************************************************************
        objChildNode = New TreeNode
        objChildNode.Name = "BCPrinters"
        objChildNode.Text = "Barcode Printers"
        objChildNode.ImageKey = "Barcode_Icon.png"
        objChildNode.SelectedImageKey = "Barcode_Icon.png"
        objChildNode.Tag = "Unused"
        objParentNode.Nodes.Add(objChildNode)

        Dim incount As Integer
        Dim objPrinters As TreeNode
        Dim objTempNode As TreeNode
        ' At this point the only child of "Printers" is the "Barcode Printers" header added just
        ' above, so FirstNode is that header, and the barcode printers go under it.
        objPrinters = treeView.Nodes("Printers").FirstNode
        For incount = 1 To intCurrentNumberOfBCPrinters

            objTempNode = New TreeNode
            objTempNode.Name = "BCPrinters"
            objTempNode.Text = strBCPrinter_Name(incount)
            objTempNode.ImageKey = "Barcode_Icon.png"
            objTempNode.SelectedImageKey = "Barcode_Icon.png"
            objTempNode.Tag = Trim(Str(incount))
            ' With zero barcode printers the loop does not run and the header stays empty.
            objPrinters.Nodes.Add(objTempNode)
        Next

        '***************************************************************************
        '   Add local printer child node.
        '***************************************************************************
        objChildNode = New TreeNode
        objChildNode.Name = "LocalPrinters"
        objChildNode.Text = "Local Printers"
        objChildNode.ImageKey = "LocalPrinter_Icon.png"
        objChildNode.SelectedImageKey = "LocalPrinter_Icon.png"
        objChildNode.Tag = "Unused"
        objParentNode.Nodes.Add(objChildNode)

        '***************************************************************************
        '   Create local printer tree nodes if any are configured.
        '***************************************************************************
        objPrinters = treeView.Nodes("Printers").NextNode

        ' Local printers are added to objChildNode, which at this point is the "Local Printers"
        ' header just created.
        For incount = 1 To intCurrentNumberOfLocalPrinters
            objTempNode = New TreeNode
            objTempNode.Name = "LocalPrinters"
            objTempNode.Text = strLocalPrinter_Name(incount)
            objTempNode.ImageKey = "LocalPrinter_Icon.png"
            objTempNode.SelectedImageKey = "LocalPrinter_Icon.png"
            objTempNode.Tag = Trim(Str(incount))
            objChildNode.Nodes.Add(objTempNode)
        Next

        '***************************************************************************
        '   Add network printer child node.
        '***************************************************************************
        objChildNode = New TreeNode
        objChildNode.Name = "NetworkPrinters"
        objChildNode.Text = "Network Printers"
        objChildNode.ImageKey = "NetworkPrinter_Icon.png"
        objChildNode.SelectedImageKey = "NetworkPrinter_Icon.png"
        objChildNode.Tag = "Unused"
        objParentNode.Nodes.Add(objChildNode)

        '***************************************************************************
        '   Create network printer tree nodes if any are configured.
        '***************************************************************************
        objPrinters = treeView.Nodes("Printers").LastNode
        ' LastNode of "Printers" is the "Network Printers" header, because it was the last child
        ' added, so network printers go under it.
        For incount = 1 To intCurrentNumberOfNetworkPrinters
            objTempNode = New TreeNode
            objTempNode.Name = "NetworkPrinters"
            objTempNode.Text = strNetworkPrinter_Name(incount)
            objTempNode.ImageKey = "NetworkPrinter_Icon.png"
            objTempNode.SelectedImageKey = "NetworkPrinter_Icon.png"
            objTempNode.Tag = Trim(Str(incount))
            objPrinters.Nodes.Add(objTempNode)
        Next
    End Sub
    ''' <summary>
    ''' Builds "Users &amp; Roles" with a "Users" header listing each security user and a "User
    ''' Roles" header listing each used security level.
    ''' </summary>
    Private Sub SetupUsersandRolesTree()
        Dim objParentNode As TreeNode
        Dim objChildNode As TreeNode
        Dim objTempNode As TreeNode
        Dim i As Integer

        'Create parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "UserRole"
        objParentNode.Text = "Users & Roles"
        objParentNode.ImageKey = "Users_Icon.png"
        objParentNode.SelectedImageKey = "Users_Icon.png"
        objParentNode.Tag = "Unused"
        treeView.Nodes.Add(objParentNode)

        'Add  parent child nodes.
        'Add users child node.
        objChildNode = New TreeNode
        objChildNode.Name = "UserRole"
        objChildNode.Text = "Users"
        objChildNode.ImageKey = "Users_Icon.png"
        objChildNode.SelectedImageKey = "Users_Icon.png"
        objChildNode.Tag = "Users"
        objParentNode.Nodes.Add(objChildNode)

        'Add current users.
        objTempNode = treeView.Nodes("UserRole").FirstNode
        ' treeView.Nodes("UserRole").FirstNode is the "Users" header, the only child added so far.
        ' Each user's Tag is its trimmed index into Security_User_Name.
        For i = 1 To intCurrentNumberOf_SecurityUsers
            objChildNode = New TreeNode
            objChildNode.Name = "Users"
            objChildNode.Text = Security_User_Name(i)
            objChildNode.ImageKey = "User_Icon.png"
            objChildNode.SelectedImageKey = "User_Icon.png"
            objChildNode.Tag = Trim(Str(i))
            objTempNode.Nodes.Add(objChildNode)
        Next i

        'Add user roles child node.
        objChildNode = New TreeNode
        objChildNode.Name = "UserRole"
        objChildNode.Text = "User Roles"
        objChildNode.ImageKey = "User_Roles_Icon.png"
        objChildNode.SelectedImageKey = "User_Roles_Icon.png"
        objChildNode.Tag = "Levels"
        objParentNode.Nodes.Add(objChildNode)

        'Add current user levels.
        objTempNode = objParentNode.Nodes("UserRole").NextNode
        ' Both headers have the Name "UserRole", and the key lookup returns the first, "Users", so
        ' its NextNode is the "User Roles" header that receives the levels. Only levels 1 to
        ' intNumberOfUsedSecuritylevels are listed.
        For i = 1 To intNumberOfUsedSecuritylevels
            objChildNode = New TreeNode
            objChildNode.Name = "Levels"
            objChildNode.Text = Security_Level_Name(i)
            objChildNode.ImageKey = "User_Roles_Icon.png"
            objChildNode.SelectedImageKey = "User_Roles_Icon.png"
            objChildNode.Tag = Trim(Str(i))
            objTempNode.Nodes.Add(objChildNode)
        Next i

    End Sub
    ''' <summary>
    ''' Adds the "User Interface" root with two fixed children, Screen Defaults and Graphical
    ''' Editor, both tagged "Unused" and told apart by Name.
    ''' </summary>
    Private Sub SetupGUITree()
        Dim objParentNode As TreeNode
        Dim objChildNode As TreeNode

        'Create parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "UserScreen"
        objParentNode.Text = "User Interface"
        objParentNode.ImageKey = "UserScreen_Icon.png"
        objParentNode.SelectedImageKey = "UserScreen_Icon.png"
        objParentNode.Tag = "Unused"
        treeView.Nodes.Add(objParentNode)

        'Add screen defaults child node.
        objChildNode = New TreeNode
        objChildNode.Name = "ScreenDefaults"
        objChildNode.Text = "Screen Defaults"
        objChildNode.ImageKey = "Screen_Defaults_Icon.ico"
        objChildNode.SelectedImageKey = "Screen_Defaults_Icon.ico"
        objChildNode.Tag = "Unused"
        objParentNode.Nodes.Add(objChildNode)

        'Add screen editor child node.
        objChildNode = New TreeNode
        objChildNode.Name = "ScreenEditor"
        objChildNode.Text = "Graphical Editor"
        objChildNode.ImageKey = "GraphicalEditor_Icon.ico"
        objChildNode.SelectedImageKey = "GraphicalEditor_Icon.ico"
        objChildNode.Tag = "Unused"
        objParentNode.Nodes.Add(objChildNode)


    End Sub
    ''' <summary>
    ''' Adds a single "NetworkClients" root whose label shows whether network clients are enabled;
    ''' no children are built.
    ''' </summary>
    Private Sub SetupNetworkClients()
        Dim objParentNode As TreeNode
        Dim objChildNode As TreeNode

        'Create parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "NetworkClients"

        'If the network client node is not yet set to enable or disabled then disable it.
        If LCase(strNetworkClient_Enabled) <> "yes" And LCase(strNetworkClient_Enabled) <> "no" Then
            ' A flag that is neither "yes" nor "no" in any case, such as an empty string, is
            ' stored as "No", so the flag holds a known value after the tree is built.
            strNetworkClient_Enabled = "No"
        End If

        ' "yes" is compared without regard to case, so "YES" or "Yes" shows the root as enabled.
        If LCase(strNetworkClient_Enabled) = "yes" Then
            objParentNode.Text = "Network Clients"
        Else
            objParentNode.Text = "Network Clients - Disabled"
        End If

        objParentNode.ImageKey = "Networking_icon_1.png"
        objParentNode.SelectedImageKey = "Networking_icon_1.png"
        objParentNode.Tag = "Unused"
        treeView.Nodes.Add(objParentNode)


    End Sub
    ''' <summary>
    ''' Adds only the "Logging Setup" root. It has no children, so any editing must start from the
    ''' root node itself.
    ''' </summary>
    Private Sub SetupLoggingSetup()
        Dim objParentNode As TreeNode
        Dim objChildNode As TreeNode

        'Create parent node.
        objParentNode = New TreeNode
        objParentNode.Name = "LoggingSetup"
        objParentNode.Text = "Logging Setup"
        objParentNode.ImageKey = "Log_Icon.ico"
        objParentNode.SelectedImageKey = "Log_Icon.ico"
        objParentNode.Tag = "Unused"
        treeView.Nodes.Add(objParentNode)



    End Sub


End Class
