' Talks to a device over TorreZo.SerialPort using short frames that start with 0xAA, then a
' command byte and a payload, and end with a checksum: the low byte of the sum of all earlier
' bytes, XOR 255. Single-byte EEPROM reads and writes go through dispatchers that choose either a
' legacy frame or a frame carrying the module-level UnitNum, based on the firmware version and on
' whether UnitNum is zero. Each byte write is checked by reading the byte back and retrying.
' Higher-level routines build on these to store IDs, dimmer settings, the serial number and the
' device name, while separate senders push DMX configuration and 64-channel DMX blocks without
' waiting for a reply. All frames share DataBuffer and DataRecBuffer, and every failure sets
' ComErrors, which callers test after each step to abort a sequence.
Option Explicit On

Public Module BRANODOR_send_receive
    ''' <summary>
    ''' Sticky error flag: every failure path below sets it to COM_ERROR and nothing in this module
    ''' sets it back to COM_NO_ERRORS, so a caller must clear it before a sequence for the later If
    ''' ComErrors tests to reflect only that sequence.
    ''' </summary>
    Public ComErrors As Byte
    Public Const COM_NO_ERRORS As Integer = 0
    Public Const COM_ERROR As Integer = 1
    Public Const COM_E2_READ_DELAY As Byte = 5 'min time allowed for reading from cEE before reply

    'eeprom register addresses
    Public Const E2ID0F As Byte = 0
    ''' <summary>
    ''' The ID registers step by 2 because each holds a 16-bit value that send_E2data16 writes as
    ''' two bytes: Make8 byte index 0 at the listed address and byte index 1 at the address plus 1.
    ''' E2REMDIP and E2IDSEL then take single bytes.
    ''' </summary>
    Public Const E2ID1F As Byte = 2
    Public Const E2ID2F As Byte = 4
    Public Const E2ID0U As Byte = 6
    Public Const E2ID1U As Byte = 8
    Public Const E2ID2U As Byte = 10
    Public Const E2REMDIP As Byte = 12
    Public Const E2IDSEL As Byte = 13
    ''' <summary>
    ''' Each dimmer channel and curve pair also reserves two bytes. The WriteDim?dmx routines write
    ''' channels as 16-bit values, while curves are written with the single-byte send_E2data8, so
    ''' this module never touches the second curve byte.
    ''' </summary>
    Public Const E2DIM0CHAN As Byte = 14
    Public Const E2DIM0CURVE As Byte = 16
    Public Const E2DIM1CHAN As Byte = 18
    Public Const E2DIM1CURVE As Byte = 20
    Public Const E2DIM2CHAN As Byte = 22
    Public Const E2DIM2CURVE As Byte = 24
    Public Const E2DIM3CHAN As Byte = 26
    Public Const E2DIM3CURVE As Byte = 28
    Public Const E2DIM4CHAN As Byte = 30
    Public Const E2DIM4CURVE As Byte = 32
    Public Const E2DIM5CHAN As Byte = 34
    Public Const E2DIM5CURVE As Byte = 36

    Public Const E2HW_TEST As Byte = 38 'flag to indicate the unit has been hardware tested
    Public Const E2UNITNUM As Byte = 39 'single unit number
    ''' <summary>
    ''' MODE_TX = 0 and MODE_RX = 1 are the values WriteTxRx stores when the first or second TxRx
    ''' list entry is selected, because it writes SelectedIndex unchanged.
    ''' </summary>
    Public Const E2MODE As Byte = 40
    Public Const MODE_TX As Byte = 0
    Public Const MODE_RX As Byte = 1
    Public Const E2RFPOW As Byte = 41
    Public Const E2CHGRPS As Byte = 42
    Public Const E2DEVTYPE As Byte = 43
    Public Const DEVTYPE_DMXIO As Byte = 1
    Public Const DEVTYPE_DMXIOR3 As Byte = 2
    Public Const DEVTYPE_DMX2DIM As Byte = 3
    Public Const DEVTYPE_DMX4DIM As Byte = 4
    Public Const DEVTYPE_DMX6DIM As Byte = 5
    Public Const DEVTYPE_DMX8DIM As Byte = 6

    'action commands that can be sent to the remote
    'These actions are bit masked registers so that multiple actions can be sent at once.
    'These do not need a corresponding register in E2, bit assignemnts only!
    Public Const ACTION_HARD_RESET As Byte = &H80
    ''' <summary>
    ''' Because each action occupies one bit, ACTION_HARD_RESET Or ACTION_SEND_CONFIG gives &amp;HC0
    ''' and requests both in a single send_action call.
    ''' </summary>
    Public Const ACTION_SEND_CONFIG As Byte = &H40
    Public Const ACTION_GET_BATTV As Byte = &H20



    ''' <summary>
    ''' The serial number occupies 20 bytes from 44 to 63 (ReadSerNum and WriteSerNum loop 0 to 19)
    ''' and ends exactly where E2DEVNAME starts at 64. The device name then takes 64 to 83.
    ''' </summary>
    Public Const E2SERNUM As Byte = 44
    Public Const E2DEVNAME As Byte = 64


    ''' <summary>
    ''' Zero makes every dispatcher use the legacy frames, which have no unit byte. Any other value
    ''' is placed in the frame when the firmware is 3000 or newer. WriteUnitNum stores this value
    ''' into E2UNITNUM.
    ''' </summary>
    Public UnitNum As Byte = 0
    ''' <summary>
    ''' Sized at 68 bytes (indices 0 to 67) so the largest frame, the 68-byte DMX block from
    ''' SendRC4MS2chanPacket, fits. Every sender overwrites it, so one frame must be fully sent
    ''' before another routine builds the next.
    ''' </summary>
    Public DataBuffer(67) As Byte
    ''' <summary>
    ''' Holds the most recent reply. get_E2data8_legacy returns index 3 from it, get_E2data8_UnitNum
    ''' returns index 4, and RecConfigPacket fills up to its length argument.
    ''' </summary>
    Public DataRecBuffer(67) As Byte

    'DMX data set get for tx and rx
    Public dmxOut() As Byte = New Byte(511) {}
    Public dmxIn() As Byte = New Byte(511) {}


    'Groups on/off - 64 channels per
    'group goes from 1-8
    Public dmxGroupEn() As Boolean = New Boolean(8) {}




    ''' <summary>
    ''' Goes through send_action, so the reset frame carries the unit number whenever the dispatcher
    ''' picks the addressed form. No reply is read afterwards.
    ''' </summary>
    Public Sub DeviceHardReset()
        send_action(ACTION_HARD_RESET)
    End Sub


    Public Sub send_E2data8(ByVal E2addr As Byte, ByVal E2value As Byte)
        ' Either firmware below 3000 or UnitNum 0 selects the legacy frame. For example, firmware
        ' 3100 with UnitNum 4 sends a 7-byte 0x5D frame addressed to unit 4, while firmware 2900
        ' with UnitNum 4 still sends the 6-byte 0x5F frame.
        If (TorreZo.DeviceFirmwareVersion < 3000) Or (UnitNum = 0) Then
            send_E2data8_legacy(E2addr, E2value)
        Else
            send_E2data8_unitnum(UnitNum, E2addr, E2value)
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 and sets ComErrors when no valid reply arrives, so a stored 0 and a failed read
    ''' look the same unless the caller checks ComErrors.
    ''' </summary>
    Public Function get_E2data8(ByVal E2addr As Byte) As Byte
        If (TorreZo.DeviceFirmwareVersion < 3000) Or (UnitNum = 0) Then
            Return (get_E2data8_legacy(E2addr))
        Else
            Return (get_E2data8_UnitNum(UnitNum, E2addr))
        End If
    End Function

    ''' <summary>
    ''' Same version and UnitNum test as the EEPROM dispatchers, choosing between the 5-byte 0x5E
    ''' frame and the 6-byte 0x5C frame.
    ''' </summary>
    Public Sub send_action(ByVal action As Byte)
        If (TorreZo.DeviceFirmwareVersion < 3000) Or (UnitNum = 0) Then
            send_action_legacy(action)
        Else
            send_action_UnitNum(UnitNum, action)
        End If
    End Sub


    ''' <summary>
    ''' Sends a 5-byte 0x5E frame with the action mask in byte 3 and does not wait for or read a
    ''' reply. Worked checksum for ACTION_HARD_RESET: 0xAA + 0x5E + 0 + 0x80 = 392, whose low byte
    ''' is 136 (0x88), and 136 XOR 255 gives 119 (0x77).
    ''' </summary>
    Public Sub send_action_legacy(ByVal action As Byte)
        ' The running sum is a Single converted with CInt before masking. Sums of a handful of
        ' bytes are small whole numbers, so the conversion is exact.
        Dim checksum As Single
        Dim i As Byte
        Dim temp As String = ""

        'start byte
        DataBuffer(0) = &HAA
        DataBuffer(1) = &H5E

        'data payload
        DataBuffer(2) = 0
        DataBuffer(3) = action

        'calculate and insert checksum
        checksum = 0
        For i = 0 To 3
            checksum += DataBuffer(i)
        Next
        ' And binds tighter than Xor in VB, so this is (sum And 255) Xor 255, the one's complement
        ' of the low byte of the sum.
        DataBuffer(4) = CByte(CInt(checksum) And 255 Xor 255)

        'send the data
        Try

            'send the data
            TorreZo.SerialPort.Write(DataBuffer, 0, 5)

            ' Str puts a leading space before a non-negative number, so the decimal view is
            ' space-separated like the hex view. Hex adds no leading zero, so 0x05 shows as 5.
            For i = 0 To 4
                If (TorreZo.diagDec.Checked = True) Then
                    temp &= Str(DataBuffer(i))
                Else
                    temp &= " " & Hex(DataBuffer(i))
                End If
            Next
            TorreZo.DebugSend.Text = temp
            TorreZo.DebugSend.Refresh()

        Catch ex As Exception
            ComErrors = COM_ERROR
            TorreZo.not_connected()
            TorreZo.MessageGeneralComPort(ex.Message)
        End Try

        ' The pause length in ms comes from the E2WriteTime control. It runs even when the write
        ' threw, because it sits after the Try block.
        delay_ms(CType(TorreZo.E2WriteTime.Value, UInt16))
    End Sub


    ''' <summary>
    ''' Same as send_action_legacy but with command 0x5C and the target unit in byte 2, which makes
    ''' the frame 6 bytes with the checksum in byte 5. The UnitNum parameter shadows the module
    ''' field here.
    ''' </summary>
    Public Sub send_action_UnitNum(ByVal UnitNum As Byte, ByVal action As Byte)
        Dim checksum As Single
        Dim i As Byte
        Dim temp As String = ""

        'start byte
        DataBuffer(0) = &HAA
        DataBuffer(1) = &H5C

        DataBuffer(2) = UnitNum

        'data payload
        DataBuffer(3) = 0
        DataBuffer(4) = action

        'calculate and insert checksum
        checksum = 0
        For i = 0 To 4
            checksum += DataBuffer(i)
        Next
        DataBuffer(5) = CByte(CInt(checksum) And 255 Xor 255)

        'send the data
        Try

            'send the data
            TorreZo.SerialPort.Write(DataBuffer, 0, 6)

            For i = 0 To 5
                If (TorreZo.diagDec.Checked = True) Then
                    temp &= Str(DataBuffer(i))
                Else
                    temp &= " " & Hex(DataBuffer(i))
                End If
            Next
            TorreZo.DebugSend.Text = temp
            TorreZo.DebugSend.Refresh()

        Catch ex As Exception
            ComErrors = COM_ERROR
            TorreZo.not_connected()
            TorreZo.MessageGeneralComPort(ex.Message)
        End Try

        delay_ms(CType(TorreZo.E2WriteTime.Value, UInt16))
    End Sub


    ''' <summary>
    ''' Splits the value into two single-byte writes, each verified and retried on its own. CInt
    ''' first rounds the Single to a whole number, sending halves to the even neighbour. The pair is
    ''' not atomic: if the second write fails, the low address already holds the new byte.
    ''' </summary>
    Public Sub send_E2data16(ByVal E2addr As Byte, ByVal E2value16 As Single)
        send_E2data8(E2addr, Make8(CInt(E2value16), 0))
        ' E2addr + 1 is computed as an Integer and narrowed with CByte, which would throw for
        ' address 255. All register constants here are far below that.
        send_E2data8(CByte(E2addr + 1), Make8(CInt(E2value16), 1))
    End Sub


    ''' <summary>
    ''' Writes one byte with a 6-byte 0x5F frame whose byte 4 is 1; reads use the same command with
    ''' 0 there. It then reads the address back through get_E2data8 and repeats until the value
    ''' matches or WriteRetries attempts are used up. If every read succeeds but never matches, it
    ''' returns without setting ComErrors.
    ''' </summary>
    Public Sub send_E2data8_legacy(ByVal E2addr As Byte, ByVal E2value As Byte)
        Dim checksum As Single
        Dim i As Byte
        Dim retries As Byte
        Dim temp As String
        Dim rdvalue16 As UInt16

        retries = CByte(TorreZo.WriteRetries.Value)
        temp = ""
        rdvalue16 = 256 'set to non-possible number to force multiple
        'program writes when the device is
        'disconnected and reads return 0

        'start the retries count down
        TorreZo.sendRetries.Text = Str(retries)
        TorreZo.sendRetries.Refresh()

        ' If WriteRetries is 0, the Until test is already true and no frame is sent at all.
        Do Until rdvalue16 = E2value Or retries = 0
            'start byte
            DataBuffer(0) = &HAA
            DataBuffer(1) = &H5F

            'E2 data payload
            DataBuffer(2) = E2addr
            DataBuffer(3) = E2value
            DataBuffer(4) = 1

            'calculate and insert checksum into E2
            checksum = 0
            For i = 0 To 4
                checksum += DataBuffer(i)
            Next
            DataBuffer(5) = CByte(CInt(checksum) And 255 Xor 255)

            'send the data
            Try

                'send the data
                TorreZo.SerialPort.DiscardInBuffer()
                TorreZo.SerialPort.Write(DataBuffer, 0, 6)

                ' temp is not reset inside the loop, so after several attempts DebugSend shows
                ' every frame sent, one after another.
                For i = 0 To 5
                    If (TorreZo.diagDec.Checked = True) Then
                        temp &= Str(DataBuffer(i))
                    Else
                        temp &= " " & Hex(DataBuffer(i))
                    End If
                Next
                TorreZo.DebugSend.Text = temp
                TorreZo.DebugSend.Refresh()

            Catch ex As Exception
                ComErrors = COM_ERROR
                TorreZo.not_connected()
                TorreZo.MessageGeneralComPort(ex.Message)
            End Try

            ' Pauses for the EEPROM write before the checking read. That read then does its own
            ' discard, send and PacketReadDelay wait.
            delay_ms(CType(TorreZo.E2WriteTime.Value, UInt16))

            ' The readback goes through the dispatcher, so it follows the module UnitNum and the
            ' firmware test, not the framing this routine used. For example, WriteUnitNum writes
            ' with this legacy routine, but its check read is addressed when UnitNum is nonzero
            ' and the firmware is 3000 or newer.
            rdvalue16 = get_E2data8(E2addr)

            ' retries is a Byte and the loop stops at 0, so it never wraps below zero.
            retries -= 1 'this isn't a for loop because need to check
            'input buffer after each pass
            TorreZo.sendRetries.Text = Str(retries)
            TorreZo.sendRetries.Refresh()
        Loop
        TorreZo.sendRetries.Text = ""
        TorreZo.sendRetries.Refresh()
    End Sub

    ''' <summary>
    ''' Addressed form of the byte write: a 7-byte 0x5D frame with the unit in byte 2, then the
    ''' address, the value, the write flag 1, and the checksum in byte 6. Retry and checking work as
    ''' in send_E2data8_legacy.
    ''' </summary>
    Public Sub send_E2data8_unitnum(ByVal UnitNum As Byte, ByVal E2addr As Byte, ByVal E2value As Byte)
        Dim checksum As Single
        Dim i As Byte
        Dim retries As Byte
        Dim temp As String
        Dim rdvalue16 As UInt16

        retries = CByte(TorreZo.WriteRetries.Value)
        temp = ""
        rdvalue16 = 256 'set to non-possible number to force multiple
        'program writes when the device is
        'disconnected and reads return 0

        'start the retries count down
        TorreZo.sendRetries.Text = Str(retries)
        TorreZo.sendRetries.Refresh()

        Do Until rdvalue16 = E2value Or retries = 0
            'start byte
            DataBuffer(0) = &HAA
            DataBuffer(1) = &H5D

            DataBuffer(2) = UnitNum

            'E2 data payload
            DataBuffer(3) = E2addr
            DataBuffer(4) = E2value
            DataBuffer(5) = 1

            'calculate and insert checksum into E2
            checksum = 0
            For i = 0 To 5
                checksum += DataBuffer(i)
            Next
            DataBuffer(6) = CByte(CInt(checksum) And 255 Xor 255)

            'send the data
            Try

                'send the data
                TorreZo.SerialPort.DiscardInBuffer()
                TorreZo.SerialPort.Write(DataBuffer, 0, 7)

                For i = 0 To 6
                    If (TorreZo.diagDec.Checked = True) Then
                        temp &= Str(DataBuffer(i))
                    Else
                        temp &= " " & Hex(DataBuffer(i))
                    End If
                Next
                TorreZo.DebugSend.Text = temp
                TorreZo.DebugSend.Refresh()

            Catch ex As Exception
                ComErrors = COM_ERROR
                TorreZo.not_connected()
                TorreZo.MessageGeneralComPort(ex.Message)
            End Try

            delay_ms(CType(TorreZo.E2WriteTime.Value, UInt16))

            ' The check reads through get_E2data8 with the module-level UnitNum, not this
            ' routine's UnitNum parameter, so the two must be equal for the readback to reach the
            ' same unit.
            rdvalue16 = get_E2data8(E2addr)
            retries -= 1 'this isn't a for loop because need to check
            'input buffer after each pass
            TorreZo.sendRetries.Text = Str(retries)
            TorreZo.sendRetries.Refresh()
        Loop
        TorreZo.sendRetries.Text = ""
        TorreZo.sendRetries.Refresh()
    End Sub


    ''' <summary>
    ''' Reads address + 1 first and passes it to Make16 as the first argument, with the listed
    ''' address as the second. This mirrors send_E2data16, which put Make8 byte index 1 at address +
    ''' 1. Each half retries on its own, and a failed half comes back as 0 with ComErrors set.
    ''' </summary>
    Public Function get_E2data16(ByVal E2addr As Byte) As UInt16
        Dim ret16 As UInt16
        Dim lsb As Byte
        Dim msb As Byte

        msb = get_E2data8(CByte(E2addr + 1))
        lsb = get_E2data8(E2addr)
        ret16 = Make16(msb, lsb)
        Return (ret16)
    End Function


    ''' <summary>
    ''' Requests one byte with a 6-byte 0x5F frame whose value and flag bytes are both 0. After
    ''' PacketReadDelay ms it accepts only a 5-byte reply made of 0xAA, 0xB1, one unchecked byte,
    ''' the data byte and a matching checksum. Otherwise it retries, up to ReadRetries attempts in
    ''' all.
    ''' </summary>
    Public Function get_E2data8_legacy(ByVal E2addr As Byte) As Byte

        Dim checksum As Single
        Dim i As Byte
        Dim retries As Byte
        Dim goodReply As Boolean
        Dim temp As String

        retries = CByte(TorreZo.ReadRetries.Value)
        goodReply = False
        temp = ""

        'start the retries count down
        TorreZo.recRetries.Text = Str(retries)
        TorreZo.recRetries.Refresh()

        Do Until goodReply Or retries = 0
            'start byte
            DataBuffer(0) = &HAA
            DataBuffer(1) = &H5F

            'E2 data payload
            DataBuffer(2) = E2addr
            DataBuffer(3) = 0
            DataBuffer(4) = 0

            'calculate and insert checksum into E2
            checksum = 0
            For i = 0 To 4
                checksum += DataBuffer(i)
            Next
            DataBuffer(5) = CByte(CInt(checksum) And 255 Xor 255)

            'send the data
            Try

                'send the data
                TorreZo.SerialPort.DiscardInBuffer()
                ' The input buffer is emptied just before sending, so the later exact-size check
                ' sees only bytes that arrive after this request. A reply of any length other than
                ' 5 counts as no reply and leads to another attempt.
                TorreZo.SerialPort.Write(DataBuffer, 0, 6)

                For i = 0 To 5
                    If (TorreZo.diagDec.Checked = True) Then
                        temp &= Str(DataBuffer(i))
                    Else
                        temp &= " " & Hex(DataBuffer(i))
                    End If
                Next
                TorreZo.DebugSend.Text = temp
                TorreZo.DebugSend.Refresh()

            Catch ex As Exception
                ComErrors = COM_ERROR
                TorreZo.not_connected()
                TorreZo.MessageGeneralComPort(ex.Message)
            End Try

            'clear the temp string
            temp = ""

            'look for response to read
            Try

                'wait for the packet
                delay_ms(CType(TorreZo.PacketReadDelay.Value, UInt16))

                'check for data in the serial buffer
                If TorreZo.SerialPort.BytesToRead = 5 Then
                    'data coming in - read the packet
                    TorreZo.SerialPort.Read(DataRecBuffer, 0, 5)
                Else
                    'no reply
                    Exit Try
                End If

                'clear the serial buffer
                TorreZo.SerialPort.DiscardInBuffer()

                For i = 0 To 4
                    If (TorreZo.diagDec.Checked = True) Then
                        temp &= Str(DataRecBuffer(i))
                    Else
                        temp &= " " & Hex(DataRecBuffer(i))
                    End If
                Next

                'Calculate the checksum
                checksum = 0
                For i = 0 To 3
                    checksum += DataRecBuffer(i)
                Next
                ' Same one's-complement rule as outgoing frames, over bytes 0 to 3. For a reply
                ' starting AA B1 00 05: 170 + 177 + 0 + 5 = 352, the low byte is 96, and 96 XOR
                ' 255 gives 159, so byte 4 must be 159.
                checksum = (CInt(checksum) Xor 255) And 255

                'Check to make sure the first two bytes are the response
                'bytes and the checksum is good
                If DataRecBuffer(0) = &HAA And DataRecBuffer(1) = &HB1 And DataRecBuffer(4) = checksum Then
                    ' Byte 2 of the reply is not examined; only the header, the checksum and the
                    ' data byte at index 3 matter.
                    TorreZo.is_connected()
                    goodReply = True
                    Exit Try
                Else
                    goodReply = False
                End If

            Catch ex As Exception
                ComErrors = COM_ERROR
                TorreZo.not_connected()
                TorreZo.MessageGeneralComPort(ex.Message)
            End Try

            ' Counts down after a good reply too, so recRetries shows how many attempts were still
            ' left.
            retries -= 1

            'display status on diagnostic window
            TorreZo.recRetries.Text = Str(retries)
            TorreZo.recRetries.Refresh()
            TorreZo.DebugRec.Text = temp
            TorreZo.DebugRec.Refresh()

        Loop

        'cleanup after retry loop
        TorreZo.recRetries.Text = ""
        TorreZo.recRetries.Refresh()

        ' On success the data byte at index 3 is returned. After all attempts fail, the result is
        ' 0 with ComErrors set and the link marked not connected.
        If (goodReply = True) Then
            TorreZo.is_connected()
            Return (DataRecBuffer(3))
        Else
            TorreZo.not_connected()
            ComErrors = COM_ERROR
            Return (0)
        End If
    End Function

    ''' <summary>
    ''' Addressed read: a 7-byte 0x5D frame with the unit in byte 2, the address in byte 3 and zeros
    ''' in bytes 4 and 5. It expects exactly 6 bytes back, headed 0xAA 0xB2, with the data in byte 4
    ''' and a checksum over bytes 0 to 4 in byte 5.
    ''' </summary>
    Public Function get_E2data8_UnitNum(ByVal UnitNum As Byte, ByVal E2addr As Byte) As Byte

        Dim checksum As Single
        Dim i As Byte
        Dim retries As Byte
        Dim goodReply As Boolean
        Dim temp As String

        retries = CByte(TorreZo.ReadRetries.Value)
        goodReply = False
        temp = ""

        'start the retries count down
        TorreZo.recRetries.Text = Str(retries)
        TorreZo.recRetries.Refresh()

        Do Until goodReply Or retries = 0
            'start byte
            DataBuffer(0) = &HAA
            DataBuffer(1) = &H5D

            DataBuffer(2) = UnitNum

            'E2 data payload
            DataBuffer(3) = E2addr
            DataBuffer(4) = 0
            DataBuffer(5) = 0

            'calculate and insert checksum into E2
            checksum = 0
            For i = 0 To 5
                checksum += DataBuffer(i)
            Next
            DataBuffer(6) = CByte(CInt(checksum) And 255 Xor 255)

            'send the data
            Try

                'send the data
                TorreZo.SerialPort.DiscardInBuffer()
                TorreZo.SerialPort.Write(DataBuffer, 0, 7)

                For i = 0 To 6
                    If (TorreZo.diagDec.Checked = True) Then
                        temp &= Str(DataBuffer(i))
                    Else
                        temp &= " " & Hex(DataBuffer(i))
                    End If
                Next
                TorreZo.DebugSend.Text = temp
                TorreZo.DebugSend.Refresh()

            Catch ex As Exception
                ComErrors = COM_ERROR
                TorreZo.not_connected()
                TorreZo.MessageGeneralComPort(ex.Message)
            End Try

            'clear the temp string
            temp = ""

            'look for response to read
            Try

                'wait for the packet
                delay_ms(CType(TorreZo.PacketReadDelay.Value, UInt16))

                'check for data in the serial buffer
                If TorreZo.SerialPort.BytesToRead = 6 Then
                    'data coming in - read the packet
                    TorreZo.SerialPort.Read(DataRecBuffer, 0, 6)
                Else
                    'no reply
                    Exit Try
                End If

                'clear the serial buffer
                TorreZo.SerialPort.DiscardInBuffer()

                For i = 0 To 5
                    If (TorreZo.diagDec.Checked = True) Then
                        temp &= Str(DataRecBuffer(i))
                    Else
                        temp &= " " & Hex(DataRecBuffer(i))
                    End If
                Next

                'Calculate the checksum
                checksum = 0
                For i = 0 To 4
                    checksum += DataRecBuffer(i)
                Next
                checksum = (CInt(checksum) Xor 255) And 255

                'Check to make sure the first two bytes are the response
                'bytes and the checksum is good
                If DataRecBuffer(0) = &HAA And DataRecBuffer(1) = &HB2 And DataRecBuffer(5) = checksum Then
                    TorreZo.is_connected()
                    goodReply = True
                    Exit Try
                Else
                    goodReply = False
                End If

            Catch ex As Exception
                ComErrors = COM_ERROR
                TorreZo.not_connected()
                TorreZo.MessageGeneralComPort(ex.Message)
            End Try

            retries -= 1

            'display status on diagnostic window
            TorreZo.recRetries.Text = Str(retries)
            TorreZo.recRetries.Refresh()
            TorreZo.DebugRec.Text = temp
            TorreZo.DebugRec.Refresh()

        Loop

        'cleanup after retry loop
        TorreZo.recRetries.Text = ""
        TorreZo.recRetries.Refresh()

        If (goodReply = True) Then
            TorreZo.is_connected()
            ' The data byte sits one position later than in the legacy reply because of the extra
            ' unit byte.
            Return (DataRecBuffer(4))
        Else
            TorreZo.not_connected()
            ComErrors = COM_ERROR
            Return (0)
        End If
    End Function






    ''' <summary>
    ''' Uses the same 0x5E command as send_action_legacy but puts the control byte in position 2 and
    ''' 0 in position 3. It always sends the legacy 5-byte frame, whatever UnitNum is.
    ''' </summary>
    Public Sub send_LED_write(ByVal led0 As Byte, ByVal led1 As Byte, ByVal led2 As Byte, ByVal led3 As Byte, ByVal time As Byte)
        Dim checksum As Single
        Dim i As Byte
        Dim temp As String = ""
        ' The high nibble comes from time And &HF0, and bits 0 to 3 are led0 to led3, each masked
        ' to its lowest bit. For example, time 0x35 with led0 and led3 set gives 0x30 + 1 + 8 =
        ' 0x39, and the low nibble of time is dropped.
        Dim ledtry As Byte

        'create the control byte with LEDs and scene time
        ledtry = CByte((time And &HF0) + (led0 And &H1) * 1 + (led1 And &H1) * 2 + (led2 And &H1) * 4 + (led3 And &H1) * 8 And 255)

        'start byte
        DataBuffer(0) = &HAA
        DataBuffer(1) = &H5E

        'data payload
        DataBuffer(2) = ledtry
        DataBuffer(3) = 0

        'calculate and insert checksum
        checksum = 0
        For i = 0 To 3
            checksum += DataBuffer(i)
        Next
        DataBuffer(4) = CByte(CInt(checksum) And 255 Xor 255)

        'send the data
        Try

            'send the data
            TorreZo.SerialPort.Write(DataBuffer, 0, 5)

            For i = 0 To 4
                If (TorreZo.diagDec.Checked = True) Then
                    temp &= Str(DataBuffer(i))
                Else
                    temp &= " " & Hex(DataBuffer(i))
                End If
            Next
            TorreZo.DebugSend.Text = temp
            TorreZo.DebugSend.Refresh()

        Catch ex As Exception
            ComErrors = COM_ERROR
            TorreZo.not_connected()
            TorreZo.MessageGeneralComPort(ex.Message)
        End Try

        ' Waits the full time value plus 5 ms, including the low nibble that was dropped from the
        ' control byte; time 0x35 (53) waits 58 ms.
        delay_ms(CType(time + 5, UInt16))
    End Sub


    ''' <summary>
    ''' After PacketReadDelay, reads a reply of exactly length bytes, checksum included. length must
    ''' not exceed 68 so the reply fits DataRecBuffer. The reply is shown in DebugRec, and only the
    ''' trailing checksum over bytes 0 to length - 2 is checked; no header test is made. Any other
    ''' byte count marks the link down and sets ComErrors without reading.
    ''' </summary>
    Public Sub RecConfigPacket(ByVal length As Byte)
        Dim checksum As Single
        Dim i As Byte
        Dim temp As String

        i = 0
        temp = ""

        'look for response to read
        Try

            'wait for the packet
            delay_ms(CType(TorreZo.PacketReadDelay.Value, UInt16))

            'check for data in the serial buffer
            If TorreZo.SerialPort.BytesToRead = length Then
                'data coming in - read the packet
                TorreZo.SerialPort.Read(DataRecBuffer, 0, length)
                TorreZo.SerialPort.DiscardInBuffer()

            Else
                'no reply or timing out
                TorreZo.DebugRec.Text += " (fail)"
                TorreZo.not_connected()
                ComErrors = COM_ERROR
                Exit Sub
            End If

            'Calculate the checksum
            checksum = 0
            For i = 0 To CByte(length - 1)

                'update the checksum count
                checksum += DataRecBuffer(i)

                'create the printable data
                If (TorreZo.diagDec.Checked = True) Then
                    temp &= Str(DataRecBuffer(i))
                Else
                    temp &= " " & Hex(DataRecBuffer(i))
                End If
            Next
            TorreZo.DebugRec.Text = temp
            TorreZo.DebugRec.Refresh()

            'Calculate the checksum
            checksum = 0
            For i = 0 To CByte(length - 2)
                checksum += DataRecBuffer(i)
            Next
            ' For example, length 6 sums bytes 0 to 4 and compares the complement of the low byte
            ' of that sum with byte 5.
            checksum = (CInt(checksum) Xor 255) And 255

            'Check to make sure the bytes are matching and checksum is good
            If (checksum = DataRecBuffer(length - 1)) Then
                TorreZo.is_connected()
                TorreZo.DebugRec.Text += " (good)"
            Else
                TorreZo.DebugRec.Text += " (fail)"
                TorreZo.not_connected()
                ComErrors = COM_ERROR
            End If

        Catch ex As Exception
            ComErrors = COM_ERROR
            TorreZo.not_connected()
            TorreZo.MessageGeneralComPort(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' For each of the three IDs, writes the same up-down value to both its F and U 16-bit slots,
    ''' reads each back, shows it in hex, and marks PASS only if both readbacks equal the requested
    ''' value. A communication error after any readback returns at once, leaving later IDs and the
    ''' progress bar as they were.
    ''' </summary>
    Public Sub WriteIDs()
        Dim id0F_value As Single = 0
        Dim id0U_value As Single = 0
        Dim id1F_value As Single = 0
        Dim id1U_value As Single = 0
        Dim id2F_value As Single = 0
        Dim id2U_value As Single = 0


        TorreZo.progBar.Value = 10

        'ID0
        send_E2data16(E2ID0F, TorreZo.UpDwnID0.Value)
        id0F_value = get_E2data16(E2ID0F)
        If ComErrors Then Exit Sub
        TorreZo.ID0F.Text = Hex(id0F_value)
        TorreZo.ID0F.Refresh()

        TorreZo.IncProgBar(10)

        send_E2data16(E2ID0U, TorreZo.UpDwnID0.Value)
        id0U_value = get_E2data16(E2ID0U)
        If ComErrors Then Exit Sub
        TorreZo.ID0U.Text = Hex(id0U_value)
        TorreZo.ID0U.Refresh()

        TorreZo.IncProgBar(10)

        ' Compares the numbers read back with the up-down value. A half that failed to read would
        ' already have left through the ComErrors test above, so it never reaches this comparison.
        If id0F_value = TorreZo.UpDwnID0.Value And id0U_value = TorreZo.UpDwnID0.Value Then
            TorreZo.ID0conf.Text = "PASS"
            TorreZo.ID0conf.ForeColor = Color.Green
        Else
            TorreZo.ID0conf.Text = "FAIL"
            TorreZo.ID0conf.ForeColor = Color.Red
        End If
        TorreZo.ID0conf.Refresh()

        TorreZo.IncProgBar(10)

        'ID1
        send_E2data16(E2ID1F, TorreZo.UpDwnID1.Value)
        id1F_value = get_E2data16(E2ID1F)
        If ComErrors Then Exit Sub
        TorreZo.ID1F.Text = Hex(id1F_value)
        TorreZo.ID1F.Refresh()

        TorreZo.IncProgBar(10)

        send_E2data16(E2ID1U, TorreZo.UpDwnID1.Value)
        id1U_value = get_E2data16(E2ID1U)
        If ComErrors Then Exit Sub
        TorreZo.ID1U.Text = Hex(id1U_value)
        TorreZo.ID1U.Refresh()

        TorreZo.IncProgBar(10)

        If id1F_value = TorreZo.UpDwnID1.Value And id1U_value = TorreZo.UpDwnID1.Value Then
            TorreZo.ID1conf.Text = "PASS"
            TorreZo.ID1conf.ForeColor = Color.Green
        Else
            TorreZo.ID1conf.Text = "FAIL"
            TorreZo.ID1conf.ForeColor = Color.Red
        End If
        TorreZo.ID1conf.Refresh()

        TorreZo.IncProgBar(10)

        'ID2
        send_E2data16(E2ID2F, TorreZo.UpDwnID2.Value)
        id2F_value = get_E2data16(E2ID2F)
        If ComErrors Then Exit Sub
        TorreZo.ID2F.Text = Hex(id2F_value)
        TorreZo.ID2F.Refresh()

        TorreZo.IncProgBar(10)

        send_E2data16(E2ID2U, TorreZo.UpDwnID2.Value)
        id2U_value = get_E2data16(E2ID2U)
        If ComErrors Then Exit Sub
        TorreZo.ID2U.Text = Hex(id2U_value)
        TorreZo.ID2U.Refresh()

        TorreZo.IncProgBar(10)

        If id2F_value = TorreZo.UpDwnID2.Value And id2U_value = TorreZo.UpDwnID2.Value Then
            TorreZo.ID2conf.Text = "PASS"
            TorreZo.ID2conf.ForeColor = Color.Green
        Else
            TorreZo.ID2conf.Text = "FAIL"
            TorreZo.ID2conf.ForeColor = Color.Red
        End If
        TorreZo.ID2conf.Refresh()

        TorreZo.progBar.Value = 100
    End Sub

    ''' <summary>
    ''' Disables the three up-downs, then reads each ID's F and U values in order. The reads are
    ''' nested, so a communication error stops all later IDs and leaves the failed ID's control and
    ''' those after it disabled. Each up-down takes the U value, while both F and U are shown in
    ''' hex.
    ''' </summary>
    Public Sub ReadIDs()
        Dim id0F_value As Single = 0
        Dim id0U_value As Single = 0
        Dim id1F_value As Single = 0
        Dim id1U_value As Single = 0
        Dim id2F_value As Single = 0
        Dim id2U_value As Single = 0

        TorreZo.UpDwnID0.Enabled = False
        TorreZo.UpDwnID0.Refresh()
        TorreZo.UpDwnID1.Enabled = False
        TorreZo.UpDwnID1.Refresh()
        TorreZo.UpDwnID2.Enabled = False
        TorreZo.UpDwnID2.Refresh()

        'ID0
        id0F_value = get_E2data16(E2ID0F)
        id0U_value = get_E2data16(E2ID0U)
        ' Tests equality with COM_NO_ERRORS, so a ComErrors value left over from an earlier
        ' operation also stops the reads.
        If ComErrors = COM_NO_ERRORS Then
            TorreZo.ID0F.Text = Hex(id0F_value)
            TorreZo.ID0U.Text = Hex(id0U_value)
            TorreZo.UpDwnID0.Value = id0U_value
            TorreZo.UpDwnID0.Enabled = True
            TorreZo.UpDwnID0.Refresh()

            TorreZo.IncProgBar(2)

            'ID1
            id1F_value = get_E2data16(E2ID1F)
            id1U_value = get_E2data16(E2ID1U)
            If ComErrors = COM_NO_ERRORS Then
                TorreZo.ID1F.Text = Hex(id1F_value)
                TorreZo.ID1U.Text = Hex(id1U_value)
                TorreZo.UpDwnID1.Value = id1U_value
                TorreZo.UpDwnID1.Enabled = True
                TorreZo.UpDwnID1.Refresh()

                TorreZo.IncProgBar(2)

                'ID2
                id2F_value = get_E2data16(E2ID2F)
                id2U_value = get_E2data16(E2ID2U)
                If ComErrors = COM_NO_ERRORS Then
                    TorreZo.ID2F.Text = Hex(id2F_value)
                    TorreZo.ID2U.Text = Hex(id2U_value)
                    TorreZo.UpDwnID2.Value = id2U_value
                    TorreZo.UpDwnID2.Enabled = True
                    TorreZo.UpDwnID2.Refresh()

                    TorreZo.IncProgBar(2)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' For i = 0 To repeats runs repeats + 1 times, and each pass sends two alternating frames:
    ''' LEDs 1 and 2, then LEDs 0 and 3. One all-off frame follows. With repeats = 2 that is 7
    ''' frames, each followed by a wait of time + 5 ms.
    ''' </summary>
    Public Sub send_light_show(ByVal repeats As Byte, ByVal time As Byte)
        Dim i As Byte

        For i = 0 To repeats
            send_LED_write(0, 1, 1, 0, time)
            send_LED_write(1, 0, 0, 1, time)
        Next i
        send_LED_write(0, 0, 0, 0, time)
    End Sub


    ''' <summary>
    ''' SelectedIndex is stored unchanged, so the order of the DevType items defines the stored
    ''' code. With nothing selected the index is -1, and CByte throws.
    ''' </summary>
    Public Sub WriteType()
        send_E2data8(E2DEVTYPE, CByte(TorreZo.DevType.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Same pattern as WriteType: the list position is the value written to E2MODE and then checked
    ''' by readback.
    ''' </summary>
    Public Sub WriteTxRx()
        send_E2data8(E2MODE, CByte(TorreZo.TxRx.SelectedIndex))
    End Sub

    Public Sub WriteIDsel()
        send_E2data8(E2IDSEL, CByte(TorreZo.IDsel.SelectedIndex))
    End Sub

    Public Sub WriteRFpow()
        send_E2data8(E2RFPOW, CByte(TorreZo.RFpow.SelectedIndex))
    End Sub

    Public Sub WriteChGroups()
        send_E2data8(E2CHGRPS, CByte(TorreZo.ChGroups.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Always uses the legacy frame, which carries no unit number, which is why the prompt asks for
    ''' a single powered device. Cancel leaves the EEPROM untouched.
    ''' </summary>
    Public Sub WriteUnitNum()
        If MsgBox("You should only have ONE device powered up and active" & Chr(13) & Chr(10) & _
                  "when setting a new Unit Num.  Do you want to proceed" & Chr(13) & Chr(10) & _
                  "with setting it to Unit Num" & Str(UnitNum) & "?", MsgBoxStyle.OkCancel, "Set Unit Num?") = MsgBoxResult.Ok Then
            send_E2data8_legacy(E2UNITNUM, UnitNum)
        End If
    End Sub


    Public Sub WriteDimAdmx()
        ' The channel the user enters is stored one lower: channel 1 is written as 0 and channel
        ' 512 as 511. It is written as a 16-bit value across E2DIM0CHAN and the byte after it.
        send_E2data16(E2DIM0CHAN, TorreZo.dimAdmx.Value - 1)
    End Sub

    Public Sub WriteDimAcurve()
        ' SelectedIndex is passed straight in as the stored curve code, narrowed to a Byte by
        ' implicit conversion.
        send_E2data8(E2DIM0CURVE, TorreZo.DimAcurve.SelectedIndex)
    End Sub

    Public Sub WriteDimBdmx()
        send_E2data16(E2DIM1CHAN, TorreZo.dimBdmx.Value - 1)
    End Sub

    Public Sub WriteDimBcurve()
        send_E2data8(E2DIM1CURVE, TorreZo.DimBcurve.SelectedIndex)
    End Sub

    Public Sub WriteDimCdmx()
        send_E2data16(E2DIM2CHAN, TorreZo.dimCdmx.Value - 1)
    End Sub

    Public Sub WriteDimCcurve()
        send_E2data8(E2DIM2CURVE, TorreZo.DimCcurve.SelectedIndex)
    End Sub

    Public Sub WriteDimDdmx()
        send_E2data16(E2DIM3CHAN, TorreZo.dimDdmx.Value - 1)
    End Sub

    Public Sub WriteDimDcurve()
        send_E2data8(E2DIM3CURVE, TorreZo.DimDcurve.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Reads the 20 serial-number bytes one at a time and passes each through LimitRange with
    ''' bounds 32 and 126 before Chr, then trims the padding at the end. A communication error
    ''' blanks the box and stops.
    ''' </summary>
    Public Sub ReadSerNum()
        Dim serNumByte As Byte
        Dim serNumIdx As Integer
        Dim serNumString As String

        serNumString = "                    " 'must be all spaces
        TorreZo.SerNum.Text = serNumString
        TorreZo.SerNum.Refresh()

        For serNumIdx = 0 To 19
            serNumByte = get_E2data8(CByte(E2SERNUM + serNumIdx))
            If ComErrors Then
                TorreZo.SerNum.Text = ""
                TorreZo.SerNum.Refresh()
                Exit Sub
            End If
            serNumByte = LimitRange(serNumByte, 32, 126)
            ' The Mid statement replaces one character in place and cannot lengthen a string,
            ' which is why serNumString starts as exactly 20 spaces. Index 0 writes position 1.
            Mid(serNumString, serNumIdx + 1, 1) = Chr(serNumByte)
            TorreZo.IncProgBar(2)
        Next serNumIdx

        TorreZo.SerNum.Text = serNumString.Trim()
        TorreZo.SerNum.Refresh()
    End Sub


    ''' <summary>
    ''' Writes 20 characters, one checked byte each. Mid past the end of shorter text yields an
    ''' empty string, CChar turns that into NullChar, and it is sent as a space, so "AB12" is stored
    ''' as AB12 followed by 16 spaces.
    ''' </summary>
    Public Sub WriteSerNum()
        Dim serNumStringCurrent As Char
        Dim serNumIdx As Integer

        For serNumIdx = 0 To 19

            serNumStringCurrent = CChar(Mid(TorreZo.SerNum.Text, serNumIdx + 1, 1))

            'if the register is empty, set serial number to a Space
            If serNumStringCurrent = ControlChars.NullChar Then
                serNumStringCurrent = Chr(32)
            End If

            'send the serial number data
            send_E2data8(CByte(E2SERNUM + serNumIdx), Asc(serNumStringCurrent))
            If ComErrors Then Exit Sub
            TorreZo.IncProgBar(2)
        Next serNumIdx

        'Increment serial number on the form
        'if the AutoIncrement checkbox is selected in the Config Menu
        If TorreZo.chkAutoInc.Checked = True Then
            ' Runs only if every byte was written without a communication error; otherwise the
            ' early Exit Sub above skips it. The pause is 2000 ms before the on-screen serial
            ' changes.
            delay_ms(2000)
            Incr_SerialNum()
        End If
    End Sub

    ''' <summary>
    ''' Treats the last six characters as a number: Val parses them, the result goes up by 1, and
    ''' past 999999 it wraps to 100000. Str adds a leading space, which Mid(…, 2) removes before the
    ''' six characters are overwritten. "SN123456" becomes "SN123457" and "SN999999" becomes
    ''' "SN100000". Text of five characters or fewer is only trimmed.
    ''' </summary>
    Public Sub Incr_SerialNum()
        Dim num As Integer
        Dim num_string As String

        TorreZo.progBar.Value = 0

        'remove any leading and trailing whitespace
        TorreZo.SerNum.Text = TorreZo.SerNum.Text.Trim()

        'increment last six digits of serial number
        If Len(TorreZo.SerNum.Text) > 5 Then
            num_string = Mid(TorreZo.SerNum.Text, Len(TorreZo.SerNum.Text) - 5)
            num = CInt(Val(num_string))
            num += 1
            If num > 999999 Then
                num = 100000
            End If
            num_string = Mid(Str(num), 2)
            Mid(TorreZo.SerNum.Text, Len(TorreZo.SerNum.Text) - 5) = num_string
            TorreZo.progBar.Refresh()
            TorreZo.SerNum.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of Incr_SerialNum: above 100000 the number drops by 1, and exactly 100000 wraps
    ''' to 999999, so "SN100000" becomes "SN999999".
    ''' </summary>
    Public Sub Decr_SerialNum()
        Dim num As Integer
        Dim num_string As String

        TorreZo.progBar.Value = 0

        'remove any leading and trailing whitespace
        TorreZo.SerNum.Text = TorreZo.SerNum.Text.Trim()

        'decrement last six digits of serial number
        If Len(TorreZo.SerNum.Text) > 5 Then
            num_string = Mid(TorreZo.SerNum.Text, Len(TorreZo.SerNum.Text) - 5)
            num = CInt(Val(num_string))
            If num > 100000 Then
                num -= 1
            ElseIf num = 100000 Then
                num = 999999
            End If
            num_string = Mid(Str(num), 2)
            Mid(TorreZo.SerNum.Text, Len(TorreZo.SerNum.Text) - 5) = num_string
            TorreZo.progBar.Refresh()
            TorreZo.SerNum.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same procedure as ReadSerNum for the 20 bytes from E2DEVNAME (64 to 83), including the
    ''' printable range limit and the final trim.
    ''' </summary>
    Public Sub ReadDevName()
        Dim devNameByte As Byte
        Dim devNameIdx As Integer
        Dim devNameString As String

        devNameString = "                    " 'must be all spaces
        TorreZo.DevName.Text = devNameString
        TorreZo.DevName.Refresh()

        For devNameIdx = 0 To 19
            devNameByte = get_E2data8(CByte(E2DEVNAME + devNameIdx))
            If ComErrors Then
                TorreZo.DevName.Text = ""
                TorreZo.DevName.Refresh()
                Exit Sub
            End If
            devNameByte = LimitRange(devNameByte, 32, 126)
            Mid(devNameString, devNameIdx + 1, 1) = Chr(devNameByte)
            TorreZo.IncProgBar(2)
        Next devNameIdx

        TorreZo.DevName.Text = devNameString.Trim()
        TorreZo.DevName.Refresh()
    End Sub


    ''' <summary>
    ''' Same procedure as WriteSerNum for the device name: text shorter than 20 characters is padded
    ''' with spaces, and a communication error stops before the remaining bytes.
    ''' </summary>
    Public Sub WriteDevName()
        Dim devNameStringCurrent As Char
        Dim devNameIdx As Integer

        For devNameIdx = 0 To 19

            devNameStringCurrent = CChar(Mid(TorreZo.DevName.Text, devNameIdx + 1, 1))

            'if the register is empty, set device name to a Space
            If devNameStringCurrent = ControlChars.NullChar Then
                devNameStringCurrent = Chr(32)
            End If

            'send the device name data
            send_E2data8(CByte(E2DEVNAME + devNameIdx), Asc(devNameStringCurrent))
            If ComErrors Then Exit Sub
            TorreZo.IncProgBar(2)
        Next devNameIdx
    End Sub

    ''' <summary>
    ''' Sends a 9-byte 0x59 frame. Byte 2 is always 0, bytes 3 to 5 take Make8 indices 2, 1 and 0 of
    ''' PackPeriod (most significant first), bytes 6 and 7 take indices 1 and 0 of ChanCount, and
    ''' the usual one's-complement checksum ends it. It neither waits nor reads a reply; only an
    ''' exception from the port sets ComErrors.
    ''' </summary>
    Public Sub SendDMXconfigPacket(ByVal PackPeriod As Integer, ByVal ChanCount As UInt16)
        ' A UInt16 is ample: the eight summed bytes reach at most 2040.
        Dim checksum As UInt16 = 0

        'start bytes
        DataBuffer(0) = &HAA
        checksum += DataBuffer(0)
        DataBuffer(1) = &H59
        checksum += DataBuffer(1)

        'packet period, 32 bits
        DataBuffer(2) = &H0
        checksum += DataBuffer(2)
        DataBuffer(3) = Make8(PackPeriod, 2)
        checksum += DataBuffer(3)
        DataBuffer(4) = Make8(PackPeriod, 1)
        checksum += DataBuffer(4)
        DataBuffer(5) = Make8(PackPeriod, 0)
        checksum += DataBuffer(5)

        'channel count, 16 bits
        DataBuffer(6) = Make8(ChanCount, 1)
        checksum += DataBuffer(6)
        DataBuffer(7) = Make8(ChanCount, 0)
        checksum += DataBuffer(7)

        DataBuffer(8) = CByte(CInt(checksum) And 255 Xor 255)

        'send the data
        Try
            TorreZo.SerialPort.DiscardInBuffer()
            TorreZo.SerialPort.Write(DataBuffer, 0, 9)

        Catch ex As Exception
            ComErrors = COM_ERROR
            TorreZo.not_connected()
            TorreZo.MessageGeneralComPort(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends one 68-byte frame of 64 consecutive DMX values: the command byte is 80 + Group, and
    ''' the data comes from dmxOut starting at Group * 64. Group must be 0 to 7 so the last index,
    ''' Group * 64 + 63, stays within dmxOut. For example, Group 3 sends command 83 with channels
    ''' 192 to 255.
    ''' </summary>
    Public Sub SendRC4MS2chanPacket(ByVal Group As Byte)
        Dim checksum As UInt16 = 0
        Dim i As Byte

        DataBuffer(0) = &HAA
        checksum += DataBuffer(0)
        DataBuffer(1) = CByte(80 + Group)
        checksum += DataBuffer(1)

        For i = 0 To 63
            DataBuffer(2 + i) = dmxOut(CInt(Group) * 64 + i)
            checksum += DataBuffer(2 + i)
        Next

        ' Unlike the one-byte checksums elsewhere, this frame ends with a 16-bit complement of the
        ' sum of bytes 0 to 65, high byte in 66 and low byte in 67 (Make8 indices 1 and 0). The
        ' sum is at most 66 × 255 = 16830, so the UInt16 never overflows.
        checksum = checksum And &HFFFF Xor &HFFFF
        DataBuffer(66) = Make8(checksum, 1)
        DataBuffer(67) = Make8(checksum, 0)

        'send the data
        Try
            TorreZo.SerialPort.DiscardInBuffer()
            TorreZo.SerialPort.Write(DataBuffer, 0, 68)

        Catch ex As Exception
            ComErrors = COM_ERROR
            TorreZo.not_connected()
            TorreZo.MessageGeneralComPort(ex.Message)
        End Try
    End Sub
End Module
