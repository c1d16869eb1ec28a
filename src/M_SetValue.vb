' Builds and refreshes the schedule data behind the week, special-day and year screens and their
' print tables. All of it lives in shared module-level lists: T_WeekTable, T_YearTable and
' T_YearETable, plus the derived T_WeekTTable, T_WeekPTable, T_YearPTable and T_SpecialPTable,
' filtered by circuit number and by that circuit's entry in CircuitMode. InitialData resets the
' modes and seeds the settings list, and SortID reorders a table and renumbers its IDs, which
' later queries use as display order. The Refresh routines bind string-column DataTables to a form
' grid, and the Format routines then hide and size those grid columns by name. The SetT_...PData
' routines rebuild print tables from scratch, and PlaySound plays a numbered chime file through
' MCI.
Imports System.Text

Module M_SetValue

    '******************************************************************************
    '■関数名  ：[InitialData]
    '■機能　　：全体的なデータの初期化
    '■補足　　：
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub InitialData()
        ' Any runtime error jumps to ERROR_EXIT, shows its description and leaves through
        ' EXIT_HERE. An error part-way through therefore leaves the mode array and the settings
        ' list only partly initialised.
        On Error GoTo ERROR_EXIT

        Dim i As Short

        ' Resets all nine mode slots, indexes 0 to 8. Circuit numbers are used directly as indexes
        ' into this array elsewhere in the module.
        For i = 0 To 8
            With CircuitMode(i)
                .Mode = enumMode.None        '設定モード
                ' 99 is the initial day count stored for every circuit. It is written here
                ' unconditionally, whatever the mode was before.
                .Time = 99       '設定日数
            End With
        Next i

        '********************************************************************
        '最後に設定データの初期化を実行（ID設定の為、設定後に実施）
        '********************************************************************
        ''設定データの追加(8=SP制御の為、回路数分追加)
        For i = 1 To 8
            ' Appends one T_Setting per number 1 to 8. The list is not cleared first, so whatever
            ' it already held stays in front of these eight entries.
            T_SettingTable.Add(New T_Setting(i))
        Next

EXIT_HERE:
        Exit Sub
ERROR_EXIT:
        ' The message box shows the error text; Resume then jumps to the normal exit, so the
        ' caller gets no error back.
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_HERE
    End Sub

    ''' <summary>
    ''' Declared Auto, so the runtime picks the ANSI or Unicode entry point of the Windows MCI
    ''' string API. The Integer result is an MCI error code, with zero meaning success.
    ''' </summary>
    Private Declare Auto Function mciSendString Lib "winmm.dll" _
    (ByVal command As String, ByVal buffer As StringBuilder, ByVal bufferSize As Integer, ByVal hwndCallback As IntPtr) As Integer

    ''' <summary>
    ''' Plays chime file ChimeNo and blocks on a message box until the user presses OK, then stops
    ''' playback. Numbers outside 1 to 7 do nothing and return without showing anything.
    ''' </summary>
    Public Function PlaySound(ChimeNo As Short) As Object
        On Error GoTo ERROR_EXIT

        ' The range test is what filters the input: only 1 to 7 reach the player. For example, 0
        ' and 8 both skip straight to EXIT_HERE.
        If IsNumeric(ChimeNo) And (ChimeNo > 0 And ChimeNo <= 7) Then

            ' The path is wrapped in double quotes so MCI accepts a folder containing spaces.
            ' ChimeNo 3 gives the file name 03.mp3, because the "00" format pads to two digits,
            ' inside the snd folder next to the executable.
            Dim strCommand As String

            ' 再生するサウンドファイル
            strCommand = """" &
                My.Application.Info.DirectoryPath &
                "\snd\" &
                ChimeNo.ToString("00") &
                ".mp3" & """"

            ' マウスカーソルを待機モードに
            Cursor.Current = Cursors.WaitCursor

            ' サウンドファイル再生
            mciSendString("open " & strCommand & " alias Chime", Nothing, 0, IntPtr.Zero)   ' サウンドファイルを開く
            ' MCI play without a wait flag returns at once, so the sound keeps running while the
            ' modal box below holds this method open. The box is what decides how long the chime
            ' plays.
            mciSendString("play Chime from 0", Nothing, 0, IntPtr.Zero)                     ' サウンドファイルを再生

            ' タスクを一時停止
            MsgBox("OKを押すと再生を終了します。", MsgBoxStyle.Information, "チャイム演奏")

            ' Closing releases the Chime alias. Because every call opens under that same alias
            ' name, it has to be freed here before the next call can open another file. The return
            ' codes of all three MCI calls are ignored, so the OK box appears even if the file
            ' could not be opened.
            mciSendString("close Chime", Nothing, 0, 0)                                     ' サウンドファイルを閉じる

            ' マウスカーソルを元に戻す
            Cursor.Current = Cursors.Default

        End If

EXIT_HERE:
        Exit Function
' Any exception, such as a path problem, is reported in a message box and the method exits without
' returning a value.
ERROR_EXIT:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_HERE
    End Function
    '******************************************************************************
    '■関数名  ：[SortID]
    '■機能　　：テーブル内のデータをソートし、IDを再セットする
    '■補足　　：
    '■引数　　：Type    ソート対象のテーブル　(I) String
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub SortID(ByVal TableName As String)
        ' Reorders the named table in place and rewrites its ID field to 1, 2, 3 and so on in the
        ' new order. A name not in the four cases leaves every table unchanged.
        On Error GoTo ERROR_EXIT

        Select Case TableName
            Case "T_Week"
                ' Sorts week records by circuit, then special number, then ON and OFF weekday,
                ' then ON time, then OFF time, then repeat, then chime. ToList builds a new list
                ' that replaces the shared one.
                T_WeekTable = (From w As WeekRecord
                               In T_WeekTable
                               Order By w.CircuitNO, w.SpecialNO, w.YobiON, w.YobiOFF, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, w.Repeat, w.ChimeNO
                               Select w).ToList
                ' IDs follow the sorted position. For example, three records that sort as B, A, C
                ' get IDs B=1, A=2, C=3, whatever IDs they had before.
                Dim iCount As Integer = 1
                For Each r As WeekRecord In T_WeekTable
                    r.ID = iCount
                    iCount += 1
                Next r

            ' T_WeekT records use the same sort keys as the week table so that both tables number
            ' alike.
            Case "T_WeekT"
                T_WeekTTable = (From w As T_WeekT
                                In T_WeekTTable
                                Order By w.CircuitNO, w.SpecialNO, w.YobiON, w.YobiOFF, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, w.Repeat, w.ChimeNO
                                Select w).ToList
                Dim iCount As Integer = 1
                For Each r As T_WeekT In T_WeekTTable
                    r.ID = iCount
                    iCount += 1
                Next r

            Case "T_Year"
                ' Year records are ordered by circuit, then year, month and day, so IDs rise with
                ' calendar order within each circuit.
                T_YearTable = (From w As T_Year
                               In T_YearTable
                               Order By w.CircuitNO, w.Year, w.Month, w.Day
                               Select w).ToList
                Dim iCount As Integer = 1
                For Each r As T_Year In T_YearTable
                    r.ID = iCount
                    iCount += 1
                Next r

            Case "T_YearE"
                ' The every-year table has no year field, so it sorts by circuit, month and day
                ' only.
                T_YearETable = (From w As T_YearE
                                In T_YearETable
                                Order By w.CircuitNO, w.Month, w.Day
                                Select w).ToList

                Dim iCount As Integer = 1
                For Each r As T_YearE In T_YearETable
                    r.ID = iCount
                    iCount += 1
                Next r
        End Select

EXIT_HERE:
        Exit Sub
