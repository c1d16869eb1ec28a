''' <summary>
''' Copies the times, with their chime numbers, of another weekday's weekly program of circuit
''' EditCircuitNO into the day being edited (EditYobiON, when EditSpecialNO is 0) or into the
''' special number EditSpecialNO.
''' </summary>
Friend Class Form_Copy

    'Combo_Yobiの曜日の並び
    Private Const YobiNames As String = "日月火水木金土"

    Private Sub Button_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the chosen day's weekly times (SpecialNO 0) of EditCircuitNO into the destination and
    ''' refreshes the list of Form_Week or Form_Special. The form closes afterwards whether the copy
    ''' succeeded, was refused or failed.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
        'コピー元の曜日が選択されていない場合
        If Combo_Yobi.SelectedIndex = -1 Then
            MsgBox("コピー元の曜日を選択してください。", MsgBoxStyle.Exclamation, "コピー")
            Combo_Yobi.Focus()
            Exit Sub
        End If

        Try
            ' Form_Copy_Load can remove the edited day from the list, so SelectedIndex is not the
            ' weekday. The selected text is looked up in YobiNames instead: 水 gives 3, YobiWed.
            Dim srcYobi As Integer = YobiNames.IndexOf(Combo_Yobi.Text)
            ' Special records carry no weekday, so their YobiON is 0.
            Dim dstYobi As Integer = IIf(EditSpecialNO = 0, EditYobiON, 0)
            ' Times match on hour, minute and second only. A source time already at the
            ' destination is skipped whatever its chime, so repeating the copy adds nothing.
            Dim dest = (From w In T_WeekTable
                        Where w.CircuitNO = EditCircuitNO And w.SpecialNO = EditSpecialNO And w.YobiON = dstYobi).ToList

            'コピー先に無い時刻だけをコピーする
            Dim copies = (From w In T_WeekTable
                          Where w.CircuitNO = EditCircuitNO And w.SpecialNO = 0 And w.YobiON = srcYobi And
                                Not dest.Any(Function(d) d.TimeONH = w.TimeONH And d.TimeONM = w.TimeONM And d.TimeONS = w.TimeONS)
                          Select New WeekRecord With {.CircuitNO = EditCircuitNO, .SpecialNO = EditSpecialNO, .YobiON = dstYobi, .ChimeNO = w.ChimeNO,
                                                      .TimeONH = w.TimeONH, .TimeONM = w.TimeONM, .TimeONS = w.TimeONS}).ToList

            ' The copy is all or nothing: when WeekMaxRecord returns True for the count of new
            ' records, none is added, though the caller's list is still refreshed.
            If WeekMaxRecord(copies.Count) Then
                MsgBox("設定可能数" + CStr(WeekMax) + "を超えてしまうため作成できません。", MsgBoxStyle.Critical, "入力エラー")
            Else
                T_WeekTable.AddRange(copies)
                SortID("T_Week")
            End If

            '呼び出し元の一覧を更新する
            If EditSpecialNO = 0 Then
                RefreshFormWeekData(EditCircuitNO, EditYobiON)
                FormatFormWeekData(EditYobiON)
                Set_RemainderWeekData(Form_Week.Label_ProgramCount)
            Else
                RefreshFormSpecialData(EditCircuitNO, EditSpecialNO)
                FormatFormSpecialData()
                Set_RemainderWeekData(Form_Special.Label_ProgramCount)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try

        Me.Close()
    End Sub

    Private Sub Form_Copy_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '編集中の曜日はコピー元にしない
        If EditSpecialNO = 0 Then
            ' Mid is 1-based, hence the +1: EditYobiON 2 removes 火. While a special number is
            ' edited, all seven days stay selectable.
            Combo_Yobi.Items.Remove(Mid(YobiNames, EditYobiON + 1, 1))
        End If
    End Sub

End Class
