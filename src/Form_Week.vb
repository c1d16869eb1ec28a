' Drives the weekly program screen: the user picks a circuit and a day, the grid shows that
' circuit's entries, and buttons add, edit, copy, delete one entry or delete all of the circuit's
' entries. The form passes state to the editor and copy dialogs through shared M_Definition fields
' (EditID, EditCircuitNO, EditYobiON, the time parts and the flags). Each handler fills these
' fields before calling ShowDialog and then Dispose on the dialog. Both delete handlers change
' M_Data.T_WeekTable and then run the same sequence: M_SetValue.SortID("T_Week"),
' RefreshFormWeekData and FormatFormWeekData for the grid, then Set_RemainderWeekData for the
' remaining-count label. The circuit's mode from M_Definition.CircuitMode decides which cells are
' read from the selected row, which dialog opens and whether the copy button is enabled.
Option Explicit On

Imports System.Windows.Forms

''' <summary>
''' Holds no fields of its own; all edit state lives in M_Definition, and the program rows live in
''' M_Data.T_WeekTable.
''' </summary>
Friend Class Form_Week

    '一括削除ボタンを押した時
    Private Sub Button_AllDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_AllDelete.Click
        'エラーが発生するとジャンプ
        On Error GoTo L1

        '回路が未選択の場合は削除できない
        If Combo_Circuit.Text = "" Then GoTo L0
        '一括削除の確認メッセージ
        If MsgBox("回路No." & Combo_Circuit.Text & " の週間プログラムをすべて削除しますか？", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "週間プログラム") = MsgBoxResult.No Then Exit Sub

        '現在使用されている回路をすべて削除
        M_Definition.EditCircuitNO = Combo_Circuit.Text
        ' No YobiON filter is applied, so this selects every normal (SpecialNO = 0) row of the
        ' chosen circuit on every day; the Order By does not change which rows are removed.
        Dim wData = From w In M_Data.T_WeekTable
                    Where w.CircuitNO = M_Definition.EditCircuitNO And w.SpecialNO = 0
                    Order By w.YobiON
                    Select w

        ' ToArray takes a snapshot, so the loop walks a fixed array while rows are removed from
        ' T_WeekTable; enumerating the live query while its source shrinks could fail partway.
        For Each w In wData.ToArray
            M_Data.T_WeekTable.Remove(w)
        Next

        'インデックス（ID）の振り直し
        M_SetValue.SortID("T_Week")

        'グリッドデータの再表示
        M_SetValue.RefreshFormWeekData(M_Definition.EditCircuitNO, M_Definition.EditYobiON)
        ' EditYobiON is not assigned in this handler, so the grid is reloaded and formatted for
        ' whatever day value was last stored in M_Definition.
        M_SetValue.FormatFormWeekData(M_Definition.EditYobiON)

        'プログラム残量数の更新
        M_SetValue.Set_RemainderWeekData(Me.Label_ProgramCount)

        ' Only reached when every step above succeeded; any runtime error jumps to L1 instead and
        ' skips this message.
        MsgBox("回路No." & Combo_Circuit.Text & " の週間プログラムをすべて削除しました。", MsgBoxStyle.Information, "週間プログラム")

' Shared exit for the empty-circuit guard and for the error path after Resume.
L0:
        Exit Sub

