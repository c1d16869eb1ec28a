<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DeleteYear
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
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
	Public WithEvents Combo_Year As System.Windows.Forms.ComboBox
	Public WithEvents Option_Delete_Year As System.Windows.Forms.RadioButton
	Public WithEvents Option_Delete_All As System.Windows.Forms.RadioButton
	Public WithEvents Button_Cancel As System.Windows.Forms.Button
	Public WithEvents Button_OK As System.Windows.Forms.Button
	Public WithEvents Label_Circuit As System.Windows.Forms.Label
	Public WithEvents Label_CircuitNO As System.Windows.Forms.Label
	Public WithEvents Label_Titile As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DeleteYear))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Combo_Year = New System.Windows.Forms.ComboBox
		Me.Option_Delete_Year = New System.Windows.Forms.RadioButton
		Me.Option_Delete_All = New System.Windows.Forms.RadioButton
		Me.Button_Cancel = New System.Windows.Forms.Button
		Me.Button_OK = New System.Windows.Forms.Button
		Me.Label_Circuit = New System.Windows.Forms.Label
		Me.Label_CircuitNO = New System.Windows.Forms.Label
		Me.Label_Titile = New System.Windows.Forms.Label
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.SuspendLayout()
		'
		'Combo_Year
		'
		Me.Combo_Year.BackColor = System.Drawing.SystemColors.Window
		Me.Combo_Year.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo_Year.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Combo_Year.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo_Year.Location = New System.Drawing.Point(168, 120)
		Me.Combo_Year.Name = "Combo_Year"
		Me.Combo_Year.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo_Year.Size = New System.Drawing.Size(57, 21)
		Me.Combo_Year.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.Combo_Year, "削除する年を選択します。")
		'
		'Option_Delete_Year
		'
		Me.Option_Delete_Year.BackColor = System.Drawing.SystemColors.Control
		Me.Option_Delete_Year.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option_Delete_Year.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option_Delete_Year.Location = New System.Drawing.Point(64, 120)
		Me.Option_Delete_Year.Name = "Option_Delete_Year"
		Me.Option_Delete_Year.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option_Delete_Year.Size = New System.Drawing.Size(89, 17)
		Me.Option_Delete_Year.TabIndex = 6
		Me.Option_Delete_Year.TabStop = True
		Me.Option_Delete_Year.Text = "年指定削除"
		Me.ToolTip1.SetToolTip(Me.Option_Delete_Year, "指定した年のプログラムを削除します。")
		Me.Option_Delete_Year.UseVisualStyleBackColor = False
		'
		'Option_Delete_All
		'
		Me.Option_Delete_All.BackColor = System.Drawing.SystemColors.Control
		Me.Option_Delete_All.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option_Delete_All.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option_Delete_All.Location = New System.Drawing.Point(64, 96)
		Me.Option_Delete_All.Name = "Option_Delete_All"
		Me.Option_Delete_All.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option_Delete_All.Size = New System.Drawing.Size(89, 17)
		Me.Option_Delete_All.TabIndex = 5
		Me.Option_Delete_All.TabStop = True
		Me.Option_Delete_All.Text = "全　削　除"
		Me.ToolTip1.SetToolTip(Me.Option_Delete_All, "回路の年間プログラムをすべて削除します。")
		Me.Option_Delete_All.UseVisualStyleBackColor = False
		'
		'Button_Cancel
		'
		Me.Button_Cancel.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button_Cancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Button_Cancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Cancel.Location = New System.Drawing.Point(88, 160)
		Me.Button_Cancel.Name = "Button_Cancel"
		Me.Button_Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button_Cancel.Size = New System.Drawing.Size(89, 33)
		Me.Button_Cancel.TabIndex = 2
		Me.Button_Cancel.Text = "ｷｬﾝｾﾙ (&C)"
		Me.ToolTip1.SetToolTip(Me.Button_Cancel, "削除をキャンセルします。")
		Me.Button_Cancel.UseVisualStyleBackColor = False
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
		Me.Button_OK.TabIndex = 1
		Me.Button_OK.Text = "OK (&O)"
		Me.ToolTip1.SetToolTip(Me.Button_OK, "選択した条件で削除します。")
		Me.Button_OK.UseVisualStyleBackColor = False
		'
		'Label_Circuit
		'
		Me.Label_Circuit.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Circuit.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_Circuit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_Circuit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_Circuit.Location = New System.Drawing.Point(64, 69)
		Me.Label_Circuit.Name = "Label_Circuit"
		Me.Label_Circuit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_Circuit.Size = New System.Drawing.Size(42, 17)
		Me.Label_Circuit.TabIndex = 4
		Me.Label_Circuit.Text = "回　路"
		'
		'Label_CircuitNO
		'
		Me.Label_CircuitNO.BackColor = System.Drawing.Color.White
		Me.Label_CircuitNO.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_CircuitNO.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label_CircuitNO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_CircuitNO.Location = New System.Drawing.Point(112, 64)
		Me.Label_CircuitNO.Name = "Label_CircuitNO"
		Me.Label_CircuitNO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label_CircuitNO.Size = New System.Drawing.Size(41, 25)
		Me.Label_CircuitNO.TabIndex = 3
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
		Me.Label_Titile.Size = New System.Drawing.Size(177, 25)
		Me.Label_Titile.TabIndex = 0
		Me.Label_Titile.Text = "年間プログラムの削除"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.White
		Me.Panel1.Location = New System.Drawing.Point(19, 47)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(274, 1)
		Me.Panel1.TabIndex = 91
		'
		'Form_DeleteYear
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(312, 213)
		Me.Controls.Add(Panel1)
		Me.Controls.Add(Me.Combo_Year)
		Me.Controls.Add(Me.Option_Delete_Year)
		Me.Controls.Add(Me.Option_Delete_All)
		Me.Controls.Add(Me.Button_Cancel)
		Me.Controls.Add(Me.Button_OK)
		Me.Controls.Add(Me.Label_Circuit)
		Me.Controls.Add(Me.Label_CircuitNO)
		Me.Controls.Add(Me.Label_Titile)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form_DeleteYear"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "年間プログラム削除"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region
End Class
