<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclNewLogicChart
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
        Me.lblDevice = New System.Windows.Forms.Label()
        Me.cboDevice = New System.Windows.Forms.ComboBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblStation = New System.Windows.Forms.Label()
        Me.cboStation = New System.Windows.Forms.ComboBox()
        Me.chkControlCharsEnabled = New System.Windows.Forms.CheckBox()
        Me.lblControlCharsPrefix = New System.Windows.Forms.Label()
        Me.txtControlCharsPrefix = New System.Windows.Forms.TextBox()
        Me.lblControlCharsSuffix = New System.Windows.Forms.Label()
        Me.txtControlCharsSuffix = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(24, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(200, 17)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Logic Chart Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(24, 36)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(240, 23)
        Me.txtName.TabIndex = 1
        '
        'lblDevice
        '
        Me.lblDevice.Location = New System.Drawing.Point(290, 16)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(200, 17)
        Me.lblDevice.TabIndex = 2
        Me.lblDevice.Text = "Associated Device"
        '
        'cboDevice
        '
        Me.cboDevice.Location = New System.Drawing.Point(290, 36)
        Me.cboDevice.Name = "cboDevice"
        Me.cboDevice.Size = New System.Drawing.Size(220, 24)
        Me.cboDevice.TabIndex = 3
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(24, 70)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(200, 17)
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(24, 90)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(486, 23)
        Me.txtDescription.TabIndex = 5
        '
        'lblStation
        '
        Me.lblStation.Location = New System.Drawing.Point(24, 124)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(200, 17)
        Me.lblStation.TabIndex = 6
        Me.lblStation.Text = "Station"
        '
        'cboStation
        '
        Me.cboStation.Location = New System.Drawing.Point(24, 144)
        Me.cboStation.Name = "cboStation"
        Me.cboStation.Size = New System.Drawing.Size(240, 24)
        Me.cboStation.TabIndex = 7
        '
        'chkControlCharsEnabled
        '
        Me.chkControlCharsEnabled.AutoSize = True
        Me.chkControlCharsEnabled.Location = New System.Drawing.Point(290, 146)
        Me.chkControlCharsEnabled.Name = "chkControlCharsEnabled"
        Me.chkControlCharsEnabled.TabIndex = 8
        Me.chkControlCharsEnabled.Text = "Expand control characters"
        '
        'lblControlCharsPrefix
        '
        Me.lblControlCharsPrefix.Location = New System.Drawing.Point(24, 180)
        Me.lblControlCharsPrefix.Name = "lblControlCharsPrefix"
        Me.lblControlCharsPrefix.Size = New System.Drawing.Size(220, 17)
        Me.lblControlCharsPrefix.TabIndex = 9
        Me.lblControlCharsPrefix.Text = "Control Character Prefix"
        '
        'txtControlCharsPrefix
        '
        Me.txtControlCharsPrefix.Location = New System.Drawing.Point(24, 200)
        Me.txtControlCharsPrefix.Name = "txtControlCharsPrefix"
        Me.txtControlCharsPrefix.Size = New System.Drawing.Size(120, 23)
        Me.txtControlCharsPrefix.TabIndex = 10
        '
        'lblControlCharsSuffix
        '
        Me.lblControlCharsSuffix.Location = New System.Drawing.Point(290, 180)
        Me.lblControlCharsSuffix.Name = "lblControlCharsSuffix"
        Me.lblControlCharsSuffix.Size = New System.Drawing.Size(220, 17)
        Me.lblControlCharsSuffix.TabIndex = 11
        Me.lblControlCharsSuffix.Text = "Control Character Suffix"
        '
        'txtControlCharsSuffix
        '
        Me.txtControlCharsSuffix.Location = New System.Drawing.Point(290, 200)
        Me.txtControlCharsSuffix.Name = "txtControlCharsSuffix"
        Me.txtControlCharsSuffix.Size = New System.Drawing.Size(120, 23)
        Me.txtControlCharsSuffix.TabIndex = 12
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Location = New System.Drawing.Point(24, 250)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 13
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Location = New System.Drawing.Point(130, 250)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Location = New System.Drawing.Point(246, 250)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(99, 33)
        Me.cmdDelete.TabIndex = 15
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'uclNewLogicChart
        '
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblDevice)
        Me.Controls.Add(Me.cboDevice)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblStation)
        Me.Controls.Add(Me.cboStation)
        Me.Controls.Add(Me.chkControlCharsEnabled)
        Me.Controls.Add(Me.lblControlCharsPrefix)
        Me.Controls.Add(Me.txtControlCharsPrefix)
        Me.Controls.Add(Me.lblControlCharsSuffix)
        Me.Controls.Add(Me.txtControlCharsSuffix)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Name = "uclNewLogicChart"
        Me.Size = New System.Drawing.Size(555, 310)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents lblDevice As Label
    Friend WithEvents cboDevice As ComboBox
    Friend WithEvents lblDescription As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents lblStation As Label
    Friend WithEvents cboStation As ComboBox
    Friend WithEvents chkControlCharsEnabled As CheckBox
    Friend WithEvents lblControlCharsPrefix As Label
    Friend WithEvents txtControlCharsPrefix As TextBox
    Friend WithEvents lblControlCharsSuffix As Label
    Friend WithEvents txtControlCharsSuffix As TextBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdDelete As Button
End Class
