' Turns pattern-option controls on and off for top styles and pant styles, driven by the shared
' style records udtStyle, udtStyleText, udtSetting and udtShowOptions. The two *Controls routines
' start from a fixed baseline of disabled controls and then apply overrides keyed on
' udtStyle.StyleName. The two *StyleTreeOptions routines work out each control's state from style
' fields such as closure, waist fit, collar, darts, leg cut and pockets. For some styles,
' depending on the option name passed in sCtrlName, they also rewrite style fields and rebuild the
' options tree through SetStyleOptionsTree or SetPantStyleTree. Each routine only assigns Enabled,
' so when routines run one after another, the last assignment to a control decides its state.
Option Explicit On
Module modEnableMControls

    ''' <summary>
    ''' Sets the baseline for top styles: a fixed group of controls is switched off for every style,
    ''' and then the Select on StyleName switches individual controls back on or off. A style name
    ''' that matches no case keeps the baseline unchanged.
    ''' </summary>
    Public Sub EnableMTopsControls()
        'disable the side point from the waist
        cmbSideWaistPoint.Enabled = False
        'disable the side hip point
        cmbSideHipPoint.Enabled = False


        ' Bust depth, bust point and dart override are switched off for every top style, and none
        ' of the cases below turns them back on.
        cmbBustDepth.Enabled = False
        cmbBustPt.Enabled = False
        cmbDartOverride.Enabled = False

        ' Back yoke depth is switched back on only by T1105-M, and tummy adjust only by the styles
        ' that set it True in their case. T1103-M, T1106-M and J1101-M leave tummy adjust off.
        cmbCfLength.Enabled = False
        cmbFYokeDepth.Enabled = False
        cmbBYokeDepth.Enabled = False
        cmbTummyAdj.Enabled = False

        ' The pocket size fields are only ever switched off here, never on. A chosen pocket
        ' therefore keeps whatever Enabled state it already had, unless its style case changes it.
        If udtStyleText.UPocket = "No Pocket" Then
            'disable the upper pocket
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False

        End If
        If udtStyleText.LPocket = "No Pocket" Then
            'disable the lower pocket
            cmbLPocketHeight.Enabled = False
            cmbLPocketWidth.Enabled = False

        End If
        ' Pocket bag, depth and opening are off for every top style, whatever pocket has been
        ' chosen.
        cmbPktBag.Enabled = False
        cmbPktDepth.Enabled = False
        cmbPktOpen.Enabled = False

        ' Each case declares its own bCondtion. In VB.NET a Dim inside a Case block is scoped to
        ' that block, so the repeated declarations do not clash.
        Select Case udtStyle.StyleName
            Case "T1100-M"
                cmbTummyAdj.Enabled = True
                cmbCollar.Enabled = False
                cmbCollarBandWidth.Enabled = False

            Case "T1102-M"
                ' bCondtion stays False throughout this case. It only gives each group of controls
                ' one shared value.
                Dim bCondtion As Boolean
                bCondtion = False
                cmbSleeveCapHeight.Enabled = bCondtion
                cmbSleeveLength.Enabled = bCondtion
                cmbSleeveHemCir.Enabled = bCondtion
                cmbSleeveElbowCir.Enabled = bCondtion
                cmbSleeveElbowDepth.Enabled = bCondtion
                cmbSleeveCuffWidth.Enabled = bCondtion


                '2nd
                cmbCollar.Enabled = False
                cmbCollarBandWidth.Enabled = False

                '3rd 
                bCondtion = False

                cmbFLDartLength.Enabled = bCondtion
                cmbBLDartLength.Enabled = bCondtion
                cmbFTorsoDartPosition.Enabled = bCondtion
                cmbBTorsoDartPosition.Enabled = bCondtion
                cmbDartWidth.Enabled = bCondtion
                '========================
                cmbTummyAdj.Enabled = True

            Case "T1101-M"
                Dim bCondtion As Boolean
                bCondtion = False

                cmbFLDartLength.Enabled = bCondtion
                cmbBLDartLength.Enabled = bCondtion
                cmbFTorsoDartPosition.Enabled = bCondtion
                cmbBTorsoDartPosition.Enabled = bCondtion
                cmbDartWidth.Enabled = bCondtion

                cmbTummyAdj.Enabled = True
            Case "T1103-M"
                ' T1103-M recalculates the front neck depth and the finished length, passing 2,
                ' before it changes any controls.
                Call ChangeFrontNeckDepth()
                Call ChangeFinishedLength(2)


                'disable the darts
                Dim bCondtion As Boolean
                bCondtion = False

                cmbFLDartLength.Enabled = bCondtion
                cmbBLDartLength.Enabled = bCondtion
                cmbFTorsoDartPosition.Enabled = bCondtion
                cmbBTorsoDartPosition.Enabled = bCondtion
                cmbDartWidth.Enabled = bCondtion
                '****************************

                cmbStretch.Enabled = False
                bCondtion = False

                cmbSleeveCapHeight.Enabled = bCondtion
                cmbSleeveLength.Enabled = bCondtion
                cmbSleeveHemCir.Enabled = bCondtion
                cmbSleeveElbowCir.Enabled = bCondtion
                cmbSleeveElbowDepth.Enabled = bCondtion
                cmbSleeveCuffWidth.Enabled = bCondtion

                '2nd
                cmbCollar.Enabled = False
                cmbCollarBandWidth.Enabled = False
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False
                cmbButton.Enabled = True

                'Eease
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbHipDepth.Enabled = False

                ' This restates the baseline set above, so T1103-M ends with tummy adjust off.
                cmbTummyAdj.Enabled = False
            Case "T1104-M"
                'disable the darts
                Dim bCondtion As Boolean
                bCondtion = False

                cmbFLDartLength.Enabled = bCondtion
                cmbBLDartLength.Enabled = bCondtion
                cmbFTorsoDartPosition.Enabled = bCondtion
                cmbBTorsoDartPosition.Enabled = bCondtion
                cmbDartWidth.Enabled = bCondtion
                cmbTummyAdj.Enabled = True
            Case "T1105-M"
                cmbStretch.Enabled = False
                ' T1105-M is the only style that turns back yoke depth back on after the baseline
                ' switched it off.
                cmbBYokeDepth.Enabled = True

                'disable the cap height
                cmbShoulderHeight.Enabled = False
                'disable the cap-shoulder point
                cmbShoulderPoint.Enabled = False

                'disable the waist Ease
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbHipDepth.Enabled = False
                'disable the Front & Back extension
                cmbCfExtension.Enabled = False
                cmbCbExtension.Enabled = False

                cmbTummyAdj.Enabled = True
                cmbButton.Enabled = True

            Case "T1106-M"
                'disable the darts
                Dim bCondtion As Boolean
                bCondtion = False

                cmbFLDartLength.Enabled = bCondtion
                cmbBLDartLength.Enabled = bCondtion
                cmbFTorsoDartPosition.Enabled = bCondtion
                cmbBTorsoDartPosition.Enabled = bCondtion
                cmbDartWidth.Enabled = bCondtion

                cmbCollar.Enabled = False
                cmbCollarBandWidth.Enabled = False
                bCondtion = False
                cmbSleeveCapHeight.Enabled = bCondtion
                cmbSleeveLength.Enabled = bCondtion
                cmbSleeveHemCir.Enabled = bCondtion
                cmbSleeveElbowCir.Enabled = bCondtion
                cmbSleeveElbowDepth.Enabled = bCondtion
                cmbSleeveCuffWidth.Enabled = bCondtion

                ' T1106-M also switches off the side arm point and does not touch tummy adjust,
                ' which therefore stays off from the baseline.
                cmbSideArmPoint.Enabled = False
            Case "T1107-M"
                Dim bCondtion As Boolean
                bCondtion = False

                cmbFLDartLength.Enabled = bCondtion
                cmbBLDartLength.Enabled = bCondtion
                cmbFTorsoDartPosition.Enabled = bCondtion
                cmbBTorsoDartPosition.Enabled = bCondtion
                cmbDartWidth.Enabled = bCondtion

                cmbStretch.Enabled = False

                ' Only cuff width is switched on here. The other sleeve fields keep whatever state
                ' they had.
                cmbSleeveCuffWidth.Enabled = True

                cmbButton.Enabled = True

                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbHipDepth.Enabled = False

                cmbTummyAdj.Enabled = True
            Case "J1101-M"
                cmbPeakDepth.Enabled = False
                cmbButton.Enabled = True

                ' J1101-M switches the upper pocket size fields on even when UPocket is "No
                ' Pocket", overriding the disable made earlier in this routine.
                cmbUPocketHeight.Enabled = True
                cmbUPocketWidth.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Works out control states from the current style fields. sCtrlName names the option that has
    ''' just changed: only "SleeveStyle" triggers the sleeve block and a tree rebuild. For T1101-M
    ''' the routine also derives the back neckline, collar style and armhole type from the front
    ''' neckline and sleeve style.
    ''' </summary>
    Public Sub EnableMTopsStyleTreeOptions(ByVal sCtrlName As String)
        Select Case udtStyle.HemlineSweep
            Case 2
                cmbFlare.Enabled = True
                ' The flare amount defaults to 3 only when it is zero, so a nonzero value already
                ' set is kept.
                If udtSetting.HemFlare = 0 Then udtSetting.HemFlare = 3
            Case Else
                cmbFlare.Enabled = False
        End Select

        ' Only closure values 1 and 8 enable the button control. Every other value disables it.
        Select Case udtStyle.UClosure
            Case 1, 8
                cmbButton.Enabled = True
            Case Else
                cmbButton.Enabled = False
        End Select
        'disable the upper pocket
        If udtStyleText.UPocket = "No Pocket" Then
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False
        End If
        'disable the lower pocket
        If udtStyleText.LPocket = "No Pocket" Then
            cmbLPocketHeight.Enabled = False
            cmbLPocketWidth.Enabled = False
        End If
        ' As in EnableMTopsControls, bag, depth and opening stay off for tops whatever pocket is
        ' chosen.
        cmbPktBag.Enabled = False
        cmbPktDepth.Enabled = False
        cmbPktOpen.Enabled = False

        ' With WaistFit 3 the ease controls give way to tummy adjust. Any other WaistFit enables
        ' the eases and clears tummy adjust.
        If udtStyle.WaistFit = 3 Then
            'disable the waist ease control
            cmbWaistEase.Enabled = False
            cmbHipEase.Enabled = False
            cmbHipDepth.Enabled = False
            cmbTummyAdj.Enabled = True
        Else
            cmbWaistEase.Enabled = True
            cmbHipEase.Enabled = True
            cmbHipDepth.Enabled = True

            cmbTummyAdj.Enabled = False


            ' The control text, the stored setting and gdBellyAdjAngle are all zeroed together, so
            ' no leftover tummy adjustment or angle survives a switch away from WaistFit 3.
            cmbTummyAdj.Text = "0"
            udtSetting.TummyAdj = 0
            gdBellyAdjAngle = 0
        End If

        'disable the collar
        If udtStyle.CollarStyle = 0 Then
            cmbCollar.Enabled = False
            cmbCollarBandWidth.Enabled = False
        Else
            cmbCollar.Enabled = True
            Select Case udtStyle.CollarStyle
                Case 1, 2

                    cmbCollarBandWidth.Enabled = True
                Case Else
                    'disable the collar width
                    cmbCollarBandWidth.Enabled = False
            End Select
        End If

        ' The sleeve length option flag is set before SetStyleOptionsTree runs, so the rebuilt
        ' tree sees the new value. For example, SleeveStyle 0 hides the option and disables all
        ' six sleeve fields.
        If sCtrlName = "SleeveStyle" Then
            'disable the sleeve options 
            Dim bCondtion As Boolean

            If udtStyle.SleeveStyle = 0 Then
                udtShowOptions.SleeveLenOption = False
                bCondtion = False
                cmbSleeveCapHeight.Enabled = bCondtion
                cmbSleeveLength.Enabled = bCondtion
                cmbSleeveHemCir.Enabled = bCondtion
                cmbSleeveElbowCir.Enabled = bCondtion
                cmbSleeveElbowDepth.Enabled = bCondtion
                cmbSleeveCuffWidth.Enabled = bCondtion
            Else
                udtShowOptions.SleeveLenOption = True
                bCondtion = True
                cmbSleeveCapHeight.Enabled = bCondtion
                cmbSleeveLength.Enabled = bCondtion
                cmbSleeveHemCir.Enabled = bCondtion
                cmbSleeveElbowCir.Enabled = bCondtion
                cmbSleeveElbowDepth.Enabled = bCondtion
                cmbSleeveCuffWidth.Enabled = bCondtion

            End If
            Call SetStyleOptionsTree()
        End If

        'disable the dart leg info if none is selected

        If udtStyle.NumFTorsoDarts = 0 And udtStyle.NumBTorsoDarts = 0 Then
            cmbDartWidth.Enabled = False
        Else
            cmbDartWidth.Enabled = True
        End If

        'disable the back torso dart info if none is selected
        If udtStyle.NumBTorsoDarts = 0 Then
            cmbBLDartLength.Enabled = False
            cmbBUDartLength.Enabled = False
            cmbBTorsoDartPosition.Enabled = False
        Else
            cmbBLDartLength.Enabled = True
            cmbBUDartLength.Enabled = True
            cmbBTorsoDartPosition.Enabled = True
        End If
        'disable the front torso dart info if none is selected
        If udtStyle.NumFTorsoDarts = 0 Then
            cmbFLDartLength.Enabled = False
            cmbFUDartLength.Enabled = False
            cmbFTorsoDartPosition.Enabled = False
        Else
            cmbFLDartLength.Enabled = True
            cmbFUDartLength.Enabled = True
            cmbFTorsoDartPosition.Enabled = True
        End If

        Select Case udtStyle.HemlineSweep
            Case 2
                cmbFlare.Enabled = True
            Case Else
                cmbFlare.Enabled = False
        End Select

        ' Only T1101-M does any work here. The other named styles match and do nothing.
        Select Case udtStyle.StyleName
            Case "T1102-M"

            Case "T1101-M"
                ' The front neckline picks the back neckline and the collar style. 33 gives back
                ' 17 with collar 29; 4 gives back 4 with the collar unchanged; 2 or 3 give back 1
                ' with collar 0; anything else gives back 1 with collar 38. The collar controls
                ' above were already set from the CollarStyle value that applied before this
                ' assignment.
                Select Case udtStyle.FNeckline
                    Case 33
                        udtStyle.BNeckline = 17
                        udtStyle.CollarStyle = 29
                    Case 4
                        udtStyle.BNeckline = 4
                    Case 2, 3
                        udtStyle.BNeckline = 1
                        udtStyle.CollarStyle = 0
                    Case Else
                        udtStyle.BNeckline = 1
                        udtStyle.CollarStyle = 38
                End Select

                ' The neck depth is recalculated only after BNeckline has been updated for the
                ' chosen front neckline.
                Call ChangeFrontNeckDepth()

                ' A sleeveless style (SleeveStyle 0) gets armhole type 4, and every sleeved style
                ' gets 2.
                Select Case udtStyle.SleeveStyle
                    Case 0
                        udtStyle.ArmholeType = 4
                    Case Else
                        udtStyle.ArmholeType = 2
                End Select

            Case "T1103-M"

            Case "T1104-M"

            Case "T1105-M"

            Case "T1106-M"

            Case "J1101-M"

        End Select


    End Sub

    ''' <summary>
    ''' Sets the baseline for pant styles: a fixed group of controls goes off, pocket fields are
    ''' switched off when no pocket is chosen, and each style case then adjusts its own controls.
    ''' The knit check runs last.
    ''' </summary>
    Public Sub EnableMPantsControls()

        ' Yoke, pleat, panel, flare, cuff, hem circumference, ruffle and godet controls start off
        ' for every pant style.
        cmbYokeDepth.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbPanelWidth.Enabled = False
        cmbFlare.Enabled = False
        cmbCuffWidth.Enabled = False
        cmbHemCir.Enabled = False
        cmbRuffleWidth.Enabled = False
        cmbGodetHeight.Enabled = False
        cmbGodetWidth.Enabled = False

        'disable the upper pocket
        If udtStyleText.UPocket = "No Pocket" Then
            cmbUPocketHeight.Enabled = False
            cmbUPocketWidth.Enabled = False
        End If
        'disable the lower pocket
        If udtStyleText.LPocket = "No Pocket" Then
            cmbLPocketHeight.Enabled = False
            cmbLPocketWidth.Enabled = False
            cmbPktBag.Enabled = False
            cmbPktDepth.Enabled = False
            cmbPktOpen.Enabled = False
        End If

        Select Case udtStyle.StyleName
            Case "P1100-M"

            ' P1101-M switches off the darts, the crotch shape, the drops and extensions, hip,
            ' knee and ease, leaving only the controls not named here.
            Case "P1101-M"
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                Call EnableCrotchShape(False)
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

            Case "P1102-M"
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False

            Case "P1103-M"
                ' P1103-M enables pleat width and the pocket bag, depth and opening even when
                ' LPocket is "No Pocket".
                cmbStretch.Enabled = False
                cmbPleatWidth.Enabled = True
                cmbPktBag.Enabled = True
                cmbPktDepth.Enabled = True
                cmbPktOpen.Enabled = True

            Case "P1104-M"
                ' P1104-M switches all pocket fields on whatever the pocket text says, overriding
                ' the "No Pocket" disables above.
                cmbUPocketHeight.Enabled = True
                cmbUPocketWidth.Enabled = True
                cmbLPocketHeight.Enabled = True
                cmbLPocketWidth.Enabled = True
                cmbPktBag.Enabled = True
                cmbPktOpen.Enabled = True
                cmbPktDepth.Enabled = True

            Case "P1105-M"
                ' P1105-M switches off wild cut, the front and back drops and the darts, and
                ' forces every pocket field on.
                chkWildCut.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                cmbUPocketHeight.Enabled = True
                cmbUPocketWidth.Enabled = True
                cmbLPocketHeight.Enabled = True
                cmbLPocketWidth.Enabled = True
                cmbPktBag.Enabled = True
                cmbPktOpen.Enabled = True
                cmbPktDepth.Enabled = True

            Case "P1106-M"
                ' P1106-M locks length, hem, knee and hip controls along with the darts.
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                cmbLength.Enabled = False
                cmbHemCir.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbKneeWidth.Enabled = False
                cmbKneeDepth.Enabled = False
                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False

        End Select

        ' Runs after the style cases, so a style that is not knit always ends with stretch off,
        ' whichever case matched.
        If Not udtStyle.KnitStyle Then cmbStretch.Enabled = False

    End Sub

    ''' <summary>
    ''' Reacts to an option change named by sCtrlName. For some pant styles it rewrites WaistFit,
    ''' the dart show flags or the pant length option and rebuilds the tree. It then sets the
    ''' pocket, leg cut and waist controls from the resulting style fields.
    ''' </summary>
    Public Sub EnableMPantsStyleTreeOptions(ByVal sCtrlName As String)
        ' bCondtion is declared once for the whole routine and is set just before each group of
        ' dart controls that uses it.
        Dim bCondtion As Boolean
        '**********************************************************************************************************************************
        Select Case udtStyle.StyleName

            Case "P1100-M"
                ' P1100-M reacts only to a change of LWaist. LWaist 3 removes both dart sets and
                ' sets WaistFit 3, and any other value restores them with WaistFit 1.
                If sCtrlName = "LWaist" Then
                    If udtStyle.LWaist = 3 Then
                        udtShowOptions.FWaistDarts = False
                        udtShowOptions.BWaistDarts = False
                        udtStyle.WaistFit = 3
                        bCondtion = False
                        'disable the darts
                        cmbFLDartLength.Enabled = bCondtion
                        cmbBLDartLength.Enabled = bCondtion
                        cmbFDartPosition.Enabled = bCondtion
                        cmbBDartPosition.Enabled = bCondtion

                    Else
                        udtShowOptions.FWaistDarts = True
                        udtShowOptions.BWaistDarts = True
                        udtStyle.WaistFit = 1
                        bCondtion = True
                        'enable the darts
                        cmbFLDartLength.Enabled = bCondtion
                        cmbBLDartLength.Enabled = bCondtion
                        cmbFDartPosition.Enabled = bCondtion
                        cmbBDartPosition.Enabled = bCondtion

                    End If
                    ' The tree is rebuilt after the dart show flags have been set, so it reflects
                    ' the new dart choice.
                    Call SetPantStyleTree()
                End If

            Case "P1101-M"


            Case "P1102-M"


            Case "P1103-M", "P1106-M"

            Case "P1104-M"

                ' The leg cut handling runs only when LegCut was the option that changed.
                If sCtrlName = "LegCut" Then
                    Select Case udtStyleText.LegCut
                        Case "Flared"

                            udtShowOptions.PantLenOption = False
                            ' A flared leg hides the length choice and forces any option below 4
                            ' to 5 ("Pant"). For example, 2 becomes 5, while 4 and above are left
                            ' as they are.
                            If udtStyle.PantLenOption < 4 Then
                                udtStyleText.PantLenOption = "Pant"
                                udtStyle.PantLenOption = 5
                            End If
                        Case Else
                            udtShowOptions.PantLenOption = True
                    End Select
                    ' GetPantLength recalculates PantsFinLength, and the displayed length is that
                    ' value times dUnits, rounded by CInt. For example, 40.6 × 1 shows as 41;
                    ' halves round to even, so 40.5 shows as 40.
                    Call GetPantLength()
                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

                    Call SetPantStyleTree()
                End If
                If sCtrlName = "LWaist" Then
                    ' LWaist 1 and 2 enable both dart sets, 3 removes both, 4 keeps only front
                    ' darts, and 7 keeps only back darts. Any other value leaves the darts and
                    ' WaistFit untouched, although the tree is still rebuilt.
                    Select Case udtStyle.LWaist
                        Case 1, 2

                            udtShowOptions.FWaistDarts = True
                            udtShowOptions.BWaistDarts = True
                            udtStyle.WaistFit = 1
                            bCondtion = True
                            'enable the darts
                            cmbFLDartLength.Enabled = bCondtion
                            cmbBLDartLength.Enabled = bCondtion
                            cmbFDartPosition.Enabled = bCondtion
                            cmbBDartPosition.Enabled = bCondtion

                        Case 3

                            udtShowOptions.FWaistDarts = False
                            udtShowOptions.BWaistDarts = False
                            udtStyle.WaistFit = 3
                            bCondtion = False
                            'disable the darts
                            cmbFLDartLength.Enabled = bCondtion
                            cmbBLDartLength.Enabled = bCondtion
                            cmbFDartPosition.Enabled = bCondtion
                            cmbBDartPosition.Enabled = bCondtion

                        ' Front darts only. WaistFit is still set to 1 because the waist keeps a
                        ' dart.
                        Case 4

                            udtShowOptions.FWaistDarts = True
                            udtShowOptions.BWaistDarts = False
                            cmbBDartPosition.Enabled = False
                            cmbBLDartLength.Enabled = False
                            cmbFDartPosition.Enabled = True
                            cmbFLDartLength.Enabled = True

                            udtStyle.WaistFit = 1
                        ' Back darts only, mirroring case 4.
                        Case 7

                            udtShowOptions.FWaistDarts = False
                            udtShowOptions.BWaistDarts = True
                            cmbFDartPosition.Enabled = False
                            cmbFLDartLength.Enabled = False
                            cmbBDartPosition.Enabled = True
                            cmbBLDartLength.Enabled = True

                            udtStyle.WaistFit = 1
                    End Select
                    Call SetPantStyleTree()

                End If

            Case "P1105-M"
                ' P1105-M repeats the P1104-M leg cut handling but has no LWaist handling.
                If sCtrlName = "LegCut" Then
                    Select Case udtStyleText.LegCut
                        Case "Flared"

                            udtShowOptions.PantLenOption = False
                            If udtStyle.PantLenOption < 4 Then
                                udtStyleText.PantLenOption = "Pant"
                                udtStyle.PantLenOption = 5
                            End If
                        Case Else
                            udtShowOptions.PantLenOption = True
                    End Select
                    Call GetPantLength()
                    cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString

                    Call SetPantStyleTree()
                End If

        End Select

        '******************** end child nodes*******************************************************************************************
        Select Case udtStyleText.UPocket
            ' Here the pocket fields are switched both on and off, so their state always matches
            ' the current pocket text, whatever the style cases did earlier.
            Case "No Pocket"
                cmbUPocketHeight.Enabled = False
                cmbUPocketWidth.Enabled = False
            Case Else
                cmbUPocketHeight.Enabled = True
                cmbUPocketWidth.Enabled = True
        End Select
        ' Bag, opening and depth follow the lower pocket choice, together with the lower pocket
        ' size fields.
        Select Case udtStyleText.LPocket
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

        ' Flared swaps hem circumference for flare. Tapered, and any unrecognised cut, keeps hem
        ' circumference and hip. Straight switches off hip depth, hip shape, flare and hem
        ' together.
        Select Case udtStyleText.LegCut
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
        ' WaistFit is read after the style cases, so a value set by the LWaist handling in this
        ' same call takes effect here. WaistFit 3 switches off waist ease and low waist.
        If udtStyle.WaistFit = 3 Then
            cmbWaistEase.Enabled = False
            cmbLowWaist.Enabled = False
        Else
            cmbWaistEase.Enabled = True
            cmbLowWaist.Enabled = True

        End If
    End Sub

End Module
