' Draws waist-length skirt patterns from points on one coordinate frame. In all but the
' knife-pleat routine, center front is at X = 0, center back at X = -gdBodyWidth, the waistline at
' Y = FinLength and the hem at minus the center extension. Each routine fills the module-level
' points from the measurement and style globals, then draws lines and markings on numbered layers
' through GetLayer and AddLineBP, and finally adds seam allowances and labels and moves pieces
' with SeparatePieces. The princess, gored and ten-gored front routines end by calling their back
' routine, which reads FinLength and other points left in the module fields by the front pass. The
' flared routines add up the hem arcs they draw into gdFHemline and gdBHemline.
Option Strict Off
Option Explicit On
Imports System.Reflection

Module modDressWaistSkirts

    ''' <summary>
    ''' Front and back waist and hip values filled by GetWaist and GetHip. The straight skirt feeds
    ''' them to the dart-width functions, and the flared skirt uses FHip and BHip directly as side
    ''' hip offsets.
    ''' </summary>
    Private FWaist As Double
    Private BWaist As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Y of the waistline in every skirt but the knife pleat. The back routines called from a front
    ''' routine never assign it, so they depend on the value the front pass stored. The knife-pleat
    ''' routine has a local of the same name and leaves this field alone.
    ''' </summary>
    Private FinLength As Double
    ''' <summary>
    ''' Flare angle shared by the gored routines. Each front and each back routine recomputes it
    ''' from HemFlare / 2 before use. The flared routine declares a local of the same name instead.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Scratch distance reused for leg lengths and dart offsets; each use assigns it before reading
    ''' it.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Scratch points for label positions, hem curve control points, pocket marks and
    ''' SeparatePieces offsets; no value is meant to carry from one use to the next.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private colLayerColor As System.Drawing.Color
    ''' <summary>
    ''' Front dart points filled by GetFrontDartPoint. Only the princess front reads them, taking
    ''' the upper point's X as the line of the princess seam.
    ''' </summary>
    Private FUDartPoint As Point2d
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Hem ends of the seams between gored panels, each produced by LinePt after rotating an
    ''' unflared line by the flare angle.
    ''' </summary>
    Private SidePanelHem As Point2d
    Private SideBackHem As Point2d
    Private BSidePivot As Point2d
    Private FPanelHem As Point2d
    Private BPanelHem As Point2d
    Private SideFrontHem As Point2d
    Private SideFrontHip As Point2d
    ''' <summary>
    ''' Points where the flare starts: at the waist point itself when FlareDepth is 0, otherwise
    ''' FlareDepth below it on the same X.
    ''' </summary>
    Private FSidePivot As Point2d
    Private CenterPivot As Point2d
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    ''' <summary>
    ''' Waist positions of panel seams. On the front, WaistRightDart is the one nearer center front;
    ''' on the ten-gored backs, WaistLeftDart is the one nearer center back. In the gored skirts
    ''' both hold the same point.
    ''' </summary>
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    ''' <summary>
    ''' The straight, flared and princess front routines set the X of both side waists. The knife
    ''' pleat overwrites FSideWaist.X with a positive width, and the gored and ten-gored routines
    ''' use whatever the fields already hold.
    ''' </summary>
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d
    Private FSideHip As Point2d
    Private FSideHem As Point2d
    Private BSideHip As Point2d
    Private BSideHem As Point2d
    ''' <summary>
    ''' Starts at -1 and is passed with colLayerColor to every GetLayer call, together with the
    ''' layer number the next lines go on (1 front, 2 back, 5 to 8 for side and panel pieces).
    ''' </summary>
    Private iLayerNum As Integer = -1

    ''' <summary>
    ''' Builds front piece 108 from center front to a side waist widened by the waist darts, and
    ''' back piece 112 mirrored from center back. Each piece gets a pocket mark, an optional box
    ''' pleat and a train or hem shape before the back is offset.
    ''' </summary>
    Friend Sub WaistLengthSkirtStraight()
        '---------------------------------------------------------------------
        ' This function creates a full waist, straight hemline skirt.
        '---------------------------------------------------------------------
        Dim FDartWidth As Double
        Dim BDartWidth As Double
        Dim hsd As Double

        ' The dart widths are not drawn here as waist darts; they are added to the waist lengths
        ' so the side waist lands beyond the plain waist measure.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        FDartWidth = GetFrontWaistDartWidth(FWaist, FHip)
        BDartWidth = GetBackWaistDartWidth(BWaist, BHip)

        ' Example: a front waist length of 7 with two darts of 0.75 gives hsd = 8.5, so the side
        ' waist sits at X = -8.5.
        hsd = gdFStWaistLen + (FDartWidth * udtStyle.NumFWaistDarts)
        FSideWaist.X = -hsd
        ' The back is measured from center back at -gdBodyWidth. With a body width of 20, a back
        ' waist length of 8 and two 0.5 darts, hsd = 20 - 8 - 1 = 11, so the side waist is 9 to
        ' the right of center back.
        hsd = gdBodyWidth - gdBStWaistLen - (BDartWidth * udtStyle.NumBWaistDarts)
        BSideWaist.X = -hsd
        FinLength = udtSetting.FinLength

        ' Center front runs from the waist at Y = FinLength down past Y = 0 to -CfExtension, so a
        ' larger extension lengthens the skirt below the finished length.
        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = FSideWaist.X
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth

        ' Get the front side hemline location and sweep.
        If udtStyle.HemlineSweep = 3 Then
            ' Sweep style 3 moves the side hem 1 toward center front, tapering the side seam in
            ' from hip to hem; every other style drops the hem straight below the hip.
            FSideHem.X = FSideHip.X + 1
        Else
            FSideHem.X = FSideHip.X
        End If
        FSideHem.Y = CfHem.Y

        ' Layer 1 receives the front piece's lines drawn next.
        GetLayer(iLayerNum, colLayerColor, 1)

        SkirtFrontSeams(CfWaistPt, CfHem)

        ' Draw the torso dart(s).
        If udtStyle.NumFTorsoDarts > 0 Then
            JumpsuitFrontWaistDarts(CfWaistPt)
        End If

        ' Draw the side seam.
        AddLineBP(CfWaistPt, FSideWaist)

        ' Add the side pocket markings.
        Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
        ' The pocket mark is placed with Locate at HipDepth along the side seam from the waist,
        ' then drawn as a filled rectangle.
        FilledRectangleMarking(dpP0)

        ' Draw the side seam and hemline shapes, and boxpleat if so selected.
        If udtStyle.SsBoxPleat = True Then
            ' With a box pleat the side seam line stops at the hip, and the pleat drawing runs
            ' from the side waist down to the hem.
            AddLineBP(FSideWaist, FSideHip)
            DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If

        ' The train style is matched by its display text here, whereas the princess routines test
        ' the numeric TrainStyle value 1.
        Select Case udtStyleText.TrainStyle
            '--- "Cut On"
            Case "Cut On"
                CutOnTrainStraightFront(CfHem, FSideHem)
            Case Else
                SkirtFrontHemShapes(CfHem, FSideHem)
        End Select

        ' A seated figure adds a tuck between the center front waist and the side hip; only the
        ' front pieces in this module get it.
        If udtMeas.SeatedFigure = True Then
            DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
        End If

        ' Seam allowances for piece 108 are added only when SeamAll is positive, so a SeamAll of 0
        ' skips them.
        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, False)
        End If

        ' The label sits 4 right of... 4 in from center front and 4 below the waist. gsPieceName
        ' is assigned before each text call throughout, pairing the name with the piece id passed.
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        ' *** Back ***
        GetLayer(iLayerNum, colLayerColor, 2)

        ' The back mirrors the front about center back at X = -gdBodyWidth, and its hem depth
        ' comes from CbExtension instead of CfExtension.
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth

        ' Get the back side hemline location and sweep.
        If udtStyle.HemlineSweep = 3 Then
            ' On the back, moving toward center means subtracting 1, which mirrors the +1 on the
            ' front.
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y

        SkirtBackSeams(CbWaistPt, CbHem)

        ' Draw the torso dart(s).
        If udtStyle.NumBTorsoDarts > 0 Then
            JumpsuitBackWaistDarts(CbWaistPt)
        End If

        ' Draw the side seam.
        AddLineBP(CbWaistPt, BSideWaist)

        ' Add the side pocket markings.
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        FilledRectangleMarking(dpP0)

        ' Draw the side seam and hemline shapes, and boxpleat if so selected.
        If udtStyle.SsBoxPleat = True Then
            AddLineBP(BSideWaist, BSideHip)
            DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)
        End If

        ' The back label starts 2 in from center back.
        dpP0.X = -gdBodyWidth + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' Only the back piece 112 goes to SeparatePieces, with an X offset of -10 and no vertical
        ' change.
        dpP0.X = -10
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Builds a flared front and back whose side seams pivot about the side waist by an angle
    ''' derived from HemFlare. The curved hems are measured into gdFHemline and gdBHemline.
    ''' </summary>
    Friend Sub WaistLengthSkirtFlared()
        '---------------------------------------------------------------------
        ' This function creates a full waist and flared hemline skirt.
        '---------------------------------------------------------------------
        Dim dAngle As Double

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' Unlike the straight skirt, no dart width is added: the front side waist is the plain
        ' front waist length, and the back side waist is the back waist length measured from
        ' center back.
        FSideWaist.X = -gdFStWaistLen
        BSideWaist.X = -(gdBodyWidth - gdBStWaistLen)

        FinLength = udtSetting.FinLength

        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        ' The hip points come straight from GetHip: the front hip is FHip left of center front and
        ' the back hip is BHip right of center back.
        FSideHip.X = -FHip
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        FSideHem.X = FSideHip.X
        FSideHem.Y = CfHem.Y

        SkirtFrontSeams(CfWaistPt, CfHem)

        GetLayer(iLayerNum, colLayerColor, 1)

        ' Draw the side seam and flare.
        AddLineBP(CfWaistPt, FSideWaist)
        ' dAngle is derived from HemFlare and the waist-to-hem line. The front rotates by -dAngle
        ' and the back by +dAngle, because the back is laid out mirrored about its own center.
        dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(FSideHip, FSideWaist)
        ' The waist-to-hip line is rotated about the side waist to get the flared direction.
        ' Locate then sets the hem point on that line at FinLength from the waist, so the side
        ' seam keeps the finished length however wide the flare is.
        LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
        Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
        AddLineBP(FSideWaist, FSideHem)

        ' Add the side pocket markings.
        Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)
        ' FSideHip is moved onto the flared seam at HipDepth from the waist, so the pocket mark
        ' and the crotch tuck below both use the rotated position.
        FilledRectangleMarking(FSideHip)

        ' Draw the crotch tuck if selected.
        If udtMeas.SeatedFigure = True Then
            DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
        End If

        ' A second point 0.25 toward the side at the same height starts the hem curve level at
        ' center front. The arc length of that curve plus gdFHemlineExt becomes the front hem
        ' total.
        dpP1.X = CfHem.X - 0.25
        dpP1.Y = CfHem.Y
        DrawHemlineCurve(CfHem, dpP1, FSideHem)
        gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

        ' The flared front hemline is drawn only when seam allowances are on, and it is drawn
        ' before AddSeams for piece 108.
        If udtSetting.SeamAll > 0 Then
            DrawFlaredFrontHemline(FSideWaist, FSideHem, CfHem)
            AddSeams(108, colLFront, False)
        End If

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        ' *** Back ***
        GetLayer(iLayerNum, colLayerColor, 2)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        SkirtBackSeams(CbWaistPt, CbHem)

        AddLineBP(CbWaistPt, BSideWaist)
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(BSideWaist, BSideHip)
        LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
        Locate(BSideWaist, BSideHem, udtSetting.FinLength, BSideHem)
        AddLineBP(BSideWaist, BSideHem)

        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        FilledRectangleMarking(dpP0)

        ' Mirrors the front: the control point sits 0.25 toward the side, which is +X from center
        ' back.
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0.0# Then
            DrawFlaredBackHemline(BSideWaist, BSideHem, CbHem)
        End If

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, False)
        End If

        dpP0.X = -gdBodyWidth + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The back's X offset grows with the flare at 4 per unit of HemFlare; a flare of 3 gives
        ' an offset of -12.
        dpP0.X = -(udtSetting.HemFlare * 4)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub
    Friend Sub WaistLengthSkirtPrincessFront()
        '---------------------------------------------------------------------
        ' This function creates a full waist, straight hemline skirt.
        '---------------------------------------------------------------------

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' The upper dart point's X fixes the princess seam. The side waists use the plain waist
        ' lengths without any dart width.
        FSideWaist.X = -gdFStWaistLen
        BSideWaist.X = -(gdBodyWidth - gdBStWaistLen)

        FinLength = udtSetting.FinLength

        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = FSideWaist.X
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        If udtStyle.HemlineSweep = 3 Then
            FSideHem.X = FSideHip.X + 1
        Else
            FSideHem.X = FSideHip.X
        End If
        FSideHem.Y = CfHem.Y

        GetLayer(iLayerNum, colLayerColor, 1)
        SkirtFrontSeams(CfWaistPt, CfHem)

        ' The princess seam drops straight from the waist to the hem at the dart point's X,
        ' dividing the front (108) from the side front (109).
        FCenterHem.X = FUDartPoint.X
        FCenterHem.Y = CfHem.Y

        WaistRightDart.X = FUDartPoint.X
        WaistRightDart.Y = CfWaistPt.Y

        AddLineBP(WaistRightDart, FCenterHem)

        AddLineBP(CfWaistPt, WaistRightDart)

        dpP0.X = FUDartPoint.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)

        ' The same waist-to-hem line is drawn again on layer 7, so the side front piece has its
        ' own copy of the shared seam.
        GetLayer(iLayerNum, colLayerColor, 7)
        AddLineBP(WaistRightDart, FCenterHem)

        ' With a box pleat, the seam line covers only hip to waist and the pleat shape starts at
        ' the hip, unlike the straight skirt where it starts at the waist.
        If udtStyle.SsBoxPleat = True Then
            AddLineBP(FSideHip, FSideWaist)
            DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If

        Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
        FilledRectangleMarking(dpP0)

        AddLineBP(WaistRightDart, FSideWaist)

        ' A numeric TrainStyle of 1 selects the cut-on train.
        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
            Case Else
                SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)
        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(109, colLSFront, False)
        End If

        dpP0.X = FSideWaist.X + 1
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, 109)

        ' Only the side front 109 is offset, 3 to the left; the back routine called next handles
        ' its own pieces.
        dpP0.X = -3
        dpP0.Y = 0
        SeparatePieces(109, dpP0)

        ' The back has to follow here because it reuses FinLength and BSideWaist.X set earlier in
        ' this routine.
        WaistLengthSkirtPrincessBack()
    End Sub
    Friend Sub WaistLengthSkirtPrincessBack()

        ' Draws the princess back and side back (112, 113). It relies on FinLength and
        ' BSideWaist.X from the front routine, so when called alone it uses whatever those fields
        ' hold.
        GetLayer(iLayerNum, colLayerColor, 2)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        SkirtBackSeams(CbWaistPt, CbHem)

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth

        ' The back princess seam sits BTorsoDartPosition in from center back; with a body width of
        ' 20 and a position of 4 it lands at X = -16.
        BCenterHem.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BCenterHem.Y = CbHem.Y

        ' This first BSideHem.X is replaced by the sweep check below.
        BSideHem.X = BSideWaist.X
        BSideHem.Y = CbHem.Y

        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = CbWaistPt.Y

        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y

        ' The princess seam and the back waist up to it go on layer 2 with the back. Layer 8 then
        ' receives the seam again plus the side back waist.
        AddLineBP(WaistLeftDart, BCenterHem)

        AddLineBP(CbWaistPt, WaistLeftDart)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(BSideWaist, WaistLeftDart)
        AddLineBP(BCenterHem, WaistLeftDart)

        ' Same box pleat rule as on the front: the seam line covers only hip to waist.
        If udtStyle.SsBoxPleat = True Then
            AddLineBP(BSideHip, BSideWaist)
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        FilledRectangleMarking(dpP0)

        Select Case udtStyle.TrainStyle
            '--- "Cut On"
            Case 1
                CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
            Case Else
                SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
        End Select

        ' Both back pieces get allowances, the side back (113) first and then the back (112).
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        ' The side back and the back get different X offsets, -10 and -15.
        dpP0.X = -10
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = -15
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a single rectangular panel in positive X, spanning X = 0 to PrBodyWidth and Y = 0
    ''' (hem) to FinLength (waist), with pleat centers and fold lines spread evenly across it. The
    ''' label asks for four cuts, or two on the fold.
    ''' </summary>
    Friend Sub WaistLengthKnifePleatedSkirt()
        Dim dPleat As Double
        Dim i As Integer
        Dim PleatWidth As Double
        Dim pivot As Double
        Dim pleatpt As Double
        Dim PrBodyWidth As Double
        ' This local hides the module field, so the panel height comes from udtSetting.FinLength
        ' and the shared FinLength is left unchanged.
        Dim FinLength As Double

        GetLayer(iLayerNum, colLayerColor, 1)

        ' The waist width is the average of the front and back waist lengths. It is stored in
        ' FSideWaist.X as a positive value, overwriting the field the other routines read.
        FSideWaist.X = (gdFStWaistLen + gdBStWaistLen) / 2
        FinLength = udtSetting.FinLength

        ' NumPleats / 4 is a Double, converted to Integer on assignment with rounding half to
        ' even. For example, 16 pleats give 3, and 10 pleats give 2.5 - 1 = 1.5, which rounds to
        ' 2.
        Dim TotalPleats As Integer = udtStyle.NumPleats / 4 - 1

        ' Example used below: waist lengths of 7 and 9 give a width of 8, and 16 pleats give
        ' TotalPleats 3. A PleatWidth of 2 then makes PrBodyWidth 8 + 4 * 2 = 16, one pleat width
        ' for each gap between pleats and edges.
        PleatWidth = udtSetting.PleatWidth
        dPleat = FSideWaist.X / TotalPleats

        ' Locate the bodywidth where the pleats will be created.
        PrBodyWidth = FSideWaist.X + ((TotalPleats + 1) * PleatWidth)

        ' Draw the hemline, center axis, and bodywidth.
        dpP0.X = 0
        ' The four lines outline the panel: the center axis, the waistline, the far edge, and then
        ' the hemline along Y = 0.
        dpP0.Y = FinLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = PrBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = PrBodyWidth
        dpP0.Y = FinLength
        dpP1.X = PrBodyWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = PrBodyWidth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        DrawHemline(dpP0, dpP1)

        ' Draw the hemline extension.
        dpP0.X = udtSetting.PleatWidth / 2
        ' Fold lines sit half a pleat width in from each edge; in the example they fall at X = 1
        ' and X = 15.
        dpP0.Y = 0
        dpP1.X = udtSetting.PleatWidth / 2
        dpP1.Y = FinLength
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = PrBodyWidth - (udtSetting.PleatWidth / 2)
        dpP0.Y = FinLength
        dpP1.X = PrBodyWidth - (udtSetting.PleatWidth / 2)
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        ' Locate the pleat pivot.
        pivot = PrBodyWidth / (TotalPleats + 1)

        ' Pleats are spaced PrBodyWidth / (TotalPleats + 1) apart, starting one spacing in;
        ' pleatpt starts at 0 as a Double local. In the example the spacing is 4, the centers fall
        ' at 4, 8 and 12, and the fold lines at 3 and 5, 7 and 9, and 11 and 13.
        For i = 1 To TotalPleats
            dpP0.X = pivot + pleatpt
            dpP0.Y = FinLength
            dpP1.X = pivot + pleatpt
            dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = pivot - (udtSetting.PleatWidth / 2) + pleatpt
            dpP0.Y = FinLength
            dpP1.X = pivot - (udtSetting.PleatWidth / 2) + pleatpt
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            dpP0.X = pivot + (udtSetting.PleatWidth / 2) + pleatpt
            dpP0.Y = FinLength
            dpP1.X = pivot + (udtSetting.PleatWidth / 2) + pleatpt
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            pleatpt = pleatpt + (PrBodyWidth / (TotalPleats + 1))
        Next

        ' The allowance is a rectangle SeamAll outside the sides and waist and HemWidth below the
        ' hem, drawn as four separate lines.
        If udtSetting.SeamAll > 0 Then
            '--- Draw the left side seam allowance.
            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = FinLength + udtSetting.SeamAll
            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            AddLineBP(dpP0, dpP1)

            '--- Draw the waist seam allowance.
            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = FinLength + udtSetting.SeamAll
            dpP1.X = PrBodyWidth + udtSetting.SeamAll
            dpP1.Y = FinLength + udtSetting.SeamAll
            AddLineBP(dpP0, dpP1)

            '--- Draw the right side seam allowance
            dpP0.X = PrBodyWidth + udtSetting.SeamAll
            dpP0.Y = FinLength + udtSetting.SeamAll
            dpP1.X = PrBodyWidth + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            AddLineBP(dpP0, dpP1)

            '--- Draw the center hemline seam allowance
            dpP0.X = PrBodyWidth + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            AddLineBP(dpP0, dpP1)
        End If

        dpP0.X = 10
        dpP0.Y = FinLength - 10
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)

        ' The second label line sits 0.375 below the first and is drawn at angle 0.
        dpP0.Y = dpP0.Y - 0.3750
        gsPieceName = "Cut 4 or Cut 2 on Fold"
        DrawTextToAngle(dpP0, 0.0#)
    End Sub
    Friend Sub WaistLengthSkirtFlaredGoredFront()
        ' The Try also covers the back routine called at the end, so an exception there is
        ' reported through GeneralError under this routine's name.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            FinLength = udtSetting.FinLength

            CfWaistPt.X = 0
            CfWaistPt.Y = FinLength
            CfHem.X = 0
            CfHem.Y = -udtSetting.CfExtension

            ' FSideWaist.X is not assigned in this routine; the side hip and hem take their X from
            ' the value already in the field.
            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X
            FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth

            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Locate the dart at the waistline.
            If udtStyle.FWaistStyle > 1 Then
                ' With a shaped waist, the dart is DartPtHorz along the waistline from center
                ' front; otherwise it sits DartPtHorz left of center front on the level waist.
                ' Both dart points coincide, forming the one seam between front and side front.
                Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                WaistLeftDart.X = WaistRightDart.X
                WaistLeftDart.Y = WaistRightDart.Y
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                WaistLeftDart.X = -udtSetting.DartPtHorz
                WaistLeftDart.Y = CfWaistPt.Y
            End If

            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y

            ' Each side of a seam swings by the angle for half of HemFlare, so the two pieces
            ' meeting there together add the full flare.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, (udtSetting.HemFlare / 2))

            AddLineBP(CfWaistPt, WaistRightDart)
            FilledCircleMarking(WaistRightDart)

            ' Create the center pivot to swing the hemline.
            If udtSetting.FlareDepth = 0 Then
                ' With FlareDepth 0 the center panel edge swings from the waist itself. Otherwise
                ' it first drops straight by FlareDepth and the flare starts there; for example, a
                ' waist at 24 with FlareDepth 6 puts the pivot at Y = 18.
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                ' LinePt rotates the unflared line about the pivot by -dAngle and writes the swung
                ' end back into FCenterHem.
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem)
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem)
            End If

            ' The center hem curve runs from center front to the swung panel hem, and its arc
            ' starts the front hem total.
            dpP0.X = CfHem.X - 0.25
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(CfHem, dpP0, FCenterHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP0, FCenterHem)

            ' Layer 7 holds the side front: the waist from the dart to the side, a rectangle mark
            ' at the side waist and a circle at the dart.
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(WaistLeftDart, FSideWaist)
            FilledRectangleMarking(FSideWaist)
            FilledCircleMarking(WaistLeftDart)

            ' SideFrontHip is the unswung point at hem height under the dart, the line the side
            ' front's edge is rotated from.
            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y

            ' Create the side pivot to swing the hemline.
            If udtSetting.FlareDepth = 0 Then
                ' The side front's edge at the same dart swings by +dAngle, opposite to the center
                ' panel's -dAngle, so the two hem points move apart and each piece gains flare.
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistLeftDart, SideFrontHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem)
            End If

            '--- Add the side seam.
            ' Create the pivot location to swing the hemline.
            If udtSetting.FlareDepth = 0 Then
                ' With FlareDepth 0, the side seam swings about the side waist using the
                ' waist-to-hip length, and Locate then puts the hem at FinLength along the seam.
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHip)
                LinePt(FSidePivot, FSideHip, LegLength, -dAngle, FSideHem)
                Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            Else
                ' Otherwise the side seam first drops to the center pivot's height, so every seam
                ' starts flaring at the same level.
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            End If

            ' The side front hem curves through the point under the dart at hem height. Its arc
            ' plus gdFHemlineExt is added to the total started by the center arc.
            dpP0.X = WaistRightDart.X
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(FSideHem, dpP0, SideFrontHem)
            gdFHemline = gdFHemline + LENGTHOFARC(FSideHem, dpP0, SideFrontHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then
                DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FSidePivot, FCenterHem, SideFrontHem, FSideHem)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)

            ' The side front moves by 2.5 times HemFlare; a flare of 4 gives an offset of -10.
            dpP0.X = -(2.5 * udtSetting.HemFlare)
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

            ' The back is drawn inside the Try and reuses FinLength from above.
            WaistLengthSkirtFlaredGoredBack()
        Catch ex As Exception
            Dim st As String
            st = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the gored front for the back and side back (112, 113). FinLength comes from the
    ''' front routine, and BSideWaist.X from whichever routine last set it.
    ''' </summary>
    Friend Sub WaistLengthSkirtFlaredGoredBack()
        GetLayer(iLayerNum, colLayerColor, 2)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y

        SkirtBackSeams(CbWaistPt, CbHem)

        ' Locate the dart at the waistline.
        If udtStyle.BWaistStyle > 1 Then
            ' As on the front, both dart points coincide. Shaped waists measure BTorsoDartPosition
            ' along the back waist from center back; level waists place the dart that far right of
            ' center back.
            Call Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistRightDart.Y = CbWaistPt.Y

        End If

        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y

        ' Draw the center of the first back section.
        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, (udtSetting.HemFlare / 2))

        ' The back's center edge swings by +dAngle and the side back edge by -dAngle, the reverse
        ' of the front, because X increases from center back toward the side.
        AddLineBP(CbWaistPt, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)
        '****** Draw the center hemline.
        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart)
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)
            AddLineBP(BCenterHem, CenterPivot)
        End If

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BCenterHem)
        ' gdHemLength holds the center back arc until the side back arc is added below.
        gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

        GetLayer(iLayerNum, colLayerColor, 8)

        SideBackHem.X = WaistRightDart.X
        SideBackHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)

        ' Create the side pivot to swing the hemline.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(WaistRightDart, SideBackHem)
            LinePt(WaistRightDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistRightDart, SideBackHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem)
        End If

        '--- Add the side seam.
        ' Create the pivot location to swing the hemline.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHip)
            LinePt(BSidePivot, BSideHip, LegLength, dAngle, BSideHem)
            Locate(BSideWaist, BSideHem, udtSetting.FinLength, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        End If

        ' The side back curve's control point is 3 toward the side seam from the swung side back
        ' hem and 0.25 below the hem line.
        dpP1.X = SideBackHem.X + 3
        dpP1.Y = SideBackHem.Y - 0.25
        DrawHemlineCurve(BSideHem, dpP1, SideBackHem)
        ' The back hem total is the side back arc, plus the center back arc held in gdHemLength,
        ' plus gdBHemlineExt.
        gdBHemline = LENGTHOFARC(BSideHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, BSideHip, BCenterHem, SideBackHem, BSideHem)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
        End If

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' The offsets grow with the flare, 6 and 9 times HemFlare; a flare of 2 gives -12 for the
        ' side back and -18 for the back.
        dpP0.X = -(6 * udtSetting.HemFlare)
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = -(9 * udtSetting.HemFlare)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub
    Friend Sub WaistLengthSkirtFlaredTenGoredFront()
        ' As in the gored front, this Try also reports failures from the back routine under this
        ' routine's name.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            FinLength = udtSetting.FinLength

            CfWaistPt.X = 0
            CfWaistPt.Y = FinLength
            CfHem.X = 0
            CfHem.Y = -udtSetting.CfExtension

            ' FSideWaist.X is used as already held in the module field.
            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X
            FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth

            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = CfHem.Y

            ' Locate the dart at the waistline.
            If udtStyle.FWaistStyle > 1 Then
                ' The inner seam sits DartPtHorz from center front, and the outer seam sits midway
                ' between it and the side. For example, a waistline of 9 and DartPtHorz 3 leave 6,
                ' so the outer seam is 3 in from the side at X = -6.
                Call Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = (LegLength - udtSetting.DartPtHorz) / 2
                Call Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = LegLength - udtSetting.DartPtHorz
                WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
                WaistLeftDart.Y = CfWaistPt.Y
            End If

            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y

            ' FPanelHem starts under the outer seam; once swung, it becomes the center front
            ' panel's outer hem.
            FPanelHem.X = WaistLeftDart.X
            FPanelHem.Y = CfHem.Y

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Draw the center of the first front section.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, (udtSetting.HemFlare / 2))

            ' Front piece 108 spans center front to the inner seam, and its edge flares by
            ' -dAngle.
            AddLineBP(CfWaistPt, WaistRightDart)

            '****** Draw the center hemline.
            If udtSetting.FlareDepth = 0 Then
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem)
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem)
            End If

            dpP0.X = CfHem.X - 0.25
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(CfHem, dpP0, FCenterHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP0, FCenterHem)

            ' Layer 7 holds the center front panel between the two seams. Its inner edge swings by
            ' +dAngle into SideFrontHem and its outer edge by -dAngle into FPanelHem.
            GetLayer(iLayerNum, colLayerColor, 7)

            AddLineBP(WaistLeftDart, WaistRightDart)

            ' SideFrontHip here is the unswung point at hem height under the inner seam.
            SideFrontHip.X = WaistRightDart.X
            SideFrontHip.Y = CfHem.Y

            ' Create the side pivot to swing the hemline.
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, SideFrontHip)
                LinePt(WaistRightDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistRightDart, SideFrontHem)
            Else
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem)
            End If

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                ' With FlareDepth set, the outer edge drops to the center pivot's height, matching
                ' the depth used at the inner edge.
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem)
            End If

            ' The panel's hem curve runs from its outer hem to its inner hem through the point
            ' under the inner seam, and its arc adds to gdFHemline.
            dpP0.X = WaistRightDart.X
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(FPanelHem, dpP0, SideFrontHem)
            gdFHemline = gdFHemline + LENGTHOFARC(FPanelHem, dpP0, SideFrontHem)

            ' Layer 5 holds the side front panel. Its edge at the outer seam swings by +dAngle
            ' into SidePanelHem, and the side seam swings by -dAngle.
            GetLayer(iLayerNum, colLayerColor, 5)

            AddLineBP(WaistLeftDart, FSideWaist)

            ' SideFrontHip is moved under the outer seam so the side panel's edge rotates from
            ' there.
            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y

            ' Create the side pivot to swing the hemline.
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SidePanelHem)
                AddLineBP(WaistLeftDart, SidePanelHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SidePanelHem)
                AddLineBP(FSidePivot, SidePanelHem)
            End If

            ' Unlike the gored front, the FlareDepth 0 side seam here rotates the whole
            ' waist-to-hem line and is not re-measured with Locate.
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            Else
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            End If

            ' The side panel arc and gdFHemlineExt complete the front total of three arcs.
            dpP0.X = WaistLeftDart.X
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(FSideHem, dpP0, SidePanelHem)
            gdFHemline = gdFHemline + LENGTHOFARC(FSideHem, dpP0, SidePanelHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then
                DrawFlaredPrincessPanelFrontHemline(CfHem, WaistRightDart, WaistRightDart, FSideWaist, WaistLeftDart, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SidePanelHem)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(110, colLSSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, 108)

            dpP0.X = WaistLeftDart.X + 0.5
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Center Front"
            DrawText(dpP0, 109)

            dpP0.X = FSideHip.X + 0.5
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)

            ' The two side pieces move by 2.5 and 4.5 times HemFlare, while the front 108 is not
            ' passed to SeparatePieces.
            dpP0.X = -(2.5 * udtSetting.HemFlare)
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

            dpP0.X = -(4.5 * udtSetting.HemFlare)
            dpP0.Y = 0
            SeparatePieces(110, dpP0)

            ' The back is drawn inside the Try and reuses FinLength.
            WaistLengthSkirtFlaredTenGoredBack()
        Catch ex As Exception
            Dim st As String
            st = MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a three-piece back: back 112, center back panel 113 and side back panel 114, with the
    ''' seams flaring in the reverse sense to the front. It relies on FinLength, BSideWaist.X and
    ''' CfWaistPt.Y left by the front routine.
    ''' </summary>
    Friend Sub WaistLengthSkirtFlaredTenGoredBack()

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth

        ' BCenterHem, WaistLeftDart and BSideHem get first values here that the sweep check and
        ' the waist-style branches below then replace.
        BCenterHem.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BCenterHem.Y = CbHem.Y

        BSideHem.X = BSideWaist.X
        BSideHem.Y = CbHem.Y

        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = CbWaistPt.Y

        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y

        ' Locate the dart at the waistline.
        If udtStyle.BWaistStyle > 1 Then
            ' Shaped waists put the inner seam BTorsoDartPosition along the back waist from center
            ' back, and the outer seam midway along the rest measured from the side. Level waists
            ' do the same with plain X offsets.
            Call Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Call Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            ' Example: with a waist line of 9 and a position of 4, LegLength is 9 - 4 = 5, and
            ' WaistRightDart lands 2.5 in from BSideWaist, midway to WaistLeftDart.
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            ' This Y comes from CfWaistPt, which equals FinLength only after the front routine has
            ' run.
            WaistRightDart.Y = CfWaistPt.Y
        End If

        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y

        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y


        GetLayer(iLayerNum, colLayerColor, 2)

        SkirtBackSeams(CbWaistPt, CbHem)

        ' Draw the center of the first back section.
        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, (udtSetting.HemFlare / 2))

        ' Back piece 112 spans center back to the inner seam, and its edge swings by +dAngle.
        AddLineBP(CbWaistPt, WaistLeftDart)

        '****** Draw the center hemline.
        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart)
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)
            AddLineBP(BCenterHem, CenterPivot)
        End If

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BCenterHem)
        gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

        GetLayer(iLayerNum, colLayerColor, 8)

        ' Layer 8 holds the center back panel, between the inner seam (WaistLeftDart) and the
        ' outer seam (WaistRightDart).
        SideBackHem.X = WaistLeftDart.X
        SideBackHem.Y = CbHem.Y

        AddLineBP(WaistRightDart, WaistLeftDart)

        ' Create the side pivot to swing the hemline.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, SideBackHem)
            LinePt(WaistLeftDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistLeftDart, SideBackHem)
        Else
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistLeftDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem)
        End If

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem)
        End If

        ' The curve's control point is 1 toward center back from the outer panel hem and 0.25
        ' below it.
        dpP1.X = BPanelHem.X - 1
        dpP1.Y = BPanelHem.Y - 0.25
        DrawHemlineCurve(BPanelHem, dpP1, SideBackHem)
        ' Starts the back hem total with the side back arc, the center arc and gdBHemlineExt; the
        ' side panel arc is added below.
        gdBHemline = LENGTHOFARC(BPanelHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt

        ' Layer 6 holds the side back panel, from the outer seam to the side seam.
        GetLayer(iLayerNum, colLayerColor, 6)

        SidePanelHem.X = WaistRightDart.X
        SidePanelHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, BSideWaist)

        ' Create the side pivot to swing the hemline.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(WaistRightDart, SidePanelHem)
            LinePt(WaistRightDart, SidePanelHem, LegLength, -dAngle, SidePanelHem)
            AddLineBP(WaistRightDart, SidePanelHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SidePanelHem)
            LinePt(BSidePivot, SidePanelHem, LegLength, -dAngle, SidePanelHem)
            AddLineBP(BSidePivot, SidePanelHem)
        End If

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        End If

        ' The side curve's control point is 3 toward center back from the side hem and 0.25 below
        ' it.
        dpP1.X = BSideHem.X - 3
        dpP1.Y = BSideHem.Y - 0.25
        DrawHemlineCurve(BSideHem, dpP1, SidePanelHem)
        gdBHemline = gdBHemline + LENGTHOFARC(BSideHem, dpP1, SidePanelHem)

        If udtSetting.SeamAll > 0 Then
            DrawFlaredPrincessPanelBackHemline(CbHem, WaistLeftDart, WaistLeftDart, BSideWaist, WaistRightDart, BCenterHem, SideBackHem, BSideHem, BPanelHem, SidePanelHem)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
            AddSeams(114, colLSSBack, True)
        End If

        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, 113)

        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 114)

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The pieces move by 6, 8 and 10 times HemFlare, with the back itself getting the largest
        ' offset.
        dpP0.X = -(6 * udtSetting.HemFlare)
        dpP0.Y = 0
        Call SeparatePieces(114, dpP0)

        dpP0.X = -(8 * udtSetting.HemFlare)
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)

        dpP0.X = -(10 * udtSetting.HemFlare)
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Unflared ten-gore front with the same three pieces and seam positions as the flared version.
    ''' The seams hang straight and the hem shapes are handed to SkirtFrontPrincessPanelHemShapes.
    ''' FSideWaist.X comes from the module field.
    ''' </summary>
    Friend Sub WaistLengthSkirtTenGoredFront()

        FinLength = udtSetting.FinLength

        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = FSideWaist.X
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth

        If udtStyle.HemlineSweep = 3 Then
            FSideHem.X = FSideHip.X + 1
        Else
            FSideHem.X = FSideHip.X
        End If
        FSideHem.Y = CfHem.Y

        ' Locate the dart at the waistline.
        If udtStyle.FWaistStyle > 1 Then
            Call Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            LegLength = (LegLength - udtSetting.DartPtHorz) / 2
            Call Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
        Else
            WaistRightDart.X = -udtSetting.DartPtHorz
            WaistRightDart.Y = CfWaistPt.Y
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            LegLength = LegLength - udtSetting.DartPtHorz
            WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
            WaistLeftDart.Y = CfWaistPt.Y
        End If

        FCenterHem.X = WaistRightDart.X
        FCenterHem.Y = CfHem.Y

        FPanelHem.X = WaistLeftDart.X
        FPanelHem.Y = CfHem.Y

        GetLayer(iLayerNum, colLayerColor, 1)

        SkirtFrontSeams(CfWaistPt, CfHem)

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        AddLineBP(dpP0, WaistRightDart)

        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)

        GetLayer(iLayerNum, colLayerColor, 7)
        AddLineBP(WaistRightDart, WaistLeftDart)

        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Center Front"
        DrawText(dpP0, 109)

        GetLayer(iLayerNum, colLayerColor, 5)
        AddLineBP(WaistLeftDart, FSideWaist)

        ' With a box pleat, the pleat drawing covers the whole side seam from the waist, with no
        ' separate waist-to-hip line.
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If

        dpP0.X = FSideWaist.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, 110)

        SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, WaistRightDart, WaistRightDart, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistLeftDart, FSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(109, colLSFront, False)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(110, colLSSFront, False)
        End If

        ' With no flare the offsets are fixed: the center front panel moves 6 and the side panel 9
        ' to the left.
        dpP0.X = -6
        dpP0.Y = 0
        SeparatePieces(109, dpP0)

        dpP0.X = -9
        dpP0.Y = 0
        SeparatePieces(110, dpP0)

        ' The back follows and reuses FinLength and the waist points set here.
        WaistLengthSkirtTenGoredBack()
    End Sub
    ''' <summary>
    ''' Back half of the unflared ten-gore skirt, mirroring the front's three pieces on layers 2, 8
    ''' and 6. It reads FinLength, BSideWaist.X and CfWaistPt.Y left by the front routine.
    ''' </summary>
    Friend Sub WaistLengthSkirtTenGoredBack()

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth

        ' These first hem points at waist height are reset below: BSideHem by the sweep check and
        ' BCenterHem from BSideHem.
        BCenterHem.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BCenterHem.Y = FinLength

        BSideHem.X = BSideWaist.X
        BSideHem.Y = FinLength

        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = CbWaistPt.Y

        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y

        ' Locate the dart at the waistline.
        If udtStyle.BWaistStyle > 1 Then
            ' Seam positions follow the same rule as the flared ten-gore back: the inner seam is
            ' BTorsoDartPosition from center back, and the outer seam is midway between it and the
            ' side.
            Call Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Call Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            WaistRightDart.Y = CfWaistPt.Y
        End If

        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y

        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y


        GetLayer(iLayerNum, colLayerColor, 2)

        SkirtBackSeams(CbWaistPt, CbHem)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        AddLineBP(dpP0, WaistLeftDart)

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(WaistRightDart, WaistLeftDart)

        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, 113)

        GetLayer(iLayerNum, colLayerColor, 6)
        AddLineBP(WaistRightDart, BSideWaist)

        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If

        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)

        SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistRightDart, WaistLeftDart, WaistRightDart, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, False)
            AddSeams(113, colLSBack, False)
            AddSeams(114, colLSSBack, False)
        End If

        ' Fixed offsets of 13, 18 and 21 to the left are used for the side back, the center back
        ' panel and the back.
        dpP0.X = -13
        dpP0.Y = 0
        SeparatePieces(114, dpP0)

        dpP0.X = -18
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = -21
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub
End Module
