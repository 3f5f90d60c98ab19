' Holds shared form instances and starts the application on the main form.
Option Strict On
Option Explicit On
Module modStartup
    Public FormDebug As New frmDebug
    Public FormMain As New frmMain
    Public FormLogicDebug As New frmLogicDebug
    Public FormLiveMonitor As New frmLiveMonitor
    Public Sub main()
        Application.EnableVisualStyles()
        ' Runs the My.Forms default instance, not FormMain.
        Application.Run(My.Forms.frmMain)
    End Sub
End Module
