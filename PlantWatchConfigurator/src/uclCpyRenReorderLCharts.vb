' Lets the user copy, delete, rename, move up or reassign to another device the logic charts that
' belong to the currently selected station and device. The work is done on shared 1-based arrays
' such as strLogicName, strLogicStation and strLogicAssociatedDeviceName, which are indexed by
' intCurrentLogicIndex. Selecting a list entry sets that index and enables the action buttons.
' Every change then goes through UpdateList, which rebuilds the filtered list and disables the
' buttons again, so a chart must be selected anew before the next action. InitData must be called
' to fill the list.
Option Strict Off
Option Explicit On
Partial Public Class uclCpyRenReorderLCharts
	Inherits System.Windows.Forms.UserControl
	
	Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click
        ' The third argument is 0 because copy uses only the selected chart's index.
        LogicChartManagement("Copy", intCurrentLogicIndex, 0)
		' Rebuilding the list clears the selection, so the user must pick a chart again before the
		' next action.
		UpdateList()
	End Sub
	
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        LogicChartManagement("Delete", intCurrentLogicIndex, 0)
		UpdateList()
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		ExitCpyRenReorder()
	End Sub
	
	''' <summary>
	''' Hides this control, resets the editor panel and refreshes the tree on frmMain so that the
	''' main form shows the changed chart data.
	''' </summary>
	Private Sub ExitCpyRenReorder()
		frmMain.UclCpyRenReorderLCharts.Visible = False
		
		frmMain.ResetEditorPanel()
		
		frmMain.RefreshTreeData()
	End Sub
	
	Private Sub cmdMoveUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMoveUp.Click
        ' intLogicShiftPriorIndex is the array index of the previous chart on the same station and
        ' device, found in lstName_SelectedIndexChanged. Move Up is enabled only when that index
        ' is nonzero.
        LogicChartManagement("Switch", intCurrentLogicIndex, intLogicShiftPriorIndex)
		UpdateList()
	End Sub
	
	Private Sub cmdRename_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRename.Click
		cmdConfirmNewName.Visible = True
		cmdCancelNewName.Visible = True
		txtRenameNewName.Visible = True
        ' Fills the box with the current name so the user edits it rather than typing it again.
        txtRenameNewName.Text = strLogicName(intCurrentLogicIndex)
		lblNewName.Visible = True
    End Sub

    Public Sub InitData()
        UpdateList()
    End Sub

    Private Sub cmdConfirmNewName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConfirmNewName.Click
		' An empty name is rejected before the duplicate check.
		If Len(txtRenameNewName.Text) > 0 Then
            If Not CheckForDuplicateLogicChart((txtRenameNewName.Text)) Then
                ' The name is written straight into the shared array. UpdateList then shows it in
                ' the list.
                strLogicName(intCurrentLogicIndex) = txtRenameNewName.Text

                cmdConfirmNewName.Visible = False
                cmdCancelNewName.Visible = False
                txtRenameNewName.Visible = False
                lblNewName.Visible = False

                'make call to whatever we call when we want to rescan our list and update listboxes and param data
                UpdateList()
            Else
                'error message, name is invalid
                MsgBox("New chart name must be unique")
            End If
        Else
            'error message, name is invalid
            MsgBox("New chart name must be at least one char long")
        End If
	End Sub
	
	Private Sub cmdCancelNewName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelNewName.Click
		cmdConfirmNewName.Visible = False
		cmdCancelNewName.Visible = False
		txtRenameNewName.Visible = False
		lblNewName.Visible = False
		' Unlike cancelling a device change, this also rebuilds the list and clears the selection.
		UpdateList()
	End Sub
	
	Private Sub cmdChangeAssociatedDevice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChangeAssociatedDevice.Click
		
		Dim intIdx As Short
		
		cboNewDevice.Items.Clear()
		
		' If there are no devices, the loop does nothing and the combo box stays empty, but the
		' controls below are still shown.
		For intIdx = 1 To intCurrentNumberOfDevices
			cboNewDevice.Items.Add(strDeviceName(intIdx))
			lblNewDevice.Visible = True
			cboNewDevice.Visible = True
			cmdConfirmChangeAssociatedDevice.Visible = True
			cmdCancelChangeAssociatedDevice.Visible = True
		Next intIdx
		
		lblNewDevice.Visible = True
		cboNewDevice.Visible = True
		cmdConfirmChangeAssociatedDevice.Visible = True
		cmdCancelChangeAssociatedDevice.Visible = True
	End Sub
	
	Private Sub cmdConfirmChangeAssociatedDevice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConfirmChangeAssociatedDevice.Click
		Dim strTestName As String
		Dim blnDeviceFound As Boolean
		Dim intIdx As Short
		Dim intDeviceIdx As Short
		
		If cboNewDevice.Text <> "" Then
			blnDeviceFound = False
			strTestName = cboNewDevice.Text
			
			' The typed or selected text must exactly match a device name, so free text typed into
			' the combo box that names no device is refused.
			For intIdx = 1 To intCurrentNumberOfDevices
				If strTestName = strDeviceName(intIdx) Then
					blnDeviceFound = True
					intDeviceIdx = intIdx
					Exit For
				End If
			Next intIdx
			
			If Not blnDeviceFound Then
				MsgBox("You must select a valid device")
			Else
				' The list filters on the current device, so a chart moved to another device drops
				' out of the list when it is rebuilt.
				strLogicAssociatedDeviceName(intCurrentLogicIndex) = strDeviceName(intDeviceIdx)
				
				UpdateList()
			End If
		Else
			MsgBox("You must select a device")
		End If
	End Sub
	
	Private Sub cmdCancelChangeAssociatedDevice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelChangeAssociatedDevice.Click
		lblNewDevice.Visible = False
		cboNewDevice.Visible = False
		cmdConfirmChangeAssociatedDevice.Visible = False
		cmdCancelChangeAssociatedDevice.Visible = False
	End Sub
	
	Private Sub lstName_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstName.SelectedIndexChanged
		
		Dim intIdx As Short
		Dim intIndex As Short
		Dim intOldIdx As Short
		
		' The chart is found by its name, and the first match wins. This relies on names being
		' unique, which the rename check enforces.
		For intIdx = 1 To intCurrentNumberOfLogics
			If lstName.Text = strLogicName(intIdx) Then
				
				lblAssociatedDeviceName.Text = strLogicAssociatedDeviceName(intIdx)
				lblAssociatedDeviceDescription.Text = strLogicDescription(intIdx)
				intCurrentLogicIndex = intIdx
				
				cmdRename.Enabled = True
				cmdDelete.Enabled = True
				cmdCopy.Enabled = True
				cmdChangeAssociatedDevice.Enabled = True
				
				
				'start new code 4/4/2015
				
				'First make sure that we are not the first one of our associated logic charts on this device - highest priority on the particular device
				intOldIdx = 0
				cmdMoveUp.Enabled = False
				intLogicShiftPriorIndex = 0
				If intCurrentNumberOfLogics > 0 Then
					For intIndex = 1 To intCurrentNumberOfLogics
						If strLogicStation(intIndex) = strStationName(intCurrentStationIndex) And strLogicAssociatedDeviceName(intIndex) = strDeviceName(intCurrentDeviceIndex) Then
							If lstName.Text = strLogicName(intIndex) Then
								If intOldIdx <> 0 Then
									intLogicShiftPriorIndex = intOldIdx
									cmdMoveUp.Enabled = True
								End If
								Exit For
							Else
								intOldIdx = intIndex
							End If
						End If
					Next intIndex
				End If
				
				'end new code 4/4/2015
				
				Exit For
			End If
		Next intIdx
	End Sub
	
	Private Sub UpdateList()
		
		Dim intIdx As Short
		Dim intNumberOfLogicsWithThisDeviceAndStation As Short
		
		lstName.Items.Clear()
		
		intNumberOfLogicsWithThisDeviceAndStation = 0
		
		If intCurrentNumberOfLogics > 0 Then
			For intIdx = 1 To intCurrentNumberOfLogics
				' A chart is listed only when both its station and its associated device match the
				' current ones.
				If strLogicStation(intIdx) = strStationName(intCurrentStationIndex) And strLogicAssociatedDeviceName(intIdx) = strDeviceName(intCurrentDeviceIndex) Then
					lstName.Items.Add(strLogicName(intIdx))
					intNumberOfLogicsWithThisDeviceAndStation = intNumberOfLogicsWithThisDeviceAndStation + 1
				End If
			Next intIdx
		End If
		
		lblAssociatedDeviceName.Text = strDeviceName(intCurrentDeviceIndex)
		lblAssociatedDeviceDescription.Text = strDeviceDescription(intCurrentDeviceIndex)
		
		'start new code 4/4/2015
		
		cmdMoveUp.Enabled = False
		cmdRename.Enabled = False
		cmdDelete.Enabled = False
		cmdCopy.Enabled = False
		cmdChangeAssociatedDevice.Enabled = False
		
		cmdConfirmChangeAssociatedDevice.Visible = False
		cmdCancelChangeAssociatedDevice.Visible = False
		lblNewDevice.Visible = False
		cboNewDevice.Visible = False
		
		cmdConfirmNewName.Visible = False
		cmdCancelNewName.Visible = False
		lblNewName.Visible = False
		txtRenameNewName.Text = ""
		txtRenameNewName.Visible = False
		
		lblNewDevice.Visible = False
		cboNewDevice.Visible = False
		
		' Clearing this value stops a later Move Up from using a prior index left over from an
		' earlier selection.
		intLogicShiftPriorIndex = 0
		'end new code 4/4/2015
		
	End Sub

	''' <summary>
	''' Nothing is loaded here. The list is filled only by InitData.
	''' </summary>
	Private Sub uclCpyRenReorderLCharts_Load(sender As Object, e As EventArgs) Handles MyBase.Load

	End Sub
End Class
