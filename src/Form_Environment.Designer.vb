<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Environment
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は Dispose をオーバーライドしてコンポーネントリストをクリーンアップします。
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
	Public WithEvents Combo_Function_7 As System.Windows.Forms.ComboBox
	Public WithEvents Combo_Function_6 As System.Windows.Forms.ComboBox
	Public WithEvents Combo_Function_5 As System.Windows.Forms.ComboBox
	Public WithEvents Combo_Function_4 As System.Windows.Forms.ComboBox
	Public WithEvents Combo_Function_3 As System.Windows.Forms.ComboBox
	Public WithEvents Combo_Function_2 As System.Windows.Forms.ComboBox
	Public WithEvents Combo_Function_1 As System.Windows.Forms.ComboBox
	Public WithEvents Combo_Function_0 As System.Windows.Forms.ComboBox
	Public WithEvents Button_Close As System.Windows.Forms.Button
	Public WithEvents Label_Pulse As System.Windows.Forms.Label
	Public WithEvents Label_Minus_7 As System.Windows.Forms.Label
	Public WithEvents Label_Minus_6 As System.Windows.Forms.Label
	Public WithEvents Label_Minus_5 As System.Windows.Forms.Label
	Public WithEvents Label_Minus_4 As System.Windows.Forms.Label
	Public WithEvents Label_Minus_3 As System.Windows.Forms.Label
	Public WithEvents Label_Minus_2 As System.Windows.Forms.Label
	Public WithEvents Label_Minus_1 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_7 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_6 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_5 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_4 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_3 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_2 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_1 As System.Windows.Forms.Label
	Public WithEvents Label_Minus_0 As System.Windows.Forms.Label
	Public WithEvents _Label_Byo_0 As System.Windows.Forms.Label
	Public WithEvents Label_Program As System.Windows.Forms.Label
	Public WithEvents _Label_No_7 As System.Windows.Forms.Label
	Public WithEvents _Label_No_6 As System.Windows.Forms.Label
	Public WithEvents _Label_No_5 As System.Windows.Forms.Label
	Public WithEvents _Label_No_4 As System.Windows.Forms.Label
	Public WithEvents _Label_No_3 As System.Windows.Forms.Label
	Public WithEvents _Label_No_2 As System.Windows.Forms.Label
	Public WithEvents _Label_No_1 As System.Windows.Forms.Label
	Public WithEvents _Label_No_0 As System.Windows.Forms.Label
	Public WithEvents Label_KairoNo As System.Windows.Forms.Label
	Public WithEvents Label_Titile As System.Windows.Forms.Label
	'注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Environment))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Combo_Function_7 = New System.Windows.Forms.ComboBox()
        Me.Combo_Function_6 = New System.Windows.Forms.ComboBox()
        Me.Combo_Function_5 = New System.Windows.Forms.ComboBox()
        Me.Combo_Function_4 = New System.Windows.Forms.ComboBox()
        Me.Combo_Function_3 = New System.Windows.Forms.ComboBox()
        Me.Combo_Function_2 = New System.Windows.Forms.ComboBox()
        Me.Combo_Function_1 = New System.Windows.Forms.ComboBox()
        Me.Combo_Function_0 = New System.Windows.Forms.ComboBox()
        Me.Label_Pulse = New System.Windows.Forms.Label()
        Me.Label_Minus_7 = New System.Windows.Forms.Label()
        Me.Label_Minus_6 = New System.Windows.Forms.Label()
        Me.Label_Minus_5 = New System.Windows.Forms.Label()
        Me.Label_Minus_4 = New System.Windows.Forms.Label()
        Me.Label_Minus_3 = New System.Windows.Forms.Label()
        Me.Label_Minus_2 = New System.Windows.Forms.Label()
        Me.Label_Minus_1 = New System.Windows.Forms.Label()
        Me._Label_Byo_7 = New System.Windows.Forms.Label()
        Me._Label_Byo_6 = New System.Windows.Forms.Label()
        Me._Label_Byo_5 = New System.Windows.Forms.Label()
        Me._Label_Byo_4 = New System.Windows.Forms.Label()
        Me._Label_Byo_3 = New System.Windows.Forms.Label()
        Me._Label_Byo_2 = New System.Windows.Forms.Label()
        Me._Label_Byo_1 = New System.Windows.Forms.Label()
        Me.Label_Minus_0 = New System.Windows.Forms.Label()
        Me._Label_Byo_0 = New System.Windows.Forms.Label()
        Me.Label_Program = New System.Windows.Forms.Label()
        Me._Label_No_7 = New System.Windows.Forms.Label()
        Me._Label_No_6 = New System.Windows.Forms.Label()
        Me._Label_No_5 = New System.Windows.Forms.Label()
        Me._Label_No_4 = New System.Windows.Forms.Label()
        Me._Label_No_3 = New System.Windows.Forms.Label()
        Me._Label_No_2 = New System.Windows.Forms.Label()
        Me._Label_No_1 = New System.Windows.Forms.Label()
        Me._Label_No_0 = New System.Windows.Forms.Label()
        Me.Label_KairoNo = New System.Windows.Forms.Label()
        Me.Label_Titile = New System.Windows.Forms.Label()
        Me.nudTextFunc0 = New System.Windows.Forms.NumericUpDown()
        Me.nudTextFunc1 = New System.Windows.Forms.NumericUpDown()
        Me.nudTextFunc2 = New System.Windows.Forms.NumericUpDown()
        Me.nudTextFunc3 = New System.Windows.Forms.NumericUpDown()
        Me.nudTextFunc4 = New System.Windows.Forms.NumericUpDown()
        Me.nudTextFunc5 = New System.Windows.Forms.NumericUpDown()
        Me.nudTextFunc6 = New System.Windows.Forms.NumericUpDown()
        Me.nudTextFunc7 = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.nudTextFunc0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextFunc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextFunc2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextFunc3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextFunc4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextFunc5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextFunc6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextFunc7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Close
        '
        Me.Button_Close.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Close.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Close.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Close.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Close.Location = New System.Drawing.Point(520, 24)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Close.Size = New System.Drawing.Size(97, 33)
        Me.Button_Close.TabIndex = 45
        Me.Button_Close.Text = "閉じる (&X)"
        Me.ToolTip1.SetToolTip(Me.Button_Close, "設定を保存してメイン画面に戻ります。")
        Me.Button_Close.UseVisualStyleBackColor = False
        '
        'Combo_Function_7
        '
        Me.Combo_Function_7.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_7.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_7.Location = New System.Drawing.Point(160, 352)
        Me.Combo_Function_7.Name = "Combo_Function_7"
        Me.Combo_Function_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_7.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_7.TabIndex = 20
        '
        'Combo_Function_6
        '
        Me.Combo_Function_6.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_6.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_6.Location = New System.Drawing.Point(160, 320)
        Me.Combo_Function_6.Name = "Combo_Function_6"
        Me.Combo_Function_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_6.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_6.TabIndex = 18
        '
        'Combo_Function_5
        '
        Me.Combo_Function_5.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_5.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_5.Location = New System.Drawing.Point(160, 288)
        Me.Combo_Function_5.Name = "Combo_Function_5"
        Me.Combo_Function_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_5.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_5.TabIndex = 16
        '
        'Combo_Function_4
        '
        Me.Combo_Function_4.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_4.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_4.Location = New System.Drawing.Point(160, 256)
        Me.Combo_Function_4.Name = "Combo_Function_4"
        Me.Combo_Function_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_4.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_4.TabIndex = 14
        '
        'Combo_Function_3
        '
        Me.Combo_Function_3.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_3.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_3.Location = New System.Drawing.Point(160, 224)
        Me.Combo_Function_3.Name = "Combo_Function_3"
        Me.Combo_Function_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_3.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_3.TabIndex = 12
        '
        'Combo_Function_2
        '
        Me.Combo_Function_2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_2.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_2.Location = New System.Drawing.Point(160, 192)
        Me.Combo_Function_2.Name = "Combo_Function_2"
        Me.Combo_Function_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_2.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_2.TabIndex = 10
        '
        'Combo_Function_1
        '
        Me.Combo_Function_1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_1.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_1.Location = New System.Drawing.Point(160, 160)
        Me.Combo_Function_1.Name = "Combo_Function_1"
        Me.Combo_Function_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_1.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_1.TabIndex = 8
        '
        'Combo_Function_0
        '
        Me.Combo_Function_0.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Function_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Function_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Function_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Function_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Function_0.Items.AddRange(New Object() {"", "報時", "チャイム", "タイマ", "繰返し"})
        Me.Combo_Function_0.Location = New System.Drawing.Point(160, 128)
        Me.Combo_Function_0.Name = "Combo_Function_0"
        Me.Combo_Function_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Function_0.Size = New System.Drawing.Size(137, 21)
        Me.Combo_Function_0.TabIndex = 6
        '
        'Label_Pulse
        '
        Me.Label_Pulse.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Pulse.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Pulse.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Pulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Pulse.Location = New System.Drawing.Point(312, 96)
        Me.Label_Pulse.Name = "Label_Pulse"
        Me.Label_Pulse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Pulse.Size = New System.Drawing.Size(169, 17)
        Me.Label_Pulse.TabIndex = 4
        Me.Label_Pulse.Text = "出力時間／チャイム起動時間"
        Me.Label_Pulse.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Minus_7
        '
        Me.Label_Minus_7.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_7.Location = New System.Drawing.Point(349, 355)
        Me.Label_Minus_7.Name = "Label_Minus_7"
        Me.Label_Minus_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_7.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_7.TabIndex = 42
        Me.Label_Minus_7.Text = "－"
        '
        'Label_Minus_6
        '
        Me.Label_Minus_6.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_6.Location = New System.Drawing.Point(349, 323)
        Me.Label_Minus_6.Name = "Label_Minus_6"
        Me.Label_Minus_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_6.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_6.TabIndex = 39
        Me.Label_Minus_6.Text = "－"
        '
        'Label_Minus_5
        '
        Me.Label_Minus_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_5.Location = New System.Drawing.Point(349, 291)
        Me.Label_Minus_5.Name = "Label_Minus_5"
        Me.Label_Minus_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_5.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_5.TabIndex = 36
        Me.Label_Minus_5.Text = "－"
        '
        'Label_Minus_4
        '
        Me.Label_Minus_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_4.Location = New System.Drawing.Point(349, 259)
        Me.Label_Minus_4.Name = "Label_Minus_4"
        Me.Label_Minus_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_4.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_4.TabIndex = 33
        Me.Label_Minus_4.Text = "－"
        '
        'Label_Minus_3
        '
        Me.Label_Minus_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_3.Location = New System.Drawing.Point(349, 227)
        Me.Label_Minus_3.Name = "Label_Minus_3"
        Me.Label_Minus_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_3.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_3.TabIndex = 30
        Me.Label_Minus_3.Text = "－"
        '
        'Label_Minus_2
        '
        Me.Label_Minus_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_2.Location = New System.Drawing.Point(349, 195)
        Me.Label_Minus_2.Name = "Label_Minus_2"
        Me.Label_Minus_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_2.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_2.TabIndex = 27
        Me.Label_Minus_2.Text = "－"
        '
        'Label_Minus_1
        '
        Me.Label_Minus_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_1.Location = New System.Drawing.Point(349, 163)
        Me.Label_Minus_1.Name = "Label_Minus_1"
        Me.Label_Minus_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_1.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_1.TabIndex = 24
        Me.Label_Minus_1.Text = "－"
        '
        '_Label_Byo_7
        '
        Me._Label_Byo_7.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_7.Location = New System.Drawing.Point(421, 356)
        Me._Label_Byo_7.Name = "_Label_Byo_7"
        Me._Label_Byo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_7.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_7.TabIndex = 44
        Me._Label_Byo_7.Text = "秒"
        '
        '_Label_Byo_6
        '
        Me._Label_Byo_6.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_6.Location = New System.Drawing.Point(421, 324)
        Me._Label_Byo_6.Name = "_Label_Byo_6"
        Me._Label_Byo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_6.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_6.TabIndex = 41
        Me._Label_Byo_6.Text = "秒"
        '
        '_Label_Byo_5
        '
        Me._Label_Byo_5.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_5.Location = New System.Drawing.Point(421, 292)
        Me._Label_Byo_5.Name = "_Label_Byo_5"
        Me._Label_Byo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_5.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_5.TabIndex = 38
        Me._Label_Byo_5.Text = "秒"
        '
        '_Label_Byo_4
        '
        Me._Label_Byo_4.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_4.Location = New System.Drawing.Point(421, 260)
        Me._Label_Byo_4.Name = "_Label_Byo_4"
        Me._Label_Byo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_4.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_4.TabIndex = 35
        Me._Label_Byo_4.Text = "秒"
        '
        '_Label_Byo_3
        '
        Me._Label_Byo_3.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_3.Location = New System.Drawing.Point(421, 228)
        Me._Label_Byo_3.Name = "_Label_Byo_3"
        Me._Label_Byo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_3.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_3.TabIndex = 32
        Me._Label_Byo_3.Text = "秒"
        '
        '_Label_Byo_2
        '
        Me._Label_Byo_2.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_2.Location = New System.Drawing.Point(421, 196)
        Me._Label_Byo_2.Name = "_Label_Byo_2"
        Me._Label_Byo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_2.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_2.TabIndex = 29
        Me._Label_Byo_2.Text = "秒"
        '
        '_Label_Byo_1
        '
        Me._Label_Byo_1.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_1.Location = New System.Drawing.Point(421, 164)
        Me._Label_Byo_1.Name = "_Label_Byo_1"
        Me._Label_Byo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_1.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_1.TabIndex = 26
        Me._Label_Byo_1.Text = "秒"
        '
        'Label_Minus_0
        '
        Me.Label_Minus_0.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minus_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Minus_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Minus_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Minus_0.Location = New System.Drawing.Point(349, 131)
        Me.Label_Minus_0.Name = "Label_Minus_0"
        Me.Label_Minus_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Minus_0.Size = New System.Drawing.Size(17, 17)
        Me.Label_Minus_0.TabIndex = 21
        Me.Label_Minus_0.Text = "－"
        '
        '_Label_Byo_0
        '
        Me._Label_Byo_0.BackColor = System.Drawing.Color.Transparent
        Me._Label_Byo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Byo_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Byo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label_Byo_0.Location = New System.Drawing.Point(421, 132)
        Me._Label_Byo_0.Name = "_Label_Byo_0"
        Me._Label_Byo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Byo_0.Size = New System.Drawing.Size(25, 25)
        Me._Label_Byo_0.TabIndex = 23
        Me._Label_Byo_0.Text = "秒"
        '
        'Label_Program
        '
        Me.Label_Program.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Program.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Program.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Program.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Program.Location = New System.Drawing.Point(160, 96)
        Me.Label_Program.Name = "Label_Program"
        Me.Label_Program.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Program.Size = New System.Drawing.Size(121, 17)
        Me.Label_Program.TabIndex = 3
        Me.Label_Program.Text = "プログラムの種類"
        Me.Label_Program.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_7
        '
        Me._Label_No_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_7.ForeColor = System.Drawing.Color.Black
        Me._Label_No_7.Location = New System.Drawing.Point(64, 352)
        Me._Label_No_7.Name = "_Label_No_7"
        Me._Label_No_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_7.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_7.TabIndex = 19
        Me._Label_No_7.Text = "8"
        Me._Label_No_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_6
        '
        Me._Label_No_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_6.ForeColor = System.Drawing.Color.Black
        Me._Label_No_6.Location = New System.Drawing.Point(64, 320)
        Me._Label_No_6.Name = "_Label_No_6"
        Me._Label_No_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_6.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_6.TabIndex = 17
        Me._Label_No_6.Text = "7"
        Me._Label_No_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_5
        '
        Me._Label_No_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_5.ForeColor = System.Drawing.Color.Black
        Me._Label_No_5.Location = New System.Drawing.Point(64, 288)
        Me._Label_No_5.Name = "_Label_No_5"
        Me._Label_No_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_5.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_5.TabIndex = 15
        Me._Label_No_5.Text = "6"
        Me._Label_No_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_4
        '
        Me._Label_No_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_4.ForeColor = System.Drawing.Color.Black
        Me._Label_No_4.Location = New System.Drawing.Point(64, 256)
        Me._Label_No_4.Name = "_Label_No_4"
        Me._Label_No_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_4.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_4.TabIndex = 13
        Me._Label_No_4.Text = "5"
        Me._Label_No_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_3
        '
        Me._Label_No_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_3.ForeColor = System.Drawing.Color.Black
        Me._Label_No_3.Location = New System.Drawing.Point(64, 224)
        Me._Label_No_3.Name = "_Label_No_3"
        Me._Label_No_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_3.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_3.TabIndex = 11
        Me._Label_No_3.Text = "4"
        Me._Label_No_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_2
        '
        Me._Label_No_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_2.ForeColor = System.Drawing.Color.Black
        Me._Label_No_2.Location = New System.Drawing.Point(64, 192)
        Me._Label_No_2.Name = "_Label_No_2"
        Me._Label_No_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_2.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_2.TabIndex = 9
        Me._Label_No_2.Text = "3"
        Me._Label_No_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_1
        '
        Me._Label_No_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_1.ForeColor = System.Drawing.Color.Black
        Me._Label_No_1.Location = New System.Drawing.Point(64, 160)
        Me._Label_No_1.Name = "_Label_No_1"
        Me._Label_No_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_1.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_1.TabIndex = 7
        Me._Label_No_1.Text = "2"
        Me._Label_No_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_No_0
        '
        Me._Label_No_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Label_No_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_No_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_No_0.ForeColor = System.Drawing.Color.Black
        Me._Label_No_0.Location = New System.Drawing.Point(64, 128)
        Me._Label_No_0.Name = "_Label_No_0"
        Me._Label_No_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_No_0.Size = New System.Drawing.Size(49, 20)
        Me._Label_No_0.TabIndex = 5
        Me._Label_No_0.Text = "1"
        Me._Label_No_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_KairoNo
        '
        Me.Label_KairoNo.BackColor = System.Drawing.SystemColors.Control
        Me.Label_KairoNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_KairoNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_KairoNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_KairoNo.Location = New System.Drawing.Point(60, 96)
        Me.Label_KairoNo.Name = "Label_KairoNo"
        Me.Label_KairoNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_KairoNo.Size = New System.Drawing.Size(61, 17)
        Me.Label_KairoNo.TabIndex = 2
        Me.Label_KairoNo.Text = "回路番号"
        Me.Label_KairoNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Titile
        '
        Me.Label_Titile.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Titile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Titile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Titile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Titile.Location = New System.Drawing.Point(32, 24)
        Me.Label_Titile.Name = "Label_Titile"
        Me.Label_Titile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Titile.Size = New System.Drawing.Size(113, 25)
        Me.Label_Titile.TabIndex = 0
        Me.Label_Titile.Text = "初　期　設　定"
        '
        'nudTextFunc0
        '
        Me.nudTextFunc0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc0.Location = New System.Drawing.Point(368, 129)
        Me.nudTextFunc0.Name = "nudTextFunc0"
        Me.nudTextFunc0.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc0.TabIndex = 22
        '
        'nudTextFunc1
        '
        Me.nudTextFunc1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc1.Location = New System.Drawing.Point(368, 160)
        Me.nudTextFunc1.Name = "nudTextFunc1"
        Me.nudTextFunc1.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc1.TabIndex = 25
        '
        'nudTextFunc2
        '
        Me.nudTextFunc2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc2.Location = New System.Drawing.Point(367, 193)
        Me.nudTextFunc2.Name = "nudTextFunc2"
        Me.nudTextFunc2.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc2.TabIndex = 28
        '
        'nudTextFunc3
        '
        Me.nudTextFunc3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc3.Location = New System.Drawing.Point(367, 225)
        Me.nudTextFunc3.Name = "nudTextFunc3"
        Me.nudTextFunc3.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc3.TabIndex = 31
        '
        'nudTextFunc4
        '
        Me.nudTextFunc4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc4.Location = New System.Drawing.Point(367, 257)
        Me.nudTextFunc4.Name = "nudTextFunc4"
        Me.nudTextFunc4.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc4.TabIndex = 34
        '
        'nudTextFunc5
        '
        Me.nudTextFunc5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc5.Location = New System.Drawing.Point(367, 288)
        Me.nudTextFunc5.Name = "nudTextFunc5"
        Me.nudTextFunc5.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc5.TabIndex = 37
        '
        'nudTextFunc6
        '
        Me.nudTextFunc6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc6.Location = New System.Drawing.Point(367, 320)
        Me.nudTextFunc6.Name = "nudTextFunc6"
        Me.nudTextFunc6.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc6.TabIndex = 40
        '
        'nudTextFunc7
        '
        Me.nudTextFunc7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTextFunc7.Location = New System.Drawing.Point(367, 353)
        Me.nudTextFunc7.Name = "nudTextFunc7"
        Me.nudTextFunc7.Size = New System.Drawing.Size(48, 20)
        Me.nudTextFunc7.TabIndex = 43
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(35, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(582, 1)
        Me.Panel1.TabIndex = 1
        '
        'Form_Environment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(644, 408)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.nudTextFunc7)
        Me.Controls.Add(Me.nudTextFunc6)
        Me.Controls.Add(Me.nudTextFunc5)
        Me.Controls.Add(Me.nudTextFunc4)
        Me.Controls.Add(Me.nudTextFunc3)
        Me.Controls.Add(Me.nudTextFunc2)
        Me.Controls.Add(Me.nudTextFunc1)
        Me.Controls.Add(Me.nudTextFunc0)
        Me.Controls.Add(Me.Combo_Function_7)
        Me.Controls.Add(Me.Combo_Function_6)
        Me.Controls.Add(Me.Combo_Function_5)
        Me.Controls.Add(Me.Combo_Function_4)
        Me.Controls.Add(Me.Combo_Function_3)
        Me.Controls.Add(Me.Combo_Function_2)
        Me.Controls.Add(Me.Combo_Function_1)
        Me.Controls.Add(Me.Combo_Function_0)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Label_Pulse)
        Me.Controls.Add(Me.Label_Minus_7)
        Me.Controls.Add(Me.Label_Minus_6)
        Me.Controls.Add(Me.Label_Minus_5)
        Me.Controls.Add(Me.Label_Minus_4)
        Me.Controls.Add(Me.Label_Minus_3)
        Me.Controls.Add(Me.Label_Minus_2)
        Me.Controls.Add(Me.Label_Minus_1)
        Me.Controls.Add(Me._Label_Byo_7)
        Me.Controls.Add(Me._Label_Byo_6)
        Me.Controls.Add(Me._Label_Byo_5)
        Me.Controls.Add(Me._Label_Byo_4)
        Me.Controls.Add(Me._Label_Byo_3)
        Me.Controls.Add(Me._Label_Byo_2)
        Me.Controls.Add(Me._Label_Byo_1)
        Me.Controls.Add(Me.Label_Minus_0)
        Me.Controls.Add(Me._Label_Byo_0)
        Me.Controls.Add(Me.Label_Program)
        Me.Controls.Add(Me._Label_No_7)
        Me.Controls.Add(Me._Label_No_6)
        Me.Controls.Add(Me._Label_No_5)
        Me.Controls.Add(Me._Label_No_4)
        Me.Controls.Add(Me._Label_No_3)
        Me.Controls.Add(Me._Label_No_2)
        Me.Controls.Add(Me._Label_No_1)
        Me.Controls.Add(Me._Label_No_0)
        Me.Controls.Add(Me.Label_KairoNo)
        Me.Controls.Add(Me.Label_Titile)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Environment"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "初期設定"
        CType(Me.nudTextFunc0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextFunc1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextFunc2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextFunc3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextFunc4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextFunc5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextFunc6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextFunc7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nudTextFunc0 As NumericUpDown
    Friend WithEvents nudTextFunc1 As NumericUpDown
    Friend WithEvents nudTextFunc2 As NumericUpDown
    Friend WithEvents nudTextFunc3 As NumericUpDown
    Friend WithEvents nudTextFunc4 As NumericUpDown
    Friend WithEvents nudTextFunc5 As NumericUpDown
    Friend WithEvents nudTextFunc6 As NumericUpDown
    Friend WithEvents nudTextFunc7 As NumericUpDown
    Friend WithEvents Panel1 As Panel
#End Region
End Class
