Public Class CloseTests

    ''' <summary>
    ''' Starts a command on the X display Display, which this test starts for itself so that the
    ''' window manager and the keys stay away from the test run's own windows.
    ''' </summary>
    Private Shared Function Start(Command As String, Arguments As String, Display As String) As Process
        Dim Info As New ProcessStartInfo(Command, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Info.EnvironmentVariables("DISPLAY") = Display
        Return Process.Start(Info)
    End Function

    <Fact>
    Public Sub ClosingTheWindowEndsTheProgram()
        Dim Server = Start("Xvfb", "-displayfd 1 -nolisten tcp", "")
        Dim Display As String = ":" + Server.StandardOutput.ReadLine()
        ' Without a window manager nothing closes a window. Openbox runs its startup command once it
        ' manages the display.
        Dim Ready As String = IO.Path.Combine(IO.Path.GetTempPath, "openbox-ready")
        IO.File.Delete(Ready)
        Dim Manager = Start("openbox", "--startup ""touch " + Ready + """", Display)
        Try
            Dim Deadline As Date = Date.Now.AddSeconds(10)
            While Not IO.File.Exists(Ready) AndAlso Date.Now < Deadline
                Threading.Thread.Sleep(50)
            End While
            Dim App = Start("mono", """" + IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App.exe") + """", Display)
            ' A key press on a new display is now and then lost, so Alt+F4 is pressed again, up to
            ' three times, while the program still runs.
            For Press = 1 To 3
                Dim Keys = Start("xdotool", "search --sync --onlyvisible --name ""^DALDENIX Evaluate"" windowactivate --sync sleep 1 key alt+F4", Display)
                Assert.True(Keys.WaitForExit(20000), "xdotool did not end")
                Assert.Equal(0, Keys.ExitCode)
                If App.WaitForExit(3000) Then Exit For
            Next
            Assert.True(App.HasExited, "the program did not end")
            Assert.Equal(0, App.ExitCode)
        Finally
            Manager.Kill()
            Server.Kill()
        End Try
    End Sub

End Class
