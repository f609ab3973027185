<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRsSelect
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtfname As System.Windows.Forms.TextBox
	Public WithEvents lblfname As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents txtmade_0 As System.Windows.Forms.TextBox
	Public WithEvents txtmade_1 As System.Windows.Forms.TextBox
	Public WithEvents cmdmadesan As System.Windows.Forms.Button
	Public WithEvents _lblmade_0 As System.Windows.Forms.Label
	Public WithEvents _lblmade_1 As System.Windows.Forms.Label
	Public WithEvents fmjikan As System.Windows.Forms.Panel
	Public WithEvents chktimeset As System.Windows.Forms.CheckBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdtimemade As System.Windows.Forms.Button
	Public WithEvents _lblrssel_4 As System.Windows.Forms.Label
	Public WithEvents _lblrssel_5 As System.Windows.Forms.Label
	Public WithEvents lblitumade_0 As System.Windows.Forms.Label
	Public WithEvents lblitumade_1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents _lblrssel_0 As System.Windows.Forms.Label
	Public WithEvents _lblrssel_1 As System.Windows.Forms.Label
	Public WithEvents lblrssel_3 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optsoku_4 As System.Windows.Forms.RadioButton
	Public WithEvents optsoku_2 As System.Windows.Forms.RadioButton
	Public WithEvents optsoku_1 As System.Windows.Forms.RadioButton
	Public WithEvents optsoku_0 As System.Windows.Forms.RadioButton
	Public WithEvents Method As System.Windows.Forms.GroupBox
	Public WithEvents cmdend As System.Windows.Forms.Button
	Public WithEvents lblitumade As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblmade As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblrssel As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents optsoku As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents txtmade As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents UdCLabelArray As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'注: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRsSelect))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtfname = New System.Windows.Forms.TextBox
        Me.lblfname = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.fmjikan = New System.Windows.Forms.Panel
        Me.txtmade_0 = New System.Windows.Forms.TextBox
        Me.txtmade_1 = New System.Windows.Forms.TextBox
        Me.cmdmadesan = New System.Windows.Forms.Button
        Me._lblmade_0 = New System.Windows.Forms.Label
        Me._lblmade_1 = New System.Windows.Forms.Label
        Me.chktimeset = New System.Windows.Forms.CheckBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdtimemade = New System.Windows.Forms.Button
        Me._lblrssel_4 = New System.Windows.Forms.Label
        Me._lblrssel_5 = New System.Windows.Forms.Label
        Me.lblitumade_0 = New System.Windows.Forms.Label
        Me.lblitumade_1 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.txtvmnum = New System.Windows.Forms.NumericUpDown
        Me.txtvmtime = New System.Windows.Forms.NumericUpDown
        Me._lblrssel_0 = New System.Windows.Forms.Label
        Me._lblrssel_1 = New System.Windows.Forms.Label
        Me.lblrssel_3 = New System.Windows.Forms.Label
        Me.Method = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.UpDownAve = New System.Windows.Forms.NumericUpDown
        Me.optsoku_3 = New System.Windows.Forms.RadioButton
        Me.optsoku_4 = New System.Windows.Forms.RadioButton
        Me.optsoku_2 = New System.Windows.Forms.RadioButton
        Me.optsoku_1 = New System.Windows.Forms.RadioButton
        Me.optsoku_0 = New System.Windows.Forms.RadioButton
        Me.cmdend = New System.Windows.Forms.Button
        Me.lblitumade = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblmade = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblrssel = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optsoku = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtmade = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.UdCLabelArray = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fmjikan.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.txtvmnum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtvmtime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Method.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.UpDownAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblitumade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblmade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblrssel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optsoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UdCLabelArray, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.Color.Transparent
        Me.Frame5.Controls.Add(Me.Button1)
        Me.Frame5.Controls.Add(Me.txtfname)
        Me.Frame5.Controls.Add(Me.lblfname)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(14, 461)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(282, 125)
        Me.Frame5.TabIndex = 30
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Save name(continue)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(21, 68)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(81, 43)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Save place"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtfname
        '
        Me.txtfname.AcceptsReturn = True
        Me.txtfname.BackColor = System.Drawing.Color.White
        Me.txtfname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtfname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtfname.Location = New System.Drawing.Point(21, 39)
        Me.txtfname.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtfname.MaxLength = 0
        Me.txtfname.Name = "txtfname"
        Me.txtfname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtfname.Size = New System.Drawing.Size(170, 22)
        Me.txtfname.TabIndex = 31
        '
        'lblfname
        '
        Me.lblfname.BackColor = System.Drawing.Color.Transparent
        Me.lblfname.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblfname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblfname.Location = New System.Drawing.Point(8, 28)
        Me.lblfname.Name = "lblfname"
        Me.lblfname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblfname.Size = New System.Drawing.Size(132, 33)
        Me.lblfname.TabIndex = 33
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Frame4.Controls.Add(Me.fmjikan)
        Me.Frame4.Controls.Add(Me.chktimeset)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(24, 660)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(93, 33)
        Me.Frame4.TabIndex = 22
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "自動計算"
        Me.Frame4.Visible = False
        '
        'fmjikan
        '
        Me.fmjikan.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fmjikan.Controls.Add(Me.txtmade_0)
        Me.fmjikan.Controls.Add(Me.txtmade_1)
        Me.fmjikan.Controls.Add(Me.cmdmadesan)
        Me.fmjikan.Controls.Add(Me._lblmade_0)
        Me.fmjikan.Controls.Add(Me._lblmade_1)
        Me.fmjikan.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmjikan.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fmjikan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fmjikan.Location = New System.Drawing.Point(7, 129)
        Me.fmjikan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fmjikan.Name = "fmjikan"
        Me.fmjikan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmjikan.Size = New System.Drawing.Size(215, 89)
        Me.fmjikan.TabIndex = 24
        '
        'txtmade_0
        '
        Me.txtmade_0.AcceptsReturn = True
        Me.txtmade_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtmade_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtmade_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtmade_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtmade.SetIndex(Me.txtmade_0, CType(0, Short))
        Me.txtmade_0.Location = New System.Drawing.Point(8, 9)
        Me.txtmade_0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtmade_0.MaxLength = 0
        Me.txtmade_0.Name = "txtmade_0"
        Me.txtmade_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtmade_0.Size = New System.Drawing.Size(38, 19)
        Me.txtmade_0.TabIndex = 27
        '
        'txtmade_1
        '
        Me.txtmade_1.AcceptsReturn = True
        Me.txtmade_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtmade_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtmade_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtmade_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtmade.SetIndex(Me.txtmade_1, CType(1, Short))
        Me.txtmade_1.Location = New System.Drawing.Point(8, 47)
        Me.txtmade_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtmade_1.MaxLength = 0
        Me.txtmade_1.Name = "txtmade_1"
        Me.txtmade_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtmade_1.Size = New System.Drawing.Size(38, 19)
        Me.txtmade_1.TabIndex = 26
        '
        'cmdmadesan
        '
        Me.cmdmadesan.BackColor = System.Drawing.SystemColors.Control
        Me.cmdmadesan.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdmadesan.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdmadesan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdmadesan.Location = New System.Drawing.Point(156, 11)
        Me.cmdmadesan.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdmadesan.Name = "cmdmadesan"
        Me.cmdmadesan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdmadesan.Size = New System.Drawing.Size(37, 64)
        Me.cmdmadesan.TabIndex = 25
        Me.cmdmadesan.Text = "計算"
        Me.cmdmadesan.UseVisualStyleBackColor = False
        '
        '_lblmade_0
        '
        Me._lblmade_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblmade_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblmade_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblmade_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblmade.SetIndex(Me._lblmade_0, CType(0, Short))
        Me._lblmade_0.Location = New System.Drawing.Point(56, 19)
        Me._lblmade_0.Name = "_lblmade_0"
        Me._lblmade_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblmade_0.Size = New System.Drawing.Size(93, 33)
        Me._lblmade_0.TabIndex = 29
        Me._lblmade_0.Text = "時間の間に"
        '
        '_lblmade_1
        '
        Me._lblmade_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me._lblmade_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblmade_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblmade_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblmade.SetIndex(Me._lblmade_1, CType(1, Short))
        Me._lblmade_1.Location = New System.Drawing.Point(56, 52)
        Me._lblmade_1.Name = "_lblmade_1"
        Me._lblmade_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblmade_1.Size = New System.Drawing.Size(93, 23)
        Me._lblmade_1.TabIndex = 28
        Me._lblmade_1.Text = "個ﾃﾞｰﾀをとる"
        '
        'chktimeset
        '
        Me.chktimeset.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chktimeset.Cursor = System.Windows.Forms.Cursors.Default
        Me.chktimeset.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chktimeset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chktimeset.Location = New System.Drawing.Point(16, 28)
        Me.chktimeset.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chktimeset.Name = "chktimeset"
        Me.chktimeset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chktimeset.Size = New System.Drawing.Size(184, 33)
        Me.chktimeset.TabIndex = 23
        Me.chktimeset.Text = "設定時間まで計測する"
        Me.chktimeset.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.cmdtimemade)
        Me.Frame3.Controls.Add(Me._lblrssel_4)
        Me.Frame3.Controls.Add(Me._lblrssel_5)
        Me.Frame3.Controls.Add(Me.lblitumade_0)
        Me.Frame3.Controls.Add(Me.lblitumade_1)
        Me.Frame3.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(14, 249)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(274, 191)
        Me.Frame3.TabIndex = 16
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Stsrt and end time"
        '
        'cmdtimemade
        '
        Me.cmdtimemade.BackColor = System.Drawing.SystemColors.Control
        Me.cmdtimemade.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdtimemade.Font = New System.Drawing.Font("Century", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdtimemade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdtimemade.Location = New System.Drawing.Point(11, 57)
        Me.cmdtimemade.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdtimemade.Name = "cmdtimemade"
        Me.cmdtimemade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdtimemade.Size = New System.Drawing.Size(61, 52)
        Me.cmdtimemade.TabIndex = 17
        Me.cmdtimemade.Text = "Cal"
        Me.cmdtimemade.UseVisualStyleBackColor = False
        '
        '_lblrssel_4
        '
        Me._lblrssel_4.BackColor = System.Drawing.Color.Transparent
        Me._lblrssel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblrssel_4.Font = New System.Drawing.Font("Century", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblrssel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblrssel.SetIndex(Me._lblrssel_4, CType(4, Short))
        Me._lblrssel_4.Location = New System.Drawing.Point(84, 72)
        Me._lblrssel_4.Name = "_lblrssel_4"
        Me._lblrssel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblrssel_4.Size = New System.Drawing.Size(43, 23)
        Me._lblrssel_4.TabIndex = 21
        Me._lblrssel_4.Text = "Start"
        Me._lblrssel_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblrssel_5
        '
        Me._lblrssel_5.BackColor = System.Drawing.Color.Transparent
        Me._lblrssel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblrssel_5.Font = New System.Drawing.Font("Century", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblrssel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblrssel.SetIndex(Me._lblrssel_5, CType(5, Short))
        Me._lblrssel_5.Location = New System.Drawing.Point(84, 141)
        Me._lblrssel_5.Name = "_lblrssel_5"
        Me._lblrssel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblrssel_5.Size = New System.Drawing.Size(43, 29)
        Me._lblrssel_5.TabIndex = 20
        Me._lblrssel_5.Text = "End"
        Me._lblrssel_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblitumade_0
        '
        Me.lblitumade_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblitumade_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblitumade_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblitumade_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblitumade_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblitumade.SetIndex(Me.lblitumade_0, CType(0, Short))
        Me.lblitumade_0.Location = New System.Drawing.Point(131, 57)
        Me.lblitumade_0.Name = "lblitumade_0"
        Me.lblitumade_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblitumade_0.Size = New System.Drawing.Size(135, 37)
        Me.lblitumade_0.TabIndex = 19
        Me.lblitumade_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblitumade_1
        '
        Me.lblitumade_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblitumade_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblitumade_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblitumade_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblitumade_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblitumade.SetIndex(Me.lblitumade_1, CType(1, Short))
        Me.lblitumade_1.Location = New System.Drawing.Point(131, 133)
        Me.lblitumade_1.Name = "lblitumade_1"
        Me.lblitumade_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblitumade_1.Size = New System.Drawing.Size(135, 37)
        Me.lblitumade_1.TabIndex = 18
        Me.lblitumade_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.txtvmnum)
        Me.Frame2.Controls.Add(Me.txtvmtime)
        Me.Frame2.Controls.Add(Me._lblrssel_0)
        Me.Frame2.Controls.Add(Me._lblrssel_1)
        Me.Frame2.Controls.Add(Me.lblrssel_3)
        Me.Frame2.Font = New System.Drawing.Font("Century", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 9)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(272, 217)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Measurement condition"
        '
        'txtvmnum
        '
        Me.txtvmnum.Font = New System.Drawing.Font("Century", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvmnum.Location = New System.Drawing.Point(121, 157)
        Me.txtvmnum.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtvmnum.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.txtvmnum.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtvmnum.Name = "txtvmnum"
        Me.txtvmnum.Size = New System.Drawing.Size(94, 30)
        Me.txtvmnum.TabIndex = 17
        Me.txtvmnum.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txtvmtime
        '
        Me.txtvmtime.Font = New System.Drawing.Font("Century", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvmtime.Location = New System.Drawing.Point(121, 71)
        Me.txtvmtime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtvmtime.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.txtvmtime.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtvmtime.Name = "txtvmtime"
        Me.txtvmtime.Size = New System.Drawing.Size(65, 30)
        Me.txtvmtime.TabIndex = 16
        Me.txtvmtime.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        '_lblrssel_0
        '
        Me._lblrssel_0.BackColor = System.Drawing.Color.Transparent
        Me._lblrssel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblrssel_0.Font = New System.Drawing.Font("Century", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblrssel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblrssel.SetIndex(Me._lblrssel_0, CType(0, Short))
        Me._lblrssel_0.Location = New System.Drawing.Point(17, 33)
        Me._lblrssel_0.Name = "_lblrssel_0"
        Me._lblrssel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblrssel_0.Size = New System.Drawing.Size(235, 23)
        Me._lblrssel_0.TabIndex = 15
        Me._lblrssel_0.Text = "Measurement interval"
        '
        '_lblrssel_1
        '
        Me._lblrssel_1.BackColor = System.Drawing.Color.Transparent
        Me._lblrssel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblrssel_1.Font = New System.Drawing.Font("Century", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblrssel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblrssel.SetIndex(Me._lblrssel_1, CType(1, Short))
        Me._lblrssel_1.Location = New System.Drawing.Point(14, 128)
        Me._lblrssel_1.Name = "_lblrssel_1"
        Me._lblrssel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblrssel_1.Size = New System.Drawing.Size(252, 23)
        Me._lblrssel_1.TabIndex = 14
        Me._lblrssel_1.Text = "Measurement number of times"
        '
        'lblrssel_3
        '
        Me.lblrssel_3.BackColor = System.Drawing.Color.Transparent
        Me.lblrssel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblrssel_3.Font = New System.Drawing.Font("Century", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrssel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblrssel.SetIndex(Me.lblrssel_3, CType(3, Short))
        Me.lblrssel_3.Location = New System.Drawing.Point(192, 78)
        Me.lblrssel_3.Name = "lblrssel_3"
        Me.lblrssel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblrssel_3.Size = New System.Drawing.Size(66, 23)
        Me.lblrssel_3.TabIndex = 12
        Me.lblrssel_3.Text = "Second"
        '
        'Method
        '
        Me.Method.BackColor = System.Drawing.Color.White
        Me.Method.Controls.Add(Me.GroupBox2)
        Me.Method.Controls.Add(Me.optsoku_3)
        Me.Method.Controls.Add(Me.optsoku_4)
        Me.Method.Controls.Add(Me.optsoku_2)
        Me.Method.Controls.Add(Me.optsoku_1)
        Me.Method.Controls.Add(Me.optsoku_0)
        Me.Method.Font = New System.Drawing.Font("Century", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Method.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Method.Location = New System.Drawing.Point(303, 11)
        Me.Method.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Method.Name = "Method"
        Me.Method.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Method.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Method.Size = New System.Drawing.Size(242, 429)
        Me.Method.TabIndex = 1
        Me.Method.TabStop = False
        Me.Method.Text = "Measurement method"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.UpDownAve)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 310)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(163, 109)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Average number"
        '
        'UpDownAve
        '
        Me.UpDownAve.Font = New System.Drawing.Font("Century", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownAve.Location = New System.Drawing.Point(22, 43)
        Me.UpDownAve.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.UpDownAve.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownAve.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.UpDownAve.Name = "UpDownAve"
        Me.UpDownAve.Size = New System.Drawing.Size(75, 30)
        Me.UpDownAve.TabIndex = 7
        Me.UpDownAve.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'optsoku_3
        '
        Me.optsoku_3.BackColor = System.Drawing.Color.Transparent
        Me.optsoku_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optsoku_3.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optsoku_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optsoku_3.Location = New System.Drawing.Point(7, 76)
        Me.optsoku_3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.optsoku_3.Name = "optsoku_3"
        Me.optsoku_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optsoku_3.Size = New System.Drawing.Size(122, 33)
        Me.optsoku_3.TabIndex = 5
        Me.optsoku_3.TabStop = True
        Me.optsoku_3.Text = "Minute time"
        Me.optsoku_3.UseVisualStyleBackColor = False
        '
        'optsoku_4
        '
        Me.optsoku_4.BackColor = System.Drawing.Color.Transparent
        Me.optsoku_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optsoku_4.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optsoku_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optsoku.SetIndex(Me.optsoku_4, CType(4, Short))
        Me.optsoku_4.Location = New System.Drawing.Point(6, 236)
        Me.optsoku_4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.optsoku_4.Name = "optsoku_4"
        Me.optsoku_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optsoku_4.Size = New System.Drawing.Size(182, 55)
        Me.optsoku_4.TabIndex = 6
        Me.optsoku_4.TabStop = True
        Me.optsoku_4.Text = "Moving average(minute) "
        Me.optsoku_4.UseVisualStyleBackColor = False
        '
        'optsoku_2
        '
        Me.optsoku_2.BackColor = System.Drawing.Color.Transparent
        Me.optsoku_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optsoku_2.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optsoku_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optsoku.SetIndex(Me.optsoku_2, CType(2, Short))
        Me.optsoku_2.Location = New System.Drawing.Point(7, 126)
        Me.optsoku_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.optsoku_2.Name = "optsoku_2"
        Me.optsoku_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optsoku_2.Size = New System.Drawing.Size(175, 33)
        Me.optsoku_2.TabIndex = 4
        Me.optsoku_2.TabStop = True
        Me.optsoku_2.Text = "Continue(second)"
        Me.optsoku_2.UseVisualStyleBackColor = False
        '
        'optsoku_1
        '
        Me.optsoku_1.BackColor = System.Drawing.Color.Transparent
        Me.optsoku_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optsoku_1.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optsoku_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optsoku.SetIndex(Me.optsoku_1, CType(1, Short))
        Me.optsoku_1.Location = New System.Drawing.Point(6, 177)
        Me.optsoku_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.optsoku_1.Name = "optsoku_1"
        Me.optsoku_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optsoku_1.Size = New System.Drawing.Size(182, 51)
        Me.optsoku_1.TabIndex = 3
        Me.optsoku_1.TabStop = True
        Me.optsoku_1.Text = "Moving average(second) "
        Me.optsoku_1.UseVisualStyleBackColor = False
        '
        'optsoku_0
        '
        Me.optsoku_0.BackColor = System.Drawing.Color.Transparent
        Me.optsoku_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optsoku_0.Font = New System.Drawing.Font("Century", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optsoku_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optsoku.SetIndex(Me.optsoku_0, CType(0, Short))
        Me.optsoku_0.Location = New System.Drawing.Point(7, 32)
        Me.optsoku_0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.optsoku_0.Name = "optsoku_0"
        Me.optsoku_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optsoku_0.Size = New System.Drawing.Size(122, 33)
        Me.optsoku_0.TabIndex = 2
        Me.optsoku_0.TabStop = True
        Me.optsoku_0.Text = "Second time"
        Me.optsoku_0.UseVisualStyleBackColor = False
        '
        'cmdend
        '
        Me.cmdend.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdend.Location = New System.Drawing.Point(372, 527)
        Me.cmdend.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdend.Name = "cmdend"
        Me.cmdend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdend.Size = New System.Drawing.Size(113, 55)
        Me.cmdend.TabIndex = 0
        Me.cmdend.Text = "Close"
        Me.cmdend.UseVisualStyleBackColor = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Save Place"
        '
        'FrmRsSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(559, 603)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Method)
        Me.Controls.Add(Me.cmdend)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Century", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(261, 143)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRsSelect"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Measurement condition"
        Me.TopMost = True
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.fmjikan.ResumeLayout(False)
        Me.fmjikan.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.txtvmnum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtvmtime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Method.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.UpDownAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblitumade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblmade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblrssel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optsoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UdCLabelArray, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
    Friend WithEvents txtvmnum As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtvmtime As System.Windows.Forms.NumericUpDown
    Public WithEvents optsoku_3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UpDownAve As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
#End Region
End Class
