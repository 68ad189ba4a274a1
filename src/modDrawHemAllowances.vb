''' <summary>
''' Draws the hem allowances of skirt and dress pattern pieces, plus the raised or faced waistlines
''' and dart legs of some skirt styles, by working out offset endpoints and passing them to drawing
''' helpers such as DrawHemlineSeam, DrawHemlineSeamCurve, DrawDartLeg and AddLineBP. Each routine
''' reads the global style and setting records, fetches the hem allowance through GetHemAllowance
''' when it needs it, and calls GetLayer with a section index before each group of lines. Front
''' pieces measure X from 0, back pieces from -gdBodyWidth, and each back routine mirrors its front
''' twin by swapping the signs of the SeamAll offsets and of gdRAngle. Every routine writes into the
''' same module-level scratch points, so values left by one call are visible to the next.
''' </summary>
Module modDrawHemAllowances
    ''' <summary>
    ''' Starts at -1 and is passed, together with colLayerColor, to every GetLayer call in the
    ''' module; both are module-level, so whatever GetLayer leaves in them carries over into later
    ''' calls.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Color

    ''' <summary>
    ''' Shared hem depth: every hem routine except the two DrawStraightSide routines passes it to
    ''' GetHemAllowance before computing any point, then places each fold line at a hem point's Y
    ''' minus this value.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Written only by the waist routines, from CalcAngle, and always passed to LinePt doubled.
    ''' </summary>
    Dim dAngle As Double
    ''' <summary>
    ''' Scratch points shared by all routines; dpP0 and dpP1 normally carry the two endpoints of one
    ''' draw call and are reassigned before the next, while Int1 and Int2 hold the corners where a
    ''' seam-allowance edge meets a cross fold line.
    ''' </summary>
    Dim dpP0, dpP1, P0, P1, Int1, Int2 As Point2d

    ''' <summary>
    ''' Draws front skirt panel hemline and seam line
    ''' </summary>
    Friend Sub DrawStraightFrontHemline(ByVal FSideHem As Point2d)
        ' HemAllowance is fetched first because every fold-line Y below is derived from it.
        GetHemAllowance(HemAllowance)
        ' Only body-side values 0 and 1 are handled; any other value draws nothing. Case 0 places
        ' the seam allowance at SeamAll less than the side hem X, case 1 at SeamAll more.
        Select Case giFBodySide
            Case 0
                ' Not applies only to SsBoxPleat, so the vertical allowance edge is skipped for
                ' box-pleat styles or for the "Side Placket" style, while the fold line below is
                ' still drawn.
                If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = FSideHem.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                ' Example: SeamAll 0.625, HemAllowance 2, FSideHem (10, 40): the edge runs (9.375,
                ' 40) to (9.375, 38), and this fold line runs from (9.375, 38) to X 0 at the same
                ' Y.
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = 0
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            Case 1
                If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = FSideHem.X + udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X + udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                ' Mirror of case 0: with the same numbers the fold line runs from (10.625, 38) to
                ' (0, 38).
                dpP0.X = FSideHem.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = 0
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select
    End Sub

    ''' <summary>
    ''' Draws back skirt panel hemline and seam line
    ''' </summary>
    Friend Sub DrawStraightBackHemline(ByVal BSideHem As Point2d)
        GetHemAllowance(HemAllowance)
        ' Same layout as the front but ending at X -gdBodyWidth, and for the same body-side value
        ' the SeamAll sign is the opposite of the front's.
        Select Case giBBodySide
            Case 0
                If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BSideHem.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                ' Example: gdBodyWidth 20, BSideHem (-8, 40), SeamAll 0.625, HemAllowance 2: the
                ' fold line runs from (-7.375, 38) to (-20, 38).
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            Case 1
                If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BSideHem.X - udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X - udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                dpP0.X = BSideHem.X - udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select
    End Sub

    ''' <summary>
    ''' Draws straight front princess hemline and seam line
    ''' </summary>
    Friend Sub DrawStraightPrincessFrontHemline(ByVal CfHem As Point2d, ByVal FSideHem As Point2d, ByVal FCenterHem As Point2d)
        GetHemAllowance(HemAllowance)
        ' Index 1 is used for the centre section here and index 7 for the side section further
        ' down.
        GetLayer(iLayerNum, colLayerColor, 1)
        ' The centre section is drawn only when HemShape is not 6 and SkirtWrapShape is
        ' "Straight"; any other wrap shape leaves it empty.
        If udtStyle.HemShape <> 6 Then
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                        dpP0.X = FCenterHem.X - udtSetting.SeamAll
                        dpP0.Y = FCenterHem.Y
                        dpP1.X = FCenterHem.X - udtSetting.SeamAll
                        dpP1.Y = FCenterHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                    ' The fold takes its Y from CfHem, while the vertical edge above takes its Y
                    ' from FCenterHem, so the two hem points may sit at different heights.
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = FCenterHem.X - udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If

        GetLayer(iLayerNum, colLayerColor, 7)
        ' The whole side section is skipped unless CfExtension and TummyAdj are both exactly 0.
        If udtSetting.CfExtension = 0 And udtSetting.TummyAdj = 0 Then
            If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                dpP0.X = FCenterHem.X + udtSetting.SeamAll
                dpP0.Y = FCenterHem.Y
                dpP1.X = FCenterHem.X + udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
            ' The fold spans from the centre seam's allowance edge (+SeamAll) to the side seam's
            ' edge (-SeamAll): with FCenterHem.X 5, FSideHem.X 12 and SeamAll 0.5 it runs from X
            ' 5.5 to 11.5 at FSideHem.Y minus HemAllowance.
            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FSideHem.Y - HemAllowance
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws straight back princess hemline and seam line
    ''' </summary>
    Friend Sub DrawStraightPrincessBackHemline(ByVal CbHem As Point2d, _
                                                ByVal BSideHem As Point2d, _
                                                ByVal BCenterHem As Point2d)
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, 2)
        ' Garment type 8, type 3 and all other types each order and gate the centre-back lines
        ' differently; the side section after this block is shared by all of them.
        Select Case giGarmentType
            Case 8
                If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BCenterHem.X + udtSetting.SeamAll
                    dpP0.Y = BCenterHem.Y
                    dpP1.X = BCenterHem.X + udtSetting.SeamAll
                    dpP1.Y = BCenterHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                ' Unlike the default branch, type 8 takes the fold Y from BSideHem rather than
                ' CbHem.
                dpP0.X = BCenterHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = CbHem.X
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            Case 3
                ' For ULength 1 or 2 the vertical edge follows the usual box-pleat and placket
                ' gate; any other length always draws it.
                Select Case udtStyle.ULength
                    Case 1, 2
                        If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                            dpP0.X = BCenterHem.X + udtSetting.SeamAll
                            dpP0.Y = BCenterHem.Y
                            dpP1.X = BCenterHem.X + udtSetting.SeamAll
                            dpP1.Y = BCenterHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Case Else
                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = BCenterHem.Y
                        dpP1.X = BCenterHem.X + udtSetting.SeamAll
                        dpP1.Y = BCenterHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
            Case Else
                ' The default branch draws the fold line before its gated vertical edge; the lines
                ' are the same as in the type-3 branches, only the order differs.
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - HemAllowance
                dpP1.X = BCenterHem.X + udtSetting.SeamAll
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BCenterHem.X + udtSetting.SeamAll
                    dpP0.Y = BCenterHem.Y
                    dpP1.X = BCenterHem.X + udtSetting.SeamAll
                    dpP1.Y = BCenterHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select
        ' Index 8 covers the side section, which exists only when CbExtension is 0.
        GetLayer(iLayerNum, colLayerColor, 8)

        If udtSetting.CbExtension = 0 Then
            If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                ' Both ends of this centre edge take their Y from BSideHem, not from BCenterHem.
                dpP0.X = BCenterHem.X - udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BCenterHem.X - udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
            dpP0.X = BCenterHem.X - udtSetting.SeamAll
            dpP0.Y = BSideHem.Y - HemAllowance
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            If Not udtStyle.SsBoxPleat And udtStyleText.UStyle <> "Side Placket" Then
                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BSideHem.X + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws straight front princess panel hemline and seam line
    ''' </summary>
    Friend Sub DrawStraightPrincessPanelFrontHemline(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, _
                                                     ByVal FPanelHem As Point2d, ByVal FSideHem As Point2d)
        GetHemAllowance(HemAllowance)
        ' Three sections follow with indices 1, 7 and 5; here only SsBoxPleat suppresses the
        ' vertical edges, and the "Side Placket" style does not.
        GetLayer(iLayerNum, colLayerColor, 1)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = FCenterHem.X - udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X - udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y - HemAllowance
        dpP1.X = FCenterHem.X - udtSetting.SeamAll
        dpP1.Y = CfHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, 7)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        dpP0.X = FCenterHem.X + udtSetting.SeamAll
        ' The middle fold takes its Y from FPanelHem and runs between the centre seam's +SeamAll
        ' edge and the panel seam's -SeamAll edge.
        dpP0.Y = FPanelHem.Y - HemAllowance
        dpP1.X = FPanelHem.X - udtSetting.SeamAll
        dpP1.Y = FPanelHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = FPanelHem.X - udtSetting.SeamAll
            dpP0.Y = FPanelHem.Y
            dpP1.X = FPanelHem.X - udtSetting.SeamAll
            dpP1.Y = FPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        ' Short stub on the fold line from the allowance edge back to the seam X itself: with
        ' FPanelHem.X 8 and SeamAll 0.5 it runs from X 7.5 to 8.
        dpP0.X = FPanelHem.X - udtSetting.SeamAll
        dpP0.Y = FPanelHem.Y - HemAllowance
        dpP1.X = FPanelHem.X
        dpP1.Y = FPanelHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, 5)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = FPanelHem.X + udtSetting.SeamAll
            dpP0.Y = FPanelHem.Y
            dpP1.X = FPanelHem.X + udtSetting.SeamAll
            dpP1.Y = FPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        dpP0.X = FPanelHem.X + udtSetting.SeamAll
        ' The outer fold starts at the panel seam's +SeamAll edge but takes its Y from FSideHem.
        dpP0.Y = FSideHem.Y - HemAllowance
        dpP1.X = FSideHem.X - udtSetting.SeamAll
        dpP1.Y = FSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = FSideHem.X - udtSetting.SeamAll
            dpP0.Y = FSideHem.Y
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        ' A matching stub closes the fold from FSideHem.X - SeamAll out to FSideHem.X.
        dpP0.X = FSideHem.X - udtSetting.SeamAll
        dpP0.Y = FSideHem.Y - HemAllowance
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Draws straight back princess panel hemline and seam line
    ''' </summary>
    Friend Sub DrawStraightPrincessPanelBackHemline(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, _
                                                     ByVal BPanelHem As Point2d, ByVal BSideHem As Point2d)
        GetHemAllowance(HemAllowance)
        ' Indices 2, 8 and 6 mirror the front's 1, 7 and 5; the centre-back fold is drawn ungated,
        ' before its gated vertical edge.
        GetLayer(iLayerNum, colLayerColor, 2)

        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y - HemAllowance
        dpP1.X = BCenterHem.X + udtSetting.SeamAll
        dpP1.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = BCenterHem.X + udtSetting.SeamAll
            dpP0.Y = BCenterHem.Y
            dpP1.X = BCenterHem.X + udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        GetLayer(iLayerNum, colLayerColor, 8)
        ' Both vertical edges of this middle section share one gate and take their Y from
        ' BPanelHem.
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = BCenterHem.X - udtSetting.SeamAll
            dpP0.Y = BPanelHem.Y
            dpP1.X = BCenterHem.X - udtSetting.SeamAll
            dpP1.Y = BPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BPanelHem.X + udtSetting.SeamAll
            dpP0.Y = BPanelHem.Y
            dpP1.X = BPanelHem.X + udtSetting.SeamAll
            dpP1.Y = BPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        dpP0.X = BCenterHem.X - udtSetting.SeamAll
        dpP0.Y = BPanelHem.Y - HemAllowance
        dpP1.X = BPanelHem.X + udtSetting.SeamAll
        dpP1.Y = BPanelHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, 6)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = BPanelHem.X - udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BPanelHem.X - udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        ' The outer fold runs from BPanelHem.X - SeamAll to BSideHem.X + SeamAll at BSideHem.Y
        ' minus HemAllowance.
        dpP0.X = BPanelHem.X - udtSetting.SeamAll
        dpP0.Y = BSideHem.Y - HemAllowance
        dpP1.X = BSideHem.X + udtSetting.SeamAll
        dpP1.Y = BSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        If Not udtStyle.SsBoxPleat Then
            dpP0.X = BSideHem.X + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Draws flared front gathered hemline and seam line
    ''' </summary>
    Friend Sub DrawFlaredFrontHemline(ByVal SideHip As Point2d, ByVal SideHem As Point2d, _
                                        ByVal CenterHem As Point2d)
        GetHemAllowance(HemAllowance)
        ' The side seam is slanted here, so its allowance corners come from Locate and LinePt
        ' instead of an X shift: P0 starts at the hem end and P1 at the hip end, with opposite
        ' gdRAngle signs.
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        ' Int1 is located along P0→P1 by a negative HemAllowance, and the segment P0–Int1 forms
        ' the slanted allowance edge across the hem depth.
        Locate(P0, P1, -HemAllowance, Int1)
        DrawHemlineSeam(P0, Int1)
        ' The curve's horizontal pair starts SeamAll past the centre and ends 0.25 before it, with
        ' Int1 as the third point: with CenterHem (0, 40), SeamAll 0.5 and HemAllowance 2 it gets
        ' (0.5, 38) and (-0.25, 38).
        dpP0.X = CenterHem.X + udtSetting.SeamAll
        dpP0.Y = CenterHem.Y - HemAllowance
        dpP1.X = CenterHem.X - 0.25
        dpP1.Y = CenterHem.Y - HemAllowance
        DrawHemlineSeamCurve(dpP0, dpP1, Int1)
        ' Only "Culottes" adds a vertical centre edge; other style names get just the curve.
        Select Case udtStyle.StyleName
            Case "Culottes"
                dpP0.X = CenterHem.X + udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X + udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select
    End Sub

    ''' <summary>
    ''' Draws flared back gathered hemline and seam line
    ''' </summary>
    Friend Sub DrawFlaredBackHemline(ByVal SideHip As Point2d, ByVal SideHem As Point2d, _
                                            ByVal CenterHem As Point2d)
        GetHemAllowance(HemAllowance)
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        ' The gdRAngle signs are the reverse of the front routine's, mirroring the corner
        ' construction onto the back.
        LinePt(SideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int1)
        DrawHemlineSeam(P0, Int1)
        ' UClosure 4 is tested before StyleName: it and "Culottes" both draw a centre edge at
        ' CenterHem.X - SeamAll and start the curve there, while all other styles start the curve
        ' at CenterHem.X with no edge.
        Select Case udtStyle.UClosure
            Case 4
                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X - udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y - HemAllowance
                ' The curve's second point lies 0.25 past the centre in +X, the mirror of the
                ' front's -0.25.
                dpP1.X = CenterHem.X + 0.25
                dpP1.Y = CenterHem.Y - HemAllowance
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)
            Case Else
                Select Case udtStyle.StyleName
                    Case "Culottes"
                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y
                        dpP1.X = CenterHem.X - udtSetting.SeamAll
                        dpP1.Y = CenterHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y - HemAllowance
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                    Case Else
                        dpP0.X = CenterHem.X
                        dpP0.Y = CenterHem.Y - HemAllowance
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws Sheath Flared Front Hemline
    ''' </summary>
    Friend Sub DrawSheathFlaredFrontHemline(ByVal FArmDepth As Point2d, ByVal SideHem As Point2d, ByVal FinLength As Double)
        GetHemAllowance(HemAllowance)
        ' Only body-side values 0 and 1 are handled; the ArcPt, P2 and P3 locals are declared
        ' separately in each case.
        Select Case giFBodySide
            Case 0
                Dim ArcPt As Point2d
                Dim P2 As Point2d
                Dim P3 As Point2d
                ' A horizontal reference from X 0 to -3 at FinLength minus CfExtension is handed
                ' with SideHem and HemAllowance to LocatePtArc; with FinLength 40 and CfExtension
                ' 1 it lies at Y 39.
                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = -3
                dpP1.Y = FinLength - udtSetting.CfExtension
                LocatePtArc(SideHem, dpP1, dpP0, HemAllowance, ArcPt)
                ' ArcPt is then rebuilt by LinePt from SideHem with -gdRAngle; case 1 uses
                ' +gdRAngle and X 3 instead.
                LinePt(SideHem, ArcPt, HemAllowance, -gdRAngle, ArcPt)
                Locate(FArmDepth, SideHem, udtSetting.SeamAll, P2)
                Locate(SideHem, FArmDepth, udtSetting.SeamAll, P3)
                ' FArmDepth and SideHem are overwritten with the LinePt results; both are ByVal,
                ' so the caller's variables stay unchanged.
                LinePt(FArmDepth, P2, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                LinePt(SideHem, P3, udtSetting.SeamAll, gdRAngle, SideHem)
                ' P2 is located from the moved SideHem toward the moved FArmDepth, so both ends
                ' must be shifted before this call.
                Locate(SideHem, FArmDepth, -HemAllowance, P2)
                DrawHemlineSeam(SideHem, P2)
                ' The fold pair sits HemAllowance below the reference: with HemAllowance 2 in the
                ' example above it lies at Y 37. The curve ends at ArcPt, which DrawHemline then
                ' joins to P2.
                dpP0.X = 0
                dpP0.Y = FinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = -3
                dpP1.Y = FinLength - HemAllowance - udtSetting.CfExtension
                DrawHemlineSeamCurve(dpP0, dpP1, ArcPt)
                DrawHemline(ArcPt, P2)
            Case 1
                Dim ArcPt As Point2d
                Dim P2 As Point2d
                Dim P3 As Point2d
                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension
                ' Case 1 mirrors case 0 with the reference running toward X 3 and all angle signs
                ' reversed.
                dpP1.X = 3
                dpP1.Y = FinLength - udtSetting.CfExtension
                LocatePtArc(SideHem, dpP1, dpP0, HemAllowance, ArcPt)
                LinePt(SideHem, ArcPt, HemAllowance, gdRAngle, ArcPt)
                Locate(FArmDepth, SideHem, udtSetting.SeamAll, P2)
                Locate(SideHem, FArmDepth, udtSetting.SeamAll, P3)
                LinePt(FArmDepth, P2, udtSetting.SeamAll, gdRAngle, FArmDepth)
                LinePt(SideHem, P3, udtSetting.SeamAll, -gdRAngle, SideHem)
                Locate(SideHem, FArmDepth, -HemAllowance, P2)
                DrawHemlineSeam(SideHem, P2)
                dpP0.X = 0
                dpP0.Y = FinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = 3
                dpP1.Y = FinLength - HemAllowance - udtSetting.CfExtension
                DrawHemlineSeamCurve(dpP0, dpP1, ArcPt)
                DrawHemline(ArcPt, P2)
        End Select
    End Sub

    ''' <summary>
    ''' Draws Sheath Flared Back Hemline
    ''' </summary>
    Friend Sub DrawSheathFlaredBackHemline(ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d, ByVal FinLength As Double)
        GetHemAllowance(HemAllowance)
        Select Case giBBodySide
            Case 0
                Dim ArcPt As Point2d
                Dim P2 As Point2d
                Dim P3 As Point2d
                ' The back reference starts at X -gdBodyWidth and uses CbExtension; with
                ' gdBodyWidth 20, case 0 runs to X -17 and case 1 to X -23.
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth - 3.0)
                dpP1.Y = FinLength - udtSetting.CbExtension
                LocatePtArc(BSideHem, dpP1, dpP0, HemAllowance, ArcPt)
                ' Angle signs here are the reverse of the front sheath routine's for the same
                ' body-side value.
                LinePt(BSideHem, ArcPt, HemAllowance, gdRAngle, ArcPt)
                Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P2)
                Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P3)
                LinePt(BArmDepth, P2, udtSetting.SeamAll, gdRAngle, BArmDepth)
                LinePt(BSideHem, P3, udtSetting.SeamAll, -gdRAngle, BSideHem)
                Locate(BSideHem, BArmDepth, -HemAllowance, P2)
                DrawHemlineSeam(BSideHem, P2)
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - HemAllowance - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth - 3.0)
                dpP1.Y = FinLength - HemAllowance - udtSetting.CbExtension
                DrawHemlineSeamCurve(dpP0, dpP1, ArcPt)
                DrawHemline(ArcPt, P2)
            Case 1
                Dim ArcPt As Point2d
                Dim P2 As Point2d
                Dim P3 As Point2d
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth + 3.0)
                dpP1.Y = FinLength - udtSetting.CbExtension
                LocatePtArc(BSideHem, dpP1, dpP0, HemAllowance, ArcPt)
                LinePt(BSideHem, ArcPt, HemAllowance, -gdRAngle, ArcPt)
                Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P2)
                Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P3)
                LinePt(BArmDepth, P2, udtSetting.SeamAll, -gdRAngle, BArmDepth)
                LinePt(BSideHem, P3, udtSetting.SeamAll, gdRAngle, BSideHem)
                Locate(BSideHem, BArmDepth, -HemAllowance, P2)
                DrawHemlineSeam(BSideHem, P2)
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - HemAllowance - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth + 3.0)
                dpP1.Y = FinLength - HemAllowance - udtSetting.CbExtension
                DrawHemlineSeamCurve(dpP0, dpP1, ArcPt)
                DrawHemline(ArcPt, P2)
        End Select
    End Sub

    ''' <summary>
    ''' Draws Flared Gored Skirt Front Hemline
    ''' </summary>
    ''' <remarks>For gored skirt hemlines</remarks>
    Friend Sub DrawFlaredGoredFrontHemline(ByRef CfHem As Point2d, ByRef CenterHip As Point2d, _
                                           ByRef SideFrontHip As Point2d, ByRef SideHip As Point2d, _
                                           ByRef CenterHem As Point2d, ByRef SideFrontHem As Point2d, _
                                           ByRef SideHem As Point2d)
        Dim CornerPt As Point2d
        Dim HipPt As Point2d
        Dim HemPt As Point2d
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, 1)

        ' HemPt and HipPt are allowance corners built from each end of the slanted centre seam;
        ' CornerPt is located from them by a negative HemAllowance, and its Y is overwritten
        ' further down.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, HemPt)
        LinePt(CenterHem, HemPt, udtSetting.SeamAll, gdRAngle, HemPt)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, HipPt)
        LinePt(CenterHip, HipPt, udtSetting.SeamAll, -gdRAngle, HipPt)
        Locate(HemPt, HipPt, -HemAllowance, CornerPt)
        Select Case giGarmentType
            Case 8
                ' Only garment type 8 with exactly 2 gores gets a slanted centre edge. dpP0 sits
                ' at X 0, 10 beyond CfHem.Y, as Locate's second point, and P0 lies HemAllowance
                ' from the allowance point dpP1.
                If udtStyle.NumGores = 2 Then
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y + 10
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y
                    Locate(dpP1, dpP0, -HemAllowance, P0)
                    'Straight LeftMid to CB 
                    If udtStyle.SkirtWrapShape = 1 Then
                        DrawHemlineSeam(dpP1, P0)
                    End If
                Else
                    ' Other gore counts and garment types put P0 straight above the centre-front
                    ' hem: with CfHem (0, 40) and HemAllowance 2 it is (0, 38).
                    P0.X = CfHem.X
                    P0.Y = CfHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CfHem.X
                P0.Y = CfHem.Y - HemAllowance
        End Select
        ' CornerPt is lifted to P0's Y so that the fold line from P0 to CornerPt is horizontal and
        ' the centre seam edge ends on it.
        CornerPt.Y = P0.Y
        'Straight Cf Center Hemline
        If udtStyle.SkirtWrapShape = 1 Then
            DrawHemlineSeam(HemPt, CornerPt)
        End If
        If udtStyle.SkirtWrapShape = 1 Then
            DrawHemlineSeam(P0, CornerPt)
        End If

        GetLayer(iLayerNum, colLayerColor, 7)
        ' The side section runs only when CfExtension is 0; HemPt and HipPt are reused for each
        ' seam here.
        If udtSetting.CfExtension = 0 Then
            Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, HemPt)
            LinePt(SideFrontHem, HemPt, udtSetting.SeamAll, -gdRAngle, HemPt)
            Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, HipPt)
            LinePt(SideFrontHip, HipPt, udtSetting.SeamAll, gdRAngle, HipPt)
            Locate(HemPt, HipPt, -HemAllowance, Int1)
            ' Int1 and Int2 are set to CornerPt.Y from the centre section, so the cross fold
            ' Int1–Int2 is horizontal and level with the centre fold; this depends on the centre
            ' section running first.
            Int1.Y = CornerPt.Y
            DrawHemlineSeam(HemPt, Int1)
            Locate(SideHem, SideHip, udtSetting.SeamAll, HemPt)
            LinePt(SideHem, HemPt, udtSetting.SeamAll, gdRAngle, HemPt)
            Locate(SideHip, SideHem, udtSetting.SeamAll, HipPt)
            LinePt(SideHip, HipPt, udtSetting.SeamAll, -gdRAngle, HipPt)
            Locate(HemPt, HipPt, -HemAllowance, Int2)
            Int2.Y = CornerPt.Y
            DrawHemlineSeam(HemPt, Int2)
            DrawHemlineSeam(Int1, Int2)
        End If
    End Sub

    ''' <summary>
    ''' Draws Flared Gored Skirt Back Hemline
    ''' </summary>
    ''' <remarks>For gored skirt hemlines</remarks>
    Friend Sub DrawFlaredGoredBackHemline(ByRef CbHem As Point2d, ByRef CenterHip As Point2d, _
                                          ByRef SideBackHip As Point2d, ByRef SideHip As Point2d, _
                                          ByRef CenterHem As Point2d, ByRef SideBackHem As Point2d, _
                                          ByRef SideHem As Point2d)
        Dim CornerPt As Point2d
        Dim HipPt As Point2d
        Dim HemPt As Point2d
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, 2)
        ' Gdangle signs are the reverse of the front gored routine's throughout, mirroring each
        ' corner onto the back.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, HemPt)
        LinePt(CenterHem, HemPt, udtSetting.SeamAll, -gdRAngle, HemPt)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, HipPt)
        LinePt(CenterHip, HipPt, udtSetting.SeamAll, gdRAngle, HipPt)
        Locate(HemPt, HipPt, -HemAllowance, CornerPt)
        Select Case giGarmentType
            Case 8
                ' The back takes the slanted centre edge for 2 or 4 gores and always draws it,
                ' with no SkirtWrapShape check.
                If udtStyle.NumGores = 2 Or udtStyle.NumGores = 4 Then
                    'Straight LeftMid to CB 
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CbHem.Y + 10
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y
                    Locate(dpP1, dpP0, -HemAllowance, P0)
                    DrawHemlineSeam(dpP1, P0)
                Else
                    P0.X = CbHem.X
                    P0.Y = CbHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CbHem.X
                P0.Y = CbHem.Y - HemAllowance
        End Select
        CornerPt.Y = P0.Y
        ' Unlike the front, the centre seam edge and the centre fold are drawn for every wrap
        ' shape.
        DrawHemlineSeam(HemPt, CornerPt)
        DrawHemlineSeam(P0, CornerPt)

        GetLayer(iLayerNum, colLayerColor, 8)
        If udtSetting.CbExtension = 0 Then
            Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, HemPt)
            LinePt(SideBackHem, HemPt, udtSetting.SeamAll, gdRAngle, HemPt)
            Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, HipPt)
            LinePt(SideBackHip, HipPt, udtSetting.SeamAll, -gdRAngle, HipPt)
            Locate(HemPt, HipPt, -HemAllowance, Int1)
            ' As in the front, both cross-fold corners are levelled to CornerPt.Y from the centre
            ' section.
            Int1.Y = CornerPt.Y
            DrawHemlineSeam(HemPt, Int1)
            Locate(SideHem, SideHip, udtSetting.SeamAll, HemPt)
            LinePt(SideHem, HemPt, udtSetting.SeamAll, -gdRAngle, HemPt)
            Locate(SideHip, SideHem, udtSetting.SeamAll, HipPt)
            LinePt(SideHip, HipPt, udtSetting.SeamAll, gdRAngle, HipPt)
            Locate(HemPt, HipPt, -HemAllowance, Int2)
            Int2.Y = CornerPt.Y
            DrawHemlineSeam(HemPt, Int2)
            DrawHemlineSeam(Int1, Int2)
        End If
    End Sub

    ''' <summary>
    ''' Draws Flared Princess Panel Front Hemline
    ''' </summary>
    Friend Sub DrawFlaredPrincessPanelFrontHemline(ByVal CfHem As Point2d, ByVal CenterHip As Point2d, _
                                                   ByVal SideFrontHip As Point2d, ByVal SideHip As Point2d, _
                                                   ByVal PanelHip As Point2d, ByVal CenterHem As Point2d, _
                                                   ByVal SideFrontHem As Point2d, ByVal SideHem As Point2d, _
                                                   ByVal PanelHem As Point2d, ByVal SidePanelHem As Point2d)
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, 1)
        ' Centre seam corners are built as in the flared routines, then Int1's Y is forced to
        ' CfHem.Y minus HemAllowance so it lies on the centre-front fold line.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        LinePt(CenterHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        LinePt(CenterHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int1)
        Int1.Y = CfHem.Y - HemAllowance
        ' The seam edge is drawn before P0 is reassigned, because P0 is reused as the start of the
        ' centre fold at (CfHem.X, CfHem.Y - HemAllowance).
        DrawHemlineSeam(P0, Int1)
        P0.X = CfHem.X
        P0.Y = CfHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)

        GetLayer(iLayerNum, colLayerColor, 7)
        ' Section 7 builds corners on the side-front seam (Int1) and the panel seam (Int2);
        ' neither Y is forced here, so the cross fold follows their computed positions.
        Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, P0)
        LinePt(SideFrontHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, P1)
        LinePt(SideFrontHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int1)
        DrawHemlineSeam(P0, Int1)

        Locate(PanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(PanelHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(PanelHip, PanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int2)
        DrawHemlineSeam(P0, Int2)

        DrawHemlineSeam(Int1, Int2)

        GetLayer(iLayerNum, colLayerColor, 5)
        ' Section 5 reuses Int1 for the corner of the side-panel seam, which shares PanelHip with
        ' the panel seam above.
        Locate(SidePanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(SidePanelHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(PanelHip, SidePanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int1)
        DrawHemlineSeam(P0, Int1)

        ' The side seam's hem-end corner is a plain X shift of SeamAll rather than a Locate/LinePt
        ' pair; P1 from the hip end only steers the first Locate.
        P0.X = SideHem.X - udtSetting.SeamAll
        P0.Y = SideHem.Y
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int2)
        ' Int2 is then pushed 0.25 past P0 in -X, re-located HemAllowance from P0 toward that
        ' point, and finally levelled to Int1.Y so the last cross fold is horizontal.
        Int2.X = P0.X - 0.25
        Locate(P0, Int2, HemAllowance, Int2)
        Int2.Y = Int1.Y
        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)
    End Sub

    ''' <summary>
    ''' Draws Flared Gored Princess Panel Skirt Back Hemline
    ''' </summary>
    ''' <remarks>For panels skirt</remarks>
    Friend Sub DrawFlaredPrincessPanelBackHemline(ByVal CbHem As Point2d, ByVal CenterHip As Point2d, _
                                                  ByVal SideBackHip As Point2d, ByVal SideHip As Point2d, _
                                                  ByVal PanelHip As Point2d, ByVal CenterHem As Point2d, _
                                                  ByVal SideBackHem As Point2d, ByVal SideHem As Point2d, _
                                                  ByVal PanelHem As Point2d, ByVal SidePanelHem As Point2d)
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, 2)
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        LinePt(CenterHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        LinePt(CenterHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int1)
        ' Mirrors the front: Int1 is forced onto the centre-back fold line at CbHem.Y minus
        ' HemAllowance.
        Int1.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)
        P0.X = CbHem.X
        P0.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)

        GetLayer(iLayerNum, colLayerColor, 8)
        Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, P0)
        LinePt(SideBackHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, P1)
        LinePt(SideBackHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int1)
        DrawHemlineSeam(P0, Int1)

        Locate(PanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(PanelHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(PanelHip, PanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int2)
        ' Unlike the front, the panel corner here is levelled to Int1.Y, so the cross fold drawn
        ' next is horizontal.
        Int2.Y = Int1.Y
        DrawHemlineSeam(P0, Int2)

        DrawHemlineSeam(Int1, Int2)

        GetLayer(iLayerNum, colLayerColor, 6)
        Locate(SidePanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(SidePanelHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(PanelHip, SidePanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int1)
        DrawHemlineSeam(P0, Int1)

        P0.X = SideHem.X + udtSetting.SeamAll
        P0.Y = SideHem.Y
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, -HemAllowance, Int2)
        ' The side corner is nudged 0.25 in +X, the mirror of the front's -0.25.
        Int2.X = P0.X + 0.25
        Locate(P0, Int2, HemAllowance, Int2)
        Int2.Y = Int1.Y
        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)

    End Sub

    ''' <summary>
    ''' Draws High Waist Skirt Front Dart Legs
    ''' </summary>
    Friend Sub DrawSkirtFrontHighWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                        ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, _
                                         ByVal LeftBot As Point2d)
        ' The raised waist sits a fixed 2.5 above the waist points.
        Dim WaistOffset As Double = 2.5  'Constant for waistline
        'Left Dart Leg
        Locate(FSideWaist, LeftBot, WaistOffset, P0)
        dpP1.X = FSideWaist.X + WaistOffset
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, WaistOffset, dAngle * 2, P1)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y + WaistOffset
        dpP1.X = LDart1.X
        dpP1.Y = CfWaistPt.Y + WaistOffset
        ' P1 is refined by LocatePtArc with 0.25 against a horizontal line at CfWaistPt.Y + 2.5
        ' running from X 0 to LDart1.X, and the arc through those points plus the side line to P1
        ' go to AddArcBP and AddLineBP.
        LocatePtArc(P1, dpP1, dpP0, 0.25, P1)
        AddArcBP(dpP0, dpP1, P1)
        AddLineBP(FSideWaist, P1)

        ' Only P0.X is used from here on: both dart legs meet at (P0.X, CfWaistPt.Y + 2.5).
        P0 = LocateMid1(RDart1, LDart1)

        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y + WaistOffset
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y + WaistOffset
        DrawDartLeg(LDart1, dpP0)

        ' The dart centre line runs from LFDartLength below the waist up to the raised line: with
        ' CfWaistPt.Y 30 and LFDartLength 4 it spans Y 26 to 32.5.
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = CfWaistPt.Y + WaistOffset
        DrawDartLeg(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Draws High Waist Skirt Back Dart Legs
    ''' </summary>
    Friend Sub DrawSkirtBackHighWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                    ByVal CbWaistPt As Point2d, ByVal BSideWaist As Point2d, _
                                    ByVal LeftBot As Point2d)
        Dim WaistOffset As Double = 2.5  'Constant for waistline
        'Left Dart Leg
        Locate(BSideWaist, LeftBot, WaistOffset, P0)
        dpP1.X = dpP0.X - WaistOffset
        dpP1.Y = BSideWaist.Y
        dAngle = CalcAngle(BSideWaist, P0, dpP1)
        LinePt(BSideWaist, P0, WaistOffset, dAngle * 2, P1)
        ' The arc reference for the back runs from CbWaistPt.X to LDart1.X at CbWaistPt.Y + 2.5.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + WaistOffset
        dpP1.X = LDart1.X
        dpP1.Y = CbWaistPt.Y + WaistOffset
        LocatePtArc(P1, dpP1, dpP0, 0.25, P1)
        AddArcBP(dpP0, dpP1, P1)
        AddLineBP(BSideWaist, P1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + WaistOffset
        ' LClosure 4 joins the raised point to CbWaistPt with AddLineBP; any other closure uses
        ' DrawCB and, when SeamAll is positive, extends the line SeamAll beyond the raised point:
        ' with CbWaistPt.Y 30 and SeamAll 0.625 the extension runs from 32.5 to 33.125.
        Select Case udtStyle.LClosure
            Case 4
                AddLineBP(dpP0, CbWaistPt)
            Case Else
                DrawCB(dpP0, CbWaistPt)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y + WaistOffset
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + WaistOffset + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If
        End Select

        P0 = LocateMid1(RDart1, LDart1)
        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y + WaistOffset
        DrawDartLeg(RDart1, dpP0)
        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y + WaistOffset
        DrawDartLeg(LDart1, dpP0)

        ' The back high-waist dart centre line is sized from LFDartLength, the same setting as the
        ' front.
        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + WaistOffset
        DrawDartLeg(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Draws a waistband-height waist line and up to three front darts; the raise equals
    ''' udtSetting.WaistbandWidth, and the waist is straight rather than arced.
    ''' </summary>
    Friend Sub DrawSkirtFrontFacedWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                        ByVal RDart2 As Point2d, ByVal LDart2 As Point2d, _
                                        ByVal RDart3 As Point2d, ByVal LDart3 As Point2d, _
                                        ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, _
                                        ByVal LeftBot As Point2d)
        Dim WaistOffset As Double = udtSetting.WaistbandWidth
        'Left Dart Leg
        Locate(FSideWaist, LeftBot, WaistOffset, P0)
        dpP1.X = dpP0.X - WaistOffset
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)
        LinePt(FSideWaist, P0, WaistOffset, dAngle * 2, P1)
        ' P1's Y is forced to the raised level so the line from X 0 to P1 is horizontal; only P1.X
        ' comes from LinePt.
        P1.Y = CfWaistPt.Y + WaistOffset
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y + WaistOffset
        AddLineBP(dpP0, P1)
        AddLineBP(FSideWaist, P1)

        ' HemlineSweep 2 omits the first dart entirely.
        If udtStyle.HemlineSweep <> 2 Then
            P0 = LocateMid1(RDart1, LDart1)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(RDart1, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(LDart1, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(dpP0, dpP1)
        End If

        ' The second dart is drawn alone only when LStyle is not 12 and there are exactly 2 front
        ' darts; with 3 darts the block below draws the second and third regardless of LStyle, and
        ' any other count leaves only the first.
        If udtStyle.LStyle <> 12 Then
            If udtStyle.NumFWaistDarts = 2 Then
                LocateMid(RDart2, LDart2, P0)
                dpP0.X = P0.X
                dpP0.Y = CfWaistPt.Y + WaistOffset
                DrawDartLeg(RDart2, dpP0)
                dpP0.X = P0.X
                dpP0.Y = CfWaistPt.Y + WaistOffset
                DrawDartLeg(LDart2, dpP0)

                dpP0.X = P0.X
                dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
                dpP1.X = P0.X
                dpP1.Y = CfWaistPt.Y + WaistOffset
                DrawDartLeg(dpP0, dpP1)
            End If
        End If

        'Center Dart
        If udtStyle.NumFWaistDarts = 3 Then
            ' The 3-dart case repeats the second dart's legs and centre line, then builds the
            ' third from RDart3 and LDart3 in the same way.
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(LDart2, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(dpP0, dpP1)
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(LDart3, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + WaistOffset
            DrawDartLeg(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of the faced waist: it raises by WaistbandWidth, handles LClosure like the
    ''' back high waist, and sizes darts from LBDartLength and NumBWaistDarts.
    ''' </summary>
    Friend Sub DrawSkirtBackFacedWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, _
                                        ByVal RDart2 As Point2d, ByVal LDart2 As Point2d, _
                                        ByVal RDart3 As Point2d, ByVal LDart3 As Point2d, _
                                        ByVal CbWaistPt As Point2d, ByVal BSideWaist As Point2d, _
                                        ByVal LeftBot As Point2d)
        Dim WaistOffset As Double = udtSetting.WaistbandWidth
        'Left Dart Leg
        Locate(BSideWaist, LeftBot, WaistOffset, P0)
        dpP1.X = dpP0.X - WaistOffset
        dpP1.Y = BSideWaist.Y
        dAngle = CalcAngle(BSideWaist, P0, dpP1)
        LinePt(BSideWaist, P0, WaistOffset, dAngle * 2, P1)
        ' As on the front, P1 is levelled to the raised waist so the line from CbWaistPt.X to P1
        ' is horizontal.
        P1.Y = CbWaistPt.Y + WaistOffset
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + WaistOffset
        AddLineBP(dpP0, P1)
        AddLineBP(BSideWaist, P1)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + WaistOffset
        Select Case udtStyle.LClosure
            Case 4
                AddLineBP(dpP0, CbWaistPt)
            Case Else
                DrawCB(dpP0, CbWaistPt)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y + WaistOffset
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + WaistOffset + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If
        End Select

        If udtStyle.HemlineSweep <> 2 Then
            P0 = LocateMid1(RDart1, LDart1)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(RDart1, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(LDart1, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(dpP0, dpP1)
        End If

        If udtStyle.LStyle <> 12 Then
            ' Same rule as the front: the lone second dart needs LStyle other than 12 and exactly
            ' 2 back darts.
            If udtStyle.NumBWaistDarts = 2 Then
                LocateMid(RDart2, LDart2, P0)
                dpP0.X = P0.X
                dpP0.Y = CbWaistPt.Y + WaistOffset
                DrawDartLeg(RDart2, dpP0)
                dpP0.X = P0.X
                dpP0.Y = CbWaistPt.Y + WaistOffset
                DrawDartLeg(LDart2, dpP0)

                dpP0.X = P0.X
                dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
                dpP1.X = P0.X
                dpP1.Y = CbWaistPt.Y + WaistOffset
                DrawDartLeg(dpP0, dpP1)
            End If
        End If

        'Center Dart
        If udtStyle.NumBWaistDarts = 3 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(LDart2, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(dpP0, dpP1)
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(LDart3, dpP0)

            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + WaistOffset
            DrawDartLeg(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Draws Recessed and Extended Front Hemlines for Straight Skirts with sweep offset.
    ''' </summary>
    ''' <remarks>Subroutine for Straight Side Skirt Hemline Sweep Offset</remarks>
    Friend Sub DrawStraightSideFrontHemline(ByRef SidePt As Double, ByRef FSideHip As Point2d, ByRef FinLength As Double)
        ' These side-sweep routines use udtSetting.HemWidth as the hem depth and never call
        ' GetHemAllowance. The recessed hem (index 1) runs from the side point's -SeamAll edge to
        ' X 0.
        GetLayer(iLayerNum, colLayerColor, 1)
        'Draw Recessed Hemline
        dpP0.X = SidePt - udtSetting.SeamAll
        ' Example: SidePt 10, SeamAll 0.5, FinLength 40, HemWidth 2: the edge runs (9.5, 40) to
        ' (9.5, 38) and the fold runs (9.5, 38) to (0, 38).
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = 0
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, 7)
        'Draw Extended Hemline
        Dim dFSideHipX As Double
        ' With sweep 3 the fold end moves 0.85 and the hip point 1.0 in +X: FSideHip.X 12 gives
        ' dFSideHipX 12.85 and FSideHip.X 13, so the last edge slants 0.15 across the hem depth.
        If udtStyle.HemlineSweep = 3 Then
            dFSideHipX = FSideHip.X + 0.85
            ' FSideHip is ByRef, so the caller's point moves by 1.0; each further call with sweep
            ' 3 moves it again.
            FSideHip.X = FSideHip.X + 1.0
        Else
            dFSideHipX = FSideHip.X
        End If
        ' The extended hem (index 7) mirrors the recessed one at SidePt + SeamAll, with its fold
        ' ending at the sweep-adjusted hip X rather than at 0.
        dpP0.X = SidePt + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = dFSideHipX - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
        ' The closing edge runs from the moved hip point at FinLength to the fold end at FinLength
        ' minus HemWidth; without sweep 3 both X values match and the edge is vertical.
        dpP0.X = FSideHip.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = dFSideHipX - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Draws Recessed and Extended Back Hemlines for Straight Skirts with sweep offset.
    ''' </summary>
    ''' <remarks>Subroutine for Straight Side Skirt Hemline Sweep Offset</remarks>
    Friend Sub DrawStraightSideBackHemline(ByRef SidePt As Double, ByRef BSideHip As Point2d, ByRef FinLength As Double)
        GetLayer(iLayerNum, colLayerColor, 2)
        'Draw Recessed Hemline
        If udtStyle.StyleName <> "Inset Hem" Then
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = SidePt + udtSetting.SeamAll
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength - udtSetting.HemWidth
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

        GetLayer(iLayerNum, colLayerColor, 8)
        'Draw Extended Hemline
        Dim dBSideHipX As Double
        ' The back shifts in -X instead: BSideHip.X -30 gives dBSideHipX -30.85 and BSideHip.X
        ' -31, written back to the caller through ByRef.
        If udtStyle.HemlineSweep = 3 Then
            dBSideHipX = BSideHip.X - 0.85
            BSideHip.X = BSideHip.X - 1.0
        Else
            dBSideHipX = BSideHip.X
        End If
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
        ' The extended back fold runs from the adjusted hip X plus SeamAll to SidePt minus SeamAll
        ' at FinLength minus HemWidth.
        dpP0.X = dBSideHipX + udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = BSideHip.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = dBSideHipX + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)
    End Sub
End Module
