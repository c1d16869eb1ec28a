<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Copy
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Copy))
        Me.Label_Titile = New System.Windows.Forms.Label()
        Me.Combo_Yobi = New System.Windows.Forms.ComboBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Titile
        '
        Me.Label_Titile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Titile.Location = New System.Drawing.Point(24, 24)
        Me.Label_Titile.Name = "Label_Titile"
        Me.Label_Titile.Size = New System.Drawing.Size(120, 21)
        Me.Label_Titile.Text = "コピー元の曜日"
        '
        'Combo_Yobi
        '
        Me.Combo_Yobi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Yobi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Yobi.Items.AddRange(New Object() {"日", "月", "火", "水", "木", "金", "土"})
        Me.Combo_Yobi.Location = New System.Drawing.Point(152, 21)
        Me.Combo_Yobi.Name = "Combo_Yobi"
        Me.Combo_Yobi.Size = New System.Drawing.Size(73, 21)
        Me.Combo_Yobi.TabIndex = 0
        '
        'Button_OK
        '
        Me.Button_OK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_OK.Location = New System.Drawing.Point(136, 72)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(89, 33)
        Me.Button_OK.TabIndex = 1
        Me.Button_OK.Text = "OK (&O)"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.CausesValidation = False
        Me.Button_Cancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Cancel.Location = New System.Drawing.Point(24, 72)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(89, 33)
        Me.Button_Cancel.TabIndex = 2
        Me.Button_Cancel.Text = "ｷｬﾝｾﾙ (&C)"
        '
        'Form_Copy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 124)
        Me.Controls.Add(Me.Label_Titile)
        Me.Controls.Add(Me.Combo_Yobi)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Copy"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "コピー"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label_Titile As System.Windows.Forms.Label
    Friend WithEvents Combo_Yobi As System.Windows.Forms.ComboBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
End Class
