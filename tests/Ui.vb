Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the forms as a user does: opens them from Home, answers each message box with OK and
''' runs test steps while a form's timing loop pumps messages.
''' </summary>
Module Ui
    ''' <summary>
    ''' The text of every message box shown since the last Home, in order.
    ''' </summary>
    Public Messages As New List(Of String)
    Private Steps As New List(Of KeyValuePair(Of Func(Of Boolean), Action))
    Private WithEvents Watch As Timer

    ''' <summary>
    ''' Closes what earlier tests left open and shows a filled-in Home.
    ''' </summary>
    Function Home(Optional ByVal subject As String = "S1") As Home
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
        Messages.Clear()
        Steps.Clear()
        Watch = New Timer()
        Watch.Interval = 20
        Watch.Start()
        Dim h As New Home
        h.Show()
        h.txt_subject.Text = subject
        h.txt_DataCollector.Text = "O1"
        h.TextBox3.Text = "4"
        h.TextBox1.Text = "E1"
        h.TextBox2.Text = "play"
        Return h
    End Function

    ''' <summary>
    ''' Picks the method on Home, presses Begin and hands back the form that opened.
    ''' </summary>
    Function Begin(ByVal h As Home, ByVal method As Integer) As Form
        h.ComboBox1.SelectedIndex = method
        h.Button1.PerformClick()
        Return Application.OpenForms(Application.OpenForms.Count - 1)
    End Function

    ''' <summary>
    ''' Opens a method form from Home with target 1 named "ab", tagged A and locked.
    ''' </summary>
    Function Ready(ByVal method As Integer) As Form
        Dim f As Form = Begin(Home(), method)
        Target(f, 1, "ab", 1)
        Tick(Part(f, "CheckBox1"), True)
        Return f
    End Function

    ''' <summary>
    ''' Runs act once, at the first moment cond holds while messages are pumped.
    ''' </summary>
    Sub At(ByVal cond As Func(Of Boolean), ByVal act As Action)
        Steps.Add(New KeyValuePair(Of Func(Of Boolean), Action)(cond, act))
    End Sub

    ''' <summary>
    ''' A control of a form, by name, for code that serves all four method forms.
    ''' </summary>
    Function Part(ByVal f As Form, ByVal name As String) As Object
        Return f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Sub Wait(ByVal seconds As Double)
        Dim till As Date = Now.AddSeconds(seconds)
        Do While Now < till
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watch.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            End If
        Next
        For Each s In Steps.ToList()
            If s.Key.Invoke() Then
                Steps.Remove(s)
                s.Value.Invoke()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Names target n of a method form and tags it (1 A, 2 B, 3 C) as a user does: focus the
    ''' field, type, pick the tag.
    ''' </summary>
    Sub Target(ByVal f As Form, ByVal n As Integer, ByVal name As String, ByVal tag As Integer)
        Dim t As TextBox = Part(f, "txt_tb" & n)
        t.Focus()
        t.Text = name
        Part(f, "ComboBox1").Focus()
        Part(f, "ComboBox1").SelectedIndex = tag
    End Sub

    ''' <summary>
    ''' Ticks or unticks a box as a click does; a disabled box takes no click.
    ''' </summary>
    Sub Tick(ByVal box As CheckBox, ByVal value As Boolean)
        If box.Enabled Then box.CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
    End Sub

    ''' <summary>
    ''' Presses STOP once the session has run for the given seconds.
    ''' </summary>
    Sub StopAfter(ByVal f As Form, ByVal seconds As Double)
        Dim t0 As Date = Now
        At(Function() (Now - t0).TotalSeconds > seconds, Sub() Part(f, "cmdStop").PerformClick())
    End Sub

    ''' <summary>
    ''' The length of a data file now, to read what is appended after it.
    ''' </summary>
    Function Mark(ByVal path As String) As Long
        If File.Exists(path) Then Return New FileInfo(path).Length
        Return 0
    End Function

    Function Since(ByVal path As String, ByVal mark As Long) As String
        Using s As New FileStream(path, FileMode.Open, FileAccess.Read)
            s.Position = mark
            Return New StreamReader(s).ReadToEnd()
        End Using
    End Function
End Module
