' Lets the user pick a circuit that has program data and print its program as a weekly, yearly or
' special sheet. Load lists circuits 1 to 8 for which Check_CircuitProgram returns True. Changing
' the selection shows the circuit's mode and enables only the print buttons that mode allows. Each
' print button sets PrintMode, PrintCircuitNO, PrintProgram and PrintPulse before it opens
' Form_PrintSelect modally. Closing the form brings Form_Main back.
Option Strict Off
Option Explicit On
Friend Class Form_Print
    Inherits System.Windows.Forms.Form

	'閉じるボタン
	Private Sub Button_Close_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Close.Click
		' Form_Main is shown before this form hides and closes, so when FormClosed runs it finds
		' the main form visible and does nothing more.
		Form_Main.Show()
		Me.Hide()
		Me.Close()
	End Sub

	'印刷ボタン(特殊）
	Private Sub Button_Special_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Special.Click

		' A runtime error, such as combo text that CShort cannot convert, jumps to ErrorHandler,
		' which shows the message and leaves through ExitHandler.
		On Error GoTo ErrorHandler

		' PrintMode is set before the checks, so it changes even when the sub exits without
		' opening the dialog.
		PrintMode = MODE_PRINT.SpecialP

		'回路が選択されているか
		If Combo_Circuit.Text = "" Then
			MsgBox("印刷する回路を選択してください。", MsgBoxStyle.Exclamation, "プログラム印刷")
			Combo_Circuit.Focus()
			Exit Sub
		End If

		'印刷するデータがあるか
		If Check_CircuitProgram(CShort(Combo_Circuit.Text)) = True Then
			' These three values are set only after the data check passes and before ShowDialog,
			' so they describe the chosen circuit when the dialog opens.
			PrintCircuitNO = CShort(Combo_Circuit.Text)
			PrintProgram = GetProgName(CircuitMode(CInt(Combo_Circuit.Text)).Mode)
			PrintPulse = CircuitMode(CInt(Combo_Circuit.Text)).Time

			'----------------------------------------
			'印刷項目選択フォームを開く
			'----------------------------------------
			Form_PrintSelect.ShowDialog()
			' Disposing the default instance after the modal dialog closes means the next print
			' click opens a fresh Form_PrintSelect.
			Form_PrintSelect.Dispose()
		Else
			MsgBox("印刷するデータがありません。", MsgBoxStyle.Exclamation, "プログラム印刷")
			Button_Close.Focus()
		End If

ExitHandler: 
		Exit Sub

ErrorHandler: 
		MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
		Resume ExitHandler

	End Sub

	'印刷ボタン(週間）
	Private Sub Button_Week_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Week.Click

		On Error GoTo ErrorHandler

		' Follows the same flow as the special button but uses WeekP, and its error message also
		' includes Err.Number.
		PrintMode = MODE_PRINT.WeekP

		'回路が選択されているか
		If Combo_Circuit.Text = "" Then
			MsgBox("印刷する回路を選択してください。", MsgBoxStyle.Exclamation, "プログラム印刷")
			Combo_Circuit.Focus()
			Exit Sub
		End If

		'印刷するデータがあるか
		If Check_CircuitProgram(CShort(Combo_Circuit.Text)) = True Then
			PrintCircuitNO = CShort(Combo_Circuit.Text)
			PrintProgram = GetProgName(CircuitMode(CInt(Combo_Circuit.Text)).Mode)
			PrintPulse = CircuitMode(CInt(Combo_Circuit.Text)).Time

			'----------------------------------------
			'印刷項目選択フォームを開く
			'----------------------------------------
			Form_PrintSelect.ShowDialog()
			Form_PrintSelect.Dispose()
		Else
			MsgBox("印刷するデータがありません。", MsgBoxStyle.Exclamation, "プログラム印刷")
			Button_Close.Focus()
		End If

ExitHandler: 
		Exit Sub

