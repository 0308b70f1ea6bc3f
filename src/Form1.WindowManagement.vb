Imports System.Windows.Forms.DataVisualization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "TIMER EVENTS"
    ''' <summary>
    ''' Polls the link on every tick. It first opens the adapter or checks it is still present, then
    ''' identifies the unit once per CTS-high period, then refreshes the controls. Any exception
    ''' ends the tick silently, and the next tick starts again from the saved status flags.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If ftConnectStatus = 0 Then
                AVR_FT_Connect()
                ' A failed open skips identification and goes straight to the status block.
                If comErr = 1 Then GoTo Label_Status
                AVR_SetRTS(0)
            Else
                'Check if USB port or FT is still present, if no disconnection is performed.
                If FT_GetStatus(ftHandle, rxSize, txSize, bW) <> FT_OK Then
                    ' Losing the adapter clears both flags, so the unit is identified again after
                    ' it comes back.
                    ftConnectStatus = 0
                    avrConnectStatus = 0
                    GoTo Label_Status
                End If
            End If

            ' CTS low is taken to mean no unit. Clearing the flag here makes the next CTS-high
            ' tick run identification again. The single zero byte is written on every tick while
            ' CTS stays low.
            If AVR_GetCTS() = 0 Then
                avrConnectStatus = 0
                FT_Write(ftHandle, Chr(0), 1, bW)
            Else
                ' Identification runs only on the first CTS-high tick after a disconnect; later
                ' ticks go straight to the status block.
                If avrConnectStatus = 1 Then GoTo Label_Status 'Already Connected
                ' Both buffers are purged so the identification reply is not mixed with bytes left
                ' from earlier traffic. If the purge fails, the sub returns before the status
                ' block, so the controls keep their previous state for this tick.
                If FT_Purge(ftHandle, FT_PURGE_RX Or FT_PURGE_TX) <> FT_OK Then
                    comErr = 1
                    Exit Sub
                End If
                'Send DeviceId check command
                EnableAllFunctions(False)
                ' Controls stay disabled while the exchange runs. Re-enabling afterwards turns
                ' Read, Program and the monitor menu on for any device, and the status block below
                ' turns them off again for unsupported ones, so that block must stay after this
                ' call.
                AVR_ReadDeviceIdent()
                EnableAllFunctions(True)

                If comErr = 1 Then   'Exit function if is timeout error
                    avrConnectStatus = 0
                Else
                    avrConnectStatus = 1
                End If
            End If

' Only the values 0 and 1 of each flag are handled; any other value leaves the related controls as
' they are.
Label_Status:
            'Set Controls Status
            If ftConnectStatus = 0 Then
                TabControl1.Enabled = False
                FileToolStripMenuItem.Enabled = False
                TextBoxFTconnect.BackColor = Color.Salmon
                TextBoxFTconnect.Text = "not connected"
            End If
            If ftConnectStatus = 1 Then
                TabControl1.Enabled = True
                FileToolStripMenuItem.Enabled = True
                TextBoxFTconnect.BackColor = Color.LightGreen
                TextBoxFTconnect.Text = "connected"
            End If
            If avrConnectStatus = 0 Then
                TextBoxAVRconnect.BackColor = Color.Salmon
                TextBoxAVRconnect.Text = "not connected"

                TextBoxSoftwareVer.BackColor = Color.Gainsboro
                TextBoxSoftwareVer.Text = ""

                ButtonRead.Enabled = False
                ButtonProgram.Enabled = False
                MonitorToolStripMenuItem.Enabled = False

                ReadProtect.Visible = False

                AvrDeviceVerTxt = ""
                AvrSoftwareVer = ""
                LabelProgram.Text = ""
                LabelRead.Text = ""
                LabelProgram.BackColor = Color.Gainsboro
                LabelRead.BackColor = Color.Gainsboro
            End If

            If avrConnectStatus = 1 Then
                TextBoxAVRconnect.BackColor = Color.SkyBlue
                ' Only an exact, case-sensitive "PDCI-15V" enables reading, programming and the
                ' monitor window; any other identity, including an empty one, shows "not
                ' supported".
                If AvrDeviceVerTxt = DEVICE_NAME Then
                    TextBoxAVRconnect.Text = AvrDeviceVerTxt
                    ButtonRead.Enabled = True
                    ButtonProgram.Enabled = True
                    MonitorToolStripMenuItem.Enabled = True
                End If
                If AvrDeviceVerTxt <> DEVICE_NAME Then
                    TextBoxAVRconnect.Text = "not supported"
                    ButtonRead.Enabled = False
                    ButtonProgram.Enabled = False
                    MonitorToolStripMenuItem.Enabled = False
                End If

                TextBoxSoftwareVer.BackColor = Color.SkyBlue
                ' The ReadProtect option depends on the first two characters of the version read
                ' as a number: "31..." hides it, "32..." and above show it. A version shorter than
                ' two characters or not numeric throws here, and the empty Catch then leaves
                ' ReadProtect unchanged.
                TextBoxSoftwareVer.Text = AvrSoftwareVer
                'read protect is implemented with older release
                If CDbl(AvrSoftwareVer.Substring(0, 2)) < 32 Then
                    ReadProtect.Visible = False
                Else
                    ReadProtect.Visible = True
                End If

            End If

