''' <summary>
''' Edits one network printer kept in four shared 1-based arrays counted by
''' intCurrentNumberOfNetworkPrinters. InitData prepares a new printer and LoadData an existing one
''' at intCurrentNetworkPrinterIndex. Each sets TreeEditOrNewMode, which both validation and OK
''' read. OK appends in Create mode or overwrites in Edit mode, and Delete closes the gap left by
''' the removed printer. Both then hide the editor and rebuild the tree.
''' </summary>
Public Class uclNetworkPrinterEditor

    ''' <summary>
    ''' Prepares Create mode: the fields are cleared and OK appends a printer.
    ''' </summary>
    Public Sub InitData()

        TreeEditOrNewMode = "Create"
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        txtAddress.Text = ""
        chkDisabled.Checked = False
        cmdDelete.Visible = False

    End Sub

    ''' <summary>
    ''' Expects intCurrentNetworkPrinterIndex to point at an existing printer. The name is locked,
    ''' since print cells refer to the printer by name.
    ''' </summary>
    Public Sub LoadData()

        TreeEditOrNewMode = "Edit"
        txtName.Text = strNetworkPrinter_Name(intCurrentNetworkPrinterIndex)
        txtName.Enabled = False
        txtDescription.Text = strNetworkPrinter_Description(intCurrentNetworkPrinterIndex)
        txtAddress.Text = strNetworkPrinter_Address(intCurrentNetworkPrinterIndex)
        chkDisabled.Checked = (strNetworkPrinter_Disabled(intCurrentNetworkPrinterIndex) = "Yes")
        cmdDelete.Visible = True

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclNetworkPrinterEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim i As Integer

        'Move every following printer down one slot
        For i = intCurrentNetworkPrinterIndex To intCurrentNumberOfNetworkPrinters - 1
            ' Each later printer moves down one slot. With 3 printers and index 2, slot 2 takes
            ' slot 3's data. Deleting the last printer runs no pass at all.
            strNetworkPrinter_Name(i) = strNetworkPrinter_Name(i + 1)
            strNetworkPrinter_Description(i) = strNetworkPrinter_Description(i + 1)
            strNetworkPrinter_Address(i) = strNetworkPrinter_Address(i + 1)
            strNetworkPrinter_Disabled(i) = strNetworkPrinter_Disabled(i + 1)
        Next i
        ' Lowering the count drops the top slot, which still holds a copy of the last printer's
        ' data.
        intCurrentNumberOfNetworkPrinters = intCurrentNumberOfNetworkPrinters - 1
        ' Index 0 points at no printer, so the removed printer's index is not left as current.
        intCurrentNetworkPrinterIndex = 0

        frmMain.UclNetworkPrinterEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strMsg As String
        ' Validation runs before the count rises, so a rejected new printer leaves the arrays
        ' untouched.
        strMsg = CheckForValidData()
        If strMsg <> "" Then
            MsgBox(strMsg)
            Exit Sub
        End If

        If TreeEditOrNewMode = "Create" Then
            ' The new printer is appended after the last one; with 2 printers it goes to slot 3.
            intCurrentNumberOfNetworkPrinters = intCurrentNumberOfNetworkPrinters + 1
            intCurrentNetworkPrinterIndex = intCurrentNumberOfNetworkPrinters
        End If

        'Enter data into the configuration structure
        strNetworkPrinter_Name(intCurrentNetworkPrinterIndex) = Trim(txtName.Text)
        ' The description is stored untrimmed, while the name and address are trimmed.
        strNetworkPrinter_Description(intCurrentNetworkPrinterIndex) = txtDescription.Text
        strNetworkPrinter_Address(intCurrentNetworkPrinterIndex) = Trim(txtAddress.Text)
        If chkDisabled.Checked Then
            strNetworkPrinter_Disabled(intCurrentNetworkPrinterIndex) = "Yes"
        Else
            strNetworkPrinter_Disabled(intCurrentNetworkPrinterIndex) = "No"
        End If

        'Close the editor and refresh the tree control
        frmMain.UclNetworkPrinterEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    ''' <summary>
    ''' Returns an empty string when the data passes.
    ''' </summary>
    Friend Function CheckForValidData() As String

        ' An empty result means the data is valid.
        Dim strMessage As String = ""
        Dim i As Integer

        If Trim(txtName.Text) = "" Then
            strMessage = "You must have a name for a network printer"
        End If

        If TreeEditOrNewMode = "Create" Then
            For i = 1 To intCurrentNumberOfNetworkPrinters
                ' The comparison is case-insensitive, so "Lab" clashes with a stored "lab". It
                ' runs only in Create mode because the name box is locked in Edit mode. A clash
                ' message replaces the empty-name message.
                If LCase(strNetworkPrinter_Name(i)) = LCase(Trim(txtName.Text)) Then
                    strMessage = "You must use a unique name for the network printer"
                End If
            Next i
        End If

        Return strMessage

    End Function
End Class
