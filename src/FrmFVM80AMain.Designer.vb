<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFVM80AMain
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents StartB As System.Windows.Forms.Button
    Public WithEvents StopB As System.Windows.Forms.Button
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Public WithEvents EndB As System.Windows.Forms.Button
    Public WithEvents LabVisco As System.Windows.Forms.Label
    Public WithEvents Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Frame2_0 As System.Windows.Forms.GroupBox
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents LabTime As System.Windows.Forms.Label
    Public WithEvents LabNumTim As System.Windows.Forms.Label
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents LabNum As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents Frame1 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Frame2 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSetChanel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOption As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabUnit As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCut2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents lblsokukaisu As System.Windows.Forms.Label
    Friend WithEvents mnuInterval As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Labhouhou As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Labinfo As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents mnusave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabTYPE As System.Windows.Forms.Label
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetChanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInterval = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabTYPE = New System.Windows.Forms.Label()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me.LabVisco = New System.Windows.Forms.Label()
        Me.Label1_0 = New System.Windows.Forms.Label()
        Me._Frame2_0 = New System.Windows.Forms.GroupBox()
        Me.LabTemp = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Labhouhou = New System.Windows.Forms.Label()
        Me.Labinfo = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.IntervalLabel = New System.Windows.Forms.Label()
        Me.LabUnit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabNumTim = New System.Windows.Forms.Label()
        Me.lblsokukaisu = New System.Windows.Forms.Label()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me.LabNum = New System.Windows.Forms.Label()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me.LabTime = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PortSetB = New System.Windows.Forms.Button()
        Me.StartB = New System.Windows.Forms.Button()
        Me.StopB = New System.Windows.Forms.Button()
        Me.ClearB = New System.Windows.Forms.Button()
        Me.EndB = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCut2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me._Frame2_0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOption, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(820, 24)
        Me.MainMenu1.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnusave, Me.mnuBar1, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Text = "Open"
        '
        'mnusave
        '
        Me.mnusave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave1, Me.mnuFileSave2})
        Me.mnusave.Name = "mnusave"
        Me.mnusave.Text = "Save"
        '
        'mnuFileSave1
        '
        Me.mnuFileSave1.Name = "mnuFileSave1"
        Me.mnuFileSave1.Text = "Save As"
        '
        'mnuFileSave2
        '
        Me.mnuFileSave2.Name = "mnuFileSave2"
        Me.mnuFileSave2.Text = "Save"
        '
        'mnuBar1
        '
        Me.mnuBar1.Name = "mnuBar1"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuOption
        '
        Me.mnuOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetChanel, Me.mnuInterval})
        Me.mnuOption.Name = "mnuOption"
        Me.mnuOption.Text = "Option"
        '
        'mnuSetChanel
        '
        Me.mnuSetChanel.Name = "mnuSetChanel"
        Me.mnuSetChanel.Text = "Controller type / COM port"
        '
        'mnuInterval
        '
        Me.mnuInterval.Name = "mnuInterval"
        Me.mnuInterval.Text = "Measurement condition"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Text = "About"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 20)
        Me.Label2.Text = "Type"
        '
        'LabTYPE
        '
        Me.LabTYPE.Location = New System.Drawing.Point(100, 34)
        Me.LabTYPE.Name = "LabTYPE"
        Me.LabTYPE.Size = New System.Drawing.Size(230, 20)
        Me.LabTYPE.Font = New System.Drawing.Font("Century", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        '_Frame1_0
        '
        Me._Frame1_0.Controls.Add(Me.LabVisco)
        Me._Frame1_0.Controls.Add(Me.Label1_0)
        Me._Frame1_0.Location = New System.Drawing.Point(12, 60)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.Size = New System.Drawing.Size(318, 80)
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "Viscosity"
        '
        'LabVisco
        '
        Me.LabVisco.Location = New System.Drawing.Point(10, 22)
        Me.LabVisco.Name = "LabVisco"
        Me.LabVisco.Size = New System.Drawing.Size(200, 48)
        Me.LabVisco.Font = New System.Drawing.Font("Century", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabVisco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabVisco.BackColor = System.Drawing.Color.White
        Me.LabVisco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label1_0
        '
        Me.Label1_0.Location = New System.Drawing.Point(215, 40)
        Me.Label1_0.Name = "Label1_0"
        Me.Label1_0.Size = New System.Drawing.Size(95, 24)
        Me.Label1.SetIndex(Me.Label1_0, CType(0, Short))
        Me.Label1_0.Text = "mPas"
        '
        '_Frame2_0
        '
        Me._Frame2_0.Controls.Add(Me.LabTemp)
        Me._Frame2_0.Controls.Add(Me.Label8)
        Me._Frame2_0.Location = New System.Drawing.Point(12, 146)
        Me._Frame2_0.Name = "_Frame2_0"
        Me._Frame2_0.Size = New System.Drawing.Size(318, 80)
        Me._Frame2_0.TabStop = False
        Me._Frame2_0.Text = "Temperature"
        '
        'LabTemp
        '
        Me.LabTemp.Location = New System.Drawing.Point(10, 22)
        Me.LabTemp.Name = "LabTemp"
        Me.LabTemp.Size = New System.Drawing.Size(200, 48)
        Me.LabTemp.Font = New System.Drawing.Font("Century", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabTemp.BackColor = System.Drawing.Color.White
        Me.LabTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(215, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 24)
        Me.Label8.Text = "degC"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Labhouhou)
        Me.GroupBox1.Controls.Add(Me.Labinfo)
        Me.GroupBox1.Controls.Add(Me.label4)
        Me.GroupBox1.Controls.Add(Me.IntervalLabel)
        Me.GroupBox1.Controls.Add(Me.LabUnit)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.LabNumTim)
        Me.GroupBox1.Controls.Add(Me.lblsokukaisu)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 232)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(318, 112)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Measurement condition"
        '
        'Labhouhou
        '
        Me.Labhouhou.Location = New System.Drawing.Point(10, 20)
        Me.Labhouhou.Name = "Labhouhou"
        Me.Labhouhou.Size = New System.Drawing.Size(300, 20)
        '
        'Labinfo
        '
        Me.Labinfo.Location = New System.Drawing.Point(10, 42)
        Me.Labinfo.Name = "Labinfo"
        Me.Labinfo.Size = New System.Drawing.Size(300, 20)
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(10, 64)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(96, 20)
        Me.label4.Text = "Interval"
        '
        'IntervalLabel
        '
        Me.IntervalLabel.Location = New System.Drawing.Point(110, 64)
        Me.IntervalLabel.Name = "IntervalLabel"
        Me.IntervalLabel.Size = New System.Drawing.Size(60, 20)
        Me.IntervalLabel.BackColor = System.Drawing.Color.White
        Me.IntervalLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'LabUnit
        '
        Me.LabUnit.Location = New System.Drawing.Point(175, 64)
        Me.LabUnit.Name = "LabUnit"
        Me.LabUnit.Size = New System.Drawing.Size(30, 20)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 20)
        Me.Label5.Text = "Number"
        '
        'LabNumTim
        '
        Me.LabNumTim.Location = New System.Drawing.Point(110, 86)
        Me.LabNumTim.Name = "LabNumTim"
        Me.LabNumTim.Size = New System.Drawing.Size(60, 20)
        Me.LabNumTim.BackColor = System.Drawing.Color.White
        Me.LabNumTim.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'lblsokukaisu
        '
        Me.lblsokukaisu.Location = New System.Drawing.Point(175, 86)
        Me.lblsokukaisu.Name = "lblsokukaisu"
        Me.lblsokukaisu.Size = New System.Drawing.Size(135, 20)
        '
        '_Label3_0
        '
        Me._Label3_0.Location = New System.Drawing.Point(12, 352)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.Size = New System.Drawing.Size(84, 20)
        Me._Label3_0.Text = "No."
        '
        'LabNum
        '
        Me.LabNum.Location = New System.Drawing.Point(100, 352)
        Me.LabNum.Name = "LabNum"
        Me.LabNum.Size = New System.Drawing.Size(100, 20)
        Me.LabNum.BackColor = System.Drawing.Color.White
        Me.LabNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        '_Label3_1
        '
        Me._Label3_1.Location = New System.Drawing.Point(12, 376)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.Size = New System.Drawing.Size(84, 20)
        Me._Label3_1.Text = "Time"
        '
        'LabTime
        '
        Me.LabTime.Location = New System.Drawing.Point(100, 376)
        Me.LabTime.Name = "LabTime"
        Me.LabTime.Size = New System.Drawing.Size(230, 20)
        Me.LabTime.BackColor = System.Drawing.Color.White
        Me.LabTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(12, 404)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 24)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Auto scroll"
        '
        'PortSetB
        '
        Me.PortSetB.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.PortSetB.Location = New System.Drawing.Point(12, 436)
        Me.PortSetB.Name = "PortSetB"
        Me.PortSetB.Size = New System.Drawing.Size(62, 36)
        Me.PortSetB.TabIndex = 1
        Me.PortSetB.Text = "Port set"
        Me.PortSetB.UseVisualStyleBackColor = False
        '
        'StartB
        '
        Me.StartB.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.StartB.Location = New System.Drawing.Point(76, 436)
        Me.StartB.Name = "StartB"
        Me.StartB.Size = New System.Drawing.Size(62, 36)
        Me.StartB.TabIndex = 2
        Me.StartB.Text = "Start"
        Me.StartB.UseVisualStyleBackColor = False
        '
        'StopB
        '
        Me.StopB.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.StopB.Location = New System.Drawing.Point(140, 436)
        Me.StopB.Name = "StopB"
        Me.StopB.Size = New System.Drawing.Size(62, 36)
        Me.StopB.TabIndex = 3
        Me.StopB.Text = "Stop"
        Me.StopB.UseVisualStyleBackColor = False
        '
        'ClearB
        '
        Me.ClearB.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClearB.Location = New System.Drawing.Point(204, 436)
        Me.ClearB.Name = "ClearB"
        Me.ClearB.Size = New System.Drawing.Size(62, 36)
        Me.ClearB.TabIndex = 4
        Me.ClearB.Text = "Clear"
        Me.ClearB.UseVisualStyleBackColor = False
        '
        'EndB
        '
        Me.EndB.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.EndB.Location = New System.Drawing.Point(268, 436)
        Me.EndB.Name = "EndB"
        Me.EndB.Size = New System.Drawing.Size(62, 36)
        Me.EndB.TabIndex = 5
        Me.EndB.Text = "End"
        Me.EndB.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Location = New System.Drawing.Point(342, 34)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(466, 476)
        Me.DataGridView1.TabIndex = 7
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCut2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'mnuCut2
        '
        Me.mnuCut2.Name = "mnuCut2"
        Me.mnuCut2.Text = "Cut"
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBar1_Panel1, Me.StatusBar1_Panel2, Me.ProgressBar1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 518)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(820, 22)
        '
        'StatusBar1_Panel1
        '
        Me.StatusBar1_Panel1.AutoSize = False
        Me.StatusBar1_Panel1.Name = "StatusBar1_Panel1"
        Me.StatusBar1_Panel1.Size = New System.Drawing.Size(220, 17)
        Me.StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusBar1_Panel2
        '
        Me.StatusBar1_Panel2.Name = "StatusBar1_Panel2"
        Me.StatusBar1_Panel2.Spring = True
        Me.StatusBar1_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(150, 16)
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadTimeout = 1000
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "csv"
        Me.SaveFileDialog1.Filter = "CSV (*.csv)|*.csv|All files (*.*)|*.*"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "csv"
        Me.OpenFileDialog1.Filter = "CSV (*.csv)|*.csv|All files (*.*)|*.*"
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Timer3
        '
        Me.Timer3.Interval = 500
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'FrmFVM80AMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 540)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabTYPE)
        Me.Controls.Add(Me._Frame1_0)
        Me.Controls.Add(Me._Frame2_0)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me._Label3_0)
        Me.Controls.Add(Me.LabNum)
        Me.Controls.Add(Me._Label3_1)
        Me.Controls.Add(Me.LabTime)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.PortSetB)
        Me.Controls.Add(Me.StartB)
        Me.Controls.Add(Me.StopB)
        Me.Controls.Add(Me.ClearB)
        Me.Controls.Add(Me.EndB)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.StatusBar1)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Name = "FrmFVM80AMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FVM_RSComPro2012"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me._Frame1_0.ResumeLayout(False)
        Me._Frame2_0.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
