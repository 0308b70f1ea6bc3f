''' <summary>The TPS calibration of the open throttle: FormCalibrateTpsClose, filling TpsOpen.</summary>
Public Class FormCalibrateTpsOpen

    Protected Overrides ReadOnly Property TpsBox As NumericUpDown
        Get
            Return Form1.TpsOpen
        End Get
    End Property

End Class
