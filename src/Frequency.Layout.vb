Option Strict Off
Option Explicit On
Imports Microsoft.WindowsCE.Forms
Partial Public Class Frequency
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txt_tb9 = New System.Windows.Forms.TextBox
        Me.txt_tb8 = New System.Windows.Forms.TextBox
        Me.txt_tb7 = New System.Windows.Forms.TextBox
        Me.txt_tb6 = New System.Windows.Forms.TextBox
        Me.txt_tb5 = New System.Windows.Forms.TextBox
        Me.txt_tb4 = New System.Windows.Forms.TextBox
        Me.txt_tb3 = New System.Windows.Forms.TextBox
        Me.txt_tb2 = New System.Windows.Forms.TextBox
        Me.txt_tb1 = New System.Windows.Forms.TextBox
        Me.lbl_tb9 = New System.Windows.Forms.Label
        Me.lbl_tb8 = New System.Windows.Forms.Label
        Me.lbl_tb7 = New System.Windows.Forms.Label
        Me.lbl_tb6 = New System.Windows.Forms.Label
        Me.lbl_tb5 = New System.Windows.Forms.Label
        Me.lbl_tb4 = New System.Windows.Forms.Label
        Me.lbl_tb3 = New System.Windows.Forms.Label
        Me.lbl_tb2 = New System.Windows.Forms.Label
        Me.lbl_tb1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmd9 = New System.Windows.Forms.Button
        Me.cmd8 = New System.Windows.Forms.Button
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.lblCountDown = New System.Windows.Forms.Label
        Me.cmdPause = New System.Windows.Forms.Button
        Me.cmdStart = New System.Windows.Forms.Button
        Me.cmdStop = New System.Windows.Forms.Button
        Me.lbl_IntCount = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.lblTime = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer
        Me.lbl_BlockCount = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdReset = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.txt_ERR = New System.Windows.Forms.TextBox
        Me.cmd_DefaultAll = New System.Windows.Forms.Button
        Me.chk_DefaultAll = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_TBfocus = New System.Windows.Forms.TextBox
        Me.txt_LBLcolor = New System.Windows.Forms.TextBox
        Me.txt_LBL1_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL2_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL3_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL4_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL8_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL7_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL6_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL5_ColorConf = New System.Windows.Forms.TextBox
        Me.txt_LBL9_ColorConf = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_cnt9 = New System.Windows.Forms.TextBox
        Me.txt_cnt8 = New System.Windows.Forms.TextBox
        Me.txt_cnt7 = New System.Windows.Forms.TextBox
        Me.txt_cnt6 = New System.Windows.Forms.TextBox
        Me.txt_cnt5 = New System.Windows.Forms.TextBox
        Me.txt_cnt4 = New System.Windows.Forms.TextBox
        Me.txt_cnt3 = New System.Windows.Forms.TextBox
        Me.txt_cnt2 = New System.Windows.Forms.TextBox
        Me.txt_cnt1 = New System.Windows.Forms.TextBox
        Me.lbl_ET = New System.Windows.Forms.Label
        Me.lbl_abc1 = New System.Windows.Forms.Label
        Me.lbl_abc2 = New System.Windows.Forms.Label
        Me.lbl_abc4 = New System.Windows.Forms.Label
        Me.lbl_abc3 = New System.Windows.Forms.Label
        Me.lbl_abc6 = New System.Windows.Forms.Label
        Me.lbl_abc5 = New System.Windows.Forms.Label
        Me.lbl_abc8 = New System.Windows.Forms.Label
        Me.lbl_abc7 = New System.Windows.Forms.Label
        Me.lbl_abc9 = New System.Windows.Forms.Label
        Me.txt_PauseColor = New System.Windows.Forms.TextBox
        Me.lbl_PreTime = New System.Windows.Forms.Label
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.txt_tb9)
        Me.Panel1.Controls.Add(Me.txt_tb8)
        Me.Panel1.Controls.Add(Me.txt_tb7)
        Me.Panel1.Controls.Add(Me.txt_tb6)
        Me.Panel1.Controls.Add(Me.txt_tb5)
        Me.Panel1.Controls.Add(Me.txt_tb4)
        Me.Panel1.Controls.Add(Me.txt_tb3)
        Me.Panel1.Controls.Add(Me.txt_tb2)
        Me.Panel1.Controls.Add(Me.txt_tb1)
        Me.Panel1.Controls.Add(Me.lbl_tb9)
        Me.Panel1.Controls.Add(Me.lbl_tb8)
        Me.Panel1.Controls.Add(Me.lbl_tb7)
        Me.Panel1.Controls.Add(Me.lbl_tb6)
        Me.Panel1.Controls.Add(Me.lbl_tb5)
        Me.Panel1.Controls.Add(Me.lbl_tb4)
        Me.Panel1.Controls.Add(Me.lbl_tb3)
        Me.Panel1.Controls.Add(Me.lbl_tb2)
        Me.Panel1.Controls.Add(Me.lbl_tb1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(0, 80)
        Me.Panel1.Size = New System.Drawing.Size(240, 136)
        '
        'txt_tb9
        '
        Me.txt_tb9.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb9.Location = New System.Drawing.Point(216, 3)
        Me.txt_tb9.MaxLength = 3
        Me.txt_tb9.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb9.Text = ""
        '
        'txt_tb8
        '
        Me.txt_tb8.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb8.Location = New System.Drawing.Point(189, 3)
        Me.txt_tb8.MaxLength = 3
        Me.txt_tb8.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb8.Text = ""
        '
        'txt_tb7
        '
        Me.txt_tb7.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb7.Location = New System.Drawing.Point(162, 3)
        Me.txt_tb7.MaxLength = 3
        Me.txt_tb7.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb7.Text = ""
        '
        'txt_tb6
        '
        Me.txt_tb6.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb6.Location = New System.Drawing.Point(135, 3)
        Me.txt_tb6.MaxLength = 3
        Me.txt_tb6.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb6.Text = ""
        '
        'txt_tb5
        '
        Me.txt_tb5.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb5.Location = New System.Drawing.Point(108, 3)
        Me.txt_tb5.MaxLength = 3
        Me.txt_tb5.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb5.Text = ""
        '
        'txt_tb4
        '
        Me.txt_tb4.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb4.Location = New System.Drawing.Point(81, 3)
        Me.txt_tb4.MaxLength = 3
        Me.txt_tb4.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb4.Text = ""
        '
        'txt_tb3
        '
        Me.txt_tb3.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb3.Location = New System.Drawing.Point(54, 3)
        Me.txt_tb3.MaxLength = 3
        Me.txt_tb3.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb3.Text = ""
        '
        'txt_tb2
        '
        Me.txt_tb2.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb2.Location = New System.Drawing.Point(27, 3)
        Me.txt_tb2.MaxLength = 3
        Me.txt_tb2.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb2.Text = ""
        '
        'txt_tb1
        '
        Me.txt_tb1.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular)
        Me.txt_tb1.Location = New System.Drawing.Point(0, 3)
        Me.txt_tb1.MaxLength = 3
        Me.txt_tb1.Size = New System.Drawing.Size(27, 17)
        Me.txt_tb1.Text = ""
        '
        'lbl_tb9
        '
        Me.lbl_tb9.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb9.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb9.Location = New System.Drawing.Point(216, 112)
        Me.lbl_tb9.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb8
        '
        Me.lbl_tb8.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb8.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb8.Location = New System.Drawing.Point(189, 112)
        Me.lbl_tb8.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb7
        '
        Me.lbl_tb7.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb7.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb7.Location = New System.Drawing.Point(162, 112)
        Me.lbl_tb7.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb6
        '
        Me.lbl_tb6.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb6.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb6.Location = New System.Drawing.Point(135, 112)
        Me.lbl_tb6.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb5
        '
        Me.lbl_tb5.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb5.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb5.Location = New System.Drawing.Point(108, 112)
        Me.lbl_tb5.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb4
        '
        Me.lbl_tb4.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb4.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb4.Location = New System.Drawing.Point(81, 112)
        Me.lbl_tb4.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb3
        '
        Me.lbl_tb3.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb3.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb3.Location = New System.Drawing.Point(54, 112)
        Me.lbl_tb3.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb2
        '
        Me.lbl_tb2.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb2.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb2.Location = New System.Drawing.Point(27, 112)
        Me.lbl_tb2.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb1
        '
        Me.lbl_tb1.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb1.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb1.Location = New System.Drawing.Point(0, 112)
        Me.lbl_tb1.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.cmd9)
        Me.Panel2.Controls.Add(Me.cmd8)
        Me.Panel2.Controls.Add(Me.cmd7)
        Me.Panel2.Controls.Add(Me.cmd6)
        Me.Panel2.Controls.Add(Me.cmd5)
        Me.Panel2.Controls.Add(Me.cmd4)
        Me.Panel2.Controls.Add(Me.cmd3)
        Me.Panel2.Controls.Add(Me.cmd2)
        Me.Panel2.Controls.Add(Me.cmd1)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Size = New System.Drawing.Size(240, 32)
        '
        'cmd9
        '
        Me.cmd9.Location = New System.Drawing.Point(222, 8)
        Me.cmd9.Size = New System.Drawing.Size(14, 14)
        Me.cmd9.Visible = False
        '
        'cmd8
        '
        Me.cmd8.Location = New System.Drawing.Point(196, 8)
        Me.cmd8.Size = New System.Drawing.Size(14, 14)
        Me.cmd8.Visible = False
        '
        'cmd7
        '
        Me.cmd7.Location = New System.Drawing.Point(169, 8)
        Me.cmd7.Size = New System.Drawing.Size(14, 14)
        Me.cmd7.Visible = False
        '
        'cmd6
        '
        Me.cmd6.Location = New System.Drawing.Point(143, 8)
        Me.cmd6.Size = New System.Drawing.Size(14, 14)
        Me.cmd6.Visible = False
        '
        'cmd5
        '
        Me.cmd5.Location = New System.Drawing.Point(116, 8)
        Me.cmd5.Size = New System.Drawing.Size(14, 14)
        Me.cmd5.Visible = False
        '
        'cmd4
        '
        Me.cmd4.Location = New System.Drawing.Point(88, 8)
        Me.cmd4.Size = New System.Drawing.Size(14, 14)
        Me.cmd4.Visible = False
        '
        'cmd3
        '
        Me.cmd3.Location = New System.Drawing.Point(61, 8)
        Me.cmd3.Size = New System.Drawing.Size(14, 14)
        Me.cmd3.Visible = False
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(34, 8)
        Me.cmd2.Size = New System.Drawing.Size(14, 14)
        Me.cmd2.Visible = False
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(7, 8)
        Me.cmd1.Size = New System.Drawing.Size(14, 14)
        Me.cmd1.Visible = False
        '
        'lblCountDown
        '
        Me.lblCountDown.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular)
        Me.lblCountDown.ForeColor = System.Drawing.Color.Blue
        Me.lblCountDown.Location = New System.Drawing.Point(192, 216)
        Me.lblCountDown.Size = New System.Drawing.Size(48, 36)
        Me.lblCountDown.Text = "10"
        Me.lblCountDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdPause
        '
        Me.cmdPause.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdPause.Location = New System.Drawing.Point(56, 6)
        Me.cmdPause.Size = New System.Drawing.Size(56, 20)
        Me.cmdPause.Text = "PAUSE"
        Me.cmdPause.Visible = False
        '
        'cmdStart
        '
        Me.cmdStart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdStart.Enabled = False
        Me.cmdStart.Location = New System.Drawing.Point(56, 6)
        Me.cmdStart.Size = New System.Drawing.Size(56, 20)
        Me.cmdStart.Text = "START"
        '
        'cmdStop
        '
        Me.cmdStop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdStop.Location = New System.Drawing.Point(120, 6)
        Me.cmdStop.Size = New System.Drawing.Size(56, 20)
        Me.cmdStop.Text = "STOP"
        '
        'lbl_IntCount
        '
        Me.lbl_IntCount.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lbl_IntCount.ForeColor = System.Drawing.Color.Blue
        Me.lbl_IntCount.Location = New System.Drawing.Point(32, 6)
        Me.lbl_IntCount.Size = New System.Drawing.Size(16, 24)
        Me.lbl_IntCount.Text = "1"
        Me.lbl_IntCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(8, 230)
        Me.lblTime.Size = New System.Drawing.Size(176, 16)
        Me.lblTime.Text = "Label10"
        Me.lblTime.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'lbl_BlockCount
        '
        Me.lbl_BlockCount.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lbl_BlockCount.ForeColor = System.Drawing.Color.Blue
        Me.lbl_BlockCount.Location = New System.Drawing.Point(6, 6)
        Me.lbl_BlockCount.Size = New System.Drawing.Size(22, 24)
        Me.lbl_BlockCount.Text = "1"
        Me.lbl_BlockCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.75!, System.Drawing.FontStyle.Regular)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(24, 1)
        Me.Label9.Size = New System.Drawing.Size(8, 20)
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdReset
        '
        Me.cmdReset.Enabled = False
        Me.cmdReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdReset.Location = New System.Drawing.Point(174, 251)
        Me.cmdReset.Size = New System.Drawing.Size(64, 18)
        Me.cmdReset.Text = "reset timer"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 30)
        Me.CheckBox1.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox1.Text = "Lock/Unlock fields"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(207, 32)
        Me.Button1.Size = New System.Drawing.Size(32, 18)
        Me.Button1.Text = "kbd"
        '
        'txt_ERR
        '
        Me.txt_ERR.Location = New System.Drawing.Point(64, 224)
        Me.txt_ERR.Size = New System.Drawing.Size(16, 22)
        Me.txt_ERR.Text = "0"
        Me.txt_ERR.Visible = False
        '
        'cmd_DefaultAll
        '
        Me.cmd_DefaultAll.Enabled = False
        Me.cmd_DefaultAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmd_DefaultAll.Location = New System.Drawing.Point(8, 251)
        Me.cmd_DefaultAll.Size = New System.Drawing.Size(80, 18)
        Me.cmd_DefaultAll.Text = "DEFAULT all"
        '
        'chk_DefaultAll
        '
        Me.chk_DefaultAll.Location = New System.Drawing.Point(104, 253)
        Me.chk_DefaultAll.Size = New System.Drawing.Size(16, 16)
        Me.chk_DefaultAll.Text = "CheckBox2"
        Me.chk_DefaultAll.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(80, 65)
        Me.Label1.Size = New System.Drawing.Size(80, 14)
        Me.Label1.Text = "Target A,B,C's"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(192, 8)
        Me.Button2.Size = New System.Drawing.Size(48, 18)
        Me.Button2.Text = "Home"
        '
        'ComboBox1
        '
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.Font = New System.Drawing.Font("01 Digit", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ComboBox1.Items.Add("")
        Me.ComboBox1.Items.Add("A")
        Me.ComboBox1.Items.Add("B")
        Me.ComboBox1.Items.Add("C")
        Me.ComboBox1.Location = New System.Drawing.Point(8, 48)
        Me.ComboBox1.Size = New System.Drawing.Size(40, 19)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label2.Location = New System.Drawing.Point(48, 50)
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.Text = "Assign ABC"
        '
        'txt_TBfocus
        '
        Me.txt_TBfocus.Location = New System.Drawing.Point(88, 224)
        Me.txt_TBfocus.Size = New System.Drawing.Size(16, 22)
        Me.txt_TBfocus.Text = "0"
        Me.txt_TBfocus.Visible = False
        '
        'txt_LBLcolor
        '
        Me.txt_LBLcolor.Location = New System.Drawing.Point(112, 224)
        Me.txt_LBLcolor.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBLcolor.Text = "0"
        Me.txt_LBLcolor.Visible = False
        '
        'txt_LBL1_ColorConf
        '
        Me.txt_LBL1_ColorConf.Location = New System.Drawing.Point(0, 296)
        Me.txt_LBL1_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL1_ColorConf.Text = "x"
        Me.txt_LBL1_ColorConf.Visible = False
        '
        'txt_LBL2_ColorConf
        '
        Me.txt_LBL2_ColorConf.Location = New System.Drawing.Point(24, 296)
        Me.txt_LBL2_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL2_ColorConf.Text = "x"
        Me.txt_LBL2_ColorConf.Visible = False
        '
        'txt_LBL3_ColorConf
        '
        Me.txt_LBL3_ColorConf.Location = New System.Drawing.Point(48, 296)
        Me.txt_LBL3_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL3_ColorConf.Text = "x"
        Me.txt_LBL3_ColorConf.Visible = False
        '
        'txt_LBL4_ColorConf
        '
        Me.txt_LBL4_ColorConf.Location = New System.Drawing.Point(72, 296)
        Me.txt_LBL4_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL4_ColorConf.Text = "x"
        Me.txt_LBL4_ColorConf.Visible = False
        '
        'txt_LBL8_ColorConf
        '
        Me.txt_LBL8_ColorConf.Location = New System.Drawing.Point(168, 296)
        Me.txt_LBL8_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL8_ColorConf.Text = "x"
        Me.txt_LBL8_ColorConf.Visible = False
        '
        'txt_LBL7_ColorConf
        '
        Me.txt_LBL7_ColorConf.Location = New System.Drawing.Point(144, 296)
        Me.txt_LBL7_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL7_ColorConf.Text = "x"
        Me.txt_LBL7_ColorConf.Visible = False
        '
        'txt_LBL6_ColorConf
        '
        Me.txt_LBL6_ColorConf.Location = New System.Drawing.Point(120, 296)
        Me.txt_LBL6_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL6_ColorConf.Text = "x"
        Me.txt_LBL6_ColorConf.Visible = False
        '
        'txt_LBL5_ColorConf
        '
        Me.txt_LBL5_ColorConf.Location = New System.Drawing.Point(96, 296)
        Me.txt_LBL5_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL5_ColorConf.Text = "x"
        Me.txt_LBL5_ColorConf.Visible = False
        '
        'txt_LBL9_ColorConf
        '
        Me.txt_LBL9_ColorConf.Location = New System.Drawing.Point(192, 296)
        Me.txt_LBL9_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL9_ColorConf.Text = "x"
        Me.txt_LBL9_ColorConf.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(220, 278)
        Me.Label3.Size = New System.Drawing.Size(16, 14)
        Me.Label3.Text = "F"
        '
        'txt_cnt9
        '
        Me.txt_cnt9.Enabled = False
        Me.txt_cnt9.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt9.Location = New System.Drawing.Point(200, 280)
        Me.txt_cnt9.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt9.Text = "0"
        '
        'txt_cnt8
        '
        Me.txt_cnt8.Enabled = False
        Me.txt_cnt8.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt8.Location = New System.Drawing.Point(176, 280)
        Me.txt_cnt8.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt8.Text = "0"
        '
        'txt_cnt7
        '
        Me.txt_cnt7.Enabled = False
        Me.txt_cnt7.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt7.Location = New System.Drawing.Point(152, 280)
        Me.txt_cnt7.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt7.Text = "0"
        '
        'txt_cnt6
        '
        Me.txt_cnt6.Enabled = False
        Me.txt_cnt6.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt6.Location = New System.Drawing.Point(128, 280)
        Me.txt_cnt6.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt6.Text = "0"
        '
        'txt_cnt5
        '
        Me.txt_cnt5.Enabled = False
        Me.txt_cnt5.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt5.Location = New System.Drawing.Point(104, 280)
        Me.txt_cnt5.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt5.Text = "0"
        '
        'txt_cnt4
        '
        Me.txt_cnt4.Enabled = False
        Me.txt_cnt4.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt4.Location = New System.Drawing.Point(80, 280)
        Me.txt_cnt4.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt4.Text = "0"
        '
        'txt_cnt3
        '
        Me.txt_cnt3.Enabled = False
        Me.txt_cnt3.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt3.Location = New System.Drawing.Point(56, 280)
        Me.txt_cnt3.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt3.Text = "0"
        '
        'txt_cnt2
        '
        Me.txt_cnt2.Enabled = False
        Me.txt_cnt2.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt2.Location = New System.Drawing.Point(32, 280)
        Me.txt_cnt2.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt2.Text = "0"
        '
        'txt_cnt1
        '
        Me.txt_cnt1.Enabled = False
        Me.txt_cnt1.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_cnt1.Location = New System.Drawing.Point(8, 280)
        Me.txt_cnt1.Size = New System.Drawing.Size(16, 14)
        Me.txt_cnt1.Text = "0"
        '
        'lbl_ET
        '
        Me.lbl_ET.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ET.Location = New System.Drawing.Point(136, 40)
        Me.lbl_ET.Size = New System.Drawing.Size(32, 16)
        Me.lbl_ET.Text = "0"
        Me.lbl_ET.Visible = False
        '
        'lbl_abc1
        '
        Me.lbl_abc1.Location = New System.Drawing.Point(8, 328)
        Me.lbl_abc1.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc1.Text = "x"
        '
        'lbl_abc2
        '
        Me.lbl_abc2.Location = New System.Drawing.Point(24, 328)
        Me.lbl_abc2.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc2.Text = "x"
        '
        'lbl_abc4
        '
        Me.lbl_abc4.Location = New System.Drawing.Point(56, 328)
        Me.lbl_abc4.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc4.Text = "x"
        '
        'lbl_abc3
        '
        Me.lbl_abc3.Location = New System.Drawing.Point(40, 328)
        Me.lbl_abc3.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc3.Text = "x"
        '
        'lbl_abc6
        '
        Me.lbl_abc6.Location = New System.Drawing.Point(88, 328)
        Me.lbl_abc6.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc6.Text = "x"
        '
        'lbl_abc5
        '
        Me.lbl_abc5.Location = New System.Drawing.Point(72, 328)
        Me.lbl_abc5.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc5.Text = "x"
        '
        'lbl_abc8
        '
        Me.lbl_abc8.Location = New System.Drawing.Point(120, 328)
        Me.lbl_abc8.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc8.Text = "x"
        '
        'lbl_abc7
        '
        Me.lbl_abc7.Location = New System.Drawing.Point(104, 328)
        Me.lbl_abc7.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc7.Text = "x"
        '
        'lbl_abc9
        '
        Me.lbl_abc9.Location = New System.Drawing.Point(136, 328)
        Me.lbl_abc9.Size = New System.Drawing.Size(16, 16)
        Me.lbl_abc9.Text = "x"
        '
        'txt_PauseColor
        '
        Me.txt_PauseColor.Location = New System.Drawing.Point(264, 16)
        Me.txt_PauseColor.Size = New System.Drawing.Size(16, 22)
        Me.txt_PauseColor.Text = "0"
        Me.txt_PauseColor.Visible = False
        '
        'lbl_PreTime
        '
        Me.lbl_PreTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lbl_PreTime.ForeColor = System.Drawing.Color.Magenta
        Me.lbl_PreTime.Location = New System.Drawing.Point(192, 56)
        Me.lbl_PreTime.Size = New System.Drawing.Size(40, 16)
        Me.lbl_PreTime.Text = "0"
        '
        'Frequency
        '
        Me.ClientSize = New System.Drawing.Size(486, 318)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_PreTime)
        Me.Controls.Add(Me.txt_PauseColor)
        Me.Controls.Add(Me.lbl_abc9)
        Me.Controls.Add(Me.lbl_abc8)
        Me.Controls.Add(Me.lbl_abc7)
        Me.Controls.Add(Me.lbl_abc6)
        Me.Controls.Add(Me.lbl_abc5)
        Me.Controls.Add(Me.lbl_abc4)
        Me.Controls.Add(Me.lbl_abc3)
        Me.Controls.Add(Me.lbl_abc2)
        Me.Controls.Add(Me.lbl_abc1)
        Me.Controls.Add(Me.lbl_ET)
        Me.Controls.Add(Me.txt_cnt9)
        Me.Controls.Add(Me.txt_cnt8)
        Me.Controls.Add(Me.txt_cnt7)
        Me.Controls.Add(Me.txt_cnt6)
        Me.Controls.Add(Me.txt_cnt5)
        Me.Controls.Add(Me.txt_cnt4)
        Me.Controls.Add(Me.txt_cnt3)
        Me.Controls.Add(Me.txt_cnt2)
        Me.Controls.Add(Me.txt_cnt1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_LBL9_ColorConf)
        Me.Controls.Add(Me.txt_LBL8_ColorConf)
        Me.Controls.Add(Me.txt_LBL7_ColorConf)
        Me.Controls.Add(Me.txt_LBL6_ColorConf)
        Me.Controls.Add(Me.txt_LBL5_ColorConf)
        Me.Controls.Add(Me.txt_LBL4_ColorConf)
        Me.Controls.Add(Me.txt_LBL3_ColorConf)
        Me.Controls.Add(Me.txt_LBL2_ColorConf)
        Me.Controls.Add(Me.txt_LBL1_ColorConf)
        Me.Controls.Add(Me.txt_LBLcolor)
        Me.Controls.Add(Me.txt_TBfocus)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chk_DefaultAll)
        Me.Controls.Add(Me.cmd_DefaultAll)
        Me.Controls.Add(Me.txt_ERR)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbl_BlockCount)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lbl_IntCount)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdPause)
        Me.Controls.Add(Me.lblCountDown)
        Me.Controls.Add(Me.Panel1)

    End Sub
#End Region 
End Class