L1:
        ' Shows the runtime error text, then Resume L0 clears the error state and leaves through
        ' the normal exit; rows already removed before the error stay removed and the refresh
        ' calls are skipped.
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume L0

    End Sub

    'メイン画面に戻るボタンを押した時
    Private Sub Button_Close_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Close.Click
        ' The main form is shown before this one closes, so the FormClosed handler finds it
        ' visible and does not show it a second time.
        Form_Main.Show()
        Me.Hide()
        Me.Close()
    End Sub

    'コピーボタンを押した時
    Private Sub Button_Copy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Copy.Click
        '回路が選択されていない場合
        If Combo_Circuit.Text = "" Then
            ' Same guards as Button_New_Click, but with a message and focus moved to the missing
            ' combo instead of returning silently.
            MsgBox("回路が選択されていません", MsgBoxStyle.Critical, "週間プログラム")
            Combo_Circuit.Focus()
            Exit Sub
        End If
        '曜日が選択されていない場合
        If Combo_Yobi.SelectedIndex = -1 Then
            MsgBox("曜日が選択されていません", MsgBoxStyle.Critical, "週間プログラム")
            Combo_Yobi.Focus()
            Exit Sub
        End If

        '選択されている回路・曜日をコピー元に指定
        M_Definition.EditCircuitNO = Combo_Circuit.Text
        ' The combo's SelectedIndex is stored directly as the day value, so the order of
        ' Combo_Yobi's items must line up with the M_Data Yobi constants it is compared with
        ' elsewhere (YobiAll, YobiAllWeek).
        M_Definition.EditYobiON = Combo_Yobi.SelectedIndex
        M_Definition.EditSpecialNO = 0

        ' Only Hozi and Chime circuits open the copy dialog; for Timer, Repeat and None the click
        ' ends here after the checks, which matches the button being disabled for those modes.
        Select Case M_Definition.CircuitMode(Combo_Circuit.Text).Mode

            Case M_Definition.enumMode.Hozi, M_Definition.enumMode.Chime

            ''''' 編集対象の出力回路が報時/チャイムモードの場合 '''''
            'コピー先設定画面の起動
            Form_Copy.ShowDialog()
            ' Disposing after the modal dialog returns means the next reference to the default
            ' instance Form_Copy builds a fresh form instead of reusing the closed one.
            Form_Copy.Dispose()

        End Select

    End Sub

    '削除ボタンを押した時
    Private Sub Button_Delete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Delete.Click
        'エラーが発生するとジャンプ
        On Error GoTo L1

        '未選択なら何もしない
        If dgvList.SelectedRows.Count = 0 Then GoTo L0
        '確認メッセージで[いいえ]なら何もしない
        If MsgBox("削除しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "週間プログラム") = MsgBoxResult.No Then GoTo L0

        'リストボックスから選択しているプログラムを取得
        Dim dgvRow = dgvList.SelectedRows(0)
        ' Only the first selected row is used, even when several rows are selected; its cells
        ' supply the values that identify the matching rows below.
        M_Definition.EditID = dgvRow.Cells("ID").Value              'ID（主キー）
        M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
        M_Definition.EditYobiON = Combo_Yobi.SelectedIndex          '曜日

        '選択している回路のモードで処理を振り分け
        Select Case M_Definition.CircuitMode(Combo_Circuit.Text).Mode
            ' Cell text is split by position: for "08:30" Left(...,2) gives "08" and Mid(...,4,2)
            ' gives "30". Seconds and the end time are fixed at 0, so the queries below compare
            ' those fields against 0.
            Case M_Definition.enumMode.Hozi     '報時モードは開始時刻に秒を加える
                M_Definition.EditRepeat = 0
                M_Definition.EditChimeNO = 0
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = 0
                M_Definition.EditTimeOFFH = 0
                M_Definition.EditTimeOFFM = 0

            ' Right(...,2) takes the last two characters as seconds, so "08:30:15" yields hour 08,
            ' minute 30 and second 15; the chime number is read from the row's ChimeNO cell.
            Case M_Definition.enumMode.Chime    'チャイムモードは開始時刻に秒を加え、チャイムNo.を入力
                M_Definition.EditRepeat = 0
                M_Definition.EditChimeNO = dgvRow.Cells("ChimeNO").Value
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = Microsoft.VisualBasic.Right(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeOFFH = 0
                M_Definition.EditTimeOFFM = 0

            ' Timer rows also carry an end time, parsed from the 終了時刻 cell in the same HH and MM
            ' positions as the start time.
            Case M_Definition.enumMode.Timer    'タイマモードは開始時刻-終了時刻を入力
                M_Definition.EditRepeat = 0
                M_Definition.EditChimeNO = 0
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = 0
                M_Definition.EditTimeOFFH = Microsoft.VisualBasic.Left(dgvRow.Cells("終了時刻").Value, 2)
                M_Definition.EditTimeOFFM = Microsoft.VisualBasic.Mid(dgvRow.Cells("終了時刻").Value, 4, 2)

            ' Repeat rows are matched by their repeat count as well as by their start and end
            ' times.
            Case M_Definition.enumMode.Repeat   '繰り返しモードは回数、開始時刻-終了時刻を入力
                M_Definition.EditRepeat = dgvRow.Cells("Repeat").Value
                M_Definition.EditChimeNO = 0
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = 0
                M_Definition.EditTimeOFFH = Microsoft.VisualBasic.Left(dgvRow.Cells("終了時刻").Value, 2)
                M_Definition.EditTimeOFFM = Microsoft.VisualBasic.Mid(dgvRow.Cells("終了時刻").Value, 4, 2)

        End Select

        '"平日"ならすべての設定を削除
        '"毎日"ならすべての設定を削除
        '選択された1件を削除
        Select Case M_Definition.EditYobiON
            ' For a 平日 selection, every row of this circuit whose repeat, chime and on/off time
            ' fields all equal the selected row's is removed on every day value other than YobiSun
            ' and YobiSat. For example, a Hozi entry at 08:30 removes each matching 08:30:00 row
            ' on those days.
            Case M_Data.YobiAll
                'DataGridViewで表示されている件数分繰り返し
                Dim tmpData = From w In M_Data.T_WeekTable
                              Where w.CircuitNO = M_Definition.EditCircuitNO And w.SpecialNO = 0 And w.Repeat = M_Definition.EditRepeat And w.ChimeNO = M_Definition.EditChimeNO And w.TimeONH = M_Definition.EditTimeONH And w.TimeONM = M_Definition.EditTimeONM And w.TimeONS = M_Definition.EditTimeONS And w.TimeOFFH = M_Definition.EditTimeOFFH And w.TimeOFFM = M_Definition.EditTimeOFFM And w.YobiON <> M_Data.YobiSun And w.YobiON <> M_Data.YobiSat
                              Order By w.YobiON
                              Select w

                '編集対象を削除（関連したものをすべて削除）
                For Each delW In tmpData.ToArray
                    Call M_Data.T_WeekTable.Remove(delW)
                Next

            ' For 毎日 the same field match is used without any day filter, so matching rows on
            ' YobiSun and YobiSat are removed as well.
            Case M_Data.YobiAllWeek
                'DataGridViewで表示されている件数分繰り返し
                Dim tmpData = From w In M_Data.T_WeekTable
                              Where w.CircuitNO = M_Definition.EditCircuitNO And w.SpecialNO = 0 And w.Repeat = M_Definition.EditRepeat And w.ChimeNO = M_Definition.EditChimeNO And w.TimeONH = M_Definition.EditTimeONH And w.TimeONM = M_Definition.EditTimeONM And w.TimeONS = M_Definition.EditTimeONS And w.TimeOFFH = M_Definition.EditTimeOFFH And w.TimeOFFM = M_Definition.EditTimeOFFM
                              Order By w.YobiON
                              Select w

                '編集対象を削除（関連したものをすべて削除）
                For Each delW In tmpData.ToArray
                    Call M_Data.T_WeekTable.Remove(delW)
                Next

            ' A single day removes only the row whose ID matches the selected row's ID cell;
            ' indexing the query with (0) takes its first result.
            Case Else
                '選択されている1件を削除
                Call M_Data.T_WeekTable.Remove((From w In M_Data.T_WeekTable
                                                Where w.ID = M_Definition.EditID
                                                Select w)(0))

        End Select

        'インデックス（ID）の振り直し
        M_SetValue.SortID("T_Week")

        'グリッドデータの再表示
        M_SetValue.RefreshFormWeekData(M_Definition.EditCircuitNO, M_Definition.EditYobiON)
        ' Runs after SortID, so the grid is rebuilt from the renumbered table, and the remaining
        ' count is recalculated last.
        M_SetValue.FormatFormWeekData(M_Definition.EditYobiON)

        'プログラム残量数の更新
        M_SetValue.Set_RemainderWeekData(Me.Label_ProgramCount)

L0:
        Exit Sub

' Same error handling as the all-delete handler: show the message, then Resume L0 clears the error
' and exits.
L1:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume L0

    End Sub

    '編集ボタンを押した時
    Private Sub Button_Edit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Edit.Click
        'リストが選択されていない場合、処理しない
        If dgvList.SelectedRows.Count = 0 Then Exit Sub

        ' EditFlg is set before the mode check, so it is already True when the None branch exits
        ' without opening a dialog.
        M_Definition.EditFlg = True     '編集モードで起動
        Dim dgvRow = dgvList.SelectedRows(0)

        '選択している回路のモードで処理を振り分け
        Select Case M_Definition.CircuitMode(Combo_Circuit.Text).Mode

            ' A circuit with no mode has no editor, so nothing opens.
            Case M_Definition.enumMode.None

                Exit Sub

            ' Hozi and Chime take the day from the combo's index and open Form_EditTime; the end
            ' day and end time are fixed at 0 because these entries fire once.
            Case M_Definition.enumMode.Hozi '報時モード（単発）
                M_Definition.EditID = dgvRow.Cells("ID").Value              'ID（主キー）
                M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
                M_Definition.EditSpecialNO = 0                              '通常(0)
                M_Definition.EditRepeat = 0                                 '繰返し（報時モードは常に0）
                M_Definition.EditChimeNO = 0                                'チャイムNo.（報時モードは常に0）
                M_Definition.EditYobiON = Combo_Yobi.SelectedIndex          '曜日
                M_Definition.EditYobiOFF = 0                                '終了曜日（単発モードは常に0）
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = 0
                M_Definition.EditTimeOFFH = 0
                M_Definition.EditTimeOFFM = 0
                M_Definition.EditWeekSpecial = 1
                Form_EditTime.ShowDialog()
                Form_EditTime.Dispose()

            ' Unlike Hozi, Chime keeps the seconds from the start-time cell and the chime number
            ' from the row.
            Case M_Definition.enumMode.Chime	'チャイムモード（単発）
                M_Definition.EditID = dgvRow.Cells("ID").Value              'ID（主キー）
                M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
                M_Definition.EditSpecialNO = 0                              '通常(0)
                M_Definition.EditRepeat = 0                                 '繰返し（チャイムモードは常に0）
                M_Definition.EditChimeNO = dgvRow.Cells("ChimeNO").Value    'チャイムNo.
                M_Definition.EditYobiON = Combo_Yobi.SelectedIndex          '曜日
                M_Definition.EditYobiOFF = 0                                '終了曜日（単発モードは常に0）
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = Microsoft.VisualBasic.Right(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeOFFH = 0                               '終了時刻（単発モードは常に0）
                M_Definition.EditTimeOFFM = 0                               '終了時刻（単発モードは常に0）
                M_Definition.EditWeekSpecial = 1
                Form_EditTime.ShowDialog()
                Form_EditTime.Dispose()

            ' Timer maps the day from the combo text and the end day from the row's 終了曜日 text, not
            ' from indexes; text that matches none of the nine labels leaves the previous
            ' EditYobiON or EditYobiOFF value in place.
            Case M_Definition.enumMode.Timer    'タイマーモード（単発）
                M_Definition.EditID = dgvRow.Cells("ID").Value              'ID（主キー）
                M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
                M_Definition.EditSpecialNO = 0                              '通常(0)
                M_Definition.EditRepeat = 0                                 '繰返し（タイマーモードは常に0）
                M_Definition.EditChimeNO = 0                                'チャイムNo.（タイマーモードは常に0）
                Select Case Combo_Yobi.Text
                    Case "日"
                        M_Definition.EditYobiON = M_Data.YobiSun
                    Case "月"
                        M_Definition.EditYobiON = M_Data.YobiMon
                    Case "火"
                        M_Definition.EditYobiON = M_Data.YobiTue
                    Case "水"
                        M_Definition.EditYobiON = M_Data.YobiWed
                    Case "木"
                        M_Definition.EditYobiON = M_Data.YobiThu
                    Case "金"
                        M_Definition.EditYobiON = M_Data.YobiFri
                    Case "土"
                        M_Definition.EditYobiON = M_Data.YobiSat
                    Case "平日"
                        M_Definition.EditYobiON = M_Data.YobiAll
                    Case "毎日"
                        M_Definition.EditYobiON = M_Data.YobiAllWeek
                End Select
                Select Case dgvRow.Cells("終了曜日").Value
                    Case "日"
                        M_Definition.EditYobiOFF = M_Data.YobiSun
                    Case "月"
                        M_Definition.EditYobiOFF = M_Data.YobiMon
                    Case "火"
                        M_Definition.EditYobiOFF = M_Data.YobiTue
                    Case "水"
                        M_Definition.EditYobiOFF = M_Data.YobiWed
                    Case "木"
                        M_Definition.EditYobiOFF = M_Data.YobiThu
                    Case "金"
                        M_Definition.EditYobiOFF = M_Data.YobiFri
                    Case "土"
                        M_Definition.EditYobiOFF = M_Data.YobiSat
                    Case "平日"
                        M_Definition.EditYobiOFF = M_Data.YobiAll
                    Case "毎日"
                        M_Definition.EditYobiOFF = M_Data.YobiAllWeek
                End Select
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = Microsoft.VisualBasic.Right(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeOFFH = Microsoft.VisualBasic.Left(dgvRow.Cells("終了時刻").Value, 2)
                M_Definition.EditTimeOFFM = Microsoft.VisualBasic.Mid(dgvRow.Cells("終了時刻").Value, 4, 2)
                M_Definition.EditWeekSpecial = 1
                ' Timer and Repeat entries have an end time, so they use Form_EditTimeTimer
                ' instead of Form_EditTime.
                Form_EditTimeTimer.ShowDialog()
                Form_EditTimeTimer.Dispose()

            ' Same mapping as Timer, plus the repeat count taken from the row's Repeat cell.
            Case M_Definition.enumMode.Repeat   '繰り返しモード（単発）
                M_Definition.EditID = dgvRow.Cells("ID").Value              'ID（主キー）
                M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
                M_Definition.EditSpecialNO = 0                              '通常(0)
                M_Definition.EditRepeat = dgvRow.Cells("Repeat").Value
                M_Definition.EditChimeNO = 0                                'チャイムNo.（繰り返しモードは常に0）
                Select Case Combo_Yobi.Text
                    Case "日"
                        M_Definition.EditYobiON = M_Data.YobiSun
                    Case "月"
                        M_Definition.EditYobiON = M_Data.YobiMon
                    Case "火"
                        M_Definition.EditYobiON = M_Data.YobiTue
                    Case "水"
                        M_Definition.EditYobiON = M_Data.YobiWed
                    Case "木"
                        M_Definition.EditYobiON = M_Data.YobiThu
                    Case "金"
                        M_Definition.EditYobiON = M_Data.YobiFri
                    Case "土"
                        M_Definition.EditYobiON = M_Data.YobiSat
                    Case "平日"
                        M_Definition.EditYobiON = M_Data.YobiAll
                    Case "毎日"
                        M_Definition.EditYobiON = M_Data.YobiAllWeek
                End Select
                Select Case dgvRow.Cells("終了曜日").Value
                    Case "日"
                        M_Definition.EditYobiOFF = M_Data.YobiSun
                    Case "月"
                        M_Definition.EditYobiOFF = M_Data.YobiMon
                    Case "火"
                        M_Definition.EditYobiOFF = M_Data.YobiTue
                    Case "水"
                        M_Definition.EditYobiOFF = M_Data.YobiWed
                    Case "木"
                        M_Definition.EditYobiOFF = M_Data.YobiThu
                    Case "金"
                        M_Definition.EditYobiOFF = M_Data.YobiFri
                    Case "土"
                        M_Definition.EditYobiOFF = M_Data.YobiSat
                    Case "平日"
                        M_Definition.EditYobiOFF = M_Data.YobiAll
                    Case "毎日"
                        M_Definition.EditYobiOFF = M_Data.YobiAllWeek
                End Select
                M_Definition.EditTimeONH = Microsoft.VisualBasic.Left(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeONM = Microsoft.VisualBasic.Mid(dgvRow.Cells("開始時刻").Value, 4, 2)
                M_Definition.EditTimeONS = Microsoft.VisualBasic.Right(dgvRow.Cells("開始時刻").Value, 2)
                M_Definition.EditTimeOFFH = Microsoft.VisualBasic.Left(dgvRow.Cells("終了時刻").Value, 2)
                M_Definition.EditTimeOFFM = Microsoft.VisualBasic.Mid(dgvRow.Cells("終了時刻").Value, 4, 2)
                M_Definition.EditWeekSpecial = 1
                Form_EditTimeTimer.ShowDialog()
                Form_EditTimeTimer.Dispose()

        End Select

    End Sub

    '新規ボタンを押した時
    Private Sub Button_New_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_New.Click

        '回路 OR 曜日 が未選択の場合、動作しない
        If Combo_Circuit.Text = "" Then GoTo L0
        ' Jumping to L0 leaves without opening any dialog; unlike Button_Copy_Click, no message is
        ' shown.
        If Combo_Yobi.SelectedIndex = -1 Then GoTo L0

        ' A new entry starts with EditFlg False and EditID 0, with every time part zeroed, so the
        ' dialog opens blank for the chosen circuit and day.
        M_Definition.EditFlg = False                                    '編集モードでない

        '選択している回路のモードで処理を振り分け
        Select Case M_Definition.CircuitMode(Combo_Circuit.Text).Mode

            Case M_Definition.enumMode.None

                Exit Sub

            ' Hozi and Chime share Form_EditTime, and the chime number starts at 0 for both.
            Case M_Definition.enumMode.Hozi, M_Definition.enumMode.Chime    '報時モード or チャイムモード（単発）
                M_Definition.EditID = 0
                M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
                M_Definition.EditSpecialNO = 0                              '通常(0)
                M_Definition.EditRepeat = 0                                 '繰返し（単発モードは常に0）
                M_Definition.EditChimeNO = 0
                M_Definition.EditYobiON = Combo_Yobi.SelectedIndex          '曜日
                M_Definition.EditYobiOFF = 0                                '終了曜日（単発モードは常に0）
                M_Definition.EditTimeONH = 0
                M_Definition.EditTimeONM = 0
                M_Definition.EditTimeONS = 0
                M_Definition.EditTimeOFFH = 0
                M_Definition.EditTimeOFFM = 0
                M_Definition.EditWeekSpecial = 1
                Form_EditTime.ShowDialog()
                Form_EditTime.Dispose()

            ' For a new Timer entry, the end day starts equal to the start day's index.
            Case M_Definition.enumMode.Timer    'タイマーモード（単発）
                M_Definition.EditID = 0
                M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
                M_Definition.EditSpecialNO = 0                              '通常(0)
                M_Definition.EditRepeat = 0                                 '繰返し（単発モードは常に0）
                M_Definition.EditChimeNO = 0                                'チャイムNo.（単発モードは常に0）
                M_Definition.EditYobiON = Combo_Yobi.SelectedIndex          '曜日
                M_Definition.EditYobiOFF = Combo_Yobi.SelectedIndex         '終了曜日（単発モードは常に開始曜日=同じ曜日）
                M_Definition.EditTimeONH = 0
                M_Definition.EditTimeONM = 0
                M_Definition.EditTimeONS = 0
                M_Definition.EditTimeOFFH = 0
                M_Definition.EditTimeOFFM = 0
                M_Definition.EditWeekSpecial = 1
                Form_EditTimeTimer.ShowDialog()
                Form_EditTimeTimer.Dispose()

            ' Repeat starts with a repeat count of 0 and, like Timer, with the end day equal to
            ' the start day.
            Case M_Definition.enumMode.Repeat   '繰り返しモード（単発）
                M_Definition.EditID = 0
                M_Definition.EditCircuitNO = Combo_Circuit.Text             '回路
                M_Definition.EditSpecialNO = 0                              '通常(0)
                M_Definition.EditRepeat = 0                                 '繰返し（単発モードは常に0）
                M_Definition.EditChimeNO = 0                                'チャイムNo.（繰り返しモードは常に0）
                M_Definition.EditYobiON = Combo_Yobi.SelectedIndex          '曜日
                M_Definition.EditYobiOFF = Combo_Yobi.SelectedIndex         '終了曜日（単発モードは常に開始曜日=同じ曜日）
                M_Definition.EditTimeONH = 0
                M_Definition.EditTimeONM = 0
                M_Definition.EditTimeONS = 0
                M_Definition.EditTimeOFFH = 0
                M_Definition.EditTimeOFFM = 0
                M_Definition.EditWeekSpecial = 1
                Form_EditTimeTimer.ShowDialog()
                Form_EditTimeTimer.Dispose()

        End Select

L0:
    End Sub

    '回路が変わった時
    Private Sub Combo_Circuit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_Circuit.SelectedIndexChanged

        '回路が選択されていない場合
        If Combo_Circuit.Text = "" Then GoTo L0

        '選択している回路のモードで処理を振り分け
        Select Case M_Definition.CircuitMode(Combo_Circuit.Text).Mode

            ' A circuit with no mode clears both labels and disables copy.
            Case M_Definition.enumMode.None
                'モード表示をクリア
                Label_Mode.Text = ""
                'パルス幅表示をクリア
                Label_Pulse.Text = ""
                'コピーを未活性化
                Button_Copy.Enabled = False

            ' The pulse width label is the circuit's Time value followed by 秒. Copy is enabled
            ' only when the selected day is neither 平日 nor 毎日.
            Case M_Definition.enumMode.Hozi         '報時モード
                'モード表示
                Label_Mode.Text = "報時"
                'パルス幅表示
                Label_Pulse.Text = M_Definition.CircuitMode(Combo_Circuit.Text).Time & "秒"
                '"平日"or"毎日"ならコピーを未活性化
                If Combo_Yobi.SelectedIndex = M_Data.YobiAll Or Combo_Yobi.SelectedIndex = M_Data.YobiAllWeek Then
                    Button_Copy.Enabled = False
                Else
                    Button_Copy.Enabled = True
                End If

            Case M_Definition.enumMode.Chime        'チャイムモード
                'モード表示
                Label_Mode.Text = "チャイム"
                'パルス幅表示
                Label_Pulse.Text = M_Definition.CircuitMode(Combo_Circuit.Text).Time & "秒"
                '"平日"or"毎日"ならコピーを未活性化
                If Combo_Yobi.SelectedIndex = M_Data.YobiAll Or Combo_Yobi.SelectedIndex = M_Data.YobiAllWeek Then
                    Button_Copy.Enabled = False
                Else
                    Button_Copy.Enabled = True
                End If

            ' Timer circuits never allow copy, whatever day is selected.
            Case M_Definition.enumMode.Timer        'タイマーモード
                'モード表示
                Label_Mode.Text = "タイマ"
                'パルス幅表示
                Label_Pulse.Text = M_Definition.CircuitMode(Combo_Circuit.Text).Time & "秒"
                'コピー不可
                Button_Copy.Enabled = False

            Case M_Definition.enumMode.Repeat        '繰り返しモード
                '繰り返しモードは単発しかないので、実質、コピーの実行は不可。
                'モード表示
                Label_Mode.Text = "繰返し"
                'パルス幅表示
                Label_Pulse.Text = M_Definition.CircuitMode(Combo_Circuit.Text).Time & "秒"
                'コピー不可
                Button_Copy.Enabled = False

        End Select

' Reached after the mode switch, and also directly when no circuit is selected. Empty circuit text
' is passed as 0, the same circuit value Form_Week_Load uses before any circuit is chosen.
L0:
        ''''現在表示中の週間プログラム内容を更新''''
        'グリッドデータの再表示
        M_SetValue.RefreshFormWeekData(IIf(Combo_Circuit.Text = "", 0, Combo_Circuit.Text),
                                       CInt(Combo_Yobi.SelectedIndex))
        ' Formatting is applied after the refresh, so it acts on the rows just loaded for the
        ' current day index.
        M_SetValue.FormatFormWeekData(CInt(Combo_Yobi.SelectedIndex))

    End Sub

    '曜日を選択した時
    Private Sub Combo_Yobi_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_Yobi.SelectedIndexChanged


        '回路が選択されていない場合、処理しない
        If Combo_Circuit.Text = "" Then Exit Sub

        '回路が報時／チャイムモードでかつ曜日が"平日" or "毎日"でない場合、コピーボタンを活性化
        If (M_Definition.CircuitMode(Combo_Circuit.Text).Mode = M_Definition.enumMode.Hozi Or
            M_Definition.CircuitMode(Combo_Circuit.Text).Mode = M_Definition.enumMode.Chime) _
            And Combo_Yobi.SelectedIndex <> M_Data.YobiAll And Combo_Yobi.SelectedIndex <> M_Data.YobiAllWeek Then
            ' This is the same enable rule as in Combo_Circuit_SelectedIndexChanged, so a change
            ' to it must be made in both handlers.
            Button_Copy.Enabled = True
        Else
            Button_Copy.Enabled = False
        End If

        ''''現在表示中の週間プログラム内容を更新''''
        'グリッドデータの再表示
        M_SetValue.RefreshFormWeekData(IIf(Combo_Circuit.Text = "", 0, Combo_Circuit.Text),
                                       CInt(Combo_Yobi.SelectedIndex))
        ' Unlike the circuit handler, this one returns early without refreshing when no circuit is
        ' selected, so the grid keeps its previous content.
        M_SetValue.FormatFormWeekData(CInt(Combo_Yobi.SelectedIndex))

    End Sub

    '画面Loadイベント
    Private Sub Form_Week_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim MySetCircuit As Short

        '回路を設定
        For MySetCircuit = 1 To 8
            'モードが存在している場合（モード未設定でない場合）追加
            If M_Definition.CircuitMode(MySetCircuit).Mode <> M_Definition.enumMode.None Then
                ' Circuits 1 to 8 are added as text and only when a mode is set.
                ' Combo_Circuit.Text therefore holds the number as a string, which is later passed
                ' to CircuitMode and stored in EditCircuitNO.
                Combo_Circuit.Items.Add(CStr(MySetCircuit))
            End If
        Next

        'プログラム残量数の更新
        M_SetValue.Set_RemainderWeekData(Me.Label_ProgramCount)

        'グリッドデータの再表示
        M_SetValue.RefreshFormWeekData(0, Combo_Yobi.SelectedIndex)
        ' At load no circuit is selected yet, so the grid is first filled for circuit 0 with
        ' whatever day index the combo starts with.
        M_SetValue.FormatFormWeekData(Combo_Yobi.SelectedIndex)


    End Sub

    '画面クローズイベント
    Private Sub Form_Week_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'メイン画面が存在していない場合、表示する
        If My.Forms.Form_Main.Visible = False Then
            ' Covers closing by the window's close box, where Button_Close_Click did not run first
            ' to show the main form.
            My.Forms.Form_Main.Show()
        End If
    End Sub

    ''' <summary>
    ''' Supplies the selection hint only when no other tooltip text is set for the cell, so any
    ''' existing cell tooltip is kept.
    ''' </summary>
    Private Sub dgvList_CellToolTipTextNeeded(sender As Object, e As DataGridViewCellToolTipTextNeededEventArgs) Handles dgvList.CellToolTipTextNeeded
        If e.ToolTipText = "" Then
            e.ToolTipText = "設定時刻を選択するには左端のレコードセレクタをクリックします。"
        End If
    End Sub
End Class
