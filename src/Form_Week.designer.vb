<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Week
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナーで必要です。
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
    Public WithEvents Combo_Yobi As System.Windows.Forms.ComboBox
    Public WithEvents Combo_Circuit As System.Windows.Forms.ComboBox
    Public WithEvents Button_Close As System.Windows.Forms.Button
    Public WithEvents Button_Delete As System.Windows.Forms.Button
    Public WithEvents Button_Copy As System.Windows.Forms.Button
    Public WithEvents Button_Edit As System.Windows.Forms.Button
    Public WithEvents Button_New As System.Windows.Forms.Button
    Public WithEvents Button_AllDelete As System.Windows.Forms.Button
    Public WithEvents Label_ProgramCount As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label_Pulse As System.Windows.Forms.Label
    Public WithEvents Label_Mode As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label_Titile As System.Windows.Forms.Label
    Public WithEvents Label_Circuit As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Week))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Combo_Yobi = New System.Windows.Forms.ComboBox()
        Me.Combo_Circuit = New System.Windows.Forms.ComboBox()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Button_Delete = New System.Windows.Forms.Button()
        Me.Button_Copy = New System.Windows.Forms.Button()
        Me.Button_Edit = New System.Windows.Forms.Button()
        Me.Button_New = New System.Windows.Forms.Button()
        Me.Button_AllDelete = New System.Windows.Forms.Button()
        Me.Label_ProgramCount = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.dgvList = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Pulse = New System.Windows.Forms.Label()
        Me.Label_Mode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Titile = New System.Windows.Forms.Label()
        Me.Label_Circuit = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Frame1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Combo_Yobi
        '
        Me.Combo_Yobi.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Yobi.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Yobi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Yobi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Yobi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Yobi.Items.AddRange(New Object() {"日", "月", "火", "水", "木", "金", "土", "平日", "毎日"})
        Me.Combo_Yobi.Location = New System.Drawing.Point(120, 96)
        Me.Combo_Yobi.Name = "Combo_Yobi"
        Me.Combo_Yobi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Yobi.Size = New System.Drawing.Size(73, 21)
        Me.Combo_Yobi.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Combo_Yobi, "曜日を選択します。")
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
        Me.Button_Close.Location = New System.Drawing.Point(520, 24)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Close.Size = New System.Drawing.Size(97, 33)
        Me.Button_Close.TabIndex = 7
        Me.Button_Close.Text = "閉じる (&X)"
        Me.ToolTip1.SetToolTip(Me.Button_Close, "メイン画面に戻ります。")
        Me.Button_Close.UseVisualStyleBackColor = False
        '
        'Button_Delete
        '
        Me.Button_Delete.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Delete.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Delete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Delete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Delete.Location = New System.Drawing.Point(512, 264)
        Me.Button_Delete.Name = "Button_Delete"
        Me.Button_Delete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Delete.Size = New System.Drawing.Size(89, 33)
        Me.Button_Delete.TabIndex = 5
        Me.Button_Delete.Text = "削除 (&D)"
        Me.ToolTip1.SetToolTip(Me.Button_Delete, "選択した設定時刻を削除します。")
        Me.Button_Delete.UseVisualStyleBackColor = False
        '
        'Button_Copy
        '
        Me.Button_Copy.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Copy.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Copy.Enabled = False
        Me.Button_Copy.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Copy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Copy.Location = New System.Drawing.Point(512, 224)
        Me.Button_Copy.Name = "Button_Copy"
        Me.Button_Copy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Copy.Size = New System.Drawing.Size(89, 33)
        Me.Button_Copy.TabIndex = 4
        Me.Button_Copy.Text = "コピー (&C)"
        Me.ToolTip1.SetToolTip(Me.Button_Copy, "現在選択している曜日に別の曜日の設定をコピーします。")
        Me.Button_Copy.UseVisualStyleBackColor = False
        '
        'Button_Edit
        '
        Me.Button_Edit.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Edit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Edit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Edit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Edit.Location = New System.Drawing.Point(512, 184)
        Me.Button_Edit.Name = "Button_Edit"
        Me.Button_Edit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Edit.Size = New System.Drawing.Size(89, 33)
        Me.Button_Edit.TabIndex = 3
        Me.Button_Edit.Text = "編集 (&E)"
        Me.ToolTip1.SetToolTip(Me.Button_Edit, "選択した設定時刻を編集します。")
        Me.Button_Edit.UseVisualStyleBackColor = False
        '
        'Button_New
        '
        Me.Button_New.BackColor = System.Drawing.SystemColors.Control
        Me.Button_New.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_New.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_New.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_New.Location = New System.Drawing.Point(512, 144)
        Me.Button_New.Name = "Button_New"
        Me.Button_New.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_New.Size = New System.Drawing.Size(89, 33)
        Me.Button_New.TabIndex = 0
        Me.Button_New.Text = "新規 (&N)"
        Me.ToolTip1.SetToolTip(Me.Button_New, "設定時刻を新規で追加します。")
        Me.Button_New.UseVisualStyleBackColor = False
        '
        'Button_AllDelete
        '
        Me.Button_AllDelete.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AllDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_AllDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AllDelete.Location = New System.Drawing.Point(480, 184)
        Me.Button_AllDelete.Name = "Button_AllDelete"
        Me.Button_AllDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_AllDelete.Size = New System.Drawing.Size(89, 33)
        Me.Button_AllDelete.TabIndex = 6
        Me.Button_AllDelete.Text = "全削除 (&A)"
        Me.ToolTip1.SetToolTip(Me.Button_AllDelete, "選択した回路の設定をすべて削除します。")
        Me.Button_AllDelete.UseVisualStyleBackColor = False
        '
        'Label_ProgramCount
        '
        Me.Label_ProgramCount.BackColor = System.Drawing.SystemColors.Window
        Me.Label_ProgramCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ProgramCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_ProgramCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ProgramCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_ProgramCount.Location = New System.Drawing.Point(488, 248)
        Me.Label_ProgramCount.Name = "Label_ProgramCount"
        Me.Label_ProgramCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_ProgramCount.Size = New System.Drawing.Size(73, 17)
        Me.Label_ProgramCount.TabIndex = 18
        Me.Label_ProgramCount.Text = "500"
        Me.Label_ProgramCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label_ProgramCount, "週間プログラムの設定可能数です。")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.dgvList)
        Me.Frame1.Controls.Add(Me.Button_AllDelete)
        Me.Frame1.Controls.Add(Me.Label_ProgramCount)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(32, 120)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(585, 281)
        Me.Frame1.TabIndex = 10
        Me.Frame1.TabStop = False
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.Location = New System.Drawing.Point(11, 15)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.Size = New System.Drawing.Size(460, 250)
        Me.dgvList.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(480, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "ﾌﾟﾛｸﾞﾗﾑ残量数"
        '
        'Label_Pulse
        '
        Me.Label_Pulse.BackColor = System.Drawing.Color.White
        Me.Label_Pulse.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Pulse.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Pulse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Pulse.Location = New System.Drawing.Point(400, 96)
        Me.Label_Pulse.Name = "Label_Pulse"
        Me.Label_Pulse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Pulse.Size = New System.Drawing.Size(113, 21)
        Me.Label_Pulse.TabIndex = 16
        '
        'Label_Mode
        '
        Me.Label_Mode.BackColor = System.Drawing.Color.White
        Me.Label_Mode.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Mode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Mode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Mode.Location = New System.Drawing.Point(232, 96)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Mode.Size = New System.Drawing.Size(113, 21)
        Me.Label_Mode.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(380, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(174, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "出力時間／チャイム起動時間"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(240, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(121, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "プログラムの種類"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(132, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(45, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "曜　日"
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
        Me.Label_Titile.Size = New System.Drawing.Size(180, 25)
        Me.Label_Titile.TabIndex = 11
        Me.Label_Titile.Text = "週間プログラムの設定"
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
        Me.Label_Circuit.TabIndex = 8
        Me.Label_Circuit.Text = "回　路"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(31, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(582, 1)
        Me.Panel1.TabIndex = 88
        '
        'Form_Week
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(644, 408)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Combo_Yobi)
        Me.Controls.Add(Me.Combo_Circuit)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Button_Delete)
        Me.Controls.Add(Me.Button_Copy)
        Me.Controls.Add(Me.Button_Edit)
        Me.Controls.Add(Me.Button_New)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label_Pulse)
        Me.Controls.Add(Me.Label_Mode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_Titile)
        Me.Controls.Add(Me.Label_Circuit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Week"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "週間プログラム"
        Me.Frame1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region 
End Class
