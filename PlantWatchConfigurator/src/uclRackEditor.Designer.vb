<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclRackEditor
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
        Me.lblRackNumber = New System.Windows.Forms.Label()
        Me.txtRackNumber = New System.Windows.Forms.TextBox()
        Me.lblRackIP = New System.Windows.Forms.Label()
        Me.txtRackIP = New System.Windows.Forms.TextBox()
        Me.lblPollRate = New System.Windows.Forms.Label()
        Me.txtPollRate = New System.Windows.Forms.TextBox()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.chkDisabled = New System.Windows.Forms.CheckBox()
        Me.lblSlot1 = New System.Windows.Forms.Label()
        Me.cboSlot1 = New System.Windows.Forms.ComboBox()
        Me.lblSlot2 = New System.Windows.Forms.Label()
        Me.cboSlot2 = New System.Windows.Forms.ComboBox()
        Me.lblSlot3 = New System.Windows.Forms.Label()
        Me.cboSlot3 = New System.Windows.Forms.ComboBox()
        Me.lblSlot4 = New System.Windows.Forms.Label()
        Me.cboSlot4 = New System.Windows.Forms.ComboBox()
        Me.lblSlot5 = New System.Windows.Forms.Label()
        Me.cboSlot5 = New System.Windows.Forms.ComboBox()
        Me.lblSlot6 = New System.Windows.Forms.Label()
        Me.cboSlot6 = New System.Windows.Forms.ComboBox()
        Me.lblSlot7 = New System.Windows.Forms.Label()
        Me.cboSlot7 = New System.Windows.Forms.ComboBox()
        Me.lblSlot8 = New System.Windows.Forms.Label()
        Me.cboSlot8 = New System.Windows.Forms.ComboBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblRackNumber
        '
        Me.lblRackNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRackNumber.Location = New System.Drawing.Point(30, 23)
        Me.lblRackNumber.Name = "lblRackNumber"
        Me.lblRackNumber.Size = New System.Drawing.Size(190, 20)
        Me.lblRackNumber.TabIndex = 0
        Me.lblRackNumber.Text = "Rack Number"
        '
        'txtRackNumber
        '
        Me.txtRackNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRackNumber.Location = New System.Drawing.Point(230, 20)
        Me.txtRackNumber.Name = "txtRackNumber"
        Me.txtRackNumber.Size = New System.Drawing.Size(100, 23)
        Me.txtRackNumber.TabIndex = 1
        '
        'lblRackIP
        '
        Me.lblRackIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRackIP.Location = New System.Drawing.Point(30, 58)
        Me.lblRackIP.Name = "lblRackIP"
        Me.lblRackIP.Size = New System.Drawing.Size(190, 20)
        Me.lblRackIP.TabIndex = 2
        Me.lblRackIP.Text = "Rack IP Address"
        '
        'txtRackIP
        '
        Me.txtRackIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRackIP.Location = New System.Drawing.Point(230, 55)
        Me.txtRackIP.Name = "txtRackIP"
        Me.txtRackIP.Size = New System.Drawing.Size(200, 23)
        Me.txtRackIP.TabIndex = 3
        '
        'lblPollRate
        '
        Me.lblPollRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPollRate.Location = New System.Drawing.Point(30, 93)
        Me.lblPollRate.Name = "lblPollRate"
        Me.lblPollRate.Size = New System.Drawing.Size(190, 20)
        Me.lblPollRate.TabIndex = 4
        Me.lblPollRate.Text = "Read Inputs Poll Rate"
        '
        'txtPollRate
        '
        Me.txtPollRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPollRate.Location = New System.Drawing.Point(230, 90)
        Me.txtPollRate.Name = "txtPollRate"
        Me.txtPollRate.Size = New System.Drawing.Size(100, 23)
        Me.txtPollRate.TabIndex = 5
        '
        'lblTimeout
        '
        Me.lblTimeout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(30, 128)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(190, 20)
        Me.lblTimeout.TabIndex = 6
        Me.lblTimeout.Text = "Communication Timeout"
        '
        'txtTimeout
        '
        Me.txtTimeout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeout.Location = New System.Drawing.Point(230, 125)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(100, 23)
        Me.txtTimeout.TabIndex = 7
        '
        'chkDisabled
        '
        Me.chkDisabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabled.Location = New System.Drawing.Point(30, 160)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.Size = New System.Drawing.Size(200, 24)
        Me.chkDisabled.TabIndex = 8
        Me.chkDisabled.Text = "Rack Disabled"
        '
        'lblSlot1
        '
        Me.lblSlot1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot1.Location = New System.Drawing.Point(30, 198)
        Me.lblSlot1.Name = "lblSlot1"
        Me.lblSlot1.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot1.TabIndex = 9
        Me.lblSlot1.Text = "Slot 1 Type"
        '
        'cboSlot1
        '
        Me.cboSlot1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot1.Location = New System.Drawing.Point(230, 195)
        Me.cboSlot1.Name = "cboSlot1"
        Me.cboSlot1.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot1.TabIndex = 10
        '
        'lblSlot2
        '
        Me.lblSlot2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot2.Location = New System.Drawing.Point(30, 233)
        Me.lblSlot2.Name = "lblSlot2"
        Me.lblSlot2.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot2.TabIndex = 11
        Me.lblSlot2.Text = "Slot 2 Type"
        '
        'cboSlot2
        '
        Me.cboSlot2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot2.Location = New System.Drawing.Point(230, 230)
        Me.cboSlot2.Name = "cboSlot2"
        Me.cboSlot2.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot2.TabIndex = 12
        '
        'lblSlot3
        '
        Me.lblSlot3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot3.Location = New System.Drawing.Point(30, 268)
        Me.lblSlot3.Name = "lblSlot3"
        Me.lblSlot3.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot3.TabIndex = 13
        Me.lblSlot3.Text = "Slot 3 Type"
        '
        'cboSlot3
        '
        Me.cboSlot3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot3.Location = New System.Drawing.Point(230, 265)
        Me.cboSlot3.Name = "cboSlot3"
        Me.cboSlot3.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot3.TabIndex = 14
        '
        'lblSlot4
        '
        Me.lblSlot4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot4.Location = New System.Drawing.Point(30, 303)
        Me.lblSlot4.Name = "lblSlot4"
        Me.lblSlot4.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot4.TabIndex = 15
        Me.lblSlot4.Text = "Slot 4 Type"
        '
        'cboSlot4
        '
        Me.cboSlot4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot4.Location = New System.Drawing.Point(230, 300)
        Me.cboSlot4.Name = "cboSlot4"
        Me.cboSlot4.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot4.TabIndex = 16
        '
        'lblSlot5
        '
        Me.lblSlot5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot5.Location = New System.Drawing.Point(30, 338)
        Me.lblSlot5.Name = "lblSlot5"
        Me.lblSlot5.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot5.TabIndex = 17
        Me.lblSlot5.Text = "Slot 5 Type"
        '
        'cboSlot5
        '
        Me.cboSlot5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot5.Location = New System.Drawing.Point(230, 335)
        Me.cboSlot5.Name = "cboSlot5"
        Me.cboSlot5.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot5.TabIndex = 18
        '
        'lblSlot6
        '
        Me.lblSlot6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot6.Location = New System.Drawing.Point(30, 373)
        Me.lblSlot6.Name = "lblSlot6"
        Me.lblSlot6.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot6.TabIndex = 19
        Me.lblSlot6.Text = "Slot 6 Type"
        '
        'cboSlot6
        '
        Me.cboSlot6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot6.Location = New System.Drawing.Point(230, 370)
        Me.cboSlot6.Name = "cboSlot6"
        Me.cboSlot6.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot6.TabIndex = 20
        '
        'lblSlot7
        '
        Me.lblSlot7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot7.Location = New System.Drawing.Point(30, 408)
        Me.lblSlot7.Name = "lblSlot7"
        Me.lblSlot7.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot7.TabIndex = 21
        Me.lblSlot7.Text = "Slot 7 Type"
        '
        'cboSlot7
        '
        Me.cboSlot7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot7.Location = New System.Drawing.Point(230, 405)
        Me.cboSlot7.Name = "cboSlot7"
        Me.cboSlot7.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot7.TabIndex = 22
        '
        'lblSlot8
        '
        Me.lblSlot8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlot8.Location = New System.Drawing.Point(30, 443)
        Me.lblSlot8.Name = "lblSlot8"
        Me.lblSlot8.Size = New System.Drawing.Size(190, 20)
        Me.lblSlot8.TabIndex = 23
        Me.lblSlot8.Text = "Slot 8 Type"
        '
        'cboSlot8
        '
        Me.cboSlot8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot8.Location = New System.Drawing.Point(230, 440)
        Me.cboSlot8.Name = "cboSlot8"
        Me.cboSlot8.Size = New System.Drawing.Size(330, 23)
        Me.cboSlot8.TabIndex = 24
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(60, 490)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 33)
        Me.cmdOK.TabIndex = 25
        Me.cmdOK.UseVisualStyleBackColor = False
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(165, 490)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 33)
        Me.cmdCancel.TabIndex = 26
        Me.cmdCancel.UseVisualStyleBackColor = False
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(270, 490)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 33)
        Me.cmdDelete.TabIndex = 27
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Text = "Delete"
        '
        'uclRackEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblRackNumber)
        Me.Controls.Add(Me.txtRackNumber)
        Me.Controls.Add(Me.lblRackIP)
        Me.Controls.Add(Me.txtRackIP)
        Me.Controls.Add(Me.lblPollRate)
        Me.Controls.Add(Me.txtPollRate)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.txtTimeout)
        Me.Controls.Add(Me.chkDisabled)
        Me.Controls.Add(Me.lblSlot1)
        Me.Controls.Add(Me.cboSlot1)
        Me.Controls.Add(Me.lblSlot2)
        Me.Controls.Add(Me.cboSlot2)
        Me.Controls.Add(Me.lblSlot3)
        Me.Controls.Add(Me.cboSlot3)
        Me.Controls.Add(Me.lblSlot4)
        Me.Controls.Add(Me.cboSlot4)
        Me.Controls.Add(Me.lblSlot5)
        Me.Controls.Add(Me.cboSlot5)
        Me.Controls.Add(Me.lblSlot6)
        Me.Controls.Add(Me.cboSlot6)
        Me.Controls.Add(Me.lblSlot7)
        Me.Controls.Add(Me.cboSlot7)
        Me.Controls.Add(Me.lblSlot8)
        Me.Controls.Add(Me.cboSlot8)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Name = "uclRackEditor"
        Me.Size = New System.Drawing.Size(703, 576)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblRackNumber As System.Windows.Forms.Label
    Friend WithEvents txtRackNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblRackIP As System.Windows.Forms.Label
    Friend WithEvents txtRackIP As System.Windows.Forms.TextBox
    Friend WithEvents lblPollRate As System.Windows.Forms.Label
    Friend WithEvents txtPollRate As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents chkDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents lblSlot1 As System.Windows.Forms.Label
    Friend WithEvents cboSlot1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSlot2 As System.Windows.Forms.Label
    Friend WithEvents cboSlot2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSlot3 As System.Windows.Forms.Label
    Friend WithEvents cboSlot3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSlot4 As System.Windows.Forms.Label
    Friend WithEvents cboSlot4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSlot5 As System.Windows.Forms.Label
    Friend WithEvents cboSlot5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSlot6 As System.Windows.Forms.Label
    Friend WithEvents cboSlot6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSlot7 As System.Windows.Forms.Label
    Friend WithEvents cboSlot7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSlot8 As System.Windows.Forms.Label
    Friend WithEvents cboSlot8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

End Class
