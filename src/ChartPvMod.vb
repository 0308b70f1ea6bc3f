''' <summary>
''' Styles a chart and redraws two PV maps on it, each plotted as angle against rpm. ChartPvInit
''' sets up the axes and names the two series, and it must run before DrawPvChart, which finds each
''' series by those names. DrawPvChart reads each map's point count, rpm and angle controls on
''' Form1. It pads each curve with flat ends from rpm 0 to 500 past the larger final rpm of the two
''' maps, then binds the arrays to the series.
''' </summary>
Module ChartPvMod


    Sub ChartPvInit()


        ' Gridlines fall every 500 rpm, but labels appear only every 1000.
        Form1.ChartPvMap.ChartAreas(0).AxisX.Interval = 500
        Form1.ChartPvMap.ChartAreas(0).AxisX.LabelStyle.Interval = 1000
        Form1.ChartPvMap.ChartAreas(0).AxisX.LineWidth = 2
        Form1.ChartPvMap.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot

        Form1.ChartPvMap.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.Silver

        Form1.ChartPvMap.ChartAreas(0).AxisY.Maximum = 100
        Form1.ChartPvMap.ChartAreas(0).AxisY.Interval = 5
        Form1.ChartPvMap.ChartAreas(0).AxisY.LabelStyle.Interval = 10
        Form1.ChartPvMap.ChartAreas(0).AxisY.LineWidth = 2
        Form1.ChartPvMap.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot

        Form1.ChartPvMap.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.Silver

        ' Renames the first series rather than adding one, so every later Series("PV Map #1")
        ' lookup depends on this exact text.
        Form1.ChartPvMap.Series(0).Name = "PV Map #1"
        Form1.ChartPvMap.Series("PV Map #1").ChartType = DataVisualization.Charting.SeriesChartType.FastLine

        Form1.ChartPvMap.Series("PV Map #1").BorderWidth = 2

        ' An alpha of 180 keeps each line partly transparent, so overlapping curves stay visible.
        Form1.ChartPvMap.Series("PV Map #1").Color = Color.FromArgb(180, Color.Red)

        Form1.ChartPvMap.Series.Add("PV Map #2")

        Form1.ChartPvMap.Series("PV Map #2").ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Form1.ChartPvMap.Series("PV Map #2").BorderWidth = 2

        Form1.ChartPvMap.Series("PV Map #2").Color = Color.FromArgb(180, Color.LimeGreen)

    End Sub

    Sub DrawPvChart()

        Dim pv() As Decimal

        Dim rpm() As UInt16


        ' Only each map's last rpm control is read, so the axis end follows the final point rather
        ' than a scan of all points. For example, last points of 6000 and 6500 give an axis
        ' maximum of 7000.
        Dim maxRpm As UInt16 = 0


        ' Any exception ends drawing and is discarded, which can leave map 1 redrawn while map 2
        ' is not.
        Try
            With Form1.Pv1Rpm
                Dim nud As NumericUpDown = .Rpm(Form1.PvMap1Points.Value)
                If nud.Value > maxRpm Then maxRpm = nud.Value
            End With
            With Form1.Pv2Rpm
                Dim nud As NumericUpDown = .Rpm(Form1.PvMap2Points.Value)
                If nud.Value > maxRpm Then maxRpm = nud.Value
            End With

            ' Each array gets count+2 slots: index 0 and index count+1 hold the padding points.
            ' For example, 8 points use indices 0 to 9.
            ReDim pv(Form1.PvMap1Points.Value + 1)
            ReDim rpm(Form1.PvMap1Points.Value + 1)

            With Form1.Pv1Rpm
                For index As Byte = 1 To Form1.PvMap1Points.Value
                    Dim nud As NumericUpDown = .Rpm(index)
                    rpm(index) = nud.Value
                Next

                rpm(0) = 0
                rpm(Form1.PvMap1Points.Value + 1) = maxRpm + 500


                Form1.ChartPvMap.ChartAreas(0).AxisX.Minimum = rpm(0)
                Form1.ChartPvMap.ChartAreas(0).AxisX.Maximum = maxRpm + 500
            End With


            With Form1.Pv1Angle
                For index As Byte = 1 To Form1.PvMap1Points.Value
                    Dim nud As NumericUpDown = .Pv(index)
                    pv(index) = nud.Value
                Next

                ' Copying the end angles outward draws horizontal lines to rpm 0 and to the axis
                ' end.
                pv(0) = pv(1)
                pv(Form1.PvMap1Points.Value + 1) = pv(Form1.PvMap1Points.Value)

            End With

            Form1.ChartPvMap.Series("PV Map #1").Points.DataBindXY(rpm, pv)

            ' The map 1 arrays are resized and reused, and indices 0 to count+1 are all rewritten
            ' below.
            ReDim Preserve rpm(Form1.PvMap2Points.Value + 1)
            ReDim Preserve pv(Form1.PvMap2Points.Value + 1)

            With Form1.Pv2Rpm
                For index As Byte = 1 To Form1.PvMap2Points.Value
                    Dim nud As NumericUpDown = .Rpm(index)
                    rpm(index) = nud.Value
                Next
                rpm(0) = 0

                rpm(Form1.PvMap2Points.Value + 1) = maxRpm + 500
                Form1.ChartPvMap.ChartAreas(0).AxisX.Minimum = rpm(0)
                Form1.ChartPvMap.ChartAreas(0).AxisX.Maximum = maxRpm + 500
            End With

            With Form1.Pv2Angle
                For index As Byte = 1 To Form1.PvMap2Points.Value
                    Dim nud As NumericUpDown = .Pv(index)
                    pv(index) = nud.Value
                Next

                pv(0) = pv(1)

                pv(Form1.PvMap2Points.Value + 1) = pv(Form1.PvMap2Points.Value)

            End With

            Form1.ChartPvMap.Series("PV Map #2").Points.DataBindXY(rpm, pv)

        Catch

        End Try
    End Sub
End Module
