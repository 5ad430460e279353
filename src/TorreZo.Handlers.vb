' Handles the main form's events and the helpers behind them. It opens the serial port chosen in
' the COM list, maps function keys and buttons to routines that read and write the device, and
' keeps the shown IDs, levels and device details in step. Switching tabs decides which timer runs:
' the keep-alive timer polls the device on tabs 1 and 2, and on tab 3 TimerVTX builds a
' 512-channel DMX array from six sliders and sends one of eight channel groups each tick. Changes
' to the port, system ID or RF power call ClearxbType so the next XBconfig sets the radio up
' again. Write routines share the ComErrors flag: each resets it, runs the writes, then checks it
' to decide between progress and an error display.
Option Strict Off
Option Explicit On
Imports System.IO.Ports

Partial Public Class TorreZo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unchecks, hides and disables the reseller checkbox before Startup runs, so the reseller-only
    ''' keys in TorreZo_KeyDown stay off unless something else turns it back on.
    ''' </summary>
    Private Sub TorreZo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkReseller.Checked = False
        chkReseller.Visible = False
        chkReseller.Enabled = False

        Call Startup()
    End Sub

    ''' <summary>
    ''' XBconfig with xbRX and zeros is sent while the port is still open; the port is closed only
    ''' afterwards, so this order has to stay.
    ''' </summary>
    Private Sub MainApp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (SerialPort.IsOpen) Then
            BRANODOR_xb_support.XBconfig(xbRX, 0, 0)
            SerialPort.Close()
        End If
    End Sub

    ''' <summary>
    ''' The form sees keys here ahead of the focused control only while KeyPreview is True, which
    ''' tabs_Click sets on tabs 1 and 2. F5 and F9 work in any mode; the keys in the second Select
    ''' need the reseller box checked.
    ''' </summary>
    Private Sub TorreZo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F5
                Call ReadDevice()
            Case Windows.Forms.Keys.F9
                ' When SetSysID really changes updwnComID, its ValueChanged handler calls
                ' ClearxbType, so the XBconfig on the next line sets the radio up again with the
                ' new ID.
                Call SetSysID(PUBLIC_ID)
                Call BRANODOR_xb_support.XBconfig(xbTX, updwnComID.Value, updwnRF.Value)
        End Select

        If (chkReseller.Checked = True) Then
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F6
                    Call WriteTypeSerialNumber()
                Case Windows.Forms.Keys.F7
                    Call DoWriteIDs()
                Case Windows.Forms.Keys.F8
                    Call WriteSettings()
                Case Windows.Forms.Keys.F10
                    ' F10, F11 and F12 make the first, second or third ID box the system ID;
                    ' SetSysID refuses 0 and &HFFFF, and XBconfig then still runs with the ID left
                    ' unchanged.
                    Call SetSysID(UpDwnID0.Value)
                    Call BRANODOR_xb_support.XBconfig(xbTX, updwnComID.Value, updwnRF.Value)
                Case Windows.Forms.Keys.F11
                    Call SetSysID(UpDwnID1.Value)
                    Call BRANODOR_xb_support.XBconfig(xbTX, updwnComID.Value, updwnRF.Value)
                Case Windows.Forms.Keys.F12
                    Call SetSysID(UpDwnID2.Value)
                    Call BRANODOR_xb_support.XBconfig(xbTX, updwnComID.Value, updwnRF.Value)

                Case Windows.Forms.Keys.PageUp
                    Call BRANODOR_send_receive.Incr_SerialNum()

                Case Windows.Forms.Keys.PageDown
                    Call BRANODOR_send_receive.Decr_SerialNum()
            End Select

        End If
    End Sub

    'GET a list of all the ports available and fill in the listbox
    Sub SetPortNameValues(ByVal obj As Object)
        Dim str As String

        ' The list is emptied before it is filled so that repeated visits to tab 0 don't add the
        ' same port twice; if the system reports no ports the list stays empty.
        listCOM.Items.Clear()
        listCOM.Refresh()

        Try

            For Each str In My.Computer.Ports.SerialPortNames
                listCOM.Items.Add(str)
            Next

            listCOM.Refresh()

        Catch ex As Exception
            ' On failure the open port is closed and the selection is cleared, so no port from
            ' before stays chosen.
            MsgBox("COM Port Problem:" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "COM Port Problem")
            Call CloseSerialPort()

            listCOM.SelectedIndex = -1
        End Try

    End Sub

    ''' <summary>
    ''' Only an open port is closed and the status text updated; on a closed port the call does
    ''' nothing.
    ''' </summary>
    Sub CloseSerialPort()
        If (SerialPort.IsOpen) Then

            SerialPort.Close()
            ComStatus.Text = "Port is Closed"

        End If

    End Sub

    ''' <summary>
    ''' Puts the error text in the two debug boxes instead of a dialog; OpenSerialPort calls it and
    ''' then also shows a dialog.
    ''' </summary>
    Sub MessageGeneralComPort(ByVal MessageText As String)
        DebugSend.Text = "COM Port Problem:"
        DebugRec.Text = MessageText
    End Sub

    Sub MessageYouMustSelectComPort()
        MsgBox("You must select a COM port before proceeding.", MsgBoxStyle.Exclamation, "No COM Port Selected")
    End Sub

    ''' <summary>
    ''' Any open port is closed first, because a SerialPort's name can't be changed while it is
    ''' open. The settings are 115200 baud, 8 data bits, no parity, two stop bits and RTS/CTS
    ''' handshaking.
    ''' </summary>
    Sub OpenSerialPort(ByVal Port As String)
        Try
            If (SerialPort.IsOpen) Then
                Call CloseSerialPort()
            End If

            ' An empty or malformed name, as when nothing in the list is selected, raises
            ' ArgumentException and is reported as no port selected.
            SerialPort.PortName = Port
            SerialPort.BaudRate = 115200
            SerialPort.DataBits = 8
            SerialPort.Parity = Parity.None
            SerialPort.StopBits = StopBits.Two
            SerialPort.Handshake = Handshake.RequestToSend
            SerialPort.ReadBufferSize = 512
            SerialPort.WriteBufferSize = 68

            ' ReceivedBytesThreshold (1) and DiscardNull (False) stay at their defaults: Mono's
            ' SerialPort throws NotImplementedException from both setters.

            SerialPort.ReadTimeout = 100
            ' With 100 ms read and write timeouts, a device that stays silent raises
            ' TimeoutException within a tenth of a second instead of holding the caller.
            SerialPort.WriteTimeout = 100

            ' If Open fails, for example because the port is in use, the general handler shows the
            ' message in the debug boxes and in a dialog, and ComStatus keeps its old text.
            SerialPort.Open()

            ComStatus.Text = "Port is Open"

        Catch ex As ArgumentException
            'Go back to form to select it
            Call MessageYouMustSelectComPort()
        Catch ex As Exception
            Call MessageGeneralComPort(ex.Message)
            MsgBox("COM Port Problem:" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "COM Port Problem")

        End Try

    End Sub

    Sub tabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabs.Click
        ' &HFFFF in the first ID box is the value ClearIDs writes, so outside reseller mode the
        ' first-time message comes up on every tab click until that ID is changed.
        If ((UpDwnID0.Value = &HFFFF) And (chkReseller.Checked = False)) Then
            Call MsgBox(FirstTimeMessage, MsgBoxStyle.Information, FirstTimeTitle)
        End If

        ' Each case decides which timer runs: tab 0 runs neither, tabs 1 and 2 the keep-alive
        ' poll, tab 3 the DMX sender. This handler never switches both on.
        Select Case tabs.SelectedIndex
            Case 0
                'KeyPreview = false, means F-keys can be used as local window shortcuts.
                KeyPreview = False
                butDevRes.Enabled = False

                ChaseMode = CHASE_OFF 'Disable the DMX chaser
                ' The chaser and the DMX timer are stopped so that no DMX packets go out while a
                ' port is being chosen.
                TimerVTX.Enabled = False
                timerKeepAlive.Enabled = False

                'Get port names
                Call SetPortNameValues(listCOM)
            Case 1, 2 'Changed from 1's to 2's to move unit from 1 to 2 (move old 2 out)
                'KeyPreview = True, global key presses used for sending messages
                KeyPreview = True
                butDevRes.Enabled = True
                Call BRANODOR_xb_support.XBconfig(xbTX, updwnComID.Value, updwnRF.Value) 'Ensure it's open to scan for systems
                ChaseMode = CHASE_OFF 'Disable the DMX chaser
                TimerVTX.Enabled = False

                'Added 2010-12-22
                timerKeepAlive.Enabled = True
            ' Tab 3 clears the DMX array and works out the group flags again before TimerVTX
            ' starts, so the first tick sends only groups that hold a selected channel.
            Case 3
                KeyPreview = False
                butDevRes.Enabled = False
                Call BRANODOR_xb_support.XBconfig(xbTX, updwnComID.Value, updwnRF.Value) 'Ensure it's open to scan for systems


                'Clear things
                Call unknown_connection()
                DebugSend.Text = ""
                DebugRec.Text = ""

                Call ClearDMXoutUniverse()
                DebugSend.Text = ""

                timerKeepAlive.Enabled = False
                TimerVTX.Enabled = True


        End Select

    End Sub

    ''' <summary>
    ''' The sum is stored back in the Byte parameter, so it has to fit in 0–255 before it is clamped
    ''' to 0–100; a bar at 10 plus 10 gives 20.
    ''' </summary>
    Sub IncProgBar(ByVal value As Byte)
        value = value + progBar.Value
        progBar.Value = LimitRange(value, 0, 100)
    End Sub

    Sub diagDec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles diagDec.CheckedChanged
        DebugSend.Text = ""
        DebugRec.Text = ""
        DebugSend.Refresh()
        DebugRec.Refresh()
    End Sub

    ''' <summary>
    ''' &amp;HFFFF marks an ID as unset; tabs_Click checks the first box for this value.
    ''' </summary>
    Sub ClearIDs()
        UpDwnID0.Value = &HFFFF
        UpDwnID1.Value = &HFFFF
        UpDwnID2.Value = &HFFFF
    End Sub

    ''' <summary>
    ''' Each ID moves up by 3 to the next block of three, clamped at &amp;HFFFF: 10, 11, 12 become
    ''' 13, 14, 15, and 65534 becomes 65535.
    ''' </summary>
    Sub Next3IDs()
        UpDwnID0.Value = LimitRange(UpDwnID0.Value + 3, 0, &HFFFF)
        UpDwnID1.Value = LimitRange(UpDwnID1.Value + 3, 0, &HFFFF)
        UpDwnID2.Value = LimitRange(UpDwnID2.Value + 3, 0, &HFFFF)
    End Sub

    Sub listCOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listCOM.SelectedIndexChanged
        ' The port is opened first; the ClearxbType call and the label update still run even if
        ' opening failed.
        Call OpenSerialPort(listCOM.Text)         'Reopen port on selected port

        ' The radio on the new port is not set up yet, so the next XBconfig writes its mode again.
        Call ClearxbType()

        lblCOM.Text = listCOM.Text

    End Sub

    ''' <summary>
    ''' 0 and &amp;HFFFF are refused and leave updwnComID as it is; any other value, such as
    ''' &amp;H1234, is stored and, when it differs from the old one, fires updwnComID_ValueChanged.
    ''' </summary>
    Sub SetSysID(ByVal newID As UInt16)
        If (newID = &H0) Or (newID = &HFFFF) Then
            'Don't set it to a bad address
        Else
            updwnComID.Value = newID
        End If

    End Sub

    Sub butID999_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butID999.Click
        Call SetSysID(PUBLIC_ID)

    End Sub

    Sub butReadType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReadType.Click

        Call ReadDevice()

    End Sub

    ''' <summary>
    ''' ComErrors is reset so that only errors from this run count; WriteType and WriteSerNum report
    ''' failure through it. The bar goes to 10, then 20 after the type write, then 100. A failure at
    ''' either step goes to ErrOut, which shows the error and sets the bar back to 0.
    ''' </summary>
    Sub WriteTypeSerialNumber()
        ComErrors = COM_NO_ERRORS
        send_action(0)
        progBar.Value = 10

        Call WriteType()
        If (ComErrors = COM_NO_ERRORS) Then
            Call IncProgBar(10)
            Call WriteSerNum()
            If (ComErrors = COM_NO_ERRORS) Then
                progBar.Value = 100
            Else
                GoTo ErrOut
            End If
        Else
