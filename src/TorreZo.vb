' Declares the designer half of the TorreZo form, which configures, tests and controls wireless
' lighting devices over a serial port. It holds constants for version gating and a first-run
' prompt, public chase state, a constructor and a Dispose override, and WithEvents fields for the
' serial port, timer and controls. The constructor must call InitializeComponent before any field
' is used, because that call creates every control the fields refer to. Chase state is kept in
' public fields, so any code holding the form can read or change the current mode, channel and
' level.
Imports System.Threading
Imports System.IO.Ports
Imports System.Xml.XPath


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TorreZo
    Inherits System.Windows.Forms.Form

#Region " TorreZo Declarations "

    'summary
    '> =============================
    '> ==== TorreZo Software ====
    '> =============================
    '> Date: 02 October, 2015
    '> Version: 2.0.0.5
    '> 
    '> User interface program for configuring, testing, and conrtolling
    '> RC4Magic Series 2 products including the RC4DMX, RC4BASE, RC4DMXio
    '/summary


#Region " Version control "


    'This is for the full version
    Const FULL_RESELLER_VERSION = 0
    '==> FULL_RESELLER_VERSION ==> Used only to configure special versions

    Const PUBLIC_ID = 2457

    ''' <summary>
    ''' Title and body of a message about reading the system IDs through the shared public ID. The
    ''' body joins literals with vbCrLf, so every line break is fixed in the text itself rather than
    ''' left to the dialog's wrapping. Each piece is a constant, so the whole string is built once
    ''' at compile time and a change to the wording needs only these literals.
    ''' </summary>
    Const FirstTimeTitle As String = "Read RC4Magic Series 2 System IDs"
    Const FirstTimeMessage As String = "When using TorreZo for the first time, this program must " & vbCrLf & _
        "read the System IDs from one of your RC4Magic Series 2 " & vbCrLf & _
        "devices.  This communication is done using the Public ID (999)." & vbCrLf & _
        "After reading your IDs, the program remembers them. To work " & vbCrLf & _
        "with a different set of IDs, use the Public ID to read a device " & vbCrLf & _
        "from a different system. You cannot access IDs if you do not " & vbCrLf & _
        "have a working RC4Magic Series 2 device that uses them. " & vbCrLf & _
        vbCrLf & _
        "Refer to your RC4Magic Series 2 User Manual for how to select " & vbCrLf & _
        "the Public ID on one of your devices. If you are using a DMXio," & vbCrLf & _
        "it must also be in receive mode. After reading your IDs into" & vbCrLf & _
        "this program, you should set the device back to one of your " & vbCrLf & _
        "private IDs." & vbCrLf & _
        vbCrLf & _
        "This message appears when saved IDs are not valid or do not" & vbCrLf & _
        "exist. "

    ''' <summary>
    ''' Starts empty, so anything that shows it before it is set displays a blank version.
    ''' </summary>
    Public VersionString As String = ""
    '==> Used to display the current version string
    Public DeviceFirmwareVersion As Integer = 0
    '==> Used to determine which commands, etc are available



#End Region


#Region " Chase variables (new to v2.0.0.0) "

    ''' <summary>
    ''' The default value of a Byte is 0, which equals CHASE_OFF, so the chase starts switched off
    ''' on a new form. The numbered modes in the list below match the CHASE_ constants declared
    ''' further down.
    ''' </summary>
    Public ChaseMode As Byte
    '### Chase mode
    ' 0 Chase is off
    ' 1 Chase Fade Up and Off
    ' 2 Chase Fade Down and On
    ' 3 Chase iterate Channels

    Public ChaseChan As Byte = 1
    '### Current chase channel

    Public ChaseLev As Byte = 0
    '### Chase level


    Const CHASE_OFF As Byte = 0
    ''' <summary>
    ''' These three values, with CHASE_OFF, are the only modes in the list above. Storing ChaseMode
    ''' as a Byte means a new mode must fit in 0 to 255 and should get its own constant here.
    ''' </summary>
    Const CHASE_FADEUP As Byte = 1
    Const CHASE_FADEDWN As Byte = 2
    Const CHASE_NEXTCHAN As Byte = 3

