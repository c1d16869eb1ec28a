<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form_Print
#Region "Windows フォーム デザイナによって生成されたコード "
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
	Public WithEvents Button_Special As System.Windows.Forms.Button
	Public WithEvents Button_Year As System.Windows.Forms.Button
	Public WithEvents Button_Week As System.Windows.Forms.Button
	Public WithEvents Combo_Circuit As System.Windows.Forms.ComboBox
	Public WithEvents Button_Close As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label_Mode As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label_Circuit As System.Windows.Forms.Label
	Public WithEvents Label_Titile As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Print))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Button_Special = New System.Windows.Forms.Button()
		Me.Button_Year = New System.Windows.Forms.Button()
		Me.Button_Week = New System.Windows.Forms.Button()
		Me.Combo_Circuit = New System.Windows.Forms.ComboBox()
		Me.Button_Close = New System.Windows.Forms.Button()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label_Mode = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label_Circuit = New System.Windows.Forms.Label()
		Me.Label_Titile = New System.Windows.Forms.Label()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.SuspendLayout()
		'
		'Button_Special
		'
		Me.Button_Special.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Special.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Special.Enabled = False
		Me.Button_Special.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Special.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Special.Location = New System.Drawing.Point(64, 296)
		Me.Button_Special.Name = "Button_Special"
		Me.Button_Special.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Special.Size = New System.Drawing.Size(161, 33)
		Me.Button_Special.TabIndex = 6
		Me.Button_Special.Text = "特殊プログラム印刷 (&S)"
		Me.ToolTip1.SetToolTip(Me.Button_Special, "設定済みの特殊プログラムを印刷します。")
		Me.Button_Special.UseVisualStyleBackColor = False
		'
		'Button_Year
		'
		Me.Button_Year.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Year.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Year.Enabled = False
		Me.Button_Year.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Year.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Year.Location = New System.Drawing.Point(64, 240)
		Me.Button_Year.Name = "Button_Year"
		Me.Button_Year.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Year.Size = New System.Drawing.Size(161, 33)
		Me.Button_Year.TabIndex = 5
		Me.Button_Year.Text = "年間プログラム印刷 (&Y)"
		Me.ToolTip1.SetToolTip(Me.Button_Year, "設定済みの年間プログラムを印刷します。")
		Me.Button_Year.UseVisualStyleBackColor = False
		'
		'Button_Week
		'
		Me.Button_Week.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Week.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Week.Enabled = False
		Me.Button_Week.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Week.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Week.Location = New System.Drawing.Point(64, 152)
		Me.Button_Week.Name = "Button_Week"
		Me.Button_Week.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Week.Size = New System.Drawing.Size(161, 33)
		Me.Button_Week.TabIndex = 4
		Me.Button_Week.Text = "週間プログラム印刷 (&W)"
		Me.ToolTip1.SetToolTip(Me.Button_Week, "設定済みの週間プログラムを印刷します。")
		Me.Button_Week.UseVisualStyleBackColor = False
		'
		'Combo_Circuit
		'
		Me.Combo_Circuit.BackColor = System.Drawing.SystemColors.Window
		Me.Combo_Circuit.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo_Circuit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo_Circuit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Combo_Circuit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo_Circuit.Location = New System.Drawing.Point(40, 96)
		Me.Combo_Circuit.Name = "Combo_Circuit"
		Me.Combo_Circuit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo_Circuit.Size = New System.Drawing.Size(57, 21)
		Me.Combo_Circuit.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.Combo_Circuit, "印刷する回路を選択します。")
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
		Me.Button_Close.TabIndex = 0
		Me.Button_Close.Text = "閉じる (&X)"
		Me.ToolTip1.SetToolTip(Me.Button_Close, "メイン画面へ戻ります。")
		Me.Button_Close.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(127, 72)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(121, 17)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "プログラムの種類"
		'
		'Label_Mode
		'
		Me.Label_Mode.BackColor = System.Drawing.Color.White
		Me.Label_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Mode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Mode.Location = New System.Drawing.Point(120, 96)
		Me.Label_Mode.Name = "Label_Mode"
		Me.Label_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Mode.Size = New System.Drawing.Size(113, 21)
		Me.Label_Mode.TabIndex = 10
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(240, 296)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(337, 33)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = "年間プログラムで指定した日付に実行される特殊プログラムを確認します。"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(240, 248)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(337, 17)
		Me.Label2.TabIndex = 8
		Me.Label2.Text = "日付ごとに設定した年間プログラムを確認します。"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(240, 160)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(329, 17)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "曜日ごとに設定した週間プログラムを確認します。"
		'
		'Label_Circuit
		'
		Me.Label_Circuit.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Circuit.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Circuit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Circuit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Circuit.Location = New System.Drawing.Point(40, 72)
		Me.Label_Circuit.Name = "Label_Circuit"
		Me.Label_Circuit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Circuit.Size = New System.Drawing.Size(49, 17)
		Me.Label_Circuit.TabIndex = 3
		Me.Label_Circuit.Text = "回　路"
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
		Me.Label_Titile.Size = New System.Drawing.Size(120, 25)
		Me.Label_Titile.TabIndex = 1
		Me.Label_Titile.Text = "プログラム印刷"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Location = New System.Drawing.Point(35, 63)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(582, 1)
		Me.Panel1.TabIndex = 89
		'
		'Form_Print
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(642, 406)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Button_Special)
		Me.Controls.Add(Me.Button_Year)
		Me.Controls.Add(Me.Button_Week)
		Me.Controls.Add(Me.Combo_Circuit)
		Me.Controls.Add(Me.Button_Close)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label_Mode)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label_Circuit)
		Me.Controls.Add(Me.Label_Titile)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form_Print"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "プログラム印刷"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region 
End Class
