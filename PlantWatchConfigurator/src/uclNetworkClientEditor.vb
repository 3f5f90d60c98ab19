Public Class uclNetworkClientEditor

    ''' <summary>
    ''' Shows the remote-client settings of pwServerConnections.txt. The enabled flag is kept in the
    ''' lowercase "yes"/"no" that the runtime and the tree compare against.
    ''' </summary>
    Public Sub LoadData()

        TreeEditOrNewMode = "Edit"
        chkEnabled.Checked = (LCase(strNetworkClient_Enabled) = "yes")
        txtServerIPAddress.Text = strNetworkClient_Server_IPAddress
        txtTransmitPort.Text = strNetworkClient_Server_TransmitPort
        txtReceivePort.Text = strNetworkClient_Server_ReceivePort

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclNetworkClientEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strMsg As String
        strMsg = CheckForValidData()
        If strMsg <> "" Then
            MsgBox(strMsg)
            Exit Sub
        End If

        If chkEnabled.Checked Then
            strNetworkClient_Enabled = "yes"
        Else
            strNetworkClient_Enabled = "no"
        End If
        strNetworkClient_Server_IPAddress = Trim(txtServerIPAddress.Text)
        strNetworkClient_Server_TransmitPort = Trim(txtTransmitPort.Text)
        strNetworkClient_Server_ReceivePort = Trim(txtReceivePort.Text)

        'Close the editor and refresh the tree control
        frmMain.UclNetworkClientEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Friend Function CheckForValidData() As String

        ' An empty result means the data is valid.
        Dim strMessage As String = ""

        ' Ports matter only while remote clients are enabled.
        If chkEnabled.Checked And (Not IsNumeric(txtTransmitPort.Text) Or Not IsNumeric(txtReceivePort.Text)) Then
            strMessage = "The transmit and receive ports must be numbers"
        End If

        Return strMessage

    End Function
End Class
