''' <summary>The program started as its own process from the build output, driven with xdotool.</summary>
Public Class StartTests

    Private ReadOnly Existing As New HashSet(Of String)

    Private Shared Function XDo(ByVal Arguments As String) As String
        Dim Run As Process = Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Output As String = Run.StandardOutput.ReadToEnd()
        Run.WaitForExit()
        Return Output.Trim()
    End Function

    ''' <summary>The started program's visible windows with exactly this name.</summary>
    Private Function Visible(ByVal Name As String) As String()
        Return XDo("search --onlyvisible --name ""^" & Name & "$""").Split(ControlChars.Lf).Where(Function(w) w <> "" AndAlso Not Existing.Contains(w)).ToArray()
    End Function

    Private Shared Sub WaitUntil(ByVal Condition As Func(Of Boolean))
        For i As Integer = 1 To 100
            If Condition() Then Return
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException()
    End Sub

    Private Shared Sub Click(ByVal Window As String, ByVal X As Integer, ByVal Y As Integer)
        XDo("mousemove --window " & Window & " " & X & " " & Y & " click 1")
        Threading.Thread.Sleep(500)
    End Sub

    ''' <summary>Starts the program in the current folder and waits for its licence reminder.</summary>
    Private Function Launch() As Process
        Existing.UnionWith(XDo("search --name """"").Split(ControlChars.Lf))
        Dim Program As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HazardTrackingSystem.exe") & """") With {
            .UseShellExecute = False, .WorkingDirectory = Directory.GetCurrentDirectory(), .RedirectStandardOutput = True})
        WaitUntil(Function() Visible("Licence").Length = 1)
        Return Program
    End Function

    ''' <summary>Leaves the reminder by its return button, the one window with this name while the
    ''' main form is still hidden, and returns the main window once it shows.</summary>
    Private Function ReturnToProgram() As String
        Click(Visible("Hazard Tracking System")(0), 20, 10)
        WaitUntil(Function() Visible("Licence").Length = 0 AndAlso Visible("Hazard Tracking System").Length = 1)
        Return Visible("Hazard Tracking System")(0)
    End Function

    <Fact>
    Public Sub StartShowsTheReminderThenTheMainWindowAndCountsTheRun()
        FreshFolder()
        Dim Before As String = RunCount()
        Dim Program As Process = Launch()
        Try
            Assert.Equal(CStr(CInt(Before) + 1), RunCount())
            ReturnToProgram()
            Assert.False(Program.HasExited)
        Finally
            If Not Program.HasExited Then Program.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        FreshFolder()
        Dim Program As Process = Launch()
        Try
            Dim Main As String = ReturnToProgram()
            Assert.False(Program.HasExited)
            ' Site Management, then Exit, the last item of its menu.
            Click(Main, 50, 10)
            Click(Main, 30, 117)
            Assert.True(Program.WaitForExit(10000))
        Finally
            If Not Program.HasExited Then Program.Kill()
        End Try
    End Sub

End Class
