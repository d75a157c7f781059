' Stand-in for the mbed board that carries the OBLANOR4265 proximity sensor, which these machines
' lack. Started with a port path such as /dev/ttyACM0, it opens a pseudo-terminal, links that path
' to it and answers the program's frames on it as the board does, holding the board's state. Each
' line on its standard input is a distance in cm that the sensor sees; while awake it works out
' the detect state from it and sends the state when it changes. It ends, removing the link, when
' its standard input ends. Frames end in CRLF both ways.
Public Module Device

    <DllImport("libc")> Private Function posix_openpt(Flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function grantpt(Fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function unlockpt(Fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(Fd As Integer) As IntPtr
    End Function
    <DllImport("libc")> Private Function open(Path As String, Flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function tcgetattr(Fd As Integer, Termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Sub cfmakeraw(Termios As Byte())
    End Sub
    <DllImport("libc")> Private Function tcsetattr(Fd As Integer, Action As Integer, Termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Function read(Fd As Integer, Buffer As Byte(), Count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Function write(Fd As Integer, Buffer As Byte(), Count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Function symlink(Target As String, Link As String) As Integer
    End Function
    <DllImport("libc")> Private Function unlink(Path As String) As Integer
    End Function

    Private Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100

    Private Master As Integer
    Private ReadOnly Lock As New Object
    Private Const Version As String = "1.00"
    Private Awake As Boolean = True
    Private Analog As Boolean = False
    Private Approach As Integer = 100
    Private Leave As Integer = 150
    Private Const AD As Integer = 512
    Private Detect As String = "N"

    Sub Main(Args As String())
        Master = OpenLine(Args(0))
        Console.WriteLine("{0} is linked to a pseudo-terminal.", Args(0))

        Dim Reader As New Threading.Thread(AddressOf ReadFrames) With {.IsBackground = True}
        Reader.Start()
        Dim Line As String = Console.ReadLine()
        While Line IsNot Nothing
            Dim Distance As Double
            If Double.TryParse(Line, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Distance) Then See(Distance)
            Line = Console.ReadLine()
        End While
        unlink(Args(0))
    End Sub

    ''' <summary>
    ''' Opens a pseudo-terminal, links Link to it and returns the descriptor of its board end. The
    ''' line's own end is kept open, so that it does not hang up while the program is disconnected,
    ''' and raw, so that nothing is echoed before the program sets it up.
    ''' </summary>
    Public Function OpenLine(Link As String) As Integer
        Dim Fd As Integer = posix_openpt(O_RDWR Or O_NOCTTY)
        If Fd < 0 OrElse grantpt(Fd) <> 0 OrElse unlockpt(Fd) <> 0 Then Throw New IO.IOException("Cannot open a pseudo-terminal.")
        Dim Slave As String = Marshal.PtrToStringAnsi(ptsname(Fd))
        Dim SlaveFd As Integer = open(Slave, O_RDWR Or O_NOCTTY)
        Dim Termios(255) As Byte
        tcgetattr(SlaveFd, Termios)
        cfmakeraw(Termios)
        tcsetattr(SlaveFd, 0, Termios)
        unlink(Link)
        If symlink(Slave, Link) <> 0 Then Throw New IO.IOException("Cannot link " + Link + " to " + Slave + ".")
        Return Fd
    End Function

    ''' <summary>
    ''' C when the distance is at most the approach threshold, else L when it was C and the distance
    ''' is beyond the leave threshold, else N when it was L and the distance is beyond it.
    ''' </summary>
    Private Sub See(Distance As Double)
        SyncLock Lock
            If Not Awake Then Exit Sub
            Dim Now As String = Detect
            If Distance <= Approach Then
                Now = "C"
            ElseIf Detect = "C" AndAlso Distance > Leave Then
                Now = "L"
            ElseIf Detect = "L" AndAlso Distance > Leave Then
                Now = "N"
            End If
            If Now <> Detect Then
                Detect = Now
                Send("@" + Detect)
            End If
        End SyncLock
    End Sub

    Private Sub ReadFrames()
        Dim Buffer(255) As Byte
        Dim Frame As New Text.StringBuilder
        Do
            Dim Count As Integer = read(Master, Buffer, New IntPtr(Buffer.Length)).ToInt32
            If Count <= 0 Then
                Threading.Thread.Sleep(100)
                Continue Do
            End If
            For i = 0 To Count - 1
                If Buffer(i) = 10 Then
                    SyncLock Lock
                        Answer(Frame.ToString.Trim)
                    End SyncLock
                    Frame.Clear()
                Else
                    Frame.Append(Chr(Buffer(i)))
                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Queries get an answer; set commands only change the state.
    ''' </summary>
    Private Sub Answer(Frame As String)
        Dim Value As Integer
        Select Case Frame
            Case "@V?" : Send("@V" + Version)
            Case "@Q1?" : Send("@" + Detect)
            Case "@Q2?" : Send(If(Awake, "@T", "@U"))
            Case "@Q6?" : Send(If(Analog, "@SA", "@SC"))
            Case "@SP?" : Send("@SP" & Approach)
            Case "@SM?" : Send("@SM" & Leave)
            Case "@SV?" : Send("@SV" & AD)
            Case "@T" : Awake = True
            Case "@U" : Awake = False
            Case "@SA" : Analog = True
            Case "@SC" : Analog = False
            Case Else
                If Frame.StartsWith("@SP") AndAlso Integer.TryParse(Frame.Substring(3), Value) Then Approach = Value
                If Frame.StartsWith("@SM") AndAlso Integer.TryParse(Frame.Substring(3), Value) Then Leave = Value
        End Select
    End Sub

    Private Sub Send(Frame As String)
        Send(Master, Frame + vbCrLf)
    End Sub

    Public Sub Send(Fd As Integer, Data As String)
        Dim Bytes As Byte() = Text.Encoding.ASCII.GetBytes(Data)
        write(Fd, Bytes, New IntPtr(Bytes.Length))
    End Sub

End Module
