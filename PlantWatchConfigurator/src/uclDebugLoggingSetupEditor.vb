Public Class uclDebugLoggingSetupEditor

    ''' <summary>
    ''' Shows the eight switches of pwDebugLoggingSetup.txt. The runtime turns a switch on only for
    ''' the exact text "yes", so that is what a box shows as checked, and OK writes "yes" or "no".
    ''' </summary>
    Public Sub LoadData()

        TreeEditOrNewMode = "Edit"
        chkLoggingEnabled.Checked = (strLogging_Enabled = "yes")
        chkKeepLogFileOpen.Checked = (strLogging_KeepLogFileOpen = "yes")
        chkLogicChart.Checked = (strLogging_LogicChart_Enabled = "yes")
        chkDetailedLogicChart.Checked = (strLogging_DetailedLogicChart_Enabled = "yes")
        chkStack.Checked = (strLogging_Stack_Enabled = "yes")
        chkDevice.Checked = (strLogging_Device_Enabled = "yes")
        chkVariable.Checked = (strLogging_Variable_Enabled = "yes")
        chkNetworkClient.Checked = (strLogging_NetworkClient_Enabled = "yes")

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclDebugLoggingSetupEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        strLogging_Enabled = YesNo(chkLoggingEnabled)
        strLogging_KeepLogFileOpen = YesNo(chkKeepLogFileOpen)
        strLogging_LogicChart_Enabled = YesNo(chkLogicChart)
        strLogging_DetailedLogicChart_Enabled = YesNo(chkDetailedLogicChart)
        strLogging_Stack_Enabled = YesNo(chkStack)
        strLogging_Device_Enabled = YesNo(chkDevice)
        strLogging_Variable_Enabled = YesNo(chkVariable)
        strLogging_NetworkClient_Enabled = YesNo(chkNetworkClient)

        'Close the editor and refresh the tree control
        frmMain.UclDebugLoggingSetupEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Private Function YesNo(ByVal chk As CheckBox) As String
        If chk.Checked Then
            Return "yes"
        End If
        Return "no"
    End Function
End Class
