<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_PrintSelect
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
    Public WithEvents Check_Preview As System.Windows.Forms.CheckBox
    Public WithEvents Combo_Year As System.Windows.Forms.ComboBox
    Public WithEvents Button_Print As System.Windows.Forms.Button
    Public WithEvents Button_Cancel As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label_Title As System.Windows.Forms.Label
    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_PrintSelect))
        Me.RepBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Check_Preview = New System.Windows.Forms.CheckBox()
        Me.Combo_Year = New System.Windows.Forms.ComboBox()
        Me.Button_Print = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Title = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.RepBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepBindingSource
        '
        Me.RepBindingSource.DataSource = "T_WeekP"
        Me.RepBindingSource.Position = 0
        '
        'Check_Preview
        '
        Me.Check_Preview.BackColor = System.Drawing.SystemColors.Control
        Me.Check_Preview.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check_Preview.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_Preview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_Preview.Location = New System.Drawing.Point(20, 112)
        Me.Check_Preview.Name = "Check_Preview"
        Me.Check_Preview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_Preview.Size = New System.Drawing.Size(73, 17)
        Me.Check_Preview.TabIndex = 2
        Me.Check_Preview.Text = "プレビュー"
        Me.ToolTip1.SetToolTip(Me.Check_Preview, "プレビューを表示してから印刷する場合はチェックを入れます。")
        Me.Check_Preview.UseVisualStyleBackColor = False
        '
        'Combo_Year
        '
        Me.Combo_Year.BackColor = System.Drawing.SystemColors.Window
        Me.Combo_Year.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Year.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Year.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_Year.Location = New System.Drawing.Point(80, 72)
        Me.Combo_Year.Name = "Combo_Year"
        Me.Combo_Year.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_Year.Size = New System.Drawing.Size(57, 21)
        Me.Combo_Year.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Combo_Year, "印刷する年を選択します。")
        '
        'Button_Print
        '
        Me.Button_Print.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Print.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Print.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Print.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Print.Location = New System.Drawing.Point(168, 152)
        Me.Button_Print.Name = "Button_Print"
        Me.Button_Print.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Print.Size = New System.Drawing.Size(89, 33)
        Me.Button_Print.TabIndex = 3
        Me.Button_Print.Text = "印刷 (&P)"
        Me.ToolTip1.SetToolTip(Me.Button_Print, "選択した年のプログラムを印刷します。")
        Me.Button_Print.UseVisualStyleBackColor = False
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
        Me.Button_Cancel.TabIndex = 4
        Me.Button_Cancel.Text = "ｷｬﾝｾﾙ (&C)"
        Me.ToolTip1.SetToolTip(Me.Button_Cancel, "画面を閉じます。")
        Me.Button_Cancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "印刷年:"
        '
        'Label_Title
        '
        Me.Label_Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Title.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Title.Location = New System.Drawing.Point(16, 16)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Title.Size = New System.Drawing.Size(153, 25)
        Me.Label_Title.TabIndex = 0
        Me.Label_Title.Text = "プログラム印刷"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(15, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(243, 1)
        Me.Panel1.TabIndex = 91
        '
        'ReportViewer1
        '
        Me.ReportViewer1.DocumentMapWidth = 30
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.RepBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "SelleMex.DataReportYear.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, -3)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(32, 34)
        Me.ReportViewer1.TabIndex = 92
        Me.ReportViewer1.Visible = False
        '
        'Form_PrintSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(274, 195)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Check_Preview)
        Me.Controls.Add(Me.Combo_Year)
        Me.Controls.Add(Me.Button_Print)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_Title)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_PrintSelect"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "プログラム印刷"
        CType(Me.RepBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RepBindingSource As BindingSource
#End Region
End Class
