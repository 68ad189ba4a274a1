''' <summary>
''' Fills the option lists of the default-settings combo boxes and puts each control's current value
''' into its text. It reads the shared records udtDefault, udtSetting, udtMeas and udtGlobal and the
''' globals gdSideseam and gdCrotchDepth. One routine walks the controls in a fixed sequence: each
''' block clears a list, picks a range by udtGlobal.iUnits, adds that range with a For loop and then
''' sets Text. In unit mode 0 stored values are shown as they are, while in mode 1 stored values and
''' most ranges are multiplied by udtGlobal.dUnits. Several ranges are built from measurements and
''' defaults, so those records must be loaded before the routine is called.
''' </summary>
Module modDefaultComboBoxes

    ''' <summary>
    ''' Any exception ends the routine at the Catch, so controls after the failing block keep their
    ''' old lists and text while earlier ones are already refreshed. Each list is cleared before it
    ''' is refilled, so the routine can be called again, for example after iUnits changes, without
    ''' duplicating items. When iUnits is neither 0 nor 1, no Case matches and every combo is left
    ''' cleared with its previous Text, while the check box and spin edits are still set.
    ''' </summary>
    Friend Sub LoadDefaultComboBoxes()

        Try
            ' The check box and the eight spin edits take the stored defaults directly, with no
            ' unit scaling in either mode, before the first Select Case runs.
            chkWildCut.Checked = udtDefault.WildCut
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString

            ' Unlike most combos here, the tummy value comes from udtSetting rather than
            ' udtDefault, as do the two dart positions further down.
            cmbTummyAdj.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0: cmbTummyAdj.Properties.Items.Clear()
                    ' The steps used in this routine (0.125, 0.25, 0.5, 0.625, 1, 2) are exact
                    ' binary fractions, so from a fixed start like this one, repeated addition to
                    ' the Double counter lands exactly on the bound and includes it: 0 To 15 Step
                    ' 0.5 gives 31 items ending at 15.
                    For sngMetric As Double = 0 To 15 Step 0.5 'default to metric
                        cmbTummyAdj.Properties.Items.Add(sngMetric)
                    Next
                    cmbTummyAdj.Text = udtSetting.TummyAdj.ToString

                Case 1 : cmbTummyAdj.Properties.Items.Clear()
                    ' The mode-1 range is the mode-0 range scaled by 2.5, with the step scaled the
                    ' same way (0.25 becomes 0.625), so 0 To 40 Step 0.625 yields 65 items. The
                    ' same 2.5 ratio recurs in many blocks below, while the stored value itself is
                    ' scaled by dUnits.
                    For sngImperial As Double = 0 To 40 Step 0.625
                        cmbTummyAdj.Properties.Items.Add(sngImperial)
                    Next
                    ' TummyAdj is scaled by dUnits with no rounding, so the text carries every
                    ' digit of the product.
                    cmbTummyAdj.Text = CStr(udtSetting.TummyAdj * udtGlobal.dUnits)
            End Select

            ''*****knee depth
            cmbKneeDepth.Properties.Items.Clear()
            ' These integer bounds are recomputed the same way for the pant knee list below.
            Dim iEndSideseam As Integer
            Dim iBegSideseam As Integer
            Select Case udtGlobal.iUnits
                Case 0
                    ' CInt rounds to the nearest integer, with halves going to even. With
                    ' gdSideseam = 40, 40 / 3 = 13.33 gives 13 and 40 / 1.5 = 26.67 gives 27, so
                    ' the list runs 13, 13.5, ..., 27, which is 29 items. With gdSideseam at 0,
                    ' both bounds are 0 and the list holds only 0.
                    iBegSideseam = CInt(gdSideseam / 3)
                    iEndSideseam = CInt(gdSideseam / 1.5)
                    For sng As Double = iBegSideseam To iEndSideseam Step 0.5
                        cmbKneeDepth.Properties.Items.Add(sng)
                    Next
                    cmbKneeDepth.Text = udtDefault.KneeDepth.ToString

                Case 1
                    ' In mode 1 the bounds are scaled before CInt, and the loop has no Step, so it
                    ' counts by 1 between whole numbers.
                    iBegSideseam = CInt(gdSideseam / 3 * udtGlobal.dUnits)
                    iEndSideseam = CInt(gdSideseam / 1.5 * udtGlobal.dUnits)
                    For sng As Double = iBegSideseam To iEndSideseam
                        cmbKneeDepth.Properties.Items.Add(sng)
                    Next
                    ' The text goes through RoundQtr after scaling, whereas mode 0 shows KneeDepth
                    ' unrounded.
                    cmbKneeDepth.Text = RoundQtr(udtDefault.KneeDepth * udtGlobal.dUnits).ToString

            End Select

            ' Fills a second combo with exactly the list and default of cmbKneeDepth. Both read
            ' udtDefault.KneeDepth, so changing one block without the other makes the two controls
            ' disagree.
            cmbPantKneeDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    iBegSideseam = CInt(gdSideseam / 3)
                    iEndSideseam = CInt(gdSideseam / 1.5)
                    For sng As Double = iBegSideseam To iEndSideseam Step 0.5
                        cmbPantKneeDepth.Properties.Items.Add(sng)
                    Next
                    cmbPantKneeDepth.Text = udtDefault.KneeDepth.ToString

                Case 1
                    iBegSideseam = CInt(gdSideseam / 3 * udtGlobal.dUnits)
                    iEndSideseam = CInt(gdSideseam / 1.5 * udtGlobal.dUnits)
                    For sng As Double = iBegSideseam To iEndSideseam
                        cmbPantKneeDepth.Properties.Items.Add(sng)
                    Next
                    cmbPantKneeDepth.Text = RoundQtr(udtDefault.KneeDepth * udtGlobal.dUnits).ToString

            End Select

            ' These ranges depend on no measurement: -1 to 2 in eighths (25 items) in mode 0, and
            ' -2.5 to 5 in quarters (31 items) in mode 1.
            cmbCfLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    '*****cfLength
                    For sng As Double = -1 To 2 Step 0.125
                        cmbCfLength.Properties.Items.Add(sng)
                    Next sng
                    cmbCfLength.Text = udtDefault.CfLength.ToString

                Case 1
                    '*****cfLength
                    For sng As Double = -2.5 To 5 Step 0.25
                        cmbCfLength.Properties.Items.Add(sng)
                    Next sng
                    ' CInt makes this text a whole number while the list holds quarter steps, so a
                    ' scaled value of 2.5 shows as 2 (half to even) and 3.5 shows as 4.
                    cmbCfLength.Text = CInt(udtDefault.CfLength * udtGlobal.dUnits).ToString

            End Select

            cmbArmhole.Properties.Items.Clear()
            '******armhole drop
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -2 To 4 Step 0.25
                        cmbArmhole.Properties.Items.Add(sng)
                    Next sng
                    cmbArmhole.Text = udtDefault.ArmDrop.ToString
                Case 1
                    cmbArmhole.Properties.Items.Clear()
                    For sng As Double = -5 To 10 Step 0.625
                        ' Math.Round(sng, 1) shortens each entry to one decimal for display, so
                        ' 0.625 appears as 0.6 and -4.375 as -4.4, while the loop counter itself
                        ' stays exact.
                        cmbArmhole.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    ' The stored ArmDrop is scaled and rounded to one decimal in the same way as
                    ' the list entries.
                    cmbArmhole.Text = CStr(Math.Round(udtDefault.ArmDrop * udtGlobal.dUnits, 1))
            End Select

            '***** DART OVERRIDE
            cmbDartOverride.Properties.Items.Clear()
            ' Dart override offers -1 to 1 in eighths (17 items) in mode 0 but only 9 entries,
            ' -2.5 to 2.5 in steps of 0.625, in mode 1.
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -1 To 1 Step 0.125
                        cmbDartOverride.Properties.Items.Add(sng)
                    Next sng
                    cmbDartOverride.Text = udtDefault.DartOverride.ToString

                Case 1
                    For sng As Double = -2.5 To 2.5 Step 0.625
                        cmbDartOverride.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbDartOverride.Text = CStr(Math.Round(udtDefault.DartOverride * udtGlobal.dUnits, 1))

            End Select

            ' Both modes give 29 entries: 1 to 8 in quarters, or 2.5 to 20 in steps of 0.625.
            ' cmbFDartPosition and cmbBDartPosition below get the same lists.
            cmbBTorsoDartPosition.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0

                    For sng As Double = 1 To 8 Step 0.25
                        cmbBTorsoDartPosition.Properties.Items.Add(sng)
                    Next sng
                    cmbBTorsoDartPosition.Text = udtDefault.BTorsoDartPos.ToString

                Case 1
                    For sng As Double = 2.5 To 20 Step 0.625
                        cmbBTorsoDartPosition.Properties.Items.Add(Math.Round(sng, 1))
                    Next
                    cmbBTorsoDartPosition.Text = CStr(Math.Round(udtDefault.BTorsoDartPos * udtGlobal.dUnits, 1))
            End Select

            ' The four dart-length lists are cleared together and filled in pairs, with front and
            ' back sharing each loop so they hold the same entries.
            cmbFLDartLength.Properties.Items.Clear()
            cmbBLDartLength.Properties.Items.Clear()
            cmbFUDartLength.Properties.Items.Clear()
            cmbBUDartLength.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The lower dart lengths run from 2 up to udtDefault.HipDepth, so they follow
                    ' the stored hip depth. With HipDepth 8 the list is 2 to 8 in quarters (25
                    ' items). With HipDepth under 2 the list is empty, while the text is still
                    ' set.
                    For sng As Double = 2 To udtDefault.HipDepth Step 0.25
                        cmbFLDartLength.Properties.Items.Add(sng)
                        cmbBLDartLength.Properties.Items.Add(sng)
                    Next
                    cmbFLDartLength.Text = udtDefault.LFDartLength.ToString
                    cmbBLDartLength.Text = udtDefault.LBDartLength.ToString
                    For sng As Double = 0 To 2 Step 0.25
                        cmbFUDartLength.Properties.Items.Add(sng)
                        cmbBUDartLength.Properties.Items.Add(sng)
                    Next sng
                    cmbFUDartLength.Text = udtDefault.UFDartLength.ToString
                    cmbBUDartLength.Text = udtDefault.UBDartLength.ToString

                Case 1
                    ' Mode 1 starts at 5 (2 scaled by 2.5) and ends at the scaled hip depth. When
                    ' that end is not on the 0.625 grid, the last item is the largest step below
                    ' it.
                    For sng As Double = 5 To udtDefault.HipDepth * udtGlobal.dUnits Step 0.625
                        cmbFLDartLength.Properties.Items.Add(Math.Round(sng, 1))
                        cmbBLDartLength.Properties.Items.Add(Math.Round(sng, 1))
                    Next
                    cmbFLDartLength.Text = CStr(Math.Round(udtDefault.LFDartLength * udtGlobal.dUnits, 1))
                    cmbBLDartLength.Text = CStr(Math.Round(udtDefault.LBDartLength * udtGlobal.dUnits, 1))
                    For sng As Double = 0 To 5 Step 0.625
                        cmbFUDartLength.Properties.Items.Add(Math.Round(sng, 1))
                        cmbBUDartLength.Properties.Items.Add(Math.Round(sng, 1))
                    Next
                    cmbFUDartLength.Text = CStr(Math.Round(udtDefault.UFDartLength * udtGlobal.dUnits, 1))
                    cmbBUDartLength.Text = CStr(Math.Round(udtDefault.UBDartLength * udtGlobal.dUnits, 1))
            End Select

            cmbFDartPosition.Properties.Items.Clear()
            cmbBDartPosition.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = 1 To 8 Step 0.25
                        cmbFDartPosition.Properties.Items.Add(sng)
                        cmbBDartPosition.Properties.Items.Add(sng)
                    Next
                    ' These two defaults come from udtSetting, while cmbBTorsoDartPosition, with
                    ' the same list, takes its default from udtDefault.
                    cmbFDartPosition.Text = udtSetting.FDartPosition.ToString
                    cmbBDartPosition.Text = udtSetting.BDartPosition.ToString
                Case 1
                    For sng As Double = 2.5 To 20 Step 0.625
                        cmbFDartPosition.Properties.Items.Add(Math.Round(sng, 1))
                        cmbBDartPosition.Properties.Items.Add(Math.Round(sng, 1))
                    Next
                    cmbFDartPosition.Text = CStr(Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, 1))
                    cmbBDartPosition.Text = CStr(Math.Round(udtSetting.BDartPosition * udtGlobal.dUnits, 1))
            End Select

            ' In mode 1, bust depth steps by whole units from 15 to 38 (24 items), and its text is
            ' cut to an integer with CInt rather than rounded to one decimal.
            cmbBustDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = 6 To 15 Step 0.25
                        cmbBustDepth.Properties.Items.Add(sng)
                    Next
                    cmbBustDepth.Text = udtDefault.BustDepth.ToString
                Case 1
                    For sng As Double = 15 To 38 Step 1
                        cmbBustDepth.Properties.Items.Add(sng)
                    Next
                    cmbBustDepth.Text = CInt(udtDefault.BustDepth * udtGlobal.dUnits).ToString
            End Select

            ' Bust point offers 2 to 6 in quarters (17 items) in mode 0 and 5 to 13 by 1 (9 items)
            ' in mode 1, with the mode-1 text again made whole by CInt.
            cmbBustPt.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = 2 To 6 Step 0.25
                        cmbBustPt.Properties.Items.Add(sng)
                    Next
                    cmbBustPt.Text = udtDefault.BustApex.ToString
                Case 1
                    For sng As Double = 5 To 13 Step 1
                        cmbBustPt.Properties.Items.Add(sng)
                    Next
                    cmbBustPt.Text = CInt(udtDefault.BustApex * udtGlobal.dUnits).ToString
            End Select

            cmbHipDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Hip depth is bounded above by gdCrotchDepth: with gdCrotchDepth 10 the list
                    ' is 2 to 10 in quarters (33 items). The text passes through RoundQtr in both
                    ' modes.
                    For sng As Double = 2 To gdCrotchDepth Step 0.25
                        cmbHipDepth.Properties.Items.Add(sng)
                    Next
                    cmbHipDepth.Text = (RoundQtr(udtDefault.HipDepth)).ToString
                Case 1
                    ' Mode 1 steps by 2 from 5, so only 5, 7, 9 and so on are offered. With a
                    ' scaled crotch depth of 25 that is 11 items ending at 25.
                    For sng As Double = 5 To gdCrotchDepth * udtGlobal.dUnits Step 2
                        cmbHipDepth.Properties.Items.Add(sng)
                    Next
                    'metric default
                    cmbHipDepth.Text = (RoundQtr(udtDefault.HipDepth * udtGlobal.dUnits)).ToString
            End Select

            '*****shoulder length
            cmbShoulderLength.Properties.Items.Clear()

            Select Case udtGlobal.iUnits
                Case 0
                    ' Shoulder length, point and height share one pattern: -2 to +2 in quarters
                    ' (17 items) in mode 0, and -5 to 5 in steps of 0.625 (17 items) in mode 1.
                    For sng As Double = -2 To +2 Step 0.25
                        cmbShoulderLength.Properties.Items.Add(sng)
                    Next sng
                    cmbShoulderLength.Text = udtDefault.ShoulderLength.ToString

                Case 1
                    For sng As Double = -5 To 5 Step 0.625
                        ' These mode-1 entries and the text are added unrounded, so values such as
                        ' -4.375 show all their digits, unlike the armhole and dart lists.
                        cmbShoulderLength.Properties.Items.Add(sng)
                    Next sng
                    cmbShoulderLength.Text = CStr(udtDefault.ShoulderLength * udtGlobal.dUnits)

            End Select

            '*****shoulder point
            cmbShoulderPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -2 To +2 Step 0.25
                        cmbShoulderPoint.Properties.Items.Add(sng)
                    Next sng
                    cmbShoulderPoint.Text = udtDefault.ShoulderPoint.ToString
                Case 1
                    For sng As Double = -5 To 5 Step 0.625
                        cmbShoulderPoint.Properties.Items.Add(sng)
                    Next sng
                    cmbShoulderPoint.Text = CStr(udtDefault.ShoulderPoint * udtGlobal.dUnits)
            End Select

            '*****shoulder height
            cmbShoulderHeight.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -2 To +2 Step 0.25
                        cmbShoulderHeight.Properties.Items.Add(sng)
                    Next sng
                    cmbShoulderHeight.Text = udtDefault.ShoulderHeight.ToString

                Case 1
                    For sng As Double = -5 To 5 Step 0.625
                        cmbShoulderHeight.Properties.Items.Add(sng)
                    Next sng
                    cmbShoulderHeight.Text = CStr(udtDefault.ShoulderHeight * udtGlobal.dUnits)

            End Select

            cmbLowWaist.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The list is centred on the measured waist, ten units either side: with
                    ' WaistCir 28 it runs 18 to 38 in quarters, which is 81 items. It therefore
                    ' changes whenever udtMeas changes.
                    For sng As Double = (udtMeas.WaistCir - 10) To (udtMeas.WaistCir + 10) Step 0.25
                        cmbLowWaist.Properties.Items.Add(sng)
                    Next
                    cmbLowWaist.Text = udtDefault.LowWaist.ToString
                Case 1
                    ' Both bounds are scaled, and the loop then steps by 1 from the scaled lower
                    ' bound, so entries keep its fractional part. Math.Round to one decimal trims
                    ' the display.
                    For sng As Double = (udtMeas.WaistCir - 10) * udtGlobal.dUnits To (udtMeas.WaistCir + 10) * udtGlobal.dUnits Step 1
                        cmbLowWaist.Properties.Items.Add(Math.Round(sng, 1))
                    Next
                    cmbLowWaist.Text = CStr(Math.Round(udtDefault.LowWaist * udtGlobal.dUnits, 1))
            End Select

            '*****ss move 
            cmbSsMove.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Side seam move uses eighths from -2 to 2 (33 items) in mode 0 but halves
                    ' from -5 to 5 (21 items) in mode 1, so the 2.5 step ratio does not hold here.
                    For sng As Double = (-2) To 2 Step 0.125
                        cmbSsMove.Properties.Items.Add(sng)
                    Next sng
                    cmbSsMove.Text = udtDefault.SSMove.ToString

                Case 1
                    For sng As Double = (-5) To 5 Step 0.5
                        cmbSsMove.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbSsMove.Text = CStr(Math.Round(udtDefault.SSMove * udtGlobal.dUnits, 1))
            End Select

            cmbCfDrop.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The three drop lists share this range, from -3 up to two thirds of
                    ' gdCrotchDepth. With gdCrotchDepth 10.5 the end is 7, giving -3 to 7 in
                    ' quarters, which is 41 items.
                    For sng As Double = (-3) To (gdCrotchDepth / 1.5) Step 0.25
                        cmbCfDrop.Properties.Items.Add(sng)
                    Next sng
                    cmbCfDrop.Text = udtDefault.CfDrop.ToString

                Case 1
                    ' Mode 1 starts at a fixed -7 and steps by 1 to the scaled end. The start is
                    ' not -3 scaled by 2.5, which would be -7.5.
                    For sng As Double = (-7) To (gdCrotchDepth / 1.5 * udtGlobal.dUnits) Step 1
                        cmbCfDrop.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbCfDrop.Text = CStr(Math.Round(udtDefault.CfDrop * udtGlobal.dUnits, 1))
            End Select

            cmbCbDrop.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0

                    For sng As Double = (-3) To (gdCrotchDepth / 1.5) Step 0.25
                        cmbCbDrop.Properties.Items.Add(sng)
                    Next
                    cmbCbDrop.Text = udtDefault.CbDrop.ToString

                Case 1

                    For sng As Double = (-7) To (gdCrotchDepth / 1.5 * udtGlobal.dUnits) Step 1
                        cmbCbDrop.Properties.Items.Add(Math.Round(sng, 1))
                    Next
                    cmbCbDrop.Text = CStr(Math.Round(udtDefault.CbDrop * udtGlobal.dUnits, 1))

            End Select

            '*****ss drop 
            cmbSsDrop.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = (-3) To (gdCrotchDepth / 1.5) Step 0.25
                        cmbSsDrop.Properties.Items.Add(sng)
                    Next sng
                    cmbSsDrop.Text = udtDefault.SsDrop.ToString

                Case 1
                    For sng As Double = (-7) To (gdCrotchDepth / 1.5 * udtGlobal.dUnits) Step 1
                        cmbSsDrop.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbSsDrop.Text = CStr(Math.Round(udtDefault.SsDrop * udtGlobal.dUnits, 1))
            End Select

            cmbFCrotchExt.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The front and back crotch extension lists are identical: -1 to 3 in quarters
                    ' (17 items), or -2.5 to 7.5 in halves (21 items) in mode 1.
                    For sng As Double = -1 To 3 Step 0.25
                        cmbFCrotchExt.Properties.Items.Add(sng)
                    Next sng
                    cmbFCrotchExt.Text = udtDefault.FCrotchExt.ToString

                Case 1
                    For sng As Double = -2.5 To 7.5 Step 0.5
                        cmbFCrotchExt.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbFCrotchExt.Text = CStr(Math.Round(udtDefault.FCrotchExt * udtGlobal.dUnits, 1))
            End Select

            cmbBCrotchExt.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -1 To 3 Step 0.25
                        cmbBCrotchExt.Properties.Items.Add(sng)
                    Next sng
                    cmbBCrotchExt.Text = udtDefault.BCrotchExt.ToString

                Case 1
                    For sng As Double = -2.5 To 7.5 Step 0.5
                        cmbBCrotchExt.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbBCrotchExt.Text = CStr(Math.Round(udtDefault.BCrotchExt * udtGlobal.dUnits, 1))

            End Select

            cmbSideArmPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The side arm, waist and hip point lists all run -1 to 1 in quarters (9
                    ' items) in mode 0, and -2.5 to 2.5 in steps of 0.625 (9 items) in mode 1.
                    For sng As Double = -1 To 1 Step 0.25
                        cmbSideArmPoint.Properties.Items.Add(sng)
                    Next sng
                    cmbSideArmPoint.Text = udtDefault.SideArmPoint.ToString

                Case 1
                    For sng As Double = -2.5 To 2.5 Step 0.625
                        cmbSideArmPoint.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbSideArmPoint.Text = CStr(Math.Round(udtDefault.SideArmPoint * udtGlobal.dUnits, 1))
            End Select

            cmbSideWaistPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -1 To 1 Step 0.25
                        cmbSideWaistPoint.Properties.Items.Add(sng)
                    Next sng
                    cmbSideWaistPoint.Text = udtDefault.SideWaistPoint.ToString

                Case 1
                    For sng As Double = -2.5 To 2.5 Step 0.625
                        cmbSideWaistPoint.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbSideWaistPoint.Text = CStr(Math.Round(udtDefault.SideWaistPoint * udtGlobal.dUnits, 1))
            End Select

            cmbSideHipPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -1 To 1 Step 0.25
                        cmbSideHipPoint.Properties.Items.Add(sng)
                    Next sng
                    cmbSideHipPoint.Text = udtDefault.SideHipPoint.ToString

                Case 1
                    For sng As Double = -2.5 To 2.5 Step 0.625
                        cmbSideHipPoint.Properties.Items.Add(Math.Round(sng, 1))
                    Next sng
                    cmbSideHipPoint.Text = CStr(Math.Round(udtDefault.SideHipPoint * udtGlobal.dUnits, 1))
            End Select

            cmbNeckWidth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Neck width runs -0.75 to 2 in eighths, which is 23 items.
                    For sng As Double = -0.75 To 2 Step 0.125
                        cmbNeckWidth.Properties.Items.Add(sng)
                    Next sng
                    cmbNeckWidth.Text = udtDefault.NeckWidth.ToString

                Case 1
                    ' Only here is the mode-1 start itself scaled by dUnits while the end stays at
                    ' a fixed 5. Entries are offsets of 0.625 from that scaled start, and both
                    ' entries and text are rounded to udtGlobal.RoundUnits decimals.
                    For sng As Double = (-0.75) * udtGlobal.dUnits To 5 Step 0.625
                        cmbNeckWidth.Properties.Items.Add(Math.Round(sng, udtGlobal.RoundUnits))
                    Next sng
                    cmbNeckWidth.Text = CStr(Math.Round(udtDefault.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits))
            End Select

            cmbNeckPoint.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = -1 To 1 Step 0.125
                        cmbNeckPoint.Properties.Items.Add(sng)
                    Next sng
                    cmbNeckPoint.Text = udtDefault.NeckPoint.ToString

                Case 1
                    For sng As Double = -2.5 To 2.5 Step 0.625
                        ' Neck point also rounds to RoundUnits decimals, rather than the fixed one
                        ' decimal used in most other blocks.
                        cmbNeckPoint.Properties.Items.Add(Math.Round(sng, udtGlobal.RoundUnits))
                    Next sng
                    cmbNeckPoint.Text = CStr(Math.Round(udtDefault.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits))
            End Select

            ' Checks the entry of BraCupShapeBtns picked by the stored cup shape. If that lookup
            ' throws, the Catch skips every bra and bust combo after this line.
            BraCupShapeBtns(udtDefault.BraCupShape).Checked = True

            cmbBraBustDepth.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = 6 To 15 Step 0.25
                        cmbBraBustDepth.Properties.Items.Add(sng)
                    Next
                    cmbBraBustDepth.Text = udtDefault.BraBustDepth.ToString

                Case 1
                    For sng As Double = 15 To 38 Step 1
                        cmbBraBustDepth.Properties.Items.Add(sng)
                    Next
                    cmbBraBustDepth.Text = CInt(udtDefault.BraBustDepth * udtGlobal.dUnits).ToString

            End Select

            cmbBraBustCir.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The list starts at the measured chest and goes 15 above it: ChestCir 36
                    ' gives 36 to 51 in quarters, which is 61 items.
                    For sng As Double = udtMeas.ChestCir To (udtMeas.ChestCir + 15) Step 0.25
                        cmbBraBustCir.Properties.Items.Add(sng)
                    Next
                    cmbBraBustCir.Text = udtDefault.BraBustCir.ToString

                Case 1
                    ' The scaled bounds are rounded to RoundUnits decimals before the loop, which
                    ' then steps by 1 from that start. The text, by contrast, is cut to an integer
                    ' with CInt.
                    Dim iBegChestCir As Double = Math.Round(udtMeas.ChestCir * udtGlobal.dUnits, udtGlobal.RoundUnits)
                    Dim iEndChestCir As Double = Math.Round((udtMeas.ChestCir + 15) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                    For sng As Double = iBegChestCir To iEndChestCir Step 1
                        cmbBraBustCir.Properties.Items.Add(sng)
                    Next
                    cmbBraBustCir.Text = CInt(udtDefault.BraBustCir * udtGlobal.dUnits).ToString
            End Select

            cmbBraBustPt.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = 2 To 10 Step 0.25
                        cmbBraBustPt.Properties.Items.Add(sng)
                    Next
                    cmbBraBustPt.Text = udtDefault.BraBustPt.ToString

                Case 1
                    For sng As Double = 5 To 25 Step 1
                        cmbBraBustPt.Properties.Items.Add(sng)
                    Next
                    cmbBraBustPt.Text = CInt(udtDefault.BraBustPt * udtGlobal.dUnits).ToString
            End Select

            cmbBustMound.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' The bust mound and bust curve lists are centred on their own stored
                    ' defaults, five units either side: BustMound 8 gives 3 to 13 in quarters,
                    ' which is 41 items. A later call after the default changes recentres the
                    ' list.
                    For sng As Double = udtDefault.BustMound - 5 To udtDefault.BustMound + 5 Step 0.25
                        cmbBustMound.Properties.Items.Add(sng)
                    Next
                    cmbBustMound.Text = udtDefault.BustMound.ToString

                Case 1
                    ' The scaled bounds are not rounded, so entries carry the fraction of the
                    ' scaled start as the loop steps by 1.
                    Dim iBegMound As Double = (udtDefault.BustMound - 5) * udtGlobal.dUnits
                    Dim iEndMound As Double = (udtDefault.BustMound + 5) * udtGlobal.dUnits
                    For sng As Double = iBegMound To iEndMound Step 1
                        cmbBustMound.Properties.Items.Add(sng)
                    Next
                    cmbBustMound.Text = CInt(udtDefault.BustMound * udtGlobal.dUnits).ToString
            End Select

            cmbBustCurve.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    For sng As Double = udtDefault.BustCurve - 5 To udtDefault.BustCurve + 5 Step 0.25
                        cmbBustCurve.Properties.Items.Add(sng)
                    Next
                    cmbBustCurve.Text = udtDefault.BustCurve.ToString

                Case 1
                    Dim iBegCurve As Double = (udtDefault.BustCurve - 5) * udtGlobal.dUnits
                    Dim iEndCurve As Double = (udtDefault.BustCurve + 5) * udtGlobal.dUnits

                    For sng As Double = iBegCurve To iEndCurve Step 1
                        cmbBustCurve.Properties.Items.Add(sng)
                    Next
                    cmbBustCurve.Text = CInt(udtDefault.BustCurve * udtGlobal.dUnits).ToString
            End Select

            cmbBustRadius.Properties.Items.Clear()
            Select Case udtGlobal.iUnits
                Case 0
                    ' Bust radius starts at 0 and ends five above the stored radius: BustRadius 4
                    ' gives 0 to 9 in quarters, which is 37 items. A radius below -5 gives an
                    ' empty list.
                    For sng As Double = 0 To udtDefault.BustRadius + 5 Step 0.25
                        cmbBustRadius.Properties.Items.Add(sng)
                    Next
                    cmbBustRadius.Text = udtDefault.BustRadius.ToString
                Case 1
                    ' Only the end is scaled, and the start stays 0, so mode-1 entries are whole
                    ' numbers.
                    Dim iEndBustRadius As Double = (udtDefault.BustRadius + 5) * udtGlobal.dUnits
                    For sng As Double = 0 To iEndBustRadius Step 1
                        cmbBustRadius.Properties.Items.Add(sng)
                    Next
                    cmbBustRadius.Text = CInt(udtDefault.BustRadius * udtGlobal.dUnits).ToString
            End Select

        Catch ex As Exception
            ' The method name is read by reflection at run time and passed with the exception to
            ' GeneralError. The routine itself does not rethrow, so the caller gets no signal that
            ' the load stopped early.
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub
End Module
