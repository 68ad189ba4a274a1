' Builds the back view of a jumpsuit on the back CAD surface (gsDrawBackCAD) by placing named
' drawing symbols at dpP0, choosing each symbol from the codes in udtStyle, udtStyleText and
' udtSetting. GetCJumpsuitBackDrawing hides and clears the surface, then runs a fixed series of
' independent Select blocks: sleeve and armhole base, upper style, bodice length and darts, waist
' line, and closure or neckline. It then calls GetCJumpsuitPantsBackDrawing for the lower half,
' adds the yoke and sleeves, and finally shows and zooms the surface. Every placement goes through
' the shared SymbolName, which is overwritten just before each PlaceBackDrawingSymbolBP call. Each
' block adds to what earlier blocks placed, so one style can collect symbols from several blocks,
' and the same symbol name can be placed by more than one block.
Partial Module modCDrawingsBack


    ''' <summary>
    ''' Takes no arguments and returns nothing; the whole result is the set of symbols left on
    ''' gsDrawBackCAD, driven entirely by the shared style records, so they must be filled in before
    ''' this is called.
    ''' </summary>
    Public Sub GetCJumpsuitBackDrawing()
        iLength = 0
        ' The surface stays hidden from here until every symbol is placed, and clearing it first
        ' means symbols from an earlier call do not carry over; Visible is set back to True only
        ' at the end of this routine.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        'Sleeve Styles
        Select Case udtStyle.SleeveStyle
            ' Sleeve style 27 places no base symbol here; the UStyle 22 branch further down also
            ' leaves out the arm symbols for this sleeve style.
            Case 27
                'Kimono
            Case 31, 7
                SymbolName = "Classic"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            Case Else
                ' Every other sleeve style picks its base from the style name first, then the back
                ' neckline, then the armhole type.
                Select Case udtStyle.StyleName
                    ' The empty Case means these four style names get no base symbol from this
                    ' block; their top comes only from the UStyle block below.
                    Case "Halter", "D1103-C", "One Shoulder", "Strapped"
                    Case Else
                        ' Neckline codes 23 and 22 take priority over ArmholeType, so for them the
                        ' armhole symbols below are never placed.
                        Select Case udtStyle.BNeckline
                            Case 23    'Sweet Heart
                                SymbolName = "ClassicUpperArm"   'Base Style Name
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ClassicLowerArm"   'Base Style Name
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 22    'Off Shoulder
                                ' The upper arm is added only when a sleeve is chosen, while the
                                ' lower arm is always added; for example SleeveStyle 0 with
                                ' BNeckline 22 places only ClassicLowerArm.
                                If udtStyle.SleeveStyle > 0 Then
                                    SymbolName = "ClassicUpperArm"   'Base Style Name
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                SymbolName = "ClassicLowerArm"   'Base Style Name
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                ' Armhole codes 2 and 3 both place Casual, and any code outside 1
                                ' to 5 places no base symbol.
                                Select Case udtStyle.ArmholeType
                                    Case 1   'Classic
                                        SymbolName = "Classic"   'Base Style Name
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2   'Halter
                                        SymbolName = "Casual"   'Base Style Name
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3    'Shirt
                                        SymbolName = "Casual"   'Base Style Name
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        ' Armhole type 4 places Sleeveless for every style name
                                        ' except Jumper, which gets its own symbol only when
                                        ' UStyle is 13 in the next block.
                                        If udtStyle.StyleName <> "Jumper" Then
                                            SymbolName = "Sleeveless"   'Base Style Name
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End If
                                    Case 5
                                        SymbolName = "StraightArm"   'Base Style Name
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
        End Select

        ' This block runs whatever the block above placed, so both can add symbols; for example
        ' SleeveStyle 31 with UStyle 22 places Classic, then ClassicShoulder, ClassicUpperArm and
        ' ClassicLowerArm.
        Select Case udtStyle.UStyle
            Case 7    'Raglan Sleeve
                'Draw Neckline style.
                Select Case udtStyle.BNeckline
                    Case 1
                        'Scallop neck
                        SymbolName = "RaglanBJewelNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        'U Neck
                        SymbolName = "RaglanVNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        'V Neck
                        SymbolName = "RaglanScoopNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        'Curved
                        SymbolName = "RaglanCurvedVeeNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 6
                        'Square
                        SymbolName = "RaglanSquareNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Code 8 places both Kimono and Dolman, while code 9 places only Kimono.
            Case 8
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "Dolman"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 9
                SymbolName = "Kimono"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 10    'Overalls
                SymbolName = "OverallsBack"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 11
                SymbolName = "StraightSideseam"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 13
                SymbolName = "Jumper"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 14
                SymbolName = "StraightSideseam"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 17    'Tie Styles
                ' Both branches place BackTieTop, so the closure code does not change the symbol
                ' here; the neckline extension is then added for every tie style.
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 7
                        SymbolName = "BackTieTop"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "BackTieTop"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                GetNecklineExtensionBackDrawing()
            Case 18    'Halter
                ' Every halter gets ClassicLowerArm, and strap styles 1, 2 and 3 all place
                ' WideStraps; any other StrapStyle places no strap.
                SymbolName = "ClassicLowerArm"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.StrapStyle
                    Case 1
                        'Narrow strap.
                        SymbolName = "WideStraps"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        'Wide strap.
                        SymbolName = "WideStraps"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        'Choker.
                        SymbolName = "WideStraps"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 19    'Strapless
                ' Two base symbols are always placed; only closure 3 or 1 adds a closure symbol on
                ' top, and the neckline extension is added after either.
                SymbolName = "StraplessBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraplessBackPrincess"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.BClosure
                    Case 3
                        SymbolName = "SngStraplessBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        SymbolName = "ZipStraplessBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                GetNecklineExtensionBackDrawing()
            ' Nothing is placed for code 20; its sweetheart arm symbols come only from the
            ' BNeckline 23 case in the first block, which is reached only when the sleeve style is
            ' not 27, 31 or 7 and the style name is not one of the four skipped there.
            Case 20
                'Sweetheart drawn above.
            Case 21
                SymbolName = "OneShoulderBack"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 22
                ' ClassicShoulder is always placed for code 22, and the two arm symbols follow
                ' unless the sleeve style is 27.
                SymbolName = "ClassicShoulder"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.SleeveStyle
                    Case 27

                    Case Else
                        SymbolName = "ClassicUpperArm"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ClassicLowerArm"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 23    'Victorian
                SymbolName = "VictorianBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 24
                ' Unlike code 22, code 24 places shoulder, upper arm and lower arm with no check
                ' on the sleeve style.
                SymbolName = "ClassicShoulder"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ClassicUpperArm"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "ClassicLowerArm"   'Base Style Name
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select

        'Draw Lower body style below the waist
        Select Case udtStyle.FDarts
            ' FDarts 11 marks the jumpsuit bodice: ULength picks the blouson symbol, with 2 and 3
            ' both placing EmpireBlouson, and ULength 0 or above 4 placing none.
            Case 11    'Jumpsuits
                Select Case udtStyle.ULength
                    Case 1
                        SymbolName = "Blouson"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2    'Empire
                        SymbolName = "EmpireBlouson"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3    'Blouson
                        SymbolName = "EmpireBlouson"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4    'Drop Waist
                        SymbolName = "DropBlouson"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                'case dresse
                Select Case udtStyle.StyleName
                    Case "Classic", "Sleeveless", "Tee Shirt", "Halter", "Sundress", "Raglan",
                         "Dolman", "Kimono", "Jumper", "D1101-C", "D1103-C"
                        'Draw dresses here
                        Select Case udtStyle.ULength
                            ' With ULength 3 the back darts are drawn only for Classic, but
                            ' FittedUpperSide is placed for every listed name.
                            Case 3
                                Select Case udtStyle.StyleName
                                    Case "Classic"
                                        GetDressBackDartsDrawing()
                                End Select
                                SymbolName = "FittedUpperSide"   'Base Style Name
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                ' For every other length the back darts are always drawn first,
                                ' and sleeve styles 22 and 23 swap in the kimono version of the
                                ' upper side.
                                GetDressBackDartsDrawing()
                                Select Case udtStyle.SleeveStyle
                                    Case 22, 23
                                        SymbolName = "KimonoFittedUpperSide"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "FittedUpperSide"   'Base Style Name
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
        End Select

        'Draw Lower body style below the waist
        Select Case udtStyle.ULength
            ' Waistline is placed for FDarts 0 to 10, 12 and 13; FDarts 11 gets none because its
            ' blouson symbol was placed above, and any other FDarts value also places none.
            Case 1
                'Draw waist line.
                Select Case udtStyle.FDarts
                    Case 0
                        SymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 11
                    Case 8, 9, 10, 12, 13
                        SymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1, 2, 3, 4, 5, 6, 7
                        SymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 2    'Empire
                ' EmpireWaist is skipped for FDarts 11, since that bodice already got
                ' EmpireBlouson above, but Waistline is placed either way.
                If udtStyle.FDarts <> 11 Then
                    SymbolName = "EmpireWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                SymbolName = "Waistline"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The midriff is chosen by exact text on udtStyleText rather than a number; any
                ' text other than these three adds no midriff symbol.
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        'MidriffGathersOne
                        SymbolName = "MidriffGathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Pleated"
                        'MidriffPleatsOne
                        SymbolName = "MidriffPleats"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case "Cummerbund"
                        SymbolName = "MidriffCummerbund"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 3    'Blouson
                ' Darts 1 to 7 add the empire dart pair only when BDarts is outside 5 to 8 and
                ' there is exactly one back torso dart; for example FDarts 3, BDarts 2 and
                ' NumBTorsoDarts 2 give only EmpireWaist.
                Select Case udtStyle.FDarts
                    Case 1, 2, 3, 4, 5, 6, 7
                        Select Case udtStyle.BDarts
                            Case 5, 6, 7, 8
                            Case Else
                                If udtStyle.NumBTorsoDarts = 1 Then
                                    SymbolName = "EmpireBodiceDart"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "EmpireSkirtDart"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                        SymbolName = "EmpireWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Every FDarts value other than 1 to 7 and 11, 0 included, places only
                    ' EmpireWaist.
                    Case 11 'blouson, EmpireBlouson already placed above
                    Case Else
                        SymbolName = "EmpireWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' This block adds the back closure and neckline; UStyle 6 and 5 have closure-specific
        ' symbols, the listed codes add nothing, and all others hand off to a neckline routine.
        Select Case udtStyle.UStyle   'Dress Style

            Case 6
                ' Closure 3 and closure 1 each place a square-neck back plus its matching
                ' extension, and any other closure places the plain square-neck back alone.
                Select Case udtStyle.BClosure
                    Case 3    'Sng
                        SymbolName = "SundressSngSqNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1    'Zip
                        SymbolName = "SundressZipSqNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipperExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SundressBackSqNeck"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 5
                ' This follows the same closure pattern as the case above, with halter symbols:
                ' closure 3 or 1 places a back plus its extension, and any other code places
                ' HalterBack alone.
                Select Case udtStyle.BClosure
                    Case 3    'Square Neck
                        'SngExtension
                        'SundressSngSqNeck
                        SymbolName = "HalterBackSng"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SngExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        'ZipperExtension
                        'SundressZipSqNeck
                        SymbolName = "HalterBackZip"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "ZipperExtension"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "HalterBack"   'Base Style Name
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' UStyle 22 and 24 are not in this list, so they still reach the neckline routines in
            ' Case Else.
            Case 10, 17, 19, 21, 23
                'OverallsBack
                'TieTopNecklineExtensionBack
                'StraplessBack , StraplessBackPrincess, SngStraplessBack
                'OneShoulderBack
                'VictorianBack

                'Do not draw closure. straps not shown

            Case Else
                ' Closures 0 to 3 use the jumpsuit neckline routine, and any other code, such as
                ' 7, uses the general GetNecklineBackDrawing.
                Select Case udtStyle.BClosure
                    'Zip
                    Case 0, 1, 2, 3
                        GetJumpsuitNecklineBackDrawing()
                    Case Else
                        GetNecklineBackDrawing()
                End Select
        End Select

        'Draw pants here
        GetCJumpsuitPantsBackDrawing()

        'Draw yoke.
        If udtStyle.UYoke > 0 Then GetYokeBackDrawing()

        'Draw sleeves
        If udtStyle.SleeveStyle > 0 Then
            ' Sleeves are drawn only when SleeveStyle is above 0; UStyle 21, the one that placed
            ' OneShoulderBack above, uses GetSleeveLeftBackDrawing instead of
            ' GetSleeveBackDrawing.
            If udtStyle.UStyle = 21 Then
                GetSleeveLeftBackDrawing()
            Else
                GetSleeveBackDrawing()
            End If
        End If

        ' These three steps must stay last: the surface is shown only once the pants, yoke and
        ' sleeves are in, and ZoomAllTool is then run on the finished drawing.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Called from GetCJumpsuitBackDrawing after the bodice symbols; it sets the shared
    ''' iPantLength, places leg shapes for Classic, Princess and Gathered only, then the hemline for
    ''' those names, and the pocket for every style name.
    ''' </summary>
    Public Sub GetCJumpsuitPantsBackDrawing()
        ' The pant length code 1 to 5 is read once into iPantLength and used in every length
        ' choice below; a value outside 1 to 5 places no leg shape.
        iPantLength = udtStyle.PantLenOption
        Select Case udtStyle.StyleName
            Case "Classic", "Princess"
                ' Within this branch the name is always Classic or Princess, so FittedLowerSide is
                ' placed for both.
                If udtStyle.StyleName <> "Overalls" And udtStyle.StyleName <> "Coveralls" And
                    udtStyle.StyleName <> "Straight Arm" Then
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' Crotch cuts 1 to 3 get a leg shape chosen by pant length, and the capri and long
                ' lengths are refined by PantLegStyle 1 to 5; any other leg style places nothing
                ' for those lengths.
                Select Case udtStyle.CrotchCut
                    Case 1, 2, 3
                        'Draw shapes here.
                        Select Case iPantLength
                            Case 1
                                SymbolName = "Shorts"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "Bermuda"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "Knee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        SymbolName = "Capri"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 1
                                        SymbolName = "SlimCapri"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "FlaredCapri"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 5
                                        SymbolName = "BootCutCapri"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "StraightCapri"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 5
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        SymbolName = "SlackTaperedLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 1
                                        SymbolName = "SlackSlimLong"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SlackFlared"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "SlackStraight"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 5
                                        SymbolName = "SlackBootCut"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select

                ' This Select runs as well as the one above, so crotch cut 2 gets both shapes; for
                ' example CrotchCut 2, length 5 and leg style 3 place SlackFlared and then
                ' TrouserFlared.
                Select Case udtStyle.CrotchCut
                    Case 4
                        ' Crotch cut 4 always places PantCrotch before the culotte shape, and the
                        ' hemline step at the end skips Classic styles with this cut.
                        SymbolName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iPantLength
                            Case 1    'Culotte Shorts
                                SymbolName = "CulottesShorts"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CulottesBermuda"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CulottesKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "CulottesCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "Culottes"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iPantLength
                            Case 1
                                SymbolName = "TrousersShorts"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TrousersBermuda"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "TrousersKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "TrousersCapri"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                ' Leg styles 2 and 4 share the Trousers symbol; any other leg
                                ' style places no long trouser.
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4
                                        SymbolName = "Trousers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 1
                                        SymbolName = "TrouserSlim"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "TrouserFlared"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 5
                                        SymbolName = "TrouserBootCut"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select

                ' With ULength 0 and BDarts 5 to 8, a princess waist or hip-hugger symbol is
                ' added, along with the trouser shape for the pant length, whatever the crotch
                ' cut. Princess styles are left to the block below.
                If udtStyle.ULength = 0 AndAlso udtStyle.StyleName <> "Princess" Then
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            ' A positive SsDrop picks the hip-hugger waist, while zero or a
                            ' negative drop picks PrincessWaist.
                            If udtSetting.SsDrop > 0 Then
                                SymbolName = "PrincessHipHugger"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                SymbolName = "PrincessWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                            ' The trouser shape here is added on top of any shape from the
                            ' CrotchCut blocks, so with CrotchCut 2 the same trouser symbol for
                            ' the pant length is placed twice.
                            Select Case iPantLength
                                Case 1
                                    SymbolName = "TrousersShorts"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "TrousersBermuda"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "TrousersKnee"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "TrousersCapri"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4
                                            SymbolName = "Trousers"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1
                                            SymbolName = "TrouserSlim"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "TrouserFlared"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "TrouserBootCut"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                End If

                ' A Princess style always gets its waist and trouser shape here, whatever its
                ' ULength, BDarts or CrotchCut, and it also keeps any shapes the CrotchCut blocks
                ' above placed.
                If udtStyle.StyleName = "Princess" Then
                    If udtSetting.SsDrop > 0 Then
                        SymbolName = "PrincessHipHugger"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "PrincessWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                    Select Case iPantLength
                        Case 1
                            SymbolName = "TrousersShorts"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "TrousersBermuda"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "TrousersKnee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "TrousersCapri"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2, 4
                                    SymbolName = "Trousers"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 1
                                    SymbolName = "TrouserSlim"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "TrouserFlared"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    SymbolName = "TrouserBootCut"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If

            Case "Gathered"
                ' Gathered styles skip FittedLowerSide and the crotch-cut shapes, placing
                ' PantCrotch and a peg-top leg chosen only by pant length.
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case iPantLength
                    Case 1
                        SymbolName = "EmpirePegTopShorts"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "EmpirePegTopBermuda"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "EmpirePegTopKnee"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "EmpirePegTopCapri"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 5
                        SymbolName = "EmpirePegTop"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

        'Draw pants hemline.
        Select Case udtStyle.StyleName
            ' The hemline is drawn for Classic unless the cut is culotte (4), always for Princess
            ' and Gathered, and never for any other style name.
            Case "Classic"
                If udtStyle.CrotchCut <> 4 Then GetPantsBackHemlineDrawing()
            Case "Princess", "Gathered"
                GetPantsBackHemlineDrawing()
        End Select

        'Draw pocket
        GetPantsPocketBackDrawing()

        ' All symbols are deselected here as well as by the caller, which also makes the surface
        ' visible and zooms.
        gsDrawBackCAD.DeSelectAll()
    End Sub
End Module
