Partial Class Home

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txt_subject As System.Windows.Forms.TextBox
    Friend WithEvents txt_DataCollector As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DateTime As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents cmdQuit_Home As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txt_subject = New System.Windows.Forms.TextBox
        Me.txt_DataCollector = New System.Windows.Forms.TextBox
        Me.lbl_DateTime = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.lbl_Time = New System.Windows.Forms.Label
        Me.cmdQuit_Home = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        '
        'txt_subject
        '
        Me.txt_subject.Location = New System.Drawing.Point(64, 24)
        Me.txt_subject.Size = New System.Drawing.Size(120, 22)
        Me.txt_subject.Text = ""
        '
        'txt_DataCollector
        '
        Me.txt_DataCollector.Location = New System.Drawing.Point(64, 48)
        Me.txt_DataCollector.Size = New System.Drawing.Size(120, 22)
        Me.txt_DataCollector.Text = ""
        '
        'lbl_DateTime
        '
        Me.lbl_DateTime.ForeColor = System.Drawing.Color.Blue
        Me.lbl_DateTime.Location = New System.Drawing.Point(8, 6)
        Me.lbl_DateTime.Size = New System.Drawing.Size(224, 16)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.Text = "Subject:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(26, 77)
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.Text = "Age:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(5, 51)
        Me.Label3.Size = New System.Drawing.Size(58, 21)
        Me.Label3.Text = "Observer:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(64, 148)
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.Text = "Sampling Method"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(88, 240)
        Me.Button1.Size = New System.Drawing.Size(48, 24)
        Me.Button1.Text = "Begin"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(64, 96)
        Me.TextBox1.Size = New System.Drawing.Size(120, 22)
        Me.TextBox1.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(64, 120)
        Me.TextBox2.Size = New System.Drawing.Size(120, 22)
        Me.TextBox2.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 100)
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.Text = "Ethnicity:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 123)
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.Text = "Activity:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(64, 72)
        Me.TextBox3.Size = New System.Drawing.Size(120, 22)
        Me.TextBox3.Text = ""
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(200, 24)
        Me.Button2.Size = New System.Drawing.Size(32, 18)
        Me.Button2.Text = "kbd"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.Add("Interval")
        Me.ComboBox1.Items.Add("Frequency")
        Me.ComboBox1.Items.Add("Momentary")
        Me.ComboBox1.Items.Add("Duration")
        Me.ComboBox1.Items.Add("Stop Watch")
        Me.ComboBox1.Location = New System.Drawing.Point(64, 166)
        Me.ComboBox1.Size = New System.Drawing.Size(136, 22)
        '
        'lbl_Time
        '
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lbl_Time.ForeColor = System.Drawing.Color.Purple
        Me.lbl_Time.Location = New System.Drawing.Point(88, 200)
        Me.lbl_Time.Size = New System.Drawing.Size(72, 16)
        Me.lbl_Time.Text = "lbl_Time"
        Me.lbl_Time.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_Time.Visible = False
        '
        'cmdQuit_Home
        '
        Me.cmdQuit_Home.Location = New System.Drawing.Point(8, 264)
        Me.cmdQuit_Home.Size = New System.Drawing.Size(48, 24)
        Me.cmdQuit_Home.Text = "QUIT"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(176, 224)
        Me.CheckBox1.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox1.Text = " 5 min."
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(176, 248)
        Me.CheckBox2.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox2.Text = "10 min."
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(176, 272)
        Me.CheckBox3.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox3.Text = "20 min."
        '
        'Home
        '
        Me.ClientSize = New System.Drawing.Size(240, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.cmdQuit_Home)
        Me.Controls.Add(Me.lbl_Time)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_DateTime)
        Me.Controls.Add(Me.txt_DataCollector)
        Me.Controls.Add(Me.txt_subject)
        Me.Text = "Home v1.0.0.82"

    End Sub

End Class
