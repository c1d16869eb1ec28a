''' <summary>
''' The program run as its users start it, in a process of its own on the test's display. Its
''' windows are found in the X server's list (xwininfo) by the id range of its connection, so that
''' windows of the test process itself are passed over; Click presses one with xdotool.
''' </summary>
Friend Class App
    Implements IDisposable

    Public ReadOnly Running As Process
    Private ReadOnly Client As Long

    Public Sub New()
        Dim before = Windows(False).Select(Function(w) w.Id).ToList
        Running = Start()
        Client = Find("KM/PT プログラム作成", Function(w) Not before.Contains(w.Id)).Id And &HFFE00000L
    End Sub

    Public Shared Function Start() As Process
        Return Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SelleMex.exe") & """") With {.UseShellExecute = False})
    End Function

    Private Shared Function Run(ByVal command As String, ByVal arguments As String) As String
        Dim info As New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        info.EnvironmentVariables("LC_ALL") = "C.UTF-8"
        Using p = Process.Start(info)
            Return p.StandardOutput.ReadToEnd
        End Using
    End Function

    ''' <summary>
    ''' The named windows, with their ids; with viewable, only those on screen.
    ''' </summary>
    Private Shared Function Windows(ByVal viewable As Boolean) As IEnumerable(Of (Id As Long, Name As String))
        Return From m In Text.RegularExpressions.Regex.Matches(Run("xwininfo", "-root -tree"), "^\s*0x(\w+) ""([^""]*)"":", Text.RegularExpressions.RegexOptions.Multiline).Cast(Of Text.RegularExpressions.Match)
               Let w = (Id:=Convert.ToInt64(m.Groups(1).Value, 16), Name:=m.Groups(2).Value)
               Where Not viewable OrElse Run("xwininfo", "-id " & w.Id).Contains("IsViewable")
               Select w
    End Function

    ''' <summary>
    ''' Waits up to 20 seconds for a window on screen called name that fits.
    ''' </summary>
    Private Shared Function Find(ByVal name As String, ByVal fits As Func(Of (Id As Long, Name As String), Boolean)) As (Id As Long, Name As String)
        Dim until = Date.Now.AddSeconds(20)
        Do
            Dim found = Windows(True).Where(Function(w) w.Name = name AndAlso fits(w)).ToList
            If found.Any Then Return found.First
            If Date.Now > until Then Throw New TimeoutException("No window " & name & " among " & String.Join(", ", Windows(True).Select(Function(w) w.Name)))
            Threading.Thread.Sleep(200)
        Loop
    End Function

    ''' <summary>
    ''' Waits for the program's window called name, and returns its id.
    ''' </summary>
    Public Function WaitFor(ByVal name As String) As Long
        Return Find(name, Function(w) (w.Id And &HFFE00000L) = Client).Id
    End Function

    Public Sub Click(ByVal name As String)
        Process.Start("xdotool", "mousemove --window " & WaitFor(name) & " 10 10 click 1").WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Running.HasExited Then Running.Kill()
        Running.WaitForExit()
    End Sub
End Class
