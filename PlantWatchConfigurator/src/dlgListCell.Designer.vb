<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgListCell
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public WithEvents frameSource As System.Windows.Forms.GroupBox
    Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
    Public WithEvents txtSourceConstant As System.Windows.Forms.TextBox
    Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
    Public WithEvents frameDefaultValue As System.Windows.Forms.GroupBox
    Public WithEvents optDefaultValueTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents optDefaultValueTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optDefaultValueTypeDevice As System.Windows.Forms.RadioButton
    Public WithEvents txtDefaultValueConstant As System.Windows.Forms.TextBox
    Public WithEvents cboDefaultValueVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboOperation As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cboArrayVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtLength As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cboOutputVariable As System.Windows.Forms.ComboBox
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.frameSource = New System.Windows.Forms.GroupBox
        Me.frameSource.Text = "Source"
        Me.frameSource.Location = New System.Drawing.Point(10, 10)
        Me.frameSource.Size = New System.Drawing.Size(490, 75)
        Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton
        Me.optSourceTypeConstant.Text = "Constant"
        Me.optSourceTypeConstant.Location = New System.Drawing.Point(10, 18)
        Me.optSourceTypeConstant.Size = New System.Drawing.Size(85, 20)
        Me.frameSource.Controls.Add(Me.optSourceTypeConstant)
        Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton
        Me.optSourceTypeVariable.Text = "Variable"
        Me.optSourceTypeVariable.Location = New System.Drawing.Point(100, 18)
        Me.optSourceTypeVariable.Size = New System.Drawing.Size(85, 20)
        Me.frameSource.Controls.Add(Me.optSourceTypeVariable)
        Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton
        Me.optSourceTypeDevice.Text = "Device"
        Me.optSourceTypeDevice.Location = New System.Drawing.Point(190, 18)
        Me.optSourceTypeDevice.Size = New System.Drawing.Size(85, 20)
        Me.frameSource.Controls.Add(Me.optSourceTypeDevice)
        Me.txtSourceConstant = New System.Windows.Forms.TextBox
        Me.txtSourceConstant.Location = New System.Drawing.Point(10, 44)
        Me.txtSourceConstant.Size = New System.Drawing.Size(220, 20)
        Me.frameSource.Controls.Add(Me.txtSourceConstant)
        Me.cboSourceVariable = New System.Windows.Forms.ComboBox
        Me.cboSourceVariable.Location = New System.Drawing.Point(250, 44)
        Me.cboSourceVariable.Size = New System.Drawing.Size(220, 21)
        Me.frameSource.Controls.Add(Me.cboSourceVariable)
        Me.frameDefaultValue = New System.Windows.Forms.GroupBox
        Me.frameDefaultValue.Text = "Default Value"
        Me.frameDefaultValue.Location = New System.Drawing.Point(10, 95)
        Me.frameDefaultValue.Size = New System.Drawing.Size(490, 75)
        Me.optDefaultValueTypeConstant = New System.Windows.Forms.RadioButton
        Me.optDefaultValueTypeConstant.Text = "Constant"
        Me.optDefaultValueTypeConstant.Location = New System.Drawing.Point(10, 18)
        Me.optDefaultValueTypeConstant.Size = New System.Drawing.Size(85, 20)
        Me.frameDefaultValue.Controls.Add(Me.optDefaultValueTypeConstant)
        Me.optDefaultValueTypeVariable = New System.Windows.Forms.RadioButton
        Me.optDefaultValueTypeVariable.Text = "Variable"
        Me.optDefaultValueTypeVariable.Location = New System.Drawing.Point(100, 18)
        Me.optDefaultValueTypeVariable.Size = New System.Drawing.Size(85, 20)
        Me.frameDefaultValue.Controls.Add(Me.optDefaultValueTypeVariable)
        Me.optDefaultValueTypeDevice = New System.Windows.Forms.RadioButton
        Me.optDefaultValueTypeDevice.Text = "Device"
        Me.optDefaultValueTypeDevice.Location = New System.Drawing.Point(190, 18)
        Me.optDefaultValueTypeDevice.Size = New System.Drawing.Size(85, 20)
        Me.frameDefaultValue.Controls.Add(Me.optDefaultValueTypeDevice)
        Me.txtDefaultValueConstant = New System.Windows.Forms.TextBox
        Me.txtDefaultValueConstant.Location = New System.Drawing.Point(10, 44)
        Me.txtDefaultValueConstant.Size = New System.Drawing.Size(220, 20)
        Me.frameDefaultValue.Controls.Add(Me.txtDefaultValueConstant)
        Me.cboDefaultValueVariable = New System.Windows.Forms.ComboBox
        Me.cboDefaultValueVariable.Location = New System.Drawing.Point(250, 44)
        Me.cboDefaultValueVariable.Size = New System.Drawing.Size(220, 21)
        Me.frameDefaultValue.Controls.Add(Me.cboDefaultValueVariable)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label1.Text = "Operation"
        Me.Label1.Location = New System.Drawing.Point(20, 183)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.cboOperation = New System.Windows.Forms.ComboBox
        Me.cboOperation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperation.Location = New System.Drawing.Point(260, 180)
        Me.cboOperation.Size = New System.Drawing.Size(220, 21)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label2.Text = "Array Variable (the list)"
        Me.Label2.Location = New System.Drawing.Point(20, 213)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.cboArrayVariable = New System.Windows.Forms.ComboBox
        Me.cboArrayVariable.Location = New System.Drawing.Point(260, 210)
        Me.cboArrayVariable.Size = New System.Drawing.Size(220, 21)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label3.Text = "Length of List"
        Me.Label3.Location = New System.Drawing.Point(20, 243)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.txtLength = New System.Windows.Forms.TextBox
        Me.txtLength.Location = New System.Drawing.Point(260, 240)
        Me.txtLength.Size = New System.Drawing.Size(220, 21)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label4.Text = "Output Variable"
        Me.Label4.Location = New System.Drawing.Point(20, 273)
        Me.Label4.Size = New System.Drawing.Size(200, 20)
        Me.cboOutputVariable = New System.Windows.Forms.ComboBox
        Me.cboOutputVariable.Location = New System.Drawing.Point(260, 270)
        Me.cboOutputVariable.Size = New System.Drawing.Size(220, 21)
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdOk.Text = "OK"
        Me.cmdOk.Location = New System.Drawing.Point(260, 310)
        Me.cmdOk.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Location = New System.Drawing.Point(380, 310)
        Me.cmdCancel.Size = New System.Drawing.Size(100, 28)
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(515, 355)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.frameSource)
        Me.Controls.Add(Me.frameDefaultValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboOperation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboArrayVariable)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtLength)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboOutputVariable)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "dlgListCell"
    End Sub
End Class
