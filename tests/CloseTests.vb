Public Class CloseTests

    Private Shared Function Start(Command As String, Arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(Command, Arguments) With {.UseShellExecute = False, .RedirectStandardError = True})
    End Function

    <Fact>
    Public Sub ClosingTheWindowEndsTheProgram()
        ' Without a window manager nothing closes a window.
        Dim Manager = Start("openbox", "")
        Try
            Dim App = Start("mono", """" + IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App.exe") + """")
            Dim Keys = Start("xdotool", "search --sync --name ""^DALDENIX"" windowactivate --sync key alt+F4")
            Assert.True(Keys.WaitForExit(20000))
            Assert.Equal(0, Keys.ExitCode)
            Assert.True(App.WaitForExit(10000))
            Assert.Equal(0, App.ExitCode)
        Finally
            Manager.Kill()
        End Try
    End Sub

End Class