ERROR_EXIT:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_HERE
    End Sub

    '******************************************************************************
    '■関数名  ：[RefreshFormSpecialData]
    '■機能　　：Formデータ(特殊日)の表示を更新する
    '■補足　　：
    '■引数　　：Circuit    対象回路　(I) Short
    '　　　　　：vSpecialNo 対象特殊日　(I) Short
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub RefreshFormSpecialData(Circuit As Short, vSpecialNo As Short)
        ' Shows every week record of one circuit and one special number, ordered by ID, in the
        ' special-day grid. Errors, including a circuit index outside CircuitMode, are reported in
        ' a message box and leave the grid as it was.
        Try
            Dim query = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = Circuit And w.SpecialNO = vSpecialNo
                         Order By w.ID
                         Select w)

            ' Columns created from a name alone hold strings, so every value, numbers included,
            ' reaches the grid as text. The column names must match those that
            ' FormatFormSpecialData looks up.
            Dim dt As DataTable = New DataTable()

            For Each nam In New String() {"ID", "CircuitNO", "SpecialNO", "Repeat", "開始時刻", "終了時刻", "ChimeNO"}
                dt.Columns.Add(nam)
            Next

            ' Chime circuits include seconds in the start time. For example, 8:05:30 becomes "
            ' 8:05.30", because {0,2} pads the hour to two characters with a leading space.
            If CircuitMode(Circuit).Mode = enumMode.Chime Then
                For Each w As WeekRecord In query
                    Dim sTimeOFF As String = String.Format("{0,2}", w.TimeOFFH) + ":" + w.TimeOFFM.ToString("00")
                    Dim sTimeON As String = String.Format("{0,2}", w.TimeONH) + ":" + w.TimeONM.ToString("00") + "." + w.TimeONS.ToString("00")
                    dt.Rows.Add(w.ID, w.CircuitNO, w.SpecialNO, w.Repeat, sTimeON, sTimeOFF, w.ChimeNO)
                Next w
            Else
                For Each w As WeekRecord In query
                    Dim sTimeOFF As String = String.Format("{0,2}", w.TimeOFFH) + ":" + w.TimeOFFM.ToString("00")
                    ' Other modes show hours and minutes only. For example, 17:30 becomes "17:30"
                    ' and 8:00 becomes " 8:00".
                    Dim sTimeON As String = String.Format("{0,2}", w.TimeONH) + ":" + w.TimeONM.ToString("00")
                    dt.Rows.Add(w.ID, w.CircuitNO, w.SpecialNO, w.Repeat, sTimeON, sTimeOFF, w.ChimeNO)
                Next w
            End If

            ' Binding replaces whatever table the grid showed before; columns are generated from
            ' the DataTable's column names.
            Form_Special.dgvList.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub


    '******************************************************************************
    '■関数名  ：[RefreshFormWeekData_NormalDay]
    '■機能　　：通常日のFormデータ(週間)の表示を更新する
    '■補足　　：
    '■引数　　：Circuit    対象回路　(I) Short
    '　　　　　：Yobi       対象曜日　(I) Short
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub RefreshFormWeekData_NormalDay(Circuit As Short, Yobi As Short)
        ' These variables hold the key of the previously visited record. The loop compares each
        ' record against them to detect a run of records with the same time.
        Dim vSecC As Short          '繰返し間隔(全体)
        Dim vTimeONMC As Short      '分(全体).ON
        Dim vTimeONHC As Short      '時(全体).ON
        Dim vTimeONS As Short       '秒ON
        Dim vTimeOFFMW As Short     '分(曜日限定時間).OFF
        Dim vTimeOFFHW As Short     '時(曜日限定時間).OFF
        Dim vChimeNoW As Short      '曲番号(曜日限定時間)
        Dim vYobiC As Short         '曜日(全体)
        Dim vYobiOFFC As Short      '終了曜日(全体)
        Dim vRow As Integer         '行番号
        Dim vWeek As WeekRecord, vWeekT As T_WeekT
        Dim vWeekTT As T_WeekT

        ' query is left untyped because the two branches assign it from different LINQ
        ' expressions; the For Each loops bind each element to vWeek.
        Dim query

        '********************************************************************
        '一度、T_WeekTのデータをクリア
        '********************************************************************
        T_WeekTTable.Clear()

        ' Every key starts at zero, so the first record is compared against 0:00:00 with chime 0.
        ' A first record at exactly that time with chime 0 counts as a continuation of an empty
        ' run.
        vSecC = 0
        vChimeNoW = 0
        vTimeONHC = 0
        vTimeONMC = 0
        vTimeONS = 0
        vTimeOFFHW = 0
        vTimeOFFMW = 0
        vYobiC = 0
        vYobiOFFC = 0
        vRow = 0

        ' The mode selects both the merge key (chime circuits ignore the OFF time and repeat) and
        ' the rules for emitting a merged row.
        With CircuitMode(Circuit)
            Select Case .Mode
                Case enumMode.Chime

                    '********************************************************************
                    ' 自動特殊(Auto Special)・・・T_Week上は全てOFFに対してONしかない
                    '********************************************************************
                    If Yobi = YobiAll Then
                        '****************************************************************
                        ' 全曜日の場合
                        '****************************************************************
                        query = (From w As WeekRecord
                                 In T_WeekTable
                                 Where w.CircuitNO = Circuit And w.SpecialNO = 0 And w.YobiON <> YobiSun And Not (w.YobiON = YobiSat)
                                 Order By w.TimeONH, w.TimeONM, w.TimeONS, w.ChimeNO, w.YobiON
                                 Select w)
                    Else
                        '****************************************************************
                        ' 平日又は土日祝の場合
                        '****************************************************************
                        query = (From w As WeekRecord
                                 In T_WeekTable
                                 Where w.CircuitNO = Circuit And w.SpecialNO = 0
                                 Order By w.TimeONH, w.TimeONM, w.TimeONS, w.ChimeNO, w.YobiON
                                 Select w)
                    End If

                    ' Records come sorted by time, chime and then weekday, so all days sharing one
                    ' start time are visited consecutively with rising YobiON. In the all-days
                    ' view the query drops YobiSun and YobiSat records. vRow counts how far the
                    ' current run of days has got.
                    For Each vWeek In query
                        ' A record with the same start time and chime as the previous one extends
                        ' the current run; any difference starts a new run.
                        If vTimeONHC = vWeek.TimeONH And
                    vTimeONMC = vWeek.TimeONM And
                    vTimeONS = vWeek.TimeONS And
                    vChimeNoW = vWeek.ChimeNO Then
                            ' Within a run, vRow advances only when the weekday differs from the
                            ' previous record. A duplicate record for the same day therefore
                            ' neither breaks the run nor advances it.
                            If Not (vChimeNoW = vWeek.ChimeNO And
                                vYobiC = vWeek.YobiON And
                                vTimeONHC = vWeek.TimeONH And
                                vTimeONMC = vWeek.TimeONM And
                                vTimeONS = vWeek.TimeONS) Then
                                ' After the increment, vRow is the weekday value the run expects
                                ' next if the days have no gap.
                                vRow = vRow + 1
                            End If

                            ' The run continues only while each record's weekday equals the
                            ' expected value. For example, days 1, 2, 4 fail at 4, because vRow is
                            ' 3 there, and the run restarts.
                            If vWeek.YobiON = vRow Then
                                '****************************************************************
                                ' 曜日と行番号が一致した時の処理
                                '****************************************************************
                                If Yobi = YobiAll Then
                                    ' A merged row is emitted only when an unbroken run reaches
                                    ' YobiFri. If YobiFri were 5, records on days 1 to 5 at 8:00
                                    ' give vRow 1, 2, 3, 4, 5, and the fifth adds one row.
                                    If vWeek.YobiON = YobiFri Then
                                        vWeekT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                        T_WeekTTable.Add(vWeekT)
                                        ' Resetting to 1 means any further record at this time
                                        ' starts a fresh count. That count cannot reach YobiFri
                                        ' again, so no second row is emitted for the same time.
                                        vRow = 1 ' +ONを同じにする
                                    End If
                                Else
                                    ' In the other view the run must reach YobiSat, counting from
                                    ' 0, before its time is emitted.
                                    If vWeek.YobiON = YobiSat Then
                                        vWeekTT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                        T_WeekTTable.Add(vWeekTT)
                                        vRow = 0
                                    End If
                                End If
                            Else
                                ' A gap in the days resets the counter to the view's starting
                                ' value, 1 for all days and 0 otherwise.
                                If Yobi = YobiAll Then
                                    vRow = 1 ' +ONを異なる
                                Else
                                    vRow = 0 ' +ONを異なる
                                End If
                            End If
                        Else
                            ' A different time or chime starts a new run. The current record
                            ' itself is not checked against the starting value; only the records
                            ' after it are compared with vRow.
                            If Yobi = YobiAll Then
                                vRow = 1 ' +ONを異なる
                            Else
                                vRow = 0 ' +ONを異なる
                            End If
                        End If
                        ' Store this record's key so the next iteration can compare against it.
                        vChimeNoW = vWeek.ChimeNO
                        vTimeONHC = vWeek.TimeONH
                        vTimeONMC = vWeek.TimeONM
                        vTimeONS = vWeek.TimeONS
                        vYobiC = vWeek.YobiON
                    Next vWeek

                ' Timer, Repeat and Hozi circuits, and any other mode, also match on OFF time and
                ' repeat interval. Two records starting together but ending differently are
                ' treated as separate runs.
                Case Else

                    '********************************************************************
                    ' Else(Default) サイクリック、手動特殊モード
                    '********************************************************************
                    If Yobi = YobiAll Then
                        '***************************************************************
                        ' 全曜日の場合
                        '***************************************************************
                        query = (From w As WeekRecord
                                 In T_WeekTable
                                 Where w.CircuitNO = Circuit And w.SpecialNO = 0 And w.YobiON <> YobiSun And Not (w.YobiON = YobiSat)
                                 Order By w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, w.ChimeNO, w.YobiON
                                 Select w)
                    Else
                        '***************************************************************
                        ' 平日又は土日祝の場合
                        '***************************************************************
                        query = (From w As WeekRecord
                                 In T_WeekTable
                                 Where w.CircuitNO = Circuit And w.SpecialNO = 0
                                 Order By w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, w.ChimeNO, w.YobiON
                                 Select w)
                    End If
                    ' Same traversal as the chime branch, but the query's sort order adds the OFF
                    ' time before the chime number, so records with identical ON and OFF times sit
                    ' together.
                    For Each vWeek In query
                        ' The run key here is ON time, OFF time and repeat. The chime number is
                        ' not part of it even though it is stored below.
                        If vTimeONHC = vWeek.TimeONH And _
                    vTimeONMC = vWeek.TimeONM And vTimeONS = vWeek.TimeONS And vTimeOFFHW = vWeek.TimeOFFH And _
                    vTimeOFFMW = vWeek.TimeOFFM And vSecC = vWeek.Repeat Then
                            ' vRow advances only when the ON or OFF weekday differs from the
                            ' previous record. A record repeating both weekdays leaves the count
                            ' where it is.
                            If Not (vTimeONHC = vWeek.TimeONH And
                                vTimeONMC = vWeek.TimeONM And
                                vTimeONS = vWeek.TimeONS And
                                vTimeOFFHW = vWeek.TimeOFFH And
                                vTimeOFFMW = vWeek.TimeOFFM And
                                vSecC = vWeek.Repeat And
                                vYobiC = vWeek.YobiON And
                                vYobiOFFC = vWeek.YobiOFF) Then
                                vRow = vRow + 1
                            End If

                            ' Hozi circuits use the same run rule as chime circuits: the run is
                            ' emitted when it reaches YobiFri in the all-days view or YobiSat in
                            ' the other.
                            If CircuitMode(Circuit).Mode = enumMode.Hozi Then
                                '********************************************************************
                                ' サイクリック(Cyclic)の処理
                                '********************************************************************
                                If vWeek.YobiON = vRow Then
                                    '****************************************************************
                                    ' 曜日と行番号が一致した時
                                    '****************************************************************
                                    If Yobi = YobiAll Then
                                        If vWeek.YobiON = YobiFri Then
                                            vWeekT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                            T_WeekTTable.Add(vWeekT)
                                            vRow = 1
                                        End If
                                    Else
                                        If vWeek.YobiON = YobiSat Then
                                            vWeekTT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                            T_WeekTTable.Add(vWeekTT)
                                            vRow = 0
                                        End If
                                    End If
                                Else
                                    If Yobi = YobiAll Then
                                        vRow = 1 ' +ONを異なる
                                    Else
                                        vRow = 0 ' +ONを異なる
                                    End If
                                End If
                            Else
                                '********************************************************************
                                ' マニュアル(Manual)の処理
                                '********************************************************************
                                If vWeek.YobiON = vWeek.YobiOFF And _
                                    vWeek.YobiON = vRow Then
                                    '****************************************************************
                                    ' ONとOFFが同じ曜日で、且つ終了曜日と行番号が一致した時
                                    ' (該当曜日外曜日を作LOOPする為)
                                    '****************************************************************
                                    If Yobi = YobiAll Then
                                        ' Same-day entries, where the ON day equals the OFF day,
                                        ' follow the ordinary run rule. Only a run ending on
                                        ' YobiFri, or on YobiSat in the other view, produces a
                                        ' merged row.
                                        If vWeek.YobiON = YobiFri Then
                                            vWeekT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                            T_WeekTTable.Add(vWeekT)
                                            vRow = 1
                                        End If
                                    Else
                                        If vWeek.YobiON = YobiSat Then
                                            vWeekTT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                            T_WeekTTable.Add(vWeekTT)
                                            vRow = 0
                                        End If
                                    End If
                                ElseIf vWeek.YobiON = vWeek.YobiOFF - 1 And
                                    vWeek.YobiON = vRow Then
                                    '****************************************************************
                                    ' ONの曜日がOFFの曜日の一日前（金曜に対し土曜等の場合）で、
                                    ' 且つON曜日と行番号が一致した時(土日祝時に土曜データの取込時１週間分)
                                    '****************************************************************
                                    If Yobi = YobiAll And vWeek.YobiON = YobiFri Then
                                        '****************************************************************
                                        ' OFF曜日の一日前の曜日が金曜日で且つ全曜日の時
                                        '****************************************************************
                                        vWeekT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                        ' An entry ending the next day counts toward the run. It
                                        ' emits a row only in the all-days view when it starts on
                                        ' YobiFri; in the other view the counter is left unchanged
                                        ' rather than reset.
                                        T_WeekTTable.Add(vWeekT)
                                        vRow = 1
                                    End If
                                    '***************************************************************************************************************
                                    'OFF曜日が０で且つONと行番号が一致した時(土日祝時に全曜日日曜用の対応(土曜⇒日曜の１分データの作成処理))
                                    '***************************************************************************************************************
                                ElseIf vWeek.YobiOFF = YobiSun And
                                    vWeek.YobiON = vRow Then
                                    ' An entry that switches on Saturday and off on YobiSun is
                                    ' emitted only for the YobiAllWeek view. Its end day is
                                    ' YobiSun, the lowest weekday in WeekdayName order, rather
                                    ' than YobiON plus one.
                                    If Yobi = YobiAllWeek And vWeek.YobiON = YobiSat Then
                                        '****************************************************************
                                        ' OFF曜日が日曜日で且つONが土曜日の時(全曜日日曜用の対応(土曜⇒日曜の１分データの作成処理))
                                        '****************************************************************
                                        vWeekTT = New T_WeekT(0, Circuit, 0, vWeek.Repeat, vWeek.ChimeNO, 0, 0, vWeek.TimeONH, vWeek.TimeONM, vWeek.TimeONS, vWeek.TimeOFFH, vWeek.TimeOFFM)
                                        T_WeekTTable.Add(vWeekTT)
                                        vRow = 0
                                    End If
                                Else
                                    ' None of the manual cases matched the expected weekday, so
                                    ' the run restarts from the view's starting value.
                                    If Yobi = YobiAll Then
                                        vRow = 1 ' +ONを異なる
                                    Else
                                        vRow = 0 ' +ONを異なる
                                    End If
                                End If
                            End If
                        Else
                            ' A change of ON time, OFF time or repeat starts a new run.
                            If Yobi = YobiAll Then
                                vRow = 1 ' +ONを異なる
                            Else
                                vRow = 0 ' +ONを異なる
                            End If
                        End If
                        ' All the key fields, including both weekdays, are stored for the next
                        ' comparison.
                        vChimeNoW = vWeek.ChimeNO
                        vTimeONHC = vWeek.TimeONH
                        vTimeONMC = vWeek.TimeONM
                        vTimeONS = vWeek.TimeONS
                        vTimeOFFHW = vWeek.TimeOFFH
                        vTimeOFFMW = vWeek.TimeOFFM
                        vSecC = vWeek.Repeat
                        vYobiC = vWeek.YobiON
                        vYobiOFFC = vWeek.YobiOFF
                    Next vWeek

            End Select
        End With
        ' The grid table is built from T_WeekTTable, which this method filled above. Only the
        ' merged rows are shown, not the raw week records.
        Dim dt As DataTable = New DataTable

        ' Chime circuits get a 14-column layout without weekday-name columns. FormatFormWeekData's
        ' chime case does not look those columns up.
        If CircuitMode(Circuit).Mode = enumMode.Chime Then
            '********************************************************************
            '自動特殊の時(Auto Special)
            '********************************************************************
            For Each nam In New String() {"ID", "CircuitNO", "SpecialNO", "Repeat", "YobiON", "TimeONH", "TimeONM", "TimeONS", "TimeOFFH", "TimeOFFM", "開始時刻", "YobiOFF", "終了時刻", "ChimeNO"}
                dt.Columns.Add(nam)
            Next
            For Each w As T_WeekT In T_WeekTTable
                ' Start time with seconds, for example " 7:45.00"; the end time keeps hours and
                ' minutes only.
                Dim sTimeON As String = String.Format("{0,2}", w.TimeONH) + ":" + w.TimeONM.ToString("00") + "." + w.TimeONS.ToString("00")
                Dim sTimeOFF As String = String.Format("{0,2}", w.TimeOFFH) + ":" + w.TimeOFFM.ToString("00")
                dt.Rows.Add(w.ID, w.CircuitNO, w.SpecialNO, w.Repeat, w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, sTimeON, w.YobiOFF, sTimeOFF, w.ChimeNO)
            Next w
        Else
            '********************************************************************
            'サイクリック、手動特殊、手動の時
            '********************************************************************
            For Each nam In New String() {"ID", "CircuitNO", "SpecialNO", "Repeat", "YobiON", "TimeONH", "TimeONM", "TimeONS", "TimeOFFH", "TimeOFFM", "開始曜日", "開始時刻", "終了曜日", "YobiOFF", "終了時刻", "ChimeNO"}
                dt.Columns.Add(nam)
            Next

            ' Other modes get 16 columns, including the 開始曜日 and 終了曜日 name columns that the Hozi,
            ' Timer and Repeat format cases look up.
            For Each w As T_WeekT In T_WeekTTable
                Dim sTimeON As String = String.Format("{0,2}", w.TimeONH) + ":" + w.TimeONM.ToString("00")
                Dim sTimeOFF As String = String.Format("{0,2}", w.TimeOFFH) + ":" + w.TimeOFFM.ToString("00")
                ' WeekdayName takes 1 to 7 with Sunday first, so adding 1 maps YobiON 0 to
                ' Sunday's abbreviated name. The same holds for YobiOFF.
                dt.Rows.Add(w.ID, w.CircuitNO, w.SpecialNO, w.Repeat, w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, WeekdayName(w.YobiON + 1, True, 1), sTimeON, WeekdayName(w.YobiOFF + 1, True, 1), w.YobiOFF, sTimeOFF, w.ChimeNO)
            Next w
        End If
        ' This method has no handler of its own; errors raised here propagate to the Try in
        ' RefreshFormWeekData.
        Form_Week.dgvList.DataSource = dt
    End Sub

    '******************************************************************************
    '■関数名  ：[RefreshFormWeekData]
    '■機能　　：Formデータ(週間)の表示を更新する
    '■補足　　：
    '■引数　　：Circuit    対象回路　(I) Short
    '　　　　　：Yobi       対象曜日　(I) Short
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub RefreshFormWeekData(ByVal Circuit As Short, ByVal Yobi As Short)

        ' Refreshes the week grid for one circuit and one view. The YobiAll and YobiAllWeek views
        ' go through the run-merging routine; any other value shows the raw records whose ON day
        ' equals Yobi. Errors are reported in a message box.
        Try
            '********************************************************************
            ' 通常日の場合
            '********************************************************************
            If Yobi = YobiAll Or Yobi = YobiAllWeek Then
                ' The merging routine fills T_WeekTTable and binds the grid itself, so nothing
                ' further is done here for these two views.
                RefreshFormWeekData_NormalDay(Circuit, Yobi)
            Else
                '****************************************************************
                ' 特殊日や土日祝日の場合（通常日以外）
                '****************************************************************
                Dim dt As DataTable = New DataTable()

                ' Chime circuits get the 14-column layout and every other mode the 16-column one,
                ' matching the layouts the merging routine produces. FormatFormWeekData then works
                ' for either view.
                Select Case CircuitMode(Circuit).Mode
                    Case enumMode.Chime
                        '********************************************************************
                        ' 自動特殊(Auto Special)
                        '********************************************************************
                        For Each nam In New String() {"ID", "CircuitNO", "SpecialNO", "Repeat", "YobiON", "TimeONH", "TimeONM", "TimeONS", "TimeOFFH", "TimeOFFM", "開始時刻", "YobiOFF", "終了時刻", "ChimeNO"}
                            dt.Columns.Add(nam)
                        Next

                        ' Only ordinary records (SpecialNO 0) for the chosen ON day are shown, in
                        ' ID order as set by SortID.
                        Dim query = (From w As WeekRecord
                                 In T_WeekTable
                                 Where w.CircuitNO = Circuit And w.YobiON = Yobi And w.SpecialNO = 0
                                 Order By w.ID
                                 Select w)

                        For Each w As WeekRecord In query
                            ' For example, ON 12:00:15 shows as "12:00.15"; the OFF time is still
                            ' built and shown in its column even though chime rows mainly use the
                            ' start.
                            Dim sTimeON As String = String.Format("{0,2}", w.TimeONH) + ":" + w.TimeONM.ToString("00") + "." + w.TimeONS.ToString("00")
                            Dim sTimeOFF As String = String.Format("{0,2}", w.TimeOFFH) + ":" + w.TimeOFFM.ToString("00")
                            dt.Rows.Add(w.ID, w.CircuitNO, w.SpecialNO, w.Repeat, w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, sTimeON, w.YobiOFF, sTimeOFF, w.ChimeNO)
                        Next w

                    Case Else
                        '********************************************************************
                        ' サイクリック、手動特殊、手動
                        '********************************************************************
                        For Each nam In New String() {"ID", "CircuitNO", "SpecialNO", "Repeat", "YobiON", "開始曜日", "開始時刻", "YobiOFF", "終了曜日", "終了時刻", "TimeONH", "TimeONM", "TimeONS", "TimeOFFH", "TimeOFFM", "ChimeNO"}
                            dt.Columns.Add(nam)
                        Next
                        ' Same filter and order as the chime case; only the column set and time
                        ' format differ.
                        Dim query = (From w As WeekRecord
                                    In T_WeekTable
                                    Where w.CircuitNO = Circuit And w.YobiON = Yobi And w.SpecialNO = 0
                                    Order By w.ID
                                    Select w)

                        For Each w As WeekRecord In query
                            Dim sTimeON As String = String.Format("{0,2}", w.TimeONH) + ":" + w.TimeONM.ToString("00")
                            Dim sTimeOFF As String = String.Format("{0,2}", w.TimeOFFH) + ":" + w.TimeOFFM.ToString("00")
                            ' The weekday names sit next to their numeric columns. The column
                            ' order here differs from the merged view, but formatting looks
                            ' columns up by name, so order does not matter to it.
                            dt.Rows.Add(w.ID, w.CircuitNO, w.SpecialNO, w.Repeat, w.YobiON, WeekdayName(w.YobiON + 1, True, 1), sTimeON, w.YobiOFF, WeekdayName(w.YobiOFF + 1, True, 1), sTimeOFF, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM, w.ChimeNO)
                        Next w

                End Select
                Form_Week.dgvList.AutoGenerateColumns = True
                Form_Week.dgvList.DataSource = dt
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try

    End Sub

    '******************************************************************************
    '■関数名  ：[FormatFormWeekData]
    '■機能　　：Formデータ(週間)の表示の書式設定をする
    '■補足　　：
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub FormatFormWeekData(Yobi As Short)
        ' Shows, hides, titles and sizes the week grid's columns by name for the selected
        ' circuit's mode. It must run after a refresh has bound a table containing those names; a
        ' missing name raises an error that is reported in a message box and ends formatting
        ' early.
        On Error GoTo ERROR_EXIT

        ' ID and CircuitNO are hidden in every case, including when no circuit is selected.
        Form_Week.dgvList.Columns("ID").Visible = False
        Form_Week.dgvList.Columns("CircuitNO").Visible = False
        ' An empty circuit combo means nothing is selected yet, so the whole grid is hidden and
        ' the mode-specific formatting is skipped.
        If Form_Week.Combo_Circuit.Text = "" Then
            ' 未選択（初期値）の場合
            Form_Week.dgvList.Visible = False
        Else
            ' A narrow row header leaves room for the data columns.
            Form_Week.dgvList.RowHeadersWidth = 24
            '****************************************************************
            ' テーブルの時刻項目は非表示
            '****************************************************************
            Form_Week.dgvList.Columns("TimeONH").Visible = False
            ' The raw time and weekday number columns stay in the table for code that reads them
            ' but are hidden, because the formatted 開始時刻 and 終了時刻 strings are displayed instead.
            Form_Week.dgvList.Columns("TimeONM").Visible = False
            Form_Week.dgvList.Columns("TimeONS").Visible = False
            Form_Week.dgvList.Columns("TimeOFFH").Visible = False
            Form_Week.dgvList.Columns("TimeOFFM").Visible = False
            Form_Week.dgvList.Columns("YobiON").Visible = False
            Form_Week.dgvList.Columns("YobiOFF").Visible = False

            '****************************************************************
            '  回路のタイムUPMODEによって表示項目を決める
            '****************************************************************
            With CircuitMode(CInt(Form_Week.Combo_Circuit.Text))
                ' The combo text is converted to a number and used directly as the CircuitMode
                ' index. Text that is not a number raises a conversion error and ends formatting
                ' through the handler.
                Select Case .Mode
                    ' Hozi circuits show only the start time, titled as a single time column. The
                    ' end time, weekday names, repeat and chime are all hidden.
                    Case enumMode.Hozi
                        '********************************************************************
                        ' 通常(Normal)
                        '********************************************************************
                        Form_Week.dgvList.Visible = True
                        Form_Week.dgvList.Columns("SpecialNO").Visible = False
                        Form_Week.dgvList.Columns("Repeat").Visible = False
                        Form_Week.dgvList.Columns("ChimeNO").Visible = False
                        Form_Week.dgvList.Columns("開始曜日").Visible = False
                        Form_Week.dgvList.Columns("終了曜日").Visible = False
                        Form_Week.dgvList.Columns("開始時刻").Visible = True
                        Form_Week.dgvList.Columns("終了時刻").Visible = False
                        Form_Week.dgvList.Columns("開始時刻").HeaderText = " 時 刻"
                        Form_Week.dgvList.Columns("開始時刻").Width = 120
                    ' Chime circuits show the start time, which includes seconds, and the chime
                    ' number. Both are 120 pixels wide.
                    Case enumMode.Chime
                        '********************************************************************
                        ' チャイム(Chime)
                        '********************************************************************
                        Form_Week.dgvList.Visible = True
                        Form_Week.dgvList.Columns("SpecialNO").Visible = False
                        Form_Week.dgvList.Columns("Repeat").Visible = False
                        Form_Week.dgvList.Columns("ChimeNO").Visible = True
                        Form_Week.dgvList.Columns("開始時刻").Visible = True
                        Form_Week.dgvList.Columns("終了時刻").Visible = False
                        Form_Week.dgvList.Columns("開始時刻").HeaderText = " 時 刻"
                        Form_Week.dgvList.Columns("開始時刻").Width = 120
                        Form_Week.dgvList.Columns("ChimeNO").HeaderText = " 曲番号"
                        Form_Week.dgvList.Columns("ChimeNO").Width = 120
                    ' Timer circuits show start and end times. Weekday names appear only on
                    ' single-day views, since in the merged all-days and all-week views a row may
                    ' stand for several days.
                    Case enumMode.Timer
                        '********************************************************************
                        ' 特殊手動タイマー(Manual Special)
                        '********************************************************************
                        Form_Week.dgvList.Visible = True
                        Form_Week.dgvList.Columns("SpecialNO").Visible = False
                        Form_Week.dgvList.Columns("Repeat").Visible = False
                        Form_Week.dgvList.Columns("ChimeNO").Visible = False
                        ' Yobi must be the same value that was passed to RefreshFormWeekData.
                        ' Otherwise the weekday columns are hidden or shown for the wrong kind of
                        ' view.
                        If Yobi = YobiAll Or Yobi = YobiAllWeek Then
                            Form_Week.dgvList.Columns("開始曜日").Visible = False
                            Form_Week.dgvList.Columns("終了曜日").Visible = False
                        Else
                            Form_Week.dgvList.Columns("開始曜日").Visible = True
                            Form_Week.dgvList.Columns("終了曜日").Visible = True
                        End If

                        Form_Week.dgvList.Columns("開始時刻").Visible = True
                        Form_Week.dgvList.Columns("終了時刻").Visible = True
                        Form_Week.dgvList.Columns("開始曜日").HeaderText = "開始曜日"
                        Form_Week.dgvList.Columns("終了曜日").HeaderText = "終了曜日"
                        Form_Week.dgvList.Columns("開始曜日").Width = 68
                        Form_Week.dgvList.Columns("終了曜日").Width = 68
                        Form_Week.dgvList.Columns("開始時刻").HeaderText = " 開始時刻"
                        Form_Week.dgvList.Columns("終了時刻").HeaderText = " 終了時刻"
                        Form_Week.dgvList.Columns("開始時刻").Width = 120
                        Form_Week.dgvList.Columns("終了時刻").Width = 120
                    ' Repeat circuits show the same columns as Timer plus the repeat interval in
                    ' minutes. The time columns are narrowed from 120 to 100 pixels to make room.
                    Case enumMode.Repeat
                        '********************************************************************
                        ' サイクリック(Cyclic)、手動(Manual)
                        '********************************************************************
                        Form_Week.dgvList.Visible = True
                        Form_Week.dgvList.Columns("SpecialNO").Visible = False
                        Form_Week.dgvList.Columns("Repeat").Visible = True
                        Form_Week.dgvList.Columns("ChimeNO").Visible = False
                        If Yobi = YobiAll Or Yobi = YobiAllWeek Then
                            Form_Week.dgvList.Columns("開始曜日").Visible = False
                            Form_Week.dgvList.Columns("終了曜日").Visible = False
                        Else
                            Form_Week.dgvList.Columns("開始曜日").Visible = True
                            Form_Week.dgvList.Columns("終了曜日").Visible = True
                        End If
                        Form_Week.dgvList.Columns("開始時刻").Visible = True
                        Form_Week.dgvList.Columns("終了時刻").Visible = True
                        Form_Week.dgvList.Columns("Repeat").HeaderText = "繰返し間隔(分)"
                        Form_Week.dgvList.Columns("Repeat").Width = 96
                        Form_Week.dgvList.Columns("開始曜日").HeaderText = "開始曜日"
                        Form_Week.dgvList.Columns("終了曜日").HeaderText = "終了曜日"
                        Form_Week.dgvList.Columns("開始曜日").Width = 68
                        Form_Week.dgvList.Columns("終了曜日").Width = 68
                        Form_Week.dgvList.Columns("開始時刻").HeaderText = " 開始時刻"
                        Form_Week.dgvList.Columns("終了時刻").HeaderText = " 終了時刻"
                        Form_Week.dgvList.Columns("開始時刻").Width = 100
                        Form_Week.dgvList.Columns("終了時刻").Width = 100
                    ' Any other mode keeps the grid's existing visibility and column settings,
                    ' including leaving the grid hidden if it was hidden.
                    Case Else
                End Select
            End With
        End If

