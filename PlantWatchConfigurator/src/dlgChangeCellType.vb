' Lets the user change the type, name and description of the current logic cell, reading and
' writing shared arrays indexed by intCurrentLogicIndex and intCurrentLogicCellIndex. On load,
' FillDropdowns builds a type list and an icon list in the same order, and findcelltype shows the
' icon for the cell's stored type. The OK button, a double-click on a type and the not-used button
' each write the name, description and chosen type back into those arrays, unless a branch type is
' refused. Action types are stored with an "Action" prefix. Each of these closes the form and asks
' the logic editor to redraw that chart, leaving okClicked and cancelClicked to show how the
' dialog ended.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class dlgChangeCellType
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds one image per lstType item at the same index, so a list position also selects its
    ''' icon.
    ''' </summary>
    Dim iconImages As ImageList
    ''' <summary>
    ''' okClicked and cancelClicked are set as opposites before every close, so a caller can read
    ''' either one after the dialog returns; cancelClicked is an Object holding that Boolean.
    ''' </summary>
    Public okClicked As Boolean
    Public cancelClicked As Object
    Public chartId As Short
    Dim cellIndex As Short

    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        okClicked = False
        cancelClicked = Not okClicked
        Me.Close()
    End Sub

    Public Sub setCellIndex(ByRef index_ As Short)

    End Sub

    ''' <summary>
    ''' Each name is tested in its own If rather than an ElseIf chain, so every comparison runs and
    ''' any exact match leaves value True; for example "Math" gives True.
    ''' </summary>
    Private Function SearchForCellType(ByRef NewCellType As String) As Boolean
        Dim value As Boolean = False
        If NewCellType = "If" Then
            value = True
        End If
        If NewCellType = "IfThen" Then
            value = True
        End If
        If NewCellType = "Math" Then
            value = True
        End If
        If NewCellType = "FileManager" Then
            value = True
        End If
        If NewCellType = "Split" Then
            value = True
        End If
        If NewCellType = "DBBrowser" Then
            value = True
        End If
        If NewCellType = "StoredProcedure" Then
            value = True
        End If
        If NewCellType = "SubString" Then
            value = True
        End If

        If NewCellType = "List" Then
            value = True
        End If

        If NewCellType = "NoOperation" Then
            value = True
        End If

        If NewCellType = "UnUsed" Then
            value = True
        End If

        If NewCellType = "PrintBarcode" Then
            value = True
        End If

        If NewCellType = "NetworkPrint" Then
            value = True
        End If

        If NewCellType = "LoadWebPage" Then
            value = True
        End If

        If NewCellType = "Birth" Then
            value = True
        End If
        If NewCellType = "ConsumeMaterial" Then
            value = True
        End If
        If NewCellType = "CollectDataPoint" Then
            value = True
        End If

        If NewCellType = "PartXfer" Then
            value = True
        End If

        If NewCellType = "WriteToDevice" Then
            value = True
        End If

        If NewCellType = "WriteToIO" Then
            value = True
        End If

        If NewCellType = "WriteToOPC" Then
            value = True
        End If

        If NewCellType = "WriteToPLC" Then
            value = True
        End If

        If NewCellType = "WriteToFile" Then
            value = True
        End If

        If NewCellType = "ReadFromFile" Then
            value = True
        End If

        If NewCellType = "TriggerExe" Then
            value = True
        End If

        If NewCellType = "UnconsumeMaterial" Then
            value = True
        End If


        If NewCellType = "LotManagement" Then
            value = True
        End If

        If value Then
            Return True
        End If
        Return (False)

    End Function
    ''' <summary>
    ''' This is the subset of types stored with an "Action" prefix by the save handlers; for example
    ''' "Birth" gives True and is saved as "ActionBirth", while "Math" gives False and is saved
    ''' unchanged.
    ''' </summary>
    Private Function SearchForActionCellType(ByRef NewCellType As String) As Boolean
        Dim value As Boolean = False
        If NewCellType = "Birth" Then
            value = True
        End If
        If NewCellType = "ConsumeMaterial" Then
            value = True
        End If
        If NewCellType = "CollectDataPoint" Then
            value = True
        End If

        If NewCellType = "PartXfer" Then
            value = True
        End If

        If NewCellType = "WriteToDevice" Then
            value = True
        End If


        If NewCellType = "WriteToIO" Then
            value = True
        End If

        If NewCellType = "WriteToOPC" Then
            value = True
        End If

        If NewCellType = "WriteToPLC" Then
            value = True
        End If

        If NewCellType = "WriteToFile" Then
            value = True
        End If

        If NewCellType = "ReadFromFile" Then
            value = True
        End If
        If NewCellType = "TriggerExe" Then
            value = True
        End If
        If NewCellType = "UnconsumeMaterial" Then
            value = True
        End If

        If NewCellType = "LotManagement" Then
            value = True
        End If

        Return value

    End Function
    ''' <summary>
    ''' Looks up the icon at the same position as the matching list item. Returns Nothing when no
    ''' item equals celltype, with or without the "Action" prefix.
    ''' </summary>
    Function findcelltype(ByVal celltype As String) As Image
        Dim count As Short
        For count = 0 To lstType.Items.Count - 1

            ' Stored action types carry the prefix, so "ActionBirth" matches the list item "Birth"
            ' at index 20 and returns the icon at index 20. Or evaluates both sides on every pass.
            If lstType.Items(count) = celltype Or ("Action" & lstType.Items(count).ToString()) = celltype Then
                Return iconImages.Images(count)
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Runs once when the form opens and fills the controls from the current cell.
    ''' </summary>
    Private Sub dlgChangeCellType_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        iconImages = New ImageList

        ' This must run before findcelltype, because the lookup walks lstType and indexes
        ' iconImages.
        FillDropdowns()

        'Set Default Value for Cell and combobox
        txtName.Text = strLogicCellName(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex)
        txtDescription.Text = strLogicCellDescription(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex)
        ' These assignments replace the text just read from the arrays, so the boxes end up
        ' showing publictxtname and publicdescription.
        txtName.Text = publictxtname
        txtDescription.Text = publicdescription
        ' The icon is found by the cell's stored type string; when no item matches, Nothing is
        ' returned and the picture box stays empty.
        pbIconImage.Image = findcelltype(strLogicCellType(intCurrentLogicIndex, intCurrentLogicCellIndex))
    End Sub

    ''' <summary>
    ''' Builds two parallel lists of 27 entries each; the position of a type in lstType must equal
    ''' the position of its icon in iconImages, so a new type needs an entry at the same place in
    ''' both.
    ''' </summary>
    Private Sub FillDropdowns()

        lstType.Items.Clear()

        lstType.Items.Add("Split")
        lstType.Items.Add("If")
        lstType.Items.Add("IfThen")
        lstType.Items.Add("Math")
        lstType.Items.Add("SubString")
        lstType.Items.Add("List")
        lstType.Items.Add("FileManager")

        lstType.Items.Add("WriteToDevice")
        lstType.Items.Add("WriteToIO")
        lstType.Items.Add("WriteToOPC")
        lstType.Items.Add("WriteToPLC")
        lstType.Items.Add("WriteToFile")
        lstType.Items.Add("ReadFromFile")
        lstType.Items.Add("DBBrowser")
        lstType.Items.Add("StoredProcedure")
        lstType.Items.Add("PrintBarcode")
        lstType.Items.Add("NetworkPrint")
        lstType.Items.Add("TriggerExe")
        lstType.Items.Add("LoadWebPage")
        lstType.Items.Add("ScreenControl")

        lstType.Items.Add("Birth")
        lstType.Items.Add("ConsumeMaterial")
        lstType.Items.Add("CollectDataPoint")

        lstType.Items.Add("UnconsumeMaterial")
        lstType.Items.Add("LotManagement")

        lstType.Items.Add("NoOperation")
        lstType.Items.Add("UnUsed")


        ' Clearing first makes the image list start at index 0, in step with the freshly cleared
        ' type list.
        iconImages.Images.Clear()
        pbIconImage.Image = Nothing

        ' Images added to the ImageList are stored at 132 by 132 pixels.
        iconImages.ImageSize = New Size(132, 132)

        iconImages.Images.Add(My.Resources.Split)
        iconImages.Images.Add(My.Resources._If)
        iconImages.Images.Add(My.Resources.IfThen)
        iconImages.Images.Add(My.Resources.Math)
        iconImages.Images.Add(My.Resources.SubString)
        iconImages.Images.Add(My.Resources.List)
        iconImages.Images.Add(My.Resources.FileManager)

        iconImages.Images.Add(My.Resources.ActionWriteToDevice)
        iconImages.Images.Add(My.Resources.ActionWriteToIO)
        iconImages.Images.Add(My.Resources.ActionWriteToOPC)
        iconImages.Images.Add(My.Resources.ActionWriteToOPC)
        iconImages.Images.Add(My.Resources.ActionWriteToFile)
        iconImages.Images.Add(My.Resources.ActionReadFromFile)
        iconImages.Images.Add(My.Resources.DBBrowser)
        iconImages.Images.Add(My.Resources.StoredProcedure)
        iconImages.Images.Add(My.Resources.PrintBarcode)
        iconImages.Images.Add(My.Resources.NetworkPrint)
        iconImages.Images.Add(My.Resources.ActionTriggerExe)
        iconImages.Images.Add(My.Resources.LoadWebPage)
        iconImages.Images.Add(My.Resources.ScreenControl)

        iconImages.Images.Add(My.Resources.ActionBirth)
        iconImages.Images.Add(My.Resources.ActionConsumeMaterial)
        iconImages.Images.Add(My.Resources.ActionCollectDataPoint)

        iconImages.Images.Add(My.Resources.ActionUnconsumeMaterial)
        iconImages.Images.Add(My.Resources.ActionLotManagement)

        iconImages.Images.Add(My.Resources.NoOperation)
        iconImages.Images.Add(My.Resources.UnUsed)


    End Sub

    ''' <summary>
    ''' Validates the chosen type, writes the cell's fields into the shared arrays, then closes and
    ''' redraws the chart.
    ''' </summary>
    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        Dim cellFound, ActionCellFound As Boolean
        Dim message As String
        cellFound = False
        ActionCellFound = False
        cellFound = SearchForCellType(lstType.Text)
        ActionCellFound = SearchForActionCellType(lstType.Text)
        ' Split and If are refused for cell indexes 21 through 30, which the message calls the
        ' third row. The box offers only OK, so the handler returns with the dialog still open and
        ' nothing saved.
        If ((intCurrentLogicCellIndex >= 21) And (intCurrentLogicCellIndex <= 30)) Then
            If (lstType.Text = "Split") Or (lstType.Text = "If") Then
                message = "You are attmpting to change a cell type to a branch  ('Split' or 'If') cell in the third row.  Logic can not branch from the third row!  "
                If MessageBox.Show(message, "Logic Exception - Change Branch Cell", MessageBoxButtons.OK) = System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If
        End If

        ' The flags are set before the arrays are written, so they show a completed change once
        ' the form closes.
        okClicked = True
        cancelClicked = Not okClicked
        strLogicCellName(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtName.Text
        strLogicCellDescription(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtDescription.Text
        ' For example, choosing "WriteToIO" stores "ActionWriteToIO", which findcelltype maps back
        ' to the same list item the next time the dialog opens.
        If ActionCellFound Then
            strLogicCellType(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Action" + lstType.Text
        Else
            strLogicCellType(intCurrentLogicIndex, intCurrentLogicCellIndex) = lstType.Text
        End If
        ' Closing a dialog shown with ShowDialog does not dispose it, so the form and its flags outlive the click.
        Me.Close()
        ' The chart is redrawn after the arrays are updated, so it picks up the new name,
        ' description and type.
        frmScrollForm.uclLogicEditor.RefreshChart(CShort(intCurrentLogicIndex))

    End Sub

    Private Sub lstType_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstType.MouseClick

        ' The selected index selects the icon because both lists share the same order; it is -1
        ' when no item is selected.
        If lstType.SelectedIndex >= 0 Then pbIconImage.Image = iconImages.Images(lstType.SelectedIndex)
    End Sub

    ''' <summary>
    ''' This also fires when SelectedIndex is set in code, as btnNotUsed_Click does, so the icon
    ''' follows that change too.
    ''' </summary>
    Private Sub lstType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstType.SelectedValueChanged

        pbIconImage.Image = iconImages.Images(lstType.SelectedIndex)
    End Sub

    ''' <summary>
    ''' A double-click commits the selection in the same way as the OK button, with the same branch
    ''' check applied first.
    ''' </summary>
    Private Sub lstType_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstType.MouseDoubleClick
        Dim cellFound, ActionCellFound As Boolean
        Dim message As String
        cellFound = False
        ActionCellFound = False
        ' The branch check runs before anything is written, so a refused Split or If leaves the
        ' arrays untouched.
        If ((intCurrentLogicCellIndex >= 21) And (intCurrentLogicCellIndex <= 30)) Then
            If (lstType.Text = "Split") Or (lstType.Text = "If") Then
                message = "You are attmpting to change a cell type to a branch  ('Split' or 'If') cell in the third row.  Logic can not branch from the third row!  "
                If MessageBox.Show(message, "Logic Exception - Change Branch Cell", MessageBoxButtons.OK) = System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If
        End If
        ' Only ActionCellFound decides the stored form of the type below.
        cellFound = SearchForCellType(lstType.Text)
        ActionCellFound = SearchForActionCellType(lstType.Text)
        okClicked = True
        cancelClicked = Not okClicked
        strLogicCellName(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtName.Text
        strLogicCellDescription(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtDescription.Text
        If ActionCellFound Then
            strLogicCellType(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Action" + lstType.Text
        Else
            strLogicCellType(intCurrentLogicIndex, intCurrentLogicCellIndex) = lstType.Text
        End If
        Me.Close()
        frmScrollForm.uclLogicEditor.RefreshChart(CShort(intCurrentLogicIndex))

    End Sub

    ''' <summary>
    ''' Marks the cell as unused in one click, without going through the type list.
    ''' </summary>
    Private Sub btnNotUsed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotUsed.Click
        Dim cellFound, ActionCellFound As Boolean
        cellFound = False
        ActionCellFound = False

        ' Count - 1 is 26 here, the last position in both lists, which holds "UnUsed" and its
        ' icon.
        pbIconImage.Image = iconImages.Images(iconImages.Images.Count - 1)
        ' Setting SelectedIndex also changes lstType.Text to "UnUsed" before the searches below
        ' read it.
        lstType.SelectedIndex = iconImages.Images.Count - 1
        cellFound = SearchForCellType(lstType.Text)
        ' "UnUsed" is not an action type, so it is stored without the prefix. It is not Split or
        ' If either, so no row check is needed.
        ActionCellFound = SearchForActionCellType(lstType.Text)
        okClicked = True
        cancelClicked = Not okClicked
        strLogicCellName(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtName.Text
        strLogicCellDescription(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtDescription.Text
        If ActionCellFound Then
            strLogicCellType(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Action" + lstType.Text
        Else
            strLogicCellType(intCurrentLogicIndex, intCurrentLogicCellIndex) = lstType.Text
        End If
        Me.Close()
        ' As in the other save paths, the redraw follows the array writes so the unused cell
        ' appears on the chart.
        frmScrollForm.uclLogicEditor.RefreshChart(CShort(intCurrentLogicIndex))
    End Sub
End Class
