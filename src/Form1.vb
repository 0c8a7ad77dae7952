' Declares the fields of Form1, a designer-generated Windows Forms window: a shared reference to a
' Form1 instance, byte buffers and an IP address for network traffic, one-byte event codes,
' progress counters, values carried between forms, a network-availability handler and the controls
' placed on the form. Option Explicit On makes every variable need a declaration before use. Most
' members are Public or Friend, so renaming or retyping one changes what any code reading it
' depends on.
Option Explicit On
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Drawing
Imports System.Net.Sockets
Imports System.Net
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Scope Variable Declarations"
    'Form '
    Public Shared f As Form1
    'Network Configuration information'
    '------Network Variables-----'
    'Ethernet communication object'
    'NewProtocol Backend-Frontend Updater'
    Public TCPBuffer() As Byte
    'Log File Variables'
    Public g_IPAddress As System.Net.IPAddress
    ''' <summary>
    ''' An array field starts as Nothing, so code must check it for Nothing before reading its
    ''' Length or indexing it.
    ''' </summary>
    Public g_EventBytes As Byte()

    'Setting up Event processing state namespace
    Public Const EVENT_POWERUP = &H1
    ''' <summary>
    ''' These event codes are not contiguous (EVENT_LASTPOWERDOWN is &amp;H2, EVENT_SOFTWAREWDT is
    ''' &amp;H10 = 16), so a range check cannot validate a code and each value must be compared
    ''' against the constants. Declared without As, each constant takes its literal's type, Integer.
    ''' The largest, &amp;H61 = 97, fits in a Byte, so a byte read from a buffer matches after
    ''' widening.
    ''' </summary>
    Public Const EVENT_LASTPOWERDOWN = &H2
    Public Const EVENT_SOFTWAREWDT = &H10
    Public Const EVENT_DTMFTIMELOCK = &H11
    Public Const EVENT_AUTORESTORE = &H19
    Public Const EVENT_INPUTCHANGE = &H20
    Public Const EVENT_MANUALOVERRIDE = &H21
    Public Const EVENT_STARTTHROW = &H22
    Public Const EVENT_MOTORSTARTERDELAY = &H23
    Public Const EVENT_THROWDISABLE = &H24
    Public Const EVENT_THROWTIMEOUT = &H25
    Public Const EVENT_THROWCOMPLETE = &H26
    Public Const EVENT_VALVEOFF = &H27
    Public Const EVENT_PRESSURESWITCHCOMPLETE = &H28
    Public Const EVENT_POSITIONCHAGE = &H29
    Public Const EVENT_BATTERYVOLTAGE = &H30
    Public Const EVENT_REMOTEFUNCTION = &H35
    Public Const EVENT_THROWNOTCOMPLETE = &H36
    Public Const EVENT_AUXPRESSURESWITCHCOMPLETE = &H38
    Public Const EVENT_FAULTINDICATION = &H39
    Public Const EVENT_MAINTENANCELOCKOUT = &H41
    Public Const EVENT_DATETIMESTAMP = &H45
    Public Const EVENT_CONFIGINIT = &H50
    Public Const EVENT_CONFIGCHANGE = &H51
    Public Const EVENT_REMOTECOMMANDRECEIVED = &H59
    Public Const EVENT_SENDREMOTECOMMAND = &H60
    Public Const EVENT_REMOTECOMMANDTIMEOUT = &H61

    'Progress Bar Completion Variables'
    Public progressComplete As Integer
    ''' <summary>
    ''' Both counters default to 0. With VB's / operator, Integer operands produce a Double, so
    ''' progressComplete / progressMax taken before progressMax is set gives NaN rather than
    ''' throwing.
    ''' </summary>
    Public progressMax As Integer
    'Form-MainForm Information Transporters'
    Public fillMAC As String
    ''' <summary>
    ''' Defaults to 0, which is also the first valid list index, so this value alone cannot signal
    ''' that nothing was selected.
    ''' </summary>
    Public fillSelectedIndex As Integer
#End Region

    ''' <summary>
    ''' Keeping the delegate in a field lets the same instance be passed to RemoveHandler later.
    ''' NetworkChange raises its events on a non-UI thread, so a handler that touches controls must
    ''' go through Invoke.
    ''' </summary>
    Private NetAvailHandler As System.Net.NetworkInformation.NetworkAvailabilityChangedEventHandler

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause on these fields attach automatically whenever
    ''' a control is assigned to the field.
    ''' </summary>
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents chkbits2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped to Minimum..Maximum, so it needs an explicit
    ''' conversion before being stored in a byte or integer field.
    ''' </summary>
    Friend WithEvents txtAUXReverseDebounce As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAUXNormalDebounce As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtReverseDebounce As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtNormalDebounce As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtDelayAnnounceCounter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    ''' <summary>
    ''' Checked is a Boolean, so storing this setting in a byte needs a 0/1 mapping.
    ''' </summary>
    Friend WithEvents chkLimitedDTMF As System.Windows.Forms.CheckBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Faults8 As System.Windows.Forms.PictureBox

End Class
