' Keeps nine numbered entry boxes on the Frequency form in step with their labels and with the
' CheckBox1 switch that locks them for a run. Typing in boxes 3 to 9 copies the text into the
' paired label. Focusing boxes 1 to 4 shows the input panel, records the box number in txt_TBfocus
' and clears that box's ColorConf flag. The txt_LBLn_ColorConf boxes hold an "x" flag and txt_ERR
' holds a running count, both as text, and CheckBox1's handler reads them to decide whether
' checking is allowed. cmd_DefaultAll_Click returns the form to its idle state, and every handler
' reports runtime errors in a message box.
Imports Microsoft.WindowsCE.Forms

Partial Public Class Frequency
    Inherits System.Windows.Forms.Form

#Region "txtbox on change"


    ''' <summary>
    ''' Mirrors each change into lbl_tb3 so the label follows the box as the user types; boxes 4 to
    ''' 9 below repeat the same pattern with their own label.
    ''' </summary>
    Private Sub txt_tb3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb3.TextChanged
        On Error GoTo Err_Handler


        lbl_tb3.Text = txt_tb3.Text

        Exit Sub

Err_Handler:



        ' On any runtime error control jumps here, so the label update is abandoned and the user
        ' sees the error number and text instead.
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb4.TextChanged
        On Error GoTo Err_Handler


        lbl_tb4.Text = txt_tb4.Text

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb5.TextChanged
        On Error GoTo Err_Handler


        lbl_tb5.Text = txt_tb5.Text

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb6.TextChanged
        On Error GoTo Err_Handler

        lbl_tb6.Text = txt_tb6.Text

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb7.TextChanged
        On Error GoTo Err_Handler


        lbl_tb7.Text = txt_tb7.Text

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb8.TextChanged
        On Error GoTo Err_Handler


        lbl_tb8.Text = txt_tb8.Text

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb9.TextChanged
        On Error GoTo Err_Handler

        lbl_tb9.Text = txt_tb9.Text

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
#End Region

