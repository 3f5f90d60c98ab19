<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgLotManagementCell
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
    Public WithEvents optPartNumberTypeDevice As System.Windows.Forms.RadioButton
    Public WithEvents txtPartNumberConstant As System.Windows.Forms.TextBox
    Public WithEvents cboPartNumberVariable As System.Windows.Forms.ComboBox
    Public WithEvents framePartProducer As System.Windows.Forms.GroupBox
    Public WithEvents optPartProducerTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents optPartProducerTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents txtPartProducerConstant As System.Windows.Forms.TextBox
    Public WithEvents cboPartProducerVariable As System.Windows.Forms.ComboBox
    Public WithEvents framePartSerialNumber As System.Windows.Forms.GroupBox
    Public WithEvents optPartSerialNumberTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optPartSerialNumberTypeDevice As System.Windows.Forms.RadioButton
    Public WithEvents cboPartSerialNumberVariable As System.Windows.Forms.ComboBox
    Public WithEvents frameLotQuantity As System.Windows.Forms.GroupBox
    Public WithEvents optLotQuantityTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents optLotQuantityTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents txtLotQuantityConstant As System.Windows.Forms.TextBox
    Public WithEvents cboLotQuantityVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboAction As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents chkAutoBirth As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents cboResultVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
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
        Me.optPartNumberTypeDevice = New System.Windows.Forms.RadioButton
        Me.optPartNumberTypeDevice.Text = "Device"
        Me.optPartNumberTypeDevice.Location = New System.Drawing.Point(190, 18)
        Me.optPartNumberTypeDevice.Size = New System.Drawing.Size(85, 20)
        Me.framePartNumber.Controls.Add(Me.optPartNumberTypeDevice)
        Me.txtPartNumberConstant = New System.Windows.Forms.TextBox
        Me.txtPartNumberConstant.Location = New System.Drawing.Point(10, 44)
        Me.txtPartNumberConstant.Size = New System.Drawing.Size(220, 20)
        Me.framePartNumber.Controls.Add(Me.txtPartNumberConstant)
        Me.cboPartNumberVariable = New System.Windows.Forms.ComboBox
        Me.cboPartNumberVariable.Location = New System.Drawing.Point(250, 44)
        Me.cboPartNumberVariable.Size = New System.Drawing.Size(220, 21)
        Me.framePartNumber.Controls.Add(Me.cboPartNumberVariable)
        Me.framePartProducer = New System.Windows.Forms.GroupBox
        Me.framePartProducer.Text = "Part Producer"
        Me.framePartProducer.Location = New System.Drawing.Point(10, 95)
        Me.framePartProducer.Size = New System.Drawing.Size(490, 75)
        Me.optPartProducerTypeConstant = New System.Windows.Forms.RadioButton
        Me.optPartProducerTypeConstant.Text = "Constant"
        Me.optPartProducerTypeConstant.Location = New System.Drawing.Point(10, 18)
        Me.optPartProducerTypeConstant.Size = New System.Drawing.Size(85, 20)
        Me.framePartProducer.Controls.Add(Me.optPartProducerTypeConstant)
        Me.optPartProducerTypeVariable = New System.Windows.Forms.RadioButton
        Me.optPartProducerTypeVariable.Text = "Variable"
        Me.optPartProducerTypeVariable.Location = New System.Drawing.Point(100, 18)
        Me.optPartProducerTypeVariable.Size = New System.Drawing.Size(85, 20)
        Me.framePartProducer.Controls.Add(Me.optPartProducerTypeVariable)
        Me.txtPartProducerConstant = New System.Windows.Forms.TextBox
        Me.txtPartProducerConstant.Location = New System.Drawing.Point(10, 44)
        Me.txtPartProducerConstant.Size = New System.Drawing.Size(220, 20)
        Me.framePartProducer.Controls.Add(Me.txtPartProducerConstant)
        Me.cboPartProducerVariable = New System.Windows.Forms.ComboBox
        Me.cboPartProducerVariable.Location = New System.Drawing.Point(250, 44)
        Me.cboPartProducerVariable.Size = New System.Drawing.Size(220, 21)
        Me.framePartProducer.Controls.Add(Me.cboPartProducerVariable)
        Me.framePartSerialNumber = New System.Windows.Forms.GroupBox
        Me.framePartSerialNumber.Text = "Part Serial Number"
        Me.framePartSerialNumber.Location = New System.Drawing.Point(10, 180)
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
        Me.frameLotQuantity = New System.Windows.Forms.GroupBox
        Me.frameLotQuantity.Text = "Lot Quantity"
        Me.frameLotQuantity.Location = New System.Drawing.Point(10, 265)
        Me.frameLotQuantity.Size = New System.Drawing.Size(490, 75)
        Me.optLotQuantityTypeConstant = New System.Windows.Forms.RadioButton
        Me.optLotQuantityTypeConstant.Text = "Constant"
        Me.optLotQuantityTypeConstant.Location = New System.Drawing.Point(10, 18)
        Me.optLotQuantityTypeConstant.Size = New System.Drawing.Size(85, 20)
        Me.frameLotQuantity.Controls.Add(Me.optLotQuantityTypeConstant)
        Me.optLotQuantityTypeVariable = New System.Windows.Forms.RadioButton
        Me.optLotQuantityTypeVariable.Text = "Variable"
        Me.optLotQuantityTypeVariable.Location = New System.Drawing.Point(100, 18)
        Me.optLotQuantityTypeVariable.Size = New System.Drawing.Size(85, 20)
        Me.frameLotQuantity.Controls.Add(Me.optLotQuantityTypeVariable)
        Me.txtLotQuantityConstant = New System.Windows.Forms.TextBox
        Me.txtLotQuantityConstant.Location = New System.Drawing.Point(10, 44)
        Me.txtLotQuantityConstant.Size = New System.Drawing.Size(220, 20)
        Me.frameLotQuantity.Controls.Add(Me.txtLotQuantityConstant)
        Me.cboLotQuantityVariable = New System.Windows.Forms.ComboBox
        Me.cboLotQuantityVariable.Location = New System.Drawing.Point(250, 44)
        Me.cboLotQuantityVariable.Size = New System.Drawing.Size(220, 21)
        Me.frameLotQuantity.Controls.Add(Me.cboLotQuantityVariable)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label1.Text = "Action"
        Me.Label1.Location = New System.Drawing.Point(20, 353)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.cboAction = New System.Windows.Forms.ComboBox
        Me.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction.Location = New System.Drawing.Point(260, 350)
        Me.cboAction.Size = New System.Drawing.Size(220, 21)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label2.Text = "Auto Birth"
        Me.Label2.Location = New System.Drawing.Point(20, 383)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.chkAutoBirth = New System.Windows.Forms.CheckBox
        Me.chkAutoBirth.Location = New System.Drawing.Point(260, 380)
        Me.chkAutoBirth.Size = New System.Drawing.Size(220, 21)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label3.Text = "Result Variable"
        Me.Label3.Location = New System.Drawing.Point(20, 413)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.cboResultVariable = New System.Windows.Forms.ComboBox
        Me.cboResultVariable.Location = New System.Drawing.Point(260, 410)
        Me.cboResultVariable.Size = New System.Drawing.Size(220, 21)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label4.Text = "Status Variable"
        Me.Label4.Location = New System.Drawing.Point(20, 443)
        Me.Label4.Size = New System.Drawing.Size(200, 20)
        Me.cboStatusVariable = New System.Windows.Forms.ComboBox
        Me.cboStatusVariable.Location = New System.Drawing.Point(260, 440)
        Me.cboStatusVariable.Size = New System.Drawing.Size(220, 21)
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdOk.Text = "OK"
        Me.cmdOk.Location = New System.Drawing.Point(260, 480)
        Me.cmdOk.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Location = New System.Drawing.Point(380, 480)
        Me.cmdCancel.Size = New System.Drawing.Size(100, 28)
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(515, 525)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.framePartNumber)
        Me.Controls.Add(Me.framePartProducer)
        Me.Controls.Add(Me.framePartSerialNumber)
        Me.Controls.Add(Me.frameLotQuantity)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboAction)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkAutoBirth)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboResultVariable)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboStatusVariable)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "dlgLotManagementCell"
    End Sub
End Class
