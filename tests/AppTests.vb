Imports System.IO

Public Class AppTests

    <Fact>
    Public Sub StartShowsAllTabsTablesAndCharts()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   Assert.Equal({"Ignition Maps", "PV Maps", "Power Jet", "Misc"}, From t As TabPage In f.TabControl1.TabPages Select t.Text)
                   ' Each ignition band holds an rpm row and an angle row of 15; the 8-point tables sit under point numbers.
                   Assert.Equal(30, f.GroupBoxIgnMap2Tps1.Controls.OfType(Of NumericUpDown).Count())
                   ' The PV map, power jet and spark energy boxes each hold 16 inputs, a row of
                   ' eight rpm points and a row of eight values.
                   Assert.Equal(16, f.GroupBoxPvMap2.Controls.OfType(Of NumericUpDown).Count())
                   Assert.Equal(16, f.GroupBoxPj2Tps1.Controls.OfType(Of NumericUpDown).Count())
                   Assert.Equal(16, f.GroupBoxSparkEnergy.Controls.OfType(Of NumericUpDown).Count())
                   Assert.Equal(Enumerable.Range(1, 8).Select(Function(i) CStr(i)), From l In f.GroupBoxPvMap1.Controls.OfType(Of Label)() Select l.Text)
                   ' Every chart holds the curves of its tables, padded at both ends.
                   Assert.Equal(6, f.ChartIgnMap.Series.Count)
                   ' Fifteen ignition points plus one extra point at each end give 17; the
                   ' eight-point PV and power jet curves give 8 + 2 = 10.
                   Assert.Equal(17, f.ChartIgnMap.Series(5).Points.Count)
                   Assert.Equal(10, f.ChartPvMap.Series("PV Map #2").Points.Count)
                   Assert.Equal(10, f.ChartPj2Map.Series("TPS 0-33%").Points.Count)
                   Assert.Equal(100, f.ChartSparkEnergy.Series(0).Points(4).YValues(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConnectIdentifiesTheUnit()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' The unit answers the identify command with an eight-character name and a
                   ' four-character version, taken from PDCI_DEVICE and PDCI_VERSION or from the
                   ' defaults PDCI-15V and 32.0.
                   Assert.Equal({"connected", "PDCI-15V", "32.0"}, {f.TextBoxFTconnect.Text, f.TextBoxAVRconnect.Text, f.TextBoxSoftwareVer.Text})
                   Assert.True(f.ButtonRead.Enabled AndAlso f.ButtonProgram.Enabled AndAlso f.MonitorToolStripMenuItem.Enabled)
                   Assert.True(f.ReadProtect.Visible)

                   ' Read protection came with version 32.
                   Environment.SetEnvironmentVariable("PDCI_VERSION", "31.9")
                   ' Resetting avrConnectStatus and pumping messages makes the window identify the
                   ' unit again. The ftd2xx module reads PDCI_VERSION afresh on every identify
                   ' command, so the new value is what comes back.
                   DalveLin.avr_mod.avrConnectStatus = 0
                   Ui.Pump(300)
                   Assert.Equal("31.9", f.TextBoxSoftwareVer.Text)
                   Assert.False(f.ReadProtect.Visible)

                   ' Only the device name changes in this step. The version stays at 31.9 from the
                   ' step above.
                   Environment.SetEnvironmentVariable("PDCI_DEVICE", "PDCI-12V")
                   DalveLin.avr_mod.avrConnectStatus = 0
                   Ui.Pump(300)
                   Assert.Equal("not supported", f.TextBoxAVRconnect.Text)
                   Assert.False(f.ButtonRead.Enabled OrElse f.ButtonProgram.Enabled OrElse f.MonitorToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersionAndCloses()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   f.AboutToolStripMenuItem.PerformClick()
                   Dim about = DalveLin.My.MyProject.Forms.FormAbout
                   Assert.True(about.Visible)
                   Assert.Equal("DalveLin 1.0.0.0", about.LabelProduct.Text)
                   ' The main window's title ends with " - " and the maker text shown on the About
                   ' form.
                   Assert.EndsWith(" - " & about.LabelMaker.Text, f.Text)
                   about.ButtonOk.PerformClick()
                   Assert.False(about.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub IgnitionTestRunsCommandZero()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' The ftd2xx module writes one line per command to Console.Error. Stderr is
                   ' redirected into this writer for the click and put back in Finally, so a
                   ' failing click still restores it.
                   Dim log As New StringWriter()
                   Dim stderr = Console.Error
                   Console.SetError(log)
                   Try
                       f.ButtonIgnitionTest.PerformClick()
                   Finally
                       Console.SetError(stderr)
                   End Try
                   ' The module appends "(ignition test)" only when the C command carries byte 0.
                   ' comErr must also still be 0 after the click.
                   Assert.Contains("command 0 (ignition test)", log.ToString())
                   Assert.Equal(0, DalveLin.avr_mod.comErr)
               End Sub)
    End Sub
End Class
