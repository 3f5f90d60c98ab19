' Lets the user pick a logic cell type from a list with preview icons, then writes the cell's
' name, description and type into the shared strLogicCell tables at (chartId, cellIndex) and
' closes. The caller must set chartId and call setCellIndex before the form loads, because Load
' builds the default name from cellIndex. The OK button, a double-click on the list and the
' not-used button all commit the same way: classify the type, set okClicked, then store the type,
' with an "Action" prefix for action types. OK and double-click first refuse Split or If cells
' when intCurrentLogicCellIndex is in 21 to 30, and the not-used button also refreshes the chart.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.String
''' <summary>
''' Dialog that stores a chosen cell type, name and description into the shared logic-cell tables at
''' (chartId, cellIndex) and closes, which leaves a dialog shown with ShowDialog undisposed, so the caller can read okClicked or cancelCLicked
''' afterwards.
''' </summary>
Friend Class dlgNewCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds the preview images in the same order as the lstType items, so an item's SelectedIndex
	''' is also its image index.
	''' </summary>
	Dim iconImages As ImageList
	''' <summary>
	''' Second index into the logic-cell tables. It must be set through setCellIndex before Load
	''' runs.
	''' </summary>
	Private cellIndex As Short

	''' <summary>
	''' Every commit or cancel path sets these two flags as opposites before Close. If the form is
	''' closed any other way, such as from the title bar, both keep their initial False.
	''' </summary>
	Public okClicked, cancelCLicked As Boolean
	''' <summary>
	''' First index into the logic-cell tables. It is public so the caller can set it before showing
	''' the form.
	''' </summary>
	Public chartId As Short
	''' <summary>
	''' Cancel writes nothing to the logic-cell tables.
	''' </summary>
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        okClicked = False
        cancelCLicked = Not okClicked
        Me.Close()
    End Sub
    Public Sub setCellIndex(ByRef index_ As Short)
        cellIndex = index_
    End Sub


    ''' <summary>
    ''' Splits a two-digit index into its tens and units digits, for example 23 gives "Cell 2 3" and
    ''' 7 gives "Cell 0 7". The Short argument arrives as a String under Option Strict Off, and the
    ''' \ operator converts it back to a number.
    ''' </summary>
    Private Function CellNLabel(ByVal idx As String) As String
        Dim i1, i2 As Short
        i1 = idx \ 10
        i2 = idx - i1 * 10

        CellNLabel = "Cell " & i1.ToString & " " & i2.ToString

    End Function
    Private Sub dlgNewCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' This default name is only a starting value, and the user can overwrite it before
        ' committing.
        txtName.Text = CellNLabel(cellIndex)
        setCellIndex(cellIndex)
        chartId = chartId
        ' Each load creates a fresh ImageList, so FillDropdowns must run after this line.
        iconImages = New ImageList
        FillDropdowns()
    End Sub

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


        iconImages.Images.Clear()
        pbIconImage.Image = Nothing

        ' The size is set before any image is added, so every stored image is 132 by 132 pixels.
        iconImages.ImageSize = New Drawing.Size(132, 132)

		' These images must match the lstType items above one for one, 27 of each. A new type
		' needs its image at the same position, and UnUsed must stay last for btnNotUsed.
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

        Exit Sub


    End Sub
    ''' <summary>
    ''' Returns True only on an exact, case-sensitive match with one of the listed names. PartXfer
    ''' is accepted even though lstType does not offer it, and StoredProcedure returns False.
    ''' </summary>
    Private Function SearchForCellType(ByRef NewCellType As String) As Boolean
        Dim SearchCell As Boolean

        SearchCell = False

        If NewCellType = "If" Then SearchCell = True
        If NewCellType = "IfThen" Then SearchCell = True
        If NewCellType = "Math" Then SearchCell = True
        If NewCellType = "FileManager" Then SearchCell = True
        If NewCellType = "Split" Then SearchCell = True
        If NewCellType = "DBBrowser" Then SearchCell = True
        If NewCellType = "SubString" Then SearchCell = True
        If NewCellType = "List" Then SearchCell = True
        If NewCellType = "NoOperation" Then SearchCell = True
        If NewCellType = "UnUsed" Then SearchCell = True
        If NewCellType = "PrintBarcode" Then SearchCell = True
        If NewCellType = "NetworkPrint" Then SearchCell = True
        If NewCellType = "Birth" Then SearchCell = True
        If NewCellType = "ConsumeMaterial" Then SearchCell = True
        If NewCellType = "CollectDataPoint" Then SearchCell = True
        If NewCellType = "PartXfer" Then SearchCell = True
		
		If NewCellType = "WriteToDevice" Then SearchCell = True
		If NewCellType = "WriteToIO" Then SearchCell = True
		If NewCellType = "WriteToOPC" Then SearchCell = True
		If NewCellType = "WriteToPLC" Then SearchCell = True
		If NewCellType = "WriteToFile" Then SearchCell = True
		If NewCellType = "ReadFromFile" Then SearchCell = True
		If NewCellType = "TriggerExe" Then SearchCell = True
		If NewCellType = "LoadWebPage" Then SearchCell = True
		If NewCellType = "ScreenControl" Then SearchCell = True
		If NewCellType = "UnconsumeMaterial" Then SearchCell = True
        If NewCellType = "LotManagement" Then SearchCell = True
		
		
        If SearchCell Then
            SearchForCellType = True
            Exit Function
        Else
            SearchForCellType = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Checks a subset of the names above. A True result is what adds the "Action" prefix to the
    ''' stored type.
    ''' </summary>
    Private Function SearchForActionCellType(ByRef NewCellType As String) As Boolean
        Dim SearchCell As Boolean

        SearchCell = False
		
		If NewCellType = "Birth" Then SearchCell = True
		If NewCellType = "ConsumeMaterial" Then SearchCell = True
		If NewCellType = "CollectDataPoint" Then SearchCell = True
		If NewCellType = "PartXfer" Then SearchCell = True
		
		If NewCellType = "WriteToDevice" Then SearchCell = True
		If NewCellType = "WriteToIO" Then SearchCell = True
		If NewCellType = "WriteToOPC" Then SearchCell = True
		If NewCellType = "WriteToPLC" Then SearchCell = True
		If NewCellType = "WriteToFile" Then SearchCell = True
		If NewCellType = "ReadFromFile" Then SearchCell = True
		If NewCellType = "TriggerExe" Then SearchCell = True
        If NewCellType = "UnconsumeMaterial" Then SearchCell = True
        If NewCellType = "LotManagement" Then SearchCell = True
		
		SearchForActionCellType = SearchCell
		
		
	End Function
	

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        Dim rtval, rtvalA As Boolean
        Dim strX As String

        rtval = False 'CELL IS NOT FOUND
        rtvalA = False 'ACTUION CELL IS NOT FOUND

        strX = lstType.Text

        rtval = SearchForCellType(strX)

        strX = lstType.Text
        rtvalA = SearchForActionCellType(strX)


        ' The range check uses the shared intCurrentLogicCellIndex rather than cellIndex, and both
        ' 21 and 30 are inside the range. The message box offers only OK, so Return always runs
        ' here. The dialog then stays open with its flags and the tables unchanged.
        If ((intCurrentLogicCellIndex >= 21) And (intCurrentLogicCellIndex <= 30)) Then 'cannot add links on the 3rd row.  
            If lstType.Text = "Split" Or lstType.Text = "If" Then
                Dim strTitle As String = "You are attmpting to add a branch  ('Split' or 'If') cell to the third row.  Logic can not branch from the third row!  "
                Select Case MessageBox.Show(strTitle, "Logic Exception - Insert Branch Cell", MessageBoxButtons.OK)
                    Case Windows.Forms.DialogResult.OK
                        Return
                End Select

            End If
        End If

        ' The flags are set before the tables are written, so the caller sees okClicked only after
        ' a commit that passed the row check.
        okClicked = True
        cancelCLicked = Not okClicked
		
		
		
		'CELL NAME, TYPE, DESCRIPTION ARE SET UP IN VARIABLE


        strLogicCellName(chartId, cellIndex) = txtName.Text
        strLogicCellDescription(chartId, cellIndex) = txtDescription.Text
        ' For example, "Birth" is stored as "ActionBirth", while "DBBrowser" is stored unchanged
        ' because it is not in the action subset.
        If rtvalA = True Then 'SET THE CORRECT PREFIX
            strLogicCellType(chartId, cellIndex) = "Action" & lstType.Text
        Else
            strLogicCellType(chartId, cellIndex) = lstType.Text
        End If

        ' Closing a dialog shown with ShowDialog does not dispose it, so the caller can still read its public fields.
        Me.Close()


        Exit Sub

    End Sub

    Private Sub lstType_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstType.MouseClick
        ' SelectedIndex is -1 when no item is selected, so the image is only set for a selection.
        If lstType.SelectedIndex >= 0 Then pbIconImage.Image = iconImages.Images(lstType.SelectedIndex)
    End Sub

    Private Sub lstType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstType.SelectedValueChanged
        ' This event also fires on keyboard and programmatic selection changes, such as btnNotUsed
        ' setting SelectedIndex, so the preview follows those changes as well.
        pbIconImage.Image = iconImages.Images(lstType.SelectedIndex)

    End Sub

    ''' <summary>
    ''' A double-click commits the choice directly. It repeats the OK steps, so any change to one
    ''' handler must be mirrored in the other.
    ''' </summary>
    Private Sub lstType_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstType.MouseDoubleClick
        Dim rtval, rtvalA As Boolean
        Dim strX As String

        rtval = False 'CELL IS nOT FOund
        rtvalA = False

        strX = lstType.Text

        rtval = SearchForCellType(strX)

        strX = lstType.Text
        rtvalA = SearchForActionCellType(strX)


        If ((intCurrentLogicCellIndex >= 21) And (intCurrentLogicCellIndex <= 30)) Then 'cannot add links on the 3rd row.  
            If lstType.Text = "Split" Or lstType.Text = "If" Then
                Dim strTitle As String = "You are attmpting to add a branch  ('Split' or 'If') cell to the third row.  Logic can not branch from the third row!  "
                Select Case MessageBox.Show(strTitle, "Logic Exception - Insert Branch Cell", MessageBoxButtons.OK)
                    Case Windows.Forms.DialogResult.OK
                        Return
                End Select

            End If
        End If

        okClicked = True
        cancelCLicked = Not okClicked

        strLogicCellName(chartId, cellIndex) = txtName.Text
        strLogicCellDescription(chartId, cellIndex) = txtDescription.Text
        If rtvalA = True Then 'SET THE CORRECT PREFIX
            strLogicCellType(chartId, cellIndex) = "Action" & lstType.Text
        Else
            strLogicCellType(chartId, cellIndex) = lstType.Text
        End If
        Me.Close()


        Exit Sub

    End Sub

    Private Sub btnNotUsed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotUsed.Click
        Dim rtval, rtvalA As Boolean
        Dim strX As String

        rtval = False 'CELL IS NOT FOUND
        rtvalA = False 'ACTUION CELL IS NOT FOUND

        ' Count - 1 is 26, which is UnUsed's position, because the image list and lstType are kept
        ' parallel.
        pbIconImage.Image = iconImages.Images(iconImages.Images.Count - 1)
        ' Setting SelectedIndex raises SelectedValueChanged, which sets the same image again.
        ' lstType.Text then reads "UnUsed" for the checks below.
        lstType.SelectedIndex = iconImages.Images.Count - 1

        strX = lstType.Text

        rtval = SearchForCellType(strX)

        strX = lstType.Text
        rtvalA = SearchForActionCellType(strX)


        okClicked = True
        cancelCLicked = Not okClicked


        ' No third-row check runs here.
        strLogicCellName(chartId, cellIndex) = txtName.Text
        strLogicCellDescription(chartId, cellIndex) = txtDescription.Text
        ' UnUsed is not in the action subset, so it is stored without a prefix.
        If rtvalA = True Then 'SET THE CORRECT PREFIX
            strLogicCellType(chartId, cellIndex) = "Action" & lstType.Text
        Else
            strLogicCellType(chartId, cellIndex) = lstType.Text
        End If

        Me.Close()
        ' The refresh runs after the tables are written, so the chart for intCurrentLogicIndex
        ' draws the updated cell.
        frmScrollForm.uclLogicEditor.RefreshChart(CShort(intCurrentLogicIndex))

        Exit Sub
    End Sub
End Class
