Public Class IntervalTests
    Const DataFile As String = "\DATA\Interval\Interval.xls"

    ''' <summary>
    ''' One interval run from Home: ticks mark their targets in the row, a tick taken back before
    ''' the row still counts, the first row ends Home's header line, and the preset of 10 stops the
    ''' session by itself.
    ''' </summary>
    <Fact>
    Sub Session_AppendsARowPerIntervalWithTheTicks()
        Dim h As Home = Ui.Home()
        Dim mark As Long = Ui.Mark(DataFile)
        Dim stamp As String = h.lbl_DateTime.Text
        Dim f As Interval = Ui.Begin(h, 0)
        Ui.Target(f, 1, "ab", 1)
        Ui.Target(f, 2, "cd", 3)
        Ui.Tick(f.CheckBox1, True)
        f.lbl_PreTime.Text = "10"
        Ui.At(Function() f.lblCountDown.Text = "6",
              Sub()
                  Ui.Tick(f.chk_tb1, True)
                  Ui.Tick(f.chk_tb2, True)
              End Sub)
        Ui.At(Function() f.lblCountDown.Text = "4", Sub() Ui.Tick(f.chk_tb2, False))
        f.cmdStart.PerformClick()

        Dim NL As String = Environment.NewLine
        Assert.Equal(stamp & ",S1,O1,4,E1,play,Interval," & NL &
                     "1.1,1A_ab,1C_cd,0x_X,0x_X,0x_X,0x_X,0x_X,0x_X,0x_X" & NL, Ui.Since(DataFile, mark))
        Assert.Equal("1.2", f.lbl_BlockCount.Text & "." & f.lbl_IntCount.Text)
        Assert.Equal("0", f.lbl_PreTime.Text)
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>
    ''' DEFAULT all disables every tick box; the next lock must enable those of the named targets.
    ''' </summary>
    <Fact>
    Sub AfterDefaultAll_ANewSessionRecordsTicksAgain()
        Dim f As Interval = Ui.Ready(0)
        Ui.StopAfter(f, 1.5)
        f.cmdStart.PerformClick()
        f.cmd_DefaultAll.PerformClick()
        Ui.Target(f, 1, "ef", 2)
        Ui.Tick(f.CheckBox1, True)
        f.lbl_PreTime.Text = CStr(CInt(f.lbl_ET.Text) + 10)
        Dim mark As Long = Ui.Mark(DataFile)
        Ui.At(Function() f.lblCountDown.Text = "5", Sub() Ui.Tick(f.chk_tb1, True))
        f.cmdStart.PerformClick()
        Assert.Contains("1.1,1B_ef,0x_X,", Ui.Since(DataFile, mark))
        Assert.Empty(Ui.Messages)
    End Sub
End Class