#Region "CheckBox"


    ''' <summary>
    ''' Decides whether the nine boxes may be locked for a run. It snapshots the texts, counts the
    ''' empty ones and rejects an all-empty set. It then flags and grays the empty boxes and refuses
    ''' the check if any filled box lacks its ColorConf flag. Only after all of that does it lock or
    ''' unlock the controls according to the current Checked value; each early uncheck below
    ''' re-enters the same way as at the all-empty exit.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
        On Error GoTo Err_Handler


        Dim texts() As [Object]
        Dim Labels() As [Object]
        Dim i As Integer

        ' txt_ERR serves as the empty-box counter, stored as text; the integer 0 becomes "0".
        txt_ERR.Text = 0

        ' ReDim (9) makes ten slots, but only indices 0 to 8 are filled and read, pairing each
        ' box's text with its label at the same index.
        ReDim texts(9)
        texts(0) = txt_tb1.Text
        texts(1) = txt_tb2.Text
        texts(2) = txt_tb3.Text
        texts(3) = txt_tb4.Text
        texts(4) = txt_tb5.Text
        texts(5) = txt_tb6.Text
        texts(6) = txt_tb7.Text
        texts(7) = txt_tb8.Text
        texts(8) = txt_tb9.Text
        ReDim Labels(9)
        Labels(0) = lbl_tb1
        Labels(1) = lbl_tb2
        Labels(2) = lbl_tb3
        Labels(3) = lbl_tb4
        Labels(4) = lbl_tb5
        Labels(5) = lbl_tb6
        Labels(6) = lbl_tb7
        Labels(7) = lbl_tb8
        Labels(8) = lbl_tb9

        For i = 0 To 8

            ' Counts empty boxes against the snapshot; with only tb2 filled, for example, the
            ' count reaches 8, so the all-empty branch below is skipped.
            If texts(i) = "" Then
                txt_ERR.Text = CStr(CDbl(txt_ERR.Text) + 1)
            End If


        Next
        ' Nine means no box has text. The message appears only while the user is checking the box,
        ' not on the re-entered unchecked pass.
        If CDbl(txt_ERR.Text) = 9 Then
            If CheckBox1.Checked = True Then MsgBox("You must specify at least one target A,B,C.")
            ' Setting Checked to False raises CheckStateChanged again, so this handler re-enters
            ' and runs its unchecked pass, with no message, before the Exit Sub below returns.
            CheckBox1.Checked = False

            txt_ERR.Text = 0

            Exit Sub
        Else

        End If

        ' An empty box whose flag is clear gets its label grayed and its flag set to "x", so it
        ' cannot block the check in the next group.
        If txt_tb1.Text = "" And txt_LBL1_ColorConf.Text = "" Then
            lbl_tb1.BackColor = System.Drawing.Color.LightGray
            txt_LBL1_ColorConf.Text = "x"
        End If

        If txt_tb2.Text = "" And txt_LBL2_ColorConf.Text = "" Then
            lbl_tb2.BackColor = System.Drawing.Color.LightGray
            txt_LBL2_ColorConf.Text = "x"
        End If

        If txt_tb3.Text = "" And txt_LBL3_ColorConf.Text = "" Then
            lbl_tb3.BackColor = System.Drawing.Color.LightGray
            txt_LBL3_ColorConf.Text = "x"
        End If

        If txt_tb4.Text = "" And txt_LBL4_ColorConf.Text = "" Then
            lbl_tb4.BackColor = System.Drawing.Color.LightGray
            txt_LBL4_ColorConf.Text = "x"
        End If

        If txt_tb5.Text = "" And txt_LBL5_ColorConf.Text = "" Then
            lbl_tb5.BackColor = System.Drawing.Color.LightGray
            txt_LBL5_ColorConf.Text = "x"
        End If

        If txt_tb6.Text = "" And txt_LBL6_ColorConf.Text = "" Then
            lbl_tb6.BackColor = System.Drawing.Color.LightGray
            txt_LBL6_ColorConf.Text = "x"
        End If

        If txt_tb7.Text = "" And txt_LBL7_ColorConf.Text = "" Then
            lbl_tb7.BackColor = System.Drawing.Color.LightGray
            txt_LBL7_ColorConf.Text = "x"
        End If

        If txt_tb8.Text = "" And txt_LBL8_ColorConf.Text = "" Then
            lbl_tb8.BackColor = System.Drawing.Color.LightGray
            txt_LBL8_ColorConf.Text = "x"
        End If

        If txt_tb9.Text = "" And txt_LBL9_ColorConf.Text = "" Then
            lbl_tb9.BackColor = System.Drawing.Color.LightGray
            txt_LBL9_ColorConf.Text = "x"
        End If

        ' Any non-empty string compares greater than "", so this fires for a filled box whose flag
        ' is clear, such as box 1 after its GotFocus handler cleared the flag. The check is undone
        ' and nothing is locked.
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

        ' Checked is read only after the guards, so this branch reflects the state the user set.
        ' Unchecking unlocks the boxes and combo box and disables cmdStart, but leaves the input
        ' panel alone until a box's GotFocus handler enables it.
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

        ' Runs in both branches, so the combo box goes back to its first item whenever the check
        ' state settles.
        ComboBox1.SelectedIndex = 0

        ' Uses the snapshot taken on entry, so it grays exactly the labels whose boxes were empty
        ' when the handler started and leaves the colors of filled boxes' labels untouched.
        For i = 0 To 8
            If texts(i) = "" Then
                Labels(i).BackColor = System.Drawing.Color.LightGray
            Else

            End If


        Next


        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

#End Region

