Imports cyneRia.modEnumerations.eSkirtLen
Imports cyneRia.modEnumerations.eHemlineSweep
Partial Module modWDrawingsBack

    ''' <summary>
    ''' Places the back-view skirt symbols chosen by ULength and the style options in udtStyle, then
    ''' adds side box pleat and kick pleat symbols. The pleat blocks run for any ULength, including
    ''' values with no case below. Symbols are only added and never removed, so calling this twice
    ''' places the same names again.
    ''' </summary>
    Friend Sub GetDressSkirtBackDrawing()

        ' Never assigned here, so every symbol in this sub gets the same unchanged insertion
        ' value.
        Dim ptInsert As Point2d
        ' Holds the symbol name for the next PlaceBackDrawingSymbolBP call. Every branch sets it
        ' right before the call that uses it and never reads it afterwards. One variable can
        ' therefore serve every branch, and a name from an earlier placement never carries into a
        ' later one.
        Dim sDSName As String

        'Once the default Geometry is completed, then do any other
        '  alterations depending on certain options
        With udtStyle
            'Length of dress
            Select Case .ULength

                ' Here the hemline is chosen by the numeric HemlineSweep. Short length matches no
                ' case, so only the pleat symbols further down can apply.
                Case 0

                    'Hemline Sweep
                    Select Case .HemlineSweep

                        ' At medium length a flared skirt here gets FlaredKnee plus FlaredKneeHem.
                        ' FlaredKneeHem is placed nowhere else in this sub; the other flared
                        ' branches add only FlaredKnee at that length. At long length the pair is
                        ' FlaredKnee, then FlaredLong.
                        Case Flared

                            ' The symbols are picked by iLength, not by ULength. ULength only
                            ' chooses which branch runs, and iLength chooses knee or long. This
                            ' sub reads iLength but never sets it, and GetPantBackDarts is one
                            ' routine that writes it. iLength must already hold the wanted skirt
                            ' length before this sub is called, or whatever length was last stored
                            ' there decides the symbols.
                            Select Case iLength
                                Case eMedLen
                                    'Style FP1007-F/7
                                    sDSName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    sDSName = "FlaredKneeHem"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "FlaredKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    sDSName = "FlaredLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                        ' Every sweep other than Flared, Tapered included, gets the straight
                        ' symbols.
                        Case Else

                            ' Short length, or any iLength other than medium or long, matches no
                            ' case here. A non-flared ULength 0 skirt at short length therefore
                            ' gets no hem symbol.
                            Select Case iLength
                                Case eMedLen
                                    'Style FP1007-T/7
                                    sDSName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                ' Long straight places both StraightLong and StraightKnee. For
                                ' example, ULength 0 with a Tapered sweep at long length gives
                                ' exactly these two names, the same as a Straight sweep, because
                                ' Tapered has no case of its own in this branch.
                                Case eLongLen
                                    'Style Special Requst (4/28/11)
                                    sDSName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    sDSName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                    End Select

                ' This branch is chosen by StyleName. Any name without a case below draws no style
                ' symbols, but the pleat blocks still run.
                Case 3

                    ' The default is written back into udtStyle, so it stays for later calls.
                    ' "Classic" has no case in this Select, so a blank name draws nothing here.
                    If (.StyleName = "") Then
                        .StyleName = "Classic"
                    End If

                    ' Style names are matched as whole strings, so the spaces in "Knife Pleats"
                    ' and "Eight Panel" are part of the match. The "Classic" default written just
                    ' above stays in udtStyle. If ULength is later changed to 4, that name is
                    ' drawn by the Classic case in the ULength 4 branch, which is the only place
                    ' Classic produces symbols.
                    Select Case .StyleName

                        ' Both names share one set of symbols. For example, StyleName "D1106-W"
                        ' with NumBTorsoDarts 1, text sweep "Tapered" and long length places
                        ' FittedLowerSide, EmpireSkirtDart, StraightKnee and TaperedLong, in that
                        ' order. The same input with two torso darts leaves out EmpireSkirtDart.
                        Case "Pleated", "D1106-W"

                            'Style DR2201-T/2, D6101-W
                            sDSName = "FittedLowerSide"
                            ' FittedLowerSide is placed for these two names at every length and
                            ' sweep, before any dart or hem symbol.
                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            ' Only exactly one torso dart adds the skirt dart. Zero or two darts
                            ' leave it out.
                            If (.NumBTorsoDarts = 1) Then
                                sDSName = "EmpireSkirtDart"
                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End If

                            ' This branch reads the text form of the sweep, not the number. A
                            ' value that is not exactly "Straight", "Flared" or "Tapered" places
                            ' no hem symbol.
                            Select Case udtStyleText.HemlineSweep
                                ' The text and numeric sweep fields are read by different style
                                ' branches. udtStyleText.HemlineSweep therefore has to be filled
                                ' as well as udtStyle.HemlineSweep, or this branch draws no hem.
                                ' Short length has no case under any of the three sweep texts.
                                Case "Straight"
                                    Select Case iLength
                                        Case eMedLen
                                            'Style FP1007-T/7
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        ' Long length places the knee symbol as well as the long
                                        ' one, so the long drawing builds on the knee drawing.
                                        Case eLongLen
                                            'Style Special Requst (4/28/11)
                                            sDSName = "StraightLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                                ' Unlike the ULength 0 branch, a medium flared skirt here places
                                ' FlaredKnee alone, without FlaredKneeHem.
                                Case "Flared"
                                    Select Case iLength
                                        Case eMedLen
                                            'Style FP1007-F/7
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "FlaredLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                                Case "Tapered"
                                    Select Case iLength
                                        Case eMedLen
                                            sDSName = "TaperedKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        ' Long tapered uses the straight knee symbol, not
                                        ' TaperedKnee, under TaperedLong.
                                        Case eLongLen
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "TaperedLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                            End Select

                        ' Gathered under ULength 3 draws the Empire gathered symbols. The same
                        ' StyleName under ULength 4 draws the gathered yoke symbols, so ULength
                        ' and StyleName together choose the drawing. Short length draws nothing
                        ' for this style.
                        Case "Gathered"
                            'Style DR2201-W/0
                            Select Case iLength
                                Case eMedLen
                                    sDSName = "EmpireGatheredKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "EmpireGatheredLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                        ' This style draws in three passes: FittedLowerSide at every length, then
                        ' princess seam symbols chosen by the numeric sweep, then hem symbols
                        ' chosen by the same sweep. For example, a Straight sweep at long length
                        ' with HemlineTreatment 2 gives FittedLowerSide, PrincessShort,
                        ' PrincessKnee, PrincessLong, StraightLong and StraightKnee. The same
                        ' input at short length gives only FittedLowerSide and PrincessShort.
                        Case "D1103-W"

                            sDSName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            Select Case udtStyle.StyleName
                                Case "D1103-W"
                                Case Else
                                    Select Case udtStyle.NumBTorsoDarts
                                        Case 1, 2
                                            sDSName = "EmpireSkirtDart"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                                    sDSName = "UpperWaistDart1"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select
                            'Style DR2201-W/0
                            Select Case udtStyle.HemlineSweep
                                ' PrincessShort is placed for Straight and Tapered whatever the
                                ' length or HemlineTreatment is. For Flared it appears only at
                                ' short length, and only when HemlineTreatment is not 6.
                                Case Straight, Tapered
                                    sDSName = "PrincessShort"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    ' HemlineTreatment 6 leaves out the princess seam lines below
                                    ' the short one.
                                    If (.HemlineTreatment <> 6) Then
                                        ' Short length matches the empty case. For Straight and
                                        ' Tapered at short length, PrincessShort is therefore the
                                        ' only princess symbol.
                                        Select Case iLength
                                            Case eShortLen
                                            Case eMedLen
                                                sDSName = "PrincessKnee"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            Case eLongLen
                                                sDSName = "PrincessKnee"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                sDSName = "PrincessLong"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        End Select
                                    End If
                                ' For example, a flared skirt at medium length with
                                ' HemlineTreatment 2 gives FittedLowerSide, FlaredPrincessKnee and
                                ' FlaredKnee. With HemlineTreatment 6 it gives only
                                ' FittedLowerSide and FlaredKnee, because this whole princess step
                                ' is skipped, PrincessShort included.
                                Case Flared
                                    'Style DR2201-W/0F
                                    If (.HemlineTreatment <> 6) Then
                                        Select Case iLength
                                            Case eShortLen
                                                sDSName = "PrincessShort"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            Case eMedLen
                                                sDSName = "FlaredPrincessKnee"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            Case eLongLen
                                                sDSName = "FlaredPrincessLong"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        End Select
                                    End If
                            End Select

                            ' A second pass over the same sweep adds the hem symbols on top of the
                            ' princess lines placed just above.
                            Select Case udtStyle.HemlineSweep
                                ' Short length places no hem symbol under any of the three sweeps.
                                ' A sweep that matches none of the three cases adds nothing in
                                ' either pass, so FittedLowerSide is its only style symbol.
                                Case Straight    '1

                                    Select Case iLength
                                        Case eShortLen

                                        Case eMedLen
                                            'Style FP1007-T/7
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen

                                            'Style Special Requst (4/28/11)
                                            sDSName = "StraightLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                                Case Flared   '2

                                    Select Case iLength
                                        Case eShortLen

                                        Case eMedLen
                                            'Style FP1007-T/7
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen

                                            'Style Special Requst (4/28/11)
                                            sDSName = "FlaredLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                                ' Long tapered pairs TaperedLong with StraightKnee, the same pair
                                ' as in the Pleated case, placed in the opposite order.
                                Case Tapered  '3

                                    Select Case iLength
                                        Case eShortLen

                                        Case eMedLen
                                            'Style FP1007-T/7
                                            sDSName = "TaperedKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen

                                            'Style Special Requst (4/28/11)
                                            sDSName = "TaperedLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                            End Select

                        ' Circle, Knife Pleats and Handkerchief each map medium and long length to
                        ' one Empire symbol apiece and leave short length empty. The same names
                        ' under ULength 4 use yoke or drop symbols instead.
                        Case "Circle"

                            Select Case iLength
                                Case eShortLen

                                Case eMedLen
                                    'Style DR2201-CR
                                    sDSName = "EmpireCircleKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    'Style DR2201-CR
                                    sDSName = "EmpireCircleLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                        ' Under ULength 4 this name gives the DropPleated symbols instead of these
                        ' Empire knife pleat symbols.
                        Case "Knife Pleats"

                            Select Case iLength
                                Case eShortLen

                                Case eMedLen
                                    'Style DR2201-KP
                                    sDSName = "EmpireKnifePleatsKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    'Style DR2201-KP
                                    sDSName = "EmpireKnifePleatsLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                        ' Under ULength 4 this name maps to the DropHandkerchief symbols instead.
                        Case "Handkerchief"

                            Select Case iLength
                                Case eShortLen

                                Case eMedLen
                                    'Style DR2201-Hk
                                    sDSName = "EmpireHandkerchiefKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    'Style DR2201-Hk
                                    sDSName = "EmpireHandkerchiefLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                        ' Flounced never reads iLength, so its symbols are the same at every
                        ' length. FittedUpperSide and FittedLowerSide are always placed for this
                        ' style, before the flounce choice.
                        Case "Flounced"

                            'Style DR2201-Fl
                            sDSName = "FittedUpperSide"
                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            sDSName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)

                            ' The text flounce type chooses the symbol family, and NumTiers
                            ' chooses the count. The count is offset by two: NumTiers 1 gives
                            ' "ThreeTiered…", 2 gives "FourTiered…", and 3 gives "FiveTiered…".
                            ' Any other NumTiers, or an unmatched flounce text, adds only the two
                            ' fitted side symbols.
                            Select Case udtStyleText.SkirtFlounce

                                ' The flounce text "Circular" selects the names ending in
                                ' "Flounced", not names ending in "Circular". For example,
                                ' NumTiers 2 gives FittedUpperSide, FittedLowerSide and
                                ' FourTieredFlounced.
                                Case "Circular"

                                    Select Case udtStyle.NumTiers
                                        Case 1
                                            sDSName = "ThreeTieredFlounced"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 2
                                            sDSName = "FourTieredFlounced"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 3
                                            sDSName = "FiveTieredFlounced"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select

                                ' This "Gathered" is a flounce type inside the Flounced style,
                                ' read from udtStyleText.SkirtFlounce. It is separate from the
                                ' Gathered StyleName case above, even though the text is the same.
                                Case "Gathered"

                                    Select Case udtStyle.NumTiers
                                        Case 1
                                            sDSName = "ThreeTieredGathered"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 2
                                            sDSName = "FourTieredGathered"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 3
                                            sDSName = "FiveTieredGathered"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select

                                Case "Pleated"

                                    Select Case udtStyle.NumTiers
                                        Case 1
                                            sDSName = "ThreeTieredPleated"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 2
                                            sDSName = "FourTieredPleated"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 3
                                            sDSName = "FiveTieredPleated"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select

                                Case "Handkerchief"

                                    Select Case udtStyle.NumTiers
                                        Case 1
                                            sDSName = "ThreeTieredHandkerchief"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 2
                                            sDSName = "FourTieredHandkerchief"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 3
                                            sDSName = "FiveTieredHandkerchief"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select

                                Case "Petal"

                                    Select Case udtStyle.NumTiers
                                        Case 1
                                            sDSName = "ThreeTieredPetal"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 2
                                            sDSName = "FourTieredPetal"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 3
                                            sDSName = "FiveTieredPetal"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select

                                Case "Points"

                                    Select Case udtStyle.NumTiers
                                        Case 1
                                            sDSName = "ThreeTieredPoints"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 2
                                            sDSName = "FourTieredPoints"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case 3
                                            ' The name is passed exactly as written and has to
                                            ' match the symbol name the placement routine looks
                                            ' up.
                                            sDSName = "FiveTieredPPoints"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select

                            End Select

                        ' The upper side and eight-panel lines are placed at every length. The
                        ' panel hem symbol is added only for knee or long.
                        Case "Eight Panel"

                            'Style DR2201-EP
                            sDSName = "FittedUpperSide"
                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            sDSName = "EmpireEightPanel"
                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            ' For example, Eight Panel at long length gives FittedUpperSide,
                            ' EmpireEightPanel and PanelLong. At short length it gives only the
                            ' first two.
                            Select Case iLength
                                Case eShortLen
                                Case eMedLen
                                    sDSName = "PanelKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "PanelLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                    End Select

                ' This branch also places style symbols by StyleName. The fitted lower side comes
                ' first and does not depend on the style.
                Case 4

                    ' Only WaistFit 1 adds the fitted lower side, and only when FDarts is not 11.
                    Select Case udtStyle.WaistFit

                        Case 1
                            If (udtStyle.FDarts <> 11) Then
                                'Style FP2101-T
                                sDSName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End If

                    End Select

                    ' Unlike the ULength 3 branch, a blank StyleName is not replaced here. It
                    ' matches no case and draws no style symbol, though FittedLowerSide above can
                    ' still be placed.
                    Select Case udtStyle.StyleName
                        ' Wrap always uses the straight hem symbols. HemlineSweep is not read
                        ' here.
                        Case "Wrap"
                            'Style FP1007-W
                            Select Case iLength
                                ' Short length adds no Wrap hem symbol. For example, Wrap at long
                                ' length with WaistFit 1 and FDarts 0 gives FittedLowerSide,
                                ' StraightLong and StraightKnee.
                                Case eMedLen
                                    sDSName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "StraightLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    sDSName = "StraightKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select
                        ' Classic picks hems by the numeric sweep, as the ULength 0 branch does,
                        ' but with its own Tapered case. A medium Tapered skirt gets TaperedKnee
                        ' here, where ULength 0 gives StraightKnee. A sweep outside the three
                        ' cases gets no hem here, where ULength 0 gives the straight symbols. A
                        ' medium Flared skirt gets FlaredKnee alone, without FlaredKneeHem.
                        Case "Classic"
                            'Style FP1007-T/7
                            Select Case udtStyle.HemlineSweep
                                Case Straight
                                    Select Case iLength
                                        Case eMedLen
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen
                                            sDSName = "StraightLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                                Case Flared
                                    Select Case iLength
                                        Case eMedLen
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "FlaredLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                                Case Tapered
                                    Select Case iLength
                                        Case eMedLen
                                            sDSName = "TaperedKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen
                                            sDSName = "StraightKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "TaperedLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select
                            End Select
                        ' Gathered under ULength 4 uses the yoke symbols, one per length. Short
                        ' length draws none.
                        Case "Gathered"
                            'Style FP2101-GY
                            Select Case iLength
                                Case eMedLen
                                    sDSName = "GatheredYokeKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "GatheredYokeLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select
                        ' PrincessShort is placed at every length and sweep. The numeric sweeps 1,
                        ' 2 and 3 are the values marked Straight, Flared and Tapered in the
                        ' ULength 3 branch.
                        Case "D1103-W"
                            'Style FP2101-D/GD
                            sDSName = "PrincessShort"
                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            Select Case udtStyle.HemlineSweep
                                ' Straight and Tapered share the princess and gore handling below,
                                ' while only their hem symbols differ.
                                Case 1, 3
                                    Select Case udtStyle.HemlineSweep
                                        Case 1
                                            Select Case iLength
                                                Case eMedLen
                                                    sDSName = "StraightKnee"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                Case eLongLen
                                                    sDSName = "StraightLong"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                    sDSName = "StraightKnee"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            End Select
                                        Case 3
                                            Select Case iLength
                                                Case eMedLen
                                                    sDSName = "TaperedKnee"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                Case eLongLen
                                                    sDSName = "StraightKnee"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                    sDSName = "TaperedLong"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            End Select
                                    End Select

                                    ' As in the ULength 3 branch, HemlineTreatment 6 leaves out
                                    ' the princess knee and long lines.
                                    If (.HemlineTreatment <> 6) Then
                                        Select Case iLength
                                            Case eShortLen

                                            Case eMedLen
                                                sDSName = "PrincessKnee"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            Case eLongLen
                                                sDSName = "PrincessKnee"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                sDSName = "PrincessLong"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        End Select
                                    End If

                                    ' Exactly two gores add the side princess seam. Any other
                                    ' count adds no side seam symbol.
                                    Select Case .NumGores
                                        ' For example, WaistFit 1 and FDarts 0 with sweep 3, long
                                        ' length, HemlineTreatment 2 and NumGores 2 place
                                        ' FittedLowerSide, PrincessShort, StraightKnee,
                                        ' TaperedLong, PrincessKnee, PrincessLong,
                                        ' SidePrincessKnee and SidePrincessLong. The gore step
                                        ' sits outside the HemlineTreatment test, so
                                        ' HemlineTreatment 6 drops only PrincessKnee and
                                        ' PrincessLong.
                                        Case 2
                                            Select Case iLength
                                                Case eShortLen

                                                Case eMedLen
                                                    sDSName = "SidePrincessKnee"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                Case eLongLen
                                                    sDSName = "SidePrincessKnee"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                    sDSName = "SidePrincessLong"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            End Select
                                    End Select
                                ' The flared sweep uses the drop-flared princess symbols instead
                                ' of PrincessKnee and PrincessLong.
                                Case 2
                                    ' The flared hem symbols come before the princess step. The
                                    ' same FlaredKnee and FlaredLong symbols are therefore placed
                                    ' whatever HemlineTreatment and NumGores are.
                                    Select Case iLength
                                        Case eShortLen

                                        Case eMedLen
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        Case eLongLen
                                            sDSName = "FlaredKnee"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            sDSName = "FlaredLong"
                                            PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                    End Select

                                    If (.HemlineTreatment <> 6) Then
                                        Select Case iLength
                                            Case eShortLen

                                            Case eMedLen
                                                sDSName = "DropFlaredPrincessKnee"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            Case eLongLen
                                                sDSName = "DropFlaredPrincessLong"
                                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                        End Select
                                    End If

                                    ' Two gores add the drop-flared panel seam at knee or long
                                    ' length.
                                    Select Case .NumGores
                                        ' This gore step also sits outside the HemlineTreatment
                                        ' test. For example, a medium flared skirt with
                                        ' HemlineTreatment 6 and two gores still gets
                                        ' DropFlaredPrinPanelKnee and ends with PrincessShort,
                                        ' FlaredKnee and DropFlaredPrinPanelKnee, plus
                                        ' FittedLowerSide when WaistFit is 1 and FDarts is not 11.
                                        Case 2
                                            Select Case iLength
                                                Case eShortLen

                                                Case eMedLen
                                                    sDSName = "DropFlaredPrinPanelKnee"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                                Case eLongLen
                                                    sDSName = "DropFlaredPrinPanelLong"
                                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                            End Select
                                    End Select
                            End Select

                        ' Knife Pleats, Handkerchief and Circle under ULength 4 each map medium
                        ' and long length to one drop or yoke symbol and draw nothing at short
                        ' length.
                        Case "Knife Pleats"
                            'Style FP2101-KP
                            Select Case iLength
                                Case eShortLen

                                Case eMedLen
                                    sDSName = "DropPleatedKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "DropPleatedLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select

                        Case "Handkerchief"
                            'Style FP2101-Hk
                            Select Case iLength
                                Case eShortLen

                                Case eMedLen
                                    sDSName = "DropHandkerchiefKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "DropHandkerchiefLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select
                        ' Short length draws no drape symbol.
                        Case "Draped"
                            ' Draped is handled only in this branch. Under ULength 3 the name
                            ' matches no case and draws no style symbol.
                            Select Case iLength
                                Case eMedLen
                                    sDSName = "SideDrapeBack"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "SideDrapeBackLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select
                        ' These CircleYoke symbols take the place of the EmpireCircle ones that
                        ' the same name gets under ULength 3.
                        Case "Circle"
                            'Style  FP2101-CR
                            Select Case iLength
                                Case eShortLen

                                Case eMedLen
                                    sDSName = "CircleYokeKnee"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                Case eLongLen
                                    sDSName = "CircleYokeLong"
                                    PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                            End Select
                    End Select

            End Select

            'Now do the box pleats
            If (.CbBoxPleat = True) Then
                Select Case .ULength
                    Case 4
                    Case 3
                End Select
            End If

            'Side Box Pleats
            If (.SideBoxPleat = True) Then
                ' This step reads iLength directly, whatever ULength branch ran above. Each length
                ' places one general side pleat symbol. "Straight Gored" adds a princess pleat,
                ' and two gores add a panel pleat on top of that. For example, medium length,
                ' "Straight Gored" and NumGores 2 give SidePleatKnee, SidePleatPrincessKnee and
                ' SidePleatPanelKnee. An iLength outside the three lengths adds nothing.
                Select Case iLength
                    Case eLongLen
                        sDSName = "SidePleatLong"
                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)

                        ' "Straight Gored" appears only here, so a style with that name gets the
                        ' princess pleat but no base skirt symbols from the branches above.
                        Select Case .StyleName
                            Case "Straight Gored"

                                sDSName = "SidePleatPrincessLong"
                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)

                                ' Two gores also add the panel pleat, on top of the princess
                                ' pleat.
                                Select Case .NumGores
                                    Case 2
                                        sDSName = "SidePleatPanelLong"
                                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                End Select

                        End Select

                    ' Medium length follows the same pattern as long length, using the Knee names.
                    Case eMedLen
                        sDSName = "SidePleatKnee"
                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)


                        Select Case .StyleName
                            Case "Straight Gored"

                                sDSName = "SidePleatPrincessKnee"
                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)

                                Select Case .NumGores
                                    Case 2
                                        sDSName = "SidePleatPanelKnee"
                                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                End Select

                        End Select

                    ' Unlike most style branches above, short length does get symbols here: the
                    ' general short pleat, plus the princess and panel pleats under the same
                    ' conditions as the other lengths.
                    Case eShortLen
                        sDSName = "SidePleatShort"
                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)

                        Select Case .StyleName
                            Case "Straight Gored"

                                sDSName = "SidePleatPrincessShort"
                                PlaceBackDrawingSymbolBP(sDSName, ptInsert)

                                Select Case .NumGores
                                    Case 2
                                        sDSName = "SidePleatPanelShort"
                                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                                End Select

                        End Select

                End Select
            End If

            'Back Kick Pleat
            If (.BKickPleat = True) Then
                ' The kick pleat depends on neither SideBoxPleat nor StyleName, so one call can
                ' place both kinds of pleat. Each of the three lengths adds exactly one kick pleat
                ' symbol.
                Select Case iLength
                    Case eLongLen
                        sDSName = "KickPleatLong"
                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                    Case eMedLen
                        sDSName = "KickPleatKnee"
                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                    Case eShortLen
                        sDSName = "KickPleatShort"
                        PlaceBackDrawingSymbolBP(sDSName, ptInsert)
                End Select
            End If

        End With
    End Sub

    ''' <summary>
    ''' Places the back waist dart or box pleat symbols for pants.
    ''' </summary>
    Friend Sub GetPantBackDarts()

        ' Never assigned, so every symbol placed here gets the same unchanged insertion value.
        Dim ptBase As Point2d
        ' Holds the symbol name for each placement call. It is set right before the call that uses
        ' it.
        Dim sDartName As String

        ' Sets the module-level length, so a later GetDressSkirtBackDrawing call in the same
        ' module also sees the pant length.
        iLength = udtStyle.PantLenOption
        'Determine which darts need to be pulled and place the symbols
        With udtStyle
            ' LDarts 3 replaces the waist darts with box pleats, and NumBWaistDarts is not read in
            ' that case.
            Select Case .LDarts
                Case 3
                    sDartName = "BoxPleats"
                    ' BoxPleats is one symbol, whatever the dart count is.
                    PlaceBackDrawingSymbolBP(sDartName, ptBase)
                Case Else
                    ' The dart count maps straight onto the symbol name: 2 gives "WaistDart2". A
                    ' count of 0, or more than 4, places no dart symbol.
                    Select Case .NumBWaistDarts
                        ' For example, LDarts 1 with NumBWaistDarts 3 places only WaistDart3. The
                        ' count picks a single symbol, and the lower-numbered dart symbols are not
                        ' added alongside it.
                        Case 1
                            sDartName = "WaistDart1"
                            PlaceBackDrawingSymbolBP(sDartName, ptBase)
                        Case 2
                            sDartName = "WaistDart2"
                            PlaceBackDrawingSymbolBP(sDartName, ptBase)
                        Case 3
                            sDartName = "WaistDart3"
                            PlaceBackDrawingSymbolBP(sDartName, ptBase)
                        Case 4
                            sDartName = "WaistDart4"
                            PlaceBackDrawingSymbolBP(sDartName, ptBase)
                    End Select
            End Select

        End With
    End Sub

End Module
