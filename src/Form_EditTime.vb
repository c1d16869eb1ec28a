''' <summary>
''' Edits the start time of entries in T_WeekTable, and for chime circuits also the second and chime
''' number. It reads what to edit from shared Edit* values such as EditCircuitNO, EditYobiON and
''' EditFlg, which the caller sets before showing the form. On OK it finds the records that already
''' match the entry, rewrites them one per day of the chosen day range and adds any that are
''' missing, then sorts the table and refreshes Form_Week or Form_Special. The chime checkbox moves
''' the shown time back by the chime's length, and ChangeFlg with BackupChimeNO lets a new chime
''' number first undo the shift made with the old one.
''' </summary>
Friend Class Form_EditTime
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' チャイムの曲番号を保持します。
	''' </summary>
	''' <remarks></remarks>
	Private BackupChimeNO As Short
	''' <summary>
	''' 入力ボックスの値が変わったかどうかを判断します。
	''' </summary>
	''' <remarks></remarks>
	Private ChangeFlg As Boolean
	''' <summary>
	''' フォームを閉じます。
	''' </summary>
	''' <param name="eventSender"></param>
	''' <param name="eventArgs"></param>
	''' <remarks></remarks>
	Private Sub Button_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cancel.Click
		Me.Close()
	End Sub
	''' <summary>
	''' 時刻設定を行い、フォームを閉じます。
	''' </summary>
	''' <param name="eventSender"></param>
	''' <param name="eventArgs"></param>
	''' <remarks></remarks>
	Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
		Try
			Dim EndYobiON As Short
			Dim StartYobiON As Short
			'曜日のカウンタ
			Dim X As Short
			'リストを指定する。
			Dim SearchResult As List(Of WeekRecord) = Nothing

			'平日か判断する
			If EditYobiON = YobiAll Then
				'編集か判定する
				If EditFlg = False Then
					'新規なら、新規作成カウント数だけ繰り返す
					Select Case CircuitMode(EditCircuitNO).Mode
						' For Hozi circuits the seconds and chime inputs are hidden, so only hour
						' and minute are compared; the weekday group leaves out Sunday and
						' Saturday rows so weekend entries at the same time are not taken over.
						Case enumMode.Hozi
							'ディストリビュータなら既存データなし
							SearchResult = (From w As WeekRecord In T_WeekTable _
									Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.TimeONH = nudHour.Value _
									And w.TimeONM = nudMinute.Value And w.YobiON <> YobiSun And w.YobiON <> YobiSat _
									Order By w.TimeONH, w.TimeONM, w.YobiON Select w).ToList
						Case enumMode.Chime
							'チャイムなら既存データなし
							SearchResult = (From w As WeekRecord In T_WeekTable _
								Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.ChimeNO = nudChime.Value _
								And w.TimeONH = nudHour.Value And w.TimeONM = nudMinute.Value And w.TimeONS = nudSecond.Value And w.YobiON <> YobiSun And w.YobiON <> YobiSat _
								Order By w.TimeONH, w.TimeONM, w.TimeONS, w.YobiON Select w).ToList
					End Select
				Else
					'既存なら、既存データを変更する
					Select Case CircuitMode(EditCircuitNO).Mode
						Case enumMode.Hozi
							'ディストリビュータなら既存データカウント数だけ繰り返す
							SearchResult = (From w As WeekRecord In T_WeekTable _
									Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.TimeONH = EditTimeONH _
									And w.TimeONM = EditTimeONM And w.YobiON <> YobiSun And w.YobiON <> YobiSat _
									Order By w.TimeONH, w.TimeONM, w.YobiON Select w).ToList
						Case enumMode.Chime
							'チャイムなら既存データカウント数だけ繰り返す
							SearchResult = (From w As WeekRecord In T_WeekTable _
									Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.ChimeNO = EditChimeNO _
									And w.TimeONH = EditTimeONH And w.TimeONM = EditTimeONM And w.TimeONS = EditTimeONS And w.YobiON <> YobiSun And w.YobiON <> YobiSat _
									Order By w.TimeONH, w.TimeONM, w.TimeONS, w.YobiON Select w).ToList
					End Select
				End If
			ElseIf EditYobiON = YobiAllWeek Then
				'毎日なら毎日用の処理
				If EditFlg = False Then
					'新規なら、新規作成カウント数だけ繰り返す
					Select Case CircuitMode(EditCircuitNO).Mode
						' Unlike the weekday group, no day is excluded, so a match on any of the
						' seven days is reused.
						Case enumMode.Hozi
							'ディストリビュータなら既存データなし
							SearchResult = (From w As WeekRecord In T_WeekTable _
							   Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.TimeONH = nudHour.Value _
							   And w.TimeONM = nudMinute.Value _
							   Order By w.TimeONH, w.TimeONM, w.YobiON Select w).ToList
						Case enumMode.Chime
							'チャイムなら既存データなし
							SearchResult = (From w As WeekRecord In T_WeekTable _
								Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.ChimeNO = nudChime.Value _
								And w.TimeONH = nudHour.Value And w.TimeONM = nudMinute.Value And w.TimeONS = nudSecond.Value _
								Order By w.TimeONH, w.TimeONM, w.TimeONS, w.YobiON Select w).ToList
					End Select
				Else
					'既存なら、既存データを変更する
					Select Case CircuitMode(EditCircuitNO).Mode
						Case enumMode.Hozi
							'ディストリビュータなら既存データカウント数だけ繰り返す
							SearchResult = (From w As WeekRecord In T_WeekTable _
								Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.TimeONH = EditTimeONH _
								And w.TimeONM = EditTimeONM _
								Order By w.TimeONH, w.TimeONM, w.YobiON Select w).ToList
						Case enumMode.Chime
							'チャイムなら既存データカウント数だけ繰り返す
							SearchResult = (From w As WeekRecord In T_WeekTable _
								Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.ChimeNO = EditChimeNO _
								And w.TimeONH = EditTimeONH And w.TimeONM = EditTimeONM And w.TimeONS = EditTimeONS _
								Order By w.TimeONH, w.TimeONM, w.TimeONS, w.YobiON Select w).ToList
					End Select
				End If
			Else
				'編集か判定する
				If EditID = 0 Then
					'新規なら、新規作成カウント数だけ繰り返す
					Select Case CircuitMode(EditCircuitNO).Mode
						' A new single-day entry must also match EditTimeOFFH and the day itself,
						' so only a row for exactly this day and slot is reused.
						Case enumMode.Hozi
							'ディストリビュータなら既存データなし
							SearchResult = (From w As WeekRecord In T_WeekTable _
									Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO _
									And w.TimeONH = nudHour.Value And w.TimeONM = nudMinute.Value And w.TimeONS = nudSecond.Value _
									And w.TimeOFFH = EditTimeOFFH And w.YobiON = EditYobiON _
									Order By w.TimeONH, w.TimeONM, w.TimeONS, w.YobiON Select w).ToList
						Case enumMode.Chime
							'チャイムなら既存データなし
							SearchResult = (From w As WeekRecord In T_WeekTable _
									Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.ChimeNO = nudChime.Value _
									And w.TimeONH = nudHour.Value And w.TimeONM = nudMinute.Value And w.TimeONS = nudSecond.Value And w.TimeOFFH = EditTimeOFFH And w.YobiON = EditYobiON _
									Order By w.TimeONH, w.TimeONM, w.TimeONS, w.YobiON Select w).ToList
					End Select
				Else
					'既存なら、既存データを変更する
					SearchResult = (From w As WeekRecord In T_WeekTable _
							Where w.ID = EditID Select w).ToList
				End If
			End If
			'曜日の範囲を決める
			Select Case EditYobiON
				' Each branch sets the inclusive day range the loops below walk; a single day
				' gives a range of one pass.
				Case YobiSun To YobiSat
					'一日の場合
					StartYobiON = EditYobiON
					EndYobiON = EditYobiON
				Case YobiAll
					'平日の場合
					StartYobiON = YobiMon
					EndYobiON = YobiFri
				Case YobiAllWeek
					'毎日の場合
					StartYobiON = YobiSun
					EndYobiON = YobiSat
			End Select
			'新規なら、新規作成カウント数だけ繰り返す
			If SearchResult Is Nothing OrElse SearchResult.Count = 0 Then
				'開始年日の分だけ繰り返し
				For X = StartYobiON To EndYobiON
					'テーブル内の最大数か判断する
					'最大数なら警告を出し、KMプログラムフォームを更新する。
					If WeekMaxRecord(EndYobiON - X + 1) Then
						' The limit is checked before every add with the days still to add, so it
						' refuses at the first day or not at all.
						MsgBox("設定可能数" + CStr(WeekMax) + "を超えてしまうため作成できません。", MsgBoxStyle.Critical, "入力エラー")
						' On refusal the table is still sorted and the calling form's list and
						' Label_ProgramCount refreshed, the same steps as a normal finish, before
						' the form closes.
						SortID("T_Week")
						If EditWeekSpecial = 1 Then
							RefreshFormWeekData(EditCircuitNO, EditYobiON)
							FormatFormWeekData(EditYobiON)
							With Form_Week
								Set_RemainderWeekData(.Label_ProgramCount)
							End With
						Else
							RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
							FormatFormSpecialData()
							With Form_Special
								Set_RemainderWeekData(.Label_ProgramCount)
							End With
						End If
						' Exit Sub skips the sort and refresh at the end of the method, which were
						' already done just above.
						Me.Close()
						Exit Sub
					End If

					' With EditWeekSpecial = 1 the row is a weekly row keyed by the day X with
					' SpecialNO 0; otherwise it belongs to special schedule EditSpecialNO and its
					' YobiON is 0.
					Dim WeekData As New WeekRecord
					WeekData.CircuitNO = EditCircuitNO 'キー
					If EditWeekSpecial = 1 Then
						WeekData.SpecialNO = 0
						WeekData.YobiON = X
					Else
						WeekData.SpecialNO = EditSpecialNO  'キー
						WeekData.YobiON = 0 'No.を取得
					End If
					WeekData.TimeONH = CInt(nudHour.Value) 'タイマー点灯
					WeekData.TimeONM = CInt(nudMinute.Value) 'タイマー点灯
					WeekData.TimeONS = CInt(nudSecond.Value) 'タイマー点灯
					' Hozi circuits store chime 0, whatever the hidden chime input holds.
					WeekData.ChimeNO = CInt(IIf(CircuitMode(EditCircuitNO).Mode = enumMode.Hozi, 0, nudChime.Value)) 'キー
					'T_Weekに追加する。
					T_WeekTable.Add(WeekData)
				Next X
			Else
				'既存なら、既存データカウント数だけ繰り返す
				Dim Y As Integer = 0
				' Y walks the matched rows in sorted order while X walks the days. With two
				' matches and a range of five days, the first two passes overwrite those rows and
				' the last three add new rows.
				For X = StartYobiON To EndYobiON
					'既存なら更新
					If Y < SearchResult.Count Then
						SearchResult(Y).CircuitNO = EditCircuitNO 'キー
						If EditWeekSpecial = 1 Then
							SearchResult(Y).SpecialNO = 0
							' Reused rows are moved to day X, so matched rows are spread across
							' the range in sorted order rather than keeping their old day.
							SearchResult(Y).YobiON = X
						Else
							SearchResult(Y).SpecialNO = EditSpecialNO  'キー
							SearchResult(Y).YobiON = 0 'No.を取得
						End If
						SearchResult(Y).TimeONH = CInt(nudHour.Value) 'タイマー点灯
						SearchResult(Y).TimeONM = CInt(nudMinute.Value) 'タイマー点灯
						SearchResult(Y).TimeONS = CInt(nudSecond.Value) 'タイマー点灯
						SearchResult(Y).ChimeNO = CInt(IIf(CircuitMode(EditCircuitNO).Mode = enumMode.Hozi, 0, nudChime.Value)) 'キー
						Y = Y + 1
					Else
						'既存データより大きい分は追加していく

						'テーブル内が最大数か判断する
						'最大数なら警告を出し、KMプログラムフォームを更新する。
						If WeekMaxRecord(EndYobiON - X + 1) Then
							' Only the add is stopped here; rows already overwritten on earlier
							' passes keep their new values.
							MsgBox("設定可能数" + CStr(WeekMax) + "を超えてしまうため作成できません。", MsgBoxStyle.Critical, "入力エラー")
							SortID("T_Week")
							If EditWeekSpecial = 1 Then
								RefreshFormWeekData(EditCircuitNO, EditYobiON)
								FormatFormWeekData(EditYobiON)
								With Form_Week
									Set_RemainderWeekData(.Label_ProgramCount)
								End With
							Else
								RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
								FormatFormSpecialData()
								With Form_Special
									Set_RemainderWeekData(.Label_ProgramCount)
								End With
							End If
							Me.Close()
							Exit Sub
						End If

						' This builds the row the same way as the new-entry loop above, so a
						' change to the stored fields must be made in all three places.
						Dim WeekData As New WeekRecord
						WeekData.CircuitNO = EditCircuitNO 'キー
						If EditWeekSpecial = 1 Then
							WeekData.SpecialNO = 0
							WeekData.YobiON = X
						Else
							WeekData.SpecialNO = EditSpecialNO  'キー
							WeekData.YobiON = 0 'No.を取得
						End If
						WeekData.TimeONH = CInt(nudHour.Value) 'タイマー点灯
						WeekData.TimeONM = CInt(nudMinute.Value) 'タイマー点灯
						WeekData.TimeONS = CInt(nudSecond.Value) 'タイマー点灯
						WeekData.ChimeNO = CInt(IIf(CircuitMode(EditCircuitNO).Mode = enumMode.Hozi, 0, nudChime.Value)) 'キー
						'T_Weekに追加する。
						T_WeekTable.Add(WeekData)
					End If
				Next X
			End If
			'並べ変える
			SortID("T_Week")
			'既存のデータをリフレッシュする。
			If EditWeekSpecial = 1 Then
				' Which form is refreshed follows EditWeekSpecial, and that form's
				' Label_ProgramCount is passed to Set_RemainderWeekData.
				RefreshFormWeekData(EditCircuitNO, EditYobiON)
				FormatFormWeekData(EditYobiON)
				With Form_Week
					Set_RemainderWeekData(.Label_ProgramCount)
				End With
			Else
				RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
				FormatFormSpecialData()
				With Form_Special
					Set_RemainderWeekData(.Label_ProgramCount)
				End With
			End If
		Catch ex As Exception
			' An exception is only shown, and the form still closes below, so changes made before
			' the failure stay in T_WeekTable.
			MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
		End Try

		'閉じる
		Me.Close()
	End Sub
	''' <summary>
	''' チャイムを試聴します。
	''' </summary>
	''' <param name="eventSender"></param>
	''' <param name="eventArgs"></param>
	''' <remarks></remarks>
	Private Sub Button_PlayChime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_PlayChime.Click
		'音源を再生する
		PlaySound(CShort(nudChime.Text))
	End Sub
	''' <summary>
	''' 入力した時刻から、チャイムの鳴り始めを調節します。
	''' </summary>
	''' <param name="eventSender"></param>
	''' <param name="eventArgs"></param>
	''' <remarks></remarks>
	Private Sub Check_Chime_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check_Chime.CheckStateChanged
		' ChangeFlg is true only while nudChime_ValueChanged is unchecking the box, and
		' BackupChimeNO then still holds the previous chime number, so the shift made with the old
		' length is undone. For example, chime 1 checked moves 12:00:00 to 11:59:36; choosing
		' chime 2 unchecks using chime 1, adding the 24 seconds back.
		If ChangeFlg = True Then
			EndChimeCalc(BackupChimeNO)
		Else
			EndChimeCalc(CType(nudChime.Value, Short))
		End If
	End Sub
	''' <summary>
	''' フォームを起動します。
	''' </summary>
	''' <param name="eventSender"></param>
	''' <param name="eventArgs"></param>
	''' <remarks></remarks>
	Private Sub Form_EditTime_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Only chime circuits load seconds and a chime number. A stored chime 0 is shown as 1, so
		' the input starts inside the 1–7 range its validation requires.
		Select Case CircuitMode(EditCircuitNO).Mode
			Case enumMode.Hozi
				nudSecond.Visible = False
				Label_Second.Visible = False
				nudChime.Visible = False
				Button_PlayChime.Visible = False
				Label_ChimeEnd.Visible = False
				nudChime.Visible = False
				Check_Chime.Visible = False
				Label_ChimeNo.Visible = False
				' Mono validates every input when a form closes, hidden ones too.
				nudChime.CausesValidation = False

				' The string is converted back to the Decimal Value, so the "00" formatting does
				' not affect what is stored.
				nudHour.Value = CStr(EditTimeONH)
				nudMinute.Value = EditTimeONM.ToString("00")

			Case enumMode.Chime
				nudHour.Value = CStr(EditTimeONH)
				nudMinute.Value = EditTimeONM.ToString("00")
				nudSecond.Value = EditTimeONS.ToString("00")
				nudChime.Value = CDec(IIf(EditChimeNO = 0, 1, EditChimeNO))

				' Recorded so a later chime change can undo a checked shift using the number that
				' was in effect.
				BackupChimeNO = CShort(nudChime.Value)

		End Select

	End Sub
	''' <summary>
	''' チャイムの曲数と時刻から、鳴り始める時刻を計算します。
	''' </summary>
	''' <param name="ChimeNo"></param>
	''' <remarks></remarks>
	Private Sub EndChimeCalc(ByVal ChimeNo As Short)

		' Errors from the conversions or from setting the inputs jump to ExceptionError, which
		' shows the message and resumes at ExitError to leave the method.
		On Error GoTo ExceptionError

		Dim StartTimeH As Short = CShort(nudHour.Value)
		Dim StartTimeM As Short = CShort(nudMinute.Value)
		Dim StartTimeS As Short = CShort(nudSecond.Value)

		' TimeSpan lets the shift cross midnight in either direction.
		Dim StartTime As New TimeSpan(StartTimeH, StartTimeM, StartTimeS)
		Dim ChimeLength As TimeSpan
		' Lengths are in seconds per chime number 1 to 7; any other number gives zero, so the time
		' is left as it is.
		Select Case ChimeNo
			Case 1
				ChimeLength = New TimeSpan(0, 0, 24)

			Case 2
				ChimeLength = New TimeSpan(0, 0, 37)

			Case 3
				ChimeLength = New TimeSpan(0, 0, 41)

			Case 4
				ChimeLength = New TimeSpan(0, 0, 55)

			Case 5
				ChimeLength = New TimeSpan(0, 0, 40)

			Case 6
				ChimeLength = New TimeSpan(0, 0, 39)

			Case 7
				ChimeLength = New TimeSpan(0, 0, 74)

			Case Else
				ChimeLength = New TimeSpan(0, 0, 0)

		End Select

		' Checked moves the time earlier by the chime's length, so the chime ends at the entered
		' time; unchecked adds the length back.
		If Check_Chime.CheckState = CheckState.Checked Then
			If StartTime < ChimeLength Then
				' When the length is longer than the time since midnight, 24 hours are added first
				' so the result lands the evening before: 00:00:10 with chime 1 (24 seconds)
				' becomes 23:59:46.
				StartTime = StartTime.Add(New TimeSpan(24, 0, 0)).Subtract(ChimeLength)
			Else
				StartTime = StartTime.Subtract(ChimeLength)
			End If
		Else
			' Adding can pass 24 hours, but only Hours, Minutes and Seconds are copied below, so
			' 23:59:50 plus chime 1 becomes 1.00:00:14 and shows as 00:00:14.
			StartTime = StartTime.Add(ChimeLength)
		End If

		nudHour.Value = StartTime.Hours
		nudMinute.Value = StartTime.Minutes
		nudSecond.Value = StartTime.Seconds

