''' <summary>
''' Asks for the configuration password (strPWPassword), then empties the trace database with
''' EmptyTheDBOfAllData. A wrong password changes nothing and keeps the dialog open.
''' </summary>
Public Class dlgPasswordEntryEmptyDB

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtPassword.Text <> strPWPassword Then
            lblMessage.Text = "Wrong password"
            txtPassword.Text = ""
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        EmptyTheDBOfAllData()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
