''' <summary>
''' Tests the weekly program screen by driving it through Ui as a user would. Each test opens the
''' main menu, gives circuits their program types, and opens 週間プログラム. It then queues an answer for
''' every dialog or message box a button will open, presses the button, and checks T_WeekTable, the
''' grid's bound DataTable and the count label. Answers must be queued before the click, because the
''' click blocks until the modal window closes and Ui's timer hands each window the next queued
''' answer in order. Messages that Run records are checked after it returns.
''' </summary>
Public Class WeeklyTests

    ''' <summary>
    ''' Opens 週間プログラム from the main menu with the given circuits set, and chooses circuit and day.
    ''' </summary>
    Private Shared Function OpenWeek(ByVal u As Ui, ByVal circuit As Integer, ByVal yobi As Integer, ParamArray ByVal modes() As Integer) As Form_Week
        u.Forms.Form_Main.Show()
        ' Circuits are numbered from 1, so modes(c - 1) goes to circuit c, each with time 5;
        ' OpenWeek(u, 3, YobiAllWeek, 1, 1, 3, 4) makes circuits 1 and 2 mode 1, circuit 3 mode 3
        ' and circuit 4 mode 4.
        For c = 1 To modes.Length
            Ui.SetCircuit(c, modes(c - 1), 5)
        Next
        u.Forms.Form_Main.Button_Week.PerformClick()
        Dim week = u.Forms.Form_Week
        ' The circuit combo holds strings, so the number is selected as its text.
        week.Combo_Circuit.SelectedItem = CStr(circuit)
        week.Combo_Yobi.SelectedIndex = yobi
        Return week
    End Function

    Private Shared Function Grid(ByVal week As Form_Week, ByVal column As String) As String()
        ' Reads the DataTable bound to dgvList rather than the grid cells, in row order, each
        ' value through CStr.
        Return CType(week.dgvList.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column))).ToArray
    End Function

    Private Shared Function Days(ByVal circuit As Integer, ByVal h As Integer, ByVal m As Integer) As Integer()
        ' Only ordinary records (SpecialNO 0) at h:m count, and the days are sorted so that
        ' asserts do not depend on the order records were written.
        Return T_WeekTable.Where(Function(w) w.CircuitNO = circuit AndAlso w.SpecialNO = 0 AndAlso w.TimeONH = h AndAlso w.TimeONM = m).Select(Function(w) w.YobiON).OrderBy(Function(d) d).ToArray
    End Function

    Private Shared Sub NewTime(ByVal u As Ui, ByVal week As Form_Week, ByVal h As Integer, ByVal m As Integer)
        ' Queued before 新規 is pressed, since the click waits on the modal Form_EditTime; seconds
        ' stay at the dialog's default.
        u.Dialog(Of Form_EditTime)(Sub(d)
                                       d.nudHour.Value = h
                                       d.nudMinute.Value = m
                                       d.Button_OK.PerformClick()
                                   End Sub)
        week.Button_New.PerformClick()
    End Sub

    <Fact>
    Public Sub New_WritesEachDayOfTheChoice_AndTheGridListsTheTimesCommonToThem()
        Ui.Run(Sub(u)
                   Dim week = OpenWeek(u, 1, YobiAll, 1)
                   ' Circuit 1 was given mode 1, which the label shows as 報時.
                   Assert.Equal("報時", week.Label_Mode.Text)
                   NewTime(u, week, 8, 30)
                   ' With YobiAll chosen, one 新規 is expected to write a record for each of days 1
                   ' to 5.
                   Assert.Equal({1, 2, 3, 4, 5}, Days(1, 8, 30))
                   Assert.Equal({" 8:30"}, Grid(week, "開始時刻"))
                   ' The label is expected to read 900 less the records held: 5 written gives 895.
                   Assert.Equal("895", week.Label_ProgramCount.Text)

                   week.Combo_Yobi.SelectedIndex = YobiAllWeek
                   ' 8:30 is held only on days 1 to 5, so it is not common to all seven days of
                   ' YobiAllWeek and the grid lists nothing.
                   Assert.Empty(Grid(week, "開始時刻"))
                   NewTime(u, week, 9, 0)
                   ' YobiAllWeek writes days 0 to 6.
                   Assert.Equal({0, 1, 2, 3, 4, 5, 6}, Days(1, 9, 0))
                   Assert.Equal({" 9:00"}, Grid(week, "開始時刻"))

                   week.Combo_Yobi.SelectedIndex = YobiMon
                   ' Monday alone holds both times, so a single day lists every time it has.
                   Assert.Equal({" 8:30", " 9:00"}, Grid(week, "開始時刻"))
                   Assert.True(week.dgvList.Columns("開始時刻").Visible)
                   ' In mode 1 only the start column is shown; the timer test shows an end column
                   ' for mode 3.
                   Assert.False(week.dgvList.Columns("終了時刻").Visible)
                   ' 5 plus 7 records held gives 900 - 12 = 888.
                   Assert.Equal("888", week.Label_ProgramCount.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Chime_EndAdjustmentShiftsTheStart_AndOutOfRangeIsRefused()
        Dim seen = Ui.Run(
            Sub(u)
                ' Circuits 1 and 2 are set to modes 1 and 2, and circuit 2 on YobiSun is edited.
                Dim week = OpenWeek(u, 2, YobiSun, 1, 2)
                u.Dialog(Of Form_EditTime)(
                    Sub(d)
                        d.nudHour.Value = 8
                        d.nudChime.Value = 3
                        ' Checking 終了合わせ moves the shown start from 8:00:00 to 7:59:19, 41 seconds
                        ' earlier, and unchecking restores 8:00:00.
                        d.Check_Chime.CheckState = CheckState.Checked
                        Assert.Equal({7D, 59D, 19D}, {d.nudHour.Value, d.nudMinute.Value, d.nudSecond.Value})
                        d.Check_Chime.CheckState = CheckState.Unchecked
                        Assert.Equal({8D, 0D, 0D}, {d.nudHour.Value, d.nudMinute.Value, d.nudSecond.Value})
                        d.Check_Chime.CheckState = CheckState.Checked
                        ' 75 is out of the minute range, so validation shows the message that is
                        ' checked as the first one recorded.
                        d.nudMinute.Value = 75
                        ' Queued inside the dialog's answer, which has already been dequeued, so
                        ' this reply is the next one taken and goes to the validation message box.
                        u.Reply(MsgBoxResult.Ok)
                        d.ValidateChildren()
                        ' Back in range, so that OK is accepted.
                        d.nudMinute.Value = 59
                        ' 試聴 reaches the MCI call, which winmm.dll answers only on Windows.
                        u.Reply(MsgBoxResult.Ok)
                        d.Button_PlayChime.PerformClick()
                        d.Button_OK.PerformClick()
                    End Sub)
                week.Button_New.PerformClick()
                ' Run empties the tables first, so the one record written by 新規 is the only one.
                Dim w = T_WeekTable.Single
                ' The record keeps the adjusted start 7:59:19 and chime 3, and day 0 is the
                ' YobiSun choice.
                Assert.Equal({2, 0, 7, 59, 19, 3}, {w.CircuitNO, w.YobiON, w.TimeONH, w.TimeONM, w.TimeONS, w.ChimeNO})
                ' Circuit 2 is in mode 2, and its times carry seconds after a dot; mode 1's times
                ' show hours and minutes only.
                Assert.Equal({" 7:59.19"}, Grid(week, "開始時刻"))
                Assert.Equal({"3"}, Grid(week, "ChimeNO"))
            End Sub)
        Assert.Equal("入力した値が不正です。" & vbCrLf & "0～59の値を設定してください。", seen.Messages(0))
        Assert.Contains("winmm", seen.Messages(1))
    End Sub

    <Fact>
    Public Sub Timer_EndDayRollsOverAndRepeatKeepsItsInterval()
        Ui.Run(Sub(u)
                   ' Circuit 3 is mode 3, which takes start and end times.
                   Dim week = OpenWeek(u, 3, YobiAllWeek, 1, 1, 3, 4)
                   u.Dialog(Of Form_EditTimeTimer)(Sub(d)
                                                       d.nudHourON.Value = 22
                                                       d.nudHourOFF.Value = 6
                                                       d.Button_OK.PerformClick()
                                                   End Sub)
                   week.Button_New.PerformClick()
                   ' The end 6:00 is before the start 22:00, so each end falls on the next day,
                   ' and Saturday's wraps to Sunday (6>0).
                   Assert.Equal({"0>1", "1>2", "2>3", "3>4", "4>5", "5>6", "6>0"}, T_WeekTable.Select(Function(w) w.YobiON & ">" & w.YobiOFF))
                   Assert.Equal({"22:00"}, Grid(week, "開始時刻"))
                   Assert.Equal({" 6:00"}, Grid(week, "終了時刻"))
                   ' 編集 of the 毎日 row keeps each end on the next day.
                   week.dgvList.Rows(0).Selected = True
                   u.Dialog(Of Form_EditTimeTimer)(Sub(d)
                                                       d.nudMinuteOFF.Value = 30
                                                       d.Button_OK.PerformClick()
                                                   End Sub)
                   week.Button_Edit.PerformClick()
                   ' Editing only the end minute keeps every next-day pairing.
                   Assert.Equal({"0>1", "1>2", "2>3", "3>4", "4>5", "5>6", "6>0"}, T_WeekTable.Select(Function(w) w.YobiON & ">" & w.YobiOFF))
                   Assert.Equal({" 6:30"}, Grid(week, "終了時刻"))

                   week.Combo_Yobi.SelectedIndex = YobiWed
                   Assert.Equal({"水"}, Grid(week, "開始曜日"))
                   ' A single day shows its start and end day names.
                   Assert.Equal({"木"}, Grid(week, "終了曜日"))
                   week.dgvList.Rows(0).Selected = True
                   u.Dialog(Of Form_EditTimeTimer)(Sub(d)
                                                       Assert.Equal("水", d.Label_YobiON.Text)
                                                       d.nudHourOFF.Value = 7
                                                       d.Button_OK.PerformClick()
                                                   End Sub)
                   week.Button_Edit.PerformClick()
                   ' An edit from Wednesday's view changes only day 3's record: 6:00 becomes 7:00
                   ' there and the other six stay 6.
                   Assert.Equal({6, 6, 6, 7, 6, 6, 6}, T_WeekTable.Select(Function(w) w.TimeOFFH))

                   week.Combo_Circuit.SelectedItem = "4"
                   week.Combo_Yobi.SelectedIndex = YobiTue
                   u.Dialog(Of Form_EditTimeTimer)(Sub(d)
                                                       ' Circuit 4 is mode 4, and only for it is the repeat
                                                       ' field expected to be shown.
                                                       Assert.True(d.nudRepeat.Visible)
                                                       d.nudRepeat.Value = 15
                                                       d.nudHourON.Value = 9
                                                       d.nudHourOFF.Value = 10
                                                       ' The end day is chosen by the same index as the day
                                                       ' combo, so from Tuesday (2) the end is on day 3.
                                                       d.Combo_YobiOFF.SelectedIndex = YobiWed
                                                       d.Button_OK.PerformClick()
                                                   End Sub)
                   week.Button_New.PerformClick()
                   Dim r = T_WeekTable.Single(Function(w) w.CircuitNO = 4)
                   Assert.Equal({2, 3, 15, 9, 10}, {r.YobiON, r.YobiOFF, r.Repeat, r.TimeONH, r.TimeOFFH})
                   Assert.Equal({"15"}, Grid(week, "Repeat"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheRowOrItsGroup_AndDeleteAllTheCircuitsWeeklyRecords()
        Dim seen = Ui.Run(
            Sub(u)
                Dim week = OpenWeek(u, 1, YobiAll, 1)
                ' The group written here covers days 1 to 5 at 8:30.
                NewTime(u, week, 8, 30)
                ' Records added straight to the table: Saturday 8:30 outside the group, Monday
                ' 9:00, and a special-number record the deletes must keep.
                T_WeekTable.Add(Ui.Week(1, YobiSat, 8, 30))
                T_WeekTable.Add(Ui.Week(1, YobiMon, 9, 0))
                T_WeekTable.Add(Ui.Week(1, 0, 10, 0, special:=1))
                SortID("T_Week")
                ' Changing the day away and back makes the grid re-read the table with the added
                ' records.
                week.Combo_Yobi.SelectedIndex = YobiMon
                week.Combo_Yobi.SelectedIndex = YobiAll

                week.dgvList.Rows(0).Selected = True
                u.Reply(MsgBoxResult.Yes)
                ' Deleting the common row of YobiAll removes 8:30 from days 1 to 5 only, leaving
                ' Saturday's (6); Yes answers the confirmation.
                week.Button_Delete.PerformClick()
                Assert.Equal({6}, Days(1, 8, 30))

                week.Combo_Yobi.SelectedIndex = YobiMon
                week.dgvList.Rows(0).Selected = True
                u.Reply(MsgBoxResult.Yes)
                ' Only Monday's 9:00 remains there, so deleting it empties the day.
                week.Button_Delete.PerformClick()
                Assert.Empty(Days(1, 9, 0))
                Assert.Empty(Grid(week, "開始時刻"))

                ' 全削除 asks Yes/No first, and then reports with an OK box.
                u.Reply(MsgBoxResult.Yes)
                u.Reply(MsgBoxResult.Ok)
                week.Button_AllDelete.PerformClick()
                ' Only ordinary records are deleted; the special-number record stays.
                Assert.Equal({1}, T_WeekTable.Select(Function(w) w.SpecialNO))
                ' One record left gives 899.
                Assert.Equal("899", week.Label_ProgramCount.Text)
            End Sub)
        Assert.Equal("回路No.1 の週間プログラムをすべて削除しました。", seen.Messages.Last)
    End Sub

    <Fact>
    Public Sub Copy_AddsAnotherDaysTimesNotYetHeld_IntoADayAndIntoASpecialNumber()
        Dim seen = Ui.Run(
            Sub(u)
                ' Circuit 2 (mode 2) on Tuesday, which already holds 8:00 with chime 5.
                Dim week = OpenWeek(u, 2, YobiTue, 1, 2)
                T_WeekTable.AddRange({Ui.Week(2, YobiMon, 8, 0, chime:=1), Ui.Week(2, YobiMon, 12, 0, 30, chime:=2), Ui.Week(2, YobiTue, 8, 0, chime:=5)})
                u.Dialog(Of Form_Copy)(Sub(d)
                                           ' The target day is not offered as a source.
                                           Assert.DoesNotContain("火", d.Combo_Yobi.Items.Cast(Of String))
                                           u.Reply(MsgBoxResult.Ok)
                                           d.Button_OK.PerformClick()
                                           ' OK with no day chosen shows the message and leaves
                                           ' the dialog open for a choice.
                                           Assert.True(d.Visible)
                                           d.Combo_Yobi.SelectedItem = "月"
                                           d.Button_OK.PerformClick()
                                       End Sub)
                week.Button_Copy.PerformClick()
                ' Tuesday's own 8:00 keeps chime 5, and only 12:00:30, which Tuesday lacks, is
                ' copied with its chime 2 and seconds.
                Assert.Equal({"2:8:0:0:5", "2:12:0:30:2"}, T_WeekTable.Where(Function(w) w.YobiON = YobiTue).Select(Function(w) w.CircuitNO & ":" & w.TimeONH & ":" & w.TimeONM & ":" & w.TimeONS & ":" & w.ChimeNO))
                Assert.Equal({" 8:00.00", "12:00.30"}, Grid(week, "開始時刻"))
                ' Four records held gives 896.
                Assert.Equal("896", week.Label_ProgramCount.Text)
                week.Button_Close.PerformClick()

                ' Into special number 1, from 年間プログラム's 特殊プログラム作成.
                u.Forms.Form_Main.Button_Year.PerformClick()
                u.Forms.Form_Year.Combo_Circuit.SelectedItem = "2"
                ' Each inner answer is queued inside the outer one just before the click that
                ' opens its window, so that the queue order matches the order the windows appear.
                u.Dialog(Of Form_SpecialSelect)(
                    Sub(s)
                        u.Dialog(Of Form_Special)(
                            Sub(sp)
                                u.Dialog(Of Form_Copy)(Sub(d)
                                                           ' Copying into a special number offers all seven
                                                           ' days as sources.
                                                           Assert.Equal(7, d.Combo_Yobi.Items.Count)
                                                           d.Combo_Yobi.SelectedItem = "月"
                                                           d.Button_OK.PerformClick()
                                                       End Sub)
                                sp.Button_Copy.PerformClick()
                                Assert.Equal({" 8:00.00", "12:00.30"}, CType(sp.dgvList.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("開始時刻"))))
                                sp.Button_Close.PerformClick()
                            End Sub)
                        s.Button_OK.PerformClick()
                    End Sub)
                u.Forms.Form_Year.Button_Special.PerformClick()
                ' The new special program takes number 1, and the copied records are on day 0 with
                ' their chimes.
                Assert.Equal({"1:0:8:1", "1:0:12:2"}, T_WeekTable.Where(Function(w) w.SpecialNO <> 0).Select(Function(w) w.SpecialNO & ":" & w.YobiON & ":" & w.TimeONH & ":" & w.ChimeNO))
            End Sub)
        ' Only the empty-choice message is expected in the whole test.
        Assert.Equal({"コピー元の曜日を選択してください。"}, seen.Messages)
    End Sub

    <Fact>
    Public Sub Limit_NothingIsAddedPast900Records()
        Dim seen = Ui.Run(
            Sub(u)
                Dim week = OpenWeek(u, 1, YobiAll, 1)
                ' i \ 60 and i Mod 60 make each time distinct (i = 61 gives 1:01), so 897 records
                ' for circuit 2 run from 0:01 to 14:57.
                For i = 1 To 897
                    T_WeekTable.Add(Ui.Week(2, YobiSun, i \ 60, i Mod 60))
                Next
                T_WeekTable.Add(Ui.Week(1, YobiMon, 7, 0))
                u.Dialog(Of Form_EditTime)(Sub(d)
                                               d.nudHour.Value = 8
                                               u.Reply(MsgBoxResult.Ok)
                                               d.Button_OK.PerformClick()
                                           End Sub)
                ' 898 records are held and 平日 needs 5 more, 903 in all, so nothing is written and
                ' the count stays at 2.
                week.Button_New.PerformClick()
                Assert.Empty(Days(1, 8, 0))
                Assert.Equal("2", week.Label_ProgramCount.Text)

                week.Combo_Yobi.SelectedIndex = YobiTue
                u.Dialog(Of Form_Copy)(Sub(d)
                                           d.Combo_Yobi.SelectedItem = "月"
                                           u.Reply(MsgBoxResult.Ok)
                                           d.Button_OK.PerformClick()
                                       End Sub)
                T_WeekTable.AddRange({Ui.Week(1, YobiMon, 7, 1), Ui.Week(1, YobiMon, 7, 2)})
                ' Monday then holds 7:00, 7:01 and 7:02 with 900 records in all, so the copy of
                ' three into Tuesday is refused with the second message.
                week.Button_Copy.PerformClick()
                Assert.Empty(T_WeekTable.Where(Function(w) w.YobiON = YobiTue))

                ' Room for exactly the days needed: 平日 new, then 毎日 over the 5 weekdays.
                T_WeekTable.RemoveAll(Function(w) w.CircuitNO = 2 AndAlso w.TimeONH = 0 AndAlso w.TimeONM <= 5)
                week.Combo_Yobi.SelectedIndex = YobiAll
                NewTime(u, week, 8, 0)
                Assert.Equal({1, 2, 3, 4, 5}, Days(1, 8, 0))
                ' This removes i = 6 and 7, leaving 898; 毎日 at 8:00 then needs only days 0 and 6,
                ' since the weekdays already hold 8:00, and reaches 900.
                T_WeekTable.RemoveAll(Function(w) w.CircuitNO = 2 AndAlso w.TimeONH = 0 AndAlso w.TimeONM <= 7)
                week.Combo_Yobi.SelectedIndex = YobiAllWeek
                NewTime(u, week, 8, 0)
                Assert.Equal({0, 1, 2, 3, 4, 5, 6}, Days(1, 8, 0))
                Assert.Equal("0", week.Label_ProgramCount.Text)
            End Sub)
        Assert.Equal({"設定可能数900を超えてしまうため作成できません。", "設定可能数900を超えてしまうため作成できません。"}, seen.Messages)
    End Sub

End Class
