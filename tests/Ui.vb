''' <summary>
''' Drives the program's forms as a user does. Run carries out a test's steps on a thread of their
''' own with the tables emptied, and a timer on that thread answers each modal window that the
''' steps open (message box, file dialog or one of the program's dialogs) with the next answer
''' queued. An unexpected window fails the test.
''' </summary>
Friend Class Ui
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Seen As New HashSet(Of Form)
    Private Failure As Exception

    ''' <summary>
    ''' The texts of the message boxes shown, in order.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' The program's default form instances on this thread, as its own code reaches them.
    ''' </summary>
    Public ReadOnly Property Forms As SelleMex.My.MyProject.MyForms
        Get
            Return SelleMex.My.MyProject.Forms
        End Get
    End Property

    Public Shared Function Run(ByVal steps As Action(Of Ui)) As Ui
        Dim ui As New Ui
        Dim thread As New Threading.Thread(Sub() ui.RunSteps(steps))
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        If Not thread.Join(120000) Then Throw New TimeoutException("The steps did not finish: " & String.Join(" / ", ui.Messages))
        If ui.Failure IsNot Nothing Then Throw New Exception(ui.Failure.Message & " Messages: " & String.Join(" / ", ui.Messages), ui.Failure)
        Return ui
    End Function

    Private Sub RunSteps(ByVal steps As Action(Of Ui))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
        Try
            M_Data.T_SettingTable.Clear()
            M_Data.T_WeekTable.Clear()
            M_Data.T_YearTable.Clear()
            M_Data.T_YearETable.Clear()
            steps(Me)
            If Answers.Count > 0 Then Throw New Exception(Answers.Count & " answers were not asked for.")
        Catch ex As Exception
            Failure = If(Failure, ex)
        Finally
            timer.Stop()
            ' Disposing raises no FormClosing, so the main menu's End is not reached.
            For Each f In Application.OpenForms.Cast(Of Form).ToList
                f.Dispose()
            Next
        End Try
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(w) Not w.InvokeRequired).ToList
            ' After a failure the steps' dialogs are closed, so that the steps end.
            If Failure IsNot Nothing AndAlso f.Modal Then f.Dispose()
            If f.Visible AndAlso f.Modal AndAlso Seen.Add(f) Then
                Dim text = MessageText(f)
                If text IsNot Nothing Then Messages.Add(text)
                Dim answer As Action(Of Form) = Sub(w) w.Close()
                If Answers.Count > 0 Then
                    answer = Answers.Dequeue
                Else
                    Failure = If(Failure, New Exception("Unexpected window " & f.Text & ": " & text))
                End If
                ' Answered from the message loop, so that the timer goes on ticking for the windows
                ' the answer opens in turn.
                f.BeginInvoke(Sub()
                                  Try
                                      answer(f)
                                  Catch ex As Exception
                                      Failure = If(Failure, ex)
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets a circuit's program type and time as 初期設定 leaves them.
    ''' </summary>
    Public Shared Sub SetCircuit(ByVal circuit As Integer, ByVal mode As Integer, ByVal time As Integer)
        For Each setting In M_Data.T_SettingTable.Where(Function(s) s.CircuitNO = circuit)
            setting.Program = mode
            setting.PulseTime = time
        Next
        CircuitMode(circuit).Mode = mode
        CircuitMode(circuit).Time = time
    End Sub

    Public Shared Function Week(ByVal circuit As Integer, ByVal yobi As Integer, ByVal h As Integer, ByVal m As Integer, Optional ByVal s As Integer = 0, Optional ByVal chime As Integer = 0,
                                Optional ByVal special As Integer = 0) As M_Data.WeekRecord
        Return New M_Data.WeekRecord With {.CircuitNO = circuit, .YobiON = yobi, .TimeONH = h, .TimeONM = m, .TimeONS = s, .ChimeNO = chime, .SpecialNO = special}
    End Function

    Private Shared Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(f)))
    End Function

    ''' <summary>
    ''' Answers the next message box with result, which must be one of its buttons.
    ''' </summary>
    Public Sub Reply(ByVal result As MsgBoxResult)
        Answers.Enqueue(Sub(f)
                            Dim buttons = f.GetType.GetField("msgbox_buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f).ToString
                            Assert.Contains(CType(result, DialogResult).ToString, buttons)
                            f.DialogResult = CType(result, DialogResult)
                        End Sub)
    End Sub

    ''' <summary>
    ''' Types path into the next file dialog and presses its open or save button.
    ''' </summary>
    Public Sub ChooseFile(ByVal path As String)
        Answers.Enqueue(Sub(f)
                            Descendants(f).OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = path
                            CType(f.AcceptButton, Button).PerformClick()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Hands the next dialog, of the program's own, to steps, which fill it in and press its buttons.
    ''' </summary>
    Public Sub Dialog(Of T As Form)(ByVal steps As Action(Of T))
        Answers.Enqueue(Sub(f) steps(DirectCast(f, T)))
    End Sub

    Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function
End Class
