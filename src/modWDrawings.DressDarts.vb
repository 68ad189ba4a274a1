' Picks, from the fields of the shared udtStyle record, which named dart, pleat and princess-panel
' symbols go onto the front bodice drawing, and passes each name to PlaceDrawingSymbolBP. The work
' is two passes keyed on udtStyle.FDarts. The first places the main shape for the dart type, such
' as a side, shoulder, neckline or princess-panel symbol. The second adds the upper-torso and
' waist darts or pleats that go with it. Both passes run on every call, so one FDarts value can
' yield symbols from each, and a value with no matching branch places nothing.
Partial Module modWDrawings

    ''' <summary>
    ''' Returns nothing; its only output is the sequence of PlaceDrawingSymbolBP calls, in the order
    ''' the branches reach them. It reads udtStyle and iLength and assigns only its own locals. Most
    ''' Selects here have no Case Else, so an FDarts, ULength, ArmholeType or count outside the
    ''' listed cases is skipped silently rather than raising an error. The order matters: both
    ''' passes use the same FDarts value, so changing one branch can change what a style gets
    ''' overall.
    ''' </summary>
    Friend Sub GetDressFrontDartsDrawing()

        ' Passed as the second argument to every PlaceDrawingSymbolBP call below. This method
        ' never assigns it, so each call receives whatever the variable holds at that moment.
        Dim ptOrig As Point2d
        ' Set to a symbol name just before each PlaceDrawingSymbolBP call. It is reassigned before
        ' every call, so no name carries over from one placement to the next.
        Dim sType As String

        'Determine the type of darts on the upper torso.
        Select Case udtStyle.FDarts

            ' FDarts 1: WaistFit alone picks the symbol, 1 giving SideDart and 2 giving
            ' SideDartStraightShort. Any other WaistFit places nothing in this pass, though FDarts
            ' 1 still reaches the second pass through its shared Case 1 to 7 branch.
            Case 1  'Waist darts - S1101-W, S1102-W, Y1100-W, V1102-W, V1100-W, G1103-W, I1100-W

                ' Only WaistFit 1 and 2 are listed, so WaistFit 0 or 3 leaves this dart type
                ' without a main symbol.
                Select Case udtStyle.WaistFit

                    Case 1  '- regular waist darts

                        sType = "SideDart"
                        PlaceDrawingSymbolBP(sType, ptOrig)

                    Case 2  '- straight waist dart

                        sType = "SideDartStraightShort"
                        PlaceDrawingSymbolBP(sType, ptOrig)

                End Select

            ' FDarts 2: WaistFit 1 always gives FrenchDart. WaistFit 2 then depends on
            ' HemlineSweep and, for HemlineSweep 2, on iLength. Other WaistFit values place
            ' nothing here, and FDarts 2 also falls into the second pass's Case 1 to 7 branch.
            Case 2
                Select Case udtStyle.WaistFit
                    Case 1  'waist, load darts from drawing file, ADR1101CW, ADR1102CW, PR1100CW

                        sType = "FrenchDart"
                        PlaceDrawingSymbolBP(sType, ptOrig)

                    Case 2  'straight dart? Skirt style or pants style dart, load darts from drawing file, ADR1101CW, ADR1102CW, PR1100CW

                        ' HemlineSweep 1 gives the plain straight variant and HemlineSweep 2 one
                        ' of three length variants. Any other sweep value places no French dart at
                        ' all.
                        Select Case udtStyle.HemlineSweep
                            Case 1  'L1103-W,  S1103-W,  S1105-W
                                sType = "FrenchDartStraight"
                                PlaceDrawingSymbolBP(sType, ptOrig)

                            Case 2
                                ' iLength is read directly rather than from udtStyle. Values 3, 2
                                ' and 1 map to the Long, Knee and Short variants of
                                ' FrenchDartStFlared. Any other value, 0 included, places no
                                ' French dart.
                                Select Case iLength

                                    Case 3  '  D1104-W  selected
                                        sType = "FrenchDartStFlaredLong"
                                        PlaceDrawingSymbolBP(sType, ptOrig)

                                    Case 2  '   D1104-W  selected
                                        sType = "FrenchDartStFlaredKnee"
                                        PlaceDrawingSymbolBP(sType, ptOrig)

                                    Case 1  '  D1104-W  selected
                                        sType = "FrenchDartStFlaredShort"
                                        PlaceDrawingSymbolBP(sType, ptOrig)

                                End Select

                        End Select

                End Select

            ' FDarts 3 splits first on SleeveStyle. Values 22 and 23 take the branch below, and
            ' every other sleeve style uses ULength in the Case Else. Both build numbered names
            ' from counts, so a count above 4 or below 1 matches no Case and places nothing.
            Case 3  'four darts, top front 1 top back, 2 front - D1100-W, D1101-W, D1102-W, D1103-W
                '    three darts, one top back style, 2 front style, T1100-W, T1102-W 

                Select Case udtStyle.SleeveStyle
                    ' For these two sleeve styles, waist shaping is placed first and upper-torso
                    ' shaping second. The two use separate counts: NumFWaistDarts for the waist
                    ' and NumFTorsoDarts for the upper torso.
                    Case 22, 23  'jumpsuit

                        ' FWaistPleats chooses between WaistDartN and WaistPleatsN, with N taken
                        ' from NumFWaistDarts. For example, pleats on with a count of 3 places
                        ' WaistPleats3. The ElseIf tests True explicitly, so for a Boolean field
                        ' exactly one of the two arms runs.
                        If udtStyle.FWaistPleats = False Then
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    sType = "WaistDart1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 2
                                    sType = "WaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "WaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "WaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        ElseIf udtStyle.FWaistPleats = True Then
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    sType = "WaistPleats1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 2
                                    sType = "WaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "WaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "WaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        End If

                        ' Upper-torso darts are skipped only for ULength 2. Any other length, 0
                        ' included, adds UpperWaistDart1 or UpperWaistDart2 from NumFTorsoDarts.
                        ' Counts 3 and 4 add nothing here, even though the waist selects above
                        ' accept them. No pleat variant exists in this select.
                        If udtStyle.ULength <> 2 Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    sType = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 2
                                    sType = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select
                        End If

                    ' Styles other than the two listed sleeve styles. ULength 1, 4 and 0 have
                    ' branches here. ULength 2 and 3 place nothing in this pass and rely only on
                    ' the second pass.
                    Case Else

                        Select Case udtStyle.ULength

                            ' ULength 1 always starts with UpperWaistDart1, then adds waist
                            ' shaping by StyleName. S1102-W and D1100-W get a single WaistDart1.
                            ' The four listed style names get darts or pleats counted by
                            ' NumFWaistDarts. Any other name gets nothing more.
                            Case 1
                                sType = "UpperWaistDart1"
                                PlaceDrawingSymbolBP(sType, ptOrig)

                                ' StyleName is compared against exact string literals, so a name
                                ' not spelled as listed falls through with only UpperWaistDart1
                                ' placed.
                                Select Case udtStyle.StyleName
                                    Case "S1102-W", "D1100-W"
                                        sType = "WaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                    ' Unlike the same selection in the second pass, Gored is
                                    ' included here, and no HemlineSweep test gates the waist
                                    ' shaping.
                                    Case "Classic", "Gored", "Inset Hem", "Yoked"

                                        If udtStyle.FWaistPleats = False Then
                                            Select Case udtStyle.NumFWaistDarts
                                                Case 1
                                                    sType = "WaistDart1"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 2
                                                    sType = "WaistDart2"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 3
                                                    sType = "WaistDart3"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 4
                                                    sType = "WaistDart4"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                            End Select

                                        ElseIf udtStyle.FWaistPleats = True Then
                                            Select Case udtStyle.NumFWaistDarts
                                                Case 1
                                                    sType = "WaistPleats1"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 2
                                                    sType = "WaistPleats2"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 3
                                                    sType = "WaistPleats3"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 4
                                                    sType = "WaistPleats4"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                            End Select

                                        End If

                                End Select

                            ' ULength 4 adds PrincessShort for every style except Yoked. It then
                            ' pairs an upper and a lower symbol with the same number, both taken
                            ' from NumFTorsoDarts rather than NumFWaistDarts. NumFTorsoDarts 2
                            ' without pleats, for instance, places UpperWaistDart2 and then
                            ' WaistDart2.
                            Case 4
                                If udtStyle.StyleName <> "Yoked" Then
                                    sType = "PrincessShort"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                End If

                                ' The pleat flag switches both members of each pair at once,
                                ' giving UpperWaistPleatsN with WaistPleatsN, so darts and pleats
                                ' are never mixed within one pair.
                                If udtStyle.FWaistPleats = False Then
                                    Select Case udtStyle.NumFTorsoDarts
                                        Case 1
                                            sType = "UpperWaistDart1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "UpperWaistDart2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "UpperWaistDart3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "UpperWaistDart4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                ElseIf udtStyle.FWaistPleats = True Then
                                    Select Case udtStyle.NumFTorsoDarts
                                        Case 1
                                            sType = "UpperWaistPleats1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "UpperWaistPleats2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "UpperWaistPleats3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "UpperWaistPleats4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                End If

                            ' ULength 0 repeats the ULength 4 pairing exactly, but with no
                            ' PrincessShort and no StyleName test, so a Yoked style is treated
                            ' like any other.
                            Case 0
                                If udtStyle.FWaistPleats = False Then
                                    Select Case udtStyle.NumFTorsoDarts
                                        Case 1
                                            sType = "UpperWaistDart1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "UpperWaistDart2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "UpperWaistDart3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "UpperWaistDart4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistDart4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                ElseIf udtStyle.FWaistPleats = True Then
                                    Select Case udtStyle.NumFTorsoDarts
                                        Case 1
                                            sType = "UpperWaistPleats1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "UpperWaistPleats2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "UpperWaistPleats3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "UpperWaistPleats4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)
                                            sType = "WaistPleats4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                End If

                        End Select
                End Select

            ' FDarts 4 places the shoulder dart unconditionally, with no dependence on length,
            ' armhole or style.
            Case 4  '- shoulder dart, load darts from drawing file, ADR1101CW, ADR1102CW, PR1100CW

                sType = "ShoulderDart"
                PlaceDrawingSymbolBP(sType, ptOrig)

            ' FDarts 5: the armscye dart symbol follows ArmholeType, 1 giving ArmscyeDart and 4
            ' giving SleevelessArmscyeDart. Any other ArmholeType places no armscye dart in this
            ' pass.
            Case 5  'armscye dart, load dart from drawing file, ADR1102CW

                'Asuming the regular armhole.
                Select Case udtStyle.ArmholeType
                    Case 1
                        sType = "ArmscyeDart"
                        PlaceDrawingSymbolBP(sType, ptOrig)
                    Case 4  'SleevelessArmhole
                        sType = "SleevelessArmscyeDart"
                        PlaceDrawingSymbolBP(sType, ptOrig)
                End Select

            ' FDarts 6: FNeckline 24 and 25 replace the dart with PleatedNeck or ShirredNeck.
            ' Every other neckline value, 0 included, falls to NecklineDart, so exactly one symbol
            ' is placed here for this dart type.
            Case 6

                If udtStyle.FNeckline = 24 Then 'S1100-W  -pleated neckline
                    sType = "PleatedNeck"
                    PlaceDrawingSymbolBP(sType, ptOrig)
                ElseIf udtStyle.FNeckline = 25 Then
                    sType = "ShirredNeck"
                    PlaceDrawingSymbolBP(sType, ptOrig)
                Else
                    sType = "NecklineDart"
                    PlaceDrawingSymbolBP(sType, ptOrig)
                End If

            Case 7 'dart in center, load center front dart

                ' T1107-W is the one style given no CenterDart. FDarts 7 still runs through the
                ' second pass's Case 1 to 7 branch for that style.
                If udtStyle.StyleName <> "T1107-W" Then
                    sType = "CenterDart"
                    PlaceDrawingSymbolBP(sType, ptOrig)
                End If

            ' FDarts 8: ULength 2 and 3 use the Mid-prefixed symbols, and all other lengths use
            ' the unprefixed ones. Within each, a Sundress picks its symbol from FNeckline 3 or
            ' 22, and a Sundress with any other neckline places no panel.
            Case 8  'midriff princess panel

                Select Case udtStyle.ULength

                    Case 2, 3 'V1101-W, V1102-W top has waist for feminine versionsi and a shoulder princess panel
                        ' Sundress is matched by exact name; every other style name takes the Case
                        ' Else and gets MidShoulderPrincess.
                        Select Case udtStyle.StyleName
                            Case "Sundress"
                                Select Case udtStyle.FNeckline
                                    Case 3
                                        sType = "MidSunVNeckPrincess"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                    Case 22
                                        sType = "MidSunSqNeckPrincess"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                End Select
                            Case Else

                                sType = "MidShoulderPrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                        End Select

                    ' Covers ULength 0, 1 and 4 as well as any unlisted length value.
                    Case Else 'D1100-W, D1101-W,  S1100-W


                        Select Case udtStyle.StyleName
                            Case "Sundress"
                                Select Case udtStyle.FNeckline
                                    Case 3
                                        sType = "SunVNeckPrincess"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                    Case 22
                                        sType = "SunSqNeckPrincess"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                End Select

                            ' D1103-W has an empty body, so it takes neither the Sundress path nor
                            ' the Case Else. That style places no princess symbol in this pass.
                            Case "D1103-W"

                            Case Else


                                sType = "ShoulderPrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)

                        End Select

                End Select

            ' FDarts 9 uses a two-level choice: ULength picks the Mid or unprefixed family, and
            ' ArmholeType picks 1 (no prefix), 2 (Casual), 4 (Sleeveless) or 0 (Jumper). For
            ' example, ULength 3 with ArmholeType 2 places MidCasualArmscyePrincess. Any other
            ' ArmholeType places nothing.
            Case 9  'armscye princess panel, S1102CW, ST1100CW, M1100-W

                Select Case udtStyle.ULength

                    Case 2, 3 'V1101-W, V1102-W
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sType = "MidArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 2
                                sType = "MidCasualArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 4
                                sType = "MidSleevelessArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 0
                                sType = "MidJumperArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                        End Select


                    ' Every length except 2 and 3 lands here, so ULength 0, 1 and 4 all use the
                    ' unprefixed armscye princess symbols.
                    Case Else 'D1100-W, D1101-W,  S1100-W, D1104-W
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sType = "ArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 2
                                sType = "CasualArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 4
                                sType = "SleevelessArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 0
                                sType = "JumperArmscyePrincess"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                        End Select
                End Select

            ' FDarts 12 depends only on ULength. Values 2 and 3 give MidNecklinePrincess, and
            ' everything else, 0 and 1 included, gives NecklinePrincess. So exactly one symbol is
            ' placed for this dart type in this pass.
            Case 12  'neckline princess panel, S1104CW, M1103-W

                Select Case udtStyle.ULength

                    Case 2, 3 'V1101-W, V1102-W, T1102-W
                        sType = "MidNecklinePrincess"
                        PlaceDrawingSymbolBP(sType, ptOrig)

                    Case Else '2, No S1101-W, S1103-W, S1105-W, M1103-W, D1102-W
                        'S1104CW Classic - only length 4 here
                        sType = "NecklinePrincess"
                        PlaceDrawingSymbolBP(sType, ptOrig)
                End Select

            ' FDarts 10 still places PrincessPanel and PanelArmscyeDart, plus PrincessPanelShort
            ' at ULength 4. The second pass has no case for 10, so these are the only symbols this
            ' value produces.
            Case 10  'waist princess panel  S1103CW  NOT APPLICABLE - now FRENCH DARTS

                sType = "PrincessPanel"
                PlaceDrawingSymbolBP(sType, ptOrig)
                sType = "PanelArmscyeDart"
                PlaceDrawingSymbolBP(sType, ptOrig)

                ' PrincessPanelShort is added after the two base symbols, never in place of them.
                If udtStyle.ULength = 4 Then
                    sType = "PrincessPanelShort"
                    PlaceDrawingSymbolBP(sType, ptOrig)
                End If

            ' FDarts 14 places exactly one symbol: SleevelessAsymmetric for ArmholeType 4 and
            ' Asymmetric for every other type. The second pass has no case for 14.
            Case 14  'fc princess panel(s) - symmetric or asymmetric  S1105CW

                'Asymmetric neckline.
                Select Case udtStyle.ArmholeType
                    Case 4  'SleevelessArmhole
                        sType = "SleevelessAsymmetric"
                        PlaceDrawingSymbolBP(sType, ptOrig)
                    Case Else
                        sType = "Asymmetric"
                        PlaceDrawingSymbolBP(sType, ptOrig)
                End Select

            ' FDarts 15 places Intersecting with no further conditions. With no second-pass case,
            ' it places nothing else.
            Case 15  'intersecting princess panels, not used now?  G1103-W

                sType = "Intersecting"
                PlaceDrawingSymbolBP(sType, ptOrig)

            ' FDarts 13 runs two consecutive Selects on ULength. The first places an
            ' armhole-specific panel and then a shoulder princess symbol, Mid-prefixed for ULength
            ' 2 and 3. The second adds short-bodice pieces and torso darts for ULength 4 and 0.
            Case 13  'shoulder princess panel, S1101CW, ST1102CW, ST1103CW, M1101-W

                Select Case udtStyle.ULength

                    ' The ArmholeType mapping matches FDarts 9: 1, 2, 4 and 0 choose the
                    ' no-prefix, Casual, Sleeveless and Jumper panels. Any other type skips the
                    ' panel but still reaches the shoulder symbol below.
                    Case 2, 3 'V1101-W, V1102-W, T1102-W
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sType = "MidPrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 2
                                sType = "MidCasualPrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 4
                                sType = "MidSleevelessPrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 0
                                sType = "MidJumperPrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                        End Select
                        'King Neckline princess panels
                        sType = "MidShoulderPrincess"
                        ' Placed after the armhole select regardless of ArmholeType, so even an
                        ' unlisted armhole type still gets MidShoulderPrincess.
                        PlaceDrawingSymbolBP(sType, ptOrig)

                    ' Covers ULength 0, 1 and 4 and any unlisted length, with the same armhole
                    ' table but unprefixed names.
                    Case Else
                        Select Case udtStyle.ArmholeType
                            Case 1
                                sType = "PrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 2
                                sType = "CasualPrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 4
                                sType = "SleevelessPrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 0
                                sType = "JumperPrincessPanel"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                        End Select
                        'King Neckline princess panels
                        sType = "ShoulderPrincess"
                        ' Placed whatever ArmholeType is, so ShoulderPrincess appears for every
                        ' FDarts 13 style outside ULength 2 and 3.
                        PlaceDrawingSymbolBP(sType, ptOrig)
                End Select

                ' A second ULength pass for FDarts 13. It only adds to the panel placed above.
                ' ULength 1, 2 and 3 add nothing here.
                Select Case udtStyle.ULength

                    Case 4, 0
                        ' The shared Case 4, 0 arm re-tests ULength, so PrincessShort and
                        ' PrincessPanelShort are added only for 4. ULength 0 goes straight to the
                        ' dart pairs.
                        If udtStyle.ULength = 4 Then
                            sType = "PrincessShort"
                            PlaceDrawingSymbolBP(sType, ptOrig)
                            sType = "PrincessPanelShort"
                            PlaceDrawingSymbolBP(sType, ptOrig)
                        End If
                        ' Only torso counts 3 and 4 add pairs here. Counts 1 and 2 place no upper
                        ' or waist symbols in this arm, in either the dart or the pleat form.
                        If udtStyle.FWaistPleats = False Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 3
                                    sType = "UpperWaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        ElseIf udtStyle.FWaistPleats = True Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 3
                                    sType = "UpperWaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        End If

                End Select

        End Select

        'Determine where darts should be placed on bodice.

        Select Case udtStyle.FDarts

            ' Second pass: FDarts is examined again to add waist and upper-torso shaping. It
            ' always runs after the first pass, so for FDarts 1 to 9, 12 and 13 its symbols join
            ' those already placed. FDarts 10, 14 and 15 have no case here, and FDarts 0 and 11
            ' are handled only here.
            Case 0  '9  '(straight 1102CW) hard coded shape darts sized to measurements used-only at below waist. 

                ' FDarts 0 acts only for ULength 3 and 4, where it pairs UpperWaist and Waist
                ' symbols numbered by NumFTorsoDarts. ULength 0, 1 and 2 place nothing at all for
                ' this FDarts value, since the first pass has no case for it either.
                Select Case udtStyle.ULength

                    Case 3, 4  'S1102CW, S1104CW
                        ' With pleats off and NumFTorsoDarts 4, for example, the calls are
                        ' UpperWaistDart4 and then WaistDart4. A count of 0 places nothing.
                        If udtStyle.FWaistPleats = False Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    sType = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 2
                                    sType = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "UpperWaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        ElseIf udtStyle.FWaistPleats = True Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    sType = "UpperWaistPleats1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 2
                                    sType = "UpperWaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "UpperWaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        End If

                End Select

            ' FDarts 11 is handled only in this pass, and only for ULength 1, 2 and 3. ULength 0
            ' and 4 place nothing.
            Case 11  '(waist 1103CW) FRENCH DARTS, from Sun Dress.  Waist Drats or Waist Pleats, both upper torso darts and waist darts.


                Select Case udtStyle.ULength

                    ' ULength 1 and 2 behave identically here. S1102-W gets WaistDart1. Classic,
                    ' Inset Hem and Yoked get counted darts or pleats from NumFWaistDarts. Any
                    ' other name, Gored included, gets nothing.
                    Case 1

                        Select Case udtStyle.StyleName
                            Case "S1102-W"
                                sType = "WaistDart1"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case "Classic", "Inset Hem", "Yoked"

                                ' No HemlineSweep test applies in this dart type, unlike the Case
                                ' 1 to 7 branch, so any sweep value still gets waist shaping.
                                If udtStyle.FWaistPleats = False Then

                                    Select Case udtStyle.NumFWaistDarts
                                        Case 1
                                            sType = "WaistDart1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "WaistDart2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "WaistDart3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "WaistDart4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                ElseIf udtStyle.FWaistPleats = True Then
                                    Select Case udtStyle.NumFWaistDarts
                                        Case 1
                                            sType = "WaistPleats1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "WaistPleats2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "WaistPleats3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "WaistPleats4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                End If

                        End Select

                    ' Same rules as ULength 1. Unlike the Case 1 to 7 branch below, no midriff or
                    ' upper-torso symbol is placed first.
                    Case 2

                        Select Case udtStyle.StyleName
                            Case "S1102-W"
                                sType = "WaistDart1"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case "Classic", "Inset Hem", "Yoked"

                                If udtStyle.FWaistPleats = False Then
                                    Select Case udtStyle.NumFWaistDarts
                                        Case 1
                                            sType = "WaistDart1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "WaistDart2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "WaistDart3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "WaistDart4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                ElseIf udtStyle.FWaistPleats = True Then
                                    Select Case udtStyle.NumFWaistDarts
                                        Case 1
                                            sType = "WaistPleats1"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 2
                                            sType = "WaistPleats2"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 3
                                            sType = "WaistPleats3"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                        Case 4
                                            sType = "WaistPleats4"
                                            PlaceDrawingSymbolBP(sType, ptOrig)

                                    End Select

                                End If

                        End Select

                    ' ULength 3 depends on StyleName among Pleated, Gored and Classic. Any other
                    ' name places nothing.
                    Case 3
                        Select Case udtStyle.StyleName 'use empire panels.
                            ' Pleated is counted with NumFTorsoDarts, while Gored and Classic are
                            ' counted with NumFWaistDarts. In each, only a count of 1 matches,
                            ' giving UpperWaistDart1 and, for Pleated, also EmpireWaistPleats1.
                            Case "Pleated"

                                'Skirt has shape darts/pleats from ULength to empire panels.
                                Select Case udtStyle.NumFTorsoDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                        sType = "EmpireWaistPleats1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)

                                End Select

                            Case "Gored"
                                Select Case udtStyle.NumFWaistDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                End Select

                            Case "Classic"
                                ' The outer Case 1 already requires NumFWaistDarts to be 1, so the
                                ' inner selects yield UpperWaistDart1 followed by WaistDart1, or
                                ' by WaistPleats1 when FWaistPleats is True.
                                Select Case udtStyle.NumFWaistDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                        If udtStyle.FWaistPleats = False Then
                                            Select Case udtStyle.NumFWaistDarts
                                                Case 1
                                                    sType = "WaistDart1"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 2
                                                    sType = "WaistDart2"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 3
                                                    sType = "WaistDart3"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 4
                                                    sType = "WaistDart4"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                            End Select

                                        ElseIf udtStyle.FWaistPleats = True Then
                                            Select Case udtStyle.NumFWaistDarts
                                                Case 1
                                                    sType = "WaistPleats1"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 2
                                                    sType = "WaistPleats2"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 3
                                                    sType = "WaistPleats3"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                                Case 4
                                                    sType = "WaistPleats4"
                                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                            End Select

                                        End If

                                End Select

                        End Select

                End Select

            ' FDarts 1 through 7 share one set of rules here, keyed on ULength. These run after
            ' the type-specific symbol the first pass placed, such as SideDart, FrenchDart or
            ' ShoulderDart.
            Case 1, 2, 3, 4, 5, 6, 7 'inclusive

                Select Case udtStyle.ULength

                    ' ULength 1 places three groups in order. First come upper darts or pleats
                    ' numbered by NumFTorsoDarts. Next comes UpperWaistDart1. Last comes waist
                    ' shaping chosen by StyleName.
                    Case 1  'shape darts hard coded for 1101CW, 1102CW Sundress

                        ' Only upper-torso names are placed in this select; the waist partner
                        ' comes later from a different count, NumFWaistDarts.
                        If udtStyle.FWaistPleats = False Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    sType = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                Case 2
                                    sType = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                Case 3
                                    sType = "UpperWaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                Case 4
                                    sType = "UpperWaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        ElseIf udtStyle.FWaistPleats = True Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    sType = "UpperWaistPleats1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                Case 2
                                    sType = "UpperWaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                Case 3
                                    sType = "UpperWaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                Case 4
                                    sType = "UpperWaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                            End Select
                        End If

                        ' Added regardless of NumFTorsoDarts and FWaistPleats, so it appears even
                        ' when the count above matched nothing, for example NumFTorsoDarts 0.
                        sType = "UpperWaistDart1"
                        PlaceDrawingSymbolBP(sType, ptOrig)

                        ' S1102-W and D1100-W always get WaistDart1. The three listed style names
                        ' get counted waist shaping only when HemlineSweep is not 2. Any other
                        ' name gets nothing further.
                        Select Case udtStyle.StyleName
                            Case "S1102-W", "D1100-W" 'D1100-W 'darts should be placed on the line with waist darts
                                sType = "WaistDart1"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case "Classic", "Inset Hem", "Yoked"

                                ' HemlineSweep 2 suppresses all waist darts and pleats for these
                                ' styles, whatever NumFWaistDarts holds. For example, Classic with
                                ' HemlineSweep 2 and NumFWaistDarts 3 places no WaistDart3.
                                If udtStyle.HemlineSweep <> 2 Then

                                    If udtStyle.FWaistPleats = False Then

                                        Select Case udtStyle.NumFWaistDarts
                                            Case 1
                                                sType = "WaistDart1"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 2
                                                sType = "WaistDart2"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 3
                                                sType = "WaistDart3"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 4
                                                sType = "WaistDart4"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                        End Select

                                    ElseIf udtStyle.FWaistPleats = True Then
                                        Select Case udtStyle.NumFWaistDarts
                                            Case 1
                                                sType = "WaistPleats1"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 2
                                                sType = "WaistPleats2"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 3
                                                sType = "WaistPleats3"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 4
                                                sType = "WaistPleats4"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                        End Select

                                    End If

                                End If

                        End Select

                    ' ULength 2 starts with MidriffWaistDarts for every style, then applies the
                    ' ULength 1 StyleName rules. D1100-W is not listed here, so it receives no
                    ' WaistDart1 at this length.
                    Case 2
                        sType = "MidriffWaistDarts"
                        PlaceDrawingSymbolBP(sType, ptOrig)

                        Select Case udtStyle.StyleName
                            Case "S1102-W" 'D1100-W 'darts should be placed on the line with waist darts
                                sType = "WaistDart1"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case "Classic", "Inset Hem", "Yoked"

                                ' The same HemlineSweep 2 exclusion as for ULength 1 applies to
                                ' the midriff length.
                                If udtStyle.HemlineSweep <> 2 Then

                                    If udtStyle.FWaistPleats = False Then

                                        Select Case udtStyle.NumFWaistDarts
                                            Case 1
                                                sType = "WaistDart1"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 2
                                                sType = "WaistDart2"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 3
                                                sType = "WaistDart3"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 4
                                                sType = "WaistDart4"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                        End Select

                                    ElseIf udtStyle.FWaistPleats = True Then
                                        Select Case udtStyle.NumFWaistDarts
                                            Case 1
                                                sType = "WaistPleats1"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 2
                                                sType = "WaistPleats2"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 3
                                                sType = "WaistPleats3"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 4
                                                sType = "WaistPleats4"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                        End Select

                                    End If

                                End If

                        End Select

                    ' ULength 3: Pleated pairs UpperWaistDart1 with EmpireWaistPleats1 when
                    ' NumFTorsoDarts is 1. Classic or Gored add UpperWaistDart1 alone when
                    ' NumFWaistDarts is 1. No WaistDart or WaistPleats symbol is placed at this
                    ' length.
                    Case 3
                        Select Case udtStyle.StyleName
                            Case "Pleated"
                                'Skirt has shape darts/pleats from ULength to empire panels.
                                Select Case udtStyle.NumFTorsoDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                        sType = "EmpireWaistPleats1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                End Select
                            ' Classic and Gored share one body here, unlike FDarts 11, where
                            ' Classic also adds a waist dart or pleat.
                            Case "Classic", "Gored"

                                Select Case udtStyle.NumFWaistDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                End Select

                        End Select

                    ' ULength 0 and 4 pair UpperWaistN with WaistN, or the pleat versions, using
                    ' NumFTorsoDarts for both. NumFWaistDarts and StyleName are not read in this
                    ' arm.
                    Case 0, 4  '0 used for G1103-W with waist darts FC princess panels is used for mid length princess panels

                        If udtStyle.FWaistPleats = False Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    sType = "UpperWaistDart1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 2
                                    sType = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "UpperWaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        ElseIf udtStyle.FWaistPleats = True Then

                            ' With pleats on and NumFTorsoDarts 2, the calls are UpperWaistPleats2
                            ' and then WaistPleats2, in that order.
                            Select Case udtStyle.NumFTorsoDarts
                                Case 1
                                    sType = "UpperWaistPleats1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats1"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 2
                                    sType = "UpperWaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "UpperWaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        End If

                End Select

            ' Princess-panel dart types 8, 9, 12 and 13 get torso shaping here. A NumFTorsoDarts
            ' of 1 places no torso symbol in the ULength 1, 0 and 4 arms, because their selects
            ' list only counts 2 to 4.
            Case 8, 9, 12, 13 'FC Sun Dress princess panels, FC princess panels 1101, 1102CW

                ' This ULength 1 test runs before, and separately from, the ULength select below.
                ' So a ULength 1 style gets these upper symbols first and then its StyleName waist
                ' shaping.
                If udtStyle.ULength = 1 Then
                    If udtStyle.FWaistPleats = False Then
                        Select Case udtStyle.NumFTorsoDarts
                            Case 2
                                sType = "UpperWaistDart2"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 3
                                sType = "UpperWaistDart3"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 4
                                sType = "UpperWaistDart4"
                                PlaceDrawingSymbolBP(sType, ptOrig)

                        End Select

                    ElseIf udtStyle.FWaistPleats = True Then

                        ' The pleat arm uses the same counts, 2 to 4, as the dart arm, so a count
                        ' of 1 gives neither UpperWaistDart1 nor UpperWaistPleats1.
                        Select Case udtStyle.NumFTorsoDarts
                            Case 2
                                sType = "UpperWaistPleats2"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 3
                                sType = "UpperWaistPleats3"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case 4
                                sType = "UpperWaistPleats4"
                                PlaceDrawingSymbolBP(sType, ptOrig)

                        End Select

                    End If


                End If

                ' For these panel types, the waist rules mirror the Case 1 to 7 branch, but
                ' without the midriff symbol for ULength 2 and without the extra UpperWaistDart1
                ' for ULength 1.
                Select Case udtStyle.ULength

                    Case 1, 2  '1,2 upper/lower shape darts are shape darts from princess line to waist. 
                        '         3 pleats from princess line to waist. 4 waist darts or pleats at lower waist.

                        Select Case udtStyle.StyleName
                            ' S1102-W is the only style given a fixed WaistDart1 here; D1100-W is
                            ' not included.
                            Case "S1102-W"
                                sType = "WaistDart1"
                                PlaceDrawingSymbolBP(sType, ptOrig)
                            Case "Classic", "Inset Hem", "Yoked"

                                ' As in the Case 1 to 7 branch, HemlineSweep 2 turns off the
                                ' counted waist darts and pleats for these three styles.
                                If udtStyle.HemlineSweep <> 2 Then

                                    If udtStyle.FWaistPleats = False Then
                                        Select Case udtStyle.NumFWaistDarts
                                            Case 1
                                                sType = "WaistDart1"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 2
                                                sType = "WaistDart2"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 3
                                                sType = "WaistDart3"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 4
                                                sType = "WaistDart4"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                        End Select
                                    ElseIf udtStyle.FWaistPleats = True Then
                                        Select Case udtStyle.NumFWaistDarts
                                            Case 1
                                                sType = "WaistPleats1"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 2
                                                sType = "WaistPleats2"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 3
                                                sType = "WaistPleats3"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                            Case 4
                                                sType = "WaistPleats4"
                                                PlaceDrawingSymbolBP(sType, ptOrig)

                                        End Select

                                    End If

                                End If

                        End Select

                    ' ULength 3 matches the FDarts 11 rules at that length, except that Classic
                    ' adds only UpperWaistDart1, with no waist dart or pleat.
                    Case 3
                        Select Case udtStyle.StyleName 'use empire panels.
                            Case "Pleated"

                                'Skirt has shape darts/pleats from ULength to empire panels.
                                Select Case udtStyle.NumFTorsoDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                        sType = "EmpireWaistPleats1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)

                                End Select

                            Case "Gored"
                                Select Case udtStyle.NumFWaistDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)
                                End Select

                            Case "Classic"
                                Select Case udtStyle.NumFWaistDarts
                                    Case 1
                                        sType = "UpperWaistDart1"
                                        PlaceDrawingSymbolBP(sType, ptOrig)

                                End Select

                        End Select

                    ' ULength 4 first adds PrincessShort with no Yoked exception. Then
                    ' NumFTorsoDarts 2 to 4 gives matched UpperWaist and Waist pairs. For example,
                    ' ULength 0 with pleats off and a count of 3 places UpperWaistDart3 and then
                    ' WaistDart3.
                    Case 0, 4 'lengths of bodice that can have a guide line at the waist

                        If udtStyle.ULength = 4 Then
                            sType = "PrincessShort"
                            PlaceDrawingSymbolBP(sType, ptOrig)
                        End If

                        ' Both members of each pair come from NumFTorsoDarts. NumFWaistDarts is
                        ' ignored at these lengths, just as in the Case 1 to 7 branch.
                        If udtStyle.FWaistPleats = False Then
                            Select Case udtStyle.NumFTorsoDarts
                                Case 2
                                    sType = "UpperWaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "UpperWaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistDart4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        ElseIf udtStyle.FWaistPleats = True Then

                            Select Case udtStyle.NumFTorsoDarts
                                Case 2
                                    sType = "UpperWaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats2"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 3
                                    sType = "UpperWaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats3"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                                Case 4
                                    sType = "UpperWaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)
                                    sType = "WaistPleats4"
                                    PlaceDrawingSymbolBP(sType, ptOrig)

                            End Select

                        End If

                End Select


        End Select


    End Sub


End Module