EXIT_HERE:
        Exit Sub
ERROR_EXIT:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_HERE
    End Sub


    '******************************************************************************
    '■関数名  ：[FormatFormSpecialData]
    '■機能　　：Formデータ(特殊日)の表示の書式設定をする
    '■補足　　：
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub FormatFormSpecialData()
        ' Formats the special-day grid the same way as the week grid, using the circuit number
        ' shown in Label_Circuit. Every name used here exists in the seven-column table built by
        ' RefreshFormSpecialData.
        On Error GoTo ERROR_EXIT

        Form_Special.dgvList.Columns("ID").Visible = False
        Form_Special.dgvList.Columns("CircuitNO").Visible = False
        ' An empty label means no circuit is chosen, so the grid is hidden and the rest is
        ' skipped.
        If Form_Special.Label_Circuit.Text = "" Then
            ' 未選択（初期値）の場合
            Form_Special.dgvList.Visible = False
        Else
            Form_Special.dgvList.RowHeadersWidth = 24
            '****************************************************************
            '  回路のタイムUPMODEによって表示項目を決める
            '****************************************************************
            With CircuitMode(CInt(Form_Special.Label_Circuit.Text))
                ' The label text is converted to a number and indexes CircuitMode directly; a
                ' non-numeric label ends formatting through the error handler.
                Select Case .Mode
                    Case enumMode.Hozi
                        '********************************************************************
                        ' 通常(Normal)
                        '********************************************************************
                        Form_Special.dgvList.Visible = True
                        Form_Special.dgvList.Columns("SpecialNO").Visible = False
                        Form_Special.dgvList.Columns("Repeat").Visible = False
                        Form_Special.dgvList.Columns("ChimeNO").Visible = False
                        Form_Special.dgvList.Columns("開始時刻").Visible = True
                        Form_Special.dgvList.Columns("終了時刻").Visible = False
                        Form_Special.dgvList.Columns("開始時刻").HeaderText = " 時 刻"
                        Form_Special.dgvList.Columns("開始時刻").Width = 120
                    Case enumMode.Chime
                        '********************************************************************
                        ' チャイム(Chime)
                        '********************************************************************
                        Form_Special.dgvList.Visible = True
                        Form_Special.dgvList.Columns("SpecialNO").Visible = False
                        Form_Special.dgvList.Columns("Repeat").Visible = False
                        Form_Special.dgvList.Columns("ChimeNO").Visible = True
                        Form_Special.dgvList.Columns("開始時刻").Visible = True
                        Form_Special.dgvList.Columns("終了時刻").Visible = False
                        Form_Special.dgvList.Columns("開始時刻").HeaderText = " 時 刻"
                        Form_Special.dgvList.Columns("開始時刻").Width = 120
                        Form_Special.dgvList.Columns("ChimeNO").HeaderText = " 曲番号"
                        Form_Special.dgvList.Columns("ChimeNO").Width = 120
                    ' Timer circuits show start and end times. The special-day table has no
                    ' weekday-name columns, so unlike the week view no weekday handling is needed
                    ' here.
                    Case enumMode.Timer
                        '********************************************************************
                        ' 手動(Manual)
                        '********************************************************************
                        Form_Special.dgvList.Visible = True
                        Form_Special.dgvList.Columns("SpecialNO").Visible = False
                        Form_Special.dgvList.Columns("Repeat").Visible = False
                        Form_Special.dgvList.Columns("ChimeNO").Visible = False
                        Form_Special.dgvList.Columns("開始時刻").Visible = True
                        Form_Special.dgvList.Columns("終了時刻").Visible = True
                        Form_Special.dgvList.Columns("開始時刻").HeaderText = " 開始時刻"
                        Form_Special.dgvList.Columns("終了時刻").HeaderText = " 終了時刻"
                        Form_Special.dgvList.Columns("開始時刻").Width = 120
                        Form_Special.dgvList.Columns("終了時刻").Width = 120
                    ' The Repeat mode and any others fall here and keep the grid's current
                    ' settings, so the repeat interval is not shown for special days.
                    Case Else
                End Select
            End With
        End If

