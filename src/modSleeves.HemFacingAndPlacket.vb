' Draws the sleeve hem facing piece and the underarm placket, short-sleeve split and hem
' allowances of a 2D sleeve pattern. The routines share module-level state: the underarm points
' BUArmPt and FUarmPt, the wrist points BWristPt and FWristPt, scratch points P0–P5, dpP0 and
' dpP1, and globals such as gdFinWrist. DrawSleeveHemFacing computes its own wrist points from the
' bicep and hem settings, while DrawSleeveUnderarmPlacket gets them from GetWristPts; both expect
' the underarm points to be set already. AddSleeveHem overwrites the shared scratch points, so
' values held in them before the call do not survive it.
Imports System.Reflection

Partial Module modSleeves

#Region "Variables"

#End Region

#Region "Classic 2D Pattern"

#Region "Hem Facing"
    ''' <summary>
    ''' Draw a curved sleeve hem facing.
    ''' </summary>
    Friend Sub DrawSleeveHemFacing(ByVal SlvLength As Double, ByVal XOffset As Double)
        ' Pleat points used only by the accommodate-elbow hem shape (8) with a plain or French
        ' seam.
        Dim dpPleatBack As Point2d, dpPleatFront As Point2d
        ' Top corners of the facing, placed up the underarm seams from each wrist point; the line
        ' between them is the facing's upper edge.
        Dim dpFacingFront As Point2d, dpFacingBack As Point2d
        Try
            'Draw sleeve hem facing pieces.
            gActiveCAD.SetLayer(-1, 124)
            ' The facing is drawn on layer 124 in the cuff colour. AddSeams, DrawText and
            ' SeparatePieces below all act on layer 124, so the layer must be set before any line
            ' is added.
            gActiveCAD.SetColor(-1, colCuff)

            ' A zero pleat width is replaced by 1. This writes back into the shared settings, so
            ' later routines also see 1.
            If udtSetting.SleevePleatWidth = 0 Then udtSetting.SleevePleatWidth = 1

            ' CenterBicep is the x of the bicep midpoint; with BBicep 10 and Bicep 16 it is -(10 -
            ' 8) = -2, and the wrist points are placed Wrist either side of it.
            CenterBicep = -(BBicep - (Bicep / 2))

            ' Wrist is half the finished wrist width. It is narrowed only when the bicep exceeds
            ' the hem circumference; otherwise it stays at half the bicep, e.g. Bicep 9 and hem 10
            ' give Wrist 4.5. Cuff styles in neither list below leave Wrist at its previous module
            ' value.
            If Bicep > udtSetting.SleeveHemCir Then
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 1, 2, 3, 4, 9, 12, 13, 14
                            ' For these cuff styles the half-width comes from the cuff length, so
                            ' a cuff length of 10 gives Wrist 5 whatever the hem circumference.
                            Wrist = udtSetting.SleeveCuffLength / 2
                        Case 5, 6, 7, 8, 10, 11, 20 ' French Cuff
                            Wrist = udtSetting.SleeveHemCir / 2
                    End Select
                Else
                    Wrist = udtSetting.SleeveHemCir / 2
                End If
            Else
                Wrist = Bicep / 2
            End If

            Select Case udtStyle.SleeveHemShape
                Case 5              'tapered
                    ' The wrist points start a full sleeve length straight below the back
                    ' underarm; Locate then places each at SleeveLength along its
                    ' underarm-to-wrist line, so the slanted seam keeps that length, and copying
                    ' the back y to the front keeps the wrist line level.
                    BWristPt.x = CenterBicep - Wrist
                    BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
                    FWristPt.x = CenterBicep + Wrist + XOffset
                    FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                    FWristPt.y = BWristPt.y
                Case 6              'straight
                    ' Same placement as the tapered case; the two shapes differ only in the facing
                    ' and centre mark drawn below.
                    BWristPt.x = CenterBicep - Wrist
                    BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
                    FWristPt.x = CenterBicep + Wrist + XOffset
                    FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                    FWristPt.y = BWristPt.y
                Case 8              'accommodate elbow
                    ' This shape recomputes CenterBicep and Wrist without regard to the cuff
                    ' style, and leaves the points directly below the underarm y with no Locate
                    ' step, because the elbow swing below sets their final positions.
                    CenterBicep = -(BBicep - (Bicep / 2))
                    If Bicep > udtSetting.SleeveHemCir Then
                        Wrist = (udtSetting.SleeveHemCir / 2)
                    Else
                        Wrist = Bicep / 2
                    End If
                    BWristPt.x = CenterBicep - Wrist
                    BWristPt.y = BUArmPt.y - udtSetting.SleeveLength
                    FWristPt.x = CenterBicep + Wrist + XOffset
                    FWristPt.y = BUArmPt.y - udtSetting.SleeveLength
            End Select

            Select Case udtStyle.SleeveSeam
                Case 1, 2 'Plain, French Seam
                    Dim dx As Double
                    Dim dpZero As Point2d
                    Select Case udtStyle.SleeveHemShape
                        Case 5      'tapered
                            ' The tapered facing reaches FacingWidth + 2 up each seam. The centre
                            ' mark is a V: P1 and P2 sit 1 either side of the wrist midpoint and
                            ' P0 is raised 2, so with wrist points at x 0 and 10 the V runs
                            ' through x 4, 5 and 6 with its tip 2 above the wrist line.
                            Locate(BWristPt, BUArmPt, udtSetting.FacingWidth + 2, dpFacingBack)
                            AddLineBP(dpFacingBack, BWristPt)
                            Locate(FWristPt, FUarmPt, udtSetting.FacingWidth + 2, dpFacingFront)
                            AddLineBP(dpFacingFront, FWristPt)
                            AddLineBP(dpFacingFront, dpFacingBack)
                            LocateMid(BWristPt, FWristPt, P0)
                            Locate(P0, BWristPt, 1, P1)
                            Locate(P0, FWristPt, 1, P2)
                            P0.y = P0.y + 2
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P2)
                            AddLineBP(P1, P0)
                            AddLineBP(P2, P0)
                        Case 6      'straight
                            ' The straight facing is FacingWidth deep. dpP0 only gives a downward
                            ' direction from the midpoint, so P1 lands 2 below it and the two
                            ' lines from the wrist points form a point in the hem edge.
                            Locate(BWristPt, BUArmPt, udtSetting.FacingWidth, dpFacingBack)
                            AddLineBP(dpFacingBack, BWristPt)
                            Locate(FWristPt, FUarmPt, udtSetting.FacingWidth, dpFacingFront)
                            AddLineBP(dpFacingFront, FWristPt)
                            AddLineBP(dpFacingFront, dpFacingBack)
                            LocateMid(BWristPt, FWristPt, P0)
                            dpP0.x = P0.x
                            dpP0.y = P0.y - 1 'hemline
                            Locate(P0, dpP0, 2, P1)
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P1)
                        Case 8      'accommodate elbow
                            ' Both pleat points start at one point of the unswung wrist line, on
                            ' the line down from the pivot, and are swung apart below with the wrist.
                            Locate(BWristPt, FWristPt, 2, dpPleatBack)
                            ' The front pleat point starts as a copy of the back one; the two
                            ' separate only when turned in opposite directions below.
                            dpPleatFront = dpPleatBack
                            ' dpZero, 2 right of the back elbow point at elbow height, is the
                            ' pivot for every turn in this case. dpP1 shares its x at y =
                            ' SlvLength, giving INCHtoRAD a vertical reference from which, with
                            ' the value 3, it derives the angle dx.
                            dpZero.x = BElbowPt.x + 2
                            dpZero.y = BElbowPt.y
                            dpP1.x = dpZero.x
                            dpP1.y = SlvLength
                            dx = INCHtoRAD(dpZero, dpP1, 3)
                            ' Each LinePt call keeps a point's distance from dpZero and turns it,
                            ' the back side by -dx and the front by +dx, so the wrist widens while
                            ' each point's distance from the pivot is unchanged.
                            LegLength = LINELENGTH(dpZero, BWristPt)
                            LinePt(dpZero, BWristPt, LegLength, -dx, BWristPt)
                            ' The facing tops here are 4 from each elbow point toward its swung
                            ' wrist, not FacingWidth from the wrist.
                            Locate(BElbowPt, BWristPt, 4, dpFacingBack)
                            AddLineBP(dpFacingBack, BWristPt)
                            LegLength = LINELENGTH(dpZero, FWristPt)
                            LinePt(dpZero, FWristPt, LegLength, dx, FWristPt)
                            Locate(FElbowPt, FWristPt, 4, dpFacingFront)
                            AddLineBP(dpFacingFront, FWristPt)
                            AddLineBP(dpFacingFront, dpFacingBack)
                            LegLength = LINELENGTH(dpZero, dpPleatBack)
                            LinePt(dpZero, dpPleatBack, LegLength, -dx, dpPleatBack)
                            LegLength = LINELENGTH(dpZero, dpPleatFront)
                            LinePt(dpZero, dpPleatFront, LegLength, dx, dpPleatFront)
                            ' P1 and P2 sit 2 from the swung pleat points toward the pivot; the
                            ' line between them and the circle markings show where the pleat is
                            ' matched.
                            Locate(dpPleatFront, dpZero, 2, P1)
                            Locate(dpPleatBack, dpZero, 2, P2)
                            AddLineBP(P1, P2)
                            CircleMarking(P1)
                            CircleMarking(P2)
                            ' A negative Locate distance moves away from the second point: P3 is
                            ' set 1 beyond the front pleat point on the side away from FWristPt,
                            ' then 0.5 further from P1. P4 is built the same way on the back.
                            Locate(dpPleatFront, FWristPt, -1, P3)
                            Locate(P3, P1, -0.5, P3)
                            Locate(dpPleatBack, BWristPt, -1, P4)
                            Locate(P4, P2, -0.5, P4)
                            ' The front leg P1–P3 is resized to the length of the back leg P2–P4
                            ' so both pleat legs match.
                            LegLength = LINELENGTH(P2, P4)
                            Locate(P1, P3, LegLength, P3)
                            AddLineBP(P1, P3)
                            AddLineBP(P2, P4)
                            ' The hem edge between each wrist and its pleat leg bends at P5: 0.5
                            ' in from the back wrist, and at the midpoint toward the front pleat
                            ' point. P5 is reused for the front once the back lines are drawn.
                            Locate(BWristPt, dpPleatBack, 0.5, P5)
                            AddLineBP(BWristPt, P5)
                            AddLineBP(P5, P4)
                            LegLength = LINELENGTH(P4, P5)
                            LocateMid(FWristPt, dpPleatFront, P5)
                            AddLineBP(FWristPt, P5)
                            AddLineBP(P5, P3)
                    End Select
                ' A rolled seam draws no facing top edge: each underarm edge is an arc defined by
                ' the underarm point, a point 0.25 above the wrist and the wrist, followed by the
                ' same centre marks as the plain seam. Seam styles other than 1, 2 and 3, and hem
                ' shape 8 here, draw no outline.
                Case 3              'rolled
                    Select udtStyle.SleeveHemShape
                        Case 5      'tapered
                            dpP1.x = BWristPt.x
                            dpP1.y = BWristPt.y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.x = FWristPt.x
                            dpP1.y = FWristPt.y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)
                            LocateMid(BWristPt, FWristPt, P0)
                            Locate(P0, BWristPt, 1, P1)
                            Locate(P0, FWristPt, 1, P2)
                            P0.y = P0.y + 2
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P2)
                            AddLineBP(P1, P0)
                            AddLineBP(P2, P0)
                        Case 6      'straight
                            dpP1.x = BWristPt.x
                            dpP1.y = BWristPt.y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.x = FWristPt.x
                            dpP1.y = FWristPt.y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)
                            LocateMid(BWristPt, FWristPt, P0)
                            dpP0.x = P0.x
                            dpP0.y = P0.y - 1
                            Locate(P0, dpP0, 2, P1)
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P1)
                    End Select
            End Select

            'Add Seam Allowances.
            If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, True)

            'Add a textbox.
            dpP0.x = BWristPt.x + 2
            ' The label sits 2 right of the back wrist at y 2. gsPieceName is assigned before
            ' DrawText, which is given only the point and layer 124.
            dpP0.y = 2
            gsPieceName = "Sleeve Hem Facing"
            DrawText(dpP0, 124)

            ' SeparatePieces gets an x offset of twice the hem circumference, e.g. 20 for a hem of
            ' 10, and no y offset.
            dpP0.x = udtSetting.SleeveHemCir * 2
            dpP0.y = 0
            SeparatePieces(124, dpP0)

            ' Restores the sleeve layer and colour so drawing after this call goes to the sleeve
            ' rather than the facing.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
#End Region

#Region "Placket"
    ''' <summary>
    ''' Underarm placket for short or long sleeve with a cuff or hem.
    ''' </summary>
    Friend Sub DrawSleeveUnderarmPlacket(ByVal SlvLength As Double,
                                         ByVal XOffset As Double)

        ' PlktPt and RdPt mark where the short-sleeve line crosses the back and front underarm
        ' seams.
        Dim PlktPt As Point2d, RdPt As Point2d
        Dim Inset As Double, PktWidth As Double
        Dim DPktWidth As Double
        ' Inset is the hem depth used at the short-sleeve line. The front placket takes two button
        ' widths and the back one, each plus 0.375 and the seam allowance: ButtonWidth 0.5 and
        ' SeamAll 0.625 give PktWidth 2 and DPktWidth 1.5.
        Inset = 1.5
        PktWidth = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
        DPktWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        Try

            If udtSetting.SleevePleatWidth = 0 Then udtSetting.SleevePleatWidth = 1

            ' GetWristPts sets the module wrist points that the drawing below reads.
            Call GetWristPts(XOffset, BWristPt, FWristPt)

            ' The short-sleeve line lies SleeveShortLen down each underarm seam; RdPt takes
            ' PlktPt's y so the line is level even when the seams slope differently.
            Locate(BUArmPt, BWristPt, udtDefault.SleeveShortLen, PlktPt)
            Locate(FUarmPt, FWristPt, udtDefault.SleeveShortLen, RdPt)
            RdPt.y = PlktPt.y

            ' Hem shapes other than the four named draw nothing in this block, but still set the
            ' bicep and overarm globals below.
            Select Case udtStyleText.SleeveHemShape
                Case "Straight", "Curved", "Pleated"
                    ' A detachable sleeve is drawn as two pieces: the upper part down to the
                    ' short-sleeve line on the current layer, then the lower part on layer 126.
                    If udtStyle.SleeveDetachable Then
                        ' For Side Placket the underarm edges are drawn with DrawMarkings instead
                        ' of AddLineBP, and the placket extensions drawn next run alongside them.
                        If udtStyle.StyleName = "Side Placket" Then
                            DrawMarkings(BUArmPt, PlktPt)
                            DrawMarkings(FUarmPt, RdPt)
                            AddLineBP(RdPt, PlktPt)
                        Else
                            AddLineBP(BUArmPt, PlktPt)
                            AddLineBP(FUarmPt, RdPt)
                            DrawHemline(RdPt, PlktPt)
                        End If

                        ' Only styles other than Side Placket get a hem at the short-sleeve line,
                        ' Inset deep; AddSleeveHem overwrites P0–P5, which the placket code below
                        ' sets afresh.
                        If udtStyle.StyleName <> "Side Placket" Then AddSleeveHem(RdPt, PlktPt, Inset)

                        If udtStyle.StyleName = "Side Placket" Then
                            ' Front extension: P0 and P1 start PktWidth in from each end of the
                            ' seam, then are turned by gdRAngle about the seam ends, giving a
                            ' strip PktWidth wide beside the seam. Its midline, joining the
                            ' midpoints of the two short ends, is drawn with DrawMarkings.
                            Locate(FUarmPt, RdPt, PktWidth, P0)
                            Locate(RdPt, FUarmPt, PktWidth, P1)
                            LinePt(FUarmPt, P0, PktWidth, gdRAngle, P0)
                            LinePt(RdPt, P1, PktWidth, -gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(FUarmPt, P0)
                            AddLineBP(RdPt, P1)
                            LocateMid(FUarmPt, P0, P0)
                            LocateMid(RdPt, P1, P1)
                            DrawMarkings(P0, P1)

                            ' The back extension is DPktWidth wide and turns with the opposite
                            ' signs, mirroring the front construction on the back seam.
                            Locate(BUArmPt, PlktPt, DPktWidth, P0)
                            Locate(PlktPt, BUArmPt, DPktWidth, P1)
                            LinePt(BUArmPt, P0, DPktWidth, -gdRAngle, P0)
                            LinePt(PlktPt, P1, DPktWidth, +gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(BUArmPt, P0)
                            AddLineBP(PlktPt, P1)
                            LocateMid(BUArmPt, P0, P0)
                            LocateMid(PlktPt, P1, P1)
                            DrawMarkings(P0, P1)
                        End If

                        gActiveCAD.SetLayer(-1, 126)
                        gActiveCAD.SetColor(-1, colSleeveShort)

                        If udtStyle.StyleName = "Side Placket" Then
                            DrawMarkings(BWristPt, PlktPt)
                            DrawMarkings(FWristPt, RdPt)
                            AddLineBP(RdPt, PlktPt)
                        Else
                            AddLineBP(BWristPt, PlktPt)
                            AddLineBP(FWristPt, RdPt)
                        End If

                        AddLineBP(RdPt, PlktPt)

                        ' Curved and pleated shapes get the shirt hem whether or not a cuff is
                        ' set.
                        Select Case udtStyleText.SleeveHemShape
                            Case "Curved", "Pleated"
                                DrawShirtSleeveHem()
                        End Select

                        ' Without a cuff, a straight sleeve that is not Side Placket gets a
                        ' hemline plus the shirt hem, and a side placket gets a plain wrist line.
                        ' With a cuff, straight or side-placket sleeves get a plain wrist line and
                        ' every cuffed case gets the shirt hem.
                        If udtStyle.SleeveCuff = 0 Then
                            If udtStyleText.SleeveHemShape = "Straight" And udtStyle.StyleName <> "Side Placket" Then
                                DrawHemline(BWristPt, FWristPt)
                                DrawShirtSleeveHem()
                            ElseIf udtStyle.StyleName = "Side Placket" Then
                                AddLineBP(BWristPt, FWristPt)
                            End If
                        Else
                            If udtStyleText.SleeveHemShape = "Straight" Or udtStyle.StyleName = "Side Placket" Then
                                AddLineBP(BWristPt, FWristPt)
                            End If
                            DrawShirtSleeveHem()
                        End If

                        ' The straight hem allowance uses SleeveHemWidth; AddSleeveHem takes the
                        ' front wrist point first.
                        If udtStyleText.SleeveHemShape = "Straight" And udtStyle.StyleName <> "Side Placket" Then AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)

                        ' gdFinWrist is the straight distance between the wrist points. The
                        ' grainline runs along x = 0 from 1 below the short-sleeve line to 1 above
                        ' the wrist.
                        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
                        dpP0.x = 0
                        dpP0.y = PlktPt.y - 1
                        dpP1.x = 0
                        dpP1.y = BWristPt.y + 1
                        DrawGrainline(dpP0, dpP1)

                        ' The lower piece repeats both placket extensions, between the
                        ' short-sleeve line and the wrist.
                        If udtStyle.StyleName = "Side Placket" Then
                            Locate(RdPt, FWristPt, PktWidth, P0)
                            Locate(FWristPt, RdPt, PktWidth, P1)
                            LinePt(RdPt, P0, PktWidth, gdRAngle, P0)
                            LinePt(FWristPt, P1, PktWidth, -gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(RdPt, P0)
                            AddLineBP(FWristPt, P1)
                            LocateMid(RdPt, P0, P0)
                            LocateMid(FWristPt, P1, P1)
                            DrawMarkings(P0, P1)

                            Locate(PlktPt, BWristPt, DPktWidth, P0)
                            Locate(BWristPt, PlktPt, DPktWidth, P1)
                            LinePt(PlktPt, P0, DPktWidth, -gdRAngle, P0)
                            LinePt(BWristPt, P1, DPktWidth, +gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(PlktPt, P0)
                            AddLineBP(BWristPt, P1)
                            LocateMid(PlktPt, P0, P0)
                            LocateMid(BWristPt, P1, P1)
                            DrawMarkings(P0, P1)
                        End If

                        gActiveCAD.SetLayer(-1, 119)
                        gActiveCAD.SetColor(-1, colSleeve)
                    Else
                        ' Non-detachable: the underarm edges run the full length from underarm to
                        ' wrist in one piece.
                        If udtStyle.StyleName = "Side Placket" Then
                            DrawMarkings(BUArmPt, BWristPt)
                            DrawMarkings(FUarmPt, FWristPt)
                        Else
                            AddLineBP(BUArmPt, BWristPt)
                            AddLineBP(FUarmPt, FWristPt)
                        End If

                        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

                        If udtStyle.SleeveCuff = 0 Then
                            If udtStyleText.SleeveHemShape = "Straight" And udtStyle.StyleName <> "Side Placket" Then
                                DrawHemline(BWristPt, FWristPt)
                                DrawShirtSleeveHem()
                            ElseIf udtStyle.StyleName = "Side Placket" Then
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Curved", "Pleated"
                                        DrawShirtSleeveHem()
                                    Case Else
                                        AddLineBP(BWristPt, FWristPt)
                                End Select
                            End If

                            ' Garment type 1 adds no hem allowance here; other types add one only
                            ' for straight sleeves that are not Side Placket, and only when a seam
                            ' allowance is set.
                            If giGarmentType = 1 Then
                                'Shirt: Some shirts require a yoked (hem) facing.
                            Else
                                'Garment: Hemming varies due to style, shape and size.
                                If udtStyleText.SleeveHemShape = "Straight" And udtStyle.StyleName <> "Side Placket" Then
                                    If udtSetting.SeamAll > 0 Then AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                                End If
                            End If

                        Else
                            ' With a cuff, only straight or side-placket sleeves get a wrist edge:
                            ' the shirt hem for curved and pleated shapes, a straight line
                            ' otherwise.
                            If udtStyleText.SleeveHemShape = "Straight" Or udtStyle.StyleName = "Side Placket" Then
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Curved", "Pleated"
                                        DrawShirtSleeveHem()
                                    Case Else
                                        AddLineBP(BWristPt, FWristPt)
                                End Select
                            End If

                        End If
                    End If

                ' Gathered: the wrist is an arc sagging 0.5 below the midpoint, and gdFinWrist is
                ' that arc's length, a little more than the straight distance, e.g. just over 10
                ' for wrist points 10 apart.
                Case "Gathered"
                    If udtStyle.StyleName = "Side Placket" Then
                        DrawMarkings(BUArmPt, BWristPt)
                        DrawMarkings(FUarmPt, FWristPt)
                    Else
                        AddLineBP(BUArmPt, BWristPt)
                        AddLineBP(FUarmPt, FWristPt)
                    End If

                    LocateMid(BWristPt, FWristPt, P0)
                    P0.y = P0.y - 0.5
                    AddArcBP(BWristPt, P0, FWristPt)

                    gdFinWrist = LENGTHOFARC(BWristPt, P0, FWristPt)
                    DrawShirtSleeveHem()

            End Select

            ' These globals are set for every hem shape: the bicep width is the straight
            ' underarm-to-underarm distance, and the overarm length is SlvLength less the back
            ' wrist y, e.g. 25 - (-5) = 30.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            gdSleeveOverarmLength = SlvLength - BWristPt.y

            ' A side placket on a non-detachable sleeve gets full-length extensions, built as in
            ' the detachable case but from underarm to wrist.
            If udtStyle.StyleName = "Side Placket" And Not udtStyle.SleeveDetachable Then
                Locate(FUarmPt, FWristPt, PktWidth, P0)
                Locate(FWristPt, FUarmPt, PktWidth, P1)
                LinePt(FUarmPt, P0, PktWidth, gdRAngle, P0)
                LinePt(FWristPt, P1, PktWidth, -gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(FUarmPt, P0)
                AddLineBP(FWristPt, P1)
                LocateMid(FUarmPt, P0, P0)
                LocateMid(FWristPt, P1, P1)
                DrawMarkings(P0, P1)

                Locate(BUArmPt, BWristPt, DPktWidth, P0)
                Locate(BWristPt, BUArmPt, DPktWidth, P1)
                LinePt(BUArmPt, P0, DPktWidth, -gdRAngle, P0)
                LinePt(BWristPt, P1, DPktWidth, +gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(BUArmPt, P0)
                AddLineBP(BWristPt, P1)
                LocateMid(BUArmPt, P0, P0)
                LocateMid(BWristPt, P1, P1)
                DrawMarkings(P0, P1)
            End If
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sleeve hem allowance.
    ''' </summary>
    Friend Sub AddSleeveHem(ByVal dpFWristPt As Point2d,
                            ByVal dpBWristPt As Point2d,
                            ByVal dSleeveHemWidth As Double)

        Dim gdUArmWidth As Double
        Dim dRWristWidth As Double
        Try
            ' The difference between underarm and wrist widths picks the hem construction: equal
            ' widths give a rectangle, a difference under 3 a slight flare, anything else a
            ' mirrored fold-back. With an underarm width of 16, a wrist of 14.5 takes the flare
            ' branch and a wrist of 10 the mirrored one.
            gdUArmWidth = LINELENGTH(BUArmPt, FUarmPt)
            dRWristWidth = LINELENGTH(dpBWristPt, dpFWristPt)

            If System.Math.Abs(gdUArmWidth - dRWristWidth) = 0 Then
                ' Rectangle: verticals SeamAll outside each wrist point, dSleeveHemWidth deep,
                ' joined at the bottom.
                dpP0.x = dpBWristPt.x - udtSetting.SeamAll
                dpP0.y = dpBWristPt.y
                dpP1.x = dpBWristPt.x - udtSetting.SeamAll
                dpP1.y = dpBWristPt.y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.x = dpFWristPt.x + udtSetting.SeamAll
                dpP0.y = dpFWristPt.y
                dpP1.x = dpFWristPt.x + udtSetting.SeamAll
                dpP1.y = dpFWristPt.y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.x = dpBWristPt.x - udtSetting.SeamAll
                dpP0.y = dpBWristPt.y - dSleeveHemWidth
                dpP1.x = dpFWristPt.x + udtSetting.SeamAll
                dpP1.y = dpFWristPt.y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)
            ElseIf System.Math.Abs(gdUArmWidth - dRWristWidth) > 0 And System.Math.Abs(gdUArmWidth - dRWristWidth) < 3 Then
                ' Flare: the lower ends step a further 0.25 outward, so the bottom edge is 0.5
                ' wider than the top span between the seam-allowance lines.
                dpP0.x = dpBWristPt.x - udtSetting.SeamAll
                dpP0.y = dpBWristPt.y
                dpP1.x = dpBWristPt.x - 0.25 - udtSetting.SeamAll
                dpP1.y = dpBWristPt.y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.x = dpFWristPt.x + udtSetting.SeamAll
                dpP0.y = dpFWristPt.y
                dpP1.x = dpFWristPt.x + 0.25 + udtSetting.SeamAll
                dpP1.y = dpFWristPt.y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.x = dpBWristPt.x - 0.25 - udtSetting.SeamAll
                dpP0.y = dpBWristPt.y - dSleeveHemWidth
                dpP1.x = dpFWristPt.x + 0.25 + udtSetting.SeamAll
                dpP1.y = dpFWristPt.y - dSleeveHemWidth
                DrawHemlineSeam(dpP0, dpP1)
            Else
                ' Mirrored: P0 and P1 are the back seam shifted SeamAll sideways by the gdRAngle
                ' turn. P2 starts dSleeveHemWidth up that shifted seam; CalcAngle measures it
                ' against a horizontal through P1, and turning P2 about P1 by twice that angle
                ' reflects it across the horizontal, so the hem side follows the seam as folded up
                ' at the wrist.
                Locate(BUArmPt, dpBWristPt, udtSetting.SeamAll, P0)
                Locate(dpBWristPt, BUArmPt, udtSetting.SeamAll, P1)
                LinePt(BUArmPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                LinePt(dpBWristPt, P1, udtSetting.SeamAll, +gdRAngle, P1)
                Locate(P1, P0, dSleeveHemWidth, P2)
                dpP1.x = P1.x - dSleeveHemWidth
                dpP1.y = P1.y
                DartAngle = CalcAngle(P1, dpP1, P2)
                LinePt(P1, P2, dSleeveHemWidth, -(DartAngle * 2), P2)

                ' The front repeats this on P3–P5, with the horizontal reference pointing the
                ' other way.
                Locate(FUarmPt, dpFWristPt, udtSetting.SeamAll, P3)
                Locate(dpFWristPt, FUarmPt, udtSetting.SeamAll, P4)
                LinePt(FUarmPt, P3, udtSetting.SeamAll, gdRAngle, P3)
                LinePt(dpFWristPt, P4, udtSetting.SeamAll, -gdRAngle, P4)
                Locate(P4, P3, dSleeveHemWidth, P5)
                dpP1.x = P4.x + dSleeveHemWidth
                dpP1.y = P4.y
                DartAngle = CalcAngle(P4, dpP1, P5)
                LinePt(P4, P5, dSleeveHemWidth, -(DartAngle * 2), P5)
                ' Locate fixes each reflected side at exactly dSleeveHemWidth from its wrist-end
                ' point before it is drawn; the bottom edge then joins P2 and P5.
                Locate(P4, P5, dSleeveHemWidth, P5)
                DrawHemlineSeam(P4, P5)

                Locate(P1, P2, dSleeveHemWidth, P2)
                DrawHemlineSeam(P1, P2)

                DrawHemlineSeam(P2, P5)
            End If

        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod().Name(), ex)
        End Try
    End Sub
#End Region

#End Region

End Module
