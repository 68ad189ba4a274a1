' Draws the front and back waistline facing or yoke pieces for several pant and skirt styles. Each
' piece gets its edge lines and arcs, a label, seam allowances when SeamAll is above zero (always
' for the hip-hugger front), and a separation offset. Each routine first reloads the module-level
' points and widths from GetPantDimensions or GetSkirtDimensions. It then builds the front as
' piece 129 on layer 13, separates it, and builds the back as piece 139 on layer 15. Most side
' edges come from three points (the side waist, a point 0.25 above the side hip, and the side
' hip), each passed to modCalc.LinePt with DartPt1, its own distance from DartPt1 and the dart
' angle. The points and the scratch values P0–P3 and dpP0–dpP2 are shared fields, so each routine
' relies on its own call order, and several reloaded values are changed in place before use.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module modWaistlineFacings

    ''' <summary>
    ''' Named pattern points shared by every routine and refreshed by the dimension loaders. Several
    ''' are overwritten in place after loading (FMidHip, BMidHip, FSideWaist, FSideHip,
    ''' BSideWaist.X), so a read after such a step returns the adjusted value, not the loaded one.
    ''' </summary>
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim CrotchInt As Point2d
    Dim MidCrotch As Point2d
    Dim CrotchPt As Point2d
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    ''' <summary>
    ''' Dart fields filled by the CalcOne/CalcTwo dart routines. A back dart call replaces the front
    ''' values, so each routine finishes its front before it fetches the back dart points.
    ''' </summary>
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart1 As Point2d
    Dim RDart2 As Point2d
    Dim LDart2 As Point2d
    Dim DartPt2 As Point2d

    ''' <summary>
    ''' Scratch points for helper arc points, label positions and separation offsets. A value here
    ''' holds only between its assignment and the call that consumes it, because the next step
    ''' reassigns it.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' P0–P3 hold the turned side points and the facing corners. Calls such as
    ''' LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0) pass the same variable as input and output, so
    ''' the input value is gone once the call returns.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d

    'declare variables for the facing routines
    Dim CfHem As Point2d
    Dim FSideHem As Point2d

    ''' <summary>
    ''' Hem points are filled only by the yoke hemline calls in TieredSkirtFacing, where the Y of
    ''' CfHem or CbHem becomes the height of the dart pivot.
    ''' </summary>
    Dim CbHem As Point2d
    Dim BSideHem As Point2d

    Dim CfWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim BCrotchPt As Point2d
    ''' <summary>
    ''' Filled by WaistbandExtensions. SkirtFacing rewrites FExtension for button and wrap closures
    ''' before it shifts the center front by it.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    ''' <summary>
    ''' X offsets used as the middle point of waist and lower-edge arcs. Pant routines derive them
    ''' from the side hip and grain, YokePantWaistlineFacing from the dart-position settings, and
    ''' the skirt routines receive them from GetSkirtDimensions.
    ''' </summary>
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    ''' <summary>
    ''' DartAngle is taken at DartPt1 between the two dart legs and halved when the style has one
    ''' torso dart. LegLength is recomputed before each LinePt call as the current point's distance
    ''' from DartPt1.
    ''' </summary>
    Dim DartAngle As Double
    Dim LegLength As Double
    ''' <summary>
    ''' Layer state passed to every GetLayer call, together with layer number 13 for fronts or 15
    ''' for backs.
    ''' </summary>
    Dim colLayerColor As System.Drawing.Color
    Dim iLayerNum As Int32 = -1

    ''' <summary>
    ''' Draws a pant front facing whose side is not turned about a dart, plus a back facing whose
    ''' side is turned about the back dart point. The front outline is the waist line, a side arc
    ''' down to FacingWidth, a center-front edge toward FMidHip and a straight lower edge.
    ''' </summary>
    Friend Sub PantNoDartFacing()

        ' Loads every pant point and width into the shared fields; every step below reads them, so
        ' this call comes first.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, _
        BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        GetLayer(iLayerNum, colLayerColor, 13)

        ' Arc middle offsets from the side hip X and the grain widths. For example, FSideHip.X =
        ' -9 with FGrain = 4 gives FCwd = -5, and BSideHip.X = 10 with BGrain = 5 gives BCwd = 5.
        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain

        'define a line on the front of the pattern
        FMidHip.X = 0 + udtSetting.FCrotchWidth
        ' Adds a third of the eased crotch depth plus the crotch-height setting to CrotchPt.Y.
        ' Depth 10, ease 0.5 and height 0 give CrotchPt.Y + 3.5, while X is just the front
        ' crotch-width setting.
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3 + udtSetting.FCrotchHeight
        AddLineBP(CfWaistPt, FSideWaist)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        ' The side curve is given as FSideWaist, a helper 0.25 above FSideHip in Y, and FSideHip.
        ' P0 and P1 are found from it at FacingWidth - 0.25 and FacingWidth, and the side arc runs
        ' from FSideWaist through P0 to P1.
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth - 0.25, P0)
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, P1)
        AddArcBP(FSideWaist, P0, P1)

        FMidHip.X = udtSetting.FCrotchWidth
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3 + udtSetting.FCrotchHeight
        ' The center-front edge runs from CfWaistPt toward FMidHip for FacingWidth, and the lower
        ' edge then joins its end P0 straight to the side corner P1.
        Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, P0)
        AddLineBP(CfWaistPt, P0)
        AddLineBP(P0, P1)
        ' Seam allowances for piece 129 are added only when SeamAll is above zero; with zero the
        ' piece has none.
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        ' Label placed 0.5 from FCwd in -X and 1 below the waist, tagged to piece 129.
        dpP0.X = FCwd - 0.5
        dpP0.Y = CfWaistPt.Y - 1
        gsPieceName = "Front Facing"
        Call DrawText(dpP0, 129)

        ' separate the pieces
        dpP0.X = 0
        ' Piece 129 is moved apart by the offset (0, 8) once all its lines, seams and label exist.
        dpP0.Y = 8
        SeparatePieces(129, dpP0)

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)

        ' Back dart points replace the front ones in the shared dart fields from here on.
        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        ' dpP1 lies 0.25 beside BCrotchPt at the same Y, and dpP2 and P0 lie 0.25 apart on X =
        ' -gdBodyWidth. FindInt therefore receives a horizontal line through BCrotchPt and a
        ' vertical line at -gdBodyWidth, and it writes CrotchInt.
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        ' BMidHip starts halfway between the hip-height point dpP2 and CrotchInt.
        LocateMid(dpP2, CrotchInt, BMidHip)

        ' BMidHip is lowered by a twentieth of the crotch depth (depth 10 gives 0.5) and shifted
        ' by the back crotch width and height settings. It is then replaced by the point
        ' FacingWidth from CbWaistPt toward it, which ends the center-back edge.
        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        ' Back angle measured at DartPt1 from RDart1 to LDart1; with one back torso dart only half
        ' is applied.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2

        ' The side waist, the point 0.25 above the hip and the side hip each go to LinePt with
        ' their own distance from DartPt1, giving P0, P1 and P2. P0 is then an input to the waist
        ' LocatePtArc, so these must run first.
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)

        ' LocatePtArc gets CbWaistPt, the middle point (BCwd, waist Y), the turned P0 and BWaist,
        ' and it writes the side waist corner back into P0. The back waist arc is then drawn
        ' through those same three points.
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        ' P3 is found FacingWidth along P0, P1, P2, and the side edge is the straight line from P3
        ' to the waist corner P0.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        ' The lower edge arcs from BMidHip through (BCwd, FacingWidth below the waist) to the side
        ' corner P3.
        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)

        ' The label goes 1.5 inside the body width: gdBodyWidth 10 gives X = -8.5, 1 below the
        ' back waist.
        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' The back piece is moved by (-4, 8).
        dpP0.X = -4
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws pant front and back facings with both sides turned about their dart points. The front
    ''' center edge ends FacingWidth from CfWaistPt toward FMidHip, and the back follows the same
    ''' sequence as in PantNoDartFacing and PantFacingBack.
    ''' </summary>
    Friend Sub PantFacing()

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, _
        BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        GetLayer(iLayerNum, colLayerColor, 13)
        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain

        FMidHip.X = 0 + udtSetting.FCrotchWidth
        FMidHip.Y = CrotchPt.Y + (gdCrotchDepth + udtSetting.CrotchEase) / 3 + udtSetting.FCrotchHeight

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth

        ' FMidHip is overwritten with the point FacingWidth from CfWaistPt toward it; the front
        ' lower arc later ends there.
        Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, FMidHip)
        AddLineBP(FMidHip, CfWaistPt)

        ' The front angle is measured from LDart1 to RDart1, the reverse order of the back, and is
        ' applied with a positive sign.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(FSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25

        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(FSideHip, DartPt1)
        modCalc.LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)

        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y
        ' LocatePtArc writes the front side waist corner into P0 using FWaist, and the waist arc
        ' runs from that corner through (FCwd, waist Y) to CfWaistPt.
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        ' P3 is found at FacingWidth first, because P1 is an input to both calls. P1 is then
        ' overwritten by the point 1/8 short of P3, so the side arc P0–P1–P3 uses points from the
        ' same three-point curve.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 1 / 8, P1)
        AddArcBP(P0, P1, P3)

        ' The lower edge arcs from the side corner P3 through (FCwd, facing depth) to the
        ' shortened center-front end FMidHip.
        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(P3, dpP1, FMidHip)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        ' Label 2 left of center front and 1 below the waist.
        dpP0.X = CfWaistPt.X - 2
        dpP0.Y = CfWaistPt.Y - 1
        gsPieceName = "Front Facing"
        Call DrawText(dpP0, 129)

        ' separate the pieces
        dpP0.X = 0
        dpP0.Y = 8
        SeparatePieces(129, dpP0)

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)
        ' From here the back facing matches the back of PantNoDartFacing step for step.
        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)

        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)

        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)

        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' separate the pieces
        dpP0.X = -4
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a hip-hugger front facing from straight center-front, waist and lower edges and a side
    ''' arc, then calls HipHuggerFacingBack for the back; no dart points are read.
    ''' </summary>
    Friend Sub HipHuggerFacing()

        'draw the facing front
        GetLayer(iLayerNum, colLayerColor, 13)
        ' Pant dimensions are loaded after the layer is chosen, and both come before any point is
        ' read.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, _
        BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' The center-front edge runs FacingWidth from CfWaistPt toward (0, CrotchPt.Y), giving P0.
        dpP0.X = 0
        dpP0.Y = CrotchPt.Y
        Locate(CfWaistPt, dpP0, udtSetting.FacingWidth, P0)
        AddLineBP(CfWaistPt, P0)

        ' P1 is found FacingWidth along the side curve. P2 sits 0.25 above P1 and is the middle
        ' point of the side arc from FSideWaist to P1.
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, P1)

        P2.X = P1.X
        P2.Y = P1.Y + 0.25
        AddArcBP(FSideWaist, P2, P1)

        ' Waist and lower edges are straight lines, the lower one joining the center-front end P0
        ' to the side corner P1.
        AddLineBP(FSideWaist, CfWaistPt)
        AddLineBP(P0, P1)
        ' Label 4 in -X from P0 and half a unit above it.
        dpP0.X = P0.X - 4
        dpP0.Y = P0.Y + 1 / 2
        gsPieceName = "Facing Front"
        Call DrawText(dpP0, 129)
        ' Front seam allowances are added here even when SeamAll is zero.
        AddSeams(129, colFacingFront, True)

        ' Garment types 6 and 8 both separate by (0, 8). For any other type, dpP0 still holds the
        ' label position, and that becomes the offset.
        Select Case giGarmentType
            Case 6
                dpP0.X = 0
                dpP0.Y = 8
            Case 8
                dpP0.X = 0
                dpP0.Y = 8
        End Select

        SeparatePieces(129, dpP0)
        ' The back routine reloads all pant dimensions itself and reassigns every scratch point
        ' before it reads it.
        HipHuggerFacingBack()

    End Sub

    ''' <summary>
    ''' Draws the hip-hugger back facing: a center-back edge toward the adjusted BMidHip, a side arc
    ''' to FacingWidth, and straight waist and lower edges. It can be called on its own.
    ''' </summary>
    Friend Sub HipHuggerFacingBack()

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, _
        BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Same intersection setup as the pant backs: a horizontal line through BCrotchPt and a
        ' vertical line at X = -gdBodyWidth feed FindInt.
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y

        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y

        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25

        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)

        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight

        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' P1 is the side point FacingWidth along BSideWaist, the helper 0.25 above BSideHip, and
        ' BSideHip. The arc's middle point is then set 0.25 above P1.
        LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, P1)

        dpP1.X = P1.X
        dpP1.Y = P1.Y + 0.25
        AddArcBP(BSideWaist, dpP1, P1)

        AddLineBP(CbWaistPt, BSideWaist)

        AddLineBP(BMidHip, P1)

        ' P0 still holds (-gdBodyWidth, BSideHip.Y - 0.25) from the intersection setup, so the
        ' label X is -gdBodyWidth + 3, and its Y is half a facing width above P1.
        dpP0.X = P0.X + 3
        dpP0.Y = P1.Y + udtSetting.FacingWidth / 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' Types 6 and 8 separate by (-3, 8); other types reuse the label position held in dpP0.
        Select Case giGarmentType
            Case 6
                dpP0.X = -3
                dpP0.Y = 8
            Case 8
                dpP0.X = -3
                dpP0.Y = 8
        End Select

        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws skirt front and back facings. The center front depends on the closure, each side is
    ''' turned about the single dart point, and the Yoked style first resets the waist heights and
    ''' FCwd.
    ''' </summary>
    Friend Sub SkirtFacing()
        'draw the facing front
        GetLayer(iLayerNum, colLayerColor, 13)

        ' GetSkirtDimensions supplies FCwd and BCwd directly, unlike the pant routines that derive
        ' them.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)
        ' FSideWaist moves 0.25 in +X before it is turned; the back later moves BSideWaist 0.5 in
        ' -X.
        FSideWaist.X = FSideWaist.X + 0.25

        ' For Yoked, FinLength 20 gives CfWaistPt.Y = 19.875 and CbWaistPt.Y = 19.75. FCwd is
        ' recomputed from the waist circumference plus ease.
        If udtStyle.StyleName = "Yoked" Then
            FCwd = modDartCalculations.CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
            CfWaistPt.Y = udtSetting.FinLength - 1 / 8
            CbWaistPt.Y = udtSetting.FinLength - 1 / 4
        End If

        ' The front closure is matched by its text name here, while both back switches match the
        ' numeric udtStyle.LClosure.
        Select Case udtStyleText.LClosure

            Case "Button Front"
                ' Simplifies to FExtension + 2 - SeamAll. FExtension 1 with SeamAll 0.625 gives
                ' 2.375, which is taken off FWaist and becomes the negative X of CfWaistPt.
                FExtension = FExtension * 2 + 2 - FExtension - udtSetting.SeamAll
                FWaist = FWaist - FExtension
                CfWaistPt.X = -FExtension

                dpP1.X = CfWaistPt.X
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(CfWaistPt, dpP1)

            Case "Wrap Front"
                ' Wrap uses twice the seam allowance, so 0.625 gives an extension of 1.25, applied
                ' the same way as for button front.
                FExtension = udtSetting.SeamAll * 2
                FWaist = FWaist - FExtension
                CfWaistPt.X = -FExtension

                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, CfWaistPt)

            ' A zipper front gets a plain center line with no mirror data.
            Case "Front Zipper"
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, CfWaistPt)

            Case Else

                ' define a line up from the center front
                dpP0.X = CfWaistPt.X
                ' Other closures get a center-front line marked as a mirror line. gActiveCAD.Last
                ' is called straight after DrawCF, so glEHandle0 refers to that line.
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                DrawCF(dpP0, CfWaistPt)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)

                ' With a seam allowance, the center line on X = 0 is extended by SeamAll above the
                ' waist and below the facing edge.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)

                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                End If

        End Select

        ' The front angle is applied positively here; the back below uses the reverse leg order
        ' and -DartAngle.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(FSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(FSideHip, DartPt1)
        modCalc.LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)

        ' The middle point of the front waist arc is at X = -FCwd, while the back adds BCwd to
        ' CbWaistPt.X.
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y

        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        ' As in PantFacing, P3 is taken at FacingWidth before P1 is replaced by the point 1/8
        ' short of it.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 1 / 8, P1)
        AddArcBP(P0, P1, P3)
        ' Button and wrap fronts end the lower arc at the shifted center front, with its middle
        ' point 1/2 beyond it in -X. Other closures end at X = 0 with the middle point at -FCwd.
        Select Case udtStyleText.LClosure
            Case "Button Front", "Wrap Front"

                dpP1.X = CfWaistPt.X - 1 / 2
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddArcBP(P3, dpP1, dpP0)

            Case Else

                ' define the center front
                dpP1.X = -FCwd
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddArcBP(P3, dpP1, dpP0)

        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        ' Label 1/2 beyond -FCwd and 1 below the waist.
        dpP0.X = -(FCwd + 1 / 2)
        dpP0.Y = CfWaistPt.Y - 1

        gsPieceName = "Facing Front"

        Call DrawText(dpP0, 129)

        ' separate the pieces
        Select Case udtStyle.StyleName
            ' Yoked separates by half the finished length (20 gives 10), Tiered by 12, Stained
            ' Glass One by (6, 14), and others by (0, 8).
            Case "Yoked"
                dpP0.X = 0
                dpP0.Y = udtSetting.FinLength / 2
            Case "Tiered"
                dpP0.X = 0
                dpP0.Y = 12
            Case "Stained Glass One"
                dpP0.X = 6
                dpP0.Y = 14
            Case Else
                dpP0.X = 0
                dpP0.Y = 8
        End Select
        SeparatePieces(129, dpP0)

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)
        ' Back dart point and side shift are applied after the front is separated, so they do not
        ' affect piece 129.
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)
        BSideWaist.X = BSideWaist.X - 0.5

        ' dpP0 is the center-back facing end. Closures 1, 2, 3 and 5 draw it with DrawCB and
        ' extend it by SeamAll at both ends when seams are on; other values get a plain line.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        Select Case udtStyle.LClosure
            Case 1, 2, 3, 5

                DrawCB(dpP0, CbWaistPt)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)

                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If

            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)
        End Select

        ' Back angle is measured from RDart1 to LDart1 and applied as -DartAngle to all three side
        ' points.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)

        ' The back waist arc's middle point is BCwd beyond CbWaistPt.X at waist height.
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        ' The lower edge is straight from center back to CbWaistPt.X + BCwd at facing depth. It
        ' then arcs to P3 with a middle point 0.25 further on the same horizontal.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd + 0.25
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(dpP0, dpP1, P3)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' separate the pieces
        Select Case udtStyle.StyleName
            ' Back offsets mirror the front's by style, with X -3 (or 3 for Stained Glass One).
            Case "Yoked"
                dpP0.X = -3
                dpP0.Y = udtSetting.FinLength / 2

            Case "Tiered"
                dpP0.X = -3
                dpP0.Y = 12

            Case "Stained Glass One"
                dpP0.X = 3
                dpP0.Y = 14
            Case Else
                dpP0.X = -3
                dpP0.Y = 8
        End Select
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Same outline as SkirtFacing, except that DartPt1 is moved to the yoke hemline before the
    ''' angle is taken, the angle is never halved, and the front closure is chosen by numeric code.
    ''' </summary>
    Friend Sub TieredSkirtFacing()

        'draw the facing front
        GetLayer(iLayerNum, colLayerColor, 13)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)

        ' Setting DartPt1.Y to CfHem.Y changes both the CalcAngle result and each point's
        ' LegLength, so the turn pivots at hemline height.
        GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
        DartPt1.Y = CfHem.Y
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)


        ' The side shift comes after the angle is taken, which uses only the dart points.
        FSideWaist.X = FSideWaist.X + 0.25

        If udtStyle.StyleName = "Yoked" Then
            FCwd = modDartCalculations.CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
            CfWaistPt.Y = udtSetting.FinLength - 1 / 8
            CbWaistPt.Y = udtSetting.FinLength - 1 / 4
        End If

        Select Case udtStyle.LClosure
            ' Closures 1 and 2 get a center line plus a rectangle out to X = FExtension, taken
            ' straight from WaistbandExtensions without SkirtFacing's adjustment.
            Case 1, 2

                ' define the center front
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y

                DrawCF(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y

                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y

                AddLineBP(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)

                'Closure 1 = Button 2 = Wrap

            Case 3

                ' Closure 3 draws a plain center-front line with no mirror data.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y

                AddLineBP(dpP0, dpP1)

                'Closure 3 = zipper

            Case Else


                ' define a line up from the center front
                dpP0.X = 0
                ' Mirror center line for other closures, with seam extensions of SeamAll at both
                ' ends when seams are on.
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)

                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                End If
        End Select

        ' These turns use the DartAngle computed from the moved pivot.
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(FSideHip, DartPt1)
        modCalc.LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)

        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y

        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 1 / 8, P1)
        AddArcBP(P0, P1, P3)


        ' define the center front
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(P3, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        dpP0.X = -(FCwd + 1 / 2)
        dpP0.Y = CfWaistPt.Y - 1

        gsPieceName = "Facing Front"

        Call DrawText(dpP0, 129)

        ' separate the pieces

        Select Case udtStyle.StyleName
            ' Yoked separates by Y = -(FinLength - 15), so FinLength 22 gives -7, whereas
            ' SkirtFacing uses FinLength / 2.
            Case "Yoked"
                dpP0.X = 0
                dpP0.Y = -(udtSetting.FinLength - 15)

            Case "Tiered"
                dpP0.X = 0
                dpP0.Y = 12
            Case Else
                dpP0.X = 0
                dpP0.Y = 8

        End Select
        SeparatePieces(129, dpP0)

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)
        ' The back pivot moves to CbHem.Y the same way; BSideWaist.X shifts only after the angle
        ' is taken.
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)

        GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)


        DartPt1.Y = CbHem.Y
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        BSideWaist.X = BSideWaist.X - 0.5


        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        ' Back closure handling matches SkirtFacing: DrawCB for 1, 2, 3 and 5, a plain line
        ' otherwise.
        Select Case udtStyle.LClosure
            Case 1, 2, 3, 5

                DrawCB(dpP0, CbWaistPt)

                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)

                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If
            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)

        End Select

        ' Back points turn by -DartAngle about the moved pivot.
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd + 0.25
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(dpP0, dpP1, P3)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' separate the pieces

        Select Case udtStyle.StyleName
            Case "Yoked"
                dpP0.X = -3
                dpP0.Y = -(udtSetting.FinLength - 15)

            Case "Tiered"
                dpP0.X = -3
                dpP0.Y = 12
            Case Else
                dpP0.X = -3
                dpP0.Y = 8

        End Select
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws front and back facings or yokes of depth dFacingWidth. The lower side corner is placed
    ''' gdFYokeLength or gdBYokeLength from the center facing point, and the Flared Hip Yoke style
    ''' labels the pieces as yokes.
    ''' </summary>
    Friend Sub YokeWaistlineFacing(ByVal dFacingWidth As Double)

        'define variables
        Dim CfFacingPt As New Point2d
        ' CfFacingPt and CbFacingPt are the center ends of the lower edge, dFacingWidth below the
        ' waist points.
        Dim CbFacingPt As New Point2d

        'draw the facing front
        GetLayer(iLayerNum, colLayerColor, 13)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)

        FSideWaist.X = FSideWaist.X + 0.25
        CfFacingPt.X = 0
        CfFacingPt.Y = CfWaistPt.Y - dFacingWidth

        Select Case udtStyleText.LClosure

            ' Button and wrap fronts get the center line plus a rectangle out to X = FCwd at the
            ' waist and at facing depth.
            Case "Button Front", "Wrap Front"
                DrawCF(CfWaistPt, CfFacingPt)

                dpP1.X = FCwd
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)

                dpP0.X = FCwd
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FCwd
                dpP1.Y = CfWaistPt.Y - dFacingWidth
                AddLineBP(dpP0, dpP1)

                dpP1.X = FCwd
                dpP1.Y = CfWaistPt.Y - dFacingWidth
                AddLineBP(CfFacingPt, dpP1)

            ' Zipper and fly closures get a plain center-front line.
            Case "Front Zipper", "Zipper Fly", "Button Fly"
                AddLineBP(CfWaistPt, CfFacingPt)

            Case Else

                ' define a line up from the center front
                DrawCF(CfWaistPt, CfFacingPt)
                ' glEHandle0 is read straight after DrawCF, so the mirror data goes on the
                ' center-front line.
                gActiveCAD.Last(glEHandle0)

                SetMirrorLineXData(glEHandle0)

                If udtSetting.SeamAll > 0 Then
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(CfWaistPt, dpP1)

                    dpP1.X = 0
                    dpP1.Y = CfFacingPt.Y - udtSetting.SeamAll
                    DrawCF(CfFacingPt, dpP1)

                End If
        End Select

        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(FSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(FSideHip, DartPt1)
        modCalc.LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)

        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        ' P3 first lies dFacingWidth along the turned side. Locate then moves it to gdFYokeLength
        ' from the center-front facing point toward that spot, and P1 becomes a helper 0.1 in X
        ' and 0.25 in Y from it for the side arc.
        LocatePtArc(P0, P1, P2, dFacingWidth, P3)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - dFacingWidth
        Locate(dpP0, P3, gdFYokeLength, P3)
        P1.X = P3.X + 0.1
        P1.Y = P3.Y + 0.25
        AddArcBP(P0, P1, P3)

        ' The lower edge arcs from P3 through (-FCwd, facing depth) to CfFacingPt.
        dpP1.X = -FCwd
        dpP1.Y = CfFacingPt.Y
        AddArcBP(P3, dpP1, CfFacingPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        dpP0.X = -(FCwd + 1 / 2)
        dpP0.Y = CfWaistPt.Y - 1

        ' Flared Hip Yoke names the piece Yoke Front; every other style names it Facing Front.
        Select Case udtStyle.StyleName
            Case "Flared Hip Yoke"
                gsPieceName = "Yoke Front"
            Case Else
                gsPieceName = "Facing Front"
        End Select

        Call DrawText(dpP0, 129)

        ' separate the pieces
        dpP0.X = 0
        dpP0.Y = 8
        SeparatePieces(129, dpP0)

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)
        ' Back uses the single back dart point and the 0.5 side shift, as in SkirtFacing.
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)
        BSideWaist.X = BSideWaist.X - 0.5

        CbFacingPt.X = CbWaistPt.X
        CbFacingPt.Y = CbWaistPt.Y - dFacingWidth

        Select Case udtStyle.LClosure
            ' Unlike the skirt routines, code 0 is included here, and every DrawCB closure gets
            ' mirror data.
            Case 0, 1, 2, 3, 5

                DrawCB(CbWaistPt, CbFacingPt)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)

                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)

                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbFacingPt.Y - udtSetting.SeamAll
                    DrawCB(CbFacingPt, dpP1)
                End If
            Case Else
                AddLineBP(CbWaistPt, CbFacingPt)
        End Select

        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        LocatePtArc(P0, P1, P2, dFacingWidth, P3)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        ' The back corner is placed gdBYokeLength from the center-back facing point, and its arc
        ' helper is offset -0.1 in X.
        Locate(dpP0, P3, gdBYokeLength, P3)
        P1.X = P3.X - 0.1
        P1.Y = P3.Y + 0.25
        AddArcBP(P3, P1, P0)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbFacingPt.Y
        AddArcBP(dpP0, dpP1, P3)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1

        Select Case udtStyle.StyleName
            Case "Flared Hip Yoke"
                gsPieceName = "Yoke Back"
            Case Else
                gsPieceName = "Facing Back"
        End Select

        Call DrawText(dpP0, 139)

        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' separate the pieces
        dpP0.X = -3
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws combined yoke-and-facing pieces for pants at depth LYokeDepth. It uses the single
    ''' front dart point and the first back dart point, and takes the arc offsets from the
    ''' dart-position settings.
    ''' </summary>
    Friend Sub YokePantWaistlineFacing()
        GetLayer(iLayerNum, colLayerColor, 13)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)

        ' FDartPosition 3 gives FCwd = -3, the front waist arc's middle X; BDartPosition 3.5 is
        ' added to CbWaistPt.X for the back.
        FCwd = -udtSetting.FDartPosition
        BCwd = udtSetting.BDartPosition
        Dim LYokedHt As Double = udtSetting.LYokeDepth

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - LYokedHt
        AddLineBP(dpP0, CfWaistPt)

        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(FSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25

        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(FSideHip, DartPt1)
        modCalc.LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)

        dpP1.X = FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)

        '   FRONT YOKE USES THIS ROUTINE
        LocatePtArc(P0, P1, P2, LYokedHt, P3)
        ' The yoke corner is P3, found at LYokedHt along the side, then moved to gdFYokeLength
        ' from (0, waist - LYokedHt). The lower edge is a straight line back to that center point.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - LYokedHt
        Locate(dpP0, P3, gdFYokeLength, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        AddArcBP(P0, P1, P3)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - LYokedHt
        AddLineBP(P3, dpP0)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        ' Label 1/2 past FCwd in +X and 1 below the waist.
        dpP0.X = FCwd + 1 / 2
        dpP0.Y = CfWaistPt.Y - 1
        gsPieceName = "Yoke and Front Facing"

        Call DrawText(dpP0, 129)

        ' separate the pieces
        dpP0.X = 0
        dpP0.Y = 8
        SeparatePieces(129, dpP0)

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)
        ' Only DartPt1, RDart1 and LDart1 from the two-dart call are read below.
        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        BSideWaist.X = BSideWaist.X - 0.5

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - LYokedHt
        AddLineBP(dpP0, CbWaistPt)

        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        ' This pant back applies -DartAngle, as the skirt backs do; the other pant backs apply
        ' +DartAngle.
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        '   BACK YOKE USES THIS ROUTINE
        LocatePtArc(P0, P1, P2, LYokedHt, P3)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - LYokedHt
        Locate(dpP0, P3, gdBYokeLength, P3)
        P1.X = P3.X
        P1.Y = P3.Y + 0.25
        AddArcBP(P3, P1, P0)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - LYokedHt
        AddLineBP(dpP0, P3)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Yoke and Back Facing"

        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        ' The back is separated by the loaded front side-hip X and 8 in Y.
        dpP0.X = FSideHip.X
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws only the pant back facing, with the same outline as the back of PantFacing and a wider
    ''' separation for the Sailor style.
    ''' </summary>
    Friend Sub PantFacingBack()

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, _
        BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Front dart points and FCwd are computed first; the back dart call below then replaces
        ' the dart fields.
        CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        FCwd = FSideHip.X + FGrain
        BCwd = BSideHip.X - BGrain

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)


        CalcTwoBackPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)

        BMidHip.Y = BMidHip.Y - gdCrotchDepth / 20
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight
        Locate(CbWaistPt, BMidHip, udtSetting.FacingWidth, BMidHip)
        AddLineBP(BMidHip, CbWaistPt)

        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, DartAngle, P2)

        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y

        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)

        dpP1.X = BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(BMidHip, dpP1, P3)

        dpP0.X = -(gdBodyWidth - 1.5)
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"

        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' separate the pieces
        Select Case udtStyle.StyleName
            ' Sailor moves the back by (-8, 8), and every other style by (-4, 8).
            Case "Sailor"
                dpP0.X = -8
                dpP0.Y = 8

            Case Else
                dpP0.X = -4
                dpP0.Y = 8

        End Select
        SeparatePieces(139, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a full-width front facing whose two sides reach different yoke lengths, with the left
    ''' side points made by negating the right side's X. It then adds a standard back facing of
    ''' depth dFacingWidth.
    ''' </summary>
    Friend Sub AsymmetricalYokeWaistlineFacing(ByVal dFacingWidth As Double, ByVal LYokeLength As Double, ByVal RYokeLength As Double)

        'define variables
        Dim LeftFacing As Point2d
        ' Left-side copies of the front side points, built by flipping the sign of X.
        Dim LeftHip As Point2d
        Dim LeftArcPt As Point2d

        'draw the facing front
        GetLayer(iLayerNum, colLayerColor, 13)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        Dim dYoke As Double
        ' HipDepth 8 and CfDrop 0.5 give dYoke = 3.75. P0 then sits half of FWaist from
        ' CfWaistPt.X and 7.75 below the waist, with P2 at the waist directly above it, and the
        ' line between them is tagged not to be copied.
        dYoke = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
        FSideWaist.X = FSideWaist.X + 0.25

        P0.X = CfWaistPt.X + FWaist / 2
        P0.Y = CfWaistPt.Y - dYoke - 4
        P2.X = P0.X
        P2.Y = CfWaistPt.Y
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y
        DrawCF(dpP0, P0)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(FSideWaist, DartPt1)
        ' The turned points overwrite FSideWaist and FSideHip themselves, so the rest of the
        ' routine sees only the turned values.
        modCalc.LinePt(DartPt1, FSideWaist, LegLength, DartAngle, FSideWaist)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)

        LegLength = LINELENGTH(FSideHip, DartPt1)
        modCalc.LinePt(DartPt1, FSideHip, LegLength, DartAngle, FSideHip)

        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        ' The waist arc runs from the side corner through CfWaistPt to P2 above the yoke point.
        LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)
        AddArcBP(FSideWaist, CfWaistPt, P2)

        ' P1 is first replaced by the point dFacingWidth - 0.25 along the side, and that new P1 is
        ' the middle point when FSideHip is found at dFacingWidth, so the order cannot be swapped.
        ' FSideHip is then placed LYokeLength from P0.
        LocatePtArc(FSideWaist, P1, FSideHip, dFacingWidth - 0.25, P1)
        LocatePtArc(FSideWaist, P1, FSideHip, dFacingWidth, FSideHip)
        Locate(P0, FSideHip, LYokeLength, FSideHip)
        P1.X = FSideHip.X
        P1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, P1, FSideHip)

        ' Mirror points use the turned and relocated right-side values, so they must be computed
        ' after the right side is final.
        LeftFacing.X = -FSideWaist.X
        LeftFacing.Y = FSideWaist.Y
        LeftHip.X = -FSideHip.X
        LeftHip.Y = FSideHip.Y
        LeftArcPt.X = -P1.X
        LeftArcPt.Y = P1.Y
        ' The right lower edge runs straight to P0. The left waist arc runs from LeftFacing
        ' through a point 0.25 past P2 in X to P2.
        AddLineBP(FSideHip, P0)
        dpP1.X = P2.X + 0.25
        dpP1.Y = CfWaistPt.Y
        AddArcBP(LeftFacing, dpP1, P2)

        ' LeftHip is placed with RYokeLength, while the right used LYokeLength, so the two lower
        ' edges can differ in length.
        Locate(P0, LeftHip, RYokeLength, LeftHip)
        LeftArcPt.X = LeftHip.X
        LeftArcPt.Y = LeftHip.Y + 0.25
        AddArcBP(LeftFacing, LeftArcPt, LeftHip)
        AddLineBP(LeftHip, P0)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        dpP0.X = -(FCwd + 1 / 2)
        dpP0.Y = CfWaistPt.Y - 1

        gsPieceName = "Facing Front"
        Call DrawText(dpP0, 129)

        dpP0.X = 0
        dpP0.Y = 8
        SeparatePieces(129, dpP0)

        'draw the facing back
        GetLayer(iLayerNum, colLayerColor, 15)
        ' The back follows SkirtFacing's back but always draws a plain center-back line of depth
        ' dFacingWidth.
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)
        BSideWaist.X = BSideWaist.X - 0.5

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        dpP1.X = CbWaistPt.X
        dpP1.Y = CbWaistPt.Y
        AddLineBP(dpP0, dpP1)

        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        modCalc.LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        modCalc.LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        modCalc.LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)

        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)

        LocatePtArc(P0, P1, P2, dFacingWidth, P3)
        AddLineBP(P3, P0)

        ' The lower arc's middle point lies on the same horizontal as its center-back start,
        ' ending at P3.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - dFacingWidth
        AddArcBP(dpP0, dpP1, P3)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Back Facing"
        Call DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        ' separate the pieces
        dpP0.X = -3
        ' The back piece is moved by (-3, 8).
        dpP0.Y = 8
        SeparatePieces(139, dpP0)

    End Sub

End Module
