' Lets the user choose between creating a new special program and editing an existing one for the
' circuit in EditCircuitNO, then opens Form_Special as a modal dialog. New mode looks for the
' lowest unused special number in T_WeekTable; edit mode stores the combo's number in
' EditSpecialNO first. Option_New and Option_Edit switch the combo box on and off.
Option Strict Off
Option Explicit On
Friend Class Form_SpecialSelect
	Inherits System.Windows.Forms.Form
	
	'キャンセルボタンでカレントフォームを閉じる
	Private Sub Button_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cancel.Click
		Me.Close()
	End Sub
	
	'OKボタン
	Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
		Dim buf As Integer
		
		'新規作成の場合
		If Option_New.Checked = True Then
			'まだ設定のない最小の特殊番号を取得
            Dim SpecialNO As IEnumerable(Of Integer) = (From w In T_WeekTable
                                                        Where w.CircuitNO = EditCircuitNO And
                                                 w.SpecialNO <> 0
                                                        Order By w.SpecialNO
                                                        Select SpNO = w.SpecialNO).Distinct
			buf = 1

            ' Sorted distinct numbers are compared with a counter starting at 1, so the first gap
            ' wins: for 1,2,4 the counter matches 1 and 2, then stops at 3; with no gap it ends
            ' one past the largest.
            For Each item In SpecialNO
                '使われていない特殊番号があればそのままループでbufが確定
                If buf <> item Then
                    Exit For
                End If
                buf = buf + 1
            Next item

			'番号が100以上になった場合
			If (buf >= 100) Then
				MsgBox("設定可能最大数を超えています。特殊番号は99までです。" & vbCrLf & "不要なプログラムを削除してから設定してください。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "特殊プログラム")
                Exit Sub
            End If
			
			'特殊プログラム作成画面を表示
			Form_Special.ShowDialog()
			'カレントフォームを閉じる
			Form_Special.Dispose()
            ' Form_Special is disposed once its dialog returns, and then this selector closes as
            ' well.
            Me.Close()
		Else
			'編集の場合
			If Not (Combo_Special.Text = "") Then
                '編集したい特殊番号を取得
                EditSpecialNO = CShort(Combo_Special.Text)
                '特殊プログラム作成画面を表示
                Form_Special.ShowDialog()
                '閉じる
                Form_Special.Dispose()
                Me.Close()
            Else
                MsgBox("特殊番号を指定してください。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "特殊プログラム作成")
                ' The form stays open and focus returns to the combo so a number can be chosen.
                Combo_Special.Focus()
            End If
		End If
	End Sub
	
	Private Sub Form_SpecialSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'フォーム上にデフォルトで選択しておくオプション
		Option_New.Checked = True
		
		'特殊番号の組合せ配列を設定
        CreateCombo_Special(Combo_Special)
    End Sub
	
	Private Sub Option_Edit_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option_Edit.CheckedChanged
		' Option Strict Off lets this Checked lookup on the sender bind late.
		If eventSender.Checked = True Then
			If Option_Edit.Checked = True Then
				'コンボボックスを使用可能
				Combo_Special.Enabled = True
			End If
		End If
	End Sub
	
	Private Sub Option_New_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option_New.CheckedChanged
		If eventSender.Checked = True Then
			If Option_New.Checked = True Then
				'コンボボックスを使用不可にする
				Combo_Special.Enabled = False
			End If
		End If
	End Sub
End Class