ErrorHandler: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.OkOnly, "Error")
		Resume ExitHandler

	End Sub

	'印刷ボタン(年間）
	Private Sub Button_Year_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Year.Click

		On Error GoTo ErrorHandler

		' Follows the same flow as the special button but uses YearP.
		PrintMode = MODE_PRINT.YearP

		'回路が選択されているか
		If Combo_Circuit.Text = "" Then
			MsgBox("印刷する回路を選択してください。", MsgBoxStyle.Exclamation, "プログラム印刷")
			Combo_Circuit.Focus()
			Exit Sub
		End If

		'印刷するデータがあるか
		If Check_CircuitProgram(CShort(Combo_Circuit.Text)) = True Then
			PrintCircuitNO = CShort(Combo_Circuit.Text)
			PrintProgram = GetProgName(CircuitMode(CInt(Combo_Circuit.Text)).Mode)
			PrintPulse = CircuitMode(CInt(Combo_Circuit.Text)).Time

			'----------------------------------------
			'印刷項目選択フォームを開く
			'----------------------------------------
			Form_PrintSelect.ShowDialog()
			Form_PrintSelect.Dispose()
		Else
			MsgBox("印刷するデータがありません。", MsgBoxStyle.Exclamation, "プログラム印刷")
			Button_Close.Focus()
		End If

ExitHandler: 
		Exit Sub

ErrorHandler: 
		MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
		Resume ExitHandler

	End Sub

	'回路コンボボックスのインデックスがかわったとき
	Private Sub Combo_Circuit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_Circuit.SelectedIndexChanged

		If Combo_Circuit.Text = "" Then
			Exit Sub
		End If

		' For example, a Repeat circuit enables only the weekly button and None disables all
		' three. A mode outside these cases leaves the label and buttons unchanged.
		Select Case CircuitMode(CInt(Combo_Circuit.Text)).Mode
			Case enumMode.None
				Label_Mode.Text = ""
				Button_Week.Enabled = False
				Button_Year.Enabled = False
				Button_Special.Enabled = False
			Case enumMode.Hozi
				Label_Mode.Text = "報時"
				Button_Week.Enabled = True
				Button_Year.Enabled = True
				Button_Special.Enabled = True
			Case enumMode.Chime
				Label_Mode.Text = "チャイム"
				Button_Week.Enabled = True
				Button_Year.Enabled = True
				Button_Special.Enabled = True
			Case enumMode.Timer
				Label_Mode.Text = "タイマ"
				Button_Week.Enabled = True
				Button_Year.Enabled = True
				Button_Special.Enabled = True
			Case enumMode.Repeat
				Label_Mode.Text = "繰返し"
				Button_Week.Enabled = True
				Button_Year.Enabled = False
				Button_Special.Enabled = False
		End Select

	End Sub

	'フォームがオープンされたとき
	Private Sub Form_Print_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Dim i As Short

		'回路のコンボボックスに値をセットする
		For i = 1 To 8
			If Check_CircuitProgram(i) = True Then
				Combo_Circuit.Items.Add(CStr(i))
			End If
		Next

	End Sub

	'フォームがクローズされたとき
	Private Sub Form_Print_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Shows Form_Main only if it is hidden, which covers a close that does not go through the
		' Close button.
		If Form_Main.Visible = False Then
			Form_Main.Show()
		End If
	End Sub

	'モードの値からモード名を返す
	'   mode    モード番号 ( 1 = 報時プログラム, 2 = チャイムプログラム, 3 = タイマプログラム ,4 = 繰返しプログラム )
	Private Function GetProgName(ByVal mode As Integer) As Object

		' Choose is 1-based, so mode 2 returns "チャイムプログラム". A mode outside 1 to 4 returns Nothing.
		Return Choose(mode, "報時プログラム", "チャイムプログラム", "タイマプログラム", "繰返しプログラム")

	End Function

End Class
