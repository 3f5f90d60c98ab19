<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclCpyRenReorderLCharts
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdConfirmChangeAssociatedDevice As System.Windows.Forms.Button
    Friend WithEvents cmdCancelChangeAssociatedDevice As System.Windows.Forms.Button
    Friend WithEvents cmdCancelNewName As System.Windows.Forms.Button
    Friend WithEvents cboNewDevice As System.Windows.Forms.ComboBox
    Friend WithEvents cmdChangeAssociatedDevice As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lstName As System.Windows.Forms.ListBox
    Friend WithEvents cmdMoveUp As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdRename As System.Windows.Forms.Button
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents cmdConfirmNewName As System.Windows.Forms.Button
    Friend WithEvents txtRenameNewName As System.Windows.Forms.TextBox
    Friend WithEvents lblAssociatedDeviceDescription As System.Windows.Forms.Label
    Friend WithEvents lblAssociatedDeviceName As System.Windows.Forms.Label
    Friend WithEvents lblNewDevice As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNewName As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdConfirmChangeAssociatedDevice = New System.Windows.Forms.Button()
        Me.cmdCancelChangeAssociatedDevice = New System.Windows.Forms.Button()
        Me.cmdCancelNewName = New System.Windows.Forms.Button()
        Me.cboNewDevice = New System.Windows.Forms.ComboBox()
        Me.cmdChangeAssociatedDevice = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.lstName = New System.Windows.Forms.ListBox()
        Me.cmdMoveUp = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdRename = New System.Windows.Forms.Button()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.cmdConfirmNewName = New System.Windows.Forms.Button()
        Me.txtRenameNewName = New System.Windows.Forms.TextBox()
        Me.lblAssociatedDeviceDescription = New System.Windows.Forms.Label()
        Me.lblAssociatedDeviceName = New System.Windows.Forms.Label()
        Me.lblNewDevice = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblNewName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdConfirmChangeAssociatedDevice
        '
        Me.cmdConfirmChangeAssociatedDevice.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdConfirmChangeAssociatedDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfirmChangeAssociatedDevice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdConfirmChangeAssociatedDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmChangeAssociatedDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfirmChangeAssociatedDevice.Location = New System.Drawing.Point(284, 364)
        Me.cmdConfirmChangeAssociatedDevice.Name = "cmdConfirmChangeAssociatedDevice"
        Me.cmdConfirmChangeAssociatedDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfirmChangeAssociatedDevice.Size = New System.Drawing.Size(81, 25)
        Me.cmdConfirmChangeAssociatedDevice.TabIndex = 16
        Me.cmdConfirmChangeAssociatedDevice.Text = "Confirm"
        Me.cmdConfirmChangeAssociatedDevice.UseVisualStyleBackColor = False
        Me.cmdConfirmChangeAssociatedDevice.Visible = False
        '
        'cmdCancelChangeAssociatedDevice
        '
        Me.cmdCancelChangeAssociatedDevice.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancelChangeAssociatedDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancelChangeAssociatedDevice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancelChangeAssociatedDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelChangeAssociatedDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelChangeAssociatedDevice.Location = New System.Drawing.Point(380, 364)
        Me.cmdCancelChangeAssociatedDevice.Name = "cmdCancelChangeAssociatedDevice"
        Me.cmdCancelChangeAssociatedDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancelChangeAssociatedDevice.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancelChangeAssociatedDevice.TabIndex = 15
        Me.cmdCancelChangeAssociatedDevice.Text = "Cancel"
        Me.cmdCancelChangeAssociatedDevice.UseVisualStyleBackColor = False
        Me.cmdCancelChangeAssociatedDevice.Visible = False
        '
        'cmdCancelNewName
        '
        Me.cmdCancelNewName.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancelNewName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancelNewName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancelNewName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelNewName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelNewName.Location = New System.Drawing.Point(137, 363)
        Me.cmdCancelNewName.Name = "cmdCancelNewName"
        Me.cmdCancelNewName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancelNewName.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancelNewName.TabIndex = 14
        Me.cmdCancelNewName.Text = "Cancel"
        Me.cmdCancelNewName.UseVisualStyleBackColor = False
        Me.cmdCancelNewName.Visible = False
        '
        'cboNewDevice
        '
        Me.cboNewDevice.BackColor = System.Drawing.SystemColors.Window
        Me.cboNewDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNewDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewDevice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNewDevice.Location = New System.Drawing.Point(259, 332)
        Me.cboNewDevice.Name = "cboNewDevice"
        Me.cboNewDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNewDevice.Size = New System.Drawing.Size(230, 24)
        Me.cboNewDevice.TabIndex = 13
        '
        'cmdChangeAssociatedDevice
        '
        Me.cmdChangeAssociatedDevice.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChangeAssociatedDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChangeAssociatedDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChangeAssociatedDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChangeAssociatedDevice.Location = New System.Drawing.Point(8, 232)
        Me.cmdChangeAssociatedDevice.Name = "cmdChangeAssociatedDevice"
        Me.cmdChangeAssociatedDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChangeAssociatedDevice.Size = New System.Drawing.Size(113, 41)
        Me.cmdChangeAssociatedDevice.TabIndex = 11
        Me.cmdChangeAssociatedDevice.Text = "Move Logic Chart to Different Device"
        Me.cmdChangeAssociatedDevice.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(488, 160)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(65, 41)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "Exit "
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'lstName
        '
        Me.lstName.BackColor = System.Drawing.SystemColors.Window
        Me.lstName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstName.ItemHeight = 16
        Me.lstName.Location = New System.Drawing.Point(128, 40)
        Me.lstName.Name = "lstName"
        Me.lstName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstName.Size = New System.Drawing.Size(353, 228)
        Me.lstName.TabIndex = 6
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMoveUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMoveUp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMoveUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMoveUp.Location = New System.Drawing.Point(8, 40)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMoveUp.Size = New System.Drawing.Size(113, 41)
        Me.cmdMoveUp.TabIndex = 5
        Me.cmdMoveUp.Text = "Shift Execution Order Up"
        Me.cmdMoveUp.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(8, 88)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(113, 41)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Delete Logic Chart"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdRename
        '
        Me.cmdRename.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRename.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRename.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRename.Location = New System.Drawing.Point(8, 184)
        Me.cmdRename.Name = "cmdRename"
        Me.cmdRename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRename.Size = New System.Drawing.Size(113, 41)
        Me.cmdRename.TabIndex = 3
        Me.cmdRename.Text = "Rename Logic Chart"
        Me.cmdRename.UseVisualStyleBackColor = False
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(8, 136)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(113, 41)
        Me.cmdCopy.TabIndex = 2
        Me.cmdCopy.Text = "Duplicate Selected Logic Chart"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'cmdConfirmNewName
        '
        Me.cmdConfirmNewName.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdConfirmNewName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfirmNewName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdConfirmNewName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmNewName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfirmNewName.Location = New System.Drawing.Point(41, 363)
        Me.cmdConfirmNewName.Name = "cmdConfirmNewName"
        Me.cmdConfirmNewName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfirmNewName.Size = New System.Drawing.Size(81, 25)
        Me.cmdConfirmNewName.TabIndex = 1
        Me.cmdConfirmNewName.Text = "Confirm"
        Me.cmdConfirmNewName.UseVisualStyleBackColor = False
        '
        'txtRenameNewName
        '
        Me.txtRenameNewName.AcceptsReturn = True
        Me.txtRenameNewName.BackColor = System.Drawing.SystemColors.Window
        Me.txtRenameNewName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRenameNewName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRenameNewName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRenameNewName.Location = New System.Drawing.Point(24, 332)
        Me.txtRenameNewName.MaxLength = 0
        Me.txtRenameNewName.Name = "txtRenameNewName"
        Me.txtRenameNewName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRenameNewName.Size = New System.Drawing.Size(217, 23)
        Me.txtRenameNewName.TabIndex = 0
        '
        'lblAssociatedDeviceDescription
        '
        Me.lblAssociatedDeviceDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblAssociatedDeviceDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAssociatedDeviceDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssociatedDeviceDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAssociatedDeviceDescription.Location = New System.Drawing.Point(272, 0)
        Me.lblAssociatedDeviceDescription.Name = "lblAssociatedDeviceDescription"
        Me.lblAssociatedDeviceDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAssociatedDeviceDescription.Size = New System.Drawing.Size(233, 17)
        Me.lblAssociatedDeviceDescription.TabIndex = 18
        Me.lblAssociatedDeviceDescription.Text = "DeviceDesc"
        '
        'lblAssociatedDeviceName
        '
        Me.lblAssociatedDeviceName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAssociatedDeviceName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAssociatedDeviceName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssociatedDeviceName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAssociatedDeviceName.Location = New System.Drawing.Point(96, 0)
        Me.lblAssociatedDeviceName.Name = "lblAssociatedDeviceName"
        Me.lblAssociatedDeviceName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAssociatedDeviceName.Size = New System.Drawing.Size(145, 17)
        Me.lblAssociatedDeviceName.TabIndex = 17
        Me.lblAssociatedDeviceName.Text = "DeviceName"
        '
        'lblNewDevice
        '
        Me.lblNewDevice.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewDevice.Location = New System.Drawing.Point(259, 308)
        Me.lblNewDevice.Name = "lblNewDevice"
        Me.lblNewDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewDevice.Size = New System.Drawing.Size(230, 17)
        Me.lblNewDevice.TabIndex = 12
        Me.lblNewDevice.Text = "New Device"
        Me.lblNewDevice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Device"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(240, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(89, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Chart Names"
        '
        'lblNewName
        '
        Me.lblNewName.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewName.Location = New System.Drawing.Point(24, 308)
        Me.lblNewName.Name = "lblNewName"
        Me.lblNewName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewName.Size = New System.Drawing.Size(217, 17)
        Me.lblNewName.TabIndex = 7
        Me.lblNewName.Text = "New Name"
        Me.lblNewName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNewName.Visible = False
        '
        'uclCpyRenReorderLCharts
        '
        Me.Controls.Add(Me.cmdConfirmChangeAssociatedDevice)
        Me.Controls.Add(Me.cmdCancelChangeAssociatedDevice)
        Me.Controls.Add(Me.cmdCancelNewName)
        Me.Controls.Add(Me.cboNewDevice)
        Me.Controls.Add(Me.cmdChangeAssociatedDevice)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lstName)
        Me.Controls.Add(Me.cmdMoveUp)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdRename)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdConfirmNewName)
        Me.Controls.Add(Me.txtRenameNewName)
        Me.Controls.Add(Me.lblAssociatedDeviceDescription)
        Me.Controls.Add(Me.lblAssociatedDeviceName)
        Me.Controls.Add(Me.lblNewDevice)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblNewName)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uclCpyRenReorderLCharts"
        Me.Size = New System.Drawing.Size(564, 442)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
