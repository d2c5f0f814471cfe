' Times episodes for three tracked items, numbered 7 to 9, each toggled by its own checkbox.
' Checking a box takes the current count from lblCountUp as the start, turns the box lime and
' stamps lbl_StartTime and the box's Tag with the clock time. Unchecking turns it red, takes the
' count again as the end and adds the elapsed span to a running total. It then calls the matching
' Write_tbN_ET_XLS routine and zeroes the episode fields. A shared ExitFunction flag silences all
' three handlers, and runtime errors go to a message box.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsCE.Forms

Partial Public Class Duration
    Inherits System.Windows.Forms.Form

    Private Sub chk_tb7_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb7.CheckStateChanged
        On Error GoTo Err_Handler
        ' While ExitFunction is set, state changes leave timings, colors and captions untouched.
        If ExitFunction = True Then Exit Sub

        If chk_tb7.Checked Then
            chk_tb7.Text = 1
            tb7_start.Text = lblCountUp.Text
            chk_tb7.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(Date.Now, "HH:mm:ss")
            ' Tag keeps the start as HH:mm:ss text, for example 14:03:27.
            chk_tb7.Tag = lbl_StartTime.Text
        End If

        If chk_tb7.Checked = False Then
            chk_tb7.BackColor = Color.Red
            tb7_end.Text = lblCountUp.Text
            ' Start and end both come from lblCountUp, so a start of 12.5 and an end of 20 give an
            ' episode of 7.5. Non-numeric text raises an error that jumps to Err_Handler.
            tb7_et.Text = CDbl(tb7_end.Text) - CDbl(tb7_start.Text)
            ' Val reads an empty total as 0. A total of 3 plus an episode of 7.5 becomes 10.5.
            tb7_tot.Text = Val(tb7_tot.Text) + Val(tb7_et.Text)
            ' The writer is called while start, end and elapsed still hold this episode's values.
            ' The next lines zero them for the following episode.
            Write_tb7_ET_XLS()
            tb7_start.Text = 0
            tb7_end.Text = 0
            tb7_et.Text = 0
        End If

        If chk_tb7.Checked Then
            chk_tb7.Text = 1
            ' The caption becomes 1, then the color text, an underscore and the item text, so A
            ' and B give 1A_B.
            chk_tb7.Text = chk_tb7.Text & txt_LBL7_ColorConf.Text & "_" & txt_tb7.Text
        End If
        Exit Sub
Err_Handler:
        ' Shows the VB error number and description, then leaves the handler.
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Same steps as the item 7 handler, using the item 8 controls and writer.
    ''' </summary>
    Private Sub chk_tb8_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb8.CheckStateChanged
        On Error GoTo Err_Handler
        If ExitFunction = True Then Exit Sub


        If chk_tb8.Checked Then
            chk_tb8.Text = 1
            tb8_start.Text = lblCountUp.Text
            chk_tb8.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(Date.Now, "HH:mm:ss")
            chk_tb8.Tag = lbl_StartTime.Text
        End If

        If chk_tb8.Checked = False Then
            chk_tb8.BackColor = Color.Red
            tb8_end.Text = lblCountUp.Text
            tb8_et.Text = CDbl(tb8_end.Text) - CDbl(tb8_start.Text)
            tb8_tot.Text = Val(tb8_tot.Text) + Val(tb8_et.Text)
            Write_tb8_ET_XLS()
            tb8_start.Text = 0
            tb8_end.Text = 0
            tb8_et.Text = 0
        End If

        If chk_tb8.Checked Then
            chk_tb8.Text = 1
            chk_tb8.Text = chk_tb8.Text & txt_LBL8_ColorConf.Text & "_" & txt_tb8.Text
        End If
        Exit Sub
Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    ''' <summary>
    ''' Same steps again, using the item 9 controls and writer.
    ''' </summary>
    Private Sub chk_tb9_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_tb9.CheckStateChanged
        On Error GoTo Err_Handler
        If ExitFunction = True Then Exit Sub


        If chk_tb9.Checked Then
            chk_tb9.Text = 1
            tb9_start.Text = lblCountUp.Text
            chk_tb9.BackColor = Color.Lime
            lbl_StartTime.Text = Date.Now
            lbl_StartTime.Text = Format(Date.Now, "HH:mm:ss")
            chk_tb9.Tag = lbl_StartTime.Text
        End If


        If chk_tb9.Checked = False Then
            chk_tb9.BackColor = Color.Red
            tb9_end.Text = lblCountUp.Text
            tb9_et.Text = CDbl(tb9_end.Text) - CDbl(tb9_start.Text)
            tb9_tot.Text = Val(tb9_tot.Text) + Val(tb9_et.Text)
            Write_tb9_ET_XLS()
            tb9_start.Text = 0
            tb9_end.Text = 0
            tb9_et.Text = 0
        End If

        If chk_tb9.Checked Then
            chk_tb9.Text = 1
            chk_tb9.Text = chk_tb9.Text & txt_LBL9_ColorConf.Text & "_" & txt_tb9.Text
        End If
        Exit Sub
Err_Handler:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub

    ''' <summary>
    ''' Device power states D0 to D4, bounded by -1 for unspecified and 5 for maximum.
    ''' </summary>
    Private Enum PowerState As Integer
        PwrDeviceUnspecified = -1
        D0 = 0
        D1 = 1
        D2 = 2
        D3 = 3
        D4 = 4
        PwrDeviceMaximum = 5
    End Enum
End Class
