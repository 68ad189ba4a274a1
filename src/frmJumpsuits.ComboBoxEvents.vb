' Event handlers for the jumpsuit form that turn each combo box, spin edit or button change into
' fields of udtSetting or udtStyle and then call UpdateStyle to rebuild the pattern. Most combo
' handlers read the combo text as a number, divide it by udtGlobal.dUnits to get the stored value,
' and do nothing while bIsLoading is True. Several handlers also work out dependent values before
' the redraw. These include signed front and back offsets, style numbers chosen from a threshold,
' shoulder slopes rebuilt from measurements, and a flare depth clamped against the finished
' length. The arm reset buttons zero spinners whose own change handlers set gbArmholeFlag, so each
' reset clears that flag last.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class frmJumpsuits
    Inherits XtraForm

#Region " Combo Box Events "

    ''' <summary>
    ''' Most handlers below follow this pattern. The combo text is converted to a number by the
    ''' division, which is the inverse of the multiply used when the flare depth is written back to
    ''' its combo. With dUnits = 2, a selected 10 is stored as 5. Text that is not a number makes
    ''' the conversion throw.
    ''' </summary>
    Private Sub cmbShoulderLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShoulderLength.SelectedIndexChanged
        ' While bIsLoading is True the selection change is ignored, so udtSetting keeps its value
        ' and UpdateStyle is not called.
        If Not bIsLoading Then
            udtSetting.ShoulderLength = cmbShoulderLength.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbChestEase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChestEase.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ChestEase = cmbChestEase.Text / udtGlobal.dUnits
            ' Both globals are zeroed before UpdateStyle whenever chest ease changes. The shoulder
            ' height handler zeroes the same pair in the same position.
            gdBicepArmDrop = 0#
            gdCapIncrement = 0#
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbWaistEase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWaistEase.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.WaistEase = cmbWaistEase.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbHipEase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHipEase.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.HipEase = cmbHipEase.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbFlare_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlare.SelectedIndexChanged
        If Not bIsLoading Then
            ' CInt rounds the text to a whole number before the division, using banker's rounding.
            ' A choice of 2.5 becomes 2 and 3.5 becomes 4, so a fractional entry never reaches
            ' HemFlare as typed.
            udtSetting.HemFlare = CInt(cmbFlare.Text) / udtGlobal.dUnits
            'Set to flared sleeve hem option
            If udtSetting.HemFlare > 0 Then
                ' Any positive flare selects sweep 2, and zero or a negative value selects sweep
                ' 1. Setting the flare back to 0 therefore also reverts the sweep.
                udtStyle.HemlineSweep = 2
            Else
                udtStyle.HemlineSweep = 1
            End If
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbHipDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHipDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.HipDepth = cmbHipDepth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLength.SelectedIndexChanged
        If Not bIsLoading Then
            ' The stored finish length depends on the pant hemline style. Styles 4 and 6 subtract
            ' RuffleWidth, styles 7 and 8 subtract PointDepth, and any other style stores the
            ' converted value alone.
            Select Case udtStyle.PantsHemline
                Case 4, 6
                    ' Here the quotient is rounded a second time before the subtraction. With text
                    ' 75 and dUnits = 2, 37.5 rounds to 38 and RuffleWidth is then taken off. The
                    ' Case Else branch keeps the unrounded quotient.
                    udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - udtSetting.RuffleWidth
                Case 7, 8
                    udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - udtSetting.PointDepth
                Case Else
                    udtSetting.PantsFinLength = CInt(cmbLength.Text) / udtGlobal.dUnits
            End Select
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbPktOpen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPktOpen.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.PktOpen = cmbPktOpen.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbPktDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPktDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.PktDepth = cmbPktDepth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbPktBag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPktBag.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.BagDepth = cmbPktBag.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbCollar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCollar.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CollarWidth = cmbCollar.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbFNeckDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFNeckDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.FNeckDepth = cmbFNeckDepth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBNeckDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBNeckDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.BNeckDepth = cmbBNeckDepth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbNeckPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNeckPoint.SelectedIndexChanged
        If Not bIsLoading Then
            ' NeckPoint keeps the signed value, while the front and back fields below always get
            ' opposite signs. The sign tests compare the raw combo text, not the converted
            ' NeckPoint.
            udtSetting.NeckPoint = cmbNeckPoint.Text / udtGlobal.dUnits
            'Assign negative or positive value to front and back
            If cmbNeckPoint.Text = 0 Then
                udtSetting.FNeckPoint = 0
                udtSetting.BNeckPoint = 0
            ElseIf cmbNeckPoint.Text > 0 Then '1-1/2" out
                ' A positive choice gives the front a negative offset and the back a positive one.
                ' With text 2 and dUnits = 1, FNeckPoint becomes -2 and BNeckPoint becomes 2. A
                ' negative choice reverses the two signs.
                udtSetting.FNeckPoint = -Math.Abs(cmbNeckPoint.Text / udtGlobal.dUnits)
                udtSetting.BNeckPoint = Math.Abs(cmbNeckPoint.Text / udtGlobal.dUnits)
            ElseIf cmbNeckPoint.Text < 0 Then '1/2" in
                udtSetting.FNeckPoint = Math.Abs(cmbNeckPoint.Text / udtGlobal.dUnits)
                udtSetting.BNeckPoint = -Math.Abs(cmbNeckPoint.Text / udtGlobal.dUnits)
            End If
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbNeckWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNeckWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.NeckWidth = cmbNeckWidth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSeams.SelectedIndexChanged
        If Not bIsLoading Then
            ' Seam allowance is never divided by dUnits. With iUnits 0 the text is stored as it
            ' stands. With iUnits 1 it goes through the fixed table below, whose results step by
            ' 0.125 from 0 to 1. Text outside that table, or any other iUnits value, leaves
            ' SeamAll unchanged from its previous value.
            Select Case udtGlobal.iUnits
                Case Is = 0 'Decimal Inches Selected---------------------------------------------------
                    udtSetting.SeamAll = cmbSeams.Text
                Case Is = 1 '---------------------------------------------------------------------
                    Select Case cmbSeams.Text
                        Case Is = "0"
                            udtSetting.SeamAll = 0
                        Case Is = "0.3"
                            udtSetting.SeamAll = 0.125
                        Case Is = "0.6"
                            udtSetting.SeamAll = 0.25
                        Case Is = "1"
                            udtSetting.SeamAll = 0.375
                        Case Is = "1.3"
                            udtSetting.SeamAll = 0.5
                        Case Is = "1.6"
                            udtSetting.SeamAll = 0.625
                        Case Is = "2"
                            udtSetting.SeamAll = 0.75
                        Case Is = "2.5"
                            udtSetting.SeamAll = 0.875
                        Case Is = "3"
                            udtSetting.SeamAll = 1
                    End Select
            End Select
            ' The sleeve hem combo is usable only while the seam allowance is positive. A seam
            ' allowance of zero disables it, though the SleeveHemCir value already stored is kept.
            If udtSetting.SeamAll > 0 Then
                cmbSleeveHem.Enabled = True
                ' HemWidth defaults to 2 only when it is still 0 and FitGarment is False, so a
                ' nonzero width is never overwritten here.
                If udtSetting.HemWidth = 0 And udtStyle.FitGarment = False Then udtSetting.HemWidth = 2
            Else
                cmbSleeveHem.Enabled = False
            End If
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBustDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBustDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.DartPtVert = cmbBustDepth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSideArmPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSideArmPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SideArmPoint = cmbSideArmPoint.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSideHipPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSideHipPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SideHipPoint = cmbSideHipPoint.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSideWaistPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSideWaistPoint.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SideWaistPoint = cmbSideWaistPoint.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSleeveCap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveCap.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveCapHeight = cmbSleeveCap.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSleeveCuffWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveCuffWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveCuffWidth = cmbSleeveCuffWidth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSleeveElbow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveElbowCir.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveElbowCir = cmbSleeveElbowCir.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSleeveElbowDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveElbowDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveElbowDepth = cmbSleeveElbowDepth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSleeveLength_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveLength.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.SleeveLength = cmbSleeveLength.Text / udtGlobal.dUnits

            ' Both thresholds scale with gdShWrist. With gdShWrist = 60, a sleeve length of 25 is
            ' under 30 and selects hem 2, and is also under 40.2, so the seam check runs. A length
            ' of 35 selects hem 1 but still runs the seam check.
            If udtSetting.SleeveLength < gdShWrist / 2 Then ChangeSleeveHem(2) Else ChangeSleeveHem(1)
            'Set Sleeve Seam to Flared Elbow Seam if sleeve length is less than 2/3 of the wrist circumference
            If udtSetting.SleeveLength < gdShWrist * 0.67 Then
                ' The test reads the text form of the sleeve seam but writes the numeric style,
                ' and udtStyleText.SleeveSeam itself is not changed here. Seam names other than
                ' the four listed are left as they are.
                Select Case udtStyleText.SleeveSeam
                    Case Is = "Curved", "Wrist Dart", "Elbow Dart", "Flared"
                        udtStyle.SleeveSeam = 1
                End Select
            End If
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbSleeveHem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSleeveHem.SelectedIndexChanged
        If Not bIsLoading Then
            ' cmbSleeveHem is enabled by the seams handler only while SeamAll is positive. Other
            ' code paths can still leave an earlier value in SleeveHemCir.
            udtSetting.SleeveHemCir = cmbSleeveHem.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbUPocketHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUPocketHeight.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.UPocketHeight = cmbUPocketHeight.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbUPocketWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUPocketWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.UPocketWidth = cmbUPocketWidth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbLPocketHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLPocketHeight.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.LPocketHeight = cmbLPocketHeight.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbLPocketWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLPocketWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.LPocketWidth = cmbLPocketWidth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbFCrotchExt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFCrotchExt.SelectedIndexChanged
        udtSetting.FCrotchExt = cmbFCrotchExt.Text / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbBCrotchExt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBCrotchExt.SelectedIndexChanged
        udtSetting.BCrotchExt = cmbBCrotchExt.Text / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbHipShape_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHipShape.SelectedIndexChanged
        udtSetting.HipShape = cmbHipShape.Text / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbHemCir_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHemCir.SelectedIndexChanged
        ' The text is rounded by CInt before the division, with the same rounding as the flare
        ' combo.
        udtSetting.PantHemCir = CInt(cmbHemCir.Text) / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbKneeWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKneeWidth.SelectedIndexChanged
        udtSetting.KneeCir = cmbKneeWidth.Text / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbKneeDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKneeDepth.SelectedIndexChanged
        udtSetting.KneeDepth = cmbKneeDepth.Text / udtGlobal.dUnits
        UpdateStyle()
    End Sub

    Private Sub cmbGodetHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGodetHeight.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.GodetHeight = cmbGodetHeight.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbGodetWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGodetWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.GodetWidth = cmbGodetWidth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBTorsoDartPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBTorsoDartPos.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.BTorsoDartPosition = cmbBTorsoDartPos.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbCollarBandWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCollarBandWidth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.CollarBandWidth = cmbCollarBandWidth.Text / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbRaiseWaist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRaiseWaist.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.RaiseWaist = cmbRaiseWaist.Text / udtGlobal.dUnits
            ' A positive raised waist selects ULength 3, and zero or below sets it to 1. Returning
            ' the combo to 0 therefore undoes the style change as well as the setting.
            If udtSetting.RaiseWaist > 0 Then
                udtStyle.ULength = 3
            Else
                udtStyle.ULength = 1
            End If
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbBlousing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBlousing.SelectedIndexChanged
        If Not bIsLoading Then
            ' The text is rounded by CInt before the division, so a fractional blousing choice is
            ' stored as the rounded whole number over dUnits.
            udtSetting.Blousing = CInt(cmbBlousing.Text) / udtGlobal.dUnits
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbShoulderPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShoulderPoint.SelectedIndexChanged
        If Not bIsLoading Then
            ' Unlike the neck point handler, the sign tests here use the converted value. The back
            ' offset always carries the sign of ShoulderPoint and the front the opposite sign. A
            ' value of -1 gives FShoulderPoint = 1 and BShoulderPoint = -1, and 0 clears both.
            udtSetting.ShoulderPoint = cmbShoulderPoint.Text / udtGlobal.dUnits
            'Assign negative or positive value to front and back
            If udtSetting.ShoulderPoint = 0 Then
                udtSetting.FShoulderPoint = 0
                udtSetting.BShoulderPoint = 0
            ElseIf udtSetting.ShoulderPoint > 0 Then '1-1/2" out
                udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            ElseIf udtSetting.ShoulderPoint < 0 Then '1/2" in
                udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
                udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
            End If
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbShoulderHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShoulderHeight.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.ShoulderHeight = cmbShoulderHeight.Text / udtGlobal.dUnits
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            ' The slopes are rebuilt from the measured values each time, not from the previous
            ' gdFSlope and gdBSlope. A new height therefore replaces the old adjustment instead of
            ' adding to it. With FSlope 5 and a height of 1, gdFSlope becomes 6, and picking 2
            ' afterwards gives 7, not 8.
            gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
            gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbStretch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStretch.SelectedIndexChanged
        If Not bIsLoading Then
            ' The index and the text of the same selection go into two separate fields. Both are
            ' set before GetStretchReduction runs, and GetStretchReduction runs before
            ' UpdateStyle.
            udtSetting.StretchType = cmbStretch.SelectedIndex
            udtStyleText.StretchFactor = cmbStretch.Text
            'Load measurement multiplier
            GetStretchReduction()
            UpdateStyle()
        End If
    End Sub

    Private Sub cmbFlareDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlareDepth.SelectedIndexChanged
        If Not bIsLoading Then
            udtSetting.FlareDepth = CInt(cmbFlareDepth.Text) / udtGlobal.dUnits
            ' The limit is FinLength minus 5 in stored units. With FinLength 30 the limit is 25,
            ' so choosing 28 with dUnits = 1 shows the message, stores 25 and puts 25 back in the
            ' combo.
            If udtSetting.FlareDepth > udtSetting.FinLength - 5 Then
                sMsg = "Flare depth cannot be lower than skirt length."
                CustomBox(sMsg, 1)
                udtSetting.FlareDepth = udtSetting.FinLength - 5
                ' The write-back multiplies by dUnits and rounds with CInt, so the combo shows the
                ' clamped depth in the same units the user chooses in.
                cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
            End If
            UpdateStyle()
        End If
    End Sub

