Partial Module modWDrawings

    ''' <summary>
    ''' Places named drawing symbols for the dress skirt from udtStyle, udtStyleText and iLength.
    ''' Every call passes the same pntPosition, which this sub never assigns.
    ''' </summary>
    Friend Sub GetDressSkirtDrawing()
        ' sgName carries one symbol name at a time. Each assignment is read only by the
        ' PlaceDrawingSymbolBP call right after it and is then overwritten, so an assignment and
        ' its call must move together as a pair whenever arms are edited or reordered.
        Dim sgName As String
        ' Declared with no initializer, so every call receives the default value of Point2d.
        ' Placing a symbol anywhere else would need an assignment before the calls that should use
        ' it.
        Dim pntPosition As Point2d

        ' Only ULength 0, 3 and 4 place style outlines. Any other value goes straight to the pleat
        ' sections below, which depend on iLength alone.
        Select Case udtStyle.ULength
            ' The ULength 0 arm never reads StyleName, so every style with ULength 0 gets the same
            ' outline, chosen first by HemlineSweep and then by iLength. For example, sweep 2 with
            ' iLength 3 places FlaredKnee and then FlaredLong. This arm adds no side, dart or
            ' princess symbols.
            Case 0
                ' Under ULength 0, only sweep 2 counts as flared. Every other sweep value, 1 and 3
                ' included, takes the straight outline.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        ' Any iLength other than 2 or 3, not just 1, finds no match in this inner
                        ' select. A flared ULength 0 skirt with such a length then gets only what
                        ' the pleat sections add.
                        Select Case iLength
                            ' A flared knee skirt pairs FlaredKnee with FlaredKneeHem, while a
                            ' long one pairs FlaredKnee with FlaredLong. iLength 1 places nothing
                            ' in this branch.
                            Case 2
                                sgName = "FlaredKnee"
                                ' Every placement in this sub goes through this one call with the
                                ' same position argument, so the only thing that tells one symbol
                                ' from another is the name passed in sgName.
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                sgName = "FlaredKneeHem"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "FlaredKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                sgName = "FlaredLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case Else
                        ' The straight outline follows the same length rule as the flared one:
                        ' nothing for lengths other than 2 or 3, one symbol at knee length and two
                        ' at long length.
                        Select Case iLength
                            Case 2
                                sgName = "StraightKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            ' A long straight skirt places both StraightLong and StraightKnee, so
                            ' the knee symbol is present at either length.
                            Case 3
                                ' Here the long symbol is placed before the knee symbol, the
                                ' reverse of the flared long case above, which places FlaredKnee
                                ' first.
                                sgName = "StraightLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                sgName = "StraightKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                End Select
            ' Under ULength 3 the outline is chosen by StyleName first. A name that matches none
            ' of the arms below, such as "Classic" or "Wrap", places nothing in this branch, and
            ' only the pleat sections can then add symbols.
            Case 3
                Select Case udtStyle.StyleName
                    ' "D1106-W" and "Pleated" share one arm. Traced for sweep 3, iLength 3 and one
                    ' front torso dart, it places FittedLowerSide, EmpireSkirtDart, StraightKnee
                    ' and TaperedLong, in that order.
                    Case "D1106-W", "Pleated"
                        ' FittedLowerSide is placed before any test. This arm therefore leaves it
                        ' on the sketch even for iLength 1 or for a HemlineSweep outside 1 to 3,
                        ' when no outline follows.
                        sgName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        ' The empire dart is drawn only for exactly one front torso dart. Zero,
                        ' two or more place none.
                        If udtStyle.NumFTorsoDarts = 1 Then
                            ' With NumFTorsoDarts 2 this step is skipped, so the arm goes straight
                            ' from FittedLowerSide to the outline chosen by sweep and length.
                            sgName = "EmpireSkirtDart"
                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End If
                        ' These three sweep arms place the same names in the same order as the
                        ' Classic arm under ULength 4, so both give identical outlines for the
                        ' same sweep and length. Sweep 0 or any value above 3 adds no outline
                        ' here.
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "StraightLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            ' Unlike the flared outline under ULength 0, a flared knee skirt here
                            ' places FlaredKnee alone, without FlaredKneeHem.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            ' A tapered long skirt uses StraightKnee with TaperedLong. TaperedKnee
                            ' appears only when iLength is 2.
                            Case 3
                                Select Case iLength
                                    Case 2
                                        sgName = "TaperedKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "TaperedLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                        End Select

                    Case "Gathered"
                        ' Gathered, Circle, Knife Pleats and Handkerchief each ignore HemlineSweep
                        ' and place a single outline symbol per length, with nothing for iLength
                        ' 1.
                        Select Case iLength
                            Case 2
                                ' Example: Gathered with iLength 3 places only EmpireGatheredLong.
                                ' Unlike the straight, flared and tapered outlines, the long
                                ' symbol of each single-symbol style under ULength 3 is not paired
                                ' with a knee symbol.
                                sgName = "EmpireGatheredKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "EmpireGatheredLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case "D1103-W"
                        ' D1103-W starts with the lower side symbol. It then adds princess seam
                        ' symbols from the first sweep select and the skirt outline from the
                        ' second.
                        sgName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(sgName, pntPosition)

                        Select Case udtStyle.StyleName
                            Case "D1103-W"
                            Case Else
                                If udtStyle.NumFTorsoDarts = 1 Or udtStyle.NumFTorsoDarts = 2 Then
                                    sgName = "EmpireSkirtDart"
                                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End If
                        End Select


                        ' Traced for sweep 1, treatment 0 and iLength 3, this arm places
                        ' FittedLowerSide, then PrincessShort, PrincessKnee and PrincessLong here,
                        ' then StraightLong and StraightKnee from the second sweep select. With
                        ' treatment 6 the same input drops only PrincessKnee and PrincessLong.
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                ' PrincessShort is placed before the HemlineTreatment test and
                                ' before any length test, so for sweeps 1 and 3 it appears for
                                ' every iLength value, including values outside 1 to 3.
                                sgName = "PrincessShort"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                ' HemlineTreatment 6 drops only the knee and long princess
                                ' symbols. PrincessShort above is still placed for sweeps 1 and 3.
                                If udtStyle.HemlineTreatment <> 6 Then
                                    ' This length select places the same names as the ULength 4
                                    ' D1103-W arm does for sweeps 1 and 3, so the two tables run
                                    ' parallel.
                                    Select Case iLength
                                        Case 2
                                            sgName = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        Case 3
                                            sgName = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                            sgName = "PrincessLong"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    End Select
                                End If
                            Case 2
                                ' For the flared sweep, treatment 6 leaves out every princess
                                ' symbol, PrincessShort included, unlike sweeps 1 and 3.
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        ' Only the flared sweep ties PrincessShort to iLength 1.
                                        ' For sweeps 1 and 3 it is placed at every length.
                                        Case 1
                                            ' Example: sweep 2, treatment 0 and iLength 1 give
                                            ' FittedLowerSide and PrincessShort only, because the
                                            ' second sweep select has no iLength 1 case.
                                            sgName = "PrincessShort"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        ' Flared knee and long lengths use the FlaredPrincess
                                        ' names rather than PrincessKnee and PrincessLong. Each
                                        ' places one symbol instead of the knee-plus-long pair
                                        ' used for sweeps 1 and 3.
                                        Case 2
                                            sgName = "FlaredPrincessKnee"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        Case 3
                                            sgName = "FlaredPrincessLong"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    End Select
                                End If
                        End Select

                        ' This second sweep select adds the skirt outline on top of the princess
                        ' symbols placed by the first one. A D1103-W skirt with sweep 1 to 3 and
                        ' iLength 2 or 3 therefore gets both sets.
                        Select Case udtStyle.HemlineSweep
                            ' With sweep 0 or above 3, neither sweep select in this arm matches,
                            ' so FittedLowerSide is the only symbol D1103-W places under ULength
                            ' 3.
                            Case 1
                                Select Case iLength
                                    Case 2
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "StraightLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            ' For sweep 2 a long skirt places FlaredLong before FlaredKnee, the
                            ' reverse of the order used by the other flared long cases in this
                            ' sub. The pair placed is the same.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            ' Likewise, a long tapered skirt here places TaperedLong before
                            ' StraightKnee, while the other tapered long cases place StraightKnee
                            ' first.
                            Case 3
                                Select Case iLength
                                    Case 2
                                        sgName = "TaperedKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "TaperedLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                        End Select
                    Case "Circle"
                        Select Case iLength
                            Case 2
                                sgName = "EmpireCircleKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "EmpireCircleLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case "Knife Pleats"
                        Select Case iLength
                            Case 2
                                sgName = "EmpireKnifePleatsKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "EmpireKnifePleatsLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case "Handkerchief"
                        Select Case iLength
                            Case 2
                                sgName = "EmpireHandkerchiefKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "EmpireHandkerchiefLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    ' Flounced never reads iLength or HemlineSweep, so the sketch gets the same
                    ' symbols at every length, decided only by the flounce label and NumTiers.
                    ' With Eight Panel, it is one of only two styles that place FittedUpperSide.
                    Case "Flounced"
                        sgName = "FittedUpperSide"
                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        sgName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        ' Tier symbol names run two above NumTiers: 1 gives ThreeTiered, 2 gives
                        ' FourTiered and 3 gives FiveTiered. Any other tier count or flounce label
                        ' leaves only the two fitted side symbols.
                        Select Case udtStyleText.SkirtFlounce
                            ' The flounce label comes from udtStyleText, while the tier count
                            ' comes from udtStyle. A tier symbol appears only when both hold a
                            ' listed value.
                            Case "Circular"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        sgName = "ThreeTieredFlounced"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 2
                                        sgName = "FourTieredFlounced"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FiveTieredFlounced"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case "Gathered"
                                ' Example: label "Gathered" with NumTiers 2 places
                                ' FittedUpperSide, FittedLowerSide and FourTieredGathered, in that
                                ' order.
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        sgName = "ThreeTieredGathered"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 2
                                        sgName = "FourTieredGathered"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FiveTieredGathered"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case "Pleated"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        sgName = "ThreeTieredPleated"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 2
                                        sgName = "FourTieredPleated"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FiveTieredPleated"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case "Handkerchief"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        sgName = "ThreeTieredHandkerchief"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 2
                                        sgName = "FourTieredHandkerchief"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FiveTieredHandkerchief"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case "Petal"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        sgName = "ThreeTieredPetal"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 2
                                        sgName = "FourTieredPetal"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FiveTieredPetal"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case "Points"
                                Select Case udtStyle.NumTiers
                                    Case 1
                                        sgName = "ThreeTieredPoints"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 2
                                        sgName = "FourTieredPoints"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FiveTieredPPoints"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                        End Select
                    Case "Eight Panel"
                        ' FittedUpperSide and EmpireEightPanel are placed at every length. The
                        ' panel length symbol is added only for iLength 2 or 3.
                        sgName = "FittedUpperSide"
                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        sgName = "EmpireEightPanel"
                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        Select Case iLength
                            Case 2
                                sgName = "PanelKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "PanelLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                End Select
            Case 4
                ' Under ULength 4, FittedLowerSide is placed before any style symbol, for every
                ' style. It appears only when WaistFit is 1 and FDarts is anything but 11.
                Select Case udtStyle.WaistFit
                    Case 1
                        Select Case udtStyle.FDarts
                            Case 11
                            Case Else
                                ' Example: WaistFit 1, FDarts 0, Classic, sweep 2 and iLength 2
                                ' give FittedLowerSide followed by FlaredKnee. With FDarts 11 the
                                ' same input gives FlaredKnee alone.
                                sgName = "FittedLowerSide"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case Else
                End Select
                ' Under ULength 4 the style list differs from ULength 3. Classic, Draped and Wrap
                ' appear only here, while D1106-W, Pleated, Flounced and Eight Panel have no arm
                ' here and get at most FittedLowerSide from this branch.
                Select Case udtStyle.StyleName
                    ' Classic reads only HemlineSweep and iLength. A sweep outside 1 to 3, or an
                    ' iLength other than 2 or 3, leaves just FittedLowerSide, when WaistFit and
                    ' FDarts allowed it.
                    Case "Classic"
                        Select Case udtStyle.HemlineSweep
                            Case 1
                                Select Case iLength
                                    Case 2
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "StraightLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case 3
                                Select Case iLength
                                    Case 2
                                        sgName = "TaperedKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "TaperedLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                        End Select
                    ' Gathered under ULength 4 uses the Yoke names instead of the Empire names
                    ' used under ULength 3. It keeps the rule of one symbol per length, with
                    ' nothing for iLength 1.
                    Case "Gathered"
                        Select Case iLength
                            Case 2
                                sgName = "GatheredYokeKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "GatheredYokeLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    ' Under ULength 4, D1103-W places PrincessShort first for every sweep and
                    ' length, whereas under ULength 3 that symbol depends on sweep and treatment.
                    ' Example: sweep 3, treatment 6, NumGores 2 and iLength 3 give PrincessShort,
                    ' StraightKnee, TaperedLong, SidePrincessKnee and SidePrincessLong, after any
                    ' FittedLowerSide.
                    Case "D1103-W"
                        sgName = "PrincessShort"
                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        ' Sweeps 1 and 3 share the princess and side princess symbols below. The
                        ' inner select only chooses between the straight and the tapered outline.
                        Select Case udtStyle.HemlineSweep
                            ' A sweep outside 1 to 3 matches neither arm, which leaves
                            ' PrincessShort as the only D1103-W symbol.
                            Case 1, 3
                                Select Case udtStyle.HemlineSweep
                                    Case 1
                                        Select Case iLength
                                            Case 2
                                                sgName = "StraightKnee"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                            Case 3
                                                sgName = "StraightLong"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                                sgName = "StraightKnee"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        End Select
                                    Case 3
                                        Select Case iLength
                                            Case 2
                                                sgName = "TaperedKnee"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                            Case 3
                                                sgName = "StraightKnee"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                                sgName = "TaperedLong"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        End Select
                                End Select
                                ' As under ULength 3, treatment 6 drops only the knee and long
                                ' princess symbols, and PrincessShort above stays.
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2
                                            sgName = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        Case 3
                                            sgName = "PrincessKnee"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                            sgName = "PrincessLong"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    End Select
                                End If

                                ' Side princess symbols appear only when NumGores is exactly 2,
                                ' whatever the hemline treatment.
                                Select Case udtStyle.NumGores
                                    ' Even with NumGores 2, iLength 1 adds nothing here, since
                                    ' this select has arms only for iLength 2 and 3.
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                sgName = "SidePrincessKnee"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                            Case 3
                                                ' A long skirt with two gores gets both
                                                ' SidePrincessKnee and SidePrincessLong, in the same
                                                ' way PrincessKnee accompanies PrincessLong above.
                                                sgName = "SidePrincessKnee"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                                sgName = "SidePrincessLong"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        End Select
                                End Select

                            ' Example: sweep 2, treatment 0, NumGores 2 and iLength 2 give
                            ' PrincessShort, FlaredKnee, DropFlaredPrincessKnee and
                            ' DropFlaredPrinPanelKnee, after any FittedLowerSide.
                            Case 2
                                Select Case iLength
                                    Case 2
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case 3
                                        sgName = "FlaredKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "FlaredLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select

                                ' The flared arm uses the Drop princess symbols and has no short
                                ' case. With iLength 1 it leaves only PrincessShort from above.
                                If udtStyle.HemlineTreatment <> 6 Then
                                    Select Case iLength
                                        Case 2
                                            sgName = "DropFlaredPrincessKnee"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        Case 3
                                            sgName = "DropFlaredPrincessLong"
                                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    End Select
                                End If

                                ' NumGores 2 adds the drop panel symbol. Here a long skirt places
                                ' only the Long symbol, whereas the sweep 1 and 3 arm places Knee
                                ' plus Long.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                sgName = "DropFlaredPrinPanelKnee"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                            Case 3
                                                sgName = "DropFlaredPrinPanelLong"
                                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        End Select
                                End Select
                        End Select

                    ' Knife Pleats, Circle, Handkerchief and Draped under ULength 4 each ignore
                    ' HemlineSweep and place one symbol per length, with nothing for iLength 1.
                    ' The first three use Drop or Yoke names rather than the Empire names they use
                    ' under ULength 3.
                    Case "Knife Pleats"
                        Select Case iLength
                            Case 2
                                sgName = "DropPleatedKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "DropPleatedLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case "Circle"
                        Select Case iLength
                            Case 2
                                sgName = "CircleYokeKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "CircleYokeLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case "Handkerchief"
                        Select Case iLength
                            Case 2
                                sgName = "DropHandkerchiefKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "DropHandkerchiefLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case "Draped"
                        Select Case iLength
                            Case 2
                                sgName = "SideDrapeFront"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "SideDrapeFrontLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                    Case "Wrap"
                        ' Wrap first draws the same straight outline as Classic with sweep 1, then
                        ' the wrap shape below adds its extension.
                        Select Case iLength
                            Case 2
                                ' Wrap never reads HemlineSweep, so its outline is the straight
                                ' one whatever sweep is stored.
                                sgName = "StraightKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Case 3
                                sgName = "StraightLong"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                sgName = "StraightKnee"
                                Call PlaceDrawingSymbolBP(sgName, pntPosition)
                        End Select
                        ' Each wrap shape adds one extension symbol on top of the straight outline
                        ' above. A shape label not listed here adds nothing.
                        Select Case udtStyleText.SkirtWrapShape
                            Case "Straight"
                                ' Example: the Straight shape with iLength 3 places StraightLong,
                                ' StraightKnee, WrapExtensionKnee and WrapExtensionLong. With
                                ' iLength 1 the outline select adds nothing, yet WrapExtensionKnee
                                ' is still placed.
                                Select Case iLength
                                    Case 3
                                        sgName = "WrapExtensionKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                        sgName = "WrapExtensionLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    ' Any iLength other than 3 lands here and gets the knee
                                    ' extension, including 1 and values outside 1 to 3. Most
                                    ' length selects in this sub place nothing for those values.
                                    Case Else
                                        sgName = "WrapExtensionKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            ' Unlike the Straight shape, a long Diagonal wrap places only
                            ' DiagonalDropLong, with no knee symbol beside it. Round Front below
                            ' does the same with RoundedLong.
                            Case "Diagonal"
                                Select Case iLength
                                    Case 3
                                        sgName = "DiagonalDropLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case Else
                                        sgName = "DiagonalDropKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                            Case "Round Front"
                                ' Round Front follows the Diagonal pattern: any iLength other than
                                ' 3, including 1 or 0, places RoundedKnee.
                                Select Case iLength
                                    Case 3
                                        sgName = "RoundedLong"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                    Case Else
                                        sgName = "RoundedKnee"
                                        Call PlaceDrawingSymbolBP(sgName, pntPosition)
                                End Select
                        End Select
                End Select
        End Select ' Style attributes 
        If udtStyle.CFBoxPleat Then
            Select Case udtStyle.ULength
                Case 4
                Case 3
            End Select
        End If
        ' Side and kick pleats are keyed on iLength, not on ULength. They are added after
        ' whichever branch ran above, and both can appear on the same sketch.
        If udtStyle.SideBoxPleat Then
            ' Unlike most length selects above, iLength 1 has its own arm here. A short skirt with
            ' SideBoxPleat set therefore gets SidePleatShort even where the style branches placed
            ' nothing for that length.
            Select Case iLength
                Case 3
                    ' Each length places its generic side pleat symbol first and the Straight
                    ' Gored extras after it, so every style gets the generic symbol.
                    sgName = "SidePleatLong"
                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                    Select Case udtStyle.StyleName
                        ' "Straight Gored" is matched only in the pleat sections; the style select
                        ' above has no arm for it. It adds a princess pleat symbol, plus a panel
                        ' one when NumGores is exactly 2.
                        Case "Straight Gored"
                            ' Example: Straight Gored with NumGores 2 and iLength 3 places
                            ' SidePleatLong, SidePleatPrincessLong and SidePleatPanelLong. With
                            ' NumGores 3 it stops after SidePleatPrincessLong.
                            sgName = "SidePleatPrincessLong"
                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Select Case udtStyle.NumGores
                                Case 2
                                    sgName = "SidePleatPanelLong"
                                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            End Select
                        ' Every other style name keeps only SidePleatLong from this section.
                        Case Else
                    End Select
                Case 2
                    sgName = "SidePleatKnee"
                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                    Select Case udtStyle.StyleName
                        Case "Straight Gored"
                            sgName = "SidePleatPrincessKnee"
                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Select Case udtStyle.NumGores
                                Case 2
                                    sgName = "SidePleatPanelKnee"
                                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            End Select
                        Case Else
                    End Select
                Case 1
                    ' The same pattern holds at short length: Straight Gored with NumGores 2 and
                    ' iLength 1 gives SidePleatShort, SidePleatPrincessShort and
                    ' SidePleatPanelShort.
                    sgName = "SidePleatShort"
                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                    Select Case udtStyle.StyleName
                        Case "Straight Gored"
                            sgName = "SidePleatPrincessShort"
                            Call PlaceDrawingSymbolBP(sgName, pntPosition)
                            Select Case udtStyle.NumGores
                                Case 2
                                    sgName = "SidePleatPanelShort"
                                    Call PlaceDrawingSymbolBP(sgName, pntPosition)

                            End Select
                        Case Else
                    End Select
            End Select
        End If
        ' Draw KickPleat
        If udtStyle.FKickPleat Then
            ' Values outside 1 to 3 add no kick pleat symbol.
            Select Case iLength
                ' The kick pleat adds one symbol per length, after any side pleat symbols.
                ' Example: with both SideBoxPleat and FKickPleat set and iLength 2, a style other
                ' than Straight Gored gets SidePleatKnee and then KickPleatKnee.
                Case 3
                    sgName = "KickPleatLong"
                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                Case 2
                    sgName = "KickPleatKnee"
                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                ' iLength 1 gets KickPleatShort, so like the side pleats, this section covers
                ' short skirts that most style arms leave empty.
                Case 1
                    sgName = "KickPleatShort"
                    Call PlaceDrawingSymbolBP(sgName, pntPosition)
                Case Else
            End Select
        End If
    End Sub
End Module
