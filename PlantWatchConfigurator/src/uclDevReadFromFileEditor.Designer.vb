<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclDevReadFromFileEditor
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
        Me.lblFileSpec = New System.Windows.Forms.Label()
        Me.txtFileSpec = New System.Windows.Forms.TextBox()
        Me.lblSearchMethod = New System.Windows.Forms.Label()
        Me.cboSearchMethod = New System.Windows.Forms.ComboBox()
        Me.lblCompareToValue = New System.Windows.Forms.Label()
        Me.txtCompareToValue = New System.Windows.Forms.TextBox()
        Me.lblScanRate = New System.Windows.Forms.Label()
        Me.cboScanRate = New System.Windows.Forms.ComboBox()
        Me.chkDeleteFileAfterRead = New System.Windows.Forms.CheckBox()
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
        'lblFileSpec
        '
        Me.lblFileSpec.Location = New System.Drawing.Point(24, 190)
        Me.lblFileSpec.Name = "lblFileSpec"
        Me.lblFileSpec.Size = New System.Drawing.Size(200, 17)
        Me.lblFileSpec.TabIndex = 9
        Me.lblFileSpec.Text = "File Spec"
        '
        'txtFileSpec
        '
        Me.txtFileSpec.Location = New System.Drawing.Point(24, 210)
        Me.txtFileSpec.Name = "txtFileSpec"
        Me.txtFileSpec.Size = New System.Drawing.Size(466, 23)
        Me.txtFileSpec.TabIndex = 10
        '
        'lblSearchMethod
        '
        Me.lblSearchMethod.Location = New System.Drawing.Point(24, 244)
        Me.lblSearchMethod.Name = "lblSearchMethod"
        Me.lblSearchMethod.Size = New System.Drawing.Size(200, 17)
        Me.lblSearchMethod.TabIndex = 11
        Me.lblSearchMethod.Text = "Search Method"
        '
        'cboSearchMethod
        '
        Me.cboSearchMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchMethod.Items.AddRange(New Object() {"IsPresent", "IsNotNull", "Equals"})
        Me.cboSearchMethod.Location = New System.Drawing.Point(24, 264)
        Me.cboSearchMethod.Name = "cboSearchMethod"
        Me.cboSearchMethod.Size = New System.Drawing.Size(160, 24)
        Me.cboSearchMethod.TabIndex = 12
        '
        'lblCompareToValue
        '
        Me.lblCompareToValue.Location = New System.Drawing.Point(24, 298)
        Me.lblCompareToValue.Name = "lblCompareToValue"
        Me.lblCompareToValue.Size = New System.Drawing.Size(200, 17)
        Me.lblCompareToValue.TabIndex = 13
        Me.lblCompareToValue.Text = "Compare To Value"
        '
        'txtCompareToValue
        '
        Me.txtCompareToValue.Location = New System.Drawing.Point(24, 318)
        Me.txtCompareToValue.Name = "txtCompareToValue"
        Me.txtCompareToValue.Size = New System.Drawing.Size(300, 23)
        Me.txtCompareToValue.TabIndex = 14
        '
        'lblScanRate
        '
        Me.lblScanRate.Location = New System.Drawing.Point(24, 352)
        Me.lblScanRate.Name = "lblScanRate"
        Me.lblScanRate.Size = New System.Drawing.Size(200, 17)
        Me.lblScanRate.TabIndex = 15
        Me.lblScanRate.Text = "Scan Rate (seconds)"
        '
        'cboScanRate
        '
        Me.cboScanRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScanRate.Items.AddRange(New Object() {".1", "1", "5", "15", "30", "60"})
        Me.cboScanRate.Location = New System.Drawing.Point(24, 372)
        Me.cboScanRate.Name = "cboScanRate"
        Me.cboScanRate.Size = New System.Drawing.Size(120, 24)
        Me.cboScanRate.TabIndex = 16
        '
        'chkDeleteFileAfterRead
        '
        Me.chkDeleteFileAfterRead.AutoSize = True
        Me.chkDeleteFileAfterRead.Location = New System.Drawing.Point(24, 408)
        Me.chkDeleteFileAfterRead.Name = "chkDeleteFileAfterRead"
        Me.chkDeleteFileAfterRead.TabIndex = 17
        Me.chkDeleteFileAfterRead.Text = "Delete file after read"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Location = New System.Drawing.Point(24, 560)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 18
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
        Me.cmdCancel.TabIndex = 19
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
        Me.cmdDelete.TabIndex = 20
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'uclDevReadFromFileEditor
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
        Me.Controls.Add(Me.lblFileSpec)
        Me.Controls.Add(Me.txtFileSpec)
        Me.Controls.Add(Me.lblSearchMethod)
        Me.Controls.Add(Me.cboSearchMethod)
        Me.Controls.Add(Me.lblCompareToValue)
        Me.Controls.Add(Me.txtCompareToValue)
        Me.Controls.Add(Me.lblScanRate)
        Me.Controls.Add(Me.cboScanRate)
        Me.Controls.Add(Me.chkDeleteFileAfterRead)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Name = "uclDevReadFromFileEditor"
        Me.Size = New System.Drawing.Size(560, 615)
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
    Friend WithEvents lblFileSpec As Label
    Friend WithEvents txtFileSpec As TextBox
    Friend WithEvents lblSearchMethod As Label
    Friend WithEvents cboSearchMethod As ComboBox
    Friend WithEvents lblCompareToValue As Label
    Friend WithEvents txtCompareToValue As TextBox
    Friend WithEvents lblScanRate As Label
    Friend WithEvents cboScanRate As ComboBox
    Friend WithEvents chkDeleteFileAfterRead As CheckBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdDelete As Button
End Class
