Partial Public Class Momentary
    Inherits System.Windows.Forms.Form


#Region " Modify Power State Code "


#Region " Power Constants "
    ''' <summary>
    ''' The values follow the Windows CE device power states. D0 is full power and D4 is off.
    ''' PwrDeviceUnspecified (-1) and PwrDeviceMaximum (5) mark the bounds and are not states
    ''' themselves.
    ''' </summary>
    Private Enum PowerState
        ''' <summary>
        ''' Each member has an explicit value equal to the matching Windows CE device power state
        ''' number, so converting a member to Integer gives that number directly.
        ''' </summary>
        PwrDeviceUnspecified = -1
        D0 = 0
        D1 = 1
        D2 = 2
        D3 = 3
        D4 = 4
        PwrDeviceMaximum = 5
    End Enum
#End Region


#End Region


    ''' <summary>
    ''' Applies the picked category to the entry whose number (1 to 9) is held in txt_TBfocus. Index
    ''' 1 gives yellow and code A, 2 gives DodgerBlue and B, and 3 gives Cyan and C. Index 0, any
    ''' other index and any other focus number change nothing.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Any runtime error skips the remaining lines and reports through the message box. Lines
        ' already run keep their effect.
        On Error GoTo GetErr

        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 1 And Me.ComboBox1.SelectedIndex = 1 And txt_tb1.Text > "" Then lbl_tb1.BackColor = Color.Yellow : txt_LBL1_ColorConf.Text = "A"
        ' Each line uses And, not AndAlso, so all three conditions are always evaluated, and CDbl
        ' runs on every line. Empty or non-numeric focus text raises an error on the first line,
        ' and the handler then skips the rest, so no entry changes. txt_tb1.Text > "" is a string
        ' comparison that is true for any non-empty name, so an unnamed entry keeps its colour.
        ' Both statements after the colon belong to the Then branch, so the colour and the code
        ' letter are always set together.
        If CDbl(txt_TBfocus.Text) = 1 And Me.ComboBox1.SelectedIndex = 2 And txt_tb1.Text > "" Then lbl_tb1.BackColor = Color.DodgerBlue : txt_LBL1_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 1 And Me.ComboBox1.SelectedIndex = 3 And txt_tb1.Text > "" Then lbl_tb1.BackColor = Color.Cyan : txt_LBL1_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 2 And Me.ComboBox1.SelectedIndex = 1 And txt_tb2.Text > "" Then lbl_tb2.BackColor = Color.Yellow : txt_LBL2_ColorConf.Text = "A"
        ' Example: with focus text "2", index 2 and txt_tb2 holding a name, only this line
        ' matches, so lbl_tb2 turns DodgerBlue and txt_LBL2_ColorConf becomes "B". Picking index 3
        ' later overwrites this with Cyan and "C".
        If CDbl(txt_TBfocus.Text) = 2 And Me.ComboBox1.SelectedIndex = 2 And txt_tb2.Text > "" Then lbl_tb2.BackColor = Color.DodgerBlue : txt_LBL2_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 2 And Me.ComboBox1.SelectedIndex = 3 And txt_tb2.Text > "" Then lbl_tb2.BackColor = Color.Cyan : txt_LBL2_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 3 And Me.ComboBox1.SelectedIndex = 1 And txt_tb3.Text > "" Then lbl_tb3.BackColor = Color.Yellow : txt_LBL3_ColorConf.Text = "A"
        ' Each entry's three lines read its own txt_tbN and write its own lbl_tbN and
        ' txt_LBLN_ColorConf. When copying a block for another entry, change the number in all
        ' three names on every line, or one entry's pick lands on another entry. The three lines
        ' for one entry can't both match, because SelectedIndex holds only one value.
        If CDbl(txt_TBfocus.Text) = 3 And Me.ComboBox1.SelectedIndex = 2 And txt_tb3.Text > "" Then lbl_tb3.BackColor = Color.DodgerBlue : txt_LBL3_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 3 And Me.ComboBox1.SelectedIndex = 3 And txt_tb3.Text > "" Then lbl_tb3.BackColor = Color.Cyan : txt_LBL3_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 4 And Me.ComboBox1.SelectedIndex = 1 And txt_tb4.Text > "" Then lbl_tb4.BackColor = Color.Yellow : txt_LBL4_ColorConf.Text = "A"
        If CDbl(txt_TBfocus.Text) = 4 And Me.ComboBox1.SelectedIndex = 2 And txt_tb4.Text > "" Then lbl_tb4.BackColor = Color.DodgerBlue : txt_LBL4_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 4 And Me.ComboBox1.SelectedIndex = 3 And txt_tb4.Text > "" Then lbl_tb4.BackColor = Color.Cyan : txt_LBL4_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 5 And Me.ComboBox1.SelectedIndex = 1 And txt_tb5.Text > "" Then lbl_tb5.BackColor = Color.Yellow : txt_LBL5_ColorConf.Text = "A"
        If CDbl(txt_TBfocus.Text) = 5 And Me.ComboBox1.SelectedIndex = 2 And txt_tb5.Text > "" Then lbl_tb5.BackColor = Color.DodgerBlue : txt_LBL5_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 5 And Me.ComboBox1.SelectedIndex = 3 And txt_tb5.Text > "" Then lbl_tb5.BackColor = Color.Cyan : txt_LBL5_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 6 And Me.ComboBox1.SelectedIndex = 1 And txt_tb6.Text > "" Then lbl_tb6.BackColor = Color.Yellow : txt_LBL6_ColorConf.Text = "A"
        If CDbl(txt_TBfocus.Text) = 6 And Me.ComboBox1.SelectedIndex = 2 And txt_tb6.Text > "" Then lbl_tb6.BackColor = Color.DodgerBlue : txt_LBL6_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 6 And Me.ComboBox1.SelectedIndex = 3 And txt_tb6.Text > "" Then lbl_tb6.BackColor = Color.Cyan : txt_LBL6_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 7 And Me.ComboBox1.SelectedIndex = 1 And txt_tb7.Text > "" Then lbl_tb7.BackColor = Color.Yellow : txt_LBL7_ColorConf.Text = "A"
        If CDbl(txt_TBfocus.Text) = 7 And Me.ComboBox1.SelectedIndex = 2 And txt_tb7.Text > "" Then lbl_tb7.BackColor = Color.DodgerBlue : txt_LBL7_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 7 And Me.ComboBox1.SelectedIndex = 3 And txt_tb7.Text > "" Then lbl_tb7.BackColor = Color.Cyan : txt_LBL7_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 8 And Me.ComboBox1.SelectedIndex = 1 And txt_tb8.Text > "" Then lbl_tb8.BackColor = Color.Yellow : txt_LBL8_ColorConf.Text = "A"
        If CDbl(txt_TBfocus.Text) = 8 And Me.ComboBox1.SelectedIndex = 2 And txt_tb8.Text > "" Then lbl_tb8.BackColor = Color.DodgerBlue : txt_LBL8_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 8 And Me.ComboBox1.SelectedIndex = 3 And txt_tb8.Text > "" Then lbl_tb8.BackColor = Color.Cyan : txt_LBL8_ColorConf.Text = "C"
        '*****************************************************************************
        If CDbl(txt_TBfocus.Text) = 9 And Me.ComboBox1.SelectedIndex = 1 And txt_tb9.Text > "" Then lbl_tb9.BackColor = Color.Yellow : txt_LBL9_ColorConf.Text = "A"
        If CDbl(txt_TBfocus.Text) = 9 And Me.ComboBox1.SelectedIndex = 2 And txt_tb9.Text > "" Then lbl_tb9.BackColor = Color.DodgerBlue : txt_LBL9_ColorConf.Text = "B"
        If CDbl(txt_TBfocus.Text) = 9 And Me.ComboBox1.SelectedIndex = 3 And txt_tb9.Text > "" Then lbl_tb9.BackColor = Color.Cyan : txt_LBL9_ColorConf.Text = "C"
        '*****************************************************************************

        Exit Sub
GetErr:
        ' Shows the error number and description joined by a comma. The handler then ends without
        ' retrying the assignment.
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub


    Private Sub ComboBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        On Error GoTo GetErr

        ' Disables the soft input panel when the category list takes focus. This handler only ever
        ' turns it off.
        Me.InputPanel1.Enabled = False

        ' Exit Sub ends the normal path before the GetErr label. Without it, every call would fall
        ' into the handler and show a message box with error number 0.
        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub


    ''' <summary>
    ''' The Integer 1 is converted to the text "1". The box text is set only when checking.
    ''' Unchecking leaves "1" in place, so once set the text stays "1".
    ''' </summary>
    Private Sub chk_tb1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb1.CheckStateChanged
        ' Changing Text inside this handler doesn't change the check state, so the handler doesn't
        ' fire itself again.
        On Error GoTo GetErr

        ' Any earlier caption on the box is replaced by "1" the first time it is checked.
        If chk_tb1.Checked = True Then chk_tb1.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same rule as chk_tb1: checking sets the text to "1", and unchecking leaves it.
    ''' </summary>
    Private Sub chk_tb2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb2.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb2.Checked = True Then chk_tb2.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' This handler and the six after it, for chk_tb4 to chk_tb9, follow the chk_tb1 rule: checking
    ''' sets the caption to "1", and unchecking leaves it as it is.
    ''' </summary>
    Private Sub chk_tb3_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb3.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb3.Checked = True Then chk_tb3.Text = 1
        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb4_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb4.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb4.Checked = True Then chk_tb4.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb5_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb5.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb5.Checked = True Then chk_tb5.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb6_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb6.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb6.Checked = True Then chk_tb6.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb7_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb7.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb7.Checked = True Then chk_tb7.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb8_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb8.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb8.Checked = True Then chk_tb8.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    Private Sub chk_tb9_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb9.CheckStateChanged
        On Error GoTo GetErr

        If chk_tb9.Checked = True Then chk_tb9.Text = 1

        Exit Sub
GetErr:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' The panel's EnabledChanged event is wired here, but the body is empty, so enabling or
    ''' disabling InputPanel1 runs no extra code in this class.
    ''' </summary>
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
    End Sub

End Class
