' Lets the user set a year-program entry for a circuit over a date range, either in the every-year
' table T_YearE (keyed by month and day) or in T_Year (keyed by two-digit year, month and day). On
' load, the year combo gets two choices and LoadSpecialSetting shows the date, preselecting a
' radio button from any stored entry. OK then walks the range one day at a time, adding, updating
' or removing entries as the chosen radio button says, and calls SortID, RefreshFormYearData and
' Set_RemainderYearData for Form_Year. The range, the circuit and EditSpecialNO are shared globals
' that must be set before the form opens.
Option Strict Off
Option Explicit On
Friend Class Form_EditYear
    Inherits System.Windows.Forms.Form
    Dim LoadTiming As Boolean

    Private Sub Button_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the chosen setting to each day from the start date to the end date, inclusive. None
    ''' removes an existing entry, Stop stores SpecialNO 0, and Special stores the number in
    ''' Combo_Special. Any exception is shown in a message box and the form still closes, so days
    ''' handled before the failure stay changed.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
        Try
            ' Index 0 is the every-year choice and index 1 is the specific year added in
            ' Form_EditYear_Load.
            Select Case Combo_Year.SelectedIndex
                ' Exit Sub leaves before Me.Close, so the form stays open until a year choice is
                ' made.
                Case -1
                    Combo_Year.Focus()
                    Exit Sub

                Case 0
                    '年間プログラム編集
                    Dim s_day As DateTime = New DateTime(EditYearS, EditMonthS, EditDayS)
                    Dim e_Day As DateTime = New DateTime(EditYearE, EditMonthE, EditDayE)
                    ' Example: 12/30 to 1/2 gives four passes, and AddDays crosses the month and
                    ' year boundaries. In this branch only the month and day are stored.
                    Do While s_day <= e_Day
                        ' Looks up the every-year entry for this circuit and this month and day;
                        ' the year of s_day is ignored here.
                        Dim targetDays As M_Data.T_YearE() =
                            (From w In M_Data.T_YearETable
                             Where w.CircuitNO = EditCircuitNO And w.Month = s_day.Month And w.Day = s_day.Day
                             Select w).ToArray

                        'まずは新規か判定する
                        If targetDays.Count = 0 Then
                            '新規追加
                            If (Option_Year_None.Checked = False) Then
                                ' A new entry gets ID 0 and SpecialNO 0; SortID is called on this
                                ' table after the loop.
                                If (Option_Year_Stop.Checked = True) Then
                                    Dim w As New M_Data.T_YearE
                                    w.ID = 0
                                    w.CircuitNO = EditCircuitNO
                                    w.Month = s_day.Month
                                    w.Day = s_day.Day
                                    w.SpecialNO = 0
                                    M_Data.T_YearETable.Add(w)
                                End If
                                ' With Special chosen but Combo_Special empty, nothing is added
                                ' for that day. Text that is not numeric makes CInt throw, which
                                ' ends the whole loop through the Catch.
                                If (Option_Year_Special.Checked = True) And (Combo_Special.Text <> "") Then
                                    Dim w As New M_Data.T_YearE
                                    w.ID = 0
                                    w.CircuitNO = EditCircuitNO
                                    w.Month = s_day.Month
                                    w.Day = s_day.Day
                                    w.SpecialNO = CInt(Combo_Special.Text)
                                    M_Data.T_YearETable.Add(w)
                                End If
                            End If
                            GoTo Next_L

                        Else
                            '更新作業
                            If Option_Year_None.Checked = True Then
                                '削除
                                Call Check_YearProgram(EditCircuitNO, s_day.Year Mod 100, s_day.Month, s_day.Day)
                                ' Only the first matching entry is removed, after the check call
                                ' for the same circuit and date.
                                M_Data.T_YearETable.Remove(targetDays(0))
                            Else
                                ' Only the first match is updated, and the key fields are
                                ' rewritten with the values they already matched on. An empty
                                ' Combo_Special with Special chosen leaves the entry unchanged.
                                If (Option_Year_Stop.Checked = True) Then
                                    targetDays(0).CircuitNO = EditCircuitNO
                                    targetDays(0).Month = s_day.Month
                                    targetDays(0).Day = s_day.Day
                                    targetDays(0).SpecialNO = 0
                                End If
                                If (Option_Year_Special.Checked = True) And (Combo_Special.Text <> "") Then
                                    targetDays(0).CircuitNO = EditCircuitNO
                                    targetDays(0).Month = s_day.Month
                                    targetDays(0).Day = s_day.Day
                                    targetDays(0).SpecialNO = CInt(Combo_Special.Text)
                                End If
                            End If
                            GoTo Next_L
                        End If
Next_L:
                        s_day = s_day.AddDays(1)
                    Loop
                    '年間プログラムを月日順に並び変え
                    Call SortID("T_YearE")

                ' Specific-year branch: the same add, update and delete rules as above, plus a
                ' limit check before each new entry is added.
                Case Else
                    Me.Cursor = Cursors.WaitCursor
                    Dim s_day As DateTime = New DateTime(EditYearS, EditMonthS, EditDayS)
                    Dim e_day As DateTime = New DateTime(EditYearE, EditMonthE, EditDayE)

                    Do While s_day <= e_day
                        ' The year is compared as two digits, so 2024 matches stored Year 24.
                        Dim targetDays As M_Data.T_Year() =
                            (From w In M_Data.T_YearTable
                             Where w.CircuitNO = EditCircuitNO And
                                   w.Year = s_day.Year Mod 100 And
                                   w.Month = s_day.Month And
                                   w.Day = s_day.Day
                             Select w).ToArray

                        'まずは新規か判定する
                        If targetDays.Count = 0 Then
                            '新規追加
                            If (Option_Year_None.Checked = False) Then
                                If (Option_Year_Stop.Checked = True) Then
                                    '注意メッセージ
                                    If YearMaxRecord(1) Then
                                        ' When YearMaxRecord(1) is true, the loop stops before
                                        ' adding this day. Entries added for earlier days in the
                                        ' range are kept, the table is sorted, Form_Year is
                                        ' refreshed and the form closes. Updates and deletes never
                                        ' reach this check.
                                        Me.Cursor = Cursors.Default
                                        MsgBox("年間プログラムの設定可能数を" & YearMax & "超えてしまうため作成できません。", MsgBoxStyle.Critical, "年間プログラム設定")
                                        'Form_Yearの一覧を更新（件数表示の更新）
                                        Call SortID("T_Year")
                                        Call RefreshFormYearData(EditCircuitNO)
                                        Call Set_RemainderYearData(Form_Year.Label_ProgramCount)
                                        Me.Close()
                                        Exit Sub
                                    End If

                                    Dim w As New M_Data.T_Year
                                    w.ID = 0
                                    w.CircuitNO = EditCircuitNO
                                    ' Stored as Year Mod 100, so 2024 becomes 24; this matches the
                                    ' lookup key above.
                                    w.Year = s_day.Year Mod 100
                                    w.Month = s_day.Month
                                    w.Day = s_day.Day
                                    w.SpecialNO = 0
                                    M_Data.T_YearTable.Add(w)
                                End If
                                If (Option_Year_Special.Checked = True) And (Combo_Special.Text <> "") Then
                                    '注意メッセージ
                                    If YearMaxRecord(1) Then
                                        Me.Cursor = Cursors.Default
                                        MsgBox("年間プログラムの設定可能数" & YearMax & "を超えてしまうため作成できません。", MsgBoxStyle.Critical, "年間プログラム設定")
                                        'Form_Yearの一覧を更新（件数表示の更新）
                                        Call SortID("T_Year")
                                        Call RefreshFormYearData(EditCircuitNO)
                                        Call Set_RemainderYearData(Form_Year.Label_ProgramCount)
                                        Me.Close()
                                        Exit Sub
                                    End If

                                    Dim w As New M_Data.T_Year
                                    w.ID = 0
                                    w.CircuitNO = EditCircuitNO
                                    w.Year = s_day.Year Mod 100
                                    w.Month = s_day.Month
                                    w.Day = s_day.Day
                                    w.SpecialNO = CInt(Combo_Special.Text)
                                    M_Data.T_YearTable.Add(w)
                                End If
                            End If
                            GoTo Next_M
                        Else
                            '更新作業
                            If Option_Year_None.Checked = True Then
                                '削除
                                Call Check_YearEProgram(EditCircuitNO, s_day.Month, s_day.Day)
                                ' Removes only the first match, after calling Check_YearEProgram
                                ' with the same circuit, month and day.
                                M_Data.T_YearTable.Remove(targetDays(0))
                            Else
                                If (Option_Year_Stop.Checked = True) Then
                                    targetDays(0).CircuitNO = EditCircuitNO
                                    targetDays(0).Year = s_day.Year Mod 100
                                    targetDays(0).Month = s_day.Month
                                    targetDays(0).Day = s_day.Day
                                    targetDays(0).SpecialNO = 0
                                End If
                                If (Option_Year_Special.Checked = True) And (Combo_Special.Text <> "") Then
                                    targetDays(0).CircuitNO = EditCircuitNO
                                    targetDays(0).Year = s_day.Year Mod 100
                                    targetDays(0).Month = s_day.Month
                                    targetDays(0).Day = s_day.Day
                                    targetDays(0).SpecialNO = CInt(Combo_Special.Text)
                                End If
                            End If
                            GoTo Next_M
                        End If
Next_M:
                        s_day = s_day.AddDays(1)
                    Loop
                    ' The cursor goes back to the default before sorting; the limit exit resets it
                    ' itself before its message box.
                    Me.Cursor = Cursors.Default
                    '年間プログラムを月日順に並び変え
                    Call SortID("T_Year")

            End Select

            'Form_Yearの一覧を更新
            Call RefreshFormYearData(EditCircuitNO)
            ' Runs for both branches, and for Case -1 only if that branch did not exit first.
            Call Set_RemainderYearData(Form_Year.Label_ProgramCount)
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly, "Error")
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the selected special number into the shared EditSpecialNO and opens Form_Special
    ''' modally. Disposing the default instance afterwards means the next reference creates a fresh
    ''' form.
    ''' </summary>
    Private Sub Button_Edit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Edit.Click
        If Combo_Special.Text <> "" Then
            EditSpecialNO = CShort(Combo_Special.Text)
            Form_Special.ShowDialog()
            Form_Special.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' EditSpecialNO 0 is passed to Form_Special for a new special program. Before the form opens,
    ''' the code checks whether any special number from 1 to 99 is still free for this circuit in
    ''' T_WeekTable.
    ''' </summary>
    Private Sub Button_New_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_New.Click
        On Error GoTo ErrorHandler
        EditSpecialNO = 0
        '空き番号を取得
        Dim i As Integer
        ' Collects the nonzero special numbers used by this circuit in ascending order. The walk
        ' below depends on that order and on each number appearing once.
        Dim UsedSpecialNO = (From w As M_Data.WeekRecord In M_Data.T_WeekTable
                 Where w.CircuitNO = EditCircuitNO And
                       w.SpecialNO <> 0
                 Select w
                 Order By w.SpecialNO
                 Select w.SpecialNO).Distinct

        ' Counts up while the numbers match 1, 2, 3 and so on. For example, {1,2,4} stops at i =
        ' 3, while 1 to 99 all in use ends with i = 100.
        i = 1
        For Each w In UsedSpecialNO
            If i <> w Then
                Exit For
            Else
                i = i + 1
            End If
        Next
        ' Only the limit is enforced here; the free number found in i is not passed on.
        If i >= 100 Then
            MsgBox("設定可能最大数を超えています。特殊番号は99までです。" & vbCrLf &
                   "不要なプログラムを削除してから設定してください。", MsgBoxStyle.Critical, "特殊プログラム")
            Exit Sub
        End If

        Form_Special.ShowDialog()
        Form_Special.Dispose()
        Exit Sub

ErrorHandler:
        MsgBox(Err.Description, vbOKOnly, "Error")
        ' Resume Next continues after the failing statement, so the dialog can still open after an
        ' error message.
        Resume Next
    End Sub

    ''' <summary>
    ''' Switching between every-year and the specific year rebuilds the special-number list and
    ''' reloads the stored setting for that table.
    ''' </summary>
    Private Sub Combo_Year_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_Year.SelectedIndexChanged
        LoadTiming = False

        Call CreateCombo_Special(Combo_Special)

        Call LoadSpecialSetting()
    End Sub

    ''' <summary>
    ''' The "0000" format keeps the year at four digits in the combo text, for example "2024年".
    ''' </summary>
    Private Sub Form_EditYear_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadTiming = True
        Combo_Year.Items.Add("毎年")
        Combo_Year.Items.Add(EditYearS.ToString("0000") & "年")
        ' Selecting index 1 starts the form in specific-year mode.
        Combo_Year.SelectedIndex = 1

        Call CreateCombo_Special(Combo_Special)

        Call LoadSpecialSetting()
    End Sub

    ''' <summary>
    ''' Shared by all three radio buttons. CheckedChanged fires for the button being cleared as well
    ''' as the one being set.
    ''' </summary>
    Private Sub Option_Year_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option_Year_Stop.CheckedChanged, Option_Year_Special.CheckedChanged, Option_Year_None.CheckedChanged
        Dim eventSenderB As System.Windows.Forms.RadioButton = DirectCast(eventSender, System.Windows.Forms.RadioButton)
        ' Only the newly checked button acts, so the cleared button's event cannot undo the state.
        If eventSenderB.Checked Then
            ' Special enables the combo and New; Edit is enabled only when the combo has entries
            ' to edit.
            If eventSenderB Is Option_Year_Special Then
                Combo_Special.Enabled = True
                If Combo_Special.Items.Count = 0 Then
                    Button_Edit.Enabled = False
                Else
                    Button_Edit.Enabled = True
                End If
                Button_New.Enabled = True
            Else
                Combo_Special.Enabled = False
                Button_Edit.Enabled = False
                Button_New.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the date label for the current year choice. Only for a single-day range does it look up
    ''' a stored entry and preselect the radio button and special number.
    ''' </summary>
    Private Sub LoadSpecialSetting()
        On Error GoTo ErrorHandler
        ' For a range, no entry is read and the radio buttons keep whatever state they already
        ' had.
        If EditYearS = EditYearE And
            EditMonthS = EditMonthE And
            EditDayS = EditDayE Then
            '開始日と終了日が同じとき
            If Combo_Year.SelectedIndex = 0 Then
                '毎年設定
                Label_Date.Text = CStr(EditMonthS) & "月" & CStr(EditDayS) & "日"
                Dim targetDays As M_Data.T_YearE() =
                    (From w As M_Data.T_YearE In M_Data.T_YearETable
                     Where w.CircuitNO = EditCircuitNO And
                           w.Month = EditMonthS And
                           w.Day = EditDayS
                     Select w
                     Order By w.Month,
                     w.Day
                     Select w).ToArray

                ' SpecialNO 0 means Stop, any other value selects Special and puts the number in
                ' Combo_Special, and no entry selects None.
                If targetDays.Count > 0 Then
                    If targetDays(0).SpecialNO = 0 Then
                        Option_Year_Stop.Checked = True
                    Else
                        Option_Year_Special.Checked = True
                        Combo_Special.Text = CStr(targetDays(0).SpecialNO)
                    End If
                Else
                    '選択肢なし
                    Option_Year_None.Checked = True
                End If
            Else
                '特定の年を指定するとき
                Label_Date.Text = EditYearS.ToString("0000") & "年" & CStr(EditMonthS) & "月" & CStr(EditDayS) & "日"
                ' Same lookup against T_Year, with the year compared as EditYearS Mod 100 to match
                ' the two-digit stored year.
                Dim targetDays As M_Data.T_Year() =
                    (From w As M_Data.T_Year In M_Data.T_YearTable
                     Where w.CircuitNO = EditCircuitNO And
                           w.Year = EditYearS Mod 100 And
                           w.Month = EditMonthS And
                           w.Day = EditDayS
                     Select w
                     Order By w.Year,
                     w.Month,
                     w.Day
                     Select w).ToArray

                If targetDays.Count > 0 Then
                    If targetDays(0).SpecialNO = 0 Then
                        Option_Year_Stop.Checked = True
                    Else
                        Option_Year_Special.Checked = True
                        Combo_Special.Text = CStr(targetDays(0).SpecialNO)
                    End If
                Else
                    '選択肢なし
                    Option_Year_None.Checked = True
                End If
            End If
        Else
            ' The label shows month and day only in every-year mode, and adds four-digit years for
            ' the specific-year mode.
            If Combo_Year.SelectedIndex = 0 Then
                Label_Date.Text = CStr(EditMonthS) & "月" & CStr(EditDayS) & "日～" & CStr(EditMonthE) & "月" & CStr(EditDayE) & "日"
            Else
                Label_Date.Text = EditYearS.ToString("0000") & "年" & CStr(EditMonthS) & "月" & CStr(EditDayS) & "日～" & EditYearE.ToString("0000") & "年" & CStr(EditMonthE) & "月" & CStr(EditDayE) & "日"
            End If
        End If
        ' Re-applies the enabling rules from Option_Year_CheckedChanged to the currently checked
        ' radio, which covers ranges where no radio was set above.
        If Option_Year_Special.Checked Then
            Combo_Special.Enabled = True
            If Combo_Special.Items.Count = 0 Then
                Button_Edit.Enabled = False
            Else
                Button_Edit.Enabled = True
            End If
            Button_New.Enabled = True
        Else
            Combo_Special.Enabled = False
            Button_Edit.Enabled = False
            Button_New.Enabled = False
        End If
        Exit Sub

ErrorHandler:
        MsgBox(Err.Description, vbOKOnly, "Error")
        ' Resume Next carries on after the failing statement, so the rest of the label and button
        ' setup still runs.
        Resume Next
    End Sub
End Class
