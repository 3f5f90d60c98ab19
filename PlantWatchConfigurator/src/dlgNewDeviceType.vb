' Lets the user pick the type of a new device and opens the matching editor on the main form. On
' OK, it writes the chosen text and the current station name into the next device slot (one past
' intCurrentNumberOfDevices) of the shared arrays. It then sets the shared TreeEditOrNewMode to
' "Create", closes the other user controls and shows the editor for that type. InitData must fill
' the dropdown before the dialog is used, because OK accepts only those five exact names. The
' dialog is hidden, not closed, on every path.
Option Strict Off
Option Explicit On
Friend Class dlgNewDeviceType
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Cancel only hides the dialog and writes nothing to the shared device arrays.
	''' </summary>
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
		Me.Hide()
	End Sub


    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        Dim OKToCreate As Boolean = False
        Dim newpos As Point

        ' The slot is filled before the type is checked, so unrecognised text is still stored
        ' here. The device count is not raised in this method, so the same slot is written again
        ' on the next attempt.
        strDeviceType(intCurrentNumberOfDevices + 1) = cboNewType.Text
        strDeviceStation(intCurrentNumberOfDevices + 1) = strStationName(intCurrentStationIndex)

        ' The match is an exact string comparison against the names InitData adds, so edited or
        ' retyped text falls through to the warning.
        If strDeviceType(intCurrentNumberOfDevices + 1) = "Interval" Then
            TreeEditOrNewMode = "Create"
            OKToCreate = True
            frmMain.CloseAllUserControls()
            frmMain.UclDevIntervalEditor.InitData()
            ' Each editor is placed 10 to the right of and 20 below the panel's location; a panel
            ' at (200, 50) puts the editor at (210, 70).
            newpos = frmMain.editorPanel.Location
            newpos.X = newpos.X + 10
            newpos.Y = newpos.Y + 20
            frmMain.UclDevIntervalEditor.Location = newpos
            frmMain.UclDevIntervalEditor.Visible = True
            frmMain.UclDevIntervalEditor.BringToFront()
        ElseIf strDeviceType(intCurrentNumberOfDevices + 1) = "Variable" Then
            TreeEditOrNewMode = "Create"
            OKToCreate = True
            Me.Hide()
            frmMain.CloseAllUserControls()
            frmMain.UclDevVariableEditor.InitData()
            newpos = frmMain.editorPanel.Location
            newpos.X = newpos.X + 10
            newpos.Y = newpos.Y + 20
            frmMain.UclDevVariableEditor.Location = newpos
            frmMain.UclDevVariableEditor.Visible = True
            frmMain.UclDevVariableEditor.BringToFront()
        ElseIf strDeviceType(intCurrentNumberOfDevices + 1) = "Socket" Then
            TreeEditOrNewMode = "Create"
            OKToCreate = True
            Me.Hide()
            frmMain.CloseAllUserControls()
            frmMain.UclDevSocketEditor.InitData()
            newpos = frmMain.editorPanel.Location
            newpos.X = newpos.X + 10
            newpos.Y = newpos.Y + 20
            frmMain.UclDevSocketEditor.Location = newpos
            frmMain.UclDevSocketEditor.Visible = True
            frmMain.UclDevSocketEditor.BringToFront()
        ElseIf strDeviceType(intCurrentNumberOfDevices + 1) = "COMPort" Then
            TreeEditOrNewMode = "Create"
            OKToCreate = True
            Me.Hide()
            frmMain.CloseAllUserControls()
            frmMain.UclDevCOMPortEditor.InitData()
            newpos = frmMain.editorPanel.Location
            newpos.X = newpos.X + 10
            newpos.Y = newpos.Y + 20
            frmMain.UclDevCOMPortEditor.Location = newpos
            frmMain.UclDevCOMPortEditor.Visible = True
            frmMain.UclDevCOMPortEditor.BringToFront()
        ElseIf strDeviceType(intCurrentNumberOfDevices + 1) = "ReadFromFile" Then
            TreeEditOrNewMode = "Create"
            OKToCreate = True
            Me.Hide()
            frmMain.CloseAllUserControls()
            frmMain.UclDevReadFromFileEditor.InitData()
            newpos = frmMain.editorPanel.Location
            newpos.X = newpos.X + 10
            newpos.Y = newpos.Y + 20
            frmMain.UclDevReadFromFileEditor.Location = newpos
            frmMain.UclDevReadFromFileEditor.Visible = True
            frmMain.UclDevReadFromFileEditor.BringToFront()
        End If

        ' After the warning the dialog is still hidden below, so the user must reopen it to try
        ' again.
        If Not OKToCreate Then
            MsgBox("You must select one of the Device Types from the dropdown list")
        End If

        Me.Hide()
    End Sub

    ''' <summary>
    ''' Clearing first keeps repeated calls from duplicating entries. These strings must stay
    ''' identical to the ones OKButton_Click compares against.
    ''' </summary>
    Public Sub InitData()
        Me.cboNewType.Items.Clear()
        Me.cboNewType.Items.Add("Interval")
        Me.cboNewType.Items.Add("COMPort")
        Me.cboNewType.Items.Add("Socket")
        Me.cboNewType.Items.Add("Variable")
        Me.cboNewType.Items.Add("ReadFromFile")
    End Sub
End Class