Label_Exit:
        Catch
        End Try

    End Sub

#End Region


#Region "MAIN WINDOW MANAGEMENT"

    'It disables all functions when the fonts loads in ram to avoid a crash
    Private Sub EnableAllFunctions(ByVal _Enable As Boolean)
        ' Only the True and False branches exist. The True branch enables Read and Program without
        ' looking at the device, so callers must reapply any device-dependent state afterwards.
        If _Enable = False Then
            ButtonProgram.Enabled = False
            ButtonRead.Enabled = False
            TabControl1.Enabled = False
            FileToolStripMenuItem.Enabled = False
            MonitorToolStripMenuItem.Enabled = False
            AboutToolStripMenuItem.Enabled = False
            TextBoxDescription.Enabled = False
        End If
        If _Enable = True Then
            ButtonProgram.Enabled = True
            ButtonRead.Enabled = True
            TabControl1.Enabled = True
            FileToolStripMenuItem.Enabled = True
            MonitorToolStripMenuItem.Enabled = True
            AboutToolStripMenuItem.Enabled = True
            TextBoxDescription.Enabled = True
        End If
    End Sub

    Private Sub MonitorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonitorToolStripMenuItem.Click
        FormMonitor.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        FormAbout.Show()
    End Sub

    Private Sub ButtonTestPvClose_Click(sender As Object, e As EventArgs) Handles ButtonTestPvClose.Click
        FormPvClose.Show()
    End Sub

    Private Sub ButtonTestPvOpen_Click(sender As Object, e As EventArgs) Handles ButtonTestPvOpen.Click
        FormPvOpen.Show()
    End Sub

    Private Sub ButtonCalibrateTpsClose_Click(sender As Object, e As EventArgs) Handles ButtonCalibrateTpsClose.Click
        FormCalibrateTpsClose.Show()
    End Sub

    Private Sub ButtonCalibrateTpsOpen_Click(sender As Object, e As EventArgs) Handles ButtonCalibrateTpsOpen.Click
        FormCalibrateTpsOpen.Show()
    End Sub

    Private Sub IgnMapSw_CheckedChanged(sender As Object, e As EventArgs)
        If IgnMapSw.Checked Then
            IgnMap.Enabled = False
        Else
            IgnMap.Enabled = True
        End If
    End Sub

    Private Sub PvMapSw_CheckedChanged(sender As Object, e As EventArgs)
        If PvMapSw.Checked Then
            PvMap.Enabled = False
        Else
            PvMap.Enabled = True
        End If
    End Sub

    'It Manages the controls status and visibility related to table size
    Private Sub ManageControls()
        ' Enables rows 1 to the point count and disables the rows above it in all six ignition row
        ' sets (rpm and angle for each TPS set of both maps) and in both PV tables. It does
        ' nothing until LoadInit is set, so value changes raised during loading are ignored.
        Dim nud As NumericUpDown

        If Not LoadInit Then Exit Sub

        'disable unused fields in Ignition tables designer
        For RowCounter As Integer = 16 To Convert.ToInt32(NrIgnPointsMap1.Value + 1) Step -1
            ' The disable loop counts down from the top row. With 12 points, rows 15, 14 and 13
            ' are disabled. The point count is a Decimal, so Convert.ToInt32 rounds it before
            ' adding the bound.
            If RowCounter < 16 Then
                'Ignition Table #1
                nud = Ign1Tps1Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Ign1Tps2Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Ign1Tps3Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Ign1Tps1Angle.Angle(RowCounter)
                nud.Enabled = False
                nud = Ign1Tps2Angle.Angle(RowCounter)
                nud.Enabled = False
                nud = Ign1Tps3Angle.Angle(RowCounter)
                nud.Enabled = False
            End If
        Next
        ' Re-enabling rows 1 to the point count restores rows that an earlier, smaller count had
        ' disabled.
        For RowCounter As Integer = 1 To NrIgnPointsMap1.Value
            'Ignition Table #1
            nud = Ign1Tps1Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Ign1Tps2Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Ign1Tps3Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Ign1Tps1Angle.Angle(RowCounter)
            nud.Enabled = True
            nud = Ign1Tps2Angle.Angle(RowCounter)
            nud.Enabled = True
            nud = Ign1Tps3Angle.Angle(RowCounter)
            nud.Enabled = True
        Next

        ' Same rule for ignition map #2, driven by its own point count.
        For RowCounter As Integer = 16 To Convert.ToInt32(NrIgnPointsMap2.Value + 1) Step -1
            If RowCounter < 16 Then

                'Ignition Table #2
                nud = Ign2Tps1Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Ign2Tps2Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Ign2Tps3Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Ign2Tps1Angle.Angle(RowCounter)
                nud.Enabled = False
                nud = Ign2Tps2Angle.Angle(RowCounter)
                nud.Enabled = False
                nud = Ign2Tps3Angle.Angle(RowCounter)
                nud.Enabled = False
            End If
        Next

        For RowCounter As Integer = 1 To NrIgnPointsMap2.Value
            'Ignition Table #2
            nud = Ign2Tps1Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Ign2Tps2Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Ign2Tps3Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Ign2Tps1Angle.Angle(RowCounter)
            nud.Enabled = True
            nud = Ign2Tps2Angle.Angle(RowCounter)
            nud.Enabled = True
            nud = Ign2Tps3Angle.Angle(RowCounter)
            nud.Enabled = True
        Next

        'disable unused fields in Main Press. table designer
        For RowCounter As Integer = 9 To Convert.ToInt32(PvMap1Points.Value + 1) Step -1
            ' PV tables use a top row of 9 instead of 16. With 6 points, rows 8 and 7 are
            ' disabled. PV value controls are reached through Pv(), not Angle().
            If RowCounter < 9 Then
                'Press table #1
                nud = Pv1Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Pv1Angle.Pv(RowCounter)
                nud.Enabled = False
            End If
        Next
        ' Re-enables PV rows 1 to the point count after a larger count is chosen.
        For RowCounter As Integer = 1 To PvMap1Points.Value
            'Press table #1
            nud = Pv1Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Pv1Angle.Pv(RowCounter)
            nud.Enabled = True
        Next

        For RowCounter As Integer = 9 To Convert.ToInt32(PvMap2Points.Value + 1) Step -1
            If RowCounter < 9 Then
                'Press table #2
                nud = Pv2Rpm.Rpm(RowCounter)
                nud.Enabled = False
                nud = Pv2Angle.Pv(RowCounter)
                nud.Enabled = False
            End If
        Next
        For RowCounter As Integer = 1 To PvMap2Points.Value
            'Press table #2
            nud = Pv2Rpm.Rpm(RowCounter)
            nud.Enabled = True
            nud = Pv2Angle.Pv(RowCounter)
            nud.Enabled = True
        Next


    End Sub

    'It fires when IgnMap1Points value is being changed by the user
    Private Sub NrIgnPointsMap1_ValueChanged(sender As Object, e As EventArgs) Handles NrIgnPointsMap1.ValueChanged
        'avoid unuseful processing when initialising the software
        If LoadInit = True Then
            'It is needed to manage table controls
            ManageControls()
            'It redraw chart according to new table size
            DrawIgnChart1()
        End If
    End Sub
    'It fires when IgnMap2Points value is being changed by the user
    Private Sub NrIgnPointsMap2_ValueChanged(sender As Object, e As EventArgs) Handles NrIgnPointsMap2.ValueChanged
        'avoid unuseful processing when initialising the software
        If LoadInit = True Then
            'It is needed to manage table controls
            ManageControls()
            'It redraw chart according to new table size
            DrawIgnChart1()
        End If
    End Sub

    'It fires when PvMap1Points value is being changed by the user
    Private Sub PvMap1Points_ValueChanged_1(sender As Object, e As EventArgs) Handles PvMap1Points.ValueChanged
        'It is needed to manage table controls
        ManageControls()
        'It redraw chart according to new table size
        DrawPvChart()
    End Sub
    'It fires when PvMap2Points value is being changed by the user
    Private Sub PvMap2Points_ValueChanged_1(sender As Object, e As EventArgs) Handles PvMap2Points.ValueChanged
        'It is needed to manage table controls
        ManageControls()
        'It redraw chart according to new table size
        DrawPvChart()
    End Sub
    'It fires when PvMap3Points value is being changed by the user
    Private Sub PvMap3Points_ValueChanged_1(sender As Object, e As EventArgs)
        'It is needed to manage table controls
        ManageControls()
        'It redraw chart according to new table size
        DrawPvChart()
    End Sub
    'It fires when PvMap4Points value is being changed by the user
    Private Sub PvMap4Points_ValueChanged_1(sender As Object, e As EventArgs)
        'It is needed to manage table controls
        ManageControls()
        'It redraw chart according to new table size
        DrawPvChart()
    End Sub
    'It fires when PvMap5Points value is being changed by the user
    Private Sub PvMap5Points_ValueChanged_1(sender As Object, e As EventArgs)
        'It is needed to manage table controls
        ManageControls()
        'It redraw chart according to new table size
        DrawPvChart()
    End Sub

    'Increment one degree ignition values
    Private Sub ButtonPlusIgn1_Click(sender As Object, e As EventArgs) Handles ButtonPlusIgn1.Click
        'It increments all values of the table #1 by one degree
        AngleLineInc(Ign1Tps1Angle, NrOfIgnControls, 85)
        AngleLineInc(Ign1Tps2Angle, NrOfIgnControls, 85)
        AngleLineInc(Ign1Tps3Angle, NrOfIgnControls, 85)

    End Sub
    'Decrement one degree ignition values
    Private Sub ButtonMinusIgn1_Click(sender As Object, e As EventArgs) Handles ButtonMinusIgn1.Click
        'It decrements all values of the table #1 by one degree
        AngleLineDec(Ign1Tps1Angle, NrOfIgnControls, 0)
        AngleLineDec(Ign1Tps2Angle, NrOfIgnControls, 0)
        AngleLineDec(Ign1Tps3Angle, NrOfIgnControls, 0)
    End Sub
    'Increment one degree ignition values
    Private Sub ButtonPlusIgn2_Click(sender As Object, e As EventArgs) Handles ButtonPlusIgn2.Click
        'It increments all values of the table #2 by one degree
        AngleLineInc(Ign2Tps1Angle, NrOfIgnControls, 85)
        AngleLineInc(Ign2Tps2Angle, NrOfIgnControls, 85)
        AngleLineInc(Ign2Tps3Angle, NrOfIgnControls, 85)
    End Sub
    'Decrement one degree ignition values
    Private Sub ButtonMinusIgn2_Click(sender As Object, e As EventArgs) Handles ButtonMinusIgn2.Click
        'It decrements all values of the table #2 by one degree
        AngleLineDec(Ign2Tps1Angle, NrOfIgnControls, 0)
        AngleLineDec(Ign2Tps2Angle, NrOfIgnControls, 0)
        AngleLineDec(Ign2Tps3Angle, NrOfIgnControls, 0)
    End Sub
    'Copy Map Ign 1 To 2
    Private Sub CopyMapIgnMap1To2_Click(sender As Object, e As EventArgs) Handles CopyMapIgnMap1To2.Click
        'It copies table #1 to table #2
        'Copy is performed in all three tables (tps 0%-33%, tps 34%-66% and tps 67%-100%)
        RpmLineCopy(Ign1Tps1Rpm, Ign2Tps1Rpm, NrOfIgnControls)
        RpmLineCopy(Ign1Tps2Rpm, Ign2Tps2Rpm, NrOfIgnControls)
        RpmLineCopy(Ign1Tps3Rpm, Ign2Tps3Rpm, NrOfIgnControls)
        AngleLineCopy(Ign1Tps1Angle, Ign2Tps1Angle, NrOfIgnControls)
        AngleLineCopy(Ign1Tps2Angle, Ign2Tps2Angle, NrOfIgnControls)
        AngleLineCopy(Ign1Tps3Angle, Ign2Tps3Angle, NrOfIgnControls)
    End Sub

    'Copy Map Ign 2 To 1
    Private Sub CopyMapIgnMap2To1_Click(sender As Object, e As EventArgs) Handles CopyMapIgnMap2To1.Click
        'It copies table #2 to table #1
        'Copy is performed in all three tables (tps 0%-33%, tps 34%-66% and tps 67%-100%)
        RpmLineCopy(Ign2Tps1Rpm, Ign1Tps1Rpm, NrOfIgnControls)
        RpmLineCopy(Ign2Tps2Rpm, Ign1Tps2Rpm, NrOfIgnControls)
        RpmLineCopy(Ign2Tps3Rpm, Ign1Tps3Rpm, NrOfIgnControls)
        AngleLineCopy(Ign2Tps1Angle, Ign1Tps1Angle, NrOfIgnControls)
        AngleLineCopy(Ign2Tps2Angle, Ign1Tps2Angle, NrOfIgnControls)
        AngleLineCopy(Ign2Tps3Angle, Ign1Tps3Angle, NrOfIgnControls)
    End Sub

    'Copy Map Up Down Ign 1
    Private Sub CopyDownMap1_5to4_Click(sender As Object, e As EventArgs) Handles CopyDownMap1_5to4.Click
        ' Copies the Tps3 set of ignition map #1 onto its Tps2 set. In every copy call the first
        ' argument is the source, and the destination's angles and rpm are overwritten.
        AngleLineCopy(Ign1Tps3Angle, Ign1Tps2Angle, NrOfIgnControls)
        RpmLineCopy(Ign1Tps3Rpm, Ign1Tps2Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Ignition map #1: Tps2 set onto Tps1 set.
        AngleLineCopy(Ign1Tps2Angle, Ign1Tps1Angle, NrOfIgnControls)
        RpmLineCopy(Ign1Tps2Rpm, Ign1Tps1Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Ignition map #1: Tps1 set onto Tps2 set.
        AngleLineCopy(Ign1Tps1Angle, Ign1Tps2Angle, NrOfIgnControls)
        RpmLineCopy(Ign1Tps1Rpm, Ign1Tps2Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Ignition map #1: Tps2 set onto Tps3 set.
        AngleLineCopy(Ign1Tps2Angle, Ign1Tps3Angle, NrOfIgnControls)
        RpmLineCopy(Ign1Tps2Rpm, Ign1Tps3Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Ignition map #2: Tps3 set onto Tps2 set.
        AngleLineCopy(Ign2Tps3Angle, Ign2Tps2Angle, NrOfIgnControls)
        RpmLineCopy(Ign2Tps3Rpm, Ign2Tps2Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Ignition map #2: Tps2 set onto Tps1 set.
        AngleLineCopy(Ign2Tps2Angle, Ign2Tps1Angle, NrOfIgnControls)
        RpmLineCopy(Ign2Tps2Rpm, Ign2Tps1Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Ignition map #2: Tps1 set onto Tps2 set.
        AngleLineCopy(Ign2Tps1Angle, Ign2Tps2Angle, NrOfIgnControls)
        RpmLineCopy(Ign2Tps1Rpm, Ign2Tps2Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Ignition map #2: Tps2 set onto Tps3 set.
        AngleLineCopy(Ign2Tps2Angle, Ign2Tps3Angle, NrOfIgnControls)
        RpmLineCopy(Ign2Tps2Rpm, Ign2Tps3Rpm, NrOfIgnControls)
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' Pj row copies always move all NrOfPjControls rows, whatever point count is set, with the
        ' same source-first argument order.
        PvLineCopy(Pj1Tps3Pw, Pj1Tps2Pw, NrOfPjControls)
        RpmLineCopy(Pj1Tps3Rpm, Pj1Tps2Rpm, NrOfPjControls)
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        PvLineCopy(Pj1Tps2Pw, Pj1Tps1Pw, NrOfPjControls)
        RpmLineCopy(Pj1Tps2Rpm, Pj1Tps1Rpm, NrOfPjControls)
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        PvLineCopy(Pj1Tps1Pw, Pj1Tps2Pw, NrOfPjControls)
        RpmLineCopy(Pj1Tps1Rpm, Pj1Tps2Rpm, NrOfPjControls)
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        PvLineCopy(Pj1Tps2Pw, Pj1Tps3Pw, NrOfPjControls)
        RpmLineCopy(Pj1Tps2Rpm, Pj1Tps3Rpm, NrOfPjControls)
    End Sub
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        PvLineCopy(Pj2Tps3Pw, Pj2Tps2Pw, NrOfPjControls)
        RpmLineCopy(Pj2Tps3Rpm, Pj2Tps2Rpm, NrOfPjControls)
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        PvLineCopy(Pj2Tps2Pw, Pj2Tps1Pw, NrOfPjControls)
        RpmLineCopy(Pj2Tps2Rpm, Pj2Tps1Rpm, NrOfPjControls)
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        PvLineCopy(Pj2Tps1Pw, Pj2Tps2Pw, NrOfPjControls)
        RpmLineCopy(Pj2Tps1Rpm, Pj2Tps2Rpm, NrOfPjControls)
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        PvLineCopy(Pj2Tps2Pw, Pj2Tps3Pw, NrOfPjControls)
        RpmLineCopy(Pj2Tps2Rpm, Pj2Tps3Rpm, NrOfPjControls)
    End Sub

    'CopymappvmapP1ToPV2
    Private Sub CopyMapPVMap1To2_Click(sender As Object, e As EventArgs) Handles CopyMapPVMap1To2.Click
        'It copies table #1 in TCT to table #2
        PvLineCopy(Pv1Angle, Pv2Angle, NrOfPvControls)
        ' The PV values go through PvLineCopy and the rpm values through RpmLineCopy; both copy all
        ' NrOfPvControls rows.
        RpmLineCopy(Pv1Rpm, Pv2Rpm, NrOfPvControls)
    End Sub
    Private Sub CopyMapPVMap2To1_Click(sender As Object, e As EventArgs) Handles CopyMapPVMap2To1.Click
        'It copies table #2 in TCT to table #1
        PvLineCopy(Pv2Angle, Pv1Angle, NrOfPvControls)
        RpmLineCopy(Pv2Rpm, Pv1Rpm, NrOfPvControls)
    End Sub

    Private Sub CopyMapPJMap1To2_Click(sender As Object, e As EventArgs) Handles CopyMapPJMap1To2.Click
        'It copies table #1 to table #2
        'Copy is performed in all three tables (tps 0%-33%, tps 34%-66% and tps 67%-100%)
        RpmLineCopy(Pj1Tps1Rpm, Pj2Tps1Rpm, NrOfPjControls)
        RpmLineCopy(Pj1Tps2Rpm, Pj2Tps2Rpm, NrOfPjControls)
        RpmLineCopy(Pj1Tps3Rpm, Pj2Tps3Rpm, NrOfPjControls)
        PvLineCopy(Pj1Tps1Pw, Pj2Tps1Pw, NrOfPjControls)
        PvLineCopy(Pj1Tps2Pw, Pj2Tps2Pw, NrOfPjControls)
        PvLineCopy(Pj1Tps3Pw, Pj2Tps3Pw, NrOfPjControls)

    End Sub
    Private Sub CopyMapPJMap2To1_Click(sender As Object, e As EventArgs) Handles CopyMapPJMap2To1.Click
        'It copies table #2 to table #1
        'Copy is performed in all three tables (tps 0%-33%, tps 34%-66% and tps 67%-100%)
        RpmLineCopy(Pj2Tps1Rpm, Pj1Tps1Rpm, NrOfPjControls)
        RpmLineCopy(Pj2Tps2Rpm, Pj1Tps2Rpm, NrOfPjControls)
        RpmLineCopy(Pj2Tps3Rpm, Pj1Tps3Rpm, NrOfPjControls)
        PvLineCopy(Pj2Tps1Pw, Pj1Tps1Pw, NrOfPjControls)
        PvLineCopy(Pj2Tps2Pw, Pj1Tps2Pw, NrOfPjControls)
        PvLineCopy(Pj2Tps3Pw, Pj1Tps3Pw, NrOfPjControls)
    End Sub

    Private Sub TpsEnable_CheckedChanged(sender As Object, e As EventArgs) Handles TpsEnable.CheckedChanged
        ' An exception at any step ends the handler through the empty Catch, so the steps after it
        ' keep their old state.
        Try
            If TpsEnable.Checked Then
                'Buttons
                ButtonCalibrateTpsClose.Enabled = True
                ButtonCalibrateTpsOpen.Enabled = True
                'Textbox
                TpsClose.Enabled = True
                TpsOpen.Enabled = True
                'Group box
                GroupBoxPj1Tps2.Visible = True
                GroupBoxPj1Tps1.Visible = True
                GroupBoxPj2Tps2.Visible = True
                GroupBoxPj2Tps1.Visible = True
                TctMode.Visible = True
                IgnMap3D.Visible = True
                ' Setting Checked raises IgnMap3D_CheckedChanged, which shows the ignition TPS
                ' groups, so enabling TPS also switches the ignition layout to three TPS sets.
                IgnMap3D.Checked = True
                'Chart
                ChartPj1Map.Series("TPS 34-66%").Enabled = True
                ChartPj1Map.Series("TPS 0-33%").Enabled = True
                ChartPj2Map.Series("TPS 34-66%").Enabled = True
                ChartPj2Map.Series("TPS 0-33%").Enabled = True
                'Panel
                PanelCopyUpDownPj1.Visible = True
                PanelCopyUpDownPj2.Visible = True
            Else
                'Buttons
                ButtonCalibrateTpsClose.Enabled = False
                ButtonCalibrateTpsOpen.Enabled = False
                'Textbox
                TpsClose.Enabled = False
                TpsOpen.Enabled = False
                'Group box
                GroupBoxPj1Tps2.Visible = False
                GroupBoxPj1Tps1.Visible = False
                GroupBoxPj2Tps2.Visible = False
                GroupBoxPj2Tps1.Visible = False
                TctMode.Visible = False
                IgnMap3D.Visible = False
                ' Unchecking raises IgnMap3D_CheckedChanged, which hides the ignition TPS groups
                ' and resets their titles and series names.
                IgnMap3D.Checked = False
                'Chart
                ChartPj1Map.Series("TPS 34-66%").Enabled = False
                ChartPj1Map.Series("TPS 0-33%").Enabled = False
                ChartPj2Map.Series("TPS 34-66%").Enabled = False
                ChartPj2Map.Series("TPS 0-33%").Enabled = False
                'Panel
                PanelCopyUpDownPj1.Visible = False
                PanelCopyUpDownPj2.Visible = False
            End If
Label_Exit:
        Catch
        End Try
    End Sub

    Private Sub IgnMap3D_CheckedChanged(sender As Object, e As EventArgs) Handles IgnMap3D.CheckedChanged
        Try
            If IgnMap3D.Checked Then
                'Group Press
                GroupBoxIgnMap1Tps1.Visible = True
                GroupBoxIgnMap1Tps2.Visible = True
                GroupBoxIgnMap2Tps1.Visible = True
                GroupBoxIgnMap2Tps2.Visible = True
                'Panel
                PanelCopyUPDownIgn1.Visible = True
                PanelCopyUPDownIgn2.Visible = True
                'Checkbox
                CheckBoxMap1Tps2.Visible = True
                CheckBoxMap1Tps1.Visible = True
                CheckBoxMap2Tps2.Visible = True
                CheckBoxMap2Tps1.Visible = True
                CheckBox3DChart.Visible = True
                'Group Window
                GroupBoxIgnMap1Tps3.Text = "TPS 100%"
                GroupBoxIgnMap2Tps3.Text = "TPS 100%"
                GroupBoxPj1Tps3.Text = "TPS 67-100%"
                GroupBoxPj2Tps3.Text = "TPS 67-100%"
                'Checkbox
                CheckBoxMap1Tps3.Text = "Map #1 / TPS 100%"
                CheckBoxMap2Tps3.Text = "Map #2 / TPS 100%"
                'Chart
                ChartIgnMap.Series(0).Name = "Map #1 / TPS 100%"
                ChartIgnMap.Series(3).Name = "Map #2 / TPS 100%"

            Else
                'Group Press
                GroupBoxIgnMap1Tps1.Visible = False
                GroupBoxIgnMap1Tps2.Visible = False
                GroupBoxIgnMap2Tps1.Visible = False
                GroupBoxIgnMap2Tps2.Visible = False
                'Panel
                PanelCopyUPDownIgn1.Visible = False
                PanelCopyUPDownIgn2.Visible = False
                'Checkbox
                CheckBoxMap1Tps2.Visible = False
                ' Each hidden checkbox is also unchecked, so none stays checked while it is out of
                ' view.
                CheckBoxMap1Tps2.Checked = False
                CheckBoxMap1Tps1.Visible = False
                CheckBoxMap1Tps1.Checked = False
                CheckBoxMap2Tps2.Visible = False
                CheckBoxMap2Tps2.Checked = False
                CheckBoxMap2Tps1.Visible = False
                CheckBoxMap2Tps1.Checked = False
                CheckBox3DChart.Visible = False
                'Group window
                GroupBoxIgnMap1Tps3.Text = ""
                GroupBoxIgnMap2Tps3.Text = ""
                GroupBoxPj1Tps3.Text = ""
                GroupBoxPj2Tps3.Text = ""
                'Checkbox
                CheckBoxMap1Tps3.Text = "Map #1"
                CheckBoxMap2Tps3.Text = "Map #2"
                'Chart
                ChartIgnMap.Series(0).Name = "Map #1"
                ChartIgnMap.Series(3).Name = "Map #2"
            End If

Label_Exit:
        Catch
        End Try
    End Sub

    Private Sub IgnMapSw_CheckedChanged_1(sender As Object, e As EventArgs)
        If IgnMapSw.Checked Then
            IgnMap.Enabled = False
        Else
            IgnMap.Enabled = True
        End If
    End Sub

    Private Sub PvMapSw_CheckedChanged_1(sender As Object, e As EventArgs) Handles PvMapSw.CheckedChanged
        If PvMapSw.Checked Then
            PvMap.Enabled = False
        Else
            PvMap.Enabled = True
        End If
    End Sub

#End Region

End Class
