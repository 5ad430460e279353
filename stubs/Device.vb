' Stand-in for the serial XBee radio dongle and the RC4Magic Series 2 device it reaches over the
' radio; neither is on these machines. It runs behind a pseudo-terminal (see device.sh), reads
' what the program writes to the port on stdin and answers on stdout, as the dongle would:
' - the dongle answers "+++" and each AT command with OK and CR, and takes the network ID from ATID;
' - the device keeps its E2 registers and answers the read, write, action and DMX frames, but only
'   while the network ID is the one its ID Select register picks (ID0-ID2 or the Public ID 999).
' It prints each frame it takes and what it did on stderr.
Imports System.Collections.Generic
Imports System.IO

Module Device
    Const PUBLIC_ID As Integer = &H999
    Dim E2(255) As Byte
    Dim levels(511) As Byte
    Dim fwMajor, fwMinor As Byte
    Dim battV, degF, amps As Integer
    Dim networkID As Integer = -1
    Dim commandMode As Boolean
    Dim output As Stream

    Sub Main(ByVal args() As String)
        LoadState(If(args.Length > 0, args(0), "stubs/device.txt"))
        output = Console.OpenStandardOutput()
        Dim input As Stream = Console.OpenStandardInput()
        Dim buffer As New List(Of Byte)
        Dim chunk(1023) As Byte
        Do
            Dim count As Integer = input.Read(chunk, 0, chunk.Length)
            If count <= 0 Then Exit Do
            For i As Integer = 0 To count - 1
                buffer.Add(chunk(i))
            Next
            Do While Take(buffer)
            Loop
        Loop
    End Sub

    Sub Log(ByVal text As String)
        Console.Error.WriteLine(text)
    End Sub

    Sub LoadState(ByVal path As String)
        For Each line As String In File.ReadAllLines(path)
            Dim eq As Integer = line.IndexOf("="c)
            If line.StartsWith("#") Or eq < 0 Then Continue For
            Dim key As String = line.Substring(0, eq).Trim().ToLower()
            Dim value As String = line.Substring(eq + 1).Trim()
            Dim parts() As String = value.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Select Case key
                Case "type" : E2(43) = CByte(value)
                Case "serial" : PutText(44, value)
                Case "name" : PutText(64, value)
                Case "id0", "id1", "id2"
                    Dim n As Integer = Val(key.Substring(2))
                    Put16(n * 2, CInt("&H" & value))      ' F copy
                    Put16(6 + n * 2, CInt("&H" & value))  ' U copy
                Case "idsel" : E2(13) = CByte(value)
                Case "unitnum" : E2(39) = CByte(value)
                Case "mode" : E2(40) = CByte(value)
                Case "rfpow" : E2(41) = CByte(value)
                Case "chgroups" : E2(42) = CByte(value)
                Case "dima", "dimb", "dimc", "dimd"
                    Dim n As Integer = Asc(key(3)) - Asc("a"c)
                    Put16(14 + n * 4, CInt(parts(0)) - 1)
                    E2(16 + n * 4) = CByte(parts(1))
                Case "firmware"
                    fwMajor = CByte(value.Split("."c)(0))
                    fwMinor = CByte(value.Split("."c)(1))
                Case "battv" : battV = CInt(Val(value) * 100)
                Case "degf" : degF = CInt(Val(value) * 100)
                Case "amps" : amps = CInt(Val(value) * 100)
            End Select
        Next
        Log("state from " & path & ": type " & E2(43) & ", unit " & E2(39) & ", ID select " & E2(13))
    End Sub

    Sub PutText(ByVal addr As Integer, ByVal text As String)
        For i As Integer = 0 To 19
            E2(addr + i) = If(i < text.Length, CByte(AscW(text(i))), CByte(32))
        Next
    End Sub

    Sub Put16(ByVal addr As Integer, ByVal value As Integer)
        E2(addr) = CByte(value And 255)
        E2(addr + 1) = CByte((value >> 8) And 255)
    End Sub

    Function Get16(ByVal addr As Integer) As Integer
        Return E2(addr) + E2(addr + 1) * 256
    End Function

    ' The network ID that the device's ID Select register listens on.
    Function ListenID() As Integer
        If E2(13) >= 3 Then Return PUBLIC_ID
        Return Get16(6 + E2(13) * 2)
    End Function

    Function FrameLength(ByVal header As Byte) As Integer
        Select Case header
            Case &H5F, &H5C : Return 6
            Case &H5D : Return 7
            Case &H5E : Return 5
            Case &H59 : Return 9
            Case &H50 To &H57 : Return 68
        End Select
        Return 0
    End Function

    ' Takes one command or frame from the front of the buffer; False when more bytes are needed.
    Function Take(ByVal buffer As List(Of Byte)) As Boolean
        If buffer.Count = 0 Then Return False
        ' Command mode here lasts until ATCN or ATFR, unlike a real XBee, which also leaves it by
        ' itself after a set time with no commands.
        If commandMode Then
            Dim cr As Integer = buffer.IndexOf(13)
            If cr < 0 Then Return False
            Dim command As String = Text.Encoding.ASCII.GetString(buffer.GetRange(0, cr).ToArray()).Trim()
            buffer.RemoveRange(0, cr + 1)
            Log("dongle: " & command)
            If command.StartsWith("ATID") Then
                ' On a real XBee, ATID with no argument reads the network ID and answers with its
                ' value. Here an argument is always parsed as hex, and no ID is ever sent back.
                networkID = CInt("&H" & command.Substring(4).Trim())
                Log("dongle: network ID now " & Hex(networkID))
            End If
            ' A real XBee performs a software reset on ATFR. This stub only leaves command mode.
            If command = "ATCN" Or command = "ATFR" Then commandMode = False
            ' Every command gets OK here, even one not recognised. A real XBee answers an invalid
            ' command with ERROR.
            Send(Text.Encoding.ASCII.GetBytes("OK" & vbCr))
            Return True
        End If
        If buffer(0) = AscW("+"c) Then
            If buffer.Count < 3 Then Return False
            ' The three plus signs enter command mode at once, with no check of timing. A real
            ' XBee needs a guard time of silence before and after "+++", and otherwise passes them
            ' on as data.
            If buffer(1) = AscW("+"c) And buffer(2) = AscW("+"c) Then
                buffer.RemoveRange(0, 3)
                commandMode = True
                Log("dongle: +++ command mode")
                Send(Text.Encoding.ASCII.GetBytes("OK" & vbCr))
                Return True
            End If
        End If
        If buffer(0) <> &HAA Then
            Log("dropped byte " & Hex(buffer(0)))
            buffer.RemoveAt(0)
            Return True
        End If
        If buffer.Count < 2 Then Return False
        Dim length As Integer = FrameLength(buffer(1))
        If length = 0 Then
            Log("dropped unknown header AA " & Hex(buffer(1)))
            buffer.RemoveAt(0)
            Return True
        End If
        If buffer.Count < length Then Return False
        Dim frame() As Byte = buffer.GetRange(0, length).ToArray()
        buffer.RemoveRange(0, length)
        HandleFrame(frame)
        Return True
    End Function

    Function Checksum8(ByVal frame() As Byte, ByVal count As Integer) As Byte
        Dim sum As Integer = 0
        For i As Integer = 0 To count - 1
            sum += frame(i)
        Next
        Return CByte((sum And 255) Xor 255)
    End Function

    Sub HandleFrame(ByVal frame() As Byte)
        Dim text As String = "frame:"
        For Each b As Byte In frame
            text &= " " & Hex(b)
        Next
        Log(text)
        If networkID <> ListenID() Then
            Log("  not heard: dongle on ID " & Hex(networkID) & ", device listens on " & Hex(ListenID()))
            Return
        End If
        Dim last As Integer = frame.Length - 1
        If frame(1) >= &H50 And frame(1) <= &H57 Then
            Dim sum As Integer = 0
            For i As Integer = 0 To 65
                sum += frame(i)
            Next
            If ((sum And &HFFFF) Xor &HFFFF) <> frame(66) * 256 + frame(67) Then
                Log("  bad checksum")
                Return
            End If
            Array.Copy(frame, 2, levels, (frame(1) - &H50) * 64, 64)
            Dim held As String = ""
            For i As Integer = 0 To 511
                If levels(i) <> 0 Then held &= " ch" & (i + 1) & "=" & levels(i)
            Next
            Log("  group " & (frame(1) - &H50) & ", levels now held:" & held)
            Return
        End If
        If Checksum8(frame, last) <> frame(last) Then
            Log("  bad checksum")
            Return
        End If
        Select Case frame(1)
            Case &H5F
                Register(frame(2), frame(3), frame(4), Nothing)
            Case &H5D
                If frame(2) <> E2(39) Then
                    Log("  not for this unit (" & E2(39) & ")")
                    Return
                End If
                Register(frame(3), frame(4), frame(5), frame(2))
            Case &H5E
                If frame(2) <> 0 Then Log("  LEDs " & Hex(frame(2)))
                Action(frame(3))
            Case &H5C
                If frame(2) <> E2(39) Then
                    Log("  not for this unit (" & E2(39) & ")")
                    Return
                End If
                Action(frame(4))
            Case &H59
                Log("  DMX configuration: period " & (frame(3) * 65536 + frame(4) * 256 + frame(5)) & ", " & (frame(6) * 256 + frame(7)) & " channels")
        End Select
    End Sub

    ' Reads or writes one E2 register; a read of a unit-numbered frame answers AA B2 with the unit.
    Sub Register(ByVal addr As Byte, ByVal value As Byte, ByVal write As Byte, ByVal unit As Byte?)
        If write = 1 Then
            E2(addr) = value
            Log("  register " & addr & " written: " & value)
        ElseIf unit.HasValue Then
            Reply(New Byte() {&HAA, &HB2, unit.Value, addr, E2(addr), 0})
        Else
            Reply(New Byte() {&HAA, &HB1, addr, E2(addr), 0})
        End If
    End Sub

    Sub Action(ByVal action As Byte)
        If action = 0 Then Log("  ping")
        If (action And &H80) <> 0 Then
            Array.Clear(levels, 0, levels.Length)
            Log("  hard reset")
        End If
        If (action And &H40) <> 0 Then
            Reply(New Byte() {&HAA, &HB3, fwMajor, fwMinor, 0})
        End If
        If (action And &H20) <> 0 Then
            Reply(New Byte() {&HAA, &HB4, CByte(battV >> 8), CByte(battV And 255), CByte(degF >> 8), CByte(degF And 255), CByte(amps >> 8), CByte(amps And 255), 0})
        End If
    End Sub

    Sub Reply(ByVal frame() As Byte)
        frame(frame.Length - 1) = Checksum8(frame, frame.Length - 1)
        Dim text As String = "  reply:"
        For Each b As Byte In frame
            text &= " " & Hex(b)
        Next
        Log(text)
        Send(frame)
    End Sub

    Sub Send(ByVal data() As Byte)
        output.Write(data, 0, data.Length)
        output.Flush()
    End Sub
End Module
