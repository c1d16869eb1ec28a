<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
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
    Public ToolTip1 As ToolTip
    Public WithEvents Button_Quit As System.Windows.Forms.Button
    Public WithEvents Button_Check As System.Windows.Forms.Button
    Public WithEvents Button_Year As System.Windows.Forms.Button
    Public WithEvents Button_Week As System.Windows.Forms.Button
    Public WithEvents Button_Initial As System.Windows.Forms.Button
    Public WithEvents Button_SaveFile As System.Windows.Forms.Button
    Public WithEvents Button_LoadFile As System.Windows.Forms.Button
    Public WithEvents optFileEdit_Edit As System.Windows.Forms.RadioButton
    Public WithEvents optFileEdit_New As System.Windows.Forms.RadioButton
    Public WithEvents Label_Edit As System.Windows.Forms.Label
    Public WithEvents Label_FileTimeStamp As System.Windows.Forms.Label
    Public WithEvents Frame_SelectProgram As System.Windows.Forms.GroupBox
    Public WithEvents Label_Check As System.Windows.Forms.Label
    Public WithEvents Label_Year As System.Windows.Forms.Label
    Public WithEvents Label_Week As System.Windows.Forms.Label
    Public WithEvents Label_Initial As System.Windows.Forms.Label
    Public WithEvents Label_Copyright As System.Windows.Forms.Label
    Public WithEvents Label_Version As System.Windows.Forms.Label
    Public WithEvents Label_Titile As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_Quit = New System.Windows.Forms.Button()
        Me.Button_Check = New System.Windows.Forms.Button()
        Me.Button_Year = New System.Windows.Forms.Button()
        Me.Button_Week = New System.Windows.Forms.Button()
        Me.Button_Initial = New System.Windows.Forms.Button()
        Me.Button_SaveFile = New System.Windows.Forms.Button()
        Me.Button_LoadFile = New System.Windows.Forms.Button()
        Me.optFileEdit_Edit = New System.Windows.Forms.RadioButton()
        Me.optFileEdit_New = New System.Windows.Forms.RadioButton()
        Me.Frame_SelectProgram = New System.Windows.Forms.GroupBox()
        Me.Label_Edit = New System.Windows.Forms.Label()
        Me.Label_FileTimeStamp = New System.Windows.Forms.Label()
        Me.Label_Check = New System.Windows.Forms.Label()
        Me.Label_Year = New System.Windows.Forms.Label()
        Me.Label_Week = New System.Windows.Forms.Label()
        Me.Label_Initial = New System.Windows.Forms.Label()
        Me.Label_Copyright = New System.Windows.Forms.Label()
        Me.Label_Version = New System.Windows.Forms.Label()
        Me.Label_Titile = New System.Windows.Forms.Label()
        Me.Frame_SelectProgram.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Quit
        '
        Me.Button_Quit.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Quit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Quit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Quit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Quit.Location = New System.Drawing.Point(504, 400)
        Me.Button_Quit.Name = "Button_Quit"
        Me.Button_Quit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Quit.Size = New System.Drawing.Size(137, 49)
        Me.Button_Quit.TabIndex = 13
        Me.Button_Quit.Text = "終了"
        Me.ToolTip1.SetToolTip(Me.Button_Quit, "KM/PTシリーズプログラム作成ソフトウェアを終了します。")
        Me.Button_Quit.UseVisualStyleBackColor = False
        '
        'Button_Check
        '
        Me.Button_Check.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Check.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Check.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Check.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Check.Image = CType(resources.GetObject("Button_Check.Image"), System.Drawing.Image)
        Me.Button_Check.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Check.Location = New System.Drawing.Point(504, 240)
        Me.Button_Check.Name = "Button_Check"
        Me.Button_Check.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Button_Check.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Check.Size = New System.Drawing.Size(137, 65)
        Me.Button_Check.TabIndex = 7
        Me.Button_Check.Text = "プログラム印刷"
        Me.Button_Check.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Check, "設定済みのプログラムを印刷します。")
        Me.Button_Check.UseVisualStyleBackColor = False
        '
        'Button_Year
        '
        Me.Button_Year.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Year.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Year.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Year.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Year.Image = CType(resources.GetObject("Button_Year.Image"), System.Drawing.Image)
        Me.Button_Year.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Year.Location = New System.Drawing.Point(344, 240)
        Me.Button_Year.Name = "Button_Year"
        Me.Button_Year.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Button_Year.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Year.Size = New System.Drawing.Size(137, 65)
        Me.Button_Year.TabIndex = 6
        Me.Button_Year.Text = "年間プログラム"
        Me.Button_Year.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Year, "年間プログラムを設定します。")
        Me.Button_Year.UseVisualStyleBackColor = False
        '
        'Button_Week
        '
        Me.Button_Week.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Week.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Week.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Week.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Week.Image = CType(resources.GetObject("Button_Week.Image"), System.Drawing.Image)
        Me.Button_Week.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Week.Location = New System.Drawing.Point(184, 240)
        Me.Button_Week.Name = "Button_Week"
        Me.Button_Week.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Button_Week.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Week.Size = New System.Drawing.Size(137, 65)
        Me.Button_Week.TabIndex = 5
        Me.Button_Week.Text = "週間プログラム"
        Me.Button_Week.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Week, "週間プログラムを設定します。")
        Me.Button_Week.UseVisualStyleBackColor = False
        '
        'Button_Initial
        '
        Me.Button_Initial.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Initial.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Initial.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Initial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Initial.Image = CType(resources.GetObject("Button_Initial.Image"), System.Drawing.Image)
        Me.Button_Initial.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Initial.Location = New System.Drawing.Point(24, 240)
        Me.Button_Initial.Name = "Button_Initial"
        Me.Button_Initial.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Button_Initial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Initial.Size = New System.Drawing.Size(137, 65)
        Me.Button_Initial.TabIndex = 4
        Me.Button_Initial.Text = "初期設定"
        Me.Button_Initial.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_Initial, "初期設定をします。")
        Me.Button_Initial.UseVisualStyleBackColor = False
        '
        'Button_SaveFile
        '
        Me.Button_SaveFile.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SaveFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_SaveFile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_SaveFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SaveFile.Image = CType(resources.GetObject("Button_SaveFile.Image"), System.Drawing.Image)
        Me.Button_SaveFile.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_SaveFile.Location = New System.Drawing.Point(504, 128)
        Me.Button_SaveFile.Name = "Button_SaveFile"
        Me.Button_SaveFile.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Button_SaveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_SaveFile.Size = New System.Drawing.Size(137, 73)
        Me.Button_SaveFile.TabIndex = 3
        Me.Button_SaveFile.Text = "書込"
        Me.Button_SaveFile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_SaveFile, "プログラムファイルを保存します。")
        Me.Button_SaveFile.UseVisualStyleBackColor = False
        '
        'Button_LoadFile
        '
        Me.Button_LoadFile.BackColor = System.Drawing.SystemColors.Control
        Me.Button_LoadFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_LoadFile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_LoadFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_LoadFile.Image = CType(resources.GetObject("Button_LoadFile.Image"), System.Drawing.Image)
        Me.Button_LoadFile.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_LoadFile.Location = New System.Drawing.Point(360, 16)
        Me.Button_LoadFile.Name = "Button_LoadFile"
        Me.Button_LoadFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_LoadFile.Size = New System.Drawing.Size(65, 57)
        Me.Button_LoadFile.TabIndex = 4
        Me.Button_LoadFile.Text = "読込"
        Me.Button_LoadFile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button_LoadFile, "プログラムファイルを読み込みます。")
        Me.Button_LoadFile.UseVisualStyleBackColor = False
        '
        'optFileEdit_Edit
        '
        Me.optFileEdit_Edit.BackColor = System.Drawing.SystemColors.Control
        Me.optFileEdit_Edit.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileEdit_Edit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optFileEdit_Edit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileEdit_Edit.Location = New System.Drawing.Point(101, 39)
        Me.optFileEdit_Edit.Name = "optFileEdit_Edit"
        Me.optFileEdit_Edit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileEdit_Edit.Size = New System.Drawing.Size(58, 17)
        Me.optFileEdit_Edit.TabIndex = 1
        Me.optFileEdit_Edit.TabStop = True
        Me.optFileEdit_Edit.Text = "編集"
        Me.ToolTip1.SetToolTip(Me.optFileEdit_Edit, "作成済みのプログラムを読み込んで編集します。")
        Me.optFileEdit_Edit.UseVisualStyleBackColor = False
        '
        'optFileEdit_New
        '
        Me.optFileEdit_New.BackColor = System.Drawing.SystemColors.Control
        Me.optFileEdit_New.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileEdit_New.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optFileEdit_New.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileEdit_New.Location = New System.Drawing.Point(24, 39)
        Me.optFileEdit_New.Name = "optFileEdit_New"
        Me.optFileEdit_New.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileEdit_New.Size = New System.Drawing.Size(58, 17)
        Me.optFileEdit_New.TabIndex = 0
        Me.optFileEdit_New.TabStop = True
        Me.optFileEdit_New.Text = "新規"
        Me.ToolTip1.SetToolTip(Me.optFileEdit_New, "プログラムを新規で作成します。")
        Me.optFileEdit_New.UseVisualStyleBackColor = False
        '
        'Frame_SelectProgram
        '
        Me.Frame_SelectProgram.BackColor = System.Drawing.SystemColors.Control
        Me.Frame_SelectProgram.Controls.Add(Me.Button_LoadFile)
        Me.Frame_SelectProgram.Controls.Add(Me.optFileEdit_Edit)
        Me.Frame_SelectProgram.Controls.Add(Me.optFileEdit_New)
        Me.Frame_SelectProgram.Controls.Add(Me.Label_Edit)
        Me.Frame_SelectProgram.Controls.Add(Me.Label_FileTimeStamp)
        Me.Frame_SelectProgram.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_SelectProgram.Location = New System.Drawing.Point(48, 120)
        Me.Frame_SelectProgram.Name = "Frame_SelectProgram"
        Me.Frame_SelectProgram.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame_SelectProgram.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame_SelectProgram.Size = New System.Drawing.Size(433, 81)
        Me.Frame_SelectProgram.TabIndex = 2
        Me.Frame_SelectProgram.TabStop = False
        Me.Frame_SelectProgram.Text = "作成プログラム"
        '
        'Label_Edit
        '
        Me.Label_Edit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Edit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Edit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Edit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Edit.Location = New System.Drawing.Point(167, 41)
        Me.Label_Edit.Name = "Label_Edit"
        Me.Label_Edit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Edit.Size = New System.Drawing.Size(50, 17)
        Me.Label_Edit.TabIndex = 2
        Me.Label_Edit.Text = "更新日:"
        '
        'Label_FileTimeStamp
        '
        Me.Label_FileTimeStamp.BackColor = System.Drawing.Color.White
        Me.Label_FileTimeStamp.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_FileTimeStamp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FileTimeStamp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_FileTimeStamp.Location = New System.Drawing.Point(216, 39)
        Me.Label_FileTimeStamp.Name = "Label_FileTimeStamp"
        Me.Label_FileTimeStamp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_FileTimeStamp.Size = New System.Drawing.Size(137, 17)
        Me.Label_FileTimeStamp.TabIndex = 3
        '
        'Label_Check
        '
        Me.Label_Check.BackColor = System.Drawing.Color.Yellow
        Me.Label_Check.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Check.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Check.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Check.Location = New System.Drawing.Point(504, 312)
        Me.Label_Check.Name = "Label_Check"
        Me.Label_Check.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Check.Size = New System.Drawing.Size(137, 49)
        Me.Label_Check.TabIndex = 11
        Me.Label_Check.Text = "設定したプログラムを印" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "刷します"
        '
        'Label_Year
        '
        Me.Label_Year.BackColor = System.Drawing.Color.Yellow
        Me.Label_Year.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Year.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Year.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Year.Location = New System.Drawing.Point(344, 312)
        Me.Label_Year.Name = "Label_Year"
        Me.Label_Year.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Year.Size = New System.Drawing.Size(137, 49)
        Me.Label_Year.TabIndex = 10
        Me.Label_Year.Text = "特定の日に実行するプログラムを設定します"
        '
        'Label_Week
        '
        Me.Label_Week.BackColor = System.Drawing.Color.Yellow
        Me.Label_Week.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Week.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Week.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Week.Location = New System.Drawing.Point(184, 312)
        Me.Label_Week.Name = "Label_Week"
        Me.Label_Week.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Week.Size = New System.Drawing.Size(137, 49)
        Me.Label_Week.TabIndex = 9
        Me.Label_Week.Text = "普段実行するプログラムを曜日ごとに設定します"
        '
        'Label_Initial
        '
        Me.Label_Initial.BackColor = System.Drawing.Color.Yellow
        Me.Label_Initial.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Initial.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Initial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label_Initial.Location = New System.Drawing.Point(24, 312)
        Me.Label_Initial.Name = "Label_Initial"
        Me.Label_Initial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Initial.Size = New System.Drawing.Size(137, 49)
        Me.Label_Initial.TabIndex = 8
        Me.Label_Initial.Text = "接続機器によって使用" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "するプログラムを回路" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ごとに設定します"
        '
        'Label_Copyright
        '
        Me.Label_Copyright.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Copyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Copyright.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Copyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Copyright.Location = New System.Drawing.Point(176, 416)
        Me.Label_Copyright.Name = "Label_Copyright"
        Me.Label_Copyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Copyright.Size = New System.Drawing.Size(289, 17)
        Me.Label_Copyright.TabIndex = 12
        Me.Label_Copyright.Text = "Copyright (C) 2004-2017 Sample Timer CO.,LTD."
        '
        'Label_Version
        '
        Me.Label_Version.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Version.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Version.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Version.Location = New System.Drawing.Point(288, 72)
        Me.Label_Version.Name = "Label_Version"
        Me.Label_Version.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Version.Size = New System.Drawing.Size(81, 17)
        Me.Label_Version.TabIndex = 1
        Me.Label_Version.Text = "Version 2.00"
        '
        'Label_Titile
        '
        Me.Label_Titile.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Titile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Titile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Titile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Titile.Location = New System.Drawing.Point(160, 32)
        Me.Label_Titile.Name = "Label_Titile"
        Me.Label_Titile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Titile.Size = New System.Drawing.Size(329, 17)
        Me.Label_Titile.TabIndex = 0
        Me.Label_Titile.Text = "KM/PT シリーズ プログラム作成ソフトウェア "
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(665, 487)
        Me.Controls.Add(Me.Button_Quit)
        Me.Controls.Add(Me.Button_Check)
        Me.Controls.Add(Me.Button_Year)
        Me.Controls.Add(Me.Button_Week)
        Me.Controls.Add(Me.Button_Initial)
        Me.Controls.Add(Me.Button_SaveFile)
        Me.Controls.Add(Me.Frame_SelectProgram)
        Me.Controls.Add(Me.Label_Check)
        Me.Controls.Add(Me.Label_Year)
        Me.Controls.Add(Me.Label_Week)
        Me.Controls.Add(Me.Label_Initial)
        Me.Controls.Add(Me.Label_Copyright)
        Me.Controls.Add(Me.Label_Version)
        Me.Controls.Add(Me.Label_Titile)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "KM/PT プログラム作成"
        Me.Frame_SelectProgram.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