ExitError:

		Exit Sub

ExceptionError:
		MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
		Resume ExitError

	End Sub

	''' <summary>
	''' Setting e.Cancel keeps focus in the input until the hour is within 0–23.
	''' </summary>
	Private Sub nudHour_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudHour.Validating
		If nudHour.Value > 23 Or nudHour.Value < 0 Then
			MsgBox("入力した値が不正です。" + vbCrLf + "0～23の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
			e.Cancel = True
		End If
	End Sub

	''' <summary>
	''' Same check for minutes, 0–59.
	''' </summary>
	Private Sub nudMinute_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudMinute.Validating
		If nudMinute.Value > 59 Or nudMinute.Value < 0 Then
			MsgBox("入力した値が不正です。" + vbCrLf + "0～59の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
			e.Cancel = True
		End If
	End Sub

	''' <summary>
	''' Same check for seconds, 0–59.
	''' </summary>
	Private Sub nudSecond_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudSecond.Validating
		If nudSecond.Value > 59 Or nudSecond.Value < 0 Then
			MsgBox("入力した値が不正です。" + vbCrLf + "0～59の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
			e.Cancel = True
		End If
	End Sub

	''' <summary>
	''' 1–7 matches the chime numbers EndChimeCalc has lengths for; other numbers would give a zero
	''' length there.
	''' </summary>
	Private Sub nudChime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudChime.Validating
		If nudChime.Value > 7 Or nudChime.Value < 1 Then
			MsgBox("入力した値が不正です。" + vbCrLf + "1～7の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
			e.Cancel = True
		End If
	End Sub

	''' <summary>
	''' Unchecking here raises CheckStateChanged, which reads ChangeFlg, so the flag is set before
	''' and cleared after. BackupChimeNO is updated only afterwards, so that handler still sees the
	''' old number.
	''' </summary>
	Private Sub nudChime_ValueChanged(sender As Object, e As EventArgs) Handles nudChime.ValueChanged
		If Check_Chime.CheckState = CheckState.Checked Then
			ChangeFlg = True
			Check_Chime.CheckState = CheckState.Unchecked
			ChangeFlg = False
		End If
		BackupChimeNO = CShort(nudChime.Value)
	End Sub
End Class
