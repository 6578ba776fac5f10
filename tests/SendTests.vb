Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class SendTests
    Inherits PortTest

    <Fact>
    Public Sub SendAddsTheCheckedTerminatorsAndReadsAQueryBackAtOnce()
        Form.ckCR.Checked = True
        ' The > reply is the prompt the program reads after a command that is not a query.
        Device.Reply = ">"
        Form.combCmd.Text = "VOLT 5"
        Form.cmdSend.PerformClick()
        Assert.Equal("Sent VOLT 5<cr><lf>", Form.txtResults.Text)
        Device.Reply = "STAND-IN,1" & vbCrLf & ">"
        Form.combCmd.Text = "*idn?"
        Form.cmdSend.PerformClick()
        ' A query is read back within the same click, and its answer is shown up to its CR.
        Assert.Equal("STAND-IN,1", Form.txtResults.Text)
        Assert.Equal("VOLT 5" & vbCrLf & "*idn?" & vbCrLf, Device.Received("*idn?" & vbCrLf))
        Assert.False(Form.txtError.Visible)
    End Sub

    <Fact>
    Public Sub EnterSendsAndAnEmptyBoxResendsTheLastCommand()
        Form.cmdSend.PerformClick()
        ' The box is empty and nothing has been sent yet, so there is no last command to repeat.
        Assert.Equal("Nothing to send", Form.txtError.Text)
        Device.Reply = ">"
        Form.combCmd.Text = "MEAS"
        ' OnKeyPress is protected, so reflection raises KeyPress with Enter (13) on the box, as a
        ' typed key would.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(Form.combCmd, {New KeyPressEventArgs(Chr(13))})
        Assert.Equal("Sent MEAS<lf>", Form.txtResults.Text)
        Form.combCmd.Text = ""
        ' With the box emptied, Send repeats MEAS, so MEAS reaches the device twice.
        Form.cmdSend.PerformClick()
        Assert.Equal("MEAS" & vbLf & "MEAS" & vbLf, Device.Received("MEAS" & vbLf & "MEAS" & vbLf))
    End Sub
End Class