#End Region

#Region " Button Events "

    Private Sub btnFArmReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFArmReset.Click
        If Not bIsLoading Then
            ' The front chest offsets and both spinners are zeroed before gbArmholeFlag is
            ' cleared. The spinners' EditValueChanged handlers set the flag to True and call
            ' UpdateStyle when a value actually changes. Clearing the flag first would leave it
            ' True after the reset.
            udtSetting.FChestLevel = 0
            udtSetting.FChestWidth = 0
            seFArmUpDown.Value = 0
            seFArmLeftRight.Value = 0
            gbArmholeFlag = False
            UpdateStyle()
        End If
    End Sub

    Private Sub btnBArmReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBArmReset.Click
        If Not bIsLoading Then
            ' This follows the same order as the front reset. Zeroing seBArmUpDown runs its change
            ' handler, which sets the flag, before the flag is cleared here.
            udtSetting.BChestLevel = 0
            udtSetting.BChestWidth = 0
            seBArmUpDown.Value = 0
            seBArmLeftRight.Value = 0
            gbArmholeFlag = False
            UpdateStyle()
        End If
    End Sub

    Private Sub seFArmUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seFArmUpDown.EditValueChanged
        If Not bIsLoading Then
            ' The spinner value is read on change and stored as it is, without dividing by dUnits,
            ' unlike the combo values. Any nudge sets gbArmholeFlag, which only the reset buttons
            ' clear.
            udtSetting.FChestLevel = seFArmUpDown.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seFArmLeftRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seFArmLeftRight.EditValueChanged
        If Not bIsLoading Then
            ' This handler is bound to EditValueChanged despite its name, so it also runs when the
            ' front reset button zeroes this spinner.
            udtSetting.FChestWidth = seFArmLeftRight.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

    Private Sub seBArmUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles seBArmUpDown.EditValueChanged
        If Not bIsLoading Then
            ' The back chest level is stored without unit conversion, like the front spinner
            ' values. The back reset button is the only code here that clears the flag this
            ' handler sets.
            udtSetting.BChestLevel = seBArmUpDown.Value
            gbArmholeFlag = True
            UpdateStyle()
        End If
    End Sub

#End Region

End Class
