Partial Class StopWatch

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents cmdStartStop As System.Windows.Forms.Button
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lbl_Time = New System.Windows.Forms.Label
        Me.cmdStartStop = New System.Windows.Forms.Button
        Me.cmdReset = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer
        '
        'lbl_Time
        '
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Time.ForeColor = System.Drawing.Color.Purple
        Me.lbl_Time.Location = New System.Drawing.Point(8, 80)
        Me.lbl_Time.Size = New System.Drawing.Size(224, 40)
        Me.lbl_Time.Text = "0:00:00"
        Me.lbl_Time.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdStartStop
        '
        Me.cmdStartStop.Location = New System.Drawing.Point(40, 160)
        Me.cmdStartStop.Size = New System.Drawing.Size(64, 24)
        Me.cmdStartStop.Text = "START"
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(136, 160)
        Me.cmdReset.Size = New System.Drawing.Size(64, 24)
        Me.cmdReset.Text = "RESET"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'StopWatch
        '
        Me.ClientSize = New System.Drawing.Size(240, 295)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdStartStop)
        Me.Controls.Add(Me.lbl_Time)
        Me.Text = "Stop Watch"

    End Sub

End Class
