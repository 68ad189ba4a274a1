' Drafts skirt front and back pattern pieces for the A-line, elastic-waist, slinky and flared-yoke
' styles and draws each piece's outline, markings, seams and label onto a numbered layer. Each
' routine selects a layer, loads skirt dimensions into shared points, works out dart and hem
' points, then swings the side-seam points about a pivot by an angle before emitting lines and
' arcs with AddLineBP and AddArcBP. The routines share module-level scratch values (dpP0, dpP1,
' dAngle, LegLength, P0) and pattern points, and each overwrites them in turn, so the order of
' steps inside a routine matters. Waist and hem lengths are stored in globals such as
' gdFWaistLength, gdBWaistLength, gdFHemline and gdBHemline. ALineElasticSkirtBack reads
' HipCurveLength, which within this code is only set by ALineElasticSkirtFront, so the front must
' be drafted first. Front pieces use layer 1 and piece id 108, and back pieces use layer 2 and id
' 112.
Imports System.Math
Imports cyneRia.modCalc
Imports cyneRia.modLayerConstants
Imports cyneRia.modStructures

Partial Module modSkirtsFlared

    ''' <summary>
    ''' Draws a one-dart back whose dart is closed by swinging the side points about the dart point;
    ''' unlike the other routines it draws its own center-back line, and it has no error handler.
    ''' </summary>
    Friend Sub SlinkySkirtBack()

        ' Layer argument 2 is the back layer; the front routines pass 1.
        Call GetLayer(iLayerNum, colLayerColor, 2)

        ' Loads the waist, hip and dart values into the shared variables that every later step
        ' reads.
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' The mid-hip point starts 1/4 above the side hip and serves as the middle point of the
        ' waist-to-hip arc.
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4

        ' Moves the dart point down HipDepth from the center-back waist so it can act as the pivot
        ' for the rotations below.
        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth

        'rotate side waist point and correct
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        ' Rotating about DartPt1 with the current distance as the leg keeps the side waist the
        ' same distance from the pivot while closing the dart angle.
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

        ' Slides the rotated side waist along the waist arc so the arc from center back through
        ' LDart1 measures exactly BWaist.
        Call LocatePtArc(CbWaistPt, LDart1, BSideWaist, BWaist, BSideWaist)

        'back hip point
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0.0#
        dpP1.Y = 0.0#

        ' Replaces the dart angle with the angle INCHtoRAD gives for an amount of 2 over the
        ' vertical from waist height down to Y 0; this angle drives the hip and hem swing.
        dAngle = INCHtoRAD(dpP0, dpP1, 2)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, DartPt1)
        LinePt(DartPt1, BMidHip, LegLength, dAngle, BMidHip)

        ' HipDepth + (10 - HipDepth) always equals 10, so the side hip lands 10 along the hip
        ' curve whatever HipDepth is; for example, 8 + 2 = 10.
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.HipDepth + (10 - udtSetting.HipDepth), BSideHip)

        ' The mid hip is placed 1/4 short of HipDepth along the same curve.
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.HipDepth - 1 / 4, BMidHip)

        ' If the mid hip has ended up above the side waist, a negative length places it on the
        ' other side of the start point.
        If BMidHip.Y > BSideWaist.Y Then
            Call LocatePtArc(BSideWaist, BMidHip, BSideHip, -(udtSetting.HipDepth - 1 / 4), BMidHip)
        End If

        ' keep midhip from overlapping side hip
        BMidHip.X = BMidHip.X - 0.3


        ' The hem swings 1.5 times as far as the hip did.
        dAngle = dAngle * (3 / 2)

        dpP0.X = BSideHip.X
        dpP0.Y = 0

        LegLength = LINELENGTH(DartPt1, dpP0)
        ' The point on Y 0 below the side hip is rotated twice by the enlarged angle, so the hem
        ' side moves 3 times the hip angle in total; for example, 0.1 rad at the hip gives 0.3 rad
        ' at the hem.
        LinePt(DartPt1, dpP0, LegLength, dAngle, BSideHem)
        LegLength = LINELENGTH(DartPt1, BSideHem)
        LinePt(DartPt1, BSideHem, LegLength, dAngle, BSideHem)

        ' Sets the side hem length from the hip: for example, FinLength 24 and SsDrop 0.5 give 24
        ' - 0.5 - 10 = 13.5.
        Call Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - (udtSetting.HipDepth + (10 - udtSetting.HipDepth)), BSideHem)

        ' The center-back line runs only down to hip level; below that it is drawn angled.
        dpP1.X = CbWaistPt.X
        dpP1.Y = BSideHip.Y
        'draw back center line from sidehip snippets
        AddLineBP(CbWaistPt, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = BSideHip.Y

        dpP1.X = CbWaistPt.X
        dpP1.Y = 0
        LegLength = LINELENGTH(dpP0, dpP1)
        ' Rotating by -dAngle swings the lower center back the opposite way to the side seam, so
        ' both edges flare.
        LinePt(dpP0, dpP1, LegLength, -dAngle, P0)

        AddLineBP(dpP0, P0)

        ' The control point 1/4 right of center back replaces LDart1 as the arc midpoint, so the
        ' side waist is re-slid to keep the drawn waist equal to BWaist.
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbWaistPt.Y

        Call LocatePtArc(CbWaistPt, dpP1, BSideWaist, BWaist, BSideWaist)

        Call AddArcBP(CbWaistPt, dpP1, BSideWaist)

        ' Stores the drawn back waist length in a global.
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)

        Call AddArcBP(BSideWaist, BMidHip, BSideHip)

        Call AddLineBP(BSideHip, BSideHem)

        Call FilledRectangleMarking(BSideHip)
        dpP0.X = CbWaistPt.X
        dpP0.Y = 0
        ' The hem arc runs from the bottom of the angled center back through the center-back X at
        ' Y 0 to the side hem.
        Call AddArcBP(P0, dpP0, BSideHem)

        'grainline
        dpP0.X = -(gdBodyWidth - Abs(BSideHip.X / 2))
        dpP0.Y = CbWaistPt.Y - 8
        dpP1.X = dpP0.X
        dpP1.Y = 6

        Call DrawBiasGrainline(dpP0, dpP1, gd45Angle)

        ' Seam allowances are added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
        End If

        ' The label is placed 2 in from -gdBodyWidth and 4 below the waist, then the piece is
        ' offset away from the front.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Drafts a front with two darts; only the first dart is closed by swinging the side points
    ''' about a slash point below it.
    ''' </summary>
    Friend Sub ALineSkirtFront()
        'used for all a-lines except flared
        Dim DartSlash As Point2d = New Point2d()
        ' Errors are reported to GeneralError together with this method's name and are not
        ' rethrown.
        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '1/2 of the front dart
            Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            '**** Skirt front and back legs ****
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            '***** Start of Sideseam
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            DartSlash.X = DartPt1.X
            ' The slash point sits directly below the first dart, at side-waist height plus SsDrop
            ' minus HipDepth.
            DartSlash.Y = FSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
            ' The angle between the dart legs seen from the slash point is the amount the side is
            ' swung.
            dAngle = CalcAngle(DartSlash, RDart1, LDart1)

            'These points must stay locked together
            LegLength = LINELENGTH(FSideWaist, DartSlash)
            ' The front rotates by -dAngle, the opposite direction to the back routines. The
            ' waist, hip, mid-hip and hem points all use the same pivot and angle, so they move as
            ' one.
            LinePt(DartSlash, FSideWaist, LegLength, -dAngle, FSideWaist)
            LegLength = LINELENGTH(FSideHip, DartSlash)
            LinePt(DartSlash, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = LINELENGTH(FMidHip, DartSlash)
            LinePt(DartSlash, FMidHip, LegLength, -dAngle, FMidHip)
            dpP0.X = FSideHip.X
            dpP0.Y = 0
            LegLength = LINELENGTH(DartSlash, dpP0)
            ' The hem side starts from the point on Y 0 below the unrotated side hip.
            LinePt(DartSlash, dpP0, LegLength, -dAngle, FSideHem)
            ' Center-front seams are set from the waist to the hem before any waistline change.
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' For LWaist 11 (the style that later calls DrawSkirtFrontFacedWaist), the
            ' center-front waist is lowered by the waistband width and the side waist is levelled
            ' to it.
            If udtStyle.LWaist = 11 Then
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.WaistbandWidth
                FSideWaist.Y = CfWaistPt.Y
            End If
            Call AddLineBP(CfWaistPt, RDart1)

            'Draws the dart leg lines
            Call DrawDartLeg(RDart1, DartPt1)
            Call DrawDartLeg(LDart1, DartPt1)

            ' The waist arc's control point is 1/4 left of the outer dart leg.
            dpP1.X = LDart1.X - 1 / 4
            dpP1.Y = LDart1.Y
            If udtStyle.LWaist = 11 Then
                ' With LWaist 11, the section from the side waist to the dart is only marked, not
                ' drawn as an outline arc.
                Call DrawMarkings(FSideWaist, LDart1)
            Else
                Call AddArcBP(LDart1, dpP1, FSideWaist)
            End If

            ' The front waist length is the straight part |RDart1.X| plus the arc beyond the dart,
            ' which leaves out the dart width; for example, 3 + 4.25 = 7.25.
            gdFWaistLength = Abs(RDart1.X) + LENGTHOFARC(LDart1, dpP1, FSideWaist)

            Call AddArcBP(FSideWaist, FMidHip, FSideHip)

            Call AddLineBP(FSideHip, FSideHem)
            Call FilledRectangleMarking(FSideHip)

            'Hemline allowance and snippets
            dpP1.X = -1 / 4
            dpP1.Y = CfHem.Y
            Call DrawHemlineCurve(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            'Draws a Grainline on Front and Back Skirt
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            'draw doffing facing
            If udtStyle.LWaist = 11 Then
                ' LeftBot lies WaistbandWidth along the hip curve and marks the bottom of the
                ' facing at the side.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                Call DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
            End If

            ' When there is no facing, the first dart is trued using the midpoint between its
            ' legs.
            If udtStyle.LWaist <> 11 Then
                MidDart1 = LocateMid1(RDart1, LDart1)
                Call TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)
            End If

            ' A crotch tuck is added only for a seated figure.
            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            ' Draws the Front Hem Allowance with Snippets
            If udtSetting.SeamAll > 0 Then
                Call DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            ' For garment type 3 the upper closure decides the kick pleat; otherwise the lower
            ' closure does. Either way the hemline treatment must be 0 and FKickPleat must be set.
            Select Case giGarmentType
                Case 3
                    If udtStyle.UClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        Call DrawFrontKickPleat(0)
                    End If
                Case Else
                    If udtStyle.LClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        Call DrawFrontKickPleat(0)
                    End If
            End Select


            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Drafts the two-dart back; its steps mirror ALineSkirtFront, but it has no error handler.
    ''' </summary>
    Friend Sub ALineSkirtBack()
        'The formats for the skirt back is the same for every A-Line style skirt

        Dim dBackCwd As Double
        Dim BMidDart1 As New Point2d
        Dim BDartSlash As New Point2d


        Call GetLayer(iLayerNum, colLayerColor, 2)

        ' The center-back width goes into the local dBackCwd, so the shared BCwd is not updated by
        ' this call.
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, dBackCwd, FWaist, BWaist, FDart, BDart)

        Call CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        '**** Skirt front and back legs ****
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Center-back seams are set before any rotation moves the side points.
        Call SkirtBackSeams(CbWaistPt, CbHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4

        'Rotate Dart Start

        BDartSlash.X = DartPt1.X
        ' The back slash point mirrors the front's, below the first back dart.
        BDartSlash.Y = BSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
        dAngle = CalcAngle(BDartSlash, RDart1, LDart1)

        'These points must stay locked together
        LegLength = LINELENGTH(BSideWaist, BDartSlash)
        LinePt(BDartSlash, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(BSideHip, BDartSlash)
        LinePt(BDartSlash, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(BMidHip, BDartSlash)
        LinePt(BDartSlash, BMidHip, LegLength, dAngle, BMidHip)
        dpP0.X = BSideHip.X
        dpP0.Y = 0
        LegLength = LINELENGTH(BDartSlash, dpP0)
        LinePt(BDartSlash, dpP0, LegLength, dAngle, BSideHem)

        ' The side hem is placed FinLength - HipDepth from the hip, for example 24 - 8 = 16; the
        ' slinky back also subtracts SsDrop.
        Call Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.HipDepth, BSideHem)

        ' For LWaist 11 only the side waist is levelled to center back; unlike the front, the
        ' center-back waist is not lowered.
        If udtStyle.LWaist = 11 Then
            BSideWaist.Y = CbWaistPt.Y
        End If


        ' The back joins center back to LDart1, whereas the front joins center front to RDart1.
        Call AddLineBP(CbWaistPt, LDart1)

        'Draws the dart leg lines
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)

        dpP1.X = RDart1.X + 1 / 4
        dpP1.Y = RDart1.Y

        If udtStyle.LWaist = 11 Then
            Call DrawMarkings(RDart1, BSideWaist)
        Else
            Call AddArcBP(RDart1, dpP1, BSideWaist)

        End If

        ' Treats -gdBodyWidth as the center-back X: for example, gdBodyWidth 10 and LDart1.X -7
        ' give 3, plus the arc beyond the dart.
        gdBWaistLength = Abs(-gdBodyWidth - LDart1.X) + LENGTHOFARC(RDart1, dpP1, BSideWaist)


        Call AddArcBP(BSideWaist, BMidHip, BSideHip)

        Call AddLineBP(BSideHip, BSideHem)
        Call FilledRectangleMarking(BSideHip)

        ' The back hem curve's control point is 1/4 right of center back at hem height.
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbHem.Y
        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        'Draws a Grainline on Back Skirt
        dpP0.X = BSideHip.X - 4
        dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = BSideHip.X - 4
        dpP1.Y = 2
        Call DrawGrainline(dpP0, dpP1)
        'draw doffing facing
        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If
        If udtStyle.LWaist <> 11 Then
            ' The dart is trued using the midpoint between its legs.
            BMidDart1 = LocateMid1(LDart1, RDart1)
            Call TrueFirstBackDart(RDart1, LDart1, BMidDart1, DartPt1)

        End If

        ' Draws the Back Hem Allowance with Snippets
        If udtSetting.SeamAll > 0 Then
            Call DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            Call AddSeams(112, colLBack, True)
        End If

        ' For garment type 3 the back closure must be 1; otherwise LClosure must be 4.
        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
        End Select


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Drafts a one-dart front where only half the dart angle is swung out, and records
    ''' HipCurveLength for the matching back.
    ''' </summary>
    Friend Sub ALineElasticSkirtFront()
        'Full skirt v-elastic front
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '1/2 of the front dart
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            '**** Skirt front and back legs ****
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4
            ' The pivot is moved HipDepth below the side waist.
            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth

            'hip curve
            HipCurveLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)

            dAngle = CalcAngle(DartPt1, RDart1, LDart1)
            ' Only half the dart angle is closed.
            dAngle = dAngle / 2

            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)


            dpP1.X = LDart1.X - 1 / 4
            dpP1.Y = LDart1.Y
            ' The side waist is slid along the waist arc from LDart1 to FWaist - FCwd; for
            ' example, 7 - 3 = 4.
            Call LocatePtArc(LDart1, dpP1, FSideWaist, FWaist - FCwd, FSideWaist)

            LegLength = LINELENGTH(FSideHip, DartPt1)
            LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)


            LegLength = LINELENGTH(FMidHip, DartPt1)
            LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

            ' Re-spaces the side hip and mid hip along the rotated curve so the hip seam keeps its
            ' pre-rotation length.
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, HipCurveLength, FSideHip)
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, HipCurveLength - 1 / 4, FMidHip)
            If FMidHip.Y > FSideWaist.Y Then
                Call LocatePtArc(FSideWaist, FMidHip, FSideHip, -(HipCurveLength - 1 / 4), FMidHip)
            End If

            dpP0.X = FSideHip.X
            dpP0.Y = 0
            LegLength = LINELENGTH(DartPt1, dpP0)
            LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)

            dpP1.X = LDart1.X - 1 / 4
            dpP1.Y = LDart1.Y
            ' The waist is drawn as a single arc from center front, so the waist length here
            ' includes the dart region.
            Call AddArcBP(CfWaistPt, dpP1, FSideWaist)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)

            Call AddLineBP(FSideHip, FSideHem)
            Call FilledRectangleMarking(FSideHip)

            'Hemline allowance and snippets
            dpP1.X = -1 / 4
            ' The hem control point here is at Y 0, not at CfHem.Y as in ALineSkirtFront.
            dpP1.Y = 0
            Call DrawHemlineCurve(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            'Draws a Grainline on Front and Back Skirt
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            'Draws the Front Hem Allowance with Snippets
            If udtSetting.SeamAll > 0 Then
                Call DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                Call AddSeams(108, colLFront, True)
            End If

            Select Case giGarmentType
                Case 3
                    If udtStyle.UClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        Call DrawFrontKickPleat(0)
                    End If
                Case Else
                    If udtStyle.LClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        Call DrawFrontKickPleat(0)
                    End If
            End Select

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the elastic back with half its single dart closed; it depends on HipCurveLength from
    ''' the front.
    ''' </summary>
    Friend Sub ALineElasticSkirtBack()
        'The formats for the skirt back is the same for every A-Line style skirt
        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' The dart legs are passed as LDart1, RDart1, the reverse of the front call.
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        '**** Skirt front and back legs ****
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call SkirtBackSeams(CbWaistPt, CbHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        DartPt1.Y = BSideWaist.Y - udtSetting.HipDepth

        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        dAngle = dAngle / 2

        'rotate side waist point and correct
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

        dpP1.X = RDart1.X + 1 / 4
        dpP1.Y = RDart1.Y
        ' The side waist is slid so the arc from RDart1 measures BWaist - BCwd.
        Call LocatePtArc(RDart1, dpP1, BSideWaist, BWaist - BCwd, BSideWaist)

        'back hip point


        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, DartPt1)
        LinePt(DartPt1, BMidHip, LegLength, dAngle, BMidHip)

        ' HipCurveLength is the front's measured hip curve; the back's own curve is not measured.
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, HipCurveLength, BSideHip)

        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, HipCurveLength - 1 / 4, BMidHip)

        If BMidHip.Y > BSideWaist.Y Then
            Call LocatePtArc(BSideWaist, BMidHip, BSideHip, -(HipCurveLength - 1 / 4), BMidHip)
        End If

        dpP0.X = BSideHip.X
        dpP0.Y = 0
        LegLength = LINELENGTH(DartPt1, dpP0)
        LinePt(DartPt1, dpP0, LegLength, dAngle, BSideHem)
        '***** End of sideseam

        Call Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.HipDepth, BSideHem)

        dpP1.X = RDart1.X + 1 / 4
        dpP1.Y = RDart1.Y
        Call AddArcBP(CbWaistPt, dpP1, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)

        ' The mid hip X is reset to the side hip X before drawing, discarding its rotated X.
        BMidHip.X = BSideHip.X


        Call AddArcBP(BSideWaist, BMidHip, BSideHip)

        Call AddLineBP(BSideHip, BSideHem)
        Call FilledRectangleMarking(BSideHip)
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = 0
        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        'Draws a Grainline on Back Skirt
        dpP0.X = BSideHip.X - 4
        dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = BSideHip.X - 4
        dpP1.Y = 2
        Call DrawGrainline(dpP0, dpP1)

        'Draws the Back Hem Allowance with Snippets
        If udtSetting.SeamAll > 0 Then
            Call DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            Call AddSeams(112, colLBack, True)
        End If

        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Drafts a flared front below a yoke: the side seam pivots at the yoke line by an angle from
    ''' HemFlare.
    ''' </summary>
    Friend Sub FlaredYokeSkirtFront()
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)


            'yoke length
            Dim dYokeHeight As Double
            ' The yoke height is half of HipDepth less CfDrop; for example, (8 - 0.5) / 2 = 3.75.
            dYokeHeight = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
            P0.X = CfWaistPt.X
            P0.Y = CfWaistPt.Y - dYokeHeight

            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Center-front seams start at the yoke line, not at the waist.
            SkirtFrontSeams(P0, CfHem)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            ' The side waist is moved down the hip curve by the yoke height, so it becomes the top
            ' of the skirt's side seam.
            Call LocatePtArc(FSideWaist, dpP1, FSideHip, dYokeHeight, FSideWaist)
            dpP1.X = FSideWaist.X
            dpP1.Y = 0
            ' The flare angle comes from HemFlare measured over the vertical from this point to Y
            ' 0.
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeHeight
            ' This line is the yoke seam across the piece.
            AddLineBP(dpP0, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            LegLength = LINELENGTH(FSideWaist, dpP1)
            ' The hip-curve control point, the side hip and the side hem all swing about the
            ' yoke-side point by the same angle.
            LinePt(FSideWaist, dpP1, LegLength, -dAngle, dpP1)

            LegLength = LINELENGTH(FSideWaist, FSideHip)
            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHip)
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0
            LegLength = LINELENGTH(FSideWaist, FSideHem)
            LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)

            AddArcBP(FSideWaist, dpP1, FSideHip)

            Call FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            'Hemline allowance and snippets
            dpP1.X = -1 / 4
            dpP1.Y = CfHem.Y
            Call DrawHemlineCurve(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            ' Draws the Front Hem Allowance with Snippets

            If udtSetting.SeamAll > 0 Then
                Call DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                Call AddSeams(108, colLFront, True)
            End If

            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            ' The yoke facing is drawn using the same yoke height.
            Call YokeWaistlineFacing(dYokeHeight)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
