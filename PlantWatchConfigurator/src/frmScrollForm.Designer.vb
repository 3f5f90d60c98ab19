<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmScrollForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChangeCellType As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents spu As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu As System.Windows.Forms.MenuStrip
	Public WithEvents uclLogicEditor As PlantWatchConfigurator.uclLogicEditor
	Public WithEvents Image As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScrollForm))
		Me.MainMenu = New System.Windows.Forms.MenuStrip
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.spu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChangeCellType = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem
		Me.DeleteCellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.InsertCellBeforeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.InsertCellAfterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ShiftCellLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ShiftCellRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.Image = New System.Windows.Forms.PictureBox
		Me.uclLogicEditor = New PlantWatchConfigurator.uclLogicEditor
		Me.MainMenu.SuspendLayout()
		CType(Me.Image, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu
		'
		Me.MainMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit, Me.spu})
		Me.MainMenu.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu.Name = "MainMenu"
		Me.MainMenu.Size = New System.Drawing.Size(926, 28)
		Me.MainMenu.TabIndex = 1
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(47, 24)
		Me.mnuExit.Text = "Exit"
		'
		'spu
		'
		Me.spu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChangeCellType, Me.mnuCopy, Me.mnuPaste, Me.DeleteCellToolStripMenuItem, Me.InsertCellBeforeToolStripMenuItem, Me.InsertCellAfterToolStripMenuItem, Me.ShiftCellLeftToolStripMenuItem, Me.ShiftCellRightToolStripMenuItem})
		Me.spu.Name = "spu"
		Me.spu.Size = New System.Drawing.Size(140, 24)
		Me.spu.Text = "Cell Management"
		'
        'mnuChangeCellType
        '
        Me.mnuChangeCellType.Name = "mnuChangeCellType"
        Me.mnuChangeCellType.Size = New System.Drawing.Size(206, 26)
        Me.mnuChangeCellType.Text = "Change Cell Type"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(206, 26)
        Me.mnuCopy.Text = "Copy Cell"
        '
        'mnuPaste
        '
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(206, 26)
        Me.mnuPaste.Text = "Paste Cell"
        '
        'DeleteCellToolStripMenuItem
        '
        Me.DeleteCellToolStripMenuItem.Name = "DeleteCellToolStripMenuItem"
        Me.DeleteCellToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.DeleteCellToolStripMenuItem.Text = "Delete Cell"
        '
        'InsertCellBeforeToolStripMenuItem
        '
        Me.InsertCellBeforeToolStripMenuItem.Name = "InsertCellBeforeToolStripMenuItem"
        Me.InsertCellBeforeToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.InsertCellBeforeToolStripMenuItem.Text = "Insert Cell Before"
        '
        'InsertCellAfterToolStripMenuItem
        '
        Me.InsertCellAfterToolStripMenuItem.Name = "InsertCellAfterToolStripMenuItem"
        Me.InsertCellAfterToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.InsertCellAfterToolStripMenuItem.Text = "Insert Cell After"
        '
        'ShiftCellLeftToolStripMenuItem
        '
        Me.ShiftCellLeftToolStripMenuItem.Name = "ShiftCellLeftToolStripMenuItem"
        Me.ShiftCellLeftToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.ShiftCellLeftToolStripMenuItem.Text = "Shift Cell Left"
        '
        'ShiftCellRightToolStripMenuItem
        '
        Me.ShiftCellRightToolStripMenuItem.Name = "ShiftCellRightToolStripMenuItem"
        Me.ShiftCellRightToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.ShiftCellRightToolStripMenuItem.Text = "Shift Cell Right"
        '
        'Image
        '
        Me.Image.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image.Image = My.Resources.Resources.LogoSmall
        Me.Image.Location = New System.Drawing.Point(610, 32)
        Me.Image.Name = "Image"
        Me.Image.Size = New System.Drawing.Size(302, 128)
        Me.Image.TabIndex = 0
        Me.Image.TabStop = False
        '
        'uclLogicEditor
        '
        Me.uclLogicEditor.BackColor = System.Drawing.SystemColors.Control
        Me.uclLogicEditor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uclLogicEditor.Location = New System.Drawing.Point(0, 166)
        Me.uclLogicEditor.Name = "uclLogicEditor"
        Me.uclLogicEditor.Size = New System.Drawing.Size(850, 294)
        Me.uclLogicEditor.TabIndex = 2
        '
        'frmScrollForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(926, 462)
        Me.Controls.Add(Me.uclLogicEditor)
        Me.Controls.Add(Me.Image)
        Me.Controls.Add(Me.MainMenu)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 57)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScrollForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DeleteCellToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertCellBeforeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertCellAfterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShiftCellLeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShiftCellRightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
