''' <summary>
''' Stop watch opened from Home. START/STOP runs and halts the count, RESET puts it back to 0:00:00.
''' </summary>
Public Class StopWatch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' StartTime is when the watch last started; ElapsedTime is what was counted before that.
    ''' </summary>
    Dim StartTime As Date
    Dim ElapsedTime As TimeSpan

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartStop.Click
        On Error GoTo errorhandler
        If Timer1.Enabled = False Then
            StartTime = Now
            Timer1.Enabled = True
            cmdStartStop.Text = "STOP"
        Else
            Timer1.Enabled = False
            ElapsedTime = ElapsedTime + (Now - StartTime)
            cmdStartStop.Text = "START"
        End If
        Show_Time()
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        On Error GoTo errorhandler
        ElapsedTime = TimeSpan.Zero
        StartTime = Now
        Show_Time()
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo errorhandler
        Show_Time()
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Shows the time counted so far as h:mm:ss.
    ''' </summary>
    Sub Show_Time()
        Dim t As TimeSpan = ElapsedTime
        If Timer1.Enabled = True Then
            t = t + (Now - StartTime)
        End If
        lbl_Time.Text = Int(t.TotalHours) & ":" & Format(t.Minutes, "00") & ":" & Format(t.Seconds, "00")
    End Sub
End Class
