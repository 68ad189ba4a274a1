' Picks and runs the drafting routine, or front and back pair of routines, for a dress skirt from
' the current style record, then adds a hem treatment and, when asked, the front skirt sloper. No
' arguments are passed into the skirt drafts: every choice reads the shared udtStyle and
' udtStyleText records, and the routines work on module-level globals. udtStyle.ULength splits the
' work into three branches, and the style name, hemline sweep, gore count, waist fit and dart
' counts then narrow each branch to one draft. The order is fixed: the two body-side globals are
' reset first, then the skirt is drafted, then the hem treatment reads the hemline globals, and
' the sloper comes last.
Partial Module modPatternsWomen
    '******************************************************************************************************
    'Name:      DrawDressSkirt
    '           Calls Routine To Draw Front Dress Skirt
    '******************************************************************************************************
    Friend Sub DrawDressSkirt()
        ' Both body-side globals are set to 0 before any skirt routine runs, so the chosen draft
        ' starts from side 0 whatever earlier drafting left in them.
        giFBodySide = 0
        giBBodySide = 0
        ' There are three branches: ULength 3, ULength 4, and every other value, including 0,
        ' which falls to the waist-fit branch below.
        Select Case udtStyle.ULength
            Case 3
                Select Case udtStyleText.LStyle
                    ' "Classic" and "Pleated" share one routine in this branch.
                    Case "Classic" : EmpireSheathSkirtFront()
                    Case "Pleated" : EmpireSheathSkirtFront()
                    Case "Circle" : CircleSkirt()
                    Case "Gathered" : EmpireSkirtGatheredFront()
                    Case "Gored" : EmpireSheathPrincessSkirtFront()
                    Case "Knife Pleats" : KnifePleatedSkirt()
                    Case "Handkerchief" : HandkerchiefSkirt()
                    Case "Flounced" : EmpireFlouncedSkirtFront()
                    ' For "Yoked" the yoke routine runs first and LYoke then picks the lower
                    ' skirt, so two drafts run; an LYoke value not listed leaves only the yoke
                    ' drafted.
                    Case "Yoked" : EmpireYokedSkirtFront()
                        Select Case udtStyleText.LYoke
                            Case "Straight"
                                ' Sweeps 1 and 3 take the straight draft and 2 the flared draft;
                                ' any other sweep value adds no lower skirt.
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3 : DropSkirtStraightFront()
                                    Case 2 : DropSkirtFlared()
                                End Select
                            Case "Gathered" : DropSkirtGathered()
                            Case "Gored"
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3 : DropSkirtGoredFront()
                                    Case 2 : DropSkirtFlaredGoredFront()
                                End Select
                            Case "Pleated" : NoDartKnifePleatedSkirt()
                            Case "Handkerchief" : HandkerchiefSkirt()
                            Case "Draped" : DropDrapedSkirt()
                            Case "Circle" : CircleSkirt()
                        End Select
                    Case "Eight Panel" : EmpirePanelSkirtFront()
                    ' This empty Case Else drafts no skirt for unlisted style names, yet the hem
                    ' treatment and sloper steps at the end still run.
                    Case Else
                End Select

            Case 4
                Select Case udtStyleText.LStyle
                    Case "Classic"
                        ' Same sweep rule as the yoked case above: 1 or 3 gives straight, 2 gives
                        ' flared, and any other value draws nothing.
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3 : DropSkirtStraightFront()
                            Case 2 : DropSkirtFlared()
                        End Select
                    Case "Gathered" : DropSkirtGathered()
                    Case "Gored"
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                ' NumGores 1 picks the plain flared gored draft and 2 the ten-gore
                                ' one, so HemlineSweep 2 with NumGores 2 gives
                                ' DropSkirtFlaredTenGoredFront; other gore counts draw nothing.
                                Select Case udtStyle.NumGores
                                    Case 1 : DropSkirtFlaredGoredFront()
                                    Case 2 : DropSkirtFlaredTenGoredFront()
                                End Select
                            ' Case Else here is any sweep but 2, so sweeps 1, 3 and any unexpected
                            ' value all reach the straight gored drafts.
                            Case Else
                                Select Case udtStyle.NumGores
                                    Case 1 : DropSkirtGoredFront()
                                    Case 2 : DropSkirtTenGoredFront()
                                End Select
                        End Select
                    Case "Knife Pleats" : NoDartKnifePleatedSkirt()
                    Case "Circle" : CircleSkirt()
                    Case "Handkerchief" : HandkerchiefSkirt()
                    Case "Draped" : DropDrapedSkirt()
                    ' "Wrap" reuses the straight front draft rather than a routine of its own.
                    Case "Wrap" : DropSkirtStraightFront()
                    Case Else
                End Select

            Case Else
                ' WaistFit 2 takes the waist-length drafts; every other WaistFit value takes the
                ' darted, pleated and yoked drafts in the Case Else.
                Select Case udtStyle.WaistFit
                    Case 2
                        Select Case udtStyleText.LStyle
                            Case "Classic"
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3 : WaistLengthSkirtStraight()
                                    Case 2 : WaistLengthSkirtFlared()
                                End Select
                            Case "Pleated"
                                ' The pleat flags are set only around the call, so the
                                ' waist-length draft pleats front and back. They are then set to
                                ' False, so code after this sees them off.
                                udtStyle.FWaistPleats = True
                                udtStyle.BWaistPleats = True
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3 : WaistLengthSkirtStraight()
                                    Case 2 : WaistLengthSkirtFlared()
                                End Select
                                udtStyle.FWaistPleats = False
                                udtStyle.BWaistPleats = False
                            Case "Gathered"
                                Select Case udtStyle.HemlineSweep
                                    ' Sweep 2 uses one flared gathered routine; any other sweep
                                    ' drafts the straight gathered front and back as separate
                                    ' calls.
                                    Case 2 : FlaredGatheredSkirt()
                                    Case Else
                                        StraightGatheredSkirtFront()
                                        StraightGatheredSkirtBack()
                                End Select
                            Case "Gored"
                                Select Case udtStyle.HemlineSweep
                                    Case 2
                                        Select Case udtStyle.NumGores
                                            Case 1 : WaistLengthSkirtFlaredGoredFront()
                                            Case 2 : WaistLengthSkirtFlaredTenGoredFront()
                                        End Select
                                    Case Else
                                        Select Case udtStyle.NumGores
                                            Case 1 : WaistLengthSkirtPrincessFront()
                                            Case 2 : WaistLengthSkirtTenGoredFront()
                                        End Select
                                End Select
                            Case "Knife Pleats" : WaistLengthKnifePleatedSkirt()
                            Case "Handkerchief" : HandkerchiefSkirt()
                            Case "Circle" : CircleSkirt()
                            Case "Eight Panel" : PanelSkirtFront()
                            Case "Draped" : DropDrapedSkirt()
                            Case "Wrap" : DropSkirtStraightFront()
                            ' Unlike the other branches, an unlisted style name here still drafts
                            ' a skirt, falling back to the straight waist-length draft.
                            Case Else : WaistLengthSkirtStraight()

                        End Select

                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Classic"
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        DressStraightDartedSkirtFront()
                                        DressStraightDartedSkirtBack()
                                    Case 2
                                        ' Both waist dart counts must be nonzero for the darted
                                        ' front and back; with either at 0 the single dartless
                                        ' flared draft runs, so front 2 and back 0 gives
                                        ' WaistLengthSkirtFlared.
                                        If (udtStyle.NumFWaistDarts = 0 Or udtStyle.NumBWaistDarts = 0) Then
                                            WaistLengthSkirtFlared()
                                        Else
                                            FlaredDartedSkirtFront()
                                            FlaredDartedSkirtBack()
                                        End If
                                End Select

                            Case "Pleated"
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        ' The straight pleated style pairs a pleated front with
                                        ' the same darted back that "Classic" uses.
                                        StraightPleatedSkirtFront()
                                        DressStraightDartedSkirtBack()
                                    Case 2
                                        FlaredPleatedSkirtFront()
                                        FlaredPleatedSkirtBack()
                                End Select

                            Case "Circle" : CircleSkirt()
                            Case "Gathered"
                                Select Case udtStyle.HemlineSweep
                                    ' Sweeps 1 and 3 draft the straight gathered skirt here.
                                    ' Any other sweep but 2 drafts no skirt.
                                    Case 1, 3
                                        StraightGatheredSkirtFront()
                                        StraightGatheredSkirtBack()
                                    Case 2
                                        FlaredGatheredSkirt()
                                    Case Else
                                End Select

                            Case "Gored"
                                ' This is the same either-is-zero test, but on torso darts. With
                                ' either count at 0 the waist-length gored drafts are used, and
                                ' only when both are nonzero are gored front and back drafted as a
                                ' pair.
                                If (udtStyle.NumFTorsoDarts = 0 Or udtStyle.NumBTorsoDarts = 0) Then
                                    Select Case udtStyle.HemlineSweep
                                        Case 2
                                            Select Case udtStyle.NumGores
                                                Case 1 : WaistLengthSkirtFlaredGoredFront()
                                                Case 2 : WaistLengthSkirtFlaredTenGoredFront()
                                            End Select
                                        Case Else
                                            Select Case udtStyle.NumGores
                                                Case 1 : WaistLengthSkirtPrincessFront()
                                                Case 2 : WaistLengthSkirtTenGoredFront()
                                            End Select
                                    End Select
                                Else
                                    ' Both nonzero: sweeps 1 or 3 give straight gores and sweep 2
                                    ' flared gores, each with NumGores 1 or 2; any other sweep or
                                    ' gore count draws nothing.
                                    Select Case udtStyle.HemlineSweep
                                        Case 1, 3
                                            Select Case udtStyle.NumGores
                                                Case 1
                                                    StraightGoredSkirtFront()
                                                    StraightGoredSkirtBack()
                                                Case 2
                                                    StraightTenGoredSkirtFront()
                                                    StraightTenGoredSkirtBack()
                                            End Select
                                        Case 2
                                            Select Case udtStyle.NumGores
                                                Case 1
                                                    FlaredGoredSkirtFront()
                                                    FlaredGoredSkirtBack()
                                                Case 2
                                                    FlaredTenGoredSkirtFront()
                                                    FlaredTenGoredSkirtBack()
                                            End Select
                                    End Select
                                End If

                            Case "Yoked"
                                ' The yoke depends on LWaist: 1 or 2 gives the darted yoke and 3
                                ' the elastic yoke, while any other value drafts no yoke. LYoke
                                ' then chooses the lower skirt as in the ULength 3 branch.
                                Select Case udtStyle.LWaist
                                    Case 1, 2 : DressDartedSkirtYokeFront()
                                    Case 3 : FullElasticSkirtYoke()
                                End Select
                                Select Case udtStyleText.LYoke
                                    Case "Straight"
                                        Select Case udtStyle.HemlineSweep
                                            Case 1, 3 : DropSkirtStraightFront()
                                            Case 2 : DropSkirtFlared()
                                        End Select
                                    Case "Gathered" : DropSkirtGathered()
                                    Case "Gored"
                                        Select Case udtStyle.HemlineSweep
                                            Case 1, 3 : DropSkirtGoredFront()
                                            Case 2 : DropSkirtFlaredGoredFront()
                                        End Select
                                    Case "Pleated" : NoDartKnifePleatedSkirt()
                                    Case "Handkerchief" : HandkerchiefSkirt()
                                    Case "Draped" : DropDrapedSkirt()
                                    Case "Circle" : CircleSkirt()
                                End Select

                            Case "Knife Pleats"
                                ' With either torso dart count at 0 the waist-length knife pleats
                                ' are used; with both nonzero, KnifePleatedSkirt runs, the routine
                                ' the ULength 3 branch uses.
                                If (udtStyle.NumFTorsoDarts = 0 Or udtStyle.NumBTorsoDarts = 0) Then
                                    WaistLengthKnifePleatedSkirt()
                                Else
                                    KnifePleatedSkirt()
                                End If

                            Case "Slinky"
                                SlinkySkirtFront()
                                SlinkySkirtBack()
                            Case "A-Line"
                                ALineSkirtFront()
                                ALineSkirtBack()
                            Case "Inset Hem"
                                ' InsetPleats 1 drafts side front and side back pieces and 2
                                ' drafts front and back; other values draw nothing.
                                Select Case udtStyle.InsetPleats
                                    Case 1 : DressInsetPleatsSkirtSideFront()
                                        DressInsetPleatsSkirtSideBack()
                                    Case 2 : InsetPleatsSkirtFront()
                                        InsetPleatsSkirtBack()
                                End Select
                            Case "Handkerchief" : HandkerchiefSkirt()
                            Case "Tiered"
                                ' LWaist 3 and 7 get the elastic yoke and every other value, 4
                                ' included, the dartless yoke; the tiered skirt is drafted after
                                ' the yoke in each case.
                                Select Case udtStyle.LWaist
                                    Case 3 : FullElasticSkirtYoke()
                                    Case 4
                                        DartlessSkirtYokeFront()
                                    Case 7
                                        FullElasticSkirtYoke()
                                    Case Else
                                        DartlessSkirtYokeFront()
                                End Select
                                DropSkirtTieredFront()
                            Case "Chevron"
                                ChevronSkirtYokeFront()
                                ChevronSkirtFront()
                            Case "Asymmetrical"
                                AsymmetricalSkirtFront()
                            Case "Eight Panel"
                                PanelSkirtFront()
                            Case "Flounced"
                                FlouncedSkirtFront()
                            Case "Draped"
                                DropDrapedSkirt()
                            Case "Wrap" : DropSkirtStraightFront()
                        End Select
                End Select
        End Select

        ' A hem treatment is added only when HemlineTreatment is positive, and the routine is
        ' chosen by its text name, not the number.
        If udtStyle.HemlineTreatment > 0 Then
            ' The ruffle length is read after the skirt dispatch, so it holds whatever the hemline
            ' globals carry at that point; front 30 and back 32 give 62.
            gdRuffleLength = gdFHemline + gdBHemline
            Select Case udtStyleText.HemlineTreatment
                Case "Ruffle"
                    StraightRuffles()

                Case "Flounce"
                    ' Flounce, Handkerchief and Pleats pass the ruffle width setting; the other
                    ' treatments take no argument.
                    CircularRuffles(udtSetting.RuffleWidth)
                Case "Graduated" : OffsetFlounceHemline()
                Case "Scallops" : ScallopedTemplate()
                Case "Points" : PointedTemplate()
                Case "Godets"
                    ' GodetStyle 1, 2 and 3 pick triangle, semicircle and circular godets; any
                    ' other value adds none.
                    Select Case udtStyle.GodetStyle
                        Case 1 : TriangleGodet()
                        Case 2 : SemiCircleGodet()
                        Case 3 : CircularGodet()
                    End Select
                Case "Handkerchief" : HandkerchiefFlounce(udtSetting.RuffleWidth)
                Case "Ribbing" : RibbingHem()
                Case "Pleats" : KnifePleatedHem(udtSetting.RuffleWidth)
            End Select
        End If
        Select Case udtStyleText.LStyle

            ' This empty case keeps the sloper off for these three styles.
            Case "Circle", "Knife Pleats", "Handkerchief"

            Case Else
                ' Every other style name, unlisted ones included, draws the front sloper when
                ' ShowSloper is True, after the skirt and hem are drafted.
                If udtGlobal.ShowSloper = True Then SkirtSloperFront()
        End Select
    End Sub

End Module
