' Sets up and redraws the single-line chart ChartSparkEnergy from the eight rpm cells of SparkRpm
' and the eight Pv cells of SparkEnergy on Form1. ChartSparkEnergyInit styles the axes and the
' designer's first series. DrawSparkEnergyChart pads the table to ten points and binds it to that
' series.
Imports System.Windows.Forms.DataVisualization.Charting

Module ChartSparkEnergyMod
    Public Sub ChartSparkEnergyInit()
        With Form1.ChartSparkEnergy
            .Series(0).Name = "Spark Energy"
            .ChartAreas(0).AxisX.Interval = 500
            .ChartAreas(0).AxisX.LabelStyle.Interval = 1000
            .ChartAreas(0).AxisX.LineWidth = 2
            .ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            .ChartAreas(0).AxisX.MajorGrid.LineColor = Color.Silver
            .ChartAreas(0).AxisY.Maximum = 120
            .ChartAreas(0).AxisY.Interval = 5
            .ChartAreas(0).AxisY.LabelStyle.Interval = 10
            .ChartAreas(0).AxisY.LineWidth = 2
            .ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            .ChartAreas(0).AxisY.MajorGrid.LineColor = Color.Silver
            .Series(0).ChartType = SeriesChartType.FastLine
            .Series(0).BorderWidth = 2
            .Series(0).Color = Color.Red
        End With
    End Sub 'ChartSparkEnergyInit
    Public Sub DrawSparkEnergyChart()
        Dim ValueTemp As NumericUpDown
        Dim PvTemp(9) As Decimal
        Dim RpmVal(9) As UInt16
        With Form1
            For i As Byte = 1 To 8
                ValueTemp = .SparkRpm.Rpm.Item(i)
                RpmVal(i) = ValueTemp.Value
            Next
            ' Padding puts the first point 500 below cell 1 and the last point 1000 above cell 8.
            ' If cell 1 is below 500, the result is negative, which UInt16 cannot hold; that
            ' throws, and there is no handler here.
            RpmVal(0) = RpmVal(1) - 500
            RpmVal(9) = RpmVal(8) + 1000
            ' Example: cells of 3000 and 1000 give 2500 and 2000, so slots 8 and 9 both become
            ' 2500.
            If RpmVal(9) < RpmVal(0) Then
                RpmVal(9) = RpmVal(0)
                RpmVal(8) = RpmVal(0)
            End If

            .ChartSparkEnergy.ChartAreas(0).AxisX.Minimum = RpmVal(0)
            .ChartSparkEnergy.ChartAreas(0).AxisX.Maximum = RpmVal(8) + 1000
            For i As Byte = 1 To 8
                ValueTemp = .SparkEnergy.Pv.Item(i)
                PvTemp(i) = ValueTemp.Value
            Next
            PvTemp(0) = PvTemp(1)
            PvTemp(9) = PvTemp(8)
            .ChartSparkEnergy.Series(0).Points.DataBindXY(RpmVal, {PvTemp})
        End With
    End Sub 'DrawSparkEnergyChart
End Module
