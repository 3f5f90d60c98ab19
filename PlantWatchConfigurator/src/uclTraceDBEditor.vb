Public Class uclTraceDBEditor

    ''' <summary>
    ''' Fills the variable lists. There is one trace database, so the shown values are kept: the
    ''' menu calls this after LoadData.
    ''' </summary>
    Public Sub InitData()
        Dim i As Integer

        For Each cbo As ComboBox In New ComboBox() {cboStartCommandVariable, cboStopCommandVariable, cboStatusVariable, cboLastErrorMsgVariable}
            Dim strShown As String = cbo.Text
            cbo.Items.Clear()
            For i = 1 To intCurrentNumberOfVars
                cbo.Items.Add(strVarName(i))
            Next i
            cbo.Text = strShown
        Next
    End Sub

    ''' <summary>
    ''' Shows the traceability flag and the trace database's connection settings.
    ''' </summary>
    Public Sub LoadData()
        TreeEditOrNewMode = "Edit"
        InitData()
        chkTraceabilityEnabled.Checked = (LCase(strTraceabilityEnabled) = "yes")
        txtConnectionString.Text = strTraceDB_ConnectionString
        chkUseCommandAndStatusVariables.Checked = (LCase(strTraceDB_UseCommandAndStatusVariables) = "yes")
        cboStartCommandVariable.Text = strTraceDB_StartCommandVariable
        cboStopCommandVariable.Text = strTraceDB_StopCommandVariable
        cboStatusVariable.Text = strTraceDB_StatusVariable
        cboLastErrorMsgVariable.Text = strTraceDB_LastErrorMsgVariable
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclTraceDBEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'The tree and the runtime compare the flag with "yes" in lower case
        strTraceabilityEnabled = IIf(chkTraceabilityEnabled.Checked, "yes", "no")
        strTraceDB_ConnectionString = txtConnectionString.Text
        strTraceDB_UseCommandAndStatusVariables = IIf(chkUseCommandAndStatusVariables.Checked, "Yes", "No")
        strTraceDB_StartCommandVariable = cboStartCommandVariable.Text
        strTraceDB_StopCommandVariable = cboStopCommandVariable.Text
        strTraceDB_StatusVariable = cboStatusVariable.Text
        strTraceDB_LastErrorMsgVariable = cboLastErrorMsgVariable.Text

        frmMain.UclTraceDBEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()
    End Sub

    ''' <summary>
    ''' Opens and closes a connection to the trace database (SQL Server) with the shown string.
    ''' </summary>
    Private Sub cmdTestConnection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTestConnection.Click
        Try
            Using objConnection As New System.Data.SqlClient.SqlConnection(txtConnectionString.Text)
                objConnection.Open()
            End Using
            MsgBox("Connection to the traceability database succeeded")
        Catch ex As Exception
            MsgBox("Connection to the traceability database failed: " & ex.Message)
        End Try
    End Sub
End Class
