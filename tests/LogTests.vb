''' <summary>
''' Checks the CSV logs that the save buttons start, read back as Shift-JIS: each log starts with a
''' start-time line and the header of the board's initial state, then a row for each detect value or
''' each command and answer. Saving tells a running log by the button text, the other save button
''' being disabled and the file name label; a second click stops it. Rows strips the row times so
''' the rest can be compared whole.
''' </summary>
Public Class LogTests

    Private Const Port As String = "/dev/ttyACM91"
    ''' <summary>
    ''' Fields follow Device's starting state; rows are joined by | here and split before comparing.
    ''' </summary>
    Private Const Header As String = "Initial Status|Software version,1.00|Wake/Sleep mode,@T,Wake mode|Threshold mode,@SC,Command mode|Threshold Approach,100|Threshold Leave,150"

    ''' <summary>
    ''' The log's lines after the start time, with the times of the rows left out.
    ''' </summary>
    Private Shared Function Rows(FileName As String) As String()
        Dim Lines = IO.File.ReadAllLines(FileName, Text.Encoding.GetEncoding("shift-jis"))
        Assert.StartsWith("Start time,", Lines(0))
        ' A time of digits, a dot and two digits becomes T, so "12.34,1" gives "T,1".
        Return Lines.Skip(1).Select(Function(L) Text.RegularExpressions.Regex.Replace(L, "^\d+\.\d\d,", "T,")).ToArray
    End Function

    Private Shared Function Saving(Form As Form, Button As String, Other As String, FileName As String) As Boolean
        Return Find(Form, Button).Text = "Save complete" AndAlso Not Find(Form, Other).Enabled AndAlso Find(Form, "lblFnLog").Text = FileName
    End Function

    <Fact>
    Public Sub DetectLogHoldsTheHeaderAndEachChangeAsTwoRows()
        Dim FileName As String = IO.Path.GetTempPath + "detect.csv"
        IO.File.Delete(FileName)
        Dim Times As String() = Nothing
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                AnswerSaveDialog(FileName)
                Click(Form, "cmdSaveDetect")
                Assert.True(Saving(Form, "cmdSaveDetect", "cmdSaveAll", FileName))
                Board.Distance(50)
                Yield Function() Find(Form, "lblDetect").Text = "Approaching"
                Board.Distance(200)
                Yield Function() Find(Form, "lblDetect").Text = "Leaving"
                Click(Form, "cmdSaveDetect")
                Assert.Equal("Save log" + vbCrLf + "(Detect result only)", Find(Form, "cmdSaveDetect").Text)
                Assert.True(Find(Form, "cmdSaveAll").Enabled)
                ' Skip(8) passes the start-time line, the six header lines and the ",Detect
                ' result" line, leaving only the data rows.
                Times = IO.File.ReadAllLines(FileName).Skip(8).Select(Function(L) L.Split(","c)(0)).ToArray
            End Function)
        ' Each change is written as two rows, old then new, with one time: N to C gives 0 and 1,
        ' and C to L gives 1 and -1.
        Assert.Equal((Header + "|,Detect result|T,0|T,1|T,1|T,-1").Split("|"c), Rows(FileName))
        Assert.Equal(Times(0), Times(1))
        Assert.Equal(Times(2), Times(3))
    End Sub

    <Fact>
    Public Sub AllCommandsLogHoldsEachCommandAndAnswerAndDisconnectClosesIt()
        Dim FileName As String = IO.Path.GetTempPath + "all.csv"
        IO.File.Delete(FileName)
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                AnswerSaveDialog(FileName)
                Click(Form, "cmdSaveAll")
                Assert.True(Saving(Form, "cmdSaveAll", "cmdSaveDetect", FileName))
                Click(Form, "cmdQueryThreshP")
                Yield Function() Form.CmdQueue.Count = 0 AndAlso Find(Form, "lblCmdReceive").Text.EndsWith("@SP100" + vbCrLf)
            End Function)
        ' The sent command and the answer take a row each, the empty field marking the side that
        ' row lacks.
        Assert.Equal((Header + "|,Send,Receive|T,@SP?,|T,,@SP100").Split("|"c), Rows(FileName))
    End Sub

    <Fact>
    Public Sub LogFileThatAnotherHolderLocksIsReportedAndStartsNoLog()
        Dim FileName As String = IO.Path.GetTempPath + "held.csv"
        Dim Reported As Boolean = False
        ' Holding the file with FileShare.None keeps the program from opening it while the test
        ' runs.
        Using New IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
            WhileConnected(Port,
                Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                    AnswerSaveDialog(FileName)
                    AnswerMessageBox("Save", Sub() Return)
                    ' This handler sets Reported, which the test requires once the session has
                    ' ended.
                    AnswerMessageBox("", Sub() Reported = True)
                    Click(Form, "cmdSaveDetect")
                    Assert.Equal("Save log" + vbCrLf + "(Detect result only)", Find(Form, "cmdSaveDetect").Text)
                    Assert.True(Find(Form, "cmdSaveAll").Enabled)
                    ' With no log started, a detection writes nothing.
                    Board.Distance(50)
                    Yield Function() Find(Form, "lblDetect").Text = "Approaching"
                End Function)
        End Using
        Assert.True(Reported)
    End Sub

    <Fact>
    Public Sub CancelInTheSaveDialogStartsNoLog()
        WhileConnected(Port,
            Iterator Function(Board As Board, Form As DALDENIX_100) As IEnumerable(Of Func(Of Boolean))
                ' Answering the dialog with no file name is expected to act as Cancel, so no log
                ' starts and the log-saving label stays hidden.
                AnswerSaveDialog(Nothing)
                Click(Form, "cmdSaveDetect")
                Assert.Equal("Save log" + vbCrLf + "(Detect result only)", Find(Form, "cmdSaveDetect").Text)
                Assert.True(Find(Form, "cmdSaveAll").Enabled)
                Assert.False(Find(Form, "lblOnLogSave").Visible)
            End Function)
    End Sub

End Class
