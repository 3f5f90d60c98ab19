''' <summary>
''' Holds shared form references that any code can reach without an instance.
''' </summary>
Public Class myFormLibrary

    Public Shared frmMain As Form
    Public Shared frmDebug As Form
    Public Shared frmLogicDebug As Form
    Public Shared frmLogin As Form
    Public Shared frmNumpad As Form
End Class
