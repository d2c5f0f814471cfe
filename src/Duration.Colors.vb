Partial Public Class Duration
    Inherits System.Windows.Forms.Form

#Region " GotFocus Events "
    Private Sub txt_tb5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb5.GotFocus

        'Handles ppl clicking on the timer buttons in scrambled order.
        'Activates or disables the combobox control
        'enable the Timer Modifying Community buttons
        'Modifies the LBL with color to indicate to the technician which baby buttons can now be clicked and enables the proper combobox color codes
        'used to fix scrambled timers

        On Error GoTo ErrorHandler
        ' The input panel shows the soft keyboard so the timer value can be typed.
        ' ComboBox1_GotFocus hides it again.
        InputPanel1.Enabled = True
        'Enable the focus flag on this button
        txt_TBfocus.Text = 5
        'Turns on the combobox item
        'combobox1 default is blank
        ComboBox1.SelectedIndex = 0
        ' Setting index 0 above raises SelectedIndexChanged. No branch there matches index 0, so
        ' no colour is applied while this timer is being reset.
        ComboBox1.Enabled = True
        'Turns off the color configuration LED
        txt_LBL5_ColorConf.Text = ""
        'Turns off the color configuration backcolor
        lbl_tb5.BackColor = Color.LightGray
        Call Labels_Gray()
        Exit Sub
ErrorHandler:
        ' Any failure above jumps here. The remaining steps are skipped and only the error number
        ' and text are shown.
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as txt_tb5_GotFocus, using focus flag 6 and the tb6 label and LED.
    ''' </summary>
    Private Sub txt_tb6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb6.GotFocus
        On Error GoTo ErrorHandler
        InputPanel1.Enabled = True
        'Enable the focus flag on this button
        txt_TBfocus.Text = 6
        'Turns on the combobox item
        'combobox1 default is blank
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        'Turns off the color configuration LED
        txt_LBL6_ColorConf.Text = ""
        'Turns off the color configuration backcolor
        lbl_tb6.BackColor = Color.LightGray
        Call Labels_Gray()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Same steps as txt_tb5_GotFocus, using focus flag 7 and the tb7 label and LED.
    ''' </summary>
    Private Sub txt_tb7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb7.GotFocus
        On Error GoTo ErrorHandler
        InputPanel1.Enabled = True
        'Enable the focus flag on this button
        txt_TBfocus.Text = 7
        'Turns on the combobox item
        'combobox1 default is blank
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        'Turns off the color configuration LED
        txt_LBL7_ColorConf.Text = ""
        'Turns off the color configuration backcolor
        lbl_tb7.BackColor = Color.LightGray
        Call Labels_Gray()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Same steps as txt_tb5_GotFocus, using focus flag 8 and the tb8 label and LED.
    ''' </summary>
    Private Sub txt_tb8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb8.GotFocus
        On Error GoTo ErrorHandler
        InputPanel1.Enabled = True
        'Enable the focus flag on this button
        txt_TBfocus.Text = 8
        'Turns on the combobox item
        'combobox1 default is blank
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        'Turns off the color configuration LED
        txt_LBL8_ColorConf.Text = ""
        'Turns off the color configuration backcolor
        lbl_tb8.BackColor = Color.LightGray
        Call Labels_Gray()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    ''' <summary>
    ''' Same steps as txt_tb5_GotFocus, using focus flag 9 and the tb9 label and LED.
    ''' </summary>
    Private Sub txt_tb9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb9.GotFocus
        On Error GoTo ErrorHandler
        InputPanel1.Enabled = True
        'Enable the focus flag on this button
        txt_TBfocus.Text = 9
        'Turns on the combobox item
        'combobox1 default is blank
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        'Turns off the color configuration LED
        txt_LBL9_ColorConf.Text = ""
        'Turns off the color configuration backcolor
        lbl_tb9.BackColor = Color.LightGray
        Call Labels_Gray()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
#End Region

#Region " Timer Activate Subs "

    ''' <summary>
    ''' Asks the power manager to hold the backlight device BKL1: at full power (D0) while timing.
    ''' The backlight stays forced on until this handle is passed to Release.
    ''' </summary>
    Public Sub Activate()
        On Error GoTo ErrorHandler
        ' A second call overwrites handle, so only the latest request can then be released.
        handle = SetPowerRequirement("BKL1:", PowerState.D0, 1, IntPtr.Zero, 0)
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    Public Sub Release()
        On Error GoTo ErrorHandler
        ' Zero means no request is held. Resetting handle to zero after release makes a repeated
        ' call do nothing.
        If handle.ToInt32 <> 0 Then
            Dim retcode As Integer = ReleasePowerRequirement(handle)
            handle = IntPtr.Zero
        End If
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        On Error GoTo ErrorHandler
        ' Each click builds a new Home form. This form is neither closed nor hidden.
        Dim Main_Form As New Home()
        Main_Form.Show()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