EXIT_HERE:
        Exit Sub
ERROR_EXIT:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_HERE
    End Sub

    '******************************************************************************
    '■関数名  ：[CreateCombo_Special]
    '■機能　　：特殊選択コンボを作る（リストの並び替えの為だけ）
    '■補足　　：
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub CreateCombo_Special(ByRef cb As System.Windows.Forms.ComboBox)
        ' Fills the combo with each special number used by the circuit in EditCircuitNO, once each
        ' and in ascending order. The list is cleared first, so a circuit with no special records
        ' leaves it empty.
        On Error GoTo ERROR_EXIT

        ' Starting at 0 guarantees the first special number is added, because the query excludes
        ' SpecialNO 0.
        Dim vSpecial As Short = 0
        cb.Items.Clear()

        ' Sorting by SpecialNO puts equal numbers next to each other, which lets the loop drop
        ' repeats by comparing only with the previous value.
        Dim query = (From w As WeekRecord
                 In T_WeekTable
                 Where w.CircuitNO = EditCircuitNO And w.SpecialNO <> 0
                 Order By w.SpecialNO
                 Select w)

        For Each w As WeekRecord In query
            '********************************************************************
            ' リスト内の一覧化（特殊01～10）
            '********************************************************************
            If Not vSpecial = w.SpecialNO Then
                ' For example, special numbers 3, 3, 5, 7, 7 produce combo items 3, 5, 7.
                vSpecial = w.SpecialNO
                cb.Items.Add(vSpecial)
            End If
        Next w

