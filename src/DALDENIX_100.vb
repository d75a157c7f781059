' A Windows Forms window that talks to a sensor device over a serial port, sends text commands,
' shows each reply and draws the detection state over time. Clicking Connect runs Connect, a loop
' on the UI thread that keeps the window responsive with DoEvents; a second click sets a flag that
' ends that loop, and cmdConnect_Click then tears the session down. Read1Byte builds reply frames
' from @ to CRLF into CmdQueue, and Connect takes one frame per pass to update fields, labels and
' the Detect property. Detect records each state change in DetectQueue, which Connect redraws as a
' line each pass. AddCmd keeps a scrolling history of sent and received commands and, in one of
' the two log modes, writes it to a CSV file opened by WriteLogStart.
Imports System.Threading

Public Class DALDENIX_100

    Public Port As New System.IO.Ports.SerialPort '// パソコンと USB で接続している mbed のデバイス番号
    Public SerialPortNames() As String '// シリアルポートのリスト
    ''' <summary>
    ''' Complete reply frames with their CRLF removed, filled by Read1Byte and emptied one frame per
    ''' pass of the Connect loop.
    ''' </summary>
    Public CmdQueue As New Queue(Of String)
    ''' <summary>
    ''' Entries of [seconds since T0, state], oldest at the front; the Detect setter adds them in
    ''' pairs and Connect drops those too old to plot.
    ''' </summary>
    Public DetectQueue As New Queue(Of Double())

    ''' <summary>
    ''' T0 is reset when Connect starts and is the zero for chart times and the command history;
    ''' T0Log is reset by WriteLogHeader and is the zero for log times.
    ''' </summary>
    Public T0 As DateTime
    Public T0Log As DateTime
    ''' <summary>
    ''' Holds 1, 0 or -1, the same values the chart's Y axis labels as Approaching, No detect and
    ''' Leaving.
    ''' </summary>
    Public StatDetect As Integer '現在のDetect状態Sync
    Public FlgDetectMode As Boolean 'DetectModeにあることを示すフラグ。DEtect状態が常にあることが後でわかった
    Public FlgAnalogThresh As Integer 'THreshModeがANAlogにあるときのフラグ
    Public ThreshP As Integer 'Approach THresh
    Public ThreshM As Integer 'Leave Thresh
    Public ThreshAD As Integer 'AD Value from OBLANOR4265
    Public Ver As String

    ''' <summary>
    ''' Cleared while Connect writes a threshold it received into a text box, so the TextChanged
    ''' handler does not send it back to the device.
    ''' </summary>
    Private FlgtxtThreshPEnable As Boolean
    Private FlgtxtThreshMEnable As Boolean

    ''' <summary>
    ''' Set by a second Connect-button click while a session is running; the Connect loop checks it
    ''' before each pass.
    ''' </summary>
    Private FlgCmdDisConnect As Boolean = False

    ''' <summary>
    ''' Parallel queues, one entry per sent or received command, trimmed together in AddCmd so row i
    ''' of each label describes the same command.
    ''' </summary>
    Private CQTime As New Queue(Of String)
    Private CQTx As New Queue(Of String)
    Private CQRx As New Queue(Of String)

    Private FlgLog As Integer = 0 '0:NoLog, 1:Save detect result only, 2: Save all commands
    Private FnLog As String 'ファイル名
    Private Logs As System.IO.StreamWriter

    ''' <summary>
    ''' Read1Byte's frame state: whether an @ has been seen and the characters gathered since then.
    ''' </summary>
    Private FlgCmdStart As Boolean = False
    Private CmdBuf As String

    'Lifetime を 10 秒とする（言い換えると 10 秒分の履歴がグラフに残る）
    Const TimeScaleInit As Double = 10 'Initial value of Time scale


    ''' <summary>
    ''' InitTimeTable must run before InitGraph, which reads cmbTimeScale.Text for the X-axis
    ''' maximum.
    ''' </summary>
    Private Sub DALDENIX_100_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitTimeTable()
        InitGraph()
        SetSerialPortList()

        AddHandler TableLayoutPanel11.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel12.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel13.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel14.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel15.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel16.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel17.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel18.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel19.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel20.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel21.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel22.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel23.CellPaint, AddressOf TableLayoutPanel_CellPaint
        AddHandler TableLayoutPanel24.CellPaint, AddressOf TableLayoutPanel_CellPaint

        FlgtxtThreshPEnable = True
        FlgtxtThreshMEnable = True

        ' While disconnected, the timer rescans the serial ports; cmdConnect_Click stops it during
        ' a session.
        timPortScan.Enabled = True

    End Sub

    ''' <summary>
    ''' Selects the item nearest TimeScaleInit. With items 5, 10 and 30, the differences are 5, 0
    ''' and 20, so index 1 is chosen; the strict comparison keeps the earlier item on a tie. Each
    ''' item must convert with CDbl.
    ''' </summary>
    Private Sub InitTimeTable()
        Dim DeltaTimeScale As Double
        Dim DeltaMin As Double = Double.PositiveInfinity
        Dim SelectIndex As Integer = 0

        For i = 0 To cmbTimeScale.Items.Count - 1
            DeltaTimeScale = Math.Abs(TimeScaleInit - CDbl(cmbTimeScale.Items(i)))
            If DeltaTimeScale < DeltaMin Then
                DeltaMin = DeltaTimeScale
                SelectIndex = i
            End If
        Next
        cmbTimeScale.SelectedIndex = SelectIndex
    End Sub

    Private Sub cmdConnect_Click(sender As Object, e As EventArgs) Handles cmdConnect.Click
        ' Connect pumps events with DoEvents, so a second click re-enters this handler while the
        ' first call is still inside Connect. The static flag tells the two apart: the re-entrant
        ' call only asks the loop to stop and returns, and the first call then runs the teardown
        ' below.
        Static FlgCmdConnect As Boolean = False

        If FlgCmdConnect Then
            FlgCmdDisConnect = True
            Exit Sub
        Else
            FlgCmdConnect = True
        End If

        tlpGraph.Visible = True
        timPortScan.Enabled = False

        cmdConnect.Text = "Disconnect"
        cmdConnect.ForeColor = Color.Red
        Try
            Call Connect()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Runs after Connect returns or throws. Clearing the queues, a frame left unfinished and the
        ' state makes the next session's replies, chart and command list start empty.
        CmdQueue.Clear()
        CmdBuf = ""
        FlgCmdStart = False
        DetectQueue.Clear()
        StatDetect = 0
        CQTime.Clear()
        CQRx.Clear()
        CQTx.Clear()
        WriteLogEnd()
        If Port.IsOpen Then
            Port.Close()
        End If

        tlpGraph.Visible = False
        timPortScan.Enabled = True
        cmdConnect.Text = "Connect"
        cmdConnect.ForeColor = Color.Black
        FlgCmdConnect = False

    End Sub

    ''' <summary>
    ''' Opens the port chosen in the combo box at 9600 baud, sends the start-up queries, then loops
    ''' until FlgCmdDisConnect is set. Each pass drains the received bytes, lets the UI run, handles
    ''' at most one reply and redraws the chart.
    ''' </summary>
    Private Sub Connect()
        Dim Cmd As String
        Dim DeltaT As Double
        Static Count As Integer = 0
        Dim i, j As Integer, DetectOldest As Integer

        '//　② 接続している mbed が提供しているシリアルポートデバイスを ComboBox に表示し、リスト中より選択できるようにすること。
        '//     最後にリストアップされたポートデバイスを選択すること（図１）。

        '//　④ mbed と DALDENIX の間でやりとりするシリアルポートの設定を行う（詳細は、3 DALDENIX - mbed 間のシリアル通信プロトコル.PDF を参照すること）。

        SetPort(cmbSerialPort.Text, 9600)
        Port.Open()

        '//　コマンドに対する応答を待ち受ける loop に入る。
        '//　⑦ 下記コマンドを OBLANOR4265 に対して発行する（これを連続して発行すると回路がスタックするので、コマンドの発行・応答は必ず 1 つずつ行うこと）。
        T0 = System.DateTime.Now

        ' Sent after T0 is set, so the history shows their times from zero; their replies build up
        ' in the port buffer until the loop reads them.
        Call InitCmds()

        ' A previous session ends with this flag True, so it must be cleared before the loop
        ' starts.
        FlgCmdDisConnect = False
        Do While Not FlgCmdDisConnect
            '//　 1 応答受け取る
            '//　 2 検知状態を取得する（コマンドの応答があった場合は、検知結果を保持する。そのときの時刻も保持しておく）。
            '//　 3 ⑦で保持された情報をグラフに反映させる。
            '//　 4 処理回数をカウントする（コマンドに対する応答を待ち受ける時間を保証するため）

            '応答を1キャラクタずつReadする
            While Port.BytesToRead > 0
                Call Read1Byte()
            End While

            ' Count is static, so it keeps counting across sessions rather than restarting at
            ' zero.
            Count += 1
            lblCount.Text = Count.ToString
            ' This is where button clicks, threshold edits and the disconnect click run during a
            ' session; they write to the open port through SendCmd.
            Application.DoEvents()

            '  1 コマンドの応答を解釈する
            If CmdQueue.Count > 0 Then
                Cmd = CmdQueue.Dequeue
                Call AddCmdRx(Cmd)
                Select Case Cmd
                    Case "@C"   '検知あり
                        ' Assigning through the property, not StatDetect, records the change in
                        ' DetectQueue and the log.
                        Detect = 1
                    Case "@N"   '検知なし
                        Detect = 0
                    Case "@L"   '離れたことの応答
                        Detect = -1

                    Case "@T"   'Detect mode (Wake up)
                        ' The label is reset only when leaving sleep mode, so a wake reply does
                        ' not overwrite a detection already shown.
                        If Not FlgDetectMode Then
                            lblDetect.Text = "No detection"
                            lblDetect.BackColor = Color.White
                        End If
                        FlgDetectMode = True
                        txtQueryMode.Text = "Wake"
                    Case "@U"   'Sleep mode
                        FlgDetectMode = False
                        txtQueryMode.Text = "Sleep"
                        lblDetect.Text = "Sleep mode"
                        lblDetect.BackColor = Color.LightGray

                    Case "@SA"
                        FlgAnalogThresh = -1
                        txtQueryThreshMode.Text = "Analog"
                    Case "@SC"
                        FlgAnalogThresh = 0
                        txtQueryThreshMode.Text = "Command"

                    Case Else
                        ' Prefix replies carry a value after the prefix: "@SP120" shows "120" and
                        ' sets ThreshP to 120.
                        If Cmd.StartsWith("@SP") Then
                            ' The text is assigned with FlgtxtThreshPEnable cleared, so that
                            ' txtThreshP_TextChanged does not send the value back as an @SP set
                            ' command. A payload that is not an integer makes Parse throw, which
                            ' leaves Connect and ends the session through the teardown in
                            ' cmdConnect_Click.
                            FlgtxtThreshPEnable = False
                            txtThreshP.Text = Cmd.Substring(3)
                            FlgtxtThreshPEnable = True
                            ThreshP = Integer.Parse(txtThreshP.Text)
                        End If
                        If Cmd.StartsWith("@SM") Then
                            FlgtxtThreshMEnable = False
                            txtThreshM.Text = Cmd.Substring(3)
                            FlgtxtThreshMEnable = True
                            ThreshM = Integer.Parse(txtThreshM.Text)
                        End If
                        ' The AD value from an @SV reply is shown and stored without affecting
                        ' either threshold field.
                        If Cmd.StartsWith("@SV") Then
                            txtQueryThreshAD.Text = Cmd.Substring(3)
                            ThreshAD = Integer.Parse(txtQueryThreshAD.Text)
                        End If

                        ' Everything after the two-character prefix is the version text; @SV
                        ' replies do not match here because they do not begin with "@V".
                        If Cmd.StartsWith("@V") Then
                            txtVer.Text = Cmd.Substring(2)
                            Ver = txtVer.Text
                        End If

                End Select
            End If


            '   2 検知状態を取得する
            '  3 ⑦で保持された情報をグラフに反映させる
            DeltaT = (System.DateTime.Now - T0).TotalSeconds

            With chartDetect.ChartAreas(0)
                .AxisX.Minimum = 0
                .AxisX.Maximum = cmbTimeScale.Text
            End With

            With chartDetect.Series(0)
                ' The series is rebuilt from scratch on every pass.
                .Points.Clear()
            End With

            j = 0

            With chartDetect.Series(0)
                ' The current state anchors X = 0. DetectOldest ends as the value of the oldest
                ' plotted point, which is then carried to the right edge of the axis.
                .Points.AddXY(0, StatDetect)
                DetectOldest = StatDetect
            End With

            ' Walks from newest to oldest. Entries younger than the scale are plotted and the
            ' others are counted in j. With a scale of 10, DeltaT 25 and entries at 12, 12, 18,
            ' 18, the ages are 13, 13, 7, 7, so two points are plotted, j is 2 and DetectOldest
            ' takes the value of the entry at 18 that is nearest the front.
            For i = DetectQueue.Count - 1 To 0 Step -1
                If (DeltaT - DetectQueue(i)(0) < cmbTimeScale.Text) Then
                    With chartDetect.Series(0)
                        .Points.AddXY(DeltaT - DetectQueue(i)(0), DetectQueue(i)(1))
                        DetectOldest = DetectQueue(i)(1)
                    End With
                Else
                    j += 1
                End If

            Next


            With chartDetect.Series(0)
                ' Extends the line to the right edge at the value of the oldest point plotted.
                .Points.AddXY(CDbl(cmbTimeScale.Text), DetectOldest)
            End With
            'Queueの後ろのほうを古い時刻にすると便利がよい
            'グラフに不要な古いデータを捨てる
            For i = 0 To j - 1
                DetectQueue.Dequeue()
            Next
        Loop
    End Sub


    ''' <summary>
    ''' Start-up queries, answered through Connect's reply handling. Each SendCmd pauses 30 ms, so
    ''' this takes about 210 ms before the loop begins reading.
    ''' </summary>
    Private Sub InitCmds()
        SendCmd("@V?")
        SendCmd("@Q1?")
        SendCmd("@Q2?")
        SendCmd("@Q6?")
        SendCmd("@SP?")
        SendCmd("@SM?")
        SendCmd("@SV?")
    End Sub


    ''' <summary>
    ''' Configures the single chart area and series that Connect redraws, so Connect's ChartAreas(0)
    ''' and Series(0) depend on the setup here.
    ''' </summary>
    Private Sub InitGraph()
        ' Each label spans one unit centred on a detection value: 1 Approaching, 0 No detect, -1
        ' Leaving.
        Dim LabelApproach As New DataVisualization.Charting.CustomLabel(0.5, 1.5, "Approaching", 0, DataVisualization.Charting.LabelMarkStyle.Box)
        Dim LabelNoDetect As New DataVisualization.Charting.CustomLabel(-0.5, 0.5, "No detect", 0, DataVisualization.Charting.LabelMarkStyle.LineSideMark)
        Dim LabelLeave As New DataVisualization.Charting.CustomLabel(-1.5, -0.5, "Leaving", 0, DataVisualization.Charting.LabelMarkStyle.SideMark)

        With chartDetect.ChartAreas(0)
            .Axes(0).Title = "Time(sec)"
            .Axes(0).TitleFont = New Font(.Axes(0).TitleFont.FontFamily, 11)
            .Axes(1).Title = ""

            .AxisX.MajorGrid.Enabled = True
            .AxisY.MajorGrid.Enabled = True
            .AxisX.Minimum = 0
            .AxisX.Maximum = cmbTimeScale.Text
            .AxisX.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
            .AxisX.MajorTickMark.TickMarkStyle = DataVisualization.Charting.TickMarkStyle.AcrossAxis
            .AxisX.MajorGrid.Enabled = False


            ' The range of -1.5 to 1.5 leaves half a unit of space above and below the three state
            ' values.
            .AxisY.Minimum = -1.5
            .AxisY.Maximum = 1.5
            .AxisY.MajorTickMark.Interval = 1
            .AxisY.MajorTickMark.IntervalOffset = 0.5
            .AxisY.MajorTickMark.TickMarkStyle = DataVisualization.Charting.TickMarkStyle.AcrossAxis
            .AxisY.MajorGrid.Enabled = True
            .AxisY.MajorGrid.Interval = 1.5
            .AxisY.LabelStyle.IntervalOffset = 0.5
            .AxisY.LabelStyle.Interval = 1
            .AxisY.CustomLabels.Add(LabelApproach)
            .AxisY.CustomLabels.Add(LabelNoDetect)
            .AxisY.CustomLabels.Add(LabelLeave)

            .AxisX2.Enabled = True
            ' Places the secondary X axis at Y = 1.5, the top of the Y range.
            .AxisX2.Crossing = 1.5
            .BorderDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
        End With

        With chartDetect.Legends(0)
            .Enabled = False
        End With

        ' Any designer-made series is removed, so Series(0) is always this "Detect" line.
        chartDetect.Series.Clear()
        chartDetect.Series.Add("Detect")
        chartDetect.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line

        chartDetect.Titles.Add("Detect result")
        chartDetect.Titles(0).Font = New Font(chartDetect.Titles(0).Font.FontFamily, 11)

        ' A single point at the origin before any data arrives.
        chartDetect.Series(0).Points.AddXY(0, 0)
        chartDetect.Series(0).Color = Color.Blue
        chartDetect.Series(0).BorderWidth = 3

    End Sub


    ''' <summary>
    ''' Sorts by the number at the end of each name, so COM10 follows COM9 rather than COM1, and
    ''' /dev/ttyACM10 follows /dev/ttyACM9. Every name must end in digits, or Integer.Parse throws.
    ''' </summary>
    Private Function GetSerialPortNames() As String()
        ' Returns Nothing when no port exists, so callers test for Nothing rather than an empty
        ' array.
        Dim Str() As String = IO.Ports.SerialPort.GetPortNames()
        If Str.Length = 0 Then
            Return Nothing
        End If
        Dim Ports(UBound(Str)) As Integer
        Dim i As Integer
        Dim FlgSort As Boolean
        For i = 0 To UBound(Str)
            Ports(i) = Integer.Parse(System.Text.RegularExpressions.Regex.Match(Str(i), "\d+$").Value)
        Next

        ' A bubble sort that swaps names and numbers together, so the two arrays stay aligned.
        ' COM10, COM3, COM9 give 10, 3, 9 and end as COM3, COM9, COM10.
        Do
            FlgSort = False
            For i = 0 To UBound(Str) - 1
                If Ports(i) > Ports(i + 1) Then
                    Swap(Str(i), Str(i + 1))
                    Swap(Ports(i), Ports(i + 1))
                    FlgSort = True
                End If
            Next
        Loop While (FlgSort = True)


        Return (Str)
    End Function

    ''' <summary>
    ''' Called at load and on every scan tick; it refills the combo box only when the sorted list
    ''' changes, so a choice the user made is not reset on every tick.
    ''' </summary>
    Private Sub SetSerialPortList()
        Dim Str() As String
        Dim i As Integer
        Dim FlgNewPortList As Boolean
        Str = GetSerialPortNames()
        If IsNothing(Str) Then
            SerialPortNames = Nothing
            cmbSerialPort.Items.Clear()
            Exit Sub
        End If

        ' This branch repeats the empty-list handling, since GetSerialPortNames already returns
        ' Nothing when no port is found.
        If Str.Length = 0 Then
            SerialPortNames = Nothing
            cmbSerialPort.Items.Clear()
            Exit Sub
        End If

        If IsNothing(SerialPortNames) Then
            FlgNewPortList = True
        Else
            ' Lists are compared by length and then position by position; both are sorted the same
            ' way, so equal sets of ports compare equal.
            If Str.Length <> SerialPortNames.Length Then
                FlgNewPortList = True
            Else
                FlgNewPortList = False
                For i = 0 To UBound(Str)
                    If Str(i) <> SerialPortNames(i) Then
                        FlgNewPortList = True
                        Exit For
                    End If
                Next
            End If
        End If

        If FlgNewPortList Then
            cmbSerialPort.Items.Clear()
            For i = 0 To UBound(Str)
                cmbSerialPort.Items.Add(Str(i))
            Next
            ' After a change, the last port is selected, which is the one with the highest number
            ' because of the sort.
            cmbSerialPort.SelectedIndex = UBound(Str)
            SerialPortNames = Str
        End If

    End Sub

    Private Sub Swap(ByRef A As String, ByRef B As String)
        Dim C As String
        C = A
        A = B
        B = C
    End Sub
    Private Sub Swap(ByRef A As Integer, ByRef B As Integer)
        Dim C As Integer
        C = A
        A = B
        B = C
    End Sub

    ''' <summary>
    ''' Sent and received commands each take a row of their own, with the other column left blank,
    ''' so the three labels stay aligned.
    ''' </summary>
    Private Sub AddCmdTx(ByVal CmdTx As String)
        AddCmd(CmdTx, "")
    End Sub
    Private Sub AddCmdRx(ByVal CmdRx As String)
        AddCmd("", CmdRx)
    End Sub

    Private Sub AddCmd(ByVal CmdTx As String, ByVal CmdRx As String)
        Dim i As Integer
        Dim str As String
        Dim MaxLine As Integer
        ' Format "####0.00" rounds to two decimals and keeps one leading digit: 3.456 gives "3.46"
        ' and 0.5 gives "0.50".
        Dim Actime As String = (System.DateTime.Now - T0).TotalSeconds.ToString("####0.00")
        Dim ActimeLog As String = (System.DateTime.Now - T0Log).TotalSeconds.ToString("####0.00")

        ' The row count is estimated from label height. A 200-pixel label with a 9-point font
        ' gives Int(200 / 12) = 16, minus 1, which is 15 rows.
        MaxLine = Int(lblcmdTime.Height / (lblcmdTime.Font.Size + 3)) - 1

        ' In log mode 2 every sent and received command is logged, with time measured from T0Log.
        If FlgLog = 2 Then Logs.WriteLine("{0},{1},{2}", ActimeLog, CmdTx, CmdRx)

        ' Trimming to MaxLine - 1 before adding keeps each queue at no more than MaxLine entries
        ' after the new one is added.
        While CQTime.Count >= MaxLine
            CQTime.Dequeue()
        End While
        While CQTx.Count >= MaxLine
            CQTx.Dequeue()
        End While
        While CQRx.Count >= MaxLine
            CQRx.Dequeue()
        End While
        CQTime.Enqueue(Actime)
        CQTx.Enqueue(CmdTx)
        CQRx.Enqueue(CmdRx)
        ' Each label's text is rebuilt in full from its queue on every call.
        str = ""
        For i = 0 To CQTime.Count - 1
            str += CQTime(i) + vbCrLf
        Next
        lblcmdTime.Text = str
        str = ""
        For i = 0 To CQTx.Count - 1
            str += CQTx(i) + vbCrLf
        Next
        lblCmdSend.Text = str
        str = ""
        For i = 0 To CQRx.Count - 1
            str += CQRx(i) + vbCrLf
        Next
        lblCmdReceive.Text = str

    End Sub

    ''' <summary>
    ''' Set Serial port and baudrate
    ''' </summary>
    ''' <param name="PortName">PortName e.g. COM3,COM8 etc..</param>
    ''' <param name="BaudRate">115200,9600 etc..</param>
    Public Sub SetPort(ByVal PortName As String, ByVal BaudRate As Integer)
        ' Port settings such as PortName cannot be changed while the port is open, so an open port
        ' is closed first.
        If Port.IsOpen Then
            Port.Close()
        End If
        Port.PortName = PortName
        Port.BaudRate = BaudRate
        Port.DataBits = 8
        Port.DtrEnable = False
        Port.Handshake = System.IO.Ports.Handshake.None
        ' Framing must match the device: 8 data bits, odd parity, one stop bit, no handshake.
        ' DiscardNull, ParityReplace and ReceivedBytesThreshold are not set: Mono's SerialPort
        ' throws NotImplementedException from their setters, and their defaults (False, 63, the
        ' ASCII code of ?, and 1) are the values wanted.
        Port.Parity = System.IO.Ports.Parity.Odd
        Port.ReadBufferSize = 4096
        ' With no timeout, ReadByte blocks until a byte arrives; Read1Byte is only called while
        ' BytesToRead is above zero.
        Port.ReadTimeout = System.IO.Ports.SerialPort.InfiniteTimeout
        Port.RtsEnable = False
        Port.StopBits = System.IO.Ports.StopBits.One
        Port.WriteBufferSize = 2048
        Port.WriteTimeout = System.IO.Ports.SerialPort.InfiniteTimeout
    End Sub

    ''' <summary>
    ''' Open Port
    ''' </summary>
    ''' <remarks>Open Port</remarks>
    Public Sub Open()
        Port.Open()
    End Sub

    ''' <summary>
    ''' Return state whether Port is open or not 
    ''' </summary>
    ''' <returns>True: Port is opoen/False: Port is close</returns>
    ''' <remarks>You can check whether Port is open or close</remarks>
    Public Function IsOpen() As Boolean
        Return Port.IsOpen
    End Function

    ''' <summary>
    ''' Appends CRLF, records the command in the history, then blocks the calling thread for 30 ms
    ''' so that commands sent one after another are spaced apart.
    ''' </summary>
    Public Sub SendCmd(ByVal CmdStr As String)
        Port.Write(CmdStr + vbCrLf)
        AddCmdTx(CmdStr)
        Thread.Sleep(30)
    End Sub

    ''' <summary>
    ''' The buffer and the start flag are kept between calls, so a frame split across calls carries
    ''' over to the next call; cmdConnect_Click clears them when the session ends. Bytes before an
    ''' @ are dropped, and the frame is queued without its CRLF.
    ''' </summary>
    Private Sub Read1Byte()
        ' Handles one byte per call. The bytes "@N" CR LF queue the frame "@N".
        Dim Ch As Integer

        Ch = Port.ReadByte()
        ' An @ that arrives inside a frame does not restart it; it is added to the buffer like any
        ' other character.
        If Ch = 64 Then FlgCmdStart = True '"@" で応答の開始
        ' ReadByte returns -1 at the end of the stream; clearing the flag first means -1 is never
        ' added to the buffer.
        If Ch = -1 Then FlgCmdStart = False
        If FlgCmdStart Then
            CmdBuf &= Chr(Ch)
            If CmdBuf.EndsWith(vbCrLf) Then
                FlgCmdStart = False
                CmdQueue.Enqueue(CmdBuf.Substring(0, CmdBuf.Length - 2))
                CmdBuf = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting the value records a step: an entry for the old state and one for the new state, both
    ''' at the same time. A change from 0 to 1 at 4.2 s adds (4.2, 0) and (4.2, 1), which draws a
    ''' vertical edge. Setting the same value again still adds both entries.
    ''' </summary>
    Private Property Detect As Integer
        Get
            Return StatDetect
        End Get
        Set(value As Integer)
            Dim DataPrev(1) As Double
            Dim DataNow(1) As Double

            ' Log mode 1 writes the same two values, old then new, with time from T0Log.
            If FlgLog = 1 Then
                Dim ActimeLog As String = (System.DateTime.Now - T0Log).TotalSeconds.ToString("####0.00")
                Logs.WriteLine("{0},{1}", ActimeLog, StatDetect)
                Logs.WriteLine("{0},{1}", ActimeLog, value)
            End If

            DataPrev(0) = (System.DateTime.Now - T0).TotalSeconds
            DataPrev(1) = StatDetect
            DetectQueue.Enqueue(DataPrev)
            StatDetect = value
            DataNow(0) = DataPrev(0)
            DataNow(1) = StatDetect
            DetectQueue.Enqueue(DataNow)

            ' Values other than 1, 0 and -1 leave the label as it was.
            Select Case StatDetect
                Case 1
                    lblDetect.Text = "Approaching"
                    lblDetect.BackColor = Color.Lime
                Case 0
                    lblDetect.Text = "No detect"
                    lblDetect.BackColor = Color.White
                Case -1
                    lblDetect.Text = "Leaving"
                    lblDetect.BackColor = Color.Salmon
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Draws a black border around every cell of the fourteen layout panels that Load attaches this
    ''' handler to.
    ''' </summary>
    Private Sub TableLayoutPanel_CellPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.TableLayoutCellPaintEventArgs)

        ControlPaint.DrawBorder(e.Graphics, e.CellBounds, Color.Black, ButtonBorderStyle.Solid)

    End Sub
    ''' <summary>
    ''' End stops the process outright, so a Connect loop still running under DoEvents does not
    ''' resume after the form is gone. A log being recorded is closed first, so that its buffered
    ''' lines reach the file.
    ''' </summary>
    Private Sub DALDENIX_100_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call WriteLogEnd()
        End


    End Sub
    Private Sub txtThreshP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThreshP.TextChanged
        ' Runs on every change that leaves numeric text, so typing 120 sends @SP1, @SP12 and then
        ' @SP120.
        If Not FlgtxtThreshPEnable Then Exit Sub
        If Not IsNumeric(txtThreshP.Text) Then Exit Sub

        SendCmd("@SP" + txtThreshP.Text.Trim)

    End Sub

    Private Sub txtThreshM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThreshM.TextChanged
        ' Works like the Approach threshold handler, but sends @SM with the Leave threshold.
        If Not FlgtxtThreshMEnable Then Exit Sub
        If Not IsNumeric(txtThreshM.Text) Then Exit Sub

        SendCmd("@SM" + txtThreshM.Text.Trim)

    End Sub
    ''' <summary>
    ''' Checks each character against the range 0 to 9, so a sign, a decimal point or a space makes
    ''' it return False.
    ''' </summary>
    Private Function IsInteger(ByVal Str As String) As Boolean
        Dim i As Integer, Ch As Integer
        For i = 0 To Str.Length - 1
            Ch = Asc(Str.Substring(i, 1))
            If Ch < Asc("0") Or Asc("9") < Ch Then
                Return (False)

            End If
        Next
        Return (True)
    End Function

    Private Sub cmdQueryDetect_Click(sender As Object, e As EventArgs) Handles cmdQueryDetect.Click
        SendCmd("@Q1?")
    End Sub

    Private Sub cmdQueryThreshP_Click(sender As Object, e As EventArgs) Handles cmdQueryThreshP.Click
        SendCmd("@SP?")
    End Sub

    Private Sub cmdQueryThreshN_Click(sender As Object, e As EventArgs) Handles cmdQueryThreshN.Click
        SendCmd("@SM?")
    End Sub

    Private Sub cmdSleepMode_Click(sender As Object, e As EventArgs) Handles cmdSleepMode.Click
        SendCmd("@U")
        lblDetect.Text = "Sleep"
        lblDetect.BackColor = Color.LightGray
        FlgDetectMode = False

    End Sub

    Private Sub cmdDetectMode_Click(sender As Object, e As EventArgs) Handles cmdDetectMode.Click
        SendCmd("@T")
        If Not FlgDetectMode Then
            lblDetect.Text = "No detect"
            lblDetect.BackColor = Color.White

        End If

        FlgDetectMode = True

    End Sub

    Private Sub cmdQueryMode_Click(sender As Object, e As EventArgs) Handles cmdQueryMode.Click
        SendCmd("@Q2?")
    End Sub

    ''' <summary>
    ''' The text is sent as typed, without trimming or checking, followed by CRLF.
    ''' </summary>
    Private Sub cmdSendCmd_Click(sender As Object, e As EventArgs) Handles cmdSendCmd.Click
        SendCmd(txtSendCmd.Text)


    End Sub

    Private Sub timPortScan_Tick(sender As Object, e As EventArgs) Handles timPortScan.Tick

        SetSerialPortList()
        ' Connecting is allowed only while at least one port is listed.
        If cmbSerialPort.Items.Count > 0 Then
            cmdConnect.Enabled = True
        Else
            cmdConnect.Enabled = False
        End If

    End Sub
    Private Sub cmdThreshAnalog_Click(sender As Object, e As EventArgs) Handles cmdThreshAnalog.Click
        SendCmd("@SA")
    End Sub
    Private Sub cmdThreshCommand_Click(sender As Object, e As EventArgs) Handles cmdThreshCommand.Click
        SendCmd("@SC")

    End Sub

    Private Sub cmdQueryThreshMode_Click(sender As Object, e As EventArgs) Handles cmdQueryThreshMode.Click
        SendCmd("@Q6?")

    End Sub

    Private Sub cmdQueryThreshAD_Click(sender As Object, e As EventArgs) Handles cmdQueryThreshAD.Click
        SendCmd("@SV?")
    End Sub
    Private Sub cmdSaveDetect_Click(sender As Object, e As EventArgs) Handles cmdSaveDetect.Click
        ' Pressed while no log is open, it starts a detect-result log (mode 1); pressed again, it
        ' ends whichever log is open.
        If FlgLog = 0 Then
            Call WriteLogStart(1, cmdSaveDetect, cmdSaveAll)
        Else
            Call WriteLogEnd()
        End If
    End Sub
    Private Sub cmdSaveAll_Click(sender As Object, e As EventArgs) Handles cmdSaveAll.Click
        ' Same toggle as cmdSaveDetect_Click, but it starts mode 2, which logs every command.
        If FlgLog = 0 Then
            Call WriteLogStart(2, cmdSaveAll, cmdSaveDetect)
        Else
            Call WriteLogEnd()
        End If

    End Sub


    Private Sub WriteLogStart(ByVal FlgLogNum As Integer, ByVal cmdSelect As System.Windows.Forms.Button, ByVal cmdNonSelect As System.Windows.Forms.Button)
        Dim SFD As New SaveFileDialog
        SFD.Filter = "CSV file(*.csv)|*.csv|All file(*.*)|*.*"
        Dim ret = SFD.ShowDialog()
        ' Any result other than Cancel starts logging, once the file is open: one that cannot be
        ' opened, for example because another program holds it, is reported and starts no log. The
        ' file is overwritten and written in Shift-JIS. The other save button is disabled so only
        ' one log mode runs at a time.
        If ret <> Windows.Forms.DialogResult.Cancel Then
            Try
                Logs = New System.IO.StreamWriter(SFD.FileName, False, System.Text.Encoding.GetEncoding("shift-jis"))
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            ' The header is written right away from the values the last replies set, such as Ver,
            ' the two mode flags and the thresholds.
            FlgLog = FlgLogNum
            cmdNonSelect.Enabled = False
            cmdSelect.Text = "Save complete"
            FnLog = SFD.FileName
            lblFnLog.Text = FnLog
            Call WriteLogHeader()
            lblOnLogSave.Visible = True


        End If

    End Sub

    ''' <summary>
    ''' Called when logging is stopped, when a session ends and when the window closes, so
    ''' disconnecting also ends a log. It resets both buttons every time but closes the writer only
    ''' when a log is open.
    ''' </summary>
    Private Sub WriteLogEnd()
        cmdSaveDetect.Text = "Save log" + vbCrLf + "(Detect result only)"
        cmdSaveDetect.Enabled = True
        cmdSaveAll.Text = "Save log" + vbCrLf + "(All commands)"
        cmdSaveAll.Enabled = True
        lblFnLog.Text = ""
        If FlgLog <> 0 Then
            Logs.Close()
            FlgLog = 0
        End If
        lblOnLogSave.Visible = False
    End Sub

    Private Sub WriteLogHeader()

        ' T0Log is reset here, so log times count from when logging started, independent of the
        ' session's T0.
        T0Log = System.DateTime.Now
        Logs.WriteLine("Start time,{0}", T0Log)
        Logs.WriteLine("Initial Status")
        Logs.WriteLine("Software version,{0}", Ver)

        'DetectModeがWake(in the cases OF OBLANOR4265)のとき,wake up,とだけnitializeの場合、Sleodのとき,sleep with detect,sleep,
        If FlgDetectMode Then
            Logs.WriteLine("Wake/Sleep mode,@T,Wake mode")
        Else
            Logs.WriteLine("Wake/Sleep mode,@U,Sleep mode")
        End If

        'Threshold mode, analog mode のとき 
        If FlgAnalogThresh <> 0 Then
            Logs.WriteLine("Threshold mode,@SA,Analog mode")
        Else
            Logs.WriteLine("Threshold mode,@SC,Command mode")
        End If

        Logs.WriteLine("Threshold Approach,{0}", ThreshP)
        Logs.WriteLine("Threshold Leave,{0}", ThreshM)

        ' The header's last line names the columns for the mode in use: one for mode 1, two for
        ' mode 2.
        If FlgLog = 1 Then
            Logs.WriteLine(",Detect result")
        End If
        If FlgLog = 2 Then
            Logs.WriteLine(",Send,Receive")
        End If
    End Sub

End Class
