' Main menu form that sends the user to the other editing forms and reads and writes the
' fixed-column program file behind them. Load_File checks every line in a first pass, using
' CheckInputFileData and an XOR checksum matched against the "*" line. Only after that does it
' clear the shared tables with Initial_Table and parse records into T_SettingTable, CircuitMode,
' T_WeekTable, T_YearTable and T_YearETable. Save_File rebuilds the same layout from those tables
' and updates the checksum character by character as it writes. OptionEditFlg, the two edit
' options and Label_FileTimeStamp together track whether a loaded file is being edited.
Imports System.ComponentModel
Friend Class Form_Main

    ''' <summary>
    ''' True once a file has been loaded by either open path, or when the user declines to discard
    ''' loaded data. While it is true, checking optFileEdit_Edit does nothing. Code that checks that
    ''' option after a load must set this flag first, or a second open dialog appears.
    ''' </summary>
    Private OptionEditFlg As Boolean

    ' 設定パラメータ
    Private Const ProgType As Byte = 1
    ''' <summary>
    ''' Column positions in each fixed-width record line, counted from 1 as Mid does. Column 1 holds
    ''' the record type and is read with Left. Widths come from the Mid lengths used with them:
    ''' mode, circuit, YobiON, YobiOFF and chime take one column, while special, repeat and pulse
    ''' take two, so ProgPulse covers columns 10 and 11.
    ''' </summary>
    Private Const ProgMode As Byte = 2      ' プログラム
    Private Const ProgCircuit As Byte = 3   ' 回路番号

    ''' <summary>
    ''' Columns 4-5 are blank for a weekly entry and hold a number of at least 1 for a special one;
    ''' Save_File picks record type "1" or "2" from this value.
    ''' </summary>
    Private Const ProgSpecial As Byte = 4   ' 特殊時計
    Private Const ProgYobiON As Byte = 6    ' 予備信号ON
    Private Const ProgYobiOFF As Byte = 7   ' 予備信号OFF
    Private Const ProgRepeat As Byte = 8    ' パルス幅回数
    Private Const ProgPulse As Byte = 10    ' パルス幅時間
    Private Const ProgChime As Byte = 12    ' チャイム 040117

    ' 年月日
    Private Const ProgTimeON As Byte = 13   ' ON
    ''' <summary>
    ''' The ON time spans columns 13-18 as hour, minute and second, two columns each. The OFF time
    ''' starts at column 19, and only its hour and minute are read back; Save_File puts "00" or
    ''' blanks in columns 23-24.
    ''' </summary>
    Private Const ProgTimeOFF As Byte = 19  ' OFF
    ''' <summary>
    ''' Columns 25-30 hold year, month and day on type "3" lines. Blanks in columns 25-26 mark an
    ''' undated yearly entry, and this is how Load_File sends a line to T_YearETable instead of
    ''' T_YearTable.
    ''' </summary>
    Private Const ProgCalender As Byte = 25 ' カレンダー

    '*********************************************************************
    '機能      :終了ボタン押下時
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub Button_Quit_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button_Quit.Click
        On Error GoTo PROC_ERR
        ' Only OK closes the form. Me.Close raises Form_Main_FormClosing, which shows Form_End and
        ' ends the application. Errors in this handler are shown by their description and then
        ' dropped.
        If MsgBox("プログラム作成を終了しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "KM/PTシリーズプログラム作成ソフトウェア") = MsgBoxResult.Ok Then
            Me.Close()
        End If
EXIT_PROC:
        Exit Sub
PROC_ERR:
        MsgBox(Err.Description)
        Resume EXIT_PROC
    End Sub

    '*********************************************************************
    '機能      :プログラム印刷ボタン押下時
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub Button_Check_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button_Check.Click
        ' Hide, not Close, keeps FormClosing from running, so the tables are not cleared and the
        ' application keeps running while Form_Print is shown.
        Form_Print.Show()
        Me.Hide()
    End Sub

    '*********************************************************************
    '機能      :初期設定ボタン押下時
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub Button_Initial_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button_Initial.Click
        ' Hidden for the same reason as the print button, so the loaded tables survive while
        ' Form_Environment is open.
        Form_Environment.Show()
        Me.Hide()
    End Sub

    '*********************************************************************
    '機能      :プログラム読込ボタン押下時
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub Button_LoadFile_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button_LoadFile.Click
        On Error GoTo PROC_ERR

        Dim intCircuit As Short

        ' Circuits 1 to 8 are asked in turn. The first circuit that reports data prompts once: No
        ' leaves with nothing changed, and Yes ends the loop so later circuits do not prompt
        ' again. DefaultButton2 makes No the default answer.
        For intCircuit = 1 To 8
            If Check_CircuitProgram(intCircuit) Then
                If MsgBox("設定中のデータあります。" & vbCrLf & "データは破棄されますが読込を続けますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "データの読込") = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Exit For
                End If
            End If
        Next

        Dim dlgOpen As New OpenFileDialog()

        dlgOpen.FileName = "KM60PROG.dat"
        dlgOpen.Filter = "datファイル(*.dat)|*.dat|ﾃｷｽﾄﾌｧｲﾙ (*.txt)|*.txt|全てのファイル(*.*)|*.*"
        dlgOpen.FilterIndex = 1
        dlgOpen.Title = "ファイルを開く"
        dlgOpen.ReadOnlyChecked = False
        dlgOpen.CheckPathExists = True
        ' CheckFileExists makes the dialog refuse missing files, so Load_File is given an existing
        ' path. Cancel skips everything below except Dispose.
        dlgOpen.CheckFileExists = True

        If dlgOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' An empty name after OK does not load anything and falls back to the New option
            ' instead.
            If dlgOpen.FileName <> "" Then      'ファイルが指定された場合
                Me.Refresh()
                Call Load_File(dlgOpen.FileName)
                ' Set before checking optFileEdit_Edit, because that raises
                ' optFileEdit_Edit_CheckedChanged, which returns at once only while this flag is
                ' true. The flag is set whether or not Load_File accepted the file.
                OptionEditFlg = True
                If optFileEdit_Edit.Checked = False Then
                    optFileEdit_Edit.Checked = True
                    optFileEdit_Edit.Focus()
                End If
            Else
                OptionEditFlg = False
                MsgBox("ファイルが選択されていません。", MsgBoxStyle.Exclamation, "ファイルを開く")
                ' Checking New raises optFileEdit_New_CheckedChanged. If Label_FileTimeStamp still
                ' shows a file, that handler asks whether to discard the data.
                optFileEdit_New.Checked = True
                optFileEdit_New.Focus()
            End If
        End If
        dlgOpen.Dispose()
EXIT_PROC:
        Exit Sub
PROC_ERR:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_PROC

    End Sub

    '*********************************************************************
    '機能      :プログラム書込ボタン押下時
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub Button_SaveFile_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button_SaveFile.Click
        On Error GoTo PROC_ERR

        Dim intError As Integer

        Dim dlgSave As New SaveFileDialog()

        dlgSave.FileName = "KM60PROG.dat"
        dlgSave.Filter = "datファイル(*.dat)|*.dat|ﾃｷｽﾄﾌｧｲﾙ (*.txt)|*.txt|全てのファイル(*.*)|*.*"
        dlgSave.FilterIndex = 1
        dlgSave.Title = "保存先の指定"
        dlgSave.CheckPathExists = True
        ' CheckFileExists False lets the user type a new name, and OverwritePrompt asks before an
        ' existing file is replaced. Save_File deletes that file itself before writing.
        dlgSave.CheckFileExists = False
        dlgSave.OverwritePrompt = True

        If dlgSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            If dlgSave.FileName <> "" Then      'ファイルが指定された場合
                ' The form is repainted after the dialog closes and before the wait cursor appears
                ' and the file is written.
                Me.Refresh()
                Call Save_File(dlgSave.FileName)
            Else
                MsgBox("ファイル名が指定されていません。", MsgBoxStyle.Exclamation, "保存先の指定")
            End If
        End If
        dlgSave.Dispose()
EXIT_PROC:
        Exit Sub
PROC_ERR:
        intError = Err.Number
        ' Error number 68 is dropped without a message; any other error shows its description. In
        ' both cases Resume leaves through EXIT_PROC.
        If intError <> 68 Then  'Not バックグランドでは処理できないデバイス名を指定しました！！
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        End If
        Resume EXIT_PROC
    End Sub

    '*********************************************************************
    '機能      :週間プログラムボタン押下時
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub Button_Week_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button_Week.Click
        ' ProgramEnable gates both schedule forms. When it returns False, focus goes to
        ' Button_Initial and this form stays on screen.
        If ProgramEnable() Then '初期設定をしていない場合は週間プログラムに進めない
            Form_Week.Show()
            Me.Hide()
        Else
            MsgBox("初期設定をしてください 。", MsgBoxStyle.Exclamation, "週間プログラム設定")
            Button_Initial.Focus()
        End If
    End Sub

    '*********************************************************************
    '機能      :年間プログラムボタン押下時
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub Button_Year_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Button_Year.Click
        If ProgramEnable() Then '初期設定をしていない場合は年間プログラムに進めない
            Form_Year.Show()
            Me.Hide()
        Else
            MsgBox("初期設定をしてください 。", MsgBoxStyle.Exclamation, "年間プログラム設定")
            Button_Initial.Focus()
        End If
    End Sub

    '*********************************************************************
    '機能      :読込処理
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '*********************************************************************
    Private Sub Form_Main_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

        ' InitialData runs before Initial_Table. The flag starts False, so the first check of
        ' optFileEdit_Edit opens the file dialog.
        Call InitialData()
        Call Initial_Table()
        OptionEditFlg = False

    End Sub

    '*********************************************************************
    '機能      :クローズ処理(ウィンドウの"×"ボタンでも終了処理が実行されます)
    '
    'パラメータ:なし
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '*********************************************************************
    Private Sub Form_Main_FormClosing(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Hidden first so the form does not stay visible behind the modal Form_End.
        Me.Visible = False
        'データの保持が不要な場合。
        Call Initial_Table()

        ' ShowDialog blocks until Form_End closes; only then is it disposed. After that, the End
        ' statement stops the whole application at once, so the close is never cancelled and this
        ' handler never returns.
        Form_End.ShowDialog()           'KM/PTシリーズプログラム作成ソフトウェアを終了します。
        Form_End.Dispose()

        '組込み統合環境 (ActiveX IDE) を終了しますが、
        'コードからすぐに、ActiveX IDE 動作している外部接続された他のインスタンスを終了します (可能な場合)。
        'これを行わないと、メモリの開放が正しく実行されない場合
        'があります。
        End
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub Load_File(ByVal OpenFileName As String)

        On Error GoTo PROC_ERR

        Dim strLine As String
        Dim strCheckSum As String

        Dim intLineCount As Short
        Dim i As Short
        Dim j As Integer
        Dim intWeekCount As Short
        Dim intYearCount As Short
        Dim intYearECount As Short
        Dim blnOverMax As Boolean
        Dim blnCheckSum As Boolean

        ' First pass. The file is only validated here and nothing is written to the tables, so a
        ' rejected file leaves the current data as it was. File number 1 is fixed here, while
        ' Save_File takes a number from FreeFile.
        FileOpen(1, OpenFileName, OpenMode.Input)

        ' Running checksum, kept as the eight-character strings that CBinary returns and CalcXor
        ' combines one character at a time.
        strCheckSum = "00000000"
        ' Every exit below resets the cursor to Default, including the three rejections and
        ' PROC_ERR.
        Me.Cursor = Cursors.WaitCursor

        ' EOF is tested before each LineInput. An empty file therefore yields no lines and no "*"
        ' line, and the test after the loop rejects it.
        Do While Not EOF(1)
            strLine = LineInput(1)

            If Microsoft.VisualBasic.Left(strLine, 1) = "*" Then
                ' A "*" line carries the two checksum characters for every non-"*" line before it,
                ' CR and LF included. It is compared against the running value and then skipped,
                ' so it never enters the checksum itself. Save_File writes exactly one, as the
                ' last line, and a file without one is refused. A file with no data lines must
                ' carry the checksum of the initial "00000000".
                If Mid(strLine, 2, 1) & Mid(strLine, 3, 1) <> Rbinary4(Microsoft.VisualBasic.Left(strCheckSum, 4)) & Rbinary4(Microsoft.VisualBasic.Right(strCheckSum, 4)) Then
                    Me.Cursor = Cursors.Default
                    MsgBox("データが不正です。読み込みできません。", MsgBoxStyle.Critical, "ファイルを開く")
                    FileClose(1)
                    GoTo EXIT_PROC
                End If
                blnCheckSum = True
                Continue Do
            End If

            ' Each data line must pass CheckInputFileData before its characters are added to the
            ' checksum. One failing line rejects the whole file.
            If Not CheckInputFileData(strLine) Then
                Me.Cursor = Cursors.Default
                MsgBox("データが不正です。読み込みできません。", MsgBoxStyle.Critical, "ファイルを開く")
                FileClose(1)
                GoTo EXIT_PROC
            End If

            For i = 1 To Len(strLine)
                ' Only the very first character of the file seeds strCheckSum; every later
                ' character, including those of later lines, is XORed in. Save_File does the same
                ' through its shared j counter, and both sides must keep this rule or no saved file
                ' will verify.
                If intLineCount = 0 And i = 1 Then
                    strCheckSum = CBinary(Microsoft.VisualBasic.Left(strLine, 1))
                Else
                    strCheckSum = CalcXor(CBinary(Mid(strLine, i, 1)), strCheckSum)
                End If
            Next i

            ' LineInput drops the line ending, so CR and LF are XORed in here for every data line,
            ' just as Save_File adds them after each record. They are added whatever ending the
            ' file actually uses, so a copy whose endings became LF-only still verifies.
            strCheckSum = CalcXor(CBinary(Chr(13)), strCheckSum)  '0D
            strCheckSum = CalcXor(CBinary(Chr(10)), strCheckSum)  '0A

            ' This count is used only to find the very first character of the file for seeding.
            intLineCount = intLineCount + 1

        Loop
        FileClose(1)
        If Not blnCheckSum Then
            Me.Cursor = Cursors.Default
            MsgBox("データが不正です。読み込みできません。", MsgBoxStyle.Critical, "ファイルを開く")
            GoTo EXIT_PROC
        End If

        blnOverMax = False
        ' Second pass, reached only when every line has passed. The tables are cleared now and the
        ' file is reopened from its start.
        Call Initial_Table()
        FileOpen(1, OpenFileName, OpenMode.Input)
        intLineCount = 0
        intWeekCount = 0
        intYearCount = 0
        intYearECount = 0

        Do While Not EOF(1)
            strLine = LineInput(1)

            '回路データ
            If Microsoft.VisualBasic.Left(strLine, 1) <> "*" Then
                ' Every data line, of any type, updates the settings row whose CircuitNO equals
                ' column 3, so for each circuit the last line with non-blank values wins. Example:
                ' "4" in column 2, "2" in column 3 and "05" in columns 10-11 set circuit 2's
                ' Program to 4 and its PulseTime to 5. Both values are mirrored into
                ' CircuitMode(2).
                For j = 0 To T_SettingTable.Count - 1
                    If CByte(Mid(strLine, ProgCircuit, 1)) = T_SettingTable.Item(j).CircuitNO Then
                        'パルス時間
                        If Mid(strLine, ProgPulse, 2) <> "  " Then
                            ' Blank columns are skipped rather than converted, since CInt raises
                            ' an error on spaces. A blank therefore keeps the value set by
                            ' Initial_Table or by an earlier line.
                            T_SettingTable.Item(j).PulseTime = CInt(Mid(strLine, ProgPulse, 2))
                            CircuitMode(T_SettingTable.Item(j).CircuitNO).Time = CShort(T_SettingTable.Item(j).PulseTime)  '40825
                        End If
                        'プログラム
                        If Mid(strLine, ProgMode, 1) <> " " Then
                            T_SettingTable.Item(j).Program = CInt(Mid(strLine, ProgMode, 1))
                            CircuitMode(T_SettingTable.Item(j).CircuitNO).Mode = CShort(T_SettingTable.Item(j).Program)  '40825
                        End If
                    End If
                Next
            End If

            '週間データ
            If Microsoft.VisualBasic.Left(strLine, 1) = "1" Then
                ' Weekly and special records share one table and one counter, intWeekCount, so the
                ' limit of 900 below covers both together.
                intWeekCount = intWeekCount + 1

                ' SpecialNO 0 marks the entry as weekly. Blank fields become 0 through IIf before
                ' CInt: Repeat "  " gives 0, "12" gives 12, and an hour written as " 7" converts
                ' to 7. OFF seconds are not read.
                Dim WeekData As New WeekRecord()
                With WeekData
                    .ID = intWeekCount
                    .CircuitNO = CInt(Mid(strLine, ProgCircuit, 1))
                    .SpecialNO = 0
                    .Repeat = CInt(IIf(Mid(strLine, ProgRepeat, 2) = "  ", 0, Mid(strLine, ProgRepeat, 2)))
                    .ChimeNO = CInt(IIf(Mid(strLine, ProgChime, 1) = " ", 0, Mid(strLine, ProgChime, 1)))  '040117
                    .YobiON = CInt(IIf(Mid(strLine, ProgYobiON, 1) = " ", 0, Mid(strLine, ProgYobiON, 1)))
                    .YobiOFF = CInt(IIf(Mid(strLine, ProgYobiOFF, 1) = " ", 0, Mid(strLine, ProgYobiOFF, 1)))
                    .TimeONH = CInt(IIf(Mid(strLine, ProgTimeON, 2) = "  ", 0, Mid(strLine, ProgTimeON, 2)))  '時 '50331
                    .TimeONM = CInt(IIf(Mid(strLine, ProgTimeON + 2, 2) = "  ", 0, Mid(strLine, ProgTimeON + 2, 2)))  '分
                    .TimeONS = CInt(IIf(Mid(strLine, ProgTimeON + 4, 2) = "  ", 0, Mid(strLine, ProgTimeON + 4, 2)))  '秒
                    .TimeOFFH = CInt(IIf(Mid(strLine, ProgTimeOFF, 2) = "  ", 0, Mid(strLine, ProgTimeOFF, 2)))  '時
                    .TimeOFFM = CInt(IIf(Mid(strLine, ProgTimeOFF + 2, 2) = "  ", 0, Mid(strLine, ProgTimeOFF + 2, 2)))  '分
                End With
                ' IDs count weekly and special records together in file order, starting at 1.
                T_WeekTable.Add(WeekData)

                '年間データ
            ElseIf Microsoft.VisualBasic.Left(strLine, 1) = "2" Then
                ' Special-day records also go to T_WeekTable, with SpecialNO taken from columns
                ' 4-5. Unlike the other fields, this one has no blank test, so those columns must
                ' hold a number. Save_File writes "2" only when SpecialNO is at least 1, so its
                ' own files always supply one.
                intWeekCount = intWeekCount + 1

                Dim WeekData As New WeekRecord()
                With WeekData
                    .ID = intWeekCount
                    .CircuitNO = CInt(Mid(strLine, ProgCircuit, 1))
                    .SpecialNO = CInt(Mid(strLine, ProgSpecial, 2))
                    .Repeat = CInt(IIf(Mid(strLine, ProgRepeat, 2) = "  ", 0, Mid(strLine, ProgRepeat, 2)))
                    .ChimeNO = CInt(IIf(Mid(strLine, ProgChime, 1) = " ", 0, Mid(strLine, ProgChime, 1)))
                    .YobiON = CInt(IIf(Mid(strLine, ProgYobiON, 1) = " ", 0, Mid(strLine, ProgYobiON, 1)))
                    .YobiOFF = CInt(IIf(Mid(strLine, ProgYobiOFF, 1) = " ", 0, Mid(strLine, ProgYobiOFF, 1)))
                    .TimeONH = CInt(IIf(Mid(strLine, ProgTimeON, 2) = "  ", 0, Mid(strLine, ProgTimeON, 2)))  '時
                    .TimeONM = CInt(IIf(Mid(strLine, ProgTimeON + 2, 2) = "  ", 0, Mid(strLine, ProgTimeON + 2, 2)))  '分
                    .TimeONS = CInt(IIf(Mid(strLine, ProgTimeON + 4, 2) = "  ", 0, Mid(strLine, ProgTimeON + 4, 2)))  '秒
                    .TimeOFFH = CInt(IIf(Mid(strLine, ProgTimeOFF, 2) = "  ", 0, Mid(strLine, ProgTimeOFF, 2)))  '時
                    .TimeOFFM = CInt(IIf(Mid(strLine, ProgTimeOFF + 2, 2) = "  ", 0, Mid(strLine, ProgTimeOFF + 2, 2)))  '分
                End With
                T_WeekTable.Add(WeekData)

                '年月日付きプログラムデータ
            ElseIf Microsoft.VisualBasic.Left(strLine, 1) = "3" And Mid(strLine, ProgCalender, 2) <> "  " Then
                ' intYearCount counts only dated yearly entries. Undated entries, counted by
                ' intYearECount, have no limit here.
                intYearCount = intYearCount + 1

                ' A blank SpecialNO on a yearly entry becomes 0 here. Save_File writes it back as
                ' " 0", not as blanks.
                Dim YearData As New T_Year()
                With YearData
                    ' Dated yearly IDs run 1, 2, 3 in file order, separate from the weekly IDs.
                    .ID = intYearCount
                    .CircuitNO = CInt(Mid(strLine, ProgCircuit, 1))
                    .Year = CInt(Mid(strLine, ProgCalender, 2))
                    .Month = CInt(Mid(strLine, ProgCalender + 2, 2))
                    .Day = CInt(Mid(strLine, ProgCalender + 4, 2))
                    .SpecialNO = CInt(IIf(Mid(strLine, ProgSpecial, 2) = "  ", 0, Mid(strLine, ProgSpecial, 2)))
                End With
                T_YearTable.Add(YearData)

                '年月日無しプログラムデータ
            ElseIf Microsoft.VisualBasic.Left(strLine, 1) = "3" And Mid(strLine, ProgCalender, 2) = "  " Then

                ' Undated entries keep only month and day. Columns 25-26 are blank by this
                ' branch's test, and no Year is set.
                intYearECount = intYearECount + 1

                Dim YearEData As New T_YearE()
                With YearEData
                    .ID = intYearECount
                    .CircuitNO = CInt(Mid(strLine, ProgCircuit, 1))
                    .Month = CInt(Mid(strLine, ProgCalender + 2, 2))
                    .Day = CInt(Mid(strLine, ProgCalender + 4, 2))
                    .SpecialNO = CInt(IIf(Mid(strLine, ProgSpecial, 2) = "  ", 0, Mid(strLine, ProgSpecial, 2)))
                End With
                T_YearETable.Add(YearEData)

            End If

            ' Checked after each line with >, so a file with exactly WeekMax weekly and special
            ' records, or exactly YearMax dated yearly records, still loads. Going over clears
            ' every table, including the lines already read, and stops reading, so a partly loaded
            ' file is never left in place.
            If intWeekCount > WeekMax Or intYearCount > YearMax Then
                MsgBox("設定可能プログラム数を超えたため、読み込みできませんでした。" & vbCrLf & _
                        "本体のバージョンが新しいため、本ソフトウェアのバージョンアップが必要です。" & vbCrLf & _
                        "最新プログラムは弊社ホームページより入手できます。", MsgBoxStyle.Information, "お知らせ")
                blnOverMax = True
                Call Initial_Table()
                Exit Do
            End If


        Loop

        FileClose(1)
        Me.Cursor = Cursors.Default

        If Not blnOverMax Then
            ' Shows the file's last-write time. A non-empty label is what
            ' optFileEdit_New_CheckedChanged treats as loaded data that needs a confirmation
            ' before it is discarded.
            Label_FileTimeStamp.Text = " " & FileDateTime(OpenFileName).ToString("yyyy/MM/dd HH:mm.ss")
            MsgBox("プログラムファイルを読み込みました。", MsgBoxStyle.Information, "プログラムファイルの読み込み")
        Else
            ' The overflow branch has already cleared the tables, so the label is emptied to
            ' match.
            Label_FileTimeStamp.Text = ""
        End If
        ' SortID is called with each table's name, on the overflow path as well, where the tables
        ' are empty.
        Call SortID("T_Week")
        Call SortID("T_Year")
        Call SortID("T_YearE")

EXIT_PROC:
        Exit Sub
PROC_ERR:
        ' An error during the second pass, such as a non-digit where CInt expects one, arrives
        ' here after Initial_Table has run. The tables then hold only the records parsed before
        ' it, and the label and success message are skipped.
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        FileClose(1)
        Me.Cursor = Cursors.Default
        Resume EXIT_PROC
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub Save_File(ByVal OutputFileName As String)

        ' Builds the whole file in WriteData and writes it with one FilePut at the end. Records are
        ' written in this order: weekly and special entries, dated yearly entries, undated yearly
        ' entries, and finally the "*" checksum line.
        On Error GoTo PROC_ERR

        Dim i As Integer
        Dim j As Short
        Dim k As Short
        Dim WriteData As String
        Dim strCheckSum As String
        Dim fd As Short

        ' Takes a free file number; Load_File uses the fixed number 1 instead.
        fd = FreeFile()

        ' Binary mode writes over the old bytes from the start without truncating the file.
        ' Without this Kill, a shorter new file would keep the old file's tail after its "*" line.
        If Dir(OutputFileName, FileAttribute.Normal) <> "" Then  '書込みはバイナリーなので消して書く必要がある
            Kill(OutputFileName)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' In Binary mode, FilePut of a String writes its characters with no length prefix. The
        ' file therefore holds only the text and its CR LF pairs, which Load_File reads back line
        ' by line.
        FileOpen(fd, OutputFileName, OpenMode.Binary, OpenAccess.Write)

        ' The record writers below take mode, pulse time and chime from CircuitMode, not from
        ' T_SettingTable, so each circuit's current settings are copied across first.
        For i = 0 To T_SettingTable.Count - 1

            CircuitMode(T_SettingTable.Item(i).CircuitNO).Time = CShort(T_SettingTable.Item(i).PulseTime)
            CircuitMode(T_SettingTable.Item(i).CircuitNO).Mode = CShort(T_SettingTable.Item(i).Program)
            CircuitMode(T_SettingTable.Item(i).CircuitNO).Chime = CShort(T_SettingTable.Item(i).Chime)  '040117
        Next

        '週間プログラム
        WriteData = ""
        strCheckSum = "00000000"
        ' j counts records across all three loops, not per table. Only the first record written to
        ' the file starts WriteData and seeds strCheckSum. Resetting it per loop would drop earlier
        ' lines and break the checksum.
        j = 0
        For i = 0 To T_WeekTable.Count - 1
            If j = 0 Then
                '1:週間プログラムID2:年間プログラムID
                WriteData = IIf(T_WeekTable.Item(i).SpecialNO < 1, "1", "2")
                strCheckSum = CBinary(WriteData)
            Else
                WriteData = WriteData & IIf(T_WeekTable.Item(i).SpecialNO < 1, "1", "2")
                strCheckSum = CalcXor(CBinary(IIf(T_WeekTable.Item(i).SpecialNO < 1, "1", "2")), strCheckSum)
            End If

            'プログラムモード
            WriteData = WriteData & CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode
            ' Mode and circuit number take one column each, which is what Load_File reads back. A
            ' two-digit value would shift every later column.
            strCheckSum = CalcXor(CBinary(CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode), strCheckSum)
            '回路番号
            WriteData = WriteData & T_WeekTable.Item(i).CircuitNO
            strCheckSum = CalcXor(CBinary(CStr(T_WeekTable.Item(i).CircuitNO)), strCheckSum)

            '日付
            If T_WeekTable.Item(i).SpecialNO = 0 Then
                WriteData = WriteData & "  "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            Else
                WriteData = WriteData & String.Format("{0,2}", T_WeekTable.Item(i).SpecialNO)
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(String.Format("{0,2}", T_WeekTable.Item(i).SpecialNO), 1)), strCheckSum)
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(String.Format("{0,2}", T_WeekTable.Item(i).SpecialNO), 1)), strCheckSum)
            End If

            '予備信号ON
            If T_WeekTable.Item(i).SpecialNO = 0 Then
                WriteData = WriteData & T_WeekTable.Item(i).YobiON
                strCheckSum = CalcXor(CBinary(T_WeekTable.Item(i).YobiON), strCheckSum)
            Else
                WriteData = WriteData & " "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            End If

            '予備信号OFF
            If T_WeekTable.Item(i).SpecialNO = 0 Then
                ' YobiOFF, and the OFF time further down, are written only when the circuit's mode
                ' is enumMode.Timer or enumMode.Repeat. Other modes get blanks, which load back as
                ' 0.
                If CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Timer Or CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Repeat Then
                    WriteData = WriteData & T_WeekTable.Item(i).YobiOFF
                    strCheckSum = CalcXor(CBinary(T_WeekTable.Item(i).YobiOFF), strCheckSum)
                Else
                    WriteData = WriteData & " "
                    strCheckSum = CalcXor(CBinary(" "), strCheckSum)
                End If
            Else
                WriteData = WriteData & " "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            End If

            'ﾊﾟﾙｽ幅回数
            If CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Repeat Then
                WriteData = WriteData & Format(T_WeekTable.Item(i).Repeat, "00")
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_WeekTable.Item(i).Repeat, "00"), 1)), strCheckSum)
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_WeekTable.Item(i).Repeat, "00"), 1)), strCheckSum)
            Else
                WriteData = WriteData & "  "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            End If

            'ﾊﾟﾙｽ幅時間
            WriteData = WriteData & Format(CircuitMode(T_WeekTable.Item(i).CircuitNO).Time, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(CircuitMode(T_WeekTable.Item(i).CircuitNO).Time, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(CircuitMode(T_WeekTable.Item(i).CircuitNO).Time, "00"), 1)), strCheckSum)

            'チャイム040117
            If T_WeekTable.Item(i).ChimeNO = 0 Then
                WriteData = WriteData & " "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            Else
                WriteData = WriteData & T_WeekTable.Item(i).ChimeNO
                strCheckSum = CalcXor(CBinary(T_WeekTable.Item(i).ChimeNO), strCheckSum)
            End If

            '時刻ON（時）
            WriteData = WriteData & String.Format("{0,2}", T_WeekTable.Item(i).TimeONH)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(String.Format("{0,2}", T_WeekTable.Item(i).TimeONH), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(String.Format("{0,2}", T_WeekTable.Item(i).TimeONH), 1)), strCheckSum)
            '時刻ON（分）
            WriteData = WriteData & Format(T_WeekTable.Item(i).TimeONM, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_WeekTable.Item(i).TimeONM, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_WeekTable.Item(i).TimeONM, "00"), 1)), strCheckSum)
            '時刻ON（秒）
            WriteData = WriteData & Format(T_WeekTable.Item(i).TimeONS, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_WeekTable.Item(i).TimeONS, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_WeekTable.Item(i).TimeONS, "00"), 1)), strCheckSum)

            '時刻OFF
            If CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Timer Or CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Repeat Then
                WriteData = WriteData & String.Format("{0,2}", T_WeekTable.Item(i).TimeOFFH)
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(String.Format("{0,2}", T_WeekTable.Item(i).TimeOFFH), 1)), strCheckSum)
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(String.Format("{0,2}", T_WeekTable.Item(i).TimeOFFH), 1)), strCheckSum)
            Else
                WriteData = WriteData & "  "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            End If

            If CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Timer Or CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Repeat Then
                WriteData = WriteData & Format(T_WeekTable.Item(i).TimeOFFM, "00")
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_WeekTable.Item(i).TimeOFFM, "00"), 1)), strCheckSum)
                strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_WeekTable.Item(i).TimeOFFM, "00"), 1)), strCheckSum)
            Else
                WriteData = WriteData & "  "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            End If

            ' Columns 23-24 get "00" or blanks; Load_File does not read them into any record.
            If CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Timer Or CircuitMode(T_WeekTable.Item(i).CircuitNO).Mode = enumMode.Repeat Then
                WriteData = WriteData & "00"
                strCheckSum = CalcXor(CBinary("0"), strCheckSum)
                strCheckSum = CalcXor(CBinary("0"), strCheckSum)  '040117
            Else
                WriteData = WriteData & "  "
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            End If

            ' Six blanks fill columns 25-30, so weekly and special lines are as wide as yearly
            ' ones.
            WriteData = WriteData & "      "
            For k = 1 To 6
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            Next k

            ' CR and LF enter the checksum exactly as Load_File adds them after each LineInput.
            WriteData = WriteData & vbCrLf
            strCheckSum = CalcXor(CBinary(Chr(13)), strCheckSum)  '0D
            strCheckSum = CalcXor(CBinary(Chr(10)), strCheckSum)  '0A
            j = j + 1
        Next

        '年間プログラム（年月日付き）
        For i = 0 To T_YearTable.Count - 1

            ' Dated yearly entries always use type "3". When T_WeekTable is empty, the first of
            ' them seeds both WriteData and the checksum.
            If j = 0 Then
                WriteData = "3"
                strCheckSum = CBinary(WriteData)
            Else
                WriteData = WriteData & "3"
                strCheckSum = CalcXor(CBinary("3"), strCheckSum)
            End If

            'プログラムモード
            WriteData = WriteData & CircuitMode(T_YearTable.Item(i).CircuitNO).Mode
            strCheckSum = CalcXor(CBinary(CStr(CircuitMode(T_YearTable.Item(i).CircuitNO).Mode)), strCheckSum)
            '回路番号
            WriteData = WriteData & T_YearTable.Item(i).CircuitNO
            strCheckSum = CalcXor(CBinary(CStr(T_YearTable.Item(i).CircuitNO)), strCheckSum)

            '日付
            WriteData = WriteData & String.Format("{0,2}", T_YearTable.Item(i).SpecialNO)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(String.Format("{0,2}", T_YearTable.Item(i).SpecialNO), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(String.Format("{0,2}", T_YearTable.Item(i).SpecialNO), 1)), strCheckSum)

            '予備信号ON
            WriteData = WriteData & " "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            '予備信号OFF
            WriteData = WriteData & " "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            WriteData = WriteData & "  "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            '時間
            WriteData = WriteData & Format(CircuitMode(T_YearTable.Item(i).CircuitNO).Time, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(CircuitMode(T_YearTable.Item(i).CircuitNO).Time, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(CircuitMode(T_YearTable.Item(i).CircuitNO).Time, "00"), 1)), strCheckSum)

            ' Column 12 and the twelve blanks after it fill columns 12-24, which puts the year at
            ' column 25, where ProgCalender points.
            WriteData = WriteData & " "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            WriteData = WriteData & "      " '040117
            For k = 1 To 6
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            Next k

            WriteData = WriteData & "      "
            For k = 1 To 6
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            Next k

            '年
            WriteData = WriteData & Format(T_YearTable.Item(i).Year, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_YearTable.Item(i).Year, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_YearTable.Item(i).Year, "00"), 1)), strCheckSum)

            '月
            WriteData = WriteData & Format(T_YearTable.Item(i).Month, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_YearTable.Item(i).Month, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_YearTable.Item(i).Month, "00"), 1)), strCheckSum)

            '日
            WriteData = WriteData & Format(T_YearTable.Item(i).Day, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_YearTable.Item(i).Day, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_YearTable.Item(i).Day, "00"), 1)), strCheckSum)

            WriteData = WriteData & vbCrLf
            strCheckSum = CalcXor(CBinary(Chr(13)), strCheckSum)  '0D
            strCheckSum = CalcXor(CBinary(Chr(10)), strCheckSum)  '0A
            j = j + 1

        Next i

        '年間プログラム(年月日無し)
        For i = 0 To T_YearETable.Count - 1

            ' Undated entries repeat the dated layout, except that columns 25-26 stay blank.
            If j = 0 Then
                WriteData = "3"
                strCheckSum = CBinary(WriteData)
            Else
                WriteData = WriteData & "3"
                strCheckSum = CalcXor(CBinary("3"), strCheckSum)
            End If

            'プログラムモード
            WriteData = WriteData & CircuitMode(T_YearETable.Item(i).CircuitNO).Mode
            strCheckSum = CalcXor(CBinary(CStr(CircuitMode(T_YearETable.Item(i).CircuitNO).Mode)), strCheckSum)
            '回路番号
            WriteData = WriteData & T_YearETable.Item(i).CircuitNO
            strCheckSum = CalcXor(CBinary(CStr(T_YearETable.Item(i).CircuitNO)), strCheckSum)

            '日付
            WriteData = WriteData & String.Format("{0,2}", T_YearETable.Item(i).SpecialNO)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(String.Format("{0,2}", T_YearETable.Item(i).SpecialNO), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(String.Format("{0,2}", T_YearETable.Item(i).SpecialNO), 1)), strCheckSum)

            '予備信号ON
            WriteData = WriteData & " "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            '予備信号OFF
            WriteData = WriteData & " "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            WriteData = WriteData & "  "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            '時間
            WriteData = WriteData & Format(CircuitMode(T_YearETable.Item(i).CircuitNO).Time, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(CircuitMode(T_YearETable.Item(i).CircuitNO).Time, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(CircuitMode(T_YearETable.Item(i).CircuitNO).Time, "00"), 1)), strCheckSum)

            WriteData = WriteData & " "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            WriteData = WriteData & "      " 'チャイム
            For k = 1 To 6
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            Next k

            WriteData = WriteData & "      "
            For k = 1 To 6
                strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            Next k

            ' These two blanks in columns 25-26 are the only mark of an undated entry; Load_File's
            ' ProgCalender test sends such lines to T_YearETable.
            WriteData = WriteData & "  "
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)
            strCheckSum = CalcXor(CBinary(" "), strCheckSum)

            '月
            WriteData = WriteData & Format(T_YearETable.Item(i).Month, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_YearETable.Item(i).Month, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_YearETable.Item(i).Month, "00"), 1)), strCheckSum)

            '日
            WriteData = WriteData & Format(T_YearETable.Item(i).Day, "00")
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Left(Format(T_YearETable.Item(i).Day, "00"), 1)), strCheckSum)
            strCheckSum = CalcXor(CBinary(Microsoft.VisualBasic.Right(Format(T_YearETable.Item(i).Day, "00"), 1)), strCheckSum)

            WriteData = WriteData & vbCrLf
            strCheckSum = CalcXor(CBinary(Chr(13)), strCheckSum)  '0D
            strCheckSum = CalcXor(CBinary(Chr(10)), strCheckSum)  '0A
            j = j + 1

        Next i

        ' The checksum line is not part of the checksum. Its two characters come from the left and
        ' right four characters of the eight-character strCheckSum, matching the compare in
        ' Load_File.
        WriteData = WriteData & "*"
        WriteData = WriteData & Rbinary4(Microsoft.VisualBasic.Left(strCheckSum, 4)) & Rbinary4(Microsoft.VisualBasic.Right(strCheckSum, 4))
        WriteData = WriteData & vbCrLf

        ' The whole file is written in this single call, after every record and the checksum line
        ' have been built.
        FilePut(fd, WriteData)

        FileClose(fd)
        Me.Cursor = Cursors.Default

        MsgBox("プログラムファイルを作成しました。", MsgBoxStyle.Information, "ファイルの保存")

        ChDrive("C")

EXIT_PROC:
        Exit Sub
PROC_ERR:
        ' On any error, the file number is closed and the cursor restored before leaving, and no
        ' success message is shown.
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        FileClose(fd)
        Me.Cursor = Cursors.Default
        Resume EXIT_PROC

    End Sub

    '-------------------------------------------------------------------------------
    Private Sub Initial_Table()
        On Error GoTo PROC_ERR

        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor

        ' Every circuit row is reset to PulseTime 0, Program 0 and Chime 1. CircuitMode is not
        ' reset here; Save_File copies these rows into it before writing.
        For i = 0 To T_SettingTable.Count - 1
            T_SettingTable.Item(i).PulseTime = 0
            T_SettingTable.Item(i).Program = 0
            T_SettingTable.Item(i).Chime = 1

        Next i
        ' All six tables are emptied, including T_WeekTTable, T_WeekPTable and T_YearPTable, which
        ' this form never fills.
        T_WeekTable.Clear()
        T_WeekTTable.Clear()
        T_WeekPTable.Clear()
        T_YearTable.Clear()
        T_YearETable.Clear()
        T_YearPTable.Clear()
        Me.Cursor = Cursors.Default

EXIT_PROC:
        Exit Sub
PROC_ERR:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume EXIT_PROC

    End Sub

    '*********************************************************************
    '機能      :新規編集オプションボタンをクリックした時のイベント
    '
    'パラメータ:sender ･･･ イベント発生元
    '           e ･･･ イベント発生原因
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub optFileEdit_New_CheckedChanged(sender As Object, e As EventArgs) Handles optFileEdit_New.CheckedChanged
        If optFileEdit_New.Checked Then
            ' An empty Label_FileTimeStamp means no file is loaded, so there is nothing to discard
            ' and no prompt is shown.
            If Label_FileTimeStamp.Text = "" Then
                OptionEditFlg = False
                Exit Sub
            End If

            ' DefaultButton2 makes Cancel the default. OK resets the data and empties the label so
            ' later checks see nothing loaded. Cancel sets OptionEditFlg before checking the Edit
            ' option again, so that handler does not reopen the file dialog.
            If MsgBox("現在、読み込まれているデータを破棄して新規で作成しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "新規作成") = MsgBoxResult.Ok Then
                Call InitialData()
                Call Initial_Table()
                Label_FileTimeStamp.Text = ""
                OptionEditFlg = False
            Else
                OptionEditFlg = True
                optFileEdit_Edit.Checked = True
                optFileEdit_Edit.Focus()

            End If
        End If

    End Sub

    '*********************************************************************
    '機能      :編集オプションボタンをクリックした時のイベント
    '
    'パラメータ:sender ･･･ イベント発生元
    '           e ･･･ イベント発生原因
    '
    '戻り値    :なし
    '
    '機能説明  :
    '
    '備考      :
    '*********************************************************************
    Private Sub optFileEdit_Edit_CheckedChanged(sender As Object, e As EventArgs) Handles optFileEdit_Edit.CheckedChanged
        If optFileEdit_Edit.Checked Then
            ' True after a load or a declined New, which means code is checking the Edit option
            ' again and no dialog is wanted.
            If OptionEditFlg Then Exit Sub

            Dim dlgOpen As New OpenFileDialog()

            dlgOpen.FileName = "KM60PROG.dat"
            dlgOpen.Filter = "datファイル(*.dat)|*.dat|ﾃｷｽﾄﾌｧｲﾙ (*.txt)|*.txt|全てのファイル(*.*)|*.*"
            dlgOpen.FilterIndex = 1
            dlgOpen.Title = "ファイルを開く"
            dlgOpen.ReadOnlyChecked = False
            dlgOpen.CheckPathExists = True
            dlgOpen.CheckFileExists = True

            If dlgOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If dlgOpen.FileName <> "" Then      'ファイルが指定された場合
                    ' Unlike Button_LoadFile_Click, no Check_CircuitProgram prompt comes before
                    ' this load.
                    Call Load_File(dlgOpen.FileName)
                    OptionEditFlg = True
                Else
                    OptionEditFlg = False
                    MsgBox("ファイルが選択されていません。", MsgBoxStyle.Exclamation, "ファイルを開く")
                    ' The label is cleared before New is checked, so
                    ' optFileEdit_New_CheckedChanged sees nothing loaded and returns without its
                    ' prompt or reset.
                    Label_FileTimeStamp.Text = ""
                    optFileEdit_New.Checked = True
                    optFileEdit_New.Focus()
                End If
            Else
                ' Cancelling the dialog falls back to New in the same order, clearing the label
                ' first.
                OptionEditFlg = False
                Label_FileTimeStamp.Text = ""
                optFileEdit_New.Checked = True
                optFileEdit_New.Focus()
            End If

        End If

    End Sub

End Class
