<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_EditTimeTimer
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EditTimeTimer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Combo_YobiOFF = New System.Windows.Forms.ComboBox()
        Me.nudMinuteON = New System.Windows.Forms.NumericUpDown()
        Me.nudMinuteOFF = New System.Windows.Forms.NumericUpDown()
        Me.nudHourON = New System.Windows.Forms.NumericUpDown()
        Me.nudHourOFF = New System.Windows.Forms.NumericUpDown()
        Me.nudRepeat = New System.Windows.Forms.NumericUpDown()
        Me._Label_Time_3 = New System.Windows.Forms.Label()
        Me._Label_Time_2 = New System.Windows.Forms.Label()
        Me.Label_YobiOFFTitle = New System.Windows.Forms.Label()
        Me.Label_HourOFF = New System.Windows.Forms.Label()
        Me.Label_MinuteOFF = New System.Windows.Forms.Label()
        Me._Label_Time_1 = New System.Windows.Forms.Label()
        Me.Label_YobiONTitle = New System.Windows.Forms.Label()
        Me.Label_YobiON = New System.Windows.Forms.Label()
        Me._Label_Time_0 = New System.Windows.Forms.Label()
        Me.Label_HourON = New System.Windows.Forms.Label()
        Me.Label_MinuteON = New System.Windows.Forms.Label()
        Me.Label_Titile = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.nudMinuteON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinuteOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHourON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHourOFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Cancel
        '
        Me.Button_Cancel.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Cancel.CausesValidation = False
        Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Cancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Cancel.Location = New System.Drawing.Point(88, 192)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Cancel.Size = New System.Drawing.Size(89, 33)
        Me.Button_Cancel.TabIndex = 19
        Me.Button_Cancel.Text = "ｷｬﾝｾﾙ (&C)"
        Me.ToolTip1.SetToolTip(Me.Button_Cancel, "入力した内容をキャンセルします。")
        Me.Button_Cancel.UseVisualStyleBackColor = False
        '
        'Button_OK
        '
        Me.Button_OK.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_OK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OK.Location = New System.Drawing.Point(200, 192)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_OK.Size = New System.Drawing.Size(89, 33)
        Me.Button_OK.TabIndex = 20
        Me.Button_OK.Text = "OK (&O)"
        Me.ToolTip1.SetToolTip(Me.Button_OK, "入力した内容を確定します。")
        Me.Button_OK.UseVisualStyleBackColor = False
        '
        'Combo_YobiOFF
        '
        Me.Combo_YobiOFF.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_YobiOFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_YobiOFF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_YobiOFF.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_YobiOFF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_YobiOFF.Items.AddRange(New Object() {"日", "月", "火", "水", "木", "金", "土"})
        Me.Combo_YobiOFF.Location = New System.Drawing.Point(72, 114)
        Me.Combo_YobiOFF.Name = "Combo_YobiOFF"
        Me.Combo_YobiOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_YobiOFF.Size = New System.Drawing.Size(41, 21)
        Me.Combo_YobiOFF.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.Combo_YobiOFF, "日～土の範囲で選択します。")
        '
        'nudMinuteON
        '
        Me.nudMinuteON.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudMinuteON.Location = New System.Drawing.Point(229, 72)
        Me.nudMinuteON.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMinuteON.Name = "nudMinuteON"
        Me.nudMinuteON.Size = New System.Drawing.Size(48, 20)
        Me.nudMinuteON.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.nudMinuteON, "0～59秒の範囲で入力します。")
        '
        'nudMinuteOFF
        '
        Me.nudMinuteOFF.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudMinuteOFF.Location = New System.Drawing.Point(229, 113)
        Me.nudMinuteOFF.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMinuteOFF.Name = "nudMinuteOFF"
        Me.nudMinuteOFF.Size = New System.Drawing.Size(48, 20)
        Me.nudMinuteOFF.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.nudMinuteOFF, "0～59秒の範囲で入力します。")
        '
        'nudHourON
        '
        Me.nudHourON.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudHourON.Location = New System.Drawing.Point(149, 72)
        Me.nudHourON.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudHourON.Name = "nudHourON"
        Me.nudHourON.Size = New System.Drawing.Size(48, 20)
        Me.nudHourON.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.nudHourON, "0～23時の範囲で入力します。")
        '
        'nudHourOFF
        '
        Me.nudHourOFF.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudHourOFF.Location = New System.Drawing.Point(149, 115)
        Me.nudHourOFF.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudHourOFF.Name = "nudHourOFF"
        Me.nudHourOFF.Size = New System.Drawing.Size(48, 20)
        Me.nudHourOFF.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.nudHourOFF, "0～23時の範囲で入力します。")
        '
        'nudRepeat
        '
        Me.nudRepeat.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudRepeat.Location = New System.Drawing.Point(87, 157)
        Me.nudRepeat.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudRepeat.Name = "nudRepeat"
        Me.nudRepeat.Size = New System.Drawing.Size(48, 20)
        Me.nudRepeat.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.nudRepeat, "1～59秒の範囲で入力します。")
        Me.nudRepeat.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        '_Label_Time_3
        '
        Me._Label_Time_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label_Time_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Time_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Time_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_Time_3.Location = New System.Drawing.Point(144, 160)
        Me._Label_Time_3.Name = "_Label_Time_3"
        Me._Label_Time_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Time_3.Size = New System.Drawing.Size(25, 17)
        Me._Label_Time_3.TabIndex = 18
        Me._Label_Time_3.Text = "分"
        '
        '_Label_Time_2
        '
        Me._Label_Time_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_Time_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Time_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Time_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_Time_2.Location = New System.Drawing.Point(12, 160)
        Me._Label_Time_2.Name = "_Label_Time_2"
        Me._Label_Time_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Time_2.Size = New System.Drawing.Size(69, 17)
        Me._Label_Time_2.TabIndex = 16
        Me._Label_Time_2.Text = "繰返し間隔"
        '
        'Label_YobiOFFTitle
        '
        Me.Label_YobiOFFTitle.BackColor = System.Drawing.SystemColors.Control
        Me.Label_YobiOFFTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_YobiOFFTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_YobiOFFTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_YobiOFFTitle.Location = New System.Drawing.Point(115, 117)
        Me.Label_YobiOFFTitle.Name = "Label_YobiOFFTitle"
        Me.Label_YobiOFFTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_YobiOFFTitle.Size = New System.Drawing.Size(41, 17)
        Me.Label_YobiOFFTitle.TabIndex = 11
        Me.Label_YobiOFFTitle.Text = "曜日"
        '
        'Label_HourOFF
        '
        Me.Label_HourOFF.BackColor = System.Drawing.SystemColors.Control
        Me.Label_HourOFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_HourOFF.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_HourOFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_HourOFF.Location = New System.Drawing.Point(205, 117)
        Me.Label_HourOFF.Name = "Label_HourOFF"
        Me.Label_HourOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_HourOFF.Size = New System.Drawing.Size(17, 17)
        Me.Label_HourOFF.TabIndex = 13
        Me.Label_HourOFF.Text = "時"
        '
        'Label_MinuteOFF
        '
        Me.Label_MinuteOFF.BackColor = System.Drawing.SystemColors.Control
        Me.Label_MinuteOFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_MinuteOFF.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MinuteOFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MinuteOFF.Location = New System.Drawing.Point(285, 117)
        Me.Label_MinuteOFF.Name = "Label_MinuteOFF"
        Me.Label_MinuteOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_MinuteOFF.Size = New System.Drawing.Size(17, 17)
        Me.Label_MinuteOFF.TabIndex = 15
        Me.Label_MinuteOFF.Text = "分"
        '
        '_Label_Time_1
        '
        Me._Label_Time_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label_Time_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Time_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Time_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_Time_1.Location = New System.Drawing.Point(14, 120)
        Me._Label_Time_1.Name = "_Label_Time_1"
        Me._Label_Time_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Time_1.Size = New System.Drawing.Size(65, 17)
        Me._Label_Time_1.TabIndex = 9
        Me._Label_Time_1.Text = "終了時刻"
        '
        'Label_YobiONTitle
        '
        Me.Label_YobiONTitle.BackColor = System.Drawing.SystemColors.Control
        Me.Label_YobiONTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_YobiONTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_YobiONTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_YobiONTitle.Location = New System.Drawing.Point(115, 77)
        Me.Label_YobiONTitle.Name = "Label_YobiONTitle"
        Me.Label_YobiONTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_YobiONTitle.Size = New System.Drawing.Size(41, 17)
        Me.Label_YobiONTitle.TabIndex = 4
        Me.Label_YobiONTitle.Text = "曜日"
        '
        'Label_YobiON
        '
        Me.Label_YobiON.BackColor = System.Drawing.Color.White
        Me.Label_YobiON.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_YobiON.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_YobiON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_YobiON.Location = New System.Drawing.Point(72, 74)
        Me.Label_YobiON.Name = "Label_YobiON"
        Me.Label_YobiON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_YobiON.Size = New System.Drawing.Size(41, 25)
        Me.Label_YobiON.TabIndex = 3
        '
        '_Label_Time_0
        '
        Me._Label_Time_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_Time_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_Time_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label_Time_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_Time_0.Location = New System.Drawing.Point(14, 77)
        Me._Label_Time_0.Name = "_Label_Time_0"
        Me._Label_Time_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_Time_0.Size = New System.Drawing.Size(65, 17)
        Me._Label_Time_0.TabIndex = 2
        Me._Label_Time_0.Text = "開始時刻"
        '
        'Label_HourON
        '
        Me.Label_HourON.BackColor = System.Drawing.SystemColors.Control
        Me.Label_HourON.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_HourON.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_HourON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_HourON.Location = New System.Drawing.Point(205, 77)
        Me.Label_HourON.Name = "Label_HourON"
        Me.Label_HourON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_HourON.Size = New System.Drawing.Size(25, 17)
        Me.Label_HourON.TabIndex = 6
        Me.Label_HourON.Text = "時"
        '
        'Label_MinuteON
        '
        Me.Label_MinuteON.BackColor = System.Drawing.SystemColors.Control
        Me.Label_MinuteON.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_MinuteON.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MinuteON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MinuteON.Location = New System.Drawing.Point(285, 77)
        Me.Label_MinuteON.Name = "Label_MinuteON"
        Me.Label_MinuteON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_MinuteON.Size = New System.Drawing.Size(17, 17)
        Me.Label_MinuteON.TabIndex = 8
        Me.Label_MinuteON.Text = "分"
        '
        'Label_Titile
        '
        Me.Label_Titile.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(18, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(280, 1)
        Me.Panel1.TabIndex = 1
        '
        'Form_EditTimeTimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(316, 236)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.nudRepeat)
        Me.Controls.Add(Me.nudHourOFF)
        Me.Controls.Add(Me.nudHourON)
        Me.Controls.Add(Me.nudMinuteOFF)
        Me.Controls.Add(Me.nudMinuteON)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Combo_YobiOFF)
        Me.Controls.Add(Me._Label_Time_3)
        Me.Controls.Add(Me._Label_Time_2)
        Me.Controls.Add(Me.Label_YobiOFFTitle)
        Me.Controls.Add(Me.Label_HourOFF)
        Me.Controls.Add(Me.Label_MinuteOFF)
        Me.Controls.Add(Me._Label_Time_1)
        Me.Controls.Add(Me.Label_YobiONTitle)
        Me.Controls.Add(Me.Label_YobiON)
        Me.Controls.Add(Me._Label_Time_0)
        Me.Controls.Add(Me.Label_HourON)
        Me.Controls.Add(Me.Label_MinuteON)
        Me.Controls.Add(Me.Label_Titile)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_EditTimeTimer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "時刻設定"
        CType(Me.nudMinuteON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinuteOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHourON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHourOFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Button_Cancel As System.Windows.Forms.Button
    Public WithEvents Button_OK As System.Windows.Forms.Button
    Public WithEvents Combo_YobiOFF As System.Windows.Forms.ComboBox
    Public WithEvents _Label_Time_3 As System.Windows.Forms.Label
    Public WithEvents _Label_Time_2 As System.Windows.Forms.Label
    Public WithEvents Label_YobiOFFTitle As System.Windows.Forms.Label
    Public WithEvents Label_HourOFF As System.Windows.Forms.Label
    Public WithEvents Label_MinuteOFF As System.Windows.Forms.Label
    Public WithEvents _Label_Time_1 As System.Windows.Forms.Label
    Public WithEvents Label_YobiONTitle As System.Windows.Forms.Label
    Public WithEvents Label_YobiON As System.Windows.Forms.Label
    Public WithEvents _Label_Time_0 As System.Windows.Forms.Label
    Public WithEvents Label_HourON As System.Windows.Forms.Label
    Public WithEvents Label_MinuteON As System.Windows.Forms.Label
    Public WithEvents Label_Titile As System.Windows.Forms.Label
    Friend WithEvents nudMinuteON As NumericUpDown
    Friend WithEvents nudMinuteOFF As NumericUpDown
    Friend WithEvents nudHourON As NumericUpDown
    Friend WithEvents nudHourOFF As NumericUpDown
    Friend WithEvents nudRepeat As NumericUpDown
    Friend WithEvents Panel1 As Panel
End Class