ErrOut:
            DebugSend.Text = "Error: Data Write Failed "
            DebugSend.Refresh()
            progBar.Value = 0
            progBar.Refresh()
        End If

    End Sub

    Sub butWriteType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWriteType.Click
        ' DevType index 0 counts as no type chosen; ClearDisplay also resets the list to that
        ' entry.
        If (DevType.SelectedIndex <> 0) Then
            Call WriteTypeSerialNumber()
        Else
            MsgBox("A device Type must be set.", MsgBoxStyle.OkOnly, "No Device Type")
        End If

    End Sub

    Sub SerNumInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerNumInc.Click
        Call BRANODOR_send_receive.Incr_SerialNum()
    End Sub

    Private Sub SerNumDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerNumDec.Click
        Call BRANODOR_send_receive.Decr_SerialNum()
    End Sub

    Sub updwnComID_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updwnComID.ValueChanged

        ' The radio still holds the previous ID, so the next XBconfig writes its set-up again.
        Call ClearxbType()

        ' Hex shows the ID without a prefix, so 4660 shows as 1234.
        lblID.Text = Hex(updwnComID.Value)
    End Sub

    Sub updwnRF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updwnRF.ValueChanged
        ' The radio still holds the previous RF power, so the next XBconfig writes its set-up again.
        Call ClearxbType()

    End Sub

    ''' <summary>
    ''' ID1 and ID2 follow ID0 by one and two, clamped at &amp;HFFFF: an ID0 of 100 gives 101 and
    ''' 102, and an ID0 of 65535 gives 65535 for both.
    ''' </summary>
    Sub MakeConsecutiveIDs()
        UpDwnID1.Value = LimitRange(UpDwnID0.Value + 1, 0, &HFFFF)
        UpDwnID2.Value = LimitRange(UpDwnID0.Value + 2, 0, &HFFFF)
    End Sub

    Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        Call MakeConsecutiveIDs()
    End Sub

    Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click
        Call Next3IDs()
    End Sub

    ''' <summary>
    ''' Gray dashes mark the three ID rows as pending; ClearDisplay blanks the same fields in black
    ''' instead.
    ''' </summary>
    Sub ClearIDdisplay()
        'Clear this out
        ID0conf.Text = "- - - -  "
        ID1conf.Text = "- - - -  "
        ID2conf.Text = "- - - -  "

        ID0conf.ForeColor = Color.Gray
        ID1conf.ForeColor = Color.Gray
        ID2conf.ForeColor = Color.Gray

        ID0conf.Refresh()
        ID1conf.Refresh()
        ID2conf.Refresh()

        'Clear this out
        ID0F.Text = "- - - -  "
        ID1F.Text = "- - - -  "
        ID2F.Text = "- - - -  "

        ID0F.Refresh()
        ID1F.Refresh()
        ID2F.Refresh()

        'Clear this out
        ID0U.Text = "- - - -  "
        ID1U.Text = "- - - -  "
        ID2U.Text = "- - - -  "

        ID0U.Refresh()
        ID1U.Refresh()
        ID2U.Refresh()

    End Sub

    ''' <summary>
    ''' The rows are cleared before the write so that old results don't show while it runs; on
    ''' failure they are cleared again, removing whatever WriteIDs had put there.
    ''' </summary>
    Sub DoWriteIDs()
        ComErrors = COM_NO_ERRORS

        Call ClearIDdisplay()

        Call send_action(0)
        Call WriteIDs()
        If (ComErrors <> COM_NO_ERRORS) Then
            Call ClearIDdisplay()
        End If

    End Sub

    'Levels control
    Sub slide1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slide1.Scroll
        ' Maps the slider's 0–255 onto the level's 0–100: 51 gives 20 and 255 gives 100. Setting
        ' lev1 fires lev1_ValueChanged, which writes the slider back, so the two stay in step.
        lev1.Value = slide1.Value / 2.55 '0xFF'0x64

    End Sub

    Private Sub lev1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lev1.MouseDoubleClick
        ' Double-click toggles the level between off and full (100 percent).
        If (lev1.Value <> 0) Then
            lev1.Value = 0
        Else
            lev1.Value = 100
        End If
    End Sub
    Sub lev1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lev1.ValueChanged
        ' Maps the level back onto 0–255: 20 gives 51 and 100 gives 255.
        slide1.Value = lev1.Value * 2.55

        'Also set slider
    End Sub

    'Levels control
    Sub slide2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slide2.Scroll
        ' Channels 2 to 6 use the same pairing and scaling as slide1 and lev1.
        lev2.Value = slide2.Value / 2.55 '0xFF'0x64
    End Sub
    Private Sub lev2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lev2.MouseDoubleClick
        If (lev2.Value <> 0) Then
            lev2.Value = 0
        Else
            lev2.Value = 100
        End If
    End Sub
    Sub lev2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lev2.ValueChanged
        slide2.Value = lev2.Value * 2.55

        'Also set slider
    End Sub

    'Levels control
    Sub slide3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slide3.Scroll
        lev3.Value = slide3.Value / 2.55 '0xFF'0x64

    End Sub

    Private Sub lev3_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lev3.MouseDoubleClick
        If (lev3.Value <> 0) Then
            lev3.Value = 0
        Else
            lev3.Value = 100
        End If
    End Sub

    Sub lev3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lev3.ValueChanged
        slide3.Value = lev3.Value * 2.55

        'Also set slider

    End Sub

    'Levels control
    Sub slide4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slide4.Scroll
        lev4.Value = slide4.Value / 2.55 '0xFF'0x64

    End Sub

    Private Sub lev4_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lev4.MouseDoubleClick
        If (lev4.Value <> 0) Then
            lev4.Value = 0
        Else
            lev4.Value = 100
        End If
    End Sub

    Sub lev4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lev4.ValueChanged
        slide4.Value = lev4.Value * 2.55

        'Also set slider

    End Sub

    'Levels control
    Sub slide5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slide5.Scroll
        lev5.Value = slide5.Value / 2.55 '0xFF'0x64

    End Sub

    Private Sub lev5_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lev5.MouseDoubleClick
        If (lev5.Value <> 0) Then
            lev5.Value = 0
        Else
            lev5.Value = 100
        End If
    End Sub

    Sub lev5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lev5.ValueChanged
        slide5.Value = lev5.Value * 2.55

        'Also set slider

    End Sub

    'Levels control
    Sub slide6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slide6.Scroll
        lev6.Value = slide6.Value / 2.55 '0xFF'0x64

    End Sub

    Private Sub lev6_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lev6.MouseDoubleClick
        If (lev6.Value <> 0) Then
            lev6.Value = 0
        Else
            lev6.Value = 100
        End If
    End Sub
    Sub lev6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lev6.ValueChanged
        slide6.Value = lev6.Value * 2.55

        'Also set slider

    End Sub

    'Do this every 3 seconds when TimerVTX.Enabled = False
    'Send ping to transmitter module to get in battery power
    Sub timerKeepAlive_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerKeepAlive.Tick
        ' Polling happens only while the port is open. The interval drops to 333 ms, so readVFA
        ' runs about three times a second, while UnitNum is above 0, the type index is 3 or higher
        ' and the firmware is 3000 or more; otherwise it goes back to 3000 ms.
        If SerialPort.IsOpen Then
            Call BRANODOR_send_receive.send_action_legacy(0)

            'DevType.SelectedIndex 0=unknown, 1=unknown, 2=Rec only, 3=BRANODOR XMTR w/ LEDs, 4=BRANODOR VTX , 5=BRANODOR VRX , 6=BRANODOR MAP/I/O/O
            If (UnitNum > 0) And (DevType.SelectedIndex >= 3) And (DeviceFirmwareVersion >= 3000) Then
                readVFA()
                timerKeepAlive.Interval = 333
            Else
                timerKeepAlive.Interval = 3000
            End If
        End If

    End Sub

    'use this to generate and send out DMX messages
    Public Sub TimerVTX_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerVTX.Tick
        ' Static locals keep their values between ticks; both start at 0, so the first tick sends
        ' the configuration packet.
        Static pktBalance As UShort                                         'handles fraction of 1 sec send rate
        Static pktToggle As Byte

        Call Chaser()
        Call BuildDMXoutUniverse()                                              'GATHERS ALL DMX SLIDERS INTO a 512 BYTE ARRAY
        If (pktBalance = 0) Then
            Call BRANODOR_send_receive.SendDMXconfigPacket(DMX_30_PACKETS, 513)   'SENDS CONFIGURATION (CHANNEL MATCHING) PACKET
            ' The reload is the number of ticks until the next configuration packet, which gives
            ' about one per second: an Interval of 50 ms gives 20 and one of 100 ms gives 10.
            pktBalance = 1000 / TimerVTX.Interval                           'SET COUNTER TO CORRECT PACKET BALANCE
        End If
        pktBalance = pktBalance - 1

