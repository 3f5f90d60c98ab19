' Draws one cell of a logic chart grid and opens the editor dialog for it. Each cell stores its
' grid position, its cell index and its chart id, and reads its type, name and description from
' shared arrays indexed by chart id and cell index. Its state (InUse, Available or UnAvailable)
' comes from its own type and from neighbours that the owning uclLogicEditor returns, and that
' state picks the ring image and which connector lines are drawn, and in which colour. setupCell
' has to run before any other member, because it sets the position and the editor reference that
' every lookup uses. Click, mouse-down and focus handlers paint the chosen cell green, reset each
' populated slot of the shared cells grid to white, store the selection in shared variables, and
' then open a dialog or the popup menu.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class uclLogicCellEditor
    ''' <summary>
    ''' Grid position passed to the editor's neighbour lookups; row 0 with col 0 or 1 counts as the
    ''' chart entry in hasIncoming, and col 1 gets special left-line handling in setupLinks.
    ''' </summary>
    Dim row As Short
    Dim col As Short
    ''' <summary>
    ''' Second index into the shared per-chart cell arrays; together with chartId it selects this
    ''' cell's stored type, name and description.
    ''' </summary>
    Dim cellIndex As Short
    ''' <summary>
    ''' Owning editor, used for neighbour lookups and setActiveCell; it is Nothing until setupCell
    ''' runs.
    ''' </summary>
    Dim logicEditor As uclLogicEditor
    ''' <summary>
    ''' Read once from the editor in setupCell; every later array lookup uses this stored copy.
    ''' </summary>
    Dim chartId As Short                    'chart id

    Dim Pen As New System.Drawing.Pen(Color.White, 2)
    ''' <summary>
    ''' Highlight colour for the selected cell, applied by the click, mouse-down and focus handlers.
    ''' </summary>
    Dim ColorGreen As Color = Color.FromArgb(192, 255, 192)

    'Cell colors
    Const inUseColor As Integer = 1035776
    Const availableColor As Integer = 14735634

    ''' <summary>
    ''' Stores the position and editor reference, then fills the name and type labels and the images
    ''' from the shared arrays. The ByRef arguments are only read. It returns True on every path,
    ''' and the dialog handlers call it again after OK to reload the cell. logicEditor_ must not be
    ''' Nothing, because getChartId is called on it straight away.
    ''' </summary>
    Public Function setupCell(ByRef row_ As Short, ByRef col_ As Short, ByRef cellIndex_ As Short, ByRef logicEditor_ As uclLogicEditor) As Boolean
        row = row_
        col = col_
        cellIndex = cellIndex_
        logicEditor = logicEditor_
        chartId = logicEditor.getChartId

        txtName.Text = getName()
        ' An empty stored type shows as "[]".
        txtType.Text = "[" & getType_Renamed() & "]"
        setupImage()

        Return True
    End Function

    ''' <summary>
    ''' Picks the ring image from the state. An InUse cell gets index 4 while the shared
    ''' bCellSelected flag is set and index 1 otherwise. getState returns only the three strings
    ''' handled here, so the empty Case Else is never reached.
    ''' </summary>
    Public Sub setupImage()
        Select Case getState()
            Case "InUse"
                If bCellSelected Then
                    imgRing.Image = ringImages.Images(4)
                Else
                    imgRing.Image = ringImages.Images(1)
                End If
            Case "Available"
                imgRing.Image = ringImages.Images(2)
            Case "UnAvailable"
                imgRing.Image = ringImages.Images(3)
            Case Else
        End Select

        ' getTypeImage also switches imgCenter and lblNoImage visibility, and it returns Nothing
        ' when no image key matches, which leaves the label showing.
        imgCenter.Image = getTypeImage()

    End Sub

    ''' <summary>
    ''' Sets the visibility and colour of the four connector lines from this cell's state and its
    ''' neighbours' states. A line changes only inside a matching branch, so any case not covered
    ''' here keeps what an earlier call set. This is why the dialog handlers re-run this on each
    ''' neighbour after a type change.
    ''' </summary>
    Public Function setupLinks() As Boolean

        ' Each neighbour getState call below may call that neighbour's hasIncoming, which in turn
        ' queries its own left and upper neighbours.
        Dim state As String = getState()
        ' The lookups can return Nothing at the grid edges, and each result is checked before use.
        Dim leftCell As uclLogicCellEditor = logicEditor.getLeftCell(row, col)
        Dim rightCell As uclLogicCellEditor = logicEditor.getRightCell(row, col)
        Dim aboveCell As uclLogicCellEditor = logicEditor.getAboveCell(row, col)
        Dim belowCell As uclLogicCellEditor = logicEditor.getBelowCell(row, col)

        ' Nothing sits above row 0, so its top connector is hidden.
        If row = 0 Then lineTop.Visible = False

        ' In column 1, only the first row gets an in-use coloured left line as the chart entry,
        ' which matches hasIncoming treating row 0, col 1 as always fed; the state blocks below
        ' can still override this.
        If col = 1 Then
            If row = 0 Then
                lineLeft.Visible = True
                lineLeft.BorderColor = ColorTranslator.FromOle(inUseColor)
            Else
                lineLeft.Visible = False
            End If
        End If

        ' ************************************************************************
        ' Handle Middle
        ' ************************************************************************
        If state = "UnAvailable" Then
            ' A cell with no type and no incoming link draws no connectors at all.
            lineLeft.Visible = False
            lineRight.Visible = False
            lineTop.Visible = False
            lineBot.Visible = False
        End If
        ' Left line: it is hidden first, then shown only when the left neighbour is InUse or
        ' Available, coloured by that neighbour's state; for example, an Available left neighbour
        ' gives availableColor.
        If state = "InUse" Then
            If leftCell IsNot Nothing Then
                lineLeft.Visible = False
                If leftCell.getState = "InUse" Then      'Handle Left
                    lineLeft.Visible = True
                    lineLeft.BorderColor = ColorTranslator.FromOle(inUseColor)
                ElseIf leftCell.getState = "Available" Then
                    lineLeft.Visible = True
                    lineLeft.BorderColor = ColorTranslator.FromOle(availableColor)
                End If
            End If
            ' The right line is shown whenever a right neighbour exists; an UnAvailable neighbour
            ' matches neither branch, so the line keeps its previous colour.
            If rightCell IsNot Nothing Then   'Handle Right
                lineRight.Visible = True
                If rightCell.getState = "InUse" Then
                    lineRight.BorderColor = ColorTranslator.FromOle(inUseColor)
                ElseIf rightCell.getState = "Available" Then
                    lineRight.BorderColor = ColorTranslator.FromOle(availableColor)
                End If
            End If
            ' Vertical links run only through Split cells: the top line needs the cell above to be
            ' Split, and the bottom line needs this cell to be Split, the same rule hasIncoming
            ' uses for feeding downward.
            If aboveCell IsNot Nothing Then   'Handle Above
                If aboveCell.getType_Renamed = "Split" Then
                    lineTop.Visible = True
                    If aboveCell.getState = "InUse" Then
                        lineTop.BorderColor = ColorTranslator.FromOle(inUseColor)
                    ElseIf aboveCell.getState = "Available" Then
                        lineTop.BorderColor = ColorTranslator.FromOle(availableColor)
                    End If
                End If
            End If
            If belowCell IsNot Nothing Then    'Handle Below
                If getType_Renamed() = "Split" Then
                    lineBot.Visible = True
                    If belowCell.getState = "InUse" Then
                        lineBot.BorderColor = ColorTranslator.FromOle(inUseColor)
                    ElseIf belowCell.getState = "Available" Then
                        lineBot.BorderColor = ColorTranslator.FromOle(availableColor)
                    End If
                End If
            End If
        End If
        ' ************************************************************************
        ' Handle Middle
        ' ************************************************************************
        If state = "Available" Then
            ' The left line shows in availableColor only when the left neighbour is InUse; an
            ' Available or UnAvailable neighbour hides it.
            If leftCell IsNot Nothing Then
                lineLeft.Visible = True
                If leftCell.getState = "InUse" Then      'Handle Left
                    lineLeft.BorderColor = ColorTranslator.FromOle(availableColor)
                ElseIf leftCell.getState = "Available" Then
                    lineLeft.Visible = False
                Else    'UnAvailable
                    lineLeft.Visible = False
                End If
            End If
            If rightCell IsNot Nothing Then   'Handle Right
                If (rightCell.getState = "InUse") Then
                    lineRight.Visible = True
                    lineRight.Visible = False
                ElseIf rightCell.getState = "Available" Then
                    lineRight.Visible = False
                Else
                    lineRight.Visible = False
                End If
            End If
            ' A Split cell above gives a top line in availableColor whether that cell is InUse or
            ' Available; any other type above hides the line.
            If aboveCell IsNot Nothing Then   'Handle Above
                If aboveCell.getType_Renamed = "Split" Then
                    lineTop.Visible = True
                    If aboveCell.getState = "InUse" Then
                        lineTop.BorderColor = ColorTranslator.FromOle(availableColor)
                    ElseIf aboveCell.getState = "Available" Then
                        lineTop.BorderColor = ColorTranslator.FromOle(availableColor)
                    End If
                Else
                    lineTop.Visible = False
                End If
            End If
            ' The bottom line is shown when the cell below is InUse or Available, coloured by that
            ' cell's state, and hidden otherwise.
            If belowCell IsNot Nothing Then    'Handle Below
                If belowCell.getState = "InUse" Then
                    lineBot.Visible = True
                    lineBot.BorderColor = ColorTranslator.FromOle(inUseColor)
                ElseIf belowCell.getState = "Available" Then
                    lineBot.Visible = True
                    lineBot.BorderColor = ColorTranslator.FromOle(availableColor)
                Else
                    lineBot.Visible = False
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Any non-empty type means InUse. An empty type is Available when hasIncoming finds a feed and
    ''' UnAvailable otherwise. For example, an empty cell at row 2, col 3 whose left neighbour has
    ''' type "If" returns Available.
    ''' </summary>
    Public Function getState() As String
        If getType_Renamed() = "" Then
            If hasIncoming() Then
                Return "Available"
            Else
                Return "UnAvailable"
            End If

        Else
            Return "InUse"
        End If
    End Function

    Public Function isOccupied() As Boolean
        If getState() = "InUse" Then Return False

        Return True
    End Function

    ''' <summary>
    ''' An empty cell is fed when it is the chart entry (row 0, col 0 or 1), when its left neighbour
    ''' is InUse, or when the cell above is InUse and of type Split. An InUse non-Split cell above
    ''' returns False at once. For example, at row 1, col 4 with an empty left cell and an InUse
    ''' Split above, the result is True.
    ''' </summary>
    Public Function hasIncoming() As Boolean

        If row = 0 Then
            If col <= 1 Then
                Return True
            End If
        End If
        ' Sets the default result for every path that reaches End Function without a Return.
        hasIncoming = False

        ' An empty left neighbour answers through its own hasIncoming, so the check can walk left
        ' and up across the grid until it reaches an edge or the entry cell.
        Dim leftCell As uclLogicCellEditor = logicEditor.getLeftCell(row, col)
        If leftCell IsNot Nothing Then If leftCell.getState = "InUse" Then Return True
        Dim aboveCell As uclLogicCellEditor = logicEditor.getAboveCell(row, col)
        If aboveCell IsNot Nothing Then
            If aboveCell.getState = "InUse" Then
                If aboveCell.getType_Renamed = "Split" Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' Returns the raw stored type string; an empty string means no cell has been placed here,
    ''' which is what getState tests.
    ''' </summary>
    Public Function getType_Renamed() As String
        Return strLogicCellType(chartId, cellIndex)
    End Function

    ''' <summary>
    ''' Returns the stored name, or a position-based fallback when it is empty; for example, an
    ''' unnamed cell at row 2, col 5 gives "CELL 2 5".
    ''' </summary>
    Public Function getName() As String

        getName = strLogicCellName(chartId, cellIndex)
        If getName = "Cell 1" Then
            getName = getName
        End If

        If getName = "" Then getName = "CELL " & row & " " & col

    End Function

    ''' <summary>
    ''' Writes the shared name array and this cell's label; no other cell or dialog is refreshed
    ''' here.
    ''' </summary>
    Public Sub setName(ByRef newName As String)
        strLogicCellName(chartId, cellIndex) = newName
        txtName.Text = newName
    End Sub
    ''' <summary>
    ''' Only the shared array is updated, since no control on this cell shows the description.
    ''' </summary>
    Public Sub setDescription(ByRef newDescription As String)
        strLogicCellDescription(chartId, cellIndex) = newDescription
    End Sub

    ''' <summary>
    ''' Copies this cell's chart and cell data into shared public variables before returning the
    ''' dialog for its type, so anything that reads those variables sees this cell. For a type with
    ''' no matching Case, it shows an error message and returns Nothing, because frm is never
    ''' assigned.
    ''' </summary>
    Public Function ChooseActionForm() As Form
        Dim type As String = strLogicCellType(chartId, cellIndex)
        Dim frm As Form
        intCurrentLogicIndex = chartId
        intCurrentLogicCellIndex = cellIndex
        publicCurrentLogicName = strLogicName(intCurrentLogicIndex)
        publicCurrentDevice = strLogicAssociatedDeviceName(intCurrentLogicIndex)
        publictxtname = strLogicCellName(intCurrentLogicIndex, intCurrentLogicCellIndex)
        publicdescription = strLogicCellDescription(intCurrentLogicIndex, intCurrentLogicCellIndex)
        publicCurrentLogicChartDesc = strLogicDescription(intCurrentLogicIndex)
        ' This fallback uses the cell index, for example "CELL 23" for cellIndex 23, unlike
        ' getName, which uses the row and column.
        If publictxtname = "" Then publictxtname = "CELL " & intCurrentLogicCellIndex.ToString

        ' Select Case takes the first matching Case, so "UnUsed" goes to dlgChangeCellType. An
        ' empty type falls to Case Else, but showEditorForm calls this only for InUse cells, whose
        ' type is not empty.
        Select Case type
            Case "UnUsed"
                frm = dlgChangeCellType
            Case "Split", "NoOperation", "UnUsed"
                frm = dlgNewCell
            Case "If"
                frm = dlgIfCell
            Case "IfThen"
                frm = dlgIfThenCell
            Case "Math"
                frm = dlgMathCell
            Case "FileManager"
                frm = dlgFileManagerCell
            Case "DBBrowser"
                frm = dlgDBBrowserCell
            Case "StoredProcedure"
                frm = dlgStoredProcedureCell
            Case "PrintBarcode"
                frm = dlgPrintBarCodeCell
            Case "NetworkPrint"
                frm = dlgPrintNetworkCell
            Case "SubString"
                frm = dlgSubstringCell
            Case "List"
                frm = dlgListCell
            Case "ActionConsumeMaterial"
                frm = dlgConsumeMaterialCell
            Case "ActionUnconsumeMaterial"
                frm = dlgUnConsumeMaterialCell
            Case "ActionBirth"
                frm = dlgBirthCell
            Case "ActionLotManagement"
                frm = dlgLotManagementCell
            Case "ActionWriteToDevice"
                frm = dlgWriteToDeviceCell
            Case "ActionWriteToOPC"
                frm = dlgWriteToOPCCell
            Case "ActionWriteToPLC"
                frm = dlgWriteToPLCCell
            Case "ActionWriteToIO"
                frm = dlgWriteToIOCell
            Case "ActionWriteToFile"
                frm = dlgWriteToFileCell
            Case "ActionReadFromFile"
                frm = dlgReadFromFileCell
            Case "ActionCollectDataPoint"
                frm = dlgCollectDataPointCell
            Case "ActionPartXfer"
                frm = dlgPartXferCell
            Case "ActionTriggerExe"
                frm = dlgTriggerExeCell
            Case "LoadWebPage"
                frm = dlgLoadWebPageCell
            Case "ScreenControl"
                frm = dlgChangeScreenCell
            Case Else
                MsgBox("ERROR: No Editor Form associated with type [" & type & "]")
        End Select
        Return frm
    End Function

    ''' <summary>
    ''' Returns the dialog instance without setting any of the shared variables that
    ''' ChooseActionForm fills.
    ''' </summary>
    Public Function DisplayActionFormdlgChangeCellType() As Form
        Return dlgChangeCellType

    End Function

    ''' <summary>
    ''' Looks for an image whose key is the type plus ".png" and returns it with the text label
    ''' hidden. If none matches, it returns Nothing and shows the type as text instead. For an empty
    ''' type, it hides the centre image, clears the label and returns Nothing.
    ''' </summary>
    Public Function getTypeImage() As Image
        Dim strType As String = strLogicCellType(chartId, cellIndex)
        If strType = "" Then
            imgCenter.Visible = False
            lblNoImage.Text = ""
        Else
            imgCenter.Visible = True
            ' The scan starts at index 1, so the key at index 0 is never compared.
            For ImageIndex As Short = 1 To centImages.Images.Count - 1
                If (centImages.Images.Keys(ImageIndex) = strType & ".png") Then
                    lblNoImage.Visible = False
                    'kludge for if filename = type.
                    getTypeImage = centImages.Images(ImageIndex)
                    imgCenter.BringToFront()
                    Exit Function
                End If
            Next

            ' Action types are split over two lines after the six-letter prefix; for example,
            ' "ActionBirth" shows "Action", a carriage return, then "Birth".
            If Microsoft.VisualBasic.Left(strType, 6) = "Action" Then
                lblNoImage.Text = "Action" & Chr(13) & Mid(strType, 7)
            Else
                lblNoImage.Text = strType
            End If
            lblNoImage.Visible = True
            lblNoImage.BringToFront()
        End If

    End Function

    Private Sub GetChartCellIndex()
        intCurrentLogicCellIndex = cellIndex
    End Sub

    ''' <summary>
    ''' On OK, reloads this cell first so that its new type is in place, then refreshes each
    ''' neighbour's image and links, because their state and lines depend on this cell. It runs its
    ''' own setupLinks last, so it sees the neighbours' updated states.
    ''' </summary>
    Public Sub ChangeCellType()
        dlgNewCell.ShowDialog()
        If dlgNewCell.okClicked Then
            Dim success As Boolean = setupCell(row, col, cellIndex, logicEditor)  'redo cell
            Dim cell As uclLogicCellEditor = logicEditor.getAboveCell(row, col)
            If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
            cell = logicEditor.getLeftCell(row, col)
            If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
            cell = logicEditor.getRightCell(row, col)
            If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
            cell = logicEditor.getBelowCell(row, col)
            If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
            setupLinks()
            setupImage()


        End If

    End Sub

    ''' <summary>
    ''' idx is converted from the cell index. Integer division by 10 truncates, so x is the tens
    ''' digit. For example, 23 gives x = 2 and the result is "Cell 2 3".
    ''' </summary>
    Private Function CellNLabel(idx As String) As String
        Dim x As Short = CInt(idx) \ 10
        ' The ones digit is what remains after taking away the tens; for example, 123 gives x = 12
        ' and y = 3, so the result is "Cell 12 3".
        Dim y As Short = idx - (x * 10)
        Return "Cell " & x.ToString & " " & y.ToString
    End Function

    ''' <summary>
    ''' Available cells open the new-cell dialog, and InUse cells open the dialog for their type.
    ''' UnAvailable cells match neither branch, so double-clicking them does nothing.
    ''' </summary>
    Private Sub showEditorForm()

        'If the 'state' of the cell is "Available", Then the form of DLGNewCell needs to be displayed, and not its' 'action' form (on frmScrollForm).
        'You have to set the cell index to force the 'name' to display.
        If getState() = "Available" Then

            dlgNewCell.txtName.Text = CellNLabel(cellIndex)
            ' kludge to support winform while retaining vb6 codebase
            ' The code below preserves the behaviour of the vb6 code
            dlgNewCell.setCellIndex(cellIndex)
            ' The index and chart id are set before ShowDialog so the dialog works on this cell.
            dlgNewCell.chartId = chartId

            dlgNewCell.ShowDialog()
            ' On OK, the cell and its neighbours are refreshed in the same order as
            ' ChangeCellType, for the same reason.
            If dlgNewCell.okClicked Then
                Dim success As Boolean = setupCell(row, col, cellIndex, logicEditor)  'redo cell
                Dim cell As uclLogicCellEditor = logicEditor.getAboveCell(row, col)
                If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
                cell = logicEditor.getLeftCell(row, col)
                If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
                cell = logicEditor.getRightCell(row, col)
                If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
                cell = logicEditor.getBelowCell(row, col)
                If cell IsNot Nothing Then cell.setupImage() : cell.setupLinks()  'redo neighbors
                setupLinks()
                setupImage()
                'enable linkages in neighbors
            End If

        Else
            If getState() = "InUse" Then
                ' ChooseActionForm also sets the shared current chart and cell variables that the
                ' chosen dialog is shown with.
                Dim frmNextAction As Form = ChooseActionForm()    'Requires actionType, not index.
                If frmNextAction IsNot Nothing Then frmNextAction.ShowDialog()
            End If
        End If

    End Sub

    Private Sub imgCenter_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles imgCenter.DoubleClick
        showEditorForm()
    End Sub

    Private Sub imgCenter_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgCenter.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000

        ' Resets to white each grid slot from row 0 to 3 and column 1 to 40 for which ctl has an
        ' entry, so that only this cell ends up highlighted.
        For i As Short = 0 To 3
            For j As Short = 1 To 40
                If Not ctl(i, j) Is Nothing Then
                    cells(i, j).BackColor = Color.White
                    cells(i, j).txtName.BackColor = Color.White
                    cells(i, j).txtType.BackColor = Color.White
                    cells(i, j).imgRing.BackColor = Color.White
                End If

            Next
        Next

        Me.txtName.BackColor = ColorGreen
        Me.txtType.BackColor = ColorGreen
        ' Mouse-down shows ring image 5, while the click handlers use 4.
        Me.imgRing.Image = ringImages.Images(5)
        Me.imgRing.BackColor = ColorGreen
        Me.BackColor = ColorGreen
        intCurrentLogicIndex = chartId
        intCurrentLogicCellIndex = cellIndex
        ' The shared grid is indexed by this cell's row and column, so those must match where the
        ' cell sits in cells.
        cells(row, col).Select()
        bCellSelected = True

        intCurrentLogicCellRowIndex = row
        intCurrentLogicCellColIndex = col

        ' Repaints the form at once, so the highlight is visible before a modal dialog opens and
        ' blocks painting.
        frmScrollForm.Update()
        If eventArgs.Button = MouseButtons.Left Then
            showEditorForm()
        End If

        ' Set again once showEditorForm returns, so the right-click branch below and later readers
        ' get this cell's position.
        intCurrentLogicCellRowIndex = row
        intCurrentLogicCellColIndex = col
        ' The paste item is shown only when the editor clipboard flag is set, and the popup opens
        ' at the click point converted to screen coordinates.
        If eventArgs.Button = MouseButtons.Right Then
            If bolLogicEditorClipboardFilled Then
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = True
            Else
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = False
            End If
            frmScrollForm.uclLogicEditor.LogicEditorPopupMenu.Show(Me.PointToScreen(eventArgs.Location))
        End If

    End Sub
    Private Sub imgRing_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        showEditorForm()
    End Sub

    Private Sub lineBot_DblClick()
        showEditorForm()

    End Sub

    Private Sub lineTop_DblClick()
        showEditorForm()
    End Sub

    ''' <summary>
    ''' VB6-style handler for the bottom connector: on the right button it records the cell
    ''' position, sets the paste item and opens the shared popup menu at X and Y.
    ''' </summary>
    Private Sub lineBot_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        If Button = VB6.MouseButtonConstants.RightButton Then
            intCurrentLogicCellRowIndex = row
            intCurrentLogicCellColIndex = col
            If bolLogicEditorClipboardFilled Then
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = True
            Else
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = False
            End If
            frmScrollForm.uclLogicEditor.LogicEditorPopupMenu.Show(X, Y)
        End If

    End Sub

    ''' <summary>
    ''' Same right-button behaviour as the bottom connector handler, for the top connector.
    ''' </summary>
    Private Sub lineTop_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        If Button = VB6.MouseButtonConstants.RightButton Then
            intCurrentLogicCellRowIndex = row
            intCurrentLogicCellColIndex = col
            If bolLogicEditorClipboardFilled Then
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = True
            Else
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = False
            End If
            frmScrollForm.uclLogicEditor.LogicEditorPopupMenu.Show(X, Y)
        End If

    End Sub

    Private Sub lineRight_DblClick()
        showEditorForm()
    End Sub

    ''' <summary>
    ''' Same right-button behaviour as the bottom connector handler, for the right connector.
    ''' </summary>
    Private Sub lineRight_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        If Button = VB6.MouseButtonConstants.RightButton Then
            intCurrentLogicCellRowIndex = row
            intCurrentLogicCellColIndex = col
            If bolLogicEditorClipboardFilled Then
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = True
            Else
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = False
            End If
            frmScrollForm.uclLogicEditor.LogicEditorPopupMenu.Show(X, Y)
        End If

    End Sub

    Private Sub lineLeft_DblClick()
        showEditorForm()
    End Sub

    ''' <summary>
    ''' Same right-button behaviour as the bottom connector handler, for the left connector.
    ''' </summary>
    Private Sub lineLeft_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        If Button = VB6.MouseButtonConstants.RightButton Then
            intCurrentLogicCellRowIndex = row
            intCurrentLogicCellColIndex = col
            If bolLogicEditorClipboardFilled Then
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = True
            Else
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = False
            End If
            frmScrollForm.uclLogicEditor.LogicEditorPopupMenu.Show(X, Y)
        End If

    End Sub

    Private Sub uclLogicCellEditor_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.DoubleClick
        showEditorForm()
    End Sub

    ''' <summary>
    ''' A right-click on the control's own background records the position and opens the shared
    ''' popup menu; other buttons do nothing here.
    ''' </summary>
    Private Sub uclLogicCellEditor_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000

        If eventArgs.Button = MouseButtons.Right Then
            intCurrentLogicCellRowIndex = row
            intCurrentLogicCellColIndex = col
            If bolLogicEditorClipboardFilled Then
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = True
            Else
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = False
            End If
            frmScrollForm.uclLogicEditor.LogicEditorPopupMenu.Show(Me.PointToScreen(eventArgs.Location))
        End If
    End Sub

    ''' <summary>
    ''' Highlights this cell, tells the editor it is active, and writes intCurrentLogicCellRow and
    ''' Col. These are separate variables from the RowIndex and ColIndex ones that the mouse-down
    ''' handlers set.
    ''' </summary>
    Private Sub uclLogicCellEditor_GotFocus(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.GotFocus
        For i As Short = 0 To 3
            For j As Short = 1 To 40
                If Not ctl(i, j) Is Nothing Then
                    cells(i, j).BackColor = Color.White
                    cells(i, j).txtName.BackColor = Color.White
                    cells(i, j).txtType.BackColor = Color.White
                    cells(i, j).imgRing.BackColor = Color.White
                End If

            Next
        Next

        Me.txtName.BackColor = ColorGreen
        Me.txtType.BackColor = ColorGreen
        Me.imgRing.Image = ringImages.Images(5)
        Me.imgRing.BackColor = ColorGreen
        Me.BackColor = ColorGreen
        logicEditor.setActiveCell(row, col)
        intCurrentLogicCellRow = row
        intCurrentLogicCellCol = col

        intCurrentLogicIndex = chartId
        intCurrentLogicCellIndex = cellIndex
        bCellSelected = True

    End Sub

    ''' <summary>
    ''' Clears every highlight in the grid and redraws this cell's ring for the unselected state.
    ''' </summary>
    Private Sub uclLogicCellEditor_LostFocus(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.LostFocus

        For i As Short = 0 To 3
            For j As Short = 1 To 40
                If Not ctl(i, j) Is Nothing Then
                    cells(i, j).BackColor = Color.White
                    cells(i, j).txtName.BackColor = Color.White
                    cells(i, j).txtType.BackColor = Color.White
                    cells(i, j).imgRing.BackColor = Color.White
                End If

            Next
        Next

        ' The flag is cleared before setupImage so that an InUse cell gets the unselected ring,
        ' index 1, instead of 4.
        bCellSelected = False

        'Unselect
        imgRing.Image = ringImages.Images(4)
        imgRing.BackColor = Color.White
        BackColor = Color.White
        setupImage()

    End Sub

    Private Sub imgRing_DoubleClick1(sender As Object, e As EventArgs) Handles imgRing.DoubleClick
        showEditorForm()
    End Sub

    Private Sub lblNoImage_DoubleClick(sender As Object, e As EventArgs) Handles lblNoImage.DoubleClick
        showEditorForm()
    End Sub

    ''' <summary>
    ''' Selects the cell without opening a dialog. It sets the same shared variables and active cell
    ''' as GotFocus, but shows ring image 4.
    ''' </summary>
    Private Sub imgRing_Click(sender As Object, e As EventArgs) Handles imgRing.Click
        For i As Short = 0 To 3
            For j As Short = 1 To 40
                If Not ctl(i, j) Is Nothing Then
                    cells(i, j).BackColor = Color.White
                    cells(i, j).txtName.BackColor = Color.White
                    cells(i, j).txtType.BackColor = Color.White
                    cells(i, j).imgRing.BackColor = Color.White
                End If
            Next
        Next
        Me.txtName.BackColor = ColorGreen
        Me.txtType.BackColor = ColorGreen
        Me.imgRing.Image = ringImages.Images(4)
        Me.imgRing.BackColor = ColorGreen
        Me.BackColor = ColorGreen
        logicEditor.setActiveCell(row, col)
        intCurrentLogicCellRow = row
        intCurrentLogicCellCol = col
        cells(row, col).Select()
        bCellSelected = True

        intCurrentLogicIndex = chartId
        intCurrentLogicCellIndex = cellIndex

    End Sub

    ''' <summary>
    ''' A left press highlights the cell, repaints, then opens the editor; a right press opens the
    ''' popup menu. Either way, the block after them re-applies the highlight and the active cell.
    ''' </summary>
    Private Sub imgRing_MouseDown(sender As Object, e As MouseEventArgs) Handles imgRing.MouseDown
        If e.Button = MouseButtons.Left Then
            For i As Short = 0 To 3
                For j As Short = 1 To 40
                    If Not ctl(i, j) Is Nothing Then
                        cells(i, j).BackColor = Color.White
                        cells(i, j).txtName.BackColor = Color.White
                        cells(i, j).txtType.BackColor = Color.White
                        cells(i, j).imgRing.BackColor = Color.White
                    End If
                Next
            Next
            Me.txtName.BackColor = ColorGreen
            Me.txtType.BackColor = ColorGreen
            Me.imgRing.Image = ringImages.Images(5)
            Me.imgRing.BackColor = ColorGreen
            Me.BackColor = ColorGreen
            intCurrentLogicIndex = chartId
            intCurrentLogicCellIndex = cellIndex
            cells(row, col).Select()
            bCellSelected = True
            intCurrentLogicCellRowIndex = row
            intCurrentLogicCellColIndex = col
            frmScrollForm.Update()
            showEditorForm()
            intCurrentLogicCellRowIndex = row
            intCurrentLogicCellColIndex = col
        End If
        If e.Button = MouseButtons.Right Then
            If bolLogicEditorClipboardFilled Then
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = True
            Else
                frmScrollForm.uclLogicEditor.PasteToolStripMenuItem.Visible = False
            End If

            frmScrollForm.uclLogicEditor.LogicEditorPopupMenu.Show(Me.PointToScreen(e.Location))
        End If


        ' This runs for every button, including after the editor dialog closes, and it also calls
        ' setActiveCell, which the left-button branch above does not.
        For i As Short = 0 To 3
            For j As Short = 1 To 40
                If Not ctl(i, j) Is Nothing Then
                    cells(i, j).BackColor = Color.White
                    cells(i, j).txtName.BackColor = Color.White
                    cells(i, j).txtType.BackColor = Color.White
                    cells(i, j).imgRing.BackColor = Color.White
                End If

            Next
        Next

        Me.txtName.BackColor = ColorGreen
        Me.txtType.BackColor = ColorGreen
        Me.imgRing.Image = ringImages.Images(5)
        Me.imgRing.BackColor = ColorGreen
        Me.BackColor = ColorGreen
        logicEditor.setActiveCell(row, col)
        intCurrentLogicCellRow = row
        intCurrentLogicCellCol = col
        intCurrentLogicIndex = chartId
        intCurrentLogicCellIndex = cellIndex
        cells(row, col).Select()
        bCellSelected = True


    End Sub

    ''' <summary>
    ''' Selects the cell in the same way as imgRing_Click; it opens no dialog and leaves that to the
    ''' mouse-down and double-click handlers.
    ''' </summary>
    Private Sub imgCenter_Click(sender As Object, e As EventArgs) Handles imgCenter.Click

        For i As Short = 0 To 3
            For j As Short = 1 To 40
                If Not ctl(i, j) Is Nothing Then
                    cells(i, j).BackColor = Color.White
                    cells(i, j).txtName.BackColor = Color.White
                    cells(i, j).txtType.BackColor = Color.White
                    cells(i, j).imgRing.BackColor = Color.White
                End If

            Next
        Next
        Me.txtName.BackColor = ColorGreen
        Me.txtType.BackColor = ColorGreen
        Me.imgRing.Image = ringImages.Images(4)
        Me.imgRing.BackColor = ColorGreen
        Me.BackColor = ColorGreen
        logicEditor.setActiveCell(row, col)
        intCurrentLogicCellRow = row
        intCurrentLogicCellCol = col
        cells(row, col).Select()
        bCellSelected = True

        intCurrentLogicIndex = chartId
        intCurrentLogicCellIndex = cellIndex

    End Sub


End Class