#End Region

#Region "ComboBox1 for Selecting Color Options "

    ''' <summary>
    ''' The mapping goes by list index: 1 gives yellow and A, 2 gives DodgerBlue and B, and 3 gives
    ''' cyan and C. Index 0, the blank entry, matches no branch. Only the timer named by txt_TBfocus
    ''' changes, and only when its text box is not empty, because any non-empty string compares
    ''' greater than "". An empty timer box keeps its gray label and blank LED. If txt_TBfocus is
    ''' empty or not a number, CDbl fails, the handler shows the error, and nothing is coloured.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'The user has selected the color option.
        'change the background color of the lbl control
        'feedback the configuration Option (A,B or C)
        On Error GoTo ErrorHandler
        'txt_TBfocus will be 1-9 showing which txt_control is active
        'Baby button 1 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 1 And (ComboBox1.SelectedIndex = 1) And (txt_tb1.Text > "") Then
            lbl_tb1.BackColor = Color.Yellow
            txt_LBL1_ColorConf.Text = "A"
        End If
        'Baby button 1 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 1 And (ComboBox1.SelectedIndex = 2) And (txt_tb1.Text > "") Then
            lbl_tb1.BackColor = Color.DodgerBlue
            txt_LBL1_ColorConf.Text = "B"
        End If
        'Baby button 1 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 1 And (ComboBox1.SelectedIndex = 3) And (txt_tb1.Text > "") Then
            lbl_tb1.BackColor = Color.Cyan
            txt_LBL1_ColorConf.Text = "C"
        End If
        'Baby button 2 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 2 And (ComboBox1.SelectedIndex = 1) And (txt_tb2.Text > "") Then
            lbl_tb2.BackColor = Color.Yellow
            txt_LBL2_ColorConf.Text = "A"
        End If
        'Baby button 2 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 2 And (ComboBox1.SelectedIndex = 2) And (txt_tb2.Text > "") Then
            lbl_tb2.BackColor = Color.DodgerBlue
            txt_LBL2_ColorConf.Text = "B"
        End If
        'Baby button 2 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 2 And (ComboBox1.SelectedIndex = 3) And (txt_tb2.Text > "") Then
            lbl_tb2.BackColor = Color.Cyan
            txt_LBL2_ColorConf.Text = "C"
        End If
        'Baby button 3 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 3 And (ComboBox1.SelectedIndex = 1) And (txt_tb3.Text > "") Then
            lbl_tb3.BackColor = Color.Yellow
            txt_LBL3_ColorConf.Text = "A"
        End If
        'Baby button 3 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 3 And (ComboBox1.SelectedIndex = 2) And (txt_tb3.Text > "") Then
            lbl_tb3.BackColor = Color.DodgerBlue
            txt_LBL3_ColorConf.Text = "B"
        End If
        'Baby button 3 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 3 And (ComboBox1.SelectedIndex = 3) And (txt_tb3.Text > "") Then
            lbl_tb3.BackColor = Color.Cyan
            txt_LBL3_ColorConf.Text = "C"
        End If
        'Baby button 4 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 4 And (ComboBox1.SelectedIndex = 1) And (txt_tb4.Text > "") Then
            lbl_tb4.BackColor = Color.Yellow
            txt_LBL4_ColorConf.Text = "A"
        End If
        'Baby button 4 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 4 And (ComboBox1.SelectedIndex = 2) And (txt_tb4.Text > "") Then
            lbl_tb4.BackColor = Color.DodgerBlue
            txt_LBL4_ColorConf.Text = "B"
        End If
        'Baby button 4 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 4 And (ComboBox1.SelectedIndex = 3) And (txt_tb4.Text > "") Then
            lbl_tb4.BackColor = Color.Cyan
            txt_LBL4_ColorConf.Text = "C"
        End If
        'Baby button 5 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 5 And (ComboBox1.SelectedIndex = 1) And (txt_tb5.Text > "") Then
            lbl_tb5.BackColor = Color.Yellow
            txt_LBL5_ColorConf.Text = "A"
        End If
        'Baby button 5 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 5 And (ComboBox1.SelectedIndex = 2) And (txt_tb5.Text > "") Then
            lbl_tb5.BackColor = Color.DodgerBlue
            txt_LBL5_ColorConf.Text = "B"
        End If
        'Baby button 5 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 5 And (ComboBox1.SelectedIndex = 3) And (txt_tb5.Text > "") Then
            lbl_tb5.BackColor = Color.Cyan
            txt_LBL5_ColorConf.Text = "C"
        End If
        'Baby button 6 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 6 And (ComboBox1.SelectedIndex = 1) And (txt_tb6.Text > "") Then
            lbl_tb6.BackColor = Color.Yellow
            txt_LBL6_ColorConf.Text = "A"
        End If
        'Baby button 6 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 6 And (ComboBox1.SelectedIndex = 2) And (txt_tb6.Text > "") Then
            lbl_tb6.BackColor = Color.DodgerBlue
            txt_LBL6_ColorConf.Text = "B"
        End If
        'Baby button 6 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 6 And (ComboBox1.SelectedIndex = 3) And (txt_tb6.Text > "") Then
            lbl_tb6.BackColor = Color.Cyan
            txt_LBL6_ColorConf.Text = "C"
        End If
        'Baby button 7 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 7 And (ComboBox1.SelectedIndex = 1) And (txt_tb7.Text > "") Then
            lbl_tb7.BackColor = Color.Yellow
            txt_LBL7_ColorConf.Text = "A"
        End If
        'Baby button 7 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 7 And (ComboBox1.SelectedIndex = 2) And (txt_tb7.Text > "") Then
            lbl_tb7.BackColor = Color.DodgerBlue
            txt_LBL7_ColorConf.Text = "B"
        End If
        'Baby button 7 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 7 And (ComboBox1.SelectedIndex = 3) And (txt_tb7.Text > "") Then
            lbl_tb7.BackColor = Color.Cyan
            txt_LBL7_ColorConf.Text = "C"
        End If
        'Baby button 8 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 8 And (ComboBox1.SelectedIndex = 1) And (txt_tb8.Text > "") Then
            lbl_tb8.BackColor = Color.Yellow
            txt_LBL8_ColorConf.Text = "A"
        End If
        'Baby button 8 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 8 And (ComboBox1.SelectedIndex = 2) And (txt_tb8.Text > "") Then
            lbl_tb8.BackColor = Color.DodgerBlue
            txt_LBL8_ColorConf.Text = "B"
        End If
        'Baby button 8 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 8 And (ComboBox1.SelectedIndex = 3) And (txt_tb8.Text > "") Then
            lbl_tb8.BackColor = Color.Cyan
            txt_LBL8_ColorConf.Text = "C"
        End If
        'Baby button 9 color selection (sc_YL)
        If CDbl(txt_TBfocus.Text) = 9 And (ComboBox1.SelectedIndex = 1) And (txt_tb9.Text > "") Then
            lbl_tb9.BackColor = Color.Yellow
            txt_LBL9_ColorConf.Text = "A"
        End If
        'Baby button 9 color selection (sc_CyanBlue) 
        If CDbl(txt_TBfocus.Text) = 9 And (ComboBox1.SelectedIndex = 2) And (txt_tb9.Text > "") Then
            lbl_tb9.BackColor = Color.DodgerBlue
            txt_LBL9_ColorConf.Text = "B"
        End If
        'Baby button 9 color selection (sc_black)  
        If CDbl(txt_TBfocus.Text) = 9 And (ComboBox1.SelectedIndex = 3) And (txt_tb9.Text > "") Then
            lbl_tb9.BackColor = Color.Cyan
            txt_LBL9_ColorConf.Text = "C"
        End If
        ' Every condition is tested, but at most one branch can fire, because the focus flag and
        ' the index each hold a single value.
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    Private Sub ComboBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        On Error GoTo ErrorHandler
        ' Hides the soft keyboard that the timer GotFocus handlers turned on while a colour is
        ' being chosen.
        InputPanel1.Enabled = False
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
#End Region