HUNT4GROUP:
        ' And 7 wraps the counter within 0–7. Groups whose flag is off are skipped, but 0 always
        ' ends the hunt, so the loop stops even when no flag is set; with only group 2 on, the
        ' ticks send 2, 0, 2, 0.
        pktToggle = (pktToggle + 1) And 7                                   'THIS INCREMENTS pktToggle
        If (dmxGroupEn(pktToggle) = False) And (pktToggle <> 0) Then GoTo HUNT4GROUP 'KEEP LOOKING
        Call BRANODOR_send_receive.SendRC4MS2chanPacket(pktToggle)               'SEND out 1 of 8 packets
    End Sub

    ''' <summary>
    ''' The index is the channel minus one, so channel 1 writes dmxOut(0) and channel 512 writes
    ''' dmxOut(511); each selector must hold 1–512 to stay inside the array. If two selectors name
    ''' the same channel, the later line wins.
    ''' </summary>
    Public Sub BuildDMXoutUniverse()
        dmxOut((dmxch1.Value - 1)) = slide1.Value
        dmxOut((dmxch2.Value - 1)) = slide2.Value
        dmxOut((dmxch3.Value - 1)) = slide3.Value
        dmxOut((dmxch4.Value - 1)) = slide4.Value
        dmxOut((dmxch5.Value - 1)) = slide5.Value
        dmxOut((dmxch6.Value - 1)) = slide6.Value
    End Sub


    ''' <summary>
    ''' A changed channel clears the whole array, so the level is not left behind at the old
    ''' address, and the group flags are worked out again.
    ''' </summary>
    Private Sub dmxch1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmxch1.ValueChanged
        Call ClearDMXoutUniverse()
    End Sub

    Private Sub dmxch2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmxch2.ValueChanged
        Call ClearDMXoutUniverse()
    End Sub

    Private Sub dmxch3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmxch3.ValueChanged
        Call ClearDMXoutUniverse()
    End Sub

    Private Sub dmxch4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmxch4.ValueChanged
        Call ClearDMXoutUniverse()
    End Sub

    Private Sub dmxch5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmxch5.ValueChanged
        Call ClearDMXoutUniverse()
    End Sub

    Private Sub dmxch6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dmxch6.ValueChanged
        Call ClearDMXoutUniverse()
    End Sub

    ''' <summary>
    ''' Zeroes all 512 channels and the eight group flags, then sets the flag of the 64-channel
    ''' group holding each of the six selected channels; channel 200 falls in 193–256 and sets group
    ''' 3.
    ''' </summary>
    Sub ClearDMXoutUniverse()
        Dim DMXadd As UInt16
        Dim dmxNum As Decimal

        For DMXadd = 0 To 511
            dmxOut(DMXadd) = 0
        Next DMXadd

        For DMXadd = 0 To 7
            dmxGroupEn(DMXadd) = False
        Next DMXadd

        'check for what groups are in use.
        dmxNum = dmxch1.Value
        If (dmxNum >= 1) AndAlso (dmxNum <= 64) Then
            dmxGroupEn(0) = True
        ElseIf (dmxNum >= 65) AndAlso (dmxNum <= 128) Then
            dmxGroupEn(1) = True
        ElseIf (dmxNum >= 129) AndAlso (dmxNum <= 192) Then
            dmxGroupEn(2) = True
        ElseIf (dmxNum >= 193) AndAlso (dmxNum <= 256) Then
            dmxGroupEn(3) = True
        ElseIf (dmxNum >= 257) AndAlso (dmxNum <= 320) Then
            dmxGroupEn(4) = True
        ElseIf (dmxNum >= 321) AndAlso (dmxNum <= 384) Then
            dmxGroupEn(5) = True
        ElseIf (dmxNum >= 385) AndAlso (dmxNum <= 448) Then
            dmxGroupEn(6) = True
        ElseIf (dmxNum >= 448) AndAlso (dmxNum <= 512) Then
            dmxGroupEn(7) = True
        End If

        dmxNum = dmxch2.Value
        If (dmxNum >= 1) AndAlso (dmxNum <= 64) Then
            dmxGroupEn(0) = True
        ElseIf (dmxNum >= 65) AndAlso (dmxNum <= 128) Then
            dmxGroupEn(1) = True
        ElseIf (dmxNum >= 129) AndAlso (dmxNum <= 192) Then
            dmxGroupEn(2) = True
        ElseIf (dmxNum >= 193) AndAlso (dmxNum <= 256) Then
            dmxGroupEn(3) = True
        ElseIf (dmxNum >= 257) AndAlso (dmxNum <= 320) Then
            dmxGroupEn(4) = True
        ElseIf (dmxNum >= 321) AndAlso (dmxNum <= 384) Then
            dmxGroupEn(5) = True
        ElseIf (dmxNum >= 385) AndAlso (dmxNum <= 448) Then
            dmxGroupEn(6) = True
        ElseIf (dmxNum >= 448) AndAlso (dmxNum <= 512) Then
            dmxGroupEn(7) = True
        End If

        dmxNum = dmxch3.Value
        If (dmxNum >= 1) AndAlso (dmxNum <= 64) Then
            dmxGroupEn(0) = True
        ElseIf (dmxNum >= 65) AndAlso (dmxNum <= 128) Then
            dmxGroupEn(1) = True
        ElseIf (dmxNum >= 129) AndAlso (dmxNum <= 192) Then
            dmxGroupEn(2) = True
        ElseIf (dmxNum >= 193) AndAlso (dmxNum <= 256) Then
            dmxGroupEn(3) = True
        ElseIf (dmxNum >= 257) AndAlso (dmxNum <= 320) Then
            dmxGroupEn(4) = True
        ElseIf (dmxNum >= 321) AndAlso (dmxNum <= 384) Then
            dmxGroupEn(5) = True
        ElseIf (dmxNum >= 385) AndAlso (dmxNum <= 448) Then
            dmxGroupEn(6) = True
        ElseIf (dmxNum >= 448) AndAlso (dmxNum <= 512) Then
            dmxGroupEn(7) = True
        End If

        dmxNum = dmxch4.Value
        If (dmxNum >= 1) AndAlso (dmxNum <= 64) Then
            dmxGroupEn(0) = True
        ElseIf (dmxNum >= 65) AndAlso (dmxNum <= 128) Then
            dmxGroupEn(1) = True
        ElseIf (dmxNum >= 129) AndAlso (dmxNum <= 192) Then
            dmxGroupEn(2) = True
        ElseIf (dmxNum >= 193) AndAlso (dmxNum <= 256) Then
            dmxGroupEn(3) = True
        ElseIf (dmxNum >= 257) AndAlso (dmxNum <= 320) Then
            dmxGroupEn(4) = True
        ElseIf (dmxNum >= 321) AndAlso (dmxNum <= 384) Then
            dmxGroupEn(5) = True
        ElseIf (dmxNum >= 385) AndAlso (dmxNum <= 448) Then
            dmxGroupEn(6) = True
        ElseIf (dmxNum >= 448) AndAlso (dmxNum <= 512) Then
            dmxGroupEn(7) = True
        End If

        dmxNum = dmxch5.Value
        If (dmxNum >= 1) AndAlso (dmxNum <= 64) Then
            dmxGroupEn(0) = True
        ElseIf (dmxNum >= 65) AndAlso (dmxNum <= 128) Then
            dmxGroupEn(1) = True
        ElseIf (dmxNum >= 129) AndAlso (dmxNum <= 192) Then
            dmxGroupEn(2) = True
        ElseIf (dmxNum >= 193) AndAlso (dmxNum <= 256) Then
            dmxGroupEn(3) = True
        ElseIf (dmxNum >= 257) AndAlso (dmxNum <= 320) Then
            dmxGroupEn(4) = True
        ElseIf (dmxNum >= 321) AndAlso (dmxNum <= 384) Then
            dmxGroupEn(5) = True
        ElseIf (dmxNum >= 385) AndAlso (dmxNum <= 448) Then
            dmxGroupEn(6) = True
        ElseIf (dmxNum >= 448) AndAlso (dmxNum <= 512) Then
            dmxGroupEn(7) = True
        End If

        dmxNum = dmxch6.Value
        If (dmxNum >= 1) AndAlso (dmxNum <= 64) Then
            dmxGroupEn(0) = True
        ElseIf (dmxNum >= 65) AndAlso (dmxNum <= 128) Then
            dmxGroupEn(1) = True
        ElseIf (dmxNum >= 129) AndAlso (dmxNum <= 192) Then
            dmxGroupEn(2) = True
        ElseIf (dmxNum >= 193) AndAlso (dmxNum <= 256) Then
            dmxGroupEn(3) = True
        ElseIf (dmxNum >= 257) AndAlso (dmxNum <= 320) Then
            dmxGroupEn(4) = True
        ElseIf (dmxNum >= 321) AndAlso (dmxNum <= 384) Then
            dmxGroupEn(5) = True
        ElseIf (dmxNum >= 385) AndAlso (dmxNum <= 448) Then
            dmxGroupEn(6) = True
        ElseIf (dmxNum >= 448) AndAlso (dmxNum <= 512) Then
            dmxGroupEn(7) = True
        End If
    End Sub

    ''' <summary>
    ''' Disables every section, then enables by type. 3 or more enables ID select and dimmer boxes A
    ''' and B and sets TxRx to its second entry; 4 or more adds C and D; 2 enables TxRx, RF power,
    ''' channel groups and ID select; 1 only shows the dip-switch note. Type 4 therefore leaves A–D
    ''' and ID select on with TxRx locked.
    ''' </summary>
    Public Sub EnableBoxes(ByVal type As Single, ByVal txrxmode As Byte)

        txtCommon.Text = ""

        boxDimA.Enabled = False
        boxDimB.Enabled = False
        boxDimC.Enabled = False
        boxDimD.Enabled = False

        TxRx.Enabled = False
        RFpow.Enabled = False
        ChGroups.Enabled = False
        IDsel.Enabled = False

        If (type >= 3) Then
            TxRx.SelectedIndex = 1
            txrxmode = 1

            IDsel.Enabled = True

            boxDimA.Enabled = True
            boxDimB.Enabled = True
        End If

        If (type >= 4) Then
            boxDimC.Enabled = True
            boxDimD.Enabled = True
        End If

        If (type = 2) Then 'BRANODOR-XBLK, BRANODOR-XBLK, BRANODOR-XB20
            TxRx.Enabled = True
            RFpow.Enabled = True
            ChGroups.Enabled = True
            IDsel.Enabled = True
        End If
        If (type = 1) Then 'RC-650
            txtCommon.Text = "Use dipswitches inside device for TX/RX, RF Pow, and ID Select."
        End If

        ' DoEvents lets the enable changes paint before the caller goes on.
        Call Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Resets the device read-out; with reseller mode on, the chosen device type and its second
    ''' field are kept.
    ''' </summary>
    Sub ClearDisplay()
        'Clear types and firmware versions
        If (chkReseller.Checked = False) Then
            DevType.SelectedIndex = 0
            DevType.Refresh()
            DevType2.Text = ""
            DevType2.Refresh()
        End If

        fwVer.Text = ""
        fwVer.Refresh()

        lblFWnote.Text = ""
        lblFWnote.Refresh()

        ' Stays at 255255 until a read stores the device's value; timerKeepAlive_Tick compares
        ' this value against 3000.
        DeviceFirmwareVersion = 255255

        ID0conf.ForeColor = Color.Black
        ID1conf.ForeColor = Color.Black
        ID2conf.ForeColor = Color.Black

        'Clear this out
        ID0conf.Text = "        "
        ' Each Refresh repaints at once, so the blanked fields show immediately rather than when
        ' the calling handler returns.
        ID0conf.Refresh()
        ID1conf.Text = "        "
        ID1conf.Refresh()
        ID2conf.Text = "        "
        ID2conf.Refresh()

        'Eliminate each ID's error count
        ID0F.Text = " "
        ID0F.Refresh()
        ID1F.Text = " "
        ID1F.Refresh()
        ID2F.Text = " "
        ID2F.Refresh()

        'Eliminate each ID's upload count
        ID0U.Text = " "
        ID0U.Refresh()
        ID1U.Text = " "
        ID1U.Refresh()
        ID2U.Text = " "
        ID2U.Refresh()

        ReturnedUnitNum.Text = ""
        ReturnedUnitNum.Refresh()

        DevName.Text = ""
        DevName.Refresh()

        'Device specifics
        TxRx.Refresh()
        IDsel.Refresh()
        RFpow.Refresh()

        ' The battery box goes back to the standard control color as well as losing its text.
        BattV.BackColor = SystemColors.Control
        BattV.Text = " "
        BattV.Refresh()

        DegreesF.Text = " "
        DegreesF.Refresh()

        LoadAmps.Text = " "
        LoadAmps.Refresh()

        Call Application.DoEvents()
    End Sub


End Class
