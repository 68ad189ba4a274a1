' Builds the pants portion of a jumpsuit drawing by choosing named drawing blocks from the current
' style settings and placing each one with PlaceDrawingSymbolBP. The style name picks the branch.
' For Classic and Princess, the crotch cut, the pant length option and the leg style together
' choose the leg blocks, and a front dart code, a drop setting and the Princess name add a waist
' or hip-hugger block. Gathered always uses the peg-top blocks. After the blocks are placed, the
' hemline and pocket drawings are added, and the on-screen selection is cleared at the end.
Partial Module modCDrawings

    '* Purpose : Used to draw pants/trousers/culotte/shorts/capri/knee, etc...
    Public Sub GetCJumpsuitPantsDrawing()

        ' Every block in this routine is placed at this same point, because it is never assigned
        ' here; any offset between pieces must therefore be built into the blocks themselves.
        Dim ptOrigin As Point2d
        ' Reused for each placement, so it only ever holds the most recently chosen block name.
        Dim sBlockName As String 'Block name to be placed

        ' Shared length option read by every length branch below: 1 shorts, 2 bermuda, 3 knee, 4
        ' capri and 5 full length, going by the block names chosen. A value outside 1 to 5 places
        ' no length block in any branch.
        iPantLength = udtStyle.PantLenOption

        ' Only Classic, Princess and Gathered place blocks here. Any other style name falls
        ' through to the hemline step, which also ignores it, so only the pocket drawing and the
        ' deselect run.
        Select Case udtStyle.StyleName
            Case "Classic", "Princess"
                ' Decides whether the fitted lower side block is placed. Because this sits inside
                ' the Classic and Princess case, the style name tested here is one of those two.
                Select Case udtStyle.StyleName
                    Case "Overalls", "Coveralls", "Straight Arm"
                    Case Else
                        sBlockName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                End Select

                ' Crotch cuts 1 to 3 get the slack-style leg blocks. Cut 2 also matches the second
                ' crotch-cut select below, so it places two leg blocks; for example cut 2 with
                ' length 3 places "Knee" and then "TrousersKnee".
                Select Case udtStyle.CrotchCut
                    Case 1, 2, 3
                        Select Case iPantLength
                            Case Is = 1
                                sBlockName = "Shorts"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 2
                                sBlockName = "Bermuda"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 3
                                sBlockName = "Knee"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 4
                                ' At capri length the leg style picks one of five capri variants.
                                ' A leg style not listed here, such as one of the long styles,
                                ' places no capri block.
                                Select Case udtStyle.PantLegStyle
                                    Case PantLegStyles.Capri
                                        sBlockName = "Capri"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.SlimCapri
                                        sBlockName = "SlimCapri"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.FlaredCapri
                                        sBlockName = "FlaredCapri"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.BootCutCapri
                                        sBlockName = "BootCutCapri"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.StraightCapri
                                        sBlockName = "StraightCapri"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                End Select
                            Case Is = 5
                                ' At full length only the long and trouser leg styles are matched.
                                ' A capri leg style at length 5 places nothing in this branch.
                                Select Case udtStyle.PantLegStyle
                                    Case PantLegStyles.TaperedLong
                                        sBlockName = "SlackTaperedLong"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.SlimLong
                                        sBlockName = "SlackSlimLong"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.FlaredTrouser
                                        sBlockName = "SlackFlared"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.StraightTrouser
                                        sBlockName = "SlackStraight"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.BootCutTrouser
                                        sBlockName = "SlackBootCut"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                End Select
                        End Select
                End Select

                ' This runs separately from the select above rather than as an Else branch, so one
                ' crotch cut value can pass through both selects.
                Select Case udtStyle.CrotchCut
                    Case 4
                        ' Cut 4 places the crotch block before its culotte length block, the same
                        ' pairing the Gathered branch uses.
                        sBlockName = "PantCrotch"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)

                        Select Case iPantLength
                            Case Is = 1
                                sBlockName = "CulottesShorts"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 2
                                sBlockName = "CulottesBermuda"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 3
                                sBlockName = "CulottesKnee"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 4
                                sBlockName = "CulottesCapri"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 5
                                sBlockName = "Culottes"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                        End Select
                    ' Cut 2 adds a trousers block on top of the slack block already placed for it
                    ' above.
                    Case 2
                        Select Case iPantLength
                            Case Is = 1
                                sBlockName = "TrousersShorts"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 2
                                sBlockName = "TrousersBermuda"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 3
                                sBlockName = "TrousersKnee"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 4
                                sBlockName = "TrousersCapri"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Case Is = 5
                                ' At full length the trousers block is chosen by leg style. Capri
                                ' and StraightTrouser share the plain "Trousers" block, and leg
                                ' styles not listed place nothing.
                                Select Case udtStyle.PantLegStyle
                                    Case PantLegStyles.Capri, PantLegStyles.StraightTrouser
                                        sBlockName = "Trousers"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.SlimCapri
                                        sBlockName = "TrouserSlim"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.FlaredCapri
                                        sBlockName = "TrouserFlared"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    Case PantLegStyles.BootCutCapri
                                        sBlockName = "TrouserBootCut"
                                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                End Select
                        End Select
                End Select

                'Princess waist snippet image for middle waist dart, waist seam and center back seam
                'Princess Style pant waist snippet image placement and center front, center back lines.
                If udtStyle.ULength = 0 AndAlso udtStyle.StyleName <> "Princess" Then
                    ' Only front dart codes 8, 9, 12 and 13 get the waist piece and the extra
                    ' length block; any other code places nothing in this If block.
                    Select Case udtStyle.FDarts
                        Case 8, 9, 12, 13
                            ' A drop value above zero selects the hip-hugger waist piece. Zero or
                            ' a negative value selects the plain waist piece.
                            If udtSetting.SsDrop > 0.0# Then
                                sBlockName = "PrincessHipHugger"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            Else
                                sBlockName = "PrincessWaist"
                                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            End If
                            ' Same length-to-block mapping as the crotch cut 2 branch. For a
                            ' Classic style with cut 2 and a matching dart code, the same trousers
                            ' block is therefore placed a second time.
                            Select Case iPantLength
                                Case Is = 1
                                    sBlockName = "TrousersShorts"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                Case Is = 2
                                    sBlockName = "TrousersBermuda"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                Case Is = 3
                                    sBlockName = "TrousersKnee"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                Case Is = 4
                                    sBlockName = "TrousersCapri"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                Case Is = 5

                                    Select Case udtStyle.PantLegStyle
                                        Case PantLegStyles.Capri, PantLegStyles.StraightTrouser
                                            sBlockName = "Trousers"
                                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                        Case PantLegStyles.SlimCapri
                                            sBlockName = "TrouserSlim"
                                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                        Case PantLegStyles.FlaredCapri
                                            sBlockName = "TrouserFlared"
                                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                        Case PantLegStyles.BootCutCapri
                                            sBlockName = "TrouserBootCut"
                                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                    End Select
                            End Select
                    End Select
                End If

                ' Princess styles always get a waist or hip-hugger piece plus a trousers length
                ' block here. The dart check above leaves Princess styles to this block.
                If udtStyle.StyleName = "Princess" Then
                    '1 "Princess haus waist Snippet Image, center front , center back & Princess waist seam.
                    If udtSetting.SsDrop > 0.0# Then 'Principal Hip Snippet Image alloted in this area, only applicable with Hip hugger.
                        ' Same drop test as the dart branch. For example, a drop of 0.5 places the
                        ' hip-hugger piece, and a drop of 0 places the waist piece.
                        sBlockName = "PrincessHipHugger"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                    Else
                        sBlockName = "PrincessWaist"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                    End If

                    ' Princess styles always reach this length select, whatever their dart code or
                    ' ULength. This is why the dart branch above excludes them: otherwise they
                    ' would receive the waist piece twice.
                    Select Case iPantLength
                        Case Is = 1
                            sBlockName = "TrousersShorts"
                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                        Case Is = 2
                            sBlockName = "TrousersBermuda"
                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                        Case Is = 3
                            sBlockName = "TrousersKnee"
                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                        Case Is = 4
                            sBlockName = "TrousersCapri"
                            PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                        Case Is = 5

                            ' As in the other trousers selects, a full-length leg style outside
                            ' these four cases places no block.
                            Select Case udtStyle.PantLegStyle
                                Case PantLegStyles.Capri, PantLegStyles.StraightTrouser
                                    sBlockName = "Trousers"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                Case PantLegStyles.SlimCapri
                                    sBlockName = "TrouserSlim"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                Case PantLegStyles.FlaredCapri
                                    sBlockName = "TrouserFlared"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                                Case PantLegStyles.BootCutCapri
                                    sBlockName = "TrouserBootCut"
                                    PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                            End Select
                    End Select
                End If

            ' Gathered ignores crotch cut, dart code and leg style. It always places the crotch
            ' block followed by one peg-top block chosen only by length.
            Case "Gathered"
                sBlockName = "PantCrotch"
                PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                ' For example, length 4 places "PantCrotch" and then "EmpirePegTopCapri". Length 0
                ' or 6 places the crotch block alone.
                Select Case iPantLength
                    Case Is = 1
                        sBlockName = "EmpirePegTopShorts"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                    Case Is = 2
                        sBlockName = "EmpirePegTopBermuda"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                    Case Is = 3
                        sBlockName = "EmpirePegTopKnee"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                    Case Is = 4
                        sBlockName = "EmpirePegTopCapri"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                    Case Is = 5
                        sBlockName = "EmpirePegTop"
                        PlaceDrawingSymbolBP(sBlockName, ptOrigin)
                End Select
        End Select ' udtStyle.StyleName

        ' The hemline is drawn after every block has been placed, and it depends only on the style
        ' name and the crotch cut.
        Select Case udtStyle.StyleName
            Case "Classic"
                ' The empty Then branch means a Classic style with crotch cut 4 (the culotte
                ' blocks) gets no hemline drawing. Every other Classic crotch cut does.
                If (udtStyle.CrotchCut = 4) Then
                Else
                    GetPantsHemlineDrawing()
                End If
            ' Princess and Gathered always get the hemline, whatever their crotch cut or length.
            Case "Princess", "Gathered"
                GetPantsHemlineDrawing()
        End Select

        '6 Trouser front and back pocket slit layout drawing in free flow drawing viewer.
        GetPantsPocketDrawing()

        'Clear any highlighted/Dialing items on screen, for a better view.
        bReturnVal = gsDrawFrontCAD.DeSelectAll()

    End Sub

End Module
