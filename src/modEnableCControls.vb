''' <summary>
''' Turns the garment-editing combo boxes and check boxes on or off to fit the chosen style, and for
''' some styles also rewrites style fields and settings so they agree with each other. It covers
''' four families: tops (with dresses and a jacket), skirts, pants and infants. Each family has a
''' pair of subs. The ...Controls sub disables a baseline list of combos and then applies overrides
''' keyed on udtStyle.StyleName. The ...StyleTreeOptions sub re-derives control states from the
''' current style choices; its sPath argument names the tree option just changed and gates only some
''' of its blocks. All of them share the global udtStyle, udtStyleText, udtSetting, udtShowOptions
''' and udtGlobal records and the form's controls, and within each sub the last assignment to a
''' control decides its final state.
''' </summary>
Module modEnableCControls

    Public Sub EnableCTopsControls()

        ' The hem shape is held both as an enum and as display text, so both copies are set
        ' together to keep them in step.
        udtStyle.HemShape = TopsHemShape.Straight
        udtStyleText.HemShape = "Straight"
        ' This baseline disable list applies to every top style; the style cases further down
        ' re-enable individual combos, and some of those re-enables undo these lines.
        cmbSideWaistPoint.Enabled = False
        cmbSideHipPoint.Enabled = False
        cmbBustDepth.Enabled = False
        cmbBustPt.Enabled = False
        cmbDartOverride.Enabled = False
        cmbCfLength.Enabled = False
        cmbFYokeDepth.Enabled = False
        cmbBYokeDepth.Enabled = False
        cmbBlousing.Enabled = False
        cmbRaiseWaist.Enabled = False

        ' Pocket size combos are only switched off here; when a pocket is chosen they keep
        ' whatever state they already had, because this sub never enables them.
        If udtStyleText.UPocket = "No Pocket" Then
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False
        End If
        If udtStyleText.LPocket = "No Pocket" Then
            cmbLPocketHeight.Enabled = False
            cmbLPocketWidth.Enabled = False
        End If

        ' For tops the pocket bag, depth and opening combos are disabled whatever the lower pocket
        ' choice is.
        cmbPktBag.Enabled = False
        cmbPktDepth.Enabled = False
        cmbPktOpen.Enabled = False

        ' bEnable acts as one switch for all six torso dart combos; styles that want darts set it
        ' to True and repeat the same six assignments.
        Dim bEnable As Boolean = False
        cmbFUDartLength.Enabled = bEnable
        cmbFLDartLength.Enabled = bEnable
        cmbBUDartLength.Enabled = bEnable
        cmbBLDartLength.Enabled = bEnable
        cmbFTorsoDartPosition.Enabled = bEnable
        cmbBTorsoDartPosition.Enabled = bEnable

        ' A style name with no matching case, or with an empty case, keeps the baseline states set
        ' above.
        With udtStyle
            Select Case .StyleName
                Case "T1100-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    cmbStretch.Enabled = False
                Case "T1101-C"
                Case "T1102-C"
                    cmbStretch.Enabled = False
                    ' Re-enables back yoke depth, which the baseline turned off, while the front
                    ' yoke stays off for this style.
                    cmbBYokeDepth.Enabled = True
                    cmbFYokeDepth.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbDartOverride.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbCollarBandWidth.Enabled = True
                    cmbButton.Enabled = True
                    ' T1102-C is one of the styles (with D1100-C, D1104-C and J1101-C) that turns
                    ' the torso dart combos back on after the baseline disabled them.
                    bEnable = True
                    cmbFUDartLength.Enabled = bEnable
                    cmbFLDartLength.Enabled = bEnable
                    cmbBUDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFTorsoDartPosition.Enabled = bEnable
                    cmbBTorsoDartPosition.Enabled = bEnable
                Case "T1103-C"
                    cmbStretch.Enabled = False
                    cmbButton.Enabled = True
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbHipDepth.Enabled = False
                Case "T1104-C"
                    ' The front neck depth and finished length helpers run before the combos are
                    ' disabled; the argument 2 is passed to ChangeFinishedLength unchanged.
                    ChangeFrontNeckDepth()
                    ChangeFinishedLength(2)
                    cmbStretch.Enabled = False
                    bEnable = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                    cmbSleeveElbowCir.Enabled = False
                    cmbSleeveElbowDepth.Enabled = False
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbButton.Enabled = True
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                Case "T1105-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    ' The neck shape helper takes no arguments, while the arm shape helper is
                    ' passed False.
                    EnableNeckShape()
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    bEnable = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                    cmbSleeveElbowCir.Enabled = False
                    cmbSleeveElbowDepth.Enabled = False
                    cmbNeckPoint.Enabled = False
                    cmbNeckWidth.Enabled = False
                    cmbBNeckDepth.Enabled = False
                    ' Unlike T1104-C, this style calls the front neck depth helper after its combo
                    ' changes rather than before.
                    ChangeFrontNeckDepth()
                Case "T1106-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    bEnable = False
                    cmbFUDartLength.Enabled = bEnable
                    cmbFLDartLength.Enabled = bEnable
                    cmbBUDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFTorsoDartPosition.Enabled = bEnable
                    cmbBTorsoDartPosition.Enabled = bEnable
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    EnableNeckShape()
                    EnableArmShape(False)
                    cmbSideArmPoint.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSleeveCapHeight.Enabled = False

                Case "T1107-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    bEnable = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                    cmbSleeveElbowCir.Enabled = False
                    cmbSleeveElbowDepth.Enabled = False
                    ' The setting keeps the raw value 6, and the combo shows it multiplied by
                    ' udtGlobal.dUnits with no rounding, so a dUnits of 2.54 displays 15.24.
                    udtSetting.FNeckDepth = 6
                    cmbFNeckDepth.Text = (6 * udtGlobal.dUnits).ToString
                    ' Neck width gets the same treatment: the stored value is 1 and the text is 1
                    ' times dUnits, also without rounding.
                    udtSetting.NeckWidth = 1
                    cmbNeckWidth.Text = (1 * udtGlobal.dUnits).ToString
                Case "T1108-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    cmbSideArmPoint.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbHipDepth.Enabled = False
                    ' Finished length is reset to 8 only when it is above 10. For example, 12
                    ' becomes 8, while 10 or 9 stays as it is before ChangeFinishedLength(3) runs.
                    If udtSetting.FinLength > 10 Then
                        udtSetting.FinLength = 8
                    End If
                    ChangeFinishedLength(3)
                Case "T1109-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    cmbSideArmPoint.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbHipDepth.Enabled = False
                Case "T1110-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    cmbNeckPoint.Enabled = False
                    cmbCfLength.Enabled = False
                    ' Raise waist is switched back on here, overriding the baseline; D1106-C does
                    ' the same.
                    cmbRaiseWaist.Enabled = True
                    cmbWaistEase.Enabled = False
                    cmbChestEase.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbHipDepth.Enabled = False
                    ChangeFrontNeckDepth()
                    ChangeFinishedLength(4)
                    ' Sleeve hem circumference is fixed at 14. The combo text is rounded with
                    ' CInt, so 14 times a dUnits of 2.54 (35.56) shows as 36.
                    udtSetting.SleeveHemCir = 14
                    cmbSleeveHemCir.Text = CInt(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                Case "T1111-C"
                Case "T1112-C"
                    ChangeFrontNeckDepth()
                    ChangeBackNeckDepth()
                    bEnable = False
                    cmbSleeveCapHeight.Enabled = bEnable
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                    cmbSleeveElbowCir.Enabled = False
                    cmbSleeveElbowDepth.Enabled = False
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                ' D1100-C enables darts, button, blousing and cuff width together, so it is the
                ' most open of the dress styles.
                Case "D1100-C"
                    cmbStretch.Enabled = False
                    bEnable = True
                    cmbFUDartLength.Enabled = bEnable
                    cmbFLDartLength.Enabled = bEnable
                    cmbBUDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFTorsoDartPosition.Enabled = bEnable
                    cmbBTorsoDartPosition.Enabled = bEnable
                    cmbButton.Enabled = True
                    cmbBlousing.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbHipDepth.Enabled = False
                Case "D1101-C"
                    cmbStretch.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                    cmbWaistEase.Enabled = False
                    ' Flare is enabled for this style even though the baseline does not touch it.
                    ' The tree-options sub still decides flare from HemlineSweep when it runs.
                    cmbFlare.Enabled = True
                    cmbHipDepth.Enabled = False
                Case "D1102-C"
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbStretch.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbChestEase.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbFlare.Enabled = True
                    cmbHipDepth.Enabled = False
                    cmbSideArmPoint.Enabled = False
                Case "D1103-C"
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbStretch.Enabled = False
                Case "D1104-C"
                    cmbStretch.Enabled = False
                    bEnable = True
                    cmbFUDartLength.Enabled = bEnable
                    cmbFLDartLength.Enabled = bEnable
                    cmbBUDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFTorsoDartPosition.Enabled = bEnable
                    cmbBTorsoDartPosition.Enabled = bEnable
                Case "D1105-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                Case "D1106-C"
                    cmbStretch.Enabled = False
                    ' Both sleeve length and hem circumference are disabled for D1106-C; the
                    ' tree-options sub disables them again for the same style.
                    cmbRaiseWaist.Enabled = True
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                Case "D1107-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbNeckPoint.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbCfLength.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                    cmbSideArmPoint.Enabled = False
                Case "D1108-C"
                    cmbStretch.Enabled = False
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    EnableNeckShape()
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    cmbChestEase.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbCfLength.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                Case "D1109-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    EnableNeckShape()
                    EnableNeckShape()
                    EnableArmShape(False)
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbSideArmPoint.Enabled = False
                Case "D1110-C"
                    cmbCollar.Enabled = False
                    cmbCollarBandWidth.Enabled = False
                    cmbStretch.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    ' Blousing is enabled here; the tree-options sub first resets it and then
                    ' re-enables it only when the length is not Mini.
                    cmbBlousing.Enabled = True
                    cmbHipDepth.Enabled = False
                ' J1101-C keeps every baseline setting except the torso darts, which it enables,
                ' and stretch, which it disables.
                Case "J1101-C"
                    bEnable = True
                    cmbFUDartLength.Enabled = bEnable
                    cmbFLDartLength.Enabled = bEnable
                    cmbBUDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFTorsoDartPosition.Enabled = bEnable
                    cmbBTorsoDartPosition.Enabled = bEnable
                    cmbStretch.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Recomputes top control states from the current udtStyle values each time a style-tree option
    ''' changes. Only the sleeve block depends on sPath; everything else runs on every call, and the
    ''' style cases at the end come last so they can override the general rules.
    ''' </summary>
    Public Sub EnableCTopsStyleTreeOptions(ByVal sPath As String)

        Dim bEnable As Boolean

        ' Blousing and raise waist start off on every call; only the D1103-C and D1110-C cases
        ' below can turn either back on.
        cmbBlousing.Enabled = False
        cmbRaiseWaist.Enabled = False
        ' A HemlineSweep of 2 enables flare and seeds HemFlare with 3 when it is zero, so an
        ' existing non-zero flare value is kept. Any other sweep disables flare.
        Select Case udtStyle.HemlineSweep
            Case 2
                cmbFlare.Enabled = True
                If udtSetting.HemFlare = 0 Then
                    udtSetting.HemFlare = 3
                End If
            Case Else
                cmbFlare.Enabled = False
        End Select

        ' Only closure codes 1, 6 and 8 enable the button combo; every other code disables it.
        Select Case udtStyle.UClosure
            Case 1, 6, 8
                cmbButton.Enabled = True
            Case Else
                cmbButton.Enabled = False
        End Select

        ' Unlike the controls sub, this check sets the upper pocket size combos in both
        ' directions.
        If udtStyleText.UPocket = "No Pocket" Then
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False
        Else
            cmbUPocketHeight.Enabled = True
            cmbUPocketWidth.Enabled = True
        End If

        ' A loose waist fit disables waist ease, side waist point and hip depth; any other fit
        ' enables all three.
        If udtStyle.WaistFit = TopsWaistFit.Loose Then
            cmbWaistEase.Enabled = False
            cmbSideWaistPoint.Enabled = False
            cmbHipDepth.Enabled = False
        Else
            cmbWaistEase.Enabled = True
            cmbSideWaistPoint.Enabled = True
            cmbHipDepth.Enabled = True
        End If

        ' With no collar style (0) both collar combos are disabled. Otherwise the collar combo is
        ' enabled and band width follows the CollarBand flag directly.
        If udtStyle.CollarStyle = 0 Then
            cmbCollar.Enabled = False
            cmbCollarBandWidth.Enabled = False
        Else
            cmbCollar.Enabled = True
            cmbCollarBandWidth.Enabled = udtStyle.CollarBand
        End If

        ' The sleeve block runs only when the changed option is "SleeveStyle". In both branches
        ' cap height and hem circumference end up disabled; the branches differ in SleeveLenOption
        ' and in whether the cuff and elbow combos are touched, and the options tree is then set
        ' from the new flag.
        If sPath = "SleeveStyle" Then
            If udtStyle.SleeveStyle = 0 Then
                udtShowOptions.SleeveLenOption = False
                bEnable = False
                cmbSleeveCapHeight.Enabled = bEnable
                cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = False
                cmbSleeveCuffWidth.Enabled = False
                cmbSleeveElbowCir.Enabled = False
                cmbSleeveElbowDepth.Enabled = False
            Else
                udtShowOptions.SleeveLenOption = True
                bEnable = True
                cmbSleeveCapHeight.Enabled = bEnable
                cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = False
            End If
            SetStyleOptionsTree()
        End If

        ' Side waist point is enabled when either torso has a dart, and this overrides the
        ' waist-fit rule above. For example, a fitted waist with 0 front and 0 back darts ends
        ' with side waist point disabled.
        If udtStyle.NumFTorsoDarts = 0 And udtStyle.NumBTorsoDarts = 0 Then
            cmbSideWaistPoint.Enabled = False
        Else
            cmbSideWaistPoint.Enabled = True
        End If

        ' Back dart combos follow the back dart count alone: 0 disables all three, any other count
        ' enables them.
        If udtStyle.NumBTorsoDarts = 0 Then
            cmbBLDartLength.Enabled = False
            cmbBUDartLength.Enabled = False
            cmbBTorsoDartPosition.Enabled = False
        Else
            cmbBLDartLength.Enabled = True
            cmbBUDartLength.Enabled = True
            cmbBTorsoDartPosition.Enabled = True
        End If

        ' The front dart combos follow the front count in the same way, independently of the back.
        If udtStyle.NumFTorsoDarts = 0 Then
            cmbFLDartLength.Enabled = False
            cmbFUDartLength.Enabled = False
            cmbFTorsoDartPosition.Enabled = False
        Else
            cmbFLDartLength.Enabled = True
            cmbFUDartLength.Enabled = True
            cmbFTorsoDartPosition.Enabled = True
        End If

        ' Flare is decided again here from the same sweep value, this time together with flare
        ' depth, so both end enabled only for a sweep of 2.
        Select Case udtStyle.HemlineSweep
            Case 2
                cmbFlare.Enabled = True
                cmbFlareDepth.Enabled = True
            Case Else
                cmbFlare.Enabled = False
                cmbFlareDepth.Enabled = False
        End Select

        With udtStyle
            Select Case .StyleName
                Case "T1101-C"
                    ' For T1101-C the back neckline and collar style are derived from the front
                    ' neckline. Front 33 gives back 17 with collar 29, front 4 sets only the back
                    ' neckline, 2 or 3 gives back 1 with no collar, and anything else gives back 1
                    ' with collar 38. The collar combos above were set from CollarStyle as it
                    ' stood before these assignments.
                    Select Case .FNeckline
                        Case 2, 3
                            .BNeckline = 1
                            .CollarStyle = 0
                        Case 33
                            .BNeckline = 17
                            .CollarStyle = 29
                        Case 4
                            .BNeckline = 4
                        Case Else
                            .BNeckline = 1
                            .CollarStyle = 38
                    End Select
                    ' No sleeve (0) selects armhole type 4; any sleeve selects type 2.
                    Select Case .SleeveStyle
                        Case 0
                            .ArmholeType = 4
                        Case Else
                            .ArmholeType = 2
                    End Select
                Case "T1102-C"
                    ' T1102-C keeps side waist point disabled whatever the dart counts are,
                    ' overriding the dart check above; the front dart position still follows the
                    ' front dart count.
                    cmbSideWaistPoint.Enabled = False
                    If udtStyle.NumFTorsoDarts = 0 Then
                        cmbFTorsoDartPosition.Enabled = False
                        cmbFTorsoDartPosition.Enabled = False
                    Else
                        cmbFTorsoDartPosition.Enabled = True
                        cmbFTorsoDartPosition.Enabled = True
                    End If
                Case "T1107-C"
                    ' T1107-C re-enables side waist point for any non-loose fit, even with no
                    ' torso darts.
                    If udtStyle.WaistFit <> TopsWaistFit.Loose Then
                        cmbSideWaistPoint.Enabled = True
                    End If
                Case "D1102-C"
                    ' D1102-C forces chest and waist ease and hip depth off and flare on,
                    ' overriding both the waist-fit rule and the sweep rule.
                    cmbChestEase.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbFlare.Enabled = True
                    cmbHipDepth.Enabled = False
                Case "D1103-C"
                    ' Raise waist, which was reset above, comes back only for the Mini length of
                    ' D1103-C.
                    Select Case .ULength
                        Case DressLength.Mini
                            cmbRaiseWaist.Enabled = True
                    End Select
                Case "D1104-C"
                    ' D1104-C rewrites the sleeve choice itself: sleeve 0 becomes armhole 4 with
                    ' sleeve 1, and any other sleeve becomes armhole 1 with sleeve 2. After this
                    ' call SleeveStyle is never 0 for this style, but the sleeve block above has
                    ' already run on the value chosen before the rewrite.
                    Select Case .SleeveStyle
                        Case 0
                            .ArmholeType = 4
                            .SleeveStyle = 1
                        Case Else
                            .ArmholeType = 1
                            .SleeveStyle = 2
                    End Select
                Case "D1105-C"
                Case "D1106-C"
                    ' D1106-C rewrites only sleeve 0 (to 1, with armhole 4); other sleeves keep
                    ' their value and get armhole 1.
                    Select Case .SleeveStyle
                        Case 0
                            .ArmholeType = 4
                            .SleeveStyle = 1
                        Case Else
                            .ArmholeType = 1
                    End Select
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                Case "D1110-C"

                    ' For a Mini D1110-C, raise waist is enabled and blousing is zeroed in both
                    ' the combo text and the setting, while the blousing combo stays disabled from
                    ' the reset above. Any other length enables blousing.
                    Select Case .ULength
                        Case DressLength.Mini
                            cmbRaiseWaist.Enabled = True
                            cmbBlousing.Text = "0"
                            udtSetting.Blousing = 0
                        Case Else
                            cmbBlousing.Enabled = True
                    End Select
                    ' Sleeve style 25 forces the sleeve cuff to none.
                    If udtStyle.SleeveStyle = 25 Then
                        udtStyle.SleeveCuff = TopsSleeveCuff.NoSleeveCuff
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sets skirt controls for a newly chosen style: it disables the construction-detail combos
    ''' (yoke, pleats, panel, flare, ruffle, hem depth, godet), applies the pocket rules and then
    ''' turns off darts or other combos per style name.
    ''' </summary>
    Public Sub EnableCSkirtControls()

        cmbYokeDepth.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbNumPleats.Enabled = False
        cmbPanelWidth.Enabled = False
        cmbFlare.Enabled = False
        cmbFlareDepth.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbRuffleGathers.Enabled = False
        cmbFHemDepth.Enabled = False
        cmbGodetHeight.Enabled = False
        cmbGodetWidth.Enabled = False

        ' Upper pocket sizes are only disabled here, never enabled.
        If udtStyleText.UPocket = "No Pocket" Then
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False
        End If

        ' For skirts the pocket bag, depth and opening combos are tied to the lower pocket,
        ' whereas the tops sub disables them unconditionally.
        If udtStyleText.LPocket = "No Pocket" Then
            cmbLPocketHeight.Enabled = False
            cmbLPocketWidth.Enabled = False
            cmbPktBag.Enabled = False
            cmbPktDepth.Enabled = False
            cmbPktOpen.Enabled = False
        End If

        With udtStyle
            Select Case .StyleName

                ' Empty cases leave the baseline untouched.
                Case "S1100-C"
                Case "S1101-C"
                    ' Each Case block is its own scope, so bEnable can be declared again in every
                    ' case that needs it.
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                Case "S1102-C"
                    cmbFlare.Enabled = False
                Case "S1103-C"
                Case "S1104-C"
                Case "S1105-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                    ' S1105-C also locks low waist and waist ease in addition to the darts.
                    cmbLowWaist.Enabled = False
                    cmbWaistEase.Enabled = False
                Case "S1106-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                    ' S1106-C locks side-seam move, the centre and side drops, low waist, hip
                    ' depth and both extensions as well as the darts.
                    cmbSsMove.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    cmbLowWaist.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbCfExtension.Enabled = False
                    cmbCbExtension.Enabled = False
                Case "S1107-C"

                Case "S1108-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                Case "S1109-C"
                Case "S1110-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbSsMove.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    cmbLowWaist.Enabled = False
                    cmbHipDepth.Enabled = False
                    ' S1110-C is the only skirt case that enables a control here: skirt gathers.
                    cmbSkirtGathers.Enabled = True
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Updates skirt control and style state after a style-tree change. Only S1100-C looks at
    ''' sPath. The closure, flare, pocket and waist-fit rules that follow the style cases run on
    ''' every call and read the values the cases may just have written.
    ''' </summary>
    Public Sub EnableCSkirtStyleTreeOptions(ByVal sPath As String)

        Dim bEnable As Boolean

        With udtStyle
            Select Case .StyleName

                Case "S1100-C"
                    ' Back dart visibility is changed only when it disagrees with the waistline:
                    ' waist 4 with back darts shown hides them, and any other waist with back
                    ' darts hidden shows them. The tree is set again only when the flag actually
                    ' flips.
                    If sPath = "LWaist" Then
                        If .LWaist = 4 And udtShowOptions.BWaistDarts Then
                            udtShowOptions.BWaistDarts = False
                            cmbBDartPosition.Enabled = False
                            cmbBLDartLength.Enabled = False
                            SetSkirtStyleTree()
                        ElseIf Not .LWaist = 4 And Not udtShowOptions.BWaistDarts Then
                            udtShowOptions.BWaistDarts = True
                            cmbBDartPosition.Enabled = True
                            cmbBLDartLength.Enabled = True
                            SetSkirtStyleTree()
                        End If
                    End If
                    ' A sweep of 2 hides and disables both front and back darts. Otherwise front
                    ' darts come back, and back darts come back only when the waist is not 4. For
                    ' example, sweep 1 with waist 4 leaves the back combos disabled because True
                    ' And Not True is False.
                    If sPath = "HemlineSweep" Then
                        If .HemlineSweep = 2 Then
                            udtShowOptions.FWaistDarts = False
                            udtShowOptions.BWaistDarts = False
                            bEnable = False
                            cmbFLDartLength.Enabled = bEnable
                            cmbBLDartLength.Enabled = bEnable
                            cmbFDartPosition.Enabled = bEnable
                            cmbBDartPosition.Enabled = bEnable
                        Else
                            If Not .LWaist = 4 Then udtShowOptions.BWaistDarts = True
                            udtShowOptions.FWaistDarts = True
                            bEnable = True
                            cmbFLDartLength.Enabled = bEnable
                            cmbBLDartLength.Enabled = bEnable And Not .LWaist = 4
                            cmbFDartPosition.Enabled = bEnable
                            cmbBDartPosition.Enabled = bEnable And Not .LWaist = 4
                        End If
                        SetSkirtStyleTree()
                    End If
                    ' This runs for any sPath: S1100-C gets a back kick pleat except with a sweep
                    ' of 2.
                    Select Case .HemlineSweep
                        Case 2
                            .BKickPleat = False
                        Case Else
                            .BKickPleat = True
                    End Select
                Case "S1101-C"
                Case "S1102-C"
                Case "S1103-C"
                Case "S1104-C"
                    ' S1104-C and S1105-C always use gored waist darts, and the text copy is kept
                    ' in step with the enum.
                    .LDarts = StandSkirtLWaistDarts.Gored
                    udtStyleText.LDarts = "Gored"
                    Select Case .HemlineSweep
                        Case 2
                            .BKickPleat = False
                        Case Else
                            .BKickPleat = True
                    End Select
                Case "S1105-C"
                    .LDarts = StandSkirtLWaistDarts.Gored
                    udtStyleText.LDarts = "Gored"
                Case "S1106-C"
                    ' S1106-C derives the closure from the waist fit: loose gets closure 0 with
                    ' the text "No Closure", and any other fit gets a zipper with the text "Back
                    ' Zipper".
                    If .WaistFit = BottomsWaistFit.Loose Then
                        .LClosure = 0
                        udtStyleText.LClosure = "No Closure"
                    Else
                        udtStyle.LClosure = ClosureOptions.Zipper
                        udtStyleText.LClosure = "Back Zipper"
                    End If

                Case "S1107-C"
                Case "S1108-C"
                Case "S1109-C"
                Case "S1110-C"

            End Select
        End With

        ' Only closure code 1 enables the button combo, so the zipper chosen for S1106-C above
        ' leaves it disabled.
        Select Case udtStyle.LClosure
            Case 1
                cmbButton.Enabled = True
            Case Else
                cmbButton.Enabled = False
        End Select

        ' Same flare rule as for tops: a sweep of 2 enables flare and seeds a zero HemFlare with
        ' 3. Other sweeps disable flare and hide flare depth rather than disabling it.
        Select Case udtStyle.HemlineSweep
            Case 2
                cmbFlare.Enabled = True
                If udtSetting.HemFlare = 0 Then
                    udtSetting.HemFlare = 3
                End If
            Case Else
                cmbFlare.Enabled = False
                cmbFlareDepth.Visible = False
        End Select

        ' Pocket combos are set in both directions here: upper pocket sizes follow the upper
        ' pocket, and the bag, opening and depth combos follow the lower pocket.
        If udtStyleText.UPocket <> "No Pocket" Then
            cmbUPocketHeight.Enabled = True
            cmbUPocketWidth.Enabled = True
        Else
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False
        End If

        If udtStyleText.LPocket <> "No Pocket" Then
            cmbPktBag.Enabled = True
            cmbPktOpen.Enabled = True
            cmbPktDepth.Enabled = True
        Else
            cmbPktBag.Enabled = False
            cmbPktOpen.Enabled = False
            cmbPktDepth.Enabled = False
        End If

        ' A loose fit disables waist ease, low waist and hip depth; S1106-C's closure above also
        ' depends on this same field.
        If udtStyle.WaistFit = BottomsWaistFit.Loose Then
            cmbWaistEase.Enabled = False
            cmbLowWaist.Enabled = False
            cmbHipDepth.Enabled = False
        Else
            cmbWaistEase.Enabled = True
            cmbLowWaist.Enabled = True
            cmbHipDepth.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets pants controls for a newly chosen style: a baseline disable list, the pocket rules,
    ''' per-style dart and shape locks, and finally stretch for non-knit styles.
    ''' </summary>
    Public Sub EnableCPantsControls()

        cmbYokeDepth.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbPanelWidth.Enabled = False
        cmbFlare.Enabled = False
        cmbCuffWidth.Enabled = False
        cmbRuffleGathers.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbGodetHeight.Enabled = False
        cmbGodetWidth.Enabled = False

        If udtStyleText.UPocket = "No Pocket" Then
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False
        End If

        ' As with skirts, the lower pocket choice also governs the bag, depth and opening combos.
        If udtStyleText.LPocket = "No Pocket" Then
            cmbLPocketHeight.Enabled = False
            cmbLPocketWidth.Enabled = False
            cmbPktBag.Enabled = False
            cmbPktDepth.Enabled = False
            cmbPktOpen.Enabled = False
        End If

        With udtStyle
            Select Case .StyleName
                Case "P1100-C"

                Case "P1101-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                Case "P1102-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                Case "P1103-C"
                Case "P1104-C"
                Case "P1105-C"
                    ' P1105-C disables the wild-cut check box and the front and back drop combos
                    ' as well as the darts.
                    chkWildCut.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                Case "P1106-C"
                Case "P1107-C"
                Case "P1108-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                Case "P1109-C"
                    chkWildCut.Enabled = False
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                Case "P1110-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                    ' Panel width was disabled in the baseline; P1110-C turns it back on.
                    cmbPanelWidth.Enabled = True
                Case "P1111-C"
                Case "P1112-C"
                    Dim bEnable As Boolean = False
                    cmbFLDartLength.Enabled = bEnable
                    cmbBLDartLength.Enabled = bEnable
                    cmbFDartPosition.Enabled = bEnable
                    cmbBDartPosition.Enabled = bEnable
                    ' P1112-C is the most locked style: no crotch shape, crotch extensions, drops,
                    ' hip, knee or hem circumference, and no waist or crotch ease.
                    EnableCrotchShape(False)
                    chkWildCut.Enabled = False
                    cmbSsMove.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    cmbFCrotchExt.Enabled = False
                    cmbBCrotchExt.Enabled = False
                    cmbLowWaist.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbCrotchEase.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbKneeDepth.Enabled = False
                    cmbKneeWidth.Enabled = False
                    cmbHemCir.Enabled = False
            End Select
        End With
        ' Stretch is disabled for non-knit styles after the style cases, so no style case can
        ' re-enable it for them; knit styles leave the combo as it was.
        If udtStyle.KnitStyle = False Then
            cmbStretch.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Updates pants style fields and controls after a style-tree change. The style cases react to
    ''' sPath values "LWaist" and "LegCut" and may rewrite WaistFit, PantLenOption or the pocket
    ''' flap, and the pocket, leg-cut and waist-fit rules that follow then run on every call using
    ''' those updated values.
    ''' </summary>
    Public Sub EnableCPantsStyleTreeOptions(ByVal sPath As String)

        Dim bEnable As Boolean

        With udtStyle
            Select Case .StyleName
                Case "P1100-C"
                    ' For P1100-C, waistline 3 means a loose fit with no darts; any other
                    ' waistline means the user's own fit with front and back darts.
                    If sPath = "LWaist" Then
                        If .LWaist = 3 Then
                            udtShowOptions.FWaistDarts = False
                            udtShowOptions.BWaistDarts = False
                            .WaistFit = BottomsWaistFit.Loose
                            bEnable = False
                            cmbFLDartLength.Enabled = bEnable
                            cmbBLDartLength.Enabled = bEnable
                            cmbFDartPosition.Enabled = bEnable
                            cmbBDartPosition.Enabled = bEnable
                        Else
                            udtShowOptions.FWaistDarts = True
                            udtShowOptions.BWaistDarts = True
                            .WaistFit = BottomsWaistFit.YourFit
                            bEnable = True
                            cmbFLDartLength.Enabled = bEnable
                            cmbBLDartLength.Enabled = bEnable
                            cmbFDartPosition.Enabled = bEnable
                            cmbBDartPosition.Enabled = bEnable
                        End If
                        SetPantStyleTree()
                    End If
                Case "P1111-C"
                    ' P1111-C derives the upper pocket flap on every call: a "Cargo" pocket gets
                    ' flap 1 with the text "Rectangle", and anything else gets flap 0.
                    If udtStyleText.UPocket = "Cargo" Then
                        udtStyle.UFlap = 1
                        udtStyleText.UFlap = "Rectangle"
                    Else
                        udtStyle.UFlap = 0
                        udtStyleText.UFlap = "No Pocket"
                    End If
                ' These styles have no style-specific tree rules; only the shared rules below
                ' apply to them.
                Case "P1103-C", "P1108-C", "P1109-C", "P1110-C", "P1106-C"
                Case "P1107-C"
                    ' For P1107-C, waistline 4 removes back darts and any other waistline restores
                    ' them; front darts are not touched.
                    If sPath = "LWaist" Then
                        Select Case .LWaist
                            Case 4
                                udtShowOptions.BWaistDarts = False
                                cmbBDartPosition.Enabled = False
                                cmbBLDartLength.Enabled = False
                            Case Else
                                udtShowOptions.BWaistDarts = True
                                cmbBDartPosition.Enabled = True
                                cmbBLDartLength.Enabled = True
                        End Select
                        SetPantStyleTree()
                    End If
                Case "P1104-C"
                    ' A flared leg hides the length option and moves any length below CapriShort
                    ' up to Pant. The length is then recomputed and shown rounded with CInt after
                    ' multiplying by dUnits, so the combo reads PantsFinLength only after
                    ' GetPantLength has run.
                    If sPath = "LegCut" Then
                        Select Case udtStyleText.LegCut
                            Case "Flared"
                                udtShowOptions.PantLenOption = False
                                If .PantLenOption < PantsLengths.CapriShort Then
                                    udtStyleText.PantLenOption = "Pant"
                                    .PantLenOption = PantsLengths.Pant
                                End If
                            Case Else
                                udtShowOptions.PantLenOption = True
                        End Select
                        GetPantLength()
                        cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                        SetPantStyleTree()
                    End If

                    If sPath = "LWaist" Then
                        ' Waistline codes map to darts and fit: 1 or 2 gives both darts and the
                        ' user's fit, 3 gives no darts and a loose fit, 4 gives front darts only
                        ' and 7 gives back darts only. Any other code changes nothing here, but
                        ' the tree is still set.
                        Select Case .LWaist
                            Case 1, 2
                                udtShowOptions.FWaistDarts = True
                                udtShowOptions.BWaistDarts = True
                                .WaistFit = BottomsWaistFit.YourFit
                                bEnable = True
                                cmbFLDartLength.Enabled = bEnable
                                cmbBLDartLength.Enabled = bEnable
                                cmbFDartPosition.Enabled = bEnable
                                cmbBDartPosition.Enabled = bEnable
                            Case 3
                                udtShowOptions.FWaistDarts = False
                                udtShowOptions.BWaistDarts = False
                                .WaistFit = BottomsWaistFit.Loose
                                bEnable = False
                                cmbFLDartLength.Enabled = bEnable
                                cmbBLDartLength.Enabled = bEnable
                                cmbFDartPosition.Enabled = bEnable
                                cmbBDartPosition.Enabled = bEnable
                            Case 4
                                udtShowOptions.FWaistDarts = True
                                udtShowOptions.BWaistDarts = False
                                cmbBDartPosition.Enabled = False
                                cmbBLDartLength.Enabled = False
                                cmbFDartPosition.Enabled = True
                                cmbFLDartLength.Enabled = True
                                .WaistFit = BottomsWaistFit.YourFit
                            Case 7
                                udtShowOptions.FWaistDarts = False
                                udtShowOptions.BWaistDarts = True
                                cmbFDartPosition.Enabled = False
                                cmbFLDartLength.Enabled = False
                                cmbBDartPosition.Enabled = True
                                cmbBLDartLength.Enabled = True

                                .WaistFit = BottomsWaistFit.YourFit
                        End Select

                        SetPantStyleTree()
                    End If

                Case "P1105-C"
                    ' P1105-C applies the same flared-leg length rule as P1104-C, but it has no
                    ' waistline branch.
                    If sPath = "LegCut" Then
                        Select Case udtStyleText.LegCut
                            Case "Flared"
                                udtShowOptions.PantLenOption = False
                                If udtStyle.PantLenOption < PantsLengths.CapriShort Then
                                    udtStyleText.PantLenOption = "Pant"
                                    .PantLenOption = PantsLengths.Pant
                                End If
                            Case Else
                                udtShowOptions.PantLenOption = True
                        End Select
                        GetPantLength()
                        cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                        SetPantStyleTree()
                    End If
            End Select
        End With

        With udtStyleText
            ' Upper pocket height follows the pocket choice, and width does the same except for
            ' the style name "P1102-W", which keeps width disabled.
            Select Case .UPocket
                Case "No Pocket"
                    cmbUPocketHeight.Enabled = False
                    cmbUPocketWidth.Enabled = False
                Case Else
                    cmbUPocketHeight.Enabled = True
                    Select Case udtStyle.StyleName
                        Case "P1102-W"
                            cmbUPocketWidth.Enabled = False
                        Case Else
                            cmbUPocketWidth.Enabled = True
                    End Select
            End Select

            ' For pants the pocket bag, opening and depth combos follow the lower pocket choice,
            ' together with the lower pocket size fields.
            Select Case .LPocket
                Case "No Pocket"
                    cmbLPocketHeight.Enabled = False
                    cmbLPocketWidth.Enabled = False
                    cmbPktBag.Enabled = False
                    cmbPktOpen.Enabled = False
                    cmbPktDepth.Enabled = False
                Case Else
                    cmbLPocketHeight.Enabled = True
                    cmbLPocketWidth.Enabled = True
                    cmbPktBag.Enabled = True
                    cmbPktOpen.Enabled = True
                    cmbPktDepth.Enabled = True
            End Select

            ' Only Straight disables both hip depth and hip shape.
            Select Case .LegCut
                ' A flared leg enables flare and disables hem circumference; tapered and
                ' unrecognised cuts do the reverse.
                Case "Flared"
                    cmbFlare.Enabled = True
                    cmbHemCir.Enabled = False
                    cmbHipDepth.Enabled = True
                    cmbHipShape.Enabled = True
                Case "Tapered"
                    cmbHipDepth.Enabled = True
                    cmbHipShape.Enabled = True
                    cmbFlare.Enabled = False
                    cmbHemCir.Enabled = True
                Case "Straight"
                    cmbHipDepth.Enabled = False
                    cmbHipShape.Enabled = False
                    cmbFlare.Enabled = False
                    cmbHemCir.Enabled = False
                Case Else
                    cmbHipDepth.Enabled = True
                    cmbHipShape.Enabled = True
                    cmbFlare.Enabled = False
                    cmbHemCir.Enabled = True
            End Select

            ' This reads WaistFit after the style cases may have changed it, so for P1100-C a
            ' waistline of 3 ends with waist ease and low waist disabled in the same call.
            If udtStyle.WaistFit = BottomsWaistFit.Loose Then
                cmbWaistEase.Enabled = False
                cmbLowWaist.Enabled = False
            Else
                cmbWaistEase.Enabled = True
                cmbLowWaist.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets infant controls for a newly chosen style: arm and crotch shape and the crotch and
    ''' pant-length combos start disabled, and the style cases then adjust the armhole type and
    ''' sleeve, collar, neck and length combos.
    ''' </summary>
    Public Sub EnableInfantControls()

        EnableArmShape(False)
        EnableCrotchShape(False)
        cmbCrotchEase.Enabled = False
        cmbFCrotchExt.Enabled = False
        cmbBCrotchExt.Enabled = False
        cmbPantLength.Enabled = False

        With udtStyle
            Select Case .StyleName
                Case "I1101-C"
                    ' I1101-C sets armhole type 3 and makes the lapped-shoulder check box
                    ' available.
                    .ArmholeType = 3
                    chkLapShoulder.Enabled = True
                    chkLapShoulder.Enabled = True
                Case "I1102-C"
                    ' I1102-C re-enables arm shape after the baseline turned it off, sets armhole
                    ' type 2 and enables the button combo.
                    .ArmholeType = 2
                    EnableArmShape(True)
                    cmbStretch.Enabled = False
                    cmbButton.Enabled = True
                Case "I1103-C"
                    EnableArmShape(True)
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                Case "I1104-C"
                    cmbCollar.Enabled = False
                    cmbStretch.Enabled = False
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                    ' I1104-C and I1105-C undo the crotch part of the baseline (extensions, pant
                    ' length and crotch ease) and disable overall length.
                    cmbFCrotchExt.Enabled = True
                    cmbBCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    EnableArmShape(False)
                    EnableNeckShape()
                    cmbLength.Enabled = False
                    cmbCrotchEase.Enabled = True
                    cmbNeckPoint.Enabled = False
                    cmbNeckWidth.Enabled = False
                Case "I1105-C"
                    cmbCollar.Enabled = False
                    EnableArmShape(False)
                    cmbFCrotchExt.Enabled = True
                    cmbBCrotchExt.Enabled = True
                    cmbPantLength.Enabled = True
                    cmbSleeveCapHeight.Enabled = False
                    cmbArmhole.Enabled = False
                    cmbLength.Enabled = False
                    cmbCrotchEase.Enabled = True
                Case "I1106-C"
                    cmbChestEase.Enabled = False
                    cmbCrotchEase.Enabled = False
                    cmbFNeckDepth.Enabled = False
                    cmbBNeckDepth.Enabled = False
                    cmbNeckPoint.Enabled = False
                    cmbNeckWidth.Enabled = False
                    cmbCollar.Enabled = False
                    cmbLength.Enabled = False
                    cmbArmhole.Enabled = False
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                Case "I1107-C"
                    ' I1107-C hides the whole pocket group instead of disabling single combos.
                    grpPockets.Visible = False
                    cmbChestEase.Enabled = False
                    cmbCrotchEase.Enabled = False
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
                Case "I1108-C"
                    EnableArmShape(True)
                    cmbCollar.Enabled = False
                    cmbSleeveLength.Enabled = False
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveCuffWidth.Enabled = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Updates infant controls and style fields after a style-tree change. Closure, pocket, collar
    ''' and cuff rules run first on every call, the sleeve block runs only for "SleeveStyle", and
    ''' the style cases last can override the earlier cuff-width result.
    ''' </summary>
    Public Sub EnableInfantsStyleTreeOptions(ByVal sPath As String)

        Dim bEnable As Boolean

        ' As for tops, closure codes 1, 6 and 8 enable the button combo and all other codes
        ' disable it.
        Select Case udtStyle.UClosure
            Case 1, 6, 8
                cmbButton.Enabled = True
            Case Else
                cmbButton.Enabled = False
        End Select

        If udtStyleText.UPocket <> "No Pocket" Then
            cmbUPocketHeight.Enabled = True
            cmbUPocketWidth.Enabled = True
        Else
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False

        End If

        If udtStyle.CollarStyle = 0 Then
            cmbCollar.Enabled = False
        Else
            cmbCollar.Enabled = True
        End If

        ' Any cuff value above zero enables cuff width.
        If udtStyle.SleeveCuff > 0 Then
            cmbSleeveCuffWidth.Enabled = True
        Else
            cmbSleeveCuffWidth.Enabled = False
        End If

        ' When the sleeve style changes, cuff width is disabled in both branches, overriding the
        ' cuff rule above. For example, SleeveCuff 1 together with sPath "SleeveStyle" ends with
        ' cuff width disabled.
        If sPath = "SleeveStyle" Then
            If udtStyle.SleeveStyle = 0 Then
                udtShowOptions.SleeveLenOption = False
                bEnable = False
                cmbSleeveCapHeight.Enabled = bEnable
                cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = False
                cmbSleeveLength.Enabled = False
                cmbSleeveCuffWidth.Enabled = False

            Else
                udtShowOptions.SleeveLenOption = True
                bEnable = True
                cmbSleeveCapHeight.Enabled = bEnable
                cmbSleeveHemCir.Enabled = False
                cmbSleeveCapHeight.Enabled = False
                cmbSleeveCuffWidth.Enabled = False
            End If
            SetStyleOptionsTree()
        End If

        With udtStyle
            Select Case .StyleName
                Case "I1100-C"
                Case "I1101-C"
                    ' For I1101-C the back neckline, collar and lapped shoulder follow the front
                    ' neckline, and the text copies are updated too. 2 or 3 gives Jewel with no
                    ' collar and the lapped shoulder cleared and locked, 33 gives Crew with
                    ' Ribbing and a collar width of 0.5, 4 gives Boat with no collar, and anything
                    ' else gives Jewel with Binding and the lapped shoulder available.
                    Select Case .FNeckline
                        Case 2, 3
                            .BNeckline = 1
                            .CollarStyle = 0
                            udtStyleText.BNeckline = "Jewel"
                            chkLapShoulder.Enabled = False
                            chkLapShoulder.Checked = False
                            .LappedShoulder = False
                        Case 33
                            .BNeckline = 17
                            udtStyleText.BNeckline = "Crew"
                            .CollarStyle = 29
                            udtStyleText.CollarStyle = "Ribbing"
                            udtSetting.CollarWidth = 0.5
                        Case 4
                            .BNeckline = 4
                            udtStyleText.BNeckline = "Boat"
                            .CollarStyle = 0
                        Case Else
                            .BNeckline = 1
                            .CollarStyle = 38
                            udtStyleText.CollarStyle = "Binding"
                            udtStyleText.BNeckline = "Jewel"
                            chkLapShoulder.Enabled = True
                    End Select
                    ' I1101-C and I1102-C share the armhole rule: no sleeve gives type 4, and any
                    ' sleeve gives type 3.
                    Select Case .SleeveStyle
                        Case 0
                            .ArmholeType = 4
                        Case Else
                            .ArmholeType = 3
                    End Select
                Case "I1102-C"
                    Select Case .SleeveStyle
                        Case 0
                            .ArmholeType = 4
                        Case Else
                            .ArmholeType = 3
                    End Select
                Case "I1103-C"
                Case "I1104-C"
                    cmbSleeveLength.Enabled = False
                Case "I1105-C"
                    ' For I1105-C, cuff width follows only these two cuff values; any other cuff
                    ' leaves the state set earlier in this call.
                    Select Case .SleeveCuff
                        Case TopsSleeveCuff.NoSleeveCuff
                            cmbSleeveCuffWidth.Enabled = False
                        Case TopsSleeveCuff.BoundEdge
                            cmbSleeveCuffWidth.Enabled = True
                    End Select
                    ' Foot length is enabled only when the hemline treatment text is "Footies".
                    Select Case udtStyleText.HemlineTreatment
                        Case "Footies"
                            cmbFootLength.Enabled = True
                        Case Else
                            cmbFootLength.Enabled = False
                    End Select

                Case "I1106-C"

                Case "I1107-C"

                Case "I1108-C"

            End Select
        End With
    End Sub

End Module
