' Edits the special programs for one circuit and one special number, working on the shared tables
' T_WeekTable, T_YearTable and T_YearETable and the shared Edit* fields. On load it shows either
' the special number already in EditSpecialNO or the lowest positive number the circuit does not
' yet use. New and Edit fill the Edit* fields and open a modal time dialog chosen by the circuit's
' mode. Delete and AllDelete remove week records and, once the pair has no week records left, also
' its year entries; they then renumber IDs, reload and reformat the grid, and refresh the
' program-count label. Close hands EditSpecialNO back to the year-edit form when that form is
' open.
Partial Friend Class Form_Special
	Inherits System.Windows.Forms.Form
	'======================================================================================
	'   名称        :   Form_Special
	'   機能        :   特殊プログラム設定画面
	'======================================================================================

    Private Sub Button_AllDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_AllDelete.Click
        ' Any runtime error, such as CShort failing on label text, jumps to L1. L1 shows
        ' Err.Description and resumes at L0 to leave the handler, and any removals already made
        ' stay in the tables.
        On Error GoTo L1

        Dim r As Microsoft.VisualBasic.MsgBoxResult

        ' Only the circuit label is checked here. An empty special label makes CShort fail below,
        ' and that failure is reported through L1.
        If Label_Circuit.Text = "" Then Exit Sub

        '全削除しますか？
        r = MsgBox("回路No." & Label_Circuit.Text & " 特殊番号" & Label_Special.Text & " の特殊プログラムをすべて削除しますか？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "特殊プログラム")
        If r <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        EditCircuitNO = CShort(Label_Circuit.Text)
        EditSpecialNO = CShort(Label_Special.Text)

        'T_WeekTable
        For Each item As WeekRecord In (From w As WeekRecord In T_WeekTable Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO Select w).ToArray()
            T_WeekTable.Remove(item)
        Next

        ' This notice is shown every time, before the year entries are removed, because after the
        ' loop above the pair never has any week records left.
        MsgBox("特殊番号" & CInt(EditSpecialNO) & " は削除されます。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "特殊プログラム")
        '年間特殊設定テーブルを再設定
        'T_YearTable, T_YearETable
        For Each item As T_Year In (From w As T_Year In T_YearTable Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO Select w).ToArray()
            T_YearTable.Remove(item)
        Next

        For Each item As T_YearE In (From w As T_YearE In T_YearETable Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO Select w).ToArray()
            T_YearETable.Remove(item)
        Next

        ' The year view is rebuilt for the whole circuit, since the year entries for this circuit
        ' have just changed.
        RefreshFormYearData(EditCircuitNO)

        'テーブルData_T_Weekのインデックス（ID）の並べ直し//
        SortID("T_Week")

        'データ再設定
        RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
        '表示フォーマット設定
        FormatFormSpecialData()

        ' Runs after the tables have changed, so whatever it writes into Label_ProgramCount
        ' reflects the deletions.
        Call Set_RemainderWeekData(Label_ProgramCount)

        MsgBox("回路No." & CInt(EditCircuitNO) & " 特殊番号" & CInt(EditSpecialNO) & " の特殊プログラムをすべて削除しました。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "特殊プログラム")
L0:
        Exit Sub
L1:
        ' Shared error exit: report the error, then Resume L0 clears the error state and leaves
        ' the handler.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error")
        Resume L0
    End Sub

    ''' <summary>
    ''' When the year-edit form is open, its special-number combo is rebuilt and the current
    ''' EditSpecialNO is selected there. FindString matches by prefix, so with EditSpecialNO = 1 the
    ''' first item whose text begins with "1" is chosen, and -1 (no selection) results when nothing
    ''' matches.
    ''' </summary>
    Private Sub Button_Close_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Close.Click
        If IsLoaded("Form_EditYear") Then
            With Form_EditYear
                Call CreateCombo_Special(.Combo_Special)
                ' With an empty combo nothing is selected and the other form's Edit button is left
                ' unchanged.
                If (Form_EditYear.Combo_Special.Items.Count = 0) Then
                Else
                    Form_EditYear.Button_Edit.Enabled = True
                    Dim i As Integer = Form_EditYear.Combo_Special.FindString(EditSpecialNO)
                    Form_EditYear.Combo_Special.SelectedIndex = i
                End If
            End With
        End If
        Me.Close()
    End Sub

    Private Sub Button_Copy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Copy.Click

        EditSpecialNO = CShort(Label_Special.Text)

        EditCircuitNO = CShort(Label_Circuit.Text)

        ' Only Hozi and Chime circuits open the copy dialog, matching the modes for which Load
        ' enables Button_Copy. Every other mode does nothing.
        Select Case CircuitMode(EditCircuitNO).Mode
            Case enumMode.Hozi, enumMode.Chime ''報時、チャイム 回路
                Form_Copy.ShowDialog()
                ' Disposing the default instance after the modal call makes the next access create
                ' a fresh Form_Copy.
                Form_Copy.Dispose()
        End Select
    End Sub

    Private Sub Button_Delete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Delete.Click

        On Error GoTo L1

        Dim r As Microsoft.VisualBasic.MsgBoxResult

        ' Only the first selected row is deleted, even if several rows are selected.
        If dgvList.SelectedRows.Count = 0 Then Exit Sub

        '削除しますか？
        r = MsgBox("削除しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "特殊プログラム")
        If r <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' The grid's ID column identifies the record, and every week record with that ID is
        ' removed.
        EditID = CInt(dgvList.SelectedRows(0).Cells("ID").Value)
        EditSpecialNO = CInt(Label_Special.Text)
        EditCircuitNO = CInt(Label_Circuit.Text)

        'T_WeekTable
        For Each item As WeekRecord In (From w As WeekRecord In T_WeekTable Where w.ID = EditID Select w).ToArray()
            T_WeekTable.Remove(item)
        Next

        ' The year entries are cleared only when this deletion removed the pair's last week
        ' record. If circuit 3, special 2 had two records, deleting one leaves a count of 1 and
        ' the year tables stay as they are. Deleting the second leaves 0, so the year entries for
        ' (3, 2) are removed.
        If (From w As WeekRecord In T_WeekTable Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO Select w).Count = 0 Then
            MsgBox("特殊番号" & CInt(EditSpecialNO) & " は削除されます。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "特殊プログラム")
            '年間特殊設定テーブルを再設定
            '年間プログラムEテーブルも同様設定
            'T_YearTable, T_YearETable
            For Each item As T_Year In (From w As T_Year In T_YearTable Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO Select w).ToArray()
                T_YearTable.Remove(item)
            Next

            For Each item As T_YearE In (From w As T_YearE In T_YearETable Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO Select w).ToArray()
                T_YearETable.Remove(item)
            Next
            RefreshFormYearData(EditCircuitNO)
        End If
        'テーブルData_T_Weekのインデックス（ID）の並べ直し//
        SortID("T_Week")

        'データ再設定
        RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
        '表示フォーマット設定
        FormatFormSpecialData()

        ' Called after the renumbering and grid reload, so the count shown matches the tables
        ' after this deletion.
        Call Set_RemainderWeekData(Label_ProgramCount)

L0:
        Exit Sub
L1:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error")
        Resume L0
    End Sub

    Private Sub Button_Edit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Edit.Click
        If (dgvList.SelectedRows.Count = 0) Then Exit Sub
        ' True marks that an existing record is being edited; Button_New sets it to False.
        EditFlg = True
        With dgvList.SelectedRows(0)
            ' The mode is looked up from the circuit label. None, and any mode without a case here
            ' such as Repeat, opens no dialog.
            Select Case CircuitMode(CInt(Label_Circuit.Text)).Mode
                Case enumMode.None ''回路が設定なし の場合
                ' Times are cut out of the 開始時刻 text by position, which assumes a form like
                ' "07:30:15": Left 2 gives 7 and Mid(4, 2) gives 30. For Hozi the seconds are
                ' forced to 0 instead of being read.
                Case enumMode.Hozi ''報時 回路 の場合
                    'ID取得
                    EditID = CShort(.Cells("ID").Value)
                    ' 編集する回路番号をセット
                    EditCircuitNO = CShort(Label_Circuit.Text)
                    ' 編集する特殊番号をセット
                    EditSpecialNO = CShort(Label_Special.Text)
                    ' 編集する報時オプションをセット
                    EditRepeat = 0
                    ' 編集するチャイムナンバーをセット
                    EditChimeNO = 0
                    ' 編集する予備ON時間をセット
                    EditYobiON = 0
                    ' 編集する予備OFF時間をセット
                    EditYobiOFF = 0
                    ' 編集する起動時刻をセット　時
                    EditTimeONH = CShort(Microsoft.VisualBasic.Left(.Cells("開始時刻").Value, 2))
                    ' 編集する起動時刻をセット　分
                    EditTimeONM = CShort(Mid(.Cells("開始時刻").Value, 4, 2))
                    ' 編集する起動時刻をセット　秒
                    EditTimeONS = 0
                    ' 編集するOFF時刻をセット　時
                    EditTimeOFFH = 0
                    ' 編集するOFF時刻をセット　分
                    EditTimeOFFM = 0
                    ' 編集する曜日特殊をセット
                    EditWeekSpecial = 2
                    ' 時刻入力・設定画面へ
                    Form_EditTime.ShowDialog()
                    Form_EditTime.Dispose()
                ' Chime also reads the ChimeNO cell and takes the seconds from the last two
                ' characters, so "07:30:15" gives 7, 30 and 15.
                Case enumMode.Chime ''チャイム 回路 の場合
                    'ID取得
                    EditID = CShort(.Cells("ID").Value)
                    ' 編集する回路番号をセット
                    EditCircuitNO = CShort(Label_Circuit.Text)
                    ' 編集する特殊番号をセット
                    EditSpecialNO = CShort(Label_Special.Text)
                    ' 編集する報時オプションをセット
                    EditRepeat = 0
                    ' 編集するチャイムナンバーをセット
                    EditChimeNO = CShort(.Cells("ChimeNO").Value)
                    ' 編集する予備ON時間をセット
                    EditYobiON = 0
                    ' 編集する予備OFF時間をセット
                    EditYobiOFF = 0
                    ' 編集する起動時刻をセット　時
                    EditTimeONH = CShort(Microsoft.VisualBasic.Left(.Cells("開始時刻").Value, 2))
                    ' 編集する起動時刻をセット　分
                    EditTimeONM = CShort(Mid(.Cells("開始時刻").Value, 4, 2))
                    ' 編集する起動時刻をセット　秒
                    EditTimeONS = CShort(Microsoft.VisualBasic.Right(.Cells("開始時刻").Value, 2))
                    ' 編集するOFF時刻をセット　時
                    EditTimeOFFH = 0
                    ' 編集するOFF時刻をセット　分
                    EditTimeOFFM = 0
                    ' 編集する曜日特殊をセット
                    EditWeekSpecial = 2
                    ' 時刻入力・設定画面へ
                    Form_EditTime.ShowDialog()
                    Form_EditTime.Dispose()
                ' Timer also reads hour and minute from the 終了時刻 cell and uses the separate
                ' Form_EditTimeTimer dialog.
                Case enumMode.Timer ''タイマ 回路の場合
                    'ID取得
                    EditID = CShort(.Cells("ID").Value)
                    ' 編集する回路番号をセット
                    EditCircuitNO = CShort(Label_Circuit.Text)
                    ' 編集する特殊番号をセット
                    EditSpecialNO = CShort(Label_Special.Text)
                    ' 編集する報時オプションをセット
                    EditRepeat = 0
                    ' 編集するチャイムナンバーをセット
                    EditChimeNO = 0
                    ' 編集する予備ON時間をセット
                    EditYobiON = 0
                    ' 編集する予備OFF時間をセット
                    EditYobiOFF = 0
                    ' 編集する起動時刻をセット　時
                    EditTimeONH = CShort(Microsoft.VisualBasic.Left(.Cells("開始時刻").Value, 2))
                    ' 編集する起動時刻をセット　分
                    EditTimeONM = CShort(Mid(.Cells("開始時刻").Value, 4, 2))
                    ' 編集する起動時刻をセット　秒
                    EditTimeONS = CShort(Microsoft.VisualBasic.Right(.Cells("開始時刻").Value, 2))
                    ' 編集するOFF時刻をセット　時
                    EditTimeOFFH = CShort(Microsoft.VisualBasic.Left(.Cells("終了時刻").Value, 2))
                    ' 編集するOFF時刻をセット　分
                    EditTimeOFFM = CShort(Mid(.Cells("終了時刻").Value, 4, 2))
                    ' 編集する曜日特殊をセット
                    EditWeekSpecial = 2
                    ' 時刻入力・設定画面へ
                    Form_EditTimeTimer.ShowDialog()
                    Form_EditTimeTimer.Dispose()
            End Select

        End With
    End Sub

    Private Sub Button_New_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_New.Click

        ' Both labels must be filled, because they are converted with CShort below.
        If Label_Circuit.Text = "" Then Exit Sub
        If Label_Special.Text = "" Then Exit Sub

        EditFlg = False

        ' EditID is set to 0 and every time and option field is zeroed, so no value from an
        ' earlier edit carries over into the dialog. Hozi and Chime share Form_EditTime, Timer
        ' uses Form_EditTimeTimer, and None or Repeat open nothing.
        Select Case CircuitMode(CInt(Label_Circuit.Text)).Mode
            Case enumMode.None ''回路が設定なし の場合
            Case enumMode.Hozi, enumMode.Chime ''回路が報時、チャイム の場合
                ' 編集するIDをリセット
                EditID = 0
                ' 編集する回路番号をセット
                EditCircuitNO = CShort(Label_Circuit.Text)
                ' 編集する特殊番号をセット
                EditSpecialNO = CShort(Label_Special.Text)
                ' 編集する報時オプションをセット
                EditRepeat = 0
                ' 編集するチャイムナンバーをセット
                EditChimeNO = 0
                ' 編集する予備ON時間をセット
                EditYobiON = 0
                ' 編集する予備OFF時間をセット
                EditYobiOFF = 0
                ' 編集する起動時刻をセット　時
                EditTimeONH = 0
                ' 編集する起動時刻をセット　分
                EditTimeONM = 0
                ' 編集する起動時刻をセット　秒
                EditTimeONS = 0
                ' 編集するOFF時刻をセット　時
                EditTimeOFFH = 0
                ' 編集するOFF時刻をセット　分
                EditTimeOFFM = 0
                ' 編集する曜日特殊をセット
                EditWeekSpecial = 2
                ' 時刻入力・設定画面へ
                Form_EditTime.ShowDialog()
                Form_EditTime.Dispose()
            Case enumMode.Timer ''回路がタイマ の場合
                ' 編集するIDをリセット
                EditID = 0
                ' 編集する回路番号をセット
                EditCircuitNO = CShort(Label_Circuit.Text)
                ' 編集する特殊番号をセット
                EditSpecialNO = CShort(Label_Special.Text)
                ' 編集する報時オプションをセット
                EditRepeat = 0
                ' 編集するチャイムナンバーをセット
                EditChimeNO = 0
                ' 編集する予備ON時間をセット
                EditYobiON = 0
                ' 編集する予備OFF時間をセット
                EditYobiOFF = 0
                ' 編集する起動時刻をセット　時
                EditTimeONH = 0
                ' 編集する起動時刻をセット　分
                EditTimeONM = 0
                ' 編集する起動時刻をセット　秒
                EditTimeONS = 0
                ' 編集するOFF時刻をセット　時
                EditTimeOFFH = 0
                ' 編集するOFF時刻をセット　分
                EditTimeOFFM = 0
                ' 編集する曜日特殊をセット
                EditWeekSpecial = 2
                ' 時刻入力・設定画面へ
                Form_EditTimeTimer.ShowDialog()
                Form_EditTimeTimer.Dispose()
        End Select

    End Sub

    Private Sub Form_Special_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error GoTo L1

        ' An EditSpecialNO of 0 means no special number has been chosen yet.
        If EditSpecialNO = 0 Then
            ''
            '特殊番号　未設定の場合、１から空きを見つける
            ''

            Dim i As Short = 1
            ' Walks the circuit's distinct special numbers in ascending order (0 excluded),
            ' counting up from 1 until one is missing. If the used numbers are {1, 2, 4}, i
            ' matches 1 and 2, then 3 differs from 4, so 3 is chosen. If they are {1, 2, 3}, the
            ' loop ends with i = 4.
            For Each usedNo In (From w As WeekRecord In (From w As WeekRecord In T_WeekTable Where w.CircuitNO = EditCircuitNO And w.SpecialNO <> 0) Order By w.SpecialNO Select w.SpecialNO).Distinct()
                If i <> usedNo Then
                    Exit For
                End If
                i = i + 1
            Next
            ' Only the label receives the number, and EditSpecialNO stays 0. The other handlers
            ' read Label_Special, not the field, to know which special number to act on.
            Label_Special.Text = i
        Else
            '既に特殊番号が設定されていれば、その番号を使う
            Label_Special.Text = EditSpecialNO
        End If

        Label_Circuit.Text = CStr(EditCircuitNO)

        ' Sets the mode label text. Copy is enabled only for Hozi and Chime, the same modes
        ' Button_Copy_Click acts on.
        Select Case CircuitMode(EditCircuitNO).Mode
            Case enumMode.None
                Label_Mode.Text = ""
                Button_Copy.Enabled = False
            Case enumMode.Hozi
                Label_Mode.Text = "報時"
                Button_Copy.Enabled = True
            Case enumMode.Chime
                Label_Mode.Text = "チャイム"
                Button_Copy.Enabled = True
            Case enumMode.Timer
                Label_Mode.Text = "タイマ"
                Button_Copy.Enabled = False
            Case enumMode.Repeat
                Label_Mode.Text = "繰返し"
                Button_Copy.Enabled = False
        End Select
        ' The circuit's Time value is shown with a seconds suffix.
        Label_Pulse.Text = CircuitMode(EditCircuitNO).Time & "秒"

        'データを表示
        RefreshFormSpecialData(EditCircuitNO, CInt(Label_Special.Text))
        '表示フォーマット設定
        FormatFormSpecialData()

        Call Set_RemainderWeekData(Label_ProgramCount)

        'メニューの選択によってToolTip.Text文を分けています
        If IsLoaded("Form_EditYear") Then
            ' The Close tooltip depends on whether the year-edit form is open, because Close only
            ' returns data to that form when it is loaded.
            ToolTip1.SetToolTip(Button_Close, "日付設定へ戻ります。")
        Else
            ToolTip1.SetToolTip(Button_Close, "年間プログラム設定へ戻ります。")
        End If

L0:
        Exit Sub
L1:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error")
        Resume L0
    End Sub

    Private Sub dgvList_CellToolTipTextNeeded(sender As Object, e As DataGridViewCellToolTipTextNeededEventArgs) Handles dgvList.CellToolTipTextNeeded
        ' A default hint is supplied only when the grid has given no tooltip, so any existing cell
        ' tooltip is kept.
        If e.ToolTipText = "" Then
            e.ToolTipText = "設定時刻を選択するには左端のレコードセレクタをクリックします。"
        End If
    End Sub
End Class
