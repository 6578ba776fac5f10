Imports Xunit

Public Class ProtocolTests
    Inherits PortTest

    <Fact>
    Public Sub AddressedModeFramesMessagesWithStxAndTheAddressCharacter()
        Form.optProtAddr.PerformClick()
        ' Going from None to Addressed shows Addressed, and only it, as selected.
        Assert.Equal({True, False, False}, {Form.optProtAddr.Checked, Form.optProtNone.Checked, Form.optProtPack.Checked})
        Form.txtDevAddr.Text = "12"
        ' Address 12 goes out as the single character <, as the result text shows.
        Form.cmdSetDevAddr.PerformClick()
        Assert.Equal("Device address set to <", Form.txtResults.Text)
        Device.Reply = ">"
        Form.combCmd.Text = "*CLS"
        Form.cmdSend.PerformClick()
        ' Control characters appear in the result as bracketed names, while the device gets the
        ' raw STX byte.
        Assert.Equal("Sent <stx><*CLS<lf>", Form.txtResults.Text)
        Assert.Equal(Chr(2) & "<*CLS" & vbLf, Device.Received(vbLf))
        ' Address 15 goes out as "?", which does not make a command a query.
        Form.txtDevAddr.Text = "15"
        Form.cmdSetDevAddr.PerformClick()
        Form.cmdSend.PerformClick()
        ' Only the shown frame is checked here, because the device bytes were already checked for
        ' address 12.
        Assert.Equal("Sent <stx>?*CLS<lf>", Form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub AMissingOrOutOfRangeAddressIsRefused()
        Form.optProtAddr.PerformClick()
        Form.combCmd.Text = "*CLS"
        ' No address has been set yet, so sending in Addressed mode is refused.
        Form.cmdSend.PerformClick()
        Assert.StartsWith("Missing a device address", Form.txtError.Text)
        ' 0 and 31 fall outside the accepted range and a word is not a number, so each is refused
        ' with the same message.
        For Each typed In {"0", "31", "four"}
            ' Clearing the error first shows that each pass sets the message anew.
            Form.txtError.Text = ""
            Form.txtDevAddr.Text = typed
            Form.cmdSetDevAddr.PerformClick()
            Assert.Equal("Device Address out of range", Form.txtError.Text)
        Next
        ' No attempt succeeded, so the address flag is still unset.
        Assert.False(Form.AddrSetFlg)
    End Sub

    <Fact>
    Public Sub PacketModeSendsAChecksummedFrameAndDecodesTheAckAnswer()
        Form.optProtPack.PerformClick()
        ' With nothing typed, Set gives address character 4, the one echoed in the replies below.
        Form.cmdSetDevAddr.PerformClick()
        ' ACK, "4", payload, ETX, then the XOR of those bytes: 87 is "W".
        Device.Reply = Chr(6) & "4STAND-IN" & Chr(3) & "W"
        Form.combCmd.Text = "*idn?"
        Form.cmdSend.PerformClick()
        ' STX through ETX XOR to 67, "C".
        Assert.Equal(Chr(2) & "4*idn?" & Chr(3) & "C", Device.Received("C"))
        ' 87 is the code of the received checksum character W. Because the command is a query, the
        ' payload after the address character is shown as RespStr.
        Assert.Equal("ACK Packet received" & vbCrLf & "Cksum verified, Cksum =  87" & vbCrLf & "RespStr= STAND-IN",
                     Form.txtResults.Text)
    End Sub

    <Fact>
    Public Sub PacketAnswersAreCheckedAndLabelled()
        Form.optProtPack.PerformClick()
        Form.cmdSetDevAddr.PerformClick()
        Form.combCmd.Text = "*CLS"
        ' Each reply carries address 4 and payload 32. They are a good checksum 0 (48), a wrong
        ' one 1 (49), and a NAK with checksum # (35). The last reply has no ACK or NAK byte and is
        ' shown raw. With the non-query *CLS, the payload is labelled as an ESR value.
        Dim answers = {
            (Chr(6) & "432" & Chr(3) & "0", "ACK Packet received" & vbCrLf & "Cksum verified, Cksum =  48" & vbCrLf & "ESR value= 32"),
            (Chr(6) & "432" & Chr(3) & "1", "ACK Packet received" & vbCrLf & "Cksum fails" & vbCrLf & "ESR value= 32"),
            (Chr(21) & "432" & Chr(3) & "#", "NAK packet received" & vbCrLf & "Cksum verified, Cksum =  35" & vbCrLf & "ESR value= 32"),
            ("32" & vbLf, "Did not receive a ACK/NAK packet" & vbCrLf & "32" & vbLf)}
        For Each answer In answers
            Device.Reply = answer.Item1
            Form.cmdSend.PerformClick()
            Assert.Equal(answer.Item2, Form.txtResults.Text)
        Next
        Form.ckDispAll.Checked = True
        Form.cmdSend.PerformClick()
        ' Display all is refused while packet mode is on.
        Assert.StartsWith("Cannot display all characters in Packet Mode", Form.txtResults.Text)
    End Sub
End Class
