Partial Public Class Frequency
    Inherits System.Windows.Forms.Form

    Private Sub txt_tb5_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb5.GotFocus
        On Error GoTo ErrHandler
        InputPanel1.Enabled = True 'open the inputpanel
        ' The number is stored as text. ComboBox1_SelectedIndexChanged compares it as a number to
        ' decide which cell the chosen code is written to.
        Me.txt_TBfocus.Text = 5 'load which text box is in focus
        ' Index 0 matches no branch in ComboBox1_SelectedIndexChanged, so this reset marks
        ' nothing. It also means that picking A, B or C afterwards always changes the index and
        ' raises the event, even when it is the code the cell had before.
        Me.ComboBox1.SelectedIndex = 0 'set combo box to zero
        Me.ComboBox1.Enabled = True 'enable the dropdown list
        ' Clearing the hidden log value and graying the label remove the cell's earlier colour
        ' mark before a new code is picked. If no code is then picked, the cell stays gray with an
        ' empty log value.
        Me.txt_LBL5_ColorConf.Text = ""
        lbl_tb5.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
' The handler shows the error number and description, then leaves the sub. Steps that already ran
' stay applied and the rest are skipped. Every handler in this form works the same way.
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub

    Private Sub txt_tb6_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb6.GotFocus
        On Error GoTo ErrHandler
        InputPanel1.Enabled = True 'open the inputpanel
        Me.txt_TBfocus.Text = 6 'load which text box is in focus
        Me.ComboBox1.SelectedIndex = 0 'set combo box to zero
        Me.ComboBox1.Enabled = True 'enable the dropdown list
        Me.txt_LBL6_ColorConf.Text = ""
        lbl_tb6.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description

    End Sub

    Private Sub txt_tb7_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb7.GotFocus
        On Error GoTo ErrHandler
        InputPanel1.Enabled = True 'open the inputpanel
        Me.txt_TBfocus.Text = 7 'load which text box is in focus
        Me.ComboBox1.SelectedIndex = 0 'set combo box to zero
        Me.ComboBox1.Enabled = True 'enable the dropdown list
        Me.txt_LBL7_ColorConf.Text = ""
        lbl_tb7.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub

ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description

    End Sub

    Private Sub txt_tb8_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb8.GotFocus
        On Error GoTo ErrHandler
        InputPanel1.Enabled = True 'open the inputpanel
        Me.txt_TBfocus.Text = 8 'load which text box is in focus
        Me.ComboBox1.SelectedIndex = 0 'set combo box to zero
        Me.ComboBox1.Enabled = True 'enable the dropdown list
        Me.txt_LBL8_ColorConf.Text = ""
        lbl_tb8.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub

ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub

    ''' <summary>
    ''' Cells 5 to 9 share this pattern, and only the number and the controls differ. The number
    ''' written to txt_TBfocus must match the cell's suffix, or the next code chosen lands on a
    ''' different cell.
    ''' </summary>
    Private Sub txt_tb9_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb9.GotFocus
        On Error GoTo ErrHandler
        InputPanel1.Enabled = True 'open the inputpanel
        Me.txt_TBfocus.Text = 9 'load which text box is in focus
        Me.ComboBox1.SelectedIndex = 0 'set combo box to zero
        Me.ComboBox1.Enabled = True 'enable the dropdown list
        Me.txt_LBL9_ColorConf.Text = ""
        lbl_tb9.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub

ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description

    End Sub

    ''' <summary>
    ''' Keeps the device named "BKL1:" at full power (D0) until Release is called. Release ends the
    ''' requirement through the handle stored here, so each Activate should be paired with one
    ''' Release.
    ''' </summary>
    Public Sub Activate()
        On Error GoTo ErrHandler
        Dim name As String = "BKL1:"

        handle = SetPowerRequirement(name, PowerState.D0 _
                                        , 1 _
                                        , IntPtr.Zero _
                                        , 0)
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub 'Activate

    Public Sub Release()
        On Error GoTo ErrHandler
        Dim i As Int32
        ' A zero handle means no requirement is held. Calling Release before Activate, or a second
        ' time, therefore does nothing.
        If handle.ToInt32() <> 0 Then
            i = ReleasePowerRequirement(handle)

            ' Zeroing the handle after releasing it stops a later Release from passing back a
            ' handle that has already been given up.
            handle = IntPtr.Zero

        End If
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub 'Release

    ''' <summary>
    ''' Each press creates and shows a new Home form. This form is neither closed nor hidden here,
    ''' so it stays open underneath.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'MOVE BACK TO HOME
        On Error GoTo ErrHandler
        Dim FrmBehavior As New Home()
        FrmBehavior.Show()
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub


    ''' <summary>
    ''' Each If tests all three conditions, because And does not short-circuit. txt_TBfocus.Text = 1
    ''' converts the text to a number, so empty or non-numeric text in txt_TBfocus raises an error
    ''' and goes straight to the handler. Text &gt; "" is true for any non-empty text, so a blank
    ''' cell text box leaves that cell unmarked. Index 0 matches no branch.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' This event is fired when the subject enters a vaule in the combox box drop down list.
        ' It looks at the value in txt_TBfocus to save into the correct label set, colors the box
        ' the correct color and fills the hidden textboxes for writting to the log file.

        'NOTES: The reason i chose to set this up as a list of if statements is to allow me to go in and
        'fix a small part of the data if it had a mistake instead of messing with a change case or having to
        'scan all the date for a bug.
        On Error GoTo ErrHandler
        '*****************TEXT BOX1**************************************
        'add a value in the first text box and make that textbox respond based on the values selected from the combo box
        'A is 1, B is 2, c is 3
        'a cell is only marked when its text box is not blank.
        'handle the textbox focus and select the correct cell
        If Me.txt_TBfocus.Text = 1 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb1.Text > "" Then
            ' Index 1 is A in Yellow, 2 is B in DodgerBlue and 3 is C in Cyan. The hidden log box
            ' gets 1 for all three codes, so only lbl_abc1 tells A, B and C apart. The same holds
            ' for cells 2 to 9.
            Me.lbl_tb1.BackColor = Color.Yellow
            Me.txt_LBL1_ColorConf.Text = 1 'hidden log text box
            Me.lbl_abc1.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 1 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb1.Text > "" Then
            Me.lbl_tb1.BackColor = Color.DodgerBlue
            Me.txt_LBL1_ColorConf.Text = 1
            Me.lbl_abc1.Text = "B"
        End If
        If Me.txt_TBfocus.Text = 1 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb1.Text > "" Then
            Me.lbl_tb1.BackColor = Color.Cyan
            Me.txt_LBL1_ColorConf.Text = 1
            Me.lbl_abc1.Text = "C"

        End If

        '*****************TEXT BOX2**************************************

        If Me.txt_TBfocus.Text = 2 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb2.Text > "" Then
            Me.lbl_tb2.BackColor = Color.Yellow
            Me.txt_LBL2_ColorConf.Text = 1
            Me.lbl_abc2.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 2 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb2.Text > "" Then
            Me.lbl_tb2.BackColor = Color.DodgerBlue
            Me.txt_LBL2_ColorConf.Text = 1
            Me.lbl_abc2.Text = "B"


        End If
        If Me.txt_TBfocus.Text = 2 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb2.Text > "" Then
            Me.lbl_tb2.BackColor = Color.Cyan
            Me.txt_LBL2_ColorConf.Text = 1
            Me.lbl_abc2.Text = "C"
        End If
        '*****************TEXT BOX3**************************************
        If Me.txt_TBfocus.Text = 3 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb3.Text > "" Then
            Me.lbl_tb3.BackColor = Color.Yellow
            Me.txt_LBL3_ColorConf.Text = 1
            Me.lbl_abc3.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 3 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb3.Text > "" Then
            Me.lbl_tb3.BackColor = Color.DodgerBlue
            Me.txt_LBL3_ColorConf.Text = 1
            Me.lbl_abc3.Text = "B"


        End If
        If Me.txt_TBfocus.Text = 3 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb3.Text > "" Then
            Me.lbl_tb3.BackColor = Color.Cyan
            Me.txt_LBL3_ColorConf.Text = 1
            Me.lbl_abc3.Text = "C"
        End If
        '*****************TEXT BOX4**************************************
        If Me.txt_TBfocus.Text = 4 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb4.Text > "" Then
            Me.lbl_tb4.BackColor = Color.Yellow
            Me.txt_LBL4_ColorConf.Text = 1
            Me.lbl_abc4.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 4 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb4.Text > "" Then
            Me.lbl_tb4.BackColor = Color.DodgerBlue
            Me.txt_LBL4_ColorConf.Text = 1
            Me.lbl_abc4.Text = "B"


        End If
        If Me.txt_TBfocus.Text = 4 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb4.Text > "" Then
            Me.lbl_tb4.BackColor = Color.Cyan
            Me.txt_LBL4_ColorConf.Text = 1
            Me.lbl_abc4.Text = "C"
        End If

        '*****************TEXT BOX5**************************************
        If Me.txt_TBfocus.Text = 5 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb5.Text > "" Then
            Me.lbl_tb5.BackColor = Color.Yellow
            Me.txt_LBL5_ColorConf.Text = 1
            Me.lbl_abc5.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 5 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb5.Text > "" Then
            Me.lbl_tb5.BackColor = Color.DodgerBlue
            Me.txt_LBL5_ColorConf.Text = 1
            Me.lbl_abc5.Text = "B"

        End If
        If Me.txt_TBfocus.Text = 5 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb5.Text > "" Then
            Me.lbl_tb5.BackColor = Color.Cyan
            Me.txt_LBL5_ColorConf.Text = 1
            Me.lbl_abc5.Text = "C"
        End If

        '*****************TEXT BOX6**************************************
        If Me.txt_TBfocus.Text = 6 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb6.Text > "" Then
            Me.lbl_tb6.BackColor = Color.Yellow
            Me.txt_LBL6_ColorConf.Text = 1
            Me.lbl_abc6.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 6 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb6.Text > "" Then
            Me.lbl_tb6.BackColor = Color.DodgerBlue
            Me.txt_LBL6_ColorConf.Text = 1
            Me.lbl_abc6.Text = "B"


        End If
        If Me.txt_TBfocus.Text = 6 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb6.Text > "" Then
            Me.lbl_tb6.BackColor = Color.Cyan
            Me.txt_LBL6_ColorConf.Text = 1
            Me.lbl_abc6.Text = "C"
        End If
        '*****************TEXT BOX7**************************************
        If Me.txt_TBfocus.Text = 7 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb7.Text > "" Then
            Me.lbl_tb7.BackColor = Color.Yellow
            Me.txt_LBL7_ColorConf.Text = 1
            Me.lbl_abc7.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 7 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb7.Text > "" Then
            Me.lbl_tb7.BackColor = Color.DodgerBlue
            Me.txt_LBL7_ColorConf.Text = 1
            Me.lbl_abc7.Text = "B"


        End If
        If Me.txt_TBfocus.Text = 7 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb7.Text > "" Then
            Me.lbl_tb7.BackColor = Color.Cyan
            Me.txt_LBL7_ColorConf.Text = 1

            Me.lbl_abc7.Text = "C"
        End If
        '*****************TEXT BOX8**************************************

        If Me.txt_TBfocus.Text = 8 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb8.Text > "" Then
            Me.lbl_tb8.BackColor = Color.Yellow
            Me.txt_LBL8_ColorConf.Text = 1
            Me.lbl_abc8.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 8 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb8.Text > "" Then
            Me.lbl_tb8.BackColor = Color.DodgerBlue
            Me.txt_LBL8_ColorConf.Text = 1
            Me.lbl_abc8.Text = "B"


        End If
        If Me.txt_TBfocus.Text = 8 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb8.Text > "" Then

            Me.lbl_tb8.BackColor = Color.Cyan
            Me.txt_LBL8_ColorConf.Text = 1
            Me.lbl_abc8.Text = "C"
        End If
        '*****************TEXT BOX9**************************************

        If Me.txt_TBfocus.Text = 9 And Me.ComboBox1.SelectedIndex = 1 And Me.txt_tb9.Text > "" Then
            Me.lbl_tb9.BackColor = Color.Yellow
            Me.txt_LBL9_ColorConf.Text = 1
            Me.lbl_abc9.Text = "A"
        End If
        If Me.txt_TBfocus.Text = 9 And Me.ComboBox1.SelectedIndex = 2 And Me.txt_tb9.Text > "" Then
            Me.lbl_tb9.BackColor = Color.DodgerBlue
            Me.txt_LBL9_ColorConf.Text = 1
            Me.lbl_abc9.Text = "B"


        End If
        If Me.txt_TBfocus.Text = 9 And Me.ComboBox1.SelectedIndex = 3 And Me.txt_tb9.Text > "" Then
            Me.lbl_tb9.BackColor = Color.Cyan
            Me.txt_LBL9_ColorConf.Text = 1
            Me.lbl_abc9.Text = "C"

        End If
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub

    Private Sub ComboBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        On Error GoTo ErrHandler
        ' The input panel is closed while a code is being chosen. Focusing any cell text box opens
        ' it again.
        InputPanel1.Enabled = False
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub

    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
        On Error GoTo ErrHandler
        ' CDbl reads the current count from the text box. Empty or non-numeric text raises an
        ' error, the handler shows it and the count stays as it was. For example, "4" becomes 5
        ' and is written back as "5". cmd2 to cmd5 follow the same rule for their own boxes.
        Me.txt_cnt1.Text = CDbl(Me.txt_cnt1.Text) + 1
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub

    Private Sub cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
        On Error GoTo ErrHandler
        Me.txt_cnt2.Text = CDbl(Me.txt_cnt2.Text) + 1
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description

    End Sub

    Private Sub cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3.Click
        On Error GoTo ErrHandler
        Me.txt_cnt3.Text = CDbl(Me.txt_cnt3.Text) + 1
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description

    End Sub

    Private Sub cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        On Error GoTo ErrHandler
        Me.txt_cnt4.Text = CDbl(Me.txt_cnt4.Text) + 1
        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub

    Private Sub cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd5.Click
        On Error GoTo ErrHandler

        Me.txt_cnt5.Text = CDbl(Me.txt_cnt5.Text) + 1

        Exit Sub
ErrHandler:    ' User-defined error handler
        MsgBox(Err.Number & ", " & Err.Description) ' display error num and description
    End Sub

End Class
