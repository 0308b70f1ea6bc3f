''' <summary>
''' Conversions between values and the hex text in which the calibration travels (two characters a
''' byte, upper case, high byte first), and the field lookup of the older "00:" .zee layout.
''' </summary>
Module ConvertMod
    ''' <summary>Set to 1 by GetDataPosition when a key is not in the text.</summary>
    Public dataError As Byte = 0

    ''' <summary>One byte's two hex characters as 0 to 255.</summary>
    Public Function ConvertStrToDec(ByVal hex As String) As Integer
        Return Convert.ToInt32(hex.Substring(0, 2), 16)
    End Function

    ''' <summary>Four hex characters, high byte first, as 0 to 65535.</summary>
    Public Function Convert16StrToDec(ByVal hex As String) As Integer
        Return Convert.ToInt32(hex.Substring(0, 4), 16)
    End Function

    ''' <summary>One byte's two hex characters as a two's complement value, -128 to 127.</summary>
    Public Function ConvertStrToSignedDec(ByVal hex As String) As Integer
        Dim value As Integer = ConvertStrToDec(hex)
        If value > 127 Then value -= 256
        Return value
    End Function

    ''' <summary>One byte as two hex characters; a negative value in two's complement.</summary>
    Public Function ConvertDecToStr(ByVal value As Integer) As String
        Return (value And &HFF).ToString("X2")
    End Function

    ''' <summary>Two bytes as four hex characters, high byte first.</summary>
    Public Function Convert16DecToStr(ByVal value As Integer) As String
        Return (value And &HFFFF).ToString("X4")
    End Function

    ''' <summary>
    ''' The position of value n (counting from 0) under key, such as "0a:", in the older layout. A
    ''' key that is not there sets dataError and gives the end of the text, where the value is empty.
    ''' </summary>
    Public Function GetDataPosition(ByVal dataString As String, ByVal key As String, ByVal n As Integer) As Integer
        Dim position As Integer = dataString.IndexOf(key, StringComparison.Ordinal)
        If position < 0 Then
            dataError = 1
            Return dataString.Length
        End If
        position += key.Length
        For i As Integer = 1 To n
            position += GetDataLength(dataString, position) + 1
        Next
        Return position
    End Function

    ''' <summary>The length of the value at position: it ends at a space, a line end or the end of the text.</summary>
    Public Function GetDataLength(ByVal dataString As String, ByVal position As Integer) As Integer
        Dim valueEnd As Integer = dataString.IndexOfAny({" "c, ControlChars.Cr, ControlChars.Lf}, position)
        If valueEnd < 0 Then valueEnd = dataString.Length
        Return valueEnd - position
    End Function
End Module
