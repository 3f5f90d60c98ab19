''' <summary>
''' IO assignment panel. frmMain hosts it and hides it with the other editors, but nothing shows
''' it, so it stays an empty panel.
''' </summary>
Public Class uclIOAssignment

End Class
