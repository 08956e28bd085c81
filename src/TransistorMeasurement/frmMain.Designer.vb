Namespace TransistorMeasurement
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstResults As System.Windows.Forms.ListBox
    Public WithEvents fraBulkTransfer As System.Windows.Forms.GroupBox
    Public WithEvents txtBulkDataToSend As System.Windows.Forms.TextBox
    Public WithEvents cmdSendandReceiveViaBulkTransfers As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxVceOut As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMaxIb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMaxVceIn As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMaxIc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtIbHex As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtVceOutQuant As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtIbQuant As System.Windows.Forms.TextBox
    Friend WithEvents txtVceOutHex As System.Windows.Forms.TextBox
    Friend WithEvents txtVceOut As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtVceInHex As System.Windows.Forms.TextBox
    Friend WithEvents txtIcHex As System.Windows.Forms.TextBox
    Friend WithEvents txtVceInValue As System.Windows.Forms.TextBox
    Friend WithEvents txtIcValue As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPcValue As System.Windows.Forms.TextBox
    Public WithEvents cmdSendCommand As System.Windows.Forms.Button
    Friend WithEvents FrmMainBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FrmMainBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWaitTime As System.Windows.Forms.TextBox
    Friend WithEvents txtResultValue As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grpMain As ZedGraph.ZedGraphControl
    Friend WithEvents pnlControl As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtLimitIc As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtLimitVce As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtLimitIb As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtLimitPc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtStepVce As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtStepIb As System.Windows.Forms.TextBox
    Public WithEvents CmdTransistorMeasure As System.Windows.Forms.Button
    Friend WithEvents txtTargetSpec As System.Windows.Forms.TextBox
    Friend WithEvents chkCalib As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtResultValue = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkCalib = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMaxVceIn = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMaxIc = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMaxVceOut = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMaxIb = New System.Windows.Forms.TextBox
        Me.txtWaitTime = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdSendCommand = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtVceOutQuant = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtIbQuant = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtVceInHex = New System.Windows.Forms.TextBox
        Me.txtVceOutHex = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtIcHex = New System.Windows.Forms.TextBox
        Me.txtPcValue = New System.Windows.Forms.TextBox
        Me.txtVceInValue = New System.Windows.Forms.TextBox
        Me.txtVceOut = New System.Windows.Forms.TextBox
        Me.txtIcValue = New System.Windows.Forms.TextBox
        Me.txtIbHex = New System.Windows.Forms.TextBox
        Me.txtIb = New System.Windows.Forms.TextBox
        Me.lstResults = New System.Windows.Forms.ListBox
        Me.fraBulkTransfer = New System.Windows.Forms.GroupBox
        Me.txtBulkDataToSend = New System.Windows.Forms.TextBox
        Me.cmdSendandReceiveViaBulkTransfers = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.grpMain = New ZedGraph.ZedGraphControl
        Me.pnlControl = New System.Windows.Forms.Panel
        Me.CmdTransistorMeasure = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtStepVce = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtStepIb = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtTargetSpec = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtLimitPc = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtLimitIc = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtLimitVce = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtLimitIb = New System.Windows.Forms.TextBox
        Me.FrmMainBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.FrmMainBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fraBulkTransfer.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlControl.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.FrmMainBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrmMainBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(684, 562)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.txtResultValue)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.lstResults)
        Me.TabPage1.Controls.Add(Me.fraBulkTransfer)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(676, 535)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "動作検証"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 350)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 14)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "ＵＳＢ／通信モニタ"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(353, 272)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(218, 14)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "計測結果（コピー＆ペーストでＥｘｃｅｌに出力）"
        '
        'txtResultValue
        '
        Me.txtResultValue.Location = New System.Drawing.Point(353, 291)
        Me.txtResultValue.Multiline = True
        Me.txtResultValue.Name = "txtResultValue"
        Me.txtResultValue.Size = New System.Drawing.Size(317, 236)
        Me.txtResultValue.TabIndex = 9
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkCalib)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.txtWaitTime)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.GroupBox2.Location = New System.Drawing.Point(423, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(244, 260)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "動作レンジ設定(キャリブレーション）"
        '
        'chkCalib
        '
        Me.chkCalib.AutoSize = True
        Me.chkCalib.Location = New System.Drawing.Point(22, 227)
        Me.chkCalib.Name = "chkCalib"
        Me.chkCalib.Size = New System.Drawing.Size(210, 20)
        Me.chkCalib.TabIndex = 7
        Me.chkCalib.Text = "キャリブレーション（通電を維持）"
        Me.chkCalib.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(185, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 16)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "mS"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtMaxVceIn)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtMaxIc)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 107)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(230, 74)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "A/D 入力 (10bit分解能)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(177, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "V/FS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Vce(AD0)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(177, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 16)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "mA/FS"
        '
        'txtMaxVceIn
        '
        Me.txtMaxVceIn.Location = New System.Drawing.Point(95, 45)
        Me.txtMaxVceIn.Name = "txtMaxVceIn"
        Me.txtMaxVceIn.Size = New System.Drawing.Size(76, 22)
        Me.txtMaxVceIn.TabIndex = 1
        Me.txtMaxVceIn.Text = "0"
        Me.txtMaxVceIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Ic(AD1)"
        '
        'txtMaxIc
        '
        Me.txtMaxIc.Location = New System.Drawing.Point(95, 19)
        Me.txtMaxIc.Name = "txtMaxIc"
        Me.txtMaxIc.Size = New System.Drawing.Size(76, 22)
        Me.txtMaxIc.TabIndex = 0
        Me.txtMaxIc.Text = "0"
        Me.txtMaxIc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(18, 200)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(94, 16)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "安定待ち時間"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtMaxVceOut)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtMaxIb)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 21)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(230, 80)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "D/A 出力 (8bit分解能)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(177, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "V/FS"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Vce(DA0)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(177, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "mA/FS"
        '
        'txtMaxVceOut
        '
        Me.txtMaxVceOut.Location = New System.Drawing.Point(95, 50)
        Me.txtMaxVceOut.Name = "txtMaxVceOut"
        Me.txtMaxVceOut.Size = New System.Drawing.Size(76, 22)
        Me.txtMaxVceOut.TabIndex = 1
        Me.txtMaxVceOut.Text = "0"
        Me.txtMaxVceOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Ib(DA1)"
        '
        'txtMaxIb
        '
        Me.txtMaxIb.Location = New System.Drawing.Point(95, 24)
        Me.txtMaxIb.Name = "txtMaxIb"
        Me.txtMaxIb.Size = New System.Drawing.Size(76, 22)
        Me.txtMaxIb.TabIndex = 0
        Me.txtMaxIb.Text = "0"
        Me.txtMaxIb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWaitTime
        '
        Me.txtWaitTime.Location = New System.Drawing.Point(133, 197)
        Me.txtWaitTime.Name = "txtWaitTime"
        Me.txtWaitTime.Size = New System.Drawing.Size(46, 22)
        Me.txtWaitTime.TabIndex = 0
        Me.txtWaitTime.Text = "1"
        Me.txtWaitTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdSendCommand)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtVceOutQuant)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtIbQuant)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtVceInHex)
        Me.GroupBox1.Controls.Add(Me.txtVceOutHex)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtIcHex)
        Me.GroupBox1.Controls.Add(Me.txtPcValue)
        Me.GroupBox1.Controls.Add(Me.txtVceInValue)
        Me.GroupBox1.Controls.Add(Me.txtVceOut)
        Me.GroupBox1.Controls.Add(Me.txtIcValue)
        Me.GroupBox1.Controls.Add(Me.txtIbHex)
        Me.GroupBox1.Controls.Add(Me.txtIb)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(411, 263)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "計測１回分データ"
        '
        'cmdSendCommand
        '
        Me.cmdSendCommand.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSendCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSendCommand.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSendCommand.Location = New System.Drawing.Point(169, 110)
        Me.cmdSendCommand.Name = "cmdSendCommand"
        Me.cmdSendCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSendCommand.Size = New System.Drawing.Size(90, 36)
        Me.cmdSendCommand.TabIndex = 9
        Me.cmdSendCommand.Text = "計測実行"
        Me.cmdSendCommand.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(265, 155)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 16)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "動作結果"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(265, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "量子化誤差(%)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 180)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 16)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "入力"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 16)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "出力"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(102, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 16)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "設定値"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(226, 155)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 16)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "HEX"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(226, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "HEX"
        '
        'txtVceOutQuant
        '
        Me.txtVceOutQuant.Enabled = False
        Me.txtVceOutQuant.Location = New System.Drawing.Point(268, 72)
        Me.txtVceOutQuant.Name = "txtVceOutQuant"
        Me.txtVceOutQuant.Size = New System.Drawing.Size(80, 22)
        Me.txtVceOutQuant.TabIndex = 0
        Me.txtVceOutQuant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(50, 236)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(121, 16)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Pc(mW)  {Ic × Vce}"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(50, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Vce(V)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(50, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Vce(V)"
        '
        'txtIbQuant
        '
        Me.txtIbQuant.Enabled = False
        Me.txtIbQuant.Location = New System.Drawing.Point(268, 44)
        Me.txtIbQuant.Name = "txtIbQuant"
        Me.txtIbQuant.Size = New System.Drawing.Size(80, 22)
        Me.txtIbQuant.TabIndex = 0
        Me.txtIbQuant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(50, 180)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Ic(mA)"
        '
        'txtVceInHex
        '
        Me.txtVceInHex.Location = New System.Drawing.Point(225, 203)
        Me.txtVceInHex.Name = "txtVceInHex"
        Me.txtVceInHex.Size = New System.Drawing.Size(34, 22)
        Me.txtVceInHex.TabIndex = 4
        Me.txtVceInHex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVceOutHex
        '
        Me.txtVceOutHex.Enabled = False
        Me.txtVceOutHex.Location = New System.Drawing.Point(225, 72)
        Me.txtVceOutHex.Name = "txtVceOutHex"
        Me.txtVceOutHex.Size = New System.Drawing.Size(34, 22)
        Me.txtVceOutHex.TabIndex = 0
        Me.txtVceOutHex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ib(mA)"
        '
        'txtIcHex
        '
        Me.txtIcHex.Location = New System.Drawing.Point(225, 175)
        Me.txtIcHex.Name = "txtIcHex"
        Me.txtIcHex.Size = New System.Drawing.Size(34, 22)
        Me.txtIcHex.TabIndex = 2
        Me.txtIcHex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPcValue
        '
        Me.txtPcValue.Location = New System.Drawing.Point(268, 231)
        Me.txtPcValue.Name = "txtPcValue"
        Me.txtPcValue.Size = New System.Drawing.Size(106, 22)
        Me.txtPcValue.TabIndex = 7
        Me.txtPcValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVceInValue
        '
        Me.txtVceInValue.Location = New System.Drawing.Point(268, 203)
        Me.txtVceInValue.Name = "txtVceInValue"
        Me.txtVceInValue.Size = New System.Drawing.Size(106, 22)
        Me.txtVceInValue.TabIndex = 6
        Me.txtVceInValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVceOut
        '
        Me.txtVceOut.Location = New System.Drawing.Point(105, 72)
        Me.txtVceOut.Name = "txtVceOut"
        Me.txtVceOut.Size = New System.Drawing.Size(106, 22)
        Me.txtVceOut.TabIndex = 1
        Me.txtVceOut.Text = "1.00"
        Me.txtVceOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIcValue
        '
        Me.txtIcValue.Location = New System.Drawing.Point(268, 175)
        Me.txtIcValue.Name = "txtIcValue"
        Me.txtIcValue.Size = New System.Drawing.Size(106, 22)
        Me.txtIcValue.TabIndex = 5
        Me.txtIcValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIbHex
        '
        Me.txtIbHex.Enabled = False
        Me.txtIbHex.Location = New System.Drawing.Point(225, 44)
        Me.txtIbHex.Name = "txtIbHex"
        Me.txtIbHex.Size = New System.Drawing.Size(34, 22)
        Me.txtIbHex.TabIndex = 0
        Me.txtIbHex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIb
        '
        Me.txtIb.Location = New System.Drawing.Point(105, 44)
        Me.txtIb.Name = "txtIb"
        Me.txtIb.Size = New System.Drawing.Size(106, 22)
        Me.txtIb.TabIndex = 0
        Me.txtIb.Text = "1.00"
        Me.txtIb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lstResults
        '
        Me.lstResults.BackColor = System.Drawing.SystemColors.Window
        Me.lstResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstResults.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstResults.HorizontalScrollbar = True
        Me.lstResults.ItemHeight = 16
        Me.lstResults.Location = New System.Drawing.Point(3, 368)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstResults.Size = New System.Drawing.Size(344, 164)
        Me.lstResults.TabIndex = 6
        '
        'fraBulkTransfer
        '
        Me.fraBulkTransfer.BackColor = System.Drawing.SystemColors.Control
        Me.fraBulkTransfer.Controls.Add(Me.txtBulkDataToSend)
        Me.fraBulkTransfer.Controls.Add(Me.cmdSendandReceiveViaBulkTransfers)
        Me.fraBulkTransfer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBulkTransfer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBulkTransfer.Location = New System.Drawing.Point(6, 272)
        Me.fraBulkTransfer.Name = "fraBulkTransfer"
        Me.fraBulkTransfer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraBulkTransfer.Size = New System.Drawing.Size(341, 75)
        Me.fraBulkTransfer.TabIndex = 5
        Me.fraBulkTransfer.TabStop = False
        Me.fraBulkTransfer.Text = "生フォーマット転送テスト"
        '
        'txtBulkDataToSend
        '
        Me.txtBulkDataToSend.AcceptsReturn = True
        Me.txtBulkDataToSend.BackColor = System.Drawing.SystemColors.Window
        Me.txtBulkDataToSend.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBulkDataToSend.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBulkDataToSend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBulkDataToSend.Location = New System.Drawing.Point(16, 19)
        Me.txtBulkDataToSend.MaxLength = 0
        Me.txtBulkDataToSend.Multiline = True
        Me.txtBulkDataToSend.Name = "txtBulkDataToSend"
        Me.txtBulkDataToSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBulkDataToSend.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBulkDataToSend.Size = New System.Drawing.Size(224, 41)
        Me.txtBulkDataToSend.TabIndex = 5
        Me.txtBulkDataToSend.Text = "$E0F01800%"
        '
        'cmdSendandReceiveViaBulkTransfers
        '
        Me.cmdSendandReceiveViaBulkTransfers.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSendandReceiveViaBulkTransfers.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSendandReceiveViaBulkTransfers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendandReceiveViaBulkTransfers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSendandReceiveViaBulkTransfers.Location = New System.Drawing.Point(256, 24)
        Me.cmdSendandReceiveViaBulkTransfers.Name = "cmdSendandReceiveViaBulkTransfers"
        Me.cmdSendandReceiveViaBulkTransfers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSendandReceiveViaBulkTransfers.Size = New System.Drawing.Size(71, 36)
        Me.cmdSendandReceiveViaBulkTransfers.TabIndex = 8
        Me.cmdSendandReceiveViaBulkTransfers.Text = "Send"
        Me.cmdSendandReceiveViaBulkTransfers.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SplitContainer1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(676, 535)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "特性グラフ"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtTargetSpec)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grpMain)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlControl)
        Me.SplitContainer1.Size = New System.Drawing.Size(670, 529)
        Me.SplitContainer1.SplitterDistance = 384
        Me.SplitContainer1.TabIndex = 2
        '
        'grpMain
        '
        Me.grpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMain.Location = New System.Drawing.Point(0, 0)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.ScrollGrace = 0
        Me.grpMain.ScrollMaxX = 0
        Me.grpMain.ScrollMaxY = 0
        Me.grpMain.ScrollMaxY2 = 0
        Me.grpMain.ScrollMinX = 0
        Me.grpMain.ScrollMinY = 0
        Me.grpMain.ScrollMinY2 = 0
        Me.grpMain.Size = New System.Drawing.Size(666, 380)
        Me.grpMain.TabIndex = 1
        '
        'pnlControl
        '
        Me.pnlControl.Controls.Add(Me.CmdTransistorMeasure)
        Me.pnlControl.Controls.Add(Me.GroupBox6)
        Me.pnlControl.Controls.Add(Me.GroupBox5)
        Me.pnlControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlControl.Location = New System.Drawing.Point(0, 0)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(666, 137)
        Me.pnlControl.TabIndex = 2
        '
        'CmdTransistorMeasure
        '
        Me.CmdTransistorMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.CmdTransistorMeasure.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdTransistorMeasure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdTransistorMeasure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdTransistorMeasure.Location = New System.Drawing.Point(472, 8)
        Me.CmdTransistorMeasure.Name = "CmdTransistorMeasure"
        Me.CmdTransistorMeasure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdTransistorMeasure.Size = New System.Drawing.Size(191, 124)
        Me.CmdTransistorMeasure.TabIndex = 10
        Me.CmdTransistorMeasure.Text = "計測実行"
        Me.CmdTransistorMeasure.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.txtStepVce)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.txtStepIb)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 83)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(463, 49)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "計測精度"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(429, 24)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(15, 14)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "V"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(211, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(133, 14)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "コレクタ・エミッタ電圧（Vce）"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(182, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 14)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "mA"
        '
        'txtStepVce
        '
        Me.txtStepVce.Location = New System.Drawing.Point(347, 21)
        Me.txtStepVce.Name = "txtStepVce"
        Me.txtStepVce.Size = New System.Drawing.Size(76, 20)
        Me.txtStepVce.TabIndex = 4
        Me.txtStepVce.Text = "0.02"
        Me.txtStepVce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 14)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "ベース電流（Ib）"
        '
        'txtStepIb
        '
        Me.txtStepIb.Location = New System.Drawing.Point(100, 21)
        Me.txtStepIb.Name = "txtStepIb"
        Me.txtStepIb.Size = New System.Drawing.Size(76, 20)
        Me.txtStepIb.TabIndex = 4
        Me.txtStepIb.Text = "1"
        Me.txtStepIb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.txtLimitPc)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.txtLimitIc)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.txtLimitVce)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.txtLimitIb)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(463, 74)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "計測範囲（定格値を超えると破損の危険）"
        '
        'txtTargetSpec
        '
        Me.txtTargetSpec.BackColor = System.Drawing.SystemColors.HotTrack
        Me.txtTargetSpec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTargetSpec.ForeColor = System.Drawing.Color.Navy
        Me.txtTargetSpec.Location = New System.Drawing.Point(3, 3)
        Me.txtTargetSpec.Name = "txtTargetSpec"
        Me.txtTargetSpec.Size = New System.Drawing.Size(139, 26)
        Me.txtTargetSpec.TabIndex = 5
        Me.txtTargetSpec.Text = "2SC2120-Y"
        Me.txtTargetSpec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(429, 50)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(27, 14)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "mＷ"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(211, 50)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 14)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "コレクタ損失（Pc）"
        '
        'txtLimitPc
        '
        Me.txtLimitPc.Location = New System.Drawing.Point(347, 47)
        Me.txtLimitPc.Name = "txtLimitPc"
        Me.txtLimitPc.Size = New System.Drawing.Size(76, 20)
        Me.txtLimitPc.TabIndex = 10
        Me.txtLimitPc.Text = "600"
        Me.txtLimitPc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(182, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 14)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "mA"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 50)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 14)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "コレクタ電流（Ic）"
        '
        'txtLimitIc
        '
        Me.txtLimitIc.Location = New System.Drawing.Point(100, 47)
        Me.txtLimitIc.Name = "txtLimitIc"
        Me.txtLimitIc.Size = New System.Drawing.Size(76, 20)
        Me.txtLimitIc.TabIndex = 7
        Me.txtLimitIc.Text = "660"
        Me.txtLimitIc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(429, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 14)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "V"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(211, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(133, 14)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "コレクタ・エミッタ電圧（Vce）"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(182, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(23, 14)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "mA"
        '
        'txtLimitVce
        '
        Me.txtLimitVce.Location = New System.Drawing.Point(347, 21)
        Me.txtLimitVce.Name = "txtLimitVce"
        Me.txtLimitVce.Size = New System.Drawing.Size(76, 20)
        Me.txtLimitVce.TabIndex = 4
        Me.txtLimitVce.Text = "4.852941"
        Me.txtLimitVce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 14)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "ベース電流（Ib）"
        '
        'txtLimitIb
        '
        Me.txtLimitIb.Location = New System.Drawing.Point(100, 21)
        Me.txtLimitIb.Name = "txtLimitIb"
        Me.txtLimitIb.Size = New System.Drawing.Size(76, 20)
        Me.txtLimitIb.TabIndex = 4
        Me.txtLimitIb.Text = "10.89"
        Me.txtLimitIb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(684, 562)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(21, 28)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "トランジスタ技術 トランジスタ特性計測装置"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fraBulkTransfer.ResumeLayout(False)
        Me.fraBulkTransfer.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlControl.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.FrmMainBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FrmMainBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
