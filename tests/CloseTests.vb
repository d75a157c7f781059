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

    ''' <summary>
    ''' Runs xdotool with Arguments on Display and returns the lines it prints, or Nothing when it
    ''' fails or does not end within Seconds, as a search that waits for a window does not while
    ''' none shows.
    ''' </summary>
    Private Shared Function XDo(Arguments As String, Display As String, Optional Seconds As Integer = 20) As String()
        Dim Tool = Start("xdotool", Arguments, Display)
        If Not Tool.WaitForExit(Seconds * 1000) Then
            Tool.Kill()
            Return Nothing
        End If
        If Tool.ExitCode <> 0 Then Return Nothing
        Return Tool.StandardOutput.ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' A window of this process laid out as a window of the program whose client area is Size, with
    ''' the session's controls shown, so that it tells where each control of that window lies.
    ''' </summary>
    Private Shared Function LaidOut(Size As Size) As DALDENIX_100
        Dim Form As New DALDENIX_100
        Form.Show()
        Form.WindowState = FormWindowState.Normal
        Form.ClientSize = Size
        Find(Form, "tlpGraph").Visible = True
        Return Form
    End Function

    ''' <summary>
    ''' Clicks the named control in Window where Layout, laid out as Window is, has it.
    ''' </summary>
    Private Shared Sub ClickIn(Window As String, Layout As Form, Name As String, Display As String)
        Dim Control = Find(Layout, Name)
        Dim Centre = Layout.PointToClient(Control.PointToScreen(New Point(Control.Width \ 2, Control.Height \ 2)))
        Assert.NotNull(XDo("mousemove --window " + Window + " --sync " & Centre.X & " " & Centre.Y & " click 1", Display))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowEndsTheProgramAndClosesItsLog()
        Dim FileName As String = IO.Path.GetTempPath + "closed.csv"
        IO.File.Delete(FileName)
        ' The window is about 1600 pixels wide; on a smaller screen the save buttons are off it.
        Dim Server = Start("Xvfb", "-displayfd 1 -nolisten tcp -screen 0 1920x1080x24", "")
        Dim Display As String = ":" + Server.StandardOutput.ReadLine()
        ' Without a window manager nothing closes a window. Openbox runs its startup command once it
        ' manages the display.
        Dim Ready As String = IO.Path.Combine(IO.Path.GetTempPath, "openbox-ready")
        IO.File.Delete(Ready)
        Dim Manager = Start("openbox", "--startup ""touch " + Ready + """", Display)
        Try
            WaitFor(Function() IO.File.Exists(Ready), 10)
            Using New Board("/dev/ttyACM93")
                Dim App = Start("mono", """" + IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App.exe") + """", Display)
                Const Title As String = " --onlyvisible --name ""^DALDENIX Evaluate"""
                ' The window is shown and hidden again as the form is maximized, so it is looked up
                ' until its size can be read.
                Dim Window As String = Nothing
                Dim Geometry As String() = Nothing
                For Attempt = 1 To 5
                    Window = XDo("search --sync" + Title, Display)?.Last
                    Threading.Thread.Sleep(1000)
                    Geometry = XDo("getwindowgeometry --shell " + Window, Display)
                    If Geometry IsNot Nothing Then Exit For
                Next
                Dim Values = Geometry.ToDictionary(Function(L) L.Split("="c)(0), Function(L) CInt(L.Split("="c)(1)))
                Dim Layout = LaidOut(New Size(Values("WIDTH"), Values("HEIGHT")))
                ClickIn(Window, Layout, "cmdConnect", Display)
                ' The save buttons show with the session; a click before they do is lost and is
                ' made again.
                For Attempt = 1 To 3
                    Threading.Thread.Sleep(1000)
                    ClickIn(Window, Layout, "cmdSaveDetect", Display)
                    If XDo("search --sync --onlyvisible --name ""^Save As$""", Display, 3) IsNot Nothing Then Exit For
                Next
                Layout.Hide()
                Assert.NotNull(XDo("type --delay 10 " + FileName, Display))
                Assert.NotNull(XDo("key Return", Display))
                WaitFor(Function() IO.File.Exists(FileName), 10)
                ' A key press on a new display is now and then lost, so Alt+F4 is pressed again, up
                ' to three times, while the program still runs.
                For Press = 1 To 3
                    Assert.NotNull(XDo("windowactivate --sync " + Window + " sleep 1 key alt+F4", Display))
                    If App.WaitForExit(3000) Then Exit For
                Next
                Assert.True(App.HasExited, "the program did not end")
                Assert.Equal(0, App.ExitCode)
            End Using
        Finally
            Manager.Kill()
            Server.Kill()
        End Try
        ' The header, written when the log started, reached the file as the window closed.
        Assert.Equal("Initial Status", IO.File.ReadAllLines(FileName)(1))
    End Sub

End Class
