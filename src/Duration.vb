' Builds a Windows CE form and holds the fields its behavior runs on: the controls that
' InitializeComponent creates, two Windows Forms timers, numeric timing state, and native entry
' points from coredll.dll. Timing state mixes two units: GetTickCount counts milliseconds, while
' DesiredTime is held in 100-nanosecond TimeSpan ticks. The handle field is typed to hold the
' IntPtr that SetPowerRequirement returns and that ReleasePowerRequirement takes back to end the
' request. Option Strict Off lets this file use implicit narrowing conversions and late binding
' without compile errors.
Option Strict Off
Imports System.Data.OleDb
Imports Microsoft.WindowsCE.Forms
Partial Public Class Duration
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent creates and lays out every control, so each control field stays Nothing
    ''' until that call returns. Code added after the call may use the controls, but code placed
    ''' before it would find them unset.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Passes disposing straight to the base Form, whose Dispose releases the form's child controls
    ''' and components.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses. Assigning
    ''' a new control to one of these fields moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents cmdPause As System.Windows.Forms.Button
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can touch
    ''' controls directly. A tick is delayed while that thread is busy, so tick intervals are not
    ''' exact.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_IntCount As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockCount As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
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
    ''' The Windows CE soft input panel: setting Enabled shows or hides the on-screen keyboard, and
    ''' EnabledChanged reports the switch.
    ''' </summary>
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_PreTime As System.Windows.Forms.Label
    Friend WithEvents txt_PauseColor As System.Windows.Forms.TextBox
    Friend WithEvents lbl_StartTime As System.Windows.Forms.Label
    Friend WithEvents txt_Atot As System.Windows.Forms.TextBox
    Friend WithEvents txt_Btot As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ctot As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents lbl_colon1 As System.Windows.Forms.Label
    Friend WithEvents lbl_colon2 As System.Windows.Forms.Label
    Friend WithEvents txt_Clock As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tenmin As System.Windows.Forms.Label
    Friend WithEvents lbl_tensec As System.Windows.Forms.Label
    Friend WithEvents txt_tb4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_hr As System.Windows.Forms.Label
    Friend WithEvents lbl_min As System.Windows.Forms.Label
    Friend WithEvents lblCountUp As System.Windows.Forms.Label
    Friend WithEvents lbl_sec As System.Windows.Forms.Label
    Friend WithEvents tb1_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb2_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb3_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb4_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb5_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb6_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb7_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb8_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb9_tot As System.Windows.Forms.TextBox
    Friend WithEvents tb1_et As System.Windows.Forms.TextBox
    Friend WithEvents tb2_et As System.Windows.Forms.TextBox
    Friend WithEvents tb3_et As System.Windows.Forms.TextBox
    Friend WithEvents tb4_et As System.Windows.Forms.TextBox
    Friend WithEvents tb5_et As System.Windows.Forms.TextBox
    Friend WithEvents tb6_et As System.Windows.Forms.TextBox
    Friend WithEvents tb7_et As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb9 As System.Windows.Forms.TextBox
    Friend WithEvents txt_ERR As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb9 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb8 As System.Windows.Forms.CheckBox
    Friend WithEvents tb8_et As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb7 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb5 As System.Windows.Forms.CheckBox
    Friend WithEvents tb9_et As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb3 As System.Windows.Forms.CheckBox
    Friend WithEvents tb1_end As System.Windows.Forms.TextBox
    Friend WithEvents chk_tb2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tb1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_DefaultAll As System.Windows.Forms.Button
    Friend WithEvents chk_DefaultAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_TBfocus As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBLcolor As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL1_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL2_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents tb2_end As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL3_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL4_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL8_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL7_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL6_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL5_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents txt_LBL9_ColorConf As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb9_start As System.Windows.Forms.TextBox
    Friend WithEvents tb8_start As System.Windows.Forms.TextBox
    Friend WithEvents tb3_end As System.Windows.Forms.TextBox
    Friend WithEvents tb7_start As System.Windows.Forms.TextBox
    Friend WithEvents tb6_start As System.Windows.Forms.TextBox
    Friend WithEvents tb5_start As System.Windows.Forms.TextBox
    Friend WithEvents tb4_start As System.Windows.Forms.TextBox
    Friend WithEvents tb3_start As System.Windows.Forms.TextBox
    Friend WithEvents tb2_start As System.Windows.Forms.TextBox
    Friend WithEvents tb1_start As System.Windows.Forms.TextBox
    Friend WithEvents tb9_end As System.Windows.Forms.TextBox
    Friend WithEvents tb8_end As System.Windows.Forms.TextBox
    Friend WithEvents tb7_end As System.Windows.Forms.TextBox
    Friend WithEvents tb6_end As System.Windows.Forms.TextBox
    Friend WithEvents tb5_end As System.Windows.Forms.TextBox
    Friend WithEvents tb4_end As System.Windows.Forms.TextBox

#End Region
    ''' <summary>
    ''' Returns the milliseconds since the device started. Declared as a signed Integer, the count
    ''' reads as negative once it passes 2,147,483,647 ms (about 24.8 days of uptime).
    ''' </summary>
    Private Declare Function GetTickCount Lib "coredll.dll" () As Integer
    ''' <summary>
    ''' Long fields start at zero, so TempTime reads 0 until it is first assigned.
    ''' </summary>
    Private TempTime As Long
    ''' <summary>
    ''' TicksPerSecond is 10,000,000, so DesiredTime starts at one second measured in 100-nanosecond
    ''' ticks. The same second is 1,000 in GetTickCount units, because one millisecond is 10,000
    ''' ticks.
    ''' </summary>
    Private DesiredTime As Long = TimeSpan.TicksPerSecond
    Private ExitFunction As Boolean

#Region "Turn Screen ON"
    ''' <summary>
    ''' Holds the value returned by SetPowerRequirement. It stays IntPtr.Zero until assigned, and
    ''' IntPtr.Zero is also what the API returns when a request fails.
    ''' </summary>
    Private handle As IntPtr

    ''' <summary>
    ''' Asks the system to keep the named device at or above the given power state. The request
    ''' stays in force until the returned handle is passed to ReleasePowerRequirement.
    ''' </summary>
    Private Declare Function SetPowerRequirement Lib "coredll.dll" (ByVal pvDevice As String, ByVal DeviceState As PowerState, ByVal DeviceFlags As Integer, ByVal pvSystemState As IntPtr, _
     ByVal StateFlags As Integer) As IntPtr

    ''' <summary>
    ''' Ends the power requirement identified by handle, which lets the device fall back to its
    ''' normal power management. The function returns an error code, which is zero on success.
    ''' </summary>
    Private Declare Function ReleasePowerRequirement Lib "coredll.dll" (ByVal handle As IntPtr) As Integer
#End Region

End Class
