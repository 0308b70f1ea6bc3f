''' <summary>
''' The link to the PDCI-15V through the FTDI adapter. Each exchange is one command byte and its
''' argument bytes, answered by the unit:
'''   "I"         identify           -> 12 bytes: device name (8 characters, space padded), software version (4)
'''   "A" hi lo   set the address    -> "A"
'''   "R"         read EEPROM        -> the byte at the address; the address moves on
'''   "W" b       write EEPROM       -> "W"; the address moves on
'''   "r"         read RAM register  -> the register at the address; the address moves on
'''   "w" b       write RAM register -> "w"; the address moves on
'''   "S"         apply settings     -> "S"; the unit takes up its EEPROM
'''   "C" n       run command n      -> "C"; 0 is the ignition test
''' The link runs at 19200 baud. A reply that has not come within 200 ms sets comErr = 1; each
''' exchange that succeeds sets comErr = 0. CTS high means a unit is on the far side.
''' </summary>
Module avr_mod
    Public ftHandle As IntPtr
    Public comErr As Byte = 0
    Public ftConnectStatus As Byte = 0
    Public avrConnectStatus As Byte = 0
    Public AvrDeviceVerTxt As String = ""
    Public AvrSoftwareVer As String = ""

    ''' <summary>Sends command and args, then waits for replyLength bytes.</summary>
    Private Function AvrExchange(ByVal command As Char, ByVal replyLength As Integer, ByVal ParamArray args() As Byte) As Byte()
        Dim tx(args.Length) As Byte
        Dim rx(replyLength - 1) As Byte
        Dim count As UInt32

        tx(0) = AscW(command)
        args.CopyTo(tx, 1)
        comErr = 1
        If FT_Write(ftHandle, tx, tx.Length, count) <> FT_OK Then Return rx
        If FT_Read(ftHandle, rx, replyLength, count) <> FT_OK OrElse count < replyLength Then Return rx
        comErr = 0
        Return rx
    End Function

    ''' <summary>Opens the first FTDI device; ftConnectStatus and comErr tell whether it worked.</summary>
    Public Sub AVR_FT_Connect()
        If FT_Open(0, ftHandle) = FT_OK AndAlso FT_SetBaudRate(ftHandle, 19200) = FT_OK AndAlso FT_SetTimeouts(ftHandle, 200, 200) = FT_OK Then
            ftConnectStatus = 1
            comErr = 0
        Else
            ftConnectStatus = 0
            comErr = 1
        End If
    End Sub

    Public Sub AVR_SetRTS(ByVal level As Byte)
        If level = 0 Then
            FT_ClrRts(ftHandle)
        Else
            FT_SetRts(ftHandle)
        End If
    End Sub

    ''' <summary>1 while CTS is high, that is while a unit is there.</summary>
    Public Function AVR_GetCTS() As Byte
        Dim modemStatus As UInt32
        If FT_GetModemStatus(ftHandle, modemStatus) <> FT_OK Then Return 0
        Return If((modemStatus And &H10UI) <> 0, 1, 0)
    End Function

    Public Sub AVR_ReadDeviceIdent()
        Dim ident As String = System.Text.Encoding.ASCII.GetString(AvrExchange("I"c, 12))
        If comErr = 1 Then Exit Sub
        AvrDeviceVerTxt = ident.Substring(0, 8).Trim()
        AvrSoftwareVer = ident.Substring(8, 4)
    End Sub

    Public Sub AVR_SetAddress(ByVal address As Integer)
        AvrExchange("A"c, 1, address >> 8, address And &HFF)
    End Sub

    Public Function AVR_ReadEeprom() As Byte
        Return AvrExchange("R"c, 1)(0)
    End Function

    Public Sub AVR_WriteEeprom(ByVal value As Byte)
        AvrExchange("W"c, 1, value)
    End Sub

    ''' <summary>The RAM register at the address as two hex characters.</summary>
    Public Function Avr_ReadData() As String
        Return ConvertDecToStr(AvrExchange("r"c, 1)(0))
    End Function

    Public Sub AVR_WriteData(ByVal value As Byte)
        AvrExchange("w"c, 1, value)
    End Sub

    Public Sub AVR_ApplyNewSettings()
        AvrExchange("S"c, 1)
    End Sub

    Public Sub AVR_SendCommand(ByVal command As Byte)
        AvrExchange("C"c, 1, command)
    End Sub

    ''' <summary>EEPROM bytes startAddr to endAddr - 1 as hex text, in the form CollectCalibration builds.</summary>
    Public Function ReadEep(ByVal startAddr As Integer, ByVal endAddr As Integer, ByVal bar As ProgressBar) As String
        Dim data As New System.Text.StringBuilder
        AVR_SetAddress(startAddr)
        For addr As Integer = startAddr To endAddr - 1
            If comErr = 1 Then Exit For
            data.Append(ConvertDecToStr(AVR_ReadEeprom()))
            bar.Value = (addr - startAddr + 1) * 100 \ (endAddr - startAddr)
        Next
        Return data.ToString()
    End Function

    ''' <summary>Writes values(0), values(1) ... to the EEPROM at startAddr ... endAddr - 1.</summary>
    Public Sub WriteEep(ByVal values() As Byte, ByVal startAddr As Integer, ByVal endAddr As Integer, ByVal bar As ProgressBar)
        AVR_SetAddress(startAddr)
        For addr As Integer = startAddr To endAddr - 1
            If comErr = 1 Then Exit For
            AVR_WriteEeprom(values(addr - startAddr))
            bar.Value = (addr - startAddr + 1) * 100 \ (endAddr - startAddr)
        Next
    End Sub

    ''' <summary>Writes the box's text as 16 characters, padding the box with spaces as Save does.</summary>
    Public Sub WriteDescriptionToAvr(ByVal box As TextBox, ByVal addr As Integer)
        box.Text = box.Text.PadRight(16)
        AVR_SetAddress(addr)
        For Each c As Char In box.Text
            If comErr = 1 Then Exit For
            AVR_WriteEeprom(AscW(c) And &HFF)
        Next
    End Sub

    Public Function ReadDescriptionFromAvr(ByVal addr As Integer) As String
        Dim description As String = ""
        AVR_SetAddress(addr)
        For i As Integer = 1 To 16
            If comErr = 1 Then Exit For
            description += ChrW(AVR_ReadEeprom())
        Next
        Return description
    End Function
End Module
