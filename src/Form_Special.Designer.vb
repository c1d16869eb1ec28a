<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Special
#Region "Windows フォーム デザイナーで生成されたコード "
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
    Public WithEvents Button_AllDelete As System.Windows.Forms.Button
    Public WithEvents Button_New As System.Windows.Forms.Button
    Public WithEvents Button_Edit As System.Windows.Forms.Button
    Public WithEvents Button_Copy As System.Windows.Forms.Button
    Public WithEvents Button_Delete As System.Windows.Forms.Button
    Public WithEvents Button_Close As System.Windows.Forms.Button
    Public WithEvents Label_ProgramCount As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label_Circuit As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label_Special As System.Windows.Forms.Label
    Public WithEvents Label_SpecialTitle As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label_Mode As System.Windows.Forms.Label
    Public WithEvents Label_Pulse As System.Windows.Forms.Label
    Public WithEvents Label_Titile As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Special))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_AllDelete = New System.Windows.Forms.Button()
        Me.Button_New = New System.Windows.Forms.Button()
        Me.Button_Edit = New System.Windows.Forms.Button()
        Me.Button_Copy = New System.Windows.Forms.Button()
        Me.Button_Delete = New System.Windows.Forms.Button()
        Me.Label_ProgramCount = New System.Windows.Forms.Label()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.dgvList = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Circuit = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Special = New System.Windows.Forms.Label()
        Me.Label_SpecialTitle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Mode = New System.Windows.Forms.Label()
        Me.Label_Pulse = New System.Windows.Forms.Label()
        Me.Label_Titile = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Frame1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_AllDelete
        '
        Me.Button_AllDelete.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AllDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_AllDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AllDelete.Location = New System.Drawing.Point(464, 304)
        Me.Button_AllDelete.Name = "Button_AllDelete"
        Me.Button_AllDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_AllDelete.Size = New System.Drawing.Size(89, 33)
        Me.Button_AllDelete.TabIndex = 7
        Me.Button_AllDelete.Text = "全削除 (&A)"
        Me.ToolTip1.SetToolTip(Me.Button_AllDelete, "選択した回路の設定をすべて削除します。")
        Me.Button_AllDelete.UseVisualStyleBackColor = False
        '
        'Button_New
        '
        Me.Button_New.BackColor = System.Drawing.SystemColors.Control
        Me.Button_New.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_New.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_New.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_New.Location = New System.Drawing.Point(464, 144)
        Me.Button_New.Name = "Button_New"
        Me.Button_New.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_New.Size = New System.Drawing.Size(89, 33)
        Me.Button_New.TabIndex = 3
        Me.Button_New.Text = "新規 (&N)"
        Me.ToolTip1.SetToolTip(Me.Button_New, "設定時刻を新規で追加します。")
        Me.Button_New.UseVisualStyleBackColor = False
        '
        'Button_Edit
        '
        Me.Button_Edit.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Edit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Edit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Edit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Edit.Location = New System.Drawing.Point(464, 184)
        Me.Button_Edit.Name = "Button_Edit"
        Me.Button_Edit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Edit.Size = New System.Drawing.Size(89, 33)
        Me.Button_Edit.TabIndex = 4
        Me.Button_Edit.Text = "編集 (&E)"
        Me.ToolTip1.SetToolTip(Me.Button_Edit, "選択した設定時刻を編集します。")
        Me.Button_Edit.UseVisualStyleBackColor = False
        '
        'Button_Copy
        '
        Me.Button_Copy.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Copy.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Copy.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Copy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Copy.Location = New System.Drawing.Point(464, 224)
        Me.Button_Copy.Name = "Button_Copy"
        Me.Button_Copy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Copy.Size = New System.Drawing.Size(89, 33)
        Me.Button_Copy.TabIndex = 5
        Me.Button_Copy.Text = "コピー (&C)"
        Me.ToolTip1.SetToolTip(Me.Button_Copy, "現在選択している曜日に別の曜日の設定をコピーします。")
        Me.Button_Copy.UseVisualStyleBackColor = False
        '
        'Button_Delete
        '
        Me.Button_Delete.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Delete.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Delete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Delete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Delete.Location = New System.Drawing.Point(464, 264)
        Me.Button_Delete.Name = "Button_Delete"
        Me.Button_Delete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Delete.Size = New System.Drawing.Size(89, 33)
        Me.Button_Delete.TabIndex = 6
        Me.Button_Delete.Text = "削除 (&D)"
        Me.ToolTip1.SetToolTip(Me.Button_Delete, "選択した設定時刻を削除します。")
        Me.Button_Delete.UseVisualStyleBackColor = False
        '
        'Label_ProgramCount
        '
        Me.Label_ProgramCount.BackColor = System.Drawing.SystemColors.Window
        Me.Label_ProgramCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ProgramCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_ProgramCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ProgramCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_ProgramCount.Location = New System.Drawing.Point(440, 248)
        Me.Label_ProgramCount.Name = "Label_ProgramCount"
        Me.Label_ProgramCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_ProgramCount.Size = New System.Drawing.Size(73, 17)
        Me.Label_ProgramCount.TabIndex = 17
        Me.Label_ProgramCount.Text = "500"
        Me.Label_ProgramCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label_ProgramCount, "特殊プログラムの設定可能数です。")
        '
        'Button_Close
        '
        Me.Button_Close.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Close.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Close.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Close.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Close.Location = New System.Drawing.Point(472, 24)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Close.Size = New System.Drawing.Size(97, 33)
        Me.Button_Close.TabIndex = 0
        Me.Button_Close.Text = "閉じる (&X)"
        Me.Button_Close.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.dgvList)
        Me.Frame1.Controls.Add(Me.Label_ProgramCount)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(32, 120)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(537, 281)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvList.Location = New System.Drawing.Point(14, 20)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.Size = New System.Drawing.Size(401, 245)
        Me.dgvList.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(432, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 17)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "ﾌﾟﾛｸﾞﾗﾑ残量数"
        '
        'Label_Circuit
        '
        Me.Label_Circuit.BackColor = System.Drawing.Color.White
        Me.Label_Circuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Circuit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Circuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Circuit.Location = New System.Drawing.Point(112, 96)
        Me.Label_Circuit.Name = "Label_Circuit"
        Me.Label_Circuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Circuit.Size = New System.Drawing.Size(49, 21)
        Me.Label_Circuit.TabIndex = 16
        Me.Label_Circuit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(115, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(46, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "回　路"
        '
        'Label_Special
        '
        Me.Label_Special.BackColor = System.Drawing.Color.White
        Me.Label_Special.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Special.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Special.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Special.Location = New System.Drawing.Point(40, 96)
        Me.Label_Special.Name = "Label_Special"
        Me.Label_Special.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Special.Size = New System.Drawing.Size(49, 21)
        Me.Label_Special.TabIndex = 14
        Me.Label_Special.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_SpecialTitle
        '
        Me.Label_SpecialTitle.BackColor = System.Drawing.SystemColors.Control
        Me.Label_SpecialTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_SpecialTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SpecialTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_SpecialTitle.Location = New System.Drawing.Point(35, 72)
        Me.Label_SpecialTitle.Name = "Label_SpecialTitle"
        Me.Label_SpecialTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_SpecialTitle.Size = New System.Drawing.Size(62, 17)
        Me.Label_SpecialTitle.TabIndex = 13
        Me.Label_SpecialTitle.Text = "特殊番号"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(192, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(105, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "プログラムの種類"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(304, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(168, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "出力時間／チャイム起動時間"
        '
        'Label_Mode
        '
        Me.Label_Mode.BackColor = System.Drawing.Color.White
        Me.Label_Mode.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Mode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Mode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Mode.Location = New System.Drawing.Point(184, 96)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Mode.Size = New System.Drawing.Size(113, 21)
        Me.Label_Mode.TabIndex = 10
        '
        'Label_Pulse
        '
        Me.Label_Pulse.BackColor = System.Drawing.Color.White
        Me.Label_Pulse.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Pulse.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Pulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Pulse.Location = New System.Drawing.Point(320, 96)
        Me.Label_Pulse.Name = "Label_Pulse"
        Me.Label_Pulse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Pulse.Size = New System.Drawing.Size(113, 21)
        Me.Label_Pulse.TabIndex = 9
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
        Me.Label_Titile.Size = New System.Drawing.Size(175, 25)
        Me.Label_Titile.TabIndex = 1
        Me.Label_Titile.Text = "特殊プログラムの設定"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(30, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(539, 1)
        Me.Panel1.TabIndex = 90
        '
        'Form_Special
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(592, 406)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button_AllDelete)
        Me.Controls.Add(Me.Button_New)
        Me.Controls.Add(Me.Button_Edit)
        Me.Controls.Add(Me.Button_Copy)
        Me.Controls.Add(Me.Button_Delete)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Label_Circuit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label_Special)
        Me.Controls.Add(Me.Label_SpecialTitle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label_Mode)
        Me.Controls.Add(Me.Label_Pulse)
        Me.Controls.Add(Me.Label_Titile)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Special"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "特殊プログラム"
        Me.Frame1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As DataGridView
    Friend WithEvents Panel1 As Panel
#End Region
End Class
