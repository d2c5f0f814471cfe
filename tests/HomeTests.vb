''' <summary>
''' Drives the Home form through Ui.Begin with a method index and checks what opens, what is written
''' and what is refused. Indexes 0 to 3 open Interval, Frequency, Momentary and Duration, and each
''' appends one header line to that method's .xls file: Home's date-time label followed by
''' S1,O1,4,E1,play and the method name. Index 4 opens StopWatch, which needs no subject. A blank
''' subject or an index of -1 returns Home itself and yields exactly one message.
''' </summary>
Public Class HomeTests
    <Theory>
    <InlineData(0, "Interval", "")>
    <InlineData(1, "Frequency", "")>
    <InlineData(2, "Momentary", "")>
    <InlineData(3, "Duration", vbCrLf)>
    Sub Begin_AppendsHeaderAndOpensTheMethodForm(ByVal method As Integer, ByVal name As String, ByVal lineEnd As String)
        Dim path As String = "\DATA\" & name & "\" & name & ".xls"
        Dim h As Home = Ui.Home()
        Dim mark As Long = Ui.Mark(path)
        Dim f As Form = Ui.Begin(h, method)
        Assert.Equal(name, f.GetType().Name)
        Assert.True(f.Visible)
        ' Only Duration ends its header with a line break; the other methods leave the line open,
        ' and IntervalTests shows their first data row completing it.
        Assert.Equal(h.lbl_DateTime.Text & ",S1,O1,4,E1,play," & name & "," & lineEnd.Replace(vbCrLf, Environment.NewLine), Ui.Since(path, mark))
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Sub Begin_WithoutSubject_AsksForItAndOpensNothing()
        Dim h As Home = Ui.Home("")
        Dim f As Form = Ui.Begin(h, 0)
        Assert.Same(h, f)
        Assert.Equal({" 'Subject' field must be completed"}, Ui.Messages)
    End Sub

    <Fact>
    Sub Begin_WithoutMethod_AsksForOne()
        Dim h As Home = Ui.Home()
        Dim f As Form = Ui.Begin(h, -1)
        Assert.Same(h, f)
        Assert.Equal({"Please select a sampling method"}, Ui.Messages)
    End Sub

    <Fact>
    Sub Begin_StartsHomesClock()
        Dim h As Home = Ui.Home()
        Ui.Begin(h, 0)
        Dim stamp As String = h.lbl_DateTime.Text
        Ui.Wait(1.5)
        Assert.NotEqual(stamp, h.lbl_DateTime.Text)
    End Sub

    <Fact>
    Sub PresetBoxes_AddUpInTheOpenedForm()
        Dim h As Home = Ui.Home()
        h.CheckBox1.Checked = True
        h.CheckBox3.Checked = True
        Dim f As Interval = Ui.Begin(h, 0)
        Assert.Equal("1500", f.lbl_PreTime.Text)
    End Sub

    <Fact>
    Sub StopWatch_OpensWithoutSubject_CountsStopsAndResets()
        Dim h As Home = Ui.Home("")
        Dim w As StopWatch = Ui.Begin(h, 4)
        Assert.Empty(Ui.Messages)
        Assert.Equal("0:00:00", w.lbl_Time.Text)
        w.cmdStartStop.PerformClick()
        Ui.Wait(2.3)
        w.cmdStartStop.PerformClick()
        ' After 2.3 s of counting the label reads 0:00:02, because Show_Time shows only whole
        ' seconds; the later wait shows that STOP froze the count.
        Assert.Equal("0:00:02", w.lbl_Time.Text)
        Ui.Wait(1.2)
        Assert.Equal("0:00:02", w.lbl_Time.Text)
        w.cmdReset.PerformClick()
        Assert.Equal("0:00:00", w.lbl_Time.Text)
    End Sub
End Class
