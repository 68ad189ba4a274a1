' Builds the back view of a garment drawing on the shared CAD control gsDrawBackCAD by placing
' named library symbols chosen from the current style and measurement settings.
' GetCBlouseBackDrawing first sorts the finished length into one of three bands in iLength. It
' then hides and clears the control and places symbols in a fixed sequence: armhole or sleeve
' base, style-specific body pieces, darts, side and hem shapes, closure and pleat or neckline,
' sleeve, yoke and hemline treatment. All input comes from shared state (udtStyle, udtStyleText,
' udtSetting, gdSideseam, dpP0), and each placement goes through the shared SymbolName and
' PlaceBackDrawingSymbolBP at the same anchor point dpP0.
Imports CADEngine.NET
Imports DevExpress.Utils.Frames
Partial Module modCDrawingsBack
    ''' <summary>
    ''' Receives the result of DeSelectAll when the drawing is finished.
    ''' </summary>
    Private bReturnVal As Boolean
    Private iSlvLength As Integer
    Private iPantLength As Integer
    ''' <summary>
    ''' Rebuilds the whole back drawing from the current style on every call, so udtStyle,
    ''' udtStyleText, udtSetting, gdSideseam and dpP0 must already be set. It also writes iLength,
    ''' which the pleat selection further down depends on.
    ''' </summary>
    Public Sub GetCBlouseBackDrawing()

        'Note Darts & Dart Control points added in Base Pattern independent of Pattern Quickswitch choices

        'Note fold lapel neckline adjusted in Front and Back when Collar added in ADSetCollar because change in number of points due to Lapel requires Points List adjustment before first drawing change is made.


        '************************************************************************
        'DETERMINE BODY SIZE OR SPECIAL SIZE
        'Set length of bottoms
        If udtSetting.FinLength > gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' The threshold is the midpoint between knee depth and side seam length. For example,
            ' with gdSideseam 40 and KneeDepth 24 the midpoint is 40 - 8 = 32, so FinLength 35
            ' gives band 3, 28 gives band 2 and 20 gives band 1. A FinLength of exactly 32 is not
            ' greater than the midpoint, so it falls into band 2.
            iLength = 3
        ElseIf udtSetting.FinLength >= udtSetting.KneeDepth And udtSetting.FinLength <= gdSideseam - ((gdSideseam - udtSetting.KneeDepth) / 2) Then
            ' Both ends are inclusive here, so a length equal to KneeDepth or to the midpoint
            ' lands in band 2, not in band 1 or 3.
            iLength = 2
        Else
            iLength = 1
        End If
        'SPECIAL CASE - required to set this to the dominant symbol
        'that is not to be overridden in the drawing

        With gsDrawBackCAD
            ' The control stays hidden while the symbols are added one by one and is shown again
            ' only after the last placement.
            .Visible = False
            ' Clearing first means symbols from the previously drawn style cannot survive into
            ' this one.
            .ClearDrawing()
            ' This first block chooses only the armhole or sleeve base. The three listed styles
            ' skip it entirely and get their body shape from the style block below (HalterBack, or
            ' Kimono and Dolman).
            Select Case udtStyle.StyleName
                Case "T1105-C", "T1106-C", "T1110-C"
                Case Else
                    Select Case udtStyle.SleeveStyle
                        ' SleeveStyle 27 places no base symbol at all.
                        Case 27
                        Case 38
                            SymbolName = "Sleeveless"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 7, 31
                            SymbolName = "Classic"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            ' BNeckline is consulted only when SleeveStyle is not 27, 38, 7 or 31.
                            Select Case udtStyle.BNeckline
                                Case 13
                                    SymbolName = "ClassicUpperArm"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ClassicLowerArm"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 16
                                    ' With neckline 16 the upper arm is added only when a sleeve
                                    ' style is set, and the lower arm is left off for Sundress. So
                                    ' a Sundress with SleeveStyle 0 gets no classic arm symbol
                                    ' from this branch.
                                    If udtStyle.SleeveStyle > 0 Then
                                        SymbolName = "ClassicUpperArm"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                    Select Case udtStyle.StyleName
                                        Case "Sundress"
                                        Case Else
                                            'ELSE PLACE LOWER ARM OF CLASSIC
                                            SymbolName = "ClassicLowerArm"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case Else
                                    ' ArmholeType values outside 1 to 5 place no armhole symbol.
                                    Select Case udtStyle.ArmholeType
                                        Case 1
                                            SymbolName = "Classic"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2
                                            ' For ArmholeType 2, T1108-C is drawn as Sleeveless
                                            ' while every other style gets Casual.
                                            Select Case udtStyle.StyleName
                                                Case "T1108-C"
                                                    SymbolName = "Sleeveless"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case Else
                                                    SymbolName = "Casual"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        Case 3
                                            SymbolName = "Casual"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            Select Case udtStyle.StyleName
                                                Case "Jumper"
                                                Case Else
                                                    SymbolName = "Sleeveless"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        Case 5
                                            SymbolName = "StraightArm"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
            End Select

            ' Adds pieces that belong to one style code. T1107-C, T1109-C and any code not listed
            ' add nothing here.
            Select Case udtStyle.StyleName
                'Case dress shirt
                Case "T1102-C"
                    'Draw back
                    SymbolName = "DressShirtBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    'Draw yoke
                    SymbolName = "DressShirtYoke"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    '
                    If udtStyle.CbBoxPleat = True Then
                        SymbolName = "DressShirtBackPleat"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                    'Draw dart
                    Select Case udtStyle.NumBWaistDarts
                        Case 1
                            SymbolName = "UpperWaistDart1"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart1"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                Case "T1104-C"
                    'draw classic vest back
                    SymbolName = "ClassicVestBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "T1105-C"
                    'halter back
                    SymbolName = "HalterBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "T1106-C"
                    'draw straight chest yoke
                    SymbolName = "ChestYokeStraight"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    'draw kimono style
                    SymbolName = "Kimono"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    'draw dolman sleeve
                    SymbolName = "Dolman"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "T1107-C"
                    'no back body changes other than neckline which is dealt with in getnecklinebackdrawing

                Case "T1108-C"
                    'draw back
                    SymbolName = "OversizedShirt"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    '
                    SymbolName = "StraightShortHem"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case "T1109-C"
                    '
                Case "T1110-C"
                    'draw kimono style
                    SymbolName = "Kimono"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    'draw dolman sleeve
                    SymbolName = "Dolman"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    'draw empire waist
                    SymbolName = "EmpireWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "EmpireDrawstringBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

            ' The dart routine runs only for these two styles. T1102-C gets its darts from the
            ' shirt branch above instead.
            Select Case udtStyle.StyleName
                Case "T1100-C", "T1103-C"
                    GetBackDartsDrawing()
            End Select
            Select Case udtStyle.StyleName
                Case "T1100-C", "T1101-C", "T1103-C", "T1105-C", "T1106-C", "T1107-C", "T1110-C", "T1111-C", "T1112-C"
                    ' FDarts 11 places a fixed flared short side and hem and skips both library
                    ' shape routines. Any other value places the side shape, then the hem shape.
                    Select Case udtStyle.FDarts
                        Case 11
                            SymbolName = "StraightSideFlaredShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FlaredShortHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            'ELSE CONSIDER OVERRIDES
                            'NOTE FLARED SIDE NEED TO BE DONE HERE AS ALREADY PLACED SIDE SYMBOL ABOVE
                            '
                            'side from the library
                            '
                            Call GetSideShapeBackDrawing()
                            ' The text field udtStyleText.HemlineTreatment decides the skip here,
                            ' while the numeric udtStyle.HemlineTreatment near the end decides the
                            ' treatment drawing. With "Godets" the hem shape is left to that later
                            ' routine.
                            If udtStyleText.HemlineTreatment <> "Godets" Then
                                Call GetHemShapeBackDrawing()
                            End If



                    End Select
                ' These styles get only the hem shape, with no side shape.
                Case "Casual", "Oversized"
                    If udtStyleText.HemlineTreatment <> "Godets" Then
                        Call GetHemShapeBackDrawing()
                    End If
                ' Caftan always gets the straight short hem, whatever the hemline treatment.
                Case "Caftan"
                    SymbolName = "StraightShortHem"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
            ' Either a closure-specific back (with optional pleat) is drawn or the general
            ' neckline routine runs; no style code gets both.
            Select Case udtStyle.StyleName

                Case "Sundress"

                    ' BClosure 3 and 1 each pair a back variant with its own neck extension. Any
                    ' other value uses the plain back without an extension.
                    Select Case udtStyle.BClosure
                        'draw back of sundress
                        Case 3
                            SymbolName = "SundressSngSqNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            'draw extension at back neck
                            SymbolName = "SngExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 1
                            SymbolName = "SundressZipSqNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            'draw extension at back neck
                            SymbolName = "ZipperExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "SundressBackSqNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    'box pleat, draw center back pleat over length of bodice
                    If udtStyle.CbBoxPleat = True Then
                        ' The pleat length follows the band worked out at the top. For example,
                        ' iLength 2 places JewelBoxPleatKnee. If iLength is not 1, 2 or 3, no
                        ' pleat is placed.
                        Select Case iLength
                            Case 3
                                SymbolName = "JewelBoxPleatLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "JewelBoxPleatKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1
                                SymbolName = "JewelBoxPleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                Case "Halter"
                    Select Case udtStyle.BClosure
                        ' Uses the same closure codes as the sundress branch: 3 pairs with
                        ' SngExtension and 1 with ZipperExtension.
                        Case 3
                            SymbolName = "HalterBackSng"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SngExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 1
                            SymbolName = "HalterBackZip"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "ZipperExtension"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "HalterBack"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                    'box pleat, draw center back pleat over length of bodice
                    If udtStyle.CbBoxPleat = True Then
                        Select Case iLength
                            Case 3
                                SymbolName = "JewelBoxPleatLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "JewelBoxPleatKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1
                                SymbolName = "JewelBoxPleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                Case "Peasant"
                    'box pleat, draw center back pleat over length of bodice
                    If udtStyle.CbBoxPleat = True Then
                        Select Case iLength
                            Case 3
                                SymbolName = "JewelBoxPleatLong"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "JewelBoxPleatKnee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 1
                                SymbolName = "JewelBoxPleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' For Peasant, FOpenJewel is placed only together with the pleat, so
                        ' without CbBoxPleat this style places nothing in this block.
                        SymbolName = "FOpenJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                Case "T1112-C"
                    SymbolName = "BackScoop"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' These two styles skip the neckline routine. Sundress, Halter, Peasant and
                ' T1112-C also skip it, because their branches above handle the back neck.
                Case "T1105-C", "D1101-C"
                Case Else
                    'DO NOT CONTINUE IF CREWNECK
                    'NOTE IF HAD OVERRIDDEN LAPEL BY SELECTING SOMETHING ELSE
                    'BACK PIECE WOULD HAVE DONE EVERYTHING IT NEEDED TO TO COMPLETE ITSELF
                    Call GetNecklineBackDrawing()
            End Select
            'SLEEVE
            Select Case udtStyle.SleeveStyle
                ' SleeveStyle 0, 1 and 38 get no sleeve drawing. Style 38 has already received the
                ' Sleeveless base above, unless the style was one of the three skipped there.
                Case 0, 1, 38
                Case Else
                    ' Runs after the body and neckline symbols, so the sleeve is placed on top of
                    ' the armhole chosen in the first block.
                    GetSleeveBackDrawing()
            End Select

            'YOKE
            If udtStyle.UYoke > 0 Then
                'DRAW BACK OF YOKE
                GetYokeBackDrawing()
            End If
            ' A numeric treatment of zero or less means no treatment drawing. This is also the
            ' only place where a Godets hem gets drawn.
            If udtStyle.HemlineTreatment > 0 Then
                GetHemlineTreatmentBackDrawing()
            End If
            ' Clears the selection left by the last placement before the drawing is shown.
            bReturnVal = .DeSelectAll
            .Visible = True
            ' Fits the view to everything placed, since the symbol set and its extent change with
            ' each style.
            .ZoomAllTool()
        End With

    End Sub
End Module
