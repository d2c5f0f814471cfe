' Runs a count-up session timer on a form with nine tracked fields, each a text box paired with a
' check box. Start requires the lock check box, turns checked fields lime and enters
' Pseudo_Timer2_Tick. That sub is a busy loop that pumps events with Application.DoEvents and,
' each time DesiredTime ticks pass, advances a seconds count and an hours-minutes-seconds digit
' display. Pause, Stop and reaching the preset count in lbl_PreTime all end the loop by setting
' the shared ExitFunction flag, while the txt_PauseColor text box holds the paused state as 0 or
' 1. Stop records through the XLS writers, and Reset returns the controls and digits to their idle
' state.
Partial Public Class Duration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Red marks each field check box as not live; cmdStart_Click turns the checked ones lime when
    ''' a session starts. As in the other subs here, an error shows its number and description, and
    ''' the rest of the sub is skipped.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        cmdPause.BackColor = System.Drawing.Color.LightBlue
        cmdReset.BackColor = System.Drawing.Color.Turquoise
        cmd_DefaultAll.BackColor = System.Drawing.Color.Red
        Me.Activate()
        chk_tb1.BackColor = System.Drawing.Color.Red
        chk_tb2.BackColor = System.Drawing.Color.Red
        chk_tb3.BackColor = System.Drawing.Color.Red
        chk_tb4.BackColor = System.Drawing.Color.Red
        chk_tb5.BackColor = System.Drawing.Color.Red
        chk_tb6.BackColor = System.Drawing.Color.Red
        chk_tb7.BackColor = System.Drawing.Color.Red
        chk_tb8.BackColor = System.Drawing.Color.Red
        chk_tb9.BackColor = System.Drawing.Color.Red

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub
    Public Sub Pseudo_Timer1_Tick()

    End Sub
    ''' <summary>
    ''' Starts a session only when CheckBox1 is checked. Otherwise it warns, disables cmdStart and
    ''' leaves through ExitSub without entering the loop, and cmdStart stays disabled until
    ''' cmdReset_Click enables it.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        On Error GoTo ErrorHandler
        If CheckBox1.Checked = False Then
            MsgBox("Please 'Lock Fields'.")

            cmdStart.Enabled = False
            GoTo ExitSub  'Don't run the Timer.

        End If

        ' Panel2 becomes usable and the lock box is frozen for the session; cmdReset_Click makes
        ' the lock box usable again.
        Panel2.Enabled = True
        CheckBox1.Enabled = False
        '''''''''''''''''''''automaticaly change color to green for live txtbox'''''''''''''''''''''''''''''''''''''

        If chk_tb1.Checked = True Then
            ' Only boxes already checked at Start turn lime; unchecked ones keep the red set in
            ' Main_Load.
            chk_tb1.BackColor = System.Drawing.Color.Lime
        End If
        If chk_tb2.Checked = True Then
            chk_tb2.BackColor = System.Drawing.Color.Lime
        End If
        If chk_tb3.Checked = True Then
            chk_tb3.BackColor = System.Drawing.Color.Lime
        End If

        If chk_tb4.Checked = True Then
            chk_tb4.BackColor = System.Drawing.Color.Lime
        End If
        If chk_tb5.Checked = True Then
            chk_tb5.BackColor = System.Drawing.Color.Lime
        End If
        If chk_tb6.Checked = True Then
            chk_tb6.BackColor = System.Drawing.Color.Lime
        End If

        If chk_tb7.Checked = True Then
            chk_tb7.BackColor = System.Drawing.Color.Lime
        End If
        If chk_tb8.Checked = True Then
            chk_tb8.BackColor = System.Drawing.Color.Lime
        End If
        If chk_tb9.Checked = True Then
            chk_tb9.BackColor = System.Drawing.Color.Lime
        End If
        ' The counting loop runs last; it returns only once the session stops or pauses.
        Pseudo_Timer2_Tick()

ExitSub:
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Each empty text box gets the placeholder "X" and its check box is disabled, so a field with
    ''' no value cannot be marked. A text box holding only spaces counts as filled. Writing "X"
    ''' raises TextChanged, so for fields 1 to 6 the placeholder also reaches the matching lbl_tb
    ''' label.
    ''' </summary>
    Public Sub CheckBox_Set()
        On Error GoTo ErrorHandler
        If txt_tb1.Text = "" Then
            txt_tb1.Text = "X"
            chk_tb1.Enabled = False
        ElseIf txt_tb1.Text <> "" Then
            chk_tb1.Enabled = True
            txt_tb1.Text = txt_tb1.Text
        End If

        If txt_tb2.Text = "" Then
            txt_tb2.Text = "X"
            chk_tb2.Enabled = False
        ElseIf txt_tb2.Text <> "" Then
            chk_tb2.Enabled = True
            txt_tb2.Text = txt_tb2.Text
        End If

        If txt_tb3.Text = "" Then
            txt_tb3.Text = "X"
            chk_tb3.Enabled = False
        ElseIf txt_tb3.Text <> "" Then
            chk_tb3.Enabled = True
            txt_tb3.Text = txt_tb3.Text
        End If

        If txt_tb4.Text = "" Then
            txt_tb4.Text = "X"
            chk_tb4.Enabled = False
        ElseIf txt_tb4.Text <> "" Then
            chk_tb4.Enabled = True
            txt_tb4.Text = txt_tb4.Text
        End If

        If txt_tb5.Text = "" Then
            txt_tb5.Text = "X"
            chk_tb5.Enabled = False
        ElseIf txt_tb5.Text <> "" Then
            chk_tb5.Enabled = True
            txt_tb5.Text = txt_tb5.Text
        End If

        If txt_tb6.Text = "" Then
            txt_tb6.Text = "X"
            chk_tb6.Enabled = False
        ElseIf txt_tb6.Text <> "" Then
            chk_tb6.Enabled = True
            txt_tb6.Text = txt_tb6.Text
        End If

        If txt_tb7.Text = "" Then
            txt_tb7.Text = "X"
            chk_tb7.Enabled = False
        ElseIf txt_tb7.Text <> "" Then
            chk_tb7.Enabled = True
            txt_tb7.Text = txt_tb7.Text
        End If

        If txt_tb8.Text = "" Then
            txt_tb8.Text = "X"
            chk_tb8.Enabled = False
        ElseIf txt_tb8.Text <> "" Then
            chk_tb8.Enabled = True
            txt_tb8.Text = txt_tb8.Text
        End If

        If txt_tb9.Text = "" Then
            txt_tb9.Text = "X"
            chk_tb9.Enabled = False
        ElseIf txt_tb9.Text <> "" Then
            chk_tb9.Enabled = True
            txt_tb9.Text = txt_tb9.Text
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Disables all nine field check boxes but leaves their checked state and colour unchanged.
    ''' </summary>
    Public Sub CheckBox_Disable()
        On Error GoTo ErrorHandler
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
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
    End Sub
    Public Sub Pseudo_Timer2_Tick()
        On Error GoTo ErrorHandler
        ' A count under 1 means a fresh session, because Stop and Reset both set it to 0. So
        ' Write_TimeNow_XLS runs on Start, but not on a resume after at least one count.
        If Me.lblCountUp.Text < 1 Then
            Call Write_TimeNow_XLS()
        End If


        ' Clears the exit and pause flags left by an earlier Pause or Stop, and takes the
        ' reference time from which the first count is measured.
        ExitFunction = False
        txt_PauseColor.Text = 0
        TempTime = Now.Ticks 'get a good reference time
        cmd_DefaultAll.Enabled = False
        cmdStop.Enabled = True
        cmdStart.Visible = False
        cmdPause.Visible = True
        cmdPause.Enabled = True

        ' The loop spins on the UI thread without sleeping. DoEvents is what lets Pause, Stop and
        ' other clicks run in the middle of it, and those handlers end the loop by setting
        ' ExitFunction.
        Do While ExitFunction = False

            Application.DoEvents() ' allow processing of other events

            ' Now.Ticks counts 100-nanosecond units, so a count happens once more than DesiredTime
            ' of them have passed since TempTime. TempTime is reset to the moment of the count
            ' rather than advanced by DesiredTime, so any lag between checks is never made up.
            If DesiredTime < Now.Ticks - TempTime Then
                TempTime = Now.Ticks 'reset reference time
                ' The label text is converted to a number for the addition. It must stay numeric,
                ' or the error ends the loop through ErrorHandler.
                Me.lblCountUp.Text = Me.lblCountUp.Text + 1
                Me.lblTime.Text = TimeOfDay & "  " & Date.Today

                ' Each label holds one digit: seconds 0-9, tens of seconds 0-5, minutes 0-9, tens
                ' of minutes 0-5, and hours with no limit. The checks run in that order, so one
                ' count can carry all the way up. For example, hr 0, tenmin 0, min 9, tensec 5,
                ' sec 9 becomes sec 0 with tensec 6, then tensec 0 with min 10, then min 0 with
                ' tenmin 1, giving ten minutes.
                lbl_sec.Text = lbl_sec.Text + 1
                If lbl_sec.Text > 9 Then
                    lbl_sec.Text = 0
                    lbl_tensec.Text = lbl_tensec.Text + 1
                End If
                If lbl_tensec.Text > 5 Then
                    lbl_tensec.Text = 0
                    lbl_min.Text = lbl_min.Text + 1
                End If
                If lbl_min.Text > 9 Then
                    lbl_min.Text = 0
                    lbl_tenmin.Text = lbl_tenmin.Text + 1
                End If
                If lbl_tenmin.Text > 5 Then
                    lbl_tenmin.Text = 0
                    lbl_hr.Text = lbl_hr.Text + 1
                End If
                ' txt_Clock changes only on a count, so the zeroing done by Reset shows there only
                ' after the next count.
                txt_Clock.Text = lbl_hr.Text & lbl_colon1.Text & lbl_tenmin.Text & lbl_min.Text & lbl_colon2.Text & lbl_tensec.Text & lbl_sec.Text

                lbl_Time.Text = TimeOfDay
                ' lbl_Time ends up holding the wall-clock time in 24-hour HH:mm:ss form.
                lbl_Time.Text = Format(DateTime.Now, "HH:mm:ss")
                If txt_PauseColor.Text = 1 Then 'if the user clicks the Pause button then exit timer.
                    ExitFunction = True
                End If
                ' Both sides are label text, so this is a text comparison: a preset of 300 matches
                ' a count of 300, but a preset written as 0300 never matches. cmdStop_Click sets
                ' ExitFunction, so the loop ends after this pass.
                If lbl_PreTime.Text = Me.lblCountUp.Text Then
                    cmdStop_Click(Nothing, Nothing)
                End If
            End If
        Loop

        Exit Sub
