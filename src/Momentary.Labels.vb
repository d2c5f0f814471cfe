' The form keeps nine input rows in step with their display labels and runs a confirmation
' checkbox that locks the rows before a start. Each row's text handler copies the typed text into
' its label as it changes. The checkbox handler counts blank rows and greys them. It refuses
' confirmation when all nine rows are blank, or when a row marked "x" in its ColorConf box now
' holds text other than "x". Otherwise it toggles the inputs, cmdStart and ComboBox1 by the box's
' state. Labels_Gray repeats only the greying step, and every routine reports a run-time error in
' a message box and stops there.
Imports Microsoft.WindowsCE.Forms

Partial Public Class Momentary

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change to the text, whether typed or set in code, so the label always shows
    ''' the current row text. If the copy fails, the label keeps its old text and the error number
    ''' and description are shown instead.
    ''' </summary>
    Private Sub txt_tb3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb3.TextChanged
        On Error GoTo myerr
        lbl_tb3.Text = txt_tb3.Text
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Rows 4 to 9 repeat the same mirroring, and each handler is tied to its own text box only
    ''' through its Handles clause.
    ''' </summary>
    Private Sub txt_tb4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb4.TextChanged
        On Error GoTo myerr
        lbl_tb4.Text = txt_tb4.Text
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb5.TextChanged
        On Error GoTo myerr
        lbl_tb5.Text = txt_tb5.Text
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb6.TextChanged
        On Error GoTo myerr
        lbl_tb6.Text = txt_tb6.Text
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb7.TextChanged
        On Error GoTo myerr
        lbl_tb7.Text = txt_tb7.Text
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb8.TextChanged
        On Error GoTo myerr
        lbl_tb8.Text = txt_tb8.Text
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub txt_tb9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tb9.TextChanged
        On Error GoTo myerr
        lbl_tb9.Text = txt_tb9.Text
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Because this handles CheckStateChanged, it runs when the user ticks or clears the box and
    ''' also whenever the code below sets Checked. The checks run in a fixed order, and the first
    ''' refusal ends the run.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
        On Error GoTo myerr
        ' Both arrays have ten slots, 0 to 9, but only 0 to 8 are filled, with row N at index N -
        ' 1. Labels is typed Object, so the BackColor calls below are bound at run time.
        Dim texts(9), Labels(9) As Object
        Dim i As Integer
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
        ' txt_ERR counts the blank rows of this run alone, kept as text.
        txt_ERR.Text = 0
        For i = 0 To 8

            ' Only an exact empty string counts as blank, so a row holding just spaces is treated
            ' as filled.
            If texts(i) = "" Then

                ' CDbl throws on empty or non-numeric text, which jumps to myerr and skips every
                ' step below.
                txt_ERR.Text = CDbl(txt_ERR.Text) + 1

            End If

        Next
        ' Nine blank rows refuse the confirmation: the box is cleared.
        If CDbl(txt_ERR.Text) = 9 Then
            ' Clearing the box raises CheckStateChanged again, so this handler runs nested for the
            ' cleared state before the next line. That nested run counts the blanks afresh, and the
            ' reset below follows it.
            CheckBox1.Checked = False
            txt_ERR.Text = 0
            Exit Sub
        End If
        ' A ColorConf box holding "x" marks a row that was blank at an earlier confirmation. If
        ' that row now holds anything other than "x", confirmation is refused. The test "> """ is
        ' true for any nonempty text, and And evaluates all three parts. Example: row 1 is blank
        ' at the first confirmation and gets marked "x". The user clears the box, types "5" and
        ' ticks again. Now "5" <> "x", "5" > "" and the conf box is "x", so the box is cleared.
        ' Typing "x" instead would pass. The nested run raised by clearing the box meets this same
        ' test and exits here too, so the enable block below is not reached on this path.
        If txt_tb1.Text <> "x" And _
        txt_tb1.Text > "" And txt_LBL1_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb1.BackColor = Color.LightGray
            Exit Sub
        End If
        If txt_tb2.Text <> "x" And _
        txt_tb2.Text > "" And txt_LBL2_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb2.BackColor = Color.LightGray
            Exit Sub
        End If
        If txt_tb3.Text <> "x" And _
        txt_tb3.Text > "" And txt_LBL3_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb3.BackColor = Color.LightGray
            Exit Sub
        End If
        If txt_tb4.Text <> "x" And _
        txt_tb4.Text > "" And txt_LBL4_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb4.BackColor = Color.LightGray
            Exit Sub
        End If

        If txt_tb5.Text <> "x" And _
        txt_tb5.Text > "" And txt_LBL5_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb5.BackColor = Color.LightGray
            Exit Sub
        End If
        If txt_tb6.Text <> "x" And _
        txt_tb6.Text > "" And txt_LBL6_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb6.BackColor = Color.LightGray
            Exit Sub
        End If
        If txt_tb7.Text <> "x" And _
        txt_tb7.Text > "" And txt_LBL7_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb7.BackColor = Color.LightGray
            Exit Sub
        End If
        If txt_tb8.Text <> "x" And _
        txt_tb8.Text > "" And txt_LBL8_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb8.BackColor = Color.LightGray
            Exit Sub
        End If
        If txt_tb9.Text <> "x" And _
        txt_tb9.Text > "" And txt_LBL9_ColorConf.Text = "x" Then
            CheckBox1.Checked = False
            lbl_tb9.BackColor = Color.LightGray
            Exit Sub
        End If
        'If everything is blank in given row, gray label
        If txt_tb1.Text = "" And _
        txt_LBL1_ColorConf.Text <> "" Then
            lbl_tb1.BackColor = Color.LightGray
        End If
        If txt_tb2.Text = "" And _
        txt_LBL2_ColorConf.Text <> "" Then
            lbl_tb2.BackColor = Color.LightGray
        End If

        If txt_tb3.Text = "" And _
        txt_LBL3_ColorConf.Text <> "" Then
            lbl_tb3.BackColor = Color.LightGray
        End If

        If txt_tb4.Text = "" And _
        txt_LBL4_ColorConf.Text <> "" Then
            lbl_tb4.BackColor = Color.LightGray
        End If

        If txt_tb5.Text = "" And _
        txt_LBL5_ColorConf.Text <> "" Then
            lbl_tb5.BackColor = Color.LightGray
        End If

        If txt_tb6.Text = "" And _
        txt_LBL6_ColorConf.Text <> "" Then
            lbl_tb6.BackColor = Color.LightGray
        End If

        If txt_tb7.Text = "" And _
        txt_LBL7_ColorConf.Text <> "" Then
            lbl_tb7.BackColor = Color.LightGray
        End If

        If txt_tb8.Text = "" And _
        txt_LBL8_ColorConf.Text <> "" Then
            lbl_tb8.BackColor = Color.LightGray
        End If

        If txt_tb9.Text = "" And _
        txt_LBL9_ColorConf.Text <> "" Then
            lbl_tb9.BackColor = Color.LightGray
        End If

        ' A blank row whose ColorConf box is empty is greyed and marked "x", which arms the
        ' refusal above for the next confirmation. Together with the block above, every blank row
        ' ends up greyed whatever its ColorConf box held.
        If txt_tb1.Text = "" And _
        txt_LBL1_ColorConf.Text = "" Then
            lbl_tb1.BackColor = Color.LightGray
            txt_LBL1_ColorConf.Text = "x"
        End If
        If txt_tb2.Text = "" And _
         txt_LBL2_ColorConf.Text = "" Then
            lbl_tb2.BackColor = Color.LightGray
            txt_LBL2_ColorConf.Text = "x"
        End If
        If txt_tb3.Text = "" And _
         txt_LBL3_ColorConf.Text = "" Then
            lbl_tb3.BackColor = Color.LightGray
            txt_LBL3_ColorConf.Text = "x"
        End If
        If txt_tb4.Text = "" And _
         txt_LBL4_ColorConf.Text = "" Then
            lbl_tb4.BackColor = Color.LightGray
            txt_LBL4_ColorConf.Text = "x"
        End If
        If txt_tb5.Text = "" And _
         txt_LBL5_ColorConf.Text = "" Then
            lbl_tb5.BackColor = Color.LightGray
            txt_LBL5_ColorConf.Text = "x"
        End If
        If txt_tb6.Text = "" And _
         txt_LBL6_ColorConf.Text = "" Then
            lbl_tb6.BackColor = Color.LightGray
            txt_LBL6_ColorConf.Text = "x"
        End If
        If txt_tb7.Text = "" And _
         txt_LBL7_ColorConf.Text = "" Then
            lbl_tb7.BackColor = Color.LightGray
            txt_LBL7_ColorConf.Text = "x"
        End If
        If txt_tb8.Text = "" And _
         txt_LBL8_ColorConf.Text = "" Then
            lbl_tb8.BackColor = Color.LightGray
            txt_LBL8_ColorConf.Text = "x"
        End If
        If txt_tb9.Text = "" And _
         txt_LBL9_ColorConf.Text = "" Then
            lbl_tb9.BackColor = Color.LightGray
            txt_LBL9_ColorConf.Text = "x"
        End If

        ' This reads the box state left after the checks above. When checked, all nine inputs,
        ' ComboBox1 and InputPanel1 are disabled and cmdStart is enabled. When cleared, the inputs
        ' and ComboBox1 are enabled again and cmdStart is disabled, while InputPanel1 is left as
        ' it is.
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

        ' This runs in both states. If ComboBox1 has no items, setting index 0 raises an error
        ' that jumps to myerr and skips the loop below.
        ComboBox1.SelectedIndex = 0
        ' This uses the texts snapshot taken on entry. Nothing above changes the row texts, so it
        ' greys the same rows the blocks above already greyed.
        For i = 0 To 8

            If texts(i) = "" Then
                Labels(i).BackColor = Color.LightGray
            End If

        Next
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Reads rows 1 to 9 into the same index layout as the confirmation handler, row N at index N -
    ''' 1, and greys the labels of the blank rows.
    ''' </summary>
    Public Sub Labels_Gray()
        On Error GoTo myerr
        Dim texts(9), Labels(9) As Object
        Dim i As Integer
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
        ' Unlike the confirmation handler, this neither counts blanks nor writes the ColorConf
        ' boxes, so calling it changes only label colours. It never turns a grey label back to
        ' another colour.
        For i = 0 To 8

            If texts(i) = "" Then

                Labels(i).BackColor = Color.LightGray
            End If
        Next
        Exit Sub
myerr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

End Class
