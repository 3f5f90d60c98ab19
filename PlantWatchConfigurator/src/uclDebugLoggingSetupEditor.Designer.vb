<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclDebugLoggingSetupEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.chkLoggingEnabled = New System.Windows.Forms.CheckBox()
        Me.chkKeepLogFileOpen = New System.Windows.Forms.CheckBox()
        Me.chkLogicChart = New System.Windows.Forms.CheckBox()
        Me.chkDetailedLogicChart = New System.Windows.Forms.CheckBox()
        Me.chkStack = New System.Windows.Forms.CheckBox()
        Me.chkDevice = New System.Windows.Forms.CheckBox()
        Me.chkVariable = New System.Windows.Forms.CheckBox()
        Me.chkNetworkClient = New System.Windows.Forms.CheckBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkLoggingEnabled
        '
        Me.chkLoggingEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLoggingEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLoggingEnabled.Location = New System.Drawing.Point(24, 20)
        Me.chkLoggingEnabled.Name = "chkLoggingEnabled"
        Me.chkLoggingEnabled.Size = New System.Drawing.Size(320, 24)
        Me.chkLoggingEnabled.TabIndex = 0
        Me.chkLoggingEnabled.Text = "Logging enabled"
        Me.chkLoggingEnabled.UseVisualStyleBackColor = False
        '
        'chkKeepLogFileOpen
        '
        Me.chkKeepLogFileOpen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKeepLogFileOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKeepLogFileOpen.Location = New System.Drawing.Point(24, 52)
        Me.chkKeepLogFileOpen.Name = "chkKeepLogFileOpen"
        Me.chkKeepLogFileOpen.Size = New System.Drawing.Size(320, 24)
        Me.chkKeepLogFileOpen.TabIndex = 1
        Me.chkKeepLogFileOpen.Text = "Keep the log file open"
        Me.chkKeepLogFileOpen.UseVisualStyleBackColor = False
        '
        'chkLogicChart
        '
        Me.chkLogicChart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogicChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogicChart.Location = New System.Drawing.Point(24, 84)
        Me.chkLogicChart.Name = "chkLogicChart"
        Me.chkLogicChart.Size = New System.Drawing.Size(320, 24)
        Me.chkLogicChart.TabIndex = 2
        Me.chkLogicChart.Text = "Log logic charts"
        Me.chkLogicChart.UseVisualStyleBackColor = False
        '
        'chkDetailedLogicChart
        '
        Me.chkDetailedLogicChart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDetailedLogicChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDetailedLogicChart.Location = New System.Drawing.Point(24, 116)
        Me.chkDetailedLogicChart.Name = "chkDetailedLogicChart"
        Me.chkDetailedLogicChart.Size = New System.Drawing.Size(320, 24)
        Me.chkDetailedLogicChart.TabIndex = 3
        Me.chkDetailedLogicChart.Text = "Log logic charts in detail"
        Me.chkDetailedLogicChart.UseVisualStyleBackColor = False
        '
        'chkStack
        '
        Me.chkStack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStack.Location = New System.Drawing.Point(24, 148)
        Me.chkStack.Name = "chkStack"
        Me.chkStack.Size = New System.Drawing.Size(320, 24)
        Me.chkStack.TabIndex = 4
        Me.chkStack.Text = "Log the stack"
        Me.chkStack.UseVisualStyleBackColor = False
        '
        'chkDevice
        '
        Me.chkDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDevice.Location = New System.Drawing.Point(24, 180)
        Me.chkDevice.Name = "chkDevice"
        Me.chkDevice.Size = New System.Drawing.Size(320, 24)
        Me.chkDevice.TabIndex = 5
        Me.chkDevice.Text = "Log devices"
        Me.chkDevice.UseVisualStyleBackColor = False
        '
        'chkVariable
        '
        Me.chkVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVariable.Location = New System.Drawing.Point(24, 212)
        Me.chkVariable.Name = "chkVariable"
        Me.chkVariable.Size = New System.Drawing.Size(320, 24)
        Me.chkVariable.TabIndex = 6
        Me.chkVariable.Text = "Log variables"
        Me.chkVariable.UseVisualStyleBackColor = False
        '
        'chkNetworkClient
        '
        Me.chkNetworkClient.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNetworkClient.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNetworkClient.Location = New System.Drawing.Point(24, 244)
        Me.chkNetworkClient.Name = "chkNetworkClient"
        Me.chkNetworkClient.Size = New System.Drawing.Size(320, 24)
        Me.chkNetworkClient.TabIndex = 7
        Me.chkNetworkClient.Text = "Log network clients"
        Me.chkNetworkClient.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(24, 300)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(137, 300)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'uclDebugLoggingSetupEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkLoggingEnabled)
        Me.Controls.Add(Me.chkKeepLogFileOpen)
        Me.Controls.Add(Me.chkLogicChart)
        Me.Controls.Add(Me.chkDetailedLogicChart)
        Me.Controls.Add(Me.chkStack)
        Me.Controls.Add(Me.chkDevice)
        Me.Controls.Add(Me.chkVariable)
        Me.Controls.Add(Me.chkNetworkClient)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "uclDebugLoggingSetupEditor"
        Me.Size = New System.Drawing.Size(547, 385)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkLoggingEnabled As CheckBox
    Friend WithEvents chkKeepLogFileOpen As CheckBox
    Friend WithEvents chkLogicChart As CheckBox
    Friend WithEvents chkDetailedLogicChart As CheckBox
    Friend WithEvents chkStack As CheckBox
    Friend WithEvents chkDevice As CheckBox
    Friend WithEvents chkVariable As CheckBox
    Friend WithEvents chkNetworkClient As CheckBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
End Class
