' Logs timing from a form of checkbox-driven timers to a comma-separated text file at
' \DATA\Duration\Duration.xls. Checking a box records the running counter from lblCountUp and the
' clock time. Unchecking it takes the difference, adds it to that box's running total, and appends
' one record through the matching Write_tbN_ET_XLS method. Start and stop markers and the nine
' totals go to the same file, and only the totals writer ends the line, so one session builds up
' as a single comma-separated row. The handlers do nothing while the shared ExitFunction flag is
' True.
Imports System.threading
Imports System.EventArgs
Imports System.Math
Imports System.Object

Partial Public Class Duration
    Inherits System.Windows.Forms.Form

    'PC write out start and stop buttons.
    Public Sub Write_tb7_ET_XLS()
        ' Any exception, such as the folder not existing, jumps to the handler, which reports the
        ' error number and text in a message box instead of passing it to the caller.
        On Error GoTo ErrorHandler

        Dim FileName As String
        ' The path has no drive letter, so it resolves against the root of the current drive.
        FileName = "\DATA\Duration\"
        FileName = FileName & "Duration.xls"

        ' Opening with True appends and creates the file when it is absent, so records from
        ' earlier runs stay in place.
        Dim fs As New System.IO.StreamWriter(FileName, True)
        If System.IO.File.Exists(FileName) Then
            ' The record is colour_label_starttime_elapsed plus a comma and no line break, so
            ' every stop in a session shares one line until the totals end it. The start time is
            ' the one kept in chk_tb7.Tag when this box was checked.
            fs.Write(txt_LBL7_ColorConf.Text & "_" & txt_tb7.Text & "_" & chk_tb7.Tag & "_" & tb7_et.Text & ",")
        End If
        fs.Close()
        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Same record layout as the tb7 writer, using the eighth box's colour label, name, start time
    ''' from chk_tb8.Tag and elapsed value.
    ''' </summary>
    Public Sub Write_tb8_ET_XLS()
        On Error GoTo ErrorHandler

        Dim FileName As String
        FileName = "\DATA\Duration\"
        FileName = FileName & "Duration.xls"
        Dim fs As New System.IO.StreamWriter(FileName, True)
        If System.IO.File.Exists(FileName) Then
            fs.Write(txt_LBL8_ColorConf.Text & "_" & txt_tb8.Text & "_" & chk_tb8.Tag & "_" & tb8_et.Text & ",")
        End If
        fs.Close()
        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' It reads tb9_et.Text at the moment of the call, so a caller must invoke it before clearing
    ''' that field, as the handlers below do for their own boxes.
    ''' </summary>
    Public Sub Write_tb9_ET_XLS()
        On Error GoTo ErrorHandler

        Dim FileName As String
        FileName = "\DATA\Duration\"
        FileName = FileName & "Duration.xls"
        Dim fs As New System.IO.StreamWriter(FileName, True)
        If System.IO.File.Exists(FileName) Then
            fs.Write(txt_LBL9_ColorConf.Text & "_" & txt_tb9.Text & "_" & chk_tb9.Tag & "_" & tb9_et.Text & ",")
        End If
        fs.Close()
        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    'Write TimeNOW(time of day) to .xls file.	
    Public Sub Write_STOP_XLS()
        On Error GoTo ErrorHandler

        Dim FileName As String
        FileName = "\DATA\Duration\"
        FileName = FileName & "Duration.xls"

        Dim fs As New System.IO.StreamWriter(FileName, True)
        If System.IO.File.Exists(FileName) Then
            ' The marker carries lbl_Time's current text, so the stop time is whatever that label
            ' last held; this method does not refresh it.
            fs.Write("__STOP__" & lbl_Time.Text & ",")
        End If
        fs.Close()
        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    'Write totals if start stop not working.	
    Public Sub Write_ABC_Totals_XLS()
        On Error GoTo ErrorHandler

        Dim FileName As String
        FileName = "\DATA\Duration\"
        FileName = FileName & "Duration.xls"

        Dim fs As New System.IO.StreamWriter(FileName, True)
        ' Paths.
        ' Open file for appending.

        ' True means to append and False means to overwrite
        ' Write to file.
        If System.IO.File.Exists(FileName) Then
            ' Each of the nine groups is colour_label_total followed by a comma, in box order 1 to
            ' 9, with totals written as their accumulated text, e.g. 95.
            fs.Write(txt_LBL1_ColorConf.Text & "_" & txt_tb1.Text & "_" & tb1_tot.Text & "," & txt_LBL2_ColorConf.Text _
                 & "_" & txt_tb2.Text & "_" & tb2_tot.Text & "," & txt_LBL3_ColorConf.Text & "_" & txt_tb3.Text & "_" & tb3_tot.Text _
                 & "," & txt_LBL4_ColorConf.Text & "_" & txt_tb4.Text & "_" & tb4_tot.Text & "," & txt_LBL5_ColorConf.Text & "_" & txt_tb5.Text _
                 & "_" & tb5_tot.Text & "," & txt_LBL6_ColorConf.Text & "_" & txt_tb6.Text & "_" & tb6_tot.Text _
                 & "," & txt_LBL7_ColorConf.Text & "_" & txt_tb7.Text & "_" & tb7_tot.Text _
                 & "," & txt_LBL8_ColorConf.Text & "_" & txt_tb8.Text & "_" & tb8_tot.Text _
                 & "," & txt_LBL9_ColorConf.Text & "_" & txt_tb9.Text & "_" & tb9_tot.Text & ",")
        End If
        ' The line break is written even when the If is skipped, and it closes the row that the
        ' start marker, the per-stop records and the stop marker built up.
        fs.WriteLine()

        ' Close file.
        fs.Close()
        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    'Get TimeNOW (time of day) from PC. OLD way of doing it.	
    Public Sub Write_TimeNow_XLS()
        On Error GoTo ErrorHandler

        Dim FileName As String
        FileName = "\DATA\Duration\"
        FileName = FileName & "Duration.xls"
        Dim fs As New System.IO.StreamWriter(FileName, True)
        lbl_Time.Text = TimeOfDay
        ' Only this formatted value reaches the file: a 24-hour time such as 14:05:09, which also
        ' stays in lbl_Time for the stop marker to reuse.
        lbl_Time.Text = Format(DateTime.Now, "HH:mm:ss")
        If System.IO.File.Exists(FileName) Then
            ' The start marker opens a row, and later records append to it with commas until the
            ' totals writer adds a line break.
            fs.Write("__START__" & lbl_Time.Text & ",")
        End If
        fs.Close()
        Exit Sub

ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub chk_tb1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb1.CheckStateChanged
        On Error GoTo ErrorHandler
        ' While ExitFunction is True the handler ignores the change, so check states can be set
        ' from code without starting or stopping timing.
        If ExitFunction = True Then Exit Sub
        If chk_tb1.Checked = True Then
            chk_tb1.Text = 1
            ' The start is the counter's text, not the clock, so elapsed time is in whatever units
            ' lblCountUp counts in.
            tb1_start.Text = lblCountUp.Text
            chk_tb1.BackColor = Color.Lime
            ' The Date.Now value is replaced at once by the HH:mm:ss form, and copying that into
            ' the Tag keeps this box's start time after another box overwrites the shared
            ' lbl_StartTime.
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(DateTime.Now, "HH:mm:ss")
            chk_tb1.Tag = lbl_StartTime.Text
        End If
        If chk_tb1.Checked = False Then
            chk_tb1.BackColor = Color.Red
            tb1_end.Text = lblCountUp.Text
            ' Example: counter 40 at check and 125 at uncheck gives 85; CDbl raises an error on
            ' empty or non-numeric text, which sends control to the handler before the total
            ' changes.
            tb1_et.Text = CStr(CDbl(tb1_end.Text) - CDbl(tb1_start.Text))
            ' Val treats an empty total as 0, so the first stop sets the total to the elapsed
            ' value, and a total of 85 plus a next run of 30 becomes 115.
            tb1_tot.Text = Val(tb1_tot.Text) + Val(tb1_et.Text)
            ' The writer must run here, after the elapsed value is set and before the three fields
            ' are reset to 0, or the record would log 0.
            Write_tb1_ET_XLS()
            tb1_start.Text = 0
            tb1_end.Text = 0
            tb1_et.Text = 0
        End If
        If chk_tb1.Checked = True Then
            chk_tb1.Text = 1
            ' While running, the caption becomes 1 followed by the colour, an underscore and the
            ' name, e.g. 1Red_Task; the uncheck branch leaves the caption as it is.
            chk_tb1.Text = chk_tb1.Text & txt_LBL1_ColorConf.Text & "_" & txt_tb1.Text
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Same sequence as the first box, applied to box 2 with its own tb2 fields, start-time Tag and
    ''' writer.
    ''' </summary>
    Private Sub chk_tb2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb2.CheckStateChanged
        On Error GoTo ErrorHandler
        If ExitFunction = True Then Exit Sub
        If chk_tb2.Checked = True Then
            chk_tb2.Text = 1
            tb2_start.Text = lblCountUp.Text
            chk_tb2.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(DateTime.Now, "HH:mm:ss")
            chk_tb2.Tag = lbl_StartTime.Text
        End If
        If chk_tb2.Checked = False Then
            chk_tb2.BackColor = Color.Red
            tb2_end.Text = lblCountUp.Text
            tb2_et.Text = CStr(CDbl(tb2_end.Text) - CDbl(tb2_start.Text))
            tb2_tot.Text = Val(tb2_tot.Text) + Val(tb2_et.Text)
            Write_tb2_ET_XLS()
            tb2_start.Text = 0
            tb2_end.Text = 0
            tb2_et.Text = 0
        End If
        If chk_tb2.Checked = True Then
            chk_tb2.Text = 1
            chk_tb2.Text = chk_tb2.Text & txt_LBL2_ColorConf.Text & "_" & txt_tb2.Text
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Box 3 repeats the sequence, and its elapsed value lands in tb3_et before Write_tb3_ET_XLS
    ''' reads it.
    ''' </summary>
    Private Sub chk_tb3_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb3.CheckStateChanged
        On Error GoTo ErrorHandler
        If ExitFunction = True Then Exit Sub
        If chk_tb3.Checked = True Then
            chk_tb3.Text = 1
            tb3_start.Text = lblCountUp.Text
            chk_tb3.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(DateTime.Now, "HH:mm:ss")
            chk_tb3.Tag = lbl_StartTime.Text
        End If
        If chk_tb3.Checked = False Then
            chk_tb3.BackColor = Color.Red
            tb3_end.Text = lblCountUp.Text
            tb3_et.Text = CStr(CDbl(tb3_end.Text) - CDbl(tb3_start.Text))
            tb3_tot.Text = Val(tb3_tot.Text) + Val(tb3_et.Text)
            Write_tb3_ET_XLS()
            tb3_start.Text = 0
            tb3_end.Text = 0
            tb3_et.Text = 0
        End If
        If chk_tb3.Checked = True Then
            chk_tb3.Text = 1
            chk_tb3.Text = chk_tb3.Text & txt_LBL3_ColorConf.Text & "_" & txt_tb3.Text
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Box 4 repeats the sequence; its total in tb4_tot is what the totals writer later reports for
    ''' the fourth group.
    ''' </summary>
    Private Sub chk_tb4_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb4.CheckStateChanged
        On Error GoTo ErrorHandler
        If ExitFunction = True Then Exit Sub
        If chk_tb4.Checked = True Then
            chk_tb4.Text = 1
            tb4_start.Text = lblCountUp.Text
            chk_tb4.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(DateTime.Now, "HH:mm:ss")
            chk_tb4.Tag = lbl_StartTime.Text
        End If
        If chk_tb4.Checked = False Then
            chk_tb4.BackColor = Color.Red
            tb4_end.Text = lblCountUp.Text
            tb4_et.Text = CStr(CDbl(tb4_end.Text) - CDbl(tb4_start.Text))
            tb4_tot.Text = Val(tb4_tot.Text) + Val(tb4_et.Text)
            Write_tb4_ET_XLS()
            tb4_start.Text = 0
            tb4_end.Text = 0
            tb4_et.Text = 0
        End If
        If chk_tb4.Checked = True Then
            chk_tb4.Text = 1
            chk_tb4.Text = chk_tb4.Text & txt_LBL4_ColorConf.Text & "_" & txt_tb4.Text
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Box 5 repeats the sequence, so a second start on this box while another is running still
    ''' overwrites the shared lbl_StartTime but not the other box's Tag.
    ''' </summary>
    Private Sub chk_tb5_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb5.CheckStateChanged
        On Error GoTo ErrorHandler
        If ExitFunction = True Then Exit Sub
        If chk_tb5.Checked = True Then
            chk_tb5.Text = 1
            tb5_start.Text = lblCountUp.Text
            chk_tb5.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(DateTime.Now, "HH:mm:ss")
            chk_tb5.Tag = lbl_StartTime.Text
        End If
        If chk_tb5.Checked = False Then
            chk_tb5.BackColor = Color.Red
            tb5_end.Text = lblCountUp.Text
            tb5_et.Text = CStr(CDbl(tb5_end.Text) - CDbl(tb5_start.Text))
            tb5_tot.Text = Val(tb5_tot.Text) + Val(tb5_et.Text)
            Write_tb5_ET_XLS()
            tb5_start.Text = 0
            tb5_end.Text = 0
            tb5_et.Text = 0
        End If
        If chk_tb5.Checked = True Then
            chk_tb5.Text = 1
            chk_tb5.Text = chk_tb5.Text & txt_LBL5_ColorConf.Text & "_" & txt_tb5.Text
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Box 6 follows the same steps; every handler shares lbl_StartTime and lblCountUp but keeps
    ''' its own start, end, elapsed and total fields.
    ''' </summary>
    Private Sub chk_tb6_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tb6.CheckStateChanged
        On Error GoTo ErrorHandler
        If ExitFunction = True Then Exit Sub
        If chk_tb6.Checked = True Then
            chk_tb6.Text = 1
            tb6_start.Text = lblCountUp.Text
            chk_tb6.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(DateTime.Now, "HH:mm:ss")
            chk_tb6.Tag = lbl_StartTime.Text
        End If
        If chk_tb6.Checked = False Then
            chk_tb6.BackColor = Color.Red
            tb6_end.Text = lblCountUp.Text
            tb6_et.Text = CStr(CDbl(tb6_end.Text) - CDbl(tb6_start.Text))
            tb6_tot.Text = Val(tb6_tot.Text) + Val(tb6_et.Text)
            Write_tb6_ET_XLS()
            tb6_start.Text = 0
            tb6_end.Text = 0
            tb6_et.Text = 0
        End If
        If chk_tb6.Checked = True Then
            chk_tb6.Text = 1
            chk_tb6.Text = chk_tb6.Text & txt_LBL6_ColorConf.Text & "_" & txt_tb6.Text
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
End Class
