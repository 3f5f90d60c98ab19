''' <summary>
''' Edits one barcode printer held in the shared configuration arrays, which run from slot 1 to
''' intCurrentNumberOfBCPrinters. InitData or LoadData must run first: each fills the drop-down
''' lists and the fields, and sets TreeEditOrNewMode. That mode later decides whether OK appends a
''' new slot or overwrites the slot at intCurrentBCPrinterIndex. OK checks the fields through
''' CheckForValidData before writing anything, and Delete closes the gap by moving later slots down
''' one. Every exit hides the control through frmMain; OK and Delete also reset the editor panel and
''' rebuild the tree from the arrays.
''' </summary>
Public Class uclBCPrinterEditor

    ''' <summary>
    ''' Prepares Create mode: the fields are cleared, the type is Network and the COM settings
    ''' take common defaults. OK appends a printer.
    ''' </summary>
    Public Sub InitData()

        LoadCBOs()
        TreeEditOrNewMode = "Create"
        txtName.Text = ""
        txtName.Enabled = True
        txtDescription.Text = ""
        cboType.Text = "Network"
        txtIPAddress.Text = ""
        ' Both the socket fields and the COM fields get values even though only one group starts
        ' enabled, because OK writes both sets into the arrays whatever the type.
        txtPortID.Text = "9100"
        cboCOMPortID.Text = "COM1"
        cboBaudrate.Text = "9600"
        cboDataBits.Text = "8"
        cboParity.Text = "None"
        cboStopBits.Text = "1"
        chkDisabled.Checked = False
        cmdDelete.Visible = False
        ShowTypeFields()

    End Sub

    ''' <summary>
    ''' Expects intCurrentBCPrinterIndex to point at an existing printer. The name is locked, since
    ''' print cells refer to the printer by name.
    ''' </summary>
    Public Sub LoadData()

        LoadCBOs()
        TreeEditOrNewMode = "Edit"
        txtName.Text = strBCPrinter_Name(intCurrentBCPrinterIndex)
        txtName.Enabled = False
        txtDescription.Text = strBCPrinter_Description(intCurrentBCPrinterIndex)
        cboType.Text = strBCPrinter_Type(intCurrentBCPrinterIndex)
        cboCOMPortID.Text = strBCPrinter_COMPort_PortID(intCurrentBCPrinterIndex)
        cboBaudrate.Text = strBCPrinter_COMPort_Baudrate(intCurrentBCPrinterIndex)
        cboDataBits.Text = strBCPrinter_COMPort_DataBits(intCurrentBCPrinterIndex)
        cboParity.Text = strBCPrinter_COMPort_Parity(intCurrentBCPrinterIndex)
        cboStopBits.Text = strBCPrinter_COMPort_StopBits(intCurrentBCPrinterIndex)
        txtIPAddress.Text = strBCPrinter_Socket_IPAddress(intCurrentBCPrinterIndex)
        txtPortID.Text = strBCPrinter_Socket_PortID(intCurrentBCPrinterIndex)
        ' Disabled is stored as the text "Yes" or "No", so any stored value other than "Yes" shows
        ' as unchecked.
        chkDisabled.Checked = (strBCPrinter_Disabled(intCurrentBCPrinterIndex) = "Yes")
        cmdDelete.Visible = True
        ShowTypeFields()

    End Sub

    Private Sub LoadCBOs()

        Dim i As Integer

        ' The runtime sends labels to a "Network" printer; "COMPort" is the other type it knows.
        cboType.Items.Clear()
        ' The lists are cleared before being filled, so opening the editor again does not add
        ' duplicate entries.
        cboType.Items.Add("Network")
        cboType.Items.Add("COMPort")

        cboCOMPortID.Items.Clear()
        For i = 1 To 16
            ' Str puts a leading space before a positive number, so Trim is needed: for i = 3, Str
            ' gives " 3" and the item becomes "COM3", giving COM1 to COM16.
            cboCOMPortID.Items.Add("COM" & Trim(Str(i)))
        Next i
        cboBaudrate.Items.Clear()
        cboBaudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        cboDataBits.Items.Clear()
        cboDataBits.Items.AddRange(New Object() {"7", "8"})
        cboParity.Items.Clear()
        cboParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        cboStopBits.Items.Clear()
        cboStopBits.Items.AddRange(New Object() {"1", "1.5", "2"})

    End Sub

    Private Sub ShowTypeFields()
        ' Only the group for the current type can be edited; with any other text in cboType, both
        ' groups are disabled.
        grpSocket.Enabled = (cboType.Text = "Network")
        grpCOMPort.Enabled = (cboType.Text = "COMPort")
    End Sub

    ''' <summary>
    ''' Handling TextChanged as well keeps the groups in step when the type is typed, or set through
    ''' Text by InitData and LoadData, rather than picked from the list.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged, cboType.TextChanged
        ShowTypeFields()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel only hides the control; the arrays are untouched because nothing is written to
        ' them before OK.
        frmMain.UclBCPrinterEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim i As Integer

        'Move every following printer down one slot
        For i = intCurrentBCPrinterIndex To intCurrentNumberOfBCPrinters - 1
            ' Each slot takes the values of the one after it. Example: with 4 printers and index
            ' 2, slots 3 and 4 move to 2 and 3, and the last read is slot 4, the old count.
            strBCPrinter_Name(i) = strBCPrinter_Name(i + 1)
            strBCPrinter_Description(i) = strBCPrinter_Description(i + 1)
            strBCPrinter_Type(i) = strBCPrinter_Type(i + 1)
            strBCPrinter_COMPort_PortID(i) = strBCPrinter_COMPort_PortID(i + 1)
            strBCPrinter_COMPort_Baudrate(i) = strBCPrinter_COMPort_Baudrate(i + 1)
            strBCPrinter_COMPort_DataBits(i) = strBCPrinter_COMPort_DataBits(i + 1)
            strBCPrinter_COMPort_Parity(i) = strBCPrinter_COMPort_Parity(i + 1)
            strBCPrinter_COMPort_StopBits(i) = strBCPrinter_COMPort_StopBits(i + 1)
            strBCPrinter_Socket_IPAddress(i) = strBCPrinter_Socket_IPAddress(i + 1)
            strBCPrinter_Socket_PortID(i) = strBCPrinter_Socket_PortID(i + 1)
            strBCPrinter_Disabled(i) = strBCPrinter_Disabled(i + 1)
        Next i
        ' The old last slot keeps its values but now lies past the count, so loops that stop at
        ' the count no longer reach it.
        intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters - 1
        ' 0 lies below the first used slot, 1, so the index points at no printer after a delete.
        intCurrentBCPrinterIndex = 0

        frmMain.UclBCPrinterEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strMsg As String
        strMsg = CheckForValidData()
        ' The check runs before the count changes, so refused data leaves the count and the arrays
        ' as they were.
        If strMsg <> "" Then
            MsgBox(strMsg)
            Exit Sub
        End If

        If TreeEditOrNewMode = "Create" Then
            ' Slots start at 1, so with 3 printers the new one goes into slot 4 and the count
            ' becomes 4.
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            intCurrentBCPrinterIndex = intCurrentNumberOfBCPrinters
        End If

        'Enter data into the configuration structure; both the COM and the socket settings are kept
        strBCPrinter_Name(intCurrentBCPrinterIndex) = Trim(txtName.Text)
        strBCPrinter_Description(intCurrentBCPrinterIndex) = txtDescription.Text
        strBCPrinter_Type(intCurrentBCPrinterIndex) = cboType.Text
        strBCPrinter_COMPort_PortID(intCurrentBCPrinterIndex) = cboCOMPortID.Text
        strBCPrinter_COMPort_Baudrate(intCurrentBCPrinterIndex) = cboBaudrate.Text
        strBCPrinter_COMPort_DataBits(intCurrentBCPrinterIndex) = cboDataBits.Text
        strBCPrinter_COMPort_Parity(intCurrentBCPrinterIndex) = cboParity.Text
        strBCPrinter_COMPort_StopBits(intCurrentBCPrinterIndex) = cboStopBits.Text
        ' Only the name, IP address and port are trimmed; the description and the combo texts are
        ' stored as shown.
        strBCPrinter_Socket_IPAddress(intCurrentBCPrinterIndex) = Trim(txtIPAddress.Text)
        strBCPrinter_Socket_PortID(intCurrentBCPrinterIndex) = Trim(txtPortID.Text)
        If chkDisabled.Checked Then
            strBCPrinter_Disabled(intCurrentBCPrinterIndex) = "Yes"
        Else
            strBCPrinter_Disabled(intCurrentBCPrinterIndex) = "No"
        End If

        'Close the editor and refresh the tree control
        frmMain.UclBCPrinterEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Friend Function CheckForValidData() As String

        ' An empty result means the data is valid; when several checks fail, the last one is shown.
        Dim strMessage As String = ""
        Dim i As Integer

        If Trim(txtName.Text) = "" Then
            strMessage = "You must have a name for a barcode printer"
        End If

        ' Text typed into cboType that is neither of the two listed types is refused here.
        If cboType.Text <> "Network" And cboType.Text <> "COMPort" Then
            strMessage = "The printer type must be Network or COMPort"
        End If

        ' The runtime opens a network printer's socket with the port as a number.
        If cboType.Text = "Network" And Not IsNumeric(txtPortID.Text) Then
            strMessage = "The port of a network printer must be a number"
        End If

        ' Duplicates are only checked when creating, since in Edit mode the name is locked and the
        ' printer would match its own slot. The comparison ignores case: "Zebra1" clashes with
        ' "zebra1".
        If TreeEditOrNewMode = "Create" Then
            For i = 1 To intCurrentNumberOfBCPrinters
                If LCase(strBCPrinter_Name(i)) = LCase(Trim(txtName.Text)) Then
                    strMessage = "You must use a unique name for the barcode printer"
                End If
            Next i
        End If

        Return strMessage

    End Function
End Class
