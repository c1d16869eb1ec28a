' A dialog that deletes a circuit's annual program data, either all of it or only one listed year.
' On load it fills Combo_Year with "毎年" if T_YearETable has rows for EditCircuitNO, then with the
' distinct years from T_YearTable. OK removes the matching rows from those in-memory tables and
' calls SortID on both tables. It then refreshes Form_Year's data and its remaining-count label
' before closing. The two radio buttons decide whether the combo can be used.
Option Strict Off
Option Explicit On
Friend Class Form_DeleteYear
	Inherits System.Windows.Forms.Form
	
	Private Sub Button_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cancel.Click
		Me.Close()
	End Sub
	
	Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
		'削除実行ボタンクリック

        On Error GoTo ErrorHandler
        ' An empty combo means the circuit has neither every-year nor per-year data, so the dialog
        ' only reports this and closes.
        If Me.Combo_Year.Items.Count = 0 Then
			'削除対象がない場合
            MsgBox("削除するデータがありません。", MsgBoxStyle.Information, "年間プログラムの削除")
            Me.Close()
			Exit Sub
		End If
		If Me.Option_Delete_All.Checked = True Then
			'全削除の場合
            If MsgBox("回路" & EditCircuitNO & " のデータをすべて消去してもよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "年間プログラムの削除") = MsgBoxResult.Yes Then
                '  消去
                Dim yda As M_Data.T_YearE() = M_Data.T_YearETable.Where(Function(w) w.CircuitNO = M_Definition.EditCircuitNO).Select(Function(w) w).ToArray()
                For Each d As M_Data.T_YearE In yda
                    M_Data.T_YearETable.Remove(d)
                Next
                Dim yd As M_Data.T_Year() = M_Data.T_YearTable.Where(Function(w) w.CircuitNO = M_Definition.EditCircuitNO).Select(Function(w) w).ToArray()
                For Each d As M_Data.T_Year In yd
                    M_Data.T_YearTable.Remove(d)
                Next
                ' SortID runs on both table names even when only one table changed. Form_Year's
                ' data and remaining-count label are refreshed afterwards, and the per-year branch
                ' repeats the same sequence.
                Call M_SetValue.SortID("T_YearE")
                Call M_SetValue.SortID("T_Year")
                Call M_SetValue.RefreshFormYearData(M_Definition.EditCircuitNO)
                Call M_SetValue.Set_RemainderYearData(Form_Year.Label_ProgramCount)
                MsgBox("回路" & EditCircuitNO & " のデータを消去しました。", MsgBoxStyle.Information, "年間プログラムの削除")
                Me.Close()
            Else
                'フォーカス戻す
                Me.Button_Cancel.Focus()
                Exit Sub
            End If
		Else
			'年指定の場合
			If Me.Combo_Year.SelectedIndex = -1 Then
				MsgBox("削除する年が選択されていません。", MsgBoxStyle.Exclamation, "年間プログラムの削除")
				Exit Sub
			End If
			Dim str As String
            str = "回路" & EditCircuitNO & " "
			' Year items look like "24年", so "20" is added in front for the message to read
			' "2024年"; the "毎年" item gets no prefix.
			If Me.Combo_Year.Text <> "毎年" Then str = str & "20"
			str = str & Me.Combo_Year.Text & " のデータを"
            If MsgBox(str & "すべて消去してもよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "年間プログラムの削除") = MsgBoxResult.Yes Then
                '  消去
                If Me.Combo_Year.Text = "毎年" Then
                    Dim yda As M_Data.T_YearE() = M_Data.T_YearETable.Where(Function(w) w.CircuitNO = M_Definition.EditCircuitNO).Select(Function(w) w).ToArray()
                    For Each d As M_Data.T_YearE In yda
                        M_Data.T_YearETable.Remove(d)
                    Next
                Else
                    Dim YearData As M_Data.T_Year()
                    ' The year comes from the first two characters of the item, so "07年" gives 7,
                    ' which is compared with the integer Year field.
                    YearData = M_Data.T_YearTable.Where(Function(w) w.CircuitNO = M_Definition.EditCircuitNO And w.Year = CInt(Strings.Left(Me.Combo_Year.Text, 2))).Select(Function(w) w).ToArray()
                    For Each d As M_Data.T_Year In YearData
                        M_Data.T_YearTable.Remove(d)
                    Next d
                End If
                Call M_SetValue.SortID("T_YearE")
                Call M_SetValue.SortID("T_Year")
                Call M_SetValue.RefreshFormYearData(M_Definition.EditCircuitNO)
                Call M_SetValue.Set_RemainderYearData(Form_Year.Label_ProgramCount)
                MsgBox(str & "消去しました。", MsgBoxStyle.Information, "年間プログラムの削除")
                Me.Close()
            Else
                'フォーカス戻す
                Me.Button_Cancel.Focus()
                Exit Sub
            End If
        End If

ExitHandler:
        Exit Sub
' A runtime error shows its description and then leaves through ExitHandler without closing the
' dialog.
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume ExitHandler

    End Sub

    Private Sub Form_DeleteYear_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'フォーム初期化

        On Error GoTo ErrorHandler
		Dim str As String
		
		'すべて削除にチェック
        Me.Option_Delete_All.Checked = True
        Me.Label_CircuitNO.Text = EditCircuitNO
		'登録済み年の読み取り
        Me.Combo_Year.Items.Clear()

        ' "毎年" is added first, and only when every-year rows exist for the circuit.
        If M_Data.T_YearETable.Where(Function(w) w.CircuitNO = M_Definition.EditCircuitNO).Select(Function(w) w).Count > 0 Then
            Me.Combo_Year.Items.Add("毎年")
        End If

        ' Years are sorted ascending, duplicates are removed, and each is formatted with two
        ' digits, so 5 becomes "05年".
        Dim yd As IEnumerable(Of Integer) = M_Data.T_YearTable.Where(Function(w) w.CircuitNO = M_Definition.EditCircuitNO).OrderBy(Function(w) w.Year).Select(Function(w) w.Year).Distinct()
        For Each y As Integer In yd
            str = y.ToString("00") & "年"
            Me.Combo_Year.Items.Add(str)
        Next y

ExitHandler:
        Exit Sub
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error")
        Resume ExitHandler
    End Sub
	
	Private Sub Option_Delete_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option_Delete_All.CheckedChanged, Option_Delete_Year.CheckedChanged
		
        ' Both radio buttons share this handler. The button that was unchecked also raises the
        ' event, so only the newly checked one acts.
        Dim Opt As System.Windows.Forms.RadioButton = CType(eventSender, System.Windows.Forms.RadioButton)

        If Opt.Checked Then
			'削除条件チェック
			If Opt Is Option_Delete_All Then
				'全削除の場合
				Combo_Year.Enabled = False
				' Clearing the selection means that switching to per-year mode later needs a new
				' pick, which Button_OK checks by testing SelectedIndex for -1.
				Combo_Year.SelectedIndex = -1
			Else
				'年指定の場合
				Combo_Year.Enabled = True
			End If
		End If
	End Sub
End Class