#End Region

#Region "Const for TorreZo auto incrementing device functions"

    ''' <summary>
    ''' Fixed packet counts kept as form-level constants, together with DMX_30_PACKETS below.
    ''' </summary>
    Const DMX_44_PACKETS = 17039
    Const DMX_20_PACKETS = 37491

#End Region

#End Region

#Region " Auto Incrementing Temporary Settings "
    Const DMX_30_PACKETS = 24500
#End Region

    ''' <summary>
    ''' Declared as UShort, so any product it forms with another UShort must stay within 0 to 65535.
    ''' A value of 1 leaves a multiplied value unchanged.
    ''' </summary>
    Const CHASE_MULT As UShort = 1       '### Chase Mult

    ''' <summary>
    ''' InitializeComponent has to run first: until it returns, every WithEvents control field below
    ''' is Nothing, and any Handles clause on it has nothing to bind to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still releases its window and handle even if
        ' disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects may already be gone, so the container is released only on an explicit
            ' Dispose. The Nothing check covers a form with no container components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers can attach to it with Handles. SerialPort raises
    ''' DataReceived on a thread-pool thread, not the UI thread, so a handler must marshal back, for
    ''' example with Invoke, before it touches any control here.
    ''' </summary>
    Friend WithEvents SerialPort As System.IO.Ports.SerialPort
    ''' <summary>
    ''' The tab control holds the pages declared below it, which are tabCOM, tabBRANODOR, tabTX and
    ''' tabIDs.
    ''' </summary>
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabCOM As System.Windows.Forms.TabPage
    Friend WithEvents tabBRANODOR As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ListBox that lists serial ports; lblCOM and ComStatus are further labels for port
    ''' information.
    ''' </summary>
    Friend WithEvents listCOM As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComStatus As System.Windows.Forms.Label
    Friend WithEvents DebugRec As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' These two radio buttons select decimal or hexadecimal display. Radio buttons that share a
    ''' container are mutually exclusive, so only one can be checked at a time.
    ''' </summary>
    Friend WithEvents diagDec As System.Windows.Forms.RadioButton
    Friend WithEvents DiagHex As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents updwnRF As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown enforces its own Minimum and Maximum, so a value read from it is already
    ''' clamped to the range set in its properties.
    ''' </summary>
    Friend WithEvents updwnComID As System.Windows.Forms.NumericUpDown
    Friend WithEvents tabTX As System.Windows.Forms.TabPage
    Friend WithEvents tabIDs As System.Windows.Forms.TabPage
    Friend WithEvents butID999 As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled, so its handler
    ''' can touch controls directly, unlike a SerialPort handler.
    ''' </summary>
    Friend WithEvents timerKeepAlive As System.Windows.Forms.Timer
    Friend WithEvents boxTypeSer As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoInc As System.Windows.Forms.CheckBox
    Friend WithEvents SerNumInc As System.Windows.Forms.Button
    Friend WithEvents butWriteType As System.Windows.Forms.Button
    Friend WithEvents butReadType As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Serial number entry is a free-text TextBox, so unlike the NumericUpDown fields its contents
    ''' are not limited to numbers. SerNumInc and SerNumDec are separate buttons beside it.
    ''' </summary>
    Friend WithEvents SerNum As System.Windows.Forms.TextBox
    Friend WithEvents DevType As System.Windows.Forms.ComboBox
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents ID2U As System.Windows.Forms.Label
    Friend WithEvents ID2F As System.Windows.Forms.Label
    Friend WithEvents ID1U As System.Windows.Forms.Label
    Friend WithEvents ID1F As System.Windows.Forms.Label
    Friend WithEvents ID0U As System.Windows.Forms.Label
    Friend WithEvents ID0F As System.Windows.Forms.Label
    Friend WithEvents ID2conf As System.Windows.Forms.Label
    Friend WithEvents ID1conf As System.Windows.Forms.Label
    Friend WithEvents ID0conf As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butWriteIDs As System.Windows.Forms.Button
    ''' <summary>
    ''' These three up-down controls sit next to the ID labels and the butWriteIDs button, and each
    ''' is limited to its own set range.
    ''' </summary>
    Friend WithEvents UpDwnID2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDwnID1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDwnID0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cont1 As System.Windows.Forms.GroupBox
    Friend WithEvents conInd As System.Windows.Forms.Button
    Friend WithEvents recRetries As System.Windows.Forms.Label
    Friend WithEvents sendRetries As System.Windows.Forms.Label
    ''' <summary>
    ''' These up-down controls hold the EEPROM write time, retry counts and packet read delay as
    ''' user-editable values, limited to each control's range.
    ''' </summary>
    Friend WithEvents E2WriteTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents WriteRetries As System.Windows.Forms.NumericUpDown
    Friend WithEvents ReadRetries As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents PacketReadDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents butID2 As System.Windows.Forms.Button
    Friend WithEvents butID1 As System.Windows.Forms.Button
    ''' <summary>
    ''' A TrackBar sets the chase speed and only reports whole-number positions between its Minimum
    ''' and Maximum.
    ''' </summary>
    Friend WithEvents chaseSpeed As System.Windows.Forms.TrackBar
    Friend WithEvents selSwCh As System.Windows.Forms.Button
    Friend WithEvents allOn As System.Windows.Forms.Button
    Friend WithEvents allOff As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' The six chase check boxes are separate controls with no shared collection, so code that
    ''' walks the channels has to name each one.
    ''' </summary>
    Friend WithEvents chase6 As System.Windows.Forms.CheckBox
    Friend WithEvents chase5 As System.Windows.Forms.CheckBox
    Friend WithEvents chase4 As System.Windows.Forms.CheckBox
    Friend WithEvents chase3 As System.Windows.Forms.CheckBox
    Friend WithEvents chase2 As System.Windows.Forms.CheckBox
    Friend WithEvents chase1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents progBar As System.Windows.Forms.ProgressBar
    Friend WithEvents chkReseller As System.Windows.Forms.CheckBox
    Friend WithEvents txtAccNotes As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each LinkLabel raises LinkClicked when clicked; opening its target is left to the code that
    ''' handles the event.
    ''' </summary>
    Friend WithEvents supportLink As System.Windows.Forms.LinkLabel
    Friend WithEvents DebugSend As System.Windows.Forms.Label
    Friend WithEvents linkZoho As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' A single ToolTip component can supply hover text for many controls.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblFWnote As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents SerNumDec As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents DevName As System.Windows.Forms.TextBox
    Friend WithEvents butAddToDevList As System.Windows.Forms.Button
    Friend WithEvents DevType2 As System.Windows.Forms.TextBox
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents UnitNumDevType As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents butSetUnitNum As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ReturnedUnitNum As System.Windows.Forms.TextBox
    Friend WithEvents Vlbl As System.Windows.Forms.Label
    ''' <summary>
    ''' BattV, LoadAmps and DegreesF are text boxes, so the voltage, current and temperature values
    ''' are shown as text.
    ''' </summary>
    Friend WithEvents BattV As System.Windows.Forms.TextBox
    Friend WithEvents Albl As System.Windows.Forms.Label
    Friend WithEvents LoadAmps As System.Windows.Forms.TextBox
    Friend WithEvents Flbl As System.Windows.Forms.Label
    Friend WithEvents DegreesF As System.Windows.Forms.TextBox
    Friend WithEvents lblCOM As System.Windows.Forms.Label
    Friend WithEvents butDevRes As System.Windows.Forms.Button

End Class
