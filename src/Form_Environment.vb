' Edits the program type and output time of eight circuits, each with one combo box, one numeric
' box and one minus label, held in three parallel lists where position is circuit number minus
' one. Load fills the lists from the designer controls, wires the combo events and copies
' T_SettingTable into the controls. The combo and numeric events then keep each numeric box
' enabled, labelled and in range for the chosen type. A circuit whose stored mode is not None
' cannot change type while Check_CircuitProgram reports programs for it, which both the combo
' Leave handler and FormClosing enforce, and closing saves through Set_Data.
Option Strict On

Partial Friend Class Form_Environment
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set True when Leave refuses a type change; while True, the numeric Validating check is
	''' skipped so focus can go back to the combo. Cleared on combo Enter or when the selection
	''' matches the stored mode.
	''' </summary>
	Private ErrReturnFlg As Boolean
    ''' <summary>
    ''' Set when Leave moves focus to a numeric box; the next Leave of any combo only clears it and
    ''' returns.
    ''' </summary>
    Private ForceSelectFlg As Boolean = False
    ''' <summary>
    ''' Entries 0 to 7 are circuits 1 to 8, in the order Load adds them; handlers map a sender back
    ''' to its circuit with IndexOf.
    ''' </summary>
    Private Text_Function As List(Of NumericUpDown) = New List(Of NumericUpDown)
    Private Label_Minus As List(Of Label) = New List(Of Label)
    Private Combo_Function As List(Of ComboBox) = New List(Of ComboBox)

	'メインへ戻る
    '閉じるボタンが押された時の処理
    Private Sub Button_Close_Click(eventSender As Object, eventArgs As EventArgs) Handles Button_Close.Click
        Form_Main.Show()
        Me.Hide()
        ' Close raises FormClosing, which may cancel, showing this form again, and which performs
        ' the save.
        Me.Close()

    End Sub

	'設定データの値をDBに格納する
    '============================================================================
    '   プロシージャ名   ｡｡｡｡  Set_Data
    '   機能   ｡｡｡｡  設定データの値をDBに格納する
    '   関連プロシージャ  無し
    '   注意事項   ｡｡｡｡  無し
    '   履歴   ｡｡｡｡  '98/05/11  　新規作成  （）
    '============================================================================
    Private Sub Set_Data()
        On Error GoTo DB_err

        '設定データの値をDBに格納する
        For Each setting In From w In T_SettingTable Order By w.CircuitNO Select w
            ' CircuitNO is 1-based, so circuit 3 reads list entry 2. Rows already updated stay
            ' updated if a later conversion fails.
            setting.PulseTime = CInt(Text_Function(setting.CircuitNO - 1).Text)
            setting.Program = Combo_Function(setting.CircuitNO - 1).SelectedIndex
        Next

        '回路選択データの値をClass_Circuit_Modeに格納する
        For Circuit = 1 To 8
            With CircuitMode(Circuit)
                .Mode = CShort(Combo_Function(Circuit - 1).SelectedIndex)
                .Time = CShort(Text_Function(Circuit - 1).Text)
            End With
        Next

DB_exit:
        Exit Sub

DB_err:
        MsgBox(Err.Description, , "Error")
        Resume DB_exit

    End Sub


	Private Sub Combo_Enable(Index As Short)
		' Index -1 (nothing selected) and 0 both mean no program: the time is forced to zero and
		' cannot be edited.
		If Combo_Function(Index).SelectedIndex = - 1 Or Combo_Function(Index).SelectedIndex = 0 Then
			' Value, not Text: Mono does not read a NumericUpDown's Text back into its Value.
			Text_Function(Index).Value = 0
			Label_Minus(Index).Visible = False
			Text_Function(Index).Enabled = False
		Else
			Text_Function(Index).Enabled = True
			' The minus label is shown only for Chime.
			If Combo_Function(Index).SelectedIndex = enumMode.Chime Then
				Label_Minus(Index).Visible = True
			Else
				Label_Minus(Index).Visible = False
			End If
		End If
	End Sub

	'回路プログラム種類を選択した場合
    '============================================================================
    '   プロシージャ名   ｡｡｡｡  Combo_Function_SelectedIndexChanged
    '   機能   ｡｡｡｡  回路プログラム種類を選択した場合
    '   関連プロシージャ  無し
    '   注意事項   ｡｡｡｡  無し
    '   履歴   ｡｡｡｡  '98/05/20  　新規作成  （）
    '============================================================================
    Private Sub Combo_Function_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs)
        ' Handlers are added by AddHandler in Load, so the circuit comes from the sender's
        ' position in the list.
        Dim index As Short = CShort(Combo_Function.IndexOf(CType(eventSender, ComboBox)))
        Combo_Enable(index)
        ' The tooltip texts match the ranges Check_Text_Function enforces: 1 to 59 seconds for
        ' Hozi, Chime and Repeat, 0 to 59 for Timer.
        If Combo_Function(index).SelectedIndex > 0 Then
            Select Case Combo_Function(index).SelectedIndex
                Case enumMode.Hozi '報時
                    ToolTip1.SetToolTip(Me.Combo_Function(index), "報時プログラム･･･指定時刻に１分以内の出力をします。")
                    ToolTip1.SetToolTip(Me.Text_Function(index), "1～59秒の範囲で出力時間を入力します。")
                Case enumMode.Chime 'チャイム
                    ToolTip1.SetToolTip(Me.Combo_Function(index), "チャイムプログラム･･･指定時刻に内蔵チャイムを鳴らします。")
                    ToolTip1.SetToolTip(Me.Text_Function(index), "1～59秒の範囲でチャイム起動時間を入力します。")
                Case enumMode.Timer 'タイマ
                    ToolTip1.SetToolTip(Me.Combo_Function(index), "タイマプログラム･･･１分以上の期間の出力をします。")
                    ToolTip1.SetToolTip(Me.Text_Function(index), "0～59秒の範囲で設定期間の終了時刻の秒を入力します。")
                Case enumMode.Repeat '繰返し
                    ToolTip1.SetToolTip(Me.Combo_Function(index), "繰返しプログラム･･･ある一定の期間、１分以内の出力を指定した間隔で繰返します。")
                    ToolTip1.SetToolTip(Me.Text_Function(index), "1～59秒の範囲で出力時間を入力します。")

            End Select
        Else
            ' Index 0 or -1 gets the generic hints for choosing a type.
            ToolTip1.SetToolTip(Me.Combo_Function(index), "プログラムの種類を 報時、チャイム、タイマ、繰返しの中から選択します。")
            ToolTip1.SetToolTip(Me.Text_Function(index), "プログラムの種類により、出力時間、チャイム起動時間等を入力します。")
        End If

    End Sub

    '回路プログラム種類のコンボボックスがフォーカスを得た時の処理
    '============================================================================
    '   プロシージャ名   ｡｡｡｡  Combo_Function_Enter
    '   機能   ｡｡｡｡  回路プログラム種類のコンボボックスがフォーカスを得た時の処理
    '   関連プロシージャ  無し
    '   注意事項   ｡｡｡｡  無し
    '   履歴   ｡｡｡｡  '98/05/20  　新規作成  （）
    '============================================================================
    Private Sub Combo_Function_Enter(eventSender As Object, eventArgs As EventArgs)
        ' Entering a combo clears any earlier refusal, so the numeric boxes validate again.
        ErrReturnFlg = False
    End Sub

    '回路プログラム種類のコンボボックスでキーが離された時の処理
    '============================================================================
    '   プロシージャ名   ｡｡｡｡  Combo_Function_KeyUp
    '   機能   ｡｡｡｡  回路プログラム種類のコンボボックスでキーが離された時の処理
    '   関連プロシージャ  無し
    '   注意事項   ｡｡｡｡  無し
    '   履歴   ｡｡｡｡  '98/05/20  　新規作成  （）
    '============================================================================
    Private Sub Combo_Function_KeyUp(eventSender As Object, eventArgs As KeyEventArgs)
        Dim index As Short = CShort(Combo_Function.IndexOf(CType(eventSender, ComboBox)))
        ' Keyboard changes refresh the numeric box state straight away.
        Combo_Enable(index)

    End Sub

    '回路プログラム種類のコンボボックスがフォーカスを失った時の処理
    '============================================================================
    '   プロシージャ名   ｡｡｡｡  Combo_Function_Leave
    '   機能   ｡｡｡｡  回路プログラム種類のコンボボックスがフォーカスを失った時の処理
    '   関連プロシージャ  無し
    '   注意事項   ｡｡｡｡  無し
    '   履歴   ｡｡｡｡  '98/05/20  　新規作成  （）
    '============================================================================
    Private Sub Combo_Function_Leave(eventSender As Object, eventArgs As EventArgs)

        If ForceSelectFlg Then
            ForceSelectFlg = False
            Exit Sub
        End If
        Dim index As Short = CShort(Combo_Function.IndexOf(CType(eventSender, ComboBox)))
        ' 回路のプログラムがSignal以外の場合
        If CircuitMode(index + 1).Mode <> enumMode.None Then
            If Combo_Function(index).SelectedIndex = CircuitMode(index + 1).Mode Then
                ErrReturnFlg = False
                ' 設定済みデータの有無
            ElseIf Check_CircuitProgram(CShort(index + 1)) Then
                MsgBox("設定済みのプログラムがあるため、回路のプログラムの種類は変更できません。", MsgBoxStyle.Exclamation, "初期設定")
                ErrReturnFlg = True
                ' Focus returns to the combo, and ErrReturnFlg stops the numeric box's Validating
                ' from taking it back.
                Combo_Function(index).Focus()
                Exit Sub
            End If
        End If
        ' If focus is already inside the numeric box, its own Validating handles the check.
        If Not Text_Function(index).ContainsFocus Then
            If CBool(Check_Text_Function(index)) Then
                ' Set before Select, because moving focus from inside Leave can raise Leave again.
                ForceSelectFlg = True
                Text_Function(index).Select()
            End If
        End If
    End Sub
    '============================================================================
    '   プロシージャ名   ｡｡｡｡  Form_Environment_Load
    '   機能   ｡｡｡｡  コントロールの初期設定をする
    '   関連プロシージャ  無し
    '   注意事項   ｡｡｡｡  無し
    '   履歴   ｡｡｡｡  '98/05/11  　新規作成  （）
    '============================================================================
    Private Sub Form_Environment_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        On Error GoTo DB_err

		' Designer controls are added in circuit order; every handler depends on this order.
		Label_Minus.Add(Me.Label_Minus_0)
		Label_Minus.Add(Me.Label_Minus_1)
		Label_Minus.Add(Me.Label_Minus_2)
		Label_Minus.Add(Me.Label_Minus_3)
		Label_Minus.Add(Me.Label_Minus_4)
		Label_Minus.Add(Me.Label_Minus_5)
		Label_Minus.Add(Me.Label_Minus_6)
		Label_Minus.Add(Me.Label_Minus_7)
		Text_Function.Add(Me.nudTextFunc0)
		Text_Function.Add(Me.nudTextFunc1)
		Text_Function.Add(Me.nudTextFunc2)
		Text_Function.Add(Me.nudTextFunc3)
		Text_Function.Add(Me.nudTextFunc4)
		Text_Function.Add(Me.nudTextFunc5)
		Text_Function.Add(Me.nudTextFunc6)
		Text_Function.Add(Me.nudTextFunc7)

		Combo_Function.Add(Me.Combo_Function_0)
		Combo_Function.Add(Me.Combo_Function_1)
		Combo_Function.Add(Me.Combo_Function_2)
		Combo_Function.Add(Me.Combo_Function_3)
		Combo_Function.Add(Me.Combo_Function_4)
		Combo_Function.Add(Me.Combo_Function_5)
		Combo_Function.Add(Me.Combo_Function_6)
		Combo_Function.Add(Me.Combo_Function_7)
		'コンボイベントリードの回路プログラム種類
		For Each w In Combo_Function
			AddHandler w.SelectedIndexChanged, AddressOf Combo_Function_SelectedIndexChanged
			AddHandler w.Enter, AddressOf Combo_Function_Enter
			AddHandler w.KeyUp, AddressOf Combo_Function_KeyUp
			AddHandler w.Leave, AddressOf Combo_Function_Leave
		Next
		'設定データの値を設定する
        For Each w In T_SettingTable
            ' Setting SelectedIndex raises SelectedIndexChanged, which sets the tooltips and the
            ' enabled state for that circuit.
            Combo_Function(w.CircuitNO - 1).SelectedIndex = w.Program
            ' A PulseTime outside the box's Minimum and Maximum raises an exception, which jumps
            ' to DB_err and skips the remaining rows and the loop below.
            Text_Function(w.CircuitNO - 1).Value = w.PulseTime
        Next

        ' Covers circuits with no row, or whose SelectedIndex did not change and so raised no
        ' event.
        For pi = 0 To 7
            Combo_Enable(CShort(pi))
        Next

DB_exit:
        Exit Sub

DB_err:
        MsgBox(Err.Description, , "Error")
        Resume DB_exit

    End Sub

    '============================================================================
    '   プロシージャ名   ｡｡｡｡  Form_Environment_FormClosing
    '   機能   ｡｡｡｡  回路プログラム種類を確認し、設定データを保存する
    '   関連プロシージャ  メインフォーム
    '   注意事項   ｡｡｡｡  無し
    '   履歴   ｡｡｡｡  '98/05/11  　新規作成  （）
    '============================================================================
    Private Sub Form_Environment_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Dim ip As Short
        ' Checks circuits in order and stops at the first one whose type changed while programs
        ' exist. The close is then cancelled, this form is shown again in place of the main form,
        ' and nothing is saved.
        For ip = 0 To 7
            ' Same rule as Combo_Function_Leave, applied again because the form can close without
            ' the combo losing focus.
            If CircuitMode(ip + 1).Mode <> enumMode.None Then
                If Combo_Function(ip).SelectedIndex <> CircuitMode(ip + 1).Mode Then
                    If Check_CircuitProgram(CShort(ip + 1)) Then
                        ' Swaps back so this form stays visible while the message is shown and the
                        ' close is cancelled.
                        Form_Main.Hide()
                        Me.Show()
                        MsgBox("設定済みのプログラムがあるため、回路のプログラムの種類は変更できません。", MsgBoxStyle.Exclamation, "初期設定")

                        Combo_Function(ip).Focus()
                        e.Cancel = True
                        Exit Sub
                    End If

                End If

            End If

        Next

        ' Closing by the window's close box does not go through Button_Close, so the main form may
        ' still be hidden here.
        If Form_Main.Visible = False Then
            Form_Main.Show()
        End If

        '設定データの値をDBに格納する
        Set_Data()

    End Sub

	''' <summary>
	''' Returns a boxed Boolean that callers pass through CBool; True means the value is out of
	''' range, and the message has already been shown. For example, Timer with 0 passes but Hozi
	''' with 0 fails; None and -1 always pass.
	''' </summary>
	Private Function Check_Text_Function(Index As Short) As Object
		Select Case Combo_Function(Index).SelectedIndex
			Case enumMode.Hozi, enumMode.Chime, enumMode.Repeat
				If Text_Function(Index).Value <= 0 Or Text_Function(Index).Value > 59 Then
					MsgBox("1～59の値を設定してください。", MsgBoxStyle.Exclamation, "初期設定")
					Return True
				End If
			Case enumMode.Timer
				If Text_Function(Index).Value < 0 Or Text_Function(Index).Value > 59 Then
					MsgBox("0～59の値を設定してください。", MsgBoxStyle.Exclamation, "初期設定")
					Return True
				End If
			Case Else
		End Select
		Return False
	End Function

	''' <summary>
	''' Cancelling keeps focus in an out-of-range box, unless a type change was just refused.
	''' </summary>
	Private Sub nudTextFunc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles nudTextFunc1.Validating, nudTextFunc0.Validating, nudTextFunc7.Validating, nudTextFunc6.Validating, nudTextFunc5.Validating, nudTextFunc4.Validating, nudTextFunc3.Validating, nudTextFunc2.Validating
		Dim index As Short = CShort(Text_Function.IndexOf(CType(sender, NumericUpDown)))
		If ErrReturnFlg Then
			Exit Sub
		Else
			If CBool(Check_Text_Function(Index:=index)) Then
				e.Cancel = True
				Exit Sub
			End If
		End If

	End Sub
End Class
