''' <summary>
''' Converts a changed combo box value into drafting settings. The control name in sID picks a case.
''' The text in sValue is converted from display units by dividing by udtGlobal.dUnits and stored,
''' mostly in udtSetting, with accessory sizes in udtAccess and stretch choices in udtStyleText.
''' Several cases also keep related settings in step, clamp one value against another, switch style
''' codes, or enable and refill other controls on the form. After the Select,
''' modCreateBlocks.UpdateStyle runs whether or not a case matched; if any conversion or step
''' throws, control jumps to GeneralError and UpdateStyle is skipped, while assignments made before
''' the throw stay in place.
''' </summary>
Module modComboSelected
    ''' <summary>
    ''' sID is compared exactly against the control names below, so an unknown name changes no
    ''' setting and only triggers UpdateStyle. Most cases store CDbl(sValue) / udtGlobal.dUnits, so
    ''' with dUnits 2 a text of "10" is stored as 5; the few cases that display a stored value
    ''' multiply by dUnits to go back.
    ''' </summary>
    Friend Sub ComboBoxSelected(ByVal sID As String, ByVal sValue As String)

        Try

            ' strMessage carries the warning text shown through CustomBox when the flare depth or
            ' skirt length is clamped.
            Dim strMessage As String
            Dim dTemp As Double

            Select Case sID

                Case "cmbArmhole"
                    ' Both ArmDropSetting and Armdrop take the new value, so they agree after an
                    ' armhole change.
                    udtSetting.ArmDropSetting = CDbl(sValue) / udtGlobal.dUnits
                    udtSetting.Armdrop = udtSetting.ArmDropSetting

                    ' These two globals are zeroed here and in the chest ease, shoulder height and
                    ' sleeve pleat width cases, so whatever reads them next starts from zero
                    ' instead of a value tied to the previous setting.
                    gdBicepArmDrop = 0
                    gdCapIncrement = 0

                Case "cmbBCrotchExt"
                    udtSetting.BCrotchExt = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBLDartLength"
                    udtSetting.LBDartLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBUDartLength"
                    udtSetting.UBDartLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBDartPosition"
                    udtSetting.BDartPosition = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBHemDepth"
                    ' Whole-number settings round twice: CInt(sValue) first, then CInt of the
                    ' quotient, which rounds halves to even; with dUnits 2 a text of "7" gives 3.5
                    ' and is stored as 4, and "5" gives 2.5 and is stored as 2.
                    udtSetting.BackHemDepth = CInt(CInt(sValue) / udtGlobal.dUnits)

                Case "cmbBlousing"
                    udtSetting.Blousing = CInt(CInt(sValue) / udtGlobal.dUnits)

                Case "cmbBNeckDepth"
                    udtSetting.BNeckDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBTorsoDartPos"
                    udtSetting.BTorsoDartPosition = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBustDepth"
                    udtSetting.DartPtVert = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBustPt"
                    udtSetting.DartPtHorz = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbButton"
                    udtSetting.ButtonWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBYokeDepth"
                    udtSetting.BYokeDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCbDrop"
                    ' The P1111-W check repeats the one in the front and side drop cases, so
                    ' whichever of the three drops changes last decides the wild cut checkbox.
                    udtSetting.CbDrop = CDbl(sValue) / udtGlobal.dUnits
                    Select Case giGarmentType
                        Case eGarmentType.Pants
                            Select Case udtStyle.StyleName
                                Case "P1111-W"
                                    ' The wild cut option is disabled and cleared only when all
                                    ' three drops are zero; any nonzero drop re-enables it but
                                    ' leaves it unchecked.
                                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                                        chkWildCut.Enabled = False
                                        chkWildCut.Checked = False
                                    Else
                                        chkWildCut.Enabled = True
                                    End If
                            End Select
                    End Select

                Case "cmbCfDrop"
                    udtSetting.CfDrop = CDbl(sValue) / udtGlobal.dUnits
                    Select Case giGarmentType
                        Case eGarmentType.Pants
                            Select Case udtStyle.StyleName
                                Case "P1111-W"
                                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                                        chkWildCut.Enabled = False
                                        chkWildCut.Checked = False
                                    Else
                                        chkWildCut.Enabled = True
                                    End If
                            End Select
                    End Select

                    ' With LWaist 11 the front drop drives the other two: CbDrop and SsDrop copy
                    ' it, and their combo texts are rewritten in display units.
                    Select Case udtStyle.LWaist
                        Case 11

                            udtSetting.CbDrop = udtSetting.CfDrop
                            udtSetting.SsDrop = udtSetting.CfDrop

                            ' The text is round-tripped through CDbl from cmbCfDrop.Text rather
                            ' than taken from sValue, so the drop controls show the front
                            ' control's displayed number, not the unit-converted stored value.
                            cmbCbDrop.Text = CDbl(cmbCfDrop.Text).ToString
                            cmbSsDrop.Text = CDbl(cmbCfDrop.Text).ToString

                    End Select

                Case "cmbCbExtension"
                    udtSetting.CbExtension = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCfExtension"
                    udtSetting.CfExtension = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCfLength"
                    udtSetting.CfLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbChestEase"

                    udtSetting.ChestEase = CDbl(sValue) / udtGlobal.dUnits
                    ' Lingerie, and other garments whose WaistFit is 3, make HipEase follow
                    ' ChestEase, so one ease value governs both.
                    Select Case giGarmentType
                        Case eGarmentType.Lingerie
                            udtSetting.HipEase = udtSetting.ChestEase

                        Case Else
                            Select Case udtStyle.WaistFit
                                Case 3
                                    udtSetting.HipEase = udtSetting.ChestEase

                                Case Else
                                    ' This branch re-reads cmbHipEase.Text. That combo must hold a
                                    ' convertible number, or the exception skips UpdateStyle.
                                    udtSetting.HipEase = CDbl(cmbHipEase.Text) / udtGlobal.dUnits

                            End Select
                    End Select

                    gdBicepArmDrop = 0
                    gdCapIncrement = 0

                Case "cmbCircum"
                    ' Accessory dimensions (circumference, depth, height, width, strap length and
                    ' bag length) go into udtAccess instead of udtSetting.
                    udtAccess.Circum = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCollar"
                    udtSetting.CollarWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCollarBandWidth"
                    udtSetting.CollarBandWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCrotchEase"
                    udtSetting.CrotchEase = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCrotchWidth"
                    ' This case reads the control's own text instead of sValue, so the combo must
                    ' already show the new value when this runs.
                    udtSetting.CrotchWidth = CDbl(cmbCrotchWidth.Text) / udtGlobal.dUnits

                Case "cmbCuffWidth"
                    udtSetting.PantCuffWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbDartOverride"
                    udtSetting.DartOverride = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbDartWidth"
                    udtSetting.DartWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbDepth"
                    udtAccess.Depth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbElastic"
                    udtSetting.ElasticWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbFCrotchExt"
                    udtSetting.FCrotchExt = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbFDartPosition"

                    udtSetting.FDartPosition = CDbl(sValue) / udtGlobal.dUnits


                Case "cmbFlare"
                    ' Flare is routed by garment type: pants and shorts store PantFlare, and every
                    ' other type stores HemFlare and derives HemlineSweep from it.
                    Select Case giGarmentType

                        Case eGarmentType.Pants, eGarmentType.Shorts
                            udtSetting.PantFlare = CInt(CInt(sValue) / udtGlobal.dUnits)

                        Case eGarmentType.PantSkirt
                            udtSetting.HemFlare = CInt(CInt(sValue) / udtGlobal.dUnits)
                            ' For a pant skirt, a positive HemFlare sets HemlineSweep to 2 and
                            ' unlocks the flare depth combo. Zero or negative sets it to 1 and
                            ' locks the combo.
                            If udtSetting.HemFlare > 0 Then
                                udtStyle.HemlineSweep = 2

                                cmbFlareDepth.Enabled = True

                                ' The flare depth must stay at least 3 below the finished length;
                                ' with FinLength 20 and FlareDepth 19 it is cut to 17, and the
                                ' combo shows CInt(17 * dUnits).
                                If udtSetting.FlareDepth > (udtSetting.FinLength - 3) Then
                                    udtSetting.FlareDepth = udtSetting.FinLength - 3
                                    cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString

                                End If
                            Else
                                udtStyle.HemlineSweep = 1
                                cmbFlareDepth.Enabled = False
                            End If

                        Case Else

                            ' For the remaining garment types the sweep code changes the same way,
                            ' but the flare depth control is left untouched.
                            udtSetting.HemFlare = CInt(CInt(sValue) / udtGlobal.dUnits)
                            If udtSetting.HemFlare > 0 Then
                                udtStyle.HemlineSweep = 2
                            Else
                                udtStyle.HemlineSweep = 1

                            End If
                    End Select

                Case "cmbFlareDepth"
                    udtSetting.FlareDepth = CInt(CInt(sValue) / udtGlobal.dUnits)

                    ' The limit here is FinLength - 5: with FinLength 20 an entry converting to 18
                    ' triggers the message and is replaced by 15, which is written back to the
                    ' combo in display units.
                    If udtSetting.FlareDepth > (udtSetting.FinLength - 5) Then
                        strMessage = "Flare depth cannot be lower than skirt length."
                        CustomBox(strMessage, 1)
                        udtSetting.FlareDepth = udtSetting.FinLength - 5
                        cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString

                    End If

                Case "cmbFHemDepth"
                    udtSetting.FrontHemDepth = CInt(CInt(sValue) / udtGlobal.dUnits)

                Case "cmbFootLength"
                    udtSetting.FootLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbFNeckDepth"
                    udtSetting.FNeckDepth = CDbl(sValue) / udtGlobal.dUnits

                    ' Only dTemp depends on this comparison: half of udtMeas.Cf when the new depth
                    ' exceeds it, otherwise the depth less 4.
                    If udtSetting.FNeckDepth > (udtMeas.Cf / 2) Then
                        dTemp = (udtMeas.Cf / 2)
                    Else
                        dTemp = udtSetting.FNeckDepth - 4
                    End If

                Case "cmbFLDartLength"

                    udtSetting.LFDartLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbFUDartLength"
                    udtSetting.UFDartLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbFTorsoDartPos"
                    udtSetting.FTorsoDartPosition = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbFYokeDepth"
                    udtSetting.FYokeDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbGodetHeight"
                    udtSetting.GodetHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbGodetWidth"
                    udtSetting.GodetWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbHemCir"
                    'used to adjust pant leg width
                    udtSetting.PantHemCir = CInt(CInt(sValue) / udtGlobal.dUnits)

                Case "cmbHeight"
                    udtAccess.Height = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbHipDepth"
                    udtSetting.HipDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbHipEase"

                    udtSetting.HipEase = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbHipShape"
                    udtSetting.HipShape = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbKickPleat"
                    udtSetting.KickPleatHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbKneeDepth"
                    udtSetting.KneeDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbKneeWidth"
                    udtSetting.KneeCir = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbLapelAngle"
                    udtSetting.LapelAngle = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbLapelWidth"
                    udtSetting.LapelWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbLength"
                    ' Length is stored differently by garment type: bags use udtAccess.Length,
                    ' pants and shorts use PantsFinLength, and all other types use FinLength, with
                    ' some of them measured from a neck-based offset.
                    Select Case giGarmentType
                        Case eGarmentType.Bag
                            udtAccess.Length = CDbl(sValue) / udtGlobal.dUnits

                        Case eGarmentType.Pants, eGarmentType.Shorts

                            ' With a Flounce or Ruffles hemline the ruffle is added below the hem,
                            ' so RuffleWidth is subtracted from the entered length.
                            Select Case udtStyleText.PantsHemline
                                Case "Flounce", "Ruffles"
                                    udtSetting.PantsFinLength = CInt(CInt(sValue) / udtGlobal.dUnits) - udtSetting.RuffleWidth
                                Case Else
                                    udtSetting.PantsFinLength = CInt(CInt(sValue) / udtGlobal.dUnits)
                            End Select

                            Select Case udtStyle.StyleName
                                ' The P1103 styles keep their leg style at any length; every other
                                ' pant style is checked against the knee threshold below.
                                Case "P1103-W", "P1103-M"

                                Case Else

                                    ' When the finished length reaches no further than 5 past the
                                    ' knee depth less the crotch depth, the leg style, length
                                    ' option and hem circumference are forced; with KneeDepth 22
                                    ' and gdCrotchDepth 10 the threshold is 17, and HipCir 40 sets
                                    ' PantHemCir to CInt(22) = 22. A longer length later does not
                                    ' undo these codes.
                                    If udtSetting.PantsFinLength <= udtSetting.KneeDepth - gdCrotchDepth + 5 Then
                                        udtStyle.PantLegStyle = 2
                                        udtStyle.PantLenOption = 1
                                        udtSetting.PantHemCir = CInt(udtMeas.HipCir * 0.5 + 2)
                                        cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
                                    End If
                            End Select

                        Case eGarmentType.PantSkirt

                            Select Case udtStyle.HemlineTreatment
                                ' HemlineTreatment codes 1 to 5 subtract the ruffle width from the
                                ' entered length, the same way named ruffle hemlines do for pants.
                                Case 1, 2, 3, 4, 5
                                    udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits) - udtSetting.RuffleWidth

                                Case Else
                                    udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits)

                            End Select

                            ' With a flared sweep the skirt must stay at least 3 longer than the
                            ' flare depth; FlareDepth 17 and an entry giving 18 raises FinLength
                            ' to 20 and rewrites cmbLength.
                            If udtStyle.HemlineSweep = 2 Then

                                If udtSetting.FinLength - 3 < udtSetting.FlareDepth Then
                                    strMessage = "Skirt length cannot be shorter than flare depth."
                                    CustomBox(strMessage, 1)
                                    udtSetting.FinLength = udtSetting.FlareDepth + 3
                                    cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                                End If

                            End If


                        Case eGarmentType.Skirt
                            udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits)

                        Case eGarmentType.Lingerie
                            Select Case udtStyle.StyleName
                                ' Style I1100-C takes the entered length as is; other lingerie
                                ' measures it from the back neck, as the tops below do.
                                Case "I1100-C"

                                    udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits)

                                Case Else

                                    ' The offset is CInt(udtMeas.Cb - BNeckDepth); with an entry
                                    ' converting to 30, Cb 17.4 and BNeckDepth 1 the offset is
                                    ' CInt(16.4) = 16, giving FinLength 14.
                                    udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits) - CInt(udtMeas.Cb - udtSetting.BNeckDepth)
                            End Select

                        Case Else
                            Select Case giGarmentType
                                Case eGarmentType.Blouse
                                    Select Case udtStyle.StyleName
                                        ' The two listed blouse styles keep the entered length;
                                        ' every other blouse, and every unlisted garment type,
                                        ' subtracts the back-neck offset.
                                        Case "D1100-W", "D1106-W"
                                            udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits)
                                        Case Else
                                            udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits) - CInt(udtMeas.Cb - udtSetting.BNeckDepth)
                                    End Select

                                Case Else
                                    udtSetting.FinLength = CInt(CInt(sValue) / udtGlobal.dUnits) - CInt(udtMeas.Cb - udtSetting.BNeckDepth)
                            End Select

                    End Select

                Case "cmbLowWaist"
                    udtSetting.LowWaist = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbLPocketHeight"
                    udtSetting.LPocketHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbLPocketWidth"
                    udtSetting.LPocketWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbNeckPoint"
                    udtSetting.NeckPoint = CDbl(sValue) / udtGlobal.dUnits
                    'Specifies whether Neck is facing front or back
                    If CDbl(sValue) = 0 Then

                        udtSetting.FNeckPoint = 0
                        udtSetting.BNeckPoint = 0

                    Else

                        ' The sign is read from cmbNeckPoint.Text while the magnitude comes from
                        ' sValue, so the two are expected to agree; a text of "-2" with dUnits 1
                        ' gives FNeckPoint 2 and BNeckPoint -2.
                        If CDbl(cmbNeckPoint.Text) > 0 Then
                            udtSetting.FNeckPoint = -Math.Abs(CDbl(sValue) / udtGlobal.dUnits)
                            udtSetting.BNeckPoint = Math.Abs(CDbl(sValue) / udtGlobal.dUnits)
                        ElseIf CDbl(cmbNeckPoint.Text) < 0 Then
                            udtSetting.FNeckPoint = Math.Abs(CDbl(sValue) / udtGlobal.dUnits)
                            udtSetting.BNeckPoint = -Math.Abs(CDbl(sValue) / udtGlobal.dUnits)
                        End If

                    End If

                Case "cmbNeckWidth"
                    udtSetting.NeckWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbNotchAngle"
                    udtSetting.NotchAngle = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbNotchDepth"
                    udtSetting.NotchDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbNotchPoint"
                    udtSetting.NotchPoint = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbNotchWidth"
                    udtSetting.NotchWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbNumButtons"
                    ' Button and pleat counts are plain integers and are not divided by dUnits.
                    udtSetting.NumButtons = CInt(sValue)

                Case "cmbNumPleats"
                    udtSetting.NumPleats = CInt(sValue)

                Case "cmbPanelWidth"
                    udtSetting.PantPanelWidth = CInt(CInt(sValue) / udtGlobal.dUnits)

                Case "cmbPantFlare"
                    udtSetting.PantFlare = CInt(CInt(sValue) / udtGlobal.dUnits)

                Case "cmbPantLength"
                    ' This uses the numeric PantsHemline code, where 4 and 6 take off the ruffle
                    ' width, instead of the hemline text that cmbLength checks.
                    Select Case udtStyle.PantsHemline
                        Case 4, 6
                            udtSetting.PantsFinLength = CInt(CInt(sValue) / udtGlobal.dUnits) - udtSetting.RuffleWidth

                        Case Else
                            udtSetting.PantsFinLength = CInt(CInt(sValue) / udtGlobal.dUnits)
                    End Select

                Case "cmbPantyStretch"
                    ' The selected index and the displayed text are both stored before
                    ' GetPantyStretchReduction runs, so it is called with the new selection in
                    ' place.
                    udtSetting.PantyStretchType = cmbPantyStretch.SelectedIndex

                    udtStyleText.PantyStretch = sValue
                    GetPantyStretchReduction()

                Case "cmbPeakDepth"
                    udtSetting.PeakDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbPleatWidth"
                    udtSetting.PleatWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbPktDepth"
                    udtSetting.PktDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbPktBag"
                    udtSetting.BagDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbPktOpen"
                    udtSetting.PktOpen = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbPointDepth"
                    udtSetting.PointDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbRaiseWaist"
                    udtSetting.RaiseWaist = CDbl(sValue) / udtGlobal.dUnits
                    ' A positive raise sets ULength to 3. Zero or a negative raise sets it to 1.
                    If udtSetting.RaiseWaist > 0 Then

                        udtStyle.ULength = 3
                    Else
                        udtStyle.ULength = 1

                    End If

                Case "cmbRuffleGathers"
                    udtSetting.RuffleGathers = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbRuffleWidth"
                    udtSetting.RuffleWidth = CDbl(sValue) / udtGlobal.dUnits

                    Select Case giGarmentType
                        Case eGarmentType.Pants
                            ' For pants, the finished length is recomputed from the text in
                            ' cmbLength minus the new ruffle width, whatever the hemline; that
                            ' combo must hold a convertible number.
                            udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - udtSetting.RuffleWidth
                    End Select

                Case "cmbSeams"
                    ' iUnits 0 stores the text directly with no division by dUnits; iUnits 1 maps
                    ' each listed text to a fixed value; any other iUnits, or a text not in the
                    ' list, leaves SeamAll unchanged.
                    Select Case udtGlobal.iUnits
                        Case 0
                            udtSetting.SeamAll = CDbl(sValue)
                        Case 1
                            Select Case cmbSeams.Text
                                Case "0"
                                    udtSetting.SeamAll = 0
                                Case "0.3"
                                    udtSetting.SeamAll = 0.125
                                Case "0.6"
                                    udtSetting.SeamAll = 0.25
                                Case "1"
                                    udtSetting.SeamAll = 0.375
                                Case "1.3"
                                    udtSetting.SeamAll = 0.5
                                Case "1.6"
                                    udtSetting.SeamAll = 0.625
                                Case "2"
                                    udtSetting.SeamAll = 0.75
                                Case "2.5"
                                    udtSetting.SeamAll = 0.875
                                Case "3"
                                    udtSetting.SeamAll = 1
                            End Select
                    End Select

                    ' Once seams are in use, a garment that is not a fit garment and has no hem
                    ' width gets a hem width of 2; an existing nonzero hem width is kept.
                    If udtSetting.SeamAll > 0 Then
                        If udtSetting.HemWidth = 0 And udtStyle.FitGarment = False Then
                            udtSetting.HemWidth = 2
                        End If
                    End If

                Case "cmbShoulderDartPos"
                    udtSetting.ShoulderDartPos = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbShoulderHeight"
                    udtSetting.ShoulderHeight = CDbl(sValue) / udtGlobal.dUnits

                    gdBicepArmDrop = 0
                    gdCapIncrement = 0

                    ' Both slopes are rebuilt from the measured slopes plus the new shoulder
                    ' height, so they always reflect the latest setting rather than adding up over
                    ' repeated changes.
                    gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
                    gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

                Case "cmbShoulderLength"
                    udtSetting.ShoulderLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbShoulderPoint"
                    udtSetting.ShoulderPoint = CDbl(sValue) / udtGlobal.dUnits

                    ' Zero clears both points. A positive value moves front and back apart by its
                    ' size: 3 gives front -3 and back 3. A negative value -3 gives front 3 and
                    ' back -3, so back keeps the signed value and front has the opposite sign.
                    If udtSetting.ShoulderPoint = 0 Then
                        udtSetting.FShoulderPoint = 0
                        udtSetting.BShoulderPoint = 0
                    Else

                        If udtSetting.ShoulderPoint > 0 Then
                            udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
                            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
                        ElseIf udtSetting.ShoulderPoint < 0 Then
                            udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
                            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
                        End If

                    End If

                Case "cmbSideArmPoint"
                    udtSetting.SideArmPoint = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSideHipPoint"
                    udtSetting.SideHipPoint = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSideWaistPoint"
                    udtSetting.SideWaistPoint = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSkirtGathers"
                    udtSetting.SkirtGathers = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSleeveCap"
                    udtSetting.SleeveCapHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSleeveCuffWidth"
                    udtSetting.SleeveCuffWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSleeveElbowCir"
                    udtSetting.SleeveElbowCir = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSleeveElbowDepth"
                    udtSetting.SleeveElbowDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSleeveFlare"
                    udtSetting.SleeveFlare = CInt(CInt(sValue) / udtGlobal.dUnits)

                Case "cmbSleeveGathers"
                    udtSetting.SleeveGathers = CDbl(cmbSleeveGathers.Text) / udtGlobal.dUnits

                Case "cmbSleeveHem"
                    udtSetting.SleeveHemCir = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSleeveHemWidth"
                    udtSetting.SleeveHemWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbSleeveLength"

                    udtSetting.SleeveLength = CDbl(sValue) / udtGlobal.dUnits

                    ' The hem choice and seam reset depend on gdShWrist; with gdShWrist 24, a
                    ' length of 11 gives ChangeSleeveHem(2) and resets the seam, 15 gives hem 1
                    ' but still resets the seam (below 16.08), and 17 changes neither.
                    If udtSetting.SleeveLength < gdShWrist / 2 Then
                        Call ChangeSleeveHem(2)
                    Else
                        Call ChangeSleeveHem(1)
                    End If

                    If udtSetting.SleeveLength < gdShWrist * 0.67 Then
                        ' Only the four listed shaped seams are reset to code 1 on a short sleeve;
                        ' other seam styles are kept.
                        Select Case udtStyleText.SleeveSeam
                            Case "Curved", "Wrist Dart", "Elbow Dart", "Flared"
                                udtStyle.SleeveSeam = 1
                        End Select
                    End If

                Case "cmbSleevePleatWidth"
                    udtSetting.SleevePleatWidth = CDbl(sValue) / udtGlobal.dUnits

                    gdBicepArmDrop = 0
                    gdCapIncrement = 0

                Case "cmbSsDrop"
                    udtSetting.SsDrop = CDbl(sValue) / udtGlobal.dUnits
                    Select Case giGarmentType
                        Case eGarmentType.Pants
                            Select Case udtStyle.StyleName
                                ' For the P1105 styles the side drop also sets the front and back
                                ' drops, both in udtSetting and in their combo texts.
                                Case "P1105-W", "P1105-M", "P1105-C"

                                    udtSetting.CfDrop = udtSetting.SsDrop
                                    udtSetting.CbDrop = udtSetting.SsDrop

                                    cmbCfDrop.Text = CDbl(sValue).ToString
                                    cmbCbDrop.Text = CDbl(sValue).ToString

                                Case "P1111-W"
                                    If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                                        chkWildCut.Enabled = False
                                        chkWildCut.Checked = False
                                    Else
                                        chkWildCut.Enabled = True
                                    End If

                                Case Else
                                    ' Other pant styles with LWaist 3 copy the side drop to front
                                    ' and back in the same way; with any other LWaist the side
                                    ' drop stands alone.
                                    Select Case udtStyle.LWaist
                                        Case 3

                                            cmbCfDrop.Text = CDbl(sValue).ToString
                                            cmbCbDrop.Text = CDbl(sValue).ToString

                                            udtSetting.CfDrop = udtSetting.SsDrop
                                            udtSetting.CbDrop = udtSetting.SsDrop

                                    End Select
                            End Select

                    End Select

                Case "cmbSsMove"
                    udtSetting.SSMove = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbStrapLength"

                    udtAccess.StrapLength = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbStrapWidth"
                    udtSetting.StrapWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbStretch"
                    ' The index and text are stored first so that GetStretchReduction is called
                    ' with the new stretch choice in place.
                    udtSetting.StretchType = cmbStretch.SelectedIndex

                    udtStyleText.StretchFactor = sValue
                    GetStretchReduction()

                Case "cmbUPocketHeight"
                    udtSetting.UPocketHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbUPocketWidth"
                    udtSetting.UPocketWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbWaistband"
                    udtSetting.WaistbandWidth = CDbl(sValue) / udtGlobal.dUnits

                    ' A waistband change overwrites ElasticWidth, so whichever of cmbWaistband and
                    ' cmbElastic was changed last sets the elastic width.
                    udtSetting.ElasticWidth = udtSetting.WaistbandWidth

                Case "cmbWaistEase"
                    udtSetting.WaistEase = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbWidth"
                    udtAccess.Width = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbYokeDepth"
                    ' This control writes FYokeDepth, the same field as cmbFYokeDepth.
                    udtSetting.FYokeDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBraHeight"
                    udtSetting.BraHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCfWidth"
                    udtSetting.BraCfWidth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCfHeight"
                    udtSetting.BraCfHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbCbHeight"
                    udtSetting.BraCbHeight = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBraBand"
                    udtSetting.BraBand = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbFStrapOffset"
                    udtSetting.FStrapOffset = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBStrapOffset"
                    udtSetting.BStrapOffset = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBraStretch0"
                    ' Each of the four bra stretch combos stores its own text and then runs the
                    ' same GetBraStretchReduction.
                    udtStyleText.BraStretch0 = sValue
                    GetBraStretchReduction()

                Case "cmbBraStretch1"
                    udtStyleText.BraStretch1 = sValue
                    GetBraStretchReduction()

                Case "cmbBraStretch2"
                    udtStyleText.BraStretch2 = sValue
                    GetBraStretchReduction()

                Case "cmbBraStretch3"
                    udtStyleText.BraStretch3 = sValue
                    GetBraStretchReduction()

                Case "cmbBraBustCir"
                    udtSetting.BraBustCir = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBraBustPt"
                    udtSetting.BraBustPt = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBraBustDepth"
                    udtSetting.BraBustDepth = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBustMound"
                    udtSetting.BustMound = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBustCurve"
                    udtSetting.BustCurve = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbBustRadius"
                    udtSetting.BustRadius = CDbl(sValue) / udtGlobal.dUnits

                Case "cmbUnderarmHeight"
                    udtSetting.BraUnderarmHeight = CDbl(sValue) / udtGlobal.dUnits

            End Select

            ' This runs after every case, including an unmatched sID, so each combo change is
            ' followed by a style update.
            Call modCreateBlocks.UpdateStyle()

        Catch ex As Exception
            ' The method name comes from reflection and is passed to GeneralError with the
            ' exception, so a failed conversion here is reported there instead of propagating to
            ' the caller.
            Dim strCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strCurrentMethod, ex)
        End Try
    End Sub

End Module
