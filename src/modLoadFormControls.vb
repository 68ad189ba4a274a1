Option Explicit On

''' <summary>
''' Copies the current style's stored settings into the pattern editor controls, one loader per
''' garment type. Each loader converts lengths to display units and then triggers a redraw.
''' </summary>
Module modLoadFormControls

    ''' <summary>
    ''' Loads the blouse fields from udtSetting and udtMeas, derives the front and back neck
    ''' offsets, then redraws. Values are read from the current udtSetting, so it must already hold
    ''' the style being loaded.
    ''' </summary>
    Friend Sub LoadBlouseControls()
        ' The first exception from any assignment skips everything after it, including
        ' UpdateStyle. Controls already written keep their new text, and the rest keep whatever
        ' they showed before.
        Try

            ' The flag is raised before the first control is written and lowered only after the
            ' last one. Every Text, Checked and SelectedIndex change in this block therefore
            ' happens with the flag set.
            gbLoadStyle = True

            ' The neck and armhole spin values are copied as stored, with no dUnits scaling or
            ' rounding. Unlike the cmb fields, their text does not change when the display units
            ' change.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString()
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString()
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString()
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString()

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString()
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString()
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString()
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString()

            ' Values are stored in one unit, scaled by dUnits, then rounded to RoundUnits decimal
            ' places. Math.Round with no mode rounds halves to even. With dUnits 2 and RoundUnits
            ' 1, a SeamAll of 0.625 becomes 1.25 and is shown as 1.2, not 1.3.
            cmbSeams.Text = System.Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBustDepth.Text = System.Math.Round(udtSetting.DartPtVert * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBustPt.Text = System.Math.Round(udtSetting.DartPtHorz * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipDepth.Text = System.Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckWidth.Text = System.Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckPoint.Text = System.Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' CDbl does not round, so CfLength keeps every digit of the scaled value whatever
            ' RoundUnits is. With dUnits 2, a CfLength of 1.234 is shown as 2.468 even when
            ' RoundUnits is 1.
            cmbCfLength.Text = CDbl(udtSetting.CfLength * udtGlobal.dUnits).ToString()
            cmbArmhole.Text = System.Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' CInt rounds to a whole number, and halves go to the even neighbour. Cb is added
            ' unrounded here. With Cb 16.5, FinLength 2.25 and dUnits 2, the result is (16.5 +
            ' 2.25) * 2 = 37.5, which is shown as 38.
            cmbLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
            ' Flare is shown as a whole number after scaling, with halves going to even. With
            ' dUnits 2, a flare of 1.25 gives 2.5, which is shown as 2.
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
            cmbCfExtension.Text = System.Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCbExtension.Text = System.Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderHeight.Text = System.Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderPoint.Text = System.Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBTorsoDartPosition.Text = System.Math.Round(udtSetting.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFLDartLength.Text = System.Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBLDartLength.Text = System.Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFUDartLength.Text = System.Math.Round(udtSetting.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBUDartLength.Text = System.Math.Round(udtSetting.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbChestEase.Text = System.Math.Round(udtSetting.ChestEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbWaistEase.Text = System.Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipEase.Text = System.Math.Round(udtSetting.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbDartOverride.Text = System.Math.Round(udtSetting.DartOverride * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideArmPoint.Text = System.Math.Round(udtSetting.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideWaistPoint.Text = System.Math.Round(udtSetting.SideWaistPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideHipPoint.Text = System.Math.Round(udtSetting.SideHipPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCollar.Text = System.Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketHeight.Text = System.Math.Round(udtSetting.UPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketWidth.Text = System.Math.Round(udtSetting.UPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveElbowCir.Text = System.Math.Round(udtSetting.SleeveElbowCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveElbowDepth.Text = System.Math.Round(udtSetting.SleeveElbowDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveCuffWidth.Text = System.Math.Round(udtSetting.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveHemCir.Text = System.Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveCapHeight.Text = System.Math.Round(udtSetting.SleeveCapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

            ' The flag is lowered before the offsets are derived and before UpdateStyle, so the
            ' redraw runs with the flag cleared and with the new neck offsets in place.
            gbLoadStyle = False

            ' NeckPoint is split into opposite-signed front and back offsets. FNeckPoint always
            ' ends up as -NeckPoint and BNeckPoint as NeckPoint: 0.5 gives front -0.5 and back
            ' 0.5, and -0.25 gives front 0.25 and back -0.25. The offsets stay in stored units,
            ' because they come from udtSetting and not from the converted control text. A NaN
            ' matches none of the three branches, so both offsets keep their earlier values.
            If udtSetting.NeckPoint = 0 Then
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf udtSetting.NeckPoint > 0 Then
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            ElseIf udtSetting.NeckPoint < 0 Then
                udtSetting.FNeckPoint = System.Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            End If

            ' UpdateStyle runs last, once all fields and derived offsets are in place.
            UpdateStyle()

        Catch ex As Exception
            ' Cleared first thing in the Catch, so the flag is never left raised when this Sub
            ' returns, whichever write failed. The same clearing appears in every loader's Catch
            ' below.
            gbLoadStyle = False
            ' GetCurrentMethod gives the name of this Sub, so the error report names the garment
            ' loader that failed.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the jumpsuit fields, which cover both the bodice and the pant controls. It then
    ''' derives the front and back neck offsets and redraws.
    ''' </summary>
    Friend Sub LoadJumpsuitControls()
        ' The jumpsuit loader has the same shape as the blouse loader. One Try covers every write,
        ' so the first failing assignment skips the remaining fields, the neck split and
        ' UpdateStyle, and control passes to the Catch below.
        Try

            ' Raised for the whole block of control writes, bodice and pant fields alike. It is
            ' lowered only after the last pant field is written.
            gbLoadStyle = True

            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString()
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString()
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString()
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString()

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString()
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString()
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString()
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString()

            ' The crotch spin values are copied as stored, like the neck and armhole spins above.
            ' Their text therefore does not change with the display units.
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString()
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString()
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString()
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString()

            ' From here on each length is scaled by dUnits. Most are rounded with Math.Round to
            ' RoundUnits places, with halves going to even. CfLength is only scaled, and the
            ' Length, Flare and HemCir fields are cut to whole numbers with CInt.
            cmbFCrotchExt.Text = System.Math.Round(udtSetting.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBCrotchExt.Text = System.Math.Round(udtSetting.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipShape.Text = System.Math.Round(udtSetting.HipShape * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSeams.Text = System.Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfLength.Text = CDbl(udtSetting.CfLength * udtGlobal.dUnits).ToString()
            cmbBustDepth.Text = System.Math.Round(udtSetting.DartPtVert * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBustPt.Text = System.Math.Round(udtSetting.DartPtHorz * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipDepth.Text = System.Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveElbowCir.Text = System.Math.Round(udtSetting.SleeveElbowCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveElbowDepth.Text = System.Math.Round(udtSetting.SleeveElbowDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbButton.Text = System.Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckWidth.Text = System.Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbArmhole.Text = System.Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderHeight.Text = System.Math.Round(udtSetting.ShoulderPad * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckPoint.Text = System.Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' Cb is rounded before FinLength is added, so results can differ from the blouse
            ' loader. With Cb 16.5, FinLength 2.25 and dUnits 2, CInt(16.5) is 16, then (16 +
            ' 2.25) * 2 = 36.5, which is shown as 36.
            cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
            cmbFYokeDepth.Text = System.Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBYokeDepth.Text = System.Math.Round(udtSetting.BYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderHeight.Text = System.Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderPoint.Text = System.Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBTorsoDartPosition.Text = System.Math.Round(udtSetting.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFLDartLength.Text = System.Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBLDartLength.Text = System.Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFUDartLength.Text = System.Math.Round(udtSetting.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBUDartLength.Text = System.Math.Round(udtSetting.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbChestEase.Text = System.Math.Round(udtSetting.ChestEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbWaistEase.Text = System.Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipEase.Text = System.Math.Round(udtSetting.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbDartOverride.Text = System.Math.Round(udtSetting.DartOverride * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideArmPoint.Text = System.Math.Round(udtSetting.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideWaistPoint.Text = System.Math.Round(udtSetting.SideWaistPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideHipPoint.Text = System.Math.Round(udtSetting.SideHipPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRaiseWaist.Text = System.Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCollar.Text = System.Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketHeight.Text = System.Math.Round(udtSetting.UPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketWidth.Text = System.Math.Round(udtSetting.UPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveCuffWidth.Text = System.Math.Round(udtSetting.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveHemCir.Text = System.Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveCapHeight.Text = System.Math.Round(udtSetting.SleeveCapHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString()
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString()
            cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString()
            cmbCuffWidth.Text = System.Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRuffleWidth.Text = System.Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbGodetHeight.Text = System.Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRuffleGathers.Text = System.Math.Round(udtSetting.RuffleGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCrotchEase.Text = System.Math.Round(udtSetting.CrotchEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

            gbLoadStyle = False

            ' This is the same neck split as in the blouse loader: the front offset is always the
            ' negation of NeckPoint, and the back offset is always NeckPoint.
            If udtSetting.NeckPoint = 0 Then
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf udtSetting.NeckPoint > 0 Then
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            ElseIf udtSetting.NeckPoint < 0 Then
                udtSetting.FNeckPoint = System.Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            End If

            UpdateStyle()

        Catch ex As Exception
            gbLoadStyle = False
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the pant fields and the wild-cut flag, then redraws. No neck or shoulder offsets are
    ''' derived in this loader.
    ''' </summary>
    Friend Sub LoadPantControls()
        ' As in the other loaders, a single Try covers every write. The first exception skips the
        ' remaining fields and UpdateStyle, and the Catch clears gbLoadStyle and reports under
        ' this Sub's name.
        Try

            gbLoadStyle = True

            ' The drop and side-seam settings use the shared rule: multiply by dUnits, then round
            ' to RoundUnits places with halves to even. With dUnits 2 and RoundUnits 1, a CfDrop
            ' of 0.375 becomes 0.75 and is shown as 0.8.
            cmbSsMove.Text = System.Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfDrop.Text = System.Math.Round(udtSetting.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCbDrop.Text = System.Math.Round(udtSetting.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSsDrop.Text = System.Math.Round(udtSetting.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFCrotchExt.Text = System.Math.Round(udtSetting.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBCrotchExt.Text = System.Math.Round(udtSetting.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipShape.Text = System.Math.Round(udtSetting.HipShape * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLowWaist.Text = System.Math.Round(udtSetting.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

            ' The crotch spin values keep their stored numbers, so their text is the same in any
            ' display unit.
            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString()
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString()
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString()
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString()

            cmbSeams.Text = System.Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipDepth.Text = System.Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' Pant length and hem circumference are shown as whole numbers after scaling. The
            ' other pant measurements keep RoundUnits decimal places.
            cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString()
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString()
            cmbWaistband.Text = System.Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString()
            cmbCuffWidth.Text = System.Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbKneeDepth.Text = System.Math.Round(udtSetting.KneeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbKneeWidth.Text = System.Math.Round(udtSetting.KneeCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbYokeDepth.Text = System.Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFLDartLength.Text = System.Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBLDartLength.Text = System.Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFDartPosition.Text = System.Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBDartPosition.Text = System.Math.Round(udtSetting.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRuffleWidth.Text = System.Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbGodetHeight.Text = System.Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPleatWidth.Text = System.Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRuffleGathers.Text = System.Math.Round(udtSetting.RuffleGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPointDepth.Text = System.Math.Round(udtSetting.PointDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbWaistEase.Text = System.Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipEase.Text = System.Math.Round(udtSetting.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCrotchEase.Text = System.Math.Round(udtSetting.CrotchEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLPocketHeight.Text = System.Math.Round(udtSetting.LPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLPocketWidth.Text = System.Math.Round(udtSetting.LPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketHeight.Text = System.Math.Round(udtSetting.UPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketWidth.Text = System.Math.Round(udtSetting.UPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPktOpen.Text = System.Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPktDepth.Text = System.Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPktBag.Text = System.Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' Checkbox flags come from udtStyle, not udtSetting, and are assigned directly without
            ' conversion.
            chkWildCut.Checked = udtStyle.WildCut

            gbLoadStyle = False

            ' No derived values are written before this call. The pant loader reads udtSetting and
            ' udtStyle but never assigns to them.
            UpdateStyle()

        Catch ex As Exception
            gbLoadStyle = False
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the skirt fields, then redraws. No neck or shoulder offsets are derived in this
    ''' loader.
    ''' </summary>
    Friend Sub LoadSkirtControls()
        Try

            gbLoadStyle = True

            ' Each skirt length uses the shared Math.Round rule, with a few exceptions. Length,
            ' Flare and FlareDepth are cut to whole numbers by CInt, and NumPleats is shown
            ' unscaled.
            cmbSeams.Text = System.Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipDepth.Text = System.Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbKickPleat.Text = System.Math.Round(udtSetting.KickPleatHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbYokeDepth.Text = System.Math.Round(udtSetting.SkirtYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSsMove.Text = System.Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfDrop.Text = System.Math.Round(udtSetting.CfDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCbDrop.Text = System.Math.Round(udtSetting.CbDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSsDrop.Text = System.Math.Round(udtSetting.SsDrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLowWaist.Text = System.Math.Round(udtSetting.LowWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' Length here is FinLength alone, with no Cb added, unlike the blouse and jumpsuit
            ' loaders. With FinLength 22.25 and dUnits 2, the value 44.5 is shown as 44, because
            ' halves go to even.
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString()
            cmbWaistband.Text = System.Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbButton.Text = System.Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
            ' FlareDepth is whole-numbered too. With dUnits 1, a FlareDepth of 3.5 is shown as 4
            ' and 2.5 is shown as 2.
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
            cmbPleatWidth.Text = System.Math.Round(udtSetting.PleatWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' The pleat count is shown as stored. It is a count, so it is not scaled by dUnits.
            cmbNumPleats.Text = udtSetting.NumPleats.ToString()
            cmbGodetHeight.Text = System.Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRuffleWidth.Text = System.Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRuffleGathers.Text = System.Math.Round(udtSetting.RuffleGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFLDartLength.Text = System.Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBLDartLength.Text = System.Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFDartPosition.Text = System.Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBDartPosition.Text = System.Math.Round(udtSetting.BDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbWaistEase.Text = System.Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipEase.Text = System.Math.Round(udtSetting.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLPocketHeight.Text = System.Math.Round(udtSetting.LPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLPocketWidth.Text = System.Math.Round(udtSetting.LPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketHeight.Text = System.Math.Round(udtSetting.UPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketWidth.Text = System.Math.Round(udtSetting.UPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPktOpen.Text = System.Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPktDepth.Text = System.Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbPktBag.Text = System.Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

            gbLoadStyle = False

            ' The skirt loader writes nothing back into udtSetting, so UpdateStyle runs on the
            ' stored values exactly as they were loaded.
            UpdateStyle()

        Catch ex As Exception
            gbLoadStyle = False
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the foundation fields, the crotch panel flag and all stretch selections, then redraws.
    ''' </summary>
    Friend Sub LoadFoundationControls()
        Try

            gbLoadStyle = True

            ' The checkbox is set while the flag is still raised, like the text fields below it.
            chkCrotchPanel.Checked = udtStyle.CrotchPanel
            ' Each bra and crotch measurement in this loader is scaled by dUnits and rounded to
            ' RoundUnits places. None of them is cut to a whole number here.
            cmbSeams.Text = System.Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUnderarmHeight.Text = System.Math.Round(udtSetting.BraUnderarmHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBraHeight.Text = System.Math.Round(udtSetting.BraHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfHeight.Text = System.Math.Round(udtSetting.BraCfHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfWidth.Text = System.Math.Round(udtSetting.BraCfWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCbHeight.Text = System.Math.Round(udtSetting.BraCbHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbStrapWidth.Text = System.Math.Round(udtSetting.StrapWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBraBand.Text = System.Math.Round(udtSetting.BraBand * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFStrapOffset.Text = System.Math.Round(udtSetting.FStrapOffset * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBStrapOffset.Text = System.Math.Round(udtSetting.BStrapOffset * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCrotchWidth.Text = System.Math.Round(udtSetting.CrotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbDartOverride.Text = System.Math.Round(udtSetting.DartOverride * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' The stored stretch type is used directly as a list position. The order of the items
            ' in each stretch list must therefore match the numbers saved in the style.
            cmbStretch.SelectedIndex = udtSetting.StretchType
            cmbPantyStretch.SelectedIndex = udtSetting.PantyStretchType
            ' The five bra stretch controls are addressed by position 0 to 4, and each one takes
            ' its own stored type.
            cmbBraStretch(0).SelectedIndex = udtSetting.BraStretchType0
            cmbBraStretch(1).SelectedIndex = udtSetting.BraStretchType1
            cmbBraStretch(2).SelectedIndex = udtSetting.BraStretchType2
            cmbBraStretch(3).SelectedIndex = udtSetting.BraStretchType3
            cmbBraStretch(4).SelectedIndex = udtSetting.BraStretchType4

            gbLoadStyle = False

            ' No neck or shoulder split runs in this loader. FNeckPoint, BNeckPoint and the
            ' shoulder offsets keep whatever values udtSetting already held.
            UpdateStyle()

        Catch ex As Exception
            gbLoadStyle = False
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the activewear fields, derives both the neck offsets and the shoulder offsets, then
    ''' redraws.
    ''' </summary>
    Friend Sub LoadActivewearControls()
        Try

            gbLoadStyle = True

            ' The stored stretch type is used as a list position, so the items of cmbStretch must
            ' already be in place. FillStretchComboBox lists the sStretchNames entries in order,
            ' at positions 0 to 8.
            cmbStretch.SelectedIndex = udtSetting.StretchType

            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString()
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString()
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString()
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString()

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString()
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString()
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString()
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString()

            seFPantUpDown.Text = udtSetting.FCrotchHeight.ToString()
            seFPantLeftRight.Text = udtSetting.FCrotchWidth.ToString()
            seBPantUpDown.Text = udtSetting.BCrotchHeight.ToString()
            seBPantLeftRight.Text = udtSetting.BCrotchWidth.ToString()

            cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckPoint.Text = System.Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckWidth.Text = System.Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideArmPoint.Text = System.Math.Round(udtSetting.SideArmPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideWaistPoint.Text = System.Math.Round(udtSetting.SideWaistPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSideHipPoint.Text = System.Math.Round(udtSetting.SideHipPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbDartOverride.Text = System.Math.Round(udtSetting.DartOverride * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfExtension.Text = System.Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCbExtension.Text = System.Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfLength.Text = CDbl(udtSetting.CfLength * udtGlobal.dUnits).ToString()
            cmbBTorsoDartPosition.Text = System.Math.Round(udtSetting.BTorsoDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFLDartLength.Text = System.Math.Round(udtSetting.LFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBLDartLength.Text = System.Math.Round(udtSetting.LBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFUDartLength.Text = System.Math.Round(udtSetting.UFDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBUDartLength.Text = System.Math.Round(udtSetting.UBDartLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderPoint.Text = System.Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderHeight.Text = System.Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbArmhole.Text = System.Math.Round(udtSetting.Armdrop * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRaiseWaist.Text = System.Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbInseamLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString()
            cmbFCrotchExt.Text = System.Math.Round(udtSetting.FCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBCrotchExt.Text = System.Math.Round(udtSetting.BCrotchExt * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCrotchWidth.Text = System.Math.Round(udtSetting.CrotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbInseamLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString()
            cmbPantFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
            cmbPantFlare.Text = CInt(udtSetting.PantFlare * udtGlobal.dUnits).ToString()
            cmbKneeWidth.Text = System.Math.Round(udtSetting.KneeCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString()
            ' KneeDepth is scaled but not rounded here, so it can show more decimal places than
            ' the fields that use Math.Round.
            cmbKneeDepth.Text = CDbl(udtSetting.KneeDepth * udtGlobal.dUnits).ToString()
            cmbChestEase.Text = System.Math.Round(udtSetting.ChestEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbWaistEase.Text = System.Math.Round(udtSetting.WaistEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipEase.Text = System.Math.Round(udtSetting.HipEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCrotchEase.Text = System.Math.Round(udtSetting.CrotchEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCollar.Text = System.Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLPocketHeight.Text = System.Math.Round(udtSetting.LPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLPocketWidth.Text = System.Math.Round(udtSetting.LPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketHeight.Text = System.Math.Round(udtSetting.UPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbUPocketWidth.Text = System.Math.Round(udtSetting.UPocketWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveHemWidth.Text = System.Math.Round(udtSetting.SleeveHemWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveElbowCir.Text = System.Math.Round(udtSetting.SleeveElbowCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveElbowDepth.Text = System.Math.Round(udtSetting.SleeveElbowDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveCuffWidth.Text = System.Math.Round(udtSetting.SleeveCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveCuffLength.Text = System.Math.Round(udtSetting.SleeveCuffLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveLength.Text = System.Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveHemCir.Text = System.Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveCapHeight.Text = System.Math.Round(udtSetting.SleeveCapEase * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbSleeveGathers.Text = System.Math.Round(udtSetting.SleeveGathers * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' SleeveFlare is whole-numbered with CInt. This matches FillWholeComboBox, which lists
            ' cmbSleeveFlare in whole display units.
            cmbSleeveFlare.Text = CInt(udtSetting.SleeveFlare * udtGlobal.dUnits).ToString()
            ' The label shows gdCapDiff as it is at this moment. That is before UpdateStyle runs
            ' below, so the value comes from the previous calculation, not from the style just
            ' loaded.
            lblCapEase.Text = System.Math.Round(gdCapDiff * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' Both checkbox flags come from udtStyle. They are set while gbLoadStyle is still
            ' raised, like the text fields above them.
            chkCasing.Checked = udtStyle.Casing
            chkCrotchPanel.Checked = udtStyle.CrotchPanel

            gbLoadStyle = False

            ' The neck offsets are derived first, then the shoulder offsets below. Both follow the
            ' same sign rule and are independent of each other.
            If udtSetting.NeckPoint = 0 Then
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf udtSetting.NeckPoint > 0 Then
                udtSetting.FNeckPoint = -udtSetting.NeckPoint
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            ElseIf udtSetting.NeckPoint < 0 Then
                udtSetting.FNeckPoint = System.Math.Abs(udtSetting.NeckPoint)
                udtSetting.BNeckPoint = udtSetting.NeckPoint
            End If

            ' ShoulderPoint is split like NeckPoint. For example, 0.4 gives FShoulderPoint -0.4
            ' and BShoulderPoint 0.4. This has to happen before UpdateStyle so the redraw uses the
            ' new shoulder offsets.
            If udtSetting.ShoulderPoint = 0 Then
                udtSetting.FShoulderPoint = 0
                udtSetting.BShoulderPoint = 0
            ElseIf udtSetting.ShoulderPoint > 0 Then
                udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            ElseIf udtSetting.ShoulderPoint < 0 Then
                udtSetting.FShoulderPoint = System.Math.Abs(udtSetting.ShoulderPoint)
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            End If

            UpdateStyle()

        Catch ex As Exception
            gbLoadStyle = False
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the swimwear fields, stretch selections and crotch panel flag, then redraws. No neck
    ''' or shoulder offsets are derived in this loader.
    ''' </summary>
    Friend Sub LoadSwimwearControls()
        Try

            gbLoadStyle = True

            ' The neck and armhole spins are copied as stored. Swimwear sets no crotch spins,
            ' unlike the jumpsuit and activewear loaders.
            seFNeckUpDown.Text = udtSetting.FNeckHeight.ToString()
            seFNeckLeftRight.Text = udtSetting.FNeckWidth.ToString()
            seBNeckUpDown.Text = udtSetting.BNeckHeight.ToString()
            seBNeckLeftRight.Text = udtSetting.BNeckWidth.ToString()

            seFArmUpDown.Text = udtSetting.FChestLevel.ToString()
            seFArmLeftRight.Text = udtSetting.FChestWidth.ToString()
            seBArmUpDown.Text = udtSetting.BChestLevel.ToString()
            seBArmLeftRight.Text = udtSetting.BChestWidth.ToString()

            cmbSeams.Text = System.Math.Round(udtSetting.SeamAll * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbFNeckDepth.Text = System.Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbBNeckDepth.Text = System.Math.Round(udtSetting.BNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckPoint.Text = System.Math.Round(udtSetting.NeckPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbNeckWidth.Text = System.Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' CrotchWidth and StrapWidth follow the shared scale-and-round rule, as they do in the
            ' foundation loader.
            cmbCrotchWidth.Text = System.Math.Round(udtSetting.CrotchWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbStrapWidth.Text = System.Math.Round(udtSetting.StrapWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbRaiseWaist.Text = System.Math.Round(udtSetting.RaiseWaist * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString()
            cmbHipDepth.Text = CDbl(udtSetting.HipDepth * udtGlobal.dUnits).ToString()
            cmbArmhole.Text = System.Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfLength.Text = CDbl(udtSetting.CfLength * udtGlobal.dUnits).ToString()
            cmbLength.Text = System.Math.Round(udtSetting.FinLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCfExtension.Text = System.Math.Round(udtSetting.CfExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbCbExtension.Text = System.Math.Round(udtSetting.CbExtension * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbHipDepth.Text = System.Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderLength.Text = System.Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderPoint.Text = System.Math.Round(udtSetting.ShoulderPoint * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            cmbShoulderHeight.Text = System.Math.Round(udtSetting.ShoulderHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
            ' Both stretch lists take their stored type as the list position.
            ' LoadESwimwearComboBoxes fills both lists with the same sStretchNames entries, so the
            ' positions mean the same in each.
            cmbStretch.SelectedIndex = udtSetting.StretchType
            cmbPantyStretch.SelectedIndex = udtSetting.PantyStretchType
            ' The crotch panel flag comes from udtStyle, not udtSetting, and is assigned
            ' unconverted while the flag is still raised.
            chkCrotchPanel.Checked = udtStyle.CrotchPanel

            gbLoadStyle = False

            ' This loader writes nothing into udtSetting. NeckPoint is shown in cmbNeckPoint, but
            ' FNeckPoint and BNeckPoint keep their earlier values for the redraw.
            UpdateStyle()

        Catch ex As Exception
            gbLoadStyle = False
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stretch levels by udtSetting.StretchType, in the order of GetStretchReduction's table.
    ''' </summary>
    Private ReadOnly sStretchNames() As String = {"No Stretch", "Slight", "Some", "Normal", "Moderate", "Heavy", "Super", "Surge", "Maximum"}

    ''' <summary>
    ''' The LoadE...ComboBoxes loaders below fill the setting lists of the style screens as they
    ''' open and show the current style's value in each, in display units as the loaders above
    ''' show them, so the value is one of the entries. They work on the shared controls that the
    ''' screen's Load...ControlArrays routine has pointed at its own, and skip a control the screen
    ''' does not have. This one fills the bodice settings of the tops, jumpsuit and activewear
    ''' screens, with their pockets.
    ''' </summary>
    Friend Sub LoadETopsComboBoxes()
        ' Each Fill helper clears a list, adds its entries and sets the text from udtSetting, so
        ' the current style must already be in udtSetting. The helpers have no handler of their
        ' own. The first exception from any of them ends this Sub, and GeneralError gets this
        ' Sub's name rather than the helper's.
        Try
            ' In centimetres, the seam list is the fixed text list of FillSeamsComboBox. In any
            ' other unit it is built like the lists below, from 0 to 1 by eighths.
            FillSeamsComboBox()
            ' This call is made even for screens without a stretch setting. FillStretchComboBox
            ' returns at once when cmbStretch is Nothing or disposed.
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            ' Each FillComboBox call gives its range and step in stored units, and the helper
            ' scales them. With dUnits 1, the range -2 to 4 by 0.25 gives 25 entries, from -2
            ' through 4.
            FillComboBox(cmbArmhole, -2, 4, 0.25, udtSetting.ArmDropSetting)
            FillComboBox(cmbBustDepth, 6, 15, 0.25, udtSetting.DartPtVert)
            FillComboBox(cmbBustPt, 2, 6, 0.25, udtSetting.DartPtHorz)
            FillComboBox(cmbDartOverride, -1, 1, 0.125, udtSetting.DartOverride)
            FillComboBox(cmbDartWidth, 0, 3, 0.125, udtSetting.DartWidth)
            FillComboBox(cmbFTorsoDartPosition, 1, 8, 0.25, udtSetting.FTorsoDartPosition)
            FillComboBox(cmbBTorsoDartPosition, 1, 8, 0.25, udtSetting.BTorsoDartPosition)
            ' The upper end of the lower-dart lists is the style's own HipDepth, read from
            ' udtSetting and not from cmbHipDepth. A HipDepth of 7 gives 2 to 7 by 0.25, which is
            ' 21 entries. A HipDepth below 2 gives an empty list, though the text is still set.
            FillComboBox(cmbFLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LFDartLength)
            FillComboBox(cmbBLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LBDartLength)
            FillComboBox(cmbFUDartLength, 0, 2, 0.25, udtSetting.UFDartLength)
            FillComboBox(cmbBUDartLength, 0, 2, 0.25, udtSetting.UBDartLength)
            FillComboBox(cmbFYokeDepth, 1, 8, 0.25, udtSetting.FYokeDepth)
            FillComboBox(cmbBYokeDepth, 1, 8, 0.25, udtSetting.BYokeDepth)
            FillComboBox(cmbFNeckDepth, 0, 12, 0.25, udtSetting.FNeckDepth)
            FillComboBox(cmbBNeckDepth, 0, 10, 0.25, udtSetting.BNeckDepth)
            FillComboBox(cmbNeckWidth, -0.75, 2, 0.125, udtSetting.NeckWidth)
            ' The neck point list runs from -1 to 1 by eighths, giving 17 entries. The value
            ' chosen here is the NeckPoint that the blouse, jumpsuit and activewear loaders split
            ' into FNeckPoint and BNeckPoint.
            FillComboBox(cmbNeckPoint, -1, 1, 0.125, udtSetting.NeckPoint)
            FillComboBox(cmbShoulderLength, -2, 2, 0.25, udtSetting.ShoulderLength)
            ' ShoulderPoint's list runs from -2 to 2 by quarters, giving 17 entries.
            ' LoadActivewearControls splits the chosen value into FShoulderPoint and
            ' BShoulderPoint with the same sign rule as the neck.
            FillComboBox(cmbShoulderPoint, -2, 2, 0.25, udtSetting.ShoulderPoint)
            FillComboBox(cmbShoulderHeight, -2, 2, 0.25, udtSetting.ShoulderHeight)
            FillComboBox(cmbSideArmPoint, -1, 1, 0.25, udtSetting.SideArmPoint)
            FillComboBox(cmbSideWaistPoint, -1, 1, 0.25, udtSetting.SideWaistPoint)
            FillComboBox(cmbSideHipPoint, -1, 1, 0.25, udtSetting.SideHipPoint)
            ' gdCrotchDepth caps the hip depth list, so it must hold the current body's value
            ' before this runs. A gdCrotchDepth below 2 leaves the list empty.
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbCfLength, -1, 2, 0.125, udtSetting.CfLength)
            FillComboBox(cmbCfExtension, 0, 3, 0.125, udtSetting.CfExtension)
            FillComboBox(cmbCbExtension, 0, 3, 0.125, udtSetting.CbExtension)
            FillComboBox(cmbButton, 0.25, 2, 0.125, udtSetting.ButtonWidth)
            FillComboBox(cmbTummyAdj, 0, 3, 0.125, udtSetting.TummyAdj)
            FillComboBox(cmbRaiseWaist, 0, 4, 0.25, udtSetting.RaiseWaist)
            ' The FillWholeComboBox ranges are in stored units too. The helper scales both ends by
            ' dUnits and rounds each with CInt, so the list holds every whole display number in
            ' between.
            FillWholeComboBox(cmbBlousing, 0, 4, udtSetting.Blousing)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.HemFlare)
            ' FlareDepth's list runs up to the stored FinLength. With FinLength 20 and dUnits 1,
            ' the entries are 0 to 20.
            FillWholeComboBox(cmbFlareDepth, 0, udtSetting.FinLength, udtSetting.FlareDepth)
            ' The jumpsuit screen's length is the pant length, and it has the pants' leg settings
            ' and hem trims; the others show the length from the back neck, Cb plus FinLength.
            If giGarmentType = 5 Then
                FillWholeComboBox(cmbLength, 1, gdSideseam, udtSetting.PantsFinLength)
                FillComboBox(cmbHipShape, -1, 1, 0.125, udtSetting.HipShape)
                FillComboBox(cmbFCrotchExt, -1, 3, 0.25, udtSetting.FCrotchExt)
                FillComboBox(cmbBCrotchExt, -1, 3, 0.25, udtSetting.BCrotchExt)
                ' The knee depth range is a third to two-thirds of gdSideseam, stepped by half
                ' inches from the lower end. With gdSideseam 40, the list starts at 13.333 and
                ' ends at 26.333, the last step not past 26.667. Before display rounding, its
                ' entries are therefore not on whole or half inches.
                FillComboBox(cmbKneeDepth, gdSideseam / 3, gdSideseam / 1.5, 0.5, udtSetting.KneeDepth)
                FillComboBox(cmbKneeWidth, 10, 30, 0.5, udtSetting.KneeCir)
                FillWholeComboBox(cmbHemCir, 8, 40, udtSetting.PantHemCir)
                FillTrimComboBoxes()
            Else
                ' The list and the text both use Cb plus FinLength, which LoadBlouseControls shows
                ' as CInt((Cb + FinLength) * dUnits). That is the same expression
                ' FillWholeComboBox uses, so both routines write the same text. With Cb 16,
                ' gdSideseam 40 and dUnits 1, the entries are 10 to 56.
                FillWholeComboBox(cmbLength, udtMeas.Cb - 6, udtMeas.Cb + gdSideseam, udtMeas.Cb + udtSetting.FinLength)
            End If
            ' The pocket lists come last and are filled for every screen this loader serves.
            ' FillPocketComboBoxes skips any pocket control the screen does not have.
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the sleeve lists. The sleeve-length list runs from 2 to four inches past gdShWrist, so
    ''' gdShWrist must hold the current body's value first. With gdShWrist 23, the entries go from 2
    ''' to 27 by half inches, 51 of them.
    ''' </summary>
    Friend Sub LoadESleeveComboBoxes()
        Try
            FillComboBox(cmbSleeveLength, 2, gdShWrist + 4, 0.5, udtSetting.SleeveLength)
            FillComboBox(cmbSleeveHemCir, 6, 30, 0.5, udtSetting.SleeveHemCir)
            FillComboBox(cmbSleeveCuffWidth, 0.5, 4, 0.25, udtSetting.SleeveCuffWidth)
            ' Cap height is an adjustment around zero, from -1 to 1 by eighths, which gives 17
            ' entries.
            FillComboBox(cmbSleeveCapHeight, -1, 1, 0.125, udtSetting.SleeveCapHeight)
            FillComboBox(cmbSleeveElbowCir, 8, 20, 0.25, udtSetting.SleeveElbowCir)
            FillComboBox(cmbSleeveElbowDepth, 8, 16, 0.25, udtSetting.SleeveElbowDepth)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the collar, band, notch and lapel lists. Each call is skipped for a control the
    ''' current screen does not have, so one routine serves every screen with any of these settings.
    ''' </summary>
    Friend Sub LoadECollarComboBoxes()
        Try
            FillComboBox(cmbCollar, 1, 6, 0.25, udtSetting.CollarWidth)
            FillComboBox(cmbCollarBandWidth, 0.5, 2, 0.125, udtSetting.CollarBandWidth)
            FillComboBox(cmbNotchWidth, 0.5, 3, 0.125, udtSetting.NotchWidth)
            FillComboBox(cmbNotchDepth, 0.5, 3, 0.125, udtSetting.NotchDepth)
            FillComboBox(cmbNotchPoint, 0, 3, 0.125, udtSetting.NotchPoint)
            ' The angle lists step by 5 from 0 to 90, which gives 19 entries before display
            ' rounding.
            FillComboBox(cmbNotchAngle, 0, 90, 5, udtSetting.NotchAngle)
            FillComboBox(cmbLapelAngle, 0, 90, 5, udtSetting.LapelAngle)
            FillComboBox(cmbLapelWidth, 1, 5, 0.25, udtSetting.LapelWidth)
            FillComboBox(cmbPeakDepth, 0, 3, 0.125, udtSetting.PeakDepth)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the ease lists. Chest, waist and hip ease each run from -4 to 12 by quarters, 65
    ''' entries each, so a negative ease is one of the choices. Crotch ease starts at 0.
    ''' </summary>
    Friend Sub LoadEEaseComboBoxes()
        Try
            FillComboBox(cmbChestEase, -4, 12, 0.25, udtSetting.ChestEase)
            FillComboBox(cmbWaistEase, -4, 12, 0.25, udtSetting.WaistEase)
            FillComboBox(cmbHipEase, -4, 12, 0.25, udtSetting.HipEase)
            FillComboBox(cmbCrotchEase, 0, 4, 0.25, udtSetting.CrotchEase)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the pant screen's own lists, then the shared waist, trim and pocket groups. Those
    ''' groups are also called by the skirt loader, so a change to them affects both screens.
    ''' </summary>
    Friend Sub LoadEPantsComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbHipShape, -1, 1, 0.125, udtSetting.HipShape)
            FillComboBox(cmbFCrotchExt, -1, 3, 0.25, udtSetting.FCrotchExt)
            FillComboBox(cmbBCrotchExt, -1, 3, 0.25, udtSetting.BCrotchExt)
            FillComboBox(cmbKneeDepth, gdSideseam / 3, gdSideseam / 1.5, 0.5, udtSetting.KneeDepth)
            FillComboBox(cmbKneeWidth, 10, 30, 0.5, udtSetting.KneeCir)
            FillComboBox(cmbYokeDepth, 1, 8, 0.25, udtSetting.FYokeDepth)
            FillComboBox(cmbCuffWidth, 0, 4, 0.25, udtSetting.PantCuffWidth)
            ' Pant length is a whole-number list from 1 to gdSideseam. A PantsFinLength above
            ' gdSideseam is shown as text but is not one of the entries.
            FillWholeComboBox(cmbLength, 1, gdSideseam, udtSetting.PantsFinLength)
            FillWholeComboBox(cmbHemCir, 8, 40, udtSetting.PantHemCir)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.PantFlare)
            FillWholeComboBox(cmbPanelWidth, 0, 12, udtSetting.PantPanelWidth)
            FillWaistComboBoxes()
            FillTrimComboBoxes()
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the skirt screen's lists. Skirt length runs from 5 to 20 past gdSideseam, and flare
    ''' depth runs up to the stored FinLength.
    ''' </summary>
    Friend Sub LoadESkirtComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbYokeDepth, 1, 8, 0.25, udtSetting.SkirtYokeDepth)
            FillComboBox(cmbButton, 0.25, 2, 0.125, udtSetting.ButtonWidth)
            FillComboBox(cmbCfExtension, 0, 3, 0.125, udtSetting.CfExtension)
            FillComboBox(cmbCbExtension, 0, 3, 0.125, udtSetting.CbExtension)
            FillComboBox(cmbKickPleat, 4, 12, 0.5, udtSetting.KickPleatHeight)
            FillComboBox(cmbSkirtGathers, 0, 20, 0.5, udtSetting.SkirtGathers)
            FillWholeComboBox(cmbLength, 5, gdSideseam + 20, udtSetting.FinLength)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.HemFlare)
            FillWholeComboBox(cmbFlareDepth, 0, udtSetting.FinLength, udtSetting.FlareDepth)
            FillWholeComboBox(cmbPanelWidth, 0, 12, udtSetting.PantPanelWidth)
            FillWholeComboBox(cmbFHemDepth, 0, 10, udtSetting.FrontHemDepth)
            FillWholeComboBox(cmbBHemDepth, 0, 10, udtSetting.BackHemDepth)
            ' A count of pleats, not a length, so it is listed without units.
            If cmbNumPleats IsNot Nothing AndAlso Not cmbNumPleats.IsDisposed Then
                ' The entries are Integers from 1 to 20. The text is the stored count unscaled, so
                ' a NumPleats of 0 or above 20 is shown but is not an entry.
                cmbNumPleats.Properties.Items.Clear()
                For iPleats As Integer = 1 To 20
                    cmbNumPleats.Properties.Items.Add(iPleats)
                Next
                cmbNumPleats.Text = udtSetting.NumPleats.ToString
            End If
            ' The waist group reads HipDepth from udtSetting for its dart lists, not from the
            ' cmbHipDepth text filled above.
            FillWaistComboBoxes()
            FillTrimComboBoxes()
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The leg, crotch and sleeve settings only the activewear screen has; its bodice, sleeve,
    ''' collar and ease lists come from the shared loaders.
    ''' </summary>
    Friend Sub LoadEActivewearComboBoxes()
        Try
            FillComboBox(cmbFCrotchExt, -1, 3, 0.25, udtSetting.FCrotchExt)
            FillComboBox(cmbBCrotchExt, -1, 3, 0.25, udtSetting.BCrotchExt)
            FillComboBox(cmbCrotchWidth, 1, 6, 0.25, udtSetting.CrotchWidth)
            FillComboBox(cmbKneeDepth, gdSideseam / 3, gdSideseam / 1.5, 0.5, udtSetting.KneeDepth)
            FillComboBox(cmbKneeWidth, 10, 30, 0.5, udtSetting.KneeCir)
            FillComboBox(cmbCuffWidth, 0, 4, 0.25, udtSetting.PantCuffWidth)
            ' cmbInseamLength takes PantsFinLength here, from 1 to gdSideseam in whole display
            ' units, as the pant length list does on the pants screen.
            FillWholeComboBox(cmbInseamLength, 1, gdSideseam, udtSetting.PantsFinLength)
            FillWholeComboBox(cmbHemCir, 8, 40, udtSetting.PantHemCir)
            FillWholeComboBox(cmbPantFlare, 0, 12, udtSetting.PantFlare)
            FillComboBox(cmbSleeveCuffLength, 0, 4, 0.25, udtSetting.SleeveCuffLength)
            FillComboBox(cmbSleeveGathers, 0, 12, 0.5, udtSetting.SleeveGathers)
            FillComboBox(cmbSleeveHemWidth, 0.25, 3, 0.125, udtSetting.SleeveHemWidth)
            FillComboBox(cmbSleevePleatWidth, 0, 3, 0.25, udtSetting.SleevePleatWidth)
            FillWholeComboBox(cmbSleeveFlare, 0, 10, udtSetting.SleeveFlare)
            FillTrimComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the swimwear lists. Both stretch lists get the same nine sStretchNames entries, and
    ''' each is selected by its own stored type.
    ''' </summary>
    Friend Sub LoadESwimwearComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillStretchComboBox(cmbPantyStretch, udtSetting.PantyStretchType)
            FillComboBox(cmbArmhole, -2, 4, 0.25, udtSetting.ArmDropSetting)
            FillComboBox(cmbFNeckDepth, 0, 12, 0.25, udtSetting.FNeckDepth)
            FillComboBox(cmbBNeckDepth, 0, 10, 0.25, udtSetting.BNeckDepth)
            FillComboBox(cmbNeckWidth, -0.75, 2, 0.125, udtSetting.NeckWidth)
            FillComboBox(cmbNeckPoint, -1, 1, 0.125, udtSetting.NeckPoint)
            FillComboBox(cmbShoulderLength, -2, 2, 0.25, udtSetting.ShoulderLength)
            FillComboBox(cmbShoulderPoint, -2, 2, 0.25, udtSetting.ShoulderPoint)
            FillComboBox(cmbShoulderHeight, -2, 2, 0.25, udtSetting.ShoulderHeight)
            FillComboBox(cmbHipDepth, 2, gdCrotchDepth, 0.25, udtSetting.HipDepth)
            FillComboBox(cmbCfLength, -1, 2, 0.125, udtSetting.CfLength)
            FillComboBox(cmbCfExtension, 0, 3, 0.125, udtSetting.CfExtension)
            FillComboBox(cmbCbExtension, 0, 3, 0.125, udtSetting.CbExtension)
            FillComboBox(cmbCrotchWidth, 1, 6, 0.25, udtSetting.CrotchWidth)
            FillComboBox(cmbStrapWidth, 0.25, 3, 0.125, udtSetting.StrapWidth)
            FillComboBox(cmbRaiseWaist, 0, 4, 0.25, udtSetting.RaiseWaist)
            FillWholeComboBox(cmbFlare, 0, 12, udtSetting.HemFlare)
            ' Swimwear length starts at 0, not at 1 as the pant length lists do, and it is
            ' FinLength alone with no Cb added.
            FillWholeComboBox(cmbLength, 0, gdSideseam, udtSetting.FinLength)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The body and leg settings of the infants screen; its sleeve and collar lists come from the
    ''' shared loaders. Its length is entered from the back neck, as ComboBoxSelected reads it,
    ''' except for style I1100-C.
    ''' </summary>
    Friend Sub LoadEInfantsComboBoxes()
        Try
            FillSeamsComboBox()
            FillStretchComboBox(cmbStretch, udtSetting.StretchType)
            FillComboBox(cmbArmhole, -2, 4, 0.25, udtSetting.ArmDropSetting)
            FillComboBox(cmbFNeckDepth, 0, 12, 0.25, udtSetting.FNeckDepth)
            FillComboBox(cmbBNeckDepth, 0, 10, 0.25, udtSetting.BNeckDepth)
            FillComboBox(cmbNeckWidth, -0.75, 2, 0.125, udtSetting.NeckWidth)
            FillComboBox(cmbNeckPoint, -1, 1, 0.125, udtSetting.NeckPoint)
            FillComboBox(cmbShoulderLength, -2, 2, 0.25, udtSetting.ShoulderLength)
            FillComboBox(cmbShoulderPoint, -2, 2, 0.25, udtSetting.ShoulderPoint)
            FillComboBox(cmbShoulderHeight, -2, 2, 0.25, udtSetting.ShoulderHeight)
            FillComboBox(cmbButton, 0.25, 2, 0.125, udtSetting.ButtonWidth)
            FillComboBox(cmbChestEase, -4, 12, 0.25, udtSetting.ChestEase)
            FillComboBox(cmbCrotchEase, 0, 4, 0.25, udtSetting.CrotchEase)
            FillComboBox(cmbFCrotchExt, -1, 3, 0.25, udtSetting.FCrotchExt)
            FillComboBox(cmbBCrotchExt, -1, 3, 0.25, udtSetting.BCrotchExt)
            FillComboBox(cmbCrotchWidth, 1, 6, 0.25, udtSetting.CrotchWidth)
            FillComboBox(cmbElastic, 0.25, 2, 0.125, udtSetting.ElasticWidth)
            FillComboBox(cmbFootLength, 2, 8, 0.25, udtSetting.FootLength)
            FillComboBox(cmbSkirtGathers, 0, 20, 0.5, udtSetting.SkirtGathers)
            FillWholeComboBox(cmbPantLength, 1, gdSideseam, udtSetting.PantsFinLength)
            ' Only the style named I1100-C takes a plain FinLength list, from 1 to gdSideseam.
            ' Every other infants style takes the back-neck list built below.
            If udtStyle.StyleName = "I1100-C" Then
                FillWholeComboBox(cmbLength, 1, gdSideseam, udtSetting.FinLength)
            Else
                ' CInt rounds the neck-to-waist length to a whole number first, with halves going
                ' to even, and the whole list is built around it. With Cb 10.5 and BNeckDepth 0.5,
                ' iNeckToWaist is 10. With gdSideseam 20 and dUnits 1, the entries are 4 to 30,
                ' and the text is CInt(10 + FinLength).
                Dim iNeckToWaist As Integer = CInt(udtMeas.Cb - udtSetting.BNeckDepth)
                FillWholeComboBox(cmbLength, iNeckToWaist - 6, iNeckToWaist + gdSideseam, iNeckToWaist + udtSetting.FinLength)
            End If
            FillTrimComboBoxes()
            FillPocketComboBoxes()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The waist, dart and drop settings shared by the pants and skirt screens.
    ''' </summary>
    Private Sub FillWaistComboBoxes()
        ' These group helpers have no Try of their own. An exception skips the rest of the group
        ' and reaches the calling loader's Catch.
        FillComboBox(cmbWaistband, 0.5, 3, 0.25, udtSetting.WaistbandWidth)
        FillComboBox(cmbFLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LFDartLength)
        FillComboBox(cmbBLDartLength, 2, udtSetting.HipDepth, 0.25, udtSetting.LBDartLength)
        FillComboBox(cmbFDartPosition, 1, 8, 0.25, udtSetting.FDartPosition)
        FillComboBox(cmbBDartPosition, 1, 8, 0.25, udtSetting.BDartPosition)
        FillComboBox(cmbSsMove, -2, 2, 0.125, udtSetting.SSMove)
        ' The three drop lists share one range, from -3 up to two-thirds of gdCrotchDepth. With
        ' gdCrotchDepth 9, that is -3 to 6 by quarters, 37 entries.
        FillComboBox(cmbCfDrop, -3, gdCrotchDepth / 1.5, 0.25, udtSetting.CfDrop)
        FillComboBox(cmbCbDrop, -3, gdCrotchDepth / 1.5, 0.25, udtSetting.CbDrop)
        FillComboBox(cmbSsDrop, -3, gdCrotchDepth / 1.5, 0.25, udtSetting.SsDrop)
        ' The low-waist list is centred on the body's WaistCir, 10 either side. With WaistCir 28,
        ' it runs from 18 to 38 by quarters, 81 entries.
        FillComboBox(cmbLowWaist, udtMeas.WaistCir - 10, udtMeas.WaistCir + 10, 0.25, udtSetting.LowWaist)
        FillComboBox(cmbPleatWidth, 0.5, 4, 0.25, udtSetting.PleatWidth)
    End Sub

    ''' <summary>
    ''' Godets, ruffles and points at the hem.
    ''' </summary>
    Private Sub FillTrimComboBoxes()
        ' Called by the tops loader for the jumpsuit screen only, and by the pants, skirt,
        ' activewear and infants loaders.
        FillComboBox(cmbGodetHeight, 4, 16, 0.5, udtSetting.GodetHeight)
        FillComboBox(cmbGodetWidth, 2, 12, 0.5, udtSetting.GodetWidth)
        FillComboBox(cmbRuffleWidth, 1, 8, 0.25, udtSetting.RuffleWidth)
        FillComboBox(cmbRuffleGathers, 0, 12, 0.5, udtSetting.RuffleGathers)
        FillComboBox(cmbPointDepth, 0, 6, 0.25, udtSetting.PointDepth)
    End Sub

    ''' <summary>
    ''' Called by the tops, pants, skirt and infants loaders. Each pocket control is skipped when
    ''' the screen lacks it.
    ''' </summary>
    Private Sub FillPocketComboBoxes()
        FillComboBox(cmbUPocketHeight, 2, 8, 0.25, udtSetting.UPocketHeight)
        FillComboBox(cmbUPocketWidth, 2, 8, 0.25, udtSetting.UPocketWidth)
        FillComboBox(cmbLPocketHeight, 3, 10, 0.25, udtSetting.LPocketHeight)
        FillComboBox(cmbLPocketWidth, 3, 10, 0.25, udtSetting.LPocketWidth)
        FillComboBox(cmbPktOpen, 4, 8, 0.25, udtSetting.PktOpen)
        FillComboBox(cmbPktDepth, 1, 6, 0.25, udtSetting.PktDepth)
        FillComboBox(cmbPktBag, 4, 12, 0.25, udtSetting.BagDepth)
    End Sub

    ''' <summary>
    ''' Lists dFrom to dTo by dStep, given in inches, in display units, and shows dValue. A control
    ''' the current screen does not have (Nothing, or left from a closed screen) is skipped.
    ''' </summary>
    Private Sub FillComboBox(cmb As DevExpress.XtraEditors.ComboBoxEdit, dFrom As Double, dTo As Double, dStep As Double, dValue As Double)
        ' Nothing covers a screen without this setting, and IsDisposed covers a control of a
        ' screen already closed. Either way the Sub returns before touching Items or Text.
        If cmb Is Nothing OrElse cmb.IsDisposed Then Exit Sub
        ' The list is cleared first, so calling this again replaces the entries rather than adding
        ' a second set.
        cmb.Properties.Items.Clear()
        ' The bounds and step are read once. The loop includes dTo when dFrom plus a whole number
        ' of steps reaches it exactly, and the steps used in this module (0.125, 0.25, 0.5, 5) add
        ' exactly in binary. If dTo is below dFrom, no entries are added, but the text below is
        ' still set.
        For d As Double = dFrom To dTo Step dStep
            ' Each entry is scaled and rounded on its own, the same way the loaders above write
            ' their text. Neighbouring entries can round to the same number: with dUnits 1 and
            ' RoundUnits 0, both 0.25 and 0.5 give 0, and 0.75 gives 1.
            cmb.Properties.Items.Add(Math.Round(d * udtGlobal.dUnits, udtGlobal.RoundUnits))
        Next
        ' The text uses the same rounding as the entries, so a dValue on the list's grid matches
        ' one entry exactly. A value off the grid or outside the range is shown but matches no
        ' entry.
        cmb.Text = Math.Round(dValue * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
    End Sub

    ''' <summary>
    ''' Whole numbers in display units, for the settings whose handlers read the text with CInt.
    ''' </summary>
    Private Sub FillWholeComboBox(cmb As DevExpress.XtraEditors.ComboBoxEdit, dFrom As Double, dTo As Double, dValue As Double)
        If cmb Is Nothing OrElse cmb.IsDisposed Then Exit Sub
        cmb.Properties.Items.Clear()
        ' Both ends are scaled and then rounded with CInt, with halves going to even, so the list
        ' holds every whole display number between them. With an upper end of 40.5 and dUnits 1,
        ' the list ends at 40. With dFrom 1 and dUnits 2, it starts at 2.
        For i As Integer = CInt(dFrom * udtGlobal.dUnits) To CInt(dTo * udtGlobal.dUnits)
            cmb.Properties.Items.Add(i)
        Next
        ' The text is CInt of the scaled value. That is the same rounding the Load...Controls
        ' loaders use for Length, Flare and HemCir, so both routines write the same text for the
        ' same setting.
        cmb.Text = CInt(dValue * udtGlobal.dUnits).ToString
    End Sub

    ''' <summary>
    ''' Lists the nine sStretchNames entries in order, so each name's list position equals the
    ''' stored stretch number that the loaders set as SelectedIndex.
    ''' </summary>
    Private Sub FillStretchComboBox(cmb As DevExpress.XtraEditors.ComboBoxEdit, iStretchType As Integer)
        If cmb Is Nothing OrElse cmb.IsDisposed Then Exit Sub
        cmb.Properties.Items.Clear()
        For Each sName As String In sStretchNames
            cmb.Properties.Items.Add(sName)
        Next
        ' The stored type is used directly as a list position, 0 for the first name through 8 for
        ' the last.
        cmb.SelectedIndex = iStretchType
    End Sub

    ''' <summary>
    ''' In centimetres the seam handlers take exactly these texts, one for each eighth of an inch
    ''' from 0 to 1; in inches the value is listed as it is stored.
    ''' </summary>
    Private Sub FillSeamsComboBox()
        ' Checked here because the centimetre branch works on cmbSeams directly. The other branch
        ' goes through FillComboBox, which makes the same check again.
        If cmbSeams Is Nothing OrElse cmbSeams.IsDisposed Then Exit Sub
        Select Case udtGlobal.iUnits
            Case 1
                Dim sSeams() As String = {"0", "0.3", "0.6", "1", "1.3", "1.6", "2", "2.5", "3"}
                cmbSeams.Properties.Items.Clear()
                For Each sSeam As String In sSeams
                    cmbSeams.Properties.Items.Add(sSeam)
                Next
                ' The stored seam is turned into a list position by counting eighths, rounding
                ' with CInt and clamping to 0 through 8. A SeamAll of 0.625 gives 5. A SeamAll of
                ' 0.0625 gives CInt(0.5), which is 0. A SeamAll of 1.5 gives 12, clamped to 8, and
                ' a negative value gives 0.
                cmbSeams.Text = sSeams(Math.Max(0, Math.Min(8, CInt(udtSetting.SeamAll / 0.125))))
            Case Else
                ' Any other unit setting lists 0 to 1 by eighths, nine entries, scaled and rounded
                ' by FillComboBox like the other lengths.
                FillComboBox(cmbSeams, 0, 1, 0.125, udtSetting.SeamAll)
        End Select
    End Sub

End Module
