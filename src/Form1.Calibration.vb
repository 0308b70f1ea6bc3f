' Builds the calibration editor and moves calibration data between the editor, .zee text files and
' the device's EEPROM. On load it lays out the rows of ignition, PV, power-jet and spark-energy
' map controls, then initialises and draws their charts. Calibration data leaves the editor as the
' string returned by device_mod.CollectCalibration and comes back through
' device_mod.ShowCalibration, whether the source is a file's "ED:" section or a full EEPROM read.
' Saving and programming both refuse to run while any device_mod.ControlRpmPoints flag equals 1.
' Programming and reading stop Timer1, disable the form's functions for the transfer, record
' failure in comErr, and confirm the result by reading it back.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents printDocument1 As New System.Drawing.Printing.PrintDocument
    Private pageSetupDialog1 As New PageSetupDialog

    ''' <summary>
    ''' Path of the last file chosen in either the Save or the Open dialog.
    ''' </summary>
    Private strFilename As String = ""
    Private cnt As Byte = 0
    Private rxData(256) As Byte
    ''' <summary>
    ''' Becomes True only as the last step of Form1_Load, after every map control and chart has been
    ''' created and drawn.
    ''' </summary>
    Public LoadInit As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    '---------------------------------------------------------------------------------------------------
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim x0 As Integer
        Dim y0 As Integer
        Dim draw As New ClassDrawMap

        ' Each ignition map box gets an rpm row at y0 = 15 and an angle row 20 pixels lower, at y
        ' = 35.
        x0 = 7
        y0 = 15

        '--------------------------------------------
        Ign1Tps3Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap1Tps3, x0, y0, NrOfIgnControls)
        Ign1Tps3Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap1Tps3, x0, y0 + 20, NrOfIgnControls)

        Ign1Tps2Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap1Tps2, x0, y0, NrOfIgnControls)
        Ign1Tps2Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap1Tps2, x0, y0 + 20, NrOfIgnControls)

        Ign1Tps1Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap1Tps1, x0, y0, NrOfIgnControls)
        Ign1Tps1Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap1Tps1, x0, y0 + 20, NrOfIgnControls)
        '--------------------------------------------
        Ign2Tps3Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap2Tps3, x0, y0, NrOfIgnControls)
        Ign2Tps3Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap2Tps3, x0, y0 + 20, NrOfIgnControls)

        Ign2Tps2Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap2Tps2, x0, y0, NrOfIgnControls)
        Ign2Tps2Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap2Tps2, x0, y0 + 20, NrOfIgnControls)

        Ign2Tps1Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxIgnMap2Tps1, x0, y0, NrOfIgnControls)
        Ign2Tps1Angle = MapControlMod.CreateMapLine("angle", GroupBoxIgnMap2Tps1, x0, y0 + 20, NrOfIgnControls)
        '--------------------------------------------
        x0 = 7
        y0 = 31

        draw.DrawPointLabel(GroupBoxPvMap1, x0 - 3, (y0 - 18) + 1, NrOfPvControls)
        Pv1Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPvMap1, x0, y0, NrOfPvControls)
        Pv1Angle = MapControlMod.CreateMapLine("pv", GroupBoxPvMap1, x0, y0 + 20, NrOfPvControls)

        draw.DrawPointLabel(GroupBoxPvMap2, x0 - 3, (y0 - 18) + 1, NrOfPvControls)
        Pv2Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPvMap2, x0, y0, NrOfPvControls)
        Pv2Angle = MapControlMod.CreateMapLine("pv", GroupBoxPvMap2, x0, y0 + 20, NrOfPvControls)
        '--------------------------------------------
        x0 = 7
        y0 = 31
        draw.DrawPointLabel(GroupBoxPj1Tps3, x0 - 3, (y0 - 18) + 1, NrOfPjControls)
        Pj1Tps3Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPj1Tps3, x0, y0, NrOfPjControls)
        Pj1Tps3Pw = MapControlMod.CreateMapLine("pv", GroupBoxPj1Tps3, x0, y0 + 20, NrOfPjControls)

        draw.DrawPointLabel(GroupBoxPj1Tps2, x0 - 3, (y0 - 18) + 1, NrOfPjControls)
        Pj1Tps2Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPj1Tps2, x0, y0, NrOfPjControls)
        Pj1Tps2Pw = MapControlMod.CreateMapLine("pv", GroupBoxPj1Tps2, x0, y0 + 20, NrOfPjControls)

        draw.DrawPointLabel(GroupBoxPj1Tps1, x0 - 3, (y0 - 18) + 1, NrOfPjControls)
        Pj1Tps1Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPj1Tps1, x0, y0, NrOfPjControls)
        Pj1Tps1Pw = MapControlMod.CreateMapLine("pv", GroupBoxPj1Tps1, x0, y0 + 20, NrOfPjControls)
        '--------------------------------------------
        x0 = 7
        y0 = 31
        draw.DrawPointLabel(GroupBoxPj2Tps3, x0 - 3, (y0 - 18) + 1, NrOfPjControls)
        Pj2Tps3Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPj2Tps3, x0, y0, NrOfPjControls)
        Pj2Tps3Pw = MapControlMod.CreateMapLine("pv", GroupBoxPj2Tps3, x0, y0 + 20, NrOfPjControls)

        draw.DrawPointLabel(GroupBoxPj2Tps2, x0 - 3, (y0 - 18) + 1, NrOfPjControls)
        Pj2Tps2Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPj2Tps2, x0, y0, NrOfPjControls)
        Pj2Tps2Pw = MapControlMod.CreateMapLine("pv", GroupBoxPj2Tps2, x0, y0 + 20, NrOfPjControls)

        draw.DrawPointLabel(GroupBoxPj2Tps1, x0 - 3, (y0 - 18) + 1, NrOfPjControls)
        Pj2Tps1Rpm = MapControlMod.CreateMapLine("rpm", GroupBoxPj2Tps1, x0, y0, NrOfPjControls)
        Pj2Tps1Pw = MapControlMod.CreateMapLine("pv", GroupBoxPj2Tps1, x0, y0 + 20, NrOfPjControls)
        '--------------------------------------------
        Dim NudRpmL As System.Windows.Forms.NumericUpDown
        Dim NudPvL As System.Windows.Forms.NumericUpDown
        Dim x As Integer = 80
        Dim y As Integer = 40

        ' Spark-energy rows start further right at x = 80. The label row is at y = 22, the rpm row
        ' at y = 40 and the energy row 17 pixels lower at y = 57.
        draw.DrawPointLabel(GroupBoxSparkEnergy, x - 3, y - 18, NrOfSparkControls)
        SparkRpm = MapControlMod.CreateMapLine("rpm", GroupBoxSparkEnergy, x, y, NrOfSparkControls)
        SparkEnergy = MapControlMod.CreateMapLine("pv", GroupBoxSparkEnergy, x, y + 17, NrOfSparkControls)

        ' Loads default spark points: rpm 7000 + i * 1000 (8000 for point 1, 9000 for point 2, and
        ' so on) and energy 100. The energy limits 25..120 are set before the value, so 100 is
        ' always inside the range.
        For i As Integer = 1 To NrOfSparkControls
            NudRpmL = SparkRpm.Rpm(i)
            NudRpmL.Value = 7000 + i * 1000
            NudRpmL.Minimum = 1000

            NudPvL = SparkEnergy.Pv(i)
            NudPvL.Minimum = 25
            NudPvL.Maximum = 120
            NudPvL.Value = 100
        Next
        '--------------------------------------------
        ManageControls()

        '--------------------------------------------
        ChartMod.ChartInit()
        ChartPvMod.ChartPvInit()
        ChartPjMapMod.ChartPjInit()
        ChartSparkEnergyMod.ChartSparkEnergyInit()

        '--------------------------------------------
        ChartMod.DrawIgnChart1()
        ChartPvMod.DrawPvChart()
        ChartPjMapMod.DrawPjChart()
        ChartSparkEnergyMod.DrawSparkEnergyChart()

        initPageSetupDialog()

        LoadInit = True
    End Sub
    '---------------------------------------------------------------------------------------------------
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        Dim str As String
        Dim desc As String

        ' Format marker, written as the decimal text of DEVICE_CODE ("312"). Open accepts only files
        ' whose DC field parses to DEVICE_CODE.
        desc = CStr(DEVICE_CODE)

        ' The map checks run in a fixed order, so only the first map whose RPM-points flag is 1 is
        ' reported, and nothing is written.
        If device_mod.ControlRpmPointsMap1 = 1 Then
            MsgBox("Check RPM points in ignition map #1!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        If device_mod.ControlRpmPointsMap2 = 1 Then
            MsgBox("Check RPM points in ignition map #2!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        If device_mod.ControlRpmPointsPv1 = 1 Then
            MsgBox("Check RPM points in PV map #1!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        If device_mod.ControlRpmPointsPv2 = 1 Then
            MsgBox("Check RPM points in PV map #2!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        If device_mod.ControlRpmPointsPJ1 = 1 Then
            MsgBox("Check RPM points in Power Jet 1 map!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        If device_mod.ControlRpmPointsPJ2 = 1 Then
            MsgBox("Check RPM points in Power Jet 2 map!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        If device_mod.ControlRpmSparkEnergy = 1 Then
            MsgBox("Check RPM points in Spark Energy map!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        Try
            ' Each header field ends with a space and a CRLF. Open relies on that trailing space
            ' to find where the DC value ends.
            str = "DN:" & DEVICE_NAME & " " & vbCrLf 'device name
            str += "DC:" + desc & " " & vbCrLf

            ' Pads the description in the text box itself to 16 characters, because Open reads
            ' exactly 16 characters after "D1:". For example, "ABC" (length 3) gets 13 spaces
            ' added.
            If TextBoxDescription.Text.Length < 16 Then
                For i As UInt32 = TextBoxDescription.Text.Length + 1 To 16
                    TextBoxDescription.Text += " "
                Next
            End If
            str += "D1:" + TextBoxDescription.Text & vbCrLf

            ' Clears the selection and moves focus away so the padded text box does not stay
            ' highlighted.
            TextBoxDescription.Select(0, 0)
            IgnMapSw.Focus()
            '--------------------------------------------------
            str += "ED:" + device_mod.CollectCalibration()
            If str = Nothing Then
                MsgBox("Nothing to save!", MsgBoxStyle.OkOnly, "Error!")
                Exit Sub
            End If

            With SaveFileDialog1
                .DefaultExt = "zee"
                .FileName = "*.zee"
                .Filter = "*.zee|*.zee"
                .FilterIndex = 1
                .InitialDirectory = ""
                .OverwritePrompt = True
                .Title = "Save zee File"
                .RestoreDirectory = True
            End With

            If (SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                strFilename = SaveFileDialog1.FileName
                ' Passing False to the StreamWriter replaces any existing file content instead of
                ' appending to it. Any exception in the Try block, including a write failure,
                ' shows only the generic error box.
                Dim objReader As New System.IO.StreamWriter(strFilename, False) 'create an overwrite the file
                objReader.Write(str)
                objReader.Close()
            End If
        Catch
            MsgBox("Error!", MsgBoxStyle.OkOnly, "Error!")
        End Try
    End Sub

    '---------------------------------------------------------------------------------------------------
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim StartPosDesc As UInt32
        Dim LenDesc As UInt32
        Dim StartPosDev As UInt32
        Dim str As String = ""
        Dim str2 As String
        '--------------------------------------------
        ' Displays an OpenFileDialog so the user can select a .zee file.  
        OpenFileDialog1.FileName = "*.zee"
        With OpenFileDialog1
            .Filter = "*.zee|*.zee"
            .FilterIndex = 1
            .InitialDirectory = ""
            .Title = "Open .zee File"
            .RestoreDirectory = True
        End With

        ' If the dialog is cancelled, str stays empty. An empty file leaves it empty too, and both
        ' cases exit just below.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFilename = OpenFileDialog1.FileName
            Dim objReader As New System.IO.StreamReader(strFilename)
            str = objReader.ReadToEnd
            objReader.Close()
        End If
        '--------------------------------------------
        ' No file selected.
        If str.Length = 0 Then
            Exit Sub
        End If

        Try
            ' A file starting with "00:" uses the older layout. Its "01:" field must equal
            ' DEVICE_NAME, and then ConvertOldZee takes the whole text, so none of the
            ' newer-format parsing below runs.
            If str.Substring(0, 3) = "00:" Then ' Check leading string
                StartPosDesc = GetDataPosition(str, "01:", 0) ' Get the starting position of the data read.
                LenDesc = GetDataLength(str, StartPosDesc) 'Get length of data read.
                str2 = str.Substring(StartPosDesc, LenDesc)

                If str2 <> DEVICE_NAME Then
                    MsgBox("Incompatible data!", MsgBoxStyle.OkOnly, "Error!")
                    Exit Sub
                End If
                device_mod.ConvertOldZee(str)
                Exit Sub
            Else
                StartPosDev = 0
                ' Scans one character at a time for the first "DC:". If no marker exists,
                ' Substring runs past the end of the text and throws, and the Catch reports
                ' incompatible data.
                Do While str.Substring(StartPosDev, 3) <> "DC:"
                    StartPosDev += 1
                Loop
                StartPosDev += 3

                ' Measures the DC value up to the next space. With the Save layout "DC:312 ", this
                ' gives a length of 3.
                LenDesc = 0
                Do While str.Substring(StartPosDev + LenDesc, 1) <> " "
                    LenDesc += 1
                Loop
            End If
        Catch
            MsgBox("Incompatible data!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End Try

        ' The DC value must be a number equal to the marker written by Save; an empty or
        ' non-numeric value is incompatible too.
        str2 = str.Substring(StartPosDev, LenDesc)

        If Not IsNumeric(str2) OrElse CDbl(str2) <> DEVICE_CODE Then
            MsgBox("Incompatible data!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If

        Try
            StartPosDev = 0
            ' Finds the first "D1:" the same way and takes exactly 16 characters as the
            ' description. A missing marker, or a description shorter than 16 characters, throws
            ' and is reported as incompatible.
            Do While str.Substring(StartPosDev, 3) <> "D1:"
                StartPosDev += 1
            Loop
            StartPosDev += 3

            TextBoxDescription.Text = str.Substring(StartPosDev, 16)

            IgnMapSw.Focus()
            '---------------------------------------------
            StartPosDev = 0
            ' Everything from just after the first "ED:" to the end of the text goes to
            ' ShowCalibration unchanged.
            Do While str.Substring(StartPosDev, 3) <> "ED:"
                StartPosDev += 1
            Loop
            StartPosDev += 3

            device_mod.ShowCalibration(str.Substring(StartPosDev, str.Length - StartPosDev))

        Catch
            MsgBox("Incompatible data!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End Try
    End Sub

    '---------------------------------------------------------------------------------------------------
    Private Sub ButtonProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProgram.Click
        Dim str As String
        Dim i As UInt32
        ' Byte buffer for the calibration image. Only indexes 0..598 are filled below.
        Dim arrValue(LAST_AVR_ADDR + 1440) As Byte
        Dim DataIn As String = ""

        ' With no connection, this jumps to end1, which skips the checks, the transfer and the
        ' status labels.
        If ftConnectStatus = 0 Then
            GoTo end1
        End If

        ' These checks mirror the Save checks. Failures jump to error2, before Timer1 or the form
        ' functions have been changed, so nothing needs restoring.
        If device_mod.ControlRpmPointsMap1 = 1 Then
            MsgBox("Check RPM points in ignition map #1!", MsgBoxStyle.OkOnly, "Error!")
            GoTo error2
        End If

        If device_mod.ControlRpmPointsMap2 = 1 Then
            MsgBox("Check RPM points in ignition map #2!", MsgBoxStyle.OkOnly, "Error!")
            GoTo error2
        End If

        If device_mod.ControlRpmPointsPv1 = 1 Then
            MsgBox("Check RPM points in PV map #1!", MsgBoxStyle.OkOnly, "Error!")
            GoTo error2
        End If

        If device_mod.ControlRpmPointsPv2 = 1 Then
            MsgBox("Check RPM points in PV map #2!", MsgBoxStyle.OkOnly, "Error!")
            GoTo error2
        End If

        If device_mod.ControlRpmPointsPJ1 = 1 Then
            MsgBox("Check RPM points in Power Jet 1 map!", MsgBoxStyle.OkOnly, "Error!")
            GoTo error2
        End If

        If device_mod.ControlRpmPointsPJ2 = 1 Then
            MsgBox("Check RPM points in Power Jet 2 map!", MsgBoxStyle.OkOnly, "Error!")
            GoTo error2
        End If

        If device_mod.ControlRpmSparkEnergy = 1 Then
            MsgBox("Check RPM points in Spark Energy map!", MsgBoxStyle.OkOnly, "Error!")
            GoTo error2
        End If

        '---------------------------------------------
        If ReadProtect.Visible = True Then
            AVR_SetAddress(WRITE_PROTECT_ADDR)
            If AVR_ReadEeprom() > 0 Then
                Dim dr As DialogResult
                dr = MsgBox("PDCI-15V is read protected. Keep read protection?", MsgBoxStyle.YesNo, "Read Protection")
                If dr = System.Windows.Forms.DialogResult.No Then
                    ReadProtect.Checked = False
                Else
                    ReadProtect.Checked = True
                End If
            End If
        End If
        '---------------------------------------------
        LabelRead.Text = "---"
        LabelRead.BackColor = System.Drawing.Color.Gainsboro
        ' Timer1 is stopped and the form functions are disabled while EEPROM traffic runs. Every
        ' path past this point reaches EnableAllFunctions(True) and Timer1.Enabled = True.
        Timer1.Enabled = False
        EnableAllFunctions(False)

        ProgressBar.Value = 0
        ProgressBar.Visible = True
        '---------------------------
        ' The description lives at DESCRIPTION_ADDR and is written before the calibration. It is then
        ' read back, and a mismatch aborts with comErr = 1 before any map data is written.
        WriteDescriptionToAvr(TextBoxDescription, DESCRIPTION_ADDR)
        If TextBoxDescription.Text <> ReadDescriptionFromAvr(DESCRIPTION_ADDR) Then
            comErr = 1
            GoTo error1
        End If
        '--------------------------------------------------
        DataIn = device_mod.CollectCalibration()
        ' Takes 599 two-character slices of the collected string (1198 characters), starting at
        ' character offset CALIBRATION_ADDR * 2, and converts each slice to a byte with
        ' ConvertStrToDec.
        For i = 0 To 598
            arrValue(i) = ConvertStrToDec(DataIn.Substring((i + CALIBRATION_ADDR) * 2, 2))
        Next

        '--------------------------------------------------
        LabelProgram.BackColor = System.Drawing.Color.Khaki
        LabelProgram.Text = "programming"
        WriteEep(arrValue, CALIBRATION_ADDR, LAST_AVR_ADDR, ProgressBar)
        ' A comErr of 1 at this point skips clearing protection and skips verification, so the
        ' status shows "error".
        If comErr = 1 Then
            GoTo error1
        End If
        '---------------------------------------------
        If ReadProtect.Visible = True Then
            AVR_SetAddress(WRITE_PROTECT_ADDR)
            AVR_WriteEeprom(0)
            AVR_ApplyNewSettings()
        End If
        '----------------------------------------------
        LabelProgram.BackColor = System.Drawing.Color.Gold
        LabelProgram.Text = "verifying"
        ' Lets the label change paint before the blocking read.
        Application.DoEvents()
        '----------------------------------------
        str = ReadEep(0, LAST_AVR_ADDR, ProgressBar)
        ' Verification compares the 1198-character span starting at offset 18 of the collected
        ' string with the same span of the read-back image, so the first 18 characters are not
        ' compared. The new settings are applied only if the spans match.
        If DataIn.Substring(18, 1198) = str.Substring(18, 1198) Then
            AVR_ApplyNewSettings()
        Else
            comErr = 1
        End If

error1:
        ' Green "ok" and salmon "error" depend only on comErr. Any other value leaves the label
        ' showing "verifying" or "programming".
        If comErr = 0 Then
            LabelProgram.BackColor = System.Drawing.Color.LightGreen
            LabelProgram.Text = "ok"
        End If

        If comErr = 1 Then
            LabelProgram.BackColor = System.Drawing.Color.Salmon
            LabelProgram.Text = "error"
        End If

        EnableAllFunctions(True)
end1:
        ProgressBar.Visible = False

        '-----------------------------------
        If ReadProtect.Visible = True Then
            If ReadProtect.Checked = True Then
                'Set read protection
                AVR_SetAddress(WRITE_PROTECT_ADDR)
                AVR_WriteEeprom(1)
                AVR_ApplyNewSettings()
            End If
        End If
        '---------------------------------------------------------
        Timer1.Enabled = True
error2:
        TextBoxDescription.Select(0, 0)
        IgnMapSw.Focus()
    End Sub
    '---------------------------------------------------------------------------------------------------
    Private Sub ButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRead.Click
        Dim DataIn As String = ""

        ' With no connection, this jumps to end1, where the functions are re-enabled and Timer1
        ' restarts.
        If ftConnectStatus = 0 Then
            GoTo end1
        End If

        LabelProgram.Text = "---"
        LabelProgram.BackColor = System.Drawing.Color.Gainsboro
        Timer1.Enabled = False
        EnableAllFunctions(False)

        ' A protected device is not read: the box is ticked and the routine jumps to error1, so
        ' the maps keep their current values.
        If ReadProtect.Visible = True Then
            AVR_SetAddress(WRITE_PROTECT_ADDR)
            If AVR_ReadEeprom() > 0 Then
                MsgBox("PDCI-15V is read protected!", MsgBoxStyle.OkOnly, "Read protected!")
                ReadProtect.Checked = True
                GoTo error1
            End If
            ReadProtect.Checked = False
        End If

        '---------------------------------------------------------
        Dim Description As String
        ' The description is read twice. If the two copies differ, the read is treated as a
        ' communication error.
        Description = ReadDescriptionFromAvr(DESCRIPTION_ADDR)
        If Description <> ReadDescriptionFromAvr(DESCRIPTION_ADDR) Then
            comErr = 1
            GoTo error3
        End If

        ProgressBar.Value = 0
        ProgressBar.Visible = True
        LabelRead.BackColor = System.Drawing.Color.Khaki
        LabelRead.Text = "reading"
        Application.DoEvents()

        ' Reads the whole EEPROM from address 0 to LAST_AVR_ADDR. A comErr of 1 right after the
        ' read skips verification.
        DataIn = ReadEep(0, LAST_AVR_ADDR, ProgressBar)
        If comErr = 1 Then
            GoTo error3
        End If

        '---------------------------------------------
        LabelRead.BackColor = System.Drawing.Color.Gold
        LabelRead.Text = "verifying"
        Application.DoEvents()

        ' A second full read must match the first exactly, or the data is rejected.
        If DataIn <> ReadEep(0, LAST_AVR_ADDR, ProgressBar) Then
            comErr = 1 'verification failed
        End If

error3:
        ' On error, control goes to error1, so the editor is not updated with data that may be
        ' bad. On success, it goes to error2 to display the data.
        If comErr = 1 Then
            LabelRead.BackColor = System.Drawing.Color.Salmon
            LabelRead.Text = "error"
            GoTo error1
        Else
            LabelRead.BackColor = System.Drawing.Color.LightGreen
            LabelRead.Text = "ok"
            GoTo error2
        End If

error2: 'Show and calculate new values
        ' Only this success path copies the description read from the device and the full EEPROM
        ' image into the editor.
        TextBoxDescription.Text = Description
        TextBoxDescription.Select(0, 0)
        '-------------------------------------------
        IgnMapSw.Focus()
        '-------------------------------------
        device_mod.ShowCalibration(DataIn)
end1:
error1:
        ' The common exit re-enables the form and restarts Timer1, whether the read succeeded,
        ' failed or was never started.
        EnableAllFunctions(True)
        ProgressBar.Visible = False
        Timer1.Enabled = True
    End Sub

End Class
