''' <summary>
''' Links two fake serial ports to /dev/null, shows the window and checks its port list, selected
''' port, time scale and chart series; Finally deletes the links even when an assertion fails.
''' </summary>
Public Class StartTests

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function symlink(Target As String, Link As String) As Integer
    End Function

    <Fact>
    Public Sub LoadListsThePortsInNumberOrderAndSetsUpTheChart()
        symlink("/dev/null", "/dev/ttyACM100")
        symlink("/dev/null", "/dev/ttyACM90")
        Try
            Dim Form As New DALDENIX_100
            Form.Show()
            Dim Ports As ComboBox = Find(Form, "cmbSerialPort")
            Dim Names = Ports.Items.Cast(Of String).ToArray
            ' As text "ttyACM100" sorts before "ttyACM90", so this order shows numeric sorting of
            ' the last two entries.
            Assert.Equal({"/dev/ttyACM90", "/dev/ttyACM100"}, Names.Skip(Names.Length - 2))
            Assert.Equal("/dev/ttyACM100", Ports.SelectedItem)
            Assert.Equal("10", Find(Form, "cmbTimeScale").Text)
            Dim Chart As Chart = Find(Form, "chartDetect")
            Assert.Equal("Detect", Chart.Series.Single.Name)
            Form.Hide()
        Finally
            IO.File.Delete("/dev/ttyACM100")
            IO.File.Delete("/dev/ttyACM90")
        End Try
    End Sub

End Class