' An error inside the loop lands here and leaves the sub, so counting stops without the Stop steps
' running.
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Changes only the captions of the nine check boxes to "x"; their checked and enabled states
    ''' are untouched.
    ''' </summary>
    Public Sub CB_Clear()
        On Error GoTo ErrorHandler
        chk_tb1.Text = "x"
        chk_tb2.Text = "x"
        chk_tb3.Text = "x"
        chk_tb4.Text = "x"
        chk_tb5.Text = "x"
        chk_tb6.Text = "x"
        chk_tb7.Text = "x"
        chk_tb8.Text = "x"
        chk_tb9.Text = "x"
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Unchecks all nine boxes, but unlike cmdStop_Click it calls no XLS writer and does not end
    ''' the loop.
    ''' </summary>
    Public Sub Clear_CheckBoxes()
        On Error GoTo ErrorHandler
        Me.chk_tb1.Checked = False
        Me.chk_tb2.Checked = False
        Me.chk_tb3.Checked = False
        Me.chk_tb4.Checked = False
        Me.chk_tb5.Checked = False
        Me.chk_tb6.Checked = False
        Me.chk_tb7.Checked = False
        Me.chk_tb8.Checked = False
        Me.chk_tb9.Checked = False
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' The counting loop also calls this with Nothing for both arguments when the preset count is
    ''' reached, so it must not rely on sender or e.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        On Error GoTo ErrorHandler
        ' Closes every open episode; setting CheckState raises CheckStateChanged on every runtime.
        chk_tb1.CheckState = CheckState.Unchecked
        chk_tb2.CheckState = CheckState.Unchecked
        chk_tb3.CheckState = CheckState.Unchecked
        chk_tb4.CheckState = CheckState.Unchecked
        chk_tb5.CheckState = CheckState.Unchecked
        chk_tb6.CheckState = CheckState.Unchecked
        chk_tb7.CheckState = CheckState.Unchecked
        chk_tb8.CheckState = CheckState.Unchecked
        chk_tb9.CheckState = CheckState.Unchecked

        ' ExitFunction ends the counting loop at its next check. cmdStart stays hidden, so a new
        ' session needs cmdReset_Click first.
        ExitFunction = True
        cmdPause.Enabled = False
        cmdReset.Enabled = True
        cmd_DefaultAll.Enabled = True
        ComboBox1.Enabled = True
        ' The XLS writes run only after all nine boxes have been unchecked.
        Call Write_STOP_XLS()
        Call Write_ABC_Totals_XLS()
        ' With the count at 0, the next Pseudo_Timer2_Tick call treats itself as a fresh start and
        ' writes the start time again. The digit labels keep their values until Reset.
        lblCountUp.Text = 0
        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    ''' <summary>
    ''' txt_PauseColor is the pause flag: 0 means running and 1 means paused. Any other number
    ''' matches neither branch, so the click then does nothing.
    ''' </summary>
    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        On Error GoTo ErrorHandler


        If txt_PauseColor.Text = 0 Then
            cmdPause.BackColor = System.Drawing.Color.Yellow
            ' Pausing ends the counting loop through ExitFunction and disables Stop, so a paused
            ' session cannot be stopped until it is resumed.
            ExitFunction = True
            txt_PauseColor.Text = 1
            cmdStop.Enabled = False
        ElseIf txt_PauseColor.Text = 1 Then
            txt_PauseColor.Text = 0
            cmdPause.BackColor = System.Drawing.Color.LightBlue
            ' Resuming re-enters the loop from inside this click handler, so the next line runs
            ' only after that loop ends through Pause or Stop.
            Call Pseudo_Timer2_Tick()
            cmdStop.Enabled = True
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Disables the nine field text boxes so their values cannot be edited; the check boxes keep
    ''' their current state.
    ''' </summary>
    Public Sub CheckBox_Lock()
        On Error GoTo ErrorHandler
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
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Returns the form to its pre-start state. The count and all five digit labels go to 0, and
    ''' the lock box is usable again, so the operator must lock before the next Start.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        On Error GoTo ErrorHandler
        cmdReset.Enabled = False
        cmdStop.Enabled = False
        cmdStart.Visible = True
        cmdStart.Enabled = True

        cmdPause.Visible = False
        ' Pause is left enabled but hidden, so it can be used again once Start makes it visible.
        cmdPause.Enabled = True
        cmdPause.BackColor = System.Drawing.Color.LightBlue
        lblCountUp.Text = 0
        CheckBox1.Enabled = True  'Enable 'Lock Participant ID Fields' for operator.
        ComboBox1.Enabled = True
        lbl_sec.Text = 0
        lbl_tensec.Text = 0
        lbl_min.Text = 0
        lbl_tenmin.Text = 0
        lbl_hr.Text = 0
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Used to show the InputPanel
        On Error GoTo ErrorHandler
        ' Each click flips the current state, so the panel alternates between enabled and
        ' disabled.
        If InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        Else
            InputPanel1.Enabled = False
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub txt_tb1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb1.TextChanged
        On Error GoTo ErrorHandler
        'This will be a hidden textbox.  Used to carry database value if any is present after lbl_tbx is loaded.
        lbl_tb1.Text = txt_tb1.Text
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Fields 2 to 6 mirror their text into their labels the same way, including the "X"
    ''' placeholder written by CheckBox_Set.
    ''' </summary>
    Private Sub txt_tb2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb2.TextChanged
        On Error GoTo ErrorHandler
        lbl_tb2.Text = txt_tb2.Text
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub txt_tb3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb3.TextChanged
        On Error GoTo ErrorHandler
        lbl_tb3.Text = txt_tb3.Text
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub txt_tb4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb4.TextChanged
        On Error GoTo ErrorHandler
        lbl_tb4.Text = txt_tb4.Text
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub txt_tb5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb5.TextChanged
        On Error GoTo ErrorHandler
        lbl_tb5.Text = txt_tb5.Text
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub txt_tb6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb6.TextChanged
        On Error GoTo ErrorHandler
        lbl_tb6.Text = txt_tb6.Text
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

End Class
