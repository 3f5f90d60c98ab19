Imports System.Reflection

''' <summary>
''' Drives the configurator in the tests as a user does: frmMain's default instance on a fresh copy of the
''' sample configuration, clicks, tree clicks, and the modal windows they open.
''' </summary>
Module ConfiguratorUi
    Private ReadOnly Property Main As frmMain
        Get
            Return Global.PlantWatchConfigurator.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>Loads a fresh copy of the sample configuration and builds frmMain's tree from it.</summary>
    Public Function OpenSampleMain() As frmMain
        UseSampleConfig()
        LoadAllConfig()
        Main.RefreshTreeData()
        Return Main
    End Function

    Public Sub Click(c As Object)
        c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Sets what treeView_MouseDown sets for the node (the right button sets up the menu), then raises the click that follows it.</summary>
    Public Sub ClickNode(node As TreeNode, Optional rightButton As Boolean = False)
        TreeViewMouseButton = If(rightButton, MouseButtons.Right, MouseButtons.Left)
        strClickedNodeType = node.Name
        strClickedNodeTag = node.Tag
        strClickedNodeParentType = If(node.Parent Is Nothing, "", node.Parent.Name)
        strClickedNodeParentTag = If(node.Parent Is Nothing, "", node.Parent.Tag)
        If IsNumeric(strClickedNodeTag) Then intClickedNodeTypeIndex = CInt(strClickedNodeTag)
        Main.treeView.SelectedNode = node
        If rightButton Then Main.GetType().GetMethod("setupMenuOptions", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, Nothing)
        Click(Main.treeView)
    End Sub

    Public Function Child(parent As TreeNode, text As String) As TreeNode
        Return parent.Nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) n.Text = text)
    End Function

    ''' <summary>Runs the action while a timer hands each modal window it opens to the given routine.</summary>
    Public Sub WithModal(action As Action, handle As Action(Of Form))
        Using t As New Windows.Forms.Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal Then handle(f)
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    ''' <summary>Runs the action and closes the message box it shows; True when it showed one.</summary>
    Public Function ShowsMessageBox(action As Action) As Boolean
        Dim shown As Boolean = False
        WithModal(action, Sub(f)
                              shown = True
                              f.Close()
                          End Sub)
        Return shown
    End Function

    ''' <summary>Runs the action and closes each modal window it shows; their texts, "" when none shows.</summary>
    Public Function RunAndCloseMessage(action As Action) As String
        Dim text As String = ""
        WithModal(action, Sub(f)
                              text &= String.Join(" ", f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(f)))) & "|"
                              f.Close()
                          End Sub)
        Return text
    End Function
End Module