#Region "Write to .xls"
    'Datalogging to the .xls file. 
    'Forces a sequential stream write to the .xls file.
    Sub Write_tb1_ET_XLS()

        ' Each call appends one record with no line break, so all records sit on one line, each
        ' ending in a comma. For example, LED "B", timer "3", start "09:15" and time "42" give
        ' B_3_09:15_42,
        On Error GoTo ErrorHandler
        Dim TheFile As String
        Dim TheFolder As String
        'Please do not change these strings utlizied in the write_sub.
        'the backslashes in these folders are part of the data file
        TheFolder = "\DATA\" + "Duration" + "\"
        TheFile = TheFolder & "Duration.xls"
        ' True opens the file for append and creates it if absent, so earlier records are kept.
        Dim oWrite As New System.IO.StreamWriter(TheFile, True)
        If IO.File.Exists(TheFile) Then
            ' Each box keeps the start time of its own episode in its Tag, since lbl_StartTime
            ' shows only the latest check of any box. An underscore or comma typed into a field
            ' cannot be told apart from the separators. An empty LED makes the record start with an
            ' underscore.
            oWrite.Write(txt_LBL1_ColorConf.Text & "_" & txt_tb1.Text & "_" & chk_tb1.Tag & "_" & tb1_et.Text & ",")

        End If
        oWrite.Close()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    'Datalogging to the .xls file. 
    'Forces a sequential stream write to the .xls file.
    Sub Write_tb2_ET_XLS()

        ' Same as Write_tb1_ET_XLS, using the timer 2 LED, value and elapsed time.
        On Error GoTo ErrorHandler
        Dim TheFile As String
        Dim TheFolder As String
        'Please do not change these strings utlizied in the write_sub.
        'the backslashes in these folders are part of the data file
        TheFolder = "\DATA\" + "Duration" + "\"
        TheFile = TheFolder & "Duration.xls"
        Dim oWrite As New System.IO.StreamWriter(TheFile, True)
        If IO.File.Exists(TheFile) Then
            oWrite.Write(txt_LBL2_ColorConf.Text & "_" & txt_tb2.Text & "_" & chk_tb2.Tag & "_" & tb2_et.Text & ",")

        End If
        oWrite.Close()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    'Datalogging to the .xls file. 
    'Forces a sequential stream write to the .xls file.
    Sub Write_tb3_ET_XLS()

        ' Same as Write_tb1_ET_XLS, using the timer 3 LED, value and elapsed time.
        On Error GoTo ErrorHandler
        Dim TheFile As String
        Dim TheFolder As String
        'Please do not change these strings utlizied in the write_sub.
        'the backslashes in these folders are part of the data file
        TheFolder = "\DATA\" + "Duration" + "\"
        TheFile = TheFolder & "Duration.xls"
        Dim oWrite As New System.IO.StreamWriter(TheFile, True)
        If IO.File.Exists(TheFile) Then
            oWrite.Write(txt_LBL3_ColorConf.Text & "_" & txt_tb3.Text & "_" & chk_tb3.Tag & "_" & tb3_et.Text & ",")

        End If
        oWrite.Close()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    'Datalogging to the .xls file. 
    'Forces a sequential stream write to the .xls file.
    Sub Write_tb4_ET_XLS()

        ' Same as Write_tb1_ET_XLS, using the timer 4 LED, value and elapsed time.
        On Error GoTo ErrorHandler
        Dim TheFile As String
        Dim TheFolder As String
        'Please do not change these strings utlizied in the write_sub.
        'the backslashes in these folders are part of the data file
        TheFolder = "\DATA\" + "Duration" + "\"
        TheFile = TheFolder & "Duration.xls"
        Dim oWrite As New System.IO.StreamWriter(TheFile, True)
        If IO.File.Exists(TheFile) Then
            oWrite.Write(txt_LBL4_ColorConf.Text & "_" & txt_tb4.Text & "_" & chk_tb4.Tag & "_" & tb4_et.Text & ",")

        End If
        oWrite.Close()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    'Datalogging to the .xls file. 
    'Forces a sequential stream write to the .xls file.
    Sub Write_tb5_ET_XLS()

        ' Same as Write_tb1_ET_XLS, using the timer 5 LED, value and elapsed time.
        On Error GoTo ErrorHandler
        Dim TheFile As String
        Dim TheFolder As String
        'Please do not change these strings utlizied in the write_sub.
        'the backslashes in these folders are part of the data file
        TheFolder = "\DATA\" + "Duration" + "\"
        TheFile = TheFolder & "Duration.xls"
        Dim oWrite As New System.IO.StreamWriter(TheFile, True)
        If IO.File.Exists(TheFile) Then
            oWrite.Write(txt_LBL5_ColorConf.Text & "_" & txt_tb5.Text & "_" & chk_tb5.Tag & "_" & tb5_et.Text & ",")

        End If
        oWrite.Close()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub
    'Datalogging to the .xls file. 
    'Forces a sequential stream write to the .xls file.
    Sub Write_tb6_ET_XLS()

        ' Same as Write_tb1_ET_XLS, using the timer 6 LED, value and elapsed time.
        On Error GoTo ErrorHandler
        Dim TheFile As String
        Dim TheFolder As String
        'Please do not change these strings utlizied in the write_sub.
        'the backslashes in these folders are part of the data file
        TheFolder = "\DATA\" + "Duration" + "\"
        TheFile = TheFolder & "Duration.xls"
        Dim oWrite As New System.IO.StreamWriter(TheFile, True)
        If IO.File.Exists(TheFile) Then
            oWrite.Write(txt_LBL6_ColorConf.Text & "_" & txt_tb6.Text & "_" & chk_tb6.Tag & "_" & tb6_et.Text & ",")

        End If
        oWrite.Close()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

#End Region


End Class
