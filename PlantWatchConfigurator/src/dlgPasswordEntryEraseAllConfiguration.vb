''' <summary>
''' Asks for the configuration password (strPWPassword), then empties the configuration in memory
''' and rebuilds the default one (AddDefaultConfiguration), as for a new application, and
''' refreshes frmMain's tree. Nothing is written until the user saves. A wrong password changes
''' nothing and keeps the dialog open.
''' </summary>
Public Class dlgPasswordEntryEraseAllConfiguration

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtPassword.Text <> strPWPassword Then
            lblMessage.Text = "Wrong password"
            txtPassword.Text = ""
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        EraseAllConfiguration()
        frmMain.RefreshTreeData()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The whole configuration is held in modDeclaration: each of its fields goes back to what it
    ''' holds at start-up, but the password and the chart editor's cell controls. The system
    ''' variables follow the (now no) user variables again.
    ''' </summary>
    Private Sub EraseAllConfiguration()
        For Each field As Reflection.FieldInfo In GetType(modDeclaration).GetFields()
            If field.IsLiteral OrElse field.Name = "strPWPassword" OrElse field.Name = "cells" OrElse field.Name = "ctl" Then Continue For
            Dim value As Object = field.GetValue(Nothing)
            If TypeOf value Is Array Then
                Array.Clear(value, 0, value.Length)
            Else
                field.SetValue(Nothing, If(field.FieldType.IsValueType, Activator.CreateInstance(field.FieldType), Nothing))
            End If
        Next
        AddDefaultConfiguration()
        AddSystemVariables()
    End Sub
End Class
