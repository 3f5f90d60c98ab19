<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoutes
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuExitRoutes = New System.Windows.Forms.ToolStripMenuItem
        Me.tabRoutes = New System.Windows.Forms.TabControl
        Me.tabPageRoutes = New System.Windows.Forms.TabPage
        Me.tabPageOperations = New System.Windows.Forms.TabPage
        Me.tabPageRouteOps = New System.Windows.Forms.TabPage
        Me.tabPageSourceOps = New System.Windows.Forms.TabPage
        Me.grdRoutes = New System.Windows.Forms.DataGridView
        Me.grdOperations = New System.Windows.Forms.DataGridView
        Me.grdRouteOps = New System.Windows.Forms.DataGridView
        Me.grdSourceOps = New System.Windows.Forms.DataGridView
        Me.MainMenu1.SuspendLayout()
        Me.tabRoutes.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExitRoutes})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.mnuExitRoutes.Name = "mnuExitRoutes"
        Me.mnuExitRoutes.Text = "Exit Routes"
        '
        'tabRoutes
        '
        Me.tabRoutes.Controls.Add(Me.tabPageRoutes)
        Me.tabRoutes.Controls.Add(Me.tabPageOperations)
        Me.tabRoutes.Controls.Add(Me.tabPageRouteOps)
        Me.tabRoutes.Controls.Add(Me.tabPageSourceOps)
        Me.tabRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabRoutes.Name = "tabRoutes"
        Me.tabPageRoutes.Text = "Routes"
        Me.tabPageRoutes.Controls.Add(Me.grdRoutes)
        Me.tabPageOperations.Text = "Operations"
        Me.tabPageOperations.Controls.Add(Me.grdOperations)
        Me.tabPageRouteOps.Text = "Route Operations"
        Me.tabPageRouteOps.Controls.Add(Me.grdRouteOps)
        Me.tabPageSourceOps.Text = "Source Operations"
        Me.tabPageSourceOps.Controls.Add(Me.grdSourceOps)
        '
        'grids: one column a field, in the order the configuration files hold them
        '
        Me.grdRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRoutes.Name = "grdRoutes"
        Me.grdRoutes.Columns.Add("Name", "Route Name")
        Me.grdRoutes.Columns.Add("Desc", "Description")
        Me.grdRoutes.Columns.Add("Version", "Version")
        Me.grdOperations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdOperations.Name = "grdOperations"
        Me.grdOperations.Columns.Add("Name", "Operation Name")
        Me.grdOperations.Columns.Add("Desc", "Description")
        Me.grdRouteOps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRouteOps.Name = "grdRouteOps"
        Me.grdRouteOps.Columns.Add("Name", "Route Op Name")
        Me.grdRouteOps.Columns.Add("Desc", "Description")
        Me.grdRouteOps.Columns.Add("RouteName", "Route")
        Me.grdRouteOps.Columns.Add("OperationName", "Operation")
        Me.grdRouteOps.Columns.Add("StationName", "Station")
        Me.grdRouteOps.Columns.Add("CycleTime", "Cycle Time")
        Me.grdRouteOps.Columns.Add("XToScrap", "X To Scrap")
        Me.grdRouteOps.Columns.Add("XToNewRoute", "X To New Route")
        Me.grdRouteOps.Columns.Add("XFromOtherRoute", "X From Other Route")
        Me.grdRouteOps.Columns.Add("XFromOutOfRoute", "X From Out Of Route")
        Me.grdRouteOps.Columns.Add("XOutOfRoute", "X Out Of Route")
        Me.grdSourceOps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSourceOps.Name = "grdSourceOps"
        Me.grdSourceOps.Columns.Add("AssociatedRouteOp", "Route Operation")
        Me.grdSourceOps.Columns.Add("SourceOp", "Source Operation")
        '
        'frmRoutes
        '
        Me.ClientSize = New System.Drawing.Size(1000, 500)
        Me.Controls.Add(Me.tabRoutes)
        Me.Controls.Add(Me.MainMenu1)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "frmRoutes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Routes"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.tabRoutes.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuExitRoutes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tabRoutes As System.Windows.Forms.TabControl
    Public WithEvents tabPageRoutes As System.Windows.Forms.TabPage
    Public WithEvents tabPageOperations As System.Windows.Forms.TabPage
    Public WithEvents tabPageRouteOps As System.Windows.Forms.TabPage
    Public WithEvents tabPageSourceOps As System.Windows.Forms.TabPage
    Public WithEvents grdRoutes As System.Windows.Forms.DataGridView
    Public WithEvents grdOperations As System.Windows.Forms.DataGridView
    Public WithEvents grdRouteOps As System.Windows.Forms.DataGridView
    Public WithEvents grdSourceOps As System.Windows.Forms.DataGridView
End Class
