Option Strict Off
Option Explicit On

''' <summary>
''' Asks before the configuration is written (File, Save). SaveAllConfig363 checks the logic
''' charts first and writes nothing when one has invalid data.
''' </summary>
Public Class dlgSaveConfig

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Cursor = Cursors.WaitCursor
        SaveAllConfig363()
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub CancelButton_Renamed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton_Renamed.Click
        Me.Close()
    End Sub

End Class
