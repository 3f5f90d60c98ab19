<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclScreenDefaultsEditor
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
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.chkFullScreen = New System.Windows.Forms.CheckBox()
        Me.lblMainFormFGColor = New System.Windows.Forms.Label()
        Me.cboMainFormFGColor = New System.Windows.Forms.ComboBox()
        Me.lblMainFormBGColor = New System.Windows.Forms.Label()
        Me.cboMainFormBGColor = New System.Windows.Forms.ComboBox()
        Me.lblButtonFGColor = New System.Windows.Forms.Label()
        Me.cboButtonFGColor = New System.Windows.Forms.ComboBox()
        Me.lblButtonBGColor = New System.Windows.Forms.Label()
        Me.cboButtonBGColor = New System.Windows.Forms.ComboBox()
        Me.grpSmallFont = New System.Windows.Forms.GroupBox()
        Me.lblSmallFontName = New System.Windows.Forms.Label()
        Me.cboSmallFontName = New System.Windows.Forms.ComboBox()
        Me.lblSmallFontSize = New System.Windows.Forms.Label()
        Me.txtSmallFontSize = New System.Windows.Forms.TextBox()
        Me.chkSmallFontBold = New System.Windows.Forms.CheckBox()
        Me.grpMediumFont = New System.Windows.Forms.GroupBox()
        Me.lblMediumFontName = New System.Windows.Forms.Label()
        Me.cboMediumFontName = New System.Windows.Forms.ComboBox()
        Me.lblMediumFontSize = New System.Windows.Forms.Label()
        Me.txtMediumFontSize = New System.Windows.Forms.TextBox()
        Me.chkMediumFontBold = New System.Windows.Forms.CheckBox()
        Me.grpLargeFont = New System.Windows.Forms.GroupBox()
        Me.lblLargeFontName = New System.Windows.Forms.Label()
        Me.cboLargeFontName = New System.Windows.Forms.ComboBox()
        Me.lblLargeFontSize = New System.Windows.Forms.Label()
        Me.txtLargeFontSize = New System.Windows.Forms.TextBox()
        Me.chkLargeFontBold = New System.Windows.Forms.CheckBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpSmallFont.SuspendLayout()
        Me.grpMediumFont.SuspendLayout()
        Me.grpLargeFont.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWidth
        '
        Me.lblWidth.BackColor = System.Drawing.SystemColors.Control
        Me.lblWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWidth.Location = New System.Drawing.Point(24, 20)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWidth.Size = New System.Drawing.Size(160, 17)
        Me.lblWidth.TabIndex = 0
        Me.lblWidth.Text = "Resolution Width"
        '
        'txtWidth
        '
        Me.txtWidth.AcceptsReturn = True
        Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidth.Location = New System.Drawing.Point(24, 40)
        Me.txtWidth.MaxLength = 0
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWidth.Size = New System.Drawing.Size(120, 23)
        Me.txtWidth.TabIndex = 1
        '
        'lblHeight
        '
        Me.lblHeight.BackColor = System.Drawing.SystemColors.Control
        Me.lblHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeight.Location = New System.Drawing.Point(200, 20)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeight.Size = New System.Drawing.Size(160, 17)
        Me.lblHeight.TabIndex = 2
        Me.lblHeight.Text = "Resolution Height"
        '
        'txtHeight
        '
        Me.txtHeight.AcceptsReturn = True
        Me.txtHeight.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeight.Location = New System.Drawing.Point(200, 40)
        Me.txtHeight.MaxLength = 0
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHeight.Size = New System.Drawing.Size(120, 23)
        Me.txtHeight.TabIndex = 3
        '
        'chkFullScreen
        '
        Me.chkFullScreen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFullScreen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFullScreen.Location = New System.Drawing.Point(380, 40)
        Me.chkFullScreen.Name = "chkFullScreen"
        Me.chkFullScreen.Size = New System.Drawing.Size(200, 24)
        Me.chkFullScreen.TabIndex = 4
        Me.chkFullScreen.Text = "Full screen"
        Me.chkFullScreen.UseVisualStyleBackColor = False
        '
        'lblMainFormFGColor
        '
        Me.lblMainFormFGColor.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainFormFGColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainFormFGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainFormFGColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainFormFGColor.Location = New System.Drawing.Point(24, 80)
        Me.lblMainFormFGColor.Name = "lblMainFormFGColor"
        Me.lblMainFormFGColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainFormFGColor.Size = New System.Drawing.Size(200, 17)
        Me.lblMainFormFGColor.TabIndex = 5
        Me.lblMainFormFGColor.Text = "Main Form Foreground Colour"
        '
        'cboMainFormFGColor
        '
        Me.cboMainFormFGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMainFormFGColor.Location = New System.Drawing.Point(24, 100)
        Me.cboMainFormFGColor.Name = "cboMainFormFGColor"
        Me.cboMainFormFGColor.Size = New System.Drawing.Size(200, 23)
        Me.cboMainFormFGColor.TabIndex = 6
        '
        'lblMainFormBGColor
        '
        Me.lblMainFormBGColor.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainFormBGColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainFormBGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainFormBGColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainFormBGColor.Location = New System.Drawing.Point(260, 80)
        Me.lblMainFormBGColor.Name = "lblMainFormBGColor"
        Me.lblMainFormBGColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainFormBGColor.Size = New System.Drawing.Size(200, 17)
        Me.lblMainFormBGColor.TabIndex = 7
        Me.lblMainFormBGColor.Text = "Main Form Background Colour"
        '
        'cboMainFormBGColor
        '
        Me.cboMainFormBGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMainFormBGColor.Location = New System.Drawing.Point(260, 100)
        Me.cboMainFormBGColor.Name = "cboMainFormBGColor"
        Me.cboMainFormBGColor.Size = New System.Drawing.Size(200, 23)
        Me.cboMainFormBGColor.TabIndex = 8
        '
        'lblButtonFGColor
        '
        Me.lblButtonFGColor.BackColor = System.Drawing.SystemColors.Control
        Me.lblButtonFGColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblButtonFGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblButtonFGColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblButtonFGColor.Location = New System.Drawing.Point(24, 135)
        Me.lblButtonFGColor.Name = "lblButtonFGColor"
        Me.lblButtonFGColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblButtonFGColor.Size = New System.Drawing.Size(200, 17)
        Me.lblButtonFGColor.TabIndex = 9
        Me.lblButtonFGColor.Text = "Button Foreground Colour"
        '
        'cboButtonFGColor
        '
        Me.cboButtonFGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboButtonFGColor.Location = New System.Drawing.Point(24, 155)
        Me.cboButtonFGColor.Name = "cboButtonFGColor"
        Me.cboButtonFGColor.Size = New System.Drawing.Size(200, 23)
        Me.cboButtonFGColor.TabIndex = 10
        '
        'lblButtonBGColor
        '
        Me.lblButtonBGColor.BackColor = System.Drawing.SystemColors.Control
        Me.lblButtonBGColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblButtonBGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblButtonBGColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblButtonBGColor.Location = New System.Drawing.Point(260, 135)
        Me.lblButtonBGColor.Name = "lblButtonBGColor"
        Me.lblButtonBGColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblButtonBGColor.Size = New System.Drawing.Size(200, 17)
        Me.lblButtonBGColor.TabIndex = 11
        Me.lblButtonBGColor.Text = "Button Background Colour"
        '
        'cboButtonBGColor
        '
        Me.cboButtonBGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboButtonBGColor.Location = New System.Drawing.Point(260, 155)
        Me.cboButtonBGColor.Name = "cboButtonBGColor"
        Me.cboButtonBGColor.Size = New System.Drawing.Size(200, 23)
        Me.cboButtonBGColor.TabIndex = 12
        '
        'grpSmallFont
        '
        Me.grpSmallFont.Controls.Add(Me.lblSmallFontName)
        Me.grpSmallFont.Controls.Add(Me.cboSmallFontName)
        Me.grpSmallFont.Controls.Add(Me.lblSmallFontSize)
        Me.grpSmallFont.Controls.Add(Me.txtSmallFontSize)
        Me.grpSmallFont.Controls.Add(Me.chkSmallFontBold)
        Me.grpSmallFont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSmallFont.Location = New System.Drawing.Point(24, 195)
        Me.grpSmallFont.Name = "grpSmallFont"
        Me.grpSmallFont.Size = New System.Drawing.Size(620, 80)
        Me.grpSmallFont.TabIndex = 13
        Me.grpSmallFont.Text = "Small Font"
        '
        'lblSmallFontName
        '
        Me.lblSmallFontName.BackColor = System.Drawing.SystemColors.Control
        Me.lblSmallFontName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmallFontName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmallFontName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmallFontName.Location = New System.Drawing.Point(16, 22)
        Me.lblSmallFontName.Name = "lblSmallFontName"
        Me.lblSmallFontName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmallFontName.Size = New System.Drawing.Size(250, 17)
        Me.lblSmallFontName.TabIndex = 14
        Me.lblSmallFontName.Text = "Font Name"
        '
        'cboSmallFontName
        '
        Me.cboSmallFontName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSmallFontName.Location = New System.Drawing.Point(16, 42)
        Me.cboSmallFontName.Name = "cboSmallFontName"
        Me.cboSmallFontName.Size = New System.Drawing.Size(250, 23)
        Me.cboSmallFontName.TabIndex = 15
        '
        'lblSmallFontSize
        '
        Me.lblSmallFontSize.BackColor = System.Drawing.SystemColors.Control
        Me.lblSmallFontSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSmallFontSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmallFontSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSmallFontSize.Location = New System.Drawing.Point(290, 22)
        Me.lblSmallFontSize.Name = "lblSmallFontSize"
        Me.lblSmallFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmallFontSize.Size = New System.Drawing.Size(160, 17)
        Me.lblSmallFontSize.TabIndex = 16
        Me.lblSmallFontSize.Text = "Size"
        '
        'txtSmallFontSize
        '
        Me.txtSmallFontSize.AcceptsReturn = True
        Me.txtSmallFontSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmallFontSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmallFontSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSmallFontSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmallFontSize.Location = New System.Drawing.Point(290, 42)
        Me.txtSmallFontSize.MaxLength = 0
        Me.txtSmallFontSize.Name = "txtSmallFontSize"
        Me.txtSmallFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmallFontSize.Size = New System.Drawing.Size(80, 23)
        Me.txtSmallFontSize.TabIndex = 17
        '
        'chkSmallFontBold
        '
        Me.chkSmallFontBold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSmallFontBold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSmallFontBold.Location = New System.Drawing.Point(400, 42)
        Me.chkSmallFontBold.Name = "chkSmallFontBold"
        Me.chkSmallFontBold.Size = New System.Drawing.Size(120, 24)
        Me.chkSmallFontBold.TabIndex = 18
        Me.chkSmallFontBold.Text = "Bold"
        Me.chkSmallFontBold.UseVisualStyleBackColor = False
        '
        'grpMediumFont
        '
        Me.grpMediumFont.Controls.Add(Me.lblMediumFontName)
        Me.grpMediumFont.Controls.Add(Me.cboMediumFontName)
        Me.grpMediumFont.Controls.Add(Me.lblMediumFontSize)
        Me.grpMediumFont.Controls.Add(Me.txtMediumFontSize)
        Me.grpMediumFont.Controls.Add(Me.chkMediumFontBold)
        Me.grpMediumFont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMediumFont.Location = New System.Drawing.Point(24, 290)
        Me.grpMediumFont.Name = "grpMediumFont"
        Me.grpMediumFont.Size = New System.Drawing.Size(620, 80)
        Me.grpMediumFont.TabIndex = 19
        Me.grpMediumFont.Text = "Medium Font"
        '
        'lblMediumFontName
        '
        Me.lblMediumFontName.BackColor = System.Drawing.SystemColors.Control
        Me.lblMediumFontName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMediumFontName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMediumFontName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMediumFontName.Location = New System.Drawing.Point(16, 22)
        Me.lblMediumFontName.Name = "lblMediumFontName"
        Me.lblMediumFontName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMediumFontName.Size = New System.Drawing.Size(250, 17)
        Me.lblMediumFontName.TabIndex = 20
        Me.lblMediumFontName.Text = "Font Name"
        '
        'cboMediumFontName
        '
        Me.cboMediumFontName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMediumFontName.Location = New System.Drawing.Point(16, 42)
        Me.cboMediumFontName.Name = "cboMediumFontName"
        Me.cboMediumFontName.Size = New System.Drawing.Size(250, 23)
        Me.cboMediumFontName.TabIndex = 21
        '
        'lblMediumFontSize
        '
        Me.lblMediumFontSize.BackColor = System.Drawing.SystemColors.Control
        Me.lblMediumFontSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMediumFontSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMediumFontSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMediumFontSize.Location = New System.Drawing.Point(290, 22)
        Me.lblMediumFontSize.Name = "lblMediumFontSize"
        Me.lblMediumFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMediumFontSize.Size = New System.Drawing.Size(160, 17)
        Me.lblMediumFontSize.TabIndex = 22
        Me.lblMediumFontSize.Text = "Size"
        '
        'txtMediumFontSize
        '
        Me.txtMediumFontSize.AcceptsReturn = True
        Me.txtMediumFontSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtMediumFontSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMediumFontSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMediumFontSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMediumFontSize.Location = New System.Drawing.Point(290, 42)
        Me.txtMediumFontSize.MaxLength = 0
        Me.txtMediumFontSize.Name = "txtMediumFontSize"
        Me.txtMediumFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMediumFontSize.Size = New System.Drawing.Size(80, 23)
        Me.txtMediumFontSize.TabIndex = 23
        '
        'chkMediumFontBold
        '
        Me.chkMediumFontBold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMediumFontBold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMediumFontBold.Location = New System.Drawing.Point(400, 42)
        Me.chkMediumFontBold.Name = "chkMediumFontBold"
        Me.chkMediumFontBold.Size = New System.Drawing.Size(120, 24)
        Me.chkMediumFontBold.TabIndex = 24
        Me.chkMediumFontBold.Text = "Bold"
        Me.chkMediumFontBold.UseVisualStyleBackColor = False
        '
        'grpLargeFont
        '
        Me.grpLargeFont.Controls.Add(Me.lblLargeFontName)
        Me.grpLargeFont.Controls.Add(Me.cboLargeFontName)
        Me.grpLargeFont.Controls.Add(Me.lblLargeFontSize)
        Me.grpLargeFont.Controls.Add(Me.txtLargeFontSize)
        Me.grpLargeFont.Controls.Add(Me.chkLargeFontBold)
        Me.grpLargeFont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLargeFont.Location = New System.Drawing.Point(24, 385)
        Me.grpLargeFont.Name = "grpLargeFont"
        Me.grpLargeFont.Size = New System.Drawing.Size(620, 80)
        Me.grpLargeFont.TabIndex = 25
        Me.grpLargeFont.Text = "Large Font"
        '
        'lblLargeFontName
        '
        Me.lblLargeFontName.BackColor = System.Drawing.SystemColors.Control
        Me.lblLargeFontName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLargeFontName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLargeFontName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLargeFontName.Location = New System.Drawing.Point(16, 22)
        Me.lblLargeFontName.Name = "lblLargeFontName"
        Me.lblLargeFontName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLargeFontName.Size = New System.Drawing.Size(250, 17)
        Me.lblLargeFontName.TabIndex = 26
        Me.lblLargeFontName.Text = "Font Name"
        '
        'cboLargeFontName
        '
        Me.cboLargeFontName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLargeFontName.Location = New System.Drawing.Point(16, 42)
        Me.cboLargeFontName.Name = "cboLargeFontName"
        Me.cboLargeFontName.Size = New System.Drawing.Size(250, 23)
        Me.cboLargeFontName.TabIndex = 27
        '
        'lblLargeFontSize
        '
        Me.lblLargeFontSize.BackColor = System.Drawing.SystemColors.Control
        Me.lblLargeFontSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLargeFontSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLargeFontSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLargeFontSize.Location = New System.Drawing.Point(290, 22)
        Me.lblLargeFontSize.Name = "lblLargeFontSize"
        Me.lblLargeFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLargeFontSize.Size = New System.Drawing.Size(160, 17)
        Me.lblLargeFontSize.TabIndex = 28
        Me.lblLargeFontSize.Text = "Size"
        '
        'txtLargeFontSize
        '
        Me.txtLargeFontSize.AcceptsReturn = True
        Me.txtLargeFontSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtLargeFontSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLargeFontSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLargeFontSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLargeFontSize.Location = New System.Drawing.Point(290, 42)
        Me.txtLargeFontSize.MaxLength = 0
        Me.txtLargeFontSize.Name = "txtLargeFontSize"
        Me.txtLargeFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLargeFontSize.Size = New System.Drawing.Size(80, 23)
        Me.txtLargeFontSize.TabIndex = 29
        '
        'chkLargeFontBold
        '
        Me.chkLargeFontBold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLargeFontBold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLargeFontBold.Location = New System.Drawing.Point(400, 42)
        Me.chkLargeFontBold.Name = "chkLargeFontBold"
        Me.chkLargeFontBold.Size = New System.Drawing.Size(120, 24)
        Me.chkLargeFontBold.TabIndex = 30
        Me.chkLargeFontBold.Text = "Bold"
        Me.chkLargeFontBold.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(24, 490)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 31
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
        Me.cmdCancel.Location = New System.Drawing.Point(137, 490)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 32
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'uclScreenDefaultsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.chkFullScreen)
        Me.Controls.Add(Me.lblMainFormFGColor)
        Me.Controls.Add(Me.cboMainFormFGColor)
        Me.Controls.Add(Me.lblMainFormBGColor)
        Me.Controls.Add(Me.cboMainFormBGColor)
        Me.Controls.Add(Me.lblButtonFGColor)
        Me.Controls.Add(Me.cboButtonFGColor)
        Me.Controls.Add(Me.lblButtonBGColor)
        Me.Controls.Add(Me.cboButtonBGColor)
        Me.Controls.Add(Me.grpSmallFont)
        Me.Controls.Add(Me.grpMediumFont)
        Me.Controls.Add(Me.grpLargeFont)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "uclScreenDefaultsEditor"
        Me.Size = New System.Drawing.Size(824, 593)
        Me.grpSmallFont.ResumeLayout(False)
        Me.grpSmallFont.PerformLayout()
        Me.grpMediumFont.ResumeLayout(False)
        Me.grpMediumFont.PerformLayout()
        Me.grpLargeFont.ResumeLayout(False)
        Me.grpLargeFont.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWidth As Label
    Friend WithEvents txtWidth As TextBox
    Friend WithEvents lblHeight As Label
    Friend WithEvents txtHeight As TextBox
    Friend WithEvents chkFullScreen As CheckBox
    Friend WithEvents lblMainFormFGColor As Label
    Friend WithEvents cboMainFormFGColor As ComboBox
    Friend WithEvents lblMainFormBGColor As Label
    Friend WithEvents cboMainFormBGColor As ComboBox
    Friend WithEvents lblButtonFGColor As Label
    Friend WithEvents cboButtonFGColor As ComboBox
    Friend WithEvents lblButtonBGColor As Label
    Friend WithEvents cboButtonBGColor As ComboBox
    Friend WithEvents grpSmallFont As GroupBox
    Friend WithEvents lblSmallFontName As Label
    Friend WithEvents cboSmallFontName As ComboBox
    Friend WithEvents lblSmallFontSize As Label
    Friend WithEvents txtSmallFontSize As TextBox
    Friend WithEvents chkSmallFontBold As CheckBox
    Friend WithEvents grpMediumFont As GroupBox
    Friend WithEvents lblMediumFontName As Label
    Friend WithEvents cboMediumFontName As ComboBox
    Friend WithEvents lblMediumFontSize As Label
    Friend WithEvents txtMediumFontSize As TextBox
    Friend WithEvents chkMediumFontBold As CheckBox
    Friend WithEvents grpLargeFont As GroupBox
    Friend WithEvents lblLargeFontName As Label
    Friend WithEvents cboLargeFontName As ComboBox
    Friend WithEvents lblLargeFontSize As Label
    Friend WithEvents txtLargeFontSize As TextBox
    Friend WithEvents chkLargeFontBold As CheckBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
End Class
