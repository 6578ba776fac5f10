Imports Xunit

Public Class PortTests
    Inherits PortTest

    <Fact>
    Public Sub SelectOpensTheTypedPortAndEnablesItsButtons()
        ' The base constructor has already typed the pty path and clicked Select, so this test
        ' only checks the resulting state.
        Assert.Equal("COM port opened", Form.txtResults.Text)
        Assert.True(Form.MSComm1.IsOpen)
        Assert.Equal(Device.PortPath, Form.MSComm1.PortName)
        For Each button In {Form.cmdSend, Form.cmdRead, Form.cmdIDNtst, Form.cmdStartLp, Form.cmdCntlE, Form.cmdCLS}
            Assert.True(button.Enabled, button.Name)
        Next
    End Sub

    <Fact>
    Public Sub BaudSelectSetsTheRateOfTheOpenPort()
        Form.Baud_Combo.Text = "19200"
        Form.cmdBaud.PerformClick()
        Assert.Equal("Baud rate set to 19200 baud", Form.txtResults.Text)
        ' stty asks the pty itself for its speed, which shows the rate reached the device and not
        ' just the property.
        Dim stty = Process.Start(New ProcessStartInfo("stty", "-F " & Device.PortPath & " speed") With {
            .RedirectStandardOutput = True, .UseShellExecute = False})
        Assert.Equal("19200", stty.StandardOutput.ReadToEnd().Trim())
        ' An empty rate is refused, and the port keeps the 19200 it already had.
        Form.Baud_Combo.Text = ""
        Form.cmdBaud.PerformClick()
        Assert.StartsWith("Baud rate error", Form.txtError.Text)
        Assert.Equal(19200, Form.MSComm1.BaudRate)
    End Sub

    <Fact>
    Public Sub CtrlEAndCtrlFSendEnqAndAck()
        Form.cmdCntlE.PerformClick()
        Assert.Equal("CNTL-E sent", Form.txtResults.Text)
        Assert.Equal(Chr(5), Device.Received(Chr(5)))
        Form.cmdCntlF.PerformClick()
        Assert.Equal("CNTL-F sent", Form.txtResults.Text)
        ' Received returns everything so far, so the earlier ENQ is still at the front.
        Assert.Equal(Chr(5) & Chr(6), Device.Received(Chr(6)))
        ' Once an address is set, it goes out after STX ahead of the character.
        Form.cmdSetDevAddr.PerformClick()
        ' Set with no address typed gives the address character 4.
        Form.cmdCntlE.PerformClick()
        Form.cmdCntlF.PerformClick()
        ' EndsWith skips the two unaddressed bytes that were sent earlier.
        Assert.EndsWith(Chr(2) & "4" & Chr(5) & Chr(2) & "4" & Chr(6), Device.Received(Chr(2) & "4" & Chr(6)))
    End Sub

    <Fact>
    Public Sub ClsAndRstGoOutWithTheCheckedTerminators()
        Device.Reply = ">"
        ' LF is checked by default, so checking CR as well makes each command end in CR LF.
        Form.ckCR.Checked = True
        Form.cmdCLS.PerformClick()
        Assert.Equal("Sent *CLS<cr><lf>", Form.txtResults.Text)
        Form.cmdRST.PerformClick()
        Assert.Equal("Sent *RST<cr><lf>", Form.txtResults.Text)
        Assert.Equal("*CLS" & vbCrLf & "*RST" & vbCrLf, Device.Received("*RST" & vbCrLf))
    End Sub
End Class
