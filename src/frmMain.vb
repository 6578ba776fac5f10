Option Strict Off
Option Explicit On
Imports System.Math
Imports System.IO.Ports
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
	'*************************************************************************************
    Private AddrFlag As Boolean
    Private PackFlag As Boolean
    Public AddrSetFlg As Boolean
    Private addr As String
    Private rxbufsize As Long 'Max Size of Receive Buffer
    Private txbufsize As Long 'Max Size of Transmit Buffer
    Private LastOutStr As String
    Public ErrFlag As Boolean
    Public QueryFlg As Boolean
    Private Settings1 As String = "9600,N,8,1"
    Private OutStr As String
    Private NL As String = vbCrLf
    '*************************************************************************************
    Public IDNTestFlg As Integer = 0
    Public LpCount As Integer = 0
    Public CMDloopFlg As Integer = 0
    '****************************************************************************
    '*** Below is a program to output strings to a polled serial I/O device.
    '*** It includes an output command loop and *IDN loop to test serial
    '*** port functionality. Output strings are entered into a input combo box with
    '*** add active error checking for the most commonly used Serial Interface messages"
    '*** The program also provides setting a device address and checking if the metered
    '*** device is ready to receive the next command.
    '****************************************************************************
    'Updated April 2014
    'Program replaces MSComm with a .NET serial port component. Other changes
    'in the program were restricted to the initialization portion of the program
    '****************************************************************************
    Public MSComm1 As SerialPort = New SerialPort()
    Public RstTime As Short
    Public DevSet As Short
    Public Dev As Short
    Public CmdLPFlg As Short
    Private Rev As String = "Revised N10 9-18-2015"
    '*************************************************************************
    Public Sub Tdelay(ByRef delaytime As Double)
        'This subroutine creates a time delay of delaytime in seconds.
        'Input value for delaytime can be a real number
        Try
            ' DateAndTime.Timer counts seconds since midnight. This loop spins on the UI thread,
            ' so no other form events run during the delay.
            Dim Endtime As Double
            Endtime = (Microsoft.VisualBasic.DateAndTime.Timer + delaytime) Mod 86400
            Do
            Loop Until Microsoft.VisualBasic.DateAndTime.Timer >= Endtime
        Catch excpt As Exception
            MsgBox("Tdelay Error =" & excpt.Message)
        End Try
    End Sub
    '*****************************************************************
    Private Sub cmdCmdtst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStartLp.Click
        'starts a command send loop
        Try
            If combCmd.Text = "" Then
                Beep()
                txtResults.Text = "No command specified.  Enter a command before starting the Command Loop"
                Exit Sub
            End If
            ' Sending happens in Timer1_Tick at the interval picked under Timer Interval, not
            ' here.
            CMDloopFlg = 1
            Timer1.Enabled = True
        Catch excpt As Exception
            MsgBox("Error =" & excpt.Message)
        End Try
    End Sub
    '*******************************************************************
    Private Sub cmdCmdtstoff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStopLp.Click
        'kills a command send loop
        Try
            CMDloopFlg = 0
            ' LpCount is shared with the IDN loop, so stopping this loop also resets the count
            ' that loop shows.
            LpCount = 0
            txtCount.Visible = False
            lblCount.Visible = False
        Catch excpt As Exception
            MsgBox("Error =" & excpt.Message)
        End Try
    End Sub
    '*******************************************************************
    Public Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        'make sure COM Port is closed before exiting
        Try
            ' End stops the process without running the form's closing events, so the port has to
            ' be closed before it.
            If MSComm1.IsOpen Then MSComm1.Close()
            End
        Catch excpt As Exception
            MsgBox("Exit-closing COM Port Error =" & excpt.Message)
        End Try
    End Sub
    '*******************************************************************
    Private Sub cmdIDNTst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'sets up *IDN query loop
        Try
            combCmd.Text = "*idn?"
            IDNTestFlg = 1
            Timer1.Enabled = True
        Catch excpt As Exception
            MsgBox("Error =" & excpt.Message)
        End Try
    End Sub
    '*********************************************************************
    Private Sub cmdIDNtstoff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'kills *IDN query loop
        Try
            IDNTestFlg = LpCount = 0
            txtCount.Visible = False
            lblCount.Visible = False
        Catch excpt As Exception
            MsgBox("Error =" & excpt.Message)
        End Try
    End Sub
    '****************************************************************************************
    Private Sub cmdRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRead.Click
        'This subroutine reads response from serial port and outputs
        '  follows serial interface user guide
        Const DispAllsetting As Short = 1

        Dim RxStr, txtstr, OutStr As String
        Dim RxLng, etxPos, n, j, leadCR, leadLF, loop1 As Short
        Dim cksum As Integer
        Dim term As String
        Dim loopcount As Integer

        txtError.Visible = False
        'clear a possible WriteTimeoutException delay
        RstTime = 0
        ' With neither terminator box checked, term stays empty. InStr with an empty search string
        ' returns 1, so the read loop below stops after its first poll.
        term = ""
        If ckLF.Checked Then
            term = Chr(10)
        ElseIf ckCR.Checked Then
            term = Chr(13)
        End If

        Try
            RxStr = "" 'Initializes RxStr to null
            loopcount = 0
            Do
                ' ReadExisting is only called when bytes are buffered, as it waits out ReadTimeout
                ' otherwise. The loop is therefore bounded by poll count, not time, and its real
                ' duration depends on machine speed.
                If MSComm1.BytesToRead Then RxStr = RxStr & MSComm1.ReadExisting
                If loopcount > 40000 Then 'give up
                    txtError.Text = "Program Timeout - no response"
                    txtError.Visible = True
                    Beep()
                    txtResults.Text = "Bad response =" & RxStr
                    CmdLPFlg = 0
                    Exit Sub
                End If
                loopcount += 1
            Loop Until (InStr(RxStr, term) Or loopcount > 30000)

            loopcount = 0
            ' The prompt wait only runs after the terminator loop. Any ">" already received with
            ' the reply counts, and the wait gives up after about 10000 polls.
            If ckPrompt.Checked Then
                Do
                    If MSComm1.BytesToRead Then RxStr = RxStr & MSComm1.ReadExisting
                    loopcount += 1
                Loop Until (InStr(RxStr, ">") Or loopcount > 10000)

                If loopcount > 10000 Then
                    txtError.Text = "Prompt not found. Uncheck Next Msg Prompt box if communicating with a non-Kestrel device"
                    txtError.Visible = True
                    Beep()
                End If

            End If
            ' This is a short busy-wait so trailing bytes can arrive before the final drain. The
            ' loop below then empties the receive buffer or stops after 1000 polls.
            Tdelay(0.02)

            loopcount = 0
            Do 'read all remaining data out of buffer (only an issue for long messages
                If MSComm1.BytesToRead Then RxStr += MSComm1.ReadExisting()
                loopcount += 1
            Loop Until (MSComm1.BytesToRead = 0 Or loopcount > 1000)


        Catch excpt As Exception
            txtResults.Text = "Read error, response =" & RxStr
            CmdLPFlg = 0
            Exit Sub
        End Try

        ' RxLng is taken before any trimming or markup, so the Count shown below is the raw number
        ' of received characters.
        RxLng = Len(RxStr)
        If (RxLng) = 0 Then
            txtResults.Text = "Nothing in buffer"
        Else
            txtResults.Text = ""
            ' With Display All off and no packet mode, only the text before the first CR is kept,
            ' or before the first LF if there is no CR.
            If ckDispAll.Checked = 0 Then
                If PackFlag = 0 Then 'not packet mode
                    If InStr(RxStr, vbCr) <> 0 Then
                        RxStr = Strings.Left(RxStr, InStr(RxStr, vbCr) - 1)
                    ElseIf InStr(RxStr, vbLf) <> 0 Then
                        RxStr = Strings.Left(RxStr, InStr(RxStr, vbLf) - 1)
                    End If
                Else 'Packet Mode
                    If Strings.Left(RxStr, 1) = Chr(6) Then 'an ACK packet
                        txtResults.Text = "ACK Packet received" & NL
                        etxPos = InStr(RxStr, Chr(3))
                        If etxPos Then
                            cksum = 0
                            ' The checksum is the XOR of every character from the leading ACK
                            ' through the ETX, inclusive. It is compared with the single character
                            ' that follows the ETX. Example: ACK(6), "0"(48), ETX(3) gives 6 xor
                            ' 48 = 54, then 54 xor 3 = 53, so the expected checksum character is
                            ' "5".
                            For j = 1 To etxPos Step 1
                                cksum = cksum Xor Asc(Mid(RxStr, j, 1))
                            Next j
                            If Len(RxStr) > etxPos AndAlso Asc(Mid(RxStr, etxPos + 1, 1)) = cksum Then
                                txtResults.Text = txtResults.Text & "Cksum verified, Cksum = " & Str(cksum) & NL
                            Else
                                txtResults.Text = txtResults.Text & "Cksum fails" & NL
                                Beep()
                            End If
                        Else
                            txtResults.Text = txtResults.Text & "ETX char missing" & NL
                            Beep()
                        End If
                        ' This drops the first two characters, the ACK/NAK and the one after it,
                        ' then keeps everything up to the first ETX, if there is one.
                        RxStr = Mid(RxStr, 3)
                        If etxPos Then RxStr = Strings.Left(RxStr, InStr(RxStr, Chr(3)) - 1)
                        ' QueryFlg comes from the last send. A command containing "?" is labelled
                        ' as a response; anything else is labelled as the status register value.
                        If QueryFlg = True Then
                            RxStr = "RespStr= " & RxStr 'insert Header
                        Else
                            RxStr = "ESR value= " & RxStr 'insert Header
                        End If
                    ElseIf Strings.Left(RxStr, 1) = Chr(21) Then 'A NAK packet
                        txtResults.Text = "NAK packet received" & NL
                        etxPos = InStr(RxStr, Chr(3))
                        If etxPos Then
                            cksum = 0
                            For j = 1 To etxPos Step 1
                                cksum = cksum Xor Asc(Mid(RxStr, j, 1))
                            Next j
                            If Len(RxStr) > etxPos AndAlso Asc(Mid(RxStr, etxPos + 1, 1)) = cksum Then
                                txtResults.Text = txtResults.Text & "Cksum verified, Cksum = " & Str(cksum) & NL
                            Else
                                txtResults.Text = txtResults.Text & "Cksum fails" & NL
                                Beep()
                            End If
                        Else
                            txtResults.Text = txtResults.Text & "ETX char missing" & NL
                            Beep()
                        End If
                        RxStr = Mid(RxStr, 3)
                        If etxPos Then RxStr = Strings.Left(RxStr, InStr(RxStr, Chr(3)) - 1)

                        RxStr = "ESR value= " & RxStr 'insert Header
                    Else
                        txtResults.Text = "Did not receive a ACK/NAK packet" & NL
                    End If
                End If

            ElseIf ckDispAll.Checked And Not PackFlag Then
                ' Each pass replaces one CR with "<cr>", which removes that CR from the string, so
                ' the loop always ends. For example, "OK" + CR + LF becomes "OK<cr><lf>".
                Do While (InStr(RxStr, vbCr) <> 0)
                    n = Len(RxStr)
                    leadCR = InStr(RxStr, vbCr)
                    If leadCR = 1 Then
                        RxStr = "<cr>" + Strings.Right(RxStr, n - leadCR)
                    Else
                        RxStr = Strings.Left(RxStr, leadCR - 1) + "<cr>" + Strings.Right(RxStr, n - leadCR)
                    End If
                Loop
                Do While (InStr(RxStr, vbLf) <> 0)
                    n = Len(RxStr)
                    leadLF = InStr(RxStr, vbLf)
                    If leadLF = 1 Then
                        RxStr = "<lf>" + Strings.Right(RxStr, n - leadLF)
                    Else
                        RxStr = Strings.Left(RxStr, leadLF - 1) + "<lf>" + Strings.Right(RxStr, n - leadLF)
                    End If
                Loop

            ElseIf (ckDispAll.Checked And PackFlag) Then
                txtResults.Text = "Cannot display all characters in Packet Mode"
                txtResults.Text = txtResults.Text + NL + "Uncheck Display All Characters and repeat the command"
                Beep()
            End If

            txtResults.Text = txtResults.Text & RxStr
            If ckByteCnt.CheckState = System.Windows.Forms.CheckState.Checked Then

                txtResults.Text = txtResults.Text & NL & "Count = " & Str(RxLng)
            End If
        End If

    End Sub
    '************************************************************************************************
    Public Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        'This subroutine sends a command or query string based on Send protocol selected
        'followed by a terminator
        'If this routine is inside the  Error Trap then  a timeout on the serial port reference
        'generates a runtime error when the port is closed.
        Dim nr, StxSenddelay As Short
        Dim cksum, n, j, BufferLngth As Integer
        Dim txtstr As String = ""
        Dim loopcnt As Integer
        Dim OutStrx As String

        txtError.Visible = False

        If Len(combCmd.Text) = 0 And Len(LastOutStr) = 0 Then
            Beep()
            txtError.Text = "Nothing to send"
            txtError.Visible = True
            Exit Sub
        End If

        ' Stale input is discarded before sending, so the following read sees only the reply to
        ' this command.
        Try
            'we want to make sure we can send the command, so read some bytes if there are bytes in the buffer
            If MSComm1.BytesToRead Then MSComm1.DiscardInBuffer()
            'clear a possible WriteTimeoutException delay
            RstTime = 0

            If Len(combCmd.Text) = 0 And Len(LastOutStr) = 0 Then
                Beep()
                txtError.Text = "Nothing to send"
                txtError.Visible = True
                Exit Sub
            End If

            'If in Addr or Pack mode, and no address has been set, quit send command'
            If (AddrFlag And Not AddrSetFlg) Or (PackFlag And Not AddrSetFlg) Then
                Beep()
                txtError.Text = "Missing a device address.  Enter a valid network address and click Set"
                txtError.Visible = True
                Exit Sub
            End If

            ' An empty command box resends the previous command. LastOutStr keeps the text without
            ' terminators or framing.
            If Len(combCmd.Text) = 0 Then combCmd.Text = LastOutStr

            LastOutStr = combCmd.Text
            OutStr = combCmd.Text 'use for analysis

            ' CR/LF terminators are added only outside packet mode. In packet mode the frame ends
            ' with ETX and the checksum character instead.
            If Not PackFlag Then
                OutStrx = OutStr
                If ckCR.Checked Then
                    OutStr = OutStr & Chr(13)
                    OutStrx = OutStrx & "<cr>"
                End If
                If ckLF.Checked Then
                    OutStr = OutStr & Chr(10)
                    OutStrx = OutStrx & "<lf>"
                End If

                If AddrFlag Then
                    OutStr = Chr(2) & addr & OutStr 'also prepend Start Char (Chr$(2)) if in SendAddrMode
                    OutStrx = "<stx>" & addr & OutStrx
                End If

            Else 'Packet Mode
                OutStr = Chr(2) & addr & OutStr & Chr(3)
                OutStrx = "<stx>" & addr & LastOutStr & "<etx>"
                BufferLngth = Len(OutStr)
                cksum = 0
                ' The outgoing checksum is the XOR of every character from STX through ETX,
                ' including the address. Example: STX(2), "4"(52), "X"(88), ETX(3) gives 2 xor 52
                ' = 54, 54 xor 88 = 110, 110 xor 3 = 109, so "m" is appended.
                For j = 1 To BufferLngth Step 1
                    cksum = cksum Xor Asc(Mid(OutStr, j, 1))
                Next j
                OutStr = OutStr & Chr(cksum)
                OutStrx = OutStrx & Chr(cksum)
            End If

            'send the command using the Tx control
            BufferLngth = Len(OutStr)
            If BufferLngth > txbufsize Then BufferLngth = txbufsize - 1

            MSComm1.Write(OutStr)
            ' Queries get no "Sent" message, because their reply will fill the results box.
            QueryFlg = False
            If InStr(LastOutStr, "?") <> 0 Then
                QueryFlg = True 'Set query flag
            Else
                txtResults.Text = "Sent " & OutStrx
            End If

            ' A read follows when Auto Query is on and the string holds "?", or when a read is
            ' forced. Packet mode always reads so the ACK/NAK frame is decoded. Otherwise the code
            ' only waits for the ready prompt.
            If (ckAuto.Checked And Not (InStr(LastOutStr, "?") = 0)) Or ckRead.Checked Then
                cmdRead_Click(cmdRead, New System.EventArgs())
            ElseIf PackFlag Then
                cmdRead_Click(cmdRead, New System.EventArgs())
            ElseIf ckPrompt.Checked Then
                ' The prompt wait here discards what it reads. It only delays the next send until
                ' ">" arrives or 10000 polls pass.
                Do
                    If MSComm1.BytesToRead Then txtstr = txtstr & MSComm1.ReadExisting
                    loopcnt += 1
                Loop Until (InStr(txtstr, ">") Or loopcnt > 10000)

                If loopcnt > 10000 Then
                    txtError.Text = "Prompt not found. Uncheck Next Msg Prompt box if communicating with a non-Kestrel device"
                    txtError.Visible = True
                    Beep()
                End If
            End If

        Catch excpt As Exception 'Error Routine is placed after all statements
            MsgBox("Send Clear Buffer-bytes to read error =" & excpt.Message)
        End Try
    End Sub
    '**************************************************************************
    Public Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '***********************************************************

        txtRev.Text = Rev

        ' These common status queries are preloaded at the top of the command list.
        combCmd.Items.Insert(0, "*esr?")
        combCmd.Items.Insert(1, "*idn?")
        combCmd.Items.Insert(2, "*stb?")

        Timer1.Enabled = False

        cmdInitCP.Enabled = True
        cmdBaud.Enabled = True
        cmdSetDevAddr.Enabled = False
        cmdSend.Enabled = False 'command send button
        cmdRead.Enabled = False 'Read button
        cmdIDNtst.Enabled = False 'command button to start query command loop
        cmdIDNtstoff.Enabled = False 'command button to start query command loop
        cmdStartLp.Enabled = False 'command to start send command loop
        cmdStopLp.Enabled = False 'command to stop send command loop
        cmdCntlE.Enabled = False
        cmdCntlF.Enabled = False
        cmdCLS.Enabled = False
        cmdRST.Enabled = False

        AddrFlag = False
        PackFlag = False
        AddrSetFlg = False
        ' txbufsize caps BufferLngth in cmdSend_Click.
        txbufsize = 256
        rxbufsize = 256
        ckLF.Checked = True 'default terminator
        optProtNone.Checked = True
        ' The default tick period is 500 ms. The other timer options set 100, 300 or 1000 ms.
        optTime5.Checked = True

    End Sub
    '*********************************************************************************
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        'Timer event updates output command count.
        Try
            ' Both loops share this timer and LpCount. If both flags are set, the IDN loop wins
            ' and the command loop does not send.
            If CMDloopFlg = 0 And IDNTestFlg = 0 Then
                txtCount.Visible = False
                LpCount = 0
            ElseIf IDNTestFlg = 1 Then
                ' The query is rewritten into the command box on every tick, so any edit the user
                ' makes there is overwritten while this loop runs.
                combCmd.Text = "*IDN?"
                cmdSend_Click(cmdSend, New System.EventArgs())
                txtCount.Visible = True
                lblCount.Visible = True
                LpCount = LpCount + 1
                txtCount.Text = LpCount
            ElseIf CMDloopFlg = 1 Then
                ' An empty command box does not stop the loop. The error is shown again on every
                ' tick until text is entered or the loop is stopped.
                If combCmd.Text = "" Then
                    Beep()
                    txtError.Text = "Command box empty"
                    txtError.Visible = True

                Else
                    cmdSend_Click(cmdSend, New System.EventArgs())
                    txtCount.Visible = True
                    lblCount.Visible = True
                    LpCount = LpCount + 1
                    txtCount.Text = LpCount
                End If
            End If
        Catch excpt As Exception
            MsgBox("Timer1 Error =" & excpt.Message)
        End Try
    End Sub
    '*****************************************************
    Private Sub combCmd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles combCmd.KeyPress
        'Sets return character to send message
        Try
            ' Pressing Enter in the command box sends the command, just as the Send button does.
            If e.KeyChar() = Chr(13) Then cmdSend_Click(cmdSend, New System.EventArgs())
        Catch excpt As Exception
            MsgBox("Device Command Window keypress Error =" & excpt.Message)
        End Try
    End Sub

    Private Sub cmdBaud_Click(sender As System.Object, e As System.EventArgs) Handles cmdBaud.Click
        ' Setting BaudRate on an open port applies at once. Port initialization never overwrites
        ' the rate, so the chosen rate carries over when the port is reopened.
        txtError.Visible = False
        Try
            MSComm1.BaudRate = CInt(Baud_Combo.Text)
            txtResults.Text = "Baud rate set to " & Baud_Combo.Text & " baud"
        Catch excpt As Exception
            txtError.Text = "Baud rate error =" & excpt.Message
            txtError.Visible = True
            Beep()
        End Try
    End Sub
    '*************************************************************************************************
    Private Sub cmdInitCP_Click(sender As System.Object, e As EventArgs) Handles cmdInitCP.Click
        Try
            ' PortName cannot be changed while the port is open, so the port is closed before it
            ' is reconfigured.
            If MSComm1.IsOpen Then MSComm1.Close()
            MSComm1.PortName = CB_COM.Text
            MSComm1.Parity = Parity.None
            MSComm1.DataBits = 8
            MSComm1.StopBits = StopBits.One
            MSComm1.Handshake = Handshake.None
            ' ReadExisting is only called once BytesToRead shows data, so the 5 s ReadTimeout is
            ' not waited out. Write raises a timeout if the 500 ms WriteTimeout expires.
            MSComm1.ReadTimeout = 5000
            MSComm1.WriteTimeout = 500
            ' With Handshake set to None, RTS and DTR are simply held asserted for as long as the
            ' port is open.
            MSComm1.RtsEnable = True
            MSComm1.DtrEnable = True
            MSComm1.Open()

            cmdSetDevAddr.Enabled = True
            txtResults.Text = "COM port opened"

            cmdSetDevAddr.Enabled = True
            cmdSend.Enabled = True
            cmdRead.Enabled = True
            cmdIDNtst.Enabled = True
            cmdIDNtstoff.Enabled = True
            cmdStartLp.Enabled = True
            cmdStopLp.Enabled = True
            cmdCntlE.Enabled = True
            cmdCntlF.Enabled = True
            cmdCLS.Enabled = True
            cmdRST.Enabled = True
            ' The timer now ticks continuously. Until a loop flag is set, each tick only hides the
            ' counter and resets LpCount.
            Timer1.Enabled = True

        Catch excpt As Exception
            MsgBox("cmdInit Error =" & excpt.Message)
            Exit Sub
        End Try
    End Sub
    '*******************************************************************************
    Private Sub cmdSetDevAddr_Click(sender As System.Object, e As EventArgs) Handles cmdSetDevAddr.Click
        'Set the address for accessing a specific device on the serial port.
        'This address can be entered in either the Addressed message mode or the
        'Packet Mode (send and receive a checksum character).
        'Dev is the network address

        txtError.Visible = False
        'clear a possible WriteTimeoutException delay
        RstTime = 0

        ' Val gives 0 for text that does not start with a number, so such input lands in the
        ' out-of-range branch. Only 1 to 30 is accepted.
        Dev = CShort(Min(Max(Val(txtDevAddr.Text), 0), 31))

        If (Dev > 0) And (Dev < 31) Then
            If Val(txtDevAddr.Text) > 9 Then
                ' Addresses 10 to 30 go out as one character, value + 48, so 10 becomes ":" (58)
                ' and 30 becomes "N" (78). Addresses 1 to 9 are sent as their digit.
                addr = Chr(CInt(Val(txtDevAddr.Text) + 48))
            Else
                addr = CStr(Dev)
            End If
            DevSet = 1
            AddrSetFlg = True
            txtResults.Text = "Device address set to " + addr
        Else
            txtError.Text = "Device Address out of range"
            txtError.Visible = True
            Beep()
        End If
    End Sub
    '*********************************************************************************
    Private Sub cmdCntlF_Click(sender As System.Object, e As EventArgs) Handles cmdCntlF.Click
        'send cntl-F, Checks if an address has been sent. If yes, adds address to message
        If DevSet Then
            MSComm1.Write(Chr(2) & addr & Chr(6))
        Else

            ' Ctrl-F is sent as the single ACK character (6).
            MSComm1.Write(Chr(6))
        End If
        txtResults.Text = "CNTL-F sent"
    End Sub
    '************************************************************************************
    Private Sub cmdCntlE_Click(sender As System.Object, e As EventArgs) Handles cmdCntlE.Click
        'send cntl-E Addr included once a device address has been set, otherwise not.
        If DevSet Then
            MSComm1.Write(Chr(2) & addr & Chr(5))
        Else

            ' Ctrl-E is sent as the single ENQ character (5).
            MSComm1.Write(Chr(5))
        End If
        txtResults.Text = "CNTL-E sent"
    End Sub
    '*************************************************************************************
    Private Sub optProtNone_CheckedChanged(sender As System.Object, e As EventArgs) Handles optProtNone.CheckedChanged
        If Not optProtNone.Checked Then Exit Sub
        AddrFlag = False
        PackFlag = False
        ' Plain and addressed modes wait for the ">" ready prompt. Packet mode turns this off,
        ' because its replies are decoded as ACK/NAK frames.
        ckPrompt.Checked = True
        optProtAddr.Checked = False
        optProtPack.Checked = False
    End Sub
    '******************************************************************
    Private Sub optProtAddr_CheckedChanged(sender As System.Object, e As EventArgs) Handles optProtAddr.CheckedChanged
        If Not optProtAddr.Checked Then Exit Sub
        AddrFlag = True
        PackFlag = False
        cmdSetDevAddr.Enabled = True
        ckPrompt.Checked = True
        optProtNone.Checked = False
        optProtPack.Checked = False
        txtDevAddr.Focus()
    End Sub
    '************************************************************************
    Private Sub optProtPack_CheckedChanged(sender As System.Object, e As EventArgs) Handles optProtPack.CheckedChanged
        If Not optProtPack.Checked Then Exit Sub
        AddrFlag = False
        PackFlag = True
        cmdSetDevAddr.Enabled = True
        ckPrompt.Checked = False
        optProtNone.Checked = False
        optProtAddr.Checked = False
        txtDevAddr.Focus()
    End Sub
    '***********************************************************************
    Private Sub cmdIDNtst_Click_1(sender As System.Object, e As EventArgs) Handles cmdIDNtst.Click
        combCmd.Text = "*idn?"
        IDNTestFlg = 1
    End Sub
    '************************************************************************
    Private Sub cmdIDNtstoff_Click_1(sender As System.Object, e As EventArgs) Handles cmdIDNtstoff.Click
        IDNTestFlg = 0
        ' The counter is cleared and hidden only when neither loop is still running.
        If CMDloopFlg = 0 And IDNTestFlg = 0 Then
            txtCount.Visible = False
            lblCount.Visible = False
            LpCount = 0
        End If
    End Sub
    '********************************************************************
    Private Sub optTime1_CheckedChanged(sender As System.Object, e As EventArgs) Handles optTime1.CheckedChanged
        If Not optTime1.Checked Then Exit Sub
        Timer1.Interval = 100
        optTime3.Checked = False
        optTime5.Checked = False
        optTime1s.Checked = False
    End Sub
    '********************************************************************
    Private Sub optTime3_CheckedChanged(sender As System.Object, e As EventArgs) Handles optTime3.CheckedChanged
        If Not optTime3.Checked Then Exit Sub
        Timer1.Interval = 300
        optTime1.Checked = False
        optTime5.Checked = False
        optTime1s.Checked = False
    End Sub
    '*******************************************************************
    Private Sub optTime5_CheckedChanged(sender As System.Object, e As EventArgs) Handles optTime5.CheckedChanged
        If Not optTime5.Checked Then Exit Sub
        Timer1.Interval = 500
        optTime1.Checked = False
        optTime3.Checked = False
        optTime1s.Checked = False
    End Sub
    '**********************************************************************
    Private Sub optTime1s_CheckedChanged(sender As System.Object, e As EventArgs) Handles optTime1s.CheckedChanged
        If Not optTime1s.Checked Then Exit Sub
        Timer1.Interval = 1000
        optTime1.Checked = False
        optTime3.Checked = False
        optTime5.Checked = False
    End Sub
    '***********************************************************************
    Private Sub cmdCLS_Click_1(sender As System.Object, e As EventArgs) Handles cmdCLS.Click
        Try
            combCmd.Text = "*CLS"
            cmdSend_Click(cmdSend, New System.EventArgs())

        Catch excpt As Exception
            MsgBox("Error =" & excpt.Message)
        End Try
    End Sub
    '**********************************************************
    Private Sub cmdRST_Click_1(sender As System.Object, e As EventArgs) Handles cmdRST.Click
        Try
            combCmd.Text = "*RST"
            cmdSend_Click(cmdSend, New System.EventArgs())
        Catch excpt As Exception
            MsgBox("RST Error =" & excpt.Message)
        End Try
    End Sub
End Class
