<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.frameScreen = New System.Windows.Forms.Panel()
        Me.WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.lblFlashMessage = New System.Windows.Forms.Label()
        Me.cmdShutdownRequest = New System.Windows.Forms.Button()
        Me.cmdClearlblFlashMessage = New System.Windows.Forms.Button()
        Me.cmdQuickStart = New System.Windows.Forms.Button()
        Me.cmdLogicDebug = New System.Windows.Forms.Button()
        Me.cmdEnableNumpad = New System.Windows.Forms.Button()
        Me.cmdOpenLoginScreen = New System.Windows.Forms.Button()
        Me.cmdDebugRequest = New System.Windows.Forms.Button()
        Me.frameProcessPWRequest = New System.Windows.Forms.GroupBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmdProcessPWRequest = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.CtrlPanel = New System.Windows.Forms.Panel()
        Me.lblExpandCollapseSySTab = New System.Windows.Forms.Label()
        Me.cmdMenuLogin = New System.Windows.Forms.Button()
        Me.cmdMenuDebug = New System.Windows.Forms.Button()
        Me.cmdMenuShutdown = New System.Windows.Forms.Button()
        Me.cmdMenuClearMessage = New System.Windows.Forms.Button()
        Me.lstSysLog = New System.Windows.Forms.ListBox()
        Me.tmrMainLoop = New System.Windows.Forms.Timer(Me.components)
        Me.tmrComPortReceiveDelay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrModbusTCPPollRate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrModbusTCPTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDBBrowserDatabaseConnectionTest = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClientRefreshData = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClientInitialSend = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSocketReInit = New System.Windows.Forms.Timer(Me.components)
        Me.tmrShutDownDelay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAutoLogout = New System.Windows.Forms.Timer(Me.components)
        Me.frameProcessPWRequest.SuspendLayout()
        Me.CtrlPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'frameScreen
        '
        Me.frameScreen.Location = New System.Drawing.Point(5, 5)
        Me.frameScreen.Name = "frameScreen"
        Me.frameScreen.Size = New System.Drawing.Size(800, 600)
        Me.frameScreen.TabIndex = 0
        '
        'WebView21
        '
        Me.WebView21.Location = New System.Drawing.Point(5, 5)
        Me.WebView21.Name = "WebView21"
        Me.WebView21.Size = New System.Drawing.Size(400, 300)
        Me.WebView21.TabIndex = 0
        Me.WebView21.Visible = False
        '
        'lblFlashMessage
        '
        Me.lblFlashMessage.Location = New System.Drawing.Point(20, 435)
        Me.lblFlashMessage.Name = "lblFlashMessage"
        Me.lblFlashMessage.Size = New System.Drawing.Size(600, 30)
        Me.lblFlashMessage.TabIndex = 1
        '
        'cmdShutdownRequest
        '
        Me.cmdShutdownRequest.Location = New System.Drawing.Point(72, 472)
        Me.cmdShutdownRequest.Name = "cmdShutdownRequest"
        Me.cmdShutdownRequest.Size = New System.Drawing.Size(70, 40)
        Me.cmdShutdownRequest.TabIndex = 2
        Me.cmdShutdownRequest.Text = "Shutdown"
        '
        'cmdClearlblFlashMessage
        '
        Me.cmdClearlblFlashMessage.Location = New System.Drawing.Point(148, 472)
        Me.cmdClearlblFlashMessage.Name = "cmdClearlblFlashMessage"
        Me.cmdClearlblFlashMessage.Size = New System.Drawing.Size(70, 40)
        Me.cmdClearlblFlashMessage.TabIndex = 3
        Me.cmdClearlblFlashMessage.Text = "Clear"
        '
        'cmdQuickStart
        '
        Me.cmdQuickStart.Location = New System.Drawing.Point(344, 414)
        Me.cmdQuickStart.Name = "cmdQuickStart"
        Me.cmdQuickStart.Size = New System.Drawing.Size(70, 40)
        Me.cmdQuickStart.TabIndex = 4
        Me.cmdQuickStart.Text = "Quick Start"
        Me.cmdQuickStart.Visible = False
        '
        'cmdLogicDebug
        '
        Me.cmdLogicDebug.Location = New System.Drawing.Point(378, 490)
        Me.cmdLogicDebug.Name = "cmdLogicDebug"
        Me.cmdLogicDebug.Size = New System.Drawing.Size(90, 30)
        Me.cmdLogicDebug.TabIndex = 5
        Me.cmdLogicDebug.Text = "Logic Debug"
        '
        'cmdEnableNumpad
        '
        Me.cmdEnableNumpad.Location = New System.Drawing.Point(475, 472)
        Me.cmdEnableNumpad.Name = "cmdEnableNumpad"
        Me.cmdEnableNumpad.Size = New System.Drawing.Size(60, 40)
        Me.cmdEnableNumpad.TabIndex = 6
        Me.cmdEnableNumpad.Text = "Numpad Off"
        '
        'cmdOpenLoginScreen
        '
        Me.cmdOpenLoginScreen.Location = New System.Drawing.Point(539, 469)
        Me.cmdOpenLoginScreen.Name = "cmdOpenLoginScreen"
        Me.cmdOpenLoginScreen.Size = New System.Drawing.Size(70, 40)
        Me.cmdOpenLoginScreen.TabIndex = 7
        Me.cmdOpenLoginScreen.Text = "Login"
        '
        'cmdDebugRequest
        '
        Me.cmdDebugRequest.Location = New System.Drawing.Point(623, 469)
        Me.cmdDebugRequest.Name = "cmdDebugRequest"
        Me.cmdDebugRequest.Size = New System.Drawing.Size(70, 40)
        Me.cmdDebugRequest.TabIndex = 8
        Me.cmdDebugRequest.Text = "Debug"
        '
        'frameProcessPWRequest
        '
        Me.frameProcessPWRequest.BackColor = System.Drawing.Color.Silver
        Me.frameProcessPWRequest.Controls.Add(Me.lblPassword)
        Me.frameProcessPWRequest.Controls.Add(Me.txtPassword)
        Me.frameProcessPWRequest.Controls.Add(Me.cmdProcessPWRequest)
        Me.frameProcessPWRequest.Controls.Add(Me.cmdCancel)
        Me.frameProcessPWRequest.Location = New System.Drawing.Point(140, 180)
        Me.frameProcessPWRequest.Name = "frameProcessPWRequest"
        Me.frameProcessPWRequest.Size = New System.Drawing.Size(260, 120)
        Me.frameProcessPWRequest.TabIndex = 9
        Me.frameProcessPWRequest.TabStop = False
        Me.frameProcessPWRequest.Text = "Password Required"
        Me.frameProcessPWRequest.Visible = False
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(10, 28)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(70, 20)
        Me.lblPassword.TabIndex = 0
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(85, 25)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(160, 20)
        Me.txtPassword.TabIndex = 1
        '
        'cmdProcessPWRequest
        '
        Me.cmdProcessPWRequest.Location = New System.Drawing.Point(85, 65)
        Me.cmdProcessPWRequest.Name = "cmdProcessPWRequest"
        Me.cmdProcessPWRequest.Size = New System.Drawing.Size(75, 35)
        Me.cmdProcessPWRequest.TabIndex = 2
        Me.cmdProcessPWRequest.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(170, 65)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 35)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'CtrlPanel
        '
        Me.CtrlPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlPanel.BackColor = System.Drawing.Color.DimGray
        Me.CtrlPanel.Controls.Add(Me.lblExpandCollapseSySTab)
        Me.CtrlPanel.Controls.Add(Me.cmdMenuLogin)
        Me.CtrlPanel.Controls.Add(Me.cmdMenuDebug)
        Me.CtrlPanel.Controls.Add(Me.cmdMenuShutdown)
        Me.CtrlPanel.Controls.Add(Me.cmdMenuClearMessage)
        Me.CtrlPanel.Controls.Add(Me.lstSysLog)
        Me.CtrlPanel.Location = New System.Drawing.Point(624, 0)
        Me.CtrlPanel.Name = "CtrlPanel"
        Me.CtrlPanel.Size = New System.Drawing.Size(160, 562)
        Me.CtrlPanel.TabIndex = 10
        '
        'lblExpandCollapseSySTab
        '
        Me.lblExpandCollapseSySTab.BackColor = System.Drawing.Color.Black
        Me.lblExpandCollapseSySTab.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblExpandCollapseSySTab.ForeColor = System.Drawing.Color.White
        Me.lblExpandCollapseSySTab.Name = "lblExpandCollapseSySTab"
        Me.lblExpandCollapseSySTab.Size = New System.Drawing.Size(20, 562)
        Me.lblExpandCollapseSySTab.TabIndex = 0
        Me.lblExpandCollapseSySTab.Text = ">>"
        Me.lblExpandCollapseSySTab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdMenuLogin
        '
        Me.cmdMenuLogin.Location = New System.Drawing.Point(28, 10)
        Me.cmdMenuLogin.Name = "cmdMenuLogin"
        Me.cmdMenuLogin.Size = New System.Drawing.Size(124, 36)
        Me.cmdMenuLogin.TabIndex = 1
        Me.cmdMenuLogin.Text = "Login"
        '
        'cmdMenuDebug
        '
        Me.cmdMenuDebug.Location = New System.Drawing.Point(28, 52)
        Me.cmdMenuDebug.Name = "cmdMenuDebug"
        Me.cmdMenuDebug.Size = New System.Drawing.Size(124, 36)
        Me.cmdMenuDebug.TabIndex = 2
        Me.cmdMenuDebug.Text = "Debug"
        '
        'cmdMenuShutdown
        '
        Me.cmdMenuShutdown.Location = New System.Drawing.Point(28, 94)
        Me.cmdMenuShutdown.Name = "cmdMenuShutdown"
        Me.cmdMenuShutdown.Size = New System.Drawing.Size(124, 36)
        Me.cmdMenuShutdown.TabIndex = 3
        Me.cmdMenuShutdown.Text = "Shutdown"
        '
        'cmdMenuClearMessage
        '
        Me.cmdMenuClearMessage.Location = New System.Drawing.Point(28, 136)
        Me.cmdMenuClearMessage.Name = "cmdMenuClearMessage"
        Me.cmdMenuClearMessage.Size = New System.Drawing.Size(124, 36)
        Me.cmdMenuClearMessage.TabIndex = 4
        Me.cmdMenuClearMessage.Text = "Clear Messages"
        '
        'lstSysLog
        '
        Me.lstSysLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstSysLog.HorizontalScrollbar = True
        Me.lstSysLog.Location = New System.Drawing.Point(28, 180)
        Me.lstSysLog.Name = "lstSysLog"
        Me.lstSysLog.Size = New System.Drawing.Size(124, 370)
        Me.lstSysLog.TabIndex = 5
        '
        'tmrMainLoop
        '
        Me.tmrMainLoop.Interval = 50
        '
        'tmrComPortReceiveDelay
        '
        Me.tmrComPortReceiveDelay.Interval = 100
        '
        'tmrModbusTCPPollRate
        '
        Me.tmrModbusTCPPollRate.Interval = 100
        '
        'tmrModbusTCPTimeout
        '
        Me.tmrModbusTCPTimeout.Interval = 1000
        '
        'tmrDBBrowserDatabaseConnectionTest
        '
        Me.tmrDBBrowserDatabaseConnectionTest.Interval = 60000
        '
        'tmrClientRefreshData
        '
        Me.tmrClientRefreshData.Interval = 1000
        '
        'tmrClientInitialSend
        '
        Me.tmrClientInitialSend.Interval = 500
        '
        'tmrSocketReInit
        '
        Me.tmrSocketReInit.Interval = 2000
        '
        'tmrShutDownDelay
        '
        Me.tmrShutDownDelay.Interval = 5000
        '
        'tmrAutoLogout
        '
        Me.tmrAutoLogout.Interval = 60000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.frameProcessPWRequest)
        Me.Controls.Add(Me.CtrlPanel)
        Me.Controls.Add(Me.lblFlashMessage)
        Me.Controls.Add(Me.cmdShutdownRequest)
        Me.Controls.Add(Me.cmdClearlblFlashMessage)
        Me.Controls.Add(Me.cmdQuickStart)
        Me.Controls.Add(Me.cmdLogicDebug)
        Me.Controls.Add(Me.cmdEnableNumpad)
        Me.Controls.Add(Me.cmdOpenLoginScreen)
        Me.Controls.Add(Me.cmdDebugRequest)
        Me.Controls.Add(Me.WebView21)
        Me.Controls.Add(Me.frameScreen)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PlantWatch"
        Me.frameProcessPWRequest.ResumeLayout(False)
        Me.frameProcessPWRequest.PerformLayout()
        Me.CtrlPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frameScreen As System.Windows.Forms.Panel
    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents lblFlashMessage As System.Windows.Forms.Label
    Friend WithEvents cmdShutdownRequest As System.Windows.Forms.Button
    Friend WithEvents cmdClearlblFlashMessage As System.Windows.Forms.Button
    Friend WithEvents cmdQuickStart As System.Windows.Forms.Button
    Friend WithEvents cmdLogicDebug As System.Windows.Forms.Button
    Friend WithEvents cmdEnableNumpad As System.Windows.Forms.Button
    Friend WithEvents cmdOpenLoginScreen As System.Windows.Forms.Button
    Friend WithEvents cmdDebugRequest As System.Windows.Forms.Button
    Friend WithEvents frameProcessPWRequest As System.Windows.Forms.GroupBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdProcessPWRequest As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents CtrlPanel As System.Windows.Forms.Panel
    Friend WithEvents lblExpandCollapseSySTab As System.Windows.Forms.Label
    Friend WithEvents cmdMenuLogin As System.Windows.Forms.Button
    Friend WithEvents cmdMenuDebug As System.Windows.Forms.Button
    Friend WithEvents cmdMenuShutdown As System.Windows.Forms.Button
    Friend WithEvents cmdMenuClearMessage As System.Windows.Forms.Button
    Friend WithEvents lstSysLog As System.Windows.Forms.ListBox
    Friend WithEvents tmrMainLoop As System.Windows.Forms.Timer
    Friend WithEvents tmrComPortReceiveDelay As System.Windows.Forms.Timer
    Friend WithEvents tmrModbusTCPPollRate As System.Windows.Forms.Timer
    Friend WithEvents tmrModbusTCPTimeout As System.Windows.Forms.Timer
    Friend WithEvents tmrDBBrowserDatabaseConnectionTest As System.Windows.Forms.Timer
    Friend WithEvents tmrClientRefreshData As System.Windows.Forms.Timer
    Friend WithEvents tmrClientInitialSend As System.Windows.Forms.Timer
    Friend WithEvents tmrSocketReInit As System.Windows.Forms.Timer
    Friend WithEvents tmrShutDownDelay As System.Windows.Forms.Timer
    Friend WithEvents tmrAutoLogout As System.Windows.Forms.Timer
End Class
