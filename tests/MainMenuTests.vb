''' <summary>
''' Tests the main menu. Two tests start the program as a process of its own through App and find
''' its X windows; most of the others work its forms inside Ui.Run, preload the module tables and
''' check the Messages of the result. Save and load go through a fresh temporary file each, and
''' Snapshot must match before and after, so a round trip has to restore every property, the record
''' order and each circuit's mode and time. A theory feeds single file lines straight to
''' CheckInputFileData.
''' </summary>
Public Class MainMenuTests

    ''' <summary>
    ''' A GUID name gives each test a file of its own in the temporary folder, so no two tests share
    ''' one. The files are left behind.
    ''' </summary>
    Private Shared Function NewFile() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dat")
    End Function

    ''' <summary>
    ''' Two circuits with weekly, special, dated and every-year entries, in the order SortID leaves.
    ''' </summary>
    Private Shared Sub SetData()
        Ui.SetCircuit(1, 2, 5)
        Ui.SetCircuit(3, 4, 10)
        T_WeekTable.Add(Ui.Week(1, 1, 8, 30, 15, chime:=3))
        T_WeekTable.Add(Ui.Week(1, 0, 9, 0, chime:=1, special:=2))
        T_WeekTable.Add(New M_Data.WeekRecord With {.CircuitNO = 3, .YobiON = 1, .YobiOFF = 2, .TimeONH = 22, .TimeOFFH = 6, .TimeOFFM = 30, .Repeat = 15})
        T_YearTable.Add(New M_Data.T_Year With {.CircuitNO = 1, .Year = 26, .Month = 12, .Day = 24, .SpecialNO = 2})
        T_YearETable.Add(New M_Data.T_YearE With {.CircuitNO = 1, .Month = 1, .Day = 1})
        ' Sorting now leaves the tables in the order a reload gives. That is why a Snapshot taken
        ' here can equal one taken after 読込, and why the saved lines come week records first.
        SortID("T_Week")
        SortID("T_Year")
        SortID("T_YearE")
    End Sub

    ''' <summary>
    ''' 書込 into file.
    ''' </summary>
    Private Shared Sub Save(ByVal u As Ui, ByVal file As String)
        ' The file and the Ok answer are set up before the click that uses them. Ok meets the
        ' completion message 「プログラムファイルを作成しました。」 that the save test expects.
        u.ChooseFile(file)
        u.Reply(MsgBoxResult.Ok)
        u.Forms.Form_Main.Button_SaveFile.PerformClick()
    End Sub

    ''' <summary>
    ''' 読込 of file, over data in memory: Yes to discarding it.
    ''' </summary>
    Private Shared Sub Load(ByVal u As Ui, ByVal file As String)
        ' Yes answers the discard question, then the file is chosen. Ok meets the message that
        ' ends the load, which in the refused-file tests is the error text rather than the
        ' completion text.
        u.Reply(MsgBoxResult.Yes)
        u.ChooseFile(file)
        u.Reply(MsgBoxResult.Ok)
        u.Forms.Form_Main.Button_LoadFile.PerformClick()
    End Sub

    ''' <summary>
    ''' Each record becomes one line of Name=value pairs over all its public properties, in table
    ''' order; the dated entry, for example, carries CircuitNO=1, Year=26, Month=12, Day=24 and
    ''' SpecialNO=2 besides its ID. The lines are followed by mode/time of circuits 1 and 3, so any
    ''' change of value or order makes two snapshots differ.
    ''' </summary>
    Private Shared Function Snapshot() As String
        Dim describe = Function(o As Object) String.Join(",", o.GetType.GetProperties.Select(Function(p) p.Name & "=" & CStr(p.GetValue(o))))
        Return String.Join(vbLf, T_WeekTable.Select(describe).Concat(T_YearTable.Select(describe)).Concat(T_YearETable.Select(describe)).
                           Concat({1, 3}.Select(Function(c) CircuitMode(c).Mode & "/" & CircuitMode(c).Time)))
    End Function

    <Fact>
    Public Sub Start_SecondLaunchIsRefusedByTheRunningCopy()
        Using running As New App
            Using second = App.Start()
                ' WaitForExit returns False after 20 seconds, so the test fails if the second copy
                ' keeps running instead of quitting on its own.
                Assert.True(second.WaitForExit(20000))
            End Using
            ' The running copy's message box, 「既に同じ処理が実行されています。…」.
            running.WaitFor("PTプログラム作成")
            Assert.False(running.Running.HasExited)
        End Using
    End Sub

    <Fact>
    Public Sub Quit_AsksShowsTheClosingScreenAndExits()
        Using running As New App
            ' 終了 asks first and OK confirms. The closing screen is then found by its text as
            ' window name, and the process must end within 20 seconds, which needs Form_End's
            ' timer to close it.
            running.Click("終了")
            running.Click("OK")
            running.WaitFor("KM/PTシリーズプログラム作成ソフトウェアを終了します。")
            Assert.True(running.Running.WaitForExit(20000))
        End Using
    End Sub

    <Fact>
    Public Sub Settings_AreCheckedKeptAndOpenTheProgramScreens()
        Dim seen = Ui.Run(
            Sub(u)
                Dim main = u.Forms.Form_Main
                main.Show()
                ' Opening 週間 before any circuit is set brings the first expected message,
                ' 「初期設定をしてください 。」, which this Ok answers.
                u.Reply(MsgBoxResult.Ok)
                main.Button_Week.PerformClick()

                main.Button_Initial.PerformClick()
                Dim env = u.Forms.Form_Environment
                env.Combo_Function_0.SelectedIndex = 1
                ' 0 lies outside 1 to 59, so validating the form brings the second expected
                ' message. 30 is then accepted and kept on closing.
                env.nudTextFunc0.Value = 0
                u.Reply(MsgBoxResult.Ok)
                env.ValidateChildren()
                env.nudTextFunc0.Value = 30
                env.Button_Close.PerformClick()
                Assert.True(main.Visible)
                Assert.Equal(1, CircuitMode(1).Mode)
                Assert.Equal(30, CircuitMode(1).Time)
                main.Button_Initial.PerformClick()
                Assert.Equal(30D, env.nudTextFunc0.Value)
                env.Button_Close.PerformClick()
                Assert.Equal(30, CircuitMode(1).Time)

                main.Button_Week.PerformClick()
                Assert.True(u.Forms.Form_Week.Visible)
                Assert.Equal({"1"}, u.Forms.Form_Week.Combo_Circuit.Items.Cast(Of String))
            End Sub)
        Assert.Equal({"初期設定をしてください 。", "1～59の値を設定してください。"}, seen.Messages)
    End Sub

    <Fact>
    Public Sub Settings_TypeCannotChangeWhileItsCircuitHasPrograms()
        Dim seen = Ui.Run(
            Sub(u)
                u.Forms.Form_Main.Show()
                ' Circuit 1 already holds a weekly record, so changing its program type must be
                ' refused.
                Ui.SetCircuit(1, 1, 30)
                T_WeekTable.Add(Ui.Week(1, 0, 8, 0))
                u.Forms.Form_Main.Button_Initial.PerformClick()
                Dim env = u.Forms.Form_Environment
                env.Combo_Function_0.SelectedIndex = 3
                u.Reply(MsgBoxResult.Ok)
                env.Button_Close.PerformClick()
                Assert.Equal(1, CircuitMode(1).Mode)
                Assert.Equal(1, T_SettingTable.First.Program)
                ' The screen stays in front, so the type can be set back and the settings kept.
                Assert.True(env.Visible)
                Assert.False(u.Forms.Form_Main.Visible)
                env.Combo_Function_0.SelectedIndex = 1
                env.nudTextFunc0.Value = 40
                env.Button_Close.PerformClick()
                Assert.True(u.Forms.Form_Main.Visible)
                Assert.Equal(40, CircuitMode(1).Time)
            End Sub)
        Assert.Equal({"設定済みのプログラムがあるため、回路のプログラムの種類は変更できません。"}, seen.Messages)
    End Sub

    <Fact>
    Public Sub Save_WritesOneLineARecordAndTheChecksum()
        Dim file = NewFile()
        Dim seen = Ui.Run(
            Sub(u)
                u.Forms.Form_Main.Show()
                SetData()
                Save(u, file)
            End Sub)
        Assert.Equal({"プログラムファイルを作成しました。"}, seen.Messages)
        ' Split on CRLF, the file gives five record lines in SetData's order, the dated entry
        ' ending in 261224 and the every-year one in 0101. They are followed by a line of * and
        ' two hex digits, then one empty element because the file ends with CRLF.
        Dim lines = IO.File.ReadAllText(file).Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal({"121  1   053 83015            ", "221 2    051 90000            ", "143  121510 220000 63000      ",
                      "321 2    05             261224", "321 0    05               0101"}, lines.Take(5))
        Assert.Matches("^\*[0-9A-F]{2}$", lines(5))
        Assert.Equal({""}, lines.Skip(6))
    End Sub

    <Fact>
    Public Sub LoadAndEdit_BringTheSavedFileBack_AfterAsking()
        Dim file = NewFile()
        Dim saved As String = Nothing
        Dim seen = Ui.Run(
            Sub(u)
                Dim main = u.Forms.Form_Main
                main.Show()
                SetData()
                Save(u, file)
                saved = Snapshot()

                ' 読込 with data set asks first; No keeps it.
                u.Reply(MsgBoxResult.No)
                ' No at the question keeps the data. The asserted messages show the question once
                ' here and once more inside Load.
                main.Button_LoadFile.PerformClick()
                Load(u, file)
                Assert.Equal(saved, Snapshot())
                Assert.StartsWith(" " & IO.File.GetLastWriteTime(file).ToString("yyyy/MM/dd"), main.Label_FileTimeStamp.Text)
                Assert.True(main.optFileEdit_Edit.Checked)
            End Sub)
        Dim edited As String = Nothing
        ' In this second run its messages are not checked. Choosing the saved file through 編集 only
        ' has to yield the same Snapshot as the first run.
        Ui.Run(
            Sub(u)
                u.Forms.Form_Main.Show()
                ' 編集 with the file dialog cancelled goes back to 新規, and 編集 asks again.
                u.Dialog(Of Form)(Sub(d) d.Close())
                ' Closing the dialog that opens here cancels 編集, which must leave 新規 checked.
                u.Forms.Form_Main.optFileEdit_Edit.Checked = True
                Assert.True(u.Forms.Form_Main.optFileEdit_New.Checked)
                u.ChooseFile(file)
                u.Reply(MsgBoxResult.Ok)
                u.Forms.Form_Main.optFileEdit_Edit.Checked = True
                edited = Snapshot()
            End Sub)
        Assert.Equal({"プログラムファイルを作成しました。", "設定中のデータあります。" & vbCrLf & "データは破棄されますが読込を続けますか？",
                      "設定中のデータあります。" & vbCrLf & "データは破棄されますが読込を続けますか？", "プログラムファイルを読み込みました。"}, seen.Messages)
        Assert.Equal(saved, edited)
    End Sub

    <Fact>
    Public Sub Load_RefusesAChangedOrMalformedFile_AndKeepsTheData()
        Dim changed = NewFile()
        Dim malformed = NewFile()
        Dim seen = Ui.Run(
            Sub(u)
                Dim main = u.Forms.Form_Main
                main.Show()
                SetData()
                Save(u, changed)
                ' Replacing 83015 with 84015 alters one digit of a record line but not the
                ' checksum line. The malformed file holds one record and a *00 line. Each file
                ' must be refused and leave Snapshot unchanged.
                IO.File.WriteAllText(changed, IO.File.ReadAllText(changed).Replace(" 83015", " 84015"))
                IO.File.WriteAllText(malformed, "121  1   053 83015" & vbCrLf & "*00" & vbCrLf)
                Dim before = Snapshot()

                For Each file In {changed, malformed}
                    Load(u, file)
                    Assert.Equal(before, Snapshot())
                Next
            End Sub)
        Assert.Equal(2, seen.Messages.Where(Function(m) m = "データが不正です。読み込みできません。").Count)
    End Sub

    <Fact>
    Public Sub Load_RefusesMoreThan900WeeklyRecords()
        Dim file = NewFile()
        Dim seen = Ui.Run(
            Sub(u)
                Dim main = u.Forms.Form_Main
                main.Show()
                Ui.SetCircuit(1, 1, 5)
                ' This writes 901 records, i from 0 to 900: weekday i Mod 7, hour i \ 60 (0 to 15,
                ' so Mod 24 never wraps), minute i Mod 60. i = 900 gives weekday 4 at 15:00, and
                ' no two records share a day and time.
                For i = 0 To 900
                    T_WeekTable.Add(Ui.Week(1, i Mod 7, (i \ 60) Mod 24, i Mod 60))
                Next
                Save(u, file)
                ' Saving the 901 records is not checked. Reading them back must be refused, and
                ' the refusal leaves the tables empty and the time stamp blank.
                Load(u, file)
                Assert.Empty(T_WeekTable)
                Assert.Equal("", main.Label_FileTimeStamp.Text)
            End Sub)
        Assert.StartsWith("設定可能プログラム数を超えたため、読み込みできませんでした。", seen.Messages.Last)
    End Sub

    <Fact>
    Public Sub New_AsksThenDiscardsTheLoadedData()
        Dim file = NewFile()
        Dim seen = Ui.Run(
            Sub(u)
                Dim main = u.Forms.Form_Main
                main.Show()
                SetData()
                Save(u, file)
                Load(u, file)

                ' Ok answers the question about discarding. 新規 then clears all three tables and
                ' sets circuit 1's mode back to 0.
                u.Reply(MsgBoxResult.Ok)
                main.optFileEdit_New.Checked = True
                Assert.Empty(T_WeekTable)
                Assert.Empty(T_YearTable)
                Assert.Empty(T_YearETable)
                Assert.Equal(0, CircuitMode(1).Mode)
                Assert.Equal("", main.Label_FileTimeStamp.Text)
            End Sub)
        Assert.Equal("現在、読み込まれているデータを破棄して新規で作成しますか？", seen.Messages.Last)
    End Sub

    ''' <summary>
    ''' Each invalid case alters one spot of the valid first line, or drops its last blank, so only
    ''' that spot can make CheckInputFileData fail. The 131 and 321 lines are valid lines of other
    ''' layouts, and 60 in place of 00 fails where 00 passes.
    ''' </summary>
    <Theory>
    <InlineData("121  1   053 83015            ", True)>
    <InlineData("121  1   053 83015           ", False)>
    <InlineData(" 21  1   053 83015            ", False)>
    <InlineData("421  1   053 83015            ", False)>
    <InlineData("151  1   053 83015            ", False)>
    <InlineData("120  1   053 83015            ", False)>
    <InlineData("121  1     3 83015            ", False)>
    <InlineData("121  1   003 83015            ", False)>
    <InlineData("1A1  1   053 83015            ", False)>
    <InlineData("121  1   0A3 83015            ", False)>
    <InlineData("131  1   00   8 0 22 0 00     ", True)>
    <InlineData("131  1   60   8 0 22 0 00     ", False)>
    <InlineData("321                     261224", True)>
    Public Sub CheckInputFileData_ChecksTypeModeCircuitAndPulse(ByVal line As String, ByVal valid As Boolean)
        Assert.Equal(valid, CheckInputFileData(line))
    End Sub

End Class
