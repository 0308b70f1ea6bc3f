''' <summary>
''' Builds the rows of the map tables, and edits them: one degree up or down on angle rows, and
''' copies of a row onto another.
''' </summary>
Module MapControlMod
    ''' <summary>The columns of a table stand this far apart; the group boxes are sized for it.</summary>
    Public Const ColumnWidth As Integer = 60

    ''' <summary>
    ''' A row of count NumericUpDown controls in parent from (x, y). Kind "rpm" fills Rpm (0 to 25500
    ''' in hundreds, rising from 1000), "angle" fills Angle (0 to 85 degrees in tenths) and "pv"
    ''' fills Pv (0 to 100).
    ''' </summary>
    Public Function CreateMapLine(ByVal kind As String, ByVal parent As Control, ByVal x As Integer, ByVal y As Integer, ByVal count As Integer) As ClassDrawMap
        Dim line As New ClassDrawMap
        For i As Integer = 1 To count
            Dim nud As New NumericUpDown
            nud.Location = New Point(x + (i - 1) * ColumnWidth, y)
            nud.Size = New Size(55, 20)
            nud.TextAlign = HorizontalAlignment.Center
            Select Case kind
                Case "rpm"
                    nud.Maximum = 25500
                    nud.Increment = 100
                    nud.Value = i * 1000
                    line.Rpm.Add(nud)
                Case "angle"
                    nud.Maximum = 85
                    nud.DecimalPlaces = 1
                    nud.Increment = 0.1D
                    line.Angle.Add(nud)
                Case "pv"
                    line.Pv.Add(nud)
            End Select
            AddHandler nud.ValueChanged, AddressOf MapValueChanged
            parent.Controls.Add(nud)
        Next
        Return line
    End Function

    ''' <summary>Redraws the chart drawn from the table whose value changed, once Form1 is loaded.</summary>
    Private Sub MapValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not Form1.LoadInit Then Exit Sub
        Dim table As String = CType(sender, Control).Parent.Name
        If table.StartsWith("GroupBoxIgn") Then ChartMod.DrawIgnChart1()
        If table.StartsWith("GroupBoxPv") Then ChartPvMod.DrawPvChart()
        If table.StartsWith("GroupBoxPj") Then ChartPjMapMod.DrawPjChart()
        If table = "GroupBoxSparkEnergy" Then ChartSparkEnergyMod.DrawSparkEnergyChart()
    End Sub

    ''' <summary>Moves the first count angles of the row one degree up, stopping at max.</summary>
    Public Sub AngleLineInc(ByVal row As ClassDrawMap, ByVal count As Integer, ByVal max As Decimal)
        For i As Integer = 1 To count
            Dim nud As NumericUpDown = row.Angle(i)
            nud.Value = Math.Min(nud.Value + 1, max)
        Next
    End Sub

    ''' <summary>Moves the first count angles of the row one degree down, stopping at min.</summary>
    Public Sub AngleLineDec(ByVal row As ClassDrawMap, ByVal count As Integer, ByVal min As Decimal)
        For i As Integer = 1 To count
            Dim nud As NumericUpDown = row.Angle(i)
            nud.Value = Math.Max(nud.Value - 1, min)
        Next
    End Sub

    Public Sub RpmLineCopy(ByVal source As ClassDrawMap, ByVal destination As ClassDrawMap, ByVal count As Integer)
        CopyValues(source.Rpm, destination.Rpm, count)
    End Sub

    Public Sub AngleLineCopy(ByVal source As ClassDrawMap, ByVal destination As ClassDrawMap, ByVal count As Integer)
        CopyValues(source.Angle, destination.Angle, count)
    End Sub

    Public Sub PvLineCopy(ByVal source As ClassDrawMap, ByVal destination As ClassDrawMap, ByVal count As Integer)
        CopyValues(source.Pv, destination.Pv, count)
    End Sub

    ''' <summary>Copies the first count values of one row's controls onto another's.</summary>
    Private Sub CopyValues(ByVal source As Collection, ByVal destination As Collection, ByVal count As Integer)
        For i As Integer = 1 To count
            Dim nud As NumericUpDown = destination(i)
            nud.Value = CType(source(i), NumericUpDown).Value
        Next
    End Sub
End Module
