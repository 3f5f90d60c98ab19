''' <summary>
''' The PLC message window: modASCommFunctions.AddEvent puts each PLC communication message at the
''' top of listBoxMessage. Opened and closed from the debug window.
''' </summary>
Public Class frmASCComm

End Class
