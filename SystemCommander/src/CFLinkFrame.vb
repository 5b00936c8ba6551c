Imports System.Text.RegularExpressions

''' <summary>
''' The CFLink frame as UDPComms and TCPCComms write and read it.
''' </summary>
Module CFLinkFrame

    ''' <summary>
    ''' The frame is F2, one id byte, F3, command, F4, data, then F5 twice. Lazy groups keep
    ''' several frames in one datagram apart.
    ''' </summary>
    Public ReadOnly FrameRegex As New Regex("\xF2(.)\xF3(.*?)\xF4(.*?)\xF5\xF5", RegexOptions.Singleline)

    ''' <summary>
    ''' The bytes sent for a message string. GreaterThan255 is the caller's, so it can carry over
    ''' to the next message.
    ''' </summary>
    Public Function EncodeMsg(ByVal m As String, ByRef GreaterThan255 As Boolean) As Byte()
        Dim d As New ArrayList
        For i As Integer = 0 To m.Length - 1
            ' A "\xHH" escape becomes one byte. After "\xF4", escapes are no longer
            ' decoded and go out as literal characters until an "Å" character. That
            ' character resets the flag and is not sent.
            If m.Length > i + 2 AndAlso (m.Chars(i) = "\" And m.Chars(i + 1) = "x") AndAlso GreaterThan255 = False Then
                Dim hexval As String = m.Chars(i + 2) & m.Chars(i + 3)
                If hexval = "F4" Then
                    GreaterThan255 = True
                    d.Add(Byte.Parse(hexval, System.Globalization.NumberStyles.HexNumber))
                    ' With the loop step this consumes the four escape characters plus
                    ' the character after them.
                    i = i + 4
                Else
                    d.Add(Byte.Parse(hexval, System.Globalization.NumberStyles.HexNumber))
                    ' With the loop step this skips exactly the four characters of
                    ' "\xHH".
                    i = i + 3
                End If
            ElseIf m.Chars(i) = "Å" Then
                GreaterThan255 = False
            Else
                ' Only the first byte from the system default code page is kept.
                d.Add(System.Text.Encoding.Default.GetBytes(m.Chars(i))(0))
            End If
        Next

        Dim f(0 To d.Count - 1) As Byte
        d.CopyTo(f)
        Return f
    End Function

End Module
