Module BRANODOR_xb_support
    ''' <summary>
    ''' Last mode written to the module. XBconfig skips configuration when asked for the same mode
    ''' again, and ClearxbType resets it to xbUNKNOWN so the next call always reconfigures.
    ''' </summary>
    Private xbType As Byte
    Const XB_COMMAND_PROCESS_TIME As Byte = 50
    Const XB_SAVE_PROCESS_TIME As Byte = 50
    Public Const xbUNKNOWN As Byte = 0
    Public Const xbTX As Byte = 1
    Public Const xbRX As Byte = 2

    ''' <summary>
    ''' Sends one AT string, waits XB_COMMAND_PROCESS_TIME ms and echoes any reply to DebugRec. Port
    ''' errors are caught here, so callers carry on with their next command.
    ''' </summary>
    Public Sub xbMessage(ByVal ATstring As String)
        Dim i As UShort
        Dim xb_rx_data(512) As Byte
        Dim numbytes As UShort
        Try
            With TorreZo
                ' Drops stale input so the echoed reply belongs to this command only.
                TorreZo.SerialPort.DiscardInBuffer()
                TorreZo.SerialPort.Write(ATstring)
                TorreZo.DebugSend.Text = ATstring
                TorreZo.DebugRec.Text = ""
                TorreZo.DebugSend.Refresh()
                delay_ms(XB_COMMAND_PROCESS_TIME)

                numbytes = TorreZo.SerialPort.BytesToRead
                If numbytes > 0 Then
                    TorreZo.SerialPort.Read(xb_rx_data, 0, numbytes)
                    For i = 0 To numbytes - 1
                        ' Str shows each byte as a decimal number with a leading space, so a reply
                        ' of "OK" plus CR appears as " 79 75 13".
                        TorreZo.DebugRec.Text = TorreZo.DebugRec.Text + Str(xb_rx_data(i))
                    Next
                    TorreZo.DebugRec.Refresh()
                    TorreZo.SerialPort.DiscardInBuffer()
                End If
            End With

        Catch ex As Exception
            ComErrors = COM_ERROR
            TorreZo.not_connected()
            TorreZo.MessageGeneralComPort(ex.Message)
        End Try
    End Sub


    'This is for XBee modules
    Public Sub XBconfig(ByVal type As Byte, ByVal sysID As UShort, ByVal RFpow As Byte)
        ' Only reconfigure when the requested mode differs from the last one written.
        If xbType <> type Then
            If TorreZo.SerialPort.IsOpen = True Then
                With TorreZo
                    .Opacity = 0.12
                    .Refresh()

                    ProgressPopup.Hide()
                    ProgressPopup.Refresh()
                    ProgressPopup.Show()

                    ' A sysID of 0 only changes the label; the same command sequence still runs
                    ' with ID 0.
                    If (sysID <> 0) Then
                        If (type = xbTX) Then
                            ProgressPopup.Label.Text = "Configuring RF for Transmit on ID " + Hex(sysID)
                        Else
                            ProgressPopup.Label.Text = "Configuring RF for Receive on ID " + Hex(sysID)
                        End If
                    Else
                        ProgressPopup.Label.Text = "Disabling RF Module..."
                    End If

                    ProgressPopup.Bar.Value = 0
                    ProgressPopup.Refresh()
                    If RFpow > 4 Then
                        RFpow = 4
                    End If
                    If RFpow < 0 Then
                        RFpow = 0
                    End If
                    ProgressPopup.Bar.Value = 10
                    ProgressPopup.Refresh()
                    ' The quiet gaps before and after "+++" let the module take it as the
                    ' command-mode escape rather than data.
                    delay_ms(1000)
                    ProgressPopup.Bar.Value = 20
                    ProgressPopup.Refresh()
                    xbMessage("+++") 'enter AT mode
                    delay_ms(1200)
                    ProgressPopup.Bar.Value = 30
                    ProgressPopup.Refresh()

                    ' The reply to "+++" arrives during the wait above and is dropped here.
                    .SerialPort.DiscardInBuffer()  'clear buffer
                    delay_ms(XB_SAVE_PROCESS_TIME * 2)
                    ' Str adds a leading space, giving "ATPL  3" for level 3. Hex gives "1234" for
                    ' sysID 4660.
                    xbMessage("ATPL " + Str(RFpow) + Chr(13))  'set the RF power level
                    xbMessage("ATID " + Hex(sysID) + Chr(13))  'set the network ID - system ID
                    xbMessage("ATMM 1" + Chr(13))  'set in MAC mode 802.15.4
                    xbMessage("ATRO 1" + Chr(13))  'set rx TAT
                    xbMessage("ATRP 7" + Chr(13))  'set the retries RP
                    xbMessage("ATDH 0" + Chr(13))  'set the DH to zero

                    ProgressPopup.Bar.Value = 50
                    ProgressPopup.Refresh()
                    ' The two ends address each other: RX uses MY 0 and sends to 1, while TX uses
                    ' MY 1 and broadcasts to FFFF.
                    If type = xbRX Then

                        xbMessage("ATDL " + "1" + Chr(13))  'set the DL so transmitted to rx
                        xbMessage("ATMY 0" + Chr(13))  'set the MY value to that of rx
                        xbMessage("ATCE 0" + Chr(13))  'set as an end device

                        xbMessage("ATA1 6" + Chr(13))  'set to route the rx AO msgs
                        xbMessage("ATA2 0" + Chr(13))  'set to route the rx AO msgs

                        xbMessage("ATNI RC4M_S2_RX" + Chr(13))  'set the name
                        xbType = xbRX
                    Else
                        xbMessage("ATDL " + "FFFF" + Chr(13))  'set the DL to that of broadcast
                        xbMessage("ATMY 1" + Chr(13))  'set the MY value to not 0000 as it is coord
                        xbMessage("ATCE 1" + Chr(13))  'set as a coordinator device
                        xbMessage("ATA1 0" + Chr(13))  'disable routing of AO msgs
                        xbMessage("ATA2 6" + Chr(13))  'disable routing of AO msgs
                        xbMessage("ATNI RC4M_S2_TX" + Chr(13))  'set the name
                        xbType = xbTX
                    End If
                    ProgressPopup.Bar.Value = 75
                    ProgressPopup.Refresh()
                    ' ATWR must come before ATFR so the settings survive the reset.
                    xbMessage("ATWR" + Chr(13))  'write the settings to flash
                    ProgressPopup.Bar.Value = 85
                    ProgressPopup.Refresh()
                    delay_ms(XB_SAVE_PROCESS_TIME)
                    xbMessage("ATFR" + Chr(13))  'force a reset
                    ' XB_SAVE_PROCESS_TIME * 1.5 is 75 ms.
                    delay_ms(XB_SAVE_PROCESS_TIME * 1.5)
                    .SerialPort.DiscardInBuffer()  'clear buffer
                    delay_ms(XB_SAVE_PROCESS_TIME * 1.5)
                    ProgressPopup.Bar.Value = 100
                    ProgressPopup.Refresh()

                    'Clear the progress bar and close
                    ProgressPopup.Label.Text = ""
                    ProgressPopup.Bar.Value = 0
                    ProgressPopup.Hide()
                    ProgressPopup.Close()

                    .Opacity = 1
                End With
            Else
                ' xbType is left unchanged, so the next call tries again.
                TorreZo.MessageYouMustSelectComPort()
                TorreZo.tabs.SelectedIndex = 0
            End If
        End If

    End Sub

    Public Sub ClearxbType()
        xbType = xbUNKNOWN
    End Sub


End Module
