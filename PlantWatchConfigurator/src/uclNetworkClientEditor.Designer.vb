<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclNetworkClientEditor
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
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.lblServerIPAddress = New System.Windows.Forms.Label()
        Me.txtServerIPAddress = New System.Windows.Forms.TextBox()
        Me.lblTransmitPort = New System.Windows.Forms.Label()
        Me.txtTransmitPort = New System.Windows.Forms.TextBox()
        Me.lblReceivePort = New System.Windows.Forms.Label()
        Me.txtReceivePort = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkEnabled
        '
        Me.chkEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnabled.Location = New System.Drawing.Point(24, 20)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(300, 24)
        Me.chkEnabled.TabIndex = 0
        Me.chkEnabled.Text = "Remote clients enabled"
        Me.chkEnabled.UseVisualStyleBackColor = False
        '
        'lblServerIPAddress
        '
        Me.lblServerIPAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblServerIPAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServerIPAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServerIPAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServerIPAddress.Location = New System.Drawing.Point(24, 60)
        Me.lblServerIPAddress.Name = "lblServerIPAddress"
        Me.lblServerIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServerIPAddress.Size = New System.Drawing.Size(177, 17)
        Me.lblServerIPAddress.TabIndex = 1
        Me.lblServerIPAddress.Text = "Server IP Address"
        '
        'txtServerIPAddress
        '
        Me.txtServerIPAddress.AcceptsReturn = True
        Me.txtServerIPAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtServerIPAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServerIPAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerIPAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServerIPAddress.Location = New System.Drawing.Point(24, 80)
        Me.txtServerIPAddress.MaxLength = 0
        Me.txtServerIPAddress.Name = "txtServerIPAddress"
        Me.txtServerIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServerIPAddress.Size = New System.Drawing.Size(177, 23)
        Me.txtServerIPAddress.TabIndex = 2
        '
        'lblTransmitPort
        '
        Me.lblTransmitPort.BackColor = System.Drawing.SystemColors.Control
        Me.lblTransmitPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTransmitPort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransmitPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTransmitPort.Location = New System.Drawing.Point(24, 115)
        Me.lblTransmitPort.Name = "lblTransmitPort"
        Me.lblTransmitPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTransmitPort.Size = New System.Drawing.Size(177, 17)
        Me.lblTransmitPort.TabIndex = 3
        Me.lblTransmitPort.Text = "Server Transmit Port"
        '
        'txtTransmitPort
        '
        Me.txtTransmitPort.AcceptsReturn = True
        Me.txtTransmitPort.BackColor = System.Drawing.SystemColors.Window
        Me.txtTransmitPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTransmitPort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransmitPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTransmitPort.Location = New System.Drawing.Point(24, 135)
        Me.txtTransmitPort.MaxLength = 0
        Me.txtTransmitPort.Name = "txtTransmitPort"
        Me.txtTransmitPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTransmitPort.Size = New System.Drawing.Size(177, 23)
        Me.txtTransmitPort.TabIndex = 4
        '
        'lblReceivePort
        '
        Me.lblReceivePort.BackColor = System.Drawing.SystemColors.Control
        Me.lblReceivePort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReceivePort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceivePort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReceivePort.Location = New System.Drawing.Point(24, 170)
        Me.lblReceivePort.Name = "lblReceivePort"
        Me.lblReceivePort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReceivePort.Size = New System.Drawing.Size(177, 17)
        Me.lblReceivePort.TabIndex = 5
        Me.lblReceivePort.Text = "Server Receive Port"
        '
        'txtReceivePort
        '
        Me.txtReceivePort.AcceptsReturn = True
        Me.txtReceivePort.BackColor = System.Drawing.SystemColors.Window
        Me.txtReceivePort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReceivePort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceivePort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReceivePort.Location = New System.Drawing.Point(24, 190)
        Me.txtReceivePort.MaxLength = 0
        Me.txtReceivePort.Name = "txtReceivePort"
        Me.txtReceivePort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReceivePort.Size = New System.Drawing.Size(177, 23)
        Me.txtReceivePort.TabIndex = 6
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(24, 240)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 7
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
        Me.cmdCancel.Location = New System.Drawing.Point(137, 240)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'uclNetworkClientEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkEnabled)
        Me.Controls.Add(Me.lblServerIPAddress)
        Me.Controls.Add(Me.txtServerIPAddress)
        Me.Controls.Add(Me.lblTransmitPort)
        Me.Controls.Add(Me.txtTransmitPort)
        Me.Controls.Add(Me.lblReceivePort)
        Me.Controls.Add(Me.txtReceivePort)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "uclNetworkClientEditor"
        Me.Size = New System.Drawing.Size(545, 406)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkEnabled As CheckBox
    Friend WithEvents lblServerIPAddress As Label
    Friend WithEvents txtServerIPAddress As TextBox
    Friend WithEvents lblTransmitPort As Label
    Friend WithEvents txtTransmitPort As TextBox
    Friend WithEvents lblReceivePort As Label
    Friend WithEvents txtReceivePort As TextBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
End Class
