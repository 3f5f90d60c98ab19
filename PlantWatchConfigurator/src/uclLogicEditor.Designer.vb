<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclLogicEditor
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
        Me.components = New System.ComponentModel.Container()
        Me.LogicEditorPopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeCellTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertCellBeforeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertCellAfterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShiftCellLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShiftCellRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogicEditorPopupMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogicEditorPopupMenu
        '
        Me.LogicEditorPopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeCellTypeToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.DeleteCellToolStripMenuItem, Me.InsertCellBeforeToolStripMenuItem, Me.InsertCellAfterToolStripMenuItem, Me.ShiftCellLeftToolStripMenuItem, Me.ShiftCellRightToolStripMenuItem})
        Me.LogicEditorPopupMenu.Name = "LogicEditorPopupMenu"
        Me.LogicEditorPopupMenu.Size = New System.Drawing.Size(207, 212)
        '
        'ChangeCellTypeToolStripMenuItem
        '
        Me.ChangeCellTypeToolStripMenuItem.Name = "ChangeCellTypeToolStripMenuItem"
        Me.ChangeCellTypeToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.ChangeCellTypeToolStripMenuItem.Text = "Change Cell Type"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.CopyToolStripMenuItem.Text = "Copy Cell"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
        Me.PasteToolStripMenuItem.Text = "Paste Cell"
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
        'uclLogicEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Name = "uclLogicEditor"
        Me.Size = New System.Drawing.Size(850, 294)
        Me.LogicEditorPopupMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents LogicEditorPopupMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeCellTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteCellToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertCellBeforeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertCellAfterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShiftCellLeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShiftCellRightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
