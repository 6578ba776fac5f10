Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Unlike the port tests, this class builds its own form and never clicks Select, so it sees the
''' state before any port is opened. The assembly attribute above makes all test classes run one
''' after another.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub OpensWithDefaultsAndPortButtonsDisabled()
        Using form As New frmMain()
            form.Show()
            Application.DoEvents()
            Assert.Equal("Revised N10 9-18-2015", form.txtRev.Text)
            Assert.Equal({"*esr?", "*idn?", "*stb?"}, {form.combCmd.Items(0), form.combCmd.Items(1), form.combCmd.Items(2)})
            Assert.True(form.ckLF.Checked)
            Assert.False(form.ckCR.Checked)
            Assert.True(form.optProtNone.Checked)
            Assert.True(form.optTime5.Checked)
            Assert.Equal(500, form.Timer1.Interval)
            ' All six port buttons start disabled, and Select, checked next, is the one button
            ' that is enabled.
            For Each button In {form.cmdSend, form.cmdRead, form.cmdIDNtst, form.cmdIDNtstoff, form.cmdStartLp, form.cmdStopLp}
                Assert.False(button.Enabled, button.Name)
            Next
            Assert.True(form.cmdInitCP.Enabled)
        End Using
    End Sub
End Class