#Region "Buttons"
    ''' <summary>
    ''' Grays the label of every box that is currently empty and leaves the rest unchanged; the
    ''' GotFocus handlers call it after clearing one box's flag.
    ''' </summary>
    Public Sub Labels_Gray()
        On Error GoTo Err_Handler


        Dim texts() As [Object]
        Dim Labels() As [Object]
        Dim i As Integer

        ReDim texts(9)
        ReDim Labels(9)

        texts(0) = txt_tb1.Text
        texts(1) = txt_tb2.Text
        texts(2) = txt_tb3.Text
        texts(3) = txt_tb4.Text
        texts(4) = txt_tb5.Text
        texts(5) = txt_tb6.Text
        texts(6) = txt_tb7.Text
        texts(7) = txt_tb8.Text
        texts(8) = txt_tb9.Text
        Labels(0) = lbl_tb1
        Labels(1) = lbl_tb2
        Labels(2) = lbl_tb3
        Labels(3) = lbl_tb4
        Labels(4) = lbl_tb5
        Labels(5) = lbl_tb6
        Labels(6) = lbl_tb7
        Labels(7) = lbl_tb8
        Labels(8) = lbl_tb9

        For i = 0 To 8

            If texts(i) = "" Then
                Labels(i).BackColor = System.Drawing.Color.LightGray
            End If

        Next


        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Returns the form to its idle state: run buttons reset, counters back to 1, 1 and 10, Panel2
    ''' moved to (0, 24), boxes cleared and unlocked, labels gray, and cmd1 to cmd9 hidden.
    ''' </summary>
    Private Sub cmd_DefaultAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DefaultAll.Click
        On Error GoTo Err_Handler

        Dim texts() As [Object]
        Dim i As Integer


        cmdReset.Enabled = False
        cmdStop.Enabled = False
        cmdStart.Visible = True
        cmdPause.Visible = False
        cmdPause.Enabled = True
        cmdPause.BackColor = System.Drawing.Color.LightBlue
        Panel2.Location = New System.Drawing.Point(0, 24)
        lbl_BlockCount.Text = 1
        lbl_IntCount.Text = 1
        lblCountDown.Text = 10
        CheckBox1.Enabled = True
        ComboBox1.Enabled = True

        ' Unchecking here raises CheckStateChanged if the box was checked. That pass still sees
        ' the old texts, because the boxes are cleared only afterwards. cmdStart is then disabled
        ' whatever the handler did.
        CheckBox1.Checked = False
        cmdStart.Enabled = False

        txt_tb1.Enabled = True
        txt_tb2.Enabled = True
        txt_tb3.Enabled = True
        txt_tb4.Enabled = True
        txt_tb5.Enabled = True
        txt_tb6.Enabled = True
        txt_tb7.Enabled = True
        txt_tb8.Enabled = True
        txt_tb9.Enabled = True

        ' The freshly allocated elements are Nothing, so the assignments below empty all nine
        ' boxes, which raises TextChanged and clears labels 3 to 9 through the mirror handlers.
        ReDim texts(9)

        txt_tb1.Text = texts(0)
        txt_tb2.Text = texts(1)
        txt_tb3.Text = texts(2)
        txt_tb4.Text = texts(3)
        txt_tb5.Text = texts(4)
        txt_tb6.Text = texts(5)
        txt_tb7.Text = texts(6)
        txt_tb8.Text = texts(7)
        txt_tb9.Text = texts(8)
        For i = 0 To 8

            texts(i) = ""

        Next

        Clear_txt_cnt()

        Enable_cmd()
        ComboBox1.Enabled = True
        ' Grays every label unconditionally, since all boxes are now empty.
        lbl_tb1.BackColor = System.Drawing.Color.LightGray
        lbl_tb2.BackColor = System.Drawing.Color.LightGray
        lbl_tb3.BackColor = System.Drawing.Color.LightGray
        lbl_tb4.BackColor = System.Drawing.Color.LightGray
        lbl_tb5.BackColor = System.Drawing.Color.LightGray
        lbl_tb6.BackColor = System.Drawing.Color.LightGray
        lbl_tb7.BackColor = System.Drawing.Color.LightGray
        lbl_tb8.BackColor = System.Drawing.Color.LightGray
        lbl_tb9.BackColor = System.Drawing.Color.LightGray
        cmd1.Visible = False
        cmd2.Visible = False
        cmd3.Visible = False
        cmd4.Visible = False
        cmd5.Visible = False
        cmd6.Visible = False
        cmd7.Visible = False
        cmd8.Visible = False
        cmd9.Visible = False

        ' Leaves the empty-box counter at zero for the next CheckBox1 pass.
        txt_ERR.Text = 0


        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
#End Region

#Region "txtbox focus"


    ''' <summary>
    ''' Prepares box 1 for editing. It enables the input panel, stores 1 in txt_TBfocus, resets the
    ''' combo box to its first item, and clears this box's flag so that a later check of CheckBox1
    ''' is refused while the box holds text. Boxes 2 to 4 follow the same steps with their own
    ''' numbers.
    ''' </summary>
    Private Sub txt_tb1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb1.GotFocus
        On Error GoTo Err_Handler

        InputPanel1.Enabled = True
        txt_TBfocus.Text = 1
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL1_ColorConf.Text = ""

        ' Grays this label even when the box has text; Labels_Gray then grays the labels of all
        ' empty boxes.
        lbl_tb1.BackColor = System.Drawing.Color.LightGray
        Labels_Gray()

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb2.GotFocus
        On Error GoTo Err_Handler

        InputPanel1.Enabled = True
        txt_TBfocus.Text = 2
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL2_ColorConf.Text = ""

        lbl_tb2.BackColor = System.Drawing.Color.LightGray

        Labels_Gray()

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb3.GotFocus
        On Error GoTo Err_Handler

        InputPanel1.Enabled = True
        txt_TBfocus.Text = 3
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL3_ColorConf.Text = ""

        lbl_tb3.BackColor = System.Drawing.Color.LightGray
        Labels_Gray()

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps for box 4; txt_TBfocus becomes 4, and only this box's flag is cleared.
    ''' </summary>
    Private Sub txt_tb4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb4.GotFocus
        On Error GoTo Err_Handler

        InputPanel1.Enabled = True
        txt_TBfocus.Text = 4
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL4_ColorConf.Text = ""

        lbl_tb4.BackColor = System.Drawing.Color.LightGray
        Labels_Gray()

        Exit Sub

Err_Handler:



        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

#End Region
End Class
