Imports System.IO
Imports System.Text
Imports System.Threading

' The far end of a socat pty pair: the test plays the device there and sees the exact bytes the
' program sends. Reply, when set, is written back each time bytes arrive.
Public Class DevicePort
    Implements IDisposable
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly socat As Process
    Private ReadOnly reader, writer As FileStream
    Private ReadOnly arrived As New StringBuilder()
    Public ReadOnly PortPath As String = Path.Combine(folder, "port")
    Public Reply As String

    Public Sub New()
        Directory.CreateDirectory(folder)
        Dim farPath = Path.Combine(folder, "device")
        socat = Process.Start("socat", $"pty,raw,echo=0,link={PortPath} pty,raw,echo=0,link={farPath}")
        Do Until File.Exists(PortPath) And File.Exists(farPath)
            Thread.Sleep(20)
        Loop
        reader = New FileStream(farPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        writer = New FileStream(farPath, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim readLoop As New Thread(AddressOf ReadAll) With {.IsBackground = True}
        readLoop.Start()
    End Sub

    Private Sub ReadAll()
        Dim buffer(255) As Byte
        Try
            Do
                Dim count = reader.Read(buffer, 0, buffer.Length)
                If count = 0 Then Exit Do
                If Reply IsNot Nothing Then Send(Reply)
                SyncLock arrived
                    arrived.Append(Latin1.GetString(buffer, 0, count))
                End SyncLock
            Loop
        Catch ex As Exception When TypeOf ex Is IOException Or TypeOf ex Is ObjectDisposedException
        End Try
    End Sub

    Public Sub Send(text As String)
        Dim bytes = Latin1.GetBytes(text)
        writer.Write(bytes, 0, bytes.Length)
        writer.Flush()
    End Sub

    ' What the device has received so far, after waiting up to 2 s for it to hold expected.
    Public Function Received(Optional expected As String = "") As String
        Dim until = Now.AddSeconds(2)
        Do
            SyncLock arrived
                If arrived.ToString().Contains(expected) Or Now > until Then Return arrived.ToString()
            End SyncLock
            Thread.Sleep(10)
        Loop
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        socat.Kill()
        socat.WaitForExit()
        reader.Dispose()
        writer.Dispose()
        Directory.Delete(folder, True)
    End Sub
End Class

' Each test gets a shown frmMain whose port is the pty pair's near end, opened as a user does:
' the path typed into the COM box and Select clicked.
Public MustInherit Class PortTest
    Implements IDisposable
    Protected ReadOnly Device As New DevicePort()
    Friend ReadOnly Form As New frmMain()

    Protected Sub New()
        ' Without the modem-control stand-in Open fails into a MsgBox, which would block the run.
        Xunit.Assert.Contains("libmodemctl.so", Environment.GetEnvironmentVariable("LD_PRELOAD"))
        Form.Show()
        Form.CB_COM.Text = Device.PortPath
        Form.cmdInitCP.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.MSComm1.Close()
        Form.Dispose()
        Device.Dispose()
    End Sub
End Class
