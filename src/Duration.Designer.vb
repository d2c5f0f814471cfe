Partial Public Class Duration
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Me.chk_tb9 = New System.Windows.Forms.CheckBox
        Me.chk_tb8 = New System.Windows.Forms.CheckBox
        Me.chk_tb7 = New System.Windows.Forms.CheckBox
        Me.chk_tb6 = New System.Windows.Forms.CheckBox
        Me.chk_tb5 = New System.Windows.Forms.CheckBox
        Me.chk_tb4 = New System.Windows.Forms.CheckBox
        Me.chk_tb3 = New System.Windows.Forms.CheckBox
        Me.chk_tb2 = New System.Windows.Forms.CheckBox
        Me.chk_tb1 = New System.Windows.Forms.CheckBox
        Me.lbl_sec = New System.Windows.Forms.Label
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
        Me.lblCountUp = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb9_start = New System.Windows.Forms.TextBox
        Me.tb8_start = New System.Windows.Forms.TextBox
        Me.tb7_start = New System.Windows.Forms.TextBox
        Me.tb6_start = New System.Windows.Forms.TextBox
        Me.tb5_start = New System.Windows.Forms.TextBox
        Me.tb4_start = New System.Windows.Forms.TextBox
        Me.tb3_start = New System.Windows.Forms.TextBox
        Me.tb2_start = New System.Windows.Forms.TextBox
        Me.tb1_start = New System.Windows.Forms.TextBox
        Me.tb9_end = New System.Windows.Forms.TextBox
        Me.tb8_end = New System.Windows.Forms.TextBox
        Me.tb7_end = New System.Windows.Forms.TextBox
        Me.tb6_end = New System.Windows.Forms.TextBox
        Me.tb5_end = New System.Windows.Forms.TextBox
        Me.tb4_end = New System.Windows.Forms.TextBox
        Me.tb3_end = New System.Windows.Forms.TextBox
        Me.tb2_end = New System.Windows.Forms.TextBox
        Me.tb1_end = New System.Windows.Forms.TextBox
        Me.tb9_et = New System.Windows.Forms.TextBox
        Me.tb8_et = New System.Windows.Forms.TextBox
        Me.tb7_et = New System.Windows.Forms.TextBox
        Me.tb6_et = New System.Windows.Forms.TextBox
        Me.tb5_et = New System.Windows.Forms.TextBox
        Me.tb4_et = New System.Windows.Forms.TextBox
        Me.tb3_et = New System.Windows.Forms.TextBox
        Me.tb2_et = New System.Windows.Forms.TextBox
        Me.tb1_et = New System.Windows.Forms.TextBox
        Me.tb9_tot = New System.Windows.Forms.TextBox
        Me.tb8_tot = New System.Windows.Forms.TextBox
        Me.tb7_tot = New System.Windows.Forms.TextBox
        Me.tb6_tot = New System.Windows.Forms.TextBox
        Me.tb5_tot = New System.Windows.Forms.TextBox
        Me.tb4_tot = New System.Windows.Forms.TextBox
        Me.tb3_tot = New System.Windows.Forms.TextBox
        Me.tb2_tot = New System.Windows.Forms.TextBox
        Me.tb1_tot = New System.Windows.Forms.TextBox
        Me.lbl_min = New System.Windows.Forms.Label
        Me.lbl_colon2 = New System.Windows.Forms.Label
        Me.lbl_hr = New System.Windows.Forms.Label
        Me.lbl_colon1 = New System.Windows.Forms.Label
        Me.lbl_tensec = New System.Windows.Forms.Label
        Me.lbl_tenmin = New System.Windows.Forms.Label
        Me.txt_Clock = New System.Windows.Forms.TextBox
        Me.lbl_Time = New System.Windows.Forms.Label
        Me.txt_Ctot = New System.Windows.Forms.TextBox
        Me.txt_Btot = New System.Windows.Forms.TextBox
        Me.txt_Atot = New System.Windows.Forms.TextBox
        Me.lbl_StartTime = New System.Windows.Forms.Label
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
        Me.Panel1.Size = New System.Drawing.Size(240, 104)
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
        Me.lbl_tb9.Location = New System.Drawing.Point(216, 72)
        Me.lbl_tb9.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb8
        '
        Me.lbl_tb8.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb8.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb8.Location = New System.Drawing.Point(189, 72)
        Me.lbl_tb8.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb7
        '
        Me.lbl_tb7.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb7.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb7.Location = New System.Drawing.Point(162, 72)
        Me.lbl_tb7.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb6
        '
        Me.lbl_tb6.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb6.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb6.Location = New System.Drawing.Point(135, 72)
        Me.lbl_tb6.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb5
        '
        Me.lbl_tb5.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb5.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb5.Location = New System.Drawing.Point(108, 72)
        Me.lbl_tb5.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb4
        '
        Me.lbl_tb4.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb4.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb4.Location = New System.Drawing.Point(81, 72)
        Me.lbl_tb4.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb3
        '
        Me.lbl_tb3.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb3.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb3.Location = New System.Drawing.Point(54, 72)
        Me.lbl_tb3.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb2
        '
        Me.lbl_tb2.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb2.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb2.Location = New System.Drawing.Point(27, 72)
        Me.lbl_tb2.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tb1
        '
        Me.lbl_tb1.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tb1.ForeColor = System.Drawing.Color.Black
        Me.lbl_tb1.Location = New System.Drawing.Point(0, 72)
        Me.lbl_tb1.Size = New System.Drawing.Size(27, 18)
        Me.lbl_tb1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.chk_tb9)
        Me.Panel2.Controls.Add(Me.chk_tb8)
        Me.Panel2.Controls.Add(Me.chk_tb7)
        Me.Panel2.Controls.Add(Me.chk_tb6)
        Me.Panel2.Controls.Add(Me.chk_tb5)
        Me.Panel2.Controls.Add(Me.chk_tb4)
        Me.Panel2.Controls.Add(Me.chk_tb3)
        Me.Panel2.Controls.Add(Me.chk_tb2)
        Me.Panel2.Controls.Add(Me.chk_tb1)
        Me.Panel2.Location = New System.Drawing.Point(0, 32)
        Me.Panel2.Size = New System.Drawing.Size(240, 24)
        '
        'chk_tb9
        '
        Me.chk_tb9.Enabled = False
        Me.chk_tb9.Location = New System.Drawing.Point(222, 4)
        Me.chk_tb9.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb9.Text = "x"
        '
        'chk_tb8
        '
        Me.chk_tb8.Enabled = False
        Me.chk_tb8.Location = New System.Drawing.Point(196, 4)
        Me.chk_tb8.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb8.Text = "x"
        '
        'chk_tb7
        '
        Me.chk_tb7.Enabled = False
        Me.chk_tb7.Location = New System.Drawing.Point(169, 4)
        Me.chk_tb7.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb7.Text = "x"
        '
        'chk_tb6
        '
        Me.chk_tb6.Enabled = False
        Me.chk_tb6.Location = New System.Drawing.Point(142, 4)
        Me.chk_tb6.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb6.Text = "x"
        '
        'chk_tb5
        '
        Me.chk_tb5.Enabled = False
        Me.chk_tb5.Location = New System.Drawing.Point(115, 4)
        Me.chk_tb5.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb5.Text = "x"
        '
        'chk_tb4
        '
        Me.chk_tb4.Enabled = False
        Me.chk_tb4.Location = New System.Drawing.Point(88, 4)
        Me.chk_tb4.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb4.Text = "x"
        '
        'chk_tb3
        '
        Me.chk_tb3.Enabled = False
        Me.chk_tb3.Location = New System.Drawing.Point(61, 4)
        Me.chk_tb3.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb3.Text = "x"
        '
        'chk_tb2
        '
        Me.chk_tb2.Enabled = False
        Me.chk_tb2.Location = New System.Drawing.Point(35, 4)
        Me.chk_tb2.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb2.Text = "x"
        '
        'chk_tb1
        '
        Me.chk_tb1.Enabled = False
        Me.chk_tb1.Location = New System.Drawing.Point(6, 4)
        Me.chk_tb1.Size = New System.Drawing.Size(16, 16)
        Me.chk_tb1.Text = "x"
        '
        'lbl_sec
        '
        Me.lbl_sec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_sec.ForeColor = System.Drawing.Color.Blue
        Me.lbl_sec.Location = New System.Drawing.Point(216, 224)
        Me.lbl_sec.Size = New System.Drawing.Size(16, 16)
        Me.lbl_sec.Text = "0"
        Me.lbl_sec.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lbl_IntCount.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(264, 64)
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
        Me.lbl_BlockCount.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.75!, System.Drawing.FontStyle.Regular)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(24, 1)
        Me.Label9.Size = New System.Drawing.Size(8, 20)
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label9.Visible = False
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
        Me.CheckBox1.Text = "Lock fields"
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
        Me.txt_ERR.Location = New System.Drawing.Point(8, 224)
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
        Me.chk_DefaultAll.Location = New System.Drawing.Point(80, 232)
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
        Me.txt_TBfocus.Location = New System.Drawing.Point(32, 224)
        Me.txt_TBfocus.Size = New System.Drawing.Size(16, 22)
        Me.txt_TBfocus.Text = "0"
        Me.txt_TBfocus.Visible = False
        '
        'txt_LBLcolor
        '
        Me.txt_LBLcolor.Location = New System.Drawing.Point(56, 224)
        Me.txt_LBLcolor.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBLcolor.Text = "0"
        Me.txt_LBLcolor.Visible = False
        '
        'txt_LBL1_ColorConf
        '
        Me.txt_LBL1_ColorConf.Location = New System.Drawing.Point(0, 272)
        Me.txt_LBL1_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL1_ColorConf.Text = "x"
        Me.txt_LBL1_ColorConf.Visible = False
        '
        'txt_LBL2_ColorConf
        '
        Me.txt_LBL2_ColorConf.Location = New System.Drawing.Point(24, 272)
        Me.txt_LBL2_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL2_ColorConf.Text = "x"
        Me.txt_LBL2_ColorConf.Visible = False
        '
        'txt_LBL3_ColorConf
        '
        Me.txt_LBL3_ColorConf.Location = New System.Drawing.Point(48, 272)
        Me.txt_LBL3_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL3_ColorConf.Text = "x"
        Me.txt_LBL3_ColorConf.Visible = False
        '
        'txt_LBL4_ColorConf
        '
        Me.txt_LBL4_ColorConf.Location = New System.Drawing.Point(72, 272)
        Me.txt_LBL4_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL4_ColorConf.Text = "x"
        Me.txt_LBL4_ColorConf.Visible = False
        '
        'txt_LBL8_ColorConf
        '
        Me.txt_LBL8_ColorConf.Location = New System.Drawing.Point(168, 272)
        Me.txt_LBL8_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL8_ColorConf.Text = "x"
        Me.txt_LBL8_ColorConf.Visible = False
        '
        'txt_LBL7_ColorConf
        '
        Me.txt_LBL7_ColorConf.Location = New System.Drawing.Point(144, 272)
        Me.txt_LBL7_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL7_ColorConf.Text = "x"
        Me.txt_LBL7_ColorConf.Visible = False
        '
        'txt_LBL6_ColorConf
        '
        Me.txt_LBL6_ColorConf.Location = New System.Drawing.Point(120, 272)
        Me.txt_LBL6_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL6_ColorConf.Text = "x"
        Me.txt_LBL6_ColorConf.Visible = False
        '
        'txt_LBL5_ColorConf
        '
        Me.txt_LBL5_ColorConf.Location = New System.Drawing.Point(96, 272)
        Me.txt_LBL5_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL5_ColorConf.Text = "x"
        Me.txt_LBL5_ColorConf.Visible = False
        '
        'txt_LBL9_ColorConf
        '
        Me.txt_LBL9_ColorConf.Location = New System.Drawing.Point(192, 272)
        Me.txt_LBL9_ColorConf.Size = New System.Drawing.Size(16, 22)
        Me.txt_LBL9_ColorConf.Text = "x"
        Me.txt_LBL9_ColorConf.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(219, 274)
        Me.Label3.Size = New System.Drawing.Size(16, 14)
        Me.Label3.Text = "D"
        '
        'lblCountUp
        '
        Me.lblCountUp.ForeColor = System.Drawing.Color.Blue
        Me.lblCountUp.Location = New System.Drawing.Point(144, 45)
        Me.lblCountUp.Size = New System.Drawing.Size(32, 16)
        Me.lblCountUp.Text = "0"
        Me.lblCountUp.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label4.Location = New System.Drawing.Point(144, 32)
        Me.Label4.Size = New System.Drawing.Size(24, 14)
        Me.Label4.Text = "ET"
        Me.Label4.Visible = False
        '
        'tb9_start
        '
        Me.tb9_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb9_start.Location = New System.Drawing.Point(472, 16)
        Me.tb9_start.MaxLength = 3
        Me.tb9_start.Size = New System.Drawing.Size(27, 14)
        Me.tb9_start.Text = "0"
        '
        'tb8_start
        '
        Me.tb8_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb8_start.Location = New System.Drawing.Point(448, 16)
        Me.tb8_start.MaxLength = 3
        Me.tb8_start.Size = New System.Drawing.Size(27, 14)
        Me.tb8_start.Text = "0"
        '
        'tb7_start
        '
        Me.tb7_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb7_start.Location = New System.Drawing.Point(424, 16)
        Me.tb7_start.MaxLength = 3
        Me.tb7_start.Size = New System.Drawing.Size(27, 14)
        Me.tb7_start.Text = "0"
        '
        'tb6_start
        '
        Me.tb6_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb6_start.Location = New System.Drawing.Point(392, 16)
        Me.tb6_start.MaxLength = 3
        Me.tb6_start.Size = New System.Drawing.Size(27, 14)
        Me.tb6_start.Text = "0"
        '
        'tb5_start
        '
        Me.tb5_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb5_start.Location = New System.Drawing.Point(368, 16)
        Me.tb5_start.MaxLength = 3
        Me.tb5_start.Size = New System.Drawing.Size(27, 14)
        Me.tb5_start.Text = "0"
        '
        'tb4_start
        '
        Me.tb4_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb4_start.Location = New System.Drawing.Point(344, 16)
        Me.tb4_start.MaxLength = 3
        Me.tb4_start.Size = New System.Drawing.Size(27, 14)
        Me.tb4_start.Text = "0"
        '
        'tb3_start
        '
        Me.tb3_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb3_start.Location = New System.Drawing.Point(312, 16)
        Me.tb3_start.MaxLength = 3
        Me.tb3_start.Size = New System.Drawing.Size(27, 14)
        Me.tb3_start.Text = "0"
        '
        'tb2_start
        '
        Me.tb2_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb2_start.Location = New System.Drawing.Point(288, 16)
        Me.tb2_start.MaxLength = 3
        Me.tb2_start.Size = New System.Drawing.Size(27, 14)
        Me.tb2_start.Text = "0"
        '
        'tb1_start
        '
        Me.tb1_start.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb1_start.Location = New System.Drawing.Point(264, 16)
        Me.tb1_start.MaxLength = 3
        Me.tb1_start.Size = New System.Drawing.Size(27, 14)
        Me.tb1_start.Text = "0"
        '
        'tb9_end
        '
        Me.tb9_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb9_end.Location = New System.Drawing.Point(472, 40)
        Me.tb9_end.MaxLength = 3
        Me.tb9_end.Size = New System.Drawing.Size(27, 14)
        Me.tb9_end.Text = "0"
        '
        'tb8_end
        '
        Me.tb8_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb8_end.Location = New System.Drawing.Point(448, 40)
        Me.tb8_end.MaxLength = 3
        Me.tb8_end.Size = New System.Drawing.Size(27, 14)
        Me.tb8_end.Text = "0"
        '
        'tb7_end
        '
        Me.tb7_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb7_end.Location = New System.Drawing.Point(424, 40)
        Me.tb7_end.MaxLength = 3
        Me.tb7_end.Size = New System.Drawing.Size(27, 14)
        Me.tb7_end.Text = "0"
        '
        'tb6_end
        '
        Me.tb6_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb6_end.Location = New System.Drawing.Point(392, 40)
        Me.tb6_end.MaxLength = 3
        Me.tb6_end.Size = New System.Drawing.Size(27, 14)
        Me.tb6_end.Text = "0"
        '
        'tb5_end
        '
        Me.tb5_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb5_end.Location = New System.Drawing.Point(368, 40)
        Me.tb5_end.MaxLength = 3
        Me.tb5_end.Size = New System.Drawing.Size(27, 14)
        Me.tb5_end.Text = "0"
        '
        'tb4_end
        '
        Me.tb4_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb4_end.Location = New System.Drawing.Point(344, 40)
        Me.tb4_end.MaxLength = 3
        Me.tb4_end.Size = New System.Drawing.Size(27, 14)
        Me.tb4_end.Text = "0"
        '
        'tb3_end
        '
        Me.tb3_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb3_end.Location = New System.Drawing.Point(312, 40)
        Me.tb3_end.MaxLength = 3
        Me.tb3_end.Size = New System.Drawing.Size(27, 14)
        Me.tb3_end.Text = "0"
        '
        'tb2_end
        '
        Me.tb2_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb2_end.Location = New System.Drawing.Point(288, 40)
        Me.tb2_end.MaxLength = 3
        Me.tb2_end.Size = New System.Drawing.Size(27, 14)
        Me.tb2_end.Text = "0"
        '
        'tb1_end
        '
        Me.tb1_end.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb1_end.Location = New System.Drawing.Point(264, 40)
        Me.tb1_end.MaxLength = 3
        Me.tb1_end.Size = New System.Drawing.Size(27, 14)
        Me.tb1_end.Text = "0"
        '
        'tb9_et
        '
        Me.tb9_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb9_et.Location = New System.Drawing.Point(208, 184)
        Me.tb9_et.MaxLength = 3
        Me.tb9_et.Size = New System.Drawing.Size(27, 14)
        Me.tb9_et.Text = "0"
        Me.tb9_et.Visible = False
        '
        'tb8_et
        '
        Me.tb8_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb8_et.Location = New System.Drawing.Point(184, 184)
        Me.tb8_et.MaxLength = 3
        Me.tb8_et.Size = New System.Drawing.Size(27, 14)
        Me.tb8_et.Text = "0"
        Me.tb8_et.Visible = False
        '
        'tb7_et
        '
        Me.tb7_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb7_et.Location = New System.Drawing.Point(160, 184)
        Me.tb7_et.MaxLength = 3
        Me.tb7_et.Size = New System.Drawing.Size(27, 14)
        Me.tb7_et.Text = "0"
        Me.tb7_et.Visible = False
        '
        'tb6_et
        '
        Me.tb6_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb6_et.Location = New System.Drawing.Point(128, 184)
        Me.tb6_et.MaxLength = 3
        Me.tb6_et.Size = New System.Drawing.Size(27, 14)
        Me.tb6_et.Text = "0"
        Me.tb6_et.Visible = False
        '
        'tb5_et
        '
        Me.tb5_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb5_et.Location = New System.Drawing.Point(104, 184)
        Me.tb5_et.MaxLength = 3
        Me.tb5_et.Size = New System.Drawing.Size(27, 14)
        Me.tb5_et.Text = "0"
        Me.tb5_et.Visible = False
        '
        'tb4_et
        '
        Me.tb4_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb4_et.Location = New System.Drawing.Point(80, 184)
        Me.tb4_et.MaxLength = 3
        Me.tb4_et.Size = New System.Drawing.Size(27, 14)
        Me.tb4_et.Text = "0"
        Me.tb4_et.Visible = False
        '
        'tb3_et
        '
        Me.tb3_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb3_et.Location = New System.Drawing.Point(48, 184)
        Me.tb3_et.MaxLength = 3
        Me.tb3_et.Size = New System.Drawing.Size(27, 14)
        Me.tb3_et.Text = "0"
        Me.tb3_et.Visible = False
        '
        'tb2_et
        '
        Me.tb2_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb2_et.Location = New System.Drawing.Point(24, 184)
        Me.tb2_et.MaxLength = 3
        Me.tb2_et.Size = New System.Drawing.Size(27, 14)
        Me.tb2_et.Text = "0"
        Me.tb2_et.Visible = False
        '
        'tb1_et
        '
        Me.tb1_et.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb1_et.Location = New System.Drawing.Point(0, 184)
        Me.tb1_et.MaxLength = 3
        Me.tb1_et.Size = New System.Drawing.Size(27, 14)
        Me.tb1_et.Text = "0"
        Me.tb1_et.Visible = False
        '
        'tb9_tot
        '
        Me.tb9_tot.Enabled = False
        Me.tb9_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb9_tot.Location = New System.Drawing.Point(200, 200)
        Me.tb9_tot.MaxLength = 3
        Me.tb9_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb9_tot.Text = "0"
        '
        'tb8_tot
        '
        Me.tb8_tot.Enabled = False
        Me.tb8_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb8_tot.Location = New System.Drawing.Point(176, 200)
        Me.tb8_tot.MaxLength = 3
        Me.tb8_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb8_tot.Text = "0"
        '
        'tb7_tot
        '
        Me.tb7_tot.Enabled = False
        Me.tb7_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb7_tot.Location = New System.Drawing.Point(152, 200)
        Me.tb7_tot.MaxLength = 3
        Me.tb7_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb7_tot.Text = "0"
        '
        'tb6_tot
        '
        Me.tb6_tot.Enabled = False
        Me.tb6_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb6_tot.Location = New System.Drawing.Point(128, 200)
        Me.tb6_tot.MaxLength = 3
        Me.tb6_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb6_tot.Text = "0"
        '
        'tb5_tot
        '
        Me.tb5_tot.Enabled = False
        Me.tb5_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb5_tot.Location = New System.Drawing.Point(104, 200)
        Me.tb5_tot.MaxLength = 3
        Me.tb5_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb5_tot.Text = "0"
        '
        'tb4_tot
        '
        Me.tb4_tot.Enabled = False
        Me.tb4_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb4_tot.Location = New System.Drawing.Point(80, 200)
        Me.tb4_tot.MaxLength = 3
        Me.tb4_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb4_tot.Text = "0"
        '
        'tb3_tot
        '
        Me.tb3_tot.Enabled = False
        Me.tb3_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb3_tot.Location = New System.Drawing.Point(56, 200)
        Me.tb3_tot.MaxLength = 3
        Me.tb3_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb3_tot.Text = "0"
        '
        'tb2_tot
        '
        Me.tb2_tot.Enabled = False
        Me.tb2_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb2_tot.Location = New System.Drawing.Point(32, 200)
        Me.tb2_tot.MaxLength = 3
        Me.tb2_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb2_tot.Text = "0"
        '
        'tb1_tot
        '
        Me.tb1_tot.Enabled = False
        Me.tb1_tot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.tb1_tot.Location = New System.Drawing.Point(8, 200)
        Me.tb1_tot.MaxLength = 3
        Me.tb1_tot.Size = New System.Drawing.Size(27, 14)
        Me.tb1_tot.Text = "0"
        '
        'lbl_min
        '
        Me.lbl_min.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_min.ForeColor = System.Drawing.Color.Blue
        Me.lbl_min.Location = New System.Drawing.Point(176, 224)
        Me.lbl_min.Size = New System.Drawing.Size(16, 16)
        Me.lbl_min.Text = "0"
        Me.lbl_min.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_colon2
        '
        Me.lbl_colon2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_colon2.ForeColor = System.Drawing.Color.Blue
        Me.lbl_colon2.Location = New System.Drawing.Point(192, 224)
        Me.lbl_colon2.Size = New System.Drawing.Size(8, 16)
        Me.lbl_colon2.Text = ":"
        Me.lbl_colon2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_hr
        '
        Me.lbl_hr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_hr.ForeColor = System.Drawing.Color.Blue
        Me.lbl_hr.Location = New System.Drawing.Point(128, 224)
        Me.lbl_hr.Size = New System.Drawing.Size(24, 16)
        Me.lbl_hr.Text = "0"
        Me.lbl_hr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_colon1
        '
        Me.lbl_colon1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_colon1.ForeColor = System.Drawing.Color.Blue
        Me.lbl_colon1.Location = New System.Drawing.Point(152, 224)
        Me.lbl_colon1.Size = New System.Drawing.Size(8, 16)
        Me.lbl_colon1.Text = ":"
        Me.lbl_colon1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tensec
        '
        Me.lbl_tensec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tensec.ForeColor = System.Drawing.Color.Blue
        Me.lbl_tensec.Location = New System.Drawing.Point(200, 224)
        Me.lbl_tensec.Size = New System.Drawing.Size(16, 16)
        Me.lbl_tensec.Text = "0"
        Me.lbl_tensec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_tenmin
        '
        Me.lbl_tenmin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbl_tenmin.ForeColor = System.Drawing.Color.Blue
        Me.lbl_tenmin.Location = New System.Drawing.Point(160, 224)
        Me.lbl_tenmin.Size = New System.Drawing.Size(16, 16)
        Me.lbl_tenmin.Text = "0"
        Me.lbl_tenmin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_Clock
        '
        Me.txt_Clock.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_Clock.Location = New System.Drawing.Point(264, 88)
        Me.txt_Clock.MaxLength = 3
        Me.txt_Clock.Size = New System.Drawing.Size(72, 14)
        Me.txt_Clock.Text = "0"
        '
        'lbl_Time
        '
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbl_Time.ForeColor = System.Drawing.Color.Purple
        Me.lbl_Time.Location = New System.Drawing.Point(392, 112)
        Me.lbl_Time.Size = New System.Drawing.Size(72, 16)
        Me.lbl_Time.Text = "lbl_Time"
        Me.lbl_Time.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_Ctot
        '
        Me.txt_Ctot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_Ctot.Location = New System.Drawing.Point(440, 88)
        Me.txt_Ctot.MaxLength = 3
        Me.txt_Ctot.Size = New System.Drawing.Size(27, 14)
        Me.txt_Ctot.Text = "0"
        '
        'txt_Btot
        '
        Me.txt_Btot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_Btot.Location = New System.Drawing.Point(416, 88)
        Me.txt_Btot.MaxLength = 3
        Me.txt_Btot.Size = New System.Drawing.Size(27, 14)
        Me.txt_Btot.Text = "0"
        '
        'txt_Atot
        '
        Me.txt_Atot.Font = New System.Drawing.Font("01 Digit", 6.75!, System.Drawing.FontStyle.Regular)
        Me.txt_Atot.Location = New System.Drawing.Point(392, 88)
        Me.txt_Atot.MaxLength = 3
        Me.txt_Atot.Size = New System.Drawing.Size(27, 14)
        Me.txt_Atot.Text = "0"
        '
        'lbl_StartTime
        '
        Me.lbl_StartTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbl_StartTime.ForeColor = System.Drawing.Color.DeepPink
        Me.lbl_StartTime.Location = New System.Drawing.Point(376, 139)
        Me.lbl_StartTime.Size = New System.Drawing.Size(112, 16)
        Me.lbl_StartTime.Text = "lbl_StartTime"
        Me.lbl_StartTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_PauseColor
        '
        Me.txt_PauseColor.Location = New System.Drawing.Point(480, 72)
        Me.txt_PauseColor.Size = New System.Drawing.Size(16, 22)
        Me.txt_PauseColor.Text = "0"
        '
        'lbl_PreTime
        '
        Me.lbl_PreTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lbl_PreTime.ForeColor = System.Drawing.Color.Magenta
        Me.lbl_PreTime.Location = New System.Drawing.Point(184, 56)
        Me.lbl_PreTime.Size = New System.Drawing.Size(40, 16)
        Me.lbl_PreTime.Text = "0"
        '
        'Duration
        '
        Me.ClientSize = New System.Drawing.Size(510, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_PreTime)
        Me.Controls.Add(Me.txt_PauseColor)
        Me.Controls.Add(Me.lbl_StartTime)
        Me.Controls.Add(Me.txt_Ctot)
        Me.Controls.Add(Me.txt_Btot)
        Me.Controls.Add(Me.txt_Atot)
        Me.Controls.Add(Me.lbl_Time)
        Me.Controls.Add(Me.txt_Clock)
        Me.Controls.Add(Me.lbl_tenmin)
        Me.Controls.Add(Me.lbl_tensec)
        Me.Controls.Add(Me.lbl_colon1)
        Me.Controls.Add(Me.lbl_hr)
        Me.Controls.Add(Me.lbl_colon2)
        Me.Controls.Add(Me.lbl_min)
        Me.Controls.Add(Me.tb9_tot)
        Me.Controls.Add(Me.tb8_tot)
        Me.Controls.Add(Me.tb7_tot)
        Me.Controls.Add(Me.tb6_tot)
        Me.Controls.Add(Me.tb5_tot)
        Me.Controls.Add(Me.tb4_tot)
        Me.Controls.Add(Me.tb3_tot)
        Me.Controls.Add(Me.tb2_tot)
        Me.Controls.Add(Me.tb1_tot)
        Me.Controls.Add(Me.tb9_et)
        Me.Controls.Add(Me.tb8_et)
        Me.Controls.Add(Me.tb7_et)
        Me.Controls.Add(Me.tb6_et)
        Me.Controls.Add(Me.tb5_et)
        Me.Controls.Add(Me.tb4_et)
        Me.Controls.Add(Me.tb3_et)
        Me.Controls.Add(Me.tb2_et)
        Me.Controls.Add(Me.tb1_et)
        Me.Controls.Add(Me.tb9_end)
        Me.Controls.Add(Me.tb8_end)
        Me.Controls.Add(Me.tb7_end)
        Me.Controls.Add(Me.tb6_end)
        Me.Controls.Add(Me.tb5_end)
        Me.Controls.Add(Me.tb4_end)
        Me.Controls.Add(Me.tb3_end)
        Me.Controls.Add(Me.tb2_end)
        Me.Controls.Add(Me.tb1_end)
        Me.Controls.Add(Me.tb9_start)
        Me.Controls.Add(Me.tb8_start)
        Me.Controls.Add(Me.tb7_start)
        Me.Controls.Add(Me.tb6_start)
        Me.Controls.Add(Me.tb5_start)
        Me.Controls.Add(Me.tb4_start)
        Me.Controls.Add(Me.tb3_start)
        Me.Controls.Add(Me.tb2_start)
        Me.Controls.Add(Me.tb1_start)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblCountUp)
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
        Me.Controls.Add(Me.lbl_sec)
        Me.Controls.Add(Me.Panel1)
        Me.Text = "lbl_StartTime"

    End Sub

#End Region

End Class
