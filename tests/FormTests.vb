''' <summary>
''' The jobs that the four method forms share, each run through every form's own handlers.
''' </summary>
Public Class FormTests
    ''' <summary>
    ''' Runs once for each method index from 0 to 3. tagField is a format string whose {0} takes the
    ''' target number: method 1 shows its A/B/C tag in lbl_abc labels, and the other three show it
    ''' in txt_LBL..._ColorConf boxes.
    ''' </summary>
    <Theory>
    <InlineData(0, "txt_LBL{0}_ColorConf")>
    <InlineData(1, "lbl_abc{0}")>
    <InlineData(2, "txt_LBL{0}_ColorConf")>
    <InlineData(3, "txt_LBL{0}_ColorConf")>
    Sub Targets_AreNamedInTheirLabelsAndTaggedABC(ByVal method As Integer, ByVal tagField As String)
        Dim f As Form = Ui.Begin(Ui.Home(), method)
        Dim colors() As Color = {Color.Yellow, Color.DodgerBlue, Color.Cyan}
        For n As Integer = 1 To 3
            Ui.Target(f, n, "t" & n, n)
            ' After each Target call, the focus box must name the row just filled, so n=2 expects
            ' "2".
            Assert.Equal(CStr(n), Ui.Part(f, "txt_TBfocus").Text)
            Assert.Equal("t" & n, Ui.Part(f, "lbl_tb" & n).Text)
            ' Rows 1, 2 and 3 are expected in Yellow, DodgerBlue and Cyan, looked up as colors(n -
            ' 1).
            Assert.Equal(colors(n - 1), Ui.Part(f, "lbl_tb" & n).BackColor)
            ' "ABC".Substring(n - 1, 1) gives the tag letter for row n, so n=3 expects "C" in the
            ' box built from tagField.
            Assert.Equal("ABC".Substring(n - 1, 1), Ui.Part(f, String.Format(tagField, n)).Text)
        Next
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>
    ''' Momentary refuses nine blanks without a message; the others say why.
    ''' </summary>
    <Theory>
    <InlineData(0, "You must specify at least one target A,B,C.")>
    <InlineData(1, "You must specify at least one target A,B,C.")>
    <InlineData(2, Nothing)>
    <InlineData(3, "You must specify at least one target A,B,C.")>
    Sub Lock_NeedsANamedTargetAndATagOnEachName(ByVal method As Integer, ByVal message As String)
        Dim f As Form = Ui.Begin(Ui.Home(), method)
        Dim lock As CheckBox = Ui.Part(f, "CheckBox1")
        Dim said As New List(Of String)
        ' Momentary (method 2) passes Nothing, so said stays empty and the refused tick must add
        ' no message.
        If message IsNot Nothing Then said.Add(message)
        Ui.Tick(lock, True)
        Assert.Equal(said, Ui.Messages)
        Assert.False(lock.Checked)

        ' A name with tag 0 still cannot hold the lock, and said is compared again unchanged, so
        ' no new message may appear.
        Ui.Target(f, 1, "ab", 0)
        Ui.Tick(lock, True)
        Assert.False(lock.Checked)
        Assert.False(Ui.Part(f, "cmdStart").Enabled)
        Assert.Equal(said, Ui.Messages)

        ' Choosing index 1 in ComboBox1 is what lets the lock hold; after that, the name box and
        ' the combo must be disabled and START enabled.
        Ui.Part(f, "ComboBox1").SelectedIndex = 1
        Ui.Tick(lock, True)
        Assert.True(lock.Checked)
        Assert.False(Ui.Part(f, "txt_tb1").Enabled)
        Assert.False(Ui.Part(f, "ComboBox1").Enabled)
        Assert.True(Ui.Part(f, "cmdStart").Enabled)
    End Sub

    ''' <summary>
    ''' Methods 0 to 2 show whole elapsed seconds in lbl_ET, while Duration shows h:mm:ss in
    ''' txt_Clock; atPause and atEnd are the readings at the pause and after resuming.
    ''' </summary>
    <Theory>
    <InlineData(0, "lbl_ET", "2", "4")>
    <InlineData(1, "lbl_ET", "2", "4")>
    <InlineData(2, "lbl_ET", "2", "4")>
    <InlineData(3, "txt_Clock", "0:00:02", "0:00:04")>
    Sub Pause_HoldsTheCountAndTheNextPressResumes(ByVal method As Integer, ByVal shown As String, ByVal atPause As String, ByVal atEnd As String)
        Dim f As Form = Ui.Ready(method)
        Dim pause As Button = Ui.Part(f, "cmdPause")
        ' The pause is queued before START for when the display reads atPause, and the reading
        ' must be unchanged after 1.5 s of waiting.
        Ui.At(Function() Ui.Part(f, shown).Text = atPause, Sub() pause.PerformClick())
        Ui.Part(f, "cmdStart").PerformClick()
        Ui.Wait(1.5)
        Assert.Equal(atPause, Ui.Part(f, shown).Text)
        Assert.Equal(Color.Yellow, pause.BackColor)

        ' With the preset raised to 4, the assertion straight after the second press expects the
        ' session to have run on to 4.
        Ui.Part(f, "lbl_PreTime").Text = "4"
        pause.PerformClick()
        Assert.Equal(atEnd, Ui.Part(f, shown).Text)
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>
    ''' STOP while paused and reset timer: the next START counts on until STOP.
    ''' </summary>
    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    Sub AfterPauseStopAndResetTimer_StartCountsOn(ByVal method As Integer)
        Dim f As Form = Ui.Ready(method)
        Dim elapsed As Label = Ui.Part(f, "lbl_ET")
        ' The expected 3 is the 1 reached before the pause plus two whole seconds before
        ' StopAfter's 2.5 s.
        Ui.At(Function() elapsed.Text = "1", Sub() Ui.Part(f, "cmdPause").PerformClick())
        Ui.Part(f, "cmdStart").PerformClick()
        Ui.Part(f, "cmdStop").PerformClick()
        Ui.Part(f, "cmdReset").PerformClick()
        Ui.StopAfter(f, 2.5)
        Ui.Part(f, "cmdStart").PerformClick()
        Assert.Equal("3", elapsed.Text)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    Sub Stop_WritesNoPartRow(ByVal method As Integer)
        Dim f As Form = Ui.Ready(method)
        ' The file path comes from the form's type name, e.g. \DATA\Interval\Interval.xls for
        ' method 0.
        Dim path As String = "\DATA\" & f.GetType().Name & "\" & f.GetType().Name & ".xls"
        Dim mark As Long = Ui.Mark(path)
        Ui.StopAfter(f, 2.5)
        Ui.Part(f, "cmdStart").PerformClick()
        ' A STOP after 2.5 s must append nothing after the mark and must leave reset and DEFAULT
        ' all enabled.
        Assert.Equal("", Ui.Since(path, mark))
        Assert.True(Ui.Part(f, "cmdReset").Enabled)
        Assert.True(Ui.Part(f, "cmd_DefaultAll").Enabled)
    End Sub

    ''' <summary>
    ''' Methods 0 to 2 count lblCountDown down from 10, while Duration counts lbl_sec up from 0; 3.5
    ''' s of running ensures the value has moved before reset.
    ''' </summary>
    <Theory>
    <InlineData(0, "lblCountDown", "10")>
    <InlineData(1, "lblCountDown", "10")>
    <InlineData(2, "lblCountDown", "10")>
    <InlineData(3, "lbl_sec", "0")>
    Sub ResetTimer_PutsTheCountBackAndStartAgain(ByVal method As Integer, ByVal count As String, ByVal first As String)
        Dim f As Form = Ui.Ready(method)
        Ui.StopAfter(f, 3.5)
        Ui.Part(f, "cmdStart").PerformClick()
        Assert.NotEqual(first, Ui.Part(f, count).Text)
        Ui.Part(f, "cmdReset").PerformClick()
        Assert.Equal(first, Ui.Part(f, count).Text)
        Assert.Equal("1", Ui.Part(f, "lbl_IntCount").Text)
        Assert.Equal("1", Ui.Part(f, "lbl_BlockCount").Text)
        ' START must be both visible and enabled after reset.
        Assert.True(Ui.Part(f, "cmdStart").Visible And Ui.Part(f, "cmdStart").Enabled)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    Sub DefaultAll_UnlocksAndClearsTheNames(ByVal method As Integer)
        Dim f As Form = Ui.Ready(method)
        Ui.StopAfter(f, 1.5)
        Ui.Part(f, "cmdStart").PerformClick()
        ' Even after a session has run, DEFAULT all must clear and unlock CheckBox1, empty row 1's
        ' name, and disable START.
        Ui.Part(f, "cmd_DefaultAll").PerformClick()
        Assert.False(Ui.Part(f, "CheckBox1").Checked)
        Assert.True(Ui.Part(f, "CheckBox1").Enabled)
        Assert.Equal("", Ui.Part(f, "txt_tb1").Text)
        Assert.Equal("", Ui.Part(f, "lbl_tb1").Text)
        Assert.True(Ui.Part(f, "txt_tb1").Enabled)
        Assert.False(Ui.Part(f, "cmdStart").Enabled)
        Assert.Empty(Ui.Messages)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    Sub KbdTogglesTheKeyboard_AndHomeOpensANewHome(ByVal method As Integer)
        Dim f As Form = Ui.Begin(Ui.Home(), method)
        Dim keyboard As Object = Ui.Part(f, "InputPanel1")
        ' Starting from False, each Button1 press is expected to flip the keyboard's Enabled.
        keyboard.Enabled = False
        Ui.Part(f, "Button1").PerformClick()
        Assert.True(keyboard.Enabled)
        Ui.Part(f, "Button1").PerformClick()
        Assert.False(keyboard.Enabled)

        ' Open Home forms are counted before and after, so Button2 must add exactly one.
        Dim homes As Integer = Application.OpenForms.OfType(Of Home)().Count()
        Ui.Part(f, "Button2").PerformClick()
        Assert.Equal(homes + 1, Application.OpenForms.OfType(Of Home)().Count())
    End Sub
End Class
