Imports System.Data.OleDb

Partial Public Class Frequency
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls declared WithEvents can be the target of Handles clauses, so renaming one or
    ''' setting it to a new control changes which handlers run.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' All WithEvents fields are Nothing until InitializeComponent runs, so nothing that touches a
    ''' control may come before that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Passing disposing through lets the base form release its child controls, timers and
        ' input panel.
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblCountDown As System.Windows.Forms.Label
    Friend WithEvents cmdPause As System.Windows.Forms.Button
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    ''' <summary>
    ''' Timer1 and Timer2 run their Tick handlers on the UI thread, so those handlers can update
    ''' labels directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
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
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txt_tb7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_tb4 As System.Windows.Forms.TextBox
#End Region

#Region "TimerMethod"
#Region "Public Variables, Win32 API Declarations and Enumarations"
    'declaration of two variables of type long to store
    'the start time and the time at which the message box 
    'will be displayed
    Dim TempTime As Long
    Dim DesiredTime As Long = TimeSpan.TicksPerSecond
    'declaration of a boolean value to check if the 
    'loop should continue to execue
    Dim ExitFunction As Boolean

    'declaration of the win32 API
    Private Declare Function GetTickCount Lib "coredll.dll" () As Integer
#End Region

#End Region

#Region "PowerMgmt"
#Region "Public Variables, Win32 API Declarations and Enumarations"
    ''' <summary>
    ''' The returned handle keeps the requirement in force until it is given to
    ''' ReleasePowerRequirement; IntPtr.Zero for pvSystemState applies it whatever the system power
    ''' state.
    ''' </summary>
    Private Declare Function SetPowerRequirement Lib "coredll.dll" (ByVal pvDevice As String, ByVal DeviceState As PowerState, ByVal DeviceFlags As Integer, ByVal pvSystemState As IntPtr, ByVal StateFlags As Integer) As IntPtr
    ''' <summary>
    ''' Each handle from SetPowerRequirement should be released exactly once, or the device stays
    ''' held in the requested state.
    ''' </summary>
    Private Declare Function ReleasePowerRequirement Lib "coredll.dll" (ByVal handle As IntPtr) As Integer
    ''' <summary>
    ''' Holds the only copy of the requirement handle; it is IntPtr.Zero until a requirement is set,
    ''' and overwriting it before release loses the way to release the old one.
    ''' </summary>
    Private handle As IntPtr
#End Region

#End Region
End Class
