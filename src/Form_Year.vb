' Lets the user pick a circuit and open dialogs that create, delete or set special year programs
' for it. The circuit list is filled on load, and choosing a circuit shows its mode and refreshes
' its year data. Each action writes the circuit number, and for the calendar also the selected
' date range, into shared module variables before opening its dialog modally. That is why those
' variables must be set before each ShowDialog call. Closing the form brings the main screen back.
Option Strict Off
Option Explicit On
Friend Class Form_Year
	Inherits System.Windows.Forms.Form

    Dim SelectTopDate As Date
    Dim MoveTopFlg As Boolean
    Dim GotFlg As Boolean

    Private Sub Button_Close_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Close.Click
        '閉じるボタンクリック時処理

        'メイン画面表示
        Form_Main.Show()
        Me.Hide()
        ' Close raises FormClosed, which finds the main form already visible, so it is not shown a
        ' second time.
        Me.Close()

    End Sub

    Private Sub Button_DeleteYear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_DeleteYear.Click
        '年間プログラム削除ボタンクリック時処理

        '回路が選択されているか
        If Combo_Circuit.SelectedIndex >= 0 Then
            '選択されている

            '選択されている回路を作業変数にセット
            EditCircuitNO = CShort(Combo_Circuit.Text)

            '年間プログラム削除画面を表示
            Form_DeleteYear.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            ' The next reference then gets a fresh default instance.
            Form_DeleteYear.Dispose()

        Else
            '選択されていない
            MsgBox("回路を指定してください。", MsgBoxStyle.Critical, "年間プログラム")

            ' Focus returns to the circuit list so the user can choose a circuit and retry.
            Combo_Circuit.Focus()
        End If

        Exit Sub

    End Sub

    Private Sub Button_Special_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Special.Click
        '特殊プログラム設定ボタンクリック時処理

        On Error GoTo ErrorHandler

        '回路が選択されているか
        If Combo_Circuit.SelectedIndex >= 0 Then
            '選択されている
            '選択されているタイマーナンバー＆回路を作業変数にセット
            EditSpecialNO = 0
            ' The list items are the digit strings added in Load, so this conversion gets a number
            ' from 1 to 8.
            EditCircuitNO = CShort(Combo_Circuit.Text)

            '特殊プログラム選択画面を表示
            Form_SpecialSelect.ShowDialog()
            Form_SpecialSelect.Dispose()

        Else
            '選択されていない
            MsgBox("回路を指定してください。", MsgBoxStyle.Critical, "年間プログラム")
            Combo_Circuit.Focus()
        End If

ExitHandler:
        Exit Sub

' Any runtime error after On Error lands here. Its message is shown, then control resumes at
' ExitHandler to leave quietly.
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume ExitHandler

    End Sub

    Private Sub Combo_Circuit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo_Circuit.SelectedIndexChanged
        '選択している回路の種類により、プログラムの種類を表示する

        '回路選択
        If Combo_Circuit.Text = "" Then
            ' The text is empty when nothing is selected, and CInt("") would raise an error, so
            ' the handler returns early.
            Exit Sub
        End If

        '選択している回路のモードにより、プログラムの種類を表示
        Select Case CircuitMode(CInt(Combo_Circuit.Text)).Mode
            ' CircuitMode is indexed directly by the circuit number, so circuit 3 reads element 3.
            Case enumMode.None
                Label_Mode.Text = ""
            Case enumMode.Hozi
                Label_Mode.Text = "報時"
            Case enumMode.Chime
                Label_Mode.Text = "チャイム"
            Case enumMode.Timer
                Label_Mode.Text = "タイマ"
            Case enumMode.Repeat
                Label_Mode.Text = "繰返し"
        End Select

        '年間プログラムデータの表示用処理
        Call RefreshFormYearData(CShort(Combo_Circuit.Text))

    End Sub

    Private Sub Form_Year_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'フォームロード時処理


        Dim CalendarCircuit As Short
        '変数初期化

        MonthCalendar1.Left = (Panel2.Width - MonthCalendar1.Width) / 2

        '回路リスト作成
        For CalendarCircuit = 1 To 8
            ' Because of the enum ordering, this keeps modes 1 to 3 only. For example, a circuit
            ' in Repeat (4) or None (0) is never listed.
            If CircuitMode(CalendarCircuit).Mode <> enumMode.None And CircuitMode(CalendarCircuit).Mode < enumMode.Repeat Then
                Combo_Circuit.Items.Add(CStr(CalendarCircuit))
            End If
        Next

        MonthCalendar1.TodayDate = Now

        '残量数表示
        Call Set_RemainderYearData(Label_ProgramCount)
        MoveTopFlg = False


    End Sub


    Private Sub Form_Year_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'フォームクローズ時処理

        'メイン画面が表示されていない場合は表示する
        If Not Form_Main.Visible Then
            Form_Main.Show()
        End If

    End Sub

    Private Sub MonthCalendar1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        '日付クリック時処理
        '年間プログラムデータを作成する回路を選択済みの場合、年間プログラム登録画面を表示する


        '回路が選択されているか
        If Combo_Circuit.SelectedIndex >= 0 Then

            '作業変数に選択された日付をセット
            EditYearS = CShort(MonthCalendar1.SelectionStart.Year)
            ' Start and end come from the calendar's selection range. A single click gives the
            ' same day for both, for example start and end both on the 5th.
            EditMonthS = CShort(MonthCalendar1.SelectionStart.Month)
            EditDayS = CShort(MonthCalendar1.SelectionStart.Day)
            EditYearE = CShort(MonthCalendar1.SelectionEnd.Year)
            EditMonthE = CShort(MonthCalendar1.SelectionEnd.Month)
            EditDayE = CShort(MonthCalendar1.SelectionEnd.Day)

            Button_Close.Focus()

            '選択されている回路を作業変数にセット
            EditCircuitNO = CShort(Combo_Circuit.Text)
            '年間プログラム登録画面を表示
            Form_EditYear.ShowDialog()
            ' The dialog reads EditCircuitNO and the six date fields set just above.
            Form_EditYear.Dispose()


        Else
            '選択されていない
            MsgBox("回路を指定してください。", MsgBoxStyle.Critical, "年間プログラム")
            Combo_Circuit.Focus()
        End If

    End Sub
End Class
