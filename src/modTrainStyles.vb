''' <summary>
''' Draws the back train piece and the cut-on train extensions for straight, princess, flared and
''' flared-princess skirt panels, plus three godet-style train pieces. Each routine reads the global
''' measurement, setting and style records, computes points and passes them to the AddLineBP,
''' AddArcBP and AddCircleBP drawing calls. DrawTrain and the three godet routines each build a
''' whole piece on layer 146: they draw the outline, label it "Train", add seams only when SeamAll
''' is positive, and finish with SeparatePieces. The CutOn routines take hem points from the caller
''' and extend the front or back seams downward by the train length. The back versions first choose
''' a flare reference height from the garment type and style codes. The module-level points and
''' LegLength are shared scratch values, so each call overwrites what the previous call left in
''' them.
''' </summary>
Module modTrainStyles
    ''' <summary>
    ''' BWaist is the back quarter waist after ease and side-seam shift. TrainFinLength is negative
    ''' because the waist sits at Y = 0 and the piece is built downward.
    ''' </summary>
    Dim BWaist, TrainFinLength As Double

    'Points     
    Dim dpP0 As New Point2d
    ''' <summary>
    ''' dpP0 to dpP2 are reused by every routine for temporary points and arc middle points, so
    ''' their values do not carry meaning between calls.
    ''' </summary>
    Dim dpP1 As New Point2d
    Dim dpP2 As New Point2d
    Dim SideHem As New Point2d
    Dim CbHem As New Point2d
    Dim CbWaist As New Point2d
    Dim BSideWaist As New Point2d
    ''' <summary>
    ''' P0 to P8 hold the pleat marks in DrawTrain and the flare and hem construction points in the
    ''' back cut-on routines. A routine must use them before the next step reassigns them.
    ''' </summary>
    Dim P0 As New Point2d
    Dim P1 As New Point2d
    Dim P2 As New Point2d
    Dim P3 As New Point2d
    Dim P4 As New Point2d
    Dim P5 As New Point2d
    Dim P6 As New Point2d
    Dim P7 As New Point2d
    Dim P8 As New Point2d
    Dim dAngle, LegLength As Double
    ''' <summary>
    ''' iLayerNum and colLayerColor are passed to every GetLayer call together with the layer code;
    ''' lReturnVal is passed as the last argument of FindArcInt.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim lReturnVal As Long
    Dim colLayerColor As Color

    ''' <summary>
    ''' Builds the back train as its own piece: a centre back line, a waist arc, an optional set of
    ''' pleat marks, a hem arc and a side seam, all on layer 146 in colour colBTrain.
    ''' </summary>
    Sub DrawTrain()

        gActiveCAD.SetLayer(-1, 146)
        gActiveCAD.SetColor(-1, colBTrain)

        ' Example: WaistCir 28 and WaistEase 1 give 29 / 4 = 7.25.
        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        'style adjustments
        Select Case udtSetting.SSMove
            Case Is = 0
            Case Is > 0
                BWaist = BWaist - (udtSetting.SSMove / 2)
            Case Is < 0
                BWaist = BWaist + Math.Abs(udtSetting.SSMove / 2)
        End Select
        ' Example: TrainLength 20 and FinLength 40 give -60.
        TrainFinLength = -(udtSetting.TrainLength + udtSetting.FinLength)

        'Back Train
        Select Case udtStyle.TrainWaist
            Case Is = 1
                BSideWaist.X = BWaist
                BSideWaist.Y = 1
            Case Is = 2
                BSideWaist.X = BWaist + (3 * udtSetting.PleatWidth)
                BSideWaist.Y = 1
            Case Is = 3
                BSideWaist.X = BWaist * udtSetting.SkirtGathers
                BSideWaist.Y = 1
        End Select

        CbWaist.X = 0
        CbWaist.Y = 0
        CbHem.X = 0
        ' The hem end is raised by SeamAll here; the lower seam segment drawn below brings the
        ' centre back line back to the full TrainFinLength. Example: -60 + 0.625 = -59.375.
        CbHem.Y = TrainFinLength + udtSetting.SeamAll

        ' SideHem starts straight below the side waist at the full length before it is
        ' repositioned.
        SideHem.X = BSideWaist.X
        SideHem.Y = TrainFinLength
        dAngle = DEG2RAD(15)
        ' LinePt receives BSideWaist, the vertical SideHem, their distance and 15 degrees in
        ' radians, and writes its result back into SideHem. Every later use of SideHem sees the
        ' new point.
        LegLength = LINELENGTH(BSideWaist, SideHem)
        LinePt(BSideWaist, SideHem, LegLength, dAngle, SideHem)

        'draw back train
        DrawCB(CbWaist, CbHem)
        ' The two extra segments are each SeamAll long: one from Y = SeamAll down to the waist,
        ' and one from CbHem.Y - SeamAll (for example -59.375 - 0.625 = -60) up to CbHem.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = CbWaist.X
            dpP0.Y = CbWaist.Y + udtSetting.SeamAll
            DrawCB(dpP0, CbWaist)
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            DrawCB(dpP0, CbHem)
        End If
        'mirror Markings
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        ' The middle point sits a quarter unit right of the centre back waist, and the arc runs
        ' from CbWaist through it to BSideWaist.
        dpP1.X = CbWaist.X + 0.25
        dpP1.Y = CbWaist.Y

        AddArcBP(CbWaist, dpP1, BSideWaist)
        ' Only the pleated waist gets marks. There are three pleats, each with filled circles at
        ' both edges and an open circle at its middle, measured along the waist arc from 3 and
        ' separated by gaps of 1. Example with PleatWidth 1.5: the distances are 3, 3.75, 4.5,
        ' 5.5, 6.25, 7, 8, 8.75 and 9.5.
        Select Case udtStyle.TrainWaist
            Case Is = 2
                LegLength = LENGTHOFARC(CbWaist, dpP1, BSideWaist)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3, P0)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3 + (udtSetting.PleatWidth / 2), P1)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 3 + udtSetting.PleatWidth, P2)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + udtSetting.PleatWidth, P3)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + udtSetting.PleatWidth + (udtSetting.PleatWidth / 2), P4)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 4 + udtSetting.PleatWidth + udtSetting.PleatWidth, P5)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + udtSetting.PleatWidth + udtSetting.PleatWidth, P6)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + udtSetting.PleatWidth + udtSetting.PleatWidth + udtSetting.PleatWidth / 2, P7)
                LocatePtArc(CbWaist, dpP1, BSideWaist, 5 + udtSetting.PleatWidth + udtSetting.PleatWidth + udtSetting.PleatWidth, P8)
                FilledCircleMarking(P0) : FilledCircleMarking(P2) : CircleMarking(P1)
                FilledCircleMarking(P3) : FilledCircleMarking(P5) : CircleMarking(P4)
                FilledCircleMarking(P6) : FilledCircleMarking(P8) : CircleMarking(P7)
        End Select

        'Draw Train Back
        Select Case udtStyle.TrainHemline
            Case Is = 1
                dpP1.X = CbHem.X + 0.25
                dpP1.Y = CbHem.Y
                AddArcBP(CbHem, dpP1, SideHem)
            Case Is = 2
                Locate(SideHem, BSideWaist, 8, SideHem)
                dpP1.X = CbHem.X + 0.25
                dpP1.Y = CbHem.Y
                AddArcBP(CbHem, dpP1, SideHem)
            Case Is = 3
                Locate(SideHem, BSideWaist, 8, SideHem)
                dpP1.X = SideHem.X - 0.25
                dpP1.Y = SideHem.Y
                AddArcBP(CbHem, dpP1, SideHem)
        End Select

        AddLineBP(BSideWaist, SideHem)
        'Name Piece
        dpP0.X = CbWaist.X + 2
        dpP0.Y = -5
        gsPieceName = "Train"
        DrawText(dpP0, 146)
        If udtSetting.SeamAll > 0 Then AddSeams(146, colBTrain, True)

        ' The piece is handed to SeparatePieces for layer 146 with the point (15, FinLength / 2).
        dpP0.X = 15
        dpP0.Y = udtSetting.FinLength / 2
        SeparatePieces(146, dpP0)

    End Sub

    ''' <summary>
    ''' Extends a straight front seam down by half the train length and closes the train with an arc
    ''' to the centre front hem. Example: FSideHem (10, -40), CfHem (0, -40) and TrainLength 20 give
    ''' TrainEnd (10, -50) and an arc middle point (5, -45) raised to (5, -43).
    ''' </summary>
    Friend Sub CutOnTrainStraightFront(ByVal CfHem As Point2d, ByVal FSideHem As Point2d)
        Dim TrainEnd As New Point2d
        Dim TrainAngle As New Point2d

        TrainEnd.X = FSideHem.X
        TrainEnd.Y = FSideHem.Y - (udtSetting.TrainLength / 2)
        LocateMid(CfHem, TrainEnd, TrainAngle)
        TrainAngle.Y = TrainAngle.Y + 2
        AddArcBP(TrainEnd, TrainAngle, CfHem)
        AddLineBP(FSideHem, TrainEnd)
    End Sub

    ''' <summary>
    ''' Extends a straight back seam by half the train length and centre back by the full train
    ''' length, then draws the flare line and hem. The flare reference height comes from the garment
    ''' type and style codes, and FlareRef.X is always -gdBodyWidth.
    ''' </summary>
    Friend Sub CutOnTrainStraightBack(ByVal CbHem As Point2d, ByVal BSideHem As Point2d)
        Dim TrainEnd As New Point2d
        Dim TrainAngle As New Point2d
        Dim TrainBack As New Point2d
        Dim FlareRef As New Point2d
        Dim FlareAngle As New Point2d
        FlareRef.X = -gdBodyWidth

        ' Garment types 3, 7 and 8 are handled. For any other type, or any unlisted style
        ' combination, FlareRef.Y stays as constructed.
        Select Case giGarmentType
            Case Is = 3
                Select Case udtStyle.StyleName
                    Case Is = "Yoked"
                        Select Case udtStyle.ULength
                            Case Is = 1, 2
                                Select Case udtStyle.BWaistStyle
                                    Case Is = 1
                                        FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                                    Case Is = 2, 4
                                        FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth
                                    Case Is = 3, 5
                                        ' Here waist style codes 2 and 4 subtract CbWaistDepth and
                                        ' codes 3 and 5 add it. In the garment type 8 yoked branch
                                        ' below, code 3 subtracts and code 2 adds.
                                        FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth
                                End Select
                            Case Is = 3
                                ' A ULength 3 yoked style puts the reference one yoke depth below
                                ' the waist.
                                FlareRef.Y = -udtSetting.FYokeDepth
                        End Select
                    Case Else
                        Select Case udtStyle.ULength
                            Case Is = 3
                                Select Case udtStyle.StyleName
                                    Case Is = "Gathered"
                                        FlareRef.X = -gdBodyWidth
                                        FlareRef.Y = udtSetting.RaiseWaist
                                    Case Else
                                        FlareRef.X = -gdBodyWidth
                                        FlareRef.Y = gdpMidFSideWaist.Y - 0.75
                                End Select
                            Case Is = 4
                                FlareRef.X = -gdBodyWidth
                                Select Case udtStyle.BWaistStyle
                                    Case Is = 1
                                        FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                    Case Is = 3
                                        FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                                    Case Is = 2
                                        FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                                End Select
                            Case Is = 1, 2
                                FlareRef.X = -gdBodyWidth
                                FlareRef.Y = udtSetting.FinLength
                        End Select
                End Select
            Case Is = 7
                FlareRef.X = -gdBodyWidth
                If udtStyle.BClosure = 1 Then
                    FlareRef.Y = -udtSetting.HipDepth
                Else
                    FlareRef.Y = 0
                End If
            Case Is = 8
                Select Case udtStyle.StyleName
                    Case Is = "Gathered"
                        ' Example: gathers 2 with a waist of 28 and ease of 1 give 2 * 29 / 4 =
                        ' 14.5, so FlareRef.X is -14.5 instead of -gdBodyWidth.
                        Dim SkirtlineBack As Double = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                        FlareRef.X = -SkirtlineBack
                        FlareRef.Y = udtSetting.FinLength - udtSetting.CbDrop
                    Case Is = "Yoked"
                        FlareRef.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case Is = 1
                                FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                            Case Is = 3
                                FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth
                            Case Is = 2
                                FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth
                        End Select
                    Case Else
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        'draw train back
        TrainBack.X = BSideHem.X
        TrainBack.Y = BSideHem.Y - (udtSetting.TrainLength / 2)
        AddLineBP(BSideHem, TrainBack)
        TrainEnd.X = CbHem.X
        TrainEnd.Y = CbHem.Y - udtSetting.TrainLength
        LocateMid(TrainBack, TrainEnd, TrainAngle)
        TrainAngle.Y = TrainAngle.Y - 2
        AddArcBP(TrainBack, TrainAngle, TrainEnd)

        ' FlareAngle sits FlareDepth below FlareRef. P0 comes from LinePt at -45 degrees over the
        ' FlareAngle to CbHem distance. P1 is then placed with Locate from FlareAngle through P0
        ' at that distance plus the train length.
        FlareAngle.X = -gdBodyWidth
        FlareAngle.Y = FlareRef.Y - udtSetting.FlareDepth
        LegLength = LINELENGTH(FlareAngle, CbHem)
        LinePt(FlareAngle, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(FlareAngle, P0, LegLength + udtSetting.TrainLength, P1)
        AddLineBP(FlareRef, FlareAngle)
        AddLineBP(FlareAngle, P1)
        ' Only garment type 7 with closure 1 puts FlareRef at -HipDepth, and this segment joins it
        ' back up to Y = 0. And evaluates both conditions.
        If udtStyle.BClosure = 1 And giGarmentType = 7 Then
            dpP0.X = FlareRef.X : dpP0.Y = 0
            AddLineBP(dpP0, FlareRef)
        End If

        ' P0 from the -45 degree step is overwritten here. Locate moves 4 units from P1 relative
        ' to FlareAngle, and LinePt turns that point by -gdRAngle at 4 units. The result becomes
        ' the middle point of the hem arc from TrainEnd to P1, so P1 must already be final.
        Locate(P1, FlareAngle, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(TrainEnd, P0, P1)

    End Sub

    ''' <summary>
    ''' Builds the front princess train. The side panel goes on layer 7 and the centre panel on
    ''' layer 1. The train arc is cut where it meets a vertical line through the princess seam hem.
    ''' </summary>
    Friend Sub CutOnTrainPrincessFront(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal FSideHem As Point2d) 'front princess side seam           
        Dim SideEnd As New Point2d
        Dim TrainAngle As New Point2d
        Dim InterSect As New Point2d
        Dim TrainHem As New Point2d

        GetLayer(iLayerNum, colLayerColor, 7)  'orange

        SideEnd.X = FSideHem.X
        SideEnd.Y = FSideHem.Y - (udtSetting.TrainLength / 2)
        LocateMid(CfHem, SideEnd, TrainAngle)
        TrainAngle.Y = TrainAngle.Y + 2
        ' The vertical segment spans 50 units above and below FCenterHem. It is the line that
        ' FindArcInt tests against the arc from SideEnd through TrainAngle to CfHem, and the
        ' results go to InterSect and TrainHem.
        dpP0.X = FCenterHem.X
        dpP0.Y = FCenterHem.Y + 50
        dpP1.X = FCenterHem.X
        dpP1.Y = FCenterHem.Y - 50
        FindArcInt(dpP0, dpP1, SideEnd, TrainAngle, CfHem, InterSect, TrainHem, lReturnVal)
        'drawtrain
        AddLineBP(FSideHem, SideEnd)
        AddLineBP(InterSect, SideEnd)

        ' The princess seam from FCenterHem to InterSect is drawn once on layer 7 and again on
        ' layer 1 after GetLayer switches, so both panels carry the shared seam.
        AddLineBP(FCenterHem, InterSect)
        'princess panel
        GetLayer(iLayerNum, colLayerColor, 1)
        AddLineBP(FCenterHem, InterSect)
        ' train    	
        dpP0.X = CfHem.X - 0.25
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, InterSect)
    End Sub

    ''' <summary>
    ''' Builds the back princess train like CutOnTrainStraightBack, but splits the train arc where
    ''' it meets a line running 50 units down from BCenterHem. The side part goes on layer 8 and the
    ''' centre part on layer 2.
    ''' </summary>
    Friend Sub CutOnTrainPrincessBack(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal BSideHem As Point2d)  'Cut On Circular Train & Pleats should  line up with Back Princess Panel
        Dim TrainEnd As New Point2d
        Dim TrainAngle As New Point2d
        Dim TrainBack As New Point2d
        Dim FlareRef As New Point2d
        Dim FlareAngle As New Point2d
        Dim PleatStart As New Point2d
        Dim InterSect As New Point2d

        Select Case giGarmentType
            Case Is = 3
                Select Case udtStyle.ULength
                    Case Is = 3
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = gdpMidFSideWaist.Y - 0.75
                    Case Is = 4
                        FlareRef.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case Is = 1
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case Is = 3
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                            Case Is = 2
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                        End Select
                    Case Is = 1, 2
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength
                End Select

            Case Is = 7
                FlareRef.X = -gdBodyWidth
                If udtStyle.BClosure = 1 Then
                    FlareRef.Y = -udtSetting.HipDepth
                Else
                    FlareRef.Y = 0
                End If
            Case Is = 8
                Select Case udtStyle.StyleName
                    Case Is = "Yoked"
                        FlareRef.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case Is = 1
                                FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                            Case Is = 3
                                FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth - udtSetting.CbWaistDepth
                            Case Is = 2
                                FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth + udtSetting.CbWaistDepth
                        End Select
                    Case Else
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        'draw train back
        GetLayer(iLayerNum, colLayerColor, 8)  'neon green

        TrainBack.X = BSideHem.X
        TrainBack.Y = BSideHem.Y - (udtSetting.TrainLength / 2)
        AddLineBP(BSideHem, TrainBack)
        TrainEnd.X = CbHem.X
        TrainEnd.Y = CbHem.Y - udtSetting.TrainLength
        LocateMid(TrainBack, TrainEnd, TrainAngle)
        TrainAngle.Y = TrainAngle.Y - 2
        dpP1.X = BCenterHem.X
        dpP1.Y = BCenterHem.Y - 50
        'Find Train & Princess Intersection
        FindArcInt(BCenterHem, dpP1, TrainBack, TrainAngle, TrainEnd, PleatStart, InterSect, lReturnVal)
        LocatePtArc(TrainBack, TrainAngle, TrainEnd, 0.25, P2)
        LocatePtArc(TrainEnd, TrainAngle, TrainBack, 0.25, P3)

        '	Draw Pleats
        AddArcBP(TrainBack, P2, PleatStart)
        ' The seam from PleatStart to BCenterHem is drawn on layer 8 here and again on layer 2
        ' below, so both panels have it.
        AddLineBP(PleatStart, BCenterHem)

        FlareAngle.X = -gdBodyWidth
        FlareAngle.Y = FlareRef.Y - udtSetting.FlareDepth
        LegLength = LINELENGTH(FlareAngle, CbHem)
        LinePt(FlareAngle, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(FlareAngle, P0, LegLength + udtSetting.TrainLength, P1)

        GetLayer(iLayerNum, colLayerColor, 2)
        AddLineBP(PleatStart, BCenterHem)
        AddArcBP(TrainEnd, P3, PleatStart)
        AddLineBP(FlareRef, FlareAngle)
        If udtStyle.BClosure = 1 And giGarmentType = 7 Then
            dpP0.X = FlareRef.X : dpP0.Y = 0
            AddLineBP(dpP0, FlareRef)
        End If
        AddLineBP(FlareAngle, P1)

        ' This uses the same hem construction as CutOnTrainStraightBack: P0 is rebuilt 4 units
        ' from P1 and becomes the middle of the arc from TrainEnd to P1.
        Locate(P1, FlareAngle, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(TrainEnd, P0, P1)

    End Sub

    ''' <summary>
    ''' Unlike the straight front, TrainEnd comes from Locate relative to FSideHip with minus half
    ''' the train length, so the extension depends on the hip point rather than a vertical drop.
    ''' </summary>
    Friend Sub CutOnTrainFlaredFront(ByVal CfHem As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
        Dim TrainEnd As New Point2d
        Dim TrainAngle As New Point2d

        Locate(FSideHem, FSideHip, -(udtSetting.TrainLength / 2), TrainEnd)
        LocateMid(CfHem, TrainEnd, TrainAngle)
        TrainAngle.Y = TrainAngle.Y + 2
        AddArcBP(TrainEnd, TrainAngle, CfHem)
        AddLineBP(FSideHem, TrainEnd)
    End Sub

    ''' <summary>
    ''' The flared back picks its reference from LStyle 6 (yoke depth) rather than StyleName.
    ''' ULength 1 and 2 use FinLength - 0.25. Garment type 7 always uses 0 and never draws the
    ''' closure segment.
    ''' </summary>
    Friend Sub CutOnTrainFlaredBack(ByVal CbHem As Point2d, ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)
        Dim TrainBack As New Point2d
        Dim TrainEnd As New Point2d
        Dim TrainAngle As New Point2d
        Dim FlareRef As New Point2d
        Dim FlareAngle As New Point2d

        FlareRef.X = -gdBodyWidth

        Select Case giGarmentType
            Case Is = 3
                Select Case udtStyle.ULength
                    Case Is = 3
                        Select Case udtStyle.LStyle
                            Case Is = 6
                                FlareRef.Y = -udtSetting.FYokeDepth
                            Case Else
                                FlareRef.X = -gdBodyWidth
                                FlareRef.Y = gdpMidFSideWaist.Y - 0.75
                        End Select
                    Case Is = 4
                        FlareRef.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case Is = 1
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case Is = 2
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                            Case Is = 3
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                        End Select
                    Case Is = 1, 2
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - 0.25
                End Select
            Case Is = 7
                FlareRef.X = -gdBodyWidth
                FlareRef.Y = 0
            Case Is = 8
                Select Case udtStyle.LStyle
                    Case Is = 6
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                    Case Else
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        'draw train back  
        Locate(BSideHem, BSideHip, -(udtSetting.TrainLength / 2), TrainBack)
        AddLineBP(BSideHem, TrainBack)
        TrainEnd.X = CbHem.X
        TrainEnd.Y = CbHem.Y - udtSetting.TrainLength
        LocateMid(TrainBack, TrainEnd, TrainAngle)
        TrainAngle.Y = TrainAngle.Y - 2
        AddArcBP(TrainBack, TrainAngle, TrainEnd)

        FlareAngle.X = -gdBodyWidth
        FlareAngle.Y = FlareRef.Y - udtSetting.FlareDepth
        LegLength = LINELENGTH(FlareAngle, CbHem)
        LinePt(FlareAngle, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(FlareAngle, P0, LegLength + udtSetting.TrainLength, P1)
        AddLineBP(FlareRef, FlareAngle)
        AddLineBP(FlareAngle, P1)

        Locate(P1, FlareAngle, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(TrainEnd, P0, P1)
    End Sub

    ''' <summary>
    ''' The side panel (layer 7) extends its princess edge by a quarter of the train length and its
    ''' outer side seam by half, joined by an arc. The centre panel (layer 1) extends FCenterHem by
    ''' a quarter of the train length toward the same CenterPivot reference and closes with an arc
    ''' to CfHem.
    ''' </summary>
    Friend Sub CutOnTrainFlaredPrincessFront(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal SideFrontHem As Point2d, ByVal CenterPivot As Point2d, ByVal FSidePivot As Point2d, ByVal FSideHem As Point2d)           'front princess side seam

        Dim SideEnd As New Point2d
        Dim SideBack As New Point2d
        Dim ExtendSide As New Point2d

        GetLayer(iLayerNum, colLayerColor, 7)  'orange

        Locate(SideFrontHem, CenterPivot, -(udtSetting.TrainLength / 4), ExtendSide)
        AddLineBP(SideFrontHem, ExtendSide)
        Locate(FSideHem, FSidePivot, -(udtSetting.TrainLength / 2), SideEnd)
        AddLineBP(FSideHem, SideEnd)
        ' The arc middle point is offset 0.25 left and 0.01 down from ExtendSide.
        dpP0.X = ExtendSide.X - 0.25
        dpP0.Y = ExtendSide.Y - 0.01
        AddArcBP(ExtendSide, dpP0, SideEnd)

        'princess panel
        GetLayer(iLayerNum, colLayerColor, 1)  'Blue
        Locate(FCenterHem, CenterPivot, -(udtSetting.TrainLength / 4), SideBack)
        AddLineBP(FCenterHem, SideBack)
        dpP0.X = CfHem.X - 0.25
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, SideBack)

    End Sub

    ''' <summary>
    ''' The back side panel (layer 8) extends its princess edge by the full train length and its
    ''' outer seam by half. The centre panel (layer 2) extends BCenterHem by the full train length,
    ''' and its hem arc starts at CenterBack instead of a dropped centre back point.
    ''' </summary>
    Friend Sub CutOnTrainFlaredPrincessBack(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal SideBackHem As Point2d, ByVal CenterPivot As Point2d, ByVal BSidePivot As Point2d, ByVal BSideHem As Point2d)  'Cut On Circular Train & Pleats should  line up with Back Princess Panel
        Dim SideBack As New Point2d
        Dim CenterBack As New Point2d
        Dim FlareRef As New Point2d
        Dim FlareAngle As New Point2d
        Dim ExtendSide As New Point2d

        Select Case giGarmentType
            Case Is = 3
                Select Case udtStyle.ULength
                    Case Is = 3
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = gdpMidFSideWaist.Y - 0.75
                    Case Is = 4
                        FlareRef.X = -gdBodyWidth
                        Select Case udtStyle.BWaistStyle
                            Case Is = 1
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case Is = 2
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) - udtSetting.CbWaistDepth
                            Case Is = 3
                                FlareRef.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist) + udtSetting.CbWaistDepth
                        End Select
                    Case Is = 1, 2
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - 0.25
                End Select
            Case Is = 7
                FlareRef.X = -gdBodyWidth
                FlareRef.Y = 0
            Case Is = 8
                Select Case udtStyle.LStyle
                    Case Is = 6
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - udtSetting.FYokeDepth
                    Case Else
                        FlareRef.X = -gdBodyWidth
                        FlareRef.Y = udtSetting.FinLength - udtSetting.CbDrop
                End Select
        End Select

        'draw train back side seam
        GetLayer(iLayerNum, colLayerColor, 8)  'neon green

        Locate(SideBackHem, CenterPivot, -udtSetting.TrainLength, ExtendSide)
        AddLineBP(SideBackHem, ExtendSide)
        Locate(BSideHem, BSidePivot, -(udtSetting.TrainLength / 2), SideBack)
        AddLineBP(BSideHem, SideBack)
        ' P0 holds this arc's middle point (0.25 right, 0.05 up from ExtendSide) only until the
        ' flare step below reassigns it, so the arc must be added first.
        P0.X = ExtendSide.X + 0.25
        P0.Y = ExtendSide.Y + 0.05
        AddArcBP(ExtendSide, P0, SideBack)

        FlareAngle.X = -gdBodyWidth
        FlareAngle.Y = FlareRef.Y - udtSetting.FlareDepth
        LegLength = LINELENGTH(FlareAngle, CbHem)
        LinePt(FlareAngle, CbHem, LegLength, DEG2RAD(-45), P0)
        Locate(FlareAngle, P0, LegLength + udtSetting.TrainLength, P1)

        GetLayer(iLayerNum, colLayerColor, 2)  'medium blue
        Locate(BCenterHem, CenterPivot, -udtSetting.TrainLength, CenterBack)
        AddLineBP(BCenterHem, CenterBack)
        AddLineBP(FlareRef, FlareAngle)
        AddLineBP(FlareAngle, P1)

        ' The final hem runs from CenterBack through the rebuilt P0 to P1.
        Locate(P1, FlareAngle, 4, P0)
        LinePt(P1, P0, 4, -gdRAngle, P0)
        AddArcBP(CenterBack, P0, P1)
    End Sub

    ''' <summary>
    ''' Builds a wedge godet on layer 146. The apex is at (0, GodetHeight + TrainLength) and the
    ''' base arc passes through the origin. Example: GodetHeight 10 and TrainLength 20 put the apex
    ''' at (0, 30). The two side ends come from LinePt at +20 and -20 degrees over GodetHeight.
    ''' </summary>
    Friend Sub DrawTrainTriangleGodet()
        Dim GodetL As New Point2d
        Dim GodetR As New Point2d

        gActiveCAD.SetLayer(-1, 146)
        gActiveCAD.SetColor(-1, colBTrain)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP1.X = 0
        dpP1.Y = 0
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, DEG2RAD(20), GodetL)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, DEG2RAD(-20), GodetR)
        AddLineBP(dpP0, GodetL)
        AddLineBP(dpP0, GodetR)
        AddArcBP(GodetL, dpP1, GodetR)
        dpP0.X = 0
        dpP0.Y = 2
        gsPieceName = "Train"
        DrawText(dpP0, 146)
        If udtSetting.SeamAll > 0 Then AddSeams(146, colBTrain, True)
        dpP0.X = 15   'separate markings
        dpP0.Y = 0
        SeparatePieces(146, dpP0)
    End Sub


    ''' <summary>
    ''' Builds a circular godet from the apex point (0, GodetHeight + TrainLength) and the origin.
    ''' The circle receives do-not-copy xdata through the handle filled by Last. A filled mark goes
    ''' at the apex point.
    ''' </summary>
    Friend Sub DrawTrainCircularGodet()

        gActiveCAD.SetLayer(-1, 146)
        gActiveCAD.SetColor(-1, colBTrain)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight + udtSetting.TrainLength
        dpP1.X = 0
        dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        DrawMarkings(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        dpP0.X = 0
        dpP0.Y = 1
        gsPieceName = "Train"
        DrawText(dpP0, 146)
        If udtSetting.SeamAll > 0 Then AddSeams(146, colBTrain, True)
        ' The separation offset scales with the piece: GodetHeight 10 and TrainLength 20 give 45,
        ' while the other pieces use a fixed 15.
        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 1.5   'separate markings
        dpP0.Y = 0
        SeparatePieces(146, dpP0)
    End Sub

    ''' <summary>
    ''' Builds a half-circle godet from a straight base running from (2 * (GodetHeight +
    ''' TrainLength), 0) to the origin and an arc through (GodetHeight, GodetHeight). Example: 10
    ''' and 20 give a base of 60 with the arc passing (10, 10).
    ''' </summary>
    Friend Sub DrawTrainSemiCircleGodet()
        'Draw Back Train Semi-Circular
        gActiveCAD.SetLayer(-1, 146)
        gActiveCAD.SetColor(-1, colBTrain)

        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = (udtSetting.GodetHeight + udtSetting.TrainLength) * 2
        dpP0.Y = 0
        dpP1.X = udtSetting.GodetHeight
        dpP1.Y = udtSetting.GodetHeight
        dpP2.X = 0
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        ' The filled mark sits on the base at X = GodetHeight, and the label sits half a godet
        ' height above it.
        dpP0.X = udtSetting.GodetHeight
        dpP0.Y = 0
        FilledCircleMarking(dpP0)
        dpP0.X = udtSetting.GodetHeight
        dpP0.Y = udtSetting.GodetHeight / 2
        gsPieceName = "Train"
        DrawText(dpP0, 146)
        If udtSetting.SeamAll > 0 Then AddSeams(146, colBTrain, True)
        dpP0.X = 15   'separate markings
        dpP0.Y = 0
        SeparatePieces(146, dpP0)
    End Sub

End Module
