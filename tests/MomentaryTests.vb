Public Class MomentaryTests
    Const DataFile As String = "\DATA\Momentary\Momentary.xls"

    ''' <summary>
    ''' Two intervals run from Home: the tick strip is closed (countdown lime) at 10, 9 and 8 and
    ''' open from 7 to 1; a tick while it is open lands in that interval's row, one tried while it
    ''' is closed is not taken.
    ''' </summary>
    <Fact>
    Sub Session_OpensTheStripFrom7To1AndWritesItsTicks()
        Dim f As Momentary = Ui.Begin(Ui.Home(), 2)
        Ui.Target(f, 1, "ab", 1)
        Ui.Target(f, 2, "cd", 2)
        Ui.Tick(f.CheckBox1, True)
        f.lbl_PreTime.Text = "20"
        Dim strip As New List(Of String)
        Dim look As Action = Sub() strip.Add(f.lblCountDown.Text & If(f.Panel2.Enabled, " open", " closed") & If(f.lblCountDown.BackColor = Color.Lime, " lime", ""))
        Ui.At(Function() True, look)
        For c As Integer = 9 To 1 Step -1
            Dim count As String = CStr(c)
            Ui.At(Function() f.lbl_IntCount.Text = "1" And f.lblCountDown.Text = count, look)
        Next
        Ui.At(Function() f.lbl_IntCount.Text = "1" And f.lblCountDown.Text = "1", Sub() Ui.Tick(f.chk_tb1, True))
        Ui.At(Function() f.lbl_IntCount.Text = "2" And f.lblCountDown.Text = "9", Sub() Ui.Tick(f.chk_tb2, True))
        Dim mark As Long = Ui.Mark(DataFile)
        f.cmdStart.PerformClick()

        Dim NL As String = Environment.NewLine
        Assert.Equal({"10 closed lime", "9 closed lime", "8 closed lime", "7 open", "6 open", "5 open", "4 open", "3 open", "2 open", "1 open"}, strip)
        Assert.Equal(NL & "1.1,1A_ab,0B_cd,0x_,0x_,0x_,0x_,0x_,0x_,0x_" & NL &
                     "1.2,0A_ab,0B_cd,0x_,0x_,0x_,0x_,0x_,0x_,0x_" & NL, Ui.Since(DataFile, mark))
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>
    ''' Each try of the lock counts its own blank rows, so nine blanks are refused after earlier
    ''' tries too.
    ''' </summary>
    <Fact>
    Sub Lock_RefusesNineBlanksAfterEarlierTries()
        Dim f As Momentary = Ui.Begin(Ui.Home(), 2)
        Ui.Target(f, 1, "ab", 1)
        Ui.Tick(f.CheckBox1, True)
        Ui.Tick(f.CheckBox1, False)
        Ui.Target(f, 1, "", 0)
        Ui.Tick(f.CheckBox1, True)
        Assert.False(f.CheckBox1.Checked)
        Assert.False(f.cmdStart.Enabled)
    End Sub
End Class
