' Lets the user print the weekly, special or yearly program for the circuit in PrintCircuitNO,
' with PrintMode deciding which one. Load sets the title, tooltip and layout for that mode, and in
' yearly mode it fills the year list. Print asks for confirmation and builds the data table for
' the mode. It then either shows Form_Preview modally or binds the report through SetPrintParam
' and refreshes ReportViewer1. For the print path, RenderingComplete opens the print dialog. Both
' the preview and print paths finish in EndProc, which empties the shared tables and closes the
' form.
Imports Microsoft.Reporting.WinForms

Partial Friend Class Form_PrintSelect
	Inherits System.Windows.Forms.Form

	Private Sub Button_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cancel.Click

		EndProc()

	End Sub

	Private Sub Button_Print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Print.Click

		' Any runtime error below jumps to L1, which shows the message, resets the cursor and
		' leaves the form open.
		On Error GoTo L1

		Cursor = Cursors.WaitCursor

		Select Case PrintMode

			'週間プログラム印刷
			Case MODE_PRINT.WeekP

				If MsgBox("週間プログラムを印刷します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "プログラム印刷") = MsgBoxResult.Yes Then

					'印刷データ作成
					SetT_WeekPData(PrintCircuitNO)

					'プレビューの場合
					If Check_Preview.CheckState = CheckState.Checked Then
						Form_Preview.ShowDialog()
						Form_Preview.Dispose()
						EndProc()
					Else

						' This only starts rendering; the print dialog and EndProc run later in
						' ReportViewer1_RenderingComplete.
						PrintReport()

					End If

				Else
					' Declining the confirmation keeps the form open so the user can change the
					' options or cancel.
					Cursor = Cursors.Default
					Button_Cancel.Focus()
					Exit Sub
				End If

				'特殊プログラム印刷
			Case MODE_PRINT.SpecialP

				If MsgBox("特殊プログラムを印刷します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "プログラム印刷") = MsgBoxResult.Yes Then

					'印刷データ作成
					SetT_SpecialPData(PrintCircuitNO)

					'プレビューの場合
					If Check_Preview.CheckState = CheckState.Checked Then
						Form_Preview.ShowDialog()
						Form_Preview.Dispose()
						EndProc()
					Else

						PrintReport()

					End If

				Else
					Cursor = Cursors.Default
					Button_Cancel.Focus()
					Exit Sub
				End If

				'年間プログラム印刷
			Case MODE_PRINT.YearP

				If Combo_Year.SelectedIndex >= 0 Then

					If MsgBox("年間プログラムを印刷します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "年間プログラム印刷") = MsgBoxResult.Yes Then

						If Combo_Year.Text = "毎年" Then
							PrintYear = 0
							PrintYearString = Combo_Year.Text
						Else
							' Entries come from Load as two-digit years plus "年", so "24年" gives
							' PrintYear 24 and PrintYearString "2024年". The "毎年" entry is instead
							' mapped to year 0.
							PrintYear = CShort(Strings.Left(Combo_Year.Text, 2))
							PrintYearString = "20" & Combo_Year.Text
						End If

						'印刷データ作成
						SetT_YearPData(PrintCircuitNO)

						'プレビューの場合
						If Check_Preview.CheckState = CheckState.Checked Then
							Form_Preview.ShowDialog()
							Form_Preview.Dispose()
							EndProc()
						Else

							PrintReport()

						End If

					Else
						Cursor = Cursors.Default
						Button_Cancel.Focus()
						Exit Sub
					End If

				Else
					' SelectedIndex is -1 when nothing is chosen, including when Load found no
					' years for this circuit.
					MsgBox("印刷年が選択されていません。", MsgBoxStyle.Exclamation, "年間プログラム印刷")
					Cursor = Cursors.Default
					Button_Cancel.Focus()
					Exit Sub

				End If

		End Select

L0:
		Exit Sub
L1:
		MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
		Cursor = Cursors.Default
		Resume L0

	End Sub

	Private Sub Form_PrintSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

		On Error GoTo L1

		'フォーム、タイトル、ツールチップセット
		Select Case PrintMode

			'週間プログラム印刷
			Case MODE_PRINT.WeekP

				Text = "週間プログラム印刷"
				Label_Title.Text = "週間プログラム印刷"
				ToolTip1.SetToolTip(Button_Print, "週間プログラムを印刷します。")

				'年間印刷年選択コンボボックスを隠す
				Combo_Year.Visible = False

				'コントロールの位置調整
				Check_Preview.Top = 72
				' The buttons move up into the space that the hidden year combo would take.
				Button_Cancel.Top = 112
				Button_Print.Top = 112

				Height = 190

				'特殊プログラム印刷
			Case MODE_PRINT.SpecialP

				Text = "特殊プログラム印刷"
				Label_Title.Text = "特殊プログラム印刷"
				ToolTip1.SetToolTip(Button_Print, "特殊プログラムを印刷します。")

				'年間印刷年選択コンボボックスを隠す
				Combo_Year.Visible = False

				'コントロールの位置調整
				Check_Preview.Top = 72
				Button_Cancel.Top = 112
				Button_Print.Top = 112

				Height = 190

				'年間プログラム印刷
			Case MODE_PRINT.YearP

				Text = "年間プログラム印刷"
				Label_Title.Text = "年間プログラム印刷"
				ToolTip1.SetToolTip(Button_Print, "選択した年のプログラムを印刷します。")

				'年間印刷年選択コンボボックスを表示
				Combo_Year.Visible = True

				'コントロールの位置調整
				Check_Preview.Top = 112
				Button_Cancel.Top = 152
				Button_Print.Top = 152

				Height = 233

				' "毎年" is offered only when T_YearETable has at least one row for this circuit.
				If T_YearETable.Where(Function(w) w.CircuitNO = PrintCircuitNO).Select(Function(w) w).Count > 0 Then

					Combo_Year.Items.Add("毎年")

				End If

				' Years are sorted ascending and de-duplicated. Each is formatted to two digits,
				' e.g. 5 becomes "05年", so that Button_Print can read it back with Left(…, 2).
				For Each w_Year In T_YearTable.Where(Function(w) w.CircuitNO = PrintCircuitNO).OrderBy(Function(w) w.Year).Select(Function(w) w.Year).Distinct

					Combo_Year.Items.Add(w_Year.ToString("00") & "年")

				Next

		End Select

L0:
		Exit Sub
L1:
		MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
		Resume L0


	End Sub

	'レポートの呼び出し
	Private Sub PrintReport()


		Dim w_SpecialPList As New List(Of T_SpecialP)
		Dim ReportParam As New List(Of ReportParameter)


		'印刷範囲情報をセット
		SetPrintParam(ReportViewer1, RepBindingSource)
		'レポートを呼び出し
		ReportViewer1.RefreshReport()

	End Sub

	Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
		' Printing waits for rendering to finish because the report has no pages to print before
		' then.
		ReportViewer1.PrintDialog()

		'終了処理
		EndProc()

	End Sub

	'終了処理
	Private Sub EndProc()

		'テーブルクリア
		T_WeekPTable.Clear()
		' All three tables are cleared whatever the mode, so the next print starts from empty
		' data.
		T_YearPTable.Clear()
		T_SpecialPTable.Clear()

		Cursor = Cursors.Default
		Close()

	End Sub
End Class
