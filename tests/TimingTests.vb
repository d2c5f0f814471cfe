Public Class TimingTests
    ''' <summary>
    ''' A started session takes one step a second: the step counter has moved by about the seconds
    ''' that passed, not by hundreds.
    ''' </summary>
    <Theory>
    <InlineData(0, "lbl_ET")>
    <InlineData(1, "lbl_ET")>
    <InlineData(2, "lbl_ET")>
    <InlineData(3, "lblCountUp")>
    Sub StartedSession_StepsOnceASecond(ByVal method As Integer, ByVal counter As String)
        Dim f As Form = Ui.Ready(method)
        Dim t0 As Date = Now
        Dim steps As Integer
        Dim elapsed As Double
        Ui.At(Function() (Now - t0).TotalSeconds > 3.5,
              Sub()
                  steps = CInt(Ui.Part(f, counter).Text)
                  elapsed = (Now - t0).TotalSeconds
                  Ui.Part(f, "cmdStop").PerformClick()
              End Sub)
        Ui.Part(f, "cmdStart").PerformClick()
        Assert.InRange(steps, 2, CInt(Math.Floor(elapsed)))
        Assert.Empty(Ui.Messages)
    End Sub
End Class
