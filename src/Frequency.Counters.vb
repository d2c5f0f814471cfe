' Four click handlers each add one to the number in their own text box by reading the text as a
' Double and writing the sum back. Text that cannot be read as a number leaves the box unchanged
' and shows the error in a message box.
Imports System.Net.Sockets
Imports System.Windows.Forms
Partial Public Class Frequency
    Inherits System.Windows.Forms.Form

    Private Enum PowerState As Integer
        PwrDeviceUnspecified = -1
        D0 = 0
        D1 = 1
        D2 = 2
        D3 = 3
        D4 = 4
        PwrDeviceMaximum = 5
    End Enum
    
    Private Sub cmd6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd6.Click
        On Error GoTo errortrap
        ' For example, "41" becomes "42" and "2.5" becomes "3.5". An empty box fails conversion
        ' and jumps to the trap.
        Me.txt_cnt6.Text = CStr(CDbl(Me.txt_cnt6.Text) + 1)
        Exit Sub
errortrap:
        ' The message shows the error number, then the description.
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    
    Private Sub cmd7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd7.Click
        On Error GoTo errortrap
        Me.txt_cnt7.Text = CStr(CDbl(Me.txt_cnt7.Text) + 1)
        Exit Sub
errortrap:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    
    Private Sub cmd8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd8.Click
        On Error GoTo errortrap
        Me.txt_cnt8.Text = CStr(CDbl(Me.txt_cnt8.Text) + 1)
        Exit Sub
errortrap:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    
    Private Sub cmd9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd9.Click
        On Error GoTo errortrap
        Me.txt_cnt9.Text = CStr(CDbl(Me.txt_cnt9.Text) + 1)
        Exit Sub
errortrap:
        MsgBox(Err.Number & ", " & Err.Description)
    End Sub
    
End Class
