''' <summary>
''' Moves a calibration image of bytes 0 to 607 between the device and the controls on Form1, and
''' checks the rpm axes that the user has entered. ShowCalibration reads a string with two
''' characters per byte at fixed offsets, scales each field into its control and ends with
''' TakeShownValues. CollectCalibration first calls TakeShownValues and then appends the same fields
''' in address order with the inverse scaling. ConvertOldZee fills the same controls from a tagged
''' text format instead. The ControlRpmPoints functions then read those controls and return 1 when
''' an rpm axis does not rise strictly from point to point.
''' </summary>
Module device_mod
    '-----------------------------------------
    ' Device Info
    '-----------------------------------------
    Public Const DEVICE_NAME As String = "PDCI-15V"
    ''' <summary>
    ''' CollectCalibration writes this as the first two-byte field, at addresses 0 and 1, of every
    ''' image it builds.
    ''' </summary>
    Public Const DEVICE_CODE As UInt16 = 312

    '-----------------------------------------
    ' Parameter Address
    '-----------------------------------------
    Public Const DESCRIPTION_ADDR As UInt16 = 1008
    ''' <summary>
    ''' This is the same address as STATIC_ANGLE_ADDR, the first field that ShowCalibration
    ''' displays. The string that ShowCalibration reads still starts at address 0, so each offset
    ''' there is the address times two.
    ''' </summary>
    Public Const CALIBRATION_ADDR As UInt16 = 9

    ''' <summary>
    ''' Addresses are byte offsets into the image. The gap to the next constant gives each field's
    ''' width, so 0 to 3 leaves three bytes here.
    ''' </summary>
    Public Const DEVICE_VER_ADDR As UInt16 = 0
    Public Const SOFTWARE_VER_ADDR As UInt16 = 3
    ''' <summary>
    ''' 9 to 11 makes the static angle two bytes wide. It is stored in tenths, so 12.5 degrees is
    ''' stored as 125.
    ''' </summary>
    Public Const STATIC_ANGLE_ADDR As UInt16 = 9
    ''' <summary>
    ''' Rev limit is one byte in hundreds of rpm, so 120 means 12000 rpm. Delay compensation, at the
    ''' next address, is one byte in tens.
    ''' </summary>
    Public Const REV_LIMIT_ADDR As UInt16 = 11
    Public Const DELAY_COMP_ADDR As UInt16 = 12
    Public Const PULSE_PER_REV_ADDR As UInt16 = 13
    Public Const SETTING_NR_ADDR As UInt16 = 14
    ''' <summary>
    ''' 15 to 105 is 90 bytes: three blocks of fifteen two-byte angles. The first block gets a copy
    ''' of map 1, the second map 1 and the third map 2, so TPS1 map 1 is read at 45 (15 + 30) and
    ''' map 2 at 75. The TPS2 and TPS3 groups at 105 and 195 follow the same pattern.
    ''' </summary>
    Public Const ANGLE_TPS1_ADDR As UInt16 = 15
    Public Const ANGLE_TPS2_ADDR As UInt16 = 105
    Public Const ANGLE_TPS3_ADDR As UInt16 = 195
    ''' <summary>
    ''' 285 to 330 is 45 bytes: three blocks of fifteen single rpm bytes in hundreds, with the same
    ''' copy-first order (285 copy, 300 map 1, 315 map 2). The TPS2 and TPS3 groups follow at 330
    ''' and 375.
    ''' </summary>
    Public Const REV_TPS1_ADDR As UInt16 = 285
    Public Const REV_TPS2_ADDR As UInt16 = 330
    Public Const REV_TPS3_ADDR As UInt16 = 375
    ''' <summary>
    ''' Three bytes, 420 to 422: a copy of the map 1 point count, then map 1, then map 2.
    ''' ShowCalibration reads only 421 and 422.
    ''' </summary>
    Public Const NR_IGN_POINTS_ADDR As UInt16 = 420
    Public Const TPS_ENABLE_ADDR As UInt16 = 423
    ''' <summary>
    ''' TPS minimum and maximum are two bytes each, at 424 and 426. Both are stored unscaled.
    ''' </summary>
    Public Const TPS_MIN_ADDR As UInt16 = 424
    Public Const TPS_MAX_ADDR As UInt16 = 426
    ''' <summary>
    ''' 428 to 452 is 24 bytes: three TPS blocks of eight rpm bytes each, with no copy block.
    ''' PJ1_PW_ADDR repeats this shape for pulse widths, which are stored unscaled.
    ''' </summary>
    Public Const PJ1_REV_ADDR As UInt16 = 428
    Public Const PJ1_PW_ADDR As UInt16 = 452
    Public Const PJ2_REV_ADDR As UInt16 = 476
    Public Const PJ2_PW_ADDR As UInt16 = 500
    Public Const SHIFT_LIGHT_ADDR As UInt16 = 524
    Public Const QUICK_SHIFT_ADDR As UInt16 = 525
    Public Const SMART_SHIFT_ADDR As UInt16 = 526
    Public Const TCT_MODE_ADDR As UInt16 = 527
    Public Const IGN_MAP_SW_ADDR As UInt16 = 528
    ''' <summary>
    ''' One byte in tenths. ShowCalibration reads it through the signed converter and divides by 10,
    ''' and CollectCalibration multiplies by 10 before writing.
    ''' </summary>
    Public Const ADVANCE_ADDR As UInt16 = 529
    Public Const PV_SETTING_NR_ADDR As UInt16 = 530
    ''' <summary>
    ''' Valve close and open positions are two bytes each, at 531 and 533. They are unscaled.
    ''' </summary>
    Public Const PV_CLOSE_ADDR As UInt16 = 531
    Public Const PV_OPEN_ADDR As UInt16 = 533
    Public Const DIF_ANGLE_ADDR As UInt16 = 535
    Public Const POWERUP_ADDR As UInt16 = 536
    ''' <summary>
    ''' Three bytes, 537 to 539, in the copy-first order: a copy of the valve map 1 count, then map
    ''' 1 at 538, then map 2 at 539.
    ''' </summary>
    Public Const PV_NR_POINTS_ADDR As UInt16 = 537
    ''' <summary>
    ''' Three blocks of eight unscaled bytes: 540 copy, 548 valve map 1, 556 valve map 2.
    ''' PV_REV_ADDR repeats this at 564, 572 and 580 with rpm in hundreds.
    ''' </summary>
    Public Const PV_ANGLE_ADDR As UInt16 = 540
    Public Const PV_REV_ADDR As UInt16 = 564
    Public Const PV_REMOTE_ADDR As UInt16 = 588
    Public Const STOP_SW_ADDR As UInt16 = 589
    ''' <summary>
    ''' Eight spark energy bytes, unscaled, at 590 to 597, followed by eight rpm bytes in hundreds
    ''' at 598 to 605.
    ''' </summary>
    Public Const SPARK_MAP_ADDR As UInt16 = 590
    Public Const IGN_MAP_3D_ENABLE_ADDR As UInt16 = 606
    Public Const PJ_INVERT_POLARITY_ADDR As UInt16 = 607
    ''' <summary>
    ''' This is one past PJ_INVERT_POLARITY_ADDR at 607, so it equals the number of bytes, 0 to 607,
    ''' that CollectCalibration produces and ShowCalibration reads.
    ''' </summary>
    Public Const LAST_AVR_ADDR As UInt16 = 608
    ''' <summary>
    ''' Both this address and DESCRIPTION_ADDR lie above 607, outside the image that this module
    ''' builds or reads.
    ''' </summary>
    Public Const WRITE_PROTECT_ADDR As UInt16 = 1007

    ''' <summary>
    ''' Fills Angle(1) to Angle(NrOfControls) from consecutive two-byte values starting at byte
    ''' addr. Value i takes four characters at offset (addr + 2i) * 2 and is divided by 10. Example:
    ''' with addr 45 and i = 1 it reads characters 94 to 97, and a stored 125 shows as 12.5. A value
    ''' outside the control's Minimum and Maximum, or a string that is too short, throws, and
    ''' ShowCalibration catches it.
    ''' </summary>
    Private Sub ShowAngleArray(ByVal array As ClassDrawMap, ByVal NrOfControls As Integer, ByVal addr As UInt16, ByVal dString As String)
        With array
            Dim Ctrl As NumericUpDown
            For i As Byte = 0 To NrOfControls - 1
                Ctrl = .Angle(i + 1)
                ' Value is assigned directly, not Text, so the range check happens here and an
                ' out-of-range point stops the whole display at this control.
                Ctrl.Value = Convert16StrToDec(dString.Substring((addr + i * 2) * 2, 4)) / 10
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reads one byte per point at offset (addr + i) * 2, two characters wide, and multiplies it by
    ''' 100. Example: with addr 300 and i = 2 it reads characters 604 to 605, and a stored 35 shows
    ''' as 3500 rpm.
    ''' </summary>
    Private Sub ShowRpmArray(ByVal array As ClassDrawMap, ByVal NrOfControls As Integer, ByVal addr As UInt16, ByVal dString As String)
        With array
            Dim Ctrl As NumericUpDown
            For i As Byte = 0 To NrOfControls - 1
                Ctrl = .Rpm(i + 1)
                Ctrl.Value = ConvertStrToDec(dString.Substring((addr + i) * 2, 2)) * 100
            Next
        End With
    End Sub

    ''' <summary>
    ''' Uses the same one-byte layout as ShowRpmArray but does no scaling. It serves pulse widths,
    ''' valve angles and spark energy, which all expose their controls through Pv.
    ''' </summary>
    Private Sub ShowPercentArray(ByVal array As ClassDrawMap, ByVal NrOfControls As Integer, ByVal addr As UInt16, ByVal dString As String)
        With array
            Dim Ctrl As NumericUpDown
            For i As Byte = 0 To NrOfControls - 1
                Ctrl = .Pv(i + 1)
                Ctrl.Value = ConvertStrToDec(dString.Substring((addr + i) * 2, 2))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Each offset is the address times two, so dataString must start at address 0 and be at least
    ''' 1216 characters long (the last read ends at byte 607). Only the second and third block of
    ''' each copy-first group are read, for example angles at 45 and 75 but never 15, and the point
    ''' counts at 421/422 and 538/539. Single-byte flags go into Checked, where any nonzero value
    ''' becomes True. The scaling is the inverse of CollectCalibration: rpm times 100, delay times
    ''' 10, angles and advance divided by 10.
    ''' </summary>
    Public Sub ShowCalibration(ByVal dataString As String)
        ' The whole sequence is one Try. The first field that throws stops the rest, so controls
        ' before it show the new data while those after it keep their previous contents.
        Try
            ' addr = 9
            Form1.StaticAngle.Text = Convert16StrToDec(dataString.Substring(18, 4)) / 10
            ' addr = 11
            Form1.RevLimit.Text = ConvertStrToDec(dataString.Substring(22, 2)) * 100
            ' addr = 12
            Form1.DelayComp.Text = ConvertStrToDec(dataString.Substring(24, 2)) * 10
            ' addr=13
            Form1.PulsesPerRev.Text = ConvertStrToDec(dataString.Substring(26, 2))
            ' addr=14
            Form1.IgnMap.Text = ConvertStrToDec(dataString.Substring(28, 2))
            ' Ign TPS1 MAP1 - addr 45
            ShowAngleArray(Form1.Ign1Tps1Angle, Form1.NrOfIgnControls, 45, dataString)
            ' Ign TPS1 MAP2 - addr 75
            ShowAngleArray(Form1.Ign2Tps1Angle, Form1.NrOfIgnControls, 75, dataString)
            ' Ign TPS2 MAP1 - addr 135
            ShowAngleArray(Form1.Ign1Tps2Angle, Form1.NrOfIgnControls, 135, dataString)
            ' Ign TPS2 MAP2 - addr 165
            ShowAngleArray(Form1.Ign2Tps2Angle, Form1.NrOfIgnControls, 165, dataString)
            ' Ign TPS3 MAP1 - addr 225
            ShowAngleArray(Form1.Ign1Tps3Angle, Form1.NrOfIgnControls, 225, dataString)
            ' Ign TPS3 MAP2 - addr 255
            ShowAngleArray(Form1.Ign2Tps3Angle, Form1.NrOfIgnControls, 255, dataString)

            ' Ign rpm TPS1 MAP1 - addr 300
            ShowRpmArray(Form1.Ign1Tps1Rpm, Form1.NrOfIgnControls, 300, dataString)
            ' Ign rpm TPS1 MAP2 - addr 315
            ShowRpmArray(Form1.Ign2Tps1Rpm, Form1.NrOfIgnControls, 315, dataString)
            ' Ign rpm TPS2 MAP1 - addr 345
            ShowRpmArray(Form1.Ign1Tps2Rpm, Form1.NrOfIgnControls, 345, dataString)
            ' Ign rpm TPS2 MAP2 - addr 360
            ShowRpmArray(Form1.Ign2Tps2Rpm, Form1.NrOfIgnControls, 360, dataString)
            ' Ign rpm TPS3 MAP1 - addr 390
            ShowRpmArray(Form1.Ign1Tps3Rpm, Form1.NrOfIgnControls, 390, dataString)
            ' Ign rpm TPS3 MAP2 - addr 405
            ShowRpmArray(Form1.Ign2Tps3Rpm, Form1.NrOfIgnControls, 405, dataString)
            ' addr=421
            Form1.NrIgnPointsMap1.Text = ConvertStrToDec(dataString.Substring(842, 2))
            ' addr=422
            Form1.NrIgnPointsMap2.Text = ConvertStrToDec(dataString.Substring(844, 2))
            ' addr=423
            Form1.TpsEnable.Checked = ConvertStrToDec(dataString.Substring(846, 2))
            ' addr=424
            Form1.TpsClose.Text = Convert16StrToDec(dataString.Substring(848, 4))
            ' addr=426
            Form1.TpsOpen.Text = Convert16StrToDec(dataString.Substring(852, 4))
            ' Pj1 rpm TPS1 - addr 428
            ShowRpmArray(Form1.Pj1Tps1Rpm, Form1.NrOfPjControls, 428, dataString)
            ' Pj1 rpm TPS2 - addr 436
            ShowRpmArray(Form1.Pj1Tps2Rpm, Form1.NrOfPjControls, 436, dataString)
            ' Pj1 rpm TPS3 - addr 444
            ShowRpmArray(Form1.Pj1Tps3Rpm, Form1.NrOfPjControls, 444, dataString)
            ' Pj1 pulse width TPS1 - addr 452
            ShowPercentArray(Form1.Pj1Tps1Pw, Form1.NrOfPjControls, 452, dataString)
            ' Pj1 pulse width TPS2 - addr 460
            ShowPercentArray(Form1.Pj1Tps2Pw, Form1.NrOfPjControls, 460, dataString)
            ' Pj1 pulse width TPS3 - addr 468
            ShowPercentArray(Form1.Pj1Tps3Pw, Form1.NrOfPjControls, 468, dataString)
            ' Pj2 rpm TPS1 - addr 476
            ShowRpmArray(Form1.Pj2Tps1Rpm, Form1.NrOfPjControls, 476, dataString)
            ' Pj2 rpm TPS2 - addr 484
            ShowRpmArray(Form1.Pj2Tps2Rpm, Form1.NrOfPjControls, 484, dataString)
            ' Pj2 rpm TPS3 - addr 492
            ShowRpmArray(Form1.Pj2Tps3Rpm, Form1.NrOfPjControls, 492, dataString)
            ' Pj2 pulse width TPS1 - addr 500
            ShowPercentArray(Form1.Pj2Tps1Pw, Form1.NrOfPjControls, 500, dataString)
            ' Pj2 pulse width TPS2 - addr 508
            ShowPercentArray(Form1.Pj2Tps2Pw, Form1.NrOfPjControls, 508, dataString)
            ' Pj2 pulse width TPS3 - addr 516
            ShowPercentArray(Form1.Pj2Tps3Pw, Form1.NrOfPjControls, 516, dataString)
            ' addr=524
            Form1.ShiftLight.Text = ConvertStrToDec(dataString.Substring(1048, 2)) * 100
            ' addr=525
            Form1.ShiftKillTime.Text = ConvertStrToDec(dataString.Substring(1050, 2))
            ' addr=526
            Form1.SmartShift.Checked = ConvertStrToDec(dataString.Substring(1052, 2))
            ' addr=527
            Form1.TctMode.Checked = ConvertStrToDec(dataString.Substring(1054, 2))
            ' addr=528
            Form1.IgnMapSw.Checked = ConvertStrToDec(dataString.Substring(1056, 2))
            ' addr=529
            Form1.Advance.Text = ConvertStrToSignedDec(dataString.Substring(1058, 2)) / 10
            ' addr=530
            Form1.PvMap.Text = ConvertStrToDec(dataString.Substring(1060, 2))
            ' addr=531
            Form1.PvClosePosition.Text = Convert16StrToDec(dataString.Substring(1062, 4))
            ' addr=533
            Form1.PvOpenPosition.Text = Convert16StrToDec(dataString.Substring(1066, 4))
            ' addr=535
            Form1.PvDeviation.Text = ConvertStrToDec(dataString.Substring(1070, 2))
            ' addr=536
            Form1.PowerUpTest.Checked = ConvertStrToDec(dataString.Substring(1072, 2))
            ' addr=538
            Form1.PvMap1Points.Text = ConvertStrToDec(dataString.Substring(1076, 2))
            ' addr=539
            Form1.PvMap2Points.Text = ConvertStrToDec(dataString.Substring(1078, 2))
            ' Pv1 Angle - addr 548
            ShowPercentArray(Form1.Pv1Angle, Form1.NrOfPvControls, 548, dataString)
            ' Pv2 Angle - addr 556
            ShowPercentArray(Form1.Pv2Angle, Form1.NrOfPvControls, 556, dataString)
            ' Pv1 rpm- addr 572
            ShowRpmArray(Form1.Pv1Rpm, Form1.NrOfPvControls, 572, dataString)
            ' Pv2 rpm- addr 580
            ShowRpmArray(Form1.Pv2Rpm, Form1.NrOfPvControls, 580, dataString)
            ' addr=588
            Form1.PvMapSw.Checked = ConvertStrToDec(dataString.Substring(1176, 2))
            ' addr=589
            Form1.HighLevelStop.Checked = ConvertStrToDec(dataString.Substring(1178, 2))
            ' Spark energy - addr 590
            ShowPercentArray(Form1.SparkEnergy, Form1.NrOfSparkControls, 590, dataString)
            ' Spark rpm - addr 598
            ShowRpmArray(Form1.SparkRpm, Form1.NrOfSparkControls, 598, dataString)
            ' addr=606
            Form1.IgnMap3D.Checked = ConvertStrToDec(dataString.Substring(1212, 2))
            ' addr=607
            Form1.PJInvertPolarity.Checked = ConvertStrToDec(dataString.Substring(1214, 2))
        Catch
            ' Showing the message is the only handling: the exception itself is discarded and no
            ' field that was already set is rolled back.
            MsgBox("Some data points exceed limits.", vbOKOnly, "Error!")
        End Try
        ' This runs after both success and failure. Many fields above were set through Text, and
        ' this turns that text into a clamped Value, so CollectCalibration and the rpm checks read
        ' what the user sees.
        TakeShownValues(Form1)
    End Sub

    ''' <summary>
    ''' Builds the image by appending fields in address order, so each field's position depends only
    ''' on the order of the appends and the width of each converter. Adding, removing or reordering
    ''' an append shifts every later field. With two characters per byte, as ShowCalibration reads
    ''' it, the header covers addresses 0 to 8 and the static angle lands at address 9 (character
    ''' 18).
    ''' </summary>
    Public Function CollectCalibration() As String
        Dim calStr As String
        ' Commits any displayed text into Value before the Values below are read. Without this,
        ' text set by ShowCalibration or ConvertOldZee could be ignored.
        TakeShownValues(Form1)
        ' The device code fills addresses 0 to 1. The literal zeros after it fill addresses 2 to
        ' 8, so whatever the device held there is replaced by zeros in every image built here.
        calStr = Convert16DecToStr(DEVICE_CODE)
        calStr += "00"          'lock
        calStr += "00000000"    'Num hits
        calStr += "0000"        ' Delay time

        ' Static angle in tenths, two bytes: 12.5 becomes 125.
        calStr += Convert16DecToStr(Form1.StaticAngle.Value * 10)

        ' Rev limit in hundreds, one byte: 12000 becomes 120. Delay compensation below is divided
        ' by 10, and pulses per revolution and the map selector are written as they are.
        calStr += (ConvertDecToStr(Form1.RevLimit.Value / 100))

        calStr += (ConvertDecToStr(Form1.DelayComp.Value / 10))
        calStr += (ConvertDecToStr(Form1.PulsesPerRev.Value))
        calStr += (ConvertDecToStr(Form1.IgnMap.Value))
        ' This first pass over Ign1Tps1Angle fills the copy block at ANGLE_TPS1_ADDR (15). The
        ' next pass writes the same controls again at 45, and Ign2Tps1Angle follows at 75; 45 and
        ' 75 are the two blocks that ShowCalibration reads.
        With Form1.Ign1Tps1Angle
            Dim ign1tps1x As NumericUpDown
            ' The loop always writes 15 points, whatever NrOfIgnControls or the active point count
            ' is. This keeps every block at full width so later addresses stay fixed.
            For i As Byte = 0 To 14
                ign1tps1x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign1tps1x.Value * 10))
            Next
        End With
        ' The second pass over the same controls lands at address 45, the block that
        ' ShowCalibration reads back for TPS1 map 1.
        With Form1.Ign1Tps1Angle
            Dim ign1tps2x As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps2x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign1tps2x.Value * 10))
            Next
        End With
        With Form1.Ign2Tps1Angle
            Dim ign2tps1x As NumericUpDown
            For i As Byte = 0 To 14
                ign2tps1x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign2tps1x.Value * 10))
            Next
        End With

        ' TPS2 group starting at 105: map 1 copy, map 1 at 135, map 2 at 165.
        With Form1.Ign1Tps2Angle
            Dim ign1tps2x As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps2x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign1tps2x.Value * 10))
            Next
        End With
        With Form1.Ign1Tps2Angle
            Dim ign1tps2x As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps2x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign1tps2x.Value * 10))
            Next
        End With
        With Form1.Ign2Tps2Angle
            Dim ign2tps2x As NumericUpDown
            For i As Byte = 0 To 14
                ign2tps2x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign2tps2x.Value * 10))
            Next
        End With

        ' TPS3 group starting at 195: map 1 copy, map 1 at 225, map 2 at 255.
        With Form1.Ign1Tps3Angle
            Dim ign1tps3x As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps3x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign1tps3x.Value * 10))
            Next
        End With
        With Form1.Ign1Tps3Angle
            Dim ign1tps3x As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps3x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign1tps3x.Value * 10))
            Next
        End With
        With Form1.Ign2Tps3Angle
            Dim ign2tps3x As NumericUpDown
            For i As Byte = 0 To 14
                ign2tps3x = .Angle(i + 1)
                calStr += (Convert16DecToStr(ign2tps3x.Value * 10))
            Next
        End With


        ' Ign rpm TPS1 MAP1 - addr 285
        With Form1.Ign1Tps1Rpm
            Dim ign1tps1rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps1rpm = .Rpm(i + 1)
                ' Rpm in hundreds, one byte per point: 3500 becomes 35. The next pass repeats
                ' Ign1Tps1Rpm at 300, after this copy at 285.
                calStr += (ConvertDecToStr(ign1tps1rpm.Value / 100))
            Next
        End With
        ' Ign rpm TPS1 MAP1 - addr 300
        With Form1.Ign1Tps1Rpm
            Dim ign1tps1rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps1rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign1tps1rpm.Value / 100))
            Next
        End With
        'Ign rpm TPS1 MAP2 - addr 315
        With Form1.Ign2Tps1Rpm
            Dim ign2tps1Rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign2tps1Rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign2tps1Rpm.Value / 100))
            Next
        End With
        ' Ign rpm TPS2 MAP1 - addr 330
        With Form1.Ign1Tps2Rpm
            ' TPS2 rpm group: Ign1Tps2Rpm appears twice (330 copy, 345), then Ign2Tps2Rpm at 360.
            ' TPS3 repeats this at 375, 390 and 405.
            Dim ign1tps2rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps2rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign1tps2rpm.Value / 100))
            Next
        End With
        ' Ign rpm TPS2 MAP1 - addr 345
        With Form1.Ign1Tps2Rpm
            Dim ign1tps2rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps2rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign1tps2rpm.Value / 100))
            Next
        End With
        'Ign rpm TPS2 MAP2 - addr 360
        With Form1.Ign2Tps2Rpm
            Dim ign2tps2Rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign2tps2Rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign2tps2Rpm.Value / 100))
            Next
        End With
        ' Ign rpm TPS3 MAP1 - addr 375
        With Form1.Ign1Tps3Rpm
            Dim ign1tps3rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps3rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign1tps3rpm.Value / 100))
            Next
        End With
        ' Ign rpm TPS3 MAP1 - addr 390
        With Form1.Ign1Tps3Rpm
            Dim ign1tps3rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign1tps3rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign1tps3rpm.Value / 100))
            Next
        End With
        'Ign rpm TPS3 MAP2 - addr 405
        With Form1.Ign2Tps3Rpm
            Dim ign2tps3Rpm As NumericUpDown
            For i As Byte = 0 To 14
                ign2tps3Rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(ign2tps3Rpm.Value / 100))
            Next
        End With

        ' Point counts at 420 to 422: map 1 twice (copy, then the real field), then map 2.
        calStr += (ConvertDecToStr(Form1.NrIgnPointsMap1.Value))
        calStr += (ConvertDecToStr(Form1.NrIgnPointsMap1.Value))
        calStr += (ConvertDecToStr(Form1.NrIgnPointsMap2.Value))

        ' A True Boolean is -1 in Visual Basic, and And 1 reduces it to 1, so every flag byte is 0
        ' or 1.
        calStr += ConvertDecToStr(Form1.TpsEnable.Checked And 1)
        ' TPS closed and open positions, two bytes each at 424 and 426, unscaled.
        calStr += Convert16DecToStr(Form1.TpsClose.Value)
        calStr += Convert16DecToStr(Form1.TpsOpen.Value)
        'Pj1 rpm TPS1 - addr 428
        With Form1.Pj1Tps1Rpm
            Dim pj1tps1x As NumericUpDown
            ' PJ tables always write eight points each, whatever NrOfPjControls is, filling 428 to
            ' 523 in the order rpm TPS1 to TPS3, then pulse width TPS1 to TPS3, for PJ1 and then
            ' PJ2.
            For i As Byte = 0 To 7
                pj1tps1x = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pj1tps1x.Value / 100))
            Next
        End With

        'Pj1 rpm TPS2 - addr 436
        With Form1.Pj1Tps2Rpm
            Dim pj1tps2x As NumericUpDown
            For i As Byte = 0 To 7
                pj1tps2x = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pj1tps2x.Value / 100))
            Next
        End With

        'Pj1 rpm TPS3 - addr 444
        With Form1.Pj1Tps3Rpm
            Dim pj1tps3x As NumericUpDown
            For i As Byte = 0 To 7
                pj1tps3x = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pj1tps3x.Value / 100))
            Next
        End With

        'Pj1 pulse width TPS1 - addr 452
        With Form1.Pj1Tps1Pw
            Dim pj1pw1x As NumericUpDown
            For i As Byte = 0 To 7
                pj1pw1x = .Pv(i + 1)
                ' Pulse width is written unscaled, the inverse of ShowPercentArray.
                calStr += (ConvertDecToStr(pj1pw1x.Value))
            Next
        End With

        'Pj1 pulse width TPS2 - addr 460
        With Form1.Pj1Tps2Pw
            Dim pj1pw2x As NumericUpDown
            For i As Byte = 0 To 7
                pj1pw2x = .Pv(i + 1)
                calStr += (ConvertDecToStr(pj1pw2x.Value))
            Next
        End With

        'Pj1 pulse width TPS3 - addr 468
        With Form1.Pj1Tps3Pw
            Dim pj1pw3x As NumericUpDown
            For i As Byte = 0 To 7
                pj1pw3x = .Pv(i + 1)
                calStr += (ConvertDecToStr(pj1pw3x.Value))
            Next
        End With

        'Pj2 rpm TPS1 - addr 476
        With Form1.Pj2Tps1Rpm
            Dim pj2tps1x As NumericUpDown
            For i As Byte = 0 To 7
                pj2tps1x = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pj2tps1x.Value / 100))
            Next
        End With

        'Pj2 rpm TPS2 - addr 484
        With Form1.Pj2Tps2Rpm
            Dim pj2tps2x As NumericUpDown
            For i As Byte = 0 To 7
                pj2tps2x = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pj2tps2x.Value / 100))
            Next
        End With

        'Pj2 rpm TPS3 - addr 492
        With Form1.Pj2Tps3Rpm
            Dim pj2tps3x As NumericUpDown
            For i As Byte = 0 To 7
                pj2tps3x = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pj2tps3x.Value / 100))
            Next
        End With

        'Pj2 pulse width TPS1 - addr 500
        With Form1.Pj2Tps1Pw
            Dim pj2pw1x As NumericUpDown
            For i As Byte = 0 To 7
                pj2pw1x = .Pv(i + 1)
                calStr += (ConvertDecToStr(pj2pw1x.Value))
            Next
        End With

        'Pj2 pulse width TPS2 - addr 508
        With Form1.Pj2Tps2Pw
            Dim pj2pw2x As NumericUpDown
            For i As Byte = 0 To 7
                pj2pw2x = .Pv(i + 1)
                calStr += (ConvertDecToStr(pj2pw2x.Value))
            Next
        End With

        'Pj2 pulse width TPS3 - addr 516
        With Form1.Pj2Tps3Pw
            Dim pj2pw3x As NumericUpDown
            For i As Byte = 0 To 7
                pj2pw3x = .Pv(i + 1)
                calStr += (ConvertDecToStr(pj2pw3x.Value))
            Next
        End With
        ' Shift light rpm in hundreds at 524. The kill time at 525 is unscaled.
        calStr += (ConvertDecToStr(Form1.ShiftLight.Value / 100))
        calStr += (ConvertDecToStr(Form1.ShiftKillTime.Value))
        calStr += ConvertDecToStr(Form1.SmartShift.Checked And 1)
        calStr += ConvertDecToStr(Form1.TctMode.Checked And 1)
        calStr += ConvertDecToStr(Form1.IgnMapSw.Checked And 1)
        ' Advance in tenths at 529, the inverse of the signed read and division by 10 in
        ' ShowCalibration.
        calStr += (ConvertDecToStr(Form1.Advance.Value * 10))
        calStr += (ConvertDecToStr(Form1.PvMap.Value))
        ' Valve close and open positions, two bytes each at 531 and 533.
        calStr += Convert16DecToStr(Form1.PvClosePosition.Value)
        calStr += Convert16DecToStr(Form1.PvOpenPosition.Value)
        calStr += (ConvertDecToStr(Form1.PvDeviation.Value))
        calStr += ConvertDecToStr(Form1.PowerUpTest.Checked And 1)
        ' Valve point counts at 537 to 539: map 1 twice (copy, then the real field), then map 2.
        calStr += (ConvertDecToStr(Form1.PvMap1Points.Value))
        calStr += (ConvertDecToStr(Form1.PvMap1Points.Value))
        calStr += (ConvertDecToStr(Form1.PvMap2Points.Value))
        ' Pv1 Angle - addr 540
        With Form1.Pv1Angle
            ' Pv1Angle is written twice, as the copy at 540 and the real block at 548. Pv2Angle
            ' follows at 556.
            Dim pv1angle As NumericUpDown
            For i As Byte = 0 To 7
                pv1angle = .Pv(i + 1)
                calStr += (ConvertDecToStr(pv1angle.Value))
            Next
        End With
        ' Pv1 Angle - addr 548
        With Form1.Pv1Angle
            Dim pv1angle As NumericUpDown
            For i As Byte = 0 To 7
                pv1angle = .Pv(i + 1)
                calStr += (ConvertDecToStr(pv1angle.Value))
            Next
        End With
        ' Pv2 Angle - addr 556
        With Form1.Pv2Angle
            Dim pv2angle As NumericUpDown
            For i As Byte = 0 To 7
                pv2angle = .Pv(i + 1)
                calStr += (ConvertDecToStr(pv2angle.Value))
            Next
        End With
        ' Pv1 rpm - addr 564
        With Form1.Pv1Rpm
            ' Valve rpm in hundreds: Pv1Rpm as the copy at 564 and again at 572, then Pv2Rpm at
            ' 580.
            Dim pv1rpm As NumericUpDown
            For i As Byte = 0 To 7
                pv1rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pv1rpm.Value / 100))
            Next
        End With
        ' Pv1 rpm - addr 572
        With Form1.Pv1Rpm
            Dim pv1rpm As NumericUpDown
            For i As Byte = 0 To 7
                pv1rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pv1rpm.Value / 100))
            Next
        End With
        ' Pv2 rpm - addr 580
        With Form1.Pv2Rpm
            Dim pv2rpm As NumericUpDown
            For i As Byte = 0 To 7
                pv2rpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(pv2rpm.Value / 100))
            Next
        End With
        ' Valve map switch and high-level stop flags at 588 and 589.
        calStr += ConvertDecToStr(Form1.PvMapSw.Checked And 1)
        calStr += ConvertDecToStr(Form1.HighLevelStop.Checked And 1)
        ' Spark energy - addr 590
        With Form1.SparkEnergy
            ' Spark energy at 590 to 597 is unscaled. Spark rpm at 598 to 605 is in hundreds.
            Dim SparkPv As NumericUpDown
            For i As Byte = 0 To 7
                SparkPv = .Pv(i + 1)
                calStr += (ConvertDecToStr(SparkPv.Value))
            Next
        End With
        ' Spark rpm - addr 598
        With Form1.SparkRpm
            Dim SparkRpm As NumericUpDown
            For i As Byte = 0 To 7
                SparkRpm = .Rpm(i + 1)
                calStr += (ConvertDecToStr(SparkRpm.Value / 100))
            Next
        End With
        ' The last two flags, at 606 and 607, end the image.
        calStr += ConvertDecToStr(Form1.IgnMap3D.Checked And 1)
        calStr += ConvertDecToStr(Form1.PJInvertPolarity.Checked And 1)
        ' Only the string is returned. Sending it to the device is left to the caller.
        Return calStr
    End Function

    ''' <summary>
    ''' Imports an older text format. Each value is located by a tag string plus an entry index
    ''' through GetDataPosition, and its extent comes from GetDataLength. Each text value is applied
    ''' directly as the control's displayed value, with none of the scaling ShowCalibration uses,
    ''' and there are no copy blocks: each tag feeds one visible table.
    ''' </summary>
    Public Sub ConvertOldZee(ByVal dataString As String)
        Dim dataPosition As UInt32 = 0
        Dim dataLength As UInt32

        ' dataError is cleared here and tested only after every field, so one message covers the
        ' whole import.
        dataError = 0
        ' The third argument picks the entry under a tag. It is 0 for single fields, the loop
        ' counter for tables, and 0 or 1 for the paired point counts below.
        dataPosition = GetDataPosition(dataString, "05:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        ' Assigning Text does no range check here. The TakeShownValues call at the end clamps
        ' these fields into range.
        Form1.StaticAngle.Text = dataString.Substring(dataPosition, dataLength)

        dataPosition = GetDataPosition(dataString, "06:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.RevLimit.Text = dataString.Substring(dataPosition, dataLength)

        dataPosition = GetDataPosition(dataString, "07:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.DelayComp.Text = dataString.Substring(dataPosition, dataLength)

        dataPosition = GetDataPosition(dataString, "08:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PulsesPerRev.Text = dataString.Substring(dataPosition, dataLength)

        ' Ign MAP selector
        dataPosition = GetDataPosition(dataString, "09:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.IgnMap.Text = dataString.Substring(dataPosition, dataLength)

        With Form1.Ign1Tps1Angle
            Dim ign1tps1x As NumericUpDown
            ' Each ignition table takes 15 entries, the same as the image layout. PJ, valve and
            ' spark tables below take 8.
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "0a:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps1x = .Angle(i + 1)
                ' Setting Value from a string converts it to Decimal immediately. Text that does
                ' not convert, or that lies outside Minimum and Maximum, raises an exception. With
                ' no Try here, that leaves the import partly applied and passes the exception to
                ' the caller.
                ign1tps1x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With

        ' Each ignition table has its own tag: "0a:" to "0f:" for the six angle tables and "10:"
        ' to "15:" for the six rpm tables, in TPS1 to TPS3, map 1 then map 2 order.
        With Form1.Ign2Tps1Angle
            Dim ign1tps1x As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "0b:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps1x = .Angle(i + 1)
                ign1tps1x.Value = dataString.Substring(dataPosition, dataLength)


            Next


        End With
        With Form1.Ign1Tps2Angle
            Dim ign1tps2x As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "0c:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps2x = .Angle(i + 1)
                ign1tps2x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign2Tps2Angle
            Dim ign1tps2x As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "0d:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps2x = .Angle(i + 1)
                ign1tps2x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign1Tps3Angle
            Dim ign1tps3x As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "0e:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps3x = .Angle(i + 1)
                ign1tps3x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign2Tps3Angle
            Dim ign1tps3x As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "0f:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps3x = .Angle(i + 1)
                ign1tps3x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign1Tps1Rpm
            Dim ign1tps1rpm As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "10:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps1rpm = .Rpm(i + 1)
                ign1tps1rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign2Tps1Rpm
            Dim ign2tps1Rpm As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "11:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign2tps1Rpm = .Rpm(i + 1)
                ign2tps1Rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign1Tps2Rpm
            Dim ign1tps2rpm As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "12:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps2rpm = .Rpm(i + 1)
                ign1tps2rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign2Tps2Rpm
            Dim ign2tps2Rpm As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "13:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign2tps2Rpm = .Rpm(i + 1)
                ign2tps2Rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign1Tps3Rpm
            Dim ign1tps3rpm As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "14:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign1tps3rpm = .Rpm(i + 1)
                ign1tps3rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        With Form1.Ign2Tps3Rpm
            Dim ign2tps3Rpm As NumericUpDown
            For i As Byte = 0 To 14

                dataPosition = GetDataPosition(dataString, "15:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                ign2tps3Rpm = .Rpm(i + 1)
                ign2tps3Rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With

        ' Nr Ign points Map1
        dataPosition = GetDataPosition(dataString, "16:", 0)
        ' Both point counts share one tag. Entry 0 goes to map 1 and entry 1, just below, goes to
        ' map 2.
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.NrIgnPointsMap1.Text = dataString.Substring(dataPosition, dataLength)

        ' Nr Ign points Map2
        dataPosition = GetDataPosition(dataString, "16:", 1)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.NrIgnPointsMap2.Text = dataString.Substring(dataPosition, dataLength)

        ' TpsEnable
        dataPosition = GetDataPosition(dataString, "17:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        ' Assigning a string to Checked uses Visual Basic's string-to-Boolean conversion. Numeric
        ' text is True when nonzero, other text must read True or False, and anything else throws.
        Form1.TpsEnable.Checked = dataString.Substring(dataPosition, dataLength)

        ' TpsClose
        dataPosition = GetDataPosition(dataString, "18:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.TpsClose.Text = dataString.Substring(dataPosition, dataLength)

        ' TpsOpen
        dataPosition = GetDataPosition(dataString, "19:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.TpsOpen.Text = dataString.Substring(dataPosition, dataLength)

        'Pj1 rpm TPS1
        With Form1.Pj1Tps1Rpm
            Dim pj1tps1x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "1a:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj1tps1x = .Rpm(i + 1)
                pj1tps1x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj1 rpm TPS2
        With Form1.Pj1Tps2Rpm
            Dim pj1tps2x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "1b:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj1tps2x = .Rpm(i + 1)
                pj1tps2x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj1 rpm TPS3
        With Form1.Pj1Tps3Rpm
            Dim pj1tps3x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "1c:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj1tps3x = .Rpm(i + 1)
                pj1tps3x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj1 pulse width TPS1
        With Form1.Pj1Tps1Pw
            Dim pj1pw1x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "1d:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj1pw1x = .Pv(i + 1)
                pj1pw1x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj1 pulse width TPS2
        With Form1.Pj1Tps2Pw
            Dim pj1pw2x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "1e:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj1pw2x = .Pv(i + 1)
                pj1pw2x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj1 pulse width TPS3
        With Form1.Pj1Tps3Pw
            Dim pj1pw3x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "1f:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj1pw3x = .Pv(i + 1)
                pj1pw3x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With

        'Pj2 rpm TPS1
        With Form1.Pj2Tps1Rpm
            Dim pj2tps1x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "20:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj2tps1x = .Rpm(i + 1)
                pj2tps1x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj2 rpm TPS2
        With Form1.Pj2Tps2Rpm
            Dim pj2tps2x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "21:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj2tps2x = .Rpm(i + 1)
                pj2tps2x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj2 rpm TPS3
        With Form1.Pj2Tps3Rpm
            Dim pj2tps3x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "22:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj2tps3x = .Rpm(i + 1)
                pj2tps3x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj2 pulse width TPS1
        With Form1.Pj2Tps1Pw
            Dim pj2pw1x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "23:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj2pw1x = .Pv(i + 1)
                pj2pw1x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj2 pulse width TPS2
        With Form1.Pj2Tps2Pw
            Dim pj2pw2x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "24:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj2pw2x = .Pv(i + 1)
                pj2pw2x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pj2 pulse width TPS3
        With Form1.Pj2Tps3Pw
            Dim pj2pw3x As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "25:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pj2pw3x = .Pv(i + 1)
                pj2pw3x.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With

        'Shift Light
        dataPosition = GetDataPosition(dataString, "26:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.ShiftLight.Text = dataString.Substring(dataPosition, dataLength)

        'Shift Kill time
        dataPosition = GetDataPosition(dataString, "27:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.ShiftKillTime.Text = dataString.Substring(dataPosition, dataLength)

        'smart shift
        dataPosition = GetDataPosition(dataString, "28:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.SmartShift.Checked = dataString.Substring(dataPosition, dataLength)

        'tct mode
        dataPosition = GetDataPosition(dataString, "29:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.TctMode.Checked = dataString.Substring(dataPosition, dataLength)

        'Ign Map
        dataPosition = GetDataPosition(dataString, "2a:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.IgnMapSw.Checked = dataString.Substring(dataPosition, dataLength)

        'Advance
        dataPosition = GetDataPosition(dataString, "2b:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.Advance.Text = dataString.Substring(dataPosition, dataLength)

        'Nr. settings pv
        dataPosition = GetDataPosition(dataString, "2c:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PvMap.Text = dataString.Substring(dataPosition, dataLength)

        'Pv close pos
        dataPosition = GetDataPosition(dataString, "2d:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PvClosePosition.Text = dataString.Substring(dataPosition, dataLength)

        'Pv open pos
        dataPosition = GetDataPosition(dataString, "2e:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PvOpenPosition.Text = dataString.Substring(dataPosition, dataLength)

        'Pv deviation
        dataPosition = GetDataPosition(dataString, "2f:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PvDeviation.Text = dataString.Substring(dataPosition, dataLength)

        'Pw-up
        dataPosition = GetDataPosition(dataString, "30:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PowerUpTest.Checked = dataString.Substring(dataPosition, dataLength)


        'Pv map1 points / Pv map2 points
        For i As Byte = 0 To 1
            ' Same tag for both valve point counts. Loop pass 0 fills map 1 and pass 1 fills map
            ' 2.
            dataPosition = GetDataPosition(dataString, "31:", i)
            dataLength = GetDataLength(dataString, dataPosition)
            If (i = 0) Then
                Form1.PvMap1Points.Text = dataString.Substring(dataPosition, dataLength)
            End If
            If (i = 1) Then
                Form1.PvMap2Points.Text = dataString.Substring(dataPosition, dataLength)
            End If
        Next


        'Pv1 angle
        With Form1.Pv1Angle
            Dim pv1angle As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "32:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pv1angle = .Pv(i + 1)
                pv1angle.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pv2 angle
        With Form1.Pv2Angle
            Dim pv2angle As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "33:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pv2angle = .Pv(i + 1)
                pv2angle.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pv1 rpm
        With Form1.Pv1Rpm
            Dim pv1rpm As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "34:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pv1rpm = .Rpm(i + 1)
                pv1rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With
        'Pv2 rpm
        With Form1.Pv2Rpm
            Dim pv2rpm As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "35:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                pv2rpm = .Rpm(i + 1)
                pv2rpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With

        'Pv sw
        dataPosition = GetDataPosition(dataString, "36:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PvMapSw.Checked = dataString.Substring(dataPosition, dataLength)

        'High level stop sw
        dataPosition = GetDataPosition(dataString, "37:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.HighLevelStop.Checked = dataString.Substring(dataPosition, dataLength)

        'Spark energy
        With Form1.SparkEnergy
            Dim SparkPv As NumericUpDown
            For i As Byte = 0 To 7

                dataPosition = GetDataPosition(dataString, "38:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                SparkPv = .Pv(i + 1)
                SparkPv.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With

        'Spark rpm
        With Form1.SparkRpm
            Dim SparkRpm As NumericUpDown
            For i As Byte = 0 To 7
                dataPosition = GetDataPosition(dataString, "39:", i)
                dataLength = GetDataLength(dataString, dataPosition)
                SparkRpm = .Rpm(i + 1)
                SparkRpm.Value = dataString.Substring(dataPosition, dataLength)
            Next
        End With

        'IgnMap3D
        dataPosition = GetDataPosition(dataString, "3a:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.IgnMap3D.Checked = dataString.Substring(dataPosition, dataLength)

        'pjInvert
        dataPosition = GetDataPosition(dataString, "3b:", 0)
        dataLength = GetDataLength(dataString, dataPosition)
        Form1.PJInvertPolarity.Checked = dataString.Substring(dataPosition, dataLength)

        ' The message appears only if dataError became 1 during the calls above. Fields already
        ' written stay as they are.
        If (dataError = 1) Then
            MsgBox("Data error!", vbOKOnly, "Error!")
        End If
        ' Commits the text assigned above into Value, so later reads of Value see the imported
        ' data.
        TakeShownValues(Form1)
    End Sub

    ''' <summary>Gives every NumericUpDown in window the value of the text it shows, held to its Minimum to Maximum.</summary>
    Public Sub TakeShownValues(ByVal window As Control)
        ' Mono's NumericUpDown can keep an old Value after its Text changes; Windows parses the text when Value is read.
        Dim shown As Decimal
        ' The text that ShowCalibration assigns comes from Visual Basic number-to-string
        ' conversion in the current culture, and TryParse also uses the current culture, so the
        ' two agree. Text that does not parse leaves Value unchanged.
        For Each c As Control In window.Controls
            If TypeOf c Is NumericUpDown AndAlso Decimal.TryParse(c.Text, shown) Then
                With CType(c, NumericUpDown)
                    ' The shown value is raised to Minimum, then lowered to Maximum. With Minimum
                    ' 0 and Maximum 50, the text 60 gives 50 and -3 gives 0.
                    .Value = Math.Min(Math.Max(shown, .Minimum), .Maximum)
                End With
            End If
            ' Recursion runs for every child, NumericUpDown or not, so controls nested in panels,
            ' tab pages or group containers are reached at any depth.
            TakeShownValues(c)
        Next
    End Sub

    ''' <summary>
    ''' The function has no As clause, so it returns the Byte result as an Object. The result is 1
    ''' as soon as two neighbouring points among the first NrIgnPointsMap1 are not strictly rising,
    ''' and 0 otherwise. Example with 4 points: it compares (1,2), (2,3) and (3,4), so 1000, 2000,
    ''' 2000, 3000 fails at n = 2. Points beyond the count are never checked.
    ''' </summary>
    Public Function ControlRpmPointsMap1()
        Dim result As Byte = 0
        Dim ctrl As NumericUpDown
        Dim i, j As Integer

        ' The TPS3 map 1 table is always checked. The TPS2 and TPS1 tables are checked only when
        ' IgnMap3D is checked.
        With Form1.Ign1Tps3Rpm
            ' A count of 1 makes the range 1 To 0, which is empty, so a single point always
            ' passes.
            For n As Byte = 1 To Form1.NrIgnPointsMap1.Value - 1
                ctrl = .Rpm(n)
                i = ctrl.Value
                ctrl = .Rpm(n + 1)
                j = ctrl.Value
                If i >= j Then
                    result = 1
                    Return result
                End If
            Next
        End With

        If (Form1.IgnMap3D.Checked = True) Then
            With Form1.Ign1Tps2Rpm
                For n As Byte = 1 To Form1.NrIgnPointsMap1.Value - 1
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        Return result
                    End If
                Next
            End With

            With Form1.Ign1Tps1Rpm
                For n As Byte = 1 To Form1.NrIgnPointsMap1.Value - 1
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        ' Exit For has the same effect as Return here, because only Return result
                        ' follows the loop.
                        Exit For
                    End If
                Next
            End With
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same check as ControlRpmPointsMap1 for the map 2 tables, bounded by NrIgnPointsMap2. TPS3 is
    ''' always checked, and TPS2 and TPS1 only when IgnMap3D is checked.
    ''' </summary>
    Public Function ControlRpmPointsMap2()
        Dim result As Byte = 0
        Dim ctrl As NumericUpDown
        Dim i, j As Integer

        With Form1.Ign2Tps3Rpm
            For n As Byte = 1 To Form1.NrIgnPointsMap2.Value - 1
                ctrl = .Rpm(n)
                i = ctrl.Value
                ctrl = .Rpm(n + 1)
                j = ctrl.Value
                If i >= j Then
                    result = 1
                    Return result
                End If
            Next
        End With

        If (Form1.IgnMap3D.Checked = True) Then
            With Form1.Ign2Tps2Rpm
                For n As Byte = 1 To Form1.NrIgnPointsMap2.Value - 1
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        Return result
                    End If
                Next
            End With

            With Form1.Ign2Tps1Rpm
                For n As Byte = 1 To Form1.NrIgnPointsMap2.Value - 1
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        Exit For
                    End If
                Next
            End With
        End If

        Return result
    End Function

    ''' <summary>
    ''' Checks valve map 1 rpm over its first PvMap1Points points. It returns 1 at the first pair
    ''' that is not strictly rising, else 0.
    ''' </summary>
    Public Function ControlRpmPointsPv1()
        Dim result As Byte = 0
        Dim ctrl As NumericUpDown
        Dim i, j As Integer

        With Form1.Pv1Rpm
            For n As Byte = 1 To Form1.PvMap1Points.Value - 1
                ctrl = .Rpm(n)
                i = ctrl.Value
                ctrl = .Rpm(n + 1)
                j = ctrl.Value
                If i >= j Then
                    result = 1
                    Exit For
                End If
            Next
        End With

        Return result
    End Function

    ''' <summary>
    ''' Checks valve map 2 rpm over its first PvMap2Points points, returning 1 or 0 in the same way.
    ''' </summary>
    Public Function ControlRpmPointsPv2()
        Dim result As Byte = 0
        Dim ctrl As NumericUpDown
        Dim i, j As Integer

        With Form1.Pv2Rpm
            For n As Byte = 1 To Form1.PvMap2Points.Value - 1
                ctrl = .Rpm(n)
                i = ctrl.Value
                ctrl = .Rpm(n + 1)
                j = ctrl.Value
                If i >= j Then
                    result = 1
                    Exit For
                End If
            Next
        End With

        Return result
    End Function

    ''' <summary>
    ''' PJ tables always have eight points, so n runs to 7 and the last comparison is Rpm(7) against
    ''' Rpm(8). The TPS2 and TPS3 tables are checked only when TpsEnable is checked.
    ''' </summary>
    Public Function ControlRpmPointsPJ1()
        Dim result As Byte = 0
        Dim ctrl As NumericUpDown
        Dim i, j As Integer

        ' sempre presente
        With Form1.Pj1Tps1Rpm
            For n As Byte = 1 To 7
                ctrl = .Rpm(n)
                i = ctrl.Value
                ctrl = .Rpm(n + 1)
                j = ctrl.Value
                If i >= j Then
                    result = 1
                    Return result
                End If
            Next
        End With
        If Form1.TpsEnable.Checked Then
            With Form1.Pj1Tps2Rpm
                For n As Byte = 1 To 7
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        Return result
                    End If
                Next
            End With

            With Form1.Pj1Tps3Rpm
                For n As Byte = 1 To 7
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        Exit For
                    End If
                Next
            End With
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same check as ControlRpmPointsPJ1 for the three PJ2 rpm tables, with TpsEnable again
    ''' deciding whether TPS2 and TPS3 are checked.
    ''' </summary>
    Public Function ControlRpmPointsPJ2()
        Dim result As Byte = 0
        Dim ctrl As NumericUpDown
        Dim i, j As Integer

        ' sempre presente
        With Form1.Pj2Tps1Rpm
            For n As Byte = 1 To 7
                ctrl = .Rpm(n)
                i = ctrl.Value
                ctrl = .Rpm(n + 1)
                j = ctrl.Value
                If i >= j Then
                    result = 1
                    Return result
                End If
            Next
        End With
        If Form1.TpsEnable.Checked Then
            With Form1.Pj2Tps2Rpm
                For n As Byte = 1 To 7
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        Return result
                    End If
                Next
            End With

            With Form1.Pj2Tps3Rpm
                For n As Byte = 1 To 7
                    ctrl = .Rpm(n)
                    i = ctrl.Value
                    ctrl = .Rpm(n + 1)
                    j = ctrl.Value
                    If i >= j Then
                        result = 1
                        Exit For
                    End If
                Next
            End With
        End If

        Return result
    End Function

    ''' <summary>
    ''' All eight spark rpm points must rise strictly. No enable flag or point count limits this
    ''' check.
    ''' </summary>
    Public Function ControlRpmSparkEnergy()
        Dim result As Byte = 0
        Dim ctrl As NumericUpDown
        Dim i, j As Integer

        With Form1.SparkRpm
            For n As Byte = 1 To 7
                ctrl = .Rpm(n)
                i = ctrl.Value
                ctrl = .Rpm(n + 1)
                j = ctrl.Value
                If i >= j Then
                    result = 1
                    Exit For
                End If
            Next
        End With
        Return result
    End Function

End Module
