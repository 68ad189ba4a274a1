Imports CADEngineCameo
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing.Printing
Imports System.Windows.Forms
Partial Module modCDrawingsBack

    ''' <summary>
    ''' This takes no arguments. iLength, dpP0 and the shared style records in modStructures must be
    ''' set before the call. It only places symbols and returns nothing, and SymbolName still holds
    ''' the last name placed afterwards.
    ''' </summary>
    Private Sub GetDressSkirtBackDrawing()
        '    '    'giSBack skirt
        Select Case modStructures.udtStyle.ULength
            ' ULength is the top-level dispatch. Values other than 0, 3 and 4 place no skirt body
            ' here, though the pleat blocks at the end still run.
            Case 0 'Minis
                ' Minis read the numeric sweep and only tell 2 apart from the rest. Any other
                ' value, including 0, falls to the straight outline.
                Select Case modStructures.udtStyle.HemlineSweep
                    ' Sweep value 2 picks the flared symbol family here, the same number that
                    ' selects flared outlines in the Classic and D1103-C branches. Each call in
                    ' this routine passes dpP0 unchanged, so every symbol is placed against the
                    ' same reference point.
                    Case 2
                        '-----------------------------------------------------
                        Select Case iLength
                            ' This is the only place a separate hem symbol is added to the knee
                            ' outline.
                            Case 2
                                ' SymbolName is a shared variable that each call reads, so it is
                                ' reassigned just before every placement. If an assignment were
                                ' moved below its call, the previous symbol would be placed a
                                ' second time. For a Mini at knee length, this branch makes two
                                ' calls: FlaredKnee, then FlaredKneeHem.
                                SymbolName = "FlaredKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredKneeHem"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Long length places both the knee and the long symbol, not the long
                            ' one alone. The same pairing recurs in almost every branch below.
                            Case 3
                                ' Example: HemlineSweep 2 with iLength 3 places FlaredKnee and
                                ' then FlaredLong. Unlike the knee case above, it adds no hem
                                ' symbol.
                                SymbolName = "FlaredKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "FlaredLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Only iLength 2 and 3 place anything here. iLength 1 leaves the mini body
                    ' without an outline.
                    Case Else
                        '-----------------------------------------------------
                        Select Case iLength
                            ' The straight knee length needs only one symbol and, unlike the
                            ' flared route, has no separate hem piece.
                            Case 2
                                SymbolName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                ' For straight long, the long outline is placed before the knee
                                ' outline, the reverse of the flared order above. Both symbols are
                                ' placed either way.
                                SymbolName = "StraightLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Empire styles are chosen by their StyleName text. Some code names share a case with
            ' a descriptive name: D1106-C goes with Pleated and D1110-C with Gathered.
            Case 3
                ' This writes back into the shared style record, so the "Classic" default outlives
                ' this call and every later reader of StyleName sees it. No case in the Select
                ' below matches "Classic", so under ULength 3 an empty name places no skirt
                ' symbols from that Select.
                If modStructures.udtStyle.StyleName = "" Then
                    ' In Visual Basic a StyleName that is Nothing also compares equal to the empty
                    ' string, so it becomes Classic too. A name made only of spaces is not
                    ' replaced and is compared as it stands.
                    modStructures.udtStyle.StyleName = "Classic"
                End If
                ' A case matches only the whole text, spaces included, as in "Knife Pleats" and
                ' "Eight Panel". An unmatched name places no empire body, which leaves only the
                ' pleat blocks at the end.
                Select Case modStructures.udtStyle.StyleName
                    ' This branch reads the text form udtStyleText.HemlineSweep, while the other
                    ' branches read the numeric udtStyle.HemlineSweep. For these two style names,
                    ' the text field must therefore be set before a hem outline can appear.
                    ' Symbols go on in a fixed order: waist line, then dart, then hem outline.
                    Case "D1106-C", "Pleated"
                        '-----------------------------------------------------
                        Select Case modStructures.udtStyle.WaistFit
                            ' Only WaistFit 1 draws the lower waist line. Other values add nothing
                            ' in this branch.
                            Case 1
                                'This is the bottom of the front and back waist
                                SymbolName = "FittedLowerSide"
                                ' Example: WaistFit 1, NumBTorsoDarts 1, sweep text Flared and
                                ' iLength 3 place FittedLowerSide, EmpireSkirtDart, FlaredKnee and
                                ' FlaredLong, in that order.
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        '------------------------------------------------------
                        If modStructures.udtStyle.NumBTorsoDarts = 1 Then
                            ' Only a count of exactly 1 adds the dart here. Counts of 0, 2 or more
                            ' place none in this branch.
                            SymbolName = "EmpireSkirtDart"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                        '------------------------------------------------------
                        Select Case modStructures.udtStyleText.HemlineSweep
                            ' Sweep text other than Straight, Flared or Tapered, including an
                            ' empty string, leaves this style with no hem outline. The waist line
                            ' and dart placed above are unaffected.
                            Case "Straight"
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "StraightLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' The Flared text gives the same knee and long symbols as numeric
                            ' sweep 2 in the Minis branch, except that knee length adds no
                            ' FlaredKneeHem.
                            Case "Flared"
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' The Tapered text follows the same knee and long pairings that
                            ' numeric sweep 3 selects in the Classic branch.
                            Case "Tapered"
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "TaperedKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Tapered long pairs StraightKnee with TaperedLong.
                                    ' TaperedKnee is used only for knee length.
                                    Case 3
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "TaperedLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Gathered, Circle, Knife Pleats and Handkerchief empire styles read only
                    ' iLength. Sweep, treatment and darts have no effect on them, and iLength 1
                    ' places nothing.
                    Case "D1110-C", "Gathered"
                        '-----------------------------------------------------
                        Select Case iLength
                            ' Gathered empire styles use their own single knee or long symbol. No
                            ' StraightKnee or FlaredKnee is paired with the long version here.
                            Case 2
                                SymbolName = "EmpireGatheredKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' An iLength outside 2 and 3 falls through an inner Select like this
                            ' one silently, with no error and no default symbol.
                            Case 3
                                SymbolName = "EmpireGatheredLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "D1103-C"
                        '-----------------------------------------------------
                        SymbolName = "FittedLowerSide"
                        ' D1103-C places the lower waist line without checking WaistFit, whereas
                        ' the D1106-C branch above needs WaistFit 1 for the same symbol.
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case modStructures.udtStyle.StyleName
                            Case "D1103-C"
                            Case Else
                                If modStructures.udtStyle.NumBTorsoDarts = 1 Or modStructures.udtStyle.NumBTorsoDarts = 2 Then
                                    SymbolName = "EmpireSkirtDart"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                'Add Upper Waist Dart
                                SymbolName = "UpperWaistDart1"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        '-----------------------------------------------------
                        Select Case modStructures.udtStyle.HemlineSweep
                            ' Sweeps 1 and 3 share the princess seam lines. The hem outline for
                            ' each sweep is placed by the second Select on the same value below,
                            ' so seams and outline come from two separate passes over
                            ' HemlineSweep.
                            Case 1, 3
                                ' Example: sweep 3, iLength 3 and a treatment other than Godets
                                ' give FittedLowerSide, then PrincessShort, PrincessKnee and
                                ' PrincessLong from this pass. The second pass then adds
                                ' TaperedLong and StraightKnee.
                                SymbolName = "PrincessShort"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' Any treatment text other than exactly "Godets" keeps the knee
                                ' and long princess lines. With "Godets", only PrincessShort is
                                ' drawn in this branch.
                                If modStructures.udtStyleText.HemlineTreatment <> "Godets" Then
                                    ' iLength 1 matches no case here, so a short skirt keeps only
                                    ' PrincessShort. At long length PrincessKnee is placed
                                    ' alongside PrincessLong rather than replaced by it.
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "PrincessKnee"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "PrincessKnee"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "PrincessLong"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                            ' Unlike sweeps 1 and 3, sweep 2 places PrincessShort only for iLength
                            ' 1 and only without Godets. A flared skirt with Godets therefore gets
                            ' no princess seam from this pass. Each length places one flared
                            ' princess symbol, not a knee and long pair.
                            Case 2  'Flared Down
                                '-----------------------------------------------------
                                If modStructures.udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 1
                                            SymbolName = "PrincessShort"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2
                                            SymbolName = "FlaredPrincessKnee"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "FlaredPrincessLong"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                        End Select
                        '-----------------------------------------------------
                        Select Case modStructures.udtStyle.HemlineSweep
                            ' This second pass places only the hem outline for the sweep. The
                            ' princess seams were already placed in the pass above.
                            Case 1
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "StraightLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' Example: sweep 2 with Godets and iLength 3 draws nothing in the seam
                            ' pass above. The body symbols are then FittedLowerSide, FlaredLong
                            ' and FlaredKnee.
                            Case 2
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Flared long places FlaredLong before FlaredKnee here, the
                                    ' reverse of the Minis and Classic order. The pair of symbols
                                    ' placed is the same.
                                    Case 3
                                        SymbolName = "FlaredLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "TaperedKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' As in the other tapered branches, the long length combines
                                    ' TaperedLong with StraightKnee.
                                    Case 3
                                        SymbolName = "TaperedLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Circle, Knife Pleats and Handkerchief empire styles map knee and long length
                    ' to one dedicated symbol each. These branches place no waist line and no
                    ' dart.
                    Case "Circle"
                        '-----------------------------------------------------
                        Select Case iLength
                            Case 2
                                SymbolName = "EmpireCircleKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "EmpireCircleLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Empire Knife Pleats uses the EmpireKnifePleats symbols. The drop-waist case
                    ' of the same name uses the DropPleated family instead.
                    Case "Knife Pleats"
                        '-----------------------------------------------------
                        Select Case iLength
                            Case 2
                                SymbolName = "EmpireKnifePleatsKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "EmpireKnifePleatsLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Handkerchief"
                        '-----------------------------------------------------
                        Select Case iLength
                            Case 2
                                SymbolName = "EmpireHandkerchiefKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "EmpireHandkerchiefLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Flounced places both side lines regardless of WaistFit, then one tier symbol
                    ' chosen by flounce type and tier count. It never reads iLength, so every
                    ' length gets the same symbols.
                    Case "Flounced"
                        '-----------------------------------------------------
                        SymbolName = "FittedUpperSide"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FittedLowerSide"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        '---------------------------------------------------------------------
                        Select Case modStructures.udtStyleText.SkirtFlounce
                            ' Each tier symbol name counts two more tiers than NumTiers: 1 selects
                            ' a three-tier symbol, 2 a four-tier and 3 a five-tier. A count
                            ' outside 1 to 3, or a flounce text other than the six listed, leaves
                            ' only the two side lines.
                            Case "Circular"
                                'The tiers in the sloper start at dart tip so these will cover the width of the hemline
                                Select Case modStructures.udtStyle.NumTiers
                                    Case 1
                                        SymbolName = "ThreeTieredFlounced"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "FourTieredFlounced"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FiveTieredFlounced"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case "Gathered"
                                'The tiers in the sloper start at dart tip so these will cover the width of the hemline
                                Select Case modStructures.udtStyle.NumTiers
                                    Case 1
                                        SymbolName = "ThreeTieredGathered"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "FourTieredGathered"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FiveTieredGathered"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case "Pleated"
                                ' Pleated, Handkerchief, Petal and Points flounces use the same
                                ' NumTiers mapping as Circular and Gathered. For example, NumTiers
                                ' 2 selects FourTieredPleated.
                                Select Case modStructures.udtStyle.NumTiers
                                    Case 1
                                        SymbolName = "ThreeTieredPleated"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "FourTieredPleated"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FiveTieredPleated"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case "Handkerchief"
                                Select Case modStructures.udtStyle.NumTiers
                                    Case 1
                                        SymbolName = "ThreeTieredHandkerchief"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "FourTieredHandkerchief"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FiveTieredHandkerchief"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case "Petal"
                                Select Case modStructures.udtStyle.NumTiers
                                    Case 1
                                        SymbolName = "ThreeTieredPetal"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "FourTieredPetal"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FiveTieredPetal"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case "Points"
                                Select Case modStructures.udtStyle.NumTiers
                                    Case 1
                                        SymbolName = "ThreeTieredPoints"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "FourTieredPoints"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FiveTieredPPoints"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Eight Panel places FittedUpperSide and the panel seams for every length.
                    ' Only the hem panel lines depend on iLength, and iLength 1 adds none.
                    Case "Eight Panel"
                        '-----------------------------------------------------
                        SymbolName = "FittedUpperSide"
                        ' Eight Panel places only the upper side line. Unlike Flounced and
                        ' D1103-C, it never adds FittedLowerSide.
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpireEightPanel"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            ' Panel hem lines stand in for the straight, flared or tapered
                            ' outlines, and HemlineSweep is not read. Example: iLength 3 places
                            ' FittedUpperSide, EmpireEightPanel and PanelLong, while iLength 1
                            ' stops after the first two.
                            Case 2
                                SymbolName = "PanelKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PanelLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Drop-waist styles first decide the lower waist line from WaistFit and FDarts,
            ' whatever the style name, and then choose the body by StyleName. No default name is
            ' set here, so an empty StyleName places at most the waist line.
            Case 4
                Select Case modStructures.udtStyle.WaistFit
                    Case 1
                        ' The back drawing is gated by the front dart setting. FDarts equal to 11
                        ' suppresses the lower waist line even when WaistFit is 1.
                        If modStructures.udtStyle.FDarts <> 11 Then
                            'This is the bottom of the front or back waist
                            SymbolName = "FittedLowerSide"
                            ' Example: WaistFit 1 with FDarts 10 places FittedLowerSide. WaistFit
                            ' 1 with FDarts 11, or WaistFit 0 with any FDarts, places none.
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
                '-----------------------------------------------------

                Select Case modStructures.udtStyle.StyleName
                    ' Wrap ignores HemlineSweep and always uses the straight outline.
                    Case "Wrap"
                        Select Case iLength
                            Case 2
                                SymbolName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "StraightLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "StraightKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Classic has its own case under drop waist, but only numeric sweeps 1, 2 and
                    ' 3 draw an outline. Sweep 0 or any other value places nothing, whereas in the
                    ' Minis branch unmatched sweeps fall back to straight.
                    Case "Classic"
                        '-----------------------------------------------------
                        Select Case modStructures.udtStyle.HemlineSweep
                            Case 1
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Example: Classic with sweep 1 and iLength 3 places
                                    ' StraightLong, then StraightKnee. FittedLowerSide comes
                                    ' before them when WaistFit is 1 and FDarts is not 11.
                                    Case 3
                                        SymbolName = "StraightLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "TaperedKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "StraightKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "TaperedLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Drop-waist Gathered uses the yoke symbol family, distinct from the
                    ' EmpireGathered symbols chosen for the same name under ULength 3.
                    Case "Gathered"
                        '-----------------------------------------------------
                        Select Case iLength
                            Case 2
                                SymbolName = "GatheredYokeKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "GatheredYokeLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Drop-waist D1103-C places PrincessShort before any sweep or treatment check,
                    ' so it appears for every sweep, length and treatment, including "Godets".
                    ' Under ULength 3, the same symbol depends on the sweep.
                    Case "D1103-C"
                        '-----------------------------------------------------
                        SymbolName = "PrincessShort"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Sweeps 1 and 3 share the princess and gore lines below, and only the hem
                        ' outline differs, chosen by the inner Select. A sweep other than 1, 2 or
                        ' 3 leaves PrincessShort as the only symbol from this style.
                        Select Case modStructures.udtStyle.HemlineSweep
                            Case 1, 3
                                ' Testing HemlineSweep again inside the shared case lets the
                                ' princess and gore steps after this inner Select be written once
                                ' for both sweeps.
                                Select Case modStructures.udtStyle.HemlineSweep
                                    Case 1
                                        '-----------------------------------------------------
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "StraightKnee"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "StraightLong"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "StraightKnee"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case 3
                                        '-----------------------------------------------------
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "TaperedKnee"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            ' Drop-waist tapered long places StraightKnee first
                                            ' and then TaperedLong, the reverse of the empire
                                            ' D1103-C order.
                                            Case 3
                                                SymbolName = "StraightKnee"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "TaperedLong"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                                ' Example: sweep 1, iLength 3, treatment Godets and NumGores 2
                                ' give PrincessShort, StraightLong, StraightKnee, SidePrincessKnee
                                ' and SidePrincessLong. Without Godets, PrincessKnee and
                                ' PrincessLong are placed between the outline and the side seams.
                                If modStructures.udtStyleText.HemlineTreatment <> "Godets" Then
                                    '-----------------------------------------------------
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "PrincessKnee"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "PrincessKnee"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            SymbolName = "PrincessLong"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                                ' NumGores 2 adds the side princess seams. Any other gore count
                                ' leaves only the centre princess lines.
                                Select Case modStructures.udtStyle.NumGores
                                    Case 2
                                        '-----------------------------------------------------
                                        Select Case iLength
                                            Case 2
                                                SymbolName = "SidePrincessKnee"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "SidePrincessKnee"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "SidePrincessLong"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            ' Sweep 2 repeats the shared case's three steps, outline, princess
                            ' seams and gore panels, but each step uses flared symbols.
                            Case 2
                                '-----------------------------------------------------
                                Select Case iLength
                                    Case 2
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        ' FlaredKnee goes before FlaredLong here, matching the
                                        ' Classic order rather than the empire D1103-C order.
                                        SymbolName = "FlaredKnee"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "FlaredLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' With sweep 2, the flared princess symbols take the place of
                                ' PrincessKnee and PrincessLong. There is no short variant, so
                                ' iLength 1 gets no seam line beyond PrincessShort.
                                If modStructures.udtStyleText.HemlineTreatment <> "Godets" Then
                                    '-----------------------------------------------------
                                    Select Case iLength
                                        Case 2
                                            SymbolName = "DropFlaredPrincessKnee"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "DropFlaredPrincessLong"
                                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                                ' This uses the same gore rule as sweeps 1 and 3, with the flared
                                ' panel symbols drawn instead.
                                Select Case modStructures.udtStyle.NumGores
                                    Case 2
                                        '-----------------------------------------------------
                                        Select Case iLength
                                            Case 2
                                                ' With NumGores 2, each length places a single
                                                ' flared panel symbol. The straight and tapered gore
                                                ' step instead places both SidePrincessKnee and
                                                ' SidePrincessLong for long length.
                                                SymbolName = "DropFlaredPrinPanelKnee"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case 3
                                                SymbolName = "DropFlaredPrinPanelLong"
                                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                    ' These drop-waist styles read only iLength. HemlineSweep, HemlineTreatment
                    ' and NumGores have no effect on them, and iLength 1 places nothing.
                    Case "Knife Pleats"
                        '-----------------------------------------------------
                        Select Case iLength
                            Case 2
                                SymbolName = "DropPleatedKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "DropPleatedLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Handkerchief reads only iLength, like Knife Pleats, and picks the drop
                    ' handkerchief symbols rather than the empire ones used under ULength 3.
                    Case "Handkerchief"
                        Select Case iLength
                            Case 2
                                SymbolName = "DropHandkerchiefKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "DropHandkerchiefLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Draped"
                        '-----------------------------------------------------
                        Select Case iLength
                            ' Draped places one side-drape symbol per length and, like the styles
                            ' above, no separate straight, flared or tapered outline.
                            Case 2
                                SymbolName = "SideDrapeBack"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "SideDrapeBackLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Drop-waist Circle uses the CircleYoke symbols while the empire Circle case
                    ' uses EmpireCircle ones, so the same style name draws differently depending
                    ' on ULength.
                    Case "Circle"
                        '-----------------------------------------------------
                        Select Case iLength
                            Case 2
                                SymbolName = "CircleYokeKnee"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CircleYokeLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select
        '-----------------------------------------------------

        If modStructures.udtStyle.CbBoxPleat Then
            Select Case modStructures.udtStyle.ULength
                Case 4  'Pants only
                    'Removed. not needed for Back  
                Case 3  'Maxi
                    'Removed. not needed for Back  
            End Select
        End If

        '-----------------------------------------------------
        If modStructures.udtStyle.SideBoxPleat Then
            ' The side pleat block runs after the style body for any ULength, including values
            ' with no body case. Unlike most style branches, it also draws for iLength 1. The base
            ' pleat symbol is placed for every style name, and only Straight Gored adds the
            ' princess and panel pleats.
            Select Case iLength
                Case 3
                    ' Example: SideBoxPleat set, iLength 3, StyleName Straight Gored and NumGores
                    ' 2 place SidePleatLong, SidePleatPrincessLong and SidePleatPanelLong. With
                    ' NumGores 1, the panel pleat is left out.
                    SymbolName = "SidePleatLong"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case modStructures.udtStyle.StyleName
                        ' "Straight Gored" matches no style case above, so in this routine that
                        ' style gets only these pleat symbols. NumGores 2 adds the panel pleat on
                        ' top of the princess pleat.
                        Case "Straight Gored"
                            SymbolName = "SidePleatPrincessLong"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case modStructures.udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelLong"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                Case 2
                    ' Knee length follows the same rule as long, with the knee pleat symbols in
                    ' place of the long ones.
                    SymbolName = "SidePleatKnee"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case modStructures.udtStyle.StyleName
                        Case "Straight Gored"
                            SymbolName = "SidePleatPrincessKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case modStructures.udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelKnee"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                Case 1
                    ' Short length also draws pleats, so a short skirt can carry side pleats even
                    ' when its style body placed nothing for iLength 1.
                    SymbolName = "SidePleatShort"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case modStructures.udtStyle.StyleName
                        Case "Straight Gored"
                            SymbolName = "SidePleatPrincessShort"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case modStructures.udtStyle.NumGores
                                Case 2
                                    SymbolName = "SidePleatPanelShort"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select
        End If
        '-----------------------------------------------------
        If modStructures.udtStyle.BKickPleat Then
            ' The kick pleat depends on neither the side pleat flag nor the style, so both pleat
            ' blocks can add symbols in the same call. An iLength outside 1 to 3 places neither
            ' pleat.
            Select Case iLength
                Case 3 'Long
                    SymbolName = "KickPleatLong"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "KickPleatKnee"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "KickPleatShort"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If
        '-----------------------------------------------------
        '    'giLines Back Waist Line
        '-----------------------------------------------------
    End Sub

End Module
