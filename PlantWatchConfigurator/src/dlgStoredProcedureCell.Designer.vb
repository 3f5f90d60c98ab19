<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgStoredProcedureCell
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cboStatus As System.Windows.Forms.ComboBox
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents cmdResultsSaveScrollUp As System.Windows.Forms.Button
    Public WithEvents cmdResultsSaveScrollDown As System.Windows.Forms.Button
    Public WithEvents _txtResultName_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtResultName_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtResultName_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtResultName_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtResultName_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboResultVariable_5 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultDataType_5 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultVariable_4 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultDataType_4 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultVariable_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultDataType_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultVariable_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultDataType_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultVariable_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboResultDataType_1 As System.Windows.Forms.ComboBox
    Public WithEvents _lblResultLineNumber_5 As System.Windows.Forms.Label
    Public WithEvents _lblResultLineNumber_4 As System.Windows.Forms.Label
    Public WithEvents _lblResultLineNumber_3 As System.Windows.Forms.Label
    Public WithEvents _lblResultLineNumber_2 As System.Windows.Forms.Label
    Public WithEvents _lblResultLineNumber_1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents cmdInputsSaveScrollUp As System.Windows.Forms.Button
    Public WithEvents cmdInputsSaveScrollDown As System.Windows.Forms.Button
    Public WithEvents _txtInputName_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtInputName_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtInputName_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtInputName_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtInputName_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputDataSourceType_5 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputDataLength_5 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputDataType_5 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputConstantSource_5 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputVariableSource_5 As System.Windows.Forms.ComboBox
    Public WithEvents _cboInputDataSourceType_4 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputDataLength_4 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputDataType_4 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputConstantSource_4 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputVariableSource_4 As System.Windows.Forms.ComboBox
    Public WithEvents _cboInputDataSourceType_3 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputDataLength_3 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputDataType_3 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputConstantSource_3 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputVariableSource_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cboInputDataSourceType_2 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputDataLength_2 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputDataType_2 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputConstantSource_2 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputVariableSource_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboInputDataSourceType_1 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputDataLength_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputDataType_1 As System.Windows.Forms.ComboBox
    Public WithEvents _txtInputConstantSource_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboInputVariableSource_1 As System.Windows.Forms.ComboBox
    Public WithEvents _lblInputLineNumber_5 As System.Windows.Forms.Label
    Public WithEvents _lblInputLineNumber_4 As System.Windows.Forms.Label
    Public WithEvents _lblInputLineNumber_3 As System.Windows.Forms.Label
    Public WithEvents _lblInputLineNumber_2 As System.Windows.Forms.Label
    Public WithEvents _lblInputLineNumber_1 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lbl As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents cboNumberOfResults As System.Windows.Forms.ComboBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cboNumberOfInputs As System.Windows.Forms.ComboBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cboDatabaseConnection As System.Windows.Forms.ComboBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents cboInputDataSourceType As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cboInputDataType As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cboInputVariableSource As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cboResultDataType As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cboResultVariable As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents lblInputLineNumber As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblResultLineNumber As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtInputConstantSource As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtInputDataLength As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtInputName As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtResultName As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.cmdResultsSaveScrollUp = New System.Windows.Forms.Button
        Me.cmdResultsSaveScrollDown = New System.Windows.Forms.Button
        Me._txtResultName_5 = New System.Windows.Forms.TextBox
        Me._txtResultName_4 = New System.Windows.Forms.TextBox
        Me._txtResultName_3 = New System.Windows.Forms.TextBox
        Me._txtResultName_2 = New System.Windows.Forms.TextBox
        Me._txtResultName_1 = New System.Windows.Forms.TextBox
        Me._cboResultVariable_5 = New System.Windows.Forms.ComboBox
        Me._cboResultDataType_5 = New System.Windows.Forms.ComboBox
        Me._cboResultVariable_4 = New System.Windows.Forms.ComboBox
        Me._cboResultDataType_4 = New System.Windows.Forms.ComboBox
        Me._cboResultVariable_3 = New System.Windows.Forms.ComboBox
        Me._cboResultDataType_3 = New System.Windows.Forms.ComboBox
        Me._cboResultVariable_2 = New System.Windows.Forms.ComboBox
        Me._cboResultDataType_2 = New System.Windows.Forms.ComboBox
        Me._cboResultVariable_1 = New System.Windows.Forms.ComboBox
        Me._cboResultDataType_1 = New System.Windows.Forms.ComboBox
        Me._lblResultLineNumber_5 = New System.Windows.Forms.Label
        Me._lblResultLineNumber_4 = New System.Windows.Forms.Label
        Me._lblResultLineNumber_3 = New System.Windows.Forms.Label
        Me._lblResultLineNumber_2 = New System.Windows.Forms.Label
        Me._lblResultLineNumber_1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.cmdInputsSaveScrollUp = New System.Windows.Forms.Button
        Me.cmdInputsSaveScrollDown = New System.Windows.Forms.Button
        Me._txtInputName_5 = New System.Windows.Forms.TextBox
        Me._txtInputName_4 = New System.Windows.Forms.TextBox
        Me._txtInputName_3 = New System.Windows.Forms.TextBox
        Me._txtInputName_2 = New System.Windows.Forms.TextBox
        Me._txtInputName_1 = New System.Windows.Forms.TextBox
        Me._cboInputDataSourceType_5 = New System.Windows.Forms.ComboBox
        Me._txtInputDataLength_5 = New System.Windows.Forms.TextBox
        Me._cboInputDataType_5 = New System.Windows.Forms.ComboBox
        Me._txtInputConstantSource_5 = New System.Windows.Forms.TextBox
        Me._cboInputVariableSource_5 = New System.Windows.Forms.ComboBox
        Me._cboInputDataSourceType_4 = New System.Windows.Forms.ComboBox
        Me._txtInputDataLength_4 = New System.Windows.Forms.TextBox
        Me._cboInputDataType_4 = New System.Windows.Forms.ComboBox
        Me._txtInputConstantSource_4 = New System.Windows.Forms.TextBox
        Me._cboInputVariableSource_4 = New System.Windows.Forms.ComboBox
        Me._cboInputDataSourceType_3 = New System.Windows.Forms.ComboBox
        Me._txtInputDataLength_3 = New System.Windows.Forms.TextBox
        Me._cboInputDataType_3 = New System.Windows.Forms.ComboBox
        Me._txtInputConstantSource_3 = New System.Windows.Forms.TextBox
        Me._cboInputVariableSource_3 = New System.Windows.Forms.ComboBox
        Me._cboInputDataSourceType_2 = New System.Windows.Forms.ComboBox
        Me._txtInputDataLength_2 = New System.Windows.Forms.TextBox
        Me._cboInputDataType_2 = New System.Windows.Forms.ComboBox
        Me._txtInputConstantSource_2 = New System.Windows.Forms.TextBox
        Me._cboInputVariableSource_2 = New System.Windows.Forms.ComboBox
        Me._cboInputDataSourceType_1 = New System.Windows.Forms.ComboBox
        Me._txtInputDataLength_1 = New System.Windows.Forms.TextBox
        Me._cboInputDataType_1 = New System.Windows.Forms.ComboBox
        Me._txtInputConstantSource_1 = New System.Windows.Forms.TextBox
        Me._cboInputVariableSource_1 = New System.Windows.Forms.ComboBox
        Me._lblInputLineNumber_5 = New System.Windows.Forms.Label
        Me._lblInputLineNumber_4 = New System.Windows.Forms.Label
        Me._lblInputLineNumber_3 = New System.Windows.Forms.Label
        Me._lblInputLineNumber_2 = New System.Windows.Forms.Label
        Me._lblInputLineNumber_1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cboNumberOfResults = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cboNumberOfInputs = New System.Windows.Forms.ComboBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cboDatabaseConnection = New System.Windows.Forms.ComboBox
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboInputDataSourceType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboInputDataType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboInputVariableSource = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboResultDataType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboResultVariable = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblInputLineNumber = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblResultLineNumber = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtInputConstantSource = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtInputDataLength = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtInputName = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtResultName = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.cboInputDataSourceType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInputDataType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInputVariableSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboResultDataType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboResultVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInputLineNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResultLineNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInputConstantSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInputDataLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInputName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResultName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cboStatus)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(361, 622)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(305, 65)
        Me.Frame7.TabIndex = 52
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.BackColor = System.Drawing.SystemColors.Window
        Me.cboStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboStatus.Location = New System.Drawing.Point(36, 19)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboStatus.Size = New System.Drawing.Size(257, 24)
        Me.cboStatus.TabIndex = 53
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cmdResultsSaveScrollUp)
        Me.Frame6.Controls.Add(Me.cmdResultsSaveScrollDown)
        Me.Frame6.Controls.Add(Me._txtResultName_5)
        Me.Frame6.Controls.Add(Me._txtResultName_4)
        Me.Frame6.Controls.Add(Me._txtResultName_3)
        Me.Frame6.Controls.Add(Me._txtResultName_2)
        Me.Frame6.Controls.Add(Me._txtResultName_1)
        Me.Frame6.Controls.Add(Me._cboResultVariable_5)
        Me.Frame6.Controls.Add(Me._cboResultDataType_5)
        Me.Frame6.Controls.Add(Me._cboResultVariable_4)
        Me.Frame6.Controls.Add(Me._cboResultDataType_4)
        Me.Frame6.Controls.Add(Me._cboResultVariable_3)
        Me.Frame6.Controls.Add(Me._cboResultDataType_3)
        Me.Frame6.Controls.Add(Me._cboResultVariable_2)
        Me.Frame6.Controls.Add(Me._cboResultDataType_2)
        Me.Frame6.Controls.Add(Me._cboResultVariable_1)
        Me.Frame6.Controls.Add(Me._cboResultDataType_1)
        Me.Frame6.Controls.Add(Me._lblResultLineNumber_5)
        Me.Frame6.Controls.Add(Me._lblResultLineNumber_4)
        Me.Frame6.Controls.Add(Me._lblResultLineNumber_3)
        Me.Frame6.Controls.Add(Me._lblResultLineNumber_2)
        Me.Frame6.Controls.Add(Me._lblResultLineNumber_1)
        Me.Frame6.Controls.Add(Me.Label5)
        Me.Frame6.Controls.Add(Me.Label10)
        Me.Frame6.Controls.Add(Me.Label8)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(208, 402)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(530, 209)
        Me.Frame6.TabIndex = 39
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Results from the Stored Procedure"
        '
        'cmdResultsSaveScrollUp
        '
        Me.cmdResultsSaveScrollUp.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdResultsSaveScrollUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResultsSaveScrollUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdResultsSaveScrollUp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResultsSaveScrollUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResultsSaveScrollUp.Location = New System.Drawing.Point(292, 176)
        Me.cmdResultsSaveScrollUp.Name = "cmdResultsSaveScrollUp"
        Me.cmdResultsSaveScrollUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResultsSaveScrollUp.Size = New System.Drawing.Size(165, 25)
        Me.cmdResultsSaveScrollUp.TabIndex = 71
        Me.cmdResultsSaveScrollUp.Text = "Save and Scroll Up"
        Me.cmdResultsSaveScrollUp.UseVisualStyleBackColor = False
        '
        'cmdResultsSaveScrollDown
        '
        Me.cmdResultsSaveScrollDown.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdResultsSaveScrollDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResultsSaveScrollDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdResultsSaveScrollDown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResultsSaveScrollDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResultsSaveScrollDown.Location = New System.Drawing.Point(57, 176)
        Me.cmdResultsSaveScrollDown.Name = "cmdResultsSaveScrollDown"
        Me.cmdResultsSaveScrollDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResultsSaveScrollDown.Size = New System.Drawing.Size(168, 25)
        Me.cmdResultsSaveScrollDown.TabIndex = 70
        Me.cmdResultsSaveScrollDown.Text = "Save and Scroll Down"
        Me.cmdResultsSaveScrollDown.UseVisualStyleBackColor = False
        '
        '_txtResultName_5
        '
        Me._txtResultName_5.AcceptsReturn = True
        Me._txtResultName_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtResultName_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtResultName_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtResultName_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResultName.SetIndex(Me._txtResultName_5, CType(5, Short))
        Me._txtResultName_5.Location = New System.Drawing.Point(56, 144)
        Me._txtResultName_5.MaxLength = 0
        Me._txtResultName_5.Name = "_txtResultName_5"
        Me._txtResultName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtResultName_5.Size = New System.Drawing.Size(73, 23)
        Me._txtResultName_5.TabIndex = 65
        '
        '_txtResultName_4
        '
        Me._txtResultName_4.AcceptsReturn = True
        Me._txtResultName_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtResultName_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtResultName_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtResultName_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResultName.SetIndex(Me._txtResultName_4, CType(4, Short))
        Me._txtResultName_4.Location = New System.Drawing.Point(56, 120)
        Me._txtResultName_4.MaxLength = 0
        Me._txtResultName_4.Name = "_txtResultName_4"
        Me._txtResultName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtResultName_4.Size = New System.Drawing.Size(73, 23)
        Me._txtResultName_4.TabIndex = 64
        '
        '_txtResultName_3
        '
        Me._txtResultName_3.AcceptsReturn = True
        Me._txtResultName_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtResultName_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtResultName_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtResultName_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResultName.SetIndex(Me._txtResultName_3, CType(3, Short))
        Me._txtResultName_3.Location = New System.Drawing.Point(56, 96)
        Me._txtResultName_3.MaxLength = 0
        Me._txtResultName_3.Name = "_txtResultName_3"
        Me._txtResultName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtResultName_3.Size = New System.Drawing.Size(73, 23)
        Me._txtResultName_3.TabIndex = 63
        '
        '_txtResultName_2
        '
        Me._txtResultName_2.AcceptsReturn = True
        Me._txtResultName_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtResultName_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtResultName_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtResultName_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResultName.SetIndex(Me._txtResultName_2, CType(2, Short))
        Me._txtResultName_2.Location = New System.Drawing.Point(56, 72)
        Me._txtResultName_2.MaxLength = 0
        Me._txtResultName_2.Name = "_txtResultName_2"
        Me._txtResultName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtResultName_2.Size = New System.Drawing.Size(73, 23)
        Me._txtResultName_2.TabIndex = 62
        '
        '_txtResultName_1
        '
        Me._txtResultName_1.AcceptsReturn = True
        Me._txtResultName_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtResultName_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtResultName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtResultName_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResultName.SetIndex(Me._txtResultName_1, CType(1, Short))
        Me._txtResultName_1.Location = New System.Drawing.Point(56, 48)
        Me._txtResultName_1.MaxLength = 0
        Me._txtResultName_1.Name = "_txtResultName_1"
        Me._txtResultName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtResultName_1.Size = New System.Drawing.Size(73, 23)
        Me._txtResultName_1.TabIndex = 61
        '
        '_cboResultVariable_5
        '
        Me._cboResultVariable_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultVariable_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultVariable_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultVariable_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultVariable.SetIndex(Me._cboResultVariable_5, CType(5, Short))
        Me._cboResultVariable_5.Location = New System.Drawing.Point(320, 144)
        Me._cboResultVariable_5.Name = "_cboResultVariable_5"
        Me._cboResultVariable_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultVariable_5.Size = New System.Drawing.Size(169, 24)
        Me._cboResultVariable_5.TabIndex = 51
        '
        '_cboResultDataType_5
        '
        Me._cboResultDataType_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultDataType_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultDataType_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultDataType_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultDataType.SetIndex(Me._cboResultDataType_5, CType(5, Short))
        Me._cboResultDataType_5.Location = New System.Drawing.Point(184, 144)
        Me._cboResultDataType_5.Name = "_cboResultDataType_5"
        Me._cboResultDataType_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultDataType_5.Size = New System.Drawing.Size(81, 24)
        Me._cboResultDataType_5.TabIndex = 50
        '
        '_cboResultVariable_4
        '
        Me._cboResultVariable_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultVariable_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultVariable_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultVariable_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultVariable.SetIndex(Me._cboResultVariable_4, CType(4, Short))
        Me._cboResultVariable_4.Location = New System.Drawing.Point(320, 120)
        Me._cboResultVariable_4.Name = "_cboResultVariable_4"
        Me._cboResultVariable_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultVariable_4.Size = New System.Drawing.Size(169, 24)
        Me._cboResultVariable_4.TabIndex = 49
        '
        '_cboResultDataType_4
        '
        Me._cboResultDataType_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultDataType_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultDataType_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultDataType_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultDataType.SetIndex(Me._cboResultDataType_4, CType(4, Short))
        Me._cboResultDataType_4.Location = New System.Drawing.Point(184, 120)
        Me._cboResultDataType_4.Name = "_cboResultDataType_4"
        Me._cboResultDataType_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultDataType_4.Size = New System.Drawing.Size(81, 24)
        Me._cboResultDataType_4.TabIndex = 48
        '
        '_cboResultVariable_3
        '
        Me._cboResultVariable_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultVariable_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultVariable_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultVariable_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultVariable.SetIndex(Me._cboResultVariable_3, CType(3, Short))
        Me._cboResultVariable_3.Location = New System.Drawing.Point(320, 96)
        Me._cboResultVariable_3.Name = "_cboResultVariable_3"
        Me._cboResultVariable_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultVariable_3.Size = New System.Drawing.Size(169, 24)
        Me._cboResultVariable_3.TabIndex = 47
        '
        '_cboResultDataType_3
        '
        Me._cboResultDataType_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultDataType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultDataType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultDataType_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultDataType.SetIndex(Me._cboResultDataType_3, CType(3, Short))
        Me._cboResultDataType_3.Location = New System.Drawing.Point(184, 96)
        Me._cboResultDataType_3.Name = "_cboResultDataType_3"
        Me._cboResultDataType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultDataType_3.Size = New System.Drawing.Size(81, 24)
        Me._cboResultDataType_3.TabIndex = 46
        '
        '_cboResultVariable_2
        '
        Me._cboResultVariable_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultVariable_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultVariable_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultVariable_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultVariable.SetIndex(Me._cboResultVariable_2, CType(2, Short))
        Me._cboResultVariable_2.Location = New System.Drawing.Point(320, 72)
        Me._cboResultVariable_2.Name = "_cboResultVariable_2"
        Me._cboResultVariable_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultVariable_2.Size = New System.Drawing.Size(169, 24)
        Me._cboResultVariable_2.TabIndex = 45
        '
        '_cboResultDataType_2
        '
        Me._cboResultDataType_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultDataType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultDataType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultDataType_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultDataType.SetIndex(Me._cboResultDataType_2, CType(2, Short))
        Me._cboResultDataType_2.Location = New System.Drawing.Point(184, 72)
        Me._cboResultDataType_2.Name = "_cboResultDataType_2"
        Me._cboResultDataType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultDataType_2.Size = New System.Drawing.Size(81, 24)
        Me._cboResultDataType_2.TabIndex = 44
        '
        '_cboResultVariable_1
        '
        Me._cboResultVariable_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultVariable_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultVariable_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultVariable_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultVariable.SetIndex(Me._cboResultVariable_1, CType(1, Short))
        Me._cboResultVariable_1.Location = New System.Drawing.Point(320, 48)
        Me._cboResultVariable_1.Name = "_cboResultVariable_1"
        Me._cboResultVariable_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultVariable_1.Size = New System.Drawing.Size(169, 24)
        Me._cboResultVariable_1.TabIndex = 41
        '
        '_cboResultDataType_1
        '
        Me._cboResultDataType_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboResultDataType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboResultDataType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboResultDataType_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultDataType.SetIndex(Me._cboResultDataType_1, CType(1, Short))
        Me._cboResultDataType_1.Location = New System.Drawing.Point(184, 48)
        Me._cboResultDataType_1.Name = "_cboResultDataType_1"
        Me._cboResultDataType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboResultDataType_1.Size = New System.Drawing.Size(81, 24)
        Me._cboResultDataType_1.TabIndex = 40
        '
        '_lblResultLineNumber_5
        '
        Me._lblResultLineNumber_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblResultLineNumber_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResultLineNumber_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblResultLineNumber_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultLineNumber.SetIndex(Me._lblResultLineNumber_5, CType(5, Short))
        Me._lblResultLineNumber_5.Location = New System.Drawing.Point(16, 144)
        Me._lblResultLineNumber_5.Name = "_lblResultLineNumber_5"
        Me._lblResultLineNumber_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResultLineNumber_5.Size = New System.Drawing.Size(34, 17)
        Me._lblResultLineNumber_5.TabIndex = 81
        Me._lblResultLineNumber_5.Text = "L#"
        '
        '_lblResultLineNumber_4
        '
        Me._lblResultLineNumber_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblResultLineNumber_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResultLineNumber_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblResultLineNumber_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultLineNumber.SetIndex(Me._lblResultLineNumber_4, CType(4, Short))
        Me._lblResultLineNumber_4.Location = New System.Drawing.Point(16, 120)
        Me._lblResultLineNumber_4.Name = "_lblResultLineNumber_4"
        Me._lblResultLineNumber_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResultLineNumber_4.Size = New System.Drawing.Size(34, 17)
        Me._lblResultLineNumber_4.TabIndex = 80
        Me._lblResultLineNumber_4.Text = "L#"
        '
        '_lblResultLineNumber_3
        '
        Me._lblResultLineNumber_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblResultLineNumber_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResultLineNumber_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblResultLineNumber_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultLineNumber.SetIndex(Me._lblResultLineNumber_3, CType(3, Short))
        Me._lblResultLineNumber_3.Location = New System.Drawing.Point(16, 96)
        Me._lblResultLineNumber_3.Name = "_lblResultLineNumber_3"
        Me._lblResultLineNumber_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResultLineNumber_3.Size = New System.Drawing.Size(34, 17)
        Me._lblResultLineNumber_3.TabIndex = 79
        Me._lblResultLineNumber_3.Text = "L#"
        '
        '_lblResultLineNumber_2
        '
        Me._lblResultLineNumber_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblResultLineNumber_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResultLineNumber_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblResultLineNumber_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultLineNumber.SetIndex(Me._lblResultLineNumber_2, CType(2, Short))
        Me._lblResultLineNumber_2.Location = New System.Drawing.Point(16, 72)
        Me._lblResultLineNumber_2.Name = "_lblResultLineNumber_2"
        Me._lblResultLineNumber_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResultLineNumber_2.Size = New System.Drawing.Size(34, 17)
        Me._lblResultLineNumber_2.TabIndex = 78
        Me._lblResultLineNumber_2.Text = "L#"
        '
        '_lblResultLineNumber_1
        '
        Me._lblResultLineNumber_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblResultLineNumber_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblResultLineNumber_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblResultLineNumber_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResultLineNumber.SetIndex(Me._lblResultLineNumber_1, CType(1, Short))
        Me._lblResultLineNumber_1.Location = New System.Drawing.Point(16, 48)
        Me._lblResultLineNumber_1.Name = "_lblResultLineNumber_1"
        Me._lblResultLineNumber_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblResultLineNumber_1.Size = New System.Drawing.Size(34, 17)
        Me._lblResultLineNumber_1.TabIndex = 77
        Me._lblResultLineNumber_1.Text = "L#"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(40, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(105, 17)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "SP Paramater Name"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(200, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(57, 17)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Result Type"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(336, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(122, 17)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Variable for Result"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdInputsSaveScrollUp)
        Me.Frame4.Controls.Add(Me.cmdInputsSaveScrollDown)
        Me.Frame4.Controls.Add(Me._txtInputName_5)
        Me.Frame4.Controls.Add(Me._txtInputName_4)
        Me.Frame4.Controls.Add(Me._txtInputName_3)
        Me.Frame4.Controls.Add(Me._txtInputName_2)
        Me.Frame4.Controls.Add(Me._txtInputName_1)
        Me.Frame4.Controls.Add(Me._cboInputDataSourceType_5)
        Me.Frame4.Controls.Add(Me._txtInputDataLength_5)
        Me.Frame4.Controls.Add(Me._cboInputDataType_5)
        Me.Frame4.Controls.Add(Me._txtInputConstantSource_5)
        Me.Frame4.Controls.Add(Me._cboInputVariableSource_5)
        Me.Frame4.Controls.Add(Me._cboInputDataSourceType_4)
        Me.Frame4.Controls.Add(Me._txtInputDataLength_4)
        Me.Frame4.Controls.Add(Me._cboInputDataType_4)
        Me.Frame4.Controls.Add(Me._txtInputConstantSource_4)
        Me.Frame4.Controls.Add(Me._cboInputVariableSource_4)
        Me.Frame4.Controls.Add(Me._cboInputDataSourceType_3)
        Me.Frame4.Controls.Add(Me._txtInputDataLength_3)
        Me.Frame4.Controls.Add(Me._cboInputDataType_3)
        Me.Frame4.Controls.Add(Me._txtInputConstantSource_3)
        Me.Frame4.Controls.Add(Me._cboInputVariableSource_3)
        Me.Frame4.Controls.Add(Me._cboInputDataSourceType_2)
        Me.Frame4.Controls.Add(Me._txtInputDataLength_2)
        Me.Frame4.Controls.Add(Me._cboInputDataType_2)
        Me.Frame4.Controls.Add(Me._txtInputConstantSource_2)
        Me.Frame4.Controls.Add(Me._cboInputVariableSource_2)
        Me.Frame4.Controls.Add(Me._cboInputDataSourceType_1)
        Me.Frame4.Controls.Add(Me._txtInputDataLength_1)
        Me.Frame4.Controls.Add(Me._cboInputDataType_1)
        Me.Frame4.Controls.Add(Me._txtInputConstantSource_1)
        Me.Frame4.Controls.Add(Me._cboInputVariableSource_1)
        Me.Frame4.Controls.Add(Me._lblInputLineNumber_5)
        Me.Frame4.Controls.Add(Me._lblInputLineNumber_4)
        Me.Frame4.Controls.Add(Me._lblInputLineNumber_3)
        Me.Frame4.Controls.Add(Me._lblInputLineNumber_2)
        Me.Frame4.Controls.Add(Me._lblInputLineNumber_1)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Controls.Add(Me.Label7)
        Me.Frame4.Controls.Add(Me.lbl)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(64, 194)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(814, 201)
        Me.Frame4.TabIndex = 8
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Inputs to the Stored Procedure"
        '
        'cmdInputsSaveScrollUp
        '
        Me.cmdInputsSaveScrollUp.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdInputsSaveScrollUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInputsSaveScrollUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInputsSaveScrollUp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInputsSaveScrollUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInputsSaveScrollUp.Location = New System.Drawing.Point(433, 168)
        Me.cmdInputsSaveScrollUp.Name = "cmdInputsSaveScrollUp"
        Me.cmdInputsSaveScrollUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInputsSaveScrollUp.Size = New System.Drawing.Size(169, 25)
        Me.cmdInputsSaveScrollUp.TabIndex = 69
        Me.cmdInputsSaveScrollUp.Text = "Save and Scroll Up"
        Me.cmdInputsSaveScrollUp.UseVisualStyleBackColor = False
        '
        'cmdInputsSaveScrollDown
        '
        Me.cmdInputsSaveScrollDown.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdInputsSaveScrollDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInputsSaveScrollDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdInputsSaveScrollDown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInputsSaveScrollDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInputsSaveScrollDown.Location = New System.Drawing.Point(200, 168)
        Me.cmdInputsSaveScrollDown.Name = "cmdInputsSaveScrollDown"
        Me.cmdInputsSaveScrollDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInputsSaveScrollDown.Size = New System.Drawing.Size(169, 25)
        Me.cmdInputsSaveScrollDown.TabIndex = 68
        Me.cmdInputsSaveScrollDown.Text = "Save and Scroll Down"
        Me.cmdInputsSaveScrollDown.UseVisualStyleBackColor = False
        '
        '_txtInputName_5
        '
        Me._txtInputName_5.AcceptsReturn = True
        Me._txtInputName_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputName_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputName_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputName_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputName.SetIndex(Me._txtInputName_5, CType(5, Short))
        Me._txtInputName_5.Location = New System.Drawing.Point(48, 136)
        Me._txtInputName_5.MaxLength = 0
        Me._txtInputName_5.Name = "_txtInputName_5"
        Me._txtInputName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputName_5.Size = New System.Drawing.Size(65, 23)
        Me._txtInputName_5.TabIndex = 60
        '
        '_txtInputName_4
        '
        Me._txtInputName_4.AcceptsReturn = True
        Me._txtInputName_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputName_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputName_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputName_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputName.SetIndex(Me._txtInputName_4, CType(4, Short))
        Me._txtInputName_4.Location = New System.Drawing.Point(48, 112)
        Me._txtInputName_4.MaxLength = 0
        Me._txtInputName_4.Name = "_txtInputName_4"
        Me._txtInputName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputName_4.Size = New System.Drawing.Size(65, 23)
        Me._txtInputName_4.TabIndex = 59
        '
        '_txtInputName_3
        '
        Me._txtInputName_3.AcceptsReturn = True
        Me._txtInputName_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputName_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputName_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputName_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputName.SetIndex(Me._txtInputName_3, CType(3, Short))
        Me._txtInputName_3.Location = New System.Drawing.Point(48, 88)
        Me._txtInputName_3.MaxLength = 0
        Me._txtInputName_3.Name = "_txtInputName_3"
        Me._txtInputName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputName_3.Size = New System.Drawing.Size(65, 23)
        Me._txtInputName_3.TabIndex = 58
        '
        '_txtInputName_2
        '
        Me._txtInputName_2.AcceptsReturn = True
        Me._txtInputName_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputName_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputName_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputName_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputName.SetIndex(Me._txtInputName_2, CType(2, Short))
        Me._txtInputName_2.Location = New System.Drawing.Point(48, 64)
        Me._txtInputName_2.MaxLength = 0
        Me._txtInputName_2.Name = "_txtInputName_2"
        Me._txtInputName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputName_2.Size = New System.Drawing.Size(65, 23)
        Me._txtInputName_2.TabIndex = 57
        '
        '_txtInputName_1
        '
        Me._txtInputName_1.AcceptsReturn = True
        Me._txtInputName_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputName_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputName_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputName.SetIndex(Me._txtInputName_1, CType(1, Short))
        Me._txtInputName_1.Location = New System.Drawing.Point(48, 40)
        Me._txtInputName_1.MaxLength = 0
        Me._txtInputName_1.Name = "_txtInputName_1"
        Me._txtInputName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputName_1.Size = New System.Drawing.Size(65, 23)
        Me._txtInputName_1.TabIndex = 56
        '
        '_cboInputDataSourceType_5
        '
        Me._cboInputDataSourceType_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataSourceType_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataSourceType_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataSourceType_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataSourceType.SetIndex(Me._cboInputDataSourceType_5, CType(5, Short))
        Me._cboInputDataSourceType_5.Location = New System.Drawing.Point(120, 136)
        Me._cboInputDataSourceType_5.Name = "_cboInputDataSourceType_5"
        Me._cboInputDataSourceType_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataSourceType_5.Size = New System.Drawing.Size(145, 24)
        Me._cboInputDataSourceType_5.TabIndex = 38
        '
        '_txtInputDataLength_5
        '
        Me._txtInputDataLength_5.AcceptsReturn = True
        Me._txtInputDataLength_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputDataLength_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputDataLength_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputDataLength_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputDataLength.SetIndex(Me._txtInputDataLength_5, CType(5, Short))
        Me._txtInputDataLength_5.Location = New System.Drawing.Point(720, 136)
        Me._txtInputDataLength_5.MaxLength = 0
        Me._txtInputDataLength_5.Name = "_txtInputDataLength_5"
        Me._txtInputDataLength_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputDataLength_5.Size = New System.Drawing.Size(57, 23)
        Me._txtInputDataLength_5.TabIndex = 37
        '
        '_cboInputDataType_5
        '
        Me._cboInputDataType_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataType_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataType_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataType_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataType.SetIndex(Me._cboInputDataType_5, CType(5, Short))
        Me._cboInputDataType_5.Location = New System.Drawing.Point(616, 136)
        Me._cboInputDataType_5.Name = "_cboInputDataType_5"
        Me._cboInputDataType_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataType_5.Size = New System.Drawing.Size(81, 24)
        Me._cboInputDataType_5.TabIndex = 36
        '
        '_txtInputConstantSource_5
        '
        Me._txtInputConstantSource_5.AcceptsReturn = True
        Me._txtInputConstantSource_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputConstantSource_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputConstantSource_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputConstantSource_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputConstantSource.SetIndex(Me._txtInputConstantSource_5, CType(5, Short))
        Me._txtInputConstantSource_5.Location = New System.Drawing.Point(472, 136)
        Me._txtInputConstantSource_5.MaxLength = 0
        Me._txtInputConstantSource_5.Name = "_txtInputConstantSource_5"
        Me._txtInputConstantSource_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputConstantSource_5.Size = New System.Drawing.Size(134, 23)
        Me._txtInputConstantSource_5.TabIndex = 35
        '
        '_cboInputVariableSource_5
        '
        Me._cboInputVariableSource_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputVariableSource_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputVariableSource_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputVariableSource_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputVariableSource.SetIndex(Me._cboInputVariableSource_5, CType(5, Short))
        Me._cboInputVariableSource_5.Location = New System.Drawing.Point(288, 136)
        Me._cboInputVariableSource_5.Name = "_cboInputVariableSource_5"
        Me._cboInputVariableSource_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputVariableSource_5.Size = New System.Drawing.Size(169, 24)
        Me._cboInputVariableSource_5.TabIndex = 34
        '
        '_cboInputDataSourceType_4
        '
        Me._cboInputDataSourceType_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataSourceType_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataSourceType_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataSourceType_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataSourceType.SetIndex(Me._cboInputDataSourceType_4, CType(4, Short))
        Me._cboInputDataSourceType_4.Location = New System.Drawing.Point(120, 112)
        Me._cboInputDataSourceType_4.Name = "_cboInputDataSourceType_4"
        Me._cboInputDataSourceType_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataSourceType_4.Size = New System.Drawing.Size(145, 24)
        Me._cboInputDataSourceType_4.TabIndex = 33
        '
        '_txtInputDataLength_4
        '
        Me._txtInputDataLength_4.AcceptsReturn = True
        Me._txtInputDataLength_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputDataLength_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputDataLength_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputDataLength_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputDataLength.SetIndex(Me._txtInputDataLength_4, CType(4, Short))
        Me._txtInputDataLength_4.Location = New System.Drawing.Point(720, 112)
        Me._txtInputDataLength_4.MaxLength = 0
        Me._txtInputDataLength_4.Name = "_txtInputDataLength_4"
        Me._txtInputDataLength_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputDataLength_4.Size = New System.Drawing.Size(57, 23)
        Me._txtInputDataLength_4.TabIndex = 32
        '
        '_cboInputDataType_4
        '
        Me._cboInputDataType_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataType_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataType_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataType_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataType.SetIndex(Me._cboInputDataType_4, CType(4, Short))
        Me._cboInputDataType_4.Location = New System.Drawing.Point(616, 112)
        Me._cboInputDataType_4.Name = "_cboInputDataType_4"
        Me._cboInputDataType_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataType_4.Size = New System.Drawing.Size(81, 24)
        Me._cboInputDataType_4.TabIndex = 31
        '
        '_txtInputConstantSource_4
        '
        Me._txtInputConstantSource_4.AcceptsReturn = True
        Me._txtInputConstantSource_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputConstantSource_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputConstantSource_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputConstantSource_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputConstantSource.SetIndex(Me._txtInputConstantSource_4, CType(4, Short))
        Me._txtInputConstantSource_4.Location = New System.Drawing.Point(472, 112)
        Me._txtInputConstantSource_4.MaxLength = 0
        Me._txtInputConstantSource_4.Name = "_txtInputConstantSource_4"
        Me._txtInputConstantSource_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputConstantSource_4.Size = New System.Drawing.Size(134, 23)
        Me._txtInputConstantSource_4.TabIndex = 30
        '
        '_cboInputVariableSource_4
        '
        Me._cboInputVariableSource_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputVariableSource_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputVariableSource_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputVariableSource_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputVariableSource.SetIndex(Me._cboInputVariableSource_4, CType(4, Short))
        Me._cboInputVariableSource_4.Location = New System.Drawing.Point(288, 112)
        Me._cboInputVariableSource_4.Name = "_cboInputVariableSource_4"
        Me._cboInputVariableSource_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputVariableSource_4.Size = New System.Drawing.Size(169, 24)
        Me._cboInputVariableSource_4.TabIndex = 29
        '
        '_cboInputDataSourceType_3
        '
        Me._cboInputDataSourceType_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataSourceType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataSourceType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataSourceType_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataSourceType.SetIndex(Me._cboInputDataSourceType_3, CType(3, Short))
        Me._cboInputDataSourceType_3.Location = New System.Drawing.Point(120, 88)
        Me._cboInputDataSourceType_3.Name = "_cboInputDataSourceType_3"
        Me._cboInputDataSourceType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataSourceType_3.Size = New System.Drawing.Size(145, 24)
        Me._cboInputDataSourceType_3.TabIndex = 28
        '
        '_txtInputDataLength_3
        '
        Me._txtInputDataLength_3.AcceptsReturn = True
        Me._txtInputDataLength_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputDataLength_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputDataLength_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputDataLength_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputDataLength.SetIndex(Me._txtInputDataLength_3, CType(3, Short))
        Me._txtInputDataLength_3.Location = New System.Drawing.Point(720, 88)
        Me._txtInputDataLength_3.MaxLength = 0
        Me._txtInputDataLength_3.Name = "_txtInputDataLength_3"
        Me._txtInputDataLength_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputDataLength_3.Size = New System.Drawing.Size(57, 23)
        Me._txtInputDataLength_3.TabIndex = 27
        '
        '_cboInputDataType_3
        '
        Me._cboInputDataType_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataType_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataType.SetIndex(Me._cboInputDataType_3, CType(3, Short))
        Me._cboInputDataType_3.Location = New System.Drawing.Point(616, 88)
        Me._cboInputDataType_3.Name = "_cboInputDataType_3"
        Me._cboInputDataType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataType_3.Size = New System.Drawing.Size(81, 24)
        Me._cboInputDataType_3.TabIndex = 26
        '
        '_txtInputConstantSource_3
        '
        Me._txtInputConstantSource_3.AcceptsReturn = True
        Me._txtInputConstantSource_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputConstantSource_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputConstantSource_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputConstantSource_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputConstantSource.SetIndex(Me._txtInputConstantSource_3, CType(3, Short))
        Me._txtInputConstantSource_3.Location = New System.Drawing.Point(472, 88)
        Me._txtInputConstantSource_3.MaxLength = 0
        Me._txtInputConstantSource_3.Name = "_txtInputConstantSource_3"
        Me._txtInputConstantSource_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputConstantSource_3.Size = New System.Drawing.Size(134, 23)
        Me._txtInputConstantSource_3.TabIndex = 25
        '
        '_cboInputVariableSource_3
        '
        Me._cboInputVariableSource_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputVariableSource_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputVariableSource_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputVariableSource_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputVariableSource.SetIndex(Me._cboInputVariableSource_3, CType(3, Short))
        Me._cboInputVariableSource_3.Location = New System.Drawing.Point(288, 88)
        Me._cboInputVariableSource_3.Name = "_cboInputVariableSource_3"
        Me._cboInputVariableSource_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputVariableSource_3.Size = New System.Drawing.Size(169, 24)
        Me._cboInputVariableSource_3.TabIndex = 24
        '
        '_cboInputDataSourceType_2
        '
        Me._cboInputDataSourceType_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataSourceType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataSourceType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataSourceType_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataSourceType.SetIndex(Me._cboInputDataSourceType_2, CType(2, Short))
        Me._cboInputDataSourceType_2.Location = New System.Drawing.Point(120, 64)
        Me._cboInputDataSourceType_2.Name = "_cboInputDataSourceType_2"
        Me._cboInputDataSourceType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataSourceType_2.Size = New System.Drawing.Size(145, 24)
        Me._cboInputDataSourceType_2.TabIndex = 23
        '
        '_txtInputDataLength_2
        '
        Me._txtInputDataLength_2.AcceptsReturn = True
        Me._txtInputDataLength_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputDataLength_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputDataLength_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputDataLength_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputDataLength.SetIndex(Me._txtInputDataLength_2, CType(2, Short))
        Me._txtInputDataLength_2.Location = New System.Drawing.Point(720, 64)
        Me._txtInputDataLength_2.MaxLength = 0
        Me._txtInputDataLength_2.Name = "_txtInputDataLength_2"
        Me._txtInputDataLength_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputDataLength_2.Size = New System.Drawing.Size(57, 23)
        Me._txtInputDataLength_2.TabIndex = 22
        '
        '_cboInputDataType_2
        '
        Me._cboInputDataType_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataType_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataType.SetIndex(Me._cboInputDataType_2, CType(2, Short))
        Me._cboInputDataType_2.Location = New System.Drawing.Point(616, 64)
        Me._cboInputDataType_2.Name = "_cboInputDataType_2"
        Me._cboInputDataType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataType_2.Size = New System.Drawing.Size(81, 24)
        Me._cboInputDataType_2.TabIndex = 21
        '
        '_txtInputConstantSource_2
        '
        Me._txtInputConstantSource_2.AcceptsReturn = True
        Me._txtInputConstantSource_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputConstantSource_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputConstantSource_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputConstantSource_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputConstantSource.SetIndex(Me._txtInputConstantSource_2, CType(2, Short))
        Me._txtInputConstantSource_2.Location = New System.Drawing.Point(472, 64)
        Me._txtInputConstantSource_2.MaxLength = 0
        Me._txtInputConstantSource_2.Name = "_txtInputConstantSource_2"
        Me._txtInputConstantSource_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputConstantSource_2.Size = New System.Drawing.Size(134, 23)
        Me._txtInputConstantSource_2.TabIndex = 20
        '
        '_cboInputVariableSource_2
        '
        Me._cboInputVariableSource_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputVariableSource_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputVariableSource_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputVariableSource_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputVariableSource.SetIndex(Me._cboInputVariableSource_2, CType(2, Short))
        Me._cboInputVariableSource_2.Location = New System.Drawing.Point(288, 64)
        Me._cboInputVariableSource_2.Name = "_cboInputVariableSource_2"
        Me._cboInputVariableSource_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputVariableSource_2.Size = New System.Drawing.Size(169, 24)
        Me._cboInputVariableSource_2.TabIndex = 19
        '
        '_cboInputDataSourceType_1
        '
        Me._cboInputDataSourceType_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataSourceType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataSourceType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataSourceType_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataSourceType.SetIndex(Me._cboInputDataSourceType_1, CType(1, Short))
        Me._cboInputDataSourceType_1.Location = New System.Drawing.Point(120, 40)
        Me._cboInputDataSourceType_1.Name = "_cboInputDataSourceType_1"
        Me._cboInputDataSourceType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataSourceType_1.Size = New System.Drawing.Size(145, 24)
        Me._cboInputDataSourceType_1.TabIndex = 17
        '
        '_txtInputDataLength_1
        '
        Me._txtInputDataLength_1.AcceptsReturn = True
        Me._txtInputDataLength_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputDataLength_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputDataLength_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputDataLength_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputDataLength.SetIndex(Me._txtInputDataLength_1, CType(1, Short))
        Me._txtInputDataLength_1.Location = New System.Drawing.Point(720, 40)
        Me._txtInputDataLength_1.MaxLength = 0
        Me._txtInputDataLength_1.Name = "_txtInputDataLength_1"
        Me._txtInputDataLength_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputDataLength_1.Size = New System.Drawing.Size(57, 23)
        Me._txtInputDataLength_1.TabIndex = 16
        '
        '_cboInputDataType_1
        '
        Me._cboInputDataType_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputDataType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputDataType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputDataType_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputDataType.SetIndex(Me._cboInputDataType_1, CType(1, Short))
        Me._cboInputDataType_1.Location = New System.Drawing.Point(616, 40)
        Me._cboInputDataType_1.Name = "_cboInputDataType_1"
        Me._cboInputDataType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputDataType_1.Size = New System.Drawing.Size(81, 24)
        Me._cboInputDataType_1.TabIndex = 14
        '
        '_txtInputConstantSource_1
        '
        Me._txtInputConstantSource_1.AcceptsReturn = True
        Me._txtInputConstantSource_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtInputConstantSource_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInputConstantSource_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtInputConstantSource_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInputConstantSource.SetIndex(Me._txtInputConstantSource_1, CType(1, Short))
        Me._txtInputConstantSource_1.Location = New System.Drawing.Point(472, 40)
        Me._txtInputConstantSource_1.MaxLength = 0
        Me._txtInputConstantSource_1.Name = "_txtInputConstantSource_1"
        Me._txtInputConstantSource_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInputConstantSource_1.Size = New System.Drawing.Size(134, 23)
        Me._txtInputConstantSource_1.TabIndex = 10
        '
        '_cboInputVariableSource_1
        '
        Me._cboInputVariableSource_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboInputVariableSource_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboInputVariableSource_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboInputVariableSource_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboInputVariableSource.SetIndex(Me._cboInputVariableSource_1, CType(1, Short))
        Me._cboInputVariableSource_1.Location = New System.Drawing.Point(288, 40)
        Me._cboInputVariableSource_1.Name = "_cboInputVariableSource_1"
        Me._cboInputVariableSource_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboInputVariableSource_1.Size = New System.Drawing.Size(169, 24)
        Me._cboInputVariableSource_1.TabIndex = 9
        '
        '_lblInputLineNumber_5
        '
        Me._lblInputLineNumber_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblInputLineNumber_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInputLineNumber_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInputLineNumber_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputLineNumber.SetIndex(Me._lblInputLineNumber_5, CType(5, Short))
        Me._lblInputLineNumber_5.Location = New System.Drawing.Point(7, 136)
        Me._lblInputLineNumber_5.Name = "_lblInputLineNumber_5"
        Me._lblInputLineNumber_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInputLineNumber_5.Size = New System.Drawing.Size(35, 17)
        Me._lblInputLineNumber_5.TabIndex = 76
        Me._lblInputLineNumber_5.Text = "L#"
        '
        '_lblInputLineNumber_4
        '
        Me._lblInputLineNumber_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblInputLineNumber_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInputLineNumber_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInputLineNumber_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputLineNumber.SetIndex(Me._lblInputLineNumber_4, CType(4, Short))
        Me._lblInputLineNumber_4.Location = New System.Drawing.Point(8, 112)
        Me._lblInputLineNumber_4.Name = "_lblInputLineNumber_4"
        Me._lblInputLineNumber_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInputLineNumber_4.Size = New System.Drawing.Size(34, 17)
        Me._lblInputLineNumber_4.TabIndex = 75
        Me._lblInputLineNumber_4.Text = "L#"
        '
        '_lblInputLineNumber_3
        '
        Me._lblInputLineNumber_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblInputLineNumber_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInputLineNumber_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInputLineNumber_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputLineNumber.SetIndex(Me._lblInputLineNumber_3, CType(3, Short))
        Me._lblInputLineNumber_3.Location = New System.Drawing.Point(8, 88)
        Me._lblInputLineNumber_3.Name = "_lblInputLineNumber_3"
        Me._lblInputLineNumber_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInputLineNumber_3.Size = New System.Drawing.Size(34, 17)
        Me._lblInputLineNumber_3.TabIndex = 74
        Me._lblInputLineNumber_3.Text = "L#"
        '
        '_lblInputLineNumber_2
        '
        Me._lblInputLineNumber_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblInputLineNumber_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInputLineNumber_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInputLineNumber_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputLineNumber.SetIndex(Me._lblInputLineNumber_2, CType(2, Short))
        Me._lblInputLineNumber_2.Location = New System.Drawing.Point(8, 64)
        Me._lblInputLineNumber_2.Name = "_lblInputLineNumber_2"
        Me._lblInputLineNumber_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInputLineNumber_2.Size = New System.Drawing.Size(34, 17)
        Me._lblInputLineNumber_2.TabIndex = 73
        Me._lblInputLineNumber_2.Text = "L#"
        '
        '_lblInputLineNumber_1
        '
        Me._lblInputLineNumber_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblInputLineNumber_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblInputLineNumber_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblInputLineNumber_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputLineNumber.SetIndex(Me._lblInputLineNumber_1, CType(1, Short))
        Me._lblInputLineNumber_1.Location = New System.Drawing.Point(8, 40)
        Me._lblInputLineNumber_1.Name = "_lblInputLineNumber_1"
        Me._lblInputLineNumber_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblInputLineNumber_1.Size = New System.Drawing.Size(34, 23)
        Me._lblInputLineNumber_1.TabIndex = 72
        Me._lblInputLineNumber_1.Text = "L#"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 17)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "SP Paramater Name"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(152, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(129, 17)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Data Source Type"
        '
        'lbl
        '
        Me.lbl.BackColor = System.Drawing.SystemColors.Control
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.Location = New System.Drawing.Point(480, 16)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.Size = New System.Drawing.Size(97, 17)
        Me.lbl.TabIndex = 15
        Me.lbl.Text = "Constant Source"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(296, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Variable Source"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(720, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Data Length"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(624, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Data Type"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cboNumberOfResults)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(548, 127)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(305, 57)
        Me.Frame3.TabIndex = 7
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Number of results from the Stored Procedure"
        '
        'cboNumberOfResults
        '
        Me.cboNumberOfResults.BackColor = System.Drawing.SystemColors.Window
        Me.cboNumberOfResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNumberOfResults.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNumberOfResults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNumberOfResults.Location = New System.Drawing.Point(104, 24)
        Me.cboNumberOfResults.Name = "cboNumberOfResults"
        Me.cboNumberOfResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNumberOfResults.Size = New System.Drawing.Size(57, 24)
        Me.cboNumberOfResults.TabIndex = 55
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cboNumberOfInputs)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(180, 127)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(305, 57)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Number of inputs to the Stored Procedure"
        '
        'cboNumberOfInputs
        '
        Me.cboNumberOfInputs.BackColor = System.Drawing.SystemColors.Window
        Me.cboNumberOfInputs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNumberOfInputs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNumberOfInputs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNumberOfInputs.Location = New System.Drawing.Point(104, 24)
        Me.cboNumberOfInputs.Name = "cboNumberOfInputs"
        Me.cboNumberOfInputs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNumberOfInputs.Size = New System.Drawing.Size(89, 24)
        Me.cboNumberOfInputs.TabIndex = 54
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(397, 700)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 25)
        Me.cmdOK.TabIndex = 5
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
        Me.cmdCancel.Location = New System.Drawing.Point(551, 700)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cboDatabaseConnection)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(180, 55)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(305, 57)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Database Connection "
        '
        'cboDatabaseConnection
        '
        Me.cboDatabaseConnection.BackColor = System.Drawing.SystemColors.Window
        Me.cboDatabaseConnection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDatabaseConnection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDatabaseConnection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDatabaseConnection.Location = New System.Drawing.Point(16, 24)
        Me.cboDatabaseConnection.Name = "cboDatabaseConnection"
        Me.cboDatabaseConnection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDatabaseConnection.Size = New System.Drawing.Size(257, 24)
        Me.cboDatabaseConnection.TabIndex = 3
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.txtName)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(548, 55)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(305, 57)
        Me.Frame5.TabIndex = 0
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Stored Procedure Name"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(16, 24)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(265, 23)
        Me.txtName.TabIndex = 1
        '
        'dlgStoredProcedureCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(6, 32)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStoredProcedureCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Stored Procedure Editor"
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.cboInputDataSourceType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInputDataType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInputVariableSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResultDataType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResultVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInputLineNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResultLineNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInputConstantSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInputDataLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInputName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResultName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
