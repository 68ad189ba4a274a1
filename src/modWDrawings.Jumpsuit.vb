' Builds the front view of a garment on the gsDrawFrontCAD canvas by placing named drawing symbols
' chosen from the fields of udtStyle and udtStyleText, then hands off to the back view.
' GetJumpsuitDrawing clears the canvas while it is hidden and works through fixed stages in order:
' armholes, style-specific pieces, darts or blouson, the waistline, and the neckline and front
' extension. After those it calls other routines for the pants, yoke, sleeves and pockets. Each
' stage is its own Select Case, so a single style can add symbols in several stages. The view is
' shown and zoomed only after all placement, and the back drawing is built last.
Partial Module modWDrawings
#Region "Garments and Details"
    ''' <summary>
    ''' Reads only the shared style records and draws onto the shared front canvas, so those records
    ''' must be filled before the call; every call starts from an empty canvas, so calling it again
    ''' redraws rather than adds.
    ''' </summary>
    Friend Sub GetJumpsuitDrawing()
        ' Every placement in this routine passes this same point variable, so all symbols are
        ' placed relative to one reference point rather than to positions computed here.
        Dim ptBP As modStructures.Point2d
        Dim ValidCurve As Boolean = True
        ' Reused for every placement: it is set to a symbol title immediately before each
        ' PlaceDrawingSymbolBP call, so its value never carries from one call to the next.
        Dim sSymbolTitle As String

        With gsDrawFrontCAD
            gsDrawFrontCAD.Visible = False 'speeds up the drawing
            ' Removes the previous drawing before anything is placed; without it, every placement
            ' below would stack on top of the symbols from the last style drawn.
            .ClearDrawing()

            ' Select Case True runs only the first case whose test is true, so the order of these
            ' tests sets precedence; for example, a "Strapped" style with SleeveStyle 31 places
            ' "Classic" here, because the sleeve test is checked before the style-name test.
            Select Case True
                ' SleeveStyle 27 is tested first, so it suppresses the armhole for every style
                ' name and neckline, including the FNeckline cases below.
                Case udtStyle.SleeveStyle = 27
                    'do not draw any armhole
                Case udtStyle.SleeveStyle = 31 Or udtStyle.SleeveStyle = 7 'Sloped or Flutter
                    sSymbolTitle = "Classic"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                ' For these names nothing is placed in this stage; the StyleName block further
                ' down supplies "ClassicLowerArm" for Strapped, the arm symbols for Asian,
                ' "OneShoulder", and the strapless fronts for D1103-W, while Off Shoulder and
                ' Victorian get no armhole symbol from this routine.
                Case udtStyle.StyleName = "Strapped" Or udtStyle.StyleName = "D1103-W" Or udtStyle.StyleName = "One Shoulder" Or udtStyle.StyleName = "Off Shoulder" Or udtStyle.StyleName = "Asian" Or udtStyle.StyleName = "Victorian"
                    'these uClosure styles manage their template drawing in another sub
                Case Else 'draw based on style's armholes
                    ' Two neckline values override ArmholeType and use the split upper and lower
                    ' arm symbols instead of a single armhole symbol.
                    Select Case udtStyle.FNeckline
                        Case 23
                            sSymbolTitle = "ClassicUpperArm"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            sSymbolTitle = "ClassicLowerArm"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        ' With FNeckline 22 the lower arm is always drawn, but the upper arm only
                        ' when the style has a sleeve; with SleeveStyle 0 only "ClassicLowerArm"
                        ' is placed.
                        Case 22
                            If udtStyle.SleeveStyle > 0 Then
                                sSymbolTitle = "ClassicUpperArm"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            End If
                            sSymbolTitle = "ClassicLowerArm"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case Else
                            ' Used only when the neckline is neither 22 nor 23; types 2 and 3 draw
                            ' the same "Casual" symbol, and any ArmholeType outside 1 to 5 places
                            ' no armhole at all.
                            Select Case udtStyle.ArmholeType
                                Case 1
                                    sSymbolTitle = "Classic"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 2
                                    sSymbolTitle = "Casual"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 3
                                    sSymbolTitle = "Casual"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 4
                                    ' A Jumper with ArmholeType 4 gets no "Sleeveless" armhole
                                    ' here; the next block places the "Jumper" symbol for it
                                    ' instead.
                                    If Not udtStyle.StyleName = "Jumper" Then
                                        sSymbolTitle = "Sleeveless"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    End If
                                Case 5
                                    sSymbolTitle = "StraightArm"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)

                            End Select
                    End Select
            End Select
            ' Second stage, keyed only on the style name, so it adds to whatever the armhole stage
            ' placed; names with no case here add nothing in this stage.
            Select Case udtStyle.StyleName
                Case "Yoked"
                    ' Only a true FYoke places the yoke symbol; a Yoked style with FYoke False
                    ' adds nothing here.
                    Select Case udtStyle.FYoke
                        Case True
                            sSymbolTitle = "Yoked"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case False
                    End Select
                Case "Halter"
                    ' Halter reuses the "Jumper" symbol rather than a symbol of its own.
                    sSymbolTitle = "Jumper"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "Raglan"
                    ' Raglan chooses its neckline symbol here from FNeckline, and any value not
                    ' listed (for example 1 or 22) falls back to "RaglanJewelNeck", so a Raglan
                    ' style always gets exactly one raglan neckline symbol.
                    Select Case udtStyle.FNeckline
                        Case 3, 29 '3 vneck front or back vneck
                            sSymbolTitle = "RaglanVNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 2
                            sSymbolTitle = "RaglanScoopNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 16
                            sSymbolTitle = "RaglanCurvedVeeNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 5
                            sSymbolTitle = "RaglanSweetheartNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 6
                            sSymbolTitle = "RaglanSquareNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 11
                            sSymbolTitle = "RaglanLapelNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case Else
                            sSymbolTitle = "RaglanJewelNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End Select
                Case "Dolman"
                    ' Dolman places both symbols, "Kimono" first and then "Dolman", so the Dolman
                    ' drawing is built on the Kimono one.
                    sSymbolTitle = "Kimono"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    sSymbolTitle = "Dolman"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "Kimono"
                    sSymbolTitle = "Kimono"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "Overalls"
                    sSymbolTitle = "Overalls"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "Coveralls"
                    ' Coveralls, Oversized and Straight Arm all share the "StraightSideseam"
                    ' symbol.
                    sSymbolTitle = "StraightSideseam"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "Jumper"
                    sSymbolTitle = "Jumper"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "Oversized"
                    sSymbolTitle = "StraightSideseam"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "D1101-W"
                    ' Closures 1, 2, 3 and 7 map to the Sng, Dbl, Zip and Hid symbol variants, the
                    ' same mapping used for D1103-W and for the UStyle 6 neckline below; any other
                    ' closure value gets the back-tie symbol.
                    Select Case udtStyle.UClosure
                        Case 1
                            sSymbolTitle = "SngTieTop"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 2
                            sSymbolTitle = "DblTieTop"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 3
                            sSymbolTitle = "ZipTieTop"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 7
                            sSymbolTitle = "HidTieTop"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case Else
                            sSymbolTitle = "BackTieTop"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End Select
                    ' The neckline extension is drawn after the tie-top symbol, once per call,
                    ' whichever closure was chosen.
                    GetNecklineExtensionDrawing()

                Case "Strapped"
                    ' "ClassicLowerArm" is placed here because the armhole stage skipped Strapped;
                    ' strap symbols follow only for StrapStyle 1, 2 or 3, and any other value
                    ' leaves the style with no strap symbol.
                    sSymbolTitle = "ClassicLowerArm"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    With udtStyle
                        Select Case .StrapStyle
                            Case 1
                                sSymbolTitle = "WideStraps"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            Case 2
                                sSymbolTitle = "WideTieStraps"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            Case 3
                                sSymbolTitle = "GatheredWideStraps"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        End Select
                    End With
                Case "D1103-W"
                    ' Styleline picks the strapless front: 1 straight, 2 V front, 3 bra top; any
                    ' other Styleline places no front symbol, though the neckline extension at the
                    ' end is still drawn.
                    Select Case udtStyle.Styleline
                        Case 1
                            sSymbolTitle = "StraplessStraightFront"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)

                            With udtStyle
                                ' Closure detail for the straight front uses the Sng, Dbl, Zip or
                                ' Hid variant; other closure values add nothing beyond
                                ' "StraplessStraightFront".
                                Select Case .UClosure
                                    Case 1
                                        sSymbolTitle = "SngStraplessStraight"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    Case 2
                                        sSymbolTitle = "DblStraplessStraight"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    Case 3
                                        sSymbolTitle = "ZipStraplessStraight"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    Case 7
                                        sSymbolTitle = "HidStraplessStraight"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                End Select
                            End With

                        Case 2
                            sSymbolTitle = "StraplessVFront"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)

                            With udtStyle
                                ' Closures 4, 5 and 6 add a front seam; with ULength 4 they also
                                ' add the drop-waist symbol, so for example UClosure 5 with
                                ' ULength 4 places the V front, its seam and the drop waist.
                                Select Case .UClosure
                                    Case 4, 5, 6
                                        sSymbolTitle = "StraplessVFrontSeam"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                End Select
                                If .ULength = 4 Then
                                    Select Case .UClosure
                                        Case 4, 5, 6
                                            sSymbolTitle = "StraplessVFrontDropWaist"
                                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    End Select
                                End If

                                ' A separate closure check for 1, 2, 3 and 7 adds the matching
                                ' closure symbol; it cannot overlap with the seam cases above,
                                ' since those only cover 4 to 6.
                                Select Case .UClosure
                                    Case 1
                                        sSymbolTitle = "SngStraplessVFront"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    Case 2
                                        sSymbolTitle = "DblStraplessVFront"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    Case 3
                                        sSymbolTitle = "ZipStraplessVFront"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    Case 7
                                        sSymbolTitle = "HidStraplessVFront"
                                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                End Select
                            End With

                        Case 3
                            sSymbolTitle = "StraplessBraTop"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End Select
                    ' Runs for every D1103-W styleline, after the front and closure symbols.
                    GetNecklineExtensionDrawing()
                Case "One Shoulder"
                    sSymbolTitle = "OneShoulder"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                Case "Asian"
                    ' Asian places its shoulder and, unless SleeveStyle is 27, both arm symbols
                    ' here, since the armhole stage skipped this style name.
                    sSymbolTitle = "ClassicShoulder"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)

                    Select Case udtStyle.SleeveStyle
                        Case 27
                            'no armhole
                        Case Else
                            sSymbolTitle = "ClassicUpperArm"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            sSymbolTitle = "ClassicLowerArm"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End Select

                    ' CollarStyle 0 means no collar, so the jewel neckline is drawn; any other
                    ' value uses the "Asian" symbol.
                    Select Case udtStyle.CollarStyle
                        Case 0
                            sSymbolTitle = "AsianJewelNeck"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case Else
                            sSymbolTitle = "Asian"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End Select
                Case "Straight Arm"
                    sSymbolTitle = "StraightSideseam"
                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
            End Select

            ' Third stage: FDarts 11 means all-over blouson, which replaces the normal dart
            ' drawing; its symbol depends on the waist position in ULength, and a blouson with
            ' ULength outside 1 to 4 places nothing here.
            Select Case udtStyle.FDarts
                Case 11 'AllOver Blouson
                    Select Case udtStyle.ULength
                        Case 1
                            sSymbolTitle = "Blouson"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 2
                            sSymbolTitle = "EmpireBlouson"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        ' ULength 2 and 3 both use "EmpireBlouson"; the waistline stage below then
                        ' skips its own empire or waist symbol when FDarts is 11.
                        Case 3
                            sSymbolTitle = "EmpireBlouson"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 4
                            sSymbolTitle = "DropBlouson"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End Select
                Case Else
                    ' Darts and the fitted upper side are drawn only for these style names; any
                    ' other name, such as "Overalls" or "Coveralls", gets neither from this stage.
                    Select Case udtStyle.StyleName
                        Case "Classic", "Sleeveless", "Tee Shirt", "Halter",
                             "Sundress", "Raglan", "Dolman", "Kimono", "Jumper", "D1101-W", "D1103-W"
                            ' ULength 3 draws front darts only for "Classic"; every other listed
                            ' style gets just "FittedUpperSide".
                            Select Case udtStyle.ULength
                                Case 3

                                    Select Case udtStyle.StyleName
                                        Case "Classic"
                                            GetDressFrontDartsDrawing()
                                    End Select

                                    sSymbolTitle = "FittedUpperSide"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case Else

                                    ' For any ULength other than 3, darts are drawn for all listed
                                    ' styles, and SleeveStyle 22 or 23 switches to the kimono
                                    ' version of the fitted upper side.
                                    GetDressFrontDartsDrawing()
                                    Select Case udtStyle.SleeveStyle
                                        Case 22, 23
                                            sSymbolTitle = "KimonoFittedUpperSide"
                                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                        Case Else
                                            sSymbolTitle = "FittedUpperSide"
                                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    End Select
                            End Select
                    End Select
            End Select

            ' Fourth stage: the waistline, chosen by ULength, with FDarts deciding which pieces
            ' are skipped for blouson; ULength values other than 1, 2 and 3 place no waist symbol.
            Select Case udtStyle.ULength
                Case 1  'Waist seam
                    ' FDarts 0, 1 to 10 and 12 to 13 all place the same "Waistline"; 11 (blouson)
                    ' places nothing because its blouson symbol already covers the waist, and
                    ' values outside 0 to 13 also place nothing.
                    Select Case udtStyle.FDarts
                        Case 0
                            sSymbolTitle = "Waistline"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 11 'blouson
                        Case 8 To 10, 12 To 13 'pleats
                            sSymbolTitle = "Waistline"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 1 To 7 'all other darts
                            sSymbolTitle = "Waistline"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End Select
                Case 2 'Empire
                    With udtStyle
                        ' For empire length, "EmpireWaist" is skipped only for blouson, but
                        ' "Waistline" is placed in every case, so a non-blouson empire style gets
                        ' both lines.
                        If Not .FDarts = 11 Then
                            sSymbolTitle = "EmpireWaist"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        End If
                        sSymbolTitle = "Waistline"
                        modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                    End With

                    With udtStyleText
                        ' The midriff treatment comes from the text record, so matching is on the
                        ' exact strings; any other value, including an empty one, adds no midriff
                        ' symbol.
                        Select Case .MidriffStyle
                            Case "Gathered"
                                sSymbolTitle = "MidriffGathers"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            Case "Pleated"
                                sSymbolTitle = "MidriffPleats"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            Case "Cummerbund"
                                sSymbolTitle = "MidriffCummerbund"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        End Select
                    End With

                Case 3  'bodice
                    With udtStyle
                        Select Case .FDarts
                            Case 1 To 7
                                ' For FDarts 1 to 7, the empire bodice and skirt darts are added
                                ' only when there is exactly one front torso dart; "EmpireWaist"
                                ' is placed in both cases.
                                If .NumFTorsoDarts = 1 Then
                                    sSymbolTitle = "EmpireBodiceDart"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                    sSymbolTitle = "EmpireSkirtDart"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                End If
                                sSymbolTitle = "EmpireWaist"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            Case 11 'blouson, EmpireBlouson already placed above
                            Case Else
                                sSymbolTitle = "EmpireWaist"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        End Select
                    End With

                ' ULength 4 and any other values add no waist symbol in this stage.
                Case Else
            End Select

            'NECKLINES and PANELS-GET THEM IN THE ORDER THEY'RE SEWN TOGETHER!
            If udtStyle.UStyle = 6 Then
                ' UStyle 6 takes this branch instead of the UStyle Select below, so these styles
                ' never reach GetNecklineDrawing or GetJumpsuitNecklineDrawing; the neckline
                ' symbol is placed first and the extension after it, following the sewing-order
                ' rule above.
                With udtStyle
                    Select Case .UClosure
                        Case 1
                            ' Only V neck (3) and square neck (22) have symbols here; other
                            ' necklines still get the extension, with no neckline symbol.
                            Select Case .FNeckline
                                Case 3 'v neck
                                    sSymbolTitle = "SundressSngVNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 22
                                    sSymbolTitle = "SundressSngSqNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            End Select
                            sSymbolTitle = "SngExtension"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 2
                            Select Case .FNeckline
                                Case 3 'v neck
                                    sSymbolTitle = "SundressDblVNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 22
                                    sSymbolTitle = "SundressDblSqNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            End Select
                            sSymbolTitle = "DblExtension"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 3
                            Select Case .FNeckline
                                Case 3 'v neck
                                    sSymbolTitle = "SundressZipVNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 22
                                    sSymbolTitle = "SundressZipSqNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            End Select
                            sSymbolTitle = "ZipperExtension"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case 7
                            Select Case .FNeckline
                                Case 3 'v neck
                                    sSymbolTitle = "SundressHidVNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 22
                                    sSymbolTitle = "SundressHidSqNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            End Select
                            sSymbolTitle = "HidExtension"
                            modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                        Case Else
                            ' Closures other than 1, 2, 3 and 7 use back-closing neckline symbols
                            ' and place no front extension.
                            Select Case .FNeckline
                                Case 3 'v neck
                                    sSymbolTitle = "SundressBackVNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                Case 22
                                    sSymbolTitle = "SundressBackSqNeck"
                                    modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                            End Select

                    End Select
                End With
            Else
                ' UStyle values 10 and 17 to 24 place no neckline or extension symbols in this
                ' routine; the comments name what each covers, and even case 22 leaves both
                ' CollarStyle branches empty.
                Select Case udtStyle.UStyle
                    Case 10 'Blouse-no neckline, have neckline extension drawn
                    Case 17, 19, 21, 23, 24 'Blouse-get neckline extension and see extension, only see these two
                    Case 18 'Dress, Dresskirt-have neckline extension drawn, dont draw neckline
                    Case 20 'dresskirt-nothing
                    Case 22 'blouse w-a panel-get neckline extension and neckline
                        If udtStyle.CollarStyle > 0 Then
                        Else
                        End If
                    ' Every other UStyle takes this default; a surplice neckline (FNeckline 13)
                    ' always places its own neckline, its extension and "DblCrotchExtension",
                    ' ignoring UClosure.
                    Case Else 'jumpsuit; have neckline extension drawn
                        Select Case True 'same neckline for jumper, jumpsuit, and two piece dress
                            Case udtStyle.FNeckline = 13 'surplice neckline
                                sSymbolTitle = "SurpliceNeck"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                sSymbolTitle = "SurpliceExtension"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)
                                sSymbolTitle = "DblCrotchExtension"
                                modFunctionCalls.PlaceDrawingSymbolBP(sSymbolTitle, ptBP)

                            Case Else
                                ' Closures 1, 2, 3 and 7 use the general neckline routine; any
                                ' other closure value uses the jumpsuit-specific one.
                                Select Case udtStyle.UClosure
                                    Case 1, 2, 3, 7
                                        GetNecklineDrawing()
                                    Case Else
                                        GetJumpsuitNecklineDrawing()
                                End Select

                        End Select

                End Select
            End If

            'get panels transferred
            Call modWDrawings.GetJumpsuitPantsDrawing()

            ' The yoke routine runs only for a positive UYoke; zero or a negative value skips it,
            ' and it runs after the pants so it is added on top of them.
            If udtStyle.UYoke > 0 Then
                Call modWDrawings.GetYokeDrawing()
            End If

            'get the sleeves drawn, in case bottom of sleeve is longer than upper sleeve
            If udtStyle.SleeveStyle > 0 Then
                ' Sleeves are drawn only for a positive SleeveStyle, after the body pieces, as the
                ' comment above says; "One Shoulder" draws only the right sleeve, every other
                ' style the full sleeve drawing.
                Select Case udtStyle.StyleName
                    Case "One Shoulder"
                        GetSleeveRightDrawing()
                    Case Else
                        Call GetSleeveDrawing()
                End Select
            End If

            ' Upper and then lower pockets are drawn for every style; both are called
            ' unconditionally from here.
            Call GetUpperPocketDrawing()
            Call GetLowerPocketDrawing()

            ' Deselects before showing so the canvas does not appear with the last placed symbols
            ' selected.
            gsDrawFrontCAD.DeSelectAll()
            ' Made visible only after all placement, so every symbol above is drawn while the
            ' canvas is hidden.
            gsDrawFrontCAD.Visible = True

            ' Fits the view to the finished drawing; it must follow all placement or later symbols
            ' could fall outside the visible area.
            .ZoomAllTool()

        End With

        ' The back drawing is started only after the front is complete, shown and zoomed.
        Call modWDrawingsBack.GetJumpsuitBackDrawing()

    End Sub

#End Region

#Region "Symbols"

#End Region


#Region "MIRRORS"
#End Region

#Region "Coordinates, Distances, SetDims"

#End Region

End Module
