Partial Friend Class frmScrollForm
    Inherits Form

	''*********************************************************
	''* PURPOSE: Setup the Logic editor for a chart
	''*********************************************************
	Public Sub loadChart(ByRef chartId As Short)

		Me.Text = "DALVOTO - PlantWatch - Logic Chart Editor (" & Application.ProductVersion.ToString & ")"

		' The extra parentheses pass chartId by value, so the editor cannot change the caller's
		' variable even though both parameters are ByRef.
		Me.uclLogicEditor.loadChart((chartId))

	End Sub

	''*********************************************************
	''* PURPOSE: Refresh a chart
	''*********************************************************
	Public Sub RefreshChart(ByRef chartId As Short)

		' The extra parentheses pass chartId by value, so the caller's variable is left unchanged.
		Me.uclLogicEditor.RefreshChart((chartId))

	End Sub

	'*****************************************************************************************************************
	'* Procedure:       mnuChangeCellType_Click
	'* Type:            Sub (Event)
	'* Input Parameters:
	'*
	'* Output Parameters:  None
	'*
	'*
	'* Possible Values for these parameters:
	'*
	'* Calls:
	'* Called by:
	'*
	'* Description:  Change type of cell at the selected coordinates
	'*               Requires that a cell be selected (point to the cell with the mouse)
	'*
	'*******
	'* Date Created:    10/20/2005
	'*
	'* Revision History:
	'* Date:            By:            Reason:
	'*
	'****************************************************************************************************************
	Public Sub mnuChangeCellType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuChangeCellType.Click
	   
	    ' The row and column indexes are only used while a cell is selected.
	    If (bCellSelected = True) Then
	        Me.uclLogicEditor.DisplaydlgNewCell(intCurrentLogicCellRowIndex, intCurrentLogicCellColIndex)
	    Else
	        MsgBox("No Cell selected to Change Cell Type.", MsgBoxStyle.OkOnly, Nothing)
	    End If
    
    End Sub

	'*****************************************************************************************************************
	'* Procedure:       Sub mnuCopy_Click
	'* Type:            Event (Click event)
	'* Input Parameters:
	'*                  eventSender (System.Object)       - Indicates which control the event originated from
	'*                  eventArgs (System.EventArgs)    - Handles the event
	'*
	'*
	'* Output Parameters:  None
	'*
	'* Possible Values for these parameters:
	'*
	'* Calls:
	'* Called by:
	'*
	'* Description:  Copy a selected logic cell condition to the overall LogicEditor ClipBoard
	'*******
	'* Date Created:    10/20/2005
	'*
	'* Revision History:
	'* Date:            By:            Reason:
	'*
	'****************************************************************************************************************
	Public Sub mnuCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopy.Click

		If (bCellSelected = True) Then

			' Only the source position is recorded here; nothing is copied until Paste, which
			' reads the source cell as it is at that time.
			bolLogicEditorClipboardFilled = True
			intCopyLogicIndex = intCurrentLogicIndex
			intCopyLogicCellIndex = intCurrentLogicCellIndex

		Else
			MsgBox("No Cell selected to Copy.", MsgBoxStyle.OkOnly, Nothing)
		End If

	End Sub

	'*****************************************************************************************************************
	'* Procedure:       Sub mnuPaste_Click
	'* Type:            Event (Click event)
	'* Input Parameters:
	'*                  eventSender (System.Object)       - Indicates which control the event originated from
	'*                  eventArgs (System.EventArgs)    - Handles the event
	'*
	'*
	'* Output Parameters:  None
	'*
	'*
	'* Possible Values for these parameters:
	'*
	'* Calls:
	'* Called by:
	'*
	'* Description: Paste the cell copied by clipboard into the selected cell
	'*******
	'* Date Created:    10/20/2005
	'*
	'* Revision History:
	'* Date:            By:            Reason:
	'*
	'****************************************************************************************************************
	Public Sub mnuPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPaste.Click

		If bCellSelected = True Then

			' The source is the position stored by Copy, and the target is the currently selected
			' cell.
			LogicEditCopy(intCopyLogicIndex, intCopyLogicCellIndex, intCurrentLogicIndex, intCurrentLogicCellIndex, False)
			' Redraw so the pasted cell shows. CShort throws an OverflowException if the index
			' does not fit in a Short.
			Me.uclLogicEditor.RefreshChart(CShort(intCurrentLogicIndex))

		Else
			MsgBox("No Cell selected to Paste.", MsgBoxStyle.OkOnly, Nothing)
		End If

	End Sub

	'*************************************************************************************************
	'* Procedure:       mnuExit_Click
	'* Type:            Sub (Event)
	'* Input Parameters:   None
	'*
	'* Output Parameters:  None
	'*
	'* Possible Values for these parameters:
	'*
	'* Calls:
	'* Called by:
	'*
	'* Description:  Hide this form but before that, check the chart for cells with invalid data.
	'*               If none found, hide the form and show the main form.  Otherwise, report the cell with invalid data.
	'*
	'**********
	'* Date Created:      10-20-2005
	'*
	'* Revision History:
	'* Date:            By:            Reason:
	'*
	'**************************************************************************************************
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click

		Dim intCell As Short

		' Returns 0 when every cell passes the check, otherwise the number of a cell with invalid
		' data.
		intCell = Logic_DataCheck_CheckChart(modDeclaration.intCurrentLogicIndex)

		If intCell = 0 Then
			' Hide rather than Close, so this form instance is kept and not disposed.
			Me.Hide()
			frmMain.Show()
		Else
			' The editor stays open until the reported cell is corrected.
			MsgBox("CELL #" & intCell & " has invalid data")
		End If

	End Sub

	Private Sub DeleteCellToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCellToolStripMenuItem.Click

        ' The editor control does the work; sender and e are passed through unchanged.
        Me.uclLogicEditor.DeleteCellMenuItemCommonLogic(sender, e)

    End Sub

	Private Sub InsertCellAfterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertCellAfterToolStripMenuItem.Click

        Me.uclLogicEditor.InsertCellAfterCellMenuItemCommonLogic(sender, e)

    End Sub

	Private Sub InsertCellBeforeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertCellBeforeToolStripMenuItem.Click

        Me.uclLogicEditor.InsertCellBeforeCellMenuItemCommonLogic(sender, e)

    End Sub

	Private Sub ShiftCellLeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftCellLeftToolStripMenuItem.Click

        Me.uclLogicEditor.ShiftCellLeftCellMenuItemCommonLogic(sender, e)

    End Sub

	Private Sub ShiftCellRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftCellRightToolStripMenuItem.Click

        Me.uclLogicEditor.ShiftCellRightCellMenuItemCommonLogic(sender, e)

    End Sub

End Class
