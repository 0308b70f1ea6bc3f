Imports System.Text
Imports DalveLin

Public Class DeviceTests

    ''' <summary>A window whose tables differ from a new one's, programmed into the stand-in unit.</summary>
    Private Shared Function ProgrammedUnit() As Form1
        Dim f = Ui.Fresh()
        ' Each value set here differs from a new window's, so a later read or compare can tell
        ' programmed data from defaults.
        CType(f.Ign1Tps3Angle.Angle(3), NumericUpDown).Value = 12.5D
        CType(f.Pv2Angle.Pv(8), NumericUpDown).Value = 77
        f.Advance.Value = -2.5D
        f.TextBoxDescription.Text = "Track A"
        f.ButtonProgram.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ProgramWritesAndVerifiesTheCalibration()
        Ui.Run(Sub()
                   Dim f = ProgrammedUnit()
                   Assert.Equal("ok", f.LabelProgram.Text)
                   ' CollectCalibration gives the calibration as hex with two digits per byte.
                   ' Dropping its first 18 digits skips bytes 0-8, so what is left must equal
                   ' EEPROM bytes 9 to 607, which is 599 bytes.
                   Dim expected As String = device_mod.CollectCalibration().Substring(18)
                   Dim written As String = String.Concat(Ui.Peek(Ui.Eeprom, 9, 599).Select(Function(b) b.ToString("X2")))
                   Assert.Equal(expected, written)
                   ' The unit keeps the description at EEPROM 1008-1023. "Track A" has 7
                   ' characters, so it is padded with 9 spaces to 16.
                   Assert.Equal("Track A         ", Encoding.ASCII.GetString(Ui.Peek(Ui.Eeprom, 1008, 16)))
                   ' Byte 1007 holds read protection. A unit without it stays without it, and
                   ' programming asks nothing.
                   Assert.Equal(0, Ui.Peek(Ui.Eeprom, 1007, 1)(0))
                   Assert.Empty(Ui.Asked)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramAsksWhetherToKeepReadProtection()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' Setting byte 1007 to 1 marks the unit read protected, so programming first
                   ' asks whether to keep it. The queued Yes answers that question.
                   Ui.Poke(Ui.Eeprom, 1007, 1)
                   Ui.Answer(Ui.Press(DialogResult.Yes))
                   f.ButtonProgram.PerformClick()
                   Assert.Equal({"PDCI-15V is read protected. Keep read protection?"}, Ui.Asked)
                   Assert.Equal("ok", f.LabelProgram.Text)
                   Assert.Equal(1, Ui.Peek(Ui.Eeprom, 1007, 1)(0))

                   ' With No, the second programming pass writes 0 to byte 1007.
                   Ui.Answer(Ui.Press(DialogResult.No))
                   f.ButtonProgram.PerformClick()
                   Assert.Equal(0, Ui.Peek(Ui.Eeprom, 1007, 1)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramRefusesFallingRpmPoints()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' Setting point 2 of PV map #1 to 100 rpm makes the points fall, which
                   ' programming refuses with a single message.
                   CType(f.Pv1Rpm.Rpm(2), NumericUpDown).Value = 100
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   f.ButtonProgram.PerformClick()
                   Assert.Equal({"Check RPM points in PV map #1!"}, Ui.Asked)
                   ' The ftd2xx module rewrites the whole 1024-byte EEPROM file on any write. A
                   ' length of 0 therefore shows that nothing at all was written.
                   Assert.Equal(0, New IO.FileInfo(Ui.Eeprom).Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadBringsBackWhatWasProgrammed()
        Ui.Run(Sub()
                   ProgrammedUnit()
                   ' With sameUnit:=True, a new window reads the EEPROM the first window
                   ' programmed. Every value checked below has to come from the read.
                   Dim f = Ui.Fresh(sameUnit:=True)
                   f.ButtonRead.PerformClick()
                   Assert.Equal("ok", f.LabelRead.Text)
                   Assert.Equal(12.5D, CType(f.Ign1Tps3Angle.Angle(3), NumericUpDown).Value)
                   Assert.Equal(77D, CType(f.Pv2Angle.Pv(8), NumericUpDown).Value)
                   Assert.Equal(-2.5D, f.Advance.Value)
                   Assert.Equal("Track A         ", f.TextBoxDescription.Text)
                   ' The ignition chart is redrawn from the values that were read.
                   Assert.Equal(12.5, f.ChartIgnMap.Series(0).Points(3).YValues(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadRefusesAReadProtectedUnit()
        Ui.Run(Sub()
                   ProgrammedUnit()
                   ' Protection is switched on directly in the EEPROM after programming. The unit
                   ' therefore holds real calibration that the read must not load.
                   Ui.Poke(Ui.Eeprom, 1007, 1)
                   Dim f = Ui.Fresh(sameUnit:=True)
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   f.ButtonRead.PerformClick()
                   Assert.Equal({"PDCI-15V is read protected!"}, Ui.Asked)
                   Assert.True(f.ReadProtect.Checked)
                   ' The new window keeps its own values, angle 0 and an empty description,
                   ' instead of 12.5 and "Track A". Only the read protection box is ticked from
                   ' byte 1007.
                   Assert.Equal(0D, CType(f.Ign1Tps3Angle.Angle(3), NumericUpDown).Value)
                   Assert.Equal("", f.TextBoxDescription.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MonitorShowsTheLiveValues()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' rpm 3000, PV 45, TPS 80, maps 2 and 1, power jets 30 and 40, shift light, rev limit, PV error 2, 12.5 degrees
                   Ui.Poke(Ui.Ram, 0, &HB, &HB8, 0, 0, 45, 80, 2, 1, 0, 30, 40, 0, 1, 1, 2, 0, 0, 0, 125)
                   f.MonitorToolStripMenuItem.PerformClick()
                   Dim monitor = DalveLin.My.MyProject.Forms.FormMonitor
                   Assert.False(f.Enabled)
                   Ui.Tick(monitor)
                   Assert.Equal({"3000", "12.5", "45", "80%", "#2", "#1", "30%", "40%", "ON", "REV LIMIT", "PV Error 2"},
                                {monitor.LabelRpm.Text, monitor.LabelIgnAngle.Text, monitor.LabelPvAngle.Text, monitor.LabelTps.Text, monitor.LabelIgnMap.Text, monitor.LabelPvMap.Text,
                                 monitor.LabelPowerJet1.Text, monitor.LabelPowerJet2.Text, monitor.LabelShiftLight.Text, monitor.LabelRevLimit.Text, monitor.LabelPvErr.Text})
                   ' The next pass clears the error on the unit first.
                   Ui.Tick(monitor)
                   Assert.Equal("", monitor.LabelPvErr.Text)
                   ' The unit clears register 14 only when 0 is written to register 1. Register 14
                   ' reading 0 shows that the monitor made that write.
                   Assert.Equal(0, Ui.Peek(Ui.Ram, 14, 1)(0))
                   monitor.Button_Exit.PerformClick()
                   Assert.False(monitor.Visible)
                   Assert.True(f.Enabled AndAlso f.Timer1.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub PvCloseTestWritesPositionAndPutsBackTheOldOne()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' EEPROM 413-414 hold the PV close position low byte first, so E8 03 is 0x03E8
                   ' = 1000.
                   Ui.Poke(Ui.Eeprom, 413, &HE8, &H3)
                   f.TabControl1.SelectedTab = f.TabPVMaps
                   f.ButtonTestPvClose.PerformClick()
                   Dim dialog = DalveLin.My.MyProject.Forms.FormPvClose
                   ' While the dialog is open, 0x0186 = 390 is written over it.
                   Assert.Equal({&H86, &H1}, Ui.Peek(Ui.Eeprom, 413, 2))
                   Ui.Poke(Ui.Ram, 14, 1)
                   Ui.Tick(dialog)
                   ' Register 14 set to 1 shows as PV Error 1, and OK is disabled while the error
                   ' stands.
                   Assert.Equal("PV Error 1", dialog.LabelPvErr.Text)
                   Assert.False(dialog.ButtonOk.Enabled)
                   dialog.ButtonCancel.PerformClick()
                   ' Cancel writes back the 1000 that was there before.
                   Assert.Equal({&HE8, &H3}, Ui.Peek(Ui.Eeprom, 413, 2))
                   Assert.True(f.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub PvOpenTestKeepsTheConfirmedPosition()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   f.TabControl1.SelectedTab = f.TabPVMaps
                   f.ButtonTestPvOpen.PerformClick()
                   Dim dialog = DalveLin.My.MyProject.Forms.FormPvOpen
                   ' Opening the dialog writes 100 to register 0; OK later sets it back to 0.
                   Assert.Equal(100, Ui.Peek(Ui.Ram, 0, 1)(0))
                   dialog.OpenPosition.Value = 700
                   dialog.ButtonTest.PerformClick()
                   ' Test writes the entered 700 = 0x02BC to EEPROM 415-416, low byte first.
                   Assert.Equal({&HBC, &H2}, Ui.Peek(Ui.Eeprom, 415, 2))
                   dialog.ButtonOk.PerformClick()
                   Assert.Equal(700D, f.PvOpenPosition.Value)
                   ' OK copies 700 into the main window and leaves the tested position in the
                   ' EEPROM.
                   Assert.Equal({&HBC, &H2}, Ui.Peek(Ui.Eeprom, 415, 2))
                   Assert.Equal(0, Ui.Peek(Ui.Ram, 0, 1)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub TpsCalibrationTakesTheLivePositionOnOkOnly()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' Registers 15-16 hold the live TPS reading high byte first, unlike the EEPROM
                   ' words above, so 01 2C is 300.
                   Ui.Poke(Ui.Ram, 15, &H1, &H2C)
                   f.TabControl1.SelectedTab = f.TabMisc
                   f.ButtonCalibrateTpsClose.PerformClick()
                   Dim closed = DalveLin.My.MyProject.Forms.FormCalibrateTpsClose
                   Assert.False(f.Enabled)
                   Ui.Tick(closed)
                   Assert.Equal("300", closed.LabelTps.Text)
                   closed.ButtonCancel.PerformClick()
                   ' Cancel keeps the 219 the window already had instead of the 300 shown.
                   Assert.Equal(219D, f.TpsClose.Value)
                   Assert.True(f.Enabled AndAlso f.Timer1.Enabled)

                   f.ButtonCalibrateTpsClose.PerformClick()
                   closed = DalveLin.My.MyProject.Forms.FormCalibrateTpsClose
                   Ui.Tick(closed)
                   closed.ButtonOk.PerformClick()
                   Assert.Equal(300D, f.TpsClose.Value)

                   ' 0x0384 = 900 is taken as the open position, while the close value set before
                   ' stays 300.
                   Ui.Poke(Ui.Ram, 15, &H3, &H84)
                   f.ButtonCalibrateTpsOpen.PerformClick()
                   Dim opened = DalveLin.My.MyProject.Forms.FormCalibrateTpsOpen
                   Ui.Tick(opened)
                   opened.ButtonOk.PerformClick()
                   Assert.Equal({300D, 900D}, {f.TpsClose.Value, f.TpsOpen.Value})
               End Sub)
    End Sub
End Class
