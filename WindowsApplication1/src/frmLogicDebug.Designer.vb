<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogicDebug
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
        Me.components = New System.ComponentModel.Container
        Me.cmdExitClose = New System.Windows.Forms.Button
        Me.pnlSelectChartsForLoggingDetail = New System.Windows.Forms.Panel
        Me.cmdPageDown = New System.Windows.Forms.Button
        Me.cmdPageUp = New System.Windows.Forms.Button
        Me.cmdSaveSettings = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblChartName10 = New System.Windows.Forms.Label
        Me.lblChartName9 = New System.Windows.Forms.Label
        Me.lblChartName8 = New System.Windows.Forms.Label
        Me.lblChartName7 = New System.Windows.Forms.Label
        Me.lblChartName6 = New System.Windows.Forms.Label
        Me.lblChartName5 = New System.Windows.Forms.Label
        Me.lblChartName4 = New System.Windows.Forms.Label
        Me.lblChartName3 = New System.Windows.Forms.Label
        Me.lblChartName2 = New System.Windows.Forms.Label
        Me.chkLogChartData10 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData9 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData8 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData7 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData6 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData5 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData4 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData3 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData2 = New System.Windows.Forms.CheckBox
        Me.chkLogChartData1 = New System.Windows.Forms.CheckBox
        Me.lblChartName1 = New System.Windows.Forms.Label
        Me.cmdSelectChartsForDetailedLogging = New System.Windows.Forms.Button
        Me.tmrRefreshDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.pnlSelectChartsForLoggingDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExitClose
        '
        Me.cmdExitClose.Location = New System.Drawing.Point(247, 12)
        Me.cmdExitClose.Name = "cmdExitClose"
        Me.cmdExitClose.Size = New System.Drawing.Size(200, 32)
        Me.cmdExitClose.TabIndex = 1
        Me.cmdExitClose.Text = "Exit Logic Debug"
        Me.cmdExitClose.UseVisualStyleBackColor = True
        '
        'pnlSelectChartsForLoggingDetail
        '
        Me.pnlSelectChartsForLoggingDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.cmdPageDown)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.cmdPageUp)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.cmdSaveSettings)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.Label11)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName10)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName9)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName8)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName7)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName6)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName5)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName4)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName3)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName2)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData10)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData9)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData8)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData7)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData6)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData5)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData4)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData3)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData2)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.chkLogChartData1)
        Me.pnlSelectChartsForLoggingDetail.Controls.Add(Me.lblChartName1)
        Me.pnlSelectChartsForLoggingDetail.Location = New System.Drawing.Point(12, 93)
        Me.pnlSelectChartsForLoggingDetail.Name = "pnlSelectChartsForLoggingDetail"
        Me.pnlSelectChartsForLoggingDetail.Size = New System.Drawing.Size(288, 364)
        Me.pnlSelectChartsForLoggingDetail.TabIndex = 25
        Me.pnlSelectChartsForLoggingDetail.Visible = False
        '
        'cmdPageDown
        '
        Me.cmdPageDown.Location = New System.Drawing.Point(133, 272)
        Me.cmdPageDown.Name = "cmdPageDown"
        Me.cmdPageDown.Size = New System.Drawing.Size(82, 20)
        Me.cmdPageDown.TabIndex = 48
        Me.cmdPageDown.Text = "Page Down"
        Me.cmdPageDown.UseVisualStyleBackColor = True
        '
        'cmdPageUp
        '
        Me.cmdPageUp.Location = New System.Drawing.Point(20, 272)
        Me.cmdPageUp.Name = "cmdPageUp"
        Me.cmdPageUp.Size = New System.Drawing.Size(82, 20)
        Me.cmdPageUp.TabIndex = 47
        Me.cmdPageUp.Text = "Page Up"
        Me.cmdPageUp.UseVisualStyleBackColor = True
        '
        'cmdSaveSettings
        '
        Me.cmdSaveSettings.Location = New System.Drawing.Point(73, 310)
        Me.cmdSaveSettings.Name = "cmdSaveSettings"
        Me.cmdSaveSettings.Size = New System.Drawing.Size(132, 21)
        Me.cmdSaveSettings.TabIndex = 46
        Me.cmdSaveSettings.Text = "Save Settings"
        Me.cmdSaveSettings.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(130, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Chart Name"
        '
        'lblChartName10
        '
        Me.lblChartName10.AutoSize = True
        Me.lblChartName10.Location = New System.Drawing.Point(132, 244)
        Me.lblChartName10.Name = "lblChartName10"
        Me.lblChartName10.Size = New System.Drawing.Size(45, 13)
        Me.lblChartName10.TabIndex = 44
        Me.lblChartName10.Text = "Label10"
        '
        'lblChartName9
        '
        Me.lblChartName9.AutoSize = True
        Me.lblChartName9.Location = New System.Drawing.Point(132, 221)
        Me.lblChartName9.Name = "lblChartName9"
        Me.lblChartName9.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName9.TabIndex = 43
        Me.lblChartName9.Text = "Label9"
        '
        'lblChartName8
        '
        Me.lblChartName8.AutoSize = True
        Me.lblChartName8.Location = New System.Drawing.Point(132, 198)
        Me.lblChartName8.Name = "lblChartName8"
        Me.lblChartName8.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName8.TabIndex = 42
        Me.lblChartName8.Text = "Label8"
        '
        'lblChartName7
        '
        Me.lblChartName7.AutoSize = True
        Me.lblChartName7.Location = New System.Drawing.Point(132, 175)
        Me.lblChartName7.Name = "lblChartName7"
        Me.lblChartName7.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName7.TabIndex = 41
        Me.lblChartName7.Text = "Label7"
        '
        'lblChartName6
        '
        Me.lblChartName6.AutoSize = True
        Me.lblChartName6.Location = New System.Drawing.Point(132, 152)
        Me.lblChartName6.Name = "lblChartName6"
        Me.lblChartName6.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName6.TabIndex = 40
        Me.lblChartName6.Text = "Label6"
        '
        'lblChartName5
        '
        Me.lblChartName5.AutoSize = True
        Me.lblChartName5.Location = New System.Drawing.Point(132, 129)
        Me.lblChartName5.Name = "lblChartName5"
        Me.lblChartName5.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName5.TabIndex = 39
        Me.lblChartName5.Text = "Label5"
        '
        'lblChartName4
        '
        Me.lblChartName4.AutoSize = True
        Me.lblChartName4.Location = New System.Drawing.Point(132, 106)
        Me.lblChartName4.Name = "lblChartName4"
        Me.lblChartName4.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName4.TabIndex = 38
        Me.lblChartName4.Text = "Label4"
        '
        'lblChartName3
        '
        Me.lblChartName3.AutoSize = True
        Me.lblChartName3.Location = New System.Drawing.Point(132, 84)
        Me.lblChartName3.Name = "lblChartName3"
        Me.lblChartName3.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName3.TabIndex = 37
        Me.lblChartName3.Text = "Label3"
        '
        'lblChartName2
        '
        Me.lblChartName2.AutoSize = True
        Me.lblChartName2.Location = New System.Drawing.Point(132, 61)
        Me.lblChartName2.Name = "lblChartName2"
        Me.lblChartName2.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName2.TabIndex = 36
        Me.lblChartName2.Text = "Label2"
        '
        'chkLogChartData10
        '
        Me.chkLogChartData10.AutoSize = True
        Me.chkLogChartData10.Location = New System.Drawing.Point(19, 244)
        Me.chkLogChartData10.Name = "chkLogChartData10"
        Me.chkLogChartData10.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData10.TabIndex = 35
        Me.chkLogChartData10.Text = "Select Chart"
        Me.chkLogChartData10.UseVisualStyleBackColor = True
        '
        'chkLogChartData9
        '
        Me.chkLogChartData9.AutoSize = True
        Me.chkLogChartData9.Location = New System.Drawing.Point(19, 221)
        Me.chkLogChartData9.Name = "chkLogChartData9"
        Me.chkLogChartData9.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData9.TabIndex = 34
        Me.chkLogChartData9.Text = "Select Chart"
        Me.chkLogChartData9.UseVisualStyleBackColor = True
        '
        'chkLogChartData8
        '
        Me.chkLogChartData8.AutoSize = True
        Me.chkLogChartData8.Location = New System.Drawing.Point(19, 198)
        Me.chkLogChartData8.Name = "chkLogChartData8"
        Me.chkLogChartData8.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData8.TabIndex = 33
        Me.chkLogChartData8.Text = "Select Chart"
        Me.chkLogChartData8.UseVisualStyleBackColor = True
        '
        'chkLogChartData7
        '
        Me.chkLogChartData7.AutoSize = True
        Me.chkLogChartData7.Location = New System.Drawing.Point(19, 175)
        Me.chkLogChartData7.Name = "chkLogChartData7"
        Me.chkLogChartData7.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData7.TabIndex = 32
        Me.chkLogChartData7.Text = "Select Chart"
        Me.chkLogChartData7.UseVisualStyleBackColor = True
        '
        'chkLogChartData6
        '
        Me.chkLogChartData6.AutoSize = True
        Me.chkLogChartData6.Location = New System.Drawing.Point(19, 152)
        Me.chkLogChartData6.Name = "chkLogChartData6"
        Me.chkLogChartData6.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData6.TabIndex = 31
        Me.chkLogChartData6.Text = "Select Chart"
        Me.chkLogChartData6.UseVisualStyleBackColor = True
        '
        'chkLogChartData5
        '
        Me.chkLogChartData5.AutoSize = True
        Me.chkLogChartData5.Location = New System.Drawing.Point(19, 129)
        Me.chkLogChartData5.Name = "chkLogChartData5"
        Me.chkLogChartData5.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData5.TabIndex = 30
        Me.chkLogChartData5.Text = "Select Chart"
        Me.chkLogChartData5.UseVisualStyleBackColor = True
        '
        'chkLogChartData4
        '
        Me.chkLogChartData4.AutoSize = True
        Me.chkLogChartData4.Location = New System.Drawing.Point(19, 106)
        Me.chkLogChartData4.Name = "chkLogChartData4"
        Me.chkLogChartData4.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData4.TabIndex = 29
        Me.chkLogChartData4.Text = "Select Chart"
        Me.chkLogChartData4.UseVisualStyleBackColor = True
        '
        'chkLogChartData3
        '
        Me.chkLogChartData3.AutoSize = True
        Me.chkLogChartData3.Location = New System.Drawing.Point(19, 83)
        Me.chkLogChartData3.Name = "chkLogChartData3"
        Me.chkLogChartData3.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData3.TabIndex = 28
        Me.chkLogChartData3.Text = "Select Chart"
        Me.chkLogChartData3.UseVisualStyleBackColor = True
        '
        'chkLogChartData2
        '
        Me.chkLogChartData2.AutoSize = True
        Me.chkLogChartData2.Location = New System.Drawing.Point(19, 60)
        Me.chkLogChartData2.Name = "chkLogChartData2"
        Me.chkLogChartData2.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData2.TabIndex = 27
        Me.chkLogChartData2.Text = "Select Chart"
        Me.chkLogChartData2.UseVisualStyleBackColor = True
        '
        'chkLogChartData1
        '
        Me.chkLogChartData1.AutoSize = True
        Me.chkLogChartData1.Location = New System.Drawing.Point(19, 37)
        Me.chkLogChartData1.Name = "chkLogChartData1"
        Me.chkLogChartData1.Size = New System.Drawing.Size(84, 17)
        Me.chkLogChartData1.TabIndex = 26
        Me.chkLogChartData1.Text = "Select Chart"
        Me.chkLogChartData1.UseVisualStyleBackColor = True
        '
        'lblChartName1
        '
        Me.lblChartName1.AutoSize = True
        Me.lblChartName1.Location = New System.Drawing.Point(132, 37)
        Me.lblChartName1.Name = "lblChartName1"
        Me.lblChartName1.Size = New System.Drawing.Size(39, 13)
        Me.lblChartName1.TabIndex = 25
        Me.lblChartName1.Text = "Label1"
        '
        'cmdSelectChartsForDetailedLogging
        '
        Me.cmdSelectChartsForDetailedLogging.Location = New System.Drawing.Point(474, 11)
        Me.cmdSelectChartsForDetailedLogging.Name = "cmdSelectChartsForDetailedLogging"
        Me.cmdSelectChartsForDetailedLogging.Size = New System.Drawing.Size(200, 32)
        Me.cmdSelectChartsForDetailedLogging.TabIndex = 26
        Me.cmdSelectChartsForDetailedLogging.Text = "Select Charts For Detailed Logging"
        Me.cmdSelectChartsForDetailedLogging.UseVisualStyleBackColor = True
        '
        'tmrRefreshDisplay
        '
        Me.tmrRefreshDisplay.Enabled = True
        Me.tmrRefreshDisplay.Interval = 1000
        '
        'frmLogicDebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.cmdSelectChartsForDetailedLogging)
        Me.Controls.Add(Me.cmdExitClose)
        Me.Controls.Add(Me.pnlSelectChartsForLoggingDetail)
        Me.Name = "frmLogicDebug"
        Me.Text = "Logic Debug"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlSelectChartsForLoggingDetail.ResumeLayout(False)
        Me.pnlSelectChartsForLoggingDetail.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdExitClose As System.Windows.Forms.Button
    Friend WithEvents pnlSelectChartsForLoggingDetail As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblChartName10 As System.Windows.Forms.Label
    Friend WithEvents lblChartName9 As System.Windows.Forms.Label
    Friend WithEvents lblChartName8 As System.Windows.Forms.Label
    Friend WithEvents lblChartName7 As System.Windows.Forms.Label
    Friend WithEvents lblChartName6 As System.Windows.Forms.Label
    Friend WithEvents lblChartName5 As System.Windows.Forms.Label
    Friend WithEvents lblChartName4 As System.Windows.Forms.Label
    Friend WithEvents lblChartName3 As System.Windows.Forms.Label
    Friend WithEvents lblChartName2 As System.Windows.Forms.Label
    Friend WithEvents chkLogChartData10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogChartData1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblChartName1 As System.Windows.Forms.Label
    Friend WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Friend WithEvents cmdSelectChartsForDetailedLogging As System.Windows.Forms.Button
    Friend WithEvents cmdPageDown As System.Windows.Forms.Button
    Friend WithEvents cmdPageUp As System.Windows.Forms.Button
    Friend WithEvents tmrRefreshDisplay As System.Windows.Forms.Timer
End Class
