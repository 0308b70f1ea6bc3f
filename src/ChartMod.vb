Module ChartMod

    ''' <summary>
    ''' Sets up the ignition chart like the other charts, with six series in the order the check
    ''' boxes use: 0 to 2 are map #1 at TPS 100%, 66% and 0-33%, and 3 to 5 are map #2. Each series is
    ''' named and enabled as its check box. Runs once per window, as Series.Add rejects a name twice.
    ''' </summary>
    Sub ChartInit()
        With Form1.ChartIgnMap
            .ChartAreas(0).AxisX.Interval = 500
            .ChartAreas(0).AxisX.LabelStyle.Interval = 1000
            .ChartAreas(0).AxisX.LineWidth = 2
            .ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            .ChartAreas(0).AxisX.MajorGrid.LineColor = Color.Silver
            .ChartAreas(0).AxisY.Interval = 1
            .ChartAreas(0).AxisY.LabelStyle.Interval = 5
            .ChartAreas(0).AxisY.LineWidth = 2
            .ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            .ChartAreas(0).AxisY.MajorGrid.LineColor = Color.Silver

            Dim boxes() As CheckBox = {Form1.CheckBoxMap1Tps3, Form1.CheckBoxMap1Tps2, Form1.CheckBoxMap1Tps1, Form1.CheckBoxMap2Tps3, Form1.CheckBoxMap2Tps2, Form1.CheckBoxMap2Tps1}
            Dim colors() As Color = {Color.Red, Color.Orange, Color.LimeGreen, Color.Blue, Color.DeepSkyBlue, Color.MediumPurple}
            For i As Integer = 0 To 5
                If i = 0 Then
                    .Series(0).Name = boxes(0).Text
                Else
                    .Series.Add(boxes(i).Text)
                End If
                .Series(i).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                .Series(i).BorderWidth = 2
                .Series(i).Color = Color.FromArgb(180, colors(i))
                .Series(i).Enabled = boxes(i).Checked
            Next
        End With
    End Sub

    ''' <summary>
    ''' Binds each series to its table's rpm (x) and angle (y) points: the first NrIgnPointsMap1 for
    ''' map #1 and the first NrIgnPointsMap2 for map #2. As in DrawPvChart, each curve is held flat
    ''' from 0 rpm to its first point and from its last point to 500 past the highest last point.
    ''' Any error, such as a table not made yet, leaves the chart as it was.
    ''' </summary>
    Sub DrawIgnChart1()
        Try
            With Form1
                Dim rpmRows() As ClassDrawMap = {.Ign1Tps3Rpm, .Ign1Tps2Rpm, .Ign1Tps1Rpm, .Ign2Tps3Rpm, .Ign2Tps2Rpm, .Ign2Tps1Rpm}
                Dim angleRows() As ClassDrawMap = {.Ign1Tps3Angle, .Ign1Tps2Angle, .Ign1Tps1Angle, .Ign2Tps3Angle, .Ign2Tps2Angle, .Ign2Tps1Angle}
                Dim counts() As Integer = {.NrIgnPointsMap1.Value, .NrIgnPointsMap1.Value, .NrIgnPointsMap1.Value, .NrIgnPointsMap2.Value, .NrIgnPointsMap2.Value, .NrIgnPointsMap2.Value}
                Dim maxRpm As Decimal = 0

                For i As Integer = 0 To 5
                    Dim nud As NumericUpDown = rpmRows(i).Rpm(counts(i))
                    If nud.Value > maxRpm Then maxRpm = nud.Value
                Next
                .ChartIgnMap.ChartAreas(0).AxisX.Minimum = 0
                .ChartIgnMap.ChartAreas(0).AxisX.Maximum = maxRpm + 500

                For i As Integer = 0 To 5
                    Dim rpm(counts(i) + 1) As Decimal
                    Dim angle(counts(i) + 1) As Decimal
                    For p As Integer = 1 To counts(i)
                        rpm(p) = CType(rpmRows(i).Rpm(p), NumericUpDown).Value
                        angle(p) = CType(angleRows(i).Angle(p), NumericUpDown).Value
                    Next
                    rpm(0) = 0
                    angle(0) = angle(1)
                    rpm(counts(i) + 1) = maxRpm + 500
                    angle(counts(i) + 1) = angle(counts(i))
                    .ChartIgnMap.Series(i).Points.DataBindXY(rpm, angle)
                Next
            End With
        Catch
        End Try
    End Sub
End Module
