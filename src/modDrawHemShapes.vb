' Draws the hem and lower panel lines of skirt, shorts and pants pattern pieces, front and back,
' choosing the geometry from the shared udtStyle, udtStyleText and udtSetting records and drawing
' it through AddLineBP, AddArcBP, DrawHemline, DrawHemlineSeam and the marking routines. The
' hem-shape routines branch on HemShape, garment type, component flag and body side, and many
' branches leave the finished hem length in gdFHemline or gdBHemline for later code. Scratch
' points dpP0 to dpP2, the shirt-tail working points, the fin lengths and FSideseamLength are
' module fields that several routines share, so a box pleat helper overwrites any dpP0 or dpP1 its
' caller had set. Princess and panel routines draw each piece on its own layer through GetLayer. A
' front fishtail routine has to run before the matching back one, because the back side seam takes
' the length the front stored.
Option Strict Off
Option Explicit On
Imports System.Math

Module modDrawHemShapes
    ''' <summary>
    ''' Read and written only by the princess shirt-tail routines; every hem-shape routine that
    ''' needs a leg length declares a local of the same name that hides this field.
    ''' </summary>
    Private LegLength As Double
    Private HemAllowance As Double

    ''' <summary>
    ''' Scratch points used by most routines in this module, the box pleat helpers included; a value
    ''' a caller holds in dpP0 or dpP1 is gone after a helper call, which is why callers assign them
    ''' again right before each use.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d

    ''' <summary>
    ''' Working points of the princess shirt-tail routines. LDartPoint becomes the lower dart tip at
    ''' the dart's X and -LFDartLength or -LBDartLength. Hem-shape routines that declare local P0,
    ''' P1, P2 or Int1 leave these fields untouched.
    ''' </summary>
    Dim LDartPoint As Point2d
    Dim Int1 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d

    ''' <summary>
    ''' Written by the front fishtail branches as the distance from FSideHem to the swung fin
    ''' corner, and passed to Locate by the back fishtail branches so the back side seam takes the
    ''' same length; it holds 0 until a front fishtail branch has run.
    ''' </summary>
    Private FSideseamLength As Double
    ''' <summary>
    ''' Filled by GetFishTailFinLength and overwritten by the shirt-tail routines. The fishtail
    ''' branches refresh them before reading.
    ''' </summary>
    Private FrontFinLength, BackFinLength As Double
    ''' <summary>
    ''' Receives the second output of GetExtensions in SkirtFrontRuchedHemShapes.
    ''' </summary>
    Private BExtension As Double
    ''' <summary>
    ''' Both are handed to every GetLayer call in this module; iLayerNum starts at -1 before the
    ''' first call.
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private colLayerColor As Color

    ''' <summary>
    ''' Draws the front hem of an unpaneled piece from the CF hem point to the side hem point. Both
    ''' points are ByVal, so the closure 11, Flare and other branches that move CfHem or FSideHem
    ''' change only local copies. gdFHemline is set by the Contour family (except shorts components
    ''' One to Three, which set gdFStWaistLen), Straight, Curved1 and Flare; Asymmetric, FlatHem,
    ''' SlantedHem and Fishtailed leave it as it was. The locals P0, P1, P2 and LegLength hide the
    ''' module fields.
    ''' </summary>
    Friend Sub SkirtFrontHemShapes(ByVal CfHem As Point2d, ByVal FSideHem As Point2d)
        Dim FrontFinPt1, FrontFinPt2 As Point2d
        Dim P0, P1, P2 As Point2d
        Dim LegLength As Double
        Dim FExt, BExt, ExtD As Double

        ' Closure codes 11 and 13 take FExt from GetExtensions and publish it as gdFHemlineExt.
        ' Any other closure uses -DartPtHorz for FExt and leaves gdFHemlineExt at whatever an
        ' earlier call stored, which the hemline sums below still add.
        Select Case udtStyle.UClosure
            Case 11, 13
                GetExtensions(FExt, ExtD)
                gdFHemlineExt = FExt
            Case Else
                FExt = -udtSetting.DartPtHorz
        End Select

        ' Weskit forces HemShape to 4 on the shared udtStyle record before the Select below reads
        ' it, so the change is also seen by any later code that reads udtStyle.HemShape.
        If udtStyleText.UStyle = "Weskit" Then udtStyle.HemShape = 4

        Select Case udtStyle.HemShape
            Case eHem.Contour, eHem.Scallop, eHem.Curved
                ' A scalloped hem starts its center end at X -3 instead of 0; dpP0 is the CF end
                ' used by the non-shorts branches, while the shorts branches use CfHem directly.
                If udtStyle.HemShape = eHem.Scallop Then
                    dpP0.X = -3
                    dpP0.Y = CfHem.Y
                Else
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y
                End If
                Select Case giGarmentType
                    Case eGarment.Shorts
                        ' For shorts components One to Three the hem is a straight line whenever
                        ' any hemline treatment is set or the length is knee; only the remaining
                        ' case gets the DrawHemline hem.
                        Select Case giComponentFlag
                            Case eComponent.One, eComponent.Two, eComponent.Three
                                If udtStyle.HemlineTreatment > 0 Then
                                    AddLineBP(FSideHem, CfHem)
                                Else
                                    If udtStyle.ULength = eLength.Knee Then
                                        AddLineBP(FSideHem, CfHem)
                                    Else
                                        DrawHemline(FSideHem, CfHem)
                                    End If
                                End If

                                ' The straight CF-to-side distance is stored even when the hem
                                ' above was not drawn straight; gdFHemline is not updated for
                                ' these components.
                                gdFStWaistLen = LINELENGTH(CfHem, FSideHem)


                            Case eComponent.All

                                ' With no hemline treatment, a CF extension or a tummy adjustment
                                ' bends the all-in-one shorts hem into an arc whose middle point
                                ' sits 0.25 left of CfHem at hem height.
                                If udtStyleText.HemlineTreatment = "None" Then
                                    If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                                        dpP0.X = CfHem.X - 0.25
                                        dpP0.Y = CfHem.Y
                                        AddArcBP(CfHem, dpP0, FSideHem)

                                    Else
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Straight"
                                                DrawHemline(FSideHem, CfHem)
                                            ' A Petal wrap draws no hem line in this branch, but
                                            ' gdFHemline below is still set from the chord.
                                            Case "Petal"

                                            Case Else
                                                AddLineBP(FSideHem, CfHem)
                                        End Select
                                    End If
                                Else
                                    AddLineBP(FSideHem, CfHem)
                                End If


                                ' The stored length is the chord plus gdFHemlineExt even when the
                                ' arc above was drawn: a side point 12 from CF with an extension
                                ' of 0.5 stores 12.5.
                                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

                        End Select
                    Case Else
                        ' For garments other than shorts, a CF extension or tummy adjustment draws
                        ' an arc from dpP0 to FSideHem whose middle point is 0.25 off CF at hem
                        ' height: +0.25 for a Right body side, -0.25 for any other.
                        If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                            If giFBodySide = eBodySide.Right Then
                                dpP1.X = 0.25
                                dpP1.Y = CfHem.Y
                            Else
                                dpP1.X = -0.25
                                dpP1.Y = CfHem.Y
                            End If

                            AddArcBP(dpP0, dpP1, FSideHem)
                            ' The arc length is measured through dpP1 but ends at CfHem rather
                            ' than dpP0; the two match only when CfHem.X is 0 and the hem is not
                            ' scalloped.
                            gdFHemline = LENGTHOFARC(FSideHem, dpP1, CfHem) + gdFHemlineExt
                        Else
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtStyle.HemShape = eHem.Scallop Then
                                    AddLineBP(dpP0, FSideHem)
                                Else
                                    ' Closure 11 runs the CF edge from (FExt, 0) down to a CF hem
                                    ' moved to X -FExt and dropped by FrontHemDepth, then the hem
                                    ' from there to the side. FExt 1.5, depth 2 and CfHem.Y -24
                                    ' give a CF line from (1.5, 0) to (-1.5, -26), and gdFHemline
                                    ' below measures from that moved point.
                                    Select Case udtStyle.UClosure
                                        Case 11
                                            dpP0.X = FExt
                                            dpP0.Y = 0
                                            CfHem.X = -FExt
                                            CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
                                            AddLineBP(dpP0, CfHem)
                                            dpP0.X = -FExt
                                            dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                            AddLineBP(CfHem, FSideHem)

                                        Case Else
                                            Select Case udtStyleText.SkirtWrapShape
                                                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                                                    AddLineBP(dpP0, FSideHem)

                                                Case "Petal"

                                                Case Else
                                                    DrawHemline(dpP0, FSideHem)

                                            End Select
                                    End Select
                                End If
                            Else
                                AddLineBP(dpP0, FSideHem)
                            End If

                            ' Chord plus extension, measured from CfHem as it now stands, so the
                            ' closure 11 branch contributes its dropped CF point.
                            gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
                        End If
                End Select


                'A Seam has to be added
                If udtStyle.UClosure <> 11 Then
                    ' The straight front hem allowance is drawn only for non-skirt garments with a
                    ' closure other than 11, SeamAll > 0 and no hemline treatment. A CF extension
                    ' or tummy adjustment draws nothing, and each remaining path also needs the
                    ' Straight wrap shape; knee-length shorts further need the all-in-one
                    ' component, and other garments need a HemShape text other than Rounded.
                    If giGarmentType <> eGarment.Skirt Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                                ElseIf giGarmentType = eGarment.Shorts Then
                                    If udtStyle.ULength = eLength.Knee Then
                                        If giComponentFlag = eComponent.All Then
                                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                                DrawStraightFrontHemline(FSideHem)
                                            End If
                                        End If
                                    Else
                                        If udtStyleText.SkirtWrapShape = "Straight" Then
                                            DrawStraightFrontHemline(FSideHem)
                                        End If
                                    End If
                                Else
                                    If udtStyleText.HemShape <> "Rounded" Then
                                        If udtStyleText.SkirtWrapShape = "Straight" Then
                                            DrawStraightFrontHemline(FSideHem)
                                        End If
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            ' Straight and Curved1 draw the same plain chord.
            Case eHem.Straight, eHem.Curved1
                AddLineBP(FSideHem, CfHem)
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
            Case eHem.Asymmetric
                ' Only closure 11 adds the CF edge, from (FExt, 0) down to (0, CfHem.Y).
                Select Case udtStyle.UClosure
                    Case 11
                        dpP0.X = FExt
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                End Select

                ' The hem dips to a point FrontHemDepth below hem height at X FExt for Left or
                ' -FExt for Right, and both the CF line and the side line start there; any other
                ' body side draws nothing more. gdFHemline is not updated for this shape.
                Select Case giFBodySide
                    Case eBodySide.Left
                        dpP0.X = FExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, CfHem)
                        dpP0.X = FExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, FSideHem)
                    Case eBodySide.Right
                        dpP0.X = -FExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, CfHem)
                        dpP0.X = -FExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, FSideHem)
                End Select
            Case eHem.Flare
                ' The original side hem is kept in dpP0 and FSideHem drops by FrontHemDepth; the
                ' two are joined by a placket marking or a line, and the hem then runs from the
                ' dropped point. FSideHem (-10, -24) with depth 2 moves to (-10, -26), and
                ' gdFHemline is the distance from there to CfHem plus the extension.
                dpP0.X = FSideHem.X
                dpP0.Y = FSideHem.Y
                FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                AddLineBP(FSideHem, CfHem)

                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

            Case eHem.FlatHem
                AddLineBP(CfHem, FSideHem)
            Case eHem.SlantedHem
                ' The side end drops by half of FrontHemDepth, so a depth of 3 puts SlantPt 1.5
                ' below FSideHem. The arc to CF passes through a point 0.25 off CfHem: minus for
                ' Left, plus for Right.
                Dim SlantPt As Point2d
                SlantPt.X = FSideHem.X
                SlantPt.Y = FSideHem.Y - (udtSetting.FrontHemDepth / 2)
                Select Case giFBodySide
                    Case eBodySide.Left
                        dpP0.X = CfHem.X - 0.25
                    Case eBodySide.Right
                        dpP0.X = CfHem.X + 0.25
                End Select
                dpP0.Y = CfHem.Y
                AddArcBP(SlantPt, dpP0, CfHem)

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(FSideHem, SlantPt)
                    Case Else
                        AddLineBP(FSideHem, SlantPt)
                End Select

            ' Every body side gets the arc from FSideHem through a point 0.25 below CF hem height
            ' to CfHem on the front layer. Only the Left side also runs GetFrontFishTailHem and
            ' builds the separate fin piece on SmoothLayer1, switching back to the front layer at
            ' the end.
            Case eHem.Fishtailed
                Dim FinLengthRad As Double
                Dim FinLength As Double

                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                If giFBodySide = eBodySide.Left Then
                    GetFrontFishTailHem(CfHem, FSideHem)
                End If

                dpP0.X = 0
                dpP0.Y = CfHem.Y - 0.25
                AddArcBP(FSideHem, dpP0, CfHem)
                If giFBodySide = eBodySide.Left Then
                    GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer1)


                    ' The arc below receives the values assigned last, (0, CfHem.Y - 0.25), the
                    ' same middle point as the front-layer arc above.
                    dpP0.X = FSideHem.X + 0.25
                    dpP0.Y = FSideHem.Y + 0.1
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - 0.25

                    AddArcBP(FSideHem, dpP0, CfHem)

                    ' The fin pivots sit a third of the arc length in from each end: an arc of 18
                    ' places FrontFinPt1 6 along from CfHem and FrontFinPt2 6 along from FSideHem.
                    LegLength = LENGTHOFARC(FSideHem, dpP0, CfHem)

                    LocatePtArc(CfHem, dpP0, FSideHem, LegLength / 3, FrontFinPt1)
                    LocatePtArc(FSideHem, dpP0, CfHem, LegLength / 3, FrontFinPt2)

                    ' Refreshes both module fin lengths; this branch reads only FrontFinLength.
                    ' The three fin corners start at height FrontFinLength directly under the two
                    ' pivots and the side hem.
                    GetFishTailFinLength(FrontFinLength, BackFinLength)


                    P0.X = FrontFinPt1.X
                    P0.Y = FrontFinLength
                    P1.X = FrontFinPt2.X
                    P1.Y = FrontFinLength
                    P2.X = FSideHem.X
                    P2.Y = FrontFinLength

                    ' The fin corners are swung by a fixed 15 degrees (about 0.2618 rad), passed
                    ' negated below; the back fin in SkirtBackHemShapes passes the same angle with
                    ' a positive sign.
                    FinLengthRad = DEG2RAD(15)

                    Dim diff As Double

                    ' Each LinePt call is given the current pivot-to-point distance as its length.
                    ' P0 is swung once about FrontFinPt1, P1 twice (FrontFinPt1, then FrontFinPt2)
                    ' and P2 three times (FrontFinPt1, FrontFinPt2, then FSideHem); the order
                    ' matters because every call starts from the point the previous call wrote.
                    LegLength = LINELENGTH(FrontFinPt1, P0)
                    LinePt(FrontFinPt1, P0, LegLength, -FinLengthRad, P0)


                    LegLength = LINELENGTH(FrontFinPt1, P1)
                    LinePt(FrontFinPt1, P1, LegLength, -FinLengthRad, P1)

                    LegLength = LINELENGTH(FrontFinPt1, P2)
                    LinePt(FrontFinPt1, P2, LegLength, -FinLengthRad, P2)


                    LegLength = LINELENGTH(FrontFinPt2, P1)
                    LinePt(FrontFinPt2, P1, LegLength, -FinLengthRad, P1)

                    LegLength = LINELENGTH(FrontFinPt2, P2)
                    LinePt(FrontFinPt2, P2, LegLength, -FinLengthRad, P2)

                    LegLength = LINELENGTH(FSideHem, P2)
                    LinePt(FSideHem, P2, LegLength, -FinLengthRad, P2)

                    ' The fin piece's CF edge drops straight from CfHem to fin height, and the fin
                    ' bottom is the arc from that point through P0 to P2.
                    dpP0.X = CfHem.X
                    dpP0.Y = FrontFinLength

                    AddLineBP(CfHem, dpP0)
                    AddLineBP(FSideHem, P2)

                    ' The filled circle sits on the side hem, where the side seam line of the fin
                    ' begins.
                    FilledCircleMarking(FSideHem)

                    ' Stored for the back fishtail branch, which gives its side seam this length.
                    FSideseamLength = LINELENGTH(FSideHem, P2)

                    'Drawing the Fishtail Fin
                    AddArcBP(dpP0, P0, P2)

                    'Adding Seam
                    If udtSetting.SeamAll > 0 Then AddSeams(eGarment.Skirt2, colLSSFront, True)

                    ' The piece label goes 3 further in X than FSideHem and 3 higher in Y than the
                    ' swung P0.
                    dpP0.X = FSideHem.X + 3
                    dpP0.Y = P0.Y + 3
                    gsPieceName = "Fishtail Front"
                    DrawText(dpP0, eGarment.Skirt2)

                    ' The fin piece is moved by (0, -8); the back fin uses (-20, -8).
                    dpP0.X = 0
                    dpP0.Y = -8
                    SeparatePieces(eGarment.Skirt2, dpP0)

                    ' Ends on the front layer, the layer this branch started on.
                    GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of SkirtFrontHemShapes, with the CB end at X -gdBodyWidth. Both points are
    ''' ByVal, so the Flare drop stays local. Here Asymmetric is handled with the Contour family
    ''' rather than on its own. gdBHemline is set by the Contour family, Flare, FlatHem and Curved1;
    ''' Even, Straight, SlantedHem and Fishtailed leave it as it was.
    ''' </summary>
    Friend Sub SkirtBackHemShapes(ByVal CbHem As Point2d, ByVal BSideHem As Point2d)
        Dim BackFinPt1, BackFinPt2 As Point2d
        Dim P0, P1, P2 As Point2d
        Dim LegLength As Double

        Select Case udtStyle.HemShape
            Case eHem.Contour, eHem.Scallop, eHem.Asymmetric, eHem.Curved
                ' The CB hem end at body width; only the CbExtension arc for non-shorts garments
                ' starts from it.
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbHem.Y
                Select Case giGarmentType
                    Case eGarment.Shorts
                        Select Case giComponentFlag
                            Case eComponent.One, eComponent.Two, eComponent.Three
                                ' Same rule as the front: a hemline treatment or knee length gives
                                ' a straight hem, anything else uses DrawHemline.
                                If udtStyle.HemlineTreatment > 0 Then
                                    AddLineBP(CbHem, BSideHem)
                                Else
                                    Select Case udtStyle.ULength
                                        Case eLength.Knee
                                            AddLineBP(CbHem, BSideHem)
                                        Case Else
                                            DrawHemline(BSideHem, CbHem)
                                    End Select
                                End If

                                gdBStWaistLen = LINELENGTH(CbHem, BSideHem)

                            Case eComponent.All
                                'Length was modified and line was a little off. The "else" captures 
                                'the old concept.
                                If udtStyleText.HemlineTreatment = "None" Then
                                    ' A CB extension bends the hem through a point 0.25 right of
                                    ' CbHem, the opposite side to the front's -0.25.
                                    If udtSetting.CbExtension <> 0 Then
                                        dpP0.X = CbHem.X + 0.25
                                        dpP0.Y = CbHem.Y
                                        AddArcBP(CbHem, dpP0, BSideHem)
                                    Else
                                        ' The Wrap style curves the hem only for the Straight wrap
                                        ' shape; every other style always uses DrawHemline here.
                                        Select Case udtStyle.StyleName
                                            Case "Wrap"
                                                Select Case udtStyleText.SkirtWrapShape
                                                    Case "Straight"
                                                        DrawHemline(CbHem, BSideHem)
                                                    Case Else
                                                        AddLineBP(CbHem, BSideHem)
                                                End Select
                                            Case Else
                                                DrawHemline(CbHem, BSideHem)
                                        End Select
                                    End If
                                Else
                                    AddLineBP(CbHem, BSideHem)
                                End If
                        End Select
                    Case Else
                        ' The arc's middle point is 0.25 off CbHem at hem height: -0.25 for a
                        ' Right back side, +0.25 for any other.
                        If udtSetting.CbExtension <> 0 Then
                            If giBBodySide = eBodySide.Right Then
                                dpP1.X = CbHem.X - 0.25
                                dpP1.Y = CbHem.Y
                            Else
                                dpP1.X = CbHem.X + 0.25
                                dpP1.Y = CbHem.Y
                            End If
                            AddArcBP(dpP0, dpP1, BSideHem)
                        Else
                            If udtStyleText.HemlineTreatment = "None" Then
                                DrawHemline(CbHem, BSideHem)
                            Else
                                AddLineBP(CbHem, BSideHem)
                            End If
                        End If
                End Select
                ' The chord from CbHem to BSideHem plus gdBHemlineExt is stored for every garment
                ' in this case, including when an arc was drawn and for shorts components One to
                ' Three, which also set gdBStWaistLen.
                gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

                'A Seam has to be added
                If udtStyle.StyleName <> "T1100-W" Then
                    ' The straight back allowance needs a style name other than T1100-W, SeamAll >
                    ' 0, no hemline treatment and no CB extension. Knee-length shorts draw it only
                    ' for the all-in-one component with the Straight wrap shape; other shorts and
                    ' other garments always draw it.
                    If udtSetting.SeamAll > 0 Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            If udtSetting.CbExtension = 0 Then
                                If giGarmentType = eGarment.Shorts Then
                                    If udtStyle.ULength = eLength.Knee Then
                                        If giComponentFlag = eComponent.All Then
                                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                                DrawStraightBackHemline(BSideHem)
                                            End If
                                        End If
                                    Else
                                        DrawStraightBackHemline(BSideHem)
                                    End If
                                Else
                                    DrawStraightBackHemline(BSideHem)
                                End If
                            End If
                        End If
                    End If
                End If
            ' Even and Straight draw the chord without updating gdBHemline.
            Case eHem.Even, eHem.Straight
                AddLineBP(CbHem, BSideHem)
            Case eHem.Flare
                ' Same drop as the front flare, and it also uses FrontHemDepth for the back.
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y
                BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select

                AddLineBP(BSideHem, CbHem)

                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            Case eHem.FlatHem, eHem.Curved1
                AddLineBP(BSideHem, CbHem)
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
            ' The side end drops by half of FrontHemDepth; the CB arc point is +0.25 for Left and
            ' -0.25 otherwise, the opposite sign to the front's Left.
            Case eHem.SlantedHem
                Dim SlantPt As Point2d
                SlantPt.X = BSideHem.X
                SlantPt.Y = BSideHem.Y - (udtSetting.FrontHemDepth / 2)

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(BSideHem, SlantPt)
                    Case Else
                        AddLineBP(BSideHem, SlantPt)
                End Select

                If giBBodySide = eBodySide.Left Then
                    dpP0.X = CbHem.X + 0.25
                    dpP0.Y = CbHem.Y
                Else
                    dpP0.X = CbHem.X - 0.25
                    dpP0.Y = CbHem.Y
                End If

                AddArcBP(SlantPt, dpP0, CbHem)

            ' Unlike the front, GetBackFishTailHem runs for every back side; the fin piece is
            ' still built only for Left.
            Case eHem.Fishtailed
                GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

                GetBackFishTailHem(CbHem, BSideHem)

                ' The arc's middle point is 0.25 lower than BSideHem and 0.25 to its -X side for
                ' Left, to its +X side for any other side.
                If giBBodySide = eBodySide.Left Then
                    dpP1.X = BSideHem.X - 0.25
                    dpP1.Y = BSideHem.Y - 0.25
                    AddArcBP(BSideHem, dpP1, CbHem)
                Else
                    dpP1.X = BSideHem.X + 0.25
                    dpP1.Y = BSideHem.Y - 0.25
                    AddArcBP(BSideHem, dpP1, CbHem)
                End If

                If giBBodySide = eBodySide.Left Then
                    GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer2)

                    dpP0.X = BSideHem.X - 0.25
                    dpP0.Y = BSideHem.Y - 0.25
                    AddArcBP(BSideHem, dpP0, CbHem)
                    LegLength = LENGTHOFARC(BSideHem, dpP0, CbHem)

                    ' The fin pivots sit a third of the arc length in from the CB end and from the
                    ' side end.
                    LocatePtArc(CbHem, dpP0, BSideHem, LegLength / 3, BackFinPt1)
                    LocatePtArc(BSideHem, dpP0, CbHem, LegLength / 3, BackFinPt2)

                    GetFishTailFinLength(FrontFinLength, BackFinLength)

                    P0.X = BackFinPt1.X
                    P0.Y = BackFinLength
                    P1.X = BackFinPt2.X
                    P1.Y = BackFinLength
                    P2.X = BSideHem.X
                    P2.Y = BackFinLength

                    Dim FinLengthRad As Double

                    ' A positive 15 degrees, so the back fin swings the opposite way to the front
                    ' fin.
                    FinLengthRad = DEG2RAD(15)

                    'The fin length can be a bit longer, using a pivot point in this place
                    LegLength = LINELENGTH(BackFinPt1, P0)
                    ' Same order of swings as the front: P0 once, P1 about both pivots, P2 about
                    ' both pivots and then BSideHem, each starting from the previous result.
                    LinePt(BackFinPt1, P0, LegLength, FinLengthRad, P0)

                    LegLength = LINELENGTH(BackFinPt1, P1)
                    LinePt(BackFinPt1, P1, LegLength, FinLengthRad, P1)

                    LegLength = LINELENGTH(BackFinPt1, P2)
                    LinePt(BackFinPt1, P2, LegLength, FinLengthRad, P2)

                    LegLength = LINELENGTH(BackFinPt2, P1)
                    LinePt(BackFinPt2, P1, LegLength, FinLengthRad, P1)

                    LegLength = LINELENGTH(BackFinPt2, P2)
                    LinePt(BackFinPt2, P2, LegLength, FinLengthRad, P2)

                    LegLength = LINELENGTH(BSideHem, P2)
                    LinePt(BSideHem, P2, LegLength, FinLengthRad, P2)

                    dpP0.X = CbHem.X
                    dpP0.Y = BackFinLength

                    AddLineBP(CbHem, dpP0)

                    ' Locate gets BSideHem, the swung P2 and FSideseamLength, and its result
                    ' replaces P2, so the back side seam takes the length the front fishtail
                    ' stored; with no earlier front fishtail that length is still 0.
                    Locate(BSideHem, P2, FSideseamLength, P2)
                    AddLineBP(BSideHem, P2)

                    AddArcBP(dpP0, P0, P2)

                    'Adding Seam
                    If udtSetting.SeamAll > 0 Then AddSeams(eGarment.Skirt3, colLSSBack, True)

                    ' The label goes 3 in from the CB line at -gdBodyWidth and 3 lower than
                    ' BackFinPt1.
                    dpP0.X = -(gdBodyWidth - 3)
                    dpP0.Y = BackFinPt1.Y - 3
                    gsPieceName = "Fishtail Back"
                    DrawText(dpP0, eGarment.Skirt3)

                    ' The back fin piece is moved by (-20, -8).
                    dpP0.X = -20
                    dpP0.Y = -8
                    SeparatePieces(eGarment.Skirt3, dpP0)

                    GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Princess front: the side panel is drawn on ExtraLayer4 and the center panel on FrontLayer,
    ''' and the seam between them is drawn on each. Every point is ByRef, so the U-closure drop of
    ''' FCenterHem, the closure 11 move of FCenterHem and the scallop move of CfHem all reach the
    ''' caller. The locals P0, P1, P2 and Int1 hide the module fields.
    ''' </summary>
    Friend Sub SkirtFrontPrincessHemShapes(ByRef CfHem As Point2d, ByRef FCenterHem As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FLDartPoint As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)
        Dim FrontFinPt1, FrontFinPt2 As Point2d
        Dim BackFinPt1, BackFinPt2 As Point2d
        Dim P0, P1, P2, Int1 As Point2d
        Dim FinLengthRad As Double
        Dim LegLength As Double
        Dim FExt, BExt As Double

        ' Only FExt is read afterwards, as the top of the closure 11 CF line.
        GetExtensions(FExt, BExt)

        Select Case udtStyle.HemShape
            Case eHem.Contour, eHem.Scallop, eHem.Curved
                'Dress pattern
                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)

                ' Dart legs and the dart tip marker are drawn only for components One to Three;
                ' the all-in-one component draws no dart.
                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                ' For a U-closure neckline FCenterHem drops by FrontHemDepth before the seam is
                ' drawn, and the caller sees the lowered point. The box pleat variant uses the
                ' princess helper, which always offsets by +PleatWidth.
                If udtStyle.SsBoxPleat Then
                    DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    If udtStyle.FNeckline = eFNeck.UClosure Then
                        FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
                    End If
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                ' The arc's middle point sits 0.25 left of FCenterHem at CfHem height; the arc
                ' length stored here is replaced by the chord at the end of this case.
                If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                    dpP1.X = FCenterHem.X - 0.25
                    dpP1.Y = CfHem.Y
                    AddArcBP(FCenterHem, dpP1, FSideHem)
                    gdFHemline = LENGTHOFARC(FSideHem, dpP1, FCenterHem) + gdFHemlineExt
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(FSideHem, FCenterHem)
                    Else
                        ' A U-closure neckline always gets a straight side hem. At knee length the
                        ' line is skipped only when the train is cut on and the component is the
                        ' all-in-one; at other lengths DrawHemline is skipped for any cut-on
                        ' train.
                        If udtStyle.FNeckline = eFNeck.UClosure Then
                            AddLineBP(FSideHem, FCenterHem)
                        Else
                            Select Case udtStyle.ULength
                                Case eLength.Knee
                                    If udtStyleText.TrainStyle <> "Cut On" Or giComponentFlag <> eComponent.All Then
                                        AddLineBP(FSideHem, FCenterHem)
                                    End If
                                Case Else
                                    If udtStyleText.TrainStyle <> "Cut On" Then
                                        DrawHemline(FSideHem, FCenterHem)
                                    End If
                            End Select
                        End If
                    End If
                End If

                'A hipline is added only for the skirt front and for the T1100-W
                If udtStyle.StyleName = "T1100-W" Then
                    ' For T1100-W the hip line runs at hip height from the dart's X to FSideHip,
                    ' and the last argument is the dart X less 2.
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y
                    gsPieceName = "Hip Line"
                    DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)
                End If

                ' The center panel is drawn on the front layer, with the dart's right leg and its
                ' own copy of the panel seam.
                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If


                ' A scalloped center hem is drawn only when FCenterHem lies more than 3 from X 0,
                ' from a CF point moved to X -3: FCenterHem.X -5 gives a line from (-3, CfHem.Y),
                ' while -2 draws nothing and leaves CfHem as it was.
                If udtStyle.HemShape = eHem.Scallop Then
                    If Abs(FCenterHem.X) > 3 Then
                        CfHem.X = -3
                        AddLineBP(CfHem, FCenterHem)
                    End If
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(CfHem, FCenterHem)
                    Else
                        Select Case udtStyle.UClosure
                            ' FCenterHem is moved to (-DartPtHorz, CfHem.Y - FrontHemDepth) and
                            ' joined to the closure edge top at (FExt, 0); no hem line to CfHem is
                            ' drawn in this branch.
                            Case 11
                                'Closure extension to the left
                                dpP0.X = FExt
                                dpP0.Y = 0
                                FCenterHem.X = -udtSetting.DartPtHorz
                                FCenterHem.Y = CfHem.Y - udtSetting.FrontHemDepth
                                AddLineBP(dpP0, FCenterHem)
                            Case Else
                                ' Pants and shorts draw a straight hem for Diagonal and Rounded
                                ' wrap shapes. Otherwise pants use DrawHemline; shorts components
                                ' One to Three use a line and the all-in-one uses DrawHemline
                                ' unless the train is Attached; other garments skip the CF hem for
                                ' a cut-on train.
                                Select Case giGarmentType
                                    Case eGarment.Pants
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Diagonal", "Rounded"
                                                AddLineBP(CfHem, FCenterHem)
                                            Case Else
                                                DrawHemline(CfHem, FCenterHem)
                                        End Select
                                    Case eGarment.Shorts
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Diagonal", "Rounded"
                                                AddLineBP(CfHem, FCenterHem)
                                            Case Else
                                                Select Case giComponentFlag
                                                    Case eComponent.All
                                                        If udtStyle.TrainStyle <> eTrain.Attached Then
                                                            DrawHemline(CfHem, FCenterHem)
                                                        End If
                                                    Case eComponent.One, eComponent.Two, eComponent.Three
                                                        AddLineBP(CfHem, FCenterHem)
                                                End Select
                                        End Select
                                    Case Else
                                        If udtStyleText.TrainStyle = "Cut On" Then
                                        Else
                                            DrawHemline(CfHem, FCenterHem)
                                        End If
                                End Select
                        End Select
                    End If
                End If

                'Adding a hipline mark for skirts

                If giGarmentType = eGarment.Skirt Then
                    ' Skirts get a hip line across the center panel at hip height, from the dart's
                    ' X to X 0, with a last argument of -2.
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    gsPieceName = "Hip Line"
                    DrawSloperMarkings(dpP0, dpP1, dpP1.X - 2)
                End If

                'A Seam has to be added
                If udtSetting.SeamAll > 0 Then
                    ' The straight princess allowance is for non-skirt garments only, with SeamAll
                    ' > 0, no hemline treatment and no cut-on train; shorts also need the
                    ' all-in-one component.
                    If udtStyleText.HemlineTreatment = "None" Then
                        If giGarmentType <> eGarment.Skirt Then
                            If giGarmentType = eGarment.Shorts Then
                                If giComponentFlag = eComponent.All Then
                                    If udtStyleText.TrainStyle <> "Cut On" Then
                                        DrawStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)
                                    End If
                                End If
                            Else
                                If udtStyleText.TrainStyle <> "Cut On" Then
                                    DrawStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)
                                End If
                            End If
                        End If
                    End If
                End If
                ' Chord from FSideHem to CfHem plus the extension, replacing the arc length stored
                ' earlier; CfHem may already be the scallop-moved point.
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

                ' The kick pleat gets CfHem.Y here, while the FlatHem case passes 0.
                If udtStyle.FKickPleat Then DrawFrontKickPleat(CfHem.Y)

            Case eHem.Straight, eHem.Curved1
                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)

                'Bias Point Center Front
                dpP0.X = FCenterHem.X
                ' A point 50 below FCenterHem gives a vertical through the panel seam; FindInt
                ' receives it with the hem line from FSideHem to CfHem, and the resulting Int1
                ' becomes the shared hem corner of both panels.
                dpP0.Y = FCenterHem.Y - 50
                FindInt(FCenterHem, dpP0, FSideHem, CfHem, Int1)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                ' The side panel's seam and hem both end at Int1 instead of FCenterHem.
                AddLineBP(Int1, FLDartPoint)

                AddLineBP(FSideHem, Int1)

                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select
                AddLineBP(Int1, FLDartPoint)
                AddLineBP(Int1, CfHem)

                ' The stored length is the chord of the whole hem, side to CF, plus the extension.
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
            ' The drop below sits FrontHemDepth below CfHem. The local P0, P1, P2 and Int1
            ' shadow the module fields.
            Case eHem.Asymmetric
                ' gdFHemline is not updated for this shape, and both panels meet at the dropped
                ' point at FCenterHem.X.
                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)


                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                ' The side panel seam runs from the dart's X at hem height up to FLDartPoint, and
                ' the side hem runs from the dropped point out to FSideHem.
                dpP0.X = FLDartPoint.X
                dpP0.Y = CfHem.Y
                AddLineBP(dpP0, FLDartPoint)

                dpP0.X = FCenterHem.X
                dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                AddLineBP(dpP0, FSideHem)

                AddLineBP(dpP0, FCenterHem)

                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                dpP0.X = FCenterHem.X
                dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth

                ' The center front end of this hem sits at hem level, without the extra drop.
                dpP2.X = 0
                dpP2.Y = CfHem.Y

                AddLineBP(dpP0, dpP2)
                AddLineBP(dpP0, FCenterHem)
            Case eHem.Flare
                'Bias Point Center Front
                dpP0.X = FCenterHem.X
                ' The side hem end drops by FrontHemDepth, and FindInt pairs the vertical through
                ' FCenterHem with the line from that dropped side point to CfHem, so Int1 lies on
                ' the slanted hem.
                dpP0.Y = FCenterHem.Y - 50

                dpP1.X = FSideHem.X
                dpP1.Y = FSideHem.Y - udtSetting.FrontHemDepth
                FindInt(FCenterHem, dpP0, dpP1, CfHem, Int1)

                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select
                AddLineBP(Int1, FLDartPoint)

                AddLineBP(dpP1, FSideHem)

                AddLineBP(dpP1, Int1)

                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If
                AddLineBP(FCenterHem, Int1)

                AddLineBP(Int1, CfHem)

                ' Measured from the undropped FSideHem, not from dpP1.
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
            ' FlatHem draws straight hems on both panels and does not update gdFHemline; its kick
            ' pleat gets 0.
            Case eHem.FlatHem

                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)

                End Select

                If udtStyle.SsBoxPleat Then
                    DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                AddLineBP(FSideHem, FCenterHem)

                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                AddLineBP(CfHem, FCenterHem)

                If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

            ' FrontFinLength is refreshed through GetFishTailFinLength before the fin is built.
            Case eHem.Fishtailed
                ' Unlike the unpaneled front, the fin piece is built for every body side.
                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

                GetFrontFishTailHem(CfHem, FSideHem)

                ' The arc's middle point is 0.25 further in X and 0.1 higher in Y than FSideHem,
                ' and the same point serves both arcs and the arc length.
                dpP0.X = FSideHem.X + 0.25
                dpP0.Y = FSideHem.Y + 0.1
                AddArcBP(FSideHem, dpP0, CfHem)

                GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer1)

                ' Overwrites the shared component flag; it is put back to the value it had on
                ' entry on the way out.
                Dim EntryComponentFlag As Integer = giComponentFlag
                giComponentFlag = 5
                'A little to the right
                AddArcBP(FSideHem, dpP0, CfHem)

                'The Lengths have to be rotated by 5 degrees

                LegLength = LENGTHOFARC(FSideHem, dpP0, CfHem)

                ' The fin pivots sit a third of the arc length in from each end.
                LocatePtArc(CfHem, dpP0, FSideHem, LegLength / 3, FrontFinPt1)
                LocatePtArc(FSideHem, dpP0, CfHem, LegLength / 3, FrontFinPt2)

                GetFishTailFinLength(FrontFinLength, BackFinLength)

                P0.X = FrontFinPt1.X
                P0.Y = FrontFinLength
                P1.X = FrontFinPt2.X
                P1.Y = FrontFinLength
                P2.X = FSideHem.X
                P2.Y = FrontFinLength

                ' The swing angle comes from INCHtoRAD with FrontFinPt1, P0 and 5, not the fixed
                ' 15 degrees the unpaneled front uses; it is negated below in the same way.
                FinLengthRad = INCHtoRAD(FrontFinPt1, P0, 5)

                LegLength = LINELENGTH(FrontFinPt1, P0)
                LinePt(FrontFinPt1, P0, LegLength, -FinLengthRad, P0)

                'The fin length can be a bit longer, using a pivot point in this place
                LegLength = LINELENGTH(FrontFinPt1, P1)
                LinePt(FrontFinPt1, P1, LegLength, -FinLengthRad, P1)

                LegLength = LINELENGTH(FrontFinPt1, P2)
                LinePt(FrontFinPt1, P2, LegLength, -FinLengthRad, P2)

                LegLength = LINELENGTH(FrontFinPt2, P1)
                LinePt(FrontFinPt2, P1, LegLength, -FinLengthRad, P1)

                LegLength = LINELENGTH(FrontFinPt2, P2)
                LinePt(FrontFinPt2, P2, LegLength, -FinLengthRad, P2)

                LegLength = LINELENGTH(FSideHem, P2)
                LinePt(FSideHem, P2, LegLength, -FinLengthRad, P2)

                dpP0.X = CfHem.X
                dpP0.Y = FrontFinLength

                ' The fin's CF edge goes through DrawCF here, where the unpaneled front uses
                ' AddLineBP.
                DrawCF(CfHem, dpP0)
                AddLineBP(FSideHem, P2)

                ' Stored for the back fishtail, which gives its side seam this length.
                FSideseamLength = LINELENGTH(FSideHem, P2)

                'Drawing the Fishtail Fin

                AddArcBP(dpP0, P0, P2)

                'Adding Seam
                If udtSetting.SeamAll > 0 Then AddSeams(eGarment.Skirt2, colLSSFront, True)

                dpP0.X = FSideHem.X + 3
                ' The label's Y is taken from FrontFinPt1 here, not from the swung P0.
                dpP0.Y = FrontFinPt1.Y - 3

                gsPieceName = "Fishtail Front"
                DrawText(dpP0, eGarment.Skirt2)

                dpP0.X = 0
                dpP0.Y = -8

                SeparatePieces(eGarment.Skirt2, dpP0)

                giComponentFlag = EntryComponentFlag

                GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)


        End Select
    End Sub

    ''' <summary>
    ''' Princess back: the side panel is drawn on ExtraLayer5 and the center panel on BackLayer.
    ''' Every point is ByRef. FinLenPoint, SeamPoint2 and SeamPoint3 play different parts in
    ''' different cases: hem corner in FlatHem and Flare, fin corners in Fishtailed.
    ''' </summary>
    Friend Sub SkirtBackPrincessHemShapes(ByRef CbHem As Point2d, ByRef BCenterHem As Point2d, ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef BLDartPoint As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)
        Dim BackFinPt1 As Point2d = New Point2d()
        Dim BackFinPt2 As Point2d = New Point2d()
        Dim FinLenPoint As Point2d = New Point2d()
        Dim SeamPoint2 As Point2d = New Point2d()
        Dim SeamPoint3 As Point2d = New Point2d()
        Dim FinLengthRad As Double
        Dim LegLength As Double

        ' The side-panel layer is chosen once, before the Select, so every shape starts there.
        GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer5)

        Select Case udtStyle.HemShape
            Case eHem.Contour, eHem.Scallop, eHem.Curved
                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)
                End If

                If giGarmentType = eGarment.Skirt Then

                    dpP0.X = BLDartPoint.X
                    dpP0.Y = BSideHip.Y
                    gsPieceName = "Hip Line"
                    ' The side panel's hip line runs from the dart's X to BSideHip with a last
                    ' argument of dart X plus 2; the center panel's uses minus 2.
                    DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)
                End If

                If udtSetting.CbExtension <> 0 Then
                    dpP1.X = BCenterHem.X + 0.25
                    dpP1.Y = BCenterHem.Y
                    AddArcBP(BCenterHem, dpP1, BSideHem)
                    ' This sum adds gdHemLength on top of the arc length, unlike the front; the
                    ' chord at the end of the case replaces it.
                    gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(BSideHem, BCenterHem)
                    Else
                        Select Case udtStyle.ULength
                            Case eLength.Knee
                                ' The cut-on test here compares the eTrain value, while the
                                ' princess front compares the text "Cut On".
                                If udtStyle.TrainStyle <> eTrain.CutOn Or giComponentFlag <> eComponent.All Then
                                    AddLineBP(BSideHem, BCenterHem)
                                End If
                            Case Else
                                If udtStyle.TrainStyle <> eTrain.CutOn Then DrawHemline(BSideHem, BCenterHem)
                        End Select
                    End If
                End If

                GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)
                End If

                If giGarmentType = eGarment.Skirt Then
                    dpP0.X = BLDartPoint.X
                    dpP0.Y = BSideHip.Y

                    dpP1.X = CbHem.X
                    dpP1.Y = BSideHip.Y
                    gsPieceName = "Hip Line"
                    DrawSloperMarkings(dpP0, dpP1, dpP0.X - 2)
                End If


                ' The center hem follows the same length and train rules as the side hem, with no
                ' garment or closure branching.
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CbHem, BCenterHem)
                Else
                    Select Case udtStyle.ULength
                        Case eLength.Knee
                            If udtStyle.TrainStyle <> eTrain.CutOn Or giComponentFlag <> eComponent.All Then
                                AddLineBP(CbHem, BCenterHem)
                            End If
                        Case Else
                            If udtStyle.TrainStyle <> eTrain.CutOn Then DrawHemline(CbHem, BCenterHem)
                    End Select
                End If


                ' Same allowance rule as the princess front: non-skirt garments only, and shorts
                ' also need the all-in-one component.
                If udtSetting.SeamAll > 0 Then
                    If udtStyleText.HemlineTreatment = "None" Then
                        If giGarmentType <> eGarment.Skirt Then
                            If giGarmentType = eGarment.Shorts Then
                                If giComponentFlag = eComponent.All Then
                                    If udtStyle.TrainStyle <> eTrain.CutOn Then
                                        DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                                    End If
                                End If
                            Else
                                If udtStyle.TrainStyle <> eTrain.CutOn Then DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                            End If
                        End If
                    End If
                End If

                ' Chord from BSideHem to CbHem plus the extension, replacing the arc sum above.
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt


            ' Side hem is an arc or a line depending on the CB extension; the center hem is always
            ' a line.
            Case eHem.Straight, eHem.Asymmetric
                'Dress pattern Draw Both sides

                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer5)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)

                End If

                If udtSetting.CbExtension <> 0 Then
                    dpP1.X = BCenterHem.X + 0.25
                    dpP1.Y = BCenterHem.Y
                    AddArcBP(BCenterHem, dpP1, BSideHem)

                    ' Replaced by the chord at the end of this case.
                    gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt


                Else
                    AddLineBP(BSideHem, BCenterHem)
                End If

                GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                If udtStyle.SsBoxPleat Then
                    DrawSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)
                End If

                AddLineBP(CbHem, BCenterHem)

                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            Case eHem.FlatHem, eHem.Curved1
                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer5)

                'Bias Point Center Back
                dpP0.X = BCenterHem.X
                ' SeamPoint2 plays the part Int1 plays in the princess front: the shared hem
                ' corner from the vertical through BCenterHem and the BSideHem-to-CbHem line.
                dpP0.Y = BCenterHem.Y - 50
                FindInt(BCenterHem, dpP0, BSideHem, CbHem, SeamPoint2)

                'Dart

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select
                AddLineBP(SeamPoint2, BLDartPoint)

                AddLineBP(BSideHem, SeamPoint2)


                GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(SeamPoint2, BLDartPoint)
                AddLineBP(SeamPoint2, CbHem)
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            Case eHem.Flare
                ' '' Pattern a box type pleat that flares down the center of the back

                GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer5)

                'Bias Point Center Back
                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - 50

                dpP1.X = BSideHem.X
                ' The side hem end drops by FrontHemDepth before the corner is found, so
                ' SeamPoint2 lies on the slanted hem.
                dpP1.Y = BSideHem.Y - udtSetting.FrontHemDepth
                FindInt(BCenterHem, dpP0, dpP1, CbHem, SeamPoint2)

                'Dart
                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(SeamPoint2, BLDartPoint)

                AddLineBP(dpP1, BSideHem)
                AddLineBP(dpP1, SeamPoint2)

                GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

                Select Case giComponentFlag
                    Case eComponent.One, eComponent.Two, eComponent.Three
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(SeamPoint2, BLDartPoint)
                AddLineBP(SeamPoint2, CbHem)

                ' Measured from the dropped side point dpP1, whereas the princess front flare
                ' measures from the undropped side.
                gdBHemline = LINELENGTH(dpP1, CbHem) + gdBHemlineExt


            ' The fin is built for every body side; FinLenPoint, SeamPoint2 and SeamPoint3 take
            ' the parts of P0, P1 and P2 in the other fin builders.
            Case eHem.Fishtailed
                GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

                GetBackFishTailHem(CbHem, BSideHem)

                dpP0.X = BSideHem.X - 0.25
                dpP0.Y = BSideHem.Y - 0.25
                AddArcBP(BSideHem, dpP0, CbHem)


                GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer2)

                AddArcBP(BSideHem, dpP0, CbHem)

                LegLength = LENGTHOFARC(BSideHem, dpP0, CbHem)

                LocatePtArc(CbHem, dpP0, BSideHem, LegLength / 3, BackFinPt1)
                LocatePtArc(BSideHem, dpP0, CbHem, LegLength / 3, BackFinPt2)

                GetFishTailFinLength(FrontFinLength, BackFinLength)

                FinLenPoint.X = BackFinPt1.X
                FinLenPoint.Y = BackFinLength
                SeamPoint2.X = BackFinPt2.X
                SeamPoint2.Y = BackFinLength
                SeamPoint3.X = BSideHem.X
                SeamPoint3.Y = BackFinLength

                'The fin length can be a bit longer, using a pivot point in this place
                FinLengthRad = INCHtoRAD(BackFinPt1, FinLenPoint, 5)

                ' Same swing order as the other fins, with a positive angle from INCHtoRAD with 5.
                LegLength = LINELENGTH(BackFinPt1, FinLenPoint)
                LinePt(BackFinPt1, FinLenPoint, LegLength, FinLengthRad, FinLenPoint)

                LegLength = LINELENGTH(BackFinPt1, SeamPoint2)
                LinePt(BackFinPt1, SeamPoint2, LegLength, FinLengthRad, SeamPoint2)

                LegLength = LINELENGTH(BackFinPt1, SeamPoint3)
                LinePt(BackFinPt1, SeamPoint3, LegLength, FinLengthRad, SeamPoint3)

                LegLength = LINELENGTH(BackFinPt2, SeamPoint2)
                LinePt(BackFinPt2, SeamPoint2, LegLength, FinLengthRad, SeamPoint2)

                LegLength = LINELENGTH(BackFinPt2, SeamPoint3)
                LinePt(BackFinPt2, SeamPoint3, LegLength, FinLengthRad, SeamPoint3)

                LegLength = LINELENGTH(BSideHem, SeamPoint3)
                LinePt(BSideHem, SeamPoint3, LegLength, FinLengthRad, SeamPoint3)

                dpP0.X = CbHem.X
                dpP0.Y = BackFinLength

                AddLineBP(CbHem, dpP0)

                ' The side seam end takes the length the front fishtail stored in FSideseamLength.
                Locate(BSideHem, SeamPoint3, FSideseamLength, SeamPoint3)
                AddLineBP(BSideHem, SeamPoint3)

                AddArcBP(dpP0, FinLenPoint, SeamPoint3)

                'Adding Seam
                If udtSetting.SeamAll > 0 Then AddSeams(eGarment.Skirt3, colLSSBack, True)

                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = BackFinPt1.Y - 3
                gsPieceName = "Fishtail Back"
                DrawText(dpP0, eGarment.Skirt3)

                ' This fin piece is moved by (-25, 0), unlike the (-20, -8) of the unpaneled back.
                dpP0.X = -25
                dpP0.Y = 0

                SeparatePieces(eGarment.Skirt3, dpP0)

                GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

        End Select
    End Sub


    ''' <summary>
    ''' Draws a box pleat on a front seam, marking the fold with DrawMarkings and adding a parallel
    ''' line PleatWidth away, minus X for a Left body side and plus X for Right; any other side
    ''' draws only the marking. Callers pass a dart point and a hem point under these parameter
    ''' names.
    ''' </summary>
    Friend Sub DrawSkirtFrontSideBoxPleat(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)

        DrawMarkings(FSideHip, FSideHem)
        Select Case giFBodySide
            Case eBodySide.Left
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                dpP1.X = FSideHem.X - udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)

                dpP0.X = FSideHem.X - udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y

                ' The hem across the pleat uses DrawHemline for no treatment or Godets, a plain
                ' line otherwise.
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        ' The allowance outline goes SeamAll past the pleat and HemWidth down:
                        ' PleatWidth 2, SeamAll 0.5, HemWidth 1.5 and FSideHem (-6, -24) give a
                        ' vertical at X -8.5 from Y -24 to -25.5 and a horizontal from (-6, -25.5)
                        ' to (-8.5, -25.5).
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FSideHem.X
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                End Select
            ' Mirror of the Left case, with every offset on the plus X side.
            Case eBodySide.Right
                dpP0.X = FSideHip.X + udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                dpP1.X = FSideHem.X + udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = FSideHip.X + udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)

                dpP0.X = FSideHem.X + udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FSideHem.X
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Back box pleat with mirrored signs: plus X for a Left back side, minus X for Right. The fold
    ''' marking is inside each case, so any other side draws nothing at all.
    ''' </summary>
    Friend Sub DrawSkirtBackSideBoxPleat(ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)

        Select Case giBBodySide
            Case eBodySide.Left
                DrawMarkings(BSideHip, BSideHem)

                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                dpP1.X = BSideHem.X + udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)
                dpP0.X = BSideHem.X + udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select

                ' The allowance outline is drawn only for no treatment or Godets, and only when
                ' SeamAll is positive.
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP0.Y = BSideHem.Y
                            dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = BSideHem.X
                            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                            dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                End Select
            Case eBodySide.Right
                DrawMarkings(BSideHip, BSideHem)
                dpP0.X = BSideHip.X - udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                dpP1.X = BSideHem.X - udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = BSideHip.X - udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)

                dpP0.X = BSideHem.X - udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = BSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP0.Y = BSideHem.Y
                            dpP1.X = BSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = BSideHem.X
                            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                            dpP1.X = BSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Front princess box pleat: always offset by +PleatWidth whatever the body side, the hem
    ''' across the pleat always uses DrawHemline, and the allowance is drawn whenever SeamAll is
    ''' positive regardless of the hemline treatment.
    ''' </summary>
    Friend Sub DrawPrincessSkirtFrontSideBoxPleat(ByVal FLDartPoint As Point2d, ByVal FCenterHem As Point2d)

        DrawMarkings(FLDartPoint, FCenterHem)

        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
        dpP0.Y = FLDartPoint.Y

        dpP1.X = FCenterHem.X + udtSetting.PleatWidth
        dpP1.Y = FCenterHem.Y

        AddLineBP(dpP0, dpP1)

        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
        dpP0.Y = FLDartPoint.Y
        AddLineBP(dpP0, FLDartPoint)

        dpP0.X = FCenterHem.X + udtSetting.PleatWidth
        dpP0.Y = FCenterHem.Y

        DrawHemline(dpP0, FCenterHem)

        'Seams
        If udtSetting.SeamAll > 0 Then
            ' Allowance outline: a vertical SeamAll past the pleat line running HemWidth down,
            ' then a horizontal at that depth back to FCenterHem.X.
            dpP0.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FCenterHem.X
            dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Back princess box pleat, the same as the front one but offset to minus X.
    ''' </summary>
    Friend Sub DrawPrincessSkirtBackSideBoxPleat(ByVal BLDartPoint As Point2d, ByVal BCenterHem As Point2d)

        DrawMarkings(BLDartPoint, BCenterHem)

        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
        dpP0.Y = BLDartPoint.Y

        dpP1.X = BCenterHem.X - udtSetting.PleatWidth
        dpP1.Y = BCenterHem.Y

        AddLineBP(dpP0, dpP1)

        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
        dpP0.Y = BLDartPoint.Y
        AddLineBP(dpP0, BLDartPoint)

        dpP0.X = BCenterHem.X - udtSetting.PleatWidth
        dpP0.Y = BCenterHem.Y

        DrawHemline(dpP0, BCenterHem)

        'Seams
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP0.Y = BCenterHem.Y
            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BCenterHem.X
            dpP0.Y = BCenterHem.Y - udtSetting.HemWidth
            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Draws a curved front shirt-tail hem from CF to the side. FSideWaist is ByRef but is only
    ''' read. FHip is ByVal, so the NoDarts override below stays local.
    ''' </summary>
    Friend Sub SheathShirtTailHemShapeFront(ByRef FSideWaist As Point2d, ByVal FHip As Double)
        Dim WBandFlare As Double
        ' Kept in the module field.
        FrontFinLength = -udtSetting.FinLength

        ' Any darted waist fit pushes the side hem end 0.5 past FHip; NoDarts adds nothing.
        If udtStyle.WaistFit <> eWaist.NoDarts Then
            WBandFlare = 0.5
        Else
            WBandFlare = 0
        End If

        ' For NoDarts the hip width is replaced by the side waist's distance from CF, so the side
        ' seam drops straight down.
        If udtStyle.WaistFit = eWaist.NoDarts Then FHip = Abs(FSideWaist.X)

        ' FrontFinLength here is -FinLength without CfExtension; the level section subtracts
        ' CfExtension itself. With FinLength 10, CfExtension 0, FHip 9 and darts: level from (0,
        ' -10) to (-3, -10), an arc to (-6.03, -8.5), a second arc through (-6.75, -9) to (-9.5,
        ' -7), and the side seam from FSideWaist to (-9.5, -7), so the hem rises 3 toward the
        ' side.
        dpP0.X = 0
        dpP0.Y = FrontFinLength - udtSetting.CfExtension

        dpP1.X = -(FHip / 3)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension

        AddLineBP(dpP0, dpP1)
        dpP0.X = -(FHip / 3)
        dpP0.Y = FrontFinLength - udtSetting.CfExtension

        ' The first arc's middle point is 0.25 further out than its start, at the same height.
        dpP1.X = -(FHip / 3 + 0.25)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension

        dpP2.X = -(FHip * 0.67)
        dpP2.Y = FrontFinLength + 1.5

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(FHip * 0.67)
        dpP0.Y = FrontFinLength + 1.5

        dpP1.X = -(FHip * 0.75)
        dpP1.Y = FrontFinLength + 2

        ' WBandFlare only moves this last end point and the side seam end; the second arc's middle
        ' point uses FHip alone.
        dpP2.X = -(FHip + WBandFlare)
        dpP2.Y = FrontFinLength + 3

        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = -(FHip + WBandFlare)
        dpP1.Y = FrontFinLength + 3

        ' The side seam ends exactly where the second arc ends.
        AddLineBP(FSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' Back shirt tail, with X measured from center back at -gdBodyWidth. BackFinLength already
    ''' subtracts CbExtension, and the level section subtracts it again: FinLength 10 and
    ''' CbExtension 1 put it at Y -12. The first arc starts at that same height. BHip
    ''' is used as passed even for undarted fits.
    ''' </summary>
    Friend Sub SheathShirtTailHemShapeBack(ByRef BSideWaist As Point2d, ByRef BHip As Double)
        ' WBandFlare follows the same rule as the front: 0.5 for any darted fit, 0 for NoDarts.
        Dim WBandFlare As Double
        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)

        If udtStyle.WaistFit <> eWaist.NoDarts Then
            WBandFlare = 0.5
        Else
            WBandFlare = 0
        End If

        ' With gdBodyWidth 20, BHip 9, FinLength 10, CbExtension 0 and darts: level from (-20,
        ' -10) to (-17, -10), an arc to (-13.97, -8.5), then a second arc to (-10.5, -7), where
        ' the side seam from BSideWaist ends.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension

        dpP1.X = -(gdBodyWidth - BHip / 3)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - BHip / 3)
        dpP0.Y = BackFinLength - udtSetting.CbExtension

        dpP1.X = -(gdBodyWidth - BHip / 3 - 0.25)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        dpP2.X = -(gdBodyWidth - BHip * 0.67)
        dpP2.Y = BackFinLength + 1.5

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - BHip * 0.67)
        dpP0.Y = BackFinLength + 1.5

        dpP1.X = -(gdBodyWidth - BHip * 0.75)
        dpP1.Y = BackFinLength + 2

        dpP2.X = -(gdBodyWidth - (BHip + WBandFlare))
        dpP2.Y = BackFinLength + 3

        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(gdBodyWidth - (BHip + WBandFlare))
        dpP1.Y = BackFinLength + 3

        ' The side seam ends where the second arc ends.
        AddLineBP(BSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' Princess shirt tail front: the center panel and its dart leg are drawn on FrontLayer, the
    ''' side panel and the other leg on ExtraLayer4. All arguments are ByVal, while FrontFinLength,
    ''' HemAllowance, LDartPoint, Int1, P0 to P5 and LegLength are module fields written here.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeFront(ByVal DartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Dim WBandFlare As Double

        ' Unlike SheathShirtTailHemShapeFront, this fin length already includes CfExtension.
        FrontFinLength = -(udtSetting.FinLength + udtSetting.CfExtension)


        If udtStyle.WaistFit <> eWaist.NoDarts Then
            WBandFlare = 0.5
        Else
            WBandFlare = 0
        End If

        If udtStyle.WaistFit = eWaist.NoDarts Then FHip = Abs(FSideWaist.X)
        ' The hem allowance depth equals the seam allowance width.
        HemAllowance = udtSetting.SeamAll

        LDartPoint.X = DartPoint.X
        LDartPoint.Y = -udtSetting.LFDartLength

        GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

        ' When the hem is at or above the dart tip, FindInt pairs the dart leg with the level hem
        ' line and the leg stops there; otherwise the full leg is drawn, the tip is marked and a
        ' vertical continues from the tip down to hem height. LFDartLength 5 with FinLength 4 and
        ' CfExtension 0 gives -4 >= -5, so the leg is cut at the hem.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)

            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength

            AddLineBP(dpP0, LDartPoint)
        End If

        ' The center panel hem runs level from X 0 to the dart's X at fin height.
        dpP0.X = 0
        dpP0.Y = FrontFinLength

        dpP1.X = LDartPoint.X
        dpP1.Y = FrontFinLength
        DrawHemline(dpP0, dpP1)

        'Adding a line for the hem allowance to the waist dart point
        If udtSetting.SeamAll > 0 Then
            ' The allowance corner sits SeamAll to the minus X side of the dart and HemAllowance
            ' below the hem: SeamAll 0.5, dart X -4 and hem Y -10 give a vertical from (-4.5, -10)
            ' to (-4.5, -10.5), then a horizontal to (0, -10.5).
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength

            dpP1.X = LDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)


            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance

            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)

        'Waist Darts
        If FrontFinLength >= -udtSetting.LFDartLength Then
            ' Same cut-or-extend rule, for the other dart leg on the side panel.
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)

            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength

            AddLineBP(dpP0, LDartPoint)
        End If

        ' The side seam would run from (FSideWaist.X, 0) to the side hem end; only the part above
        ' P0, a third of the length up from the hem end, is drawn straight. With FSideWaist.X -8,
        ' FHip 9, darts and FrontFinLength -10 the seam is about 10.11 long, so P0 is about 3.37
        ' from the hem end.
        dpP0.X = FSideWaist.X
        dpP0.Y = 0

        dpP1.X = -(FHip + WBandFlare)
        dpP1.Y = FrontFinLength

        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP1, dpP0, CType(LegLength / 3, Double), P0)
        AddLineBP(dpP0, P0)

        ' LegLength now holds that lower third, and P5, half of it from the hem end, gives the Y
        ' used for the curve point dpP2.
        LegLength = LINELENGTH(dpP1, P0)

        Locate(dpP1, dpP0, CType(LegLength / 2, Double), P5)
        'Like cuff and opening
        Locate(P0, dpP0, 0.5, P1)


        LinePt(P0, P1, 0.5, -gdRAngle, P2)

        dpP0.X = 0
        dpP0.Y = FrontFinLength

        dpP1.X = -(FHip + WBandFlare)
        dpP1.Y = FrontFinLength

        ' P3 and P4 sit at a third and two thirds of the level hem width; P3.X is then forced to
        ' the dart's X at fin height, and dpP2 takes P4.X with P5.Y. A width of 9.5 puts P4.X near
        ' -6.33.
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP0, dpP1, CType(LegLength / 3, Double), P3)
        Locate(dpP0, dpP1, CType(LegLength / 3 * 2, Double), P4)
        P3.X = LDartPoint.X
        dpP2.X = P4.X
        dpP2.Y = P5.Y

        dpP1.X = P3.X - 0.25
        dpP1.Y = FrontFinLength

        ' The side panel hem is two arcs meeting at dpP2: one ending at the dart's hem point, one
        ' from the side seam point P0, each with a middle point 0.25 off P3 or P0 at that point's
        ' height.
        AddArcBP(dpP2, dpP1, P3)

        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y

        AddArcBP(P0, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Back counterpart of the princess shirt tail, mirrored: the center back on BackLayer, the
    ''' side panel on ExtraLayer5, the allowance on the plus X side of the dart, arc offsets
    ''' reversed and LinePt given +gdRAngle.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeBack(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        Dim WBandFlare As Double

        ' Unlike SheathShirtTailHemShapeBack, this fin length does not include CbExtension.
        BackFinLength = -udtSetting.FinLength

        HemAllowance = udtSetting.SeamAll

        LDartPoint.X = BUDartPoint.X
        LDartPoint.Y = -udtSetting.LBDartLength

        GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

        ' A strict comparison here: a hem exactly at the dart tip takes the full-leg branch, where
        ' the front's >= takes the cut branch.
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)

            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength

            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)

        'Adding a line for the hem allowance to the waist dart point
        If udtSetting.SeamAll > 0 Then
            ' Allowance corner SeamAll to the plus X side of the dart and HemAllowance below the
            ' hem, then a horizontal back to the CB line.
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength

            dpP1.X = LDartPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance

            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer5)

        'Darts
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)

            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength

            AddLineBP(dpP0, LDartPoint)
        End If

        BSideWaist.X = BSideWaist.X

        ' The side hem end sits BHip in from the CB line, with no waistband flare term.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength

        LegLength = LINELENGTH(BSideWaist, dpP1)

        Locate(dpP1, BSideWaist, CType(LegLength / 3, Double), P0)
        AddLineBP(BSideWaist, P0)

        LegLength = LINELENGTH(dpP1, P0)


        Locate(dpP1, BSideWaist, CType(LegLength / 2, Double), P5)
        'like cuff and opening
        Locate(P0, BSideWaist, 0.5, P1)
        LinePt(P0, P1, 0.5, gdRAngle, P2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength


        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength


        LegLength = LINELENGTH(dpP0, dpP1)


        Locate(dpP0, dpP1, CType(LegLength / 3, Double), P3)
        Locate(dpP0, dpP1, CType(LegLength / 3 * 2, Double), P4)

        dpP2.X = P4.X
        dpP2.Y = P5.Y

        ' The first arc starts at the dart's hem point with its middle point 0.25 toward plus X;
        ' the second starts at P0 with its middle point 0.25 toward minus X; both end at dpP2.
        dpP1.X = LDartPoint.X + 0.25
        dpP1.Y = BackFinLength

        dpP0.X = LDartPoint.X
        dpP0.Y = BackFinLength

        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = P0.X - 0.25
        dpP1.Y = P0.Y

        AddArcBP(P0, dpP1, dpP2)

    End Sub

    ''' <summary>
    ''' Right-hand mirror of SheathShirtTailHemShapeFront with X positive. FHip is used as passed
    ''' even for NoDarts, and FrontFinLength is -FinLength without CfExtension.
    ''' </summary>
    Friend Sub SheathShirtTailRightHemShapeFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Dim WBandFlare As Double

        FrontFinLength = -udtSetting.FinLength

        If udtStyle.WaistFit <> eWaist.NoDarts Then
            WBandFlare = 0.5
        Else
            WBandFlare = 0
        End If

        ' With FinLength 10, CfExtension 0, FHip 9 and darts: level from (0, -10) to (3, -10),
        ' arcs to (6.03, -8.5) and then (9.5, -7), where the side seam ends.
        dpP0.X = 0
        dpP0.Y = FrontFinLength - udtSetting.CfExtension

        dpP1.X = FHip / 3
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        AddLineBP(dpP0, dpP1)

        dpP0.X = FHip / 3
        dpP0.Y = FrontFinLength - udtSetting.CfExtension

        dpP1.X = FHip / 3 + 0.25
        dpP1.Y = FrontFinLength - udtSetting.CfExtension

        dpP2.X = FHip * 0.67
        dpP2.Y = FrontFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = FHip * 0.67
        dpP0.Y = FrontFinLength + 1.5

        dpP1.X = FHip * 0.75
        dpP1.Y = FrontFinLength + 2

        dpP2.X = FHip + WBandFlare
        dpP2.Y = FrontFinLength + 3

        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = FHip + WBandFlare
        dpP1.Y = FrontFinLength + 3

        AddLineBP(FSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' Mirror of SheathShirtTailHemShapeBack, growing further into minus X past -gdBodyWidth.
    ''' BackFinLength includes CbExtension and the level section subtracts it again.
    ''' </summary>
    Friend Sub SheathShirtTailRightHemShapeBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)
        Dim WBandFlare As Double

        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)

        If udtStyle.WaistFit <> eWaist.NoDarts Then
            WBandFlare = 0.5
        Else
            WBandFlare = 0
        End If

        ' With gdBodyWidth 20, BHip 9, FinLength 10 and CbExtension 1, BackFinLength is -11 and
        ' the level section runs at Y -12 from -20 to -23.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension

        dpP1.X = -(gdBodyWidth + BHip / 3)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + BHip / 3)
        dpP0.Y = BackFinLength - udtSetting.CbExtension

        dpP1.X = -(gdBodyWidth + BHip / 3 + 0.25)
        dpP1.Y = BackFinLength - udtSetting.CbExtension

        dpP2.X = -(gdBodyWidth + BHip * 0.67)
        dpP2.Y = BackFinLength + 1.5

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth + BHip * 0.67)
        dpP0.Y = BackFinLength + 1.5

        dpP1.X = -(gdBodyWidth + BHip * 0.75)
        dpP1.Y = BackFinLength + 2

        dpP2.X = -(gdBodyWidth + (BHip + WBandFlare))
        dpP2.Y = BackFinLength + 3

        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = -(gdBodyWidth + (BHip + WBandFlare))
        dpP1.Y = BackFinLength + 3

        AddLineBP(BSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' Three-panel front: side panel on SmoothLayer1, middle panel on ExtraLayer4, center panel on
    ''' FrontLayer, each with its own copy of the shared seams. Arguments are ByVal, so moving
    ''' FCenterHem stays local. gdFHemline is built up as the sum of the three panel hems plus the
    ''' extension.
    ''' </summary>
    Friend Sub SkirtFrontPrincessPanelHemShapes(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal FPanelHem As Point2d,
                                                ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d,
                                                ByVal SideWaistRightDart As Point2d, ByVal SideWaistLeftDart As Point2d,
                                                ByVal FLDartPoint As Point2d, ByVal SideFLDartPoint As Point2d, ByVal FSideHem As Point2d)
        Dim FExt, BExt As Double

        GetExtensions(FExt, BExt)

        'A good idea is to develop at the same time the back as developing both parts of the dart
        GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer1)

        ' Dart legs and markers are drawn only for components One and Three; component Two draws
        ' none here.
        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawPrincessSkirtFrontSideBoxPleat(SideFLDartPoint, FPanelHem)
        Else
            AddLineBP(FPanelHem, SideFLDartPoint)
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FSideHem, FPanelHem)
        Else
            DrawHemline(FSideHem, FPanelHem)
        End If

        ' The side panel hem chord, kept to add to gdFHemline below.
        Dim FrontskirtSideLength As Double = LINELENGTH(FSideHem, FPanelHem)

        GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)

        ' For a U-closure neckline FCenterHem moves to X FExt and drops by FrontHemDepth, which
        ' shapes both the middle and the center panel.
        If udtStyle.FNeckline = eFNeck.UClosure Then
            FCenterHem.X = FExt
            FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
        End If

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideWaistRightDart, SideFLDartPoint)
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
        End Select

        ' The middle panel has two seams: the center-side one uses the princess helper
        ' (+PleatWidth), the side one DrawSkirtFrontSideBoxPleat (sign from giFBodySide).
        If udtStyle.SsBoxPleat Then
            DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
        Else
            AddLineBP(FCenterHem, FLDartPoint)
        End If

        If udtStyle.SsBoxPleat Then
            DrawSkirtFrontSideBoxPleat(SideFLDartPoint, FPanelHem)
        Else
            AddLineBP(FPanelHem, SideFLDartPoint)
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FPanelHem, FCenterHem)
        Else
            DrawHemline(FPanelHem, FCenterHem)
        End If

        ' Side plus middle: a side hem of 4 and middle hem of 5 store 9 here; a center hem of 3
        ' and extension of 0.5 later make 12.5.
        gdFHemline = LINELENGTH(FPanelHem, FCenterHem) + FrontskirtSideLength

        GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
        Else
            AddLineBP(FCenterHem, FLDartPoint)
        End If

        Select Case udtStyle.UClosure
            ' Closure 11 joins FCenterHem up to (FExt, 0) and down from (FCenterHem.X, CfHem.Y)
            ' instead of drawing a CF hem; the FCenterHem-to-CfHem distance is still added to
            ' gdFHemline.
            Case 11
                'Closure extension to the left
                dpP0.X = FExt
                dpP0.Y = 0
                AddLineBP(FCenterHem, dpP0)
                dpP0.X = FCenterHem.X
                dpP0.Y = CfHem.Y
                AddLineBP(dpP0, FCenterHem)
            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CfHem, FCenterHem)
                Else
                    DrawHemline(CfHem, FCenterHem)
                End If
        End Select

        ' Adds the center panel hem chord and the extension to the side and middle sum.
        gdFHemline = gdFHemline + LINELENGTH(FCenterHem, CfHem) + gdFHemlineExt
        If udtSetting.SeamAll > 0 Then
            'A Seam has to be added
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelFrontHemline(CfHem, FCenterHem, FPanelHem, FSideHem)
            End If
        End If

        If udtStyle.FKickPleat Then DrawFrontKickPleat(0)
    End Sub

    ''' <summary>
    ''' Three-panel back on SmoothLayer2, ExtraLayer5 and BackLayer, ByVal throughout. Without a box
    ''' pleat each seam line is drawn only when its hem point has a lower Y than SideBLDartPoint;
    ''' the center seam is also compared with SideBLDartPoint rather than BLDartPoint.
    ''' </summary>
    Friend Sub SkirtBackPrincessPanelHemShapes(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal BPanelHem As Point2d,
                                               ByVal WaistLeftDart As Point2d, ByVal WaistRightDart As Point2d,
                                               ByVal SideWaistRightDart As Point2d, ByVal SideWaistLeftDart As Point2d,
                                               ByVal BLDartPoint As Point2d, ByVal SideBLDartPoint As Point2d, ByVal BSideHem As Point2d)

        GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer2)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideBLDartPoint, SideWaistRightDart)
                FilledRectangleMarking(SideBLDartPoint)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawPrincessSkirtBackSideBoxPleat(SideBLDartPoint, BPanelHem)
        Else
            ' Skipped when the panel hem is at or above the side dart point.
            If BPanelHem.Y < SideBLDartPoint.Y Then AddLineBP(BPanelHem, SideBLDartPoint)
        End If


        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BSideHem, BPanelHem)
        Else
            DrawHemline(BSideHem, BPanelHem)
        End If

        Dim BackSkirtSideLength As Double = LINELENGTH(BSideHem, BPanelHem)

        GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer5)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideBLDartPoint, SideWaistLeftDart)
                AddLineBP(BLDartPoint, WaistRightDart)
                FilledRectangleMarking(BLDartPoint)
                FilledRectangleMarking(SideBLDartPoint)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
        Else
            ' Compared with SideBLDartPoint.Y, although the line runs to BLDartPoint.
            If BCenterHem.Y < SideBLDartPoint.Y Then AddLineBP(BCenterHem, BLDartPoint)
        End If

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(SideBLDartPoint, BPanelHem)
        Else
            If BPanelHem.Y < SideBLDartPoint.Y Then AddLineBP(BPanelHem, SideBLDartPoint)
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BPanelHem, BCenterHem)
        Else
            DrawHemline(BPanelHem, BCenterHem)
        End If

        ' Side plus middle panel chords; the center chord and extension are added after the center
        ' panel is drawn.
        gdBHemline = LINELENGTH(BPanelHem, BCenterHem) + BackSkirtSideLength

        GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(BLDartPoint, WaistLeftDart)
                FilledRectangleMarking(BLDartPoint)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
        Else
            If BCenterHem.Y < SideBLDartPoint.Y Then AddLineBP(BCenterHem, BLDartPoint)
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CbHem, BCenterHem)
        Else
            DrawHemline(CbHem, BCenterHem)
        End If

        gdBHemline = gdBHemline + LINELENGTH(BCenterHem, CbHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            'A Seam has to be added
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelBackHemline(CbHem, BCenterHem, BPanelHem, BSideHem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ruched front, laid out like the three-panel front but with the middle panel's hem lowered
    ''' for gathering. All points are ByRef, so the U-closure move of FCenterHem reaches the caller.
    ''' </summary>
    Friend Sub SkirtFrontRuchedHemShapes(ByRef CfHem As Point2d, ByRef FCenterHem As Point2d, ByRef FPanelHem As Point2d,
                                         ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d,
                                         ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d,
                                         ByRef FLDartPoint As Point2d, ByRef SideFLDartPoint As Point2d, ByRef FSideHem As Point2d)
        Dim ExtD As Double
        Dim FrontskirtSideLength As Double
        Dim EastHem, FEastHem As Point2d

        Select Case udtStyle.StyleName
            Case "Ruched"
                EastHem.X = FCenterHem.X
                ' The drop is FinLength times (SkirtGathers - 1): FinLength 10 with SkirtGathers
                ' 1.5 lowers EastHem by 5, while SkirtGathers 1 gives no drop. For any other style
                ' name EastHem and FEastHem keep their initial values.
                EastHem.Y = FCenterHem.Y - (udtSetting.SkirtGathers * udtSetting.FinLength - udtSetting.FinLength)
                FEastHem.X = FPanelHem.X
                FEastHem.Y = EastHem.Y
        End Select

        ' ExtD becomes FCenterHem.X for a U-closure neckline and the top of the closure 11 CF
        ' edge.
        GetExtensions(ExtD, BExtension)
        'A good idea is to develop at the same time the back as developing both parts of the dart
        GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer1)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
        End Select

        ' SideBoxPleat, not SsBoxPleat, controls these pleats, which are drawn in place: the fold,
        ' the hem across the pleat and the allowance outline all go through DrawMarkings rather
        ' than DrawHemline or DrawHemlineSeam.
        If udtStyle.SideBoxPleat Then
            DrawMarkings(SideFLDartPoint, FPanelHem)

            dpP0.X = SideFLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = SideFLDartPoint.Y

            dpP1.X = FPanelHem.X + udtSetting.PleatWidth
            dpP1.Y = FPanelHem.Y

            AddLineBP(dpP0, dpP1)

            dpP0.X = SideFLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = SideFLDartPoint.Y
            AddLineBP(dpP0, SideFLDartPoint)

            dpP0.X = FPanelHem.X + udtSetting.PleatWidth
            dpP0.Y = FPanelHem.Y

            DrawMarkings(dpP0, FPanelHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FPanelHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = FPanelHem.Y
                dpP1.X = FPanelHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = FPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = FPanelHem.X
                dpP0.Y = FPanelHem.Y - udtSetting.HemWidth
                dpP1.X = FPanelHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = FPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            AddLineBP(FPanelHem, SideFLDartPoint)
        End If
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FSideHem, FPanelHem)
        Else
            DrawHemline(FSideHem, FPanelHem)
        End If

        ' The side panel hem chord at FPanelHem level, kept for gdFHemline.
        FrontskirtSideLength = LINELENGTH(FSideHem, FPanelHem)

        GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer4)

        ' Moves FCenterHem for a U-closure neckline; being ByRef, the caller sees the new point.
        If udtStyle.FNeckline = eFNeck.UClosure Then
            FCenterHem.X = ExtD
            FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
        End If

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideWaistRightDart, SideFLDartPoint)
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FilledRectangleMarking(SideFLDartPoint)
        End Select

        If udtStyle.SideBoxPleat Then
            DrawMarkings(FLDartPoint, FCenterHem)

            dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = FLDartPoint.Y

            dpP1.X = FCenterHem.X + udtSetting.PleatWidth
            dpP1.Y = FCenterHem.Y

            AddLineBP(dpP0, dpP1)

            dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = FLDartPoint.Y

            AddLineBP(dpP0, FLDartPoint)

            dpP0.X = FCenterHem.X + udtSetting.PleatWidth
            dpP0.Y = FCenterHem.Y

            DrawMarkings(dpP0, FCenterHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = FCenterHem.Y

                dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = FCenterHem.X
                dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
                dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            ' Without the pleat, the middle panel seams run from the lowered EastHem and FEastHem,
            ' and the hem between them is the lowered line.
            AddLineBP(EastHem, FLDartPoint)

        End If

        If udtStyle.SideBoxPleat Then
            DrawMarkings(SideFLDartPoint, FPanelHem)

            dpP0.X = SideFLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = SideFLDartPoint.Y

            dpP1.X = FPanelHem.X - udtSetting.PleatWidth
            dpP1.Y = FPanelHem.Y

            AddLineBP(dpP0, dpP1)

            dpP0.X = SideFLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = SideFLDartPoint.Y
            AddLineBP(dpP0, SideFLDartPoint)

            dpP0.X = FPanelHem.X - udtSetting.PleatWidth
            dpP0.Y = FPanelHem.Y

            DrawMarkings(dpP0, FPanelHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FPanelHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP0.Y = FPanelHem.Y
                dpP1.X = FPanelHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = FPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = FPanelHem.X
                dpP0.Y = FPanelHem.Y - udtSetting.HemWidth
                dpP1.X = FPanelHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = FPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            ' Seam from the lowered FEastHem up to the side dart point.
            AddLineBP(FEastHem, SideFLDartPoint)
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FEastHem, EastHem)
        Else
            'The length of that needs to be gathered
            DrawHemline(FEastHem, EastHem)
        End If
        ' Measured between FPanelHem and FCenterHem, not the lowered points the hem was drawn on.
        gdFHemline = LINELENGTH(FPanelHem, FCenterHem) + FrontskirtSideLength

        'The waist darts
        GetLayer(iLayerNum, colLayerColor, eLayer.FrontLayer)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
        End Select

        If udtStyle.SideBoxPleat Then
            DrawMarkings(FLDartPoint, FCenterHem)

            dpP0.X = FLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = FLDartPoint.Y

            dpP1.X = FCenterHem.X - udtSetting.PleatWidth
            dpP1.Y = FCenterHem.Y

            AddLineBP(dpP0, dpP1)

            dpP0.X = FLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = FLDartPoint.Y

            AddLineBP(dpP0, FLDartPoint)

            dpP0.X = FCenterHem.X - udtSetting.PleatWidth
            dpP0.Y = FCenterHem.Y

            DrawMarkings(dpP0, FCenterHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP0.Y = FCenterHem.Y
                dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = FCenterHem.X
                dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
                dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            ' The center panel seam starts at FCenterHem, without the gathering drop.
            AddLineBP(FCenterHem, FLDartPoint)
        End If

        Select Case udtStyle.UClosure
            ' Same closure 11 handling as SkirtFrontPrincessPanelHemShapes, using ExtD for the top
            ' of the edge.
            Case 11
                'Closure extension to the left
                dpP0.X = ExtD
                dpP0.Y = 0
                AddLineBP(FCenterHem, dpP0)
                dpP0.X = FCenterHem.X
                dpP0.Y = CfHem.Y
                AddLineBP(dpP0, FCenterHem)
            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CfHem, FCenterHem)
                Else
                    DrawHemline(CfHem, FCenterHem)
                End If
        End Select

        gdFHemline = gdFHemline + LINELENGTH(FCenterHem, CfHem) + gdFHemlineExt

        If udtSetting.SeamAll > 0 Then
            'A Seam has to be added
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelFrontHemline(CfHem, FCenterHem, FPanelHem, FSideHem)
            End If
        End If

        If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

    End Sub

    ''' <summary>
    ''' Ruched back, mirroring the ruched front with WestHem and BWestHem as the lowered middle
    ''' panel hem and pleat offsets of opposite sign; it takes no extension from GetExtensions.
    ''' </summary>
    Friend Sub SkirtBackRuchedHemShapes(ByRef CbHem As Point2d, ByRef BCenterHem As Point2d, ByRef BPanelHem As Point2d,
                                         ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d,
                                         ByRef SideWaistRightDart As Point2d, ByRef SideWaistLeftDart As Point2d,
                                         ByRef BLDartPoint As Point2d, ByRef SideBLDartPoint As Point2d, ByRef BSideHem As Point2d)

        Dim BackskirtSideLength As Double
        Dim WestHem, BWestHem As Point2d
        Dim sPointPos As String


        Select Case udtStyle.StyleName
            Case "Ruched"
                WestHem.X = BCenterHem.X
                ' Same drop as the front: FinLength times (SkirtGathers - 1) below BCenterHem;
                ' other style names leave WestHem and BWestHem at their initial values.
                WestHem.Y = BCenterHem.Y - (udtSetting.SkirtGathers * udtSetting.FinLength - udtSetting.FinLength)
                BWestHem.X = BPanelHem.X
                BWestHem.Y = WestHem.Y
        End Select


        GetLayer(iLayerNum, colLayerColor, eLayer.SmoothLayer2)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideBLDartPoint, SideWaistRightDart)
                FilledRectangleMarking(SideBLDartPoint)
        End Select

        ' The first pleat on the side panel goes to minus X, and the middle panel's side pleat
        ' below goes to plus X.
        If udtStyle.SideBoxPleat Then
            DrawMarkings(SideBLDartPoint, BPanelHem)

            dpP0.X = SideBLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = SideBLDartPoint.Y

            dpP1.X = BPanelHem.X - udtSetting.PleatWidth
            dpP1.Y = BPanelHem.Y

            AddLineBP(dpP0, dpP1)

            dpP0.X = SideBLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = SideBLDartPoint.Y
            AddLineBP(dpP0, SideBLDartPoint)

            dpP0.X = BPanelHem.X - udtSetting.PleatWidth
            dpP0.Y = BPanelHem.Y

            DrawMarkings(dpP0, BPanelHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BPanelHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP0.Y = BPanelHem.Y
                dpP1.X = BPanelHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = BPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = BPanelHem.X
                dpP0.Y = BPanelHem.Y - udtSetting.HemWidth
                dpP1.X = BPanelHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = BPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            AddLineBP(BPanelHem, SideBLDartPoint)
        End If
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BSideHem, BPanelHem)
        Else
            DrawHemline(BSideHem, BPanelHem)
        End If

        BackskirtSideLength = LINELENGTH(BSideHem, BPanelHem)

        GetLayer(iLayerNum, colLayerColor, eLayer.ExtraLayer5)

        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(SideBLDartPoint, SideWaistLeftDart)
                AddLineBP(BLDartPoint, WaistRightDart)
                FilledRectangleMarking(BLDartPoint)
                FilledRectangleMarking(SideBLDartPoint)
        End Select

        If udtStyle.SideBoxPleat Then
            DrawMarkings(BLDartPoint, BCenterHem)

            dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = BLDartPoint.Y

            dpP1.X = BCenterHem.X - udtSetting.PleatWidth
            dpP1.Y = BCenterHem.Y

            AddLineBP(dpP0, dpP1)

            dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
            dpP0.Y = BLDartPoint.Y

            AddLineBP(dpP0, BLDartPoint)

            dpP0.X = BCenterHem.X - udtSetting.PleatWidth
            dpP0.Y = BCenterHem.Y

            DrawMarkings(dpP0, BCenterHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP0.Y = BCenterHem.Y
                dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - udtSetting.HemWidth
                dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            ' Without the pleat, the middle panel's center seam starts from the lowered WestHem.
            AddLineBP(WestHem, BLDartPoint)
        End If

        If udtStyle.SideBoxPleat Then
            DrawMarkings(SideBLDartPoint, BPanelHem)

            dpP0.X = SideBLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = SideBLDartPoint.Y
            dpP1.X = BPanelHem.X + udtSetting.PleatWidth
            dpP1.Y = BPanelHem.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = SideBLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = SideBLDartPoint.Y
            AddLineBP(dpP0, SideBLDartPoint)

            dpP0.X = BPanelHem.X + udtSetting.PleatWidth
            dpP0.Y = BPanelHem.Y

            DrawMarkings(dpP0, BPanelHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BPanelHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = BPanelHem.Y
                dpP1.X = BPanelHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = BPanelHem.X
                dpP0.Y = BPanelHem.Y - udtSetting.HemWidth
                dpP1.X = BPanelHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BPanelHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            AddLineBP(BWestHem, SideBLDartPoint)
        End If
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BWestHem, WestHem)
        Else
            DrawHemline(BWestHem, WestHem)
        End If

        ' Measured between BPanelHem and BCenterHem, not the lowered West points.
        gdBHemline = LINELENGTH(BPanelHem, BCenterHem) + BackskirtSideLength

        'The darts
        GetLayer(iLayerNum, colLayerColor, eLayer.BackLayer)
        Select Case giComponentFlag
            Case eComponent.One, eComponent.Three
                AddLineBP(BLDartPoint, WaistLeftDart)
                FilledRectangleMarking(BLDartPoint)
        End Select

        If udtStyle.SideBoxPleat Then
            DrawMarkings(BLDartPoint, BCenterHem)

            dpP0.X = BLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = BLDartPoint.Y

            dpP1.X = BCenterHem.X + udtSetting.PleatWidth
            dpP1.Y = BCenterHem.Y

            AddLineBP(dpP0, dpP1)

            dpP0.X = BLDartPoint.X + udtSetting.PleatWidth
            dpP0.Y = BLDartPoint.Y

            AddLineBP(dpP0, BLDartPoint)

            dpP0.X = BCenterHem.X + udtSetting.PleatWidth
            dpP0.Y = BCenterHem.Y

            DrawMarkings(dpP0, BCenterHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = BCenterHem.Y
                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)

                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - udtSetting.HemWidth
                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                DrawMarkings(dpP0, dpP1)
            End If
        Else
            ' The center panel seam starts at BCenterHem, without the gathering drop.
            AddLineBP(BCenterHem, BLDartPoint)
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CbHem, BCenterHem)
        Else
            DrawHemline(CbHem, BCenterHem)
        End If

        ' Adds the center panel hem chord and the extension to the side and middle sum.
        gdBHemline = gdBHemline + LINELENGTH(BCenterHem, CbHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            'A Seam has to be added
            If udtStyleText.HemlineTreatment = "None" Then
                DrawStraightPrincessPanelBackHemline(CbHem, BCenterHem, BPanelHem, BSideHem)
            End If
        End If
    End Sub
End Module
