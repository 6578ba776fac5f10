Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

Public Class LoopTests
    Inherits PortTest

    ' Timer1 ticks only while messages are pumped.
    Private Sub PumpFor(seconds As Double)
        Dim until = Now.AddSeconds(seconds)
        Do While Now < until
            ' DoEvents dispatches queued messages, including the timer ticks that drive the loop.
            ' The 5 ms sleep keeps the wait from spinning.
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    <Fact>
    Public Sub IdnLoopQueriesOnEachTickAndStopHidesTheCount()
        Device.Reply = "STAND-IN,1" & vbCrLf & ">"
        Form.optTime1.PerformClick()
        Form.cmdIDNtst.PerformClick()
        ' At the 100 ms tick, one second allows about ten queries. Only three are required, which
        ' leaves room for ticks that run late.
        PumpFor(1)
        ' No messages are pumped after PumpFor returns, so the count read here stays fixed while
        ' the sent bytes are checked.
        Dim count = CInt(Form.txtCount.Text)
        Assert.True(count >= 3, "count " & count)
        Assert.True(Form.txtCount.Visible)
        ' Setting the box's text to "*IDN?" selects the listed "*idn?", which is what goes out.
        Dim sent = String.Concat(Enumerable.Repeat("*idn?" & vbLf, count))
        ' Received waits up to 2 s for the whole run of count queries to reach the device.
        Assert.Equal(sent, Device.Received(sent))
        ' Each query's answer is shown only up to its CR, so the LF and the > prompt are left out.
        Assert.Equal("STAND-IN,1", Form.txtResults.Text)
        Form.cmdIDNtstoff.PerformClick()
        Assert.False(Form.txtCount.Visible)
    End Sub

    <Fact>
    Public Sub CommandLoopSendsTheBoxOnEachTickAndNeedsACommand()
        ' The box is still empty here, so the loop refuses to start.
        Form.cmdStartLp.PerformClick()
        Assert.StartsWith("No command specified", Form.txtResults.Text)
        Device.Reply = ">"
        Form.combCmd.Text = "MEAS"
        Form.optTime3.PerformClick()
        ' At the 300 ms tick, one second allows about three sends, and at least two are required.
        Form.cmdStartLp.PerformClick()
        PumpFor(1)
        Dim count = CInt(Form.txtCount.Text)
        Assert.True(count >= 2, "count " & count)
        Dim sent = String.Concat(Enumerable.Repeat("MEAS" & vbLf, count))
        Assert.Equal(sent, Device.Received(sent))
        Form.cmdStopLp.PerformClick()
        Assert.False(Form.txtCount.Visible)
        ' Stopping the loop also resets its counter to zero.
        Assert.Equal(0, Form.LpCount)
    End Sub

    <Fact>
    Public Sub TimerIntervalChoicesSetTheTick()
        Dim choices = {(Form.optTime1, 100), (Form.optTime3, 300), (Form.optTime1s, 1000), (Form.optTime5, 500)}
        For Each choice In choices
            choice.Item1.PerformClick()
            ' The optTime5 choice gives 500 ms, not five seconds.
            Assert.Equal(choice.Item2, Form.Timer1.Interval)
            ' The clicked choice, and only it, shows as selected.
            Assert.Equal({choice.Item1}, choices.Select(Function(c) c.Item1).Where(Function(b) b.Checked))
        Next
    End Sub
End Class
