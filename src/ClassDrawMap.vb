''' <summary>
''' One row of a map table. Rpm, Angle and Pv are 1-based collections of the row's NumericUpDown
''' controls; MapControlMod.CreateMapLine fills the one of the row's kind.
''' </summary>
Public Class ClassDrawMap
    Public Rpm As New Collection
    Public Angle As New Collection
    Public Pv As New Collection

    ''' <summary>Puts the point numbers 1 to count above the columns of a table.</summary>
    Public Sub DrawPointLabel(ByVal parent As Control, ByVal x As Integer, ByVal y As Integer, ByVal count As Integer)
        For i As Integer = 1 To count
            Dim label As New Label
            label.Text = CStr(i)
            label.Location = New Point(x + (i - 1) * MapControlMod.ColumnWidth, y)
            label.Size = New Size(MapControlMod.ColumnWidth, 15)
            label.TextAlign = ContentAlignment.MiddleCenter
            parent.Controls.Add(label)
        Next
    End Sub
End Class
