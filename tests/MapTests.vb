Imports System.Drawing.Printing
Imports DalveLin

''' <summary>
''' Drives the main window as a user would, then checks the table controls, the charts and the rpm
''' checks that follow from the actions.
''' </summary>
Public Class MapTests

    ''' <summary>
    ''' The typed range variable casts each item of the row to NumericUpDown, so a row holding any
    ''' other control makes this throw.
    ''' </summary>
    Private Shared Function Values(ByVal row As Collection) As Decimal()
        Return (From nud As NumericUpDown In row Select nud.Value).ToArray()
    End Function

    ''' <summary>
    ''' Collection indexes from 1, so the first value goes to row(1); controls past the given values
    ''' keep what they had.
    ''' </summary>
    Private Shared Sub SetValues(ByVal row As Collection, ParamArray values As Decimal())
        For i As Integer = 0 To values.Length - 1
            CType(row(i + 1), NumericUpDown).Value = values(i)
        Next
    End Sub

    <Fact>
    Public Sub PlusAndMinusMoveAllBandsOfOneMapWithinLimits()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   SetValues(f.Ign1Tps1Angle.Angle, 84.5D, 10)
                   SetValues(f.Ign1Tps3Angle.Angle, 0.5D)
                   ' Plus is expected to move every point of all three bands of map 1 by one step:
                   ' 84.5 to 85, 10 to 11, and an untouched 0 to 1.
                   f.ButtonPlusIgn1.PerformClick()
                   Assert.Equal({85D, 11D, 1D}, Values(f.Ign1Tps1Angle.Angle).Take(3))
                   ' Index 14 is the fifteenth control, which shows that points beyond the ones
                   ' set here move too.
                   Assert.Equal(1D, Values(f.Ign1Tps2Angle.Angle)(14))
                   Assert.Equal(0D, Values(f.Ign2Tps1Angle.Angle)(0))
                   ' The chart follows the table.
                   Assert.Equal(85, f.ChartIgnMap.Series(2).Points(1).YValues(0))
                   ' After two Minus steps the first band goes 85, 84, 83. The third band's first
                   ' point, set to 0.5, becomes 1.5 after Plus and is expected at 0 rather than
                   ' -0.5, so the value is held at the bottom of its range.
                   f.ButtonMinusIgn1.PerformClick()
                   f.ButtonMinusIgn1.PerformClick()
                   Assert.Equal({83D, 9D, 0D}, Values(f.Ign1Tps1Angle.Angle).Take(3))
                   Assert.Equal(0D, Values(f.Ign1Tps3Angle.Angle)(0))
                   f.ButtonPlusIgn2.PerformClick()
                   Assert.Equal(1D, Values(f.Ign2Tps3Angle.Angle)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyButtonsCopyMapsAndBands()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   SetValues(f.Ign1Tps3Angle.Angle, 20, 21)
                   SetValues(f.Ign1Tps3Rpm.Rpm, 500, 2500)
                   ' Each copy button is checked on the angle row and the rpm row of its band, so
                   ' a copy that skipped either row would fail.
                   f.CopyDownMap1_5to4.PerformClick()
                   Assert.Equal(Values(f.Ign1Tps3Angle.Angle), Values(f.Ign1Tps2Angle.Angle))
                   Assert.Equal(Values(f.Ign1Tps3Rpm.Rpm), Values(f.Ign1Tps2Rpm.Rpm))
                   ' Button1 is expected to copy band 2 into band 1.
                   f.Button1.PerformClick()
                   Assert.Equal(Values(f.Ign1Tps2Angle.Angle), Values(f.Ign1Tps1Angle.Angle))
                   f.CopyMapIgnMap1To2.PerformClick()
                   Assert.Equal(Values(f.Ign1Tps1Angle.Angle), Values(f.Ign2Tps1Angle.Angle))
                   Assert.Equal(Values(f.Ign1Tps3Rpm.Rpm), Values(f.Ign2Tps3Rpm.Rpm))
                   ' Copying in the other direction must overwrite map 1's band 2, which now holds
                   ' map 1's band 3, with map 2's value of 5.
                   SetValues(f.Ign2Tps2Angle.Angle, 5)
                   f.CopyMapIgnMap2To1.PerformClick()
                   Assert.Equal(5D, Values(f.Ign1Tps2Angle.Angle)(0))

                   f.TabControl1.SelectedTab = f.TabPVMaps
                   SetValues(f.Pv2Angle.Pv, 44)
                   SetValues(f.Pv2Rpm.Rpm, 900)
                   f.CopyMapPVMap2To1.PerformClick()
                   Assert.Equal({44D, 900D}, {Values(f.Pv1Angle.Pv)(0), Values(f.Pv1Rpm.Rpm)(0)})
                   ' Point 1 of the chart series carries the first table value, as on the ignition
                   ' chart.
                   Assert.Equal(44, f.ChartPvMap.Series("PV Map #1").Points(1).YValues(0))

                   f.TabControl1.SelectedTab = f.TabPowerJet
                   SetValues(f.Pj1Tps1Pw.Pv, 66)
                   ' Button11 is expected to copy the first power-jet band into the second.
                   f.Button11.PerformClick()
                   Assert.Equal(66D, Values(f.Pj1Tps2Pw.Pv)(0))
                   f.CopyMapPJMap1To2.PerformClick()
                   Assert.Equal(Values(f.Pj1Tps2Pw.Pv), Values(f.Pj2Tps2Pw.Pv))
                   Assert.Equal(66, f.ChartPj2Map.Series("TPS 34-66%").Points(1).YValues(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub PointCountsEnableRowsAndRedrawCharts()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' With 10 points, controls 1 to 10 of the 1-based row stay enabled and control
                   ' 11 is disabled. Map 2 is left at its own count, so its 15th control stays
                   ' enabled.
                   f.NrIgnPointsMap1.Value = 10
                   Assert.True(CType(f.Ign1Tps2Angle.Angle(10), NumericUpDown).Enabled)
                   Assert.False(CType(f.Ign1Tps2Angle.Angle(11), NumericUpDown).Enabled OrElse CType(f.Ign1Tps3Rpm.Rpm(15), NumericUpDown).Enabled)
                   Assert.True(CType(f.Ign2Tps2Angle.Angle(15), NumericUpDown).Enabled)
                   ' Each curve has two more points than its table: 10 points give 12, and map 2's
                   ' 15 give 17.
                   Assert.Equal(12, f.ChartIgnMap.Series(0).Points.Count)
                   Assert.Equal(17, f.ChartIgnMap.Series(3).Points.Count)
                   f.NrIgnPointsMap1.Value = 15
                   Assert.True(CType(f.Ign1Tps2Angle.Angle(15), NumericUpDown).Enabled)

                   ' The same rule holds for PV maps: 5 points give 7 chart points and disable
                   ' controls from 6 on.
                   f.PvMap2Points.Value = 5
                   Assert.False(CType(f.Pv2Angle.Pv(6), NumericUpDown).Enabled OrElse CType(f.Pv2Rpm.Rpm(8), NumericUpDown).Enabled)
                   Assert.Equal(7, f.ChartPvMap.Series("PV Map #2").Points.Count)
                   f.PvMap2Points.Value = 8
                   Assert.True(CType(f.Pv2Angle.Pv(8), NumericUpDown).Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckBoxesShowAndHideCurves()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' Only map 1's three curves are shown at first. In the first test Series(2)
                   ' carried map 1's TPS 1 band, which places map 2's TPS 1 curve at index 5.
                   Assert.Equal({True, True, True, False, False, False}, From s In f.ChartIgnMap.Series Select s.Enabled)
                   f.CheckBoxMap1Tps2.Checked = False
                   f.CheckBoxMap2Tps1.Checked = True
                   Assert.Equal({True, False, True, False, False, True}, From s In f.ChartIgnMap.Series Select s.Enabled)
                   f.CheckBox3DChart.Checked = True
                   Assert.True(f.ChartIgnMap.ChartAreas(0).Area3DStyle.Enable3D)
                   f.CheckBoxPvMap1.Checked = False
                   Assert.False(f.ChartPvMap.Series("PV Map #1").Enabled)
                   Assert.True(f.ChartPvMap.Series("PV Map #2").Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionSwitchesGoTogether()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' Turning TPS off is expected to disable calibration, uncheck the 3D ignition
                   ' map, hide the first power-jet curve and drop the TPS part from the curve
                   ' names.
                   f.TpsEnable.Checked = False
                   Assert.False(f.ButtonCalibrateTpsClose.Enabled OrElse f.TpsOpen.Enabled OrElse f.IgnMap3D.Checked)
                   Assert.False(f.ChartPj1Map.Series("TPS 0-33%").Enabled)
                   Assert.Equal({"Map #1", "Map #2"}, {f.ChartIgnMap.Series(0).Name, f.ChartIgnMap.Series(3).Name})
                   Assert.False(f.CheckBoxMap1Tps2.Checked)
                   f.TpsEnable.Checked = True
                   Assert.True(f.ButtonCalibrateTpsOpen.Enabled AndAlso f.IgnMap3D.Checked)
                   Assert.Equal("Map #1 / TPS 100%", f.ChartIgnMap.Series(0).Name)

                   f.IgnMapSw.Checked = True
                   f.PvMapSw.Checked = True
                   Assert.False(f.IgnMap.Enabled OrElse f.PvMap.Enabled)
                   f.HighLevelStop.Checked = True
                   Assert.False(f.LowLevelStop.Checked)
                   f.HighLevelStop.Checked = False
                   Assert.True(f.LowLevelStop.Checked)

                   f.TextBoxDescription.Text = "Old"
                   ' TextBox has no PerformClick, so the protected OnClick is invoked by
                   ' reflection to raise Click.
                   Dim click = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' The first click gets Cancel and must keep "Old". The second gets OK, and the
                   ' text is then expected to be cleared.
                   Ui.Answer(Ui.Press(DialogResult.Cancel), Ui.Press(DialogResult.OK))
                   click.Invoke(f.TextBoxDescription, {EventArgs.Empty})
                   Assert.Equal("Old", f.TextBoxDescription.Text)
                   click.Invoke(f.TextBoxDescription, {EventArgs.Empty})
                   Assert.Equal({"New Description?", "New Description?"}, Ui.Asked)
                   Assert.Equal("", f.TextBoxDescription.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RpmChecksFollowTheSwitches()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' Equal neighbours fail as falling ones do; points past the count are not checked.
                   SetValues(f.Ign1Tps3Rpm.Rpm, 1000, 1000)
                   Assert.Equal(1, device_mod.ControlRpmPointsMap1())
                   ' With 3D on, the TPS 1 band is checked as well, so its 9000 still fails the
                   ' check. With 3D off the result becomes 0.
                   SetValues(f.Ign1Tps3Rpm.Rpm, 1000, 2000)
                   SetValues(f.Ign1Tps1Rpm.Rpm, 9000)
                   Assert.Equal(1, device_mod.ControlRpmPointsMap1())
                   f.IgnMap3D.Checked = False
                   Assert.Equal(0, device_mod.ControlRpmPointsMap1())
                   ' The eighth point is set out of order, but with the count at 7 it is not
                   ' checked.
                   CType(f.Pv1Rpm.Rpm(8), NumericUpDown).Value = 100
                   f.PvMap1Points.Value = 7
                   Assert.Equal(0, device_mod.ControlRpmPointsPv1())
                   SetValues(f.Pj1Tps3Rpm.Rpm, 9000)
                   Assert.Equal(1, device_mod.ControlRpmPointsPJ1())
                   ' With TPS off, the failing 9000 in power-jet band 3 is no longer checked.
                   f.TpsEnable.Checked = False
                   Assert.Equal(0, device_mod.ControlRpmPointsPJ1())
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintCapturesTheTabAndPrintsItLandscape()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   f.PageSetupToolStripMenuItem.PerformClick()
                   Assert.Equal("Page Setup", Ui.Asked(0))

                   ' The print document is held in a private field, so reflection reads it and the
                   ' test can swap in its controller.
                   Dim document As PrintDocument = GetType(Form1).GetField("_printDocument1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                   ' PreviewPrintController keeps the rendered pages in memory rather than sending
                   ' them to a printer, which lets the test count them.
                   Dim preview As New PreviewPrintController()
                   document.PrintController = preview
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   f.PrintPVMapsToolStripMenuItem.PerformClick()
                   Assert.Equal("Print", Ui.Asked(1))
                   Assert.Same(f.TabPVMaps, f.TabControl1.SelectedTab)
                   Assert.True(document.DefaultPageSettings.Landscape)
                   ' The whole captured tab is expected to fit on a single landscape page.
                   Assert.Single(preview.GetPreviewPageInfo())
               End Sub)
    End Sub
End Class
