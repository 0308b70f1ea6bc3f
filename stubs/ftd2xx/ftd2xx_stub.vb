' STAND-IN for the FTDI D2XX driver (ftd2xx) and the PDCI-15V behind it, built and used where Mono
' runs the program in place of src/ftd2xx_mod.vb. It has the driver functions that the program
' calls, and answers the byte commands described at the top of src/avr_mod.vb as the unit would.
' The unit:
'   - EEPROM of 1024 bytes (calibration 0-607, read protection 1007, description 1008-1023) in the
'     file named by PDCI_EEPROM, and RAM registers 0-31 in the file named by PDCI_RAM (both default
'     to files in the temp folder; a missing file reads as zeros). Both are read and written on
'     every command, so a run can be set up beforehand and looked at afterwards.
'   - identifies as PDCI_DEVICE (default "PDCI-15V") with software version PDCI_VERSION (default
'     "32.0"); CTS is high, the unit is always there.
'   - writing 0 to register 1 clears the PV error code in register 14; the rest is plain memory.
' Each command it carries out is written as one line to stderr.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Public Module ftd2xx_stub
    Public Const FT_OK As Integer = 0
    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2
    Private Const FT_DEVICE_NOT_FOUND As Integer = 2
    Private Const EEPROM_SIZE As Integer = 1024
    Private Const RAM_SIZE As Integer = 32

    Private ReadOnly fromHost As New List(Of Byte)
    Private ReadOnly toHost As New Queue(Of Byte)
    Private address As Integer

    Public Function FT_Open(ByVal deviceNumber As Integer, ByRef ftHandle As IntPtr) As Integer
        If deviceNumber <> 0 Then Return FT_DEVICE_NOT_FOUND
        ftHandle = New IntPtr(1)
        Return FT_OK
    End Function

    Public Function FT_SetBaudRate(ByVal ftHandle As IntPtr, ByVal baudRate As UInt32) As Integer
        Return FT_OK
    End Function

    Public Function FT_SetTimeouts(ByVal ftHandle As IntPtr, ByVal readTimeout As UInt32, ByVal writeTimeout As UInt32) As Integer
        Return FT_OK
    End Function

    Public Function FT_SetRts(ByVal ftHandle As IntPtr) As Integer
        Return FT_OK
    End Function

    Public Function FT_ClrRts(ByVal ftHandle As IntPtr) As Integer
        Return FT_OK
    End Function

    Public Function FT_GetModemStatus(ByVal ftHandle As IntPtr, ByRef modemStatus As UInt32) As Integer
        modemStatus = &H10UI
        Return FT_OK
    End Function

    Public Function FT_GetStatus(ByVal ftHandle As IntPtr, ByRef rxBytes As UInt32, ByRef txBytes As UInt32, ByRef eventStatus As UInt32) As Integer
        rxBytes = CUInt(toHost.Count)
        txBytes = 0
        eventStatus = 0
        Return FT_OK
    End Function

    Public Function FT_Purge(ByVal ftHandle As IntPtr, ByVal mask As UInt32) As Integer
        If (mask And FT_PURGE_RX) <> 0 Then toHost.Clear()
        If (mask And FT_PURGE_TX) <> 0 Then fromHost.Clear()
        Return FT_OK
    End Function

    ''' <summary>Returns what the unit has answered so far, up to bytesToRead bytes.</summary>
    Public Function FT_Read(ByVal ftHandle As IntPtr, ByVal buffer() As Byte, ByVal bytesToRead As UInt32, ByRef bytesReturned As UInt32) As Integer
        bytesReturned = 0
        While bytesReturned < bytesToRead AndAlso toHost.Count > 0
            buffer(CInt(bytesReturned)) = toHost.Dequeue()
            bytesReturned += 1UI
        End While
        Return FT_OK
    End Function

    Public Function FT_Write(ByVal ftHandle As IntPtr, ByVal buffer() As Byte, ByVal bytesToWrite As UInt32, ByRef bytesWritten As UInt32) As Integer
        For i As Integer = 0 To CInt(bytesToWrite) - 1
            fromHost.Add(buffer(i))
        Next
        bytesWritten = bytesToWrite
        RunCommands()
        Return FT_OK
    End Function

    Public Function FT_Write(ByVal ftHandle As IntPtr, ByVal buffer As String, ByVal bytesToWrite As UInt32, ByRef bytesWritten As UInt32) As Integer
        Return FT_Write(ftHandle, Encoding.GetEncoding(28591).GetBytes(buffer), bytesToWrite, bytesWritten)
    End Function

    ''' <summary>Carries out each complete command that the host has sent.</summary>
    Private Sub RunCommands()
        Do While fromHost.Count > 0
            Dim echo As Byte = fromHost(0)
            Dim command As Char = ChrW(echo)
            Dim argCount As Integer = If("AWwC".Contains(command), If(command = "A"c, 2, 1), 0)
            If fromHost.Count < argCount + 1 Then Exit Sub
            Dim args As Byte() = fromHost.GetRange(1, argCount).ToArray()
            fromHost.RemoveRange(0, argCount + 1)
            Select Case command
                Case "I"c
                    Dim ident As String = Environment.GetEnvironmentVariable("PDCI_DEVICE")
                    Dim version As String = Environment.GetEnvironmentVariable("PDCI_VERSION")
                    If ident Is Nothing Then ident = "PDCI-15V"
                    If version Is Nothing Then version = "32.0"
                    Log("identify: " & ident & " " & version)
                    Reply(Encoding.ASCII.GetBytes(ident.PadRight(8).Substring(0, 8) & version.PadRight(4).Substring(0, 4)))
                Case "A"c
                    address = args(0) * 256 + args(1)
                    Log("set address " & address)
                    Reply(echo)
                Case "R"c, "r"c
                    Dim b As Byte = Memory(command = "R"c, address, Nothing)
                    Log("read " & If(command = "R"c, "EEPROM ", "register ") & address & " = " & b.ToString("X2"))
                    address += 1
                    Reply(b)
                Case "W"c, "w"c
                    Memory(command = "W"c, address, args(0))
                    Log("write " & If(command = "W"c, "EEPROM ", "register ") & address & " = " & args(0).ToString("X2"))
                    ' Clearing register 1 resets the PV error code.
                    If command = "w"c AndAlso address = 1 AndAlso args(0) = 0 Then Memory(False, 14, CByte(0))
                    address += 1
                    Reply(echo)
                Case "S"c
                    Log("apply new settings")
                    Reply(echo)
                Case "C"c
                    Log("command " & args(0) & If(args(0) = 0, " (ignition test)", ""))
                    Reply(echo)
                Case Else
                    Log("ignored byte " & AscW(command).ToString("X2"))
            End Select
        Loop
    End Sub

    Private Sub Reply(ParamArray bytes As Byte())
        For Each b As Byte In bytes
            toHost.Enqueue(b)
        Next
    End Sub

    Private Sub Log(text As String)
        Console.Error.WriteLine("ftd2xx stand-in: " & text)
    End Sub

    ''' <summary>
    ''' Reads the byte at addr of the EEPROM or RAM file, or writes value there when it is given.
    ''' Addresses past the end read as 0 and are not written.
    ''' </summary>
    Private Function Memory(eeprom As Boolean, addr As Integer, value As Byte?) As Byte
        Dim variable As String = If(eeprom, "PDCI_EEPROM", "PDCI_RAM")
        Dim size As Integer = If(eeprom, EEPROM_SIZE, RAM_SIZE)
        Dim path As String = Environment.GetEnvironmentVariable(variable)
        If String.IsNullOrEmpty(path) Then path = IO.Path.Combine(IO.Path.GetTempPath(), variable.ToLowerInvariant().Replace("_", "-") & ".bin")
        Dim data(size - 1) As Byte
        If File.Exists(path) Then
            Dim stored As Byte() = File.ReadAllBytes(path)
            Array.Copy(stored, data, Math.Min(stored.Length, size))
        End If
        If addr < 0 OrElse addr >= size Then Return 0
        If value.HasValue Then
            data(addr) = value.Value
            File.WriteAllBytes(path, data)
        End If
        Return data(addr)
    End Function
End Module
