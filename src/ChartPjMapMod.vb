''' <summary>
''' Sets up and redraws two charts, ChartPj1Map and ChartPj2Map. Each chart plots three lines of Pv
''' values against rpm, one line per TPS band. ChartPjInit must run once first, because it creates
''' and names the three series that DrawPjChart later looks up by name. DrawPjChart reads eight rpm
''' cells and eight Pv cells from each table control on Form1, pads each table to ten points, and
''' binds it to its series. Each chart's X range comes from the largest index-8 rpm cell seen so
''' far, so the second chart's range is never narrower than the first's.
''' </summary>
Module ChartPjMapMod
    ''' <summary>
    ''' Puts a dotted grid every 500 on X with labels every 1000, and caps Y at 100 with grid every
    ''' 5 and labels every 10. The designer's first series is renamed rather than added, so the
    ''' chart must already hold one series. A second call would add series whose names already
    ''' exist.
    ''' </summary>
    Public Sub ChartPjInit()
        'Pj1Map
        Form1.ChartPj1Map.ChartAreas(0).AxisX.Interval = 500
        Form1.ChartPj1Map.ChartAreas(0).AxisX.LabelStyle.Interval = 1000
        Form1.ChartPj1Map.ChartAreas(0).AxisX.LineWidth = 2
        Form1.ChartPj1Map.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
        Form1.ChartPj1Map.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.Silver
        Form1.ChartPj1Map.ChartAreas(0).AxisY.Maximum = 100
        Form1.ChartPj1Map.ChartAreas(0).AxisY.Interval = 5
        Form1.ChartPj1Map.ChartAreas(0).AxisY.LabelStyle.Interval = 10
        Form1.ChartPj1Map.ChartAreas(0).AxisY.LineWidth = 2
        Form1.ChartPj1Map.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
        Form1.ChartPj1Map.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.Silver
        Form1.ChartPj1Map.Series(0).Name = "TPS 67-100%"
        Form1.ChartPj1Map.Series("TPS 67-100%").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Form1.ChartPj1Map.Series("TPS 67-100%").BorderWidth = 2
        ' Alpha 180 of 255 makes the lines slightly transparent, so overlapping bands stay
        ' visible.
        Form1.ChartPj1Map.Series("TPS 67-100%").Color = Color.FromArgb(180, Color.Red)
        Form1.ChartPj1Map.Series.Add("TPS 34-66%")
        Form1.ChartPj1Map.Series("TPS 34-66%").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Form1.ChartPj1Map.Series("TPS 34-66%").BorderWidth = 2
        Form1.ChartPj1Map.Series("TPS 34-66%").Color = Color.FromArgb(180, Color.Orange)
        Form1.ChartPj1Map.Series.Add("TPS 0-33%")
        Form1.ChartPj1Map.Series("TPS 0-33%").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Form1.ChartPj1Map.Series("TPS 0-33%").BorderWidth = 2
        Form1.ChartPj1Map.Series("TPS 0-33%").Color = Color.FromArgb(180, Color.LimeGreen)
        'Pj2Map
        Form1.ChartPj2Map.ChartAreas(0).AxisX.Interval = 500
        Form1.ChartPj2Map.ChartAreas(0).AxisX.LabelStyle.Interval = 1000
        Form1.ChartPj2Map.ChartAreas(0).AxisX.LineWidth = 2
        Form1.ChartPj2Map.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
        Form1.ChartPj2Map.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.Silver
        Form1.ChartPj2Map.ChartAreas(0).AxisY.Maximum = 100
        Form1.ChartPj2Map.ChartAreas(0).AxisY.Interval = 5
        Form1.ChartPj2Map.ChartAreas(0).AxisY.LabelStyle.Interval = 10
        Form1.ChartPj2Map.ChartAreas(0).AxisY.LineWidth = 2
        Form1.ChartPj2Map.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
        Form1.ChartPj2Map.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.Silver
        Form1.ChartPj2Map.Series(0).Name = "TPS 67-100%"
        Form1.ChartPj2Map.Series("TPS 67-100%").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Form1.ChartPj2Map.Series("TPS 67-100%").BorderWidth = 2
        Form1.ChartPj2Map.Series("TPS 67-100%").Color = Color.FromArgb(180, Color.Red)
        Form1.ChartPj2Map.Series.Add("TPS 34-66%")
        Form1.ChartPj2Map.Series("TPS 34-66%").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Form1.ChartPj2Map.Series("TPS 34-66%").BorderWidth = 2
        Form1.ChartPj2Map.Series("TPS 34-66%").Color = Color.FromArgb(180, Color.Orange)
        Form1.ChartPj2Map.Series.Add("TPS 0-33%")
        Form1.ChartPj2Map.Series("TPS 0-33%").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Form1.ChartPj2Map.Series("TPS 0-33%").BorderWidth = 2
        Form1.ChartPj2Map.Series("TPS 0-33%").Color = Color.FromArgb(180, Color.LimeGreen)
    End Sub
    'Draw ChartPjMap.
    Public Sub DrawPjChart()
        ' Slots 1 to 8 copy the table cells, and slots 0 and 9 are padding that stretches each
        ' line to the axis edges.
        Dim ValueTemp As NumericUpDown
        Dim PvTemp(9) As Decimal
        ' RpmMax starts at 0 and is not reset between the two charts, so by the end it holds the
        ' largest index-8 rpm over all six tables.
        Dim RpmMax As UInt16 = 0
        Dim RpmVal(9) As UInt16
        Try
            ' Only cell 8 of each rpm table is checked, so larger values in other cells do not
            ' widen the axis.
            ValueTemp = Form1.Pj1Tps1Rpm.Rpm.Item(8)
            If ValueTemp.Value > RpmMax Then RpmMax = ValueTemp.Value

            ValueTemp = Form1.Pj1Tps2Rpm.Rpm.Item(8)
            If ValueTemp.Value > RpmMax Then RpmMax = ValueTemp.Value

            ValueTemp = Form1.Pj1Tps3Rpm.Rpm.Item(8)
            If ValueTemp.Value > RpmMax Then RpmMax = ValueTemp.Value

            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj1Tps1Rpm.Rpm.Item(i)
                ' The Decimal control value is converted to UInt16 here, so a negative or too
                ' large cell throws.
                RpmVal(i) = ValueTemp.Value
            Next
            ' Example: if the largest index-8 cell is 9000, the line starts at x 0 and ends at x
            ' 9500, and the axis spans 0 to 9500.
            RpmVal(0) = 0
            RpmVal(9) = RpmMax + 500
            Form1.ChartPj1Map.ChartAreas(0).AxisX.Minimum = RpmVal(0)
            Form1.ChartPj1Map.ChartAreas(0).AxisX.Maximum = RpmMax + 500
            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj1Tps1Pw.Pv.Item(i)
                PvTemp(i) = ValueTemp.Value
            Next
            ' The first and last Pv values are repeated into the padding slots. The line therefore
            ' runs flat from x 0 to the first rpm cell and from the last cell to the axis end.
            PvTemp(0) = PvTemp(1)
            PvTemp(9) = PvTemp(8)
            ' Tps1 tables feed the "TPS 0-33%" series and Tps3 tables feed "TPS 67-100%". The
            ' braces pass PvTemp as the single Y-value set. Binding replaces the series' points
            ' rather than appending to them.
            Form1.ChartPj1Map.Series("TPS 0-33%").Points.DataBindXY(RpmVal, {PvTemp})

            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj1Tps2Rpm.Rpm.Item(i)
                RpmVal(i) = ValueTemp.Value
            Next
            RpmVal(0) = 0
            RpmVal(9) = RpmMax + 500
            Form1.ChartPj1Map.ChartAreas(0).AxisX.Minimum = RpmVal(0)
            Form1.ChartPj1Map.ChartAreas(0).AxisX.Maximum = RpmMax + 500
            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj1Tps2Pw.Pv.Item(i)
                PvTemp(i) = ValueTemp.Value
            Next
            PvTemp(0) = PvTemp(1)
            PvTemp(9) = PvTemp(8)
            Form1.ChartPj1Map.Series("TPS 34-66%").Points.DataBindXY(RpmVal, {PvTemp})

            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj1Tps3Rpm.Rpm.Item(i)
                RpmVal(i) = ValueTemp.Value
            Next
            RpmVal(0) = 0
            RpmVal(9) = RpmMax + 500
            Form1.ChartPj1Map.ChartAreas(0).AxisX.Minimum = RpmVal(0)
            Form1.ChartPj1Map.ChartAreas(0).AxisX.Maximum = RpmMax + 500
            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj1Tps3Pw.Pv.Item(i)
                PvTemp(i) = ValueTemp.Value
            Next
            PvTemp(0) = PvTemp(1)
            PvTemp(9) = PvTemp(8)
            Form1.ChartPj1Map.Series("TPS 67-100%").Points.DataBindXY(RpmVal, {PvTemp})

            ' Pj2's index-8 cells are folded into the same RpmMax. Chart 1 is already drawn by
            ' this point, so its axis reflects only the Pj1 tables.
            ValueTemp = Form1.Pj2Tps1Rpm.Rpm.Item(8)
            If ValueTemp.Value > RpmMax Then RpmMax = ValueTemp.Value

            ValueTemp = Form1.Pj2Tps2Rpm.Rpm.Item(8)
            If ValueTemp.Value > RpmMax Then RpmMax = ValueTemp.Value

            ValueTemp = Form1.Pj2Tps3Rpm.Rpm.Item(8)
            If ValueTemp.Value > RpmMax Then RpmMax = ValueTemp.Value

            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj2Tps1Rpm.Rpm.Item(i)
                RpmVal(i) = ValueTemp.Value
            Next
            RpmVal(0) = 0
            RpmVal(9) = RpmMax + 500
            Form1.ChartPj2Map.ChartAreas(0).AxisX.Minimum = RpmVal(0)
            Form1.ChartPj2Map.ChartAreas(0).AxisX.Maximum = RpmMax + 500
            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj2Tps1Pw.Pv.Item(i)
                PvTemp(i) = ValueTemp.Value
            Next
            PvTemp(0) = PvTemp(1)
            PvTemp(9) = PvTemp(8)
            Form1.ChartPj2Map.Series("TPS 0-33%").Points.DataBindXY(RpmVal, {PvTemp})

            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj2Tps2Rpm.Rpm.Item(i)
                RpmVal(i) = ValueTemp.Value
            Next
            RpmVal(0) = 0
            RpmVal(9) = RpmMax + 500
            Form1.ChartPj2Map.ChartAreas(0).AxisX.Minimum = RpmVal(0)
            Form1.ChartPj2Map.ChartAreas(0).AxisX.Maximum = RpmMax + 500
            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj2Tps2Pw.Pv.Item(i)
                PvTemp(i) = ValueTemp.Value
            Next
            PvTemp(0) = PvTemp(1)
            PvTemp(9) = PvTemp(8)
            Form1.ChartPj2Map.Series("TPS 34-66%").Points.DataBindXY(RpmVal, {PvTemp})

            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj2Tps3Rpm.Rpm.Item(i)
                RpmVal(i) = ValueTemp.Value
            Next
            RpmVal(0) = 0
            RpmVal(9) = RpmMax + 500
            Form1.ChartPj2Map.ChartAreas(0).AxisX.Minimum = RpmVal(0)
            Form1.ChartPj2Map.ChartAreas(0).AxisX.Maximum = RpmMax + 500
            For i As Byte = 1 To 8
                ValueTemp = Form1.Pj2Tps3Pw.Pv.Item(i)
                PvTemp(i) = ValueTemp.Value
            Next
            PvTemp(0) = PvTemp(1)
            PvTemp(9) = PvTemp(8)
            Form1.ChartPj2Map.Series("TPS 67-100%").Points.DataBindXY(RpmVal, {PvTemp})
        Catch ex As Exception
        End Try
    End Sub
End Module
