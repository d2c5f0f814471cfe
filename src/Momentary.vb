' Declares the controls, timing fields and Windows CE native imports for a form built on
' System.Windows.Forms.Form. The constructor builds the base form and then calls
' InitializeComponent, so each WithEvents control field stays Nothing until that call returns.
' Time is held in two units: DesiredTime uses 100-nanosecond ticks, while GetTickCount reports
' milliseconds, so one must be converted before the two are compared. SetPowerRequirement yields a
' handle that ReleasePowerRequirement takes back, and the handle field can hold that value between
' the two calls.
Partial Public Class Momentary
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents lbl_BlockCount As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_IntCount As System.Windows.Forms.Label
    Private TempTime As Long
    ''' <summary>
    ''' TimeSpan.TicksPerSecond is 10,000,000, so this starts at one second in 100-nanosecond ticks;
    ''' GetTickCount measures the same second as 1,000 milliseconds, a factor of 10,000 smaller.
    ''' </summary>
    Private DesiredTime As Long = TimeSpan.TicksPerSecond
    Private ExitFunction As Boolean
    ''' <summary>
    ''' Returns milliseconds since the device started as a 32-bit Integer; read as signed it turns
    ''' negative after about 24.8 days and wraps fully after about 49.7, so the difference of two
    ''' readings can cross that boundary.
    ''' </summary>
    Private Declare Function GetTickCount Lib "coredll.dll" Alias "GetTickCount" () As Integer
    '----------------------------------------------
    Private Declare Function SetPowerRequirement Lib "coredll.dll" _
        (ByVal pvDevice As String, ByVal DeviceState As PowerState, _
        ByVal DeviceFlags As Integer, ByVal pvSystemState As IntPtr, _
        ByVal StateFlags As Integer) As IntPtr
    ''' <summary>
    ''' Takes the handle that SetPowerRequirement returned; a requirement that has been set stays in
    ''' force until its handle is passed here.
    ''' </summary>
    Private Declare Function ReleasePowerRequirement Lib "Coredll.dll" (ByVal handle As IntPtr) As Integer
    ''' <summary>
    ''' Holds a power-requirement handle between the set and release calls, and is IntPtr.Zero until
    ''' a value is stored.
    ''' </summary>
    Private handle As IntPtr
    '------------------------------------------

    '=============================================================================================


    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    '======================================================================================================


    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates the child controls
        ' and attaches them to it.
        MyBase.New()


        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Forwards to Form.Dispose, which disposes the form's child controls when disposing is True.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblCountDown As System.Windows.Forms.Label
    Friend WithEvents cmdPause As System.Windows.Forms.Button
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update the labels
    ''' and buttons directly without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt_tb1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tb9 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb8 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb7 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb6 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb5 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb4 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb3 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb2 As System.Windows.Forms.Label
    Friend WithEvents lbl_tb1 As System.Windows.Forms.Label
    ''' <summary>
    ''' InputPanel is the Windows CE soft keyboard; its EnabledChanged event lets the form react
    ''' when the keyboard opens or closes.
    ''' </summary>
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txt_tb4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb9 As System.Windows.Forms.TextBox
    Friend WithEvents txt_ERR As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_DefaultAll As System.Windows.Forms.Button
    Friend WithEvents chk_DefaultAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_PauseColor As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PreTime As System.Windows.Forms.Label
    Friend WithEvents chk_tb9 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb8 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb7 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_LBL7_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb5 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents chk_tb2 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_LBL6_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb4 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_LBL4_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ET As System.Windows.Forms.Label
    Friend WithEvents txt_LBL5_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL3_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL9_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_LBL2_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_TBfocus As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBLcolor As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL1_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb3 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_LBL8_ColorConf As System.Windows.Forms.TextBox

#End Region
End Class
