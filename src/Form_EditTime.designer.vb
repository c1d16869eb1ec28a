<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form_EditTime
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
	Public WithEvents Check_Chime As System.Windows.Forms.CheckBox
	Public WithEvents Button_PlayChime As System.Windows.Forms.Button
	Public WithEvents Button_OK As System.Windows.Forms.Button
	Public WithEvents Button_Cancel As System.Windows.Forms.Button
	Public WithEvents Label_ChimeNo As System.Windows.Forms.Label
	Public WithEvents Label_Titile As System.Windows.Forms.Label
	Public WithEvents Label_ChimeEnd As System.Windows.Forms.Label
	Public WithEvents Label_Second As System.Windows.Forms.Label
	Public WithEvents Label_Minute As System.Windows.Forms.Label
	Public WithEvents Label_Hour As System.Windows.Forms.Label
	Public WithEvents Label_Time As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更可能です。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EditTime))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Check_Chime = New System.Windows.Forms.CheckBox()
		Me.Button_PlayChime = New System.Windows.Forms.Button()
		Me.Button_OK = New System.Windows.Forms.Button()
		Me.Button_Cancel = New System.Windows.Forms.Button()
		Me.nudHour = New System.Windows.Forms.NumericUpDown()
		Me.nudMinute = New System.Windows.Forms.NumericUpDown()
		Me.nudSecond = New System.Windows.Forms.NumericUpDown()
		Me.nudChime = New System.Windows.Forms.NumericUpDown()
		Me.Label_ChimeNo = New System.Windows.Forms.Label()
		Me.Label_Titile = New System.Windows.Forms.Label()
		Me.Label_ChimeEnd = New System.Windows.Forms.Label()
		Me.Label_Second = New System.Windows.Forms.Label()
		Me.Label_Minute = New System.Windows.Forms.Label()
		Me.Label_Hour = New System.Windows.Forms.Label()
		Me.Label_Time = New System.Windows.Forms.Label()
		Me.Panel1 = New System.Windows.Forms.Panel()
		CType(Me.nudHour, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudMinute, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudSecond, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudChime, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Check_Chime
		'
		Me.Check_Chime.BackColor = System.Drawing.SystemColors.Control
		Me.Check_Chime.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Check_Chime.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_Chime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check_Chime.Location = New System.Drawing.Point(264, 112)
		Me.Check_Chime.Name = "Check_Chime"
		Me.Check_Chime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check_Chime.Size = New System.Drawing.Size(17, 17)
		Me.Check_Chime.TabIndex = 13
		Me.ToolTip1.SetToolTip(Me.Check_Chime, "チャイムの鳴り終わり時刻を入力した時刻になるように調節します。")
		Me.Check_Chime.UseVisualStyleBackColor = False
		'
		'Button_PlayChime
		'
		Me.Button_PlayChime.BackColor = System.Drawing.SystemColors.Control
		Me.Button_PlayChime.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_PlayChime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_PlayChime.Image = CType(resources.GetObject("Button_PlayChime.Image"), System.Drawing.Image)
		Me.Button_PlayChime.Location = New System.Drawing.Point(121, 116)
		Me.Button_PlayChime.Name = "Button_PlayChime"
		Me.Button_PlayChime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_PlayChime.Size = New System.Drawing.Size(33, 25)
		Me.Button_PlayChime.TabIndex = 11
		Me.Button_PlayChime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.Button_PlayChime, "チャイムを試聴します。")
		Me.Button_PlayChime.UseVisualStyleBackColor = False
		'
		'Button_OK
		'
		Me.Button_OK.BackColor = System.Drawing.SystemColors.Control
		Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_OK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_OK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_OK.Location = New System.Drawing.Point(200, 160)
		Me.Button_OK.Name = "Button_OK"
		Me.Button_OK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_OK.Size = New System.Drawing.Size(89, 33)
		Me.Button_OK.TabIndex = 15
		Me.Button_OK.Text = "OK (&O)"
		Me.ToolTip1.SetToolTip(Me.Button_OK, "入力した内容を確定します。")
		Me.Button_OK.UseVisualStyleBackColor = False
		'
		'Button_Cancel
		'
		Me.Button_Cancel.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Cancel.CausesValidation = False
		Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Cancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Cancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Cancel.Location = New System.Drawing.Point(88, 160)
		Me.Button_Cancel.Name = "Button_Cancel"
		Me.Button_Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Cancel.Size = New System.Drawing.Size(89, 33)
		Me.Button_Cancel.TabIndex = 14
		Me.Button_Cancel.Text = "ｷｬﾝｾﾙ (&C)"
		Me.ToolTip1.SetToolTip(Me.Button_Cancel, "入力した内容をキャンセルします。")
		Me.Button_Cancel.UseVisualStyleBackColor = False
		'
		'nudHour
		'
		Me.nudHour.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.nudHour.Location = New System.Drawing.Point(64, 65)
		Me.nudHour.Name = "nudHour"
		Me.nudHour.Size = New System.Drawing.Size(49, 20)
		Me.nudHour.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.nudHour, "0～23時の範囲で入力します。")
		'
		'nudMinute
		'
		Me.nudMinute.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.nudMinute.Location = New System.Drawing.Point(143, 65)
		Me.nudMinute.Name = "nudMinute"
		Me.nudMinute.Size = New System.Drawing.Size(49, 20)
		Me.nudMinute.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.nudMinute, "0～59分の範囲で入力します。")
		'
		'nudSecond
		'
		Me.nudSecond.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.nudSecond.Location = New System.Drawing.Point(223, 65)
		Me.nudSecond.Name = "nudSecond"
		Me.nudSecond.Size = New System.Drawing.Size(49, 20)
		Me.nudSecond.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.nudSecond, "0～59秒の範囲で入力します。")
		'
		'nudChime
		'
		Me.nudChime.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.nudChime.Location = New System.Drawing.Point(65, 118)
		Me.nudChime.Name = "nudChime"
		Me.nudChime.Size = New System.Drawing.Size(49, 20)
		Me.nudChime.TabIndex = 10
		Me.ToolTip1.SetToolTip(Me.nudChime, "曲番号を1～7の範囲で入力します。")
		'
		'Label_ChimeNo
		'
		Me.Label_ChimeNo.BackColor = System.Drawing.SystemColors.Control
		Me.Label_ChimeNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_ChimeNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_ChimeNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_ChimeNo.Location = New System.Drawing.Point(19, 120)
		Me.Label_ChimeNo.Name = "Label_ChimeNo"
		Me.Label_ChimeNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_ChimeNo.Size = New System.Drawing.Size(48, 17)
		Me.Label_ChimeNo.TabIndex = 9
		Me.Label_ChimeNo.Text = "曲番号"
		'
		'Label_Titile
		'
		Me.Label_Titile.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label_Titile.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Titile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Titile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Titile.Location = New System.Drawing.Point(16, 16)
		Me.Label_Titile.Name = "Label_Titile"
		Me.Label_Titile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Titile.Size = New System.Drawing.Size(81, 25)
		Me.Label_Titile.TabIndex = 0
		Me.Label_Titile.Text = "時刻設定"
		'
		'Label_ChimeEnd
		'
		Me.Label_ChimeEnd.BackColor = System.Drawing.SystemColors.Control
		Me.Label_ChimeEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_ChimeEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_ChimeEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_ChimeEnd.Location = New System.Drawing.Point(176, 114)
		Me.Label_ChimeEnd.Name = "Label_ChimeEnd"
		Me.Label_ChimeEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_ChimeEnd.Size = New System.Drawing.Size(97, 17)
		Me.Label_ChimeEnd.TabIndex = 12
		Me.Label_ChimeEnd.Text = "鳴り終わり調節"
		'
		'Label_Second
		'
		Me.Label_Second.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Second.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Second.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Second.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Second.Location = New System.Drawing.Point(280, 72)
		Me.Label_Second.Name = "Label_Second"
		Me.Label_Second.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Second.Size = New System.Drawing.Size(17, 17)
		Me.Label_Second.TabIndex = 8
		Me.Label_Second.Text = "秒"
		'
		'Label_Minute
		'
		Me.Label_Minute.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Minute.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Minute.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Minute.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Minute.Location = New System.Drawing.Point(200, 72)
		Me.Label_Minute.Name = "Label_Minute"
		Me.Label_Minute.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Minute.Size = New System.Drawing.Size(17, 17)
		Me.Label_Minute.TabIndex = 6
		Me.Label_Minute.Text = "分"
		'
		'Label_Hour
		'
		Me.Label_Hour.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Hour.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Hour.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Hour.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Hour.Location = New System.Drawing.Point(120, 72)
		Me.Label_Hour.Name = "Label_Hour"
		Me.Label_Hour.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Hour.Size = New System.Drawing.Size(17, 17)
		Me.Label_Hour.TabIndex = 4
		Me.Label_Hour.Text = "時"
		'
		'Label_Time
		'
		Me.Label_Time.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Time.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Time.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Time.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Time.Location = New System.Drawing.Point(19, 67)
		Me.Label_Time.Name = "Label_Time"
		Me.Label_Time.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Time.Size = New System.Drawing.Size(33, 17)
		Me.Label_Time.TabIndex = 2
		Me.Label_Time.Text = "時刻"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Location = New System.Drawing.Point(19, 49)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(274, 1)
		Me.Panel1.TabIndex = 1
		'
		'Form_EditTime
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(312, 213)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.nudChime)
		Me.Controls.Add(Me.nudSecond)
		Me.Controls.Add(Me.nudMinute)
		Me.Controls.Add(Me.nudHour)
		Me.Controls.Add(Me.Check_Chime)
		Me.Controls.Add(Me.Button_PlayChime)
		Me.Controls.Add(Me.Button_OK)
		Me.Controls.Add(Me.Button_Cancel)
		Me.Controls.Add(Me.Label_ChimeNo)
		Me.Controls.Add(Me.Label_Titile)
		Me.Controls.Add(Me.Label_ChimeEnd)
		Me.Controls.Add(Me.Label_Second)
		Me.Controls.Add(Me.Label_Minute)
		Me.Controls.Add(Me.Label_Hour)
		Me.Controls.Add(Me.Label_Time)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form_EditTime"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "時刻設定"
		CType(Me.nudHour, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudMinute, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudSecond, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudChime, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents nudHour As System.Windows.Forms.NumericUpDown
	Friend WithEvents nudMinute As System.Windows.Forms.NumericUpDown
	Friend WithEvents nudSecond As System.Windows.Forms.NumericUpDown
	Friend WithEvents nudChime As System.Windows.Forms.NumericUpDown
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region
End Class
