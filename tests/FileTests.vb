Imports System.IO
Imports DalveLin

Public Class FileTests

    Private Shared Function SaveAs(ByVal f As Form1) As String
        ' A new Guid name in the temp folder keeps each test's file apart. Ui.Answer supplies this
        ' name to the save dialog.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".zee")
        Ui.Answer(Ui.ChooseFile(file))
        f.SaveToolStripMenuItem1.PerformClick()
        Return file
    End Function

    Private Shared Function Open(ByVal f As Form1, ByVal text As String) As Form1
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".zee")
        IO.File.WriteAllText(file, text)
        ' The queued OK answers the message that opening shows. In the tests below, a failing Open
        ' adds two entries to Ui.Asked, the second being the error, while a successful one adds
        ' nothing after the first.
        Ui.Answer(Ui.ChooseFile(file), Ui.Press(DialogResult.OK))
        f.OpenToolStripMenuItem.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub SaveAsWritesTheTablesAndOpenBringsThemBack()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   f.TextBoxDescription.Text = "Race"
                   f.NrIgnPointsMap1.Value = 10
                   CType(f.Ign2Tps1Angle.Angle(15), NumericUpDown).Value = 33.3D
                   CType(f.Pj2Tps3Pw.Pv(1), NumericUpDown).Value = 55
                   CType(f.SparkEnergy.Pv(2), NumericUpDown).Value = 30
                   f.Advance.Value = -1.5D
                   f.TpsEnable.Checked = False
                   f.HighLevelStop.Checked = True
                   Dim saved As String = device_mod.CollectCalibration()

                   Dim lines As String() = IO.File.ReadAllText(SaveAs(f)).Split({vbCrLf}, StringSplitOptions.None)
                   Assert.Equal({"DN:PDCI-15V ", "DC:312 ", "D1:Race            ", "ED:" & saved}, lines)
                   ' 1216 hex digits are 608 bytes, the calibration area 0-607 of the unit's
                   ' EEPROM.
                   Assert.Matches("^[0-9A-F]{1216}$", saved)

                   f = Ui.Fresh()
                   Open(f, String.Join(vbCrLf, lines))
                   ' Nothing may be asked after the first entry, which shows the file loaded
                   ' without an error.
                   Assert.Empty(Ui.Asked.Skip(1))
                   Assert.Equal(saved, device_mod.CollectCalibration())
                   Assert.Equal("Race            ", f.TextBoxDescription.Text)
                   ' The point count of 10 comes back too: rpm point 11 of map 1 is disabled after
                   ' loading.
                   Assert.False(CType(f.Ign1Tps1Rpm.Rpm(11), NumericUpDown).Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsAfterTwoOpensWritesTheSecondFile()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   f.StaticAngle.Value = 23.5D
                   f.NrIgnPointsMap1.Value = 10
                   f.TpsOpen.Value = 910
                   ' This file holds 10 ignition points for map 1, where the older file opened
                   ' below has 12.
                   Dim second As String = IO.File.ReadAllText(SaveAs(f))

                   ' The first file lacks field 05: its "Data error!" takes the OK that Open queues.
                   f = Open(Open(Ui.Fresh(), OldZee("PDCI-15V", "05")), second)
                   ' Point 10 enabled and point 11 disabled match the 10 points of the second
                   ' file, not the 12 of the first.
                   Assert.True(CType(f.Ign1Tps1Rpm.Rpm(10), NumericUpDown).Enabled)
                   Assert.False(CType(f.Ign1Tps1Rpm.Rpm(11), NumericUpDown).Enabled)
                   ' The calibration now held is exactly the one the second file carries.
                   Assert.EndsWith("ED:" & device_mod.CollectCalibration(), second)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsRefusesFallingRpmPoints()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   CType(f.Ign2Tps2Rpm.Rpm(3), NumericUpDown).Value = 100
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   f.SaveToolStripMenuItem1.PerformClick()
                   Assert.Equal({"Check RPM points in ignition map #2!"}, Ui.Asked)
               End Sub)
    End Sub

    ''' <summary>An older "00:" file with every field that ConvertOldZee reads, but for the keys left out.</summary>
    Private Shared Function OldZee(ByVal device As String, ParamArray leftOut As String()) As String
        ' Fields are left out by their two-character key. Key 16 holds the point counts of both
        ' ignition maps, 12 and 9. Key 31 holds those of both PV maps, 6 and 7.
        Dim fields As New List(Of String) From {"00:1", "01:" & device, "05:12.5", "06:14000", "07:40", "08:2", "09:2"}
        ' Ignition rpm rises 800 per point, so point 15 is 12000. The eight-point rows rise 1500
        ' per point, so point 8 is also 12000.
        Dim ignRpm As String = String.Join(" ", Enumerable.Range(1, 15).Select(Function(i) CStr(i * 800)))
        Dim pointRpm As String = String.Join(" ", Enumerable.Range(1, 8).Select(Function(i) CStr(i * 1500)))
        For Each key In {"0a", "0b", "0c", "0d", "0e", "0f"}
            ' Angles are i + 0.5, written with the invariant culture so the decimal point is "."
            ' on any locale. Point 15 is therefore 15.5.
            fields.Add(key & ":" & String.Join(" ", Enumerable.Range(1, 15).Select(Function(i) (i + 0.5).ToString(Globalization.CultureInfo.InvariantCulture))))
        Next
        For Each key In {"10", "11", "12", "13", "14", "15"}
            fields.Add(key & ":" & ignRpm)
        Next
        fields.AddRange({"16:12 9", "17:1", "18:200", "19:900"})
        For Each key In {"1a", "1b", "1c", "20", "21", "22", "34", "35", "39"}
            fields.Add(key & ":" & pointRpm)
        Next
        For Each key In {"1d", "1e", "1f", "23", "24", "25", "32", "33", "38"}
            fields.Add(key & ":" & "30 40 50 60 70 80 90 100")
        Next
        fields.AddRange({"26:11000", "27:80", "28:0", "29:1", "2a:1", "2b:-2.5", "2c:3", "2d:300", "2e:800", "2f:7", "30:0", "31:6 7", "36:1", "37:1", "3a:1", "3b:1"})
        ' Every field, the last included, ends with CRLF.
        Return String.Join(vbCrLf, fields.Where(Function(field) Not leftOut.Contains(field.Substring(0, 2)))) & vbCrLf
    End Function

    <Fact>
    Public Sub OpenLoadsAnOlderFile()
        Ui.Run(Sub()
                   Dim f = Open(Ui.Fresh(), OldZee("PDCI-15V"))
                   Assert.Empty(Ui.Asked.Skip(1))
                   ' Field 05 gives the static angle 12.5, and field 2b gives the advance -2.5.
                   Assert.Equal(12.5D, f.StaticAngle.Value)
                   Assert.Equal(-2.5D, f.Advance.Value)
                   Assert.Equal(15.5D, CType(f.Ign2Tps3Angle.Angle(15), NumericUpDown).Value)
                   Assert.Equal(12000D, CType(f.Ign1Tps2Rpm.Rpm(15), NumericUpDown).Value)
                   Assert.Equal({12D, 9D, 6D, 7D}, {f.NrIgnPointsMap1.Value, f.NrIgnPointsMap2.Value, f.PvMap1Points.Value, f.PvMap2Points.Value})
                   ' The last spark energy point is the 100 that ends every eight-value row.
                   Assert.Equal(100D, CType(f.SparkEnergy.Pv(8), NumericUpDown).Value)
                   Assert.Equal(12000D, CType(f.SparkRpm.Rpm(8), NumericUpDown).Value)
                   Assert.True(f.HighLevelStop.Checked AndAlso f.PJInvertPolarity.Checked AndAlso f.IgnMapSw.Checked)
                   Assert.False(f.IgnMap.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenRefusesWrongFiles()
        Ui.Run(Sub()
                   Dim f = Ui.Fresh()
                   ' An older file for another device is refused with "Incompatible data!" as the
                   ' second entry asked.
                   Open(f, OldZee("PDCI-12V"))
                   Assert.Equal("Incompatible data!", Ui.Asked(1))

                   ' A DC value of 311, or an empty one, is refused as well. With two entries per
                   ' failing Open, these errors land at entries 3 and 5.
                   Open(f, "DN:PDCI-15V " & vbCrLf & "DC:311 " & vbCrLf)
                   Assert.Equal("Incompatible data!", Ui.Asked(3))

                   Open(f, "DN:PDCI-15V " & vbCrLf & "DC: " & vbCrLf)
                   Assert.Equal("Incompatible data!", Ui.Asked(5))

                   ' A field that is set as text may be missing; the rest is still loaded.
                   Open(f, OldZee("PDCI-15V", "05"))
                   Assert.Equal("Data error!", Ui.Asked(7))
                   Assert.Equal(14000D, f.RevLimit.Value)
               End Sub)
    End Sub
End Class
