''' <summary>
''' Lets the user try a new close-position value on the device, watch for a reported error, and then
''' keep or revert it on exit. Load saves the EEPROM word at 413 and sends the main form's value
''' through TestPvClose. TestPvClose restarts Timer1, whose ticks read the error code at address 14.
''' Closing writes avrPVclose back. OK replaces that value with the chosen one, so Cancel restores
''' the saved word. The main form and its timer stay disabled while the dialog is open.
''' </summary>
Public Class FormPvClose
    ''' <summary>
    ''' Value left in the device on close: the EEPROM word read at load, replaced by the chosen
    ''' position only when OK is clicked.
    ''' </summary>
    Dim avrPVclose As UInt32

    Private Sub FormPvClose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form1.Enabled = False
        Form1.Timer1.Enabled = False
        AVR_SetAddress(413)
        ' The first read is the low byte and the second the high byte, the same order TestPvClose
        ' writes them in.
        avrPVclose = AVR_ReadEeprom() + AVR_ReadEeprom() * 256
        ClosePosition.Value = Form1.PvClosePosition.Value
        TestPvClose(ClosePosition.Value)
        ButtonOk.Enabled = True
    End Sub

    Private Sub FormPvClose_Closing(sender As Object, e As EventArgs) Handles MyBase.Closing
        ' After a communication failure the restore is not attempted, but the main form is still
        ' re-enabled below.
        If comErr = 0 Then
            TestPvClose(avrPVclose)
        End If
        Timer1.Enabled = False
        Form1.Enabled = True
        Form1.Timer1.Enabled = True
    End Sub

    Private Sub ButtonTest_Click(sender As Object, e As EventArgs) Handles ButtonTest.Click
        ' An error that is still shown is first cleared on the device by writing 0 at address 1,
        ' before the new value is sent.
        If LabelPvErr.Text <> "" Then
            AVR_SetAddress(1)
            If comErr = 1 Then GoTo Err
            AVR_WriteData(&H0)
            If comErr = 1 Then GoTo Err
            LabelPvErr.Text = ""
        End If
        TestPvClose(ClosePosition.Value)
        Exit Sub
Err:
        Close()
    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        Form1.PvClosePosition.Value = ClosePosition.Value
        avrPVclose = ClosePosition.Value
        Close()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Close()
    End Sub

    Private Sub TestPvClose(data As Int32)
        Timer1.Enabled = False
        AVR_SetAddress(413)   'Адрес переменной состояния клапана
        If comErr = 1 Then GoTo Err
        ' The value is stored low byte first; for 600 this writes 88 and then 2. Only the low 16
        ' bits of data are kept.
        AVR_WriteEeprom(data And &HFF)
        If comErr = 1 Then GoTo Err
        AVR_WriteEeprom((data And &HFF00) >> 8)
        If comErr = 1 Then GoTo Err
        AVR_ApplyNewSettings()
        If comErr = 1 Then GoTo Err
        ' Polling resumes only after every write succeeded; on any failure the form closes
        ' instead.
        Timer1.Enabled = True
        Exit Sub
Err:
        Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim avrStr As String
        Dim tempDec As String
        ' Stopped during the exchange and restarted only on success, so a failed read ends polling
        ' before Close.
        Timer1.Enabled = False
        If LabelPvErr.Text <> "" Then
            AVR_SetAddress(1)                                       'Стираем -режим тестирования одного клапана 
            If comErr = 1 Then GoTo Err
            AVR_WriteData(&H0)
            If comErr = 1 Then GoTo Err
            LabelPvErr.Text = ""
        End If
        AVR_SetAddress(0)
        If comErr = 1 Then GoTo Err
        avrStr = Avr_ReadData()                                     'Считываем режим тестр=ирования электроклапана
        If comErr = 1 Then GoTo Err
        AVR_SetAddress(14)
        If comErr = 1 Then GoTo Err
        avrStr = Avr_ReadData()                                      'Read data
        If comErr = 1 Then GoTo Err
        tempDec = ConvertStrToDec(avrStr)
        ' Code 0 clears the label, while codes 1 and 2 show an error and disable OK, so a failing
        ' position cannot be accepted.
        If tempDec = 0 Then LabelPvErr.Text = ""                'Ошибок нет
        ButtonOk.Enabled = True
        If tempDec = 1 Then LabelPvErr.Text = "PV Error 1"      'Ошибка 0b1
        If tempDec = 1 Then ButtonOk.Enabled = False
        If tempDec = 2 Then LabelPvErr.Text = "PV Error 2"      'Ошибка 0b10
        If tempDec = 2 Then ButtonOk.Enabled = False
        Timer1.Enabled = True
        Exit Sub
Err:
        Close()
    End Sub

End Class
