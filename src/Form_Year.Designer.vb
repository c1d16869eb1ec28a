<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Year
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
	Public WithEvents Button_DeleteYear As System.Windows.Forms.Button
	Public WithEvents Button_Special As System.Windows.Forms.Button
	Public WithEvents Combo_Circuit As System.Windows.Forms.ComboBox
	Public WithEvents Button_Close As System.Windows.Forms.Button
	Public WithEvents Label_ProgramCount As System.Windows.Forms.Label
	Public WithEvents Label_Rest As System.Windows.Forms.Label
	Public WithEvents Label_Info As System.Windows.Forms.Label
	Public WithEvents Label_Circuit As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label_Mode As System.Windows.Forms.Label
	Public WithEvents Label_Titile As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Year))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip()
		Me.Button_DeleteYear = New System.Windows.Forms.Button()
		Me.Button_Special = New System.Windows.Forms.Button()
		Me.Combo_Circuit = New System.Windows.Forms.ComboBox()
		Me.Button_Close = New System.Windows.Forms.Button()
		Me.Label_ProgramCount = New System.Windows.Forms.Label()
		Me.Label_Rest = New System.Windows.Forms.Label()
		Me.Label_Info = New System.Windows.Forms.Label()
		Me.Label_Circuit = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label_Mode = New System.Windows.Forms.Label()
		Me.Label_Titile = New System.Windows.Forms.Label()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.MonthCalendar1 = New SelleMex.KMPTCalendar()
		Me.Panel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Button_DeleteYear
		'
		Me.Button_DeleteYear.BackColor = System.Drawing.SystemColors.Control
		Me.Button_DeleteYear.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_DeleteYear.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_DeleteYear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_DeleteYear.Location = New System.Drawing.Point(685, 128)
		Me.Button_DeleteYear.Name = "Button_DeleteYear"
		Me.Button_DeleteYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_DeleteYear.Size = New System.Drawing.Size(107, 41)
		Me.Button_DeleteYear.TabIndex = 9
		Me.Button_DeleteYear.Text = "年間プログラム削除 (&D)"
		Me.ToolTip1.SetToolTip(Me.Button_DeleteYear, "設定済みの年間プログラムを削除します。")
		Me.Button_DeleteYear.UseVisualStyleBackColor = False
		'
		'Button_Special
		'
		Me.Button_Special.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Special.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Special.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Special.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Special.Location = New System.Drawing.Point(685, 175)
		Me.Button_Special.Name = "Button_Special"
		Me.Button_Special.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Special.Size = New System.Drawing.Size(107, 41)
		Me.Button_Special.TabIndex = 7
		Me.Button_Special.Text = "特殊プログラム作成 (&S)"
		Me.ToolTip1.SetToolTip(Me.Button_Special, "年間プログラムで日付に割り当てる特殊パターンの時刻を設定します。")
		Me.Button_Special.UseVisualStyleBackColor = False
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
		Me.Combo_Circuit.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.Combo_Circuit, "回路を選択します。")
		'
		'Button_Close
		'
		Me.Button_Close.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Close.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Close.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Close.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Close.Location = New System.Drawing.Point(693, 24)
		Me.Button_Close.Name = "Button_Close"
		Me.Button_Close.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Close.Size = New System.Drawing.Size(97, 33)
		Me.Button_Close.TabIndex = 3
		Me.Button_Close.Text = "閉じる (&X)"
		Me.ToolTip1.SetToolTip(Me.Button_Close, "メイン画面に戻ります。")
		Me.Button_Close.UseVisualStyleBackColor = False
		'
		'Label_ProgramCount
		'
		Me.Label_ProgramCount.BackColor = System.Drawing.SystemColors.Window
		Me.Label_ProgramCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label_ProgramCount.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_ProgramCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_ProgramCount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label_ProgramCount.Location = New System.Drawing.Point(705, 408)
		Me.Label_ProgramCount.Name = "Label_ProgramCount"
		Me.Label_ProgramCount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_ProgramCount.Size = New System.Drawing.Size(73, 17)
		Me.Label_ProgramCount.TabIndex = 10
		Me.Label_ProgramCount.Text = "500"
		Me.Label_ProgramCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.Label_ProgramCount, "年間プログラムの設定可能数です。毎年の設定はカウントされません。")
		'
		'Label_Rest
		'
		Me.Label_Rest.BackColor = System.Drawing.Color.Transparent
		Me.Label_Rest.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Rest.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Rest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Rest.Location = New System.Drawing.Point(697, 392)
		Me.Label_Rest.Name = "Label_Rest"
		Me.Label_Rest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Rest.Size = New System.Drawing.Size(89, 17)
		Me.Label_Rest.TabIndex = 11
		Me.Label_Rest.Text = "ﾌﾟﾛｸﾞﾗﾑ残量数"
		'
		'Label_Info
		'
		Me.Label_Info.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Info.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Info.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Info.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Info.Location = New System.Drawing.Point(256, 96)
		Me.Label_Info.Name = "Label_Info"
		Me.Label_Info.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Info.Size = New System.Drawing.Size(309, 17)
		Me.Label_Info.TabIndex = 8
		Me.Label_Info.Text = "年間プログラムを作成するには日付をクリックします"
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
		Me.Label_Circuit.TabIndex = 6
		Me.Label_Circuit.Text = "回　路"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(128, 72)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(121, 17)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "プログラムの種類"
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
		Me.Label_Mode.TabIndex = 4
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
		Me.Label_Titile.Size = New System.Drawing.Size(176, 25)
		Me.Label_Titile.TabIndex = 1
		Me.Label_Titile.Text = "年間プログラムの設定"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Location = New System.Drawing.Point(31, 63)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(758, 1)
		Me.Panel1.TabIndex = 88
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.MonthCalendar1)
		Me.Panel2.Location = New System.Drawing.Point(4, 128)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(675, 368)
		Me.Panel2.TabIndex = 89
		'
		'MonthCalendar1
		'
		Me.MonthCalendar1.BackColor = System.Drawing.SystemColors.Control
		Me.MonthCalendar1.CalendarDimensions = New System.Drawing.Size(3, 2)
		Me.MonthCalendar1.Location = New System.Drawing.Point(8, 0)
		Me.MonthCalendar1.MaxDate = New Date(2040, 12, 31, 0, 0, 0, 0)
		Me.MonthCalendar1.MaxSelectionCount = 180
		Me.MonthCalendar1.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
		Me.MonthCalendar1.Name = "MonthCalendar1"
		Me.MonthCalendar1.TabIndex = 14
		Me.MonthCalendar1.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		'
		'Form_Year
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(801, 502)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Button_DeleteYear)
		Me.Controls.Add(Me.Button_Special)
		Me.Controls.Add(Me.Combo_Circuit)
		Me.Controls.Add(Me.Button_Close)
		Me.Controls.Add(Me.Label_ProgramCount)
		Me.Controls.Add(Me.Label_Rest)
		Me.Controls.Add(Me.Label_Info)
		Me.Controls.Add(Me.Label_Circuit)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label_Mode)
		Me.Controls.Add(Me.Label_Titile)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form_Year"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "年間プログラム"
		Me.Panel2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents MonthCalendar1 As KMPTCalendar
#End Region 
End Class
