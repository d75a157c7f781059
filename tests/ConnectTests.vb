''' <summary>
''' Connects the form to a board on a pseudo-terminal and checks, step by step, that the board's
''' answers and detect changes reach the form's boxes, label, chart and queues. Most tests hand
''' WhileConnected a step function that takes the Board and the form and yields conditions, and the
''' steps after each Yield are meant to run once that condition holds. The expected values follow
''' the state Device starts with: version 1.00, approach 100, leave 150, AD 512, awake, command
''' thresholds and no detect. The last two tests open the line with Device.OpenLine and write the
''' board's frames themselves.
''' </summary>
Public Class ConnectTests

    Private Const Port As String = "/dev/ttyACM91"

    ''' <summary>
    ''' Splits a control's text into its CRLF-ended lines and drops the piece after the final CRLF,
    ''' so "a"+CRLF+"b"+CRLF gives {"a", "b"} and an empty text gives no line at all.
    ''' </summary>
    Private Shared Function Lines(Form As Form, Name As String) As String()
        Return Find(Form, Name).Text.Split({vbCrLf}, StringSplitOptions.None).Reverse.Skip(1).Reverse.ToArray
    End Function

    <Fact>
    Public Sub ConnectShowsTheBoardsState()
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                Dim Count As Integer
                Assert.Equal("1.00", Find(Form, "txtVer").Text)
                Assert.Equal("100", Find(Form, "txtThreshP").Text)
                Assert.Equal("150", Find(Form, "txtThreshM").Text)
                Assert.Equal("Wake", Find(Form, "txtQueryMode").Text)
                Assert.Equal("Command", Find(Form, "txtQueryThreshMode").Text)
                ' Reading the count now and waiting for it to grow checks that the form goes on
                ' counting after the connect answers are shown.
                Count = CInt(Find(Form, "lblCount").Text)
                Yield Function() CInt(Find(Form, "lblCount").Text) > Count
            End Function)
    End Sub

    <Fact>
    Public Sub DistancesTurnTheLabelAndChartTheSteps()
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                Dim Label = Find(Form, "lblDetect")
                Dim Chart As Chart = Find(Form, "chartDetect")
                ' Reads the Y value of each chart point; Single throws unless the chart holds
                ' exactly one series.
                Dim Detect = Function() Chart.Series.Single.Points.Select(Function(P) P.YValues(0))
                ' Device turns 50 cm, at most the approach threshold 100, into C; then 200 cm,
                ' beyond the leave threshold 150, turns C into L and, a second time, L into N.
                Board.Distance(50)
                Yield Function() Label.Text = "Approaching"
                Assert.Equal(Color.Lime, Label.BackColor)
                Board.Distance(200)
                Yield Function() Label.Text = "Leaving"
                Assert.Equal(Color.Salmon, Label.BackColor)
                Board.Distance(200)
                Yield Function() Label.Text = "No detect"
                Assert.Equal(Color.White, Label.BackColor)
                ' The answer to @Q1? gave the first pair; each change adds the old and the new
                ' value at one time.
                Assert.Equal({0.0, 0, 0, 1, 1, -1, -1, 0}, Form.DetectQueue.Select(Function(P) P(1)))
                ' Entries 2 and 3 are the old and new value of the first change, 0 then 1, and
                ' carry the same time in element 0.
                Assert.Equal(Form.DetectQueue(2)(0), Form.DetectQueue(3)(0))
                ' The chart's points are waited for on their own: ten are expected, the last at X
                ' 10.
                Yield Function() Detect().Count = 10
                Assert.Equal({0.0, 0, -1, -1, 1, 1, 0, 0, 0, 0}, Detect())
                Assert.Equal(10, Chart.Series(0).Points.Last.XValue)

                ' Choosing the 0.5 time scale is expected to empty the queue and restart the
                ' chart, which then holds two points with the X axis ending at 0.5.
                CType(Find(Form, "cmbTimeScale"), ComboBox).SelectedItem = "0.5"
                Yield Function() Form.DetectQueue.Count = 0
                Yield Function() Detect().Count = 2
                Assert.Equal(0.5, Chart.ChartAreas(0).AxisX.Maximum)
                Assert.Equal(0.5, Chart.Series(0).Points.Last.XValue)
            End Function)
    End Sub

    <Fact>
    Public Sub QueryButtonsShowWhatTheBoardHoldsNow()
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                ' Emptying the boxes first makes the wait below hold only once every query
                ' button's answer has been written anew.
                Dim Boxes = {"lblDetect", "txtQueryMode", "txtQueryThreshMode", "txtThreshP", "txtThreshM", "txtQueryThreshAD"}
                Board.Distance(50)
                Yield Function() Find(Form, "lblDetect").Text = "Approaching"
                For Each Box In Boxes
                    Find(Form, Box).Text = ""
                Next
                For Each Button In {"cmdQueryDetect", "cmdQueryMode", "cmdQueryThreshMode", "cmdQueryThreshP", "cmdQueryThreshN", "cmdQueryThreshAD"}
                    Click(Form, Button)
                Next
                Yield Function() Boxes.All(Function(Box) Find(Form, Box).Text <> "")
                ' These are the answers Device gives: C after 50 cm, @T while awake, @SC in
                ' command mode, then 100, 150 and 512.
                Assert.Equal({"Approaching", "Wake", "Command", "100", "150", "512"}, Boxes.Select(Function(Box) Find(Form, Box).Text))
            End Function)
    End Sub

    <Fact>
    Public Sub ModeButtonsChangeTheBoard()
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                Dim Label = Find(Form, "lblDetect")
                ' The two queries read back the modes the first two buttons set; the
                ' threshold-mode answer is the one waited for.
                Click(Form, "cmdSleepMode")
                Click(Form, "cmdThreshAnalog")
                Click(Form, "cmdQueryMode")
                Click(Form, "cmdQueryThreshMode")
                Yield Function() Find(Form, "txtQueryThreshMode").Text = "Analog"
                Assert.Equal("Sleep", Find(Form, "txtQueryMode").Text)
                Assert.Equal("Sleep mode", Label.Text)
                ' Asleep, the board does not detect.
                Board.Distance(50)
                ' Device ignores distances while asleep, so the state stays N; the pause gives any
                ' change time to arrive, so that the query after waking would show it.
                Dim Seen As Date = Date.Now.AddMilliseconds(300)
                Yield Function() Date.Now > Seen
                Click(Form, "cmdDetectMode")
                Click(Form, "cmdThreshCommand")
                Click(Form, "cmdQueryMode")
                Click(Form, "cmdQueryThreshMode")
                Yield Function() Find(Form, "txtQueryThreshMode").Text = "Command"
                Assert.Equal("Wake", Find(Form, "txtQueryMode").Text)
                ' Emptied so that the wait below can tell the query's answer from text already
                ' shown.
                Label.Text = ""
                Click(Form, "cmdQueryDetect")
                Yield Function() Label.Text <> ""
                Assert.Equal("No detect", Label.Text)
            End Function)
    End Sub

    <Fact>
    Public Sub TypedThresholdsReachTheBoard()
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                Dim Label = Find(Form, "lblDetect")
                ' Each text change is expected to send its threshold, 60 as @SP60 and 300 as
                ' @SM300; 6a is not a number, so nothing more is sent and @SM300 stays the last
                ' sent line.
                Find(Form, "txtThreshP").Text = "60"
                Find(Form, "txtThreshM").Text = "300"
                Find(Form, "txtThreshP").Text = "6a"
                Assert.Equal("@SM300", Lines(Form, "lblCmdSend").Last)
                ' 80 cm is beyond the new approach threshold.
                Board.Distance(80)
                Dim Seen As Date = Date.Now.AddMilliseconds(300)
                Yield Function() Date.Now > Seen
                Label.Text = ""
                Click(Form, "cmdQueryDetect")
                Yield Function() Label.Text <> ""
                Assert.Equal("No detect", Label.Text)
                ' 50 cm is within 60, so the state turns C; 200 cm then keeps it C, as only a
                ' distance beyond 300 leaves, and 400 cm turns it L.
                Board.Distance(50)
                Yield Function() Label.Text = "Approaching"
                ' 200 cm is within the new leave threshold.
                Board.Distance(200)
                Board.Distance(400)
                Yield Function() Label.Text = "Leaving"
                ' The first pair comes from connecting and the second from the queried answer,
                ' which adds 0 and 0 though nothing changed; then come N to C and C to L.
                Assert.Equal({0.0, 0, 0, 0, 0, 1, 1, -1}, Form.DetectQueue.Select(Function(P) P(1)))
            End Function)
    End Sub

    <Fact>
    Public Sub SentCommandAndAnswerShowInTheListThatKeepsTheLinesThatFit()
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                Find(Form, "txtSendCmd").Text = "@V?"
                Click(Form, "cmdSendCmd")
                Yield Function() Lines(Form, "lblCmdReceive").Last = "@V1.00"
                Dim Sent = Lines(Form, "lblCmdSend")
                ' The sent list holds an empty line on the answer's row, which keeps the sent and
                ' received lists the same length.
                Assert.Equal({"@V?", ""}, Sent.Skip(Sent.Length - 2))
                Dim Time = Find(Form, "lblcmdTime")
                ' The time list keeps one line fewer than fit at Font.Size + 3 pixels a line: a
                ' label 200 high with a 9-point font gives Int(200 / 12) - 1 = 15 lines.
                Assert.Equal(Int(Time.Height / (Time.Font.Size + 3)) - 1, Lines(Form, "lblcmdTime").Length)
                Assert.Equal(Sent.Length, Lines(Form, "lblCmdReceive").Length)
            End Function)
    End Sub

    <Fact>
    Public Sub DisconnectEndsTheSessionAndConnectWorksAgain()
        Using New Board(Port)
            Dim Form = Session.Open(Port)
            Assert.True(Run(Form, Function() {Connected(Form)}))
            ' After Run the form has disconnected: the port is closed, the graph hidden and the
            ' button reads Connect again.
            Assert.False(Form.IsOpen)
            Assert.False(Find(Form, "tlpGraph").Visible)
            Assert.Equal("Connect", Find(Form, "cmdConnect").Text)
            Dim Ports As ComboBox = Find(Form, "cmbSerialPort")
            ' A second board linked while disconnected is expected to show up in the port list and
            ' be selected by itself.
            Using New Board("/dev/ttyACM92")
                WaitFor(Function() Ports.Items.Contains("/dev/ttyACM92"), 5)
                Assert.Equal("/dev/ttyACM92", Ports.SelectedItem)
            End Using
            Ports.SelectedItem = Port
            ' Emptied so that the second connection must fill the AD box again rather than pass on
            ' the first one's value.
            Find(Form, "txtQueryThreshAD").Text = ""
            Assert.True(Run(Form, Function() {Connected(Form)}))
            Form.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub PublicCallsDriveThePortByThemselves()
        Using New Board(Port)
            Dim Form As New DALDENIX_100
            Form.SetPort(Port, 9600)
            Form.Open()
            Assert.True(Form.IsOpen)
            ' Sent straight to the port with no session reading it: Device takes @U as sleep and
            ' answers @Q2? with @U, four bytes with the CRLF, which stay in the port's buffer.
            Form.SendCmd("@U")
            Form.SendCmd("@Q2?")
            WaitFor(Function() Form.Port.BytesToRead >= 4, 5)
            Assert.Equal("@U" + vbCrLf, Form.Port.ReadExisting)
            ' SetPort closes an open port before it changes the settings.
            Form.SetPort(Port, 9600)
            Assert.False(Form.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub FrameSplitAcrossReadsIsJoinedAndBytesBeforeTheAtAreDropped()
        Dim Line As Integer = Device.OpenLine(Port)
        Try
            Dim Form = Session.Open(Port)
            Dim Count As Integer
            Assert.True(Run(Form,
                Iterator Function() As IEnumerable(Of Func(Of Boolean))
                    ' Nothing answers on this line, so the test writes the board's side: this
                    ' piece has two stray bytes before the @ and stops mid-frame, the count is
                    ' waited on so the form reads it first, and the rest must join it as @V1.23.
                    Device.Send(Line, "x?@V1.")
                    Count = CInt(Find(Form, "lblCount").Text)
                    Yield Function() CInt(Find(Form, "lblCount").Text) > Count + 5
                    Device.Send(Line, "23" + vbCrLf)
                    Yield Function() Find(Form, "txtVer").Text <> ""
                    Assert.Equal("1.23", Find(Form, "txtVer").Text)
                End Function))
            Form.Hide()
        Finally
            ' Removes the link that OpenLine made at the port path.
            IO.File.Delete(Port)
        End Try
    End Sub

    <Fact>
    Public Sub ThresholdAnswerThatIsNotANumberEndsTheSession()
        Dim Line As Integer = Device.OpenLine(Port)
        Try
            Dim Form = Session.Open(Port)
            ' The error that ends the session is shown, and the user closes it.
            AnswerMessageBox("", Sub() Return)
            Assert.False(Run(Form,
                Iterator Function() As IEnumerable(Of Func(Of Boolean))
                    ' @SPxyz is not a number; the yielded condition never holds, so Run gives
                    ' False once the session ends, and the raw text still lands in the box.
                    Device.Send(Line, "@SPxyz" + vbCrLf)
                    Yield Function() False
                End Function))
            Assert.Equal("xyz", Find(Form, "txtThreshP").Text)
            Assert.False(Form.IsOpen)
            Assert.False(Find(Form, "tlpGraph").Visible)
            Assert.Equal("Connect", Find(Form, "cmdConnect").Text)
            Form.Hide()
        Finally
            IO.File.Delete(Port)
        End Try
    End Sub

End Class
