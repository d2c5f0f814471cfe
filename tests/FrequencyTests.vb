Public Class FrequencyTests
    Const DataFile As String = "\DATA\Frequency\Frequency.xls"

    ''' <summary>
    ''' Two intervals run from Home: only named targets get a count button, each press adds one,
    ''' a press in the last second lands in that interval's row, and the counts go back to 0.
    ''' </summary>
    <Fact>
    Sub Session_CountsPressesIntoTheRowOfTheirInterval()
        Dim f As Frequency = Ui.Begin(Ui.Home(), 1)
        Ui.Target(f, 1, "ab", 1)
        Ui.Target(f, 3, "cd", 3)
        Ui.Tick(f.CheckBox1, True)
        f.lbl_PreTime.Text = "20"
        Dim shown As String = ""
        Ui.At(Function() f.lblCountDown.Text = "7",
              Sub()
                  shown = f.cmd1.Visible & "," & f.cmd2.Visible & "," & f.cmd3.Visible
                  f.cmd1.PerformClick()
                  f.cmd1.PerformClick()
                  f.cmd3.PerformClick()
              End Sub)
        Ui.At(Function() f.lbl_IntCount.Text = "1" And f.lblCountDown.Text = "1", Sub() f.cmd3.PerformClick())
        Dim mark As Long = Ui.Mark(DataFile)
        f.cmdStart.PerformClick()

        Dim NL As String = Environment.NewLine
        Assert.Equal("True,False,True", shown)
        Assert.Equal(NL & "1.1,2A_ab,0x_,2C_cd,0x_,0x_,0x_,0x_,0x_,0x_" & NL &
                     "1.2,0A_ab,0x_,0C_cd,0x_,0x_,0x_,0x_,0x_,0x_" & NL, Ui.Since(DataFile, mark))
        Assert.Equal("0", f.txt_cnt1.Text)
        Assert.False(f.cmd1.Enabled)
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>
    ''' STOP disables the count buttons; reset timer must enable them for the next session.
    ''' </summary>
    <Fact>
    Sub AfterStopAndResetTimer_PressesCountAgain()
        Dim f As Frequency = Ui.Ready(1)
        Ui.StopAfter(f, 1.5)
        f.cmdStart.PerformClick()
        f.cmdReset.PerformClick()
        f.lbl_PreTime.Text = CStr(CInt(f.lbl_ET.Text) + 10)
        Ui.At(Function() f.lblCountDown.Text = "5", Sub() f.cmd1.PerformClick())
        Dim mark As Long = Ui.Mark(DataFile)
        f.cmdStart.PerformClick()
        Assert.Contains("1.1,1A_ab,0x_,", Ui.Since(DataFile, mark))
        Assert.Empty(Ui.Messages)
    End Sub
End Class
