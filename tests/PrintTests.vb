''' <summary>
''' Prints each report of プログラム印刷 for data preloaded by SetData and compares the result as text.
''' OpenPrint opens the screen and picks a circuit. PrintOut answers Form_PrintSelect and returns
''' either the viewer's text from Form_Preview or what PrintDialog wrote to ReportViewer.PrintFile.
''' A report reads as its text box lines, then table rows with tab-separated cells, each line ending
''' in CRLF, which Lines rebuilds for the expected values.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' Opens プログラム印刷 from the main menu and chooses the circuit.
    ''' </summary>
    Private Shared Function OpenPrint(ByVal u As Ui, ByVal circuit As String) As Form_Print
        u.Forms.Form_Main.Button_Check.PerformClick()
        Dim print = u.Forms.Form_Print
        If circuit IsNot Nothing Then print.Combo_Circuit.SelectedItem = circuit
        Return print
    End Function

    ''' <summary>
    ''' Prints, or previews, from the print dialog that click opens, and returns the report.
    ''' </summary>
    Private Shared Function PrintOut(ByVal u As Ui, ByVal click As Button, Optional ByVal preview As Boolean = False, Optional ByVal year As String = Nothing) As String
        Dim shown As String = Nothing
        ' Deleting the file first keeps a report from an earlier print from being read back as
        ' this one.
        IO.File.Delete(Microsoft.Reporting.WinForms.ReportViewer.PrintFile)
        u.Dialog(Of Form_PrintSelect)(Sub(d)
                                          If year IsNot Nothing Then d.Combo_Year.SelectedItem = year
                                          d.Check_Preview.Checked = preview
                                          u.Reply(MsgBoxResult.Yes)
                                          ' In preview the report is read from the viewer's text,
                                          ' which Form_Preview_Load filled through RefreshReport,
                                          ' and then the preview is closed.
                                          If preview Then u.Dialog(Of Form_Preview)(Sub(p)
                                                                                        shown = p.ReportViewer1.Text
                                                                                        p.Close()
                                                                                    End Sub)
                                          d.Button_Print.PerformClick()
                                      End Sub)
        click.PerformClick()
        Return If(preview, shown, IO.File.ReadAllText(Microsoft.Reporting.WinForms.ReportViewer.PrintFile))
    End Function

    Private Shared Sub SetData(ByVal u As Ui)
        u.Forms.Form_Main.Show()
        ' Circuit 1 prints as チャイムプログラム with 5秒前 and circuit 2 as タイマプログラム with 0秒, as the
        ' expected reports show.
        Ui.SetCircuit(1, 2, 5)
        Ui.SetCircuit(2, 3, 0)
        ' Circuit 1 gets Monday 8:00 and 12:00:30 and Wednesday 9:30, with chimes 1 to 3. Its
        ' special number 1 at 7:00 has no chime given, so it prints as 曲0.
        T_WeekTable.AddRange({Ui.Week(1, YobiMon, 8, 0, chime:=1), Ui.Week(1, YobiMon, 12, 0, 30, chime:=2), Ui.Week(1, YobiWed, 9, 30, chime:=3), Ui.Week(1, 0, 7, 0, special:=1)})
        T_WeekTable.Add(New M_Data.WeekRecord With {.CircuitNO = 2, .SpecialNO = 1, .TimeONH = 8, .TimeOFFH = 17, .TimeOFFM = 30})
        T_WeekTable.Add(New M_Data.WeekRecord With {.CircuitNO = 2, .SpecialNO = 3, .TimeONH = 22, .TimeOFFH = 6})
        ' The dated entries are added out of day order, 20 before 5, so the year report's ordering
        ' shows. SpecialNO 0 prints as 停止 and 1 as P01.
        T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 1, .Year = 26, .Month = 3, .Day = 20})
        T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 1, .Year = 26, .Month = 3, .Day = 5, .SpecialNO = 1})
        T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 1, .Year = 27, .Month = 1, .Day = 1})
        T_YearETable.Add(New M_Data.T_YearE With {.CircuitNO = 1, .Month = 8, .Day = 15, .SpecialNO = 1})
    End Sub

    Private Shared Function Lines(ParamArray ByVal text() As String) As String
        Return String.Join(vbCrLf, text) & vbCrLf
    End Function

    <Fact>
    Public Sub Week_PrintsTheCircuitProgramSpecAndARowPerTimeSlot()
        Dim report As String = Nothing
        Ui.Run(Sub(u)
                   SetData(u)
                   report = PrintOut(u, OpenPrint(u, "1").Button_Week)
                   Assert.Empty(T_WeekPTable)
               End Sub)
        ' Seven columns are joined by six tabs, 日 first. Monday holds two times, giving two rows,
        ' and Wednesday's 9:30 shares the first row. Hours are padded to two characters.
        Assert.Equal(Lines("週間プログラム", "回路1", "チャイムプログラム", "チャイム起動時間 5秒前", "日" & vbTab & "月" & vbTab & "火" & vbTab & "水" & vbTab & "木" & vbTab & "金" & vbTab & "土",
                           vbTab & " 8:00.00 曲1" & vbTab & vbTab & " 9:30.00 曲3" & vbTab & vbTab & vbTab, vbTab & "12:00.30 曲2" & vbTab & vbTab & vbTab & vbTab & vbTab), report)
    End Sub

    <Fact>
    Public Sub Special_PrintsTheNumbersAndTheirTimes()
        Dim report As String = Nothing
        Ui.Run(Sub(u)
                   SetData(u)
                   report = PrintOut(u, OpenPrint(u, "2").Button_Special)
               End Sub)
        ' A timer circuit prints each special number with its on and off time, so 22:00～ 6:00 runs
        ' past midnight.
        Assert.Equal(Lines("特殊プログラム", "回路2", "タイマプログラム", "終了時刻 0秒", "特殊番号" & vbTab & "時刻", "1" & vbTab & " 8:00～17:30", "3" & vbTab & "22:00～ 6:00"), report)
    End Sub

    <Fact>
    Public Sub Year_PrintsTheYearOrEveryYear_ByMonthInTwoHalves()
        Dim reports As New List(Of String)
        Ui.Run(Sub(u)
                   SetData(u)
                   Dim print = OpenPrint(u, "1")
                   reports.Add(PrintOut(u, print.Button_Year, year:="26年"))
                   reports.Add(PrintOut(u, print.Button_Year, year:="毎年"))
               End Sub)
        Dim first = "1月" & vbTab & "2月" & vbTab & "3月" & vbTab & "4月" & vbTab & "5月" & vbTab & "6月"
        Dim second = "7月" & vbTab & "8月" & vbTab & "9月" & vbTab & "10月" & vbTab & "11月" & vbTab & "12月"
        ' With 26年 the March column holds 5日 P01 above 20日 停止, and the empty second half is one
        ' row of blank cells. With 毎年, 15日 P01 falls under August, the second column of the second
        ' half.
        Assert.Equal(Lines("年間プログラム", "回路1", "2026年", first, vbTab & vbTab & " 5日 P01" & vbTab & vbTab & vbTab, vbTab & vbTab & "20日 停止" & vbTab & vbTab & vbTab,
                           second, vbTab & vbTab & vbTab & vbTab & vbTab), reports(0))
        Assert.Equal(Lines("年間プログラム", "回路1", "毎年", first, vbTab & vbTab & vbTab & vbTab & vbTab, second, vbTab & "15日 P01" & vbTab & vbTab & vbTab & vbTab), reports(1))
    End Sub

    <Fact>
    Public Sub Preview_ShowsEachReport()
        Dim shown As New List(Of String)
        Ui.Run(Sub(u)
                   SetData(u)
                   Dim print = OpenPrint(u, "1")
                   shown.Add(PrintOut(u, print.Button_Week, preview:=True))
                   shown.Add(PrintOut(u, print.Button_Special, preview:=True))
                   shown.Add(PrintOut(u, print.Button_Year, preview:=True, year:="27年"))
                   ' The previews must not have written the print file.
                   Assert.False(IO.File.Exists(Microsoft.Reporting.WinForms.ReportViewer.PrintFile))
               End Sub)
        Assert.StartsWith(Lines("週間プログラム", "回路1"), shown(0))
        Assert.Equal(Lines("特殊プログラム", "回路1", "チャイムプログラム", "チャイム起動時間 5秒前", "特殊番号" & vbTab & "時刻", "1" & vbTab & " 7:00.00 曲0"), shown(1))
        Assert.StartsWith(Lines("年間プログラム", "回路1", "2027年", "1月" & vbTab & "2月" & vbTab & "3月" & vbTab & "4月" & vbTab & "5月" & vbTab & "6月") & " 1日 停止" & vbTab, shown(2))
    End Sub

    <Fact>
    Public Sub Print_WaitsForACircuit_AndAsksForAYear()
        Dim seen = Ui.Run(
            Sub(u)
                SetData(u)
                ' Printing waits for a circuit: its buttons are off until one is chosen.
                Dim print = OpenPrint(u, Nothing)
                Assert.Equal({False, False, False}, {print.Button_Week.Enabled, print.Button_Special.Enabled, print.Button_Year.Enabled})
                print.Combo_Circuit.SelectedItem = "1"
                Assert.Equal({True, True, True}, {print.Button_Week.Enabled, print.Button_Special.Enabled, print.Button_Year.Enabled})
                u.Dialog(Of Form_PrintSelect)(Sub(d)
                                                  ' The year list begins with 毎年, then the years of
                                                  ' the dated entries. Printing without a choice
                                                  ' brings the one expected message, and Cancel closes
                                                  ' the dialog.
                                                  Assert.Equal({"毎年", "26年", "27年"}, d.Combo_Year.Items.Cast(Of String))
                                                  u.Reply(MsgBoxResult.Ok)
                                                  d.Button_Print.PerformClick()
                                                  d.Button_Cancel.PerformClick()
                                              End Sub)
                print.Button_Year.PerformClick()
            End Sub)
        Assert.Equal({"印刷年が選択されていません。"}, seen.Messages)
    End Sub

End Class
