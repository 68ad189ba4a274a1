' Picks and draws the sleeve pattern pieces, the sleeve sloper, the cuff and the placket for the
' current style. DrawSleeve first chooses the canvas to draw on, then dispatches on
' udtStyle.SleeveStyle, using garment type, style name, darts, necklines and length to refine the
' choice for several styles. It then adds the sloper when udtGlobal.ShowSloper is set, and calls
' DrawSleeveCuff when a cuff is chosen. Both routines read shared globals (udtStyle,
' giGarmentType, gsFormFlag, udtGlobal). Every routine they call draws on whatever gActiveCAD
' points at, so DrawSleeve sets it first and points it back at CAD1 when done.
Imports DevExpress.XtraPrinting.Native.WebClientUIControl
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.API.Native

Partial Module modPatternsWomen
    ''' <summary>
    ''' Sleeve drawing runs in a fixed order: the canvas is set up, then the style's sleeve or
    ''' facing routine, then the optional sloper, then the optional cuff and placket.
    ''' </summary>
    Friend Sub DrawSleeve()
        '***************************************************************
        'Added switch to determine what dart to draw on the front sleeve
        'based on the body style, length and strap option.
        '***********************************************************
        ' *** 06-27-05
        ' Modified to handle overblouse.
        ' *** 07/06/2007
        ' Changed to handel garment type.
        '
        '***********************************************************
        '04-05-2023 Changed entire routine to handle overblouse
        '           and dressbodice.
        '***********************************************************

        giFBodySide = 0
        ' Both body-side indexes are reset to 0 before any sleeve routine runs, so each drawing
        ' starts from the same side setting.
        giBBodySide = 0

        ' For print, full-screen and save, CADSleeve is reassigned to CAD1 and the sleeve is drawn
        ' onto the main canvas without clearing it. Any routine that draws on CADSleeve directly
        ' then also lands on CAD1.
        If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
            CADSleeve = CAD1
            gActiveCAD = CADSleeve
        Else
            ' In the interactive case the separate sleeve canvas is used and is cleared first, so
            ' a redraw never overlays the previous sleeve.
            gActiveCAD = CADSleeve
            CADSleeve.ClearDrawing()
        End If

        ' Case values are not in numeric order, and each value maps to exactly one branch. A
        ' SleeveStyle with no matching Case draws no sleeve piece, but the sloper and cuff steps
        ' below still run.
        Select Case udtStyle.SleeveStyle
            Case 0
                ' Style 0 gets a bound armhole facing only when FDarts is 11, FNeckline is 20,
                ' BNeckline is 8, or the style name is one of the two listed. For any other
                ' combination nothing is drawn here.
                If udtStyle.FDarts = 11 Or udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                    BoundArmholeFacing()
                Else
                    Select Case udtStyle.StyleName
                        Case "T1102-W", "T1101-W"
                            BoundArmholeFacing()
                        Case Else

                    End Select
                End If
            Case 2 'Fitted sleeve.
                FittedSleeve()
            Case 3 'Darted cap sleeve.
                DartedCapSleeve()
            Case 4 'Petal Sleeve.
                PetalSleeve()
            Case 5 'Bell sleeve.
                BellSleeve()
            Case 26 'Bishop sleeve.
                BishopSleeve()
            Case 6 'Split sleeve.
                SplitSleeve()
            Case 7 'Cap sleeve.
                CapSleeve()
            Case 27 'Hourglass sleeve
                ' The hourglass sleeve has no separate piece in this routine. The blouse or dress
                ' bodice routine is run instead, and any other garment type, including 5, draws
                ' nothing.
                Select Case giGarmentType
                    Case 2 'Blouse
                        DrawBlouse()
                    Case 3 'DressBodice
                        DrawDressBodice()
                    Case 5
                End Select
            Case 31 'Short cap sleeve
                ShortCapSleeve()
            Case 9 'Darted Split sleeve.
                DartedSplitSleeve()
            Case 28 'Half circle sleeve
                HalfCircleSleeve()
            Case 29 'Flange sleeve
                FlangeSleeve()
            Case 30 ' Fit & Flare sleeve
                FitFlareSleeve()
            Case 32 'Two PC Curved Seam Sleeve
                TwoPcCurvedSeamSleeve()
            Case 33 'Three PC Curved Sleeve
                ThreePcCurvedSleeve()
            Case 34 'Flared Gored Sleeve
                FlaredGoredSleeve()
            Case 8 'Puff Sleeve
                PuffSleeve()
            Case 10 'Cowl sleeve.
                CowlSleeve()
            Case 11  'Pleated Sleeve
                PleatedSleeve()
            Case 12  'Circle Sleeve
                CircleSleeve()
            Case 13  'Offset Circle Sleeve
                OffsetCircleSleeve()
            Case 14, 35    'Juliet Sleeve
                JulietSleeve()
            Case 15  'Shirred Sleeve
                ShirredSleeve()
            Case 16
                JacketUpperSleeve()
            Case 18 'Leg O Mutton Sleeve
                LegOMuttonSleeve()
            Case 17
                CoatSleeve()
            Case 20 '20 Oversized Sleeve
                'Oversized Sleeve
                OversizedSleeve()
            Case 19 '19 Lantern Sleeve
                LanternSleeve()
            Case 38  'Stand Out Sleeve
                BoundArmholeFacing()
            Case 41 'Ruched Sleeve
                RuchedSleeve()
            Case 39 'Off Shoulder Sleeve
                OffShoulderSleeve()
            Case 21 'Raglan Sleeve
                ' For the "Warm Up" style, the raglan case draws the whole jacket. Otherwise
                ' RaglanStyle 1, 2 or 3 selects the piece, and any other RaglanStyle value draws
                ' nothing.
                Select Case udtStyle.StyleName
                    Case "Warm Up"
                        DrawJacket()
                    Case Else
                        Select Case udtStyle.RaglanStyle
                            Case 1 'One-Pc
                                RaglanOnePieceSleeve()
                            Case 2 'Two-Pc
                                RaglanTwoPieceSleeve()
                            Case 3 'No-dart
                                RaglanNoDartSleeve()
                        End Select
                End Select


            Case 22 'Smock Sleeve
                ' Smock, gathered and shirred (24) sleeves are all drawn through the garment
                ' routine that matches giGarmentType. Garment type 5 and unlisted types draw
                ' nothing.
                Select Case giGarmentType
                    Case 4 'Jacket
                        DrawJacket()
                    Case 2 'Blouse
                        DrawBlouse()
                    Case 5
                    Case 3 'DressBodice
                        DrawDressBodice()
                End Select

            Case 23 'Gathered Sleeve
                Select Case giGarmentType
                    Case 3 'DressBodice
                        DrawDressBodice()
                    Case 5
                    Case 4 'Jacket
                        DrawJacket()
                    Case 2 'Blouse
                        DrawBlouse()
                End Select
            Case 24 'Shirred Sleeve
                Select Case giGarmentType
                    Case 3 'DressBodice
                        DrawDressBodice()
                    Case 5
                    Case 4 'Jacket
                        DrawJacket()
                    Case 2 'Blouse
                        DrawBlouse()
                End Select
            Case 25 'Ruffle Sleeve
                RuffleSleeve()
            Case 37 'Short Flange Sleeve
                ShortFlangeSleeve()
            Case 36 'Slit Sleeve
                SlitSleeve()
            ' Style 1 chooses an armhole facing by garment type. For types 2, 3, 5 and 7,
            ' FNeckline 20 or BNeckline 8 forces a bound facing before anything else is checked,
            ' and a jacket (4) always gets one. For example, a blouse with FNeckline 10, FDarts 0
            ' and style name "Pinafore Vest" gets no facing at all.
            Case 1
                Select Case giGarmentType
                    Case 2 'Blouse
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            Select Case udtStyle.StyleName
                                Case "T1102-W", "T1101-W", "T1102-M", "T1101-M"
                                    BoundArmholeFacing()
                                Case Else
                                    Select Case udtStyle.FDarts
                                        Case 11
                                            BoundArmholeFacing()
                                        Case Else
                                            If udtStyle.StyleName <> "Pinafore Vest" Then
                                                SheathArmholeFacingFront()
                                            End If
                                    End Select
                            End Select
                        End If
                    Case 3 'DressBodice
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            ' For a dress bodice, ULength 3 always gives the sheath facing.
                            ' ULength 4 gives a bound facing for "T1101-W" or FDarts 11. Any other
                            ' length checks only the style name "T1101-W", so FDarts 11 has no
                            ' effect there.
                            Select Case udtStyle.ULength
                                Case 4
                                    Select Case udtStyle.StyleName
                                        Case "T1101-W"
                                            BoundArmholeFacing()
                                        Case Else
                                            Select Case udtStyle.FDarts
                                                Case 11
                                                    BoundArmholeFacing()
                                                Case Else
                                                    SheathArmholeFacingFront()
                                            End Select
                                    End Select
                                Case 3
                                    SheathArmholeFacingFront()
                                Case Else
                                    Select Case udtStyle.StyleName
                                        Case "T1101-W"
                                            BoundArmholeFacing()
                                        Case Else
                                            SheathArmholeFacingFront()
                                    End Select
                            End Select
                        End If
                    Case 4 'Jacket
                        BoundArmholeFacing()
                    Case 5
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            Select Case udtStyle.StyleName
                                Case "T1101-W"
                                    BoundArmholeFacing()
                                Case Else
                                    SheathArmholeFacingFront()
                            End Select
                        End If
                    Case 7
                        If udtStyle.FNeckline = 20 Or udtStyle.BNeckline = 8 Then
                            BoundArmholeFacing()
                        Else
                            Select Case udtStyle.StyleName
                                Case "T1101-W"
                                    BoundArmholeFacing()
                                Case Else
                                    Select Case udtStyle.FDarts
                                        Case 11
                                            BoundArmholeFacing()
                                        Case Else
                                            SheathArmholeFacingFront()
                                    End Select
                            End Select
                        End If
                End Select
        End Select


        ' The sloper is added only when ShowSloper is on and SleeveStyle is above 1, so styles 0
        ' and 1 never get one. Styles 22, 23, 24 and 27, and raglan for "Warm Up", skip it; these
        ' are the same cases that drew a whole garment above. Any other raglan style still gets
        ' the sloper.
        If Not udtGlobal.ShowSloper Then
            '***************************************************************
            ' 03/14/2007
            ' Do not draw sloper if unchecked.
            '***************************************************************
        Else
            If udtStyle.SleeveStyle > 1 Then
                Select Case udtStyle.SleeveStyle
                    Case 22, 23, 24, 27 'Smock, Gathered, Shirred, Hourglass Sleeve
                        '*********************************************
                        'Do not draw sleeve.
                        '*********************************************
                    Case 21
                        Select Case udtStyle.StyleName
                            Case "Warm Up"
                                '*********************************************
                                'Do not draw sleeve.
                                '*********************************************
                            Case Else
                                SleeveSloper()
                        End Select
                    Case Else
                        SleeveSloper()
                End Select
            End If
        End If
        ' The cuff is drawn after the sleeve and sloper, while gActiveCAD still points at the
        ' sleeve canvas, so it ends up on the same drawing.
        If udtStyle.SleeveCuff > 0 Then
            DrawSleeveCuff()
        End If
        ' Every normal path ends here, so callers find CAD1 active again whichever canvas the
        ' sleeve was drawn on.
        gActiveCAD = CAD1
    End Sub


    ''' <summary>
    ''' Draws the cuff chosen by udtStyle.SleeveCuff and then, independently, the placket chosen by
    ''' udtStyle.SleevePlacket, all on the current gActiveCAD. DrawSleeve calls it only when
    ''' SleeveCuff is above 0, so by that route a placket is drawn only alongside a cuff.
    ''' </summary>
    Friend Sub DrawSleeveCuff()
        Select Case udtStyle.SleeveCuff
            Case 1
                BarrelCuff()
            Case 2
                ' The French cuff is the only cuff here that adds its own facing placket. That
                ' facing is drawn in addition to any placket selected by SleevePlacket below, so
                ' both can appear.
                FrenchCuff()
                FacingPlacket()
            Case 3
                BandCuff()
            Case 4
                WesternCuff()
            Case 5
                FlounceCuff()
            Case 6
                OffsetFlounceCuff()
            Case 7
                '*********************************************
                'Victorian flounce cuff.
                '*********************************************
            Case 8
                RibbingCuff()
            Case 9
                WingCuff()
            Case 10
                HandkerchiefCuff()
            Case 11
                StandOutCuff()
            Case 12
                AngledCuff()
            Case 13
                TabbedCuff()
            Case 14
                MockFrenchCuff()
            Case 15
                PetalCuff()
            Case 16
                RuffleCuff()
            Case 17
                TieCuff()
            Case 18
                PleatedCuff()
            Case 19
                ShirtCuff()
        End Select
        ' Placket value 0 and any unlisted value draw nothing; 1 draws a tailored placket and 2 a
        ' bias placket, whatever cuff was chosen above.
        Select Case udtStyle.SleevePlacket
            Case 0

            Case 1
                TailoredPlacket()
            Case 2
                BiasPlacket()
        End Select
    End Sub

End Module
