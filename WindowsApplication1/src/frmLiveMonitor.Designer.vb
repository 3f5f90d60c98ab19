<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLiveMonitor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblCell21 = New System.Windows.Forms.Label()
        Me.pnlCell20 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_20 = New System.Windows.Forms.Label()
        Me.pnlCell19 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_19 = New System.Windows.Forms.Label()
        Me.pnlCell18 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_18 = New System.Windows.Forms.Label()
        Me.pnlCell17 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_17 = New System.Windows.Forms.Label()
        Me.pnlCell16 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_16 = New System.Windows.Forms.Label()
        Me.pnlCell15 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_15 = New System.Windows.Forms.Label()
        Me.pnlCell14 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_14 = New System.Windows.Forms.Label()
        Me.pnlCell13 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_13 = New System.Windows.Forms.Label()
        Me.pnlCell12 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_12 = New System.Windows.Forms.Label()
        Me.pnlCell11 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_11 = New System.Windows.Forms.Label()
        Me.pnlCell30 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_30 = New System.Windows.Forms.Label()
        Me.pnlCell29 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_29 = New System.Windows.Forms.Label()
        Me.pnlCell28 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_28 = New System.Windows.Forms.Label()
        Me.pnlCell27 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_27 = New System.Windows.Forms.Label()
        Me.pnlCell26 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_26 = New System.Windows.Forms.Label()
        Me.pnlCell25 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_25 = New System.Windows.Forms.Label()
        Me.pnlCell24 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_24 = New System.Windows.Forms.Label()
        Me.pnlCell23 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_23 = New System.Windows.Forms.Label()
        Me.pnlCell22 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_22 = New System.Windows.Forms.Label()
        Me.pnlCell21 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_21 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCellNumberToWatch = New System.Windows.Forms.TextBox()
        Me.lblCellLastExecutionEndTime = New System.Windows.Forms.Label()
        Me.lblCellLastExecutionStartTime = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCellName = New System.Windows.Forms.Label()
        Me.lblCellType = New System.Windows.Forms.Label()
        Me.lblCellDescription = New System.Windows.Forms.Label()
        Me.lblCellLastReportedResult = New System.Windows.Forms.Label()
        Me.lblCellExecutionCount = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlCell10 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_10 = New System.Windows.Forms.Label()
        Me.pnlCell9 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_9 = New System.Windows.Forms.Label()
        Me.pnlCell8 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_8 = New System.Windows.Forms.Label()
        Me.pnlCell7 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_7 = New System.Windows.Forms.Label()
        Me.pnlCell6 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_6 = New System.Windows.Forms.Label()
        Me.pnlCell5 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_5 = New System.Windows.Forms.Label()
        Me.pnlCell4 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_4 = New System.Windows.Forms.Label()
        Me.pnlCell3 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_3 = New System.Windows.Forms.Label()
        Me.pnlCell2 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_2 = New System.Windows.Forms.Label()
        Me.pnlCell1 = New System.Windows.Forms.GroupBox()
        Me.lblLive_Name_1 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboLiveMonitor_Chart = New System.Windows.Forms.ComboBox()
        Me.tmrRefreshDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblChartExecutionCount = New System.Windows.Forms.Label()
        Me.cmdResetChartExecutionCount = New System.Windows.Forms.Button()
        Me.cmdResetCellExecutionCount = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCell23 = New System.Windows.Forms.Label()
        Me.lblCell24 = New System.Windows.Forms.Label()
        Me.lblCell25 = New System.Windows.Forms.Label()
        Me.lblCell26 = New System.Windows.Forms.Label()
        Me.lblCell27 = New System.Windows.Forms.Label()
        Me.lblCell28 = New System.Windows.Forms.Label()
        Me.lblCell29 = New System.Windows.Forms.Label()
        Me.lblCell30 = New System.Windows.Forms.Label()
        Me.lblCell22 = New System.Windows.Forms.Label()
        Me.lblCell12 = New System.Windows.Forms.Label()
        Me.lblCell20 = New System.Windows.Forms.Label()
        Me.lblCell19 = New System.Windows.Forms.Label()
        Me.lblCell18 = New System.Windows.Forms.Label()
        Me.lblCell17 = New System.Windows.Forms.Label()
        Me.lblCell16 = New System.Windows.Forms.Label()
        Me.lblCell15 = New System.Windows.Forms.Label()
        Me.lblCell14 = New System.Windows.Forms.Label()
        Me.lblCell13 = New System.Windows.Forms.Label()
        Me.lblCell11 = New System.Windows.Forms.Label()
        Me.lblCell2 = New System.Windows.Forms.Label()
        Me.lblCell10 = New System.Windows.Forms.Label()
        Me.lblCell9 = New System.Windows.Forms.Label()
        Me.lblCell8 = New System.Windows.Forms.Label()
        Me.lblCell7 = New System.Windows.Forms.Label()
        Me.lblCell6 = New System.Windows.Forms.Label()
        Me.lblCell5 = New System.Windows.Forms.Label()
        Me.lblCell4 = New System.Windows.Forms.Label()
        Me.lblCell3 = New System.Windows.Forms.Label()
        Me.lblCell1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboLiveMonitor_Device = New System.Windows.Forms.ComboBox()
        Me.cmdSortLogicChart = New System.Windows.Forms.Button()
        Me.pnlCell20.SuspendLayout()
        Me.pnlCell19.SuspendLayout()
        Me.pnlCell18.SuspendLayout()
        Me.pnlCell17.SuspendLayout()
        Me.pnlCell16.SuspendLayout()
        Me.pnlCell15.SuspendLayout()
        Me.pnlCell14.SuspendLayout()
        Me.pnlCell13.SuspendLayout()
        Me.pnlCell12.SuspendLayout()
        Me.pnlCell11.SuspendLayout()
        Me.pnlCell30.SuspendLayout()
        Me.pnlCell29.SuspendLayout()
        Me.pnlCell28.SuspendLayout()
        Me.pnlCell27.SuspendLayout()
        Me.pnlCell26.SuspendLayout()
        Me.pnlCell25.SuspendLayout()
        Me.pnlCell24.SuspendLayout()
        Me.pnlCell23.SuspendLayout()
        Me.pnlCell22.SuspendLayout()
        Me.pnlCell21.SuspendLayout()
        Me.pnlCell10.SuspendLayout()
        Me.pnlCell9.SuspendLayout()
        Me.pnlCell8.SuspendLayout()
        Me.pnlCell7.SuspendLayout()
        Me.pnlCell6.SuspendLayout()
        Me.pnlCell5.SuspendLayout()
        Me.pnlCell4.SuspendLayout()
        Me.pnlCell3.SuspendLayout()
        Me.pnlCell2.SuspendLayout()
        Me.pnlCell1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 690)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(165, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Exit Live Monitor"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblCell21
        '
        Me.lblCell21.AutoSize = True
        Me.lblCell21.Location = New System.Drawing.Point(44, 360)
        Me.lblCell21.Name = "lblCell21"
        Me.lblCell21.Size = New System.Drawing.Size(39, 13)
        Me.lblCell21.TabIndex = 133
        Me.lblCell21.Text = "Cell 21"
        '
        'pnlCell20
        '
        Me.pnlCell20.Controls.Add(Me.lblLive_Name_20)
        Me.pnlCell20.Location = New System.Drawing.Point(916, 226)
        Me.pnlCell20.Name = "pnlCell20"
        Me.pnlCell20.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell20.TabIndex = 126
        Me.pnlCell20.TabStop = False
        Me.pnlCell20.Text = "XXX"
        '
        'lblLive_Name_20
        '
        Me.lblLive_Name_20.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_20.Name = "lblLive_Name_20"
        Me.lblLive_Name_20.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_20.TabIndex = 31
        Me.lblLive_Name_20.Text = "Label1"
        '
        'pnlCell19
        '
        Me.pnlCell19.Controls.Add(Me.lblLive_Name_19)
        Me.pnlCell19.Location = New System.Drawing.Point(816, 226)
        Me.pnlCell19.Name = "pnlCell19"
        Me.pnlCell19.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell19.TabIndex = 130
        Me.pnlCell19.TabStop = False
        Me.pnlCell19.Text = "XXX"
        '
        'lblLive_Name_19
        '
        Me.lblLive_Name_19.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_19.Name = "lblLive_Name_19"
        Me.lblLive_Name_19.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_19.TabIndex = 31
        Me.lblLive_Name_19.Text = "Label1"
        '
        'pnlCell18
        '
        Me.pnlCell18.Controls.Add(Me.lblLive_Name_18)
        Me.pnlCell18.Location = New System.Drawing.Point(716, 226)
        Me.pnlCell18.Name = "pnlCell18"
        Me.pnlCell18.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell18.TabIndex = 129
        Me.pnlCell18.TabStop = False
        Me.pnlCell18.Text = "XXX"
        '
        'lblLive_Name_18
        '
        Me.lblLive_Name_18.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_18.Name = "lblLive_Name_18"
        Me.lblLive_Name_18.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_18.TabIndex = 31
        Me.lblLive_Name_18.Text = "Label1"
        '
        'pnlCell17
        '
        Me.pnlCell17.Controls.Add(Me.lblLive_Name_17)
        Me.pnlCell17.Location = New System.Drawing.Point(616, 226)
        Me.pnlCell17.Name = "pnlCell17"
        Me.pnlCell17.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell17.TabIndex = 128
        Me.pnlCell17.TabStop = False
        Me.pnlCell17.Text = "XXX"
        '
        'lblLive_Name_17
        '
        Me.lblLive_Name_17.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_17.Name = "lblLive_Name_17"
        Me.lblLive_Name_17.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_17.TabIndex = 31
        Me.lblLive_Name_17.Text = "Label1"
        '
        'pnlCell16
        '
        Me.pnlCell16.Controls.Add(Me.lblLive_Name_16)
        Me.pnlCell16.Location = New System.Drawing.Point(516, 226)
        Me.pnlCell16.Name = "pnlCell16"
        Me.pnlCell16.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell16.TabIndex = 127
        Me.pnlCell16.TabStop = False
        Me.pnlCell16.Text = "XXX"
        '
        'lblLive_Name_16
        '
        Me.lblLive_Name_16.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_16.Name = "lblLive_Name_16"
        Me.lblLive_Name_16.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_16.TabIndex = 31
        Me.lblLive_Name_16.Text = "Label1"
        '
        'pnlCell15
        '
        Me.pnlCell15.Controls.Add(Me.lblLive_Name_15)
        Me.pnlCell15.Location = New System.Drawing.Point(416, 226)
        Me.pnlCell15.Name = "pnlCell15"
        Me.pnlCell15.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell15.TabIndex = 125
        Me.pnlCell15.TabStop = False
        Me.pnlCell15.Text = "XXX"
        '
        'lblLive_Name_15
        '
        Me.lblLive_Name_15.Location = New System.Drawing.Point(6, 16)
        Me.lblLive_Name_15.Name = "lblLive_Name_15"
        Me.lblLive_Name_15.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_15.TabIndex = 31
        Me.lblLive_Name_15.Text = "Label1"
        '
        'pnlCell14
        '
        Me.pnlCell14.Controls.Add(Me.lblLive_Name_14)
        Me.pnlCell14.Location = New System.Drawing.Point(316, 226)
        Me.pnlCell14.Name = "pnlCell14"
        Me.pnlCell14.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell14.TabIndex = 124
        Me.pnlCell14.TabStop = False
        Me.pnlCell14.Text = "XXX"
        '
        'lblLive_Name_14
        '
        Me.lblLive_Name_14.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_14.Name = "lblLive_Name_14"
        Me.lblLive_Name_14.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_14.TabIndex = 31
        Me.lblLive_Name_14.Text = "Label1"
        '
        'pnlCell13
        '
        Me.pnlCell13.Controls.Add(Me.lblLive_Name_13)
        Me.pnlCell13.Location = New System.Drawing.Point(216, 226)
        Me.pnlCell13.Name = "pnlCell13"
        Me.pnlCell13.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell13.TabIndex = 123
        Me.pnlCell13.TabStop = False
        Me.pnlCell13.Text = "XXX"
        '
        'lblLive_Name_13
        '
        Me.lblLive_Name_13.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_13.Name = "lblLive_Name_13"
        Me.lblLive_Name_13.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_13.TabIndex = 31
        Me.lblLive_Name_13.Text = "Label1"
        '
        'pnlCell12
        '
        Me.pnlCell12.Controls.Add(Me.lblLive_Name_12)
        Me.pnlCell12.Location = New System.Drawing.Point(116, 226)
        Me.pnlCell12.Name = "pnlCell12"
        Me.pnlCell12.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell12.TabIndex = 122
        Me.pnlCell12.TabStop = False
        Me.pnlCell12.Text = "XXX"
        '
        'lblLive_Name_12
        '
        Me.lblLive_Name_12.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_12.Name = "lblLive_Name_12"
        Me.lblLive_Name_12.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_12.TabIndex = 31
        Me.lblLive_Name_12.Text = "Label1"
        '
        'pnlCell11
        '
        Me.pnlCell11.Controls.Add(Me.lblLive_Name_11)
        Me.pnlCell11.Location = New System.Drawing.Point(16, 226)
        Me.pnlCell11.Name = "pnlCell11"
        Me.pnlCell11.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell11.TabIndex = 121
        Me.pnlCell11.TabStop = False
        Me.pnlCell11.Text = "XXX"
        '
        'lblLive_Name_11
        '
        Me.lblLive_Name_11.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_11.Name = "lblLive_Name_11"
        Me.lblLive_Name_11.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_11.TabIndex = 31
        Me.lblLive_Name_11.Text = "Label1"
        '
        'pnlCell30
        '
        Me.pnlCell30.Controls.Add(Me.lblLive_Name_30)
        Me.pnlCell30.Location = New System.Drawing.Point(916, 376)
        Me.pnlCell30.Name = "pnlCell30"
        Me.pnlCell30.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell30.TabIndex = 116
        Me.pnlCell30.TabStop = False
        Me.pnlCell30.Text = "XXX"
        '
        'lblLive_Name_30
        '
        Me.lblLive_Name_30.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_30.Name = "lblLive_Name_30"
        Me.lblLive_Name_30.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_30.TabIndex = 31
        Me.lblLive_Name_30.Text = "Label1"
        '
        'pnlCell29
        '
        Me.pnlCell29.Controls.Add(Me.lblLive_Name_29)
        Me.pnlCell29.Location = New System.Drawing.Point(816, 376)
        Me.pnlCell29.Name = "pnlCell29"
        Me.pnlCell29.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell29.TabIndex = 120
        Me.pnlCell29.TabStop = False
        Me.pnlCell29.Text = "XXX"
        '
        'lblLive_Name_29
        '
        Me.lblLive_Name_29.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_29.Name = "lblLive_Name_29"
        Me.lblLive_Name_29.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_29.TabIndex = 31
        Me.lblLive_Name_29.Text = "Label1"
        '
        'pnlCell28
        '
        Me.pnlCell28.Controls.Add(Me.lblLive_Name_28)
        Me.pnlCell28.Location = New System.Drawing.Point(716, 376)
        Me.pnlCell28.Name = "pnlCell28"
        Me.pnlCell28.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell28.TabIndex = 119
        Me.pnlCell28.TabStop = False
        Me.pnlCell28.Text = "XXX"
        '
        'lblLive_Name_28
        '
        Me.lblLive_Name_28.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_28.Name = "lblLive_Name_28"
        Me.lblLive_Name_28.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_28.TabIndex = 31
        Me.lblLive_Name_28.Text = "Label1"
        '
        'pnlCell27
        '
        Me.pnlCell27.Controls.Add(Me.lblLive_Name_27)
        Me.pnlCell27.Location = New System.Drawing.Point(616, 376)
        Me.pnlCell27.Name = "pnlCell27"
        Me.pnlCell27.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell27.TabIndex = 118
        Me.pnlCell27.TabStop = False
        Me.pnlCell27.Text = "XXX"
        '
        'lblLive_Name_27
        '
        Me.lblLive_Name_27.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_27.Name = "lblLive_Name_27"
        Me.lblLive_Name_27.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_27.TabIndex = 31
        Me.lblLive_Name_27.Text = "Label1"
        '
        'pnlCell26
        '
        Me.pnlCell26.Controls.Add(Me.lblLive_Name_26)
        Me.pnlCell26.Location = New System.Drawing.Point(516, 376)
        Me.pnlCell26.Name = "pnlCell26"
        Me.pnlCell26.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell26.TabIndex = 117
        Me.pnlCell26.TabStop = False
        Me.pnlCell26.Text = "XXX"
        '
        'lblLive_Name_26
        '
        Me.lblLive_Name_26.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_26.Name = "lblLive_Name_26"
        Me.lblLive_Name_26.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_26.TabIndex = 31
        Me.lblLive_Name_26.Text = "Label1"
        '
        'pnlCell25
        '
        Me.pnlCell25.Controls.Add(Me.lblLive_Name_25)
        Me.pnlCell25.Location = New System.Drawing.Point(416, 376)
        Me.pnlCell25.Name = "pnlCell25"
        Me.pnlCell25.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell25.TabIndex = 115
        Me.pnlCell25.TabStop = False
        Me.pnlCell25.Text = "XXX"
        '
        'lblLive_Name_25
        '
        Me.lblLive_Name_25.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_25.Name = "lblLive_Name_25"
        Me.lblLive_Name_25.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_25.TabIndex = 31
        Me.lblLive_Name_25.Text = "Label1"
        '
        'pnlCell24
        '
        Me.pnlCell24.Controls.Add(Me.lblLive_Name_24)
        Me.pnlCell24.Location = New System.Drawing.Point(316, 376)
        Me.pnlCell24.Name = "pnlCell24"
        Me.pnlCell24.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell24.TabIndex = 114
        Me.pnlCell24.TabStop = False
        Me.pnlCell24.Text = "XXX"
        '
        'lblLive_Name_24
        '
        Me.lblLive_Name_24.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_24.Name = "lblLive_Name_24"
        Me.lblLive_Name_24.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_24.TabIndex = 31
        Me.lblLive_Name_24.Text = "Label1"
        '
        'pnlCell23
        '
        Me.pnlCell23.Controls.Add(Me.lblLive_Name_23)
        Me.pnlCell23.Location = New System.Drawing.Point(216, 376)
        Me.pnlCell23.Name = "pnlCell23"
        Me.pnlCell23.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell23.TabIndex = 113
        Me.pnlCell23.TabStop = False
        Me.pnlCell23.Text = "XXX"
        '
        'lblLive_Name_23
        '
        Me.lblLive_Name_23.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_23.Name = "lblLive_Name_23"
        Me.lblLive_Name_23.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_23.TabIndex = 31
        Me.lblLive_Name_23.Text = "Label1"
        '
        'pnlCell22
        '
        Me.pnlCell22.Controls.Add(Me.lblLive_Name_22)
        Me.pnlCell22.Location = New System.Drawing.Point(116, 376)
        Me.pnlCell22.Name = "pnlCell22"
        Me.pnlCell22.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell22.TabIndex = 112
        Me.pnlCell22.TabStop = False
        Me.pnlCell22.Text = "XXX"
        '
        'lblLive_Name_22
        '
        Me.lblLive_Name_22.Location = New System.Drawing.Point(4, 10)
        Me.lblLive_Name_22.Name = "lblLive_Name_22"
        Me.lblLive_Name_22.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_22.TabIndex = 31
        Me.lblLive_Name_22.Text = "Label1"
        '
        'pnlCell21
        '
        Me.pnlCell21.Controls.Add(Me.lblLive_Name_21)
        Me.pnlCell21.Location = New System.Drawing.Point(16, 376)
        Me.pnlCell21.Name = "pnlCell21"
        Me.pnlCell21.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell21.TabIndex = 111
        Me.pnlCell21.TabStop = False
        Me.pnlCell21.Text = "XXX"
        '
        'lblLive_Name_21
        '
        Me.lblLive_Name_21.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_21.Name = "lblLive_Name_21"
        Me.lblLive_Name_21.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_21.TabIndex = 31
        Me.lblLive_Name_21.Text = "Label1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(25, 489)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 13)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "Cell Number to Watch"
        '
        'txtCellNumberToWatch
        '
        Me.txtCellNumberToWatch.Location = New System.Drawing.Point(167, 489)
        Me.txtCellNumberToWatch.Name = "txtCellNumberToWatch"
        Me.txtCellNumberToWatch.Size = New System.Drawing.Size(33, 20)
        Me.txtCellNumberToWatch.TabIndex = 109
        Me.txtCellNumberToWatch.Text = "1"
        '
        'lblCellLastExecutionEndTime
        '
        Me.lblCellLastExecutionEndTime.AutoSize = True
        Me.lblCellLastExecutionEndTime.Location = New System.Drawing.Point(178, 614)
        Me.lblCellLastExecutionEndTime.Name = "lblCellLastExecutionEndTime"
        Me.lblCellLastExecutionEndTime.Size = New System.Drawing.Size(22, 13)
        Me.lblCellLastExecutionEndTime.TabIndex = 108
        Me.lblCellLastExecutionEndTime.Text = "xxx"
        '
        'lblCellLastExecutionStartTime
        '
        Me.lblCellLastExecutionStartTime.AutoSize = True
        Me.lblCellLastExecutionStartTime.Location = New System.Drawing.Point(177, 589)
        Me.lblCellLastExecutionStartTime.Name = "lblCellLastExecutionStartTime"
        Me.lblCellLastExecutionStartTime.Size = New System.Drawing.Size(22, 13)
        Me.lblCellLastExecutionStartTime.TabIndex = 107
        Me.lblCellLastExecutionStartTime.Text = "xxx"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 589)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 13)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "Last Execution Start Time"
        '
        'lblCellName
        '
        Me.lblCellName.AutoSize = True
        Me.lblCellName.Location = New System.Drawing.Point(178, 514)
        Me.lblCellName.Name = "lblCellName"
        Me.lblCellName.Size = New System.Drawing.Size(22, 13)
        Me.lblCellName.TabIndex = 105
        Me.lblCellName.Text = "xxx"
        '
        'lblCellType
        '
        Me.lblCellType.AutoSize = True
        Me.lblCellType.Location = New System.Drawing.Point(178, 564)
        Me.lblCellType.Name = "lblCellType"
        Me.lblCellType.Size = New System.Drawing.Size(22, 13)
        Me.lblCellType.TabIndex = 104
        Me.lblCellType.Text = "xxx"
        '
        'lblCellDescription
        '
        Me.lblCellDescription.AutoSize = True
        Me.lblCellDescription.Location = New System.Drawing.Point(178, 539)
        Me.lblCellDescription.Name = "lblCellDescription"
        Me.lblCellDescription.Size = New System.Drawing.Size(22, 13)
        Me.lblCellDescription.TabIndex = 103
        Me.lblCellDescription.Text = "xxx"
        '
        'lblCellLastReportedResult
        '
        Me.lblCellLastReportedResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCellLastReportedResult.Location = New System.Drawing.Point(448, 549)
        Me.lblCellLastReportedResult.Name = "lblCellLastReportedResult"
        Me.lblCellLastReportedResult.Size = New System.Drawing.Size(549, 174)
        Me.lblCellLastReportedResult.TabIndex = 102
        Me.lblCellLastReportedResult.Text = "xxx"
        '
        'lblCellExecutionCount
        '
        Me.lblCellExecutionCount.AutoSize = True
        Me.lblCellExecutionCount.Location = New System.Drawing.Point(177, 639)
        Me.lblCellExecutionCount.Name = "lblCellExecutionCount"
        Me.lblCellExecutionCount.Size = New System.Drawing.Size(22, 13)
        Me.lblCellExecutionCount.TabIndex = 101
        Me.lblCellExecutionCount.Text = "xxx"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(672, 525)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        Me.Label6.TabIndex = 100
        Me.Label6.Text = "Last Reported Result"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 639)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "Execution Count"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 564)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "Cell Type"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 539)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "Cell Description"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 514)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "Cell Name"
        '
        'pnlCell10
        '
        Me.pnlCell10.Controls.Add(Me.lblLive_Name_10)
        Me.pnlCell10.Location = New System.Drawing.Point(916, 81)
        Me.pnlCell10.Name = "pnlCell10"
        Me.pnlCell10.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell10.TabIndex = 89
        Me.pnlCell10.TabStop = False
        Me.pnlCell10.Text = "XXX"
        '
        'lblLive_Name_10
        '
        Me.lblLive_Name_10.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_10.Name = "lblLive_Name_10"
        Me.lblLive_Name_10.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_10.TabIndex = 31
        Me.lblLive_Name_10.Text = "Label1"
        '
        'pnlCell9
        '
        Me.pnlCell9.Controls.Add(Me.lblLive_Name_9)
        Me.pnlCell9.Location = New System.Drawing.Point(816, 81)
        Me.pnlCell9.Name = "pnlCell9"
        Me.pnlCell9.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell9.TabIndex = 93
        Me.pnlCell9.TabStop = False
        Me.pnlCell9.Text = "XXX"
        '
        'lblLive_Name_9
        '
        Me.lblLive_Name_9.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_9.Name = "lblLive_Name_9"
        Me.lblLive_Name_9.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_9.TabIndex = 31
        Me.lblLive_Name_9.Text = "Label1"
        '
        'pnlCell8
        '
        Me.pnlCell8.Controls.Add(Me.lblLive_Name_8)
        Me.pnlCell8.Location = New System.Drawing.Point(716, 81)
        Me.pnlCell8.Name = "pnlCell8"
        Me.pnlCell8.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell8.TabIndex = 92
        Me.pnlCell8.TabStop = False
        Me.pnlCell8.Text = "XXX"
        '
        'lblLive_Name_8
        '
        Me.lblLive_Name_8.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_8.Name = "lblLive_Name_8"
        Me.lblLive_Name_8.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_8.TabIndex = 31
        Me.lblLive_Name_8.Text = "Label1"
        '
        'pnlCell7
        '
        Me.pnlCell7.Controls.Add(Me.lblLive_Name_7)
        Me.pnlCell7.Location = New System.Drawing.Point(616, 81)
        Me.pnlCell7.Name = "pnlCell7"
        Me.pnlCell7.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell7.TabIndex = 91
        Me.pnlCell7.TabStop = False
        Me.pnlCell7.Text = "XXX"
        '
        'lblLive_Name_7
        '
        Me.lblLive_Name_7.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_7.Name = "lblLive_Name_7"
        Me.lblLive_Name_7.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_7.TabIndex = 31
        Me.lblLive_Name_7.Text = "Label1"
        '
        'pnlCell6
        '
        Me.pnlCell6.Controls.Add(Me.lblLive_Name_6)
        Me.pnlCell6.Location = New System.Drawing.Point(516, 81)
        Me.pnlCell6.Name = "pnlCell6"
        Me.pnlCell6.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell6.TabIndex = 90
        Me.pnlCell6.TabStop = False
        Me.pnlCell6.Text = "XXX"
        '
        'lblLive_Name_6
        '
        Me.lblLive_Name_6.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_6.Name = "lblLive_Name_6"
        Me.lblLive_Name_6.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_6.TabIndex = 31
        Me.lblLive_Name_6.Text = "Label1"
        '
        'pnlCell5
        '
        Me.pnlCell5.Controls.Add(Me.lblLive_Name_5)
        Me.pnlCell5.Location = New System.Drawing.Point(416, 81)
        Me.pnlCell5.Name = "pnlCell5"
        Me.pnlCell5.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell5.TabIndex = 88
        Me.pnlCell5.TabStop = False
        Me.pnlCell5.Text = "XXX"
        '
        'lblLive_Name_5
        '
        Me.lblLive_Name_5.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_5.Name = "lblLive_Name_5"
        Me.lblLive_Name_5.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_5.TabIndex = 31
        Me.lblLive_Name_5.Text = "Label1"
        '
        'pnlCell4
        '
        Me.pnlCell4.Controls.Add(Me.lblLive_Name_4)
        Me.pnlCell4.Location = New System.Drawing.Point(316, 81)
        Me.pnlCell4.Name = "pnlCell4"
        Me.pnlCell4.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell4.TabIndex = 87
        Me.pnlCell4.TabStop = False
        Me.pnlCell4.Text = "XXX"
        '
        'lblLive_Name_4
        '
        Me.lblLive_Name_4.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_4.Name = "lblLive_Name_4"
        Me.lblLive_Name_4.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_4.TabIndex = 31
        Me.lblLive_Name_4.Text = "Label1"
        '
        'pnlCell3
        '
        Me.pnlCell3.Controls.Add(Me.lblLive_Name_3)
        Me.pnlCell3.Location = New System.Drawing.Point(216, 81)
        Me.pnlCell3.Name = "pnlCell3"
        Me.pnlCell3.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell3.TabIndex = 86
        Me.pnlCell3.TabStop = False
        Me.pnlCell3.Text = "XXX"
        '
        'lblLive_Name_3
        '
        Me.lblLive_Name_3.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_3.Name = "lblLive_Name_3"
        Me.lblLive_Name_3.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_3.TabIndex = 31
        Me.lblLive_Name_3.Text = "Label1"
        '
        'pnlCell2
        '
        Me.pnlCell2.Controls.Add(Me.lblLive_Name_2)
        Me.pnlCell2.Location = New System.Drawing.Point(116, 81)
        Me.pnlCell2.Name = "pnlCell2"
        Me.pnlCell2.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell2.TabIndex = 85
        Me.pnlCell2.TabStop = False
        Me.pnlCell2.Text = "XXX"
        '
        'lblLive_Name_2
        '
        Me.lblLive_Name_2.Location = New System.Drawing.Point(4, 12)
        Me.lblLive_Name_2.Name = "lblLive_Name_2"
        Me.lblLive_Name_2.Size = New System.Drawing.Size(70, 80)
        Me.lblLive_Name_2.TabIndex = 31
        Me.lblLive_Name_2.Text = "Label1"
        '
        'pnlCell1
        '
        Me.pnlCell1.Controls.Add(Me.lblLive_Name_1)
        Me.pnlCell1.Location = New System.Drawing.Point(16, 81)
        Me.pnlCell1.Name = "pnlCell1"
        Me.pnlCell1.Size = New System.Drawing.Size(90, 100)
        Me.pnlCell1.TabIndex = 84
        Me.pnlCell1.TabStop = False
        Me.pnlCell1.Text = "XXX"
        '
        'lblLive_Name_1
        '
        Me.lblLive_Name_1.Location = New System.Drawing.Point(5, 12)
        Me.lblLive_Name_1.Name = "lblLive_Name_1"
        Me.lblLive_Name_1.Size = New System.Drawing.Size(79, 80)
        Me.lblLive_Name_1.TabIndex = 31
        Me.lblLive_Name_1.Text = "Label1"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(44, 30)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(115, 13)
        Me.Label31.TabIndex = 135
        Me.Label31.Text = "Select Chart to Monitor"
        '
        'cboLiveMonitor_Chart
        '
        Me.cboLiveMonitor_Chart.FormattingEnabled = True
        Me.cboLiveMonitor_Chart.Location = New System.Drawing.Point(178, 30)
        Me.cboLiveMonitor_Chart.Name = "cboLiveMonitor_Chart"
        Me.cboLiveMonitor_Chart.Size = New System.Drawing.Size(304, 21)
        Me.cboLiveMonitor_Chart.TabIndex = 134
        '
        'tmrRefreshDisplay
        '
        Me.tmrRefreshDisplay.Enabled = True
        Me.tmrRefreshDisplay.Interval = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(638, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "Chart Execution Count"
        '
        'lblChartExecutionCount
        '
        Me.lblChartExecutionCount.AutoSize = True
        Me.lblChartExecutionCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChartExecutionCount.Location = New System.Drawing.Point(772, 30)
        Me.lblChartExecutionCount.Name = "lblChartExecutionCount"
        Me.lblChartExecutionCount.Size = New System.Drawing.Size(22, 13)
        Me.lblChartExecutionCount.TabIndex = 136
        Me.lblChartExecutionCount.Text = "xxx"
        '
        'cmdResetChartExecutionCount
        '
        Me.cmdResetChartExecutionCount.Location = New System.Drawing.Point(819, 29)
        Me.cmdResetChartExecutionCount.Name = "cmdResetChartExecutionCount"
        Me.cmdResetChartExecutionCount.Size = New System.Drawing.Size(167, 20)
        Me.cmdResetChartExecutionCount.TabIndex = 138
        Me.cmdResetChartExecutionCount.Text = "Reset Chart Execution Count"
        Me.cmdResetChartExecutionCount.UseVisualStyleBackColor = True
        '
        'cmdResetCellExecutionCount
        '
        Me.cmdResetCellExecutionCount.Location = New System.Drawing.Point(20, 664)
        Me.cmdResetCellExecutionCount.Name = "cmdResetCellExecutionCount"
        Me.cmdResetCellExecutionCount.Size = New System.Drawing.Size(167, 20)
        Me.cmdResetCellExecutionCount.TabIndex = 139
        Me.cmdResetCellExecutionCount.Text = "Reset Cell Execution Count"
        Me.cmdResetCellExecutionCount.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(25, 614)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 140
        Me.Label8.Text = "Last Execution End Time"
        '
        'lblCell23
        '
        Me.lblCell23.AutoSize = True
        Me.lblCell23.Location = New System.Drawing.Point(243, 360)
        Me.lblCell23.Name = "lblCell23"
        Me.lblCell23.Size = New System.Drawing.Size(39, 13)
        Me.lblCell23.TabIndex = 141
        Me.lblCell23.Text = "Cell 23"
        '
        'lblCell24
        '
        Me.lblCell24.AutoSize = True
        Me.lblCell24.Location = New System.Drawing.Point(341, 360)
        Me.lblCell24.Name = "lblCell24"
        Me.lblCell24.Size = New System.Drawing.Size(39, 13)
        Me.lblCell24.TabIndex = 142
        Me.lblCell24.Text = "Cell 24"
        '
        'lblCell25
        '
        Me.lblCell25.AutoSize = True
        Me.lblCell25.Location = New System.Drawing.Point(443, 360)
        Me.lblCell25.Name = "lblCell25"
        Me.lblCell25.Size = New System.Drawing.Size(39, 13)
        Me.lblCell25.TabIndex = 143
        Me.lblCell25.Text = "Cell 25"
        '
        'lblCell26
        '
        Me.lblCell26.AutoSize = True
        Me.lblCell26.Location = New System.Drawing.Point(544, 360)
        Me.lblCell26.Name = "lblCell26"
        Me.lblCell26.Size = New System.Drawing.Size(39, 13)
        Me.lblCell26.TabIndex = 144
        Me.lblCell26.Text = "Cell 26"
        '
        'lblCell27
        '
        Me.lblCell27.AutoSize = True
        Me.lblCell27.Location = New System.Drawing.Point(642, 360)
        Me.lblCell27.Name = "lblCell27"
        Me.lblCell27.Size = New System.Drawing.Size(39, 13)
        Me.lblCell27.TabIndex = 145
        Me.lblCell27.Text = "Cell 27"
        '
        'lblCell28
        '
        Me.lblCell28.AutoSize = True
        Me.lblCell28.Location = New System.Drawing.Point(740, 360)
        Me.lblCell28.Name = "lblCell28"
        Me.lblCell28.Size = New System.Drawing.Size(39, 13)
        Me.lblCell28.TabIndex = 146
        Me.lblCell28.Text = "Cell 28"
        '
        'lblCell29
        '
        Me.lblCell29.AutoSize = True
        Me.lblCell29.Location = New System.Drawing.Point(843, 360)
        Me.lblCell29.Name = "lblCell29"
        Me.lblCell29.Size = New System.Drawing.Size(39, 13)
        Me.lblCell29.TabIndex = 147
        Me.lblCell29.Text = "Cell 29"
        '
        'lblCell30
        '
        Me.lblCell30.AutoSize = True
        Me.lblCell30.Location = New System.Drawing.Point(943, 360)
        Me.lblCell30.Name = "lblCell30"
        Me.lblCell30.Size = New System.Drawing.Size(39, 13)
        Me.lblCell30.TabIndex = 148
        Me.lblCell30.Text = "Cell 30"
        '
        'lblCell22
        '
        Me.lblCell22.AutoSize = True
        Me.lblCell22.Location = New System.Drawing.Point(148, 360)
        Me.lblCell22.Name = "lblCell22"
        Me.lblCell22.Size = New System.Drawing.Size(39, 13)
        Me.lblCell22.TabIndex = 149
        Me.lblCell22.Text = "Cell 22"
        '
        'lblCell12
        '
        Me.lblCell12.AutoSize = True
        Me.lblCell12.Location = New System.Drawing.Point(144, 210)
        Me.lblCell12.Name = "lblCell12"
        Me.lblCell12.Size = New System.Drawing.Size(39, 13)
        Me.lblCell12.TabIndex = 159
        Me.lblCell12.Text = "Cell 12"
        '
        'lblCell20
        '
        Me.lblCell20.AutoSize = True
        Me.lblCell20.Location = New System.Drawing.Point(939, 210)
        Me.lblCell20.Name = "lblCell20"
        Me.lblCell20.Size = New System.Drawing.Size(39, 13)
        Me.lblCell20.TabIndex = 158
        Me.lblCell20.Text = "Cell 20"
        '
        'lblCell19
        '
        Me.lblCell19.AutoSize = True
        Me.lblCell19.Location = New System.Drawing.Point(839, 210)
        Me.lblCell19.Name = "lblCell19"
        Me.lblCell19.Size = New System.Drawing.Size(39, 13)
        Me.lblCell19.TabIndex = 157
        Me.lblCell19.Text = "Cell 19"
        '
        'lblCell18
        '
        Me.lblCell18.AutoSize = True
        Me.lblCell18.Location = New System.Drawing.Point(736, 210)
        Me.lblCell18.Name = "lblCell18"
        Me.lblCell18.Size = New System.Drawing.Size(39, 13)
        Me.lblCell18.TabIndex = 156
        Me.lblCell18.Text = "Cell 18"
        '
        'lblCell17
        '
        Me.lblCell17.AutoSize = True
        Me.lblCell17.Location = New System.Drawing.Point(638, 210)
        Me.lblCell17.Name = "lblCell17"
        Me.lblCell17.Size = New System.Drawing.Size(39, 13)
        Me.lblCell17.TabIndex = 155
        Me.lblCell17.Text = "Cell 17"
        '
        'lblCell16
        '
        Me.lblCell16.AutoSize = True
        Me.lblCell16.Location = New System.Drawing.Point(540, 210)
        Me.lblCell16.Name = "lblCell16"
        Me.lblCell16.Size = New System.Drawing.Size(39, 13)
        Me.lblCell16.TabIndex = 154
        Me.lblCell16.Text = "Cell 16"
        '
        'lblCell15
        '
        Me.lblCell15.AutoSize = True
        Me.lblCell15.Location = New System.Drawing.Point(439, 210)
        Me.lblCell15.Name = "lblCell15"
        Me.lblCell15.Size = New System.Drawing.Size(39, 13)
        Me.lblCell15.TabIndex = 153
        Me.lblCell15.Text = "Cell 15"
        '
        'lblCell14
        '
        Me.lblCell14.AutoSize = True
        Me.lblCell14.Location = New System.Drawing.Point(337, 210)
        Me.lblCell14.Name = "lblCell14"
        Me.lblCell14.Size = New System.Drawing.Size(39, 13)
        Me.lblCell14.TabIndex = 152
        Me.lblCell14.Text = "Cell 14"
        '
        'lblCell13
        '
        Me.lblCell13.AutoSize = True
        Me.lblCell13.Location = New System.Drawing.Point(239, 210)
        Me.lblCell13.Name = "lblCell13"
        Me.lblCell13.Size = New System.Drawing.Size(39, 13)
        Me.lblCell13.TabIndex = 151
        Me.lblCell13.Text = "Cell 13"
        '
        'lblCell11
        '
        Me.lblCell11.AutoSize = True
        Me.lblCell11.Location = New System.Drawing.Point(40, 210)
        Me.lblCell11.Name = "lblCell11"
        Me.lblCell11.Size = New System.Drawing.Size(39, 13)
        Me.lblCell11.TabIndex = 150
        Me.lblCell11.Text = "Cell 11"
        '
        'lblCell2
        '
        Me.lblCell2.AutoSize = True
        Me.lblCell2.Location = New System.Drawing.Point(148, 65)
        Me.lblCell2.Name = "lblCell2"
        Me.lblCell2.Size = New System.Drawing.Size(33, 13)
        Me.lblCell2.TabIndex = 169
        Me.lblCell2.Text = "Cell 2"
        '
        'lblCell10
        '
        Me.lblCell10.AutoSize = True
        Me.lblCell10.Location = New System.Drawing.Point(943, 65)
        Me.lblCell10.Name = "lblCell10"
        Me.lblCell10.Size = New System.Drawing.Size(39, 13)
        Me.lblCell10.TabIndex = 168
        Me.lblCell10.Text = "Cell 10"
        '
        'lblCell9
        '
        Me.lblCell9.AutoSize = True
        Me.lblCell9.Location = New System.Drawing.Point(843, 65)
        Me.lblCell9.Name = "lblCell9"
        Me.lblCell9.Size = New System.Drawing.Size(33, 13)
        Me.lblCell9.TabIndex = 167
        Me.lblCell9.Text = "Cell 9"
        '
        'lblCell8
        '
        Me.lblCell8.AutoSize = True
        Me.lblCell8.Location = New System.Drawing.Point(740, 65)
        Me.lblCell8.Name = "lblCell8"
        Me.lblCell8.Size = New System.Drawing.Size(33, 13)
        Me.lblCell8.TabIndex = 166
        Me.lblCell8.Text = "Cell 8"
        '
        'lblCell7
        '
        Me.lblCell7.AutoSize = True
        Me.lblCell7.Location = New System.Drawing.Point(642, 65)
        Me.lblCell7.Name = "lblCell7"
        Me.lblCell7.Size = New System.Drawing.Size(33, 13)
        Me.lblCell7.TabIndex = 165
        Me.lblCell7.Text = "Cell 7"
        '
        'lblCell6
        '
        Me.lblCell6.AutoSize = True
        Me.lblCell6.Location = New System.Drawing.Point(544, 65)
        Me.lblCell6.Name = "lblCell6"
        Me.lblCell6.Size = New System.Drawing.Size(33, 13)
        Me.lblCell6.TabIndex = 164
        Me.lblCell6.Text = "Cell 6"
        '
        'lblCell5
        '
        Me.lblCell5.AutoSize = True
        Me.lblCell5.Location = New System.Drawing.Point(443, 65)
        Me.lblCell5.Name = "lblCell5"
        Me.lblCell5.Size = New System.Drawing.Size(33, 13)
        Me.lblCell5.TabIndex = 163
        Me.lblCell5.Text = "Cell 5"
        '
        'lblCell4
        '
        Me.lblCell4.AutoSize = True
        Me.lblCell4.Location = New System.Drawing.Point(341, 65)
        Me.lblCell4.Name = "lblCell4"
        Me.lblCell4.Size = New System.Drawing.Size(33, 13)
        Me.lblCell4.TabIndex = 162
        Me.lblCell4.Text = "Cell 4"
        '
        'lblCell3
        '
        Me.lblCell3.AutoSize = True
        Me.lblCell3.Location = New System.Drawing.Point(243, 65)
        Me.lblCell3.Name = "lblCell3"
        Me.lblCell3.Size = New System.Drawing.Size(33, 13)
        Me.lblCell3.TabIndex = 161
        Me.lblCell3.Text = "Cell 3"
        '
        'lblCell1
        '
        Me.lblCell1.AutoSize = True
        Me.lblCell1.Location = New System.Drawing.Point(44, 65)
        Me.lblCell1.Name = "lblCell1"
        Me.lblCell1.Size = New System.Drawing.Size(33, 13)
        Me.lblCell1.TabIndex = 160
        Me.lblCell1.Text = "Cell 1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 13)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "Device to Show Charts From"
        '
        'cboLiveMonitor_Device
        '
        Me.cboLiveMonitor_Device.FormattingEnabled = True
        Me.cboLiveMonitor_Device.Location = New System.Drawing.Point(178, 6)
        Me.cboLiveMonitor_Device.Name = "cboLiveMonitor_Device"
        Me.cboLiveMonitor_Device.Size = New System.Drawing.Size(304, 21)
        Me.cboLiveMonitor_Device.TabIndex = 171
        '
        'cmdSortLogicChart
        '
        Me.cmdSortLogicChart.Location = New System.Drawing.Point(498, 28)
        Me.cmdSortLogicChart.Name = "cmdSortLogicChart"
        Me.cmdSortLogicChart.Size = New System.Drawing.Size(117, 23)
        Me.cmdSortLogicChart.TabIndex = 172
        Me.cmdSortLogicChart.Text = "Sort Alphabetically"
        Me.cmdSortLogicChart.UseVisualStyleBackColor = True
        '
        'frmLiveMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1028, 734)
        Me.Controls.Add(Me.cmdSortLogicChart)
        Me.Controls.Add(Me.cboLiveMonitor_Device)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblCell2)
        Me.Controls.Add(Me.lblCell10)
        Me.Controls.Add(Me.lblCell9)
        Me.Controls.Add(Me.lblCell8)
        Me.Controls.Add(Me.lblCell7)
        Me.Controls.Add(Me.lblCell6)
        Me.Controls.Add(Me.lblCell5)
        Me.Controls.Add(Me.lblCell4)
        Me.Controls.Add(Me.lblCell3)
        Me.Controls.Add(Me.lblCell1)
        Me.Controls.Add(Me.lblCell12)
        Me.Controls.Add(Me.lblCell20)
        Me.Controls.Add(Me.lblCell19)
        Me.Controls.Add(Me.lblCell18)
        Me.Controls.Add(Me.lblCell17)
        Me.Controls.Add(Me.lblCell16)
        Me.Controls.Add(Me.lblCell15)
        Me.Controls.Add(Me.lblCell14)
        Me.Controls.Add(Me.lblCell13)
        Me.Controls.Add(Me.lblCell11)
        Me.Controls.Add(Me.lblCell22)
        Me.Controls.Add(Me.lblCell30)
        Me.Controls.Add(Me.lblCell29)
        Me.Controls.Add(Me.lblCell28)
        Me.Controls.Add(Me.lblCell27)
        Me.Controls.Add(Me.lblCell26)
        Me.Controls.Add(Me.lblCell25)
        Me.Controls.Add(Me.lblCell24)
        Me.Controls.Add(Me.lblCell23)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdResetCellExecutionCount)
        Me.Controls.Add(Me.cmdResetChartExecutionCount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblChartExecutionCount)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cboLiveMonitor_Chart)
        Me.Controls.Add(Me.lblCell21)
        Me.Controls.Add(Me.pnlCell20)
        Me.Controls.Add(Me.pnlCell19)
        Me.Controls.Add(Me.pnlCell18)
        Me.Controls.Add(Me.pnlCell17)
        Me.Controls.Add(Me.pnlCell16)
        Me.Controls.Add(Me.pnlCell15)
        Me.Controls.Add(Me.pnlCell14)
        Me.Controls.Add(Me.pnlCell13)
        Me.Controls.Add(Me.pnlCell12)
        Me.Controls.Add(Me.pnlCell11)
        Me.Controls.Add(Me.pnlCell30)
        Me.Controls.Add(Me.pnlCell29)
        Me.Controls.Add(Me.pnlCell28)
        Me.Controls.Add(Me.pnlCell27)
        Me.Controls.Add(Me.pnlCell26)
        Me.Controls.Add(Me.pnlCell25)
        Me.Controls.Add(Me.pnlCell24)
        Me.Controls.Add(Me.pnlCell23)
        Me.Controls.Add(Me.pnlCell22)
        Me.Controls.Add(Me.pnlCell21)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCellNumberToWatch)
        Me.Controls.Add(Me.lblCellLastExecutionEndTime)
        Me.Controls.Add(Me.lblCellLastExecutionStartTime)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblCellName)
        Me.Controls.Add(Me.lblCellType)
        Me.Controls.Add(Me.lblCellDescription)
        Me.Controls.Add(Me.lblCellLastReportedResult)
        Me.Controls.Add(Me.lblCellExecutionCount)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlCell10)
        Me.Controls.Add(Me.pnlCell9)
        Me.Controls.Add(Me.pnlCell8)
        Me.Controls.Add(Me.pnlCell7)
        Me.Controls.Add(Me.pnlCell6)
        Me.Controls.Add(Me.pnlCell5)
        Me.Controls.Add(Me.pnlCell4)
        Me.Controls.Add(Me.pnlCell3)
        Me.Controls.Add(Me.pnlCell2)
        Me.Controls.Add(Me.pnlCell1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmLiveMonitor"
        Me.Text = "frmLiveMonitor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlCell20.ResumeLayout(False)
        Me.pnlCell19.ResumeLayout(False)
        Me.pnlCell18.ResumeLayout(False)
        Me.pnlCell17.ResumeLayout(False)
        Me.pnlCell16.ResumeLayout(False)
        Me.pnlCell15.ResumeLayout(False)
        Me.pnlCell14.ResumeLayout(False)
        Me.pnlCell13.ResumeLayout(False)
        Me.pnlCell12.ResumeLayout(False)
        Me.pnlCell11.ResumeLayout(False)
        Me.pnlCell30.ResumeLayout(False)
        Me.pnlCell29.ResumeLayout(False)
        Me.pnlCell28.ResumeLayout(False)
        Me.pnlCell27.ResumeLayout(False)
        Me.pnlCell26.ResumeLayout(False)
        Me.pnlCell25.ResumeLayout(False)
        Me.pnlCell24.ResumeLayout(False)
        Me.pnlCell23.ResumeLayout(False)
        Me.pnlCell22.ResumeLayout(False)
        Me.pnlCell21.ResumeLayout(False)
        Me.pnlCell10.ResumeLayout(False)
        Me.pnlCell9.ResumeLayout(False)
        Me.pnlCell8.ResumeLayout(False)
        Me.pnlCell7.ResumeLayout(False)
        Me.pnlCell6.ResumeLayout(False)
        Me.pnlCell5.ResumeLayout(False)
        Me.pnlCell4.ResumeLayout(False)
        Me.pnlCell3.ResumeLayout(False)
        Me.pnlCell2.ResumeLayout(False)
        Me.pnlCell1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblCell21 As System.Windows.Forms.Label
    Friend WithEvents pnlCell20 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_20 As System.Windows.Forms.Label
    Friend WithEvents pnlCell19 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_19 As System.Windows.Forms.Label
    Friend WithEvents pnlCell18 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_18 As System.Windows.Forms.Label
    Friend WithEvents pnlCell17 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_17 As System.Windows.Forms.Label
    Friend WithEvents pnlCell16 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_16 As System.Windows.Forms.Label
    Friend WithEvents pnlCell15 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_15 As System.Windows.Forms.Label
    Friend WithEvents pnlCell14 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_14 As System.Windows.Forms.Label
    Friend WithEvents pnlCell13 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_13 As System.Windows.Forms.Label
    Friend WithEvents pnlCell12 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_12 As System.Windows.Forms.Label
    Friend WithEvents pnlCell11 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_11 As System.Windows.Forms.Label
    Friend WithEvents pnlCell30 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_30 As System.Windows.Forms.Label
    Friend WithEvents pnlCell29 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_29 As System.Windows.Forms.Label
    Friend WithEvents pnlCell28 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_28 As System.Windows.Forms.Label
    Friend WithEvents pnlCell27 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_27 As System.Windows.Forms.Label
    Friend WithEvents pnlCell26 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_26 As System.Windows.Forms.Label
    Friend WithEvents pnlCell25 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_25 As System.Windows.Forms.Label
    Friend WithEvents pnlCell24 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_24 As System.Windows.Forms.Label
    Friend WithEvents pnlCell23 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_23 As System.Windows.Forms.Label
    Friend WithEvents pnlCell22 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_22 As System.Windows.Forms.Label
    Friend WithEvents pnlCell21 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_21 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCellNumberToWatch As System.Windows.Forms.TextBox
    Friend WithEvents lblCellLastExecutionEndTime As System.Windows.Forms.Label
    Friend WithEvents lblCellLastExecutionStartTime As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblCellName As System.Windows.Forms.Label
    Friend WithEvents lblCellType As System.Windows.Forms.Label
    Friend WithEvents lblCellDescription As System.Windows.Forms.Label
    Friend WithEvents lblCellLastReportedResult As System.Windows.Forms.Label
    Friend WithEvents lblCellExecutionCount As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlCell10 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_10 As System.Windows.Forms.Label
    Friend WithEvents pnlCell9 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_9 As System.Windows.Forms.Label
    Friend WithEvents pnlCell8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_8 As System.Windows.Forms.Label
    Friend WithEvents pnlCell7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_7 As System.Windows.Forms.Label
    Friend WithEvents pnlCell6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_6 As System.Windows.Forms.Label
    Friend WithEvents pnlCell5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_5 As System.Windows.Forms.Label
    Friend WithEvents pnlCell4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_4 As System.Windows.Forms.Label
    Friend WithEvents pnlCell3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_3 As System.Windows.Forms.Label
    Friend WithEvents pnlCell2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_2 As System.Windows.Forms.Label
    Friend WithEvents pnlCell1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLive_Name_1 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboLiveMonitor_Chart As System.Windows.Forms.ComboBox
    Friend WithEvents tmrRefreshDisplay As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblChartExecutionCount As System.Windows.Forms.Label
    Friend WithEvents cmdResetChartExecutionCount As System.Windows.Forms.Button
    Friend WithEvents cmdResetCellExecutionCount As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCell23 As System.Windows.Forms.Label
    Friend WithEvents lblCell24 As System.Windows.Forms.Label
    Friend WithEvents lblCell25 As System.Windows.Forms.Label
    Friend WithEvents lblCell26 As System.Windows.Forms.Label
    Friend WithEvents lblCell27 As System.Windows.Forms.Label
    Friend WithEvents lblCell28 As System.Windows.Forms.Label
    Friend WithEvents lblCell29 As System.Windows.Forms.Label
    Friend WithEvents lblCell30 As System.Windows.Forms.Label
    Friend WithEvents lblCell22 As System.Windows.Forms.Label
    Friend WithEvents lblCell12 As System.Windows.Forms.Label
    Friend WithEvents lblCell20 As System.Windows.Forms.Label
    Friend WithEvents lblCell19 As System.Windows.Forms.Label
    Friend WithEvents lblCell18 As System.Windows.Forms.Label
    Friend WithEvents lblCell17 As System.Windows.Forms.Label
    Friend WithEvents lblCell16 As System.Windows.Forms.Label
    Friend WithEvents lblCell15 As System.Windows.Forms.Label
    Friend WithEvents lblCell14 As System.Windows.Forms.Label
    Friend WithEvents lblCell13 As System.Windows.Forms.Label
    Friend WithEvents lblCell11 As System.Windows.Forms.Label
    Friend WithEvents lblCell2 As System.Windows.Forms.Label
    Friend WithEvents lblCell10 As System.Windows.Forms.Label
    Friend WithEvents lblCell9 As System.Windows.Forms.Label
    Friend WithEvents lblCell8 As System.Windows.Forms.Label
    Friend WithEvents lblCell7 As System.Windows.Forms.Label
    Friend WithEvents lblCell6 As System.Windows.Forms.Label
    Friend WithEvents lblCell5 As System.Windows.Forms.Label
    Friend WithEvents lblCell4 As System.Windows.Forms.Label
    Friend WithEvents lblCell3 As System.Windows.Forms.Label
    Friend WithEvents lblCell1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboLiveMonitor_Device As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSortLogicChart As System.Windows.Forms.Button
End Class
