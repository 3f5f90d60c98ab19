''' <summary>
''' Edits the five-level hierarchy on working copies in mItems, where each row is a string array and
''' each child row names its parent in element 2. InitData copies the 1-based configuration arrays
''' in, and BuildTree shows the copy as a tree whose node tags point back to a level and an index.
''' mLevel and mIndex mark the row in the fields, with mIndex at -1 for a new row not yet added.
''' Apply validates the fields, writes them into the copy and rebuilds the tree; OK applies the
''' shown row, then replaces the configuration arrays and counts with the copy.
''' </summary>
Public Class uclCompanyEditor

    ' The hierarchy is edited on a copy: OK writes it back to the configuration arrays, Cancel
    ' drops it. Level 0 is the company (entity), then location, plant, line and station; each
    ' item below the company names its parent.
    Private ReadOnly LevelNames() As String = {"Company", "Location", "Plant", "Line", "Station"}
    ''' <summary>
    ''' Maximum rows per level, in the same order as LevelNames; CheckForValidData refuses a new row
    ''' once its level has reached the limit, such as a 1001st station.
    ''' </summary>
    Private ReadOnly LevelLimits() As Integer = {100, 100, 100, 100, 1000}
    ''' <summary>
    ''' One list per level, 0 to 4. Company rows hold 8 strings: name, description, two address
    ''' lines, city, state, zip and country. All other rows hold name, description and parent name.
    ''' </summary>
    Private mItems(4) As List(Of String())
    Private mLevel As Integer
    ''' <summary>
    ''' Position in mItems(mLevel) of the row shown in the fields, or -1 while the fields hold a new
    ''' row.
    ''' </summary>
    Private mIndex As Integer

    ''' <summary>
    ''' Copies the company, locations, plants, lines and stations and shows them as a tree.
    ''' </summary>
    Public Sub InitData()

        Dim i As Integer

        TreeEditOrNewMode = "Edit"
        For i = 0 To 4
            ' Fresh lists on every open, so edits from an earlier cancelled session are dropped.
            mItems(i) = New List(Of String())
        Next i
        For i = 1 To intCurrentNumberOfEntitys
            ' Configuration slot i becomes list position i - 1, since the lists start at 0.
            mItems(0).Add(New String() {strEntityName(i), strEntityDescription(i), strEntityAddress1(i), strEntityAddress2(i), strEntityCity(i), strEntityState(i), strEntityZip(i), strEntityCountry(i)})
        Next i
        For i = 1 To intCurrentNumberOfLocations
            mItems(1).Add(New String() {strLocationName(i), strLocationDescription(i), strLocationsAssociatedCompany(i)})
        Next i
        For i = 1 To intCurrentNumberOfPlants
            mItems(2).Add(New String() {strPlantName(i), strPlantDescription(i), strPlantsAssociatedLocation(i)})
        Next i
        For i = 1 To intCurrentNumberOfLines
            mItems(3).Add(New String() {strLineName(i), strLineDescription(i), strLinesAssociatedPlant(i)})
        Next i
        For i = 1 To intCurrentNumberOfStations
            mItems(4).Add(New String() {strStationName(i), strStationDescription(i), strStationsAssociatedLine(i)})
        Next i

        BuildTree(0, 0)
        ' With no company at all, the fields are prepared for a new company so the first Apply
        ' creates one.
        If mItems(0).Count = 0 Then
            PrepareNew(0, "")
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the tree: each item under its parent, an item whose parent is missing at the top.
    ''' The item at (level, index) is selected, if it exists.
    ''' </summary>
    Private Sub BuildTree(ByVal selectLevel As Integer, ByVal selectIndex As Integer)

        Dim level As Integer
        Dim i As Integer
        Dim node As TreeNode
        Dim parents As TreeNode()

        tvCompany.Nodes.Clear()
        For level = 0 To 4
            ' Levels are placed in order from 0 to 4, so each parent node already exists when its
            ' children are added.
            For i = 0 To mItems(level).Count - 1
                node = New TreeNode(mItems(level)(i)(0))
                ' The tag "level,index" is parsed back by FindNode and AfterSelect; removing a row
                ' shifts the indexes, so tags are only valid until the next rebuild.
                node.Tag = level & "," & i
                parents = Nothing
                If level > 0 Then
                    ' Find searches all descendants for the parent's key: a plant whose parent is
                    ' "North" looks for "1:north".
                    parents = tvCompany.Nodes.Find(ParentKey(level, mItems(level)(i)(2)), True)
                End If
                ' The key joins the level and the lower-cased name, so the parent lookup ignores
                ' case, and equal names at different levels do not clash.
                node.Name = level & ":" & LCase(mItems(level)(i)(0))
                If parents IsNot Nothing AndAlso parents.Length > 0 Then
                    parents(0).Nodes.Add(node)
                Else
                    ' Company nodes, and any row whose parent name matches no node, go at the
                    ' root.
                    tvCompany.Nodes.Add(node)
                End If
            Next i
        Next level
        tvCompany.ExpandAll()

        ' If no node carries the requested tag, for example after the last company is deleted,
        ' nothing is selected and the fields keep what they held.
        node = FindNode(tvCompany.Nodes, selectLevel & "," & selectIndex)
        If node IsNot Nothing Then
            tvCompany.SelectedNode = node
            ShowItem(selectLevel, selectIndex)
        End If

    End Sub

    Private Function ParentKey(ByVal level As Integer, ByVal parentName As String) As String
        ' Example: a line (level 3) whose parent is "Plant A" gives "2:plant a".
        Return (level - 1) & ":" & LCase(parentName)
    End Function

    ''' <summary>
    ''' Depth-first search of every node and its children, comparing Tag strings; returns Nothing
    ''' when no tag matches.
    ''' </summary>
    Private Function FindNode(ByVal nodes As TreeNodeCollection, ByVal tag As String) As TreeNode
        Dim found As TreeNode
        For Each node As TreeNode In nodes
            If CStr(node.Tag) = tag Then
                Return node
            End If
            found = FindNode(node.Nodes, tag)
            If found IsNot Nothing Then
                Return found
            End If
        Next
        Return Nothing
    End Function

    Private Sub tvCompany_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvCompany.AfterSelect
        Dim parts() As String = Split(CStr(e.Node.Tag), ",")
        ShowItem(CInt(parts(0)), CInt(parts(1)))
    End Sub

    ''' <summary>
    ''' Shows an existing item. Its name is locked, since the items below it, devices and charts
    ''' refer to it by name; it can be deleted once nothing is below it.
    ''' </summary>
    Private Sub ShowItem(ByVal level As Integer, ByVal index As Integer)

        Dim row() As String = mItems(level)(index)

        mLevel = level
        mIndex = index
        ShowFields(row)
        txtEntityName.Enabled = False
        txtItemName.Enabled = False
        ' Delete is only enabled when no row on the next level names this row as its parent, so
        ' deleting never leaves a child without a parent.
        cmdDeleteItem.Enabled = Not HasChildren(level, row(0))

    End Sub

    ''' <summary>
    ''' Clears the fields for a new item of the given level below the named parent; Apply adds it.
    ''' </summary>
    Private Sub PrepareNew(ByVal level As Integer, ByVal parentName As String)

        mLevel = level
        mIndex = -1
        If level = 0 Then
            ' The empty rows match the shape of real ones, 8 fields for a company and 3 for other
            ' levels, so ShowFields can index them; for a child, the parent name is filled in.
            ShowFields(New String() {"", "", "", "", "", "", "", ""})
        Else
            ShowFields(New String() {"", "", parentName})
        End If
        txtEntityName.Enabled = True
        txtItemName.Enabled = True
        cmdDeleteItem.Enabled = False

    End Sub

    Private Sub ShowFields(ByVal row() As String)

        Dim i As Integer

        grpEntity.Enabled = (mLevel = 0)
        grpItem.Enabled = (mLevel > 0)
        ' For level 0, Max gives 1, so the disabled item group is titled Location; every other
        ' level shows its own name.
        grpItem.Text = LevelNames(Math.Max(mLevel, 1))
        ' All boxes are cleared first, so values from the previous row do not stay in the group
        ' that is not in use.
        For Each txt As TextBox In EntityBoxes()
            txt.Text = ""
        Next
        txtItemName.Text = ""
        txtItemDescription.Text = ""
        cboItemParent.Items.Clear()

        If mLevel = 0 Then
            For i = 0 To 7
                EntityBoxes()(i).Text = row(i)
            Next i
        Else
            txtItemName.Text = row(0)
            txtItemDescription.Text = row(1)
            ' The parent choices are the names of every row one level up.
            For i = 0 To mItems(mLevel - 1).Count - 1
                cboItemParent.Items.Add(mItems(mLevel - 1)(i)(0))
            Next i
            ' IndexOf compares exactly, so a parent name that differs in case or is not in the
            ' list gives -1, and nothing is selected.
            cboItemParent.SelectedIndex = cboItemParent.Items.IndexOf(row(2))
        End If

    End Sub

    Private Function EntityBoxes() As TextBox()
        Return New TextBox() {txtEntityName, txtEntityDescription, txtEntityAddress1, txtEntityAddress2, txtEntityCity, txtEntityState, txtEntityZip, txtEntityCountry}
    End Function

    Private Function HasChildren(ByVal level As Integer, ByVal name As String) As Boolean
        ' Stations have no level below them, and mItems has no element 5, so level 4 returns
        ' before reading mItems(level + 1).
        If level = 4 Then
            Return False
        End If
        For Each row As String() In mItems(level + 1)
            ' Case is ignored here, as in the parent lookup in BuildTree.
            If LCase(row(2)) = LCase(name) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        Dim parts() As String

        If tvCompany.SelectedNode Is Nothing Then
            PrepareNew(0, "")
            Exit Sub
        End If
        parts = Split(CStr(tvCompany.SelectedNode.Tag), ",")
        If CInt(parts(0)) < 4 Then
            ' The new row goes one level below the selected node, with the node's text as its
            ' parent: a selected plant gives a new line under it.
            PrepareNew(CInt(parts(0)) + 1, tvCompany.SelectedNode.Text)
        Else
            ' Below a station there is nothing, so another station is added beside it.
            PrepareNew(4, mItems(4)(CInt(parts(1)))(2))
        End If

    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Dim strMsg As String = ApplyItem()
        If strMsg <> "" Then
            MsgBox(strMsg)
        End If
    End Sub

    ''' <summary>
    ''' Adds the new item, or writes back the shown one, and shows the tree again. Returns the
    ''' reason when the data is refused.
    ''' </summary>
    Friend Function ApplyItem() As String

        Dim row() As String
        Dim strMsg As String
        Dim i As Integer

        ' Validation comes before any change to mItems, so refused data leaves the copy as it was.
        strMsg = CheckForValidData()
        If strMsg <> "" Then
            Return strMsg
        End If

        If mLevel = 0 Then
            row = New String(7) {}
            For i = 0 To 7
                row(i) = EntityBoxes()(i).Text
            Next i
            ' Only the company name is trimmed; the other fields are kept as typed.
            row(0) = Trim(row(0))
        Else
            row = New String() {Trim(txtItemName.Text), txtItemDescription.Text, cboItemParent.Text}
        End If

        If mIndex < 0 Then
            mItems(mLevel).Add(row)
            ' The new row's position is recorded, so BuildTree selects it and a later Apply
            ' overwrites it instead of adding it again.
            mIndex = mItems(mLevel).Count - 1
        Else
            mItems(mLevel)(mIndex) = row
        End If
        BuildTree(mLevel, mIndex)
        Return ""

    End Function

    Friend Function CheckForValidData() As String

        ' An empty result means the data is valid; when several checks fail, the last one is shown.
        Dim strMessage As String = ""
        Dim strName As String
        Dim i As Integer

        If mLevel = 0 Then
            ' The name is read from the box of the group in use for the current level.
            strName = Trim(txtEntityName.Text)
        Else
            strName = Trim(txtItemName.Text)
        End If

        If strName = "" Then
            strMessage = "You must have a name for the " & LCase(LevelNames(mLevel))
        End If

        If mLevel > 0 And cboItemParent.Text = "" Then
            strMessage = "You must choose what the " & LCase(LevelNames(mLevel)) & " belongs to"
        End If

        ' The limit only applies to new rows; editing a row at a full level is still allowed.
        If mIndex < 0 And mItems(mLevel).Count >= LevelLimits(mLevel) Then
            strMessage = "No more items of this kind can be added"
        End If

        For i = 0 To mItems(mLevel).Count - 1
            ' Skipping i = mIndex lets an existing row keep its own name; for a new row, mIndex is
            ' -1, so every row is compared, ignoring case.
            If i <> mIndex And LCase(mItems(mLevel)(i)(0)) = LCase(strName) Then
                strMessage = "You must use a unique name for the " & LCase(LevelNames(mLevel))
            End If
        Next i

        Return strMessage

    End Function

    Private Sub cmdDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteItem.Click

        ' A new row is not in the list yet, so there is nothing to remove.
        If mIndex < 0 Then Exit Sub
        mItems(mLevel).RemoveAt(mIndex)
        ' The rebuild renumbers the tags after the removal and selects the first company, if any
        ' remains.
        BuildTree(0, 0)
        If mItems(0).Count = 0 Then
            PrepareNew(0, "")
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclCompanyEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strMsg As String
        Dim i As Integer
        Dim row() As String

        ' The shown item is applied first, unless it is a new one still without a name.
        If mIndex >= 0 Or Trim(txtEntityName.Text & txtItemName.Text) <> "" Then
            ' The check above joins both name boxes because ShowFields empties the one not in use,
            ' so the text is non-empty only when the visible name has text; a new row without a
            ' name is dropped.
            strMsg = ApplyItem()
            If strMsg <> "" Then
                MsgBox(strMsg)
                Exit Sub
            End If
        End If

        ' Each array is overwritten from slot 1 up to its new count, with list position i - 1
        ' going into slot i.
        intCurrentNumberOfEntitys = mItems(0).Count
        For i = 1 To intCurrentNumberOfEntitys
            row = mItems(0)(i - 1)
            strEntityName(i) = row(0)
            strEntityDescription(i) = row(1)
            strEntityAddress1(i) = row(2)
            strEntityAddress2(i) = row(3)
            strEntityCity(i) = row(4)
            strEntityState(i) = row(5)
            strEntityZip(i) = row(6)
            strEntityCountry(i) = row(7)
        Next i
        intCurrentNumberOfLocations = mItems(1).Count
        For i = 1 To intCurrentNumberOfLocations
            row = mItems(1)(i - 1)
            strLocationName(i) = row(0)
            strLocationDescription(i) = row(1)
            strLocationsAssociatedCompany(i) = row(2)
        Next i
        intCurrentNumberOfPlants = mItems(2).Count
        For i = 1 To intCurrentNumberOfPlants
            row = mItems(2)(i - 1)
            strPlantName(i) = row(0)
            strPlantDescription(i) = row(1)
            strPlantsAssociatedLocation(i) = row(2)
        Next i
        intCurrentNumberOfLines = mItems(3).Count
        For i = 1 To intCurrentNumberOfLines
            row = mItems(3)(i - 1)
            strLineName(i) = row(0)
            strLineDescription(i) = row(1)
            strLinesAssociatedPlant(i) = row(2)
        Next i
        intCurrentNumberOfStations = mItems(4).Count
        For i = 1 To intCurrentNumberOfStations
            row = mItems(4)(i - 1)
            strStationName(i) = row(0)
            strStationDescription(i) = row(1)
            strStationsAssociatedLine(i) = row(2)
        Next i

        'Close the editor and refresh the tree control
        frmMain.UclCompanyEditor.Visible = False
        ' RefreshTreeData runs after the arrays are rewritten, so the main tree shows the applied
        ' hierarchy.
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub
End Class
