<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCalibrateTpsOpen
    Inherits DalveLin.FormCalibrateTpsClose

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'FormCalibrateTpsOpen
        '
        Me.Name = "FormCalibrateTpsOpen"
        Me.Text = "TPS opened (100%)"
        Me.ResumeLayout(False)

    End Sub
End Class
