<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents txtCount As System.Windows.Forms.TextBox
    Public WithEvents cmdStopLp As System.Windows.Forms.Button
    Public WithEvents cmdStartLp As System.Windows.Forms.Button
    Public WithEvents frmCmdLp As System.Windows.Forms.GroupBox
    Public WithEvents txtRev As System.Windows.Forms.TextBox
    Public WithEvents cmdSend As System.Windows.Forms.Button
    Public WithEvents combCmd As System.Windows.Forms.ComboBox
    Public WithEvents frmDevCmd As System.Windows.Forms.GroupBox
    Public WithEvents ckDispAll As System.Windows.Forms.CheckBox
    Public WithEvents ckByteCnt As System.Windows.Forms.CheckBox
    Public WithEvents ckAuto As System.Windows.Forms.CheckBox
    Public WithEvents cmdRead As System.Windows.Forms.Button
    Public WithEvents txtResults As System.Windows.Forms.TextBox
    Public WithEvents frmDevResp As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents txtError As System.Windows.Forms.TextBox
    Public WithEvents picLogo As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdStopLp = New System.Windows.Forms.Button()
        Me.cmdStartLp = New System.Windows.Forms.Button()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.combCmd = New System.Windows.Forms.ComboBox()
        Me.ckDispAll = New System.Windows.Forms.CheckBox()
        Me.ckByteCnt = New System.Windows.Forms.CheckBox()
        Me.ckAuto = New System.Windows.Forms.CheckBox()
        Me.cmdRead = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.frmCmdLp = New System.Windows.Forms.GroupBox()
        Me.txtRev = New System.Windows.Forms.TextBox()
        Me.frmDevCmd = New System.Windows.Forms.GroupBox()
        Me.ckRead = New System.Windows.Forms.CheckBox()
        Me.frmDevResp = New System.Windows.Forms.GroupBox()
        Me.ckPrompt = New System.Windows.Forms.CheckBox()
        Me.txtResults = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.txtError = New System.Windows.Forms.TextBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frmInit = New System.Windows.Forms.GroupBox()
        Me.cmdBaud = New System.Windows.Forms.Button()
        Me.Baud_Combo = New System.Windows.Forms.ComboBox()
        Me.cmdInitCP = New System.Windows.Forms.Button()
        Me.CB_COM = New System.Windows.Forms.ComboBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.frm4882 = New System.Windows.Forms.GroupBox()
        Me.cmdRST = New System.Windows.Forms.Button()
        Me.cmdCLS = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.frmDevAddr = New System.Windows.Forms.GroupBox()
        Me.optProtPack = New System.Windows.Forms.RadioButton()
        Me.optProtAddr = New System.Windows.Forms.RadioButton()
        Me.optProtNone = New System.Windows.Forms.RadioButton()
        Me.cmdSetDevAddr = New System.Windows.Forms.Button()
        Me.txtDevAddr = New System.Windows.Forms.TextBox()
        Me.frmTerm = New System.Windows.Forms.GroupBox()
        Me.ckLF = New System.Windows.Forms.CheckBox()
        Me.ckCR = New System.Windows.Forms.CheckBox()
        Me.frmEcho = New System.Windows.Forms.GroupBox()
        Me.cmdCntlF = New System.Windows.Forms.Button()
        Me.cmdCntlE = New System.Windows.Forms.Button()
        Me.frmIDNtst = New System.Windows.Forms.GroupBox()
        Me.cmdIDNtstoff = New System.Windows.Forms.Button()
        Me.cmdIDNtst = New System.Windows.Forms.Button()
        Me.frmTimer = New System.Windows.Forms.GroupBox()
        Me.optTime1s = New System.Windows.Forms.RadioButton()
        Me.optTime5 = New System.Windows.Forms.RadioButton()
        Me.optTime3 = New System.Windows.Forms.RadioButton()
        Me.optTime1 = New System.Windows.Forms.RadioButton()
        Me.frmCmdLp.SuspendLayout()
        Me.frmDevCmd.SuspendLayout()
        Me.frmDevResp.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmInit.SuspendLayout()
        Me.frm4882.SuspendLayout()
        Me.frmDevAddr.SuspendLayout()
        Me.frmTerm.SuspendLayout()
        Me.frmEcho.SuspendLayout()
        Me.frmIDNtst.SuspendLayout()
        Me.frmTimer.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdStopLp
        '
        Me.cmdStopLp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStopLp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStopLp.Enabled = False
        Me.cmdStopLp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStopLp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStopLp.Location = New System.Drawing.Point(102, 18)
        Me.cmdStopLp.Name = "cmdStopLp"
        Me.cmdStopLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStopLp.Size = New System.Drawing.Size(81, 30)
        Me.cmdStopLp.TabIndex = 28
        Me.cmdStopLp.Text = "Stop Loop"
        Me.ToolTip1.SetToolTip(Me.cmdStopLp, "Stops comand test loop")
        Me.cmdStopLp.UseVisualStyleBackColor = False
        '
        'cmdStartLp
        '
        Me.cmdStartLp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStartLp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStartLp.Enabled = False
        Me.cmdStartLp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStartLp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStartLp.Location = New System.Drawing.Point(15, 18)
        Me.cmdStartLp.Name = "cmdStartLp"
        Me.cmdStartLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStartLp.Size = New System.Drawing.Size(81, 30)
        Me.cmdStartLp.TabIndex = 27
        Me.cmdStartLp.Text = "Run Loop"
        Me.ToolTip1.SetToolTip(Me.cmdStartLp, "Starts output loop using Device Command string")
        Me.cmdStartLp.UseVisualStyleBackColor = False
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSend.Enabled = False
        Me.cmdSend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSend.Location = New System.Drawing.Point(360, 19)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSend.Size = New System.Drawing.Size(65, 30)
        Me.cmdSend.TabIndex = 18
        Me.cmdSend.Text = "Send"
        Me.ToolTip1.SetToolTip(Me.cmdSend, "Sends Device Command strings")
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'combCmd
        '
        Me.combCmd.BackColor = System.Drawing.SystemColors.Window
        Me.combCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.combCmd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combCmd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.combCmd.Location = New System.Drawing.Point(8, 19)
        Me.combCmd.Name = "combCmd"
        Me.combCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.combCmd.Size = New System.Drawing.Size(325, 22)
        Me.combCmd.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.combCmd, "Enter Device Command strings")
        '
        'ckDispAll
        '
        Me.ckDispAll.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckDispAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckDispAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckDispAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckDispAll.Location = New System.Drawing.Point(6, 60)
        Me.ckDispAll.Name = "ckDispAll"
        Me.ckDispAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckDispAll.Size = New System.Drawing.Size(180, 23)
        Me.ckDispAll.TabIndex = 15
        Me.ckDispAll.Text = "Display All Characters"
        Me.ToolTip1.SetToolTip(Me.ckDispAll, "Displays all received characters")
        Me.ckDispAll.UseVisualStyleBackColor = False
        '
        'ckByteCnt
        '
        Me.ckByteCnt.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckByteCnt.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckByteCnt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckByteCnt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckByteCnt.Location = New System.Drawing.Point(6, 38)
        Me.ckByteCnt.Name = "ckByteCnt"
        Me.ckByteCnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckByteCnt.Size = New System.Drawing.Size(193, 23)
        Me.ckByteCnt.TabIndex = 14
        Me.ckByteCnt.Text = "Display Character Count"
        Me.ToolTip1.SetToolTip(Me.ckByteCnt, "Displays number of received characters")
        Me.ckByteCnt.UseVisualStyleBackColor = False
        '
        'ckAuto
        '
        Me.ckAuto.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckAuto.Checked = True
        Me.ckAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAuto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckAuto.Location = New System.Drawing.Point(8, 17)
        Me.ckAuto.Name = "ckAuto"
        Me.ckAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckAuto.Size = New System.Drawing.Size(102, 23)
        Me.ckAuto.TabIndex = 13
        Me.ckAuto.Text = "Auto Query"
        Me.ToolTip1.SetToolTip(Me.ckAuto, "Enables automatic read if command is a query")
        Me.ckAuto.UseVisualStyleBackColor = False
        '
        'cmdRead
        '
        Me.cmdRead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRead.Location = New System.Drawing.Point(299, 19)
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRead.Size = New System.Drawing.Size(126, 30)
        Me.cmdRead.TabIndex = 12
        Me.cmdRead.Text = "Read Response"
        Me.ToolTip1.SetToolTip(Me.cmdRead, "Read serial RX buffer")
        Me.cmdRead.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'txtCount
        '
        Me.txtCount.AcceptsReturn = True
        Me.txtCount.BackColor = System.Drawing.SystemColors.Window
        Me.txtCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCount.Location = New System.Drawing.Point(218, 479)
        Me.txtCount.MaxLength = 0
        Me.txtCount.Name = "txtCount"
        Me.txtCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCount.Size = New System.Drawing.Size(97, 20)
        Me.txtCount.TabIndex = 29
        Me.txtCount.Visible = False
        '
        'frmCmdLp
        '
        Me.frmCmdLp.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmCmdLp.Controls.Add(Me.cmdStopLp)
        Me.frmCmdLp.Controls.Add(Me.cmdStartLp)
        Me.frmCmdLp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmCmdLp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCmdLp.Location = New System.Drawing.Point(12, 519)
        Me.frmCmdLp.Name = "frmCmdLp"
        Me.frmCmdLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmCmdLp.Size = New System.Drawing.Size(199, 57)
        Me.frmCmdLp.TabIndex = 26
        Me.frmCmdLp.TabStop = False
        Me.frmCmdLp.Text = "Device Command Loop"
        '
        'txtRev
        '
        Me.txtRev.AcceptsReturn = True
        Me.txtRev.BackColor = System.Drawing.SystemColors.Menu
        Me.txtRev.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRev.Location = New System.Drawing.Point(372, 605)
        Me.txtRev.MaxLength = 0
        Me.txtRev.Name = "txtRev"
        Me.txtRev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRev.Size = New System.Drawing.Size(154, 13)
        Me.txtRev.TabIndex = 22
        '
        'frmDevCmd
        '
        Me.frmDevCmd.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmDevCmd.Controls.Add(Me.ckRead)
        Me.frmDevCmd.Controls.Add(Me.cmdSend)
        Me.frmDevCmd.Controls.Add(Me.combCmd)
        Me.frmDevCmd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDevCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmDevCmd.Location = New System.Drawing.Point(12, 152)
        Me.frmDevCmd.Name = "frmDevCmd"
        Me.frmDevCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmDevCmd.Size = New System.Drawing.Size(443, 76)
        Me.frmDevCmd.TabIndex = 16
        Me.frmDevCmd.TabStop = False
        Me.frmDevCmd.Text = "Device Command"
        '
        'ckRead
        '
        Me.ckRead.AutoSize = True
        Me.ckRead.Location = New System.Drawing.Point(206, 47)
        Me.ckRead.Name = "ckRead"
        Me.ckRead.Size = New System.Drawing.Size(148, 18)
        Me.ckRead.TabIndex = 42
        Me.ckRead.Text = "Read required after Send"
        Me.ckRead.UseVisualStyleBackColor = True
        '
        'frmDevResp
        '
        Me.frmDevResp.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmDevResp.Controls.Add(Me.ckPrompt)
        Me.frmDevResp.Controls.Add(Me.ckDispAll)
        Me.frmDevResp.Controls.Add(Me.ckByteCnt)
        Me.frmDevResp.Controls.Add(Me.ckAuto)
        Me.frmDevResp.Controls.Add(Me.cmdRead)
        Me.frmDevResp.Controls.Add(Me.txtResults)
        Me.frmDevResp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDevResp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmDevResp.Location = New System.Drawing.Point(12, 245)
        Me.frmDevResp.Name = "frmDevResp"
        Me.frmDevResp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmDevResp.Size = New System.Drawing.Size(443, 188)
        Me.frmDevResp.TabIndex = 10
        Me.frmDevResp.TabStop = False
        Me.frmDevResp.Text = "Device Response"
        '
        'ckPrompt
        '
        Me.ckPrompt.AutoSize = True
        Me.ckPrompt.Location = New System.Drawing.Point(188, 62)
        Me.ckPrompt.Name = "ckPrompt"
        Me.ckPrompt.Size = New System.Drawing.Size(238, 18)
        Me.ckPrompt.TabIndex = 16
        Me.ckPrompt.Text = "Expect Kestrel Ready for next command prompt"
        Me.ckPrompt.UseVisualStyleBackColor = True
        '
        'txtResults
        '
        Me.txtResults.AcceptsReturn = True
        Me.txtResults.BackColor = System.Drawing.SystemColors.Window
        Me.txtResults.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResults.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResults.Location = New System.Drawing.Point(6, 89)
        Me.txtResults.MaxLength = 0
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResults.Size = New System.Drawing.Size(419, 91)
        Me.txtResults.TabIndex = 11
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(548, 546)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(93, 30)
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'txtError
        '
        Me.txtError.AcceptsReturn = True
        Me.txtError.BackColor = System.Drawing.SystemColors.Window
        Me.txtError.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtError.Enabled = False
        Me.txtError.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtError.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtError.Location = New System.Drawing.Point(12, 32)
        Me.txtError.MaxLength = 0
        Me.txtError.Multiline = True
        Me.txtError.Name = "txtError"
        Me.txtError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtError.Size = New System.Drawing.Size(465, 24)
        Me.txtError.TabIndex = 8
        Me.txtError.Visible = False
        '
        'picLogo
        '
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(508, 468)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(156, 51)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 36
        Me.picLogo.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(154, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(374, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Kestrel Serial Keyboard Program for .NET "
        '
        'frmInit
        '
        Me.frmInit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmInit.Controls.Add(Me.cmdBaud)
        Me.frmInit.Controls.Add(Me.Baud_Combo)
        Me.frmInit.Controls.Add(Me.cmdInitCP)
        Me.frmInit.Controls.Add(Me.CB_COM)
        Me.frmInit.Location = New System.Drawing.Point(508, 62)
        Me.frmInit.Name = "frmInit"
        Me.frmInit.Size = New System.Drawing.Size(156, 124)
        Me.frmInit.TabIndex = 37
        Me.frmInit.TabStop = False
        Me.frmInit.Text = " Initialize COM Port"
        '
        'cmdBaud
        '
        Me.cmdBaud.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBaud.Location = New System.Drawing.Point(89, 75)
        Me.cmdBaud.Name = "cmdBaud"
        Me.cmdBaud.Size = New System.Drawing.Size(51, 27)
        Me.cmdBaud.TabIndex = 43
        Me.cmdBaud.Text = "Select"
        Me.cmdBaud.UseVisualStyleBackColor = False
        '
        'Baud_Combo
        '
        Me.Baud_Combo.FormattingEnabled = True
        Me.Baud_Combo.Items.AddRange(New Object() {"115200", "57600", "38400", "19200", "9600", "4800", "2400", "1200"})
        Me.Baud_Combo.Location = New System.Drawing.Point(6, 75)
        Me.Baud_Combo.Name = "Baud_Combo"
        Me.Baud_Combo.Size = New System.Drawing.Size(73, 22)
        Me.Baud_Combo.TabIndex = 42
        Me.Baud_Combo.Text = "9600"
        '
        'cmdInitCP
        '
        Me.cmdInitCP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInitCP.Location = New System.Drawing.Point(89, 29)
        Me.cmdInitCP.Name = "cmdInitCP"
        Me.cmdInitCP.Size = New System.Drawing.Size(51, 27)
        Me.cmdInitCP.TabIndex = 41
        Me.cmdInitCP.Text = "Select"
        Me.cmdInitCP.UseVisualStyleBackColor = False
        '
        'CB_COM
        '
        Me.CB_COM.FormattingEnabled = True
        Me.CB_COM.Items.AddRange(New Object() {"COM12", "COM11", "COM10", "COM9", "COM8", "COM7", "COM6", "COM5", "COM4", "COM3", "COM2", "COM1"})
        Me.CB_COM.Location = New System.Drawing.Point(6, 30)
        Me.CB_COM.Name = "CB_COM"
        Me.CB_COM.Size = New System.Drawing.Size(73, 22)
        Me.CB_COM.TabIndex = 2
        Me.CB_COM.Text = "COM3"
        '
        'frm4882
        '
        Me.frm4882.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frm4882.Controls.Add(Me.cmdRST)
        Me.frm4882.Controls.Add(Me.cmdCLS)
        Me.frm4882.Location = New System.Drawing.Point(508, 331)
        Me.frm4882.Name = "frm4882"
        Me.frm4882.Size = New System.Drawing.Size(156, 102)
        Me.frm4882.TabIndex = 40
        Me.frm4882.TabStop = False
        Me.frm4882.Text = "    488.2 Cmds"
        '
        'cmdRST
        '
        Me.cmdRST.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRST.Location = New System.Drawing.Point(17, 55)
        Me.cmdRST.Name = "cmdRST"
        Me.cmdRST.Size = New System.Drawing.Size(116, 27)
        Me.cmdRST.TabIndex = 1
        Me.cmdRST.Text = "Send *RST"
        Me.cmdRST.UseVisualStyleBackColor = False
        '
        'cmdCLS
        '
        Me.cmdCLS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCLS.Location = New System.Drawing.Point(17, 22)
        Me.cmdCLS.Name = "cmdCLS"
        Me.cmdCLS.Size = New System.Drawing.Size(116, 27)
        Me.cmdCLS.TabIndex = 0
        Me.cmdCLS.Text = "Send *CLS"
        Me.cmdCLS.UseVisualStyleBackColor = False
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(237, 450)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(62, 14)
        Me.lblCount.TabIndex = 41
        Me.lblCount.Text = "Loop Count"
        '
        'frmDevAddr
        '
        Me.frmDevAddr.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmDevAddr.Controls.Add(Me.optProtPack)
        Me.frmDevAddr.Controls.Add(Me.optProtAddr)
        Me.frmDevAddr.Controls.Add(Me.optProtNone)
        Me.frmDevAddr.Controls.Add(Me.cmdSetDevAddr)
        Me.frmDevAddr.Controls.Add(Me.txtDevAddr)
        Me.frmDevAddr.Location = New System.Drawing.Point(200, 62)
        Me.frmDevAddr.Name = "frmDevAddr"
        Me.frmDevAddr.Size = New System.Drawing.Size(255, 74)
        Me.frmDevAddr.TabIndex = 43
        Me.frmDevAddr.TabStop = False
        Me.frmDevAddr.Text = "Network Protocol and Device Address"
        '
        'optProtPack
        '
        Me.optProtPack.AutoSize = True
        Me.optProtPack.Location = New System.Drawing.Point(16, 18)
        Me.optProtPack.Name = "optProtPack"
        Me.optProtPack.Size = New System.Drawing.Size(57, 18)
        Me.optProtPack.TabIndex = 4
        Me.optProtPack.TabStop = True
        Me.optProtPack.Text = "Packet"
        Me.optProtPack.UseVisualStyleBackColor = True
        '
        'optProtAddr
        '
        Me.optProtAddr.AutoSize = True
        Me.optProtAddr.Location = New System.Drawing.Point(16, 36)
        Me.optProtAddr.Name = "optProtAddr"
        Me.optProtAddr.Size = New System.Drawing.Size(79, 18)
        Me.optProtAddr.TabIndex = 3
        Me.optProtAddr.TabStop = True
        Me.optProtAddr.Text = "Addressed"
        Me.optProtAddr.UseVisualStyleBackColor = True
        '
        'optProtNone
        '
        Me.optProtNone.AutoSize = True
        Me.optProtNone.BackColor = System.Drawing.SystemColors.ControlLight
        Me.optProtNone.Location = New System.Drawing.Point(16, 54)
        Me.optProtNone.Name = "optProtNone"
        Me.optProtNone.Size = New System.Drawing.Size(50, 18)
        Me.optProtNone.TabIndex = 2
        Me.optProtNone.TabStop = True
        Me.optProtNone.Text = "None"
        Me.optProtNone.UseVisualStyleBackColor = False
        '
        'cmdSetDevAddr
        '
        Me.cmdSetDevAddr.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetDevAddr.Location = New System.Drawing.Point(190, 22)
        Me.cmdSetDevAddr.Name = "cmdSetDevAddr"
        Me.cmdSetDevAddr.Size = New System.Drawing.Size(47, 30)
        Me.cmdSetDevAddr.TabIndex = 1
        Me.cmdSetDevAddr.Text = "Set"
        Me.cmdSetDevAddr.UseVisualStyleBackColor = False
        '
        'txtDevAddr
        '
        Me.txtDevAddr.Location = New System.Drawing.Point(127, 32)
        Me.txtDevAddr.Name = "txtDevAddr"
        Me.txtDevAddr.Size = New System.Drawing.Size(48, 20)
        Me.txtDevAddr.TabIndex = 0
        Me.txtDevAddr.Text = "4"
        '
        'frmTerm
        '
        Me.frmTerm.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmTerm.Controls.Add(Me.ckLF)
        Me.frmTerm.Controls.Add(Me.ckCR)
        Me.frmTerm.Location = New System.Drawing.Point(12, 65)
        Me.frmTerm.Name = "frmTerm"
        Me.frmTerm.Size = New System.Drawing.Size(148, 69)
        Me.frmTerm.TabIndex = 44
        Me.frmTerm.TabStop = False
        Me.frmTerm.Text = "Terminators"
        '
        'ckLF
        '
        Me.ckLF.AutoSize = True
        Me.ckLF.Location = New System.Drawing.Point(21, 47)
        Me.ckLF.Name = "ckLF"
        Me.ckLF.Size = New System.Drawing.Size(68, 18)
        Me.ckLF.TabIndex = 1
        Me.ckLF.Text = "Linefeed"
        Me.ckLF.UseVisualStyleBackColor = True
        '
        'ckCR
        '
        Me.ckCR.AutoSize = True
        Me.ckCR.Location = New System.Drawing.Point(21, 22)
        Me.ckCR.Name = "ckCR"
        Me.ckCR.Size = New System.Drawing.Size(102, 18)
        Me.ckCR.TabIndex = 0
        Me.ckCR.Text = "Carriage Return"
        Me.ckCR.UseVisualStyleBackColor = True
        '
        'frmEcho
        '
        Me.frmEcho.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmEcho.Controls.Add(Me.cmdCntlF)
        Me.frmEcho.Controls.Add(Me.cmdCntlE)
        Me.frmEcho.Location = New System.Drawing.Point(508, 218)
        Me.frmEcho.Name = "frmEcho"
        Me.frmEcho.Size = New System.Drawing.Size(156, 76)
        Me.frmEcho.TabIndex = 45
        Me.frmEcho.TabStop = False
        Me.frmEcho.Text = "Send Echo Control Char"
        '
        'cmdCntlF
        '
        Me.cmdCntlF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCntlF.Location = New System.Drawing.Point(80, 34)
        Me.cmdCntlF.Name = "cmdCntlF"
        Me.cmdCntlF.Size = New System.Drawing.Size(57, 27)
        Me.cmdCntlF.TabIndex = 1
        Me.cmdCntlF.Text = "Cntl-F"
        Me.cmdCntlF.UseVisualStyleBackColor = False
        '
        'cmdCntlE
        '
        Me.cmdCntlE.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCntlE.Location = New System.Drawing.Point(17, 33)
        Me.cmdCntlE.Name = "cmdCntlE"
        Me.cmdCntlE.Size = New System.Drawing.Size(57, 27)
        Me.cmdCntlE.TabIndex = 0
        Me.cmdCntlE.Text = "Cntl-E"
        Me.cmdCntlE.UseVisualStyleBackColor = False
        '
        'frmIDNtst
        '
        Me.frmIDNtst.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmIDNtst.Controls.Add(Me.cmdIDNtstoff)
        Me.frmIDNtst.Controls.Add(Me.cmdIDNtst)
        Me.frmIDNtst.Location = New System.Drawing.Point(12, 450)
        Me.frmIDNtst.Name = "frmIDNtst"
        Me.frmIDNtst.Size = New System.Drawing.Size(199, 54)
        Me.frmIDNtst.TabIndex = 46
        Me.frmIDNtst.TabStop = False
        Me.frmIDNtst.Text = "IDN Query Loop"
        '
        'cmdIDNtstoff
        '
        Me.cmdIDNtstoff.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIDNtstoff.Location = New System.Drawing.Point(102, 19)
        Me.cmdIDNtstoff.Name = "cmdIDNtstoff"
        Me.cmdIDNtstoff.Size = New System.Drawing.Size(81, 30)
        Me.cmdIDNtstoff.TabIndex = 1
        Me.cmdIDNtstoff.Text = "Stop Loop"
        Me.cmdIDNtstoff.UseVisualStyleBackColor = False
        '
        'cmdIDNtst
        '
        Me.cmdIDNtst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIDNtst.Location = New System.Drawing.Point(15, 18)
        Me.cmdIDNtst.Name = "cmdIDNtst"
        Me.cmdIDNtst.Size = New System.Drawing.Size(81, 30)
        Me.cmdIDNtst.TabIndex = 0
        Me.cmdIDNtst.Text = "Run Loop"
        Me.cmdIDNtst.UseVisualStyleBackColor = False
        '
        'frmTimer
        '
        Me.frmTimer.BackColor = System.Drawing.SystemColors.ControlLight
        Me.frmTimer.Controls.Add(Me.optTime1s)
        Me.frmTimer.Controls.Add(Me.optTime5)
        Me.frmTimer.Controls.Add(Me.optTime3)
        Me.frmTimer.Controls.Add(Me.optTime1)
        Me.frmTimer.Location = New System.Drawing.Point(12, 582)
        Me.frmTimer.Name = "frmTimer"
        Me.frmTimer.Size = New System.Drawing.Size(297, 42)
        Me.frmTimer.TabIndex = 47
        Me.frmTimer.TabStop = False
        Me.frmTimer.Text = "Timer Interval"
        '
        'optTime1s
        '
        Me.optTime1s.AutoSize = True
        Me.optTime1s.Location = New System.Drawing.Point(222, 18)
        Me.optTime1s.Name = "optTime1s"
        Me.optTime1s.Size = New System.Drawing.Size(52, 18)
        Me.optTime1s.TabIndex = 3
        Me.optTime1s.TabStop = True
        Me.optTime1s.Text = "1 sec"
        Me.optTime1s.UseVisualStyleBackColor = True
        '
        'optTime5
        '
        Me.optTime5.AutoSize = True
        Me.optTime5.Location = New System.Drawing.Point(139, 19)
        Me.optTime5.Name = "optTime5"
        Me.optTime5.Size = New System.Drawing.Size(57, 18)
        Me.optTime5.TabIndex = 2
        Me.optTime5.TabStop = True
        Me.optTime5.Text = "500ms"
        Me.optTime5.UseVisualStyleBackColor = True
        '
        'optTime3
        '
        Me.optTime3.AutoSize = True
        Me.optTime3.Location = New System.Drawing.Point(76, 18)
        Me.optTime3.Name = "optTime3"
        Me.optTime3.Size = New System.Drawing.Size(57, 18)
        Me.optTime3.TabIndex = 1
        Me.optTime3.TabStop = True
        Me.optTime3.Text = "300ms"
        Me.optTime3.UseVisualStyleBackColor = True
        '
        'optTime1
        '
        Me.optTime1.AutoSize = True
        Me.optTime1.Location = New System.Drawing.Point(4, 18)
        Me.optTime1.Name = "optTime1"
        Me.optTime1.Size = New System.Drawing.Size(57, 18)
        Me.optTime1.TabIndex = 0
        Me.optTime1.TabStop = True
        Me.optTime1.Text = "100ms"
        Me.optTime1.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(692, 632)
        Me.Controls.Add(Me.frmTimer)
        Me.Controls.Add(Me.frmIDNtst)
        Me.Controls.Add(Me.frmEcho)
        Me.Controls.Add(Me.frmTerm)
        Me.Controls.Add(Me.frmDevAddr)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.frm4882)
        Me.Controls.Add(Me.frmInit)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.frmCmdLp)
        Me.Controls.Add(Me.txtRev)
        Me.Controls.Add(Me.frmDevCmd)
        Me.Controls.Add(Me.frmDevResp)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.txtError)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(62, 123)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Kestrel Serial Keyboard Program"
        Me.frmCmdLp.ResumeLayout(False)
        Me.frmDevCmd.ResumeLayout(False)
        Me.frmDevCmd.PerformLayout()
        Me.frmDevResp.ResumeLayout(False)
        Me.frmDevResp.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmInit.ResumeLayout(False)
        Me.frm4882.ResumeLayout(False)
        Me.frmDevAddr.ResumeLayout(False)
        Me.frmDevAddr.PerformLayout()
        Me.frmTerm.ResumeLayout(False)
        Me.frmTerm.PerformLayout()
        Me.frmEcho.ResumeLayout(False)
        Me.frmIDNtst.ResumeLayout(False)
        Me.frmTimer.ResumeLayout(False)
        Me.frmTimer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frmInit As System.Windows.Forms.GroupBox
    Friend WithEvents CB_COM As System.Windows.Forms.ComboBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ckRead As System.Windows.Forms.CheckBox
    Friend WithEvents frm4882 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRST As System.Windows.Forms.Button
    Friend WithEvents cmdCLS As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents frmDevAddr As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSetDevAddr As System.Windows.Forms.Button
    Friend WithEvents txtDevAddr As System.Windows.Forms.TextBox
    Friend WithEvents cmdInitCP As System.Windows.Forms.Button
    Friend WithEvents Baud_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents cmdBaud As System.Windows.Forms.Button
    Friend WithEvents frmTerm As System.Windows.Forms.GroupBox
    Friend WithEvents ckLF As System.Windows.Forms.CheckBox
    Friend WithEvents ckCR As System.Windows.Forms.CheckBox
    Friend WithEvents ckPrompt As System.Windows.Forms.CheckBox
    Friend WithEvents frmEcho As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCntlF As System.Windows.Forms.Button
    Friend WithEvents cmdCntlE As System.Windows.Forms.Button
    Friend WithEvents optProtPack As System.Windows.Forms.RadioButton
    Friend WithEvents optProtAddr As System.Windows.Forms.RadioButton
    Friend WithEvents optProtNone As System.Windows.Forms.RadioButton
    Friend WithEvents frmIDNtst As System.Windows.Forms.GroupBox
    Friend WithEvents cmdIDNtstoff As System.Windows.Forms.Button
    Friend WithEvents cmdIDNtst As System.Windows.Forms.Button
    Friend WithEvents frmTimer As System.Windows.Forms.GroupBox
    Friend WithEvents optTime1s As System.Windows.Forms.RadioButton
    Friend WithEvents optTime5 As System.Windows.Forms.RadioButton
    Friend WithEvents optTime3 As System.Windows.Forms.RadioButton
    Friend WithEvents optTime1 As System.Windows.Forms.RadioButton
#End Region
End Class
