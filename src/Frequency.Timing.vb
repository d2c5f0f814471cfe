' Runs a timed recording session on a form. Once the fields are locked, Start enters a polling
' loop that counts elapsed ticks, steps through intervals of ten ticks and blocks of six
' intervals, and appends one row of counts to a data file per interval. The loop, Pause, Stop and
' Reset share ExitFunction, TempTime and DesiredTime, plus several labels whose text holds the
' running numbers. Option Strict Off lets that label text take part in arithmetic and comparisons.
' Every method reports a runtime error in a message box and returns.
Option Strict Off
Option Explicit On 
Imports System.Drawing.Color
Imports System.IO


Partial Public Class Frequency
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets the starting button colors; LightBlue on cmdPause is the unpaused color that
    ''' cmdPause_Click and cmdReset_Click restore.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler

        cmdPause.BackColor = LightBlue
        cmdReset.BackColor = Turquoise
        cmd_DefaultAll.BackColor = Red


        Activate()
        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo Err_Handler

        ' Refreshes the clock label; Write_Data_XLS and Write_Data_TXT append this same text.
        lblTime.Text = TimeOfDay & "  " & Date.Today

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

 
    ''' <summary>
    ''' Start only proceeds when CheckBox1 is checked; otherwise Start is disabled, and
    ''' cmdReset_Click is the shown path that enables it again.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        On Error GoTo Err_Handler
        cmd_DefaultAll.Enabled = False

        If CheckBox1.Checked = False Then
            MsgBox("Please 'Lock Fields'.")
            cmdStart.Enabled = False
            Exit Sub
        End If

        cmdStop.Enabled = True
        cmdStart.Visible = False
        cmdPause.Visible = True

        Panel2.Enabled = True
        ' Disabling CheckBox1 keeps the lock from being undone while the session runs.
        CheckBox1.Enabled = False

        CheckBox_Set()
        Panel2.Enabled = True

        ' The timing loop runs inside this click handler, so control returns here only after the
        ' loop ends.
        Pseudo_Timer2_Tick()
        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Button n is visible exactly when txt_tbn has any text, so only named fields get a counting
    ''' button; a space alone counts as text.
    ''' </summary>
    Sub CheckBox_Set()
        On Error GoTo Err_Handler

        If txt_tb1.Text = "" Then cmd1.Visible = False Else cmd1.Visible = True 
        If txt_tb2.Text = "" Then cmd2.Visible = False Else cmd2.Visible = True
        If txt_tb3.Text = "" Then cmd3.Visible = False Else cmd3.Visible = True
        If txt_tb4.Text = "" Then cmd4.Visible = False Else cmd4.Visible = True
        If txt_tb5.Text = "" Then cmd5.Visible = False Else cmd5.Visible = True
        If txt_tb6.Text = "" Then cmd6.Visible = False Else cmd6.Visible = True
        If txt_tb7.Text = "" Then cmd7.Visible = False Else cmd7.Visible = True
        If txt_tb8.Text = "" Then cmd8.Visible = False Else cmd8.Visible = True
        If txt_tb9.Text = "" Then cmd9.Visible = False Else cmd9.Visible = True

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error GoTo Err_Handler

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    Sub Pseudo_Timer2_Tick()
        On Error GoTo Err_Handler
        lblTime.Text = TimeOfDay & "  " & Date.Today
        cmd_DefaultAll.Enabled = False
        If CheckBox1.Checked = False Then
            MsgBox("Please 'Lock Fields'.")
            cmdStart.Enabled = False
            Exit Sub
        End If
        ' ExitFunction = False and txt_PauseColor = 0 mark the running state; the loop leaves when
        ' either changes.
        ExitFunction = False
        txt_PauseColor.Text = 0
        
        ' Restarting TempTime means that after a resume the first tick waits a full DesiredTime,
        ' and any partial tick before the pause is dropped.
        TempTime = Now.Ticks

        cmd_DefaultAll.Enabled = False
        cmdStop.Enabled = True
        cmdStart.Visible = False
        cmdPause.Visible = True

        While ExitFunction = False

            ' DoEvents lets Pause and Stop clicks and Timer1 run during the loop; without it the
            ' form would freeze and ExitFunction could never be set.
            Application.DoEvents()

            ' Now.Ticks counts 100-nanosecond units, so a DesiredTime of 10,000,000 would give one
            ' tick per second; resetting TempTime to Now lets each poll's lateness add up over a
            ' run.
            If DesiredTime < (Now.Ticks - TempTime) Then
                TempTime = Now.Ticks


                ' Label text is converted to a number here; non-numeric text raises an error,
                ' which jumps to the handler and ends the loop.
                lblCountDown.Text = lblCountDown.Text - 1

                ' On the tenth tick the countdown reaches 0, so the interval's row is written
                ' before the counts are cleared and holds that interval's totals.
                If lblCountDown.Text < 1 Then
                    Write_TRIALData_XLS()
                    Clear_txt_cnt()
                End If

                ' For example, a countdown of 10 reaches 0 after ten ticks and is set back to 10
                ' while the interval advances; interval 6 becomes 7 here, and the wrap below turns
                ' that into interval 1 of the next block.
                If lblCountDown.Text < 1 Then
                    lblCountDown.Text = 10
                    If lbl_IntCount.Text > 6 Then
                    Else
                        lbl_IntCount.Text += 1
                    End If
                End If
                
                ' lbl_ET counts every tick across intervals, blocks and pause/resume cycles; it is
                ' compared with lbl_PreTime below.
                lbl_ET.Text = lbl_ET.Text + 1

                
                ' Panel2 moves down 12 pixels per interval, y = 24 + 12 × (interval − 1); interval
                ' 4 gives 60. The interval-1 position is set by the wrap below and by
                ' cmdReset_Click.
                If lbl_IntCount.Text = 2 Then
                    Panel2.Location = New System.Drawing.Point(0, 36)

                End If

                If lbl_IntCount.Text = 3 Then
                    Panel2.Location = New System.Drawing.Point(0, 48)
                End If

                If lbl_IntCount.Text = 4 Then
                    Panel2.Location = New System.Drawing.Point(0, 60)
                End If

                If lbl_IntCount.Text = 5 Then
                    Panel2.Location = New System.Drawing.Point(0, 72)
                End If

                If lbl_IntCount.Text = 6 Then
                    Panel2.Location = New System.Drawing.Point(0, 84)
                End If

                ' Wraps interval 7 back to 1, advances the block count and returns Panel2 to its
                ' top position at y 24.
                If lbl_IntCount.Text > 6 Then
                    lbl_IntCount.Text = 6
                    lbl_IntCount.Text = 1
                    lbl_BlockCount.Text = lbl_BlockCount.Text + 1

                    Panel2.Location = New System.Drawing.Point(0, 24)

                End If

                ' A pause leaves txt_PauseColor at 1, so the loop ends here as well as through
                ' ExitFunction.
                If txt_PauseColor.Text = 1 Then
                    ExitFunction = True
                End If
                
                ' This compares text, so it stops when both labels read the same string, such as
                ' "60" and "60"; cmdStop_Click sets ExitFunction, and the loop ends after this
                ' pass.
                If (lbl_PreTime.Text = lbl_ET.Text) Then
                    cmdStop_Click(Nothing, Nothing)             
                End If
          
            End If

        End While

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub



    '**********************************************************************
    '*  SUB - WRITE FREQUENCY 'Frequency.xls'                                           *
    '*         DESCRIPTION: All DATA gathered by pressing command          *
    '                        buttons within subtype or duration           *
    '                        selection is written here.                   *
    '*            PURPOSE: Gather DATA for WORK-IN-PROGRESS Program, for   * 
    '                     review by PI and adviser.                       *
    '* SUBFUNCTIONS CALLED: IF_THEN_ELSE,FOR_LOOP,WHILE_WEND,SUB-FUNCS.    *
    '                      FILE-IO, PRINT, WRITE.                          *
    '**********************************************************************
    Sub Write_Data_XLS()

        On Error GoTo Err_Handler

        Dim strLocalDataDirectory As String
        ' A path starting with a backslash resolves against the root of the current drive.
        strLocalDataDirectory = "\DATA\Frequency\"

        Dim FileName As String
        FileName = strLocalDataDirectory & "Frequency.xls"

        ' StreamWriter with append True creates the file if it is absent, so File.Exists is true
        ' whenever the open succeeded; a missing folder makes the constructor fail and go to the
        ' handler.
        Dim AppLog As New StreamWriter(FileName, True)
        If System.IO.File.Exists(FileName) = True Then
            AppLog.Write(lblTime.Text)
        End If
        AppLog.WriteLine()
        AppLog.Close()

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Sub Write_Data_TXT()

        On Error GoTo Err_Handler

        Dim strLocalDataDirectory As String
        strLocalDataDirectory = "\DATA\Interval\"

        Dim FileName As String
        FileName = strLocalDataDirectory & "Interval.txt"

        ' Each call appends the clock text, a comma and a line break to the interval file.
        Dim AppLog As New StreamWriter(FileName, True)
        If System.IO.File.Exists(FileName) = True Then
            AppLog.Write(lblTime.Text & ",")
        End If
        AppLog.WriteLine()
        AppLog.Close()

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub


    Sub Write_TRIALData_XLS()

        On Error GoTo Err_Handler

        Dim strLocalDataDirectory As String
        strLocalDataDirectory = "\DATA\Frequency\"

        Dim FileName As String
        FileName = strLocalDataDirectory & "Frequency.xls"

        Dim AppLog As New StreamWriter(FileName, True)
        If System.IO.File.Exists(FileName) = True Then
            ' A blank line comes before the row only while the elapsed count is below 11, which
            ' separates runs whose count started from zero.
            If lbl_ET.Text < 11 Then
            AppLog.WriteLine()
            End If
            ' A row begins with block.interval, so block 2, interval 3 gives "2.3,". Nine fields
            ' follow, each a count followed by the lbl_abc and lbl_tb text joined by an
            ' underscore. The last field has no trailing comma, and the WriteLine below ends the
            ' row.
            AppLog.Write(lbl_BlockCount.Text & ".")
            AppLog.Write(lbl_IntCount.Text & ",")
            AppLog.Write(txt_cnt1.Text & lbl_abc1.Text & "_" & lbl_tb1.Text & ",")
            AppLog.Write(txt_cnt2.Text & lbl_abc2.Text & "_" & lbl_tb2.Text & ",")
            AppLog.Write(txt_cnt3.Text & lbl_abc3.Text & "_" & lbl_tb3.Text & ",")
            AppLog.Write(txt_cnt4.Text & lbl_abc4.Text & "_" & lbl_tb4.Text & ",")
            AppLog.Write(txt_cnt5.Text & lbl_abc5.Text & "_" & lbl_tb5.Text & ",")
            AppLog.Write(txt_cnt6.Text & lbl_abc6.Text & "_" & lbl_tb6.Text & ",")
            AppLog.Write(txt_cnt7.Text & lbl_abc7.Text & "_" & lbl_tb7.Text & ",")
            AppLog.Write(txt_cnt8.Text & lbl_abc8.Text & "_" & lbl_tb8.Text & ",")
            AppLog.Write(txt_cnt9.Text & lbl_abc9.Text & "_" & lbl_tb9.Text)
        End If
        AppLog.WriteLine()
        AppLog.Close()

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Zeroes the nine counts after each interval's row so the next interval starts from 0.
    ''' </summary>
    Sub Clear_txt_cnt()
        On Error GoTo Err_Handler

        txt_cnt1.Text = 0
        txt_cnt2.Text = 0
        txt_cnt3.Text = 0
        txt_cnt4.Text = 0
        txt_cnt5.Text = 0
        txt_cnt6.Text = 0
        txt_cnt7.Text = 0
        txt_cnt8.Text = 0
        txt_cnt9.Text = 0

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Stop ends the loop through ExitFunction and zeroes lbl_PreTime so the preset check cannot
    ''' match again. Start stays hidden until Reset.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        On Error GoTo Err_Handler

        ExitFunction = True
        cmdPause.Enabled = False
        cmdReset.Enabled = True

        Timer2.Enabled = False
        cmd_DefaultAll.Enabled = True
        ComboBox1.Enabled = True
        Disable_cmd()
        lbl_PreTime.Text = 0

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub


    ''' <summary>
    ''' txt_PauseColor toggles the state: 0 pauses the loop, and 1 resumes it by calling
    ''' Pseudo_Timer2_Tick again. A pause click arrives through DoEvents, and the loop sees
    ''' ExitFunction after it returns.
    ''' </summary>
    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        On Error GoTo Err_Handler

        If txt_PauseColor.Text = 0 Then
            cmdPause.BackColor = Yellow
            ExitFunction = True
            txt_PauseColor.Text = 1
            ' Leaving here keeps the second If from undoing the pause at once.
            Exit Sub
        End If

        If txt_PauseColor.Text = 1 Then
            txt_PauseColor.Text = 0
            cmdPause.BackColor = LightBlue
            Pseudo_Timer2_Tick()
        End If

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub


    ''' <summary>
    ''' Stop calls this to disable the nine counting buttons, and Reset enables them again through
    ''' Enable_cmd.
    ''' </summary>
    Sub Disable_cmd()
        On Error GoTo Err_Handler

        cmd1.Enabled = False
        cmd2.Enabled = False
        cmd3.Enabled = False
        cmd4.Enabled = False
        cmd5.Enabled = False
        cmd6.Enabled = False
        cmd7.Enabled = False
        cmd8.Enabled = False
        cmd9.Enabled = False
        
        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub


    Sub Enable_cmd()
        On Error GoTo Err_Handler

        cmd1.Enabled = True
        cmd2.Enabled = True
        cmd3.Enabled = True
        cmd4.Enabled = True
        cmd5.Enabled = True
        cmd6.Enabled = True
        cmd7.Enabled = True
        cmd8.Enabled = True
        cmd9.Enabled = True
        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Disables the nine name fields so their text, mirrored into the row labels, cannot change.
    ''' </summary>
    Sub CheckBox_Lock()
        On Error GoTo Err_Handler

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

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Reset restores the starting layout and counters: block 1, interval 1, countdown 10 and
    ''' Panel2 at y 24. lbl_ET and the counts are left as they are.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        On Error GoTo Err_Handler

        cmdReset.Enabled = False
        cmdStop.Enabled = False
        
        cmdStart.Visible = True
        cmdStart.Enabled = True

        cmdPause.Visible = False
        cmdPause.Enabled = True

        cmdPause.BackColor = LightBlue
        
        Panel2.Location = New System.Drawing.Point(0, 24)
        lbl_BlockCount.Text = 1
        lbl_IntCount.Text = 1
        lblCountDown.Text = 10
                
        CheckBox1.Enabled = True
        ComboBox1.Enabled = True
        Enable_cmd()

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error GoTo Err_Handler

        If InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        Else
            InputPanel1.Enabled = False
        End If

        Exit Sub

Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Mirrors the field text into lbl_tb1, which appears in each trial row, so an edit affects
    ''' rows written afterward.
    ''' </summary>
    Private Sub txt_tb1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb1.TextChanged
        On Error GoTo Err_Handler

        lbl_tb1.Text = txt_tb1.Text

        Exit Sub
Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    Private Sub txt_tb2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb2.TextChanged
        On Error GoTo Err_Handler

        lbl_tb2.Text = txt_tb2.Text

        Exit Sub
Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

 
End Class
