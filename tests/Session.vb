<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The board stand-in, started as its README command does, with its standard input kept for
''' giving it distances.
''' </summary>
Public Class Board
    Implements IDisposable

    Private ReadOnly Process As Process

    Public Sub New(Path As String)
        Dim Exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Device.exe")
        Process = Process.Start(New ProcessStartInfo("mono", """" + Exe + """ " + Path) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Process.StandardOutput.ReadLine()
    End Sub

    Public Sub Distance(Cm As Integer)
        Process.StandardInput.WriteLine(Cm)
        Process.StandardInput.Flush()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.StandardInput.Close()
        Process.WaitForExit()
    End Sub
End Class

Public Module Session

    ''' <summary>
    ''' Shows a new window and chooses Path in its port list.
    ''' </summary>
    Public Function Open(Path As String) As DALDENIX_100
        Dim Form As New DALDENIX_100
        Form.Show()
        CType(Find(Form, "cmbSerialPort"), ComboBox).SelectedItem = Path
        Return Form
    End Function

    Public Function Find(Form As Form, Name As String) As Control
        Return Form.Controls.Find(Name, True)(0)
    End Function

    Public Sub Click(Form As Form, Name As String)
        CType(Find(Form, Name), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks Connect and, while Connect loops, runs Script from a timer tick as a user acts: each
    ''' condition that it yields is waited for before it goes on. When it ends, Disconnect is
    ''' clicked. Returns whether the script ran to its end before the session ended; an exception
    ''' in the script, or 20 seconds without an end, ends the session and is thrown here.
    ''' </summary>
    Public Function Run(Form As DALDENIX_100, Script As Func(Of IEnumerable(Of Func(Of Boolean)))) As Boolean
        Dim Steps As IEnumerator(Of Func(Of Boolean)) = Script().GetEnumerator
        Dim Ready As Func(Of Boolean) = Function() True
        Dim Finished As Boolean = False
        Dim Failure As Exception = Nothing
        Dim Deadline As Date = Date.Now.AddSeconds(20)
        Dim Ticker As New Timer With {.Interval = 20}
        AddHandler Ticker.Tick,
            Sub()
                ' Stopped while a step runs, so that a modal dialog the step opens does not re-enter.
                Ticker.Stop()
                Try
                    If Date.Now > Deadline Then Throw New TimeoutException("The script did not end.")
                    If Ready() Then
                        Finished = Not Steps.MoveNext
                        If Not Finished Then Ready = Steps.Current
                    End If
                    If Not Finished Then
                        Ticker.Start()
                        Exit Sub
                    End If
                Catch ex As Exception
                    Failure = ex
                End Try
                Click(Form, "cmdConnect")
            End Sub
        Ticker.Start()
        Click(Form, "cmdConnect")
        Ticker.Stop()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
        Return Finished
    End Function

    ''' <summary>
    ''' Holds once the answer to the last of Connect's seven queries has been shown.
    ''' </summary>
    Public Function Connected(Form As Form) As Func(Of Boolean)
        Return Function() Find(Form, "txtQueryThreshAD").Text = "512"
    End Function

    ''' <summary>
    ''' Starts the board stand-in, shows a window on its port and connects; once Connect's queries
    ''' are answered, runs Script as Session.Run does, then disconnects.
    ''' </summary>
    Public Sub WhileConnected(Port As String, Script As Func(Of Board, DALDENIX_100, IEnumerable(Of Func(Of Boolean))))
        Using Board As New Board(Port)
            Dim Form = Session.Open(Port)
            Assert.True(Run(Form,
                Iterator Function() As IEnumerable(Of Func(Of Boolean))
                    Yield Connected(Form)
                    For Each Condition In Script(Board, Form)
                        Yield Condition
                    Next
                End Function))
            Form.Hide()
        End Using
    End Sub

    ''' <summary>
    ''' Waits up to Seconds for Condition to hold, while the windows' events run.
    ''' </summary>
    Public Sub WaitFor(Condition As Func(Of Boolean), Seconds As Integer)
        Dim Deadline As Date = Date.Now.AddSeconds(Seconds)
        While Not Condition() AndAlso Date.Now < Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Once a window that Match picks is open, as the next step's dialog is, hands it to Act.
    ''' </summary>
    Private Sub Answer(Match As Func(Of Form, Boolean), Act As Action(Of Form))
        Dim Ticker As New Timer With {.Interval = 50}
        AddHandler Ticker.Tick,
            Sub()
                Dim Window As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Match)
                If Window Is Nothing Then Exit Sub
                Ticker.Stop()
                Act(Window)
            End Sub
        Ticker.Start()
    End Sub

    ''' <summary>
    ''' Answers the save dialog that the next click opens, as a user does: types FileName and clicks
    ''' Save, or clicks Cancel when FileName is Nothing.
    ''' </summary>
    Public Sub AnswerSaveDialog(FileName As String)
        Answer(Function(F) F.Text = "Save As",
            Sub(Dialog)
                If FileName IsNot Nothing Then
                    Dialog.Controls.OfType(Of ComboBox).First(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                End If
                Dialog.Controls.OfType(Of Button).First(Function(B) B.Text = If(FileName Is Nothing, "Cancel", "Save")).PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Clicks OK in the next message box with the title Caption, once Seen is told of it. The save
    ''' dialog asks "Save" before it overwrites a file; the program's own messages have no title.
    ''' </summary>
    Public Sub AnswerMessageBox(Caption As String, Seen As Action)
        Answer(Function(F) F.GetType.Name = "MessageBoxForm" AndAlso F.Text = Caption,
            Sub(Box)
                Seen()
                Box.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
            End Sub)
    End Sub

End Module
