' Main entry form where the user enters session details and picks a sampling method, after which
' the form saves those details and opens the matching sampling screen. Home_Load creates the \DATA
' folder tree and shows the current time. Button1_Click validates the entries, calls one
' Write_*_Data_XLS method to append a comma-separated record to that method's file, shows the
' chosen form and starts Timer1. Timer1 keeps lbl_DateTime current, and that label text becomes
' the first field of each record. Handlers trap errors with On Error and report the number and
' description in a message box.
Imports System.IO
Public Class Home
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Directory.CreateDirectory returns the existing folder if \DATA is already there, and
    ''' CreateSubdirectory also accepts existing folders, so this runs safely on every start.
    ''' </summary>
    Private Sub Home_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo errorhandler

        'Store data in My Device\DATA\{sampling method}
        Dim dp As DirectoryInfo = Directory.CreateDirectory("\DATA")
        ' One folder per sampling method; the four Write_*_Data_XLS methods write into these
        ' paths, so renaming one here means changing the matching writer too.
        dp.CreateSubdirectory("Interval")
        dp.CreateSubdirectory("Frequency")
        dp.CreateSubdirectory("Momentary")
        dp.CreateSubdirectory("Duration")

        'Timer label
        lbl_DateTime.Text = CStr(Date.Now)

        'Set timer to stopped state until first block is opened and a 
        'sampling method is selected.
        Timer1.Enabled = False
        ' Until the first tick, lbl_DateTime keeps the Date.Now text set above, so a record
        ' written right away carries that load-time stamp.
        cmdQuit_Home.BackColor = Color.Red

        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Combo index picks the action: 0 Interval, 1 Frequency, 2 Momentary and 3 Duration each
    ''' append a record and open their form; 4 opens only the stopwatch and writes nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo errorhandler

        ' All five forms are created on every click, but only the one matching the selection is
        ' shown.
        Dim o_Int As New Interval
        Dim o_Mom As New Momentary
        Dim o_Freq As New Frequency
        Dim o_Dur As New Duration
        Dim o_StopWatch As New StopWatch
        Dim TotalTime As Integer

        'Check for empty textboxes
        If Me.ComboBox1.SelectedIndex <> 4 Then
            ' The subject check runs before the selection check, so with nothing selected (index
            ' -1) and an empty subject, the subject message appears and the method prompt does
            ' not.
            If Me.txt_subject.Text = "" Then
                MsgBox(" 'Subject' field must be completed")
                Exit Sub
            End If
        End If

        ' An index below zero means nothing is selected; the early exit leaves Timer1 stopped.
        If Me.ComboBox1.SelectedIndex < 0 Then
            MsgBox("Please select a sampling method")
            Exit Sub
        ElseIf Me.ComboBox1.SelectedIndex = 0 Then '---Interval
            Call Write_INT_Data_XLS()
            o_Int.Show()
        ElseIf Me.ComboBox1.SelectedIndex = 1 Then '---Frequency
            Call Write_FREQ_Data_XLS()
            o_Freq.Show()
        ElseIf Me.ComboBox1.SelectedIndex = 2 Then '---Momentary
            Call Write_MOM_Data_XLS()
            o_Mom.Show()
        ElseIf Me.ComboBox1.SelectedIndex = 3 Then '---Duration
            Call Write_DUR_Data_XLS()
            o_Dur.Show()
        ElseIf Me.ComboBox1.SelectedIndex = 4 Then
            o_StopWatch.Show()
        End If
        ' The clock starts only after a method form has opened, matching the stopped state set in
        ' Home_Load.
        Timer1.Enabled = True

        'Preview time
        If Me.CheckBox1.Checked = True Then
            ' Preview time is a running sum of the checked boxes: 300, 600 and 1200 are added in
            ' that order. With CheckBox1 and CheckBox3 checked, the labels first get 300 and then
            ' 1500. The total is written to all four method forms, shown or not.
            TotalTime = TotalTime + 300
            o_Int.lbl_PreTime.Text = CStr(TotalTime)
            o_Mom.lbl_PreTime.Text = CStr(TotalTime)
            o_Freq.lbl_PreTime.Text = CStr(TotalTime)
            o_Dur.lbl_PreTime.Text = CStr(TotalTime)
        End If
        If Me.CheckBox2.Checked = True Then
            TotalTime = TotalTime + 600
            o_Int.lbl_PreTime.Text = CStr(TotalTime)
            o_Int.lbl_PreTime.Text = CStr(TotalTime)
            o_Mom.lbl_PreTime.Text = CStr(TotalTime)
            o_Freq.lbl_PreTime.Text = CStr(TotalTime)
            o_Dur.lbl_PreTime.Text = CStr(TotalTime)
        End If
        If Me.CheckBox3.Checked = True Then
            TotalTime = TotalTime + 1200
            o_Int.lbl_PreTime.Text = CStr(TotalTime)
            o_Int.lbl_PreTime.Text = CStr(TotalTime)
            o_Mom.lbl_PreTime.Text = CStr(TotalTime)
            o_Freq.lbl_PreTime.Text = CStr(TotalTime)
            o_Dur.lbl_PreTime.Text = CStr(TotalTime)
        End If

        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    'INT
    Sub Write_INT_Data_XLS()
        On Error GoTo errorhandler

        Dim path As String
        Dim path2 As String
        path2 = "\DATA\Interval\"
        path = path2 & "Interval.xls"
        ' Opening with append set to True keeps earlier records and creates the file if it is
        ' missing.
        Dim sw2 As New StreamWriter(path, True)

        If File.Exists(path) Then
            sw2.Write(Me.lbl_DateTime.Text & ",")
            sw2.Write(Me.txt_subject.Text & ",")
            sw2.Write(Me.txt_DataCollector.Text & ",")
            sw2.Write(Me.TextBox3.Text & ",")
            sw2.Write(Me.TextBox1.Text & ",")
            sw2.Write(Me.TextBox2.Text & ",")
            sw2.Write(Me.ComboBox1.SelectedItem & ",")
        End If
        ' Closing flushes the buffered text to the file; without it the record could be lost.
        sw2.Close()

        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    'FREQ
    Sub Write_FREQ_Data_XLS()
        On Error GoTo errorhandler

        Dim path As String
        Dim path2 As String
        path2 = "\DATA\Frequency\"
        path = path2 & "Frequency.xls"
        Dim sw2 As New StreamWriter(path, True)

        If File.Exists(path) Then
            sw2.Write(Me.lbl_DateTime.Text & ",")
            sw2.Write(Me.txt_subject.Text & ",")
            sw2.Write(Me.txt_DataCollector.Text & ",")
            sw2.Write(Me.TextBox3.Text & ",")
            sw2.Write(Me.TextBox1.Text & ",")
            sw2.Write(Me.TextBox2.Text & ",")
            sw2.Write(Me.ComboBox1.SelectedItem & ",")
        End If
        sw2.Close()

        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    'MOM
    Sub Write_MOM_Data_XLS()
        On Error GoTo errorhandler

        Dim path As String
        Dim path2 As String
        path2 = "\DATA\Momentary\"
        path = path2 & "Momentary.xls"
        Dim sw2 As New StreamWriter(path, True)

        If File.Exists(path) Then
            sw2.Write(Me.lbl_DateTime.Text & ",")
            sw2.Write(Me.txt_subject.Text & ",")
            sw2.Write(Me.txt_DataCollector.Text & ",")
            sw2.Write(Me.TextBox3.Text & ",")
            sw2.Write(Me.TextBox1.Text & ",")
            sw2.Write(Me.TextBox2.Text & ",")
            sw2.Write(Me.ComboBox1.SelectedItem & ",")
        End If
        sw2.Close()

        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    'DUR
    Sub Write_DUR_Data_XLS()
        On Error GoTo errorhandler

        Dim path As String
        Dim path2 As String
        path2 = "\DATA\Duration\"
        path = path2 & "Duration.xls"
        Dim sw2 As New StreamWriter(path, True)

        If File.Exists(path) Then
            sw2.Write(Me.lbl_DateTime.Text & ",")
            sw2.Write(Me.txt_subject.Text & ",")
            sw2.Write(Me.txt_DataCollector.Text & ",")
            sw2.Write(Me.TextBox3.Text & ",")
            sw2.Write(Me.TextBox1.Text & ",")
            sw2.Write(Me.TextBox2.Text & ",")
            sw2.Write(Me.ComboBox1.SelectedItem & ",")
        End If
        ' Ends the record with a line break, so the next Duration record starts on a new line.
        sw2.WriteLine()
        sw2.Close()

        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Each tick replaces the load-time text with the time of day, two spaces and today's date.
    ''' Button1_Click copies this text into the saved record, so the record's format depends on
    ''' which text was last shown.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo errorhandler

        lbl_DateTime.Text = CStr(TimeOfDay) & "  " & CStr(Date.Today)

        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' The text fields that take typed entries (subject, data collector, TextBox1, TextBox2,
    ''' TextBox3) turn the input panel on when they get focus.
    ''' </summary>
    Private Sub txt_subject_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_subject.GotFocus
        On Error GoTo errorhandler
        'use the input panel for data entry
        InputPanel1.Enabled = True
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub txt_DataCollector_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_DataCollector.GotFocus
        On Error GoTo errorhandler
        'use the input panel for data entry
        InputPanel1.Enabled = True
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub txt_obs_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo errorhandler
        'use the input panel for data entry
        InputPanel1.Enabled = True
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' These radio-button handlers turn the input panel off because the control needs no typing.
    ''' </summary>
    Private Sub rb_Interval_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo errorhandler
        'No data entry requiredd for this control
        InputPanel1.Enabled = False
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub rb_Frequency_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo errorhandler
        'No data entry requiredd for this control
        InputPanel1.Enabled = False
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    Private Sub rb_Momentary_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo errorhandler
        'No data entry requiredd for this control
        InputPanel1.Enabled = False
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        On Error GoTo errorhandler
        'use the input panel for data entry
        InputPanel1.Enabled = True
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error GoTo errorhandler
        'use the input panel for data entry
        InputPanel1.Enabled = True
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error GoTo errorhandler
        'use the input panel for data entry
        InputPanel1.Enabled = True
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Lets the user show or hide the input panel by hand, whatever the focus handlers last set.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo errorhandler
        If InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        Else
            InputPanel1.Enabled = False
        End If
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub



    ''' <summary>
    ''' Application.Exit closes every open form, including any sampling form opened from this one.
    ''' </summary>
    Private Sub cmdQuit_Home_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit_Home.Click
        On Error GoTo errorhandler
        Application.Exit()
        Exit Sub
errorhandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub


    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged

    End Sub
End Class
