' Copies nine target text boxes into their paired labels, and lets CheckBox1 switch the nine
' targets between a locked state, in which cmdStart is enabled, and an editable state. State is
' kept as text on form controls: txt_ERR counts the empty targets, each txt_LBLn_ColorConf holds a
' mark for its target, lblCountUp is read as a number, and txt_TBfocus records which target last
' had focus. CheckBox1_CheckStateChanged allows the locked state only when at least one target is
' filled and every filled target has a mark. Focusing a target clears that target's mark, so it
' must be marked again before the targets can be locked. cmd_DefaultAll_Click puts every control
' back to its starting values, and every method catches runtime errors and shows them in a message
' box.
Partial Public Class Duration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each edit copies the box's text into its paired label, so the label tracks what was typed.
    ''' </summary>
    Private Sub txt_tb7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb7.TextChanged
        On Error GoTo Err_txt_tb7_TextChanged
        lbl_tb7.Text = txt_tb7.Text
        Exit Sub
Err_txt_tb7_TextChanged:
        ' A runtime error is shown in a message box as its number and description, and the handler
        ' then ends without passing the error on.
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb8.TextChanged
        On Error GoTo Err_txt_tb8_TextChanged
        lbl_tb8.Text = txt_tb8.Text
        Exit Sub
Err_txt_tb8_TextChanged:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb9.TextChanged
        On Error GoTo Err_txt_tb9_TextChanged
        lbl_tb9.Text = txt_tb9.Text
        Exit Sub
Err_txt_tb9_TextChanged:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub


    ''' <summary>
    ''' Runs on every state change of CheckBox1, including changes made by this handler itself and
    ''' by cmd_DefaultAll_Click, and decides whether the nine targets are locked (checked) or
    ''' editable (unchecked).
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
        On Error GoTo Err_CheckBox1_CheckStateChanged
        Dim i As Integer
        ' txt_ERR.Text holds the count of empty targets; it is counted up through implicit
        ' conversion, e.g. "0" + 1 gives 1, which is stored back as "1".
        txt_ERR.Text = 0
        ' Snapshot of the nine target texts taken before anything below changes; the graying loop
        ' at the end uses this snapshot, not the live boxes.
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
        ' Labels(i) is the label paired with texts(i), so a single index links a target box to its
        ' label.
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

        ' Example: if only tb1 and tb4 are filled, seven boxes are empty, txt_ERR ends at 7, and
        ' the all-empty branch below is skipped.
        For i = 0 To 8
            If texts(i) = "" Then
                txt_ERR.Text = txt_ERR.Text + 1
            End If
        Next

        ' With all nine targets empty there is nothing to lock, so the box is forced off; the
        ' message shows only on the user's attempt to check, not on the unchecked pass that
        ' follows.
        If txt_ERR.Text = 9 Then
            If CheckBox1.Checked = True Then MsgBox("You must specify at least one target A,B,C.")
            ' Unchecking here raises CheckStateChanged again, so this whole handler runs once more
            ' with the box unchecked, and no message, before this call returns.
            CheckBox1.Checked = False
            Exit Sub
        End If

        ' When lblCountUp is 0 this step is skipped; otherwise each empty target whose mark is
        ' still blank gets a gray label and the mark "x".
        If lblCountUp.Text = 0 Then
        Else
            If txt_ERR.Text = 9 Then
            Else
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
            End If
        End If


        ' Any non-empty string compares greater than "", so each test means the target is filled
        ' but has no mark; the first such target turns the box off, which raises this event again
        ' if it was on, and the handler stops there.
        If txt_tb1.Text > "" And txt_LBL1_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb2.Text > "" And txt_LBL2_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb3.Text > "" And txt_LBL3_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb4.Text > "" And txt_LBL4_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb5.Text > "" And txt_LBL5_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb6.Text > "" And txt_LBL6_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb7.Text > "" And txt_LBL7_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb8.Text > "" And txt_LBL8_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf txt_tb9.Text > "" And txt_LBL9_ColorConf.Text = "" Then
            CheckBox1.Checked = False
            Exit Sub
        ElseIf CheckBox1.Checked = True Then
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
            ' Unchecked state: targets become editable again, Start is disabled and ComboBox1 is
            ' enabled; InputPanel1 is left as it was.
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

        ' Both branches reset ComboBox1 to its first item.
        ComboBox1.SelectedIndex = 0

        ' Once Start is enabled the check box is disabled, so the locked state cannot be undone
        ' here; cmd_DefaultAll_Click enables it again.
        If cmdStart.Enabled = True Then
            CheckBox1.Enabled = False
        End If

        ' Grays the label of each target that was empty when this handler began, whatever
        ' lblCountUp or the marks hold.
        For i = 0 To 8
            If texts(i) = "" Then
                Labels(i).BackColor = Color.LightGray
            End If
        Next

        ' CheckBox_Set runs last, after the lock state and the label colors are settled.
        CheckBox_Set()

        Exit Sub
Err_CheckBox1_CheckStateChanged:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Called by each target GotFocus handler right after that handler sets its own target's label
    ''' to gray.
    ''' </summary>
    Public Sub Labels_Gray()
        On Error GoTo Err_Labels_Gray
        Dim i As Integer
        Dim BackColors(9) As Object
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
        BackColors(0) = lbl_tb1.BackColor
        BackColors(1) = lbl_tb2.BackColor
        BackColors(2) = lbl_tb3.BackColor
        BackColors(3) = lbl_tb4.BackColor
        BackColors(4) = lbl_tb5.BackColor
        BackColors(5) = lbl_tb6.BackColor
        BackColors(6) = lbl_tb7.BackColor
        BackColors(7) = lbl_tb8.BackColor
        BackColors(8) = lbl_tb9.BackColor

        For i = 0 To 8
            BackColors(i) = Color.LightGray
        Next
        Exit Sub
Err_Labels_Gray:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Returns the form to its starting state: counter, pause color, check boxes, labels, targets,
    ''' buttons, totals and time labels.
    ''' </summary>
    Private Sub cmd_DefaultAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_DefaultAll.Click
        On Error GoTo Err_cmd_DefaultAll_Click
        ' lblCountUp is zeroed before CheckBox1 is unchecked, so if that uncheck raises
        ' CheckStateChanged, the handler skips its pre-graying step while the targets still hold
        ' their old text.
        lblCountUp.Text = 0
        txt_PauseColor.Text = 0
        ' Enables CheckBox1 again, since CheckStateChanged disables it once Start is enabled.
        CheckBox1.Enabled = True
        CheckBox1.Checked = False
        Clear_CheckBoxes()
        CheckBox_Disable()
        ' Each per-target check box is colored red.
        chk_tb1.BackColor = Color.Red
        chk_tb2.BackColor = Color.Red
        chk_tb3.BackColor = Color.Red
        chk_tb4.BackColor = Color.Red
        chk_tb5.BackColor = Color.Red
        chk_tb6.BackColor = Color.Red
        chk_tb7.BackColor = Color.Red
        chk_tb8.BackColor = Color.Red
        chk_tb9.BackColor = Color.Red

        lbl_tb1.BackColor = Color.LightGray
        lbl_tb2.BackColor = Color.LightGray
        lbl_tb3.BackColor = Color.LightGray
        lbl_tb4.BackColor = Color.LightGray
        lbl_tb5.BackColor = Color.LightGray
        lbl_tb6.BackColor = Color.LightGray
        lbl_tb7.BackColor = Color.LightGray
        lbl_tb8.BackColor = Color.LightGray
        lbl_tb9.BackColor = Color.LightGray

        txt_tb1.Enabled = True
        txt_tb2.Enabled = True
        txt_tb3.Enabled = True
        txt_tb4.Enabled = True
        txt_tb5.Enabled = True
        txt_tb6.Enabled = True
        txt_tb7.Enabled = True
        txt_tb8.Enabled = True
        txt_tb9.Enabled = True

        lbl_tb1.Text = ""
        lbl_tb2.Text = ""
        lbl_tb3.Text = ""
        lbl_tb4.Text = ""
        lbl_tb5.Text = ""
        lbl_tb6.Text = ""
        lbl_tb7.Text = ""
        lbl_tb8.Text = ""
        lbl_tb9.Text = ""

        ' Clearing a target also raises its TextChanged handler, which copies the empty text to
        ' the paired label.
        txt_tb1.Text = ""
        txt_tb2.Text = ""
        txt_tb3.Text = ""
        txt_tb4.Text = ""
        txt_tb5.Text = ""
        txt_tb6.Text = ""
        txt_tb7.Text = ""
        txt_tb8.Text = ""
        txt_tb9.Text = ""

        ' Start is shown but stays disabled until CheckBox1 is checked with valid targets; Pause
        ' is hidden and its color set back to light blue.
        cmdStart.Visible = True
        cmdStart.Enabled = False

        cmdPause.Visible = False
        cmdPause.BackColor = Color.LightBlue

        ' Numeric resets assign 0, which is stored as the text "0" through implicit conversion and
        ' read back as a number elsewhere.
        tb1_tot.Text = 0
        tb2_tot.Text = 0
        tb3_tot.Text = 0
        tb4_tot.Text = 0
        tb5_tot.Text = 0
        tb6_tot.Text = 0
        tb7_tot.Text = 0
        tb8_tot.Text = 0
        tb9_tot.Text = 0

        lbl_sec.Text = 0
        lbl_tensec.Text = 0
        lbl_min.Text = 0
        lbl_tenmin.Text = 0
        lbl_hr.Text = 0

        txt_Atot.Text = 0
        txt_Btot.Text = 0
        txt_Ctot.Text = 0
        Exit Sub
Err_cmd_DefaultAll_Click:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Focusing target 1 stores 1 in txt_TBfocus and enables the input panel and combo box, which
    ''' CheckStateChanged disables while the targets are locked.
    ''' </summary>
    Private Sub txt_tb1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb1.GotFocus
        On Error GoTo Err_txt_tb1_GotFocus
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 1
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True

        ' With its mark blank, a filled tb1 makes CheckStateChanged turn CheckBox1 off until the
        ' mark is set again.
        txt_LBL1_ColorConf.Text = ""
        lbl_tb1.BackColor = Color.LightGray

        Labels_Gray()
        Exit Sub
Err_txt_tb1_GotFocus:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Same steps as the tb1 handler, for target 2, with txt_TBfocus set to 2.
    ''' </summary>
    Private Sub txt_tb2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb2.GotFocus
        On Error GoTo Err_txt_tb2_GotFocus
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 2
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True

        ' Clearing target 2's mark means a filled tb2 blocks the locked state until the mark is
        ' set again.
        txt_LBL2_ColorConf.Text = ""
        lbl_tb2.BackColor = Color.LightGray

        Labels_Gray()
        Exit Sub
Err_txt_tb2_GotFocus:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as the tb1 handler, for target 3, with txt_TBfocus set to 3.
    ''' </summary>
    Private Sub txt_tb3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb3.GotFocus
        On Error GoTo Err_txt_tb3_GotFocus
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 3
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True

        txt_LBL3_ColorConf.Text = ""
        lbl_tb3.BackColor = Color.LightGray

        Labels_Gray()
        Exit Sub
Err_txt_tb3_GotFocus:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

    ''' <summary>
    ''' Same steps as the tb1 handler, for target 4, with txt_TBfocus set to 4.
    ''' </summary>
    Private Sub txt_tb4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb4.GotFocus
        On Error GoTo Err_txt_tb4_GotFocus
        InputPanel1.Enabled = True
        txt_TBfocus.Text = 4
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True

        ' Target 4's mark is cleared and its label grayed before Labels_Gray runs, as in the other
        ' focus handlers.
        txt_LBL4_ColorConf.Text = ""
        lbl_tb4.BackColor = Color.LightGray

        Labels_Gray()
        Exit Sub
Err_txt_tb4_GotFocus:
        MsgBox(Err.Number & ", " & Err.Description)

    End Sub

End Class
