Public Class FormCalibrateTpsClose

    Private Sub FormCalibrateTpsClose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The main window and its polling stop while this dialog talks to the unit.
        Form1.Enabled = False
        Form1.Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub FormCalibrateTpsClose_Closing(sender As Object, e As EventArgs) Handles MyBase.Closing
        Timer1.Enabled = False
        Form1.Enabled = True
        Form1.Timer1.Enabled = True
    End Sub

    ''' <summary>The box on the Misc tab that OK fills; FormCalibrateTpsOpen fills TpsOpen.</summary>
    Protected Overridable ReadOnly Property TpsBox As NumericUpDown
        Get
            Return Form1.TpsClose
        End Get
    End Property

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        ' Set as text, like the loaders in device_mod, so the box keeps to its 0 to 1000 range.
        TpsBox.Text = LabelTps.Text
        Close()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Shows the live raw throttle position: RAM registers 15 and 16, high byte first. The timer
    ''' restarts only after a successful read; a communication error closes the dialog.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim avrStr As String
        Timer1.Enabled = False
        AVR_SetAddress(15)
        If comErr = 1 Then GoTo Err
        avrStr = Avr_ReadData()
        If comErr = 1 Then GoTo Err
        avrStr += Avr_ReadData()
        If comErr = 1 Then GoTo Err
        LabelTps.Text = Convert16StrToDec(avrStr)
        Timer1.Enabled = True
        Exit Sub
Err:
        Close()
    End Sub

End Class
