<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclBCPrinterEditor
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.chkDisabled = New System.Windows.Forms.CheckBox()
        Me.grpSocket = New System.Windows.Forms.GroupBox()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.lblPortID = New System.Windows.Forms.Label()
        Me.txtPortID = New System.Windows.Forms.TextBox()
        Me.grpCOMPort = New System.Windows.Forms.GroupBox()
        Me.lblCOMPortID = New System.Windows.Forms.Label()
        Me.cboCOMPortID = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.cboBaudrate = New System.Windows.Forms.ComboBox()
        Me.lblDataBits = New System.Windows.Forms.Label()
        Me.cboDataBits = New System.Windows.Forms.ComboBox()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.cboParity = New System.Windows.Forms.ComboBox()
        Me.lblStopBits = New System.Windows.Forms.Label()
        Me.cboStopBits = New System.Windows.Forms.ComboBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.grpSocket.SuspendLayout()
        Me.grpCOMPort.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(24, 20)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(250, 17)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Printer Name"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(24, 40)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(250, 23)
        Me.txtName.TabIndex = 1
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(24, 75)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(380, 17)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(24, 95)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.Size = New System.Drawing.Size(380, 23)
        Me.txtDescription.TabIndex = 3
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.SystemColors.Control
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(24, 130)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(177, 17)
        Me.lblType.TabIndex = 4
        Me.lblType.Text = "Printer Type"
        '
        'cboType
        '
        Me.cboType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.Location = New System.Drawing.Point(24, 150)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(177, 23)
        Me.cboType.TabIndex = 5
        '
        'chkDisabled
        '
        Me.chkDisabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisabled.Location = New System.Drawing.Point(240, 150)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.Size = New System.Drawing.Size(200, 24)
        Me.chkDisabled.TabIndex = 6
        Me.chkDisabled.Text = "Disabled"
        Me.chkDisabled.UseVisualStyleBackColor = False
        '
        'grpSocket
        '
        Me.grpSocket.Controls.Add(Me.lblIPAddress)
        Me.grpSocket.Controls.Add(Me.txtIPAddress)
        Me.grpSocket.Controls.Add(Me.lblPortID)
        Me.grpSocket.Controls.Add(Me.txtPortID)
        Me.grpSocket.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSocket.Location = New System.Drawing.Point(24, 190)
        Me.grpSocket.Name = "grpSocket"
        Me.grpSocket.Size = New System.Drawing.Size(360, 140)
        Me.grpSocket.TabIndex = 7
        Me.grpSocket.Text = "Network"
        '
        'lblIPAddress
        '
        Me.lblIPAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblIPAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIPAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIPAddress.Location = New System.Drawing.Point(16, 25)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIPAddress.Size = New System.Drawing.Size(177, 17)
        Me.lblIPAddress.TabIndex = 8
        Me.lblIPAddress.Text = "IP Address"
        '
        'txtIPAddress
        '
        Me.txtIPAddress.AcceptsReturn = True
        Me.txtIPAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtIPAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIPAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIPAddress.Location = New System.Drawing.Point(16, 45)
        Me.txtIPAddress.MaxLength = 0
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIPAddress.Size = New System.Drawing.Size(177, 23)
        Me.txtIPAddress.TabIndex = 9
        '
        'lblPortID
        '
        Me.lblPortID.BackColor = System.Drawing.SystemColors.Control
        Me.lblPortID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPortID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPortID.Location = New System.Drawing.Point(16, 80)
        Me.lblPortID.Name = "lblPortID"
        Me.lblPortID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPortID.Size = New System.Drawing.Size(160, 17)
        Me.lblPortID.TabIndex = 10
        Me.lblPortID.Text = "Port"
        '
        'txtPortID
        '
        Me.txtPortID.AcceptsReturn = True
        Me.txtPortID.BackColor = System.Drawing.SystemColors.Window
        Me.txtPortID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPortID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPortID.Location = New System.Drawing.Point(16, 100)
        Me.txtPortID.MaxLength = 0
        Me.txtPortID.Name = "txtPortID"
        Me.txtPortID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPortID.Size = New System.Drawing.Size(100, 23)
        Me.txtPortID.TabIndex = 11
        '
        'grpCOMPort
        '
        Me.grpCOMPort.Controls.Add(Me.lblCOMPortID)
        Me.grpCOMPort.Controls.Add(Me.cboCOMPortID)
        Me.grpCOMPort.Controls.Add(Me.lblBaudrate)
        Me.grpCOMPort.Controls.Add(Me.cboBaudrate)
        Me.grpCOMPort.Controls.Add(Me.lblDataBits)
        Me.grpCOMPort.Controls.Add(Me.cboDataBits)
        Me.grpCOMPort.Controls.Add(Me.lblParity)
        Me.grpCOMPort.Controls.Add(Me.cboParity)
        Me.grpCOMPort.Controls.Add(Me.lblStopBits)
        Me.grpCOMPort.Controls.Add(Me.cboStopBits)
        Me.grpCOMPort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCOMPort.Location = New System.Drawing.Point(440, 20)
        Me.grpCOMPort.Name = "grpCOMPort"
        Me.grpCOMPort.Size = New System.Drawing.Size(330, 310)
        Me.grpCOMPort.TabIndex = 12
        Me.grpCOMPort.Text = "COM Port"
        '
        'lblCOMPortID
        '
        Me.lblCOMPortID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCOMPortID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOMPortID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOMPortID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOMPortID.Location = New System.Drawing.Point(16, 25)
        Me.lblCOMPortID.Name = "lblCOMPortID"
        Me.lblCOMPortID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOMPortID.Size = New System.Drawing.Size(150, 17)
        Me.lblCOMPortID.TabIndex = 13
        Me.lblCOMPortID.Text = "COM Port"
        '
        'cboCOMPortID
        '
        Me.cboCOMPortID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOMPortID.Location = New System.Drawing.Point(16, 45)
        Me.cboCOMPortID.Name = "cboCOMPortID"
        Me.cboCOMPortID.Size = New System.Drawing.Size(150, 23)
        Me.cboCOMPortID.TabIndex = 14
        '
        'lblBaudrate
        '
        Me.lblBaudrate.BackColor = System.Drawing.SystemColors.Control
        Me.lblBaudrate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaudrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudrate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaudrate.Location = New System.Drawing.Point(16, 80)
        Me.lblBaudrate.Name = "lblBaudrate"
        Me.lblBaudrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaudrate.Size = New System.Drawing.Size(150, 17)
        Me.lblBaudrate.TabIndex = 15
        Me.lblBaudrate.Text = "Baud Rate"
        '
        'cboBaudrate
        '
        Me.cboBaudrate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBaudrate.Location = New System.Drawing.Point(16, 100)
        Me.cboBaudrate.Name = "cboBaudrate"
        Me.cboBaudrate.Size = New System.Drawing.Size(150, 23)
        Me.cboBaudrate.TabIndex = 16
        '
        'lblDataBits
        '
        Me.lblDataBits.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataBits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDataBits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataBits.Location = New System.Drawing.Point(16, 135)
        Me.lblDataBits.Name = "lblDataBits"
        Me.lblDataBits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDataBits.Size = New System.Drawing.Size(150, 17)
        Me.lblDataBits.TabIndex = 17
        Me.lblDataBits.Text = "Data Bits"
        '
        'cboDataBits
        '
        Me.cboDataBits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDataBits.Location = New System.Drawing.Point(16, 155)
        Me.cboDataBits.Name = "cboDataBits"
        Me.cboDataBits.Size = New System.Drawing.Size(150, 23)
        Me.cboDataBits.TabIndex = 18
        '
        'lblParity
        '
        Me.lblParity.BackColor = System.Drawing.SystemColors.Control
        Me.lblParity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblParity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblParity.Location = New System.Drawing.Point(16, 190)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblParity.Size = New System.Drawing.Size(150, 17)
        Me.lblParity.TabIndex = 19
        Me.lblParity.Text = "Parity"
        '
        'cboParity
        '
        Me.cboParity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParity.Location = New System.Drawing.Point(16, 210)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(150, 23)
        Me.cboParity.TabIndex = 20
        '
        'lblStopBits
        '
        Me.lblStopBits.BackColor = System.Drawing.SystemColors.Control
        Me.lblStopBits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStopBits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStopBits.Location = New System.Drawing.Point(16, 245)
        Me.lblStopBits.Name = "lblStopBits"
        Me.lblStopBits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStopBits.Size = New System.Drawing.Size(150, 17)
        Me.lblStopBits.TabIndex = 21
        Me.lblStopBits.Text = "Stop Bits"
        '
        'cboStopBits
        '
        Me.cboStopBits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStopBits.Location = New System.Drawing.Point(16, 265)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(150, 23)
        Me.cboStopBits.TabIndex = 22
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(24, 350)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 23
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
        Me.cmdCancel.Location = New System.Drawing.Point(137, 350)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 24
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(260, 350)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(99, 33)
        Me.cmdDelete.TabIndex = 25
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'uclBCPrinterEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.chkDisabled)
        Me.Controls.Add(Me.grpSocket)
        Me.Controls.Add(Me.grpCOMPort)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Name = "uclBCPrinterEditor"
        Me.Size = New System.Drawing.Size(800, 500)
        Me.grpSocket.ResumeLayout(False)
        Me.grpSocket.PerformLayout()
        Me.grpCOMPort.ResumeLayout(False)
        Me.grpCOMPort.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents lblDescription As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents lblType As Label
    Friend WithEvents cboType As ComboBox
    Friend WithEvents chkDisabled As CheckBox
    Friend WithEvents grpSocket As GroupBox
    Friend WithEvents lblIPAddress As Label
    Friend WithEvents txtIPAddress As TextBox
    Friend WithEvents lblPortID As Label
    Friend WithEvents txtPortID As TextBox
    Friend WithEvents grpCOMPort As GroupBox
    Friend WithEvents lblCOMPortID As Label
    Friend WithEvents cboCOMPortID As ComboBox
    Friend WithEvents lblBaudrate As Label
    Friend WithEvents cboBaudrate As ComboBox
    Friend WithEvents lblDataBits As Label
    Friend WithEvents cboDataBits As ComboBox
    Friend WithEvents lblParity As Label
    Friend WithEvents cboParity As ComboBox
    Friend WithEvents lblStopBits As Label
    Friend WithEvents cboStopBits As ComboBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdDelete As Button
End Class
