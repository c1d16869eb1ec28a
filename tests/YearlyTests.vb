''' <summary>
''' Tests the yearly program screen and its special programs through Ui. Each test opens 年間プログラム
''' with circuit 1 as 報時 and queues answers for the dialogs a selection or button will open. It then
''' selects calendar days or presses buttons, and checks T_YearTable, T_YearETable and T_WeekTable
''' together with the calendar, the count label and the recorded messages. A calendar selection
''' opens Form_EditYear only through the DateSelected event, so SelectDays raises it directly after
''' setting the range. The tables hold two-digit years (26 for 2026).
''' </summary>
Public Class YearlyTests

    ''' <summary>
    ''' Opens 年間プログラム from the main menu with circuit 1 as 報時 and chooses it.
    ''' </summary>
    Private Shared Function OpenYear(ByVal u As Ui) As Form_Year
        u.Forms.Form_Main.Show()
        ' Circuit 1 is made mode 1 before the yearly form opens, so that it is listed there.
        Ui.SetCircuit(1, 1, 5)
        u.Forms.Form_Main.Button_Year.PerformClick()
        Dim year = u.Forms.Form_Year
        year.Combo_Circuit.SelectedItem = "1"
        Return year
    End Function

    ''' <summary>
    ''' Selects the days from first to last on the calendar, as a click or a drag ends.
    ''' </summary>
    Private Shared Sub SelectDays(ByVal year As Form_Year, ByVal first As Date, ByVal last As Date)
        year.MonthCalendar1.SetSelectionRange(first, last)
        ' OnDateSelected is protected, so it is reached through reflection to raise the event that
        ' a user's selection raises.
        GetType(MonthCalendar).GetMethod("OnDateSelected", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(year.MonthCalendar1, {New DateRangeEventArgs(first, last)})
    End Sub

    Private Shared Function Dated() As String()
        ' Circuit 1's dated entries as yy/m/d:special number, in table order.
        Return T_YearTable.Where(Function(y) y.CircuitNO = 1).Select(Function(y) y.Year & "/" & y.Month & "/" & y.Day & ":" & y.SpecialNO).ToArray
    End Function

    Private Shared Function EveryYear() As String()
        ' Every-year entries of all circuits as m/d:special number.
        Return T_YearETable.Select(Function(y) y.Month & "/" & y.Day & ":" & y.SpecialNO).ToArray
    End Function

    <Fact>
    Public Sub Year_ListsCircuitsOfModes1To3_AndBoldsTheChosenCircuitsDays()
        Ui.Run(Sub(u)
                   u.Forms.Form_Main.Show()
                   Ui.SetCircuit(1, 1, 5)
                   ' Circuit 2 is mode 4, which the yearly form's circuit list is expected to
                   ' leave out.
                   Ui.SetCircuit(2, 4, 5)
                   Ui.SetCircuit(3, 3, 5)
                   T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 1, .Year = 26, .Month = 12, .Day = 24})
                   T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 3, .Year = 27, .Month = 3, .Day = 1})
                   T_YearETable.Add(New M_Data.T_YearE With {.CircuitNO = 1, .Month = 1, .Day = 1, .SpecialNO = 2})
                   u.Forms.Form_Main.Button_Year.PerformClick()
                   Dim year = u.Forms.Form_Year
                   ' Only circuits of modes 1 to 3 are listed.
                   Assert.Equal({"1", "3"}, year.Combo_Circuit.Items.Cast(Of String))
                   ' Both dated entries count, of any circuit, while the every-year entry does
                   ' not: 500 - 2 = 498.
                   Assert.Equal("498", year.Label_ProgramCount.Text)
                   year.Combo_Circuit.SelectedItem = "1"
                   Assert.Equal("報時", year.Label_Mode.Text)
                   ' Only the chosen circuit's dated entry is bolded, with year 26 shown as 2026.
                   Assert.Equal({#12/24/2026#}, year.MonthCalendar1.BoldedDates)
                   ' Every-year entries are bolded annually.
                   Assert.Equal({"1/1"}, year.MonthCalendar1.AnnuallyBoldedDates.Select(Function(d) d.Month & "/" & d.Day))
               End Sub)
    End Sub

    <Fact>
    Public Sub EditYear_WritesEveryDayOfARangeForTheYearOrEveryYear_AndNoneRemovesIt()
        Ui.Run(Sub(u)
                   Dim year = OpenYear(u)
                   ' A weekly record with special number 5 makes that number exist for the second
                   ' edit to choose.
                   T_WeekTable.Add(Ui.Week(1, 0, 9, 0, special:=5))
                   u.Dialog(Of Form_EditYear)(Sub(d)
                                                  ' The dialog shows the whole selected range, across
                                                  ' the year end.
                                                  Assert.Equal("2026年12月30日～2027年1月2日", d.Label_Date.Text)
                                                  d.Option_Year_Stop.Checked = True
                                                  d.Button_OK.PerformClick()
                                              End Sub)
                   SelectDays(year, #12/30/2026#, #1/2/2027#)
                   ' Stop writes one dated entry with special number 0 for each day of the range,
                   ' four in all.
                   Assert.Equal({"26/12/30:0", "26/12/31:0", "27/1/1:0", "27/1/2:0"}, Dated)
                   ' Four dated entries give 496.
                   Assert.Equal("496", year.Label_ProgramCount.Text)
                   Assert.Equal(4, year.MonthCalendar1.BoldedDates.Length)

                   u.Dialog(Of Form_EditYear)(Sub(d)
                                                  ' Index 0 is expected to be the every-year choice,
                                                  ' since the entries land in T_YearETable.
                                                  d.Combo_Year.SelectedIndex = 0
                                                  d.Option_Year_Special.Checked = True
                                                  d.Combo_Special.SelectedItem = 5S
                                                  d.Button_OK.PerformClick()
                                              End Sub)
                   SelectDays(year, #12/30/2026#, #1/2/2027#)
                   ' The entries come out ordered by month and day, not in the order selected.
                   Assert.Equal({"1/1:5", "1/2:5", "12/30:5", "12/31:5"}, EveryYear)
                   ' Every-year entries do not change the count.
                   Assert.Equal("496", year.Label_ProgramCount.Text)

                   u.Dialog(Of Form_EditYear)(Sub(d)
                                                  ' The dialog is expected to open with Stop checked
                                                  ' even after Special was chosen last time.
                                                  Assert.True(d.Option_Year_Stop.Checked)
                                                  d.Option_Year_None.Checked = True
                                                  d.Button_OK.PerformClick()
                                              End Sub)
                   SelectDays(year, #12/31/2026#, #12/31/2026#)
                   ' None on December 31 removes only that dated entry; the every-year entries
                   ' stay.
                   Assert.Equal({"26/12/30:0", "27/1/1:0", "27/1/2:0"}, Dated)
                   Assert.Equal(4, EveryYear.Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub EditYear_AddsNoDatedEntryPast500()
        Dim seen = Ui.Run(
            Sub(u)
                Dim year = OpenYear(u)
                For i = 0 To 498
                    ' i \ 365 puts i = 0 to 364 in year 20 and 365 to 498 in year 21, so 499
                    ' entries of circuit 2.
                    T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 2, .Year = 20 + i \ 365, .Month = 1, .Day = 1})
                Next
                u.Dialog(Of Form_EditYear)(Sub(d)
                                               d.Option_Year_Stop.Checked = True
                                               u.Reply(MsgBoxResult.Ok)
                                               d.Button_OK.PerformClick()
                                           End Sub)
                SelectDays(year, #5/1/2027#, #5/3/2027#)
                ' The first day brings the total to 500; the second would exceed it, so writing
                ' stops there with a single message.
                Assert.Equal({"27/5/1:0"}, Dated)
                Assert.Equal("0", year.Label_ProgramCount.Text)
            End Sub)
        Assert.Equal({"年間プログラムの設定可能数を500超えてしまうため作成できません。"}, seen.Messages)
    End Sub

    <Fact>
    Public Sub Special_TakesTheLowestFreeNumber_AndItsTimesAreAddedChangedAndRemovedWithItsDays()
        Dim seen = Ui.Run(
            Sub(u)
                Dim year = OpenYear(u)
                ' Special numbers 1, 2 and 4 are held by weekly records; 3 is used only by a dated
                ' entry.
                T_WeekTable.AddRange({Ui.Week(1, 0, 6, 0, special:=1), Ui.Week(1, 0, 6, 0, special:=2), Ui.Week(1, 0, 6, 0, special:=4)})
                T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 1, .Year = 27, .Month = 1, .Day = 5, .SpecialNO = 3})
                T_YearETable.Add(New M_Data.T_YearE With {.CircuitNO = 1, .Month = 2, .Day = 3, .SpecialNO = 1})
                SortID("T_Week")

                ' 編集 without a number is refused.
                u.Dialog(Of Form_SpecialSelect)(Sub(s)
                                                    ' 編集 needs a number, so OK shows the message; Cancel
                                                    ' then closes the dialog so that the click returns.
                                                    s.Option_Edit.Checked = True
                                                    u.Reply(MsgBoxResult.Ok)
                                                    s.Button_OK.PerformClick()
                                                    s.Button_Cancel.PerformClick()
                                                End Sub)
                year.Button_Special.PerformClick()

                u.Dialog(Of Form_SpecialSelect)(
                    Sub(s)
                        u.Dialog(Of Form_Special)(
                            Sub(sp)
                                ' The new special program takes the lowest number no weekly record
                                ' holds, 3.
                                Assert.Equal("3", sp.Label_Special.Text)
                                u.Dialog(Of Form_EditTime)(Sub(d)
                                                               d.nudHour.Value = 7
                                                               d.Button_OK.PerformClick()
                                                           End Sub)
                                sp.Button_New.PerformClick()
                                Assert.Equal({" 7:00"}, CType(sp.dgvList.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("開始時刻"))))
                                sp.dgvList.Rows(0).Selected = True
                                u.Dialog(Of Form_EditTime)(Sub(d)
                                                               d.nudMinute.Value = 15
                                                               d.Button_OK.PerformClick()
                                                           End Sub)
                                sp.Button_Edit.PerformClick()
                                ' Only the minute was changed, so the hour 7 stays.
                                Assert.Equal({"3:7:15"}, T_WeekTable.Where(Function(w) w.SpecialNO = 3).Select(Function(w) w.SpecialNO & ":" & w.TimeONH & ":" & w.TimeONM))
                                ' Four weekly records give 900 - 4 = 896.
                                Assert.Equal("896", sp.Label_ProgramCount.Text)

                                sp.dgvList.Rows(0).Selected = True
                                u.Reply(MsgBoxResult.Yes)
                                u.Reply(MsgBoxResult.Ok)
                                ' Yes confirms, then an OK box says special number 3 is removed.
                                sp.Button_Delete.PerformClick()
                                sp.Button_Close.PerformClick()
                            End Sub)
                        s.Button_OK.PerformClick()
                    End Sub)
                year.Button_Special.PerformClick()
                Assert.Empty(T_WeekTable.Where(Function(w) w.SpecialNO = 3))
                ' Removing the last time of number 3 also removes the dated entry that used it.
                Assert.Empty(T_YearTable)

                ' 全削除 of special number 1 takes its every-year days with it.
                u.Dialog(Of Form_SpecialSelect)(
                    Sub(s)
                        u.Dialog(Of Form_Special)(Sub(sp)
                                                      ' Answers are queued in the order the boxes appear:
                                                      ' the confirmation, the notice that number 1 is
                                                      ' removed, and the report.
                                                      u.Reply(MsgBoxResult.Yes)
                                                      u.Reply(MsgBoxResult.Ok)
                                                      u.Reply(MsgBoxResult.Ok)
                                                      sp.Button_AllDelete.PerformClick()
                                                      sp.Button_Close.PerformClick()
                                                  End Sub)
                        s.Option_Edit.Checked = True
                        ' The special combo holds Short values, hence 1S.
                        s.Combo_Special.SelectedItem = 1S
                        s.Button_OK.PerformClick()
                    End Sub)
                year.Button_Special.PerformClick()
                Assert.Equal({2, 4}, T_WeekTable.Select(Function(w) w.SpecialNO))
                ' The every-year entry of number 1 went with it, while numbers 2 and 4 stay.
                Assert.Empty(T_YearETable)
            End Sub)
        ' Every message of the test, in the order shown.
        Assert.Equal({"特殊番号を指定してください。", "削除しますか？", "特殊番号3 は削除されます。", "回路No.1 特殊番号1 の特殊プログラムをすべて削除しますか？",
                      "特殊番号1 は削除されます。", "回路No.1 特殊番号1 の特殊プログラムをすべて削除しました。"}, seen.Messages)
    End Sub

    <Fact>
    Public Sub Special_NewIsRefusedWhen1To99AreUsed()
        Dim seen = Ui.Run(
            Sub(u)
                Dim year = OpenYear(u)
                For n = 1 To 99
                    ' Numbers 1 to 99 are all held by weekly records.
                    T_WeekTable.Add(Ui.Week(1, 0, 6, 0, special:=n))
                Next
                u.Dialog(Of Form_EditYear)(Sub(d)
                                               d.Option_Year_Special.Checked = True
                                               u.Reply(MsgBoxResult.Ok)
                                               d.Button_New.PerformClick()
                                               ' New is refused, so Cancel closes the dialog and
                                               ' lets SelectDays return.
                                               d.Button_Cancel.PerformClick()
                                           End Sub)
                SelectDays(year, #5/1/2027#, #5/1/2027#)
            End Sub)
        Assert.Equal({"設定可能最大数を超えています。特殊番号は99までです。" & vbCrLf & "不要なプログラムを削除してから設定してください。"}, seen.Messages)
    End Sub

    <Fact>
    Public Sub DeleteYear_RemovesOneYearEveryYearOrAll_AndSaysWhenThereIsNothing()
        Dim seen = Ui.Run(
            Sub(u)
                Dim year = OpenYear(u)
                u.Dialog(Of Form_DeleteYear)(Sub(d)
                                                 u.Reply(MsgBoxResult.Ok)
                                                 ' Circuit 1 has no entries yet, so OK only shows the
                                                 ' nothing-to-delete message.
                                                 d.Button_OK.PerformClick()
                                             End Sub)
                year.Button_DeleteYear.PerformClick()

                T_YearTable.AddRange({New M_Data.T_Year With {.CircuitNO = 1, .Year = 26, .Month = 1, .Day = 1}, New M_Data.T_Year With {.CircuitNO = 1, .Year = 27, .Month = 1, .Day = 1},
                                      New M_Data.T_Year With {.CircuitNO = 2, .Year = 27, .Month = 1, .Day = 1}})
                T_YearETable.Add(New M_Data.T_YearE With {.CircuitNO = 1, .Month = 1, .Day = 1})
                For Each choice In {"27年", "毎年"}
                    u.Dialog(Of Form_DeleteYear)(Sub(d)
                                                     Assert.Equal("1", d.Label_CircuitNO.Text)
                                                     d.Option_Delete_Year.Checked = True
                                                     ' The year combo holds strings such as 27年 and the
                                                     ' every-year choice 毎年.
                                                     d.Combo_Year.SelectedItem = choice
                                                     u.Reply(MsgBoxResult.Yes)
                                                     u.Reply(MsgBoxResult.Ok)
                                                     d.Button_OK.PerformClick()
                                                 End Sub)
                    year.Button_DeleteYear.PerformClick()
                Next
                ' Deleting 27年 keeps the 2026 entry, and 毎年 empties the every-year table.
                Assert.Equal({"26/1/1:0"}, Dated)
                Assert.Empty(T_YearETable)

                ' With no option changed, OK deletes all of circuit 1's data.
                u.Dialog(Of Form_DeleteYear)(Sub(d)
                                                 u.Reply(MsgBoxResult.Yes)
                                                 u.Reply(MsgBoxResult.Ok)
                                                 d.Button_OK.PerformClick()
                                             End Sub)
                year.Button_DeleteYear.PerformClick()
                Assert.Empty(Dated)
                Assert.Single(T_YearTable)
                ' Circuit 2's one remaining entry gives 499.
                Assert.Equal("499", year.Label_ProgramCount.Text)
            End Sub)
        Assert.Equal({"削除するデータがありません。", "回路1 2027年 のデータをすべて消去してもよろしいですか？", "回路1 2027年 のデータを消去しました。",
                      "回路1 毎年 のデータをすべて消去してもよろしいですか？", "回路1 毎年 のデータを消去しました。",
                      "回路1 のデータをすべて消去してもよろしいですか？", "回路1 のデータを消去しました。"}, seen.Messages)
    End Sub

End Class
