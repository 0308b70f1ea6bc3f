' Handles the form's chart toggles, a pair of opposing level-stop checkboxes, screen-capture
' printing, clearing the description and an ignition test button. Each ignition-map checkbox
' switches one ChartIgnMap series by fixed index and then redraws through DrawIgnChart1. The
' PV-map checkboxes switch series by name and do not redraw. Printing runs in a fixed order: a
' menu item selects a tab, printExecute captures the form into memoryImage, and the PrintPage
' handler stretches that bitmap into the page margins. Those margins are read from
' pageSetupDialog1, so its PageSettings must already have been set by initPageSetupDialog or the
' Page Setup item.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Ignition Plot"

    Private Sub CheckBox3DChart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3DChart.CheckedChanged
        ' Any error from the chart, such as having no chart area, is swallowed, so the checkbox
        ' can change without the 3D style following it.
        Try
            If CheckBox3DChart.Checked = True Then
                ChartIgnMap.ChartAreas(0).Area3DStyle.Enable3D = True
            Else
                ChartIgnMap.ChartAreas(0).Area3DStyle.Enable3D = False
            End If
        Catch
        End Try
    End Sub

    Private Sub CheckBoxMap1Tps3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMap1Tps3.CheckedChanged
        Try

            ' Within each map the checkboxes pair with series in reverse order: Map1 Tps3, Tps2
            ' and Tps1 drive series 0, 1 and 2, and Map2 Tps3, Tps2 and Tps1 drive series 3, 4 and
            ' 5.
            If CheckBoxMap1Tps3.Checked = True Then
                ChartIgnMap.Series(0).Enabled = True
            Else
                ChartIgnMap.Series(0).Enabled = False
            End If
            ' The redraw comes after the Enabled change so it sees the new visibility; an
            ' exception from DrawIgnChart1 is hidden by the Catch.
            DrawIgnChart1()
        Catch
        End Try
    End Sub

    Private Sub CheckBoxMap1Tps2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMap1Tps2.CheckedChanged
        Try

            If CheckBoxMap1Tps2.Checked = True Then
                ChartIgnMap.Series(1).Enabled = True
            Else
                ChartIgnMap.Series(1).Enabled = False
            End If
            DrawIgnChart1()
        Catch
        End Try
    End Sub

    Private Sub CheckBoxMap1Tps1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMap1Tps1.CheckedChanged
        Try

            If CheckBoxMap1Tps1.Checked = True Then
                ChartIgnMap.Series(2).Enabled = True
            Else
                ChartIgnMap.Series(2).Enabled = False
            End If
            DrawIgnChart1()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Map2 series start at index 3, after the three Map1 series.
    ''' </summary>
    Private Sub CheckBoxMap2Tps3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMap2Tps3.CheckedChanged
        Try

            If CheckBoxMap2Tps3.Checked = True Then
                ChartIgnMap.Series(3).Enabled = True
            Else
                ChartIgnMap.Series(3).Enabled = False
            End If
            DrawIgnChart1()
        Catch
        End Try
    End Sub

    Private Sub CheckBoxMap2Tps2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMap2Tps2.CheckedChanged
        Try

            If CheckBoxMap2Tps2.Checked = True Then
                ChartIgnMap.Series(4).Enabled = True
            Else
                ChartIgnMap.Series(4).Enabled = False
            End If
            DrawIgnChart1()
        Catch
        End Try
    End Sub


    Private Sub CheckBoxMap2Tps1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMap2Tps1.CheckedChanged
        Try

            If CheckBoxMap2Tps1.Checked = True Then
                ChartIgnMap.Series(5).Enabled = True
            Else
                ChartIgnMap.Series(5).Enabled = False
            End If
            DrawIgnChart1()
        Catch
        End Try
    End Sub


#End Region

#Region "PV Map"

    Private Sub CheckBoxPvMap1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPvMap1.CheckedChanged
        Try
            If CheckBoxPvMap1.Checked = True Then
                ' The series is looked up by its name, so a renamed series makes this throw, and
                ' the Catch leaves the toggle with no effect.
                ChartPvMap.Series("PV Map #1").Enabled = True
            Else
                ChartPvMap.Series("PV Map #1").Enabled = False
            End If
        Catch
        End Try
    End Sub

    Private Sub CheckBoxPvMap2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPvMap2.CheckedChanged
        Try
            If CheckBoxPvMap2.Checked = True Then
                ChartPvMap.Series("PV Map #2").Enabled = True
            Else
                ChartPvMap.Series("PV Map #2").Enabled = False
            End If
        Catch
        End Try
    End Sub

#End Region

#Region "Misc"

    Private Sub IgnMapSw_CheckedChanged_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles IgnMapSw.CheckedChanged
        ' IgnMap can be used only while IgnMapSw is unchecked.
        If (IgnMapSw.Checked) Then
            IgnMap.Enabled = False
        Else
            IgnMap.Enabled = True
        End If
    End Sub

    Private Sub LowLevelStop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowLevelStop.CheckedChanged


        ' The two boxes are kept opposite. Setting the other box raises its CheckedChanged, which
        ' then assigns this box the value it already holds, so no further event fires and the pair
        ' settles after one round.
        If (LowLevelStop.Checked = True) Then
            HighLevelStop.Checked = False

        Else
            HighLevelStop.Checked = True
        End If

    End Sub

    Private Sub HighLevelStop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighLevelStop.CheckedChanged


        If (HighLevelStop.Checked = True) Then
            LowLevelStop.Checked = False
        Else
            LowLevelStop.Checked = True
        End If
    End Sub

    Private Sub CaptureScreen()
        ' Copies the screen area under the form's outer bounds, including the title bar and
        ' borders, into memoryImage at 1:1, so anything lying over the form at that moment is
        ' captured too.
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        ' The previous capture is disposed before it is replaced, so repeated prints don't keep
        ' old bitmaps.
        If Me.memoryImage IsNot Nothing Then Me.memoryImage.Dispose()
        ' The screen Graphics is used only to give the new bitmap its resolution, and it is
        ' released right after.
        Me.memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        myGraphics.Dispose()
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
    End Sub

    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument1.PrintPage

        ' The image is stretched to fill the area inside the margins, and its aspect ratio is not
        ' kept. With 1100 x 850 landscape bounds and 100 on every side, it is drawn at 900 x 650
        ' from (100, 100). The page is always landscape, so its width is the longer side of the
        ' bounds (Mono's PageBounds stay portrait).
        Dim pageWidth As Integer = Math.Max(e.PageBounds.Width, e.PageBounds.Height)
        Dim pageHeight As Integer = Math.Min(e.PageBounds.Width, e.PageBounds.Height)
        ' memoryImage must already hold a capture, and printExecute takes one before Print is
        ' called.
        e.Graphics.DrawImage(Me.memoryImage, e.PageSettings.Margins.Left, e.PageSettings.Margins.Top, pageWidth - e.PageSettings.Margins.Left - e.PageSettings.Margins.Right, pageHeight - e.PageSettings.Margins.Top - e.PageSettings.Margins.Bottom)
    End Sub

    Private Sub initPageSetupDialog()
        ' A fresh default PageSettings gives printExecute Margins to read, even if Page Setup is
        ' never opened.
        pageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings()
    End Sub

    Private Sub printExecute()

        ' Focus moves off the active control, the form is repainted and pending events (the new
        ' tab's painting, the menu's closing) run before capture, so the screenshot shows the new
        ' tab fully drawn and no menu.
        IgnMapSw.Focus()
        Me.Refresh()
        Application.DoEvents()
        CaptureScreen()
        ' The capture is taken before the print dialog opens, so the dialog does not appear in the
        ' image.
        If (PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            printDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is forced whatever the printer's default is, which matches PrintPage
            ' treating the longer side as the width.
            printDocument1.DefaultPageSettings.Landscape = True
            ' Only the margins are carried over from Page Setup; other choices made in that
            ' dialog, such as paper size, are not.
            printDocument1.DefaultPageSettings.Margins = pageSetupDialog1.PageSettings.Margins
            printDocument1.Print()
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click

        ' Each opening starts from a new default PageSettings. Margins picked earlier are
        ' therefore not shown again, and they are lost even if this dialog is cancelled.
        pageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings()
        pageSetupDialog1.PageSettings.Landscape = True
        pageSetupDialog1.AllowOrientation = False
        pageSetupDialog1.ShowDialog()
    End Sub

    Private Sub PrintIgnitionMapsToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintIgnitionMapsToolStripMenuItem1.Click
        ' The tab is switched first so that printExecute's repaint and DoEvents draw this tab
        ' before the capture.
        TabControl1.SelectedTab = TabIgnMap1
        printExecute()
    End Sub

    Private Sub PrintPVMapsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPVMapsToolStripMenuItem.Click
        TabControl1.SelectedTab = TabPVMaps
        printExecute()
    End Sub

    Private Sub PrintPowerJetToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPowerJetToolStripMenuItem.Click
        TabControl1.SelectedTab = TabPowerJet
        printExecute()
    End Sub

    Private Sub PrintMiscToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintMiscToolStripMenuItem.Click
        TabControl1.SelectedTab = TabMisc
        printExecute()
    End Sub

    Private Sub TextBoxDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDescription.Click

        ' Clicking an empty box does nothing. With text present, OK clears it and Cancel keeps it.
        If TextBoxDescription.Text.Length > 0 Then
            Dim ans As DialogResult
            ' MsgBox returns a MsgBoxResult; its Ok value equals DialogResult.OK, so the cast
            ' compares correctly.
            ans = CType(MsgBox("New Description?", MsgBoxStyle.OkCancel, " "), DialogResult)
            If (ans = Windows.Forms.DialogResult.OK) Then
                TextBoxDescription.Text = ""
            End If
        End If
    End Sub
#End Region

#Region "Test Buttons"

    Private Sub ButtonIgnitionTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonIgnitionTest.Click
        ' The button only forwards the fixed argument 0 to AVR_SendCommand.
        Call AVR_SendCommand(0)
    End Sub



#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is disposed only on an explicit Dispose and not from finalization. The
            ' Finally makes the base disposal run even if this step throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
