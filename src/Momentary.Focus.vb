' Resets the Momentary form's entry screen, tracks which of nine text boxes has focus, holds a
' backlight power requirement, and opens the Home form. cmd_DefaultAll_Click puts the counters,
' buttons, text boxes, labels and color markers back to their starting values. Each
' txt_tbN_GotFocus handler does the same steps for its own box. Activate and Release share the
' handle field: Activate stores the handle it gets, and Release frees it and zeroes it. Every
' method catches its errors with On Error GoTo and shows the error number and description in a
' message box before exiting.
Imports System.Windows.Forms
Imports Microsoft.WindowsCE.Forms
Imports Microsoft.VisualBasic.DateAndTime
Imports System.text
Imports System.Drawing


Partial Public Class Momentary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the screen to its start state: Start and Reset are disabled and Stop is hidden,
    ''' Pause is shown, the counters are reset and every entry box is emptied and enabled.
    ''' </summary>
    Private Sub cmd_DefaultAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DefaultAll.Click
        On Error GoTo ErrCatch

        cmdReset.Enabled = False

        cmdStop.Enabled = False
        cmdStart.Visible = True
        cmdPause.Visible = False
        cmdPause.Enabled = True
        cmdPause.BackColor = Color.LightBlue
        ' Panel2 is moved back to x 0, y 24.
        Panel2.Location = New System.Drawing.Point(0, 24)
        ' Integers are assigned to Text through Visual Basic's implicit conversion, so the labels
        ' read "1", "1" and "10" and the error box reads "0".
        lbl_BlockCount.Text = 1
        lbl_IntCount.Text = 1
        lblCountDown.Text = 10

        CheckBox1.Enabled = True
        ComboBox1.Enabled = True

        CheckBox1.Checked = False
        cmdStart.Enabled = False

        txt_ERR.Text = 0
        txt_tb1.Enabled = True
        txt_tb2.Enabled = True
        txt_tb3.Enabled = True
        txt_tb4.Enabled = True
        txt_tb5.Enabled = True
        txt_tb6.Enabled = True
        txt_tb7.Enabled = True
        txt_tb8.Enabled = True
        txt_tb9.Enabled = True


        ' The array elements are Nothing when they are read here, so setting Text from them leaves
        ' all nine boxes empty.
        Dim TB(9) As Object
        txt_tb1.Text = TB(0)
        txt_tb2.Text = TB(1)
        txt_tb3.Text = TB(2)
        txt_tb4.Text = TB(3)
        txt_tb5.Text = TB(4)
        txt_tb6.Text = TB(5)
        txt_tb7.Text = TB(6)
        txt_tb8.Text = TB(7)
        txt_tb9.Text = TB(8)

        For i As Integer = 0 To 8
            TB(i) = ""
        Next

        Clear_CheckBoxes()
        CheckBox_Disable()
        ' ComboBox1 is enabled again after the two check box helpers run, so it ends up enabled.
        ComboBox1.Enabled = True

        Me.lbl_tb1.BackColor = Color.LightGray
        Me.lbl_tb2.BackColor = Color.LightGray
        Me.lbl_tb3.BackColor = Color.LightGray
        Me.lbl_tb4.BackColor = Color.LightGray
        Me.lbl_tb5.BackColor = Color.LightGray
        Me.lbl_tb6.BackColor = Color.LightGray
        Me.lbl_tb7.BackColor = Color.LightGray
        Me.lbl_tb8.BackColor = Color.LightGray
        Me.lbl_tb9.BackColor = Color.LightGray

        ' Every box gets the "x" color marker, which is the same value a GotFocus handler writes
        ' for its own box.
        txt_LBL1_ColorConf.Text = "x"
        txt_LBL2_ColorConf.Text = "x"
        txt_LBL3_ColorConf.Text = "x"
        txt_LBL4_ColorConf.Text = "x"
        txt_LBL5_ColorConf.Text = "x"
        txt_LBL6_ColorConf.Text = "x"
        txt_LBL7_ColorConf.Text = "x"
        txt_LBL8_ColorConf.Text = "x"
        txt_LBL9_ColorConf.Text = "x"


        Exit Sub
ErrCatch:
        ' Any failure above skips the rest of the reset and only reports the error.
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs when box 1 gets focus. txt_TBfocus records 1 as the active box, the soft input panel is
    ''' shown, and the box's label and marker are reset.
    ''' </summary>
    Private Sub txt_tb1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb1.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 1
        ' If ComboBox1 has no items, setting index 0 raises an error and control jumps to
        ' ErrCatch, so the marker, label color and Labels_Gray steps are skipped.
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL1_ColorConf.Text = "x"

        Me.lbl_tb1.BackColor = Color.LightGray
        ' lbl_tb1 is grayed here as well as in Labels_Gray, whatever that helper covers.
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' These are the same steps as box 1, with 2 written to txt_TBfocus and the box 2 marker and
    ''' label reset.
    ''' </summary>
    Private Sub txt_tb2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb2.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 2
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL2_ColorConf.Text = "x"

        Me.lbl_tb2.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    Private Sub txt_tb3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb3.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 3
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL3_ColorConf.Text = "x"

        Me.lbl_tb3.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    Private Sub txt_tb4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb4.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 4
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL4_ColorConf.Text = "x"

        Me.lbl_tb4.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Box 5 records 5 as the active box. The handlers for boxes 3 to 9 differ only in this number
    ''' and in the controls they touch.
    ''' </summary>
    Private Sub txt_tb5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb5.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 5
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL5_ColorConf.Text = "x"

        Me.lbl_tb5.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    Private Sub txt_tb6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb6.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 6
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL6_ColorConf.Text = "x"

        Me.lbl_tb6.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    Private Sub txt_tb7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb7.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 7
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL7_ColorConf.Text = "x"

        Me.lbl_tb7.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    Private Sub txt_tb8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb8.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 8
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL8_ColorConf.Text = "x"

        Me.lbl_tb8.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Box 9 is the last handler, and txt_TBfocus takes values from 1 to 9.
    ''' </summary>
    Private Sub txt_tb9_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tb9.GotFocus
        On Error GoTo ErrCatch
        Me.InputPanel1.Enabled = True
        txt_TBfocus.Text = 9
        ComboBox1.SelectedIndex = 0
        ComboBox1.Enabled = True
        txt_LBL9_ColorConf.Text = "x"

        Me.lbl_tb9.BackColor = Color.LightGray
        Labels_Gray()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    Public Sub Activate()
        On Error GoTo ErrCatch
        ' This requests that the "BKL1:" device stay at full power (D0). The returned handle is
        ' kept in the shared field so Release can free it later.
        handle = SetPowerRequirement("BKL1:", PowerState.D0, 1, IntPtr.Zero, 0)
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    Public Sub Release()
        On Error GoTo ErrCatch
        ' A zero handle means nothing is held, so Release does nothing if Activate was not called
        ' or if Release already ran.
        If handle.ToInt32 <> 0 Then
            Dim result As Integer = ReleasePowerRequirement(handle)
            ' The handle is cleared after it is released, so a second Release call skips the
            ' release step.
            handle = IntPtr.Zero
        End If
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each click creates and shows a new Home form. This form is neither hidden nor closed here,
    ''' so it stays open behind Home.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo ErrCatch
        Dim StartPage As New Home
        StartPage.Show()
        Exit Sub
ErrCatch:
        MsgBox(Err.Number & ", " & Err.Description)
        Exit Sub
    End Sub

End Class