EXIT_HERE:
        Exit Sub
ERROR_EXIT:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_HERE
    End Sub

    '******************************************************************************
    '■関数名  ：[RefreshFormYearData]
    '■機能　　：Formデータ(年間)の表示を更新する
    '■補足　　：
    '■引数　　：CircuitNO    対象回路　(I) Short
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub RefreshFormYearData(CircuitNO As Short)
        ' Marks the circuit's scheduled days on the year calendar: dated entries come from T_Year
        ' and every-year entries from T_YearE. Any exception, such as an impossible date, is
        ' reported in a message box and skips the remaining assignments.
        Try
            '********************************************************************
            ' T_Year)（普通年）のカレンダー表示処理
            '********************************************************************
            Dim query = (From w As T_Year
                         In T_YearTable
                         Where w.CircuitNO = CircuitNO
                         Order By w.Year, w.Month, w.Day
                         Select w)

            ' One list is reused for both passes. It is cleared before the second pass so dated
            ' entries do not leak into the yearly ones.
            Dim lDate As List(Of DateTime) = New List(Of DateTime)()
            For Each r As T_Year In query
                ' The stored year is an offset from 2000, so the real year is that value plus
                ' 2000. A day that does not exist in that month throws here and aborts the
                ' refresh.
                lDate.Add(New DateTime(CInt(r.Year) + 2000, r.Month, r.Day))
            Next r
            ' Assigning a new array replaces all previously bolded dates on the calendar.
            Form_Year.MonthCalendar1.BoldedDates = lDate.ToArray()

            '********************************************************************
            ' T_YearE)（閏年）のカレンダー表示処理
            '********************************************************************
            Dim query2 = (From w As T_YearE
                         In T_YearETable
                         Where w.CircuitNO = CircuitNO
                         Order By w.Month, w.Day
                         Select w)

            ' Clearing is safe because ToArray above has already copied the dated entries into the
            ' calendar.
            lDate.Clear()
            For Each r As T_YearE In query2
                ' Every-year entries have no year, so a fixed leap year is used; that lets a
                ' February 29 entry be built without an exception.
                lDate.Add(New DateTime(2016, r.Month, r.Day))
            Next r

            ' Annually bolded dates repeat every year on the calendar, so only the month and day
            ' of the placeholder year matter.
            Form_Year.MonthCalendar1.AnnuallyBoldedDates = lDate.ToArray()

        Catch ex As Exception
            ' The message shows the exception text; the caller gets no error back.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    '******************************************************************************
    '■関数名  ：[SetT_WeekPData]
    '■機能　　：T_WeekP(週間統合テーブル、印刷用)データ作成
    '■補足　　：
    '■引数　　：CircuitNO    対象回路　(I) Short
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub SetT_WeekPData(CircuitNO As Short)
        ' Rebuilds the weekly print table for one circuit as a grid of seven day columns. Row n
        ' holds the nth ordinary record of each day in time order, so days with fewer entries
        ' leave trailing cells empty. Errors are reported in a message box.
        Try
            Dim Max_Count As Short
            Dim vCount As Integer
            Dim vRowNo As Short

            '********************************************************************
            ' T_WeekP(週間統合テーブル、印刷用)データを一旦削除
            '********************************************************************
            Dim bFirst As Boolean = False
            ' The print table is rebuilt from scratch on every call.
            T_WeekPTable.Clear()

            '********************************************************************
            '対象曜日毎にT_WeekをT_WeekPへセット
            '+いずれも満たさない場合（曜日・特殊共にON）は処理せず
            '********************************************************************
            '****************************************************************
            ' 日曜
            '****************************************************************
            Dim querySun = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = YobiSun And w.SpecialNO = 0
                         Order By w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w).ToArray
            '****************************************************************
            ' 月曜
            '****************************************************************
            Dim queryMon = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = YobiMon And w.SpecialNO = 0
                         Order By w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w).ToArray
            '****************************************************************
            ' 火曜
            '****************************************************************
            Dim queryTue = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = YobiTue And w.SpecialNO = 0
                         Order By w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w).ToArray
            '****************************************************************
            ' 水曜
            '****************************************************************
            Dim queryWed = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = YobiWed And w.SpecialNO = 0
                         Order By w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w).ToArray
            '****************************************************************
            ' 木曜
            '****************************************************************
            Dim queryThu = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = YobiThu And w.SpecialNO = 0
                         Order By w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w).ToArray
            '****************************************************************
            ' 金曜
            '****************************************************************
            Dim queryFri = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = YobiFri And w.SpecialNO = 0
                         Order By w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w).ToArray
            '****************************************************************
            ' 土曜
            '****************************************************************
            Dim querySat = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = YobiSat And w.SpecialNO = 0
                         Order By w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w).ToArray

            '********************************************************************
            ' 最大レコード数を算出
            '********************************************************************
            Max_Count = Math.Max(querySun.Length, queryMon.Length)
            ' The row count is the largest number of records on any single day. For example, 3 on
            ' Monday and 5 on Friday give 5 rows.
            Max_Count = Math.Max(queryTue.Length, Max_Count)
            Max_Count = Math.Max(queryWed.Length, Max_Count)
            Max_Count = Math.Max(queryThu.Length, Max_Count)
            Max_Count = Math.Max(queryFri.Length, Max_Count)
            Max_Count = Math.Max(querySat.Length, Max_Count)

            '*************************************************************************
            '   特殊、時刻を連結して印刷用テーブルに格納（回路タイムupモード別）
            '*************************************************************************
            vCount = 0
            ' Each day keeps its own read position, so days advance independently and a day runs
            ' out once its counter reaches its array length.
            Dim vSunCount As Integer = 0
            Dim vMonCount As Integer = 0
            Dim vTueCount As Integer = 0
            Dim vWedCount As Integer = 0
            Dim vThuCount As Integer = 0
            Dim vFriCount As Integer = 0
            Dim vSatCount As Integer = 0

            '*************************************************************************
            '  行の先頭で印刷用テーブルに１行追加する
            '*************************************************************************
            Dim vBegin = Sub()
                             ' A row is added lazily the first time any day has a cell for it.
                             ' bFirst is reset at the end of each row so that the next row gets a
                             ' new object. vCount then points at that row for the remaining days.
                             If Not bFirst Then
                                 bFirst = True
                                 T_WeekPTable.Add(New WeekSchedule())
                                 vCount = T_WeekPTable.Count - 1
                             End If
                         End Sub

            '*************************************************************************
            '  開始時刻（と曲番号）の表示文章
            '*************************************************************************
            Dim vTimeSet = Sub(ByRef r As WeekRecord, ByRef s As String)
                               ' Builds the cell text for point-in-time modes. For example, ON
                               ' 8:05:30 with chime 3 on a Chime circuit gives " 8:05.30 曲3"; a
                               ' non-chime circuit drops the seconds, and chime 0 drops the 曲
                               ' suffix.
                               s = String.Format("{0,2}", r.TimeONH) + ":" + r.TimeONM.ToString("00") & IIf(CircuitMode(CircuitNO).Mode = enumMode.Chime, "." + r.TimeONS.ToString("00"), "")
                               If r.ChimeNO <> 0 Then
                                   s = s & " 曲" & r.ChimeNO
                               End If
                           End Sub

            '*************************************************************************
            '  開始～終了時刻（終了曜日、繰返し間隔）の表示文章
            '*************************************************************************
            Dim vTimeSetRange = Sub(ByRef r As WeekRecord, ByRef s As String)
                                    ' Range text joins ON and OFF time with a wave dash. For
                                    ' example, 8:00 to 17:30 gives " 8:00～17:30".
                                    s = String.Format("{0,2}", r.TimeONH) + ":" + r.TimeONM.ToString("00") + "～"
                                    s = s + String.Format("{0,2}", r.TimeOFFH) + ":" + r.TimeOFFM.ToString("00")
                                    If r.YobiON = r.YobiOFF Then
                                        s = s + "　"
                                    Else
                                        ' When the entry ends on another day, that day's
                                        ' abbreviated name follows the end time; a same-day entry
                                        ' gets a full-width space instead.
                                        s = s + WeekdayName(r.YobiOFF + 1, True, FirstDayOfWeek.Sunday)
                                    End If
                                    If r.Repeat <> 0 Then
                                        ' A nonzero repeat interval goes on a second line. For
                                        ' example, Repeat 15 appends a line break and "15分間隔".
                                        s = s & vbCrLf & r.Repeat & "分間隔"
                                    End If
                                End Sub

            '*************************************************************************
            '  回路のタイムUPMODEによって、表示文章を分ける
            '*************************************************************************
            For vRowNo = 1 To Max_Count
                ' Hozi and Chime circuits print start times, and Timer and Repeat print ranges.
                ' Any other mode never calls vBegin, so the print table stays empty.
                Select Case CircuitMode(CircuitNO).Mode
                    Case enumMode.Hozi, enumMode.Chime
                        If vSunCount < querySun.Length Then
                            vBegin()
                            ' The day property of the current row is passed ByRef, so the text
                            ' that vTimeSet builds is written back into the row's Sun cell.
                            vTimeSet(querySun(vSunCount), T_WeekPTable(vCount).Sun)
                            vSunCount = vSunCount + 1
                        End If
                        If vMonCount < queryMon.Length Then
                            vBegin()
                            vTimeSet(queryMon(vMonCount), T_WeekPTable(vCount).Mon)
                            vMonCount = vMonCount + 1
                        End If
                        If vTueCount < queryTue.Length Then
                            vBegin()
                            vTimeSet(queryTue(vTueCount), T_WeekPTable(vCount).Tue)
                            vTueCount = vTueCount + 1
                        End If
                        If vWedCount < queryWed.Length Then
                            vBegin()
                            vTimeSet(queryWed(vWedCount), T_WeekPTable(vCount).Wed)
                            vWedCount = vWedCount + 1
                        End If
                        If vThuCount < queryThu.Length Then
                            vBegin()
                            vTimeSet(queryThu(vThuCount), T_WeekPTable(vCount).Thu)
                            vThuCount = vThuCount + 1
                        End If
                        If vFriCount < queryFri.Length Then
                            vBegin()
                            vTimeSet(queryFri(vFriCount), T_WeekPTable(vCount).Fri)
                            vFriCount = vFriCount + 1
                        End If
                        If vSatCount < querySat.Length Then
                            vBegin()
                            vTimeSet(querySat(vSatCount), T_WeekPTable(vCount).Sat)
                            vSatCount = vSatCount + 1
                        End If

                    ' The same per-day pattern as above, but each cell shows a start-to-end range
                    ' instead of a single start time.
                    Case enumMode.Timer, enumMode.Repeat
                        '********************************************************************
                        ' 開始～終了時刻で表示内容を作る
                        '********************************************************************
                        If vSunCount < querySun.Length Then
                            vBegin()
                            vTimeSetRange(querySun(vSunCount), T_WeekPTable(vCount).Sun)
                            vSunCount = vSunCount + 1
                        End If
                        If vMonCount < queryMon.Length Then
                            vBegin()
                            vTimeSetRange(queryMon(vMonCount), T_WeekPTable(vCount).Mon)
                            vMonCount = vMonCount + 1
                        End If
                        If vTueCount < queryTue.Length Then
                            vBegin()
                            vTimeSetRange(queryTue(vTueCount), T_WeekPTable(vCount).Tue)
                            vTueCount = vTueCount + 1
                        End If
                        If vWedCount < queryWed.Length Then
                            vBegin()
                            vTimeSetRange(queryWed(vWedCount), T_WeekPTable(vCount).Wed)
                            vWedCount = vWedCount + 1
                        End If
                        If vThuCount < queryThu.Length Then
                            vBegin()
                            vTimeSetRange(queryThu(vThuCount), T_WeekPTable(vCount).Thu)
                            vThuCount = vThuCount + 1
                        End If
                        If vFriCount < queryFri.Length Then
                            vBegin()
                            vTimeSetRange(queryFri(vFriCount), T_WeekPTable(vCount).Fri)
                            vFriCount = vFriCount + 1
                        End If
                        If vSatCount < querySat.Length Then
                            vBegin()
                            vTimeSetRange(querySat(vSatCount), T_WeekPTable(vCount).Sat)
                            vSatCount = vSatCount + 1
                        End If
                End Select
                ' The flag is reset here, not inside vBegin, so all seven days of one pass share a
                ' single row object.
                bFirst = False
            Next
        Catch ex As Exception
            ' A failure part-way leaves the print table holding only the rows built so far.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try

    End Sub

    '******************************************************************************
    '■関数名  ：[SetT_YearPData]
    '■機能　　：T_YearP(年間統合テーブル、印刷用)データ作成
    '■補足　　：
    '■引数　　：CircuitNO    対象回路　(I) Short
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub SetT_YearPData(CircuitNO As Short)
        ' These arrays hold the six months of the current half-year. They are reassigned on each
        ' pass of the half-year loop.
        Dim vMon1(), vMon2(), vMon3(), vMon4(), vMon5(), vMon6() As T_Year

        Try
            Dim vRowNo As Short, MaxCount As Short
            Dim vPageCount As Integer
            Dim i As Short
            Dim bFirst As Boolean = False
            Dim vRowMon1 As Integer, vRowMon2 As Integer, vRowMon3 As Integer, vRowMon4 As Integer, vRowMon5 As Integer, vRowMon6 As Integer

            '********************************************************************
            ' T_YearP(年間統合テーブル、印刷用)データを一旦削除
            '********************************************************************
            vPageCount = 0
            ' The print table is cleared once before both halves. Rows for January to June come
            ' first, then those for July to December.
            T_YearPTable.Clear()
            '********************************************************************
            '１～6月、7～12月のデータを処理
            '********************************************************************
            For i = 0 To 1
                ' vCount indexes the row most recently added to T_YearPTable for the current half.
                Dim vCount As Integer
                '****************************************************************
                '対象月毎にT_YearをT_YearPへセット
                '****************************************************************
                '  月選択処理生成
                '****************************************************************
                Dim vWork3 As String = PrintYearString
                ' When PrintYearString is "毎年", the every-year table is printed; any other value
                ' prints the dated table filtered by PrintYear.
                Select Case vWork3
                    Case "毎年"
                        '****************************************************************
                        ' 毎年(Always)の場合
                        '****************************************************************
                        Dim qMon1 = (From w As T_YearE
                                 In T_YearETable
                                 Where w.CircuitNO = CircuitNO And w.Month = 1 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon2 = (From w As T_YearE
                                 In T_YearETable
                                 Where w.CircuitNO = CircuitNO And w.Month = 2 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon3 = (From w As T_YearE
                                 In T_YearETable
                                 Where w.CircuitNO = CircuitNO And w.Month = 3 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon4 = (From w As T_YearE
                                 In T_YearETable
                                 Where w.CircuitNO = CircuitNO And w.Month = 4 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon5 = (From w As T_YearE
                                 In T_YearETable
                                 Where w.CircuitNO = CircuitNO And w.Month = 5 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon6 = (From w As T_YearE
                                 In T_YearETable
                                 Where w.CircuitNO = CircuitNO And w.Month = 6 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        ' Each array holds one month's entries sorted by day. For i = 1 the months
                        ' are offset by 6, so the arrays cover July to December.
                        vMon1 = qMon1
                        vMon2 = qMon2
                        vMon3 = qMon3
                        vMon4 = qMon4
                        vMon5 = qMon5
                        vMon6 = qMon6
                    Case Else
                        '****************************************************************
                        ' 普通年(今回取込)の場合
                        '****************************************************************

                        Dim qMon1 = (From w As T_Year
                                 In T_YearTable
                                 Where w.CircuitNO = CircuitNO And w.Year = PrintYear And w.Month = 1 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon2 = (From w As T_Year
                                 In T_YearTable
                                 Where w.CircuitNO = CircuitNO And w.Year = PrintYear And w.Month = 2 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon3 = (From w As T_Year
                                 In T_YearTable
                                 Where w.CircuitNO = CircuitNO And w.Year = PrintYear And w.Month = 3 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon4 = (From w As T_Year
                                 In T_YearTable
                                 Where w.CircuitNO = CircuitNO And w.Year = PrintYear And w.Month = 4 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon5 = (From w As T_Year
                                 In T_YearTable
                                 Where w.CircuitNO = CircuitNO And w.Year = PrintYear And w.Month = 5 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        Dim qMon6 = (From w As T_Year
                                 In T_YearTable
                                 Where w.CircuitNO = CircuitNO And w.Year = PrintYear And w.Month = 6 + 6 * i
                                 Order By w.Day
                                 Select w).ToArray
                        ' The dated entries for PrintYear replace whatever arrays the previous
                        ' half used.
                        vMon1 = qMon1
                        vMon2 = qMon2
                        vMon3 = qMon3
                        vMon4 = qMon4
                        vMon5 = qMon5
                        vMon6 = qMon6
                End Select

                '********************************************************************
                ' 最大レコード数を算出
                '********************************************************************
                MaxCount = Math.Max(vMon1.Length, vMon2.Length)
                ' For example, 3 entries in January and 1 in February give 3 rows for this half.
                MaxCount = Math.Max(vMon3.Length, MaxCount)
                MaxCount = Math.Max(vMon4.Length, MaxCount)
                MaxCount = Math.Max(vMon5.Length, MaxCount)
                MaxCount = Math.Max(vMon6.Length, MaxCount)

                '********************************************************************
                '　日と特殊を連結して印刷用テーブルに格納
                '********************************************************************
                vCount = 0
                ' All six month positions restart at zero for each half.
                vRowMon1 = 0
                vRowMon2 = 0
                vRowMon3 = 0
                vRowMon4 = 0
                vRowMon5 = 0
                vRowMon6 = 0

                '********************************************************************
                '　行の先頭で印刷用テーブルに１行追加する
                '********************************************************************
                Dim vBeginY = Sub(vRow As Integer)
                                  ' The row is added only on the first month that has an entry in
                                  ' this row, using the half number and the row number. The lambda
                                  ' captures i and vCount, so it always works on the current half.
                                  If Not bFirst Then
                                      bFirst = True
                                      T_YearPTable.Add(New T_YearP(i + 1, vRow, i))
                                      vCount = T_YearPTable.Count - 1
                                  End If
                              End Sub

                ' If every month of the half is empty, MaxCount is 0 and the loop body never runs.
                For vRowNo = 1 To MaxCount
                    '****************************************************************
                    '  日付の連結と追加(1月)
                    '****************************************************************
                    If vRowMon1 < vMon1.Length Then
                        vBeginY(vRowNo)
                        ' The cell shows the day padded to two characters and either 停止 for
                        ' special number 0 or P with a two-digit special number. For example, day
                        ' 3 with special 5 gives " 3日 P05".
                        T_YearPTable.Item(vCount).Mon1 = String.Format("{0,2}", vMon1(vRowMon1).Day) + "日 " & IIf(vMon1(vRowMon1).SpecialNO = 0, "停止", "P" + vMon1(vRowMon1).SpecialNO.ToString("00"))
                        vRowMon1 = vRowMon1 + 1
                    End If
                    '****************************************************************
                    '  日付の連結と追加(2月)
                    '****************************************************************
                    If vRowMon2 < vMon2.Length Then
                        vBeginY(vRowNo)
                        T_YearPTable.Item(vCount).Mon2 = String.Format("{0,2}", vMon2(vRowMon2).Day) + "日 " & IIf(vMon2(vRowMon2).SpecialNO = 0, "停止", "P" + vMon2(vRowMon2).SpecialNO.ToString("00"))
                        vRowMon2 = vRowMon2 + 1
                    End If
                    '****************************************************************
                    '  日付の連結と追加(3月)
                    '****************************************************************
                    If vRowMon3 < vMon3.Length Then
                        vBeginY(vRowNo)
                        T_YearPTable.Item(vCount).Mon3 = String.Format("{0,2}", vMon3(vRowMon3).Day) + "日 " & IIf(vMon3(vRowMon3).SpecialNO = 0, "停止", "P" + vMon3(vRowMon3).SpecialNO.ToString("00"))
                        vRowMon3 = vRowMon3 + 1
                    End If
                    '****************************************************************
                    '  日付の連結と追加(4月)
                    '****************************************************************
                    If vRowMon4 < vMon4.Length Then
                        vBeginY(vRowNo)
                        T_YearPTable.Item(vCount).Mon4 = String.Format("{0,2}", vMon4(vRowMon4).Day) + "日 " & IIf(vMon4(vRowMon4).SpecialNO = 0, "停止", "P" + vMon4(vRowMon4).SpecialNO.ToString("00"))
                        vRowMon4 = vRowMon4 + 1
                    End If
                    '****************************************************************
                    '  日付の連結と追加(5月)
                    '****************************************************************
                    If vRowMon5 < vMon5.Length Then
                        vBeginY(vRowNo)
                        T_YearPTable.Item(vCount).Mon5 = String.Format("{0,2}", vMon5(vRowMon5).Day) + "日 " & IIf(vMon5(vRowMon5).SpecialNO = 0, "停止", "P" + vMon5(vRowMon5).SpecialNO.ToString("00"))
                        vRowMon5 = vRowMon5 + 1
                    End If
                    '****************************************************************
                    '  日付の連結と追加(6月)
                    '****************************************************************
                    If vRowMon6 < vMon6.Length Then
                        vBeginY(vRowNo)
                        T_YearPTable.Item(vCount).Mon6 = String.Format("{0,2}", vMon6(vRowMon6).Day) + "日 " & IIf(vMon6(vRowMon6).SpecialNO = 0, "停止", "P" + vMon6(vRowMon6).SpecialNO.ToString("00"))
                        vRowMon6 = vRowMon6 + 1
                    End If
                    ' Resetting the flag makes the next row start a new print row.
                    bFirst = False
                Next

                '********************************************************************
                '　該当データが無い場合も半期毎に１行を確保する
                '********************************************************************
                If i = 0 Then
                    ' After the first half, an empty table means January to June had no entries,
                    ' so one blank row is added. Since the loop did not run, vRowNo still holds
                    ' its start value of 1.
                    If T_YearPTable.Count = 0 Then
                        T_YearPTable.Add(New T_YearP(i + 1, vRowNo, i))
                    End If
                    vPageCount = T_YearPTable.Count
                ElseIf vPageCount = T_YearPTable.Count Then
                    ' If the second half added nothing, the count still equals the first-half
                    ' count, so one blank row is added there too. Each half thus always has at
                    ' least one row.
                    T_YearPTable.Add(New T_YearP(i + 1, vRowNo, i))
                End If
            Next

        Catch ex As Exception
            ' Errors are reported in a message box, leaving whatever rows were built.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    '******************************************************************************
    '■関数名  ：[SetT_SpecialPData]
    '■機能　　：T_SpecialP(特殊日収録)データ作成
    '■補足　　：
    '■引数　　：CircuitNO    対象回路　(I) Short
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub SetT_SpecialPData(CircuitNO As Short)
        ' Rebuilds the special-day print list with one entry per special record of the circuit,
        ' formatted according to the circuit's mode.
        Try

            '********************************************************************
            'プレビュー用の特殊日データ作成
            '********************************************************************

            Dim query2 As IEnumerable(Of WeekRecord)
            Dim vRegister As T_SpecialP

            T_SpecialPTable.Clear()
            ' Only records with ON weekday 0 and a nonzero special number are included, sorted by
            ' special number, then ON time, then OFF time.
            query2 = (From w As WeekRecord
                         In T_WeekTable
                         Where w.CircuitNO = CircuitNO And w.YobiON = 0 And w.SpecialNO <> 0
                         Order By w.SpecialNO, w.TimeONH, w.TimeONM, w.TimeONS, w.TimeOFFH, w.TimeOFFM
                         Select w)
            For Each r As WeekRecord In query2
                vRegister = New T_SpecialP
                ' Each entry records which special number it belongs to, so the print layout can
                ' group consecutive entries.
                vRegister.Special = r.SpecialNO
                '***************************************************************
                ' 時間帯毎にテーブル設定
                '***************************************************************
                With CircuitMode(CircuitNO)
                    Select Case .Mode
                        ' Hozi circuits print the start time only, for example " 9:00".
                        Case enumMode.Hozi
                            vRegister.TimeS = String.Format("{0,2}", r.TimeONH) + ":" + r.TimeONM.ToString("00")
                        Case enumMode.Chime
                            ' Chime entries include seconds and the chime number. For example,
                            ' 12:00:15 with chime 2 gives "12:00.15 曲2".
                            vRegister.TimeS = String.Format("{0,2}", r.TimeONH) + ":" + r.TimeONM.ToString("00") + "." + r.TimeONS.ToString("00") + " 曲" & r.ChimeNO
                        Case enumMode.Timer
                            vRegister.TimeS = String.Format("{0,2}", r.TimeONH) + ":" + r.TimeONM.ToString("00") + "～" +
                            String.Format("{0,2}", r.TimeOFFH) + ":" + r.TimeOFFM.ToString("00")
                        Case enumMode.Repeat
                            ' Repeat entries add the interval. For example, 8:00 to 17:30 every 15
                            ' minutes gives " 8:00～17:30 15分間隔".
                            vRegister.TimeS = String.Format("{0,2}", r.TimeONH) + ":" + r.TimeONM.ToString("00") + "～" +
                            String.Format("{0,2}", r.TimeOFFH) + ":" + r.TimeOFFM.ToString("00") + " " & r.Repeat & "分間隔"
                        ' Other modes leave TimeS unset, but the entry is still added below.
                        Case Else
                    End Select
                End With
                ' The entry is added after its text is set, so the print order follows the query's
                ' sort.
                T_SpecialPTable.Add(vRegister)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    '******************************************************************************
    '■関数名  ：[Set_RemainderWeekData]
    '■機能　　：週間残件数表示
    '■補足　　：
    '■引数　　：lbl     ラベルオブジェクト　(I/O) Label
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub Set_RemainderWeekData(ByRef lbl As Label)
        ' Shows how many more week records fit, as WeekMax minus the records held across all
        ' circuits. For example, a limit of 100 with 97 records shows 3; the number goes negative
        ' if the table exceeds the limit.
        lbl.Text = WeekMax - T_WeekTable.Count
    End Sub

    '******************************************************************************
    '■関数名  ：[Set_RemainderYearData]
    '■機能　　：年間残件数表示
    '■補足　　：
    '■引数　　：lbl     ラベルオブジェクト　(I/O) Label
    '■戻り値　：(なし)
    '******************************************************************************
    Public Sub Set_RemainderYearData(ByRef lbl As Label)
        ' Same calculation for the dated year table against YearMax. Entries in the every-year
        ' table are not counted.
        lbl.Text = YearMax - T_YearTable.Count
    End Sub

End Module
