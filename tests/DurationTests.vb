Imports System.Text.RegularExpressions

Public Class DurationTests
    Const DataFile As String = "\DATA\Duration\Duration.xls"
    Const Clock As String = "\d\d:\d\d:\d\d"

    ''' <summary>
    ''' A session run from Home: START logs its time, each unticked episode is logged with its
    ''' length and start time and added to its target's total, STOP (here the preset of 6) closes the
    ''' episode still open, logs its time and the nine totals and ends the line.
    ''' </summary>
    <Fact>
    Sub Session_LogsEpisodesAndTotals()
        Dim f As Duration = Ui.Begin(Ui.Home(), 3)
        Ui.Target(f, 1, "ab", 1)
        Ui.Target(f, 2, "cd", 2)
        Ui.Tick(f.CheckBox1, True)
        f.lbl_PreTime.Text = "6"
        Dim started(2) As String
        Ui.At(Function() f.lblCountUp.Text = "1",
              Sub()
                  Ui.Tick(f.chk_tb1, True)
                  started(0) = f.lbl_StartTime.Text
              End Sub)
        Ui.At(Function() f.lblCountUp.Text = "2",
              Sub()
                  Ui.Tick(f.chk_tb2, True)
                  started(1) = f.lbl_StartTime.Text
              End Sub)
        Ui.At(Function() f.lblCountUp.Text = "3", Sub() Ui.Tick(f.chk_tb1, False))
        Ui.At(Function() f.lblCountUp.Text = "4",
              Sub()
                  Ui.Tick(f.chk_tb1, True)
                  started(2) = f.lbl_StartTime.Text
              End Sub)
        Ui.At(Function() f.lblCountUp.Text = "5", Sub() Ui.Tick(f.chk_tb1, False))
        Dim mark As Long = Ui.Mark(DataFile)
        f.cmdStart.PerformClick()

        Assert.Matches("^__START__" & Clock & ",A_ab_" & started(0) & "_2,A_ab_" & started(2) & "_1,B_cd_" & started(1) & "_4," &
                       "__STOP__" & Clock & ",A_ab_3,B_cd_4,(x_X_0,){7}" & Regex.Escape(Environment.NewLine) & "$",
                       Ui.Since(DataFile, mark))
        Assert.Equal("0:00:06", f.txt_Clock.Text)
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>
    ''' After reset timer the lock is shut again as soon as START is pressed, not once the session ends.
    ''' </summary>
    <Fact>
    Sub AfterResetTimer_StartShutsTheLockWhileCounting()
        Dim f As Duration = Ui.Ready(3)
        Ui.StopAfter(f, 1.5)
        f.cmdStart.PerformClick()
        f.cmdReset.PerformClick()
        Dim lockOpen As Boolean = True
        Ui.At(Function() f.lblCountUp.Text = "1", Sub() lockOpen = f.CheckBox1.Enabled)
        Ui.StopAfter(f, 1.5)
        f.cmdStart.PerformClick()
        Assert.False(lockOpen)
    End Sub

    <Fact>
    Sub CheckWhileStopped_IsIgnored()
        Dim f As Duration = Ui.Ready(3)
        Ui.StopAfter(f, 1.5)
        f.cmdStart.PerformClick()
        Dim mark As Long = Ui.Mark(DataFile)
        Ui.Tick(f.chk_tb1, True)
        Ui.Wait(1.2)
        Ui.Tick(f.chk_tb1, False)
        Assert.Equal("", Ui.Since(DataFile, mark))
        Assert.Equal("0", f.tb1_tot.Text)
        Assert.Equal(Color.Red, f.chk_tb1.BackColor)
    End Sub
End Class
