''' <summary>
''' Edits one IO rack in the shared strIORack* arrays, together with its 8 slot types in
''' strIOSlotType. InitData puts the panel in Create mode, and LoadData puts it in Edit mode on
''' intCurrentRackIndex. cmdOK_Click reads TreeEditOrNewMode to decide whether to append a rack
''' before it writes every field back. SlotCombo maps slot numbers 1 to 8 onto the eight slot boxes,
''' so each step can loop over the slots.
''' </summary>
Public Class uclRackEditor

    ''' <summary>
    ''' Prepares Create mode for a new IO rack: clears the fields and sets every slot to "Unused".
    ''' The tree calls LoadData right after this to edit a rack.
    ''' </summary>
    Public Sub InitData()
        Dim intSlot As Integer

        TreeEditOrNewMode = "Create"
        txtRackNumber.Text = ""
        txtRackNumber.Enabled = True
        txtRackIP.Text = ""
        txtPollRate.Text = ""
        txtTimeout.Text = ""
        chkDisabled.Checked = False
        ' The slot choices are filled only here, so LoadData depends on InitData having run first
        ' for the lists to hold them.
        For intSlot = 1 To 8
            With SlotCombo(intSlot)
                .Items.Clear()
                .Items.AddRange(New Object() {"Unused", "8 Dig Ins followed by 8 Dig Outs", "Turck Dual Channel RFID (BL67-2RFID_S)"})
                .Text = "Unused"
            End With
        Next intSlot
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the rack at intCurrentRackIndex. Variables refer to a rack by its number, so the
    ''' number is locked.
    ''' </summary>
    Public Sub LoadData()
        Dim intSlot As Integer

        TreeEditOrNewMode = "Edit"
        txtRackNumber.Text = strIORackNumber(intCurrentRackIndex)
        txtRackNumber.Enabled = False
        txtRackIP.Text = strIORackIP(intCurrentRackIndex)
        txtPollRate.Text = strIORackReadInputsPollRate(intCurrentRackIndex)
        txtTimeout.Text = strIORackCommunicationTimeout(intCurrentRackIndex)
        ' LCase makes "Yes" and "YES" check the box as well; any other value leaves it clear.
        chkDisabled.Checked = (LCase(strIORackDisabled(intCurrentRackIndex)) = "yes")
        For intSlot = 1 To 8
            SlotCombo(intSlot).Text = strIOSlotType(intCurrentRackIndex, intSlot)
        Next intSlot
        cmdDelete.Visible = True
    End Sub

    Private Function SlotCombo(ByVal intSlot As Integer) As ComboBox
        ' A fresh array of the eight boxes is built on each call and indexed from 0, so slot 3
        ' gives cboSlot3. A slot outside 1 to 8 throws.
        Return New ComboBox() {cboSlot1, cboSlot2, cboSlot3, cboSlot4, cboSlot5, cboSlot6, cboSlot7, cboSlot8}(intSlot - 1)
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclRackEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        RackDeleteCurrent()
        frmMain.UclRackEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intSlot As Integer

        ' The number and duplicate checks apply only in Create; in Edit the number box is locked
        ' and the fields are written straight back.
        If TreeEditOrNewMode = "Create" Then
            If txtRackNumber.Text = "" Then
                MsgBox("You must have a number for a rack")
                Exit Sub
            End If
            If CheckForDuplicateIORack(txtRackNumber.Text) Then
                MsgBox("You must use a unique number for the rack")
                Exit Sub
            End If
            ' With 4 racks the new one takes slot 5, which becomes intCurrentRackIndex.
            intCurrentNumberOfRacks = intCurrentNumberOfRacks + 1
            intCurrentRackIndex = intCurrentNumberOfRacks
        End If

        strIORackNumber(intCurrentRackIndex) = txtRackNumber.Text
        strIORackIP(intCurrentRackIndex) = txtRackIP.Text
        strIORackReadInputsPollRate(intCurrentRackIndex) = txtPollRate.Text
        strIORackCommunicationTimeout(intCurrentRackIndex) = txtTimeout.Text
        'The runtime compares the flag with "yes" in lower case
        strIORackDisabled(intCurrentRackIndex) = IIf(chkDisabled.Checked, "yes", "no")
        For intSlot = 1 To 8
            strIOSlotType(intCurrentRackIndex, intSlot) = SlotCombo(intSlot).Text
        Next intSlot

        frmMain.UclRackEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub
End Class
