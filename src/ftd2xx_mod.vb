''' <summary>
''' The FTDI D2XX driver calls that avr_mod makes, declared from the driver's C interface. Every
''' function returns an FT_STATUS, FT_OK on success. Under Mono the stand-in in stubs/ftd2xx takes
''' the place of this file.
''' </summary>
Module ftd2xx_mod
    Public Const FT_OK As Integer = 0
    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2

    Public Declare Function FT_Open Lib "ftd2xx" (ByVal deviceNumber As Integer, ByRef ftHandle As IntPtr) As Integer
    Public Declare Function FT_SetBaudRate Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByVal baudRate As UInt32) As Integer
    Public Declare Function FT_SetTimeouts Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByVal readTimeout As UInt32, ByVal writeTimeout As UInt32) As Integer
    Public Declare Function FT_SetRts Lib "ftd2xx" (ByVal ftHandle As IntPtr) As Integer
    Public Declare Function FT_ClrRts Lib "ftd2xx" (ByVal ftHandle As IntPtr) As Integer
    ''' <summary>Bit 4 (&amp;H10) of the modem status is CTS.</summary>
    Public Declare Function FT_GetModemStatus Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByRef modemStatus As UInt32) As Integer
    Public Declare Function FT_GetStatus Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByRef rxBytes As UInt32, ByRef txBytes As UInt32, ByRef eventStatus As UInt32) As Integer
    Public Declare Function FT_Purge Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByVal mask As UInt32) As Integer
    Public Declare Function FT_Read Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByVal buffer() As Byte, ByVal bytesToRead As UInt32, ByRef bytesReturned As UInt32) As Integer
    Public Declare Function FT_Write Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByVal buffer() As Byte, ByVal bytesToWrite As UInt32, ByRef bytesWritten As UInt32) As Integer
    Public Declare Ansi Function FT_Write Lib "ftd2xx" (ByVal ftHandle As IntPtr, ByVal buffer As String, ByVal bytesToWrite As UInt32, ByRef bytesWritten As UInt32) As Integer
End Module
