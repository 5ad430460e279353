Imports System
Imports System.Threading

Module ZENVOBEX_lib

    '******************************************************************************************************
    '* FUNCTION delay_ms (ms worden gegeven als een integer), in C zou de input bereik 0-65535 moeten zijn!
    '******************************************************************************************************

    'Beperk de minimum/maximum waarde van een variabele 
    Public Function LimitRange(ByVal Value As Integer, ByVal Min As Integer, ByVal Max As Integer) As Integer
        ' Max is tested first, so if Min exceeds Max the result is Max.
        If Value > Max Then
            Return Max
        ElseIf Value < Min Then
            Return Min
        End If
        Return Value
    End Function

    'Geef Low-8-bytes van een 16-bit value
    Public Function LowByte(ByVal Value As UShort) As Byte
        Return Value And 255
    End Function

    'Combineer twee bytes tot een waarde van 16-bit
    Public Function Make16(ByVal HighB As Byte, ByVal LowB As Byte) As UShort
        ' Largest result is 255*256+255 = 65535, which fits UShort; e.g. &H12 and &H34 give
        ' &H1234.
        Return (HighB * &H100) + LowB
    End Function

    ''' <summary>
    ''' Returns byte 0-2 of input; e.g. &amp;H123456 with offset 1 gives &amp;H34. Any other offset
    ''' returns 0.
    ''' </summary>
    Public Function Make8(ByVal input As Integer, ByVal offset As Byte) As Byte
        Select Case offset
            Case 2
                Return (input >> 16) And &HFF
            Case 1
                Return (input >> 8) And &HFF
            Case 0
                Return input And &HFF
        End Select
    End Function

    ''' <summary>
    ''' UInt16 caps the wait at 65535 ms; the calling thread is blocked meanwhile.
    ''' </summary>
    Public Sub delay_ms(ByVal period As UInt16)

        Thread.Sleep(period)

    End Sub

    'Routine om de lijst van apparaten in een bestand bij te houden
    Sub WriteDeviceToList(ByVal path As String, ByVal TextLine As String)
        Dim sw As System.IO.StreamWriter = System.IO.File.AppendText(path)
        sw.WriteLine(TextLine)
        sw.Flush()
        sw.Close()
    End Sub

End Module
