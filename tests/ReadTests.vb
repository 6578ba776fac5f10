Imports System.Threading
Imports Xunit

Public Class ReadTests
    Inherits PortTest

    ' The device answers first; Read Response is clicked once the answer waits in the port.
    Private Sub ReadAnswer(answer As String)
        Device.Send(answer)
        ' BytesToRead counts bytes, and Latin-1 sends one byte per character, so this waits until
        ' the whole answer is in the port. An empty answer passes at once.
        Do Until Form.MSComm1.BytesToRead = answer.Length
            Thread.Sleep(10)
        Loop
        Form.cmdRead.PerformClick()
    End Sub

    <Fact>
    Public Sub ReadShowsTheTextBeforeTheFirstCarriageReturn()
        ' Only the text before CR is shown, without the LF and the > prompt.
        ReadAnswer("12.5" & vbCrLf & ">")
        Assert.Equal("12.5", Form.txtResults.Text)
        Assert.False(Form.txtError.Visible)
    End Sub

    <Fact>
    Public Sub ReadDisplayOptionsAndMissingAnswers()
        ReadAnswer("A" & vbLf & "B>")
        ' A lone LF also ends the shown text, which drops B and the prompt.
        Assert.Equal("A", Form.txtResults.Text)
        Form.ckDispAll.Checked = True
        Form.ckByteCnt.Checked = True
        ReadAnswer("OK" & vbCrLf & ">")
        ' Display all shows terminators as <cr><lf>, and the count of 5 covers O, K, CR, LF and >.
        Assert.Equal("OK<cr><lf>>" & vbCrLf & "Count =  5", Form.txtResults.Text)
        Assert.False(Form.txtError.Visible)
        ReadAnswer("OK" & vbCrLf)
        ' Without a trailing >, the read reports a missing prompt in the error box, which is now
        ' visible.
        Assert.StartsWith("Prompt not found", Form.txtError.Text)
        Assert.True(Form.txtError.Visible)
        ReadAnswer("")
        ' An empty port gives its own message instead of an error.
        Assert.Equal("Nothing in buffer", Form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub PacketReadReportsAMissingEtxOrChecksum()
        Form.optProtPack.PerformClick()
        ReadAnswer(Chr(6) & "432")
        Assert.Equal("ACK Packet received" & vbCrLf & "ETX char missing" & vbCrLf & "ESR value= 32", Form.txtResults.Text)
        ' The checksum character that follows ETX has not arrived.
        ReadAnswer(Chr(21) & "432" & Chr(3))
        ' A bare ETX with no checksum byte after it is reported as a failed checksum.
        Assert.Equal("NAK packet received" & vbCrLf & "Cksum fails" & vbCrLf & "ESR value= 32", Form.txtResults.Text)
    End Sub
End Class
