' Runs a momentary time-sampling session. Start enters a polling loop that counts a label down
' from 10, one step per DesiredTime ticks. Each time the count reaches zero, it writes one row of
' the nine observation fields to a file and clears them. Intervals 1 to 6 each move a panel down
' 12 pixels, then roll into a new block. Pause, Stop and Reset affect the loop only through the
' shared ExitFunction flag and the txt_PauseColor text, which the loop can see because DoEvents
' lets their clicks run inside it. Counters are kept as label text and rely on Visual Basic's
' string-to-number conversion.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports Microsoft.WindowsCE.Forms
Imports System.Threading


Partial Public Class Momentary
    Inherits System.Windows.Forms.Form

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error here, and in each handler below, is shown as its number and description in a
        ' message box, and the method then ends.
        On Error GoTo ErrorHandler
        cmdPause.BackColor = Color.LightBlue
        cmdReset.BackColor = Color.Turquoise
        cmd_DefaultAll.BackColor = Color.Red
        Call Activate() 'Activate form
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub

    'Start Button
    Private Sub cmdStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        On Error GoTo ErrorHandler
        ' A session starts at countdown 10, when the tick strip is closed.
        Panel2.Enabled = False
        ' Pseudo_Timer2_Tick does not return until the session is paused or stopped, so this click
        ' handler stays on the stack for the whole run.
        Call Pseudo_Timer2_Tick()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Enables each observation checkbox only when its matching text box holds text, so an empty
    ''' field cannot be ticked.
    ''' </summary>
    Sub CheckBox_Set()
        On Error GoTo ErrorHandler
        If txt_tb1.text = "" Then
            chk_tb1.enabled = False
        Else
            chk_tb1.enabled = True
        End If
        If txt_tb2.text = "" Then
            chk_tb2.enabled = False
        Else
            chk_tb2.enabled = True
        End If

        If txt_tb3.text = "" Then
            chk_tb3.enabled = False
        Else
            chk_tb3.enabled = True
        End If

        If txt_tb4.text = "" Then
            chk_tb4.enabled = False
        Else
            chk_tb4.enabled = True
        End If

        If txt_tb5.text = "" Then
            chk_tb5.enabled = False
        Else
            chk_tb5.enabled = True
        End If

        If txt_tb6.text = "" Then
            chk_tb6.enabled = False
        Else
            chk_tb6.enabled = True
        End If

        If txt_tb7.text = "" Then
            chk_tb7.enabled = False
        Else
            chk_tb7.enabled = True
        End If

        If txt_tb8.text = "" Then
            chk_tb8.enabled = False
        Else
            chk_tb8.enabled = True
        End If

        If txt_tb9.text = "" Then
            chk_tb9.enabled = False
        Else
            chk_tb9.enabled = True
        End If

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Disables all nine checkboxes, whatever their text boxes hold.
    ''' </summary>
    Sub CheckBox_Disable()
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


    ''' <summary>
    ''' Disables the nine text boxes, not the checkboxes, freezing the field names for the session.
    ''' </summary>
    Sub CheckBox_Lock()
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
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

    End Sub
    ''''''''''''''''''''''''''''''''''
    Sub Pseudo_Timer2_Tick()
        On Error GoTo ErrorHandler

        ' Counts of 8 or more show lime, which marks the first ticks of each interval while Panel2
        ' is still disabled.
        If lblCountDown.Text >= 8 Then
            lblCountDown.BackColor = Color.Lime
        Else
            lblCountDown.BackColor = Color.White
        End If
        If txt_tb1.Text = ("") Then chk_tb1.Enabled = False
        If txt_tb2.Text = ("") Then chk_tb2.Enabled = False
        If txt_tb3.Text = ("") Then chk_tb3.Enabled = False
        If txt_tb4.Text = ("") Then chk_tb4.Enabled = False
        If txt_tb5.Text = ("") Then chk_tb5.Enabled = False
        If txt_tb6.Text = ("") Then chk_tb6.Enabled = False
        If txt_tb7.Text = ("") Then chk_tb7.Enabled = False
        If txt_tb8.Text = ("") Then chk_tb8.Enabled = False
        If txt_tb9.Text = ("") Then chk_tb9.Enabled = False

        Call CheckBox_Set()
        Me.CheckBox1.Enabled = False
        Me.lblTime.Text = (TimeOfDay() & "  " & Date.Today)
        cmd_DefaultAll.Enabled = False
        ' CheckBox1 acts as the lock confirmation: without it the loop never starts, and Start
        ' stays disabled until Reset enables it again.
        If CheckBox1.Checked = False Then
            MsgBox("Please 'Lock Fields'.")
            cmdStart.Enabled = False
        Else
            cmdStop.Enabled = True
            cmdStart.Visible = False
            cmdPause.Visible = True
            ExitFunction = False
            txt_PauseColor.Text = 0
            ' TempTime marks the start of the current tick; resuming after a pause restarts the
            ' tick from here, so a partly elapsed tick is not carried over.
            TempTime = Now.Ticks
            cmd_DefaultAll.Enabled = False
            cmdStop.Enabled = True
            cmdStart.Visible = False
            cmdPause.Visible = True
            Dim point As System.Drawing.Point

            While ExitFunction = False

                ' DoEvents is what lets Pause and Stop clicks run while this loop holds the UI
                ' thread; without it the form would freeze and the loop could never end.
                System.Windows.Forms.Application.DoEvents()
                ' Now.Ticks counts 100-nanosecond units, so DesiredTime is a tick length in those
                ' units; a tick fires only after strictly more than DesiredTime has passed.
                If DesiredTime < Now.Ticks - TempTime Then
                    TempTime = Now.Ticks  'Reset time

                    'Write Time
                    lblCountDown.Text = lblCountDown.Text - 1

                    ' The count text is converted to a number for these comparisons and for the
                    ' subtraction above; non-numeric text raises an error that ends the loop
                    ' through the handler.
                    If lblCountDown.Text = 0 Then
                        Call Clear_CheckBoxes()
                    End If

                    If lblCountDown.Text < 1 Then
                        ' The row is written before the block and interval advance below, so it is
                        ' labelled with the interval that just ended.
                        Call Write_TRIALData_XLS()
                    End If

                    'Reset CounterText and add 1 
                    If lblCountDown.Text < 1 Then
                        lblCountDown.Text = 10
                        ' The interval count can reach 7 here; the wrap check further down turns
                        ' that into interval 1 of the next block.
                        If Not (lbl_IntCount.Text > 6) Then
                            lbl_IntCount.Text = lbl_IntCount.Text + 1
                        End If

                    End If

                    ' lbl_ET grows by one on every tick of the session, and Reset does not clear
                    ' it.
                    lbl_ET.Text = lbl_ET.Text + 1



                    ' Panel2 accepts input only for counts 7 down to 1, so observations can be
                    ' entered only in the later part of each interval.
                    If lblCountDown.Text <= 7 Then
                        Panel2.Enabled = True
                    Else
                        Panel2.Enabled = False

                    End If

                    If lblCountDown.Text >= 8 Then
                        lblCountDown.BackColor = Color.Lime
                    Else
                        lblCountDown.BackColor = Color.White
                    End If


                    ' Each interval number places Panel2 at Y = 12 + 12 × interval; for example,
                    ' interval 3 puts it at 48.
                    If lbl_IntCount.Text = 1 Then
                        point = New System.Drawing.Point(0, 24)
                        Panel2.Location = point
                    End If

                    If lbl_IntCount.Text = 2 Then
                        point = New System.Drawing.Point(0, 36)
                        Panel2.Location = point
                    End If

                    If lbl_IntCount.Text = 3 Then
                        point = New System.Drawing.Point(0, 48)
                        Panel2.Location = point
                    End If

                    If lbl_IntCount.Text = 4 Then
                        point = New System.Drawing.Point(0, 60)
                        Panel2.Location = point
                    End If

                    If lbl_IntCount.Text = 5 Then
                        point = New System.Drawing.Point(0, 72)
                        Panel2.Location = point
                    End If

                    If lbl_IntCount.Text = 6 Then
                        point = New System.Drawing.Point(0, 84)
                        Panel2.Location = point
                    End If

                    ' Example: after the sixth interval the count is 7, so it returns to 1, the
                    ' block count rises by one and Panel2 goes back to the first row at Y 24.
                    If lbl_IntCount.Text > 6 Then
                        lbl_IntCount.Text = 6
                        lbl_IntCount.Text = 1
                        lbl_BlockCount.Text = lbl_BlockCount.Text + 1



                        point = New System.Drawing.Point(0, 24)
                        Panel2.Location = point

                    End If

                    ' The loop checks for a pause here only on a tick boundary, but cmdPause_Click
                    ' also sets ExitFunction, so the loop still ends on its next pass.
                    If Me.txt_PauseColor.Text = 1 Then
                        ExitFunction = True

                    End If

                    'when counters equal pre - defined time in PreTime lbl HR : MIN: SECONDS
                    If lbl_PreTime.Text = lbl_ET.Text Then
                        ' The preset and elapsed labels are compared as text, so an exact match
                        ' such as "120" against "120" ends the session through the Stop handler.
                        cmdStop_Click(Nothing, Nothing)
                    End If



                End If

            End While
        End If

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub


    ''' <summary>
    ''' Appends one comma-separated text row per interval to Momentary.xls under \DATA\Momentary,
    ''' then resets the checkbox text values.
    ''' </summary>
    Sub Write_TRIALData_XLS()
        On Error GoTo ErrorHandler

        Dim stOutput1 As String
        Dim strDataLocation As String
        Dim srOutputFile1 As System.IO.StreamWriter

        strDataLocation = ("\DATA\Momentary\")
        ' Open output file
        stOutput1 = (strDataLocation + "Momentary.xls")

        ' Need to initialize to append!
        srOutputFile1 = New System.IO.StreamWriter(stOutput1, True)

        ' The append-mode StreamWriter above creates the file when it is absent, so this test
        ' passes once the writer is open.
        If System.IO.File.Exists(stOutput1) Then
            ' A blank line goes before the row while the elapsed count is under 11, which sets the
            ' first rows of a low elapsed count apart from earlier output.
            If lbl_ET.Text < 11 Then
                srOutputFile1.WriteLine()
            End If

            ' Row layout: "block.interval," followed by nine fields, each made of the checkbox
            ' text, its colour setting, an underscore and the field name; block 2, interval 3
            ' starts as "2.3,".
            srOutputFile1.Write(Me.lbl_BlockCount.Text & ".")
            srOutputFile1.Write(Me.lbl_IntCount.Text & ",")
            srOutputFile1.Write(Me.chk_tb1.Text & Me.txt_LBL1_ColorConf.Text & "_" & Me.txt_tb1.Text & ",")
            srOutputFile1.Write(Me.chk_tb2.Text & Me.txt_LBL2_ColorConf.Text & "_" & Me.txt_tb2.Text & ",")
            srOutputFile1.Write(Me.chk_tb3.Text & Me.txt_LBL3_ColorConf.Text & "_" & Me.txt_tb3.Text & ",")
            srOutputFile1.Write(Me.chk_tb4.Text & Me.txt_LBL4_ColorConf.Text & "_" & Me.txt_tb4.Text & ",")
            srOutputFile1.Write(Me.chk_tb5.Text & Me.txt_LBL5_ColorConf.Text & "_" & Me.txt_tb5.Text & ",")
            srOutputFile1.Write(Me.chk_tb6.Text & Me.txt_LBL6_ColorConf.Text & "_" & Me.txt_tb6.Text & ",")
            srOutputFile1.Write(Me.chk_tb7.Text & Me.txt_LBL7_ColorConf.Text & "_" & Me.txt_tb7.Text & ",")
            srOutputFile1.Write(Me.chk_tb8.Text & Me.txt_LBL8_ColorConf.Text & "_" & Me.txt_tb8.Text & ",")
            srOutputFile1.Write(Me.chk_tb9.Text & Me.txt_LBL9_ColorConf.Text & "_" & Me.txt_tb9.Text)
        End If

        srOutputFile1.WriteLine()
        srOutputFile1.Close()

        ' Setting the checkbox text to "0" after the write gives the next interval's row a fresh
        ' starting value.
        CB_Clear()

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Sub CB_Clear()
        On Error GoTo ErrorHandler

        chk_tb1.Text = ("0")
        chk_tb2.Text = ("0")
        chk_tb3.Text = ("0")
        chk_tb4.Text = ("0")
        chk_tb5.Text = ("0")
        chk_tb6.Text = ("0")
        chk_tb7.Text = ("0")
        chk_tb8.Text = ("0")
        chk_tb9.Text = ("0")

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Unticks all nine checkboxes; the loop calls this when the countdown hits zero, just before
    ''' the row is written.
    ''' </summary>
    Sub Clear_CheckBoxes()
        On Error GoTo ErrorHandler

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
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    '************************************************************


    'Stop Button
    Private Sub cmdStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        On Error GoTo ErrorHandler

        ' Setting ExitFunction ends the running loop once control returns to it from DoEvents.
        ExitFunction = True
        cmdPause.Enabled = False
        cmdReset.Enabled = True
        Timer2.Enabled = False
        cmd_DefaultAll.Enabled = True
        ComboBox1.Enabled = True

        ' With the preset at 0, the loop's auto-stop test can only match again when the elapsed
        ' label reads 0.
        lbl_PreTime.Text = 0
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub cmdPause_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        On Error GoTo ErrorHandler

        ' txt_PauseColor holds the pause state as 0 (running) or 1 (paused), and yellow marks a
        ' paused session.
        If txt_PauseColor.Text = 0 Then
            cmdPause.BackColor = Color.Yellow
            ExitFunction = True
            txt_PauseColor.Text = 1

        ElseIf txt_PauseColor.Text = 1 Then
            txt_PauseColor.Text = 0
            cmdPause.BackColor = Color.LightBlue
            ' Resuming re-enters the loop with the counters where they were, and this handler then
            ' stays on the stack until the next pause or stop.
            Call Pseudo_Timer2_Tick()
        End If

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        On Error GoTo ErrorHandler

        cmdReset.Enabled = False
        cmdStop.Enabled = False

        cmdStart.Visible = True
        cmdStart.Enabled = True
        cmdPause.Visible = False
        ' Pause is enabled again because Stop disables it; it stays hidden until the next Start.
        cmdPause.Enabled = True
        cmdPause.BackColor = Color.LightBlue
        Dim point As System.Drawing.Point
        point = New System.Drawing.Point(0, 24)
        Panel2.Location = point

        ' Counters return to block 1, interval 1 and count 10, matching Panel2's first-row
        ' position, while lbl_ET is left unchanged.
        Me.lbl_BlockCount.Text = 1
        Me.lbl_IntCount.Text = 1
        Me.lblCountDown.Text = 10

        Me.CheckBox1.Enabled = True
        Me.ComboBox1.Enabled = True

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo ErrorHandler

        ' Toggles the Windows CE on-screen input panel.
        If Not InputPanel1.Enabled Then
            InputPanel1.Enabled = True
        Else
            InputPanel1.Enabled = False
        End If

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb1.TextChanged
        On Error GoTo ErrorHandler

        ' Copies the field name into its label as it is typed.
        lbl_tb1.Text = txt_tb1.Text

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb2.TextChanged
        On Error GoTo ErrorHandler

        lbl_tb2.Text = txt_tb2.Text

        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

End Class
