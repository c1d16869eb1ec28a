''' <summary>
''' Edits one ON/OFF timer entry in the shared T_WeekTable list, either for a single day or spread
''' over the YobiMon to YobiFri range or over every day from YobiSun to YobiSat. On load the form
''' reads the Edit* values set by its caller, lays itself out for the circuit's mode and preloads
''' the time inputs. On OK it looks up the records to reuse and overwrites them in day order. It
''' then adds any records still needed, subject to the WeekMax limit, renumbers IDs with SortID and
''' refreshes the calling week or special form before closing. The Validating handlers hold the
''' hour, minute and repeat inputs within range.
''' </summary>
Friend Class Form_EditTimeTimer

    '***********************************************************************************************************************
    ' 処 理 名 :キャンセルボタンクリック処理
    ' 関 数 名 :Button_Cancel_Click
    ' 機能説明 :画面を閉じる
    ' 返 送 値 :なし
    ' 備    考 :なし
    ' 特 記 事 項:なし
    '***********************************************************************************************************************
    Private Sub Button_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cancel.Click

        '閉じる
        Me.Close()

    End Sub

    '***********************************************************************************************************************
    ' 処 理 名 :OKボタンクリック処理
    ' 関 数 名 :Button_OK_Click
    ' 機能説明 :対象のレコードを更新する
    ' 返 送 値 :なし
    ' 備    考 :全曜日、ウィーク指定のときは１つの時刻設定を、複数レコードに一気に反映
    '           既存レコードは使い回し、不足分は新規に追加する。
    ' 特 記 事 項:なし
    '***********************************************************************************************************************
    Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
        ' StYobi and EndYobi bound the day loop below, so a single day gives one pass and the
        ' multi-day choices give one pass per day value between them.
        Dim StYobi As Short
        Dim EndYobi As Short

        Try

            ' Holds the records that the update loop will overwrite, taken in the order the query
            ' sorts them.
            Dim wkListWeekTable As List(Of WeekRecord)

            If EditYobiON = YobiAll Then

                ' With EditFlg False the lookup uses the values now in the controls, so a weekday
                ' group that already has the same times is reused rather than duplicated. With
                ' EditFlg set it uses the original Edit* values, so the group being edited is
                ' still found after the user has changed the inputs. Sunday and Saturday records
                ' are excluded because this choice writes only the YobiMon to YobiFri range.
                If EditFlg = False Then

                    'レコード取得
                    wkListWeekTable = (From w In T_WeekTable
                                       Where w.CircuitNO = EditCircuitNO And _
                                             w.SpecialNO = EditSpecialNO And _
                                             w.Repeat = nudRepeat.Value And _
                                             w.TimeONH = nudHourON.Value And _
                                             w.TimeONM = nudMinuteON.Value And _
                                             w.TimeOFFH = nudHourOFF.Value And _
                                             w.TimeOFFM = nudMinuteOFF.Value And _
                                             w.YobiON <> YobiSun And w.YobiON <> YobiSat _
                                       Order By w.TimeONH, w.TimeONM, w.YobiON, w.Repeat Select w).ToList

                Else

                    'レコード取得
                    wkListWeekTable = (From w In T_WeekTable
                                       Where w.CircuitNO = EditCircuitNO And _
                                             w.SpecialNO = EditSpecialNO And _
                                             w.Repeat = EditRepeat And _
                                             w.TimeONH = EditTimeONH And _
                                             w.TimeONM = EditTimeONM And _
                                             w.TimeOFFH = EditTimeOFFH And _
                                             w.TimeOFFM = EditTimeOFFM And _
                                             w.YobiON <> YobiSun And w.YobiON <> YobiSat _
                                       Order By w.TimeONH, w.TimeONM, w.YobiON, w.Repeat Select w).ToList

                End If

            ElseIf EditYobiON = YobiAllWeek Then

                ' These are the same two lookups for the whole week, but without the weekend
                ' exclusion, because every day from YobiSun to YobiSat is written.
                If EditFlg = False Then

                    'レコード取得
                    wkListWeekTable = (From w In T_WeekTable
                                       Where w.CircuitNO = EditCircuitNO And _
                                             w.SpecialNO = EditSpecialNO And _
                                             w.Repeat = nudRepeat.Value And _
                                             w.TimeONH = nudHourON.Value And _
                                             w.TimeONM = nudMinuteON.Value And _
                                             w.TimeOFFH = nudHourOFF.Value And _
                                             w.TimeOFFM = nudMinuteOFF.Value _
                                       Order By w.TimeONH, w.TimeONM, w.YobiON, w.Repeat Select w).ToList

                Else

                    'レコード取得
                    wkListWeekTable = (From w In T_WeekTable
                                       Where w.CircuitNO = EditCircuitNO And _
                                             w.SpecialNO = EditSpecialNO And _
                                             w.Repeat = EditRepeat And _
                                             w.TimeONH = EditTimeONH And _
                                             w.TimeONM = EditTimeONM And _
                                             w.TimeOFFH = EditTimeOFFH And _
                                             w.TimeOFFM = EditTimeOFFM _
                                       Order By w.TimeONH, w.TimeONM, w.YobiON, w.Repeat Select w).ToList

                End If

            Else

                ' With EditID 0, an exact match on every field, including both days, means an
                ' identical timer is rewritten in place instead of being added twice. A nonzero
                ' EditID targets that one record. If that ID is not found, the empty result falls
                ' through to the add path.
                If EditID = 0 Then 'レコード追加もしくは複数レコードに反映

                    'レコード取得
                    wkListWeekTable = (From w In T_WeekTable
                                       Where w.CircuitNO = EditCircuitNO And _
                                             w.SpecialNO = EditSpecialNO And _
                                             w.Repeat = nudRepeat.Value And _
                                             w.TimeONH = nudHourON.Value And _
                                             w.TimeONM = nudMinuteON.Value And _
                                             w.TimeOFFH = nudHourOFF.Value And _
                                             w.TimeOFFM = nudMinuteOFF.Value And _
                                             w.YobiON = EditYobiON And _
                                             w.YobiOFF = Combo_YobiOFF.SelectedIndex _
                                         Select w).ToList

                Else 'レコード更新（ヒットした１レコードのみ更新）

                    '更新の場合は、最大レコード数はチェックしなくて大丈夫

                    'レコード取得
                    wkListWeekTable = (From w In T_WeekTable
                                       Where w.ID = EditID _
                                         Select w).ToList

                End If

            End If

            '曜日対応切り替え
            Select Case EditYobiON
                ' A single day gives StYobi equal to EndYobi, so only that day is written.
                Case YobiSun To YobiSat
                    StYobi = EditYobiON
                    EndYobi = EditYobiON
                ' Monday to Friday only, which matches the weekend exclusion in the lookup for
                ' this choice.
                Case YobiAll
                    StYobi = YobiMon
                    EndYobi = YobiFri
                ' Every day value from YobiSun to YobiSat is visited in turn.
                Case YobiAllWeek
                    StYobi = YobiSun
                    EndYobi = YobiSat
            End Select

            ' For all weekdays or the week, an ON time later than the OFF time ends on the next day.
            Dim OffNextDay As Boolean = nudHourON.Value * 60 + nudMinuteON.Value > nudHourOFF.Value * 60 + nudMinuteOFF.Value

            ' No existing record matched, so one new record is built for each day in the range.
            If wkListWeekTable.Count = 0 Then 'レコード追加の場合

                For i As Short = StYobi To EndYobi

                    '最大数チェック
                    If WeekMaxRecord(EndYobi - i + 1) = True Then
                        ' WeekMaxRecord is asked on every pass with the days still to add, e.g. 7
                        ' for all days on the first, so it refuses on the first pass or not at all.
                        MsgBox("設定可能数" & WeekMax & "を超えてしまうため作成できません。", MsgBoxStyle.Critical, "入力エラー")
                        '空白行があれば、IDを再採番
                        SortID("T_Week")
                        '開始終了時刻から、曜日指定を設定しなおし
                        'データの再取得
                        If EditWeekSpecial = 1 Then 'ウィークモード
                            RefreshFormWeekData(EditCircuitNO, EditYobiON)
                            '表示データのフォーマット
                            FormatFormWeekData(EditYobiON)
                            '残数表示
                            Set_RemainderWeekData(Form_Week.Label_ProgramCount)
                        Else 'スペシャルモード
                            RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
                            '表示データのフォーマット
                            FormatFormSpecialData()
                            '残数表示
                            Set_RemainderWeekData(Form_Special.Label_ProgramCount)
                        End If

                        ' Closing here skips the renumber and refresh at the end of the method,
                        ' which is why those steps are repeated just above.
                        Me.Close()
                        Exit Sub
                    End If

                    ' Every field is filled below before the record is appended to T_WeekTable.
                    Dim wRec As New WeekRecord

                    '回線NO
                    wRec.CircuitNO = EditCircuitNO

                    'スペシャルNO
                    If EditWeekSpecial = 1 Then 'ウィークモード
                        ' Week-mode records carry SpecialNO 0, the entered repeat count and the
                        ' loop's day as their ON day.
                        wRec.SpecialNO = 0
                        wRec.Repeat = nudRepeat.Value
                        wRec.YobiON = i
                        ' The multi-day choices are taken to be the values at or above YobiAll.
                        ' Their combo is hidden, so their OFF day is derived from the times
                        ' instead.
                        If EditYobiON >= YobiAll Then '全曜日、ウィーク
                            '開始時間＞終了時間の場合、終了曜日+1の曜日とする
                            If nudHourON.Value.ToString("00") & nudMinuteON.Value.ToString("00") > _
                                nudHourOFF.Value.ToString("00") & nudMinuteOFF.Value.ToString("00") Then
                                ' Zero-padded "HHMM" strings sort in the same order as the times.
                                ' For example, ON 22:00 gives "2200", which is above "0600" for
                                ' OFF 06:00, so the timer ends on the next day index.
                                wRec.YobiOFF = i + 1
                                ' A next index of 7 wraps to YobiSun, the same result the update
                                ' path gets from (i + 1) Mod 7.
                                If (i + 1) = 7 Then
                                    wRec.YobiOFF = YobiSun
                                End If
                            Else
                                ' When ON is at or before OFF, equal times included, the timer
                                ' ends on the same day.
                                wRec.YobiOFF = i
                            End If
                        Else
                            ' For a single day the OFF day is the combo's index, which load set
                            ' from EditYobiOFF, so the combo's item order must match the day
                            ' values.
                            wRec.YobiOFF = Combo_YobiOFF.SelectedIndex
                        End If
                    Else 'スペシャルモード
                        ' Special-mode records store zero for repeat and for both days, so the
                        ' records differ only by SpecialNO, circuit and times.
                        wRec.SpecialNO = EditSpecialNO
                        wRec.Repeat = 0
                        wRec.YobiON = 0
                        wRec.YobiOFF = 0
                    End If
                    'ON時間
                    wRec.TimeONH = nudHourON.Value
                    wRec.TimeONM = nudMinuteON.Value
                    'OFF時間
                    wRec.TimeOFFH = nudHourOFF.Value
                    wRec.TimeOFFM = nudMinuteOFF.Value
                    'レコード追加
                    T_WeekTable.Add(wRec)

                Next

            Else 'レコード更新の場合

                ' RecNum walks the sorted matches, and each day takes the next unused one. For a
                ' seven-day week with five matches, the first five passes overwrite and the last
                ' two add new records.
                Dim RecNum As Integer = 0

                For i As Short = StYobi To EndYobi

                    ' Matches beyond the number of days in the range are left as they were.
                    If RecNum < wkListWeekTable.Count Then

                        With wkListWeekTable(RecNum)

                            'レコード更新
                            .CircuitNO = EditCircuitNO
                            If EditWeekSpecial = 1 Then
                                .SpecialNO = 0
                                .Repeat = nudRepeat.Value
                                .YobiON = i
                                ' The OFF day follows the same rule as the add path but uses
                                ' OffNextDay. For example, ON 23:30 and OFF 00:15 give 1410 > 15,
                                ' so day i ends on (i + 1) Mod 7. Single-day edits take the combo
                                ' index instead.
                                .YobiOFF = IIf(EditYobiON >= YobiAll, IIf(OffNextDay, (i + 1) Mod 7, i), Combo_YobiOFF.SelectedIndex)
                            Else
                                .SpecialNO = EditSpecialNO
                                .Repeat = 0
                                .YobiON = 0
                                .YobiOFF = 0
                            End If

                            .TimeONH = nudHourON.Value
                            .TimeONM = nudMinuteON.Value
                            .TimeOFFH = nudHourOFF.Value
                            .TimeOFFM = nudMinuteOFF.Value
                        End With

                        ' Advance only when a record was consumed, so the add branch starts once
                        ' the matches run out.
                        RecNum = RecNum + 1

                    Else
                        '最大数チェック
                        If WeekMaxRecord(EndYobi - i + 1) = True Then
                            ' The count passed is the number of days still without a record, e.g.
                            ' 2 on the sixth of seven passes. Records already overwritten in this
                            ' loop keep their new values when creation is refused here.
                            MsgBox("設定可能数" & WeekMax & "を超えてしまうため作成できません。", MsgBoxStyle.Critical, "入力エラー")
                            '空白行があれば、IDを再採番
                            SortID("T_Week")
                            '開始終了時刻から、曜日指定を設定しなおし
                            'データの再取得
                            If EditWeekSpecial = 1 Then 'ウィークモード
                                RefreshFormWeekData(EditCircuitNO, EditYobiON)
                                '表示データのフォーマット
                                FormatFormWeekData(EditYobiON)
                                '残数表示
                                Set_RemainderWeekData(Form_Week.Label_ProgramCount)
                            Else 'スペシャルモード
                                RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
                                '表示データのフォーマット
                                FormatFormSpecialData()
                                '残数表示
                                Set_RemainderWeekData(Form_Special.Label_ProgramCount)
                            End If

                            ' This is the same early close as in the add path, after the same
                            ' renumber and refresh.
                            Me.Close()
                            Exit Sub
                        End If

                        Dim wRec As New WeekRecord

                        '回線NO
                        wRec.CircuitNO = EditCircuitNO

                        'スペシャルNO
                        If EditWeekSpecial = 1 Then 'ウィークモード
                            wRec.SpecialNO = 0
                            wRec.Repeat = nudRepeat.Value
                            wRec.YobiON = i
                            ' The OFF day here uses the same rule as for reused records above.
                            wRec.YobiOFF = IIf(EditYobiON >= YobiAll, IIf(OffNextDay, (i + 1) Mod 7, i), Combo_YobiOFF.SelectedIndex)
                        Else 'スペシャルモード
                            wRec.SpecialNO = EditSpecialNO
                            wRec.Repeat = 0
                            wRec.YobiON = 0
                            wRec.YobiOFF = 0
                        End If
                        'ON時間
                        wRec.TimeONH = nudHourON.Value
                        wRec.TimeONM = nudMinuteON.Value
                        'OFF時間
                        wRec.TimeOFFH = nudHourOFF.Value
                        wRec.TimeOFFM = nudMinuteOFF.Value
                        'レコード追加
                        T_WeekTable.Add(wRec)

                    End If


                Next

            End If

            'IDを振りなおす
            SortID("T_Week")
            '開始終了時刻から、曜日指定を設定しなおし
            'データの再取得
            If EditWeekSpecial = 1 Then 'ウィークモード
                ' Week mode reloads Form_Week for the circuit and the day choice, and special mode
                ' reloads Form_Special for the special number. Both then update the
                ' remaining-count label from T_WeekTable.
                RefreshFormWeekData(EditCircuitNO, EditYobiON)
                '表示データのフォーマット
                FormatFormWeekData(EditYobiON)
                '残数表示
                Set_RemainderWeekData(Form_Week.Label_ProgramCount)
            Else 'スペシャルモード
                RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
                '表示データのフォーマット
                FormatFormSpecialData()
                '残数表示
                Set_RemainderWeekData(Form_Special.Label_ProgramCount)
            End If

        Catch ex As Exception
            ' Errors are only reported. Records changed before the exception stay in T_WeekTable,
            ' and the form still closes below.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try

        ' Reached after success or a caught error. Only a refused creation closes earlier.
        Me.Close()

    End Sub

    '***********************************************************************************************************************
    ' 処 理 名 :フォームロード処理
    ' 関 数 名 :Form_EditTimeTimer_Load
    ' 機能説明 :画面の初期設定
    ' 返 送 値 :なし
    ' 備    考 :なし
    ' 特 記 事 項:なし
    '***********************************************************************************************************************
    Private Sub Form_EditTimeTimer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Any error during layout leaves the form open with whatever was set before it.
        Try

            'フォームの高さを可変して表示
            Select Case CircuitMode(EditCircuitNO).Mode
                ' Timer circuits get the shorter layout, with the repeat input and its two labels
                ' hidden and both buttons moved up.
                Case enumMode.Timer 'ウィークモード
                    Me.Height = 250
                    Me.Button_Cancel.Top = 168
                    Me.Button_OK.Top = 168
                    Me._Label_Time_2.Visible = False
                    Me._Label_Time_3.Visible = False
                    Me.nudRepeat.Visible = False
                    ' Mono validates every input when a form closes, hidden ones too.
                    Me.nudRepeat.CausesValidation = False
                    ' EditRepeat is still loaded into the hidden input because the OK handler
                    ' writes nudRepeat.Value into Repeat in week mode.
                    nudRepeat.Value = EditRepeat
                    nudHourON.Value = EditTimeONH
                    nudMinuteON.Value = EditTimeONM
                    nudHourOFF.Value = EditTimeOFFH
                    nudMinuteOFF.Value = EditTimeOFFM

                    ' The block after this Select sets these same day controls again for every
                    ' mode, so its result is the one that shows.
                    If EditWeekSpecial = 1 Then 'ウィークモード
                        Me.Label_YobiON.Visible = True
                        Me.Label_YobiONTitle.Visible = True
                        Me.Combo_YobiOFF.Visible = True
                        Me.Label_YobiOFFTitle.Visible = True
                    Else 'スペシャルモード
                        Me.Label_YobiON.Visible = False
                        Me.Label_YobiONTitle.Visible = False
                        Me.Combo_YobiOFF.Visible = False
                        Me.Label_YobiOFFTitle.Visible = False
                    End If

                Case enumMode.Repeat 'スペシャルモード
                    ' Repeat circuits get the taller layout, showing the repeat input and its
                    ' labels.
                    Me.Height = 274
                    Me.Button_Cancel.Top = 192
                    Me.Button_OK.Top = 192
                    Me._Label_Time_2.Visible = True
                    Me._Label_Time_3.Visible = True
                    ' Minimum is raised to 1 before Value is set, and an EditRepeat of 0 is turned
                    ' into 1, because NumericUpDown throws when Value is assigned below Minimum.
                    Me.nudRepeat.Minimum = 1
                    Me.nudRepeat.Visible = True
                    nudRepeat.Value = IIf(EditRepeat = 0, 1, EditRepeat)
                    nudHourON.Value = EditTimeONH
                    nudMinuteON.Value = EditTimeONM
                    nudHourOFF.Value = EditTimeOFFH
                    nudMinuteOFF.Value = EditTimeOFFM
            End Select

            '全曜日、ウィークの場合
            If EditYobiON = YobiAll Or EditYobiON = YobiAllWeek Then

                ' For the multi-day choices the days are worked out on OK, so the day controls are
                ' hidden and the time inputs and their labels move left into the freed space.
                Me.Label_YobiON.Visible = False
                Me.Combo_YobiOFF.Visible = False
                Me.Label_YobiONTitle.Visible = False
                Me.Label_YobiOFFTitle.Visible = False
                Me.nudHourON.Left = 88
                Me.nudHourOFF.Left = 88
                Me.nudMinuteON.Left = 168
                Me.nudMinuteOFF.Left = 168
                Me.Label_HourON.Left = 144
                Me.Label_HourOFF.Left = 144
                Me.Label_MinuteON.Left = 224
                Me.Label_MinuteOFF.Left = 224

            Else

                If EditWeekSpecial = 1 Then 'ウィークモード
                    Me.Label_YobiON.Visible = True
                    Me.Combo_YobiOFF.Visible = True
                    Me.Label_YobiONTitle.Visible = True
                    Me.Label_YobiOFFTitle.Visible = True
                Else 'スペシャルモード
                    Me.Label_YobiON.Visible = False
                    Me.Combo_YobiOFF.Visible = False
                    Me.Label_YobiONTitle.Visible = False
                    Me.Label_YobiOFFTitle.Visible = False
                End If

                ' Shows the ON day as a one-character day name. Values outside YobiSun to YobiSat
                ' leave the label text as designed.
                Select Case EditYobiON
                    Case YobiSun
                        Me.Label_YobiON.Text = "日"
                    Case YobiMon
                        Me.Label_YobiON.Text = "月"
                    Case YobiTue
                        Me.Label_YobiON.Text = "火"
                    Case YobiWed
                        Me.Label_YobiON.Text = "水"
                    Case YobiThu
                        Me.Label_YobiON.Text = "木"
                    Case YobiFri
                        Me.Label_YobiON.Text = "金"
                    Case YobiSat
                        Me.Label_YobiON.Text = "土"
                End Select

                ' The combo index is the stored OFF day, and the OK handler reads it back the same
                ' way.
                Me.Combo_YobiOFF.SelectedIndex = EditYobiOFF

            End If

        Catch ex As Exception
            MsgBox(ex.Message, , "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Setting e.Cancel keeps focus in the input until a value from 0 to 23 is entered, so the time
    ''' cannot be left out of range.
    ''' </summary>
    Private Sub nudHourON_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudHourON.Validating
        If (nudHourON.Value > 23) Or (nudHourON.Value < 0) Then
            MsgBox("入力した値が不正です。" & vbCrLf & "0～23の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Minutes must be 0 to 59, enforced the same way as hours.
    ''' </summary>
    Private Sub nudMinuteON_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudMinuteON.Validating
        If (nudMinuteON.Value > 59) Or (nudMinuteON.Value < 0) Then
            MsgBox("入力した値が不正です。" & vbCrLf & "0～59の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The OFF hour uses the same 0 to 23 rule as the ON hour, since both feed the next-day
    ''' comparison on OK.
    ''' </summary>
    Private Sub nudHourOFF_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudHourOFF.Validating
        If (nudHourOFF.Value > 23) Or (nudHourOFF.Value < 0) Then
            MsgBox("入力した値が不正です。" & vbCrLf & "0～23の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The OFF minute uses the same 0 to 59 rule as the ON minute.
    ''' </summary>
    Private Sub nudMinuteOFF_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudMinuteOFF.Validating
        If (nudMinuteOFF.Value > 59) Or (nudMinuteOFF.Value < 0) Then
            MsgBox("入力した値が不正です。" & vbCrLf & "0～59の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Repeat must be 1 to 59, so zero is rejected here. This matches the Minimum of 1 set for
    ''' repeat circuits on load.
    ''' </summary>
    Private Sub nudRepeat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudRepeat.Validating
        If (nudRepeat.Value > 59) Or (nudRepeat.Value <= 0) Then
            MsgBox("入力した値が不正です。" & vbCrLf & "1～59の値を設定してください。", MsgBoxStyle.Exclamation, "入力エラー")
            e.Cancel = True
        End If
    End Sub

End Class
