<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SpecialSelect
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナーで必要です。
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
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Button_OK As System.Windows.Forms.Button
	Public WithEvents Button_Cancel As System.Windows.Forms.Button
	Public WithEvents Combo_Special As System.Windows.Forms.ComboBox
	Public WithEvents Option_Edit As System.Windows.Forms.RadioButton
	Public WithEvents Option_New As System.Windows.Forms.RadioButton
	Public WithEvents Label_Special As System.Windows.Forms.Label
	Public WithEvents Label_Titile As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SpecialSelect))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Button_OK = New System.Windows.Forms.Button
		Me.Button_Cancel = New System.Windows.Forms.Button
		Me.Combo_Special = New System.Windows.Forms.ComboBox
		Me.Option_Edit = New System.Windows.Forms.RadioButton
		Me.Option_New = New System.Windows.Forms.RadioButton
		Me.Label_Special = New System.Windows.Forms.Label
		Me.Label_Titile = New System.Windows.Forms.Label
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.SuspendLayout()
		'
		'Button_OK
		'
		Me.Button_OK.BackColor = System.Drawing.SystemColors.Control
		Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_OK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_OK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_OK.Location = New System.Drawing.Point(168, 152)
		Me.Button_OK.Name = "Button_OK"
		Me.Button_OK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_OK.Size = New System.Drawing.Size(89, 33)
		Me.Button_OK.TabIndex = 6
		Me.Button_OK.Text = "OK (&O)"
		Me.ToolTip1.SetToolTip(Me.Button_OK, "特殊プログラムを作成します。")
		Me.Button_OK.UseVisualStyleBackColor = False
		'
		'Button_Cancel
		'
		Me.Button_Cancel.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Cancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Cancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Cancel.Location = New System.Drawing.Point(56, 152)
		Me.Button_Cancel.Name = "Button_Cancel"
		Me.Button_Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Cancel.Size = New System.Drawing.Size(89, 33)
		Me.Button_Cancel.TabIndex = 5
		Me.Button_Cancel.Text = "ｷｬﾝｾﾙ (&C)"
		Me.ToolTip1.SetToolTip(Me.Button_Cancel, "画面を閉じます。")
		Me.Button_Cancel.UseVisualStyleBackColor = False
		'
		'Combo_Special
		'
		Me.Combo_Special.BackColor = System.Drawing.SystemColors.Window
		Me.Combo_Special.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo_Special.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo_Special.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Combo_Special.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo_Special.Location = New System.Drawing.Point(112, 112)
		Me.Combo_Special.Name = "Combo_Special"
		Me.Combo_Special.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo_Special.Size = New System.Drawing.Size(49, 21)
		Me.Combo_Special.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.Combo_Special, "特殊番号を選択します。")
		'
		'Option_Edit
		'
		Me.Option_Edit.BackColor = System.Drawing.SystemColors.Control
		Me.Option_Edit.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option_Edit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Option_Edit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option_Edit.Location = New System.Drawing.Point(32, 88)
		Me.Option_Edit.Name = "Option_Edit"
		Me.Option_Edit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option_Edit.Size = New System.Drawing.Size(209, 17)
		Me.Option_Edit.TabIndex = 2
		Me.Option_Edit.TabStop = True
		Me.Option_Edit.Text = "作成済みの特殊プログラムを編集"
		Me.Option_Edit.UseVisualStyleBackColor = False
		'
		'Option_New
		'
		Me.Option_New.BackColor = System.Drawing.SystemColors.Control
		Me.Option_New.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option_New.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Option_New.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option_New.Location = New System.Drawing.Point(32, 56)
		Me.Option_New.Name = "Option_New"
		Me.Option_New.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option_New.Size = New System.Drawing.Size(81, 17)
		Me.Option_New.TabIndex = 1
		Me.Option_New.TabStop = True
		Me.Option_New.Text = "新規作成"
		Me.Option_New.UseVisualStyleBackColor = False
		'
		'Label_Special
		'
		Me.Label_Special.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Special.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Special.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Special.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Special.Location = New System.Drawing.Point(43, 116)
		Me.Label_Special.Name = "Label_Special"
		Me.Label_Special.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Special.Size = New System.Drawing.Size(62, 17)
		Me.Label_Special.TabIndex = 4
		Me.Label_Special.Text = "特殊番号"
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
		Me.Label_Titile.Size = New System.Drawing.Size(153, 25)
		Me.Label_Titile.TabIndex = 0
		Me.Label_Titile.Text = "特殊プログラム作成"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Location = New System.Drawing.Point(16, 47)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(243, 1)
		Me.Panel1.TabIndex = 92
		'
		'Form_SpecialSelect
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(274, 199)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Button_OK)
		Me.Controls.Add(Me.Button_Cancel)
		Me.Controls.Add(Me.Combo_Special)
		Me.Controls.Add(Me.Option_Edit)
		Me.Controls.Add(Me.Option_New)
		Me.Controls.Add(Me.Label_Special)
		Me.Controls.Add(Me.Label_Titile)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form_SpecialSelect"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "特殊プログラム作成"
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region
End Class
