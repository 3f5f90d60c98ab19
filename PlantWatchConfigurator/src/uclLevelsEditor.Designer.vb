<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclLevelsEditor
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
        Me.lblLevelNameHeader = New System.Windows.Forms.Label()
        Me.lblLevelDescriptionHeader = New System.Windows.Forms.Label()
        Me.lblLevel1 = New System.Windows.Forms.Label()
        Me.txtLevelName1 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription1 = New System.Windows.Forms.TextBox()
        Me.lblLevel2 = New System.Windows.Forms.Label()
        Me.txtLevelName2 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription2 = New System.Windows.Forms.TextBox()
        Me.lblLevel3 = New System.Windows.Forms.Label()
        Me.txtLevelName3 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription3 = New System.Windows.Forms.TextBox()
        Me.lblLevel4 = New System.Windows.Forms.Label()
        Me.txtLevelName4 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription4 = New System.Windows.Forms.TextBox()
        Me.lblLevel5 = New System.Windows.Forms.Label()
        Me.txtLevelName5 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription5 = New System.Windows.Forms.TextBox()
        Me.lblLevel6 = New System.Windows.Forms.Label()
        Me.txtLevelName6 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription6 = New System.Windows.Forms.TextBox()
        Me.lblLevel7 = New System.Windows.Forms.Label()
        Me.txtLevelName7 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription7 = New System.Windows.Forms.TextBox()
        Me.lblLevel8 = New System.Windows.Forms.Label()
        Me.txtLevelName8 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription8 = New System.Windows.Forms.TextBox()
        Me.lblLevel9 = New System.Windows.Forms.Label()
        Me.txtLevelName9 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription9 = New System.Windows.Forms.TextBox()
        Me.lblLevel10 = New System.Windows.Forms.Label()
        Me.txtLevelName10 = New System.Windows.Forms.TextBox()
        Me.txtLevelDescription10 = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLevelNameHeader
        '
        Me.lblLevelNameHeader.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevelNameHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevelNameHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevelNameHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevelNameHeader.Location = New System.Drawing.Point(60, 12)
        Me.lblLevelNameHeader.Name = "lblLevelNameHeader"
        Me.lblLevelNameHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevelNameHeader.Size = New System.Drawing.Size(160, 17)
        Me.lblLevelNameHeader.TabIndex = 0
        Me.lblLevelNameHeader.Text = "Level Name"
        '
        'lblLevelDescriptionHeader
        '
        Me.lblLevelDescriptionHeader.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevelDescriptionHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevelDescriptionHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevelDescriptionHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevelDescriptionHeader.Location = New System.Drawing.Point(250, 12)
        Me.lblLevelDescriptionHeader.Name = "lblLevelDescriptionHeader"
        Me.lblLevelDescriptionHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevelDescriptionHeader.Size = New System.Drawing.Size(160, 17)
        Me.lblLevelDescriptionHeader.TabIndex = 1
        Me.lblLevelDescriptionHeader.Text = "Description"
        '
        'lblLevel1
        '
        Me.lblLevel1.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel1.Location = New System.Drawing.Point(24, 37)
        Me.lblLevel1.Name = "lblLevel1"
        Me.lblLevel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel1.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel1.TabIndex = 2
        Me.lblLevel1.Text = "1"
        '
        'txtLevelName1
        '
        Me.txtLevelName1.AcceptsReturn = True
        Me.txtLevelName1.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName1.Location = New System.Drawing.Point(60, 34)
        Me.txtLevelName1.MaxLength = 0
        Me.txtLevelName1.Name = "txtLevelName1"
        Me.txtLevelName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName1.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName1.TabIndex = 3
        '
        'txtLevelDescription1
        '
        Me.txtLevelDescription1.AcceptsReturn = True
        Me.txtLevelDescription1.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription1.Location = New System.Drawing.Point(250, 34)
        Me.txtLevelDescription1.MaxLength = 0
        Me.txtLevelDescription1.Name = "txtLevelDescription1"
        Me.txtLevelDescription1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription1.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription1.TabIndex = 4
        '
        'lblLevel2
        '
        Me.lblLevel2.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel2.Location = New System.Drawing.Point(24, 73)
        Me.lblLevel2.Name = "lblLevel2"
        Me.lblLevel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel2.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel2.TabIndex = 5
        Me.lblLevel2.Text = "2"
        '
        'txtLevelName2
        '
        Me.txtLevelName2.AcceptsReturn = True
        Me.txtLevelName2.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName2.Location = New System.Drawing.Point(60, 70)
        Me.txtLevelName2.MaxLength = 0
        Me.txtLevelName2.Name = "txtLevelName2"
        Me.txtLevelName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName2.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName2.TabIndex = 6
        '
        'txtLevelDescription2
        '
        Me.txtLevelDescription2.AcceptsReturn = True
        Me.txtLevelDescription2.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription2.Location = New System.Drawing.Point(250, 70)
        Me.txtLevelDescription2.MaxLength = 0
        Me.txtLevelDescription2.Name = "txtLevelDescription2"
        Me.txtLevelDescription2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription2.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription2.TabIndex = 7
        '
        'lblLevel3
        '
        Me.lblLevel3.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel3.Location = New System.Drawing.Point(24, 109)
        Me.lblLevel3.Name = "lblLevel3"
        Me.lblLevel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel3.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel3.TabIndex = 8
        Me.lblLevel3.Text = "3"
        '
        'txtLevelName3
        '
        Me.txtLevelName3.AcceptsReturn = True
        Me.txtLevelName3.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName3.Location = New System.Drawing.Point(60, 106)
        Me.txtLevelName3.MaxLength = 0
        Me.txtLevelName3.Name = "txtLevelName3"
        Me.txtLevelName3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName3.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName3.TabIndex = 9
        '
        'txtLevelDescription3
        '
        Me.txtLevelDescription3.AcceptsReturn = True
        Me.txtLevelDescription3.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription3.Location = New System.Drawing.Point(250, 106)
        Me.txtLevelDescription3.MaxLength = 0
        Me.txtLevelDescription3.Name = "txtLevelDescription3"
        Me.txtLevelDescription3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription3.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription3.TabIndex = 10
        '
        'lblLevel4
        '
        Me.lblLevel4.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel4.Location = New System.Drawing.Point(24, 145)
        Me.lblLevel4.Name = "lblLevel4"
        Me.lblLevel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel4.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel4.TabIndex = 11
        Me.lblLevel4.Text = "4"
        '
        'txtLevelName4
        '
        Me.txtLevelName4.AcceptsReturn = True
        Me.txtLevelName4.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName4.Location = New System.Drawing.Point(60, 142)
        Me.txtLevelName4.MaxLength = 0
        Me.txtLevelName4.Name = "txtLevelName4"
        Me.txtLevelName4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName4.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName4.TabIndex = 12
        '
        'txtLevelDescription4
        '
        Me.txtLevelDescription4.AcceptsReturn = True
        Me.txtLevelDescription4.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription4.Location = New System.Drawing.Point(250, 142)
        Me.txtLevelDescription4.MaxLength = 0
        Me.txtLevelDescription4.Name = "txtLevelDescription4"
        Me.txtLevelDescription4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription4.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription4.TabIndex = 13
        '
        'lblLevel5
        '
        Me.lblLevel5.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel5.Location = New System.Drawing.Point(24, 181)
        Me.lblLevel5.Name = "lblLevel5"
        Me.lblLevel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel5.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel5.TabIndex = 14
        Me.lblLevel5.Text = "5"
        '
        'txtLevelName5
        '
        Me.txtLevelName5.AcceptsReturn = True
        Me.txtLevelName5.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName5.Location = New System.Drawing.Point(60, 178)
        Me.txtLevelName5.MaxLength = 0
        Me.txtLevelName5.Name = "txtLevelName5"
        Me.txtLevelName5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName5.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName5.TabIndex = 15
        '
        'txtLevelDescription5
        '
        Me.txtLevelDescription5.AcceptsReturn = True
        Me.txtLevelDescription5.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription5.Location = New System.Drawing.Point(250, 178)
        Me.txtLevelDescription5.MaxLength = 0
        Me.txtLevelDescription5.Name = "txtLevelDescription5"
        Me.txtLevelDescription5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription5.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription5.TabIndex = 16
        '
        'lblLevel6
        '
        Me.lblLevel6.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel6.Location = New System.Drawing.Point(24, 217)
        Me.lblLevel6.Name = "lblLevel6"
        Me.lblLevel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel6.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel6.TabIndex = 17
        Me.lblLevel6.Text = "6"
        '
        'txtLevelName6
        '
        Me.txtLevelName6.AcceptsReturn = True
        Me.txtLevelName6.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName6.Location = New System.Drawing.Point(60, 214)
        Me.txtLevelName6.MaxLength = 0
        Me.txtLevelName6.Name = "txtLevelName6"
        Me.txtLevelName6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName6.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName6.TabIndex = 18
        '
        'txtLevelDescription6
        '
        Me.txtLevelDescription6.AcceptsReturn = True
        Me.txtLevelDescription6.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription6.Location = New System.Drawing.Point(250, 214)
        Me.txtLevelDescription6.MaxLength = 0
        Me.txtLevelDescription6.Name = "txtLevelDescription6"
        Me.txtLevelDescription6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription6.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription6.TabIndex = 19
        '
        'lblLevel7
        '
        Me.lblLevel7.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel7.Location = New System.Drawing.Point(24, 253)
        Me.lblLevel7.Name = "lblLevel7"
        Me.lblLevel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel7.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel7.TabIndex = 20
        Me.lblLevel7.Text = "7"
        '
        'txtLevelName7
        '
        Me.txtLevelName7.AcceptsReturn = True
        Me.txtLevelName7.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName7.Location = New System.Drawing.Point(60, 250)
        Me.txtLevelName7.MaxLength = 0
        Me.txtLevelName7.Name = "txtLevelName7"
        Me.txtLevelName7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName7.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName7.TabIndex = 21
        '
        'txtLevelDescription7
        '
        Me.txtLevelDescription7.AcceptsReturn = True
        Me.txtLevelDescription7.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription7.Location = New System.Drawing.Point(250, 250)
        Me.txtLevelDescription7.MaxLength = 0
        Me.txtLevelDescription7.Name = "txtLevelDescription7"
        Me.txtLevelDescription7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription7.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription7.TabIndex = 22
        '
        'lblLevel8
        '
        Me.lblLevel8.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel8.Location = New System.Drawing.Point(24, 289)
        Me.lblLevel8.Name = "lblLevel8"
        Me.lblLevel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel8.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel8.TabIndex = 23
        Me.lblLevel8.Text = "8"
        '
        'txtLevelName8
        '
        Me.txtLevelName8.AcceptsReturn = True
        Me.txtLevelName8.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName8.Location = New System.Drawing.Point(60, 286)
        Me.txtLevelName8.MaxLength = 0
        Me.txtLevelName8.Name = "txtLevelName8"
        Me.txtLevelName8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName8.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName8.TabIndex = 24
        '
        'txtLevelDescription8
        '
        Me.txtLevelDescription8.AcceptsReturn = True
        Me.txtLevelDescription8.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription8.Location = New System.Drawing.Point(250, 286)
        Me.txtLevelDescription8.MaxLength = 0
        Me.txtLevelDescription8.Name = "txtLevelDescription8"
        Me.txtLevelDescription8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription8.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription8.TabIndex = 25
        '
        'lblLevel9
        '
        Me.lblLevel9.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel9.Location = New System.Drawing.Point(24, 325)
        Me.lblLevel9.Name = "lblLevel9"
        Me.lblLevel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel9.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel9.TabIndex = 26
        Me.lblLevel9.Text = "9"
        '
        'txtLevelName9
        '
        Me.txtLevelName9.AcceptsReturn = True
        Me.txtLevelName9.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName9.Location = New System.Drawing.Point(60, 322)
        Me.txtLevelName9.MaxLength = 0
        Me.txtLevelName9.Name = "txtLevelName9"
        Me.txtLevelName9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName9.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName9.TabIndex = 27
        '
        'txtLevelDescription9
        '
        Me.txtLevelDescription9.AcceptsReturn = True
        Me.txtLevelDescription9.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription9.Location = New System.Drawing.Point(250, 322)
        Me.txtLevelDescription9.MaxLength = 0
        Me.txtLevelDescription9.Name = "txtLevelDescription9"
        Me.txtLevelDescription9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription9.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription9.TabIndex = 28
        '
        'lblLevel10
        '
        Me.lblLevel10.BackColor = System.Drawing.SystemColors.Control
        Me.lblLevel10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLevel10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLevel10.Location = New System.Drawing.Point(24, 361)
        Me.lblLevel10.Name = "lblLevel10"
        Me.lblLevel10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLevel10.Size = New System.Drawing.Size(30, 17)
        Me.lblLevel10.TabIndex = 29
        Me.lblLevel10.Text = "10"
        '
        'txtLevelName10
        '
        Me.txtLevelName10.AcceptsReturn = True
        Me.txtLevelName10.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelName10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelName10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelName10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelName10.Location = New System.Drawing.Point(60, 358)
        Me.txtLevelName10.MaxLength = 0
        Me.txtLevelName10.Name = "txtLevelName10"
        Me.txtLevelName10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelName10.Size = New System.Drawing.Size(177, 23)
        Me.txtLevelName10.TabIndex = 30
        '
        'txtLevelDescription10
        '
        Me.txtLevelDescription10.AcceptsReturn = True
        Me.txtLevelDescription10.BackColor = System.Drawing.SystemColors.Window
        Me.txtLevelDescription10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelDescription10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLevelDescription10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelDescription10.Location = New System.Drawing.Point(250, 358)
        Me.txtLevelDescription10.MaxLength = 0
        Me.txtLevelDescription10.Name = "txtLevelDescription10"
        Me.txtLevelDescription10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLevelDescription10.Size = New System.Drawing.Size(330, 23)
        Me.txtLevelDescription10.TabIndex = 31
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(24, 414)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 32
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
        Me.cmdCancel.Location = New System.Drawing.Point(137, 414)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 33
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'uclLevelsEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblLevelNameHeader)
        Me.Controls.Add(Me.lblLevelDescriptionHeader)
        Me.Controls.Add(Me.lblLevel1)
        Me.Controls.Add(Me.txtLevelName1)
        Me.Controls.Add(Me.txtLevelDescription1)
        Me.Controls.Add(Me.lblLevel2)
        Me.Controls.Add(Me.txtLevelName2)
        Me.Controls.Add(Me.txtLevelDescription2)
        Me.Controls.Add(Me.lblLevel3)
        Me.Controls.Add(Me.txtLevelName3)
        Me.Controls.Add(Me.txtLevelDescription3)
        Me.Controls.Add(Me.lblLevel4)
        Me.Controls.Add(Me.txtLevelName4)
        Me.Controls.Add(Me.txtLevelDescription4)
        Me.Controls.Add(Me.lblLevel5)
        Me.Controls.Add(Me.txtLevelName5)
        Me.Controls.Add(Me.txtLevelDescription5)
        Me.Controls.Add(Me.lblLevel6)
        Me.Controls.Add(Me.txtLevelName6)
        Me.Controls.Add(Me.txtLevelDescription6)
        Me.Controls.Add(Me.lblLevel7)
        Me.Controls.Add(Me.txtLevelName7)
        Me.Controls.Add(Me.txtLevelDescription7)
        Me.Controls.Add(Me.lblLevel8)
        Me.Controls.Add(Me.txtLevelName8)
        Me.Controls.Add(Me.txtLevelDescription8)
        Me.Controls.Add(Me.lblLevel9)
        Me.Controls.Add(Me.txtLevelName9)
        Me.Controls.Add(Me.txtLevelDescription9)
        Me.Controls.Add(Me.lblLevel10)
        Me.Controls.Add(Me.txtLevelName10)
        Me.Controls.Add(Me.txtLevelDescription10)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "uclLevelsEditor"
        Me.Size = New System.Drawing.Size(611, 513)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLevelNameHeader As Label
    Friend WithEvents lblLevelDescriptionHeader As Label
    Friend WithEvents lblLevel1 As Label
    Friend WithEvents txtLevelName1 As TextBox
    Friend WithEvents txtLevelDescription1 As TextBox
    Friend WithEvents lblLevel2 As Label
    Friend WithEvents txtLevelName2 As TextBox
    Friend WithEvents txtLevelDescription2 As TextBox
    Friend WithEvents lblLevel3 As Label
    Friend WithEvents txtLevelName3 As TextBox
    Friend WithEvents txtLevelDescription3 As TextBox
    Friend WithEvents lblLevel4 As Label
    Friend WithEvents txtLevelName4 As TextBox
    Friend WithEvents txtLevelDescription4 As TextBox
    Friend WithEvents lblLevel5 As Label
    Friend WithEvents txtLevelName5 As TextBox
    Friend WithEvents txtLevelDescription5 As TextBox
    Friend WithEvents lblLevel6 As Label
    Friend WithEvents txtLevelName6 As TextBox
    Friend WithEvents txtLevelDescription6 As TextBox
    Friend WithEvents lblLevel7 As Label
    Friend WithEvents txtLevelName7 As TextBox
    Friend WithEvents txtLevelDescription7 As TextBox
    Friend WithEvents lblLevel8 As Label
    Friend WithEvents txtLevelName8 As TextBox
    Friend WithEvents txtLevelDescription8 As TextBox
    Friend WithEvents lblLevel9 As Label
    Friend WithEvents txtLevelName9 As TextBox
    Friend WithEvents txtLevelDescription9 As TextBox
    Friend WithEvents lblLevel10 As Label
    Friend WithEvents txtLevelName10 As TextBox
    Friend WithEvents txtLevelDescription10 As TextBox
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
End Class
