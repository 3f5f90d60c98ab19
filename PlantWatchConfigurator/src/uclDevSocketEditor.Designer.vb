<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclDevSocketEditor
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
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblStation = New System.Windows.Forms.Label()
        Me.cboStation = New System.Windows.Forms.ComboBox()
        Me.chkDisabled = New System.Windows.Forms.CheckBox()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.lblPortID = New System.Windows.Forms.Label()
        Me.txtPortID = New System.Windows.Forms.TextBox()
        Me.lblSearchMethods = New System.Windows.Forms.Label()
        Me.chkNumberOfChars = New System.Windows.Forms.CheckBox()
        Me.txtNumberOfChars = New System.Windows.Forms.TextBox()
        Me.chkPrefix = New System.Windows.Forms.CheckBox()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.chkSuffix = New System.Windows.Forms.CheckBox()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.chkUseCommandAndStatusVariables = New System.Windows.Forms.CheckBox()
        Me.lblStartCommandVariable = New System.Windows.Forms.Label()
        Me.cboStartCommandVariable = New System.Windows.Forms.ComboBox()
        Me.lblStopCommandVariable = New System.Windows.Forms.Label()
        Me.cboStopCommandVariable = New System.Windows.Forms.ComboBox()
        Me.lblStatusVariable = New System.Windows.Forms.Label()
        Me.cboStatusVariable = New System.Windows.Forms.ComboBox()
        Me.lblLastErrorMsgVariable = New System.Windows.Forms.Label()
        Me.cboLastErrorMsgVariable = New System.Windows.Forms.ComboBox()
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
        Me.lblName.Text = "Device Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(24, 36)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(240, 23)
        Me.txtName.TabIndex = 1
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(290, 16)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(200, 17)
        Me.lblType.TabIndex = 2
        Me.lblType.Text = "Device Type"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(290, 36)
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(200, 23)
        Me.txtType.TabIndex = 3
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
        Me.txtDescription.Size = New System.Drawing.Size(466, 23)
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
        'chkDisabled
        '
        Me.chkDisabled.AutoSize = True
        Me.chkDisabled.Location = New System.Drawing.Point(290, 146)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.TabIndex = 8
        Me.chkDisabled.Text = "Disabled"
        '
        'lblIPAddress
        '
        Me.lblIPAddress.Location = New System.Drawing.Point(24, 190)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(200, 17)
        Me.lblIPAddress.TabIndex = 9
        Me.lblIPAddress.Text = "IP Address"
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Location = New System.Drawing.Point(24, 210)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(200, 23)
        Me.txtIPAddress.TabIndex = 10
        '
        'lblPortID
        '
        Me.lblPortID.Location = New System.Drawing.Point(250, 190)
        Me.lblPortID.Name = "lblPortID"
        Me.lblPortID.Size = New System.Drawing.Size(200, 17)
        Me.lblPortID.TabIndex = 11
        Me.lblPortID.Text = "Port"
        '
        'txtPortID
        '
        Me.txtPortID.Location = New System.Drawing.Point(250, 210)
        Me.txtPortID.Name = "txtPortID"
        Me.txtPortID.Size = New System.Drawing.Size(100, 23)
        Me.txtPortID.TabIndex = 12
        '
        'lblSearchMethods
        '
        Me.lblSearchMethods.Location = New System.Drawing.Point(24, 248)
        Me.lblSearchMethods.Name = "lblSearchMethods"
        Me.lblSearchMethods.Size = New System.Drawing.Size(300, 17)
        Me.lblSearchMethods.TabIndex = 13
        Me.lblSearchMethods.Text = "Search Methods"
        '
        'chkNumberOfChars
        '
        Me.chkNumberOfChars.AutoSize = True
        Me.chkNumberOfChars.Location = New System.Drawing.Point(24, 272)
        Me.chkNumberOfChars.Name = "chkNumberOfChars"
        Me.chkNumberOfChars.TabIndex = 14
        Me.chkNumberOfChars.Text = "Number of characters"
        '
        'txtNumberOfChars
        '
        Me.txtNumberOfChars.Location = New System.Drawing.Point(250, 270)
        Me.txtNumberOfChars.Name = "txtNumberOfChars"
        Me.txtNumberOfChars.Size = New System.Drawing.Size(80, 23)
        Me.txtNumberOfChars.TabIndex = 15
        '
        'chkPrefix
        '
        Me.chkPrefix.AutoSize = True
        Me.chkPrefix.Location = New System.Drawing.Point(24, 304)
        Me.chkPrefix.Name = "chkPrefix"
        Me.chkPrefix.TabIndex = 16
        Me.chkPrefix.Text = "Prefix"
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(250, 302)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(120, 23)
        Me.txtPrefix.TabIndex = 17
        '
        'chkSuffix
        '
        Me.chkSuffix.AutoSize = True
        Me.chkSuffix.Location = New System.Drawing.Point(24, 336)
        Me.chkSuffix.Name = "chkSuffix"
        Me.chkSuffix.TabIndex = 18
        Me.chkSuffix.Text = "Suffix"
        '
        'txtSuffix
        '
        Me.txtSuffix.Location = New System.Drawing.Point(250, 334)
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(120, 23)
        Me.txtSuffix.TabIndex = 19
        '
        'chkUseCommandAndStatusVariables
        '
        Me.chkUseCommandAndStatusVariables.AutoSize = True
        Me.chkUseCommandAndStatusVariables.Location = New System.Drawing.Point(24, 376)
        Me.chkUseCommandAndStatusVariables.Name = "chkUseCommandAndStatusVariables"
        Me.chkUseCommandAndStatusVariables.TabIndex = 20
        Me.chkUseCommandAndStatusVariables.Text = "Use command and status variables"
        '
        'lblStartCommandVariable
        '
        Me.lblStartCommandVariable.Location = New System.Drawing.Point(24, 406)
        Me.lblStartCommandVariable.Name = "lblStartCommandVariable"
        Me.lblStartCommandVariable.Size = New System.Drawing.Size(220, 17)
        Me.lblStartCommandVariable.TabIndex = 21
        Me.lblStartCommandVariable.Text = "Start Command Variable"
        '
        'cboStartCommandVariable
        '
        Me.cboStartCommandVariable.Location = New System.Drawing.Point(24, 426)
        Me.cboStartCommandVariable.Name = "cboStartCommandVariable"
        Me.cboStartCommandVariable.Size = New System.Drawing.Size(220, 24)
        Me.cboStartCommandVariable.TabIndex = 22
        '
        'lblStopCommandVariable
        '
        Me.lblStopCommandVariable.Location = New System.Drawing.Point(270, 406)
        Me.lblStopCommandVariable.Name = "lblStopCommandVariable"
        Me.lblStopCommandVariable.Size = New System.Drawing.Size(220, 17)
        Me.lblStopCommandVariable.TabIndex = 23
        Me.lblStopCommandVariable.Text = "Stop Command Variable"
        '
        'cboStopCommandVariable
        '
        Me.cboStopCommandVariable.Location = New System.Drawing.Point(270, 426)
        Me.cboStopCommandVariable.Name = "cboStopCommandVariable"
        Me.cboStopCommandVariable.Size = New System.Drawing.Size(220, 24)
        Me.cboStopCommandVariable.TabIndex = 24
        '
        'lblStatusVariable
        '
        Me.lblStatusVariable.Location = New System.Drawing.Point(24, 460)
        Me.lblStatusVariable.Name = "lblStatusVariable"
        Me.lblStatusVariable.Size = New System.Drawing.Size(220, 17)
        Me.lblStatusVariable.TabIndex = 25
        Me.lblStatusVariable.Text = "Status Variable"
        '
        'cboStatusVariable
        '
        Me.cboStatusVariable.Location = New System.Drawing.Point(24, 480)
        Me.cboStatusVariable.Name = "cboStatusVariable"
        Me.cboStatusVariable.Size = New System.Drawing.Size(220, 24)
        Me.cboStatusVariable.TabIndex = 26
        '
        'lblLastErrorMsgVariable
        '
        Me.lblLastErrorMsgVariable.Location = New System.Drawing.Point(270, 460)
        Me.lblLastErrorMsgVariable.Name = "lblLastErrorMsgVariable"
        Me.lblLastErrorMsgVariable.Size = New System.Drawing.Size(220, 17)
        Me.lblLastErrorMsgVariable.TabIndex = 27
        Me.lblLastErrorMsgVariable.Text = "Last Error Message Variable"
        '
        'cboLastErrorMsgVariable
        '
        Me.cboLastErrorMsgVariable.Location = New System.Drawing.Point(270, 480)
        Me.cboLastErrorMsgVariable.Name = "cboLastErrorMsgVariable"
        Me.cboLastErrorMsgVariable.Size = New System.Drawing.Size(220, 24)
        Me.cboLastErrorMsgVariable.TabIndex = 28
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Location = New System.Drawing.Point(24, 560)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 29
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Location = New System.Drawing.Point(130, 560)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 30
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Location = New System.Drawing.Point(246, 560)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(99, 33)
        Me.cmdDelete.TabIndex = 31
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'uclDevSocketEditor
        '
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblStation)
        Me.Controls.Add(Me.cboStation)
        Me.Controls.Add(Me.chkDisabled)
        Me.Controls.Add(Me.lblIPAddress)
        Me.Controls.Add(Me.txtIPAddress)
        Me.Controls.Add(Me.lblPortID)
        Me.Controls.Add(Me.txtPortID)
        Me.Controls.Add(Me.lblSearchMethods)
        Me.Controls.Add(Me.chkNumberOfChars)
        Me.Controls.Add(Me.txtNumberOfChars)
        Me.Controls.Add(Me.chkPrefix)
        Me.Controls.Add(Me.txtPrefix)
        Me.Controls.Add(Me.chkSuffix)
        Me.Controls.Add(Me.txtSuffix)
        Me.Controls.Add(Me.chkUseCommandAndStatusVariables)
        Me.Controls.Add(Me.lblStartCommandVariable)
        Me.Controls.Add(Me.cboStartCommandVariable)
        Me.Controls.Add(Me.lblStopCommandVariable)
        Me.Controls.Add(Me.cboStopCommandVariable)
        Me.Controls.Add(Me.lblStatusVariable)
        Me.Controls.Add(Me.cboStatusVariable)
        Me.Controls.Add(Me.lblLastErrorMsgVariable)
        Me.Controls.Add(Me.cboLastErrorMsgVariable)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Name = "uclDevSocketEditor"
        Me.Size = New System.Drawing.Size(533, 615)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents lblType As Label
    Friend WithEvents txtType As TextBox
    Friend WithEvents lblDescription As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents lblStation As Label
    Friend WithEvents cboStation As ComboBox
    Friend WithEvents chkDisabled As CheckBox
    Friend WithEvents lblIPAddress As Label
    Friend WithEvents txtIPAddress As TextBox
    Friend WithEvents lblPortID As Label
    Friend WithEvents txtPortID As TextBox
    Friend WithEvents lblSearchMethods As Label
    Friend WithEvents chkNumberOfChars As CheckBox
    Friend WithEvents txtNumberOfChars As TextBox
    Friend WithEvents chkPrefix As CheckBox
    Friend WithEvents txtPrefix As TextBox
    Friend WithEvents chkSuffix As CheckBox
    Friend WithEvents txtSuffix As TextBox
    Friend WithEvents chkUseCommandAndStatusVariables As CheckBox
    Friend WithEvents lblStartCommandVariable As Label
    Friend WithEvents cboStartCommandVariable As ComboBox
    Friend WithEvents lblStopCommandVariable As Label
    Friend WithEvents cboStopCommandVariable As ComboBox
    Friend WithEvents lblStatusVariable As Label
    Friend WithEvents cboStatusVariable As ComboBox
    Friend WithEvents lblLastErrorMsgVariable As Label
    Friend WithEvents cboLastErrorMsgVariable As ComboBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdDelete As Button
End Class
