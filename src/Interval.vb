''' <summary>
''' Runs a timed observation session over up to nine named targets and appends one comma-separated
''' row per ten-second interval to \DATA\Interval\Interval.xls. Targets are typed into nine text
''' fields. Each is tagged A, B or C through ComboBox1 for the field that last had focus. CheckBox1
''' then locks them; its handler checks the tags and enables Start. Start and Pause enter
''' Pseudo_Timer2_Tick, a polling loop on the UI thread that counts whole seconds in DateTime ticks,
''' moves Panel2 down one row per interval, writes a row when the countdown reaches zero and rolls
''' six intervals into a block. Most shared state is kept in control text rather than fields: labels
''' hold the counters, and text boxes hold the pause flag, focused target, tags and error count.
''' Each tick box's Text records "1" once ticked until the row is written, and ExitFunction is the
''' flag that Stop and Pause use to end the loop.
''' </summary>
Public Class Interval

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "TimerMethod"
    ''' <summary>
    ''' Now.Ticks at the start of the second currently being timed; the loop compares the current
    ''' time against it and moves it forward each time a second is counted.
    ''' </summary>
    Dim TempTime As Long    'Please create LOCAL Variable for Time Type!
    ''' <summary>
    ''' One second in 100-nanosecond ticks (10,000,000); a second is counted only once strictly more
    ''' than this has passed since TempTime.
    ''' </summary>
    Dim DesiredTime As Long = TimeSpan.TicksPerSecond
    ''' <summary>
    ''' Loop flag for Pseudo_Timer2_Tick: cleared on entry, set by cmdStop_Click or cmdPause_Click
    ''' while they run inside the loop's DoEvents call, and read by the While test on the next pass.
    ''' </summary>
    Dim ExitFunction As Boolean
#End Region
#Region "PowerMgmt"
    ''' <summary>
    ''' Power requirement handle returned by SetPowerRequirement in Activate; Release hands it back
    ''' and zeroes it.
    ''' </summary>
    Private handle As IntPtr
#End Region

    Private Declare Function GetTickCount Lib "coredll.dll" () As Integer

