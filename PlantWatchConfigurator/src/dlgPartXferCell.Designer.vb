<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPartXferCell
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
    Public WithEvents framePartNumber As System.Windows.Forms.GroupBox
    Public WithEvents optPartNumberTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents optPartNumberTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents txtPartNumberConstant As System.Windows.Forms.TextBox
    Public WithEvents cboPartNumberVariable As System.Windows.Forms.ComboBox
    Public WithEvents framePartSerialNumber As System.Windows.Forms.GroupBox
    Public WithEvents optPartSerialNumberTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optPartSerialNumberTypeDevice As System.Windows.Forms.RadioButton
    Public WithEvents cboPartSerialNumberVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboXferType As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents chkCheckCurrentLocation As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents chkCheckPartRouteAccess As System.Windows.Forms.CheckBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cboRoute As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents cboRouteOp As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboStatusVariable As System.Windows.Forms.ComboBox
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.framePartNumber = New System.Windows.Forms.GroupBox
        Me.framePartNumber.Text = "Part Number"
        Me.framePartNumber.Location = New System.Drawing.Point(10, 10)
        Me.framePartNumber.Size = New System.Drawing.Size(490, 75)
        Me.optPartNumberTypeConstant = New System.Windows.Forms.RadioButton
        Me.optPartNumberTypeConstant.Text = "Constant"
        Me.optPartNumberTypeConstant.Location = New System.Drawing.Point(10, 18)
        Me.optPartNumberTypeConstant.Size = New System.Drawing.Size(85, 20)
        Me.framePartNumber.Controls.Add(Me.optPartNumberTypeConstant)
        Me.optPartNumberTypeVariable = New System.Windows.Forms.RadioButton
        Me.optPartNumberTypeVariable.Text = "Variable"
        Me.optPartNumberTypeVariable.Location = New System.Drawing.Point(100, 18)
        Me.optPartNumberTypeVariable.Size = New System.Drawing.Size(85, 20)
        Me.framePartNumber.Controls.Add(Me.optPartNumberTypeVariable)
        Me.txtPartNumberConstant = New System.Windows.Forms.TextBox
        Me.txtPartNumberConstant.Location = New System.Drawing.Point(10, 44)
        Me.txtPartNumberConstant.Size = New System.Drawing.Size(220, 20)
        Me.framePartNumber.Controls.Add(Me.txtPartNumberConstant)
        Me.cboPartNumberVariable = New System.Windows.Forms.ComboBox
        Me.cboPartNumberVariable.Location = New System.Drawing.Point(250, 44)
        Me.cboPartNumberVariable.Size = New System.Drawing.Size(220, 21)
        Me.framePartNumber.Controls.Add(Me.cboPartNumberVariable)
        Me.framePartSerialNumber = New System.Windows.Forms.GroupBox
        Me.framePartSerialNumber.Text = "Part Serial Number"
        Me.framePartSerialNumber.Location = New System.Drawing.Point(10, 95)
        Me.framePartSerialNumber.Size = New System.Drawing.Size(490, 75)
        Me.optPartSerialNumberTypeVariable = New System.Windows.Forms.RadioButton
        Me.optPartSerialNumberTypeVariable.Text = "Variable"
        Me.optPartSerialNumberTypeVariable.Location = New System.Drawing.Point(10, 18)
        Me.optPartSerialNumberTypeVariable.Size = New System.Drawing.Size(85, 20)
        Me.framePartSerialNumber.Controls.Add(Me.optPartSerialNumberTypeVariable)
        Me.optPartSerialNumberTypeDevice = New System.Windows.Forms.RadioButton
        Me.optPartSerialNumberTypeDevice.Text = "Device"
        Me.optPartSerialNumberTypeDevice.Location = New System.Drawing.Point(100, 18)
        Me.optPartSerialNumberTypeDevice.Size = New System.Drawing.Size(85, 20)
        Me.framePartSerialNumber.Controls.Add(Me.optPartSerialNumberTypeDevice)
        Me.cboPartSerialNumberVariable = New System.Windows.Forms.ComboBox
        Me.cboPartSerialNumberVariable.Location = New System.Drawing.Point(250, 44)
        Me.cboPartSerialNumberVariable.Size = New System.Drawing.Size(220, 21)
        Me.framePartSerialNumber.Controls.Add(Me.cboPartSerialNumberVariable)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label1.Text = "Transfer Type"
        Me.Label1.Location = New System.Drawing.Point(20, 183)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.cboXferType = New System.Windows.Forms.ComboBox
        Me.cboXferType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboXferType.Location = New System.Drawing.Point(260, 180)
        Me.cboXferType.Size = New System.Drawing.Size(220, 21)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label2.Text = "Check Current Location"
        Me.Label2.Location = New System.Drawing.Point(20, 213)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.chkCheckCurrentLocation = New System.Windows.Forms.CheckBox
        Me.chkCheckCurrentLocation.Location = New System.Drawing.Point(260, 210)
        Me.chkCheckCurrentLocation.Size = New System.Drawing.Size(220, 21)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label3.Text = "Check Part Route Access"
        Me.Label3.Location = New System.Drawing.Point(20, 243)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.chkCheckPartRouteAccess = New System.Windows.Forms.CheckBox
        Me.chkCheckPartRouteAccess.Location = New System.Drawing.Point(260, 240)
        Me.chkCheckPartRouteAccess.Size = New System.Drawing.Size(220, 21)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label4.Text = "Route"
        Me.Label4.Location = New System.Drawing.Point(20, 273)
        Me.Label4.Size = New System.Drawing.Size(200, 20)
        Me.cboRoute = New System.Windows.Forms.ComboBox
        Me.cboRoute.Location = New System.Drawing.Point(260, 270)
        Me.cboRoute.Size = New System.Drawing.Size(220, 21)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label5.Text = "Route Operation"
        Me.Label5.Location = New System.Drawing.Point(20, 303)
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.cboRouteOp = New System.Windows.Forms.ComboBox
        Me.cboRouteOp.Location = New System.Drawing.Point(260, 300)
        Me.cboRouteOp.Size = New System.Drawing.Size(220, 21)
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label6.Text = "Status Variable"
        Me.Label6.Location = New System.Drawing.Point(20, 333)
        Me.Label6.Size = New System.Drawing.Size(200, 20)
        Me.cboStatusVariable = New System.Windows.Forms.ComboBox
        Me.cboStatusVariable.Location = New System.Drawing.Point(260, 330)
        Me.cboStatusVariable.Size = New System.Drawing.Size(220, 21)
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdOk.Text = "OK"
        Me.cmdOk.Location = New System.Drawing.Point(260, 370)
        Me.cmdOk.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Location = New System.Drawing.Point(380, 370)
        Me.cmdCancel.Size = New System.Drawing.Size(100, 28)
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(515, 415)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.framePartNumber)
        Me.Controls.Add(Me.framePartSerialNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboXferType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkCheckCurrentLocation)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkCheckPartRouteAccess)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboRoute)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboRouteOp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboStatusVariable)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "dlgPartXferCell"
    End Sub
End Class
