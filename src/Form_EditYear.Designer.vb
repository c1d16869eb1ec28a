<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EditYear
#Region "Windows フォーム デザイナーで生成されたコード "
#Disable Warning BC42105 ' 関数の値が単に呼び出し元へ戻されないため、常に関数の値が失われます
#Disable Warning BC42505 ' 関数の値が単に呼び出し元へ戻されないため、常に関数の値が失われます
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
    'メイン プログラムで必要
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Button_OK As System.Windows.Forms.Button
    Public WithEvents Button_Cancel As System.Windows.Forms.Button
    Public WithEvents Button_New As System.Windows.Forms.Button
    Public WithEvents Button_Edit As System.Windows.Forms.Button
    Public WithEvents Combo_Special As System.Windows.Forms.ComboBox
    Public WithEvents Option_Year_Special As System.Windows.Forms.RadioButton
    Public WithEvents Option_Year_Stop As System.Windows.Forms.RadioButton
    Public WithEvents Option_Year_None As System.Windows.Forms.RadioButton
    Public WithEvents Combo_Year As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label_Date As System.Windows.Forms.Label
    Public WithEvents Label_Titile As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。   
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EditYear))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_New = New System.Windows.Forms.Button()
        Me.Button_Edit = New System.Windows.Forms.Button()
        Me.Combo_Special = New System.Windows.Forms.ComboBox()
        Me.Option_Year_Special = New System.Windows.Forms.RadioButton()
        Me.Option_Year_Stop = New System.Windows.Forms.RadioButton()
        Me.Option_Year_None = New System.Windows.Forms.RadioButton()
        Me.Combo_Year = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Date = New System.Windows.Forms.Label()
        Me.Label_Titile = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_OK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OK.Location = New System.Drawing.Point(200, 248)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_OK.Size = New System.Drawing.Size(89, 33)
        Me.Button_OK.TabIndex = 7
        Me.Button_OK.Text = "OK (&O)"
        Me.ToolTip1.SetToolTip(Me.Button_OK, "入力した内容を確定します。")
        Me.Button_OK.UseVisualStyleBackColor = False
        '
        'Button_Cancel
        '
        Me.Button_Cancel.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Cancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Cancel.Location = New System.Drawing.Point(88, 248)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Cancel.Size = New System.Drawing.Size(89, 33)
        Me.Button_Cancel.TabIndex = 8
        Me.Button_Cancel.Text = "ｷｬﾝｾﾙ (&C)"
        Me.ToolTip1.SetToolTip(Me.Button_Cancel, "入力した内容をキャンセルします。")
        Me.Button_Cancel.UseVisualStyleBackColor = False
        '
        'Button_New
        '
        Me.Button_New.BackColor = System.Drawing.SystemColors.Control
        Me.Button_New.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_New.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_New.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_New.Location = New System.Drawing.Point(216, 190)
        Me.Button_New.Name = "Button_New"
        Me.Button_New.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_New.Size = New System.Drawing.Size(65, 25)
        Me.Button_New.TabIndex = 6
        Me.Button_New.Text = "新規 (&N)"
        Me.ToolTip1.SetToolTip(Me.Button_New, "新規の特殊番号の設定を作成します。")
        Me.Button_New.UseVisualStyleBackColor = False
        '
        'Button_Edit
        '
        Me.Button_Edit.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Edit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Edit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Edit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Edit.Location = New System.Drawing.Point(144, 190)
        Me.Button_Edit.Name = "Button_Edit"
        Me.Button_Edit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Edit.Size = New System.Drawing.Size(65, 25)
        Me.Button_Edit.TabIndex = 5
        Me.Button_Edit.Text = "編集 (&E)"
        Me.ToolTip1.SetToolTip(Me.Button_Edit, "選択した特殊番号のプログラムを編集します。")
        Me.Button_Edit.UseVisualStyleBackColor = False
        '
        'Combo_Special
        '
        Me.Combo_Special.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Special.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Combo_Special.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Special.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Special.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Special.Location = New System.Drawing.Point(80, 192)
        Me.Combo_Special.Name = "Combo_Special"
        Me.Combo_Special.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Special.Size = New System.Drawing.Size(57, 21)
        Me.Combo_Special.Sorted = True
        Me.Combo_Special.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Combo_Special, "特殊番号を選択します。")
        '
        'Option_Year_Special
        '
        Me.Option_Year_Special.BackColor = System.Drawing.SystemColors.Control
        Me.Option_Year_Special.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_Year_Special.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Option_Year_Special.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_Year_Special.Location = New System.Drawing.Point(24, 160)
        Me.Option_Year_Special.Name = "Option_Year_Special"
        Me.Option_Year_Special.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option_Year_Special.Size = New System.Drawing.Size(153, 17)
        Me.Option_Year_Special.TabIndex = 3
        Me.Option_Year_Special.TabStop = True
        Me.Option_Year_Special.Text = "特殊プログラムを実行"
        Me.ToolTip1.SetToolTip(Me.Option_Year_Special, "指定の日付に特殊プログラムを実行します。")
        Me.Option_Year_Special.UseVisualStyleBackColor = False
        '
        'Option_Year_Stop
        '
        Me.Option_Year_Stop.BackColor = System.Drawing.SystemColors.Control
        Me.Option_Year_Stop.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_Year_Stop.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Option_Year_Stop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_Year_Stop.Location = New System.Drawing.Point(24, 128)
        Me.Option_Year_Stop.Name = "Option_Year_Stop"
        Me.Option_Year_Stop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option_Year_Stop.Size = New System.Drawing.Size(249, 17)
        Me.Option_Year_Stop.TabIndex = 2
        Me.Option_Year_Stop.TabStop = True
        Me.Option_Year_Stop.Text = "プログラム実行停止"
        Me.ToolTip1.SetToolTip(Me.Option_Year_Stop, "指定の日付は一日プログラムを実行しません。")
        Me.Option_Year_Stop.UseVisualStyleBackColor = False
        '
        'Option_Year_None
        '
        Me.Option_Year_None.BackColor = System.Drawing.SystemColors.Control
        Me.Option_Year_None.Checked = True
        Me.Option_Year_None.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option_Year_None.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Option_Year_None.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option_Year_None.Location = New System.Drawing.Point(24, 96)
        Me.Option_Year_None.Name = "Option_Year_None"
        Me.Option_Year_None.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option_Year_None.Size = New System.Drawing.Size(249, 17)
        Me.Option_Year_None.TabIndex = 1
        Me.Option_Year_None.TabStop = True
        Me.Option_Year_None.Text = "設定なし（週間プログラムを実行）"
        Me.ToolTip1.SetToolTip(Me.Option_Year_None, "年間プログラムの設定を解除します。")
        Me.Option_Year_None.UseVisualStyleBackColor = False
        '
        'Combo_Year
        '
        Me.Combo_Year.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Year.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Year.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Year.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Year.Location = New System.Drawing.Point(16, 56)
        Me.Combo_Year.Name = "Combo_Year"
        Me.Combo_Year.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Year.Size = New System.Drawing.Size(81, 21)
        Me.Combo_Year.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Combo_Year, "年間プログラムを設定する年を選択します。")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 160)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(273, 65)
        Me.Frame1.TabIndex = 11
        Me.Frame1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(62, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "特殊番号"
        '
        'Label_Date
        '
        Me.Label_Date.BackColor = System.Drawing.Color.White
        Me.Label_Date.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Date.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Date.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Date.Location = New System.Drawing.Point(103, 58)
        Me.Label_Date.Name = "Label_Date"
        Me.Label_Date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Date.Size = New System.Drawing.Size(219, 17)
        Me.Label_Date.TabIndex = 10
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
        Me.Label_Titile.TabIndex = 9
        Me.Label_Titile.Text = "日付設定"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(19, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 1)
        Me.Panel1.TabIndex = 91
        '
        'Form_EditYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(332, 297)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_New)
        Me.Controls.Add(Me.Button_Edit)
        Me.Controls.Add(Me.Combo_Special)
        Me.Controls.Add(Me.Option_Year_Special)
        Me.Controls.Add(Me.Option_Year_Stop)
        Me.Controls.Add(Me.Option_Year_None)
        Me.Controls.Add(Me.Combo_Year)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label_Date)
        Me.Controls.Add(Me.Label_Titile)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_EditYear"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "日付設定"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#Enable Warning BC42105 ' 関数の値が単に呼び出し元へ戻されないため、常に関数の値が失われます
#Enable Warning BC42505 ' 関数の値が単に呼び出し元へ戻されないため、常に関数の値が失われます
#End Region
End Class
