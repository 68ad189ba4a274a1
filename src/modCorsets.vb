' Draws corset, stays, bustier and waist cincher pattern pieces into the CAD document held by
' gActiveCAD. Each routine has the same shape: read body sizes through GetChest, GetWaist and
' GetHip, build key points from udtMeas and udtSetting, draw each piece's outline on its own
' layer, add seam allowances when SeamAll is positive, then move the pieces apart with
' SeparatePieces. The module-level Point2d fields are shared scratch storage, reset by each
' routine before it uses them. Back routines read gdFSideseamLength, which the matching front
' routine stores, so the front must be drawn first. WaistCincher draws its own back by calling
' CorsetStraightBack at its end.
Imports Microsoft.VisualBasic.ControlChars
Imports System.Math
Module modCorsets

    ''' <summary>
    ''' Waist points at center back and center front. Corset3Back sets CbWaistPt, and Corset3Front
    ''' and Corset5Front set CfWaistPt; other routines work from CbHem and CfHem instead.
    ''' </summary>
    Private CbWaistPt As Point2d
    Private CfWaistPt As Point2d
    Private FLDartPoint As Point2d
    Private BUDartPoint, BLDartPoint As Point2d
    ''' <summary>
    ''' These points are reset by every routine that reads them, so nothing carries between
    ''' routines. The exceptions are values a helper fills or a routine assigns before drawing.
    ''' </summary>
    Private BackFinLength As Double, ShoulderPt, NeckPt, FUDartPoint, UArmMid, LArmMid, BArmDepth As Point2d
    Private CfHem, CbHem, CfNeckPt, CbNeckPt As Point2d
    Private FSideWaist, FArmDepth As Point2d
    Private FWaistRightDt, FWaistLeftDt As Point2d
    Private BWaistRightDt, BWaistLeftDt As Point2d
    Private BSideWaist As Point2d
    ''' <summary>
    ''' Half the hip-to-waist excess in Corset5Front, and half of GetFrontDartWidth in WaistCincher.
    ''' The dart legs are then placed FWDart / 2 each side of FUDartPoint.
    ''' </summary>
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    Private ArmscyeBottom As Point2d
    Private ArmscyeTop As Point2d
    Private FShoulderLeft As Point2d
    Private FShoulderRight As Point2d
    ''' <summary>
    ''' Scratch points reused many times in every routine, often as the guide point of an arc or a
    ''' label position. Their value only lasts until the next step reassigns them.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private FChest As Double
    ''' <summary>
    ''' Waist width of the center front piece in Corset1Front and Corset4Front. It is whatever of
    ''' FWaist is left after the side front share.
    ''' </summary>
    Private Cwd As Double
    ''' <summary>
    ''' Vertical level of the arm depth line. Corset3Front, Corset3Back, Corset5Front, Corset5Back,
    ''' WaistCincher and CorsetStraightBack each recompute it from udtMeas.Cb.
    ''' </summary>
    Private Depth As Double
    Private BChest As Double
    Private FWaist As Double
    ''' <summary>
    ''' General-purpose length, overwritten with whatever distance the next step needs. It is often
    ''' reduced in place, for example to one fifth for tab depths.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Scratch construction points. Corset1Front, Corset1Back, Corset4Back and WaistCincher declare
    ''' locals named P1, P2 or P3, which hide these fields inside those routines.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P5, P6, P7, P2a, P3a, P4a, P5a As Point2d
    Private FrontFinLength As Double
    ''' <summary>
    ''' Filled by BustCupAdjustment when BodyType is 0. Corset3Front, Corset5Front and WaistCincher
    ''' zero it first, so body types other than 0 pass 0 to CalcNeckShoulderPoints.
    ''' </summary>
    Private BustAdj As Double
    Private BWaist As Double

    ''' <summary>
    ''' Two-piece strapped front: a center front piece (layer 101) and a side front piece (layer
    ''' 100) joined along FUDartPoint–FWaistRightDt. It stores gdFSideseamLength for Corset1Back and
    ''' sets StrapWidth for its strap.
    ''' </summary>
    Friend Sub Corset1Front()
        ' The local P1 hides the module field, so the module's P1 is left as it was.
        Dim P1 As Point2d

        ' The bust cup adjustment only runs for body type 0.
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        ' Every horizontal position below is derived from these chest and waist widths, measured
        ' leftward from center front at x = 0.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        ' Overwrites the global setting. Both the LocatePtArc call below and the strap in
        ' Corset1Back therefore work with a width of 1.0.
        udtSetting.StrapWidth = 1.0

        ' Center front lies on x = 0, with the neck at Cf less FNeckDepth. The hem sits
        ' CfWaistDepth below the waist line at y = 0.
        CfNeckPt.X = 0.0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth

        ' The arm depth starts 2 below neck level at the chest width. Locate then replaces it
        ' using FSideWaist and Armdrop, so the armhole drop follows the side seam.
        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2.0
        FSideWaist.X = -FWaist
        FSideWaist.Y = 0.0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)
        ' P1 is the outer corner of the strap edge, 2 in from the chest width and 1/2 below neck
        ' level.
        P1.X = -(FChest - 2.0)
        P1.Y = CfNeckPt.Y - 1 / 2

        ' dpP0 is a guide 1/4 left of CfNeckPt, shaping the neck curve. LocatePtArc takes the
        ' strap width (1.0 after the assignment above) and writes FUDartPoint, the inner strap
        ' corner.
        dpP0.X = CfNeckPt.X - 1 / 4
        dpP0.Y = CfNeckPt.Y
        LocatePtArc(P1, dpP0, CfNeckPt, udtSetting.StrapWidth, FUDartPoint)

        ' As in Corset4Front, the side front waist is FChest / 2 and the center front piece gets
        ' the rest of FWaist.
        Cwd = FWaist - FChest / 2
        ' Same arc construction along the waist. CfHem, the guide 1/4 right of FSideWaist,
        ' FSideWaist and the length Cwd give FWaistRightDt. For example, FWaist 7 and FChest 9
        ' give Cwd 2.5.
        dpP0.X = FSideWaist.X + 1 / 4
        dpP0.Y = FSideWaist.Y
        LocatePtArc(CfHem, dpP0, FSideWaist, Cwd, FWaistRightDt)

        ' Everything until the next SetLayer belongs to the center front piece.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        DrawCF(CfNeckPt, CfHem)
        ' With a seam allowance, the center front line is extended by SeamAll at the top and
        ' bottom so its marking reaches the cut edge.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If

        ' Center front outline: neck arc to FUDartPoint, seam down to FWaistRightDt, then hem back
        ' to CfHem. The same guide offset as the LocatePtArc call keeps the arc consistent with
        ' the point it found.
        dpP0.X = CfNeckPt.X - 1 / 4
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)
        AddLineBP(FWaistRightDt, FUDartPoint)
        AddLineBP(FWaistRightDt, CfHem)

        dpP0.X = -3.0
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Front"
        DrawText(dpP0, 101)

        ' The side front piece is on layer 100. It repeats the shared FUDartPoint–FWaistRightDt
        ' seam below so each layer has a closed outline for AddSeams.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        AddLineBP(FUDartPoint, P1)
        ' Triangles at both ends of the strap edge. They pair with the triangles at the top of the
        ' strap drawn in Corset1Back.
        DrawTriangleMarking(FUDartPoint)
        DrawTriangleMarking(P1)

        ' The armhole guide is built in two steps: a point 1/4 from FArmDepth along the side seam,
        ' then a 1/4 offset turned by gdRAngle. The P1-to-FArmDepth curve stays shallow.
        Locate(FArmDepth, FSideWaist, 1 / 4, dpP0)
        LinePt(FArmDepth, dpP0, 1 / 4, gdRAngle, dpP0)
        AddArcBP(P1, dpP0, FArmDepth)
        AddLineBP(FArmDepth, FSideWaist)

        ' Stored for Corset1Back, which gives the back side seam this same length. If the back
        ' runs first, it uses whatever value was last stored.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        AddLineBP(FWaistRightDt, FUDartPoint)
        dpP0.X = FSideWaist.X + 1 / 4
        dpP0.Y = FSideWaist.Y
        ' Side front waist arc from FSideWaist to FWaistRightDt, with the same 1/4 guide used to
        ' find FWaistRightDt.
        AddArcBP(FSideWaist, dpP0, FWaistRightDt)

        dpP0.X = FArmDepth.X + 3.0
        dpP0.Y = FArmDepth.Y - 2.0
        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1.5
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Side Front"

        DrawText(dpP0, 100)

        ' Seam allowances are added layer by layer, each in the color its piece was drawn in, and
        ' only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, True)
        End If
        dpP0.X = -4.0
        dpP0.Y = 0.0

        ' Only the side front layer moves, 4 to the left. The center front stays on the center
        ' front line.
        SeparatePieces(100, dpP0)

    End Sub

    ''' <summary>
    ''' Back piece with one strap slot (layer 104) and the strap itself (layer 107). The side seam
    ''' takes its length from the front routine.
    ''' </summary>
    Friend Sub Corset1Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        ' The back neck uses the front formula (Cf less FNeckDepth), so the top edges of front and
        ' back are at the same height. The back waist sits on y = 0.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CbHem.X = CbNeckPt.X
        CbHem.Y = 0.0
        ' BSideWaist is a first estimate 1 below the waist. LocatePtArc reads it and then
        ' overwrites it (it is both target and output), using the arc from CbHem with length
        ' BWaist.
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = -1.0

        dpP0.X = CbHem.X + 1 / 4
        dpP0.Y = CbHem.Y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)

        ' Mirror of the front armhole guide construction, with -gdRAngle in place of gdRAngle. The
        ' last Locate step sets BArmDepth from BSideWaist and the front's gdFSideseamLength, so
        ' both side seams are the same length.
        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' Horizontal width of the back at arm depth level, from the center back line to BArmDepth.
        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        LegLength = LINELENGTH(dpP0, BArmDepth)

        Dim P1, P2, P3 As Point2d
        ' The strap slot starts halfway across that width, 1 above neck level; LegLength 8 puts P1
        ' 4 in from center back. P2 starts 2 right and 1/2 lower, then Locate resets it using P1
        ' and a length of 2.
        P1.X = CbNeckPt.X + LegLength / 2
        P1.Y = CbNeckPt.Y + 1
        P2.X = P1.X + 2
        P2.Y = P1.Y - 1 / 2
        Locate(P1, P2, 2, P2)

        Dim bias As Integer = 0

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.X += bias
        CbHem.X += bias
        AddLineBP(CbNeckPt, CbHem)
        dpP0.X = CbNeckPt.X + 2
        dpP0.Y = CbNeckPt.Y - 1
        dpP1.X = CbHem.X + 2
        dpP1.Y = CbHem.Y + 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbHem.X + 1 / 4
        dpP0.Y = CbHem.Y
        ' Back outline: waist arc, side seam, neck arc to P1, and armhole arc from P2 to BArmDepth
        ' with the mirrored 1/4 guide. The P1–P2 top edge is where the strap is attached.
        AddArcBP(CbHem, dpP0, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = CbNeckPt.X + 1 / 4
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1)

        Locate(BArmDepth, BSideWaist, 1 / 4, dpP0)
        LinePt(BArmDepth, dpP0, 1 / 4, -gdRAngle, dpP0)
        AddArcBP(P2, dpP0, BArmDepth)
        AddLineBP(P1, P2)

        ' Circle at P1 and rectangle at P2. They pair with the circle and rectangle at the two
        ' bottom corners of the strap.
        CircleMarking(P1)
        RectangleMarking(P2)

        dpP0.X = CbNeckPt.X + 3.0
        dpP0.Y = CfNeckPt.Y - 2.0
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' The strap is StrapWidth wide and 25 long. Its base runs from (0,0) out to StrapWidth +
        ' 1, with an arc from y = 5 down to that outer corner. With StrapWidth 1.0 the base is 2
        ' wide.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = -(udtSetting.StrapWidth + 1.0)
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        RectangleMarking(dpP0)

        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 0.0
        dpP1.Y = 25.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.StrapWidth
        dpP0.Y = 25.0
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 5.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.StrapWidth
        dpP0.Y = 5.0
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 4.75
        dpP2.X = -(udtSetting.StrapWidth + 1.0)
        dpP2.Y = 0.0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0
        dpP0.Y = 25.0
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 25.0

        AddLineBP(dpP0, dpP1)
        ' The triangles at the strap's top end pair with those at FUDartPoint and P1 on the side
        ' front.
        DrawTriangleMarking(dpP0)
        DrawTriangleMarking(dpP1)

        dpP0.X = -1.0
        dpP0.Y = 2.0
        gsPieceName = "Strap"
        DrawText(dpP0, 107)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(107, colUCBack, True)
        End If

        ' The back moves 8 left, and the strap moves beyond the body width plus 12 so it clears
        ' every other piece.
        dpP0.X = -8.0
        dpP0.Y = 0.0
        SeparatePieces(104, dpP0)

        dpP0.X = -(gdBodyWidth + 12.0)
        dpP0.Y = 0.0
        SeparatePieces(107, dpP0)
    End Sub

    ''' <summary>
    ''' Front in two pieces with a band of tabs below the waist. The center front is a
    ''' straight-sided wedge; the side front carries the armhole, side seam and tab band.
    ''' </summary>
    Friend Sub Corset2Front()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        CfNeckPt.X = 0.0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth

        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2.0
        FSideWaist.X = -FWaist
        FSideWaist.Y = 0.0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        ' P1a is a local name so that the module's P1 and P0 stay free for the tab band corners
        ' built further down.
        Dim P1a As Point2d
        P1a.X = -(FChest - 2.0)
        P1a.Y = CfNeckPt.Y - 0.5

        dpP0.X = CfNeckPt.X - 1 / 4
        dpP0.Y = CfNeckPt.Y
        LocatePtArc(P1a, dpP0, CfNeckPt, udtSetting.StrapWidth, FUDartPoint)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        DrawCF(CfNeckPt, CfHem)

        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If

        dpP0.X = CfNeckPt.X - 1 / 4
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)

        ' Here the center front seam goes straight from CfHem to FUDartPoint, with no waist point
        ' between them.
        AddLineBP(CfHem, FUDartPoint)

        dpP0.X = -3.0
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Front"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        AddLineBP(FUDartPoint, P1a)

        ' Same shallow armhole guide as Corset1Front, 1/4 along the side seam and 1/4 out at
        ' gdRAngle.
        Locate(FArmDepth, FSideWaist, 1 / 4, dpP0)
        LinePt(FArmDepth, dpP0, 1 / 4, gdRAngle, dpP0)
        AddArcBP(P1a, dpP0, FArmDepth)
        AddLineBP(FArmDepth, FSideWaist)

        ' Stored for Corset2Back's side seam, so this must be drawn before the back.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        AddLineBP(CfHem, FUDartPoint)

        ' The tab band lies under the waist line. P1 is 2 off CfHem, built from the
        ' CfHem–FSideWaist line with gdRAngle. P0 is 2 off FSideWaist with -gdRAngle, because the
        ' line runs the other way.
        Locate(CfHem, FSideWaist, 2.0, P1)
        LinePt(CfHem, P1, 2.0, gdRAngle, P1)
        AddLineBP(CfHem, P1)
        Locate(FSideWaist, CfHem, 2.0, P0)
        LinePt(FSideWaist, P0, 2.0, -gdRAngle, P0)
        AddLineBP(FSideWaist, P0)
        AddLineBP(P1, P0)
        ' Length of the band's lower edge. The four Locate calls split it into fifths; a length of
        ' 10 puts P2–P5 at 2, 4, 6 and 8 from P1.
        LegLength = LINELENGTH(P1, P0)

        Locate(P1, P0, LegLength * 0.2, P2)
        Locate(P1, P0, LegLength * 0.4, P3)
        Locate(P1, P0, LegLength * 0.6, P4)
        Locate(P1, P0, LegLength * 0.8, P5)

        ' LegLength now becomes the slit depth, one fifth of the band (2 in the example). Each
        ' slit starts at a division point and is turned by gdRAngle from the edge behind it.
        LegLength = LegLength * 0.2
        LinePt(P2, P1, LegLength, gdRAngle, P2a)
        DrawMarkings(P2, P2a)
        LinePt(P3, P2, LegLength, gdRAngle, P3a)
        DrawMarkings(P3, P3a)
        LinePt(P4, P3, LegLength, gdRAngle, P4a)
        DrawMarkings(P4, P4a)
        LinePt(P5, P4, LegLength, gdRAngle, P5a)
        DrawMarkings(P5, P5a)

        dpP0.X = FArmDepth.X + 3.0
        dpP0.Y = FArmDepth.Y - 2.0
        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1.5
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, True)
        End If
        dpP0.X = -4.0
        dpP0.Y = 0.0
        SeparatePieces(100, dpP0)
    End Sub

    ''' <summary>
    ''' Back with a strap slot and a tab band under the waist, matching Corset2Front. Its strap is a
    ''' fixed 1 wide.
    ''' </summary>
    Friend Sub Corset2Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CbHem.X = CbNeckPt.X
        CbHem.Y = 0.0
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = -1.0

        dpP0.X = CbHem.X + 1 / 4
        dpP0.Y = CbHem.Y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)

        ' Same side seam construction as Corset1Back, ending with the front's gdFSideseamLength.
        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        LegLength = LINELENGTH(dpP0, BArmDepth)

        ' Local points for the strap slot, laid out as in Corset1Back.
        Dim P1a, P2b As Point2d
        P1a.X = CbNeckPt.X + LegLength / 2
        P1a.Y = CbNeckPt.Y + 1
        P2b.X = P1a.X + 2
        P2b.Y = P1a.Y - 1 / 2
        Locate(P1a, P2b, 2, P2b)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The center back line moves 1 toward the side, and its hem drops to the front waist
        ' depth. BSideWaist, BArmDepth and P1a were already computed from the unshifted line, so
        ' only the center back edge and the neck arc start move.
        CbNeckPt.X += 1.0
        CbHem.X += 1.0
        CbHem.Y = -udtSetting.CfWaistDepth
        AddLineBP(CbNeckPt, CbHem)
        dpP0.X = CbNeckPt.X + 1.0
        dpP0.Y = CbNeckPt.Y - 1.0
        dpP1.X = CbHem.X + 1.0
        dpP1.Y = CbHem.Y + 1.0
        DrawGrainline(dpP0, dpP1)

        ' No waist arc is drawn here. The waist edge is the top of the tab band below.
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = CbNeckPt.X + 1 / 4
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1a)

        Locate(BArmDepth, BSideWaist, 1 / 4, dpP0)
        LinePt(BArmDepth, dpP0, 1 / 4, -gdRAngle, dpP0)
        AddArcBP(P2b, dpP0, BArmDepth)
        AddLineBP(P1a, P2b)

        ' Same band and slit construction as Corset2Front, with the angle signs swapped because
        ' the band runs from CbHem toward BSideWaist, the opposite direction.
        Locate(CbHem, BSideWaist, 2.0, P1)
        LinePt(CbHem, P1, 2.0, -gdRAngle, P1)
        AddLineBP(CbHem, P1)
        Locate(BSideWaist, CbHem, 2.0, P0)
        LinePt(BSideWaist, P0, 2.0, gdRAngle, P0)
        AddLineBP(BSideWaist, P0)
        AddLineBP(P1, P0)
        LegLength = LINELENGTH(P1, P0)

        Locate(P1, P0, LegLength * 0.2, P2)
        Locate(P1, P0, LegLength * 0.4, P3)
        Locate(P1, P0, LegLength * 0.6, P4)
        Locate(P1, P0, LegLength * 0.8, P5)

        LegLength = LegLength * 0.2
        LinePt(P2, P1, LegLength, -gdRAngle, P2a)
        DrawMarkings(P2, P2a)
        LinePt(P3, P2, LegLength, -gdRAngle, P3a)
        DrawMarkings(P3, P3a)
        LinePt(P4, P3, LegLength, -gdRAngle, P4a)
        DrawMarkings(P4, P4a)
        LinePt(P5, P4, LegLength, -gdRAngle, P5a)
        DrawMarkings(P5, P5a)

        dpP0.X = CbNeckPt.X + 3.0
        dpP0.Y = CfNeckPt.Y - 2.0
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' The strap uses fixed numbers: 1 wide and 2 at the base, regardless of StrapWidth, with
        ' no matching markings.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = -2.0
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 0.0
        dpP1.Y = 25.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1.0
        dpP0.Y = 25.0
        dpP1.X = -1.0
        dpP1.Y = 5.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1.0
        dpP0.Y = 5.0
        dpP1.X = -1.0
        dpP1.Y = 4.75
        dpP2.X = -2.0
        dpP2.Y = 0.0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0
        dpP0.Y = 25.0
        dpP1.X = -1.0
        dpP1.Y = 25.0

        AddLineBP(dpP0, dpP1)

        dpP0.X = -1.0
        dpP0.Y = 2.0
        gsPieceName = "Strap"
        DrawText(dpP0, 107)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The back moves 7 left and the strap moves beyond the body width plus 10.
        dpP0.X = -7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -(gdBodyWidth + 10)
        dpP0.Y = 0
        SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Two-piece front where the seam between pieces is vertical at half the chest width. The
    ''' shared edge is curved across the top with two arcs.
    ''' </summary>
    Friend Sub Corset4Front()
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        CfNeckPt.X = 0.0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth

        ' The side seam starts vertical, with FSideWaist straight under FArmDepth, before Locate
        ' adjusts FArmDepth by Armdrop.
        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2.0
        FSideWaist.X = FArmDepth.X
        FSideWaist.Y = 0.0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)

        ' The seam top is halfway across the chest and 3/4 above neck level. FWaistLeftDt is
        ' straight below it, so the side front's seam edge is vertical.
        FUDartPoint.X = -(FChest * 1 / 2)
        FUDartPoint.Y = CfNeckPt.Y + 0.75
        FWaistLeftDt.X = FUDartPoint.X
        FWaistLeftDt.Y = 0.0

        ' LegLength is the side front waist width and Cwd the center front's. For FChest 10 and
        ' FWaist 7: LegLength 5, Cwd 2, so FWaistRightDt sits at x = -2.
        dpP0.X = FWaistLeftDt.X
        dpP0.Y = 0.0
        LegLength = LINELENGTH(FSideWaist, dpP0)
        Cwd = FWaist - LegLength
        FWaistRightDt.X = -Cwd
        FWaistRightDt.Y = 0.0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        DrawCF(CfNeckPt, CfHem)
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If

        dpP0.X = CfNeckPt.X - 1.0 / 4.0
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)

        AddLineBP(FWaistRightDt, FUDartPoint)
        ' Center front hem: an arc from CfHem to a point half of CfWaistDepth below FWaistRightDt,
        ' then a short vertical edge back up to FWaistRightDt.
        dpP0.X = CfHem.X - 1 / 4
        dpP0.Y = CfHem.Y
        dpP1.X = FWaistRightDt.X
        dpP1.Y = FWaistRightDt.Y - (udtSetting.CfWaistDepth / 2)
        AddArcBP(CfHem, dpP0, dpP1)
        AddLineBP(FWaistRightDt, dpP1)
        dpP0.X = -3.0
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Front"

        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The top edge is two arcs, one from FArmDepth and one from FUDartPoint, meeting at the
        ' LocateMid result P0, each with its guide 1/4 inside its end.
        LocateMid(FArmDepth, FUDartPoint, P0)
        dpP0.X = FArmDepth.X + 0.25
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P0)
        dpP0.X = FUDartPoint.X - 0.25
        dpP0.Y = FUDartPoint.Y
        AddArcBP(FUDartPoint, dpP0, P0)

        ' The circle marking goes at dpP0, which at this point still holds the guide 1/4 left of
        ' FUDartPoint.
        CircleMarking(dpP0)
        AddLineBP(FArmDepth, FSideWaist)

        ' Stored for Corset4Back's side seam.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        AddLineBP(FWaistLeftDt, FUDartPoint)

        ' The side front hem also drops to half of CfWaistDepth at its seam edge. The two pieces'
        ' seam edges below the waist therefore have the same length.
        dpP0.X = FSideWaist.X + 1 / 4
        dpP0.Y = FSideWaist.Y
        dpP1.X = FWaistLeftDt.X
        dpP1.Y = FWaistLeftDt.Y - (udtSetting.CfWaistDepth / 2)
        AddArcBP(FSideWaist, dpP0, dpP1)
        AddLineBP(FWaistLeftDt, dpP1)

        dpP0.X = FArmDepth.X + 3.0
        dpP0.Y = FArmDepth.Y - 2.0
        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1.5
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, True)
        End If
        dpP0.X = -4.0
        dpP0.Y = 0.0
        SeparatePieces(100, dpP0)

    End Sub

    ''' <summary>
    ''' Same back as Corset1Back, apart from a narrower grainline inset, no circle or rectangle
    ''' markings at P1 and P2, and a strap fixed at 1 wide.
    ''' </summary>
    Friend Sub Corset4Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CbHem.X = CbNeckPt.X
        CbHem.Y = 0.0
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = -1.0

        dpP0.X = CbHem.X + 1 / 4
        dpP0.Y = CbHem.Y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)

        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        ' Side seam length comes from Corset4Front's gdFSideseamLength.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        LegLength = LINELENGTH(dpP0, BArmDepth)

        Dim P1, P2, P3 As Point2d
        ' Strap slot halfway across the back at arm depth width, 1 above neck level, with a 2-long
        ' top edge set by Locate.
        P1.X = CbNeckPt.X + LegLength / 2
        P1.Y = CbNeckPt.Y + 1
        P2.X = P1.X + 2
        P2.Y = P1.Y - 1 / 2
        Locate(P1, P2, 2, P2)

        Dim bias As Integer = 0

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.X += bias
        CbHem.X += bias
        AddLineBP(CbNeckPt, CbHem)

        dpP0.X = CbNeckPt.X + 1.0
        dpP0.Y = CbNeckPt.Y - 1.0
        dpP1.X = CbHem.X + 1.0
        dpP1.Y = CbHem.Y + 1.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbHem.X + 1 / 4
        dpP0.Y = CbHem.Y
        AddArcBP(CbHem, dpP0, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = CbNeckPt.X + 1 / 4
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1)
        Locate(BArmDepth, BSideWaist, 1 / 4, dpP0)
        LinePt(BArmDepth, dpP0, 1 / 4, -gdRAngle, dpP0)
        AddArcBP(P2, dpP0, BArmDepth)

        AddLineBP(P1, P2)

        dpP0.X = CbNeckPt.X + 3.0
        dpP0.Y = CfNeckPt.Y - 2.0

        gsPieceName = "Back"

        DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = -2.0
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 0.0
        dpP1.Y = 25.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1.0
        dpP0.Y = 25.0
        dpP1.X = -1.0
        dpP1.Y = 5.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1.0
        dpP0.Y = 5.0
        dpP1.X = -1.0
        dpP1.Y = 4.75
        dpP2.X = -2.0
        dpP2.Y = 0.0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0
        dpP0.Y = 25.0
        dpP1.X = -1.0
        dpP1.Y = 25.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1.0
        dpP0.Y = 2.0
        gsPieceName = "Strap"

        DrawText(dpP0, 107)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
        dpP0.X = -7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = -(gdBodyWidth + 10)
        dpP0.Y = 0
        SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Front with a stomacher (layer 101) cut on the fold and a shouldered front piece (layer 100).
    ''' Any exception is passed to GeneralError with this routine's name, and the routine stops at
    ''' the failing call.
    ''' </summary>
    Friend Sub Corset3Front()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Dim BackWidth As Double = udtMeas.Cb
            ' The three steps reduce to Depth = Cb / 2 − 5/8, because Cf cancels out. For Cb 16,
            ' Depth is 7.375.
            Depth = udtMeas.Cf / 3 * 2
            Dim Adjust As Double = Depth + 1.0 - udtMeas.Cb / 2.0
            Depth -= Adjust - 3 / 8
            FrontFinLength = 0
            BackFinLength = 0
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            ' Locate takes the chest point at Depth, the hip point on the waist line and Armdrop.
            ' The arm depth it gives is then raised 1/2.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 1 / 2
            FSideWaist.X = -FWaist
            FSideWaist.Y = FrontFinLength
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CfWaistPt.X = 0
            CfWaistPt.Y = -udtSetting.CfWaistDepth

            ' Both calculations run before gdpFNeckPt and gdpFShldPt are copied into NeckPt and
            ' ShoulderPt below.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' A positive ShoulderLength raises the shoulder 1/4. Locate then uses the negated
            ' ShoulderLength between ShoulderPt and NeckPt, and gdFShLth records the resulting
            ' shoulder length.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Armhole control points. ArmscyeTop's height is halfway between shoulder and arm
            ' depth plus FChestLevel: shoulder at 15 and arm depth at 7 give 11 + FChestLevel.
            ' ArmscyeBottom starts equal to ArmscyeTop.
            UArmMid.X = ShoulderPt.X + 1 / 8
            UArmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UArmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            ' LegLength is the horizontal distance from NeckPt to center front. P0 is a third of
            ' that left of center front and 4 below the waist; for LegLength 3, P0 is (-1, -4).
            dpP0.X = NeckPt.X
            dpP0.Y = CfNeckPt.Y
            LegLength = LINELENGTH(dpP0, CfNeckPt)
            P0.X = -(LegLength / 3)
            P0.Y = -4.0
            dpP2.X = NeckPt.X
            dpP2.Y = CfNeckPt.Y
            ' FindInt intersects the NeckPt–P0 line with the horizontal line at neck level, giving
            ' P1, where the stomacher's side edge meets its top.
            FindInt(NeckPt, P0, CfNeckPt, dpP2, P1)
            AddLineBP(CfNeckPt, P1)

            CircleMarking(P1)
            DrawCF(CfNeckPt, CfWaistPt)
            If udtSetting.SeamAll > 0 Then
                dpP1.X = CfNeckPt.X
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawCF(CfNeckPt, dpP1)
                dpP1.X = CfWaistPt.X
                dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
                DrawCF(CfWaistPt, dpP1)
            End If

            ' The fold text goes at the waist on the center front line, because this piece is cut
            ' on the fold.
            dpP0.X = 0
            dpP0.Y = 0
            DrawPlaceOnFoldText(dpP0)

            ' The stomacher's bottom curves from P0 to CfWaistPt through a guide just below and
            ' right of P0.
            dpP1.X = -(LegLength / 3 - 1 / 20)
            dpP1.Y = -4.25
            AddArcBP(P0, dpP1, CfWaistPt)
            AddLineBP(P1, P0)

            ' P0 is reset to 3 from the stomacher's lower corner toward P1. The front piece's edge
            ' starts there, and the circles at P0 and P1 on both pieces match them up.
            dpP0.X = -(LegLength / 3)
            dpP0.Y = -4.0
            Locate(dpP0, P1, 3.0, P0)
            CircleMarking(P0)

            dpP0.X = -3.0
            dpP0.Y = CfNeckPt.Y - 2.0
            gsPieceName = "Stomacher"
            DrawText(dpP0, 101)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            AddLineBP(NeckPt, P0)
            CircleMarking(P0)
            CircleMarking(P1)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, FShoulderRight, FShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeBottom)

            AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = FArmDepth.X + 3.0
            dpP0.Y = FArmDepth.Y - 1.0
            dpP1.X = FArmDepth.X + 3.0
            dpP1.Y = FSideWaist.Y + 1.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideWaist.X + 1 / 4
            dpP0.Y = FSideWaist.Y
            ' The front waist arcs from the side to the stomacher notch P0, not to center front,
            ' because the stomacher covers the rest.
            AddArcBP(FSideWaist, dpP0, P0)
            ' Only the X of the side waist is exported; the Y is left as it was.
            gdpFSideWaist.X = FSideWaist.X

            ' Stored for Corset3Back's side seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 2.0
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
            ' Unlike most routines, the stomacher layer moves (5 to the right) and the front stays
            ' put.
            dpP0.X = 5.0
            dpP0.Y = 0.0
            SeparatePieces(101, dpP0)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Shouldered back piece matching Corset3Front. The neckline and center back are drawn by
    ''' helpers, and the side seam is set to the front's length.
    ''' </summary>
    Friend Sub Corset3Back()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        ' No bust adjustment is passed for the back; gdpBNeckPt and gdpBShldPt are read after this
        ' call.
        CalcNeckShoulderPoints(0)

        ' The local NeckPt hides the module field for this routine.
        Dim NeckPt As Point2d
        BackFinLength = 0
        Depth = udtMeas.Cb / 2 * 1

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' BArmDepth.Y starts at Depth less Armdrop, which is Cb / 2 − Armdrop. ArmscyeTop below is
        ' worked out from this first value, before Locate resets BArmDepth.
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = BackFinLength

        CbNeckPt.X = -(gdBodyWidth - 0)
        CbNeckPt.Y = 3
        CbWaistPt.X = -(gdBodyWidth - 0)
        CbWaistPt.Y = BackFinLength

        DrawBackNeckline(BackFinLength, 104, colUBack)
        ' Center back is drawn from the fin line less CbExtension, and the seam allowance is
        ' passed through.
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, udtSetting.SeamAll, 0, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        gdpBSideWaist.X = BSideWaist.X

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' Mirror of the front armhole points: the X offsets change sign and BChestWidth is added
        ' instead of FChestWidth being subtracted.
        UArmMid.X = ShoulderPt.X - 1 / 8
        UArmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UArmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        ' The side seam is given the front's length only after ArmscyeTop has been computed.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)

        dpP0.X = -(gdBodyWidth - 4.0)
        dpP0.Y = 4.0
        gsPieceName = "Bodice Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -8.0
        dpP0.Y = 0.0

        SeparatePieces(104, dpP0)
        ' Both offsets record the -8 shift, for use outside this routine.
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Six-panel bustier, from center front to back: Center Front 101, Front 100, Side Front 102,
    ''' Side Panel 105, Side Back 104, Back 107. Each panel is set out from a control line using
    ''' fixed shares of the chest, waist and hip widths.
    ''' </summary>
    Friend Sub BustierFront()
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        Dim DartPoint, RegWaistPoint, HipPoint, WaistPoint, WaistSidePoint, ControlPoint, FoldPoint As Point2d
        Dim NeckSidePoint, NeckFoldPoint, FrontHemPoint, FrontHemSidePoint As Point2d
        Dim SideControlPoint, NeckSideBPoint, NeckFoldBPoint, HemSideBPoint, WaistPtRight, ArmPtRight, ArmDepthPtRight As Point2d
        Dim UCFSideBafflePoint, GCFSideBafflePoint As Point2d
        Dim ArmPtLeft, ArmDepthPtLeft, HemSidePoint, HemSidePoint2 As Point2d
        Dim SideFoldPoint, BackFoldPoint, WaistFoldPoint As Point2d
        Dim BackControlPoint, BackWaistLeft, BackWaistRight, BackNeckLeft, BackNeckRight, BackHemLeft, BackHemRight As Point2d

        ' The side panel is centered on the fold line at half the body width. The two baffle
        ' points mark that line at the waist and at the fin depth below it.
        FoldPoint.X = -(gdBodyWidth / 2)
        FoldPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth - 1.0
        UCFSideBafflePoint.X = FoldPoint.X
        UCFSideBafflePoint.Y = -(0 + udtSetting.FinLength)
        GCFSideBafflePoint.X = FoldPoint.X
        GCFSideBafflePoint.Y = 0
        CfNeckPt.X = 0.0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The back neck is 1 higher than the front. Both hems sit the fin length plus their own
        ' waist depth below the waist.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
        CfHem.X = 0
        CfHem.Y = -(udtSetting.FinLength + udtSetting.CfWaistDepth)
        CbHem.X = -gdBodyWidth
        CbHem.Y = -(udtSetting.FinLength + udtSetting.CbWaistDepth)
        ' The center front piece uses 14% of each width. FWaist 14 puts DartPoint at x = -1.96.
        DartPoint.X = -(FWaist * 0.14)
        DartPoint.Y = 0
        RegWaistPoint.X = -(FChest * 0.14)
        RegWaistPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 / 2
        HipPoint.X = -(FHip * 0.14)
        HipPoint.Y = -(0 + udtSetting.FinLength)
        dpP0.X = 0
        dpP0.Y = 0
        ' The Front panel's control point is found with a distance of a sixth of the body width (4
        ' for a width of 24), from the origin toward the waist fold point.
        Locate(dpP0, GCFSideBafflePoint, gdBodyWidth / 2 / 3, ControlPoint)
        ' Front panel edges each side of its control point: chest 0.14 and 0.17, waist 0.14 and
        ' 0.12, hip 0.14 and 0.12 of the front widths.
        NeckFoldPoint.X = ControlPoint.X + FChest * 0.14
        NeckFoldPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1 / 2
        NeckSidePoint.X = ControlPoint.X - FChest * 0.17
        NeckSidePoint.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(ControlPoint, dpP0, FWaist * 0.14, WaistPoint)
        Locate(ControlPoint, GCFSideBafflePoint, FWaist * 0.12, WaistSidePoint)
        FrontHemPoint.X = ControlPoint.X + FHip * 0.14
        FrontHemPoint.Y = -(0 + udtSetting.FinLength)
        FrontHemSidePoint.X = ControlPoint.X - FHip * 0.12
        FrontHemSidePoint.Y = -(0 + udtSetting.FinLength)
        ' The Side Front control point uses the same sixth of the body width, counted back from
        ' the fold point. Its shares are 0.11 on the center side, and 0.19, 0.14 and 0.14 on the
        ' side.
        Locate(GCFSideBafflePoint, dpP0, gdBodyWidth / 2 / 3, SideControlPoint)
        NeckFoldBPoint.X = SideControlPoint.X + FChest * 0.11
        NeckFoldBPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth
        NeckSideBPoint.X = SideControlPoint.X - FChest * 0.19
        NeckSideBPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(SideControlPoint, dpP0, FWaist * 0.11, WaistPtRight)
        Locate(SideControlPoint, GCFSideBafflePoint, FWaist * 0.14, HemSideBPoint)
        ArmPtRight.X = SideControlPoint.X + FHip * 0.11
        ArmPtRight.Y = -(0 + udtSetting.FinLength)
        ArmDepthPtRight.X = SideControlPoint.X - FHip * 0.14
        ArmDepthPtRight.Y = -(0 + udtSetting.FinLength)
        ' Side panel waist: 0.35 of FWaist in front of the fold and 0.25 of BWaist behind it. The
        ' chest uses a quarter of each chest width and the hip uses 0.35 and 0.3.
        FSideWaist.X = GCFSideBafflePoint.X + FWaist * 0.35
        FSideWaist.Y = 0
        BSideWaist.X = GCFSideBafflePoint.X - BWaist * 0.25
        BSideWaist.Y = 0
        ArmPtLeft.X = FoldPoint.X + FChest * 1 / 4

        ArmPtLeft.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ArmDepthPtLeft.X = FoldPoint.X - (BChest * 1 / 4)
        ArmDepthPtLeft.Y = udtMeas.Cf - udtSetting.FNeckDepth
        HemSidePoint.X = FoldPoint.X + FHip * 0.35
        HemSidePoint.Y = -(0 + udtSetting.FinLength)
        HemSidePoint2.X = FoldPoint.X - BHip * 0.3
        HemSidePoint2.Y = -(0 + udtSetting.FinLength)
        ' The back piece reaches half of BWaist and BChest from center back, and 0.4 of BHip at
        ' the hem.
        SideFoldPoint.X = -(gdBodyWidth - BWaist * 1 / 2)
        SideFoldPoint.Y = 0.0
        BackFoldPoint.X = -(gdBodyWidth - BChest * 1 / 2)

        BackFoldPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth
        WaistFoldPoint.X = -(gdBodyWidth - BHip * 0.4)
        WaistFoldPoint.Y = -(0 + udtSetting.FinLength)
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0

        ' The Side Back control point comes from LocateMid of center back and the waist fold
        ' point. Each edge is set an eighth of the back width away from it.
        LocateMid(dpP0, GCFSideBafflePoint, BackControlPoint)
        Locate(BackControlPoint, dpP0, BWaist * 0.125, BackWaistLeft)
        Locate(BackControlPoint, GCFSideBafflePoint, BWaist * 0.125, BackWaistRight)

        BackNeckLeft.X = BackControlPoint.X - BChest * 0.125
        BackNeckLeft.Y = udtMeas.Cf - udtSetting.FNeckDepth
        BackNeckRight.X = BackControlPoint.X + BChest * 0.125
        BackNeckRight.Y = udtMeas.Cf - udtSetting.FNeckDepth
        BackHemLeft.X = BackControlPoint.X - BHip * 0.125
        BackHemLeft.Y = -(0 + udtSetting.FinLength)
        BackHemRight.X = BackControlPoint.X + BHip * 0.125
        BackHemRight.Y = -(0 + udtSetting.FinLength)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0
        dpP0.Y = 0
        DrawMarkings(dpP0, DartPoint)

        ' Closure styles 3 and 17 to 19 draw a plain edge. Every other style marks the edge as
        ' center front and extends that mark through the seam allowance.
        Select Case udtStyle.UClosure
            Case 3, 17 To 19
                AddLineBP(CfNeckPt, CfHem)

            Case Else
                DrawCF(CfNeckPt, CfHem)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                    DrawCF(CfNeckPt, dpP1)
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    DrawCF(CfHem, dpP1)
                End If
        End Select

        dpP0.X = -(1 / 4)
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, RegWaistPoint)
        ' Hem drops match across each seam: 0.75 of CfWaistDepth at Center Front/Front, 0.5 at
        ' Front/Side Front, 0.25 at Side Front/Side Panel. At the back, 0.67 and 0.33 of
        ' CbWaistDepth, raised instead of lowered.
        HipPoint.Y = HipPoint.Y - udtSetting.CfWaistDepth * 0.75
        AddLineBP(CfHem, HipPoint)
        AddArcBP(RegWaistPoint, DartPoint, HipPoint)
        dpP0.X = -1.0
        dpP0.Y = -1.0
        gsPieceName = "Center Front"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        DrawMarkings(WaistPoint, WaistSidePoint)

        ' Top heights also match across seams. Fold side of Center Front and Front: 1/2 up. Front
        ' and Side Front: 1 up. Side Front and Side Panel: 1/2 up. Side Panel and Side Back: 1/2
        ' down. Side Back and Back stay on the neck line.
        NeckSidePoint.Y = NeckSidePoint.Y + 1
        dpP0.X = NeckSidePoint.X + 1 / 4
        dpP0.Y = NeckSidePoint.Y
        AddArcBP(NeckFoldPoint, dpP0, NeckSidePoint)

        FrontHemPoint.Y = FrontHemPoint.Y - udtSetting.CfWaistDepth * 0.75
        FrontHemSidePoint.Y = FrontHemSidePoint.Y - udtSetting.CfWaistDepth * 0.5
        AddLineBP(FrontHemPoint, FrontHemSidePoint)
        ' Each long seam is one arc from top to hem, passing through that panel's waist point.
        AddArcBP(NeckFoldPoint, WaistPoint, FrontHemPoint)

        dpP0.X = NeckSidePoint.X
        dpP0.Y = NeckSidePoint.Y - 1 / 4
        AddArcBP(NeckSidePoint, dpP0, WaistSidePoint)
        dpP0.X = WaistSidePoint.X
        dpP0.Y = WaistSidePoint.Y - 1 / 4
        AddArcBP(WaistSidePoint, dpP0, FrontHemSidePoint)

        dpP0.X = ControlPoint.X
        dpP0.Y = NeckSidePoint.Y - 1.0
        dpP1.X = dpP0.X
        dpP1.Y = FrontHemSidePoint.Y + 1.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = WaistSidePoint.X + 1 / 2
        dpP0.Y = -1.0
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        DrawMarkings(WaistPtRight, HemSideBPoint)
        NeckFoldBPoint.Y = NeckFoldBPoint.Y + 1
        NeckSideBPoint.Y = NeckSideBPoint.Y + 1 / 2
        dpP0.X = NeckFoldBPoint.X - 1 / 4
        dpP0.Y = NeckFoldBPoint.Y
        AddArcBP(NeckFoldBPoint, dpP0, NeckSideBPoint)

        ArmPtRight.Y = ArmPtRight.Y - udtSetting.CfWaistDepth * 0.5
        ArmDepthPtRight.Y = ArmDepthPtRight.Y - udtSetting.CfWaistDepth * 0.25
        AddLineBP(ArmPtRight, ArmDepthPtRight)

        dpP0.X = NeckFoldBPoint.X
        dpP0.Y = NeckFoldBPoint.Y - (1 / 4)
        AddArcBP(NeckFoldBPoint, dpP0, WaistPtRight)
        dpP0.X = WaistPtRight.X
        dpP0.Y = WaistPtRight.Y - 1 / 4
        AddArcBP(WaistPtRight, dpP0, ArmPtRight)

        dpP0.X = NeckSideBPoint.X
        dpP0.Y = NeckSideBPoint.Y - 1 / 4
        AddArcBP(NeckSideBPoint, dpP0, HemSideBPoint)
        dpP0.X = HemSideBPoint.X
        dpP0.Y = HemSideBPoint.Y - 1 / 4
        AddArcBP(HemSideBPoint, dpP0, ArmDepthPtRight)

        dpP0.X = SideControlPoint.X
        dpP0.Y = NeckSideBPoint.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = ArmDepthPtRight.Y + 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = HemSideBPoint.X + 1 / 4
        dpP0.Y = -1.0
        gsPieceName = "Side Front"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The side panel's top runs from the raised front corner, through the fold point moved to
        ' the back corner's height, to the lowered back corner.
        ArmPtLeft.Y = ArmPtLeft.Y + 0.5
        ArmDepthPtLeft.Y = ArmDepthPtLeft.Y - 0.5
        FoldPoint.Y = ArmDepthPtLeft.Y
        ' Waist markings run from the fold to each side, not across the panel.
        DrawMarkings(GCFSideBafflePoint, BSideWaist)
        DrawMarkings(FSideWaist, GCFSideBafflePoint)

        AddArcBP(ArmPtLeft, FoldPoint, ArmDepthPtLeft)
        dpP0.X = UCFSideBafflePoint.X
        dpP0.Y = HemSidePoint.Y
        HemSidePoint.Y = HemSidePoint.Y - udtSetting.CfWaistDepth * 0.25
        HemSidePoint2.Y = HemSidePoint2.Y + udtSetting.CbWaistDepth * 0.67

        dpP0.X = HemSidePoint.X - 1 / 4
        dpP0.Y = HemSidePoint.Y
        AddArcBP(HemSidePoint, dpP0, HemSidePoint2)
        AddArcBP(ArmPtLeft, FSideWaist, HemSidePoint)
        AddArcBP(ArmDepthPtLeft, BSideWaist, HemSidePoint2)

        dpP0.X = FoldPoint.X
        dpP0.Y = FoldPoint.Y - 1.0
        dpP1.X = dpP0.X
        dpP1.Y = UCFSideBafflePoint.Y + 1.0
        DrawGrainline(dpP0, dpP1)
        dpP0.X = FoldPoint.X
        dpP0.Y = -1.0
        gsPieceName = "Side Panel"
        DrawText(dpP0, 105)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        DrawMarkings(BackWaistLeft, BackWaistRight)

        BackNeckRight.Y = BackNeckRight.Y - 1 / 2
        AddLineBP(BackNeckLeft, BackNeckRight)

        BackHemRight.Y = BackHemRight.Y + udtSetting.CbWaistDepth * 0.67
        BackHemLeft.Y = BackHemLeft.Y + udtSetting.CbWaistDepth * 0.33
        AddLineBP(BackHemLeft, BackHemRight)
        AddArcBP(BackNeckRight, BackWaistRight, BackHemRight)
        AddArcBP(BackNeckLeft, BackWaistLeft, BackHemLeft)
        dpP0.X = BackControlPoint.X
        dpP0.Y = BackNeckLeft.Y - 1.0
        dpP1.X = dpP0.X
        dpP1.Y = BackHemLeft.Y + 1.0
        DrawGrainline(dpP0, dpP1)
        dpP0.X = BackWaistLeft.X + 1 / 4
        dpP0.Y = -1.0
        gsPieceName = "Side Back"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        ' Back closure styles 1, 16, 19 and 20 draw a plain edge. Others mark it as center back,
        ' with the seam allowance extension.
        Select Case udtStyle.BClosure
            Case 1, 16, 19, 20
                AddLineBP(CbNeckPt, CbHem)
            Case Else
                DrawCB(CbNeckPt, CbHem)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbNeckPt.X
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawCB(CbNeckPt, dpP1)
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawCB(CbHem, dpP1)
                End If
        End Select
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        DrawMarkings(dpP0, SideFoldPoint)
        dpP0.X = CbNeckPt.X + 1 / 4
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, BackFoldPoint)
        WaistFoldPoint.Y = WaistFoldPoint.Y + udtSetting.CbWaistDepth * 0.33

        AddLineBP(CbHem, WaistFoldPoint)
        AddArcBP(BackFoldPoint, SideFoldPoint, WaistFoldPoint)

        dpP0.X = CbNeckPt.X + 1.0
        dpP0.Y = -1.0
        gsPieceName = "Back"
        DrawText(dpP0, 107)


        ' Seams go on all six layers, and only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' Panels move left by growing amounts (3, 5, 9, 11, 15), keeping their left-to-right
        ' order. Center Front stays put.
        dpP0.X = -3.0
        dpP0.Y = 0.0
        SeparatePieces(100, dpP0)
        dpP0.X = -5.0
        dpP0.Y = 0.0
        SeparatePieces(102, dpP0)
        dpP0.X = -9.0
        dpP0.Y = 0.0

        SeparatePieces(105, dpP0)
        dpP0.X = -11.0
        dpP0.Y = 0.0

        SeparatePieces(104, dpP0)
        dpP0.X = -15.0
        dpP0.Y = 0.0

        SeparatePieces(107, dpP0)
    End Sub

    ''' <summary>
    ''' Front with a fixed 2-wide center front piece, a side front, and a busk pocket (layer 102)
    ''' that repeats the center front edge.
    ''' </summary>
    Friend Sub Corset6Front()
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        CfNeckPt.X = 0.0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfWaistDepth

        FArmDepth.X = -FChest
        FArmDepth.Y = CfNeckPt.Y - 2.0
        FSideWaist.X = -FWaist
        FSideWaist.Y = 0.0
        Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)
        ' The seam top is halfway across the chest, 3/4 above neck level. The side waist is then
        ' reset to a quarter of FWaist less 2 beyond it; FChest 10 and FWaist 8 give -5 − 1.5 =
        ' -6.5.
        FUDartPoint.X = -(FChest * 1 / 2)
        FUDartPoint.Y = CfNeckPt.Y + 0.75
        FSideWaist.X = FUDartPoint.X - (FWaist - 2.0) * 1 / 4

        FWaistLeftDt.X = FUDartPoint.X
        FWaistLeftDt.Y = 0.0

        ' The center front waist is 2 wide whatever the measurements.
        FWaistRightDt.X = -2.0
        FWaistRightDt.Y = 0.0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        DrawCF(CfNeckPt, CfHem)
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If

        dpP0.X = CfNeckPt.X - 1 / 4
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, FUDartPoint)

        AddLineBP(FWaistRightDt, FUDartPoint)

        ' Locate takes FWaistRightDt, FUDartPoint and minus three quarters of CfWaistDepth (-1.5
        ' for a depth of 2) to give the hem corner P0.
        Locate(FWaistRightDt, FUDartPoint, -(udtSetting.CfWaistDepth * 3 / 4), P0)
        AddLineBP(FWaistRightDt, P0)

        CircleMarking(P0)
        ' Total length of the center front's side edge, top to hem. A 12-long seam plus a 1.5
        ' extension gives 13.5, reused below for the side front's matching edge.
        LegLength = LINELENGTH(FUDartPoint, FWaistRightDt) + LINELENGTH(FWaistRightDt, P0)

        dpP0.X = CfHem.X - 1 / 4
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)

        dpP0.X = -3.0
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Front"

        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The top edge is two arcs meeting at P1. P0 is moved level with FUDartPoint before P1 is
        ' found from it, and LocatePtArc with -1/4 gives the guide P2 for the second arc.
        LocateMid(FUDartPoint, FArmDepth, P0)
        P0.Y = FUDartPoint.Y
        LocateMid(P0, FArmDepth, P1)
        LocatePtArc(P1, P0, FUDartPoint, -1 / 4, P2)
        AddArcBP(FUDartPoint, P0, P1)
        AddArcBP(FArmDepth, P2, P1)

        AddLineBP(FArmDepth, FSideWaist)
        ' A filled circle at the side waist, matching the filled circle Corset6Back puts at its
        ' side waist.
        FilledCircleMarking(FSideWaist)
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        ' The side front's seam edge gets the same length as the center front edge measured above.
        Locate(FUDartPoint, FWaistLeftDt, LegLength, P0)
        AddLineBP(P0, FUDartPoint)
        CircleMarking(P0)
        ' Side front hem: an arc from P0 to a point 1 left of the side waist and 1/2 above P0,
        ' then a line up to the side waist.
        dpP0.X = P0.X - 1 / 4
        dpP0.Y = P0.Y
        dpP1.X = FSideWaist.X - 1.0
        dpP1.Y = P0.Y + 1 / 2
        AddLineBP(FSideWaist, dpP1)
        AddArcBP(P0, dpP0, dpP1)

        dpP0.X = FArmDepth.X + 3.0
        dpP0.Y = FArmDepth.Y - 2.0
        dpP1.X = dpP0.X
        dpP1.Y = FSideWaist.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X + 1.5
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Side Front"
        DrawText(dpP0, 100)

        ' The busk pocket repeats the center front edge. Its top runs halfway to FUDartPoint.X,
        ' and its side edge goes down to the hem corner.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        DrawCF(CfNeckPt, CfHem)
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
        End If

        dpP0.X = FUDartPoint.X / 2
        dpP0.Y = CfNeckPt.Y

        AddLineBP(CfNeckPt, dpP0)
        ' P0 is worked out again because it was overwritten while the side front was built. The
        ' same call returns the same hem corner as before.
        Locate(FWaistRightDt, FUDartPoint, -(udtSetting.CfWaistDepth * 3 / 4), P0)

        AddLineBP(P0, dpP0)
        dpP0.X = CfHem.X - 1 / 4
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)

        dpP0.X = -2.0
        dpP0.Y = FArmDepth.Y - 1.0
        gsPieceName = "Busk Pocket"

        DrawText(dpP0, 102)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        dpP0.X = -4.0
        dpP0.Y = 0.0
        SeparatePieces(100, dpP0)
        ' The busk pocket moves 6 right, clear of center front; the side front moves 4 left.
        dpP0.X = 6.0
        dpP0.Y = 0.0
        SeparatePieces(102, dpP0)
    End Sub

    ''' <summary>
    ''' Back in three panels (Back 104, Side Back 105, Side 106), each with hem tabs, plus a strap
    ''' (107). Waist widths come partly from the front waist.
    ''' </summary>
    Friend Sub Corset6Back()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CbHem.X = CbNeckPt.X
        CbHem.Y = 0.0
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = -1.0
        dpP0.X = CbHem.X + 1 / 4
        dpP0.Y = CbHem.Y
        LocatePtArc(CbHem, dpP0, BSideWaist, BWaist, BSideWaist)
        LocatePtArc(BSideWaist, dpP0, CbHem, 1 / 4, BArmDepth)
        LinePt(BSideWaist, BArmDepth, 1 / 4, -gdRAngle, BArmDepth)
        ' The side seam length comes from Corset6Front's gdFSideseamLength.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        dpP0.X = CbNeckPt.X
        dpP0.Y = BArmDepth.Y
        LegLength = LINELENGTH(dpP0, BArmDepth)
        Dim P1a, P2b As Point2d

        ' The strap slot begins a third of the way across the back at arm depth width, not halfway
        ' as in Corset1Back.
        P1a.X = CbNeckPt.X + LegLength / 3
        P1a.Y = CbNeckPt.Y + 1
        P2b.X = P1a.X + 2
        P2b.Y = P1a.Y - 1 / 2
        Locate(P1a, P2b, 2, P2b)

        Dim bias As Integer = 0
        Dim ControlPt, SideWaist As Double

        ' For FWaist 8 and BWaist 6: ControlPt = 6 × 0.75 = 4.5 and SideWaist = 10.5. That is the
        ' arc length used below to reset BSideWaist.
        ControlPt = (FWaist - 2.0) * 0.75
        SideWaist = BWaist + ControlPt

        ' The back piece's waist is 2 wide, matching the fixed 2-wide center front.
        BWaistLeftDt.X = CbHem.X + 2.0
        BWaistLeftDt.Y = 0.0
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.X += bias
        CbHem.X += bias
        AddLineBP(CbNeckPt, CbHem)

        dpP0.X = CbNeckPt.X + 1.0
        dpP0.Y = CbNeckPt.Y - 1.0
        dpP1.X = dpP0.X
        dpP1.Y = CbHem.Y + 1.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbNeckPt.X + 1 / 4
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1a)

        ' The back drops CbWaistDepth below the waist at center back. It then arcs to a point 1
        ' past BWaistLeftDt and 1/2 higher, and closes with lines up through BWaistLeftDt to the
        ' strap corner P2b.
        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y - udtSetting.CbWaistDepth
        AddLineBP(CbHem, dpP0)

        dpP1.X = CbHem.X + 1 / 4
        dpP1.Y = CbHem.Y - udtSetting.CbWaistDepth
        dpP2.X = BWaistLeftDt.X + 1.0
        dpP2.Y = dpP1.Y + 1 / 2
        AddArcBP(dpP0, dpP1, dpP2)
        AddLineBP(P2b, BWaistLeftDt)
        AddLineBP(BWaistLeftDt, dpP2)
        RectangleMarking(BWaistLeftDt)
        AddLineBP(P1a, P2b)
        CircleMarking(P1a)
        RectangleMarking(P2b)

        dpP0.X = CbNeckPt.X + 1.0
        dpP0.Y = CbNeckPt.Y - 2.0
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'Side back
        gActiveCAD.SetLayer(-1, 105)
        ' LArmMid, the armhole guide, uses the same 1/4-along and 1/4-out construction as the
        ' other backs.
        gActiveCAD.SetColor(-1, colUSBack)
        Locate(BArmDepth, BSideWaist, 1 / 4, LArmMid)
        LinePt(BArmDepth, LArmMid, 1 / 4, -gdRAngle, LArmMid)

        ' P0 splits the armhole arc from P2b through LArmMid to BArmDepth. The side back takes the
        ' P2b part; the side piece, further down, takes the BArmDepth part.
        LocateMidArc(P2b, LArmMid, BArmDepth, P0)
        dpP0.X = P0.X - 1 / 4
        dpP0.Y = P0.Y + 1 / 8
        AddArcBP(P2b, dpP0, P0)
        dpP0.X = BWaistLeftDt.X + 1 / 4
        dpP0.Y = BWaistLeftDt.Y
        ' BSideWaist is reset as both input and output of LocatePtArc, using the SideWaist length
        ' from CbHem. BWaistRightDt, the side back's outer waist corner, is then found on the arc
        ' from BWaistLeftDt to it.
        LocatePtArc(CbHem, BWaistLeftDt, BSideWaist, SideWaist, BSideWaist)
        LocateMidArc(BWaistLeftDt, dpP0, BSideWaist, BWaistRightDt)

        AddLineBP(BWaistLeftDt, P2b)

        RectangleMarking(BWaistLeftDt)

        AddLineBP(BWaistRightDt, P0)

        FilledRectangleMarking(BWaistRightDt)
        ' The side back waist width is saved in SideLength because LegLength is reused straight
        ' away. The side piece needs the same width.
        LegLength = LINELENGTH(BWaistLeftDt, BWaistRightDt)
        Dim SideLength As Double = LegLength

        ' Hem tab frame for the side back. P1 hangs below BWaistLeftDt by three quarters of
        ' CbWaistDepth and is moved 1/4 right. P2 and P3 are about a third of the waist width in,
        ' so a width of 6 gives 1.98.
        Locate(BWaistLeftDt, P2b, -udtSetting.CbWaistDepth * 3 / 4, P1)
        P1.X += 1 / 4

        Locate(BWaistLeftDt, BWaistRightDt, LegLength * 0.33, P3)
        Locate(P1, BWaistLeftDt, LegLength * 0.33, P2)
        LinePt(P1, P2, LegLength * 0.33, -gdRAngle, P2)

        AddLineBP(BWaistLeftDt, P1)

        AddLineBP(P3, P2)

        LocateMid(P1, P2, P7)

        dpP0.X = P7.X
        dpP0.Y = P7.Y - 1 / 2

        ' Each corner tab is closed by an arc dipping 1/2 below the LocateMid result of its two
        ' lower corners.
        AddArcBP(P2, dpP0, P1)

        Locate(BWaistRightDt, P0, -udtSetting.CbWaistDepth * 3 / 4, P4)

        P4.X += 1 / 4

        ' The outer tab mirrors the first one from BWaistRightDt, with gdRAngle in place of
        ' -gdRAngle.
        Locate(BWaistRightDt, BWaistLeftDt, LegLength * 0.33, P6)
        Locate(P4, BWaistRightDt, LegLength * 0.33, P5)
        LinePt(P4, P5, LegLength * 0.33, gdRAngle, P5)

        AddLineBP(BWaistRightDt, P4)
        AddLineBP(P5, P6)

        LocateMid(P4, P5, P7)

        dpP0.X = P7.X
        dpP0.Y = P7.Y - 1 / 2
        AddArcBP(P4, dpP0, P5)


        ' The middle tab uses the inner corners P2 and P5, pulled toward P7 by half the P1–P2
        ' length each. They are joined by an arc that dips 1/2.
        LocateMid(P2, P5, P7)
        LegLength = LINELENGTH(P1, P2)
        Locate(P7, P2, LegLength / 2, P2)
        Locate(P7, P5, LegLength / 2, P5)
        AddLineBP(P3, P2)
        AddLineBP(P6, P5)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - 1 / 2
        AddArcBP(P2, dpP0, P5)



        dpP0.X = BWaistRightDt.X - 1.0
        dpP0.Y = CbNeckPt.Y - 1.0
        dpP1.X = dpP0.X
        dpP1.Y = CbHem.Y + 1.0
        DrawGrainline(dpP0, dpP1)


        dpP0.X = BWaistRightDt.X - 2.0
        dpP0.Y = CbNeckPt.Y - 2.0
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' The side piece starts with the rest of the armhole, from BArmDepth to P0.
        AddArcBP(BArmDepth, LArmMid, P0)
        dpP0.X = BWaistLeftDt.X + 1 / 4
        dpP0.Y = BWaistLeftDt.Y
        ' The side seam is re-located from BArmDepth using gdFSideseamLength. BWaistRightDt is
        ' then placed SideLength from the new side waist, so this waist edge is as long as the
        ' side back's.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        Locate(BSideWaist, BWaistRightDt, SideLength, BWaistRightDt)

        AddLineBP(BArmDepth, BSideWaist)
        FilledCircleMarking(BSideWaist)

        AddLineBP(BWaistRightDt, P0)

        FilledRectangleMarking(BWaistRightDt)

        LegLength = LINELENGTH(BSideWaist, BWaistRightDt)
        ' This piece's tab corners hang 1 left of each waist end and three quarters of
        ' CbWaistDepth lower. P2 and P5 are about 0.3 of the waist width in, then moved 1/4.
        P1.X = BSideWaist.X - 1.0
        P1.Y = BSideWaist.Y - udtSetting.CbWaistDepth * 3 / 4

        P4.X = BWaistRightDt.X - 1.0
        P4.Y = BWaistRightDt.Y - udtSetting.CbWaistDepth * 3 / 4

        Locate(BSideWaist, BWaistRightDt, LegLength * 0.33, P3)
        Locate(P1, P4, LegLength * 0.3, P2)

        AddLineBP(BSideWaist, P1)
        Locate(P2, P3, 1 / 4, P2)
        AddLineBP(P3, P2)

        LocateMid(P1, P2, P7)

        dpP0.X = P7.X
        dpP0.Y = P7.Y - 1 / 2
        AddArcBP(P2, dpP0, P1)


        Locate(BWaistRightDt, BSideWaist, LegLength * 0.33, P6)
        Locate(P4, P1, LegLength * 0.3, P5)
        Locate(P4, BWaistRightDt, 1 / 4, P4)
        AddLineBP(BWaistRightDt, P4)
        AddLineBP(P5, P6)

        LocateMid(P4, P5, P7)

        dpP0.X = P7.X
        dpP0.Y = P7.Y - 1 / 2
        AddArcBP(P4, dpP0, P5)


        ' Same middle-tab construction as the side back.
        LocateMid(P2, P5, P7)
        LegLength = LINELENGTH(P1, P2)
        Locate(P7, P2, LegLength / 2, P2)
        Locate(P7, P5, LegLength / 2, P5)
        AddLineBP(P3, P2)
        AddLineBP(P6, P5)
        dpP0.X = P7.X
        dpP0.Y = P7.Y - 1 / 2
        AddArcBP(P2, dpP0, P5)

        dpP0.X = BWaistRightDt.X + 1.0
        dpP0.Y = BArmDepth.Y - 1.0
        dpP1.X = dpP0.X
        dpP1.Y = CbHem.Y + 1.0
        DrawGrainline(dpP0, dpP1)


        dpP0.X = BWaistRightDt.X + 1.0
        dpP0.Y = BArmDepth.Y - 2.0
        gsPieceName = "Side"
        DrawText(dpP0, 106)

        ' Strap as in Corset1Back. Its width follows StrapWidth, which Corset1Front may have set
        ' to 1.0.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = -(udtSetting.StrapWidth + 1.0)
        dpP1.Y = 0.0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        RectangleMarking(dpP0)

        dpP0.X = 0.0
        dpP0.Y = 0.0
        dpP1.X = 0.0
        dpP1.Y = 25.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.StrapWidth
        dpP0.Y = 25.0
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 5.0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.StrapWidth
        dpP0.Y = 5.0
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 4.75
        dpP2.X = -(udtSetting.StrapWidth + 1.0)
        dpP2.Y = 0.0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0.0
        dpP0.Y = 25.0
        dpP1.X = -udtSetting.StrapWidth
        dpP1.Y = 25.0

        AddLineBP(dpP0, dpP1)
        DrawTriangleMarking(dpP0)
        DrawTriangleMarking(dpP1)

        dpP0.X = -1.0
        dpP0.Y = 2.0
        gsPieceName = "Strap"
        DrawText(dpP0, 107)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The three back panels move left by 16, 12 and 8. The strap also moves down twice
        ' CbWaistDepth to clear the tabs.
        dpP0.X = -16.0
        dpP0.Y = 0.0
        SeparatePieces(104, dpP0)
        dpP0.X = -12.0
        dpP0.Y = 0.0
        SeparatePieces(105, dpP0)
        dpP0.X = -8.0
        dpP0.Y = 0.0
        SeparatePieces(106, dpP0)
        dpP0.X = -(gdBodyWidth + 20)
        dpP0.Y = -udtSetting.CbWaistDepth * 2.0
        SeparatePieces(107, dpP0)

    End Sub

    ''' <summary>
    ''' Front with a side bust dart folded into the side front's armhole. The front (100) and side
    ''' front (102) are divided along a waist dart. Any exception goes to GeneralError with this
    ''' routine's name.
    ''' </summary>
    Friend Sub Corset5Front()
        Dim dpF518, dpF519 As Point2d
        Dim DartPt1, DartPt2, DartPt3, DartPt4 As Point2d
        Dim DartSlope As Double
        Dim ShoulderDartPt As Point2d

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FrontFinLength = 0
            BackFinLength = 0
            Depth = udtMeas.Cb / 2

            ' The helper fills the dart points, side waist and arm depth. DartSlope is then the
            ' angle at FUDartPoint between the two side dart points, used further down to swing
            ' the side front points.
            CalcSheathSideBustDart(DartPt1, DartPt2, FSideWaist, FArmDepth, DartPt3, DartPt4)

            DartSlope = CalcAngle(FUDartPoint, DartPt1, DartPt2)

            ' Only the arm depth height is replaced; the X from the helper is kept.
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' FHip 10 and FWaist 7 give FWDart 1.5. The side waist sits at x = -8.5, and the dart
            ' legs sit 0.75 each side of FUDartPoint.
            FWDart = (FHip - FWaist) / 2
            FSideWaist.X = -(FWaist + FWDart)
            CfWaistPt.Y = 0

            CfWaistPt.Y = -udtSetting.CfWaistDepth
            dpF518.X = FUDartPoint.X + FWDart / 2
            dpF518.Y = FrontFinLength
            dpF519.X = FUDartPoint.X - FWDart / 2
            dpF519.Y = FrontFinLength

            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            ' CInt rounds the level to a whole number, using banker's rounding: a waist depth of
            ' 1.5 passes -2, and 2.5 passes -2.
            CorsetOffShoulderFrontNeckline(BustAdj, NeckPt, ShoulderPt, CInt(FrontFinLength - udtSetting.CfWaistDepth))

            Dim FChestHalfWidth, FChestWidth As Double
            ' Half the front width plus design ease, less 1/4 and plus the FChestWidth setting,
            ' gives the armhole's inward point.
            FChestHalfWidth = udtMeas.FWidth / 2 + gdDesignEase

            FChestWidth = FChestHalfWidth - 1 / 4 + udtSetting.FChestWidth

            ArmscyeTop.X = -FChestWidth
            ' ArmscyeTop's height is halfway between Depth and Cf, then adjusted. Cf 14 and Depth
            ' 8 give 11 + FChestLevel − Armdrop.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop

            Locate(ShoulderPt, ArmscyeTop, 1 / 4, UArmMid)
            UArmMid.Y = UArmMid.Y - 1 / 20

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderDartPt)

            ' ArmscyeBottom, LArmMid and FArmDepth are each rebuilt with LinePt at their own
            ' distance from FUDartPoint and the DartSlope angle. LegLength is measured again
            ' before each call because the distances differ.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, DartSlope, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, DartSlope, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, DartSlope, FArmDepth)

            ' The side front's dart leg ends 1 below the front's, which is on the waist line.
            dpF518.Y = 0
            dpF519.Y = -1.0

            ' The shoulder arc's guide is 1/4 from ShoulderPt toward the computed shoulder point,
            ' raised 1/20.
            Locate(ShoulderPt, gdpFShldPt, 1 / 4, P2)
            P2.Y = P2.Y + 1 / 20
            AddArcBP(NeckPt, P2, ShoulderPt)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, dpF518, 2, P1)
            ' Front outline: armhole arc to the dart apex through a point 2 toward ArmscyeTop,
            ' dart leg down to dpF518, and waist arc across to center front.
            AddArcBP(ShoulderPt, P0, FUDartPoint)
            AddLineBP(dpF518, FUDartPoint)

            dpP0.X = dpF518.X
            dpP0.Y = dpF518.Y - 1 / 4
            AddArcBP(dpF518, dpP0, CfWaistPt)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            FSideWaist.Y = FrontFinLength
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            ' Length of the lower armhole arc, stored for outside use.
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

            ' The side front's top corner is rounded off. Lines stop 2 from FUDartPoint on both
            ' edges, and an arc through a point 1.75 down the dart leg joins them.
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, dpF519, 2, P1)
            Locate(FUDartPoint, dpF519, 1.75, P2)
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(dpF519, P1)
            AddArcBP(P0, P2, P1)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = FSideWaist.X + 1 / 4
            dpP0.Y = FSideWaist.Y + 1 / 20
            AddArcBP(dpF519, dpP0, FSideWaist)

            dpP0.X = FArmDepth.X + 3.0
            dpP0.Y = FArmDepth.Y - 1.0
            dpP1.X = dpP0.X
            dpP1.Y = FSideWaist.Y + 1.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -3.0
            dpP0.Y = FArmDepth.Y - 1.0
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 1.0
            dpP0.Y = FArmDepth.Y - 1.0
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            dpP0.X = -3.0
            dpP0.Y = 0.0

            ' Only the side front moves, 3 to the left.
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim txt As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(txt, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back with a waist dart that splits it into a Back (104) and a combined side piece (105). The
    ''' armhole and side seam are matched to the front's lengths.
    ''' </summary>
    Friend Sub Corset5Back()
        ' Locals hide the module's FWaistLeftDt and FWaistRightDt; here they are the back dart
        ' legs.
        Dim FWaistLeftDt, FWaistRightDt As Point2d

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BackFinLength = 0
        Depth = udtMeas.Cb / 2
        ' BHip 10 and BWaist 7 give SideWaistDt 1.5. The side waist then sits 8.5 from center
        ' back, and the dart legs sit 0.75 each side of BUDartPoint.
        Dim SideWaistDt As Double = (BHip - BWaist) / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BWaist + SideWaistDt))
        BSideWaist.Y = 0
        FWaistLeftDt.X = BUDartPoint.X - SideWaistDt / 2
        FWaistLeftDt.Y = 0
        FWaistRightDt.X = BUDartPoint.X + SideWaistDt / 2
        FWaistRightDt.Y = 0

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        CalcBackShoulderDarts()
        CorsetOffShoulderBackNeckline(NeckPt, ShoulderPt, BackFinLength)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Armhole points relative to the computed back shoulder: UArmMid is 1/2 in and 4 down,
        ' ArmscyeTop is 1.5 lower still. Both shift with BChestWidth, BChestLevel and Armdrop.
        UArmMid.X = gdpBShldPt.X - 1 / 2 + udtSetting.BChestWidth
        UArmMid.Y = gdpBShldPt.Y - 4 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UArmMid.X - 1 / 100
        ArmscyeTop.Y = gdpBShldPt.Y - 5.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        AddLineBP(ShoulderPt, NeckPt)
        dpP1.X = ArmscyeTop.X - 1 / 4
        dpP1.Y = ArmscyeTop.Y - 1 / 10
        ' dpP1, the armhole guide, is written over by LocatePtArc using a 1/4 length before the
        ' arc to the dart apex is drawn.
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, 1 / 4, dpP1)

        AddArcBP(ShoulderPt, dpP1, BUDartPoint)

        AddLineBP(BUDartPoint, FWaistLeftDt)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FWaistLeftDt.Y
        AddLineBP(FWaistLeftDt, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' The arm depth is set from the front's side seam length and the side waist.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        dpP1.X = UArmMid.X
        dpP1.Y = UArmMid.Y - 1
        AddLineBP(dpP1, ArmscyeTop)
        gdBArmLine = LINELENGTH(dpP1, ArmscyeTop)

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' Total back armhole length: gdBArmTop plus the lower arc just measured.
        gdBArmLength = gdBArmTop + gdBArmBot

        AddLineBP(BUDartPoint, FWaistRightDt)

        dpP0.X = UArmMid.X
        dpP0.Y = UArmMid.Y - 1.0
        dpP1.X = UArmMid.X - 1 / 4
        dpP1.Y = UArmMid.Y - 1.1
        AddArcBP(dpP0, dpP1, BUDartPoint)

        AddLineBP(FWaistRightDt, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 2.0
        dpP0.Y = BArmDepth.Y - 1 / 2
        dpP1.X = dpP0.X
        dpP1.Y = BSideWaist.Y + 1 / 2

        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1.0)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2.0
        dpP0.Y = BUDartPoint.Y + 1.0
        gsPieceName = "Side Front/Back"

        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' The side piece moves 6 left and the back a further 6. Both offsets are recorded in the
        ' globals.
        dpP0.X = -6.0
        dpP0.Y = 0.0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 6.0
        dpP0.Y = 0.0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' One-piece stay centered on the side seam at x = 0, with the front to the right up to FChest
    ''' and the back to the left to BChest. AlignPieces then turns it so the center front edge
    ''' stands upright.
    ''' </summary>
    Friend Sub RenaissanceStay()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        FArmDepth.X = 0.0
        FArmDepth.Y = udtSetting.CfLength - 2.0
        FSideWaist.X = 0.0
        FSideWaist.Y = 0.0
        CfNeckPt.X = FChest
        CfNeckPt.Y = udtSetting.CfLength

        CbNeckPt.X = -BChest
        ' The back top is 1 lower than the front top, and the side point is 2 lower than the front
        ' top.
        CbNeckPt.Y = CfNeckPt.Y - 1.0

        CfHem.X = FWaist
        CfHem.Y = 0.0
        CbHem.X = -BWaist
        CbHem.Y = 0.0
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' CfHem is both input and output here. Locate is given the negated CfWaistDepth along the
        ' line toward CfNeckPt.
        Locate(CfHem, CfNeckPt, -udtSetting.CfWaistDepth, CfHem)

        ' Front closure style 17 draws a plain edge. Others draw a marking line and extend it by
        ' SeamAll at both ends.
        Select Case udtStyle.UClosure
            Case 17
                AddLineBP(CfNeckPt, CfHem)
            Case Else
                DrawMarkings(CfNeckPt, CfHem)
                If udtSetting.SeamAll > 0 Then
                    Locate(CfNeckPt, CfHem, -udtSetting.SeamAll, dpP0)
                    Locate(CfHem, CfNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawMarkings(CfNeckPt, dpP0)
                    DrawMarkings(CfHem, dpP1)
                End If

        End Select

        ' The front top and the front bottom are each two arcs meeting at the LocateMid result of
        ' their end points. The guides sit 1/4 inside each end.
        LocateMid(FArmDepth, CfNeckPt, P0)
        dpP0.X = FArmDepth.X + 1 / 4
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P0)
        dpP0.X = CfNeckPt.X - 1 / 4
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, P0)
        LocateMid(FSideWaist, CfHem, P0)
        dpP0.X = FSideWaist.X + 1 / 4
        dpP0.Y = FSideWaist.Y
        AddArcBP(FSideWaist, dpP0, P0)

        dpP0.X = CfHem.X - 1 / 4
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)
        ' The side seam is drawn only as a marking line; the stay is one piece.
        DrawMarkings(FArmDepth, FSideWaist)
        LocateMid(FArmDepth, CbNeckPt, P1)
        dpP0.X = FArmDepth.X - 1 / 4
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P1)
        dpP0.X = CbNeckPt.X + 1 / 4
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1)
        ' Center back is lengthened by 1 past its waist point before its edge is drawn.
        Locate(CbHem, CbNeckPt, -1.0, CbHem)

        ' Back closure style 16 draws a plain edge. Others draw a marking with seam extensions.
        Select Case udtStyle.BClosure
            Case 16
                AddLineBP(CbNeckPt, CbHem)
            Case Else
                DrawMarkings(CbNeckPt, CbHem)
                If udtSetting.SeamAll > 0 Then
                    Locate(CbNeckPt, CbHem, -udtSetting.SeamAll, dpP0)
                    Locate(CbHem, CbNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawMarkings(CbNeckPt, dpP0)
                    DrawMarkings(CbHem, dpP1)
                End If
        End Select
        dpP0.X = FSideWaist.X - 1 / 4
        dpP0.Y = FSideWaist.Y
        AddArcBP(FSideWaist, dpP0, CbHem)

        ' Seams are added before alignment, so they move with the piece. AlignPieces maps CfNeckPt
        ' and CfHem onto (0, Cf) and (0, 0), and the label goes on after the move.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        dpP0.X = 0.0
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0.0
        dpP1.Y = 0.0
        AlignPieces(100, CfNeckPt, CfHem, dpP0, dpP1)
        dpP0.X = -3.0
        dpP0.Y = 6.0
        gsPieceName = "Renaissance Stay"
        DrawStyleText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Same stay as RenaissanceStay with tabs below the waist: four tabs along the back hem, plus a
    ''' side tab and a front tab.
    ''' </summary>
    Friend Sub TabbedRenaissanceStay()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        FArmDepth.X = 0.0
        FArmDepth.Y = udtSetting.CfLength - 2.0
        FSideWaist.X = 0.0
        FSideWaist.Y = 0.0
        CfNeckPt.X = FChest
        CfNeckPt.Y = udtSetting.CfLength

        CbNeckPt.X = -BChest
        CbNeckPt.Y = CfNeckPt.Y - 1.0

        CfHem.X = FWaist
        CfHem.Y = 0.0
        CbHem.X = -BWaist
        CbHem.Y = 0.0
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Locate(CfHem, CfNeckPt, -udtSetting.CfWaistDepth, CfHem)

        Select Case udtStyle.UClosure
            Case 17
                AddLineBP(CfNeckPt, CfHem)
            Case Else
                DrawMarkings(CfNeckPt, CfHem)
                If udtSetting.SeamAll > 0 Then
                    Locate(CfNeckPt, CfHem, -udtSetting.SeamAll, dpP0)
                    Locate(CfHem, CfNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawMarkings(CfNeckPt, dpP0)
                    DrawMarkings(CfHem, dpP1)
                End If

        End Select

        LocateMid(FArmDepth, CfNeckPt, P0)
        dpP0.X = FArmDepth.X + 1 / 4
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P0)
        dpP0.X = CfNeckPt.X - 1 / 4
        dpP0.Y = CfNeckPt.Y
        AddArcBP(CfNeckPt, dpP0, P0)
        ' Only the CfHem half of the front bottom arc is drawn here. The FSideWaist side is
        ' finished further down by the tab edges and the arc to P6.
        LocateMid(FSideWaist, CfHem, P0)
        dpP0.X = FSideWaist.X + 1 / 4
        dpP0.Y = FSideWaist.Y
        dpP0.X = CfHem.X - 1 / 4
        dpP0.Y = CfHem.Y
        AddArcBP(CfHem, dpP0, P0)
        DrawMarkings(FArmDepth, FSideWaist)
        LocateMid(FArmDepth, CbNeckPt, P1)
        dpP0.X = FArmDepth.X - 1 / 4
        dpP0.Y = FArmDepth.Y
        AddArcBP(FArmDepth, dpP0, P1)
        dpP0.X = CbNeckPt.X + 1 / 4
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, P1)
        Locate(CbHem, CbNeckPt, -1.0, CbHem)

        Select Case udtStyle.BClosure
            Case 16
                AddLineBP(CbNeckPt, CbHem)
            Case Else
                DrawMarkings(CbNeckPt, CbHem)
                If udtSetting.SeamAll > 0 Then
                    Locate(CbNeckPt, CbHem, -udtSetting.SeamAll, dpP0)
                    Locate(CbHem, CbNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawMarkings(CbNeckPt, dpP0)
                    DrawMarkings(CbHem, dpP1)
                End If
        End Select

        dpP0.X = FSideWaist.X - 1 / 4
        dpP0.Y = FSideWaist.Y
        ' LegLength is the length of the back hem arc. All tab positions on both hems are
        ' fractions of it; an arc of 10 puts the back tabs at 2, 4, 6 and 8 from CbHem.
        LegLength = LENGTHOFARC(FSideWaist, dpP0, CbHem)
        dpP1.X = FSideWaist.X + 1 / 4
        dpP1.Y = FSideWaist.Y
        ' Two tab points on the front hem curve from FSideWaist, at 20% and 40% of the back arc
        ' length.
        LocatePtArc(FSideWaist, dpP1, P0, LegLength * 0.2, P6)
        LocatePtArc(FSideWaist, dpP1, P0, LegLength * 0.4, P7)

        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.2, P2)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.4, P3)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.6, P4)
        LocatePtArc(CbHem, dpP0, FSideWaist, LegLength * 0.8, P5)
        ' The tab depth is a fifth of the back arc: 2 in the example.
        LegLength = LegLength * 0.2
        Locate(CbHem, CbNeckPt, -LegLength, P1)

        ' Style 16 draws the center back tab edge plain, and 17 as a marking with its seam
        ' extension. Other styles draw no edge here.
        Select Case udtStyle.BClosure
            Case 16
                AddLineBP(CbHem, P1)
            Case 17
                Locate(P1, CbHem, -udtSetting.SeamAll, dpP1)
                DrawMarkings(CbHem, P1)

                If udtSetting.SeamAll > 0 Then
                    DrawMarkings(CbHem, dpP1)
                End If

        End Select

        ' Each slit runs from a division point at the tab depth, turned by gdRAngle from the edge
        ' behind it. P1–P2a and P3a–P4a close the tab bottoms; P2–P3 and P5–P4 are the straight
        ' hem edges between slits.
        LinePt(P2, CbHem, LegLength, gdRAngle, P2a)
        AddLineBP(P2, P2a)
        AddLineBP(P1, P2a)

        AddLineBP(P2, P3)
        LinePt(P3, P2, LegLength, gdRAngle, P3a)
        AddLineBP(P3, P3a)

        AddLineBP(P5, P4)
        LinePt(P4, P3, LegLength, gdRAngle, P4a)
        AddLineBP(P4, P4a)
        AddLineBP(P3a, P4a)

        LinePt(P5, P4, LegLength, gdRAngle, P5a)
        AddLineBP(P5, P5a)

        ' The side tab hangs the tab depth off FSideWaist, away from FArmDepth, and joins P5a. The
        ' front tab drops straight down from P6 and P7 by the same depth.
        Locate(FSideWaist, FArmDepth, -LegLength, P1)
        AddLineBP(FSideWaist, P1)
        AddLineBP(P1, P5a)
        P1.X = P6.X
        P1.Y = P6.Y - LegLength
        AddLineBP(P6, P1)
        P2.X = P7.X
        P2.Y = P1.Y
        AddLineBP(P7, P2)
        AddLineBP(P2, P1)

        ' P0–P7 closes the front bottom between the front tab and the arc already drawn from
        ' CfHem.
        AddLineBP(P0, P7)
        dpP0.X = FSideWaist.X + 1 / 4
        dpP0.Y = FSideWaist.Y
        AddArcBP(FSideWaist, dpP0, P6)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        dpP0.X = 0.0
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0.0
        dpP1.Y = 0.0
        AlignPieces(100, CfNeckPt, CfHem, dpP0, dpP1)
        dpP0.X = -3.0
        dpP0.Y = 6.0
        gsPieceName = "Renaissance Stay"
        DrawStyleText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Straight-panelled cincher: front (100), front center panel (102) and side front (103), then
    ''' the matching back through CorsetStraightBack. Any exception goes to GeneralError with this
    ''' routine's name.
    ''' </summary>
    Friend Sub WaistCincher()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Dim P1, P2, P3, P4, P6, P7, P8, P1a, P2a, CbWaistPt As Point2d

            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' The lower dart point is reset to halfway down the hip depth, and the hem fin to
            ' FinLength below the waist.
            FLDartPoint.Y = -(udtSetting.HipDepth / 2)
            FrontFinLength = -udtSetting.FinLength

            ' Forces one front torso dart on the global style, a change that persists after this
            ' routine.
            udtStyle.NumFTorsoDarts = 1

            Depth = udtMeas.Cb / 2
            ' GetFrontDartWidth's result is halved, and the legs go half of that each side. A
            ' width of 2 gives FWDart 1 and legs 0.5 each side of FUDartPoint.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            FWDart = FWDart / 2

            CalcSheathSideBustDart(P1, P2, FSideWaist, FArmDepth, P1a, P2a)

            Dim DartSlope As Double = CalcAngle(FUDartPoint, P1, P2)

            ' The side waist is 1.5 inside the hip width. CbWaistPt, used as the side hem corner,
            ' is at the full hip width, so the side seam flares out below the waist.
            FSideWaist.X = -(FHip - 3 / 2)
            ' FArmDepth.Y is taken from the original dart point height first. FUDartPoint and P8
            ' are then moved down to that top edge, so this order matters.
            FArmDepth.Y = FUDartPoint.Y - 3.0
            Depth = udtMeas.Cb / 2

            P2.X = FUDartPoint.X + FWDart / 2
            P2.Y = 0

            P1.X = FUDartPoint.X - FWDart / 2
            P1.Y = 0

            ' A second panel seam runs 3 further out, with its own pair of legs P6 and P7 around
            ' P8.
            P6.X = FUDartPoint.X - 3.0 - FWDart / 2
            P6.Y = 0

            P7.X = FUDartPoint.X - 3.0 + FWDart / 2
            P7.Y = 0

            P8.X = FUDartPoint.X - 3
            P8.Y = FUDartPoint.Y

            P3.X = P8.X
            P3.Y = FrontFinLength

            CbWaistPt.X = -FHip
            CbWaistPt.Y = FrontFinLength

            FUDartPoint.Y = FArmDepth.Y
            P8.Y = FUDartPoint.Y

            ' Front piece: center front edge, top to the dart apex, dart leg through the waist and
            ' lower point, then a 3 drop at the hem back to center front.
            dpP0.X = 0.0
            dpP0.Y = FArmDepth.Y
            dpP1.X = 0.0
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0.0
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, FUDartPoint)

            AddLineBP(FUDartPoint, P2)
            AddLineBP(P2, FLDartPoint)
            dpP1.X = FLDartPoint.X
            dpP1.Y = FrontFinLength - 3.0
            AddLineBP(FLDartPoint, dpP1)
            dpP0.X = 0.0
            dpP0.Y = FrontFinLength
            dpP1.X = FLDartPoint.X
            dpP1.Y = FrontFinLength - 3.0
            AddLineBP(dpP0, dpP1)

            ' The center panel lies between the first dart's other leg and the second seam, ending
            ' 3 and 1.5 below the fin line.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(P1, FUDartPoint)

            dpP0.X = P1.X - 1 / 2
            dpP0.Y = FArmDepth.Y

            dpP1.X = P1.X - 1 / 2
            dpP1.Y = FrontFinLength + 3.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0.0
            dpP0.Y = P4.Y
            dpP1.X = P4.X - 15.0
            dpP1.Y = P4.Y
            AddLineBP(FUDartPoint, P8)
            AddLineBP(P8, P7)
            AddLineBP(P1, FLDartPoint)
            dpP1.X = FLDartPoint.X
            dpP1.Y = FrontFinLength - 3.0
            AddLineBP(FLDartPoint, dpP1)
            dpP0.X = P8.X
            dpP1.Y = FrontFinLength - 3.0
            AddLineBP(P7, P3)
            dpP1.X = P3.X
            dpP1.Y = P3.Y - 1.5
            AddLineBP(P3, dpP1)
            dpP0.X = FLDartPoint.X
            dpP0.Y = FrontFinLength - 3.0
            dpP1.X = P3.X
            dpP1.Y = P3.Y - 1.5
            AddLineBP(dpP0, dpP1)

            ' Side front from the second seam to the side. Its hem arcs from the side waist to the
            ' flared side hem corner.
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            AddLineBP(FArmDepth, P8)
            AddLineBP(P8, P6)
            AddLineBP(P6, P3)
            dpP1.X = P3.X
            dpP1.Y = P3.Y - 1.5
            AddLineBP(P3, dpP1)

            AddLineBP(FArmDepth, FSideWaist)
            ' Stored here and read by CorsetStraightBack, called at the end of this routine.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = CbWaistPt.X
            dpP0.Y = CbWaistPt.Y + 1 / 4
            AddArcBP(FSideWaist, dpP0, CbWaistPt)
            dpP1.X = P3.X
            dpP1.Y = P3.Y - 1.5
            AddLineBP(CbWaistPt, dpP1)
            dpP0.X = P6.X - 1.0
            dpP0.Y = FArmDepth.Y
            dpP1.X = P6.X - 1.0
            dpP1.Y = FrontFinLength + 3.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -3.0
            dpP0.Y = FArmDepth.Y - 1.0
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            dpP0.X = P7.X + 1 / 2
            dpP0.Y = FArmDepth.Y - 1.0
            gsPieceName = "Front Center Panel"

            DrawText(dpP0, 102)

            dpP0.X = FArmDepth.X + 1.0
            dpP0.Y = FArmDepth.Y - 1.0
            gsPieceName = "Side Front"

            DrawText(dpP0, 103)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)
            dpP0.X = -4.0
            dpP0.Y = 0.0

            ' The center panel moves 4 left and the side front a further 5.
            SeparatePieces(102, dpP0)
            dpP0.X = dpP0.X - 5.0

            SeparatePieces(103, dpP0)

            ' The back is drawn as part of the cincher, using the side seam length just stored.
            CorsetStraightBack()

        Catch ex As Exception
            Dim txt As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(txt, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the WaistCincher front, built the same way: back (104), back center
    ''' panel (105) and side back (106) separated by a dart and a parallel seam 3 outward.
    ''' </summary>
    Friend Sub CorsetStraightBack()
        Dim CbSW As Point2d
        Dim dpP2, dpP3 As Point2d

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The lower dart point goes halfway down the hip depth, and the hem fin FinLength below
        ' the waist.
        BLDartPoint.Y = -(udtSetting.HipDepth / 2)
        BackFinLength = -udtSetting.FinLength
        ' Forces one back torso dart on the global style.
        udtStyle.NumBTorsoDarts = 1

        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The side waist is 1.5 inside the back hip width, while CbSW, the side hem corner, is at
        ' the full hip width, giving the same flare as the front.
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 2))
        BSideWaist.Y = 0

        CbSW.X = -(gdBodyWidth - BHip)
        CbSW.Y = BackFinLength

        ' The dart width is halved and the legs go half of that each side: a width of 2 gives legs
        ' 0.5 each side of BUDartPoint.
        Dim DartWidth As Double = GetBackDartWidth(BWaist, BHip)

        DartWidth = DartWidth / 2

        FWaistLeftDt.X = BUDartPoint.X - DartWidth / 2
        FWaistLeftDt.Y = 0

        FWaistRightDt.X = BUDartPoint.X + DartWidth / 2
        FWaistRightDt.Y = 0

        Dim BP4, BP3, BP2 As Point2d

        BP2.X = BUDartPoint.X + 3.0 - DartWidth / 2
        BP2.Y = 0

        BP3.X = BUDartPoint.X + 3.0 + DartWidth / 2
        BP3.Y = 0

        ' The arm depth is set from the front's side seam length first. The dart apex is then
        ' moved to that top line, and dpP2 is taken from the moved apex.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BUDartPoint.Y = BArmDepth.Y

        dpP2.X = BUDartPoint.X + 3.0
        dpP2.Y = BUDartPoint.Y
        dpP3.X = dpP2.X
        dpP3.Y = BackFinLength

        CalcBackShoulderDarts()

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UArmMid.X = ShoulderPt.X - 1 / 8
        UArmMid.Y = ShoulderPt.Y - 3 / 4

        ArmscyeTop.X = UArmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        ' Back piece: center back edge, top edge to the dart apex, dart leg down through the waist
        ' and lower point, and a 3 drop at the hem back to center back.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        dpP1.X = BUDartPoint.X
        dpP1.Y = BArmDepth.Y
        AddLineBP(dpP0, dpP1)
        AddLineBP(BUDartPoint, FWaistLeftDt)
        AddLineBP(FWaistLeftDt, BLDartPoint)
        dpP1.X = BLDartPoint.X
        dpP1.Y = BLDartPoint.Y - 3.0
        AddLineBP(BLDartPoint, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = BLDartPoint.X
        dpP1.Y = BLDartPoint.Y - 3.0
        AddLineBP(dpP0, dpP1)

        ' The center panel lies between the dart's other leg and the second seam through BP2, with
        ' the hem 3 and 1.5 below the fin line.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(BUDartPoint, dpP2)

        AddLineBP(BUDartPoint, FWaistRightDt)
        AddLineBP(FWaistRightDt, BLDartPoint)
        dpP1.X = BLDartPoint.X
        dpP1.Y = BLDartPoint.Y - 3.0
        AddLineBP(BLDartPoint, dpP1)

        dpP0.X = FWaistRightDt.X + 1.0
        dpP0.Y = BArmDepth.Y - 2.0

        dpP1.X = FWaistRightDt.X + 1.0
        dpP1.Y = BackFinLength + 3.0
        DrawGrainline(dpP0, dpP1)

        AddLineBP(dpP2, BP2)
        AddLineBP(BP2, dpP3)

        dpP1.X = dpP3.X
        dpP1.Y = dpP3.Y - 1.5
        AddLineBP(dpP3, dpP1)
        dpP0.X = BLDartPoint.X
        dpP0.Y = BLDartPoint.Y - 3.0
        dpP1.X = dpP3.X
        dpP1.Y = dpP3.Y - 1.5
        AddLineBP(dpP0, dpP1)

        ' Side back from the second seam through BP3 to the side. Its hem arcs from the side waist
        ' to the flared corner CbSW.
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        AddLineBP(BArmDepth, dpP2)
        AddLineBP(dpP2, BP3)
        AddLineBP(BP3, dpP3)
        dpP1.X = dpP3.X
        dpP1.Y = dpP3.Y - 1.5
        AddLineBP(dpP3, dpP1)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = CbSW.X
        dpP0.Y = CbSW.Y + 1 / 4

        AddArcBP(BSideWaist, dpP0, CbSW)

        dpP1.X = dpP3.X
        dpP1.Y = dpP3.Y - 1.5
        AddLineBP(CbSW, dpP1)

        dpP0.X = BArmDepth.X - 2.0
        dpP0.Y = BArmDepth.Y - 2.0
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 3.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1.0)
        dpP0.Y = BArmDepth.Y - 1.0
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1.0
        dpP0.Y = BArmDepth.Y - 1.0
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)

        dpP0.X = BArmDepth.X - 3.0
        dpP0.Y = BArmDepth.Y - 1.0
        gsPieceName = "Side Back"
        DrawText(dpP0, 106)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

        ' Pieces are placed left of the hip width plus 2, each 5 further left in turn. The side
        ' back and back offsets are recorded in the globals.
        dpP0.X = -(FHip + 2.0)
        dpP0.Y = 0.0

        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 5.0
        SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 5.0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