#Region "Main"
    ''' <summary>
    ''' Sets the starting button colours, LightBlue being the colour cmdPause_Click restores on
    ''' resume, then calls Activate to take the power requirement.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every handler in this form uses this pattern: any runtime error jumps to Error_, which
        ' shows the error number and description in a message box and returns normally, so errors
        ' never reach the caller.
        On Error GoTo Error_

        cmdPause.BackColor = Color.LightBlue
        cmdReset.BackColor = Color.Turquoise
        cmd_DefaultAll.BackColor = Color.Red
        Activate()

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo Error_

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Panel2 is enabled first. The call then blocks inside the timing loop until Stop, Pause or
    ''' the preset time ends it, so this handler does not return while a run is active.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        On Error GoTo Error_
        Panel2.Enabled = True
        Pseudo_Timer2_Tick()

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Runs at the end of each lock or unlock. An empty target field is filled with "X" and its
    ''' tick box disabled; a named target gets an enabled tick box. The "X" is mirrored to the label
    ''' by TextChanged and written into trial rows. Because "X" is not empty, later passes treat
    ''' that field as named.
    ''' </summary>
    Public Sub CheckBox_Set()
        On Error GoTo Error_

        If txt_tb1.Text = "" Then
            txt_tb1.Text = "X"
            chk_tb1.Enabled = False
        Else
            chk_tb1.Enabled = True
            txt_tb1.Text = txt_tb1.Text
        End If
        If txt_tb2.Text = "" Then
            txt_tb2.Text = "X"
            chk_tb2.Enabled = False
        Else
            chk_tb2.Enabled = True
            txt_tb2.Text = txt_tb2.Text
        End If
        If txt_tb3.Text = "" Then
            txt_tb3.Text = "X"
            chk_tb3.Enabled = False
            txt_tb3.Text = txt_tb3.Text
        Else
            chk_tb3.Enabled = True
        End If
        If txt_tb4.Text = "" Then
            txt_tb4.Text = "X"
            chk_tb4.Enabled = False
        Else
            chk_tb4.Enabled = True
            txt_tb4.Text = txt_tb4.Text
        End If
        If txt_tb5.Text = "" Then
            txt_tb5.Text = "X"
            chk_tb5.Enabled = False
        Else
            chk_tb5.Enabled = True
            txt_tb5.Text = txt_tb5.Text
        End If
        If txt_tb6.Text = "" Then
            txt_tb6.Text = "X"
            chk_tb6.Enabled = False
        Else
            chk_tb6.Enabled = True
            txt_tb6.Text = txt_tb6.Text
        End If
        If txt_tb7.Text = "" Then
            txt_tb7.Text = "X"
            chk_tb7.Enabled = False
        Else
            chk_tb7.Enabled = True
            txt_tb7.Text = txt_tb7.Text
        End If
        If txt_tb8.Text = "" Then
            txt_tb8.Text = "X"
            chk_tb8.Enabled = False
        Else
            chk_tb8.Enabled = True
            txt_tb8.Text = txt_tb8.Text
        End If
        If txt_tb9.Text = "" Then
            txt_tb9.Text = "X"
            chk_tb9.Enabled = False
        Else
            chk_tb9.Enabled = True
            txt_tb9.Text = txt_tb9.Text
        End If


        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Disables all nine tick boxes regardless of field contents.
    ''' </summary>
    Public Sub CheckBox_Disable()
        On Error GoTo Error_

        chk_tb1.Enabled = False
        chk_tb2.Enabled = False
        chk_tb3.Enabled = False
        chk_tb4.Enabled = False
        chk_tb5.Enabled = False
        chk_tb6.Enabled = False
        chk_tb7.Enabled = False
        chk_tb8.Enabled = False
        chk_tb9.Enabled = False
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

#End Region
#Region "TIMER_a"

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error GoTo Error_

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Runs the session as a busy loop on the UI thread instead of in a timer event. It returns
    ''' only when ExitFunction becomes True, so the click handler that called it stays on the stack
    ''' for the whole run. Checks before the loop refuse to start unless the lock is set.
    ''' </summary>
    Public Sub Pseudo_Timer2_Tick()
        On Error GoTo Error_


        ' Empty targets cannot be ticked during the run; named ones keep the state the lock gave
        ' them.
        If txt_tb1.Text = "" Then
            chk_tb1.Enabled = False
        End If
        If txt_tb2.Text = "" Then
            chk_tb2.Enabled = False
        End If
        If txt_tb3.Text = "" Then
            chk_tb3.Enabled = False
        End If
        If txt_tb4.Text = "" Then
            chk_tb4.Enabled = False
        End If
        If txt_tb5.Text = "" Then
            chk_tb5.Enabled = False
        End If
        If txt_tb6.Text = "" Then
            chk_tb6.Enabled = False
        End If
        If txt_tb7.Text = "" Then
            chk_tb7.Enabled = False
        End If
        If txt_tb8.Text = "" Then
            chk_tb8.Enabled = False
        End If
        If txt_tb9.Text = "" Then
            chk_tb9.Enabled = False
        End If

        ' The lock cannot change while the run is going; lblTime gets the run start stamp that
        ' Write_Data_XLS writes.
        CheckBox1.Enabled = False
        lblTime.Text = DateAndTime.TimeOfDay & "  " & Date.Today
        cmd_DefaultAll.Enabled = False

        ' Without the lock, the tags and "X" fillers are not in place, so the run is refused.
        ' Start is disabled, and CheckBox1 was disabled just above, so Reset or Default All is
        ' needed before it can be checked again.
        If CheckBox1.Checked = False Then
            MsgBox("Please 'Lock Fields'.")
            cmdStart.Enabled = False
            Exit Sub
        Else

        End If

        cmdStop.Enabled = True
        cmdStart.Visible = False
        cmdPause.Visible = True
        ' Both pause indicators are cleared on every entry, which is what lets cmdPause_Click
        ' resume by calling back in after a pause.
        ExitFunction = False
        txt_PauseColor.Text = 0

        ' Timing restarts from now, so on resume the part of a second that had passed before the
        ' pause is dropped while lblCountDown keeps its value.
        TempTime = Now.Ticks
        cmd_DefaultAll.Enabled = False

        cmdStop.Enabled = True
        cmdStart.Visible = False
        cmdPause.Visible = True

        Do While ExitFunction = False
            ' Queued clicks and tick-box events run here, inside this loop; a handler that sets
            ' ExitFunction takes effect when control comes back to this pass.
            Application.DoEvents()
            ' Example: with TempTime at tick T, passes keep looping until Now.Ticks exceeds T +
            ' 10,000,000. Then one second is counted and the next second is timed from that
            ' moment, not from T + 10,000,000.
            If DesiredTime < Now.Ticks - TempTime Then
                TempTime = Now.Ticks    '^^^ Reset the Count
                ' The label text is the counter: VB converts "10" to a number, subtracts and
                ' stores "9". Starting at 10, the tenth counted second brings it to 0.
                lblCountDown.Text = lblCountDown.Text - 1
                ' Order matters: boxes are unticked before the row is written, but unticking does
                ' not reset their Text. A box ticked during the interval therefore still writes 1,
                ' and Write_TRIALData_XLS resets the Text to 0 afterwards.
                If lblCountDown.Text = 0 Then
                    Clear_CheckBoxes()
                End If
                If lblCountDown.Text < 1 Then

                    Write_TRIALData_XLS()
                End If

                ' After the row is written the countdown restarts at 10 and the interval number
                ' advances. Because the row was written first, it carries the number of the
                ' interval that just ended.
                If lblCountDown.Text < 1 Then
                    lblCountDown.Text = 10
                    If lbl_IntCount.Text <= 6 Then

                        lbl_IntCount.Text = lbl_IntCount.Text + 1
                    End If
                End If
                ' lbl_ET counts every elapsed second of the run and is the value compared with
                ' lbl_PreTime below.
                lbl_ET.Text = lbl_ET.Text + 1
                ' Panel2 moves down 12 pixels per interval, y = 12 + 12 × interval: interval 1
                ' sits at 24, interval 3 at 48, interval 6 at 84.
                If lbl_IntCount.Text = 1 Then
                    Panel2.Location = New Point(0, 24)
                End If
                If lbl_IntCount.Text = 2 Then
                    Panel2.Location = New Point(0, 36)
                End If
                If lbl_IntCount.Text = 3 Then
                    Panel2.Location = New Point(0, 48)
                End If
                If lbl_IntCount.Text = 4 Then
                    Panel2.Location = New Point(0, 60)
                End If
                If lbl_IntCount.Text = 5 Then
                    Panel2.Location = New Point(0, 72)
                End If
                If lbl_IntCount.Text = 6 Then
                    Panel2.Location = New Point(0, 84)
                End If

                ' Example: interval 6 ends, the count becomes 7, so it goes back to 1,
                ' lbl_BlockCount rises by one and Panel2 returns to the top row. A block is
                ' therefore six 10-second intervals, 60 seconds.
                If lbl_IntCount.Text > 6 Then
                    lbl_IntCount.Text = 6
                    lbl_IntCount.Text = 1
                    lbl_BlockCount.Text = lbl_BlockCount.Text + 1
                    Panel2.Location = New Point(0, 24)
                End If

                ' A pause flag at 1 also ends the loop at the next elapsed count. It stays at 1, so
                ' the following press of Pause resumes.
                If txt_PauseColor.Text = 1 Then
                    ExitFunction = True

                End If


                ' Both sides are label strings compared as text: a preset of "120" ends the run on
                ' the pass where lbl_ET becomes "120". cmdStop_Click sets ExitFunction, so the
                ' loop leaves at its next While test.
                If lbl_PreTime.Text = lbl_ET.Text Then
                    'stop test here
                    cmdStop_Click(Nothing, Nothing)
                End If

            End If

        Loop

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Resets each tick box's recorded flag, its Text, to 0 without touching Checked.
    ''' </summary>
    Public Sub CB_Clear()
        On Error GoTo Error_
        chk_tb1.Text = "0"
        chk_tb2.Text = "0"
        chk_tb3.Text = "0"
        chk_tb4.Text = "0"
        chk_tb5.Text = "0"
        chk_tb6.Text = "0"
        chk_tb7.Text = "0"
        chk_tb8.Text = "0"
        chk_tb9.Text = "0"


        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Appends the run stamp from lblTime, a comma and a line break to the same Interval.xls that
    ''' receives the trial rows. The \DATA\Interval folder must exist; if it does not, opening the
    ''' writer fails and the message box reports it.
    ''' </summary>
    Public Sub Write_Data_XLS()
        On Error GoTo Error_
        Dim FolderPath As String = "\DATA\Interval\"
        Dim strDestFile As String = FolderPath & "Interval.xls"
        Dim sw As System.IO.StreamWriter
        ' Append mode adds to the end of an existing file and creates the file when it is missing.
        sw = New System.IO.StreamWriter(strDestFile, True)

        If System.IO.File.Exists(strDestFile) Then
            sw.Write(lblTime.Text & ",")
        End If

        sw.WriteLine()
        sw.Close()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    Public Sub Write_Data_TXT()
        On Error GoTo Error_
        Dim FolderPath As String = "\DATA\Interval\"
        Dim strDestFile As String = FolderPath & "Interval.txt"
        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(strDestFile, True)

        If System.IO.File.Exists(strDestFile) Then
        End If

        sw.WriteLine()
        sw.Close()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Appends one observation row to \DATA\Interval\Interval.xls. The row is "block.interval,"
    ''' followed by nine comma-separated fields, each made of tick flag, tag, "_" and target text.
    ''' Example: block 2, interval 3, target 1 "ab" tagged A and ticked, target 2 left empty (the
    ''' lock marks it "X") gives "2.3,1A_ab,0x_X,…". The file is plain comma-separated text despite
    ''' its .xls name.
    ''' </summary>
    Public Sub Write_TRIALData_XLS()
        On Error GoTo Error_
        Dim FolderPath As String = "\DATA\Interval\"
        Dim strDestFile As String = FolderPath & "Interval.xls"
        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(strDestFile, True)

        If System.IO.File.Exists(strDestFile) Then
            ' A row written while lbl_ET is below 11 gets an empty line before it. If lbl_ET
            ' starts at 0, the first row is written at 9 because the increment follows the write.
            ' That row is set apart from earlier content in the file; later rows come at 19, 29
            ' and so on.
            If lbl_ET.Text < 11 Then
                sw.WriteLine()
            End If
            sw.Write(lbl_BlockCount.Text & ".")
            sw.Write(lbl_IntCount.Text & ",")
            sw.Write(chk_tb1.Text & txt_LBL1_ColorConf.Text & "_" & txt_tb1.Text & ",")
            sw.Write(chk_tb2.Text & txt_LBL2_ColorConf.Text & "_" & txt_tb2.Text & ",")
            sw.Write(chk_tb3.Text & txt_LBL3_ColorConf.Text & "_" & txt_tb3.Text & ",")
            sw.Write(chk_tb4.Text & txt_LBL4_ColorConf.Text & "_" & txt_tb4.Text & ",")
            sw.Write(chk_tb5.Text & txt_LBL5_ColorConf.Text & "_" & txt_tb5.Text & ",")
            sw.Write(chk_tb6.Text & txt_LBL6_ColorConf.Text & "_" & txt_tb6.Text & ",")
            sw.Write(chk_tb7.Text & txt_LBL7_ColorConf.Text & "_" & txt_tb7.Text & ",")
            sw.Write(chk_tb8.Text & txt_LBL8_ColorConf.Text & "_" & txt_tb8.Text & ",")
            sw.Write(chk_tb9.Text & txt_LBL9_ColorConf.Text & "_" & txt_tb9.Text)

        End If

        sw.WriteLine()
        sw.Close()
        ' The flags return to 0 only after the row is closed, so the next interval starts
        ' unticked. If writing fails, the Error_ path skips this call and the flags carry into the
        ' next row.
        CB_Clear()

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Unticks all nine boxes. Each untick raises CheckStateChanged, but those handlers act only on
    ''' a ticked box, so the recorded flags survive until CB_Clear.
    ''' </summary>
    Public Sub Clear_CheckBoxes()
        On Error GoTo Error_
        chk_tb1.Checked = False
        chk_tb2.Checked = False
        chk_tb3.Checked = False
        chk_tb4.Checked = False
        chk_tb5.Checked = False
        chk_tb6.Checked = False
        chk_tb7.Checked = False
        chk_tb8.Checked = False
        chk_tb9.Checked = False
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Ends a run by setting ExitFunction; the loop also calls this directly, with Nothing
    ''' arguments, when lbl_ET reaches the preset. Afterwards only Reset and Default All lead back
    ''' to a visible Start button.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        On Error GoTo Error_
        ExitFunction = True
        cmdPause.Enabled = False
        cmdReset.Enabled = True
        Timer2.Enabled = False
        cmd_DefaultAll.Enabled = True

        ComboBox1.Enabled = True ' keep enabled for next trial
        ' The preset goes back to 0, so the text comparison in the loop needs a new preset to end
        ' a later run.
        lbl_PreTime.Text = 0
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
#End Region
#Region "PCs"
    ''' <summary>
    ''' txt_PauseColor holds the pause state as text, 0 running and 1 paused. From 0, the button
    ''' turns yellow and ExitFunction is set; this handler returns first and the loop that called
    ''' DoEvents then ends. From 1, the colour is restored and the loop is re-entered, so the run
    ''' continues inside this handler until the next stop or pause.
    ''' </summary>
    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        On Error GoTo Error_
        If txt_PauseColor.Text = 0 Then
            cmdPause.BackColor = Color.Yellow
            ExitFunction = True
            txt_PauseColor.Text = 1

            ' Returning here keeps the next test from seeing the 1 just written and resuming at
            ' once.
            Exit Sub
        End If
        If txt_PauseColor.Text = 1 Then ' if yellow
            txt_PauseColor.Text = 0
            cmdPause.BackColor = Color.LightBlue
            Pseudo_Timer2_Tick()

            Exit Sub
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Disables the nine target fields, the same step as the lock branch of
    ''' CheckBox1_CheckStateChanged, without that branch's Start and combo changes.
    ''' </summary>
    Public Sub CheckBox_Lock()
        On Error GoTo Error_

        txt_tb1.Enabled = False
        txt_tb2.Enabled = False
        txt_tb3.Enabled = False
        txt_tb4.Enabled = False
        txt_tb5.Enabled = False
        txt_tb6.Enabled = False
        txt_tb7.Enabled = False
        txt_tb8.Enabled = False
        txt_tb9.Enabled = False
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Returns buttons and counters to the state before a run: block 1, interval 1, countdown 10,
    ''' Panel2 at the top. lbl_ET, the target fields, their tags and the lock are left as they are,
    ''' so Start runs the same targets again.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        On Error GoTo Error_
        cmdReset.Enabled = False
        cmdStop.Enabled = False
        cmdStart.Visible = True
        cmdStart.Enabled = True
        cmdPause.Visible = False
        cmdPause.Enabled = True
        cmdPause.BackColor = Color.LightBlue
        Panel2.Location = New Point(0, 24)
        lbl_BlockCount.Text = 1
        lbl_IntCount.Text = 1
        lblCountDown.Text = 10
        CheckBox1.Enabled = True
        ComboBox1.Enabled = True
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error GoTo Error_
        If InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        Else
            InputPanel1.Enabled = False
        End If

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Keeps each target's label showing its field text, including the "X" filler from
    ''' CheckBox_Set; the other eight handlers do the same for their own target.
    ''' </summary>
    Private Sub txt_tb1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb1.TextChanged
        On Error GoTo Error_
        lbl_tb1.Text = txt_tb1.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb2.TextChanged
        On Error GoTo Error_
        lbl_tb2.Text = txt_tb2.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb3.TextChanged
        On Error GoTo Error_
        lbl_tb3.Text = txt_tb3.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb4.TextChanged
        On Error GoTo Error_
        lbl_tb4.Text = txt_tb4.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb5.TextChanged
        On Error GoTo Error_
        lbl_tb5.Text = txt_tb5.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb6.TextChanged
        On Error GoTo Error_
        lbl_tb6.Text = txt_tb6.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb7.TextChanged
        On Error GoTo Error_
        lbl_tb7.Text = txt_tb7.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb8.TextChanged
        On Error GoTo Error_
        lbl_tb8.Text = txt_tb8.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb9.TextChanged
        On Error GoTo Error_
        lbl_tb9.Text = txt_tb9.Text
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub


    ''' <summary>
    ''' Runs on both lock and unlock, and checks its rules in order. At least one target must be
    ''' named. Empty targets are marked gray with tag "x". Any named target without an A/B/C tag
    ''' cancels the lock without a message. Only then are the fields locked and Start enabled, and
    ''' CheckBox_Set enables the tick boxes of the named targets.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged

        On Error GoTo Error_
        ' texts and Labels are parallel: slot i holds target i+1's field text and label, so slot 0
        ' is target 1, and slots 0 to 8 are used.
        Dim texts(9) As Object
        texts(0) = txt_tb1.Text
        texts(1) = txt_tb2.Text
        texts(2) = txt_tb3.Text
        texts(3) = txt_tb4.Text
        texts(4) = txt_tb5.Text
        texts(5) = txt_tb6.Text
        texts(6) = txt_tb7.Text
        texts(7) = txt_tb8.Text
        texts(8) = txt_tb9.Text

        Dim Labels(9) As Object
        Labels(0) = lbl_tb1
        Labels(1) = lbl_tb2
        Labels(2) = lbl_tb3
        Labels(3) = lbl_tb4
        Labels(4) = lbl_tb5
        Labels(5) = lbl_tb6
        Labels(6) = lbl_tb7
        Labels(7) = lbl_tb8
        Labels(8) = lbl_tb9


        ' txt_ERR is a running count kept in a text box; each empty field adds 1, so 9 means no
        ' target was named.
        Dim i As Integer
        For i = 0 To 8
            If texts(i) = "" Then
                txt_ERR.Text = txt_ERR.Text + 1
            End If
        Next i

        If txt_ERR.Text = 9 Then
            MsgBox("You must specify at least one target A,B,C.")
            ' Setting Checked here raises this handler again for the unlocked state.
            CheckBox1.Checked = False
            txt_ERR.Text = 0
            Exit Sub
        End If
        txt_ERR.Text = 0

        ' An empty target without a tag gets tag "x" and a gray label; an empty field that still
        ' holds a tag keeps it.
        If txt_tb1.Text = "" And txt_LBL1_ColorConf.Text = "" Then
            lbl_tb1.BackColor = Color.LightGray
            txt_LBL1_ColorConf.Text = "x"
        End If

        If txt_tb2.Text = "" And txt_LBL2_ColorConf.Text = "" Then
            lbl_tb2.BackColor = Color.LightGray
            txt_LBL2_ColorConf.Text = "x"
        End If

        If txt_tb3.Text = "" And txt_LBL3_ColorConf.Text = "" Then
            lbl_tb3.BackColor = Color.LightGray
            txt_LBL3_ColorConf.Text = "x"
        End If

        If txt_tb4.Text = "" And txt_LBL4_ColorConf.Text = "" Then
            lbl_tb4.BackColor = Color.LightGray
            txt_LBL4_ColorConf.Text = "x"
        End If

        If txt_tb5.Text = "" And txt_LBL5_ColorConf.Text = "" Then
            lbl_tb5.BackColor = Color.LightGray
            txt_LBL5_ColorConf.Text = "x"
        End If

        If txt_tb6.Text = "" And txt_LBL6_ColorConf.Text = "" Then
            lbl_tb6.BackColor = Color.LightGray
            txt_LBL6_ColorConf.Text = "x"
        End If

        If txt_tb7.Text = "" And txt_LBL7_ColorConf.Text = "" Then
            lbl_tb7.BackColor = Color.LightGray
            txt_LBL7_ColorConf.Text = "x"
        End If

        If txt_tb8.Text = "" And txt_LBL8_ColorConf.Text = "" Then
            lbl_tb8.BackColor = Color.LightGray
            txt_LBL8_ColorConf.Text = "x"
        End If

        If txt_tb9.Text = "" And txt_LBL9_ColorConf.Text = "" Then
            lbl_tb9.BackColor = Color.LightGray
            txt_LBL9_ColorConf.Text = "x"
        End If

        ' For strings, > "" is true for any non-empty text, so each test finds a named target
        ' whose tag is still empty. The first one found unchecks the lock and leaves everything
        ' else unchanged. The nested call raised by the uncheck stops at the same test.
        If txt_tb1.Text > "" And txt_LBL1_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb2.Text > "" And txt_LBL2_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb3.Text > "" And txt_LBL3_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb4.Text > "" And txt_LBL4_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb5.Text > "" And txt_LBL5_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb6.Text > "" And txt_LBL6_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb7.Text > "" And txt_LBL7_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb8.Text > "" And txt_LBL8_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        If txt_tb9.Text > "" And txt_LBL9_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        End If

        ' Locking disables the fields, enables Start and turns off InputPanel1. ComboBox1 is
        ' disabled while locked, so tags cannot change. Unlocking reverses the field, Start and
        ' combo changes.
        If CheckBox1.Checked = True Then
            txt_tb1.Enabled = False
            txt_tb2.Enabled = False
            txt_tb3.Enabled = False
            txt_tb4.Enabled = False
            txt_tb5.Enabled = False
            txt_tb6.Enabled = False
            txt_tb7.Enabled = False
            txt_tb8.Enabled = False
            txt_tb9.Enabled = False
            cmdStart.Enabled = True
            ComboBox1.Enabled = False
            InputPanel1.Enabled = False
        Else
            txt_tb1.Enabled = True
            txt_tb2.Enabled = True
            txt_tb3.Enabled = True
            txt_tb4.Enabled = True
            txt_tb5.Enabled = True
            txt_tb6.Enabled = True
            txt_tb7.Enabled = True
            txt_tb8.Enabled = True
            txt_tb9.Enabled = True
            cmdStart.Enabled = False
            ComboBox1.Enabled = True
        End If

        ' Index 0 matches none of the A, B or C branches in ComboBox1_SelectedIndexChanged, so
        ' this reset changes no tag.
        ComboBox1.SelectedIndex = 0

        ' This pass uses the texts captured on entry, so the fields that CheckBox_Set is about to
        ' fill with "X" are grayed as empty.
        Dim m As Integer
        For m = 0 To 8
            If texts(m) = "" Then
                Labels(m).BackColor = Color.LightGray
            End If
        Next m
        CheckBox_Set()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Grays the label of every empty target and leaves named targets' colours alone, so their A, B
    ''' or C colours survive when focus moves to another field.
    ''' </summary>
    Public Sub Labels_Gray()
        On Error GoTo Error_
        Dim texts(9) As Object
        texts(0) = txt_tb1.Text
        texts(1) = txt_tb2.Text
        texts(2) = txt_tb3.Text
        texts(3) = txt_tb4.Text
        texts(4) = txt_tb5.Text
        texts(5) = txt_tb6.Text
        texts(6) = txt_tb7.Text
        texts(7) = txt_tb8.Text
        texts(8) = txt_tb9.Text
        Dim Labels(9) As Object
        Labels(0) = lbl_tb1
        Labels(1) = lbl_tb2
        Labels(2) = lbl_tb3
        Labels(3) = lbl_tb4
        Labels(4) = lbl_tb5
        Labels(5) = lbl_tb6
        Labels(6) = lbl_tb7
        Labels(7) = lbl_tb8
        Labels(8) = lbl_tb9

        Dim i As Integer
        For i = 0 To 8
            If texts(i) = "" Then
                Labels(i).BackColor = Color.LightGray
            End If
        Next i
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Does what cmdReset_Click does, then clears the session setup: unlocks, empties the target
    ''' fields, unticks and disables the tick boxes and grays every label. Tags are not cleared
    ''' here; each one is cleared when its field next gets focus.
    ''' </summary>
    Private Sub cmd_DefaultAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DefaultAll.Click

        ' 1) ReSET All Ontrol to Default Value
        On Error GoTo Error_


        cmdReset.Enabled = False
        cmdStop.Enabled = False
        cmdStart.Visible = True
        cmdPause.Visible = False
        cmdPause.Enabled = True
        cmdPause.BackColor = Color.LightBlue
        Panel2.Location = New Point(0, 24)
        lbl_BlockCount.Text = 1
        lbl_IntCount.Text = 1
        lblCountDown.Text = 10
        CheckBox1.Enabled = True
        ComboBox1.Enabled = True
        ' Unchecking the lock raises CheckBox1_CheckStateChanged while the target fields still
        ' hold their text; they are emptied only afterwards.
        CheckBox1.Checked = False
        cmdStart.Enabled = False
        txt_ERR.Text = 0

        txt_tb1.Enabled = True
        txt_tb2.Enabled = True
        txt_tb3.Enabled = True
        txt_tb4.Enabled = True
        txt_tb5.Enabled = True
        txt_tb6.Enabled = True
        txt_tb7.Enabled = True
        txt_tb8.Enabled = True
        txt_tb9.Enabled = True

        ' texts is a new array, so each element assigned to a field is Nothing.
        Dim texts(9) As Object
        txt_tb1.Text = texts(0)
        txt_tb2.Text = texts(1)
        txt_tb3.Text = texts(2)
        txt_tb4.Text = texts(3)
        txt_tb5.Text = texts(4)
        txt_tb6.Text = texts(5)
        txt_tb7.Text = texts(6)
        txt_tb8.Text = texts(7)
        txt_tb9.Text = texts(8)

        Dim i As Integer
        For i = 0 To 8
            texts(i) = ""
        Next i


        ' Tick boxes are unticked, then disabled, so none can be ticked until the next lock runs
        ' CheckBox_Set.
        Clear_CheckBoxes()
        CheckBox_Disable()

        ComboBox1.Enabled = True

        lbl_tb1.BackColor = Color.LightGray
        lbl_tb2.BackColor = Color.LightGray
        lbl_tb3.BackColor = Color.LightGray
        lbl_tb4.BackColor = Color.LightGray
        lbl_tb5.BackColor = Color.LightGray
        lbl_tb6.BackColor = Color.LightGray
        lbl_tb7.BackColor = Color.LightGray
        lbl_tb8.BackColor = Color.LightGray
        lbl_tb9.BackColor = Color.LightGray

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Records the target being edited in txt_TBfocus (1 to 9) for ComboBox1_SelectedIndexChanged.
    ''' Drops this target's tag and colour, so it must be tagged again after editing. The combo goes
    ''' back to index 0, which sets no tag, and Labels_Gray grays any other empty targets. The other
    ''' eight handlers differ only in their target number.
    ''' </summary>
    Private Sub txt_tb1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb1.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 1
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL1_ColorConf.Text = ""
        lbl_tb1.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb2.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 2
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL2_ColorConf.Text = ""
        lbl_tb2.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb3.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 3
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL3_ColorConf.Text = ""
        lbl_tb3.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb4.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 4
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL4_ColorConf.Text = ""
        lbl_tb4.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb5.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 5
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL5_ColorConf.Text = ""
        lbl_tb5.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb6.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 6
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL6_ColorConf.Text = ""
        lbl_tb6.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb7.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 7
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL7_ColorConf.Text = ""
        lbl_tb7.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb8.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 8
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL8_ColorConf.Text = ""
        lbl_tb8.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb9.GotFocus
        On Error GoTo Error_
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 9
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL9_ColorConf.Text = ""
        lbl_tb9.BackColor = Color.LightGray 'sets lbl color when onfocus
        Labels_Gray()
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

#End Region
#Region "PowerMgmt"

    ''' <summary>
    ''' Device power states passed to SetPowerRequirement; D0 is full power, the only state Activate
    ''' requests.
    ''' </summary>
    Private Enum PowerState As Integer
        PwrDeviceUnspecified = -1
        D0 = 0
        D1 = 1
        D2 = 2
        D3 = 3
        D4 = 4
        PwrDeviceMaximum = 5
    End Enum

    'Changes the power state of a particular device
    Private Declare Function SetPowerRequirement Lib "coredll.dll" ( _
        ByVal pvDevice As String, _
        ByVal DeviceState As PowerState, _
        ByVal DeviceFlags As Integer, _
        ByVal pvSystemState As IntPtr, _
        ByVal StateFlags As Integer) As IntPtr

    Private Declare Function ReleasePowerRequirement Lib "coredll.dll" ( _
    ByVal handle As IntPtr) As Integer

    'Code used to turn the BackLight of the iPAQ on as soon as the program is activated
    Public Sub Activate()
        ' Requests power state D0 for device "BKL1:" with device flag 1 and keeps the returned
        ' handle until Release.
        On Error GoTo Error_
        handle = SetPowerRequirement("BKL1:", PowerState.D0, 1, IntPtr.Zero, 0)
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    'This function will release the power requirement and the backlight will be turned off again
    Public Sub Release()
        On Error GoTo Error_
        Dim intPowerStatus As Integer
        ' A zero handle means no requirement is held, either never taken or already released, so
        ' nothing is passed back.
        If handle.ToInt32 <> 0 Then
            intPowerStatus = ReleasePowerRequirement(handle)
            handle = IntPtr.Zero
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
#End Region
#Region "FormObjects"
    ''' <summary>
    ''' Each click creates and shows a new Home form; this form is neither closed nor hidden.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo Error_
        Dim frm As Home = New Home()
        frm.Show()

        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Tags the target recorded in txt_TBfocus: index 1 gives A and yellow, 2 gives B and
    ''' DodgerBlue, 3 gives C and cyan, and index 0 matches nothing. Empty targets cannot be tagged.
    ''' Example: focus target 4 holding "ab", pick index 2, and lbl_tb4 turns DodgerBlue with tag
    ''' "B". The focus text is compared numerically, so "4" equals 4.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error GoTo Error_

        If txt_TBfocus.Text = 1 And ComboBox1.SelectedIndex = 1 And txt_tb1.Text > "" Then
            lbl_tb1.BackColor = Color.Yellow
            txt_LBL1_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 1 And ComboBox1.SelectedIndex = 2 And txt_tb1.Text > "" Then
            lbl_tb1.BackColor = Color.DodgerBlue
            txt_LBL1_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 1 And ComboBox1.SelectedIndex = 3 And txt_tb1.Text > "" Then
            lbl_tb1.BackColor = Color.Cyan
            txt_LBL1_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 2 And ComboBox1.SelectedIndex = 1 And txt_tb2.Text > "" Then
            lbl_tb2.BackColor = Color.Yellow
            txt_LBL2_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 2 And ComboBox1.SelectedIndex = 2 And txt_tb2.Text > "" Then
            lbl_tb2.BackColor = Color.DodgerBlue
            txt_LBL2_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 2 And ComboBox1.SelectedIndex = 3 And txt_tb2.Text > "" Then
            lbl_tb2.BackColor = Color.Cyan
            txt_LBL2_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 3 And ComboBox1.SelectedIndex = 1 And txt_tb3.Text > "" Then
            lbl_tb3.BackColor = Color.Yellow
            txt_LBL3_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 3 And ComboBox1.SelectedIndex = 2 And txt_tb3.Text > "" Then
            lbl_tb3.BackColor = Color.DodgerBlue
            txt_LBL3_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 3 And ComboBox1.SelectedIndex = 3 And txt_tb3.Text > "" Then
            lbl_tb3.BackColor = Color.Cyan
            txt_LBL3_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 4 And ComboBox1.SelectedIndex = 1 And txt_tb4.Text > "" Then
            lbl_tb4.BackColor = Color.Yellow
            txt_LBL4_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 4 And ComboBox1.SelectedIndex = 2 And txt_tb4.Text > "" Then
            lbl_tb4.BackColor = Color.DodgerBlue
            txt_LBL4_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 4 And ComboBox1.SelectedIndex = 3 And txt_tb4.Text > "" Then
            lbl_tb4.BackColor = Color.Cyan
            txt_LBL4_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 5 And ComboBox1.SelectedIndex = 1 And txt_tb5.Text > "" Then
            lbl_tb5.BackColor = Color.Yellow
            txt_LBL5_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 5 And ComboBox1.SelectedIndex = 2 And txt_tb5.Text > "" Then
            lbl_tb5.BackColor = Color.DodgerBlue
            txt_LBL5_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 5 And ComboBox1.SelectedIndex = 3 And txt_tb5.Text > "" Then
            lbl_tb5.BackColor = Color.Cyan
            txt_LBL5_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 6 And ComboBox1.SelectedIndex = 1 And txt_tb6.Text > "" Then
            lbl_tb6.BackColor = Color.Yellow
            txt_LBL6_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 6 And ComboBox1.SelectedIndex = 2 And txt_tb6.Text > "" Then
            lbl_tb6.BackColor = Color.DodgerBlue
            txt_LBL6_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 6 And ComboBox1.SelectedIndex = 3 And txt_tb6.Text > "" Then
            lbl_tb6.BackColor = Color.Cyan
            txt_LBL6_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 7 And ComboBox1.SelectedIndex = 1 And txt_tb7.Text > "" Then
            lbl_tb7.BackColor = Color.Yellow
            txt_LBL7_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 7 And ComboBox1.SelectedIndex = 2 And txt_tb7.Text > "" Then
            lbl_tb7.BackColor = Color.DodgerBlue
            txt_LBL7_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 7 And ComboBox1.SelectedIndex = 3 And txt_tb7.Text > "" Then
            lbl_tb7.BackColor = Color.Cyan
            txt_LBL7_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 8 And ComboBox1.SelectedIndex = 1 And txt_tb8.Text > "" Then
            lbl_tb8.BackColor = Color.Yellow
            txt_LBL8_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 8 And ComboBox1.SelectedIndex = 2 And txt_tb8.Text > "" Then
            lbl_tb8.BackColor = Color.DodgerBlue
            txt_LBL8_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 8 And ComboBox1.SelectedIndex = 3 And txt_tb8.Text > "" Then
            lbl_tb8.BackColor = Color.Cyan
            txt_LBL8_ColorConf.Text = "C"
        End If

        If txt_TBfocus.Text = 9 And ComboBox1.SelectedIndex = 1 And txt_tb9.Text > "" Then
            lbl_tb9.BackColor = Color.Yellow
            txt_LBL9_ColorConf.Text = "A"
        End If
        If txt_TBfocus.Text = 9 And ComboBox1.SelectedIndex = 2 And txt_tb9.Text > "" Then
            lbl_tb9.BackColor = Color.DodgerBlue
            txt_LBL9_ColorConf.Text = "B"
        End If
        If txt_TBfocus.Text = 9 And ComboBox1.SelectedIndex = 3 And txt_tb9.Text > "" Then
            lbl_tb9.BackColor = Color.Cyan
            txt_LBL9_ColorConf.Text = "C"
        End If



        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Turns InputPanel1 off when the combo takes focus; a target field's GotFocus turns it on
    ''' again.
    ''' </summary>
    Private Sub ComboBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus

        On Error GoTo Error_
        InputPanel1.Enabled = False
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Records a tick as Text "1". Unticking leaves the Text as it is, so the flag stays 1 until
    ''' CB_Clear sets it to "0" after the row is written. The other eight handlers do the same for
    ''' their own box.
    ''' </summary>
    Private Sub chk_tb1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb1.CheckStateChanged
        On Error GoTo Error_
        If chk_tb1.Checked = True Then
            chk_tb1.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb2.CheckStateChanged
        On Error GoTo Error_
        If chk_tb2.Checked = True Then
            chk_tb2.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub chk_tb3_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb3.CheckStateChanged
        On Error GoTo Error_
        If chk_tb3.Checked = True Then
            chk_tb3.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb4_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb4.CheckStateChanged
        On Error GoTo Error_
        If chk_tb4.Checked = True Then
            chk_tb4.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb5_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb5.CheckStateChanged
        On Error GoTo Error_
        If chk_tb5.Checked = True Then
            chk_tb5.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb6_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb6.CheckStateChanged
        On Error GoTo Error_
        If chk_tb6.Checked = True Then
            chk_tb6.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb7_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb7.CheckStateChanged
        On Error GoTo Error_
        If chk_tb7.Checked = True Then
            chk_tb7.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb8_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb8.CheckStateChanged
        On Error GoTo Error_
        If chk_tb8.Checked = True Then
            chk_tb8.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb9_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb9.CheckStateChanged
        On Error GoTo Error_
        If chk_tb9.Checked = True Then
            chk_tb9.Text = 1
        End If
        Exit Sub
Error_:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub


#End Region

End Class
