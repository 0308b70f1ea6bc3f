''' <summary>
''' Polls a device over a serial link on each timer tick, reading a fixed sequence of addresses with
''' AVR_SetAddress and Avr_ReadData and showing the values in labels. Any read that sets comErr
''' jumps to Skip_Rpm, which restarts the whole sequence or closes the window. While the monitor is
''' open, Form1 is disabled and its timer stopped; every close path turns both back on. ExitButton
''' is shared by the tick handler and the Exit button, so a press during a tick is noticed once that
''' tick ends.
''' </summary>
Public Class FormMonitor

    Public ExitButton As Byte

    'Subroutine di monitoring
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim Rx_str As String
        Dim Value As Decimal
        Dim Str As String

        Dim Error_count As Byte


        ' Failures are counted per tick. Each failure restarts the whole read sequence, and the
        ' tenth gives up and closes the window. Once Exit has been pressed, the window closes
        ' without another pass.
        Error_count = 0

        ' Both timers stay off during the blocking reads, so no second tick can start and Form1
        ' cannot poll the link at the same time. The timer is turned back on only after a full
        ' pass succeeds.
        Timer1.Enabled = False
        Form1.Timer1.Enabled = False

Start_GetData:

        ' A non-empty error label means the last pass showed a PV error, so address 1 is cleared
        ' first. If that write fails, the label keeps its text and the next attempt tries again.
        If LabelPvErr.Text <> "" Then
            Call AVR_SetAddress(1)
            If comErr = 1 Then
                GoTo Skip_Rpm
            End If

            Call AVR_WriteData(0) 'Reset PV_ErrCode
            If comErr = 1 Then
                GoTo Skip_Rpm
            End If

            LabelPvErr.Text = "" 'Clear display
        End If

        'In caso di errore di comunicazione la subroutine, pur terminando correttamente,
        'NON esegue il loop

        Call AVR_SetAddress(0)
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Rx_str = Avr_ReadData()
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If
        ' The two reads are joined before conversion, so the order of the two strings matters.
        Rx_str = Rx_str + Avr_ReadData() 'Register 0 + Register 1
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        LabelRpm.Text = Convert16StrToDec(Rx_str)

        Rx_str = Avr_ReadData()
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If
        Rx_str = Rx_str + Avr_ReadData() 'Register 2 + Register 3
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Value = Convert16StrToDec(Rx_str) / 10

        Rx_str = Avr_ReadData() 'Register 4
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        LabelPvAngle.Text = ConvertStrToDec(Rx_str)

        Rx_str = Avr_ReadData() 'Register 5
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)
        LabelTps.Text = Str + "%"

        Rx_str = Avr_ReadData() 'Register 6
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)
        LabelIgnMap.Text = "#" + Str

        Rx_str = Avr_ReadData() 'Register 7
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)
        LabelPvMap.Text = "#" + Str


        Rx_str = Avr_ReadData() 'Register 8
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Rx_str = Avr_ReadData() 'Register 9
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)
        LabelPowerJet1.Text = Str + "%"

        Rx_str = Avr_ReadData() 'Register 10
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)
        LabelPowerJet2.Text = Str + "%"

        'Leggo Eeprom 12 (bit 0 = Shift Light)
        Call AVR_SetAddress(12)
        Rx_str = Avr_ReadData()
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)

        ' Str is compared with a number through implicit conversion. Any value other than 0 or 1
        ' leaves the previous label text in place.
        If Str = 0 Then
            LabelShiftLight.Text = "OFF"
        End If

        If Str = 1 Then
            LabelShiftLight.Text = "ON"
        End If


        'Leggo Eeprom 13 (bit 0 = Rev limit)
        Call AVR_SetAddress(13)
        Rx_str = Avr_ReadData()
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)

        If Str = 0 Then
            LabelRevLimit.Text = ""
        End If

        If Str = 1 Then
            LabelRevLimit.Text = "REV LIMIT"
        End If

        'Leggo Eeprom 14 (bit 0 = PV Error Code)
        Call AVR_SetAddress(14)
        Rx_str = Avr_ReadData()
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Str = ConvertStrToDec(Rx_str)

        ' Any value outside 0 to 2 leaves the previous error text, which is then reset through
        ' address 1 on the next pass.
        If Str = 0 Then
            LabelPvErr.Text = ""
        End If

        If Str = 1 Then
            LabelPvErr.Text = "PV Error 1"
        End If

        If Str = 2 Then
            LabelPvErr.Text = "PV Error 2"
        End If

        'Serve a visualizzare i gradi di avanzo ideale e tenere conto, A MONITOR,
        'anche degli avanzi in unità 5/10 di grado

        Call AVR_SetAddress(17)

        Rx_str = Avr_ReadData() 'Register 17
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        Rx_str = Rx_str + Avr_ReadData() 'Register 18
        If comErr = 1 Then
            GoTo Skip_Rpm
        End If

        ' The device sends tenths of a degree, so a combined value of 235 is shown as 23.5.
        Value = Convert16StrToDec(Rx_str) / 10
        LabelIgnAngle.Text = Format(Value, "0.0")


        ' Pressing Exit during a pass goes through Skip_Rpm. ExitButton is 1 there, so the window
        ' closes without retrying.
        If ExitButton = 1 Then
            GoTo Skip_Rpm
        End If

        Timer1.Enabled = True

        Exit Sub

Skip_Rpm:
        Error_count = Error_count + 1

        ' The counter starts at 0 on each tick, so the tenth failure brings it to 10 and the
        ' window closes.
        If Error_count < 10 And ExitButton = 0 Then
            GoTo Start_GetData
        End If

        Timer1.Enabled = False

        Form1.Enabled = True
        Form1.Timer1.Enabled = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' If the timer is off, a tick is running or closing and will close the window itself after
    ''' seeing ExitButton. Otherwise the window closes here.
    ''' </summary>
    Private Sub Button_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Exit.Click

        ExitButton = 1

        If Timer1.Enabled = False Then Exit Sub

        ' Bytes still waiting in the receive buffer are discarded, so the next reader does not
        ' receive them.
        Call FT_Purge(ftHandle, FT_PURGE_RX)

        Timer1.Enabled = False

        Form1.Enabled = True
        Form1.Timer1.Enabled = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Form1 stays disabled until one of the close paths turns it back on. The TPS labels are shown
    ''' only when TpsEnable is checked on Form1.
    ''' </summary>
    Private Sub FormMonitor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ExitButton = 0
        Form1.Enabled = False

        If Form1.TpsEnable.Checked = True Then
            LabelTps.Visible = True
            LabelTpsName.Visible = True
        Else
            LabelTps.Visible = False
            LabelTpsName.Visible = False
        End If

    End Sub

End Class
