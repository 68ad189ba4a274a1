' Builds the pattern drawing for a selected women's jacket or pants style. DrawJacket and
' DrawPants each make CAD1 the shared active CAD target, clear it, reset giFBodySide and
' giBBodySide, then pick piece-drafting routines by the style name in udtStyle. Hem treatments,
' the sloper and other extras are added after the main pieces. All choices come from the
' module-level udtStyle, udtStyleText, udtSetting and udtGlobal records, so those must be filled
' before either routine is called.
Imports cyneRia.modGlobals

Partial Module modPatternsWomen

    Friend Sub DrawJacket()

        ' The active target is set before clearing, so ClearDrawing empties CAD1 and every later
        ' drafting call draws onto that fresh sheet.
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        ' Both body-side counters start at zero before any piece is drafted.
        giFBodySide = 0
        giBBodySide = 0

        ' A style name not listed here drafts no body pieces, but hems, sleeve, collar and pocket
        ' still run. J1104-W and J1105-W call only a front routine.
        Select Case udtStyle.StyleName

            Case "J1100-W"
                PeplumShoulderPrincessFront()
                PeplumShoulderPrincessBack()

            Case "J1101-W"
                SheathArmscyePrincessFront()
                SheathArmscyePrincessBack()

            Case "J1102-W"
                SheathFront()
                SheathBack()

            Case "J1103-W"
                SheathShoulderPrincessFront()
                SheathShoulderPrincessBack()

            Case "J1104-W"
                TrenchCoatFront()

            Case "J1105-W"
                BoxJacketFront()

            Case "J1106-W"
                SheathDolmanFront()
                SheathDolmanBack()

        End Select

        ' The numeric HemlineTreatment only gates this block; the text form in udtStyleText picks
        ' the routine. A value of zero or below adds no hem piece.
        If udtStyle.HemlineTreatment > 0 Then

            ' The ruffle length is summed after the body routines have run, for example a front
            ' hemline of 20 and a back hemline of 22 give 42.
            gdRuffleLength = gdFHemline + gdBHemline

            Select Case udtStyleText.HemlineTreatment

                Case "Ruffle"
                    StraightRuffles()

                Case "Flounce"
                    ' Flounce, Handkerchief and Pleats take the ruffle width setting as an
                    ' argument; the other treatments take none.
                    CircularRuffles(udtSetting.RuffleWidth)

                Case "Graduated"
                    OffsetFlounceHemline()

                Case "Scallops"
                    ScallopedTemplate()

                Case "Points"
                    PointedTemplate()

                Case "Godets"

                    ' A GodetStyle outside 1 to 3 matches no case, so no godet is drawn.
                    Select Case udtStyle.GodetStyle

                        Case 1
                            TriangleGodet()

                        Case 2
                            SemiCircleGodet()

                        Case 3
                            CircularGodet()

                    End Select

                Case "Handkerchief"
                    HandkerchiefFlounce(udtSetting.RuffleWidth)

                Case "Ribbing"
                    RibbingHem()

                Case "Pleats"
                    KnifePleatedHem(udtSetting.RuffleWidth)

            End Select

        End If

        If udtGlobal.ShowSloper Then GetSloperArmDrop()

        ' Blocks are built only when the current form flag is print, full screen or save.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then

            Dim lChangesMade As Long

            CreateBlocks(gActiveCAD)
            ' The symbol definition count decides the next step, for example a count of 1 skips
            ' the overlap pass and a count of 2 runs it.
            lChangesMade = gActiveCAD.GetSymbolDefinitionCount

            If lChangesMade > 1 Then

    '*****Move overlapping symbols here
                gActiveCAD.NonOverlapSymbols(1)

            End If

        End If

        ' Sleeve codes -1, 0, 22, 23, 27 and 49 fall into an empty case and draw no sleeve. Every
        ' other code calls DrawSleeve.
        Select Case udtStyle.SleeveStyle

            Case -1, 0, 22, 23, 27, 49

            Case Else
                DrawSleeve()

        End Select

        ' DrawCollar and DrawPocket are called for every jacket style, whatever branches ran
        ' above.
        DrawCollar()
        DrawPocket()

        ' CAD1 is made active again so callers find it active whatever the called routines
        ' assigned.
        gActiveCAD = CAD1

    End Sub

    ''' <summary>
    ''' Follows the same sequence as DrawJacket but has no block creation, sleeve or collar step.
    ''' </summary>
    Friend Sub DrawPants()

        giFBodySide = 0
        giBBodySide = 0

        ' A dart count of zero is replaced by 1 in udtStyle itself before drafting, and the change
        ' persists after this routine returns.
        If udtStyle.LDarts = 0 Then udtStyle.LDarts = 1

        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()

        'Main Style
        Select Case udtStyle.StyleName

            Case "P1100-W"

                ' For P1100-W the waistline text decides the pair of pieces. Any text other than
                ' the two elastic options falls back to SlacksFront and SlacksBack.
                Select Case udtStyleText.LWaistline

                    Case "Cut-on Elastic"
                        KnitSlacksFront()
                        KnitSlacksBack()

                    Case "Sew-on Elastic"
                        PullOnPants()
                        PullOnPantsBack()

                    Case Else
                        SlacksFront()
                        SlacksBack()

                End Select

            Case "P1101-W"
                KnitSlacksFront()
                KnitSlacksBack()

            Case "P1102-W"
                P1102Front()
                P1102Back()

            Case "P1103-W"

                ' For P1103-W with LWaist 4 or an unlisted value, the LDarts text must match a
                ' listed case or no front or back is drafted. "Box Pleats" is accepted only when
                ' LWaist is 4.
                Select Case udtStyle.LWaist

                    Case 7
                        PullOnPants()
                        SlacksBack()

                    Case 4

                        Select Case udtStyleText.LDarts

                            Case "Darts", "Box Pleats"
                                SlacksFront()
                                SlacksBack()

                            Case "Pleats"
                                PleatedSlacks()
                                SlacksBack()

                        End Select

                    Case 3
                        SlacksFront()
                        SlacksBack()

                    Case Else

                        Select Case udtStyleText.LDarts

                            Case "Darts"
                                SlacksFront()
                                SlacksBack()

                            Case "Pleats"
                                PleatedSlacks()
                                SlacksBack()

                        End Select

                End Select

                ' A button fly adds FlyFront after the body pieces. Other closures add nothing.
                Select Case udtStyleText.LClosure

                    Case "Button Fly"
                        FlyFront()

                    Case Else

                End Select

            Case "P1104-W"

                ' Every branch except 7 calls SlacksFront and SlacksBack. LWaist 7 pairs
                ' PullOnPants with SlacksBack.
                Select Case udtStyle.LWaist

                    Case 7
                        PullOnPants()
                        SlacksBack()

                    Case 4
                        SlacksFront()
                        SlacksBack()

                    Case 3
                        SlacksFront()
                        SlacksBack()

                    Case Else
                        SlacksFront()
                        SlacksBack()

                End Select

                Select Case udtStyleText.LClosure

                    Case "Button Fly"
                        FlyFront()

                    Case Else

                End Select

            Case "P1105-W"
                YokeJeans()
                YokeJeansBack()

                Select Case udtStyleText.LClosure

                    Case "Button Fly"
                        FlyFront()

                    Case Else

                End Select

            Case "P1106-W"
                PrincessSeamPantFront()
                PrincessSeamPantBack()

            ' P1107-W adds a skort front panel on top of the standard slacks pair.
            Case "P1107-W"
                SlacksFront()
                SlacksBack()
                SkortFrontPanel()

            Case "P1108-W"
                P1108Front()
                P1108Back()

            Case "P1109-W"
                WrapPantsFront()

            Case "P1110-W"
                SidePanelSlacksFront()
                SidePanelSlacksBack()

            Case "P1111-W"

                ' P1111-W drafts only a front: the no-sideseam version for LWaist 3 and the darted
                ' version otherwise.
                Select Case udtStyle.LWaist

                    Case 3
                        NoSideseamSlacksFront()

                    Case Else
                        NoSideseamDartedSlacksFront()

                End Select
                Select Case udtStyleText.LClosure

                    Case "Button Fly"
                        FlyFront()

                    Case Else

                End Select

        End Select

        'Main Style

        If giGarmentType = 6 Then 'Shorts

            ' This runs only when giGarmentType is 6. It chooses by the LStyle text, not by
            ' StyleName.
            Select Case udtStyleText.LStyle

                Case "P1111-W"

                    Select Case udtStyle.LWaist

                        Case 1, 8
                            PantWaistband()

                        Case 2

                            ' No front torso darts selects the dartless facing; any other count
                            ' uses the regular facing.
                            Select Case udtStyle.NumFTorsoDarts

                                Case 0
                                    PantNoDartFacing()

                                Case Else
                                    PantFacing()

                            End Select

                        Case 3

                            ' For P1111-W with LWaist 3 the result is PantWaistband whatever the
                            ' drop settings are.
                            If udtSetting.CfDrop = 0 And udtSetting.CbDrop = 0 And udtSetting.SsDrop = 0 Then
                                PantWaistband()
                            Else
                                PantWaistband()
                            End If

                        Case 4
                            ElasticWaistband()

                        Case 7
                            ElasticWaistband()

                        Case 12
                            CurvedWaistband()

                        Case 6
                            ContouredWaistband()

                    End Select

                Case Else

                    Select Case udtStyle.LWaist

                        Case 1, 8
                            PantWaistband()

                        Case 2

                            Select Case udtStyle.NumFTorsoDarts

                                Case 0
                                    PantNoDartFacing()

                                Case Else
                                    PantFacing()

                            End Select

                        Case 3

                            ' For other styles with LWaist 3, sew-on elastic gives PantWaistband.
                            ' Otherwise two independent checks run, so CrotchCut 4 with "Princess"
                            ' darts draws both an elastic waistband and PantWaistband, while
                            ' neither match draws no waistband.
                            Select Case udtStyleText.LWaistline

                                Case "Sew-on Elastic"
                                    PantWaistband()

                                Case Else

                                    If udtStyle.CrotchCut = 4 Then ElasticWaistband()
                                    If udtStyleText.LDarts = "Princess" Then PantWaistband()

                            End Select

                        Case 4
                            ElasticWaistband()

                        Case 6
                            ContouredWaistband()

                        Case 7
                            ElasticWaistband()

                        Case 12
                            CurvedWaistband()

                    End Select

            End Select

        End If

        ' Unlike the jacket, the pants hem is chosen from the PantsHemline text alone, with no
        ' numeric gate and no ruffle length set. Stirrups and Cuffs match empty cases and draw
        ' nothing. The straight ruffle text here is "Ruffles".
        Select Case udtStyleText.PantsHemline

            Case "Stirrups"

            Case "Band"
                DrawKneeband()

            Case "Godets"

                ' A GodetStyle outside 1 to 3 draws no godet.
                Select Case udtStyle.GodetStyle

                    Case 1
                        TriangleGodet()

                    Case 2
                        SemiCircleGodet()

                    Case 3
                        CircularGodet()

                End Select

            Case "Flounce"
                CircularRuffles(udtSetting.RuffleWidth)

            Case "Cuffs"

            Case "Ruffles"
                StraightRuffles()

            Case "Scallops"
                ScallopedTemplate()

            Case "Points"
                PointedTemplate()

            Case "Handkerchief"
                HandkerchiefFlounce(udtSetting.RuffleWidth)

            Case "Ribbing"
                RibbingHem()

            Case "Pleats"
                KnifePleatedHem(udtSetting.RuffleWidth)

        End Select

        ' Only the front sloper is drawn when the sloper is shown.
        If udtGlobal.ShowSloper Then PantsSloperFront()

        ' A pocket is drawn for every pants style, including unmatched names.
        DrawPocket()

        ' CAD1 is left active for callers.
        gActiveCAD = CAD1

    End Sub

End Module
