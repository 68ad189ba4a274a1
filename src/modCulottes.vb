''' <summary>
''' All points and lengths here are module fields shared by every piece. Each routine changes
''' several of them in place, so each one must fetch fresh dimensions before it uses them.
''' </summary>
Module modCulottes
    Private SsAtKnee, InseamAtKnee, FMidCrotch, BMidCrotch As Point2d
    Private InseamDiff, Crotch As Double, FMidHip, BMidHip As Point2d
    Private FSideHip, BSideHip, FSideWaist, BSideWaist, CfWaistPt, Ss, Inseam As Point2d
    Private BCrotchPt, dpP0, dpP1, dpP2, CenterHem, FSideHem, BSideHem As Point2d
    Private FWaist, BWaist, SDart, FGrain, BGrain, FHem, BHem As Double
    Private FDart, BDart, FCrotchExt, BCrotchExt, dAngle As Double
    Private CbWaistPt As Point2d
    Private RDart1, RDart2, RDart3, LDart1, LDart2, LDart3, DartPt1, DartPt2, DartPt3, MidDart1 As Point2d
    Private LegLength As Double
    Private FCrotchPt As Point2d

    Friend Sub DartedCulottes()
        Try

            'PANTS FRONT CULOTTE AND SLACK from WAIST to 2/3 CROTCH

            'FRONT CULOTTE WITH ONE FRONT (SIDE) DART
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Fetches every shared point and length again, undoing the rotations and shifts a
            ' previous piece left in them.
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            CenterHem.X = FCrotchPt.X
            CenterHem.Y = 0.0#
            FMidHip.X = udtSetting.FCrotchWidth
            ' The top of the crotch curve sits halfway down the eased crotch depth, raised by
            ' FCrotchHeight. For example, depth 10, ease 1 and height 0.5 put it 5 below the
            ' waist.
            FMidHip.Y = CfWaistPt.Y - Crotch / 2 + udtSetting.FCrotchHeight
            gdFWaistLength = FWaist

            'determine line angle
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0#
            dpP1.Y = 0.0#
            ' dAngle spreads the side by PantFlare over the height from the waist down to zero.
            ' The front turns by -dAngle and the back by +dAngle, so the two pieces mirror each
            ' other.
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

            'calculate change in inseam from flare addition
            InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
            ' CenterHem starts at y=0, straight below the crotch point. Moving it InseamDiff -
            ' PantsFinLength toward FCrotchPt leaves the inseam PantsFinLength long. For example,
            ' a drop of 30 and a finished length of 12 move it 18, leaving 12.
            Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem) 'moves centerhem to inseam length

            'draw dart legs
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            AddLineBP(dpP0, RDart1)
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, DartPt1)

            LegLength = LINELENGTH(FSideWaist, DartPt1)
            ' The side waist keeps its distance from the dart point and swings around it, so the
            ' flare opens from the dart point rather than from the waist corner.
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            AddLineBP(LDart1, FSideWaist)

            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)
            ' The hem point starts straight below the turned side waist at hem level and turns by
            ' the same angle, so the lower side seam carries the flare.
            LinePt(FSideWaist, dpP0, LegLength, -dAngle, FSideHem)
            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            ' Recorded as waist-to-hip plus hip-to-hem because FSideHip is not moved with the
            ' rotated waist and hem. The back pieces read this value.
            gdFSideseamLength = LINELENGTH(FSideHip, FSideHem) + LINELENGTH(FSideWaist, FSideHip)

            FilledRectangleMarking(FSideHip)

            'DRAW GRAINLINE
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1) 'draw a vertical grainline with arrowheads

            dpP1.X = FMidHip.X
            ' The middle point 0.25 below FMidHip shapes the curve that runs from FMidHip to
            ' FCrotchPt.
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9 'one on flyfront draw closure measurement
                    DrawMarkings(CfWaistPt, FMidHip) '(ptStart, ptEnd)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' The recorded crotch length is the straight center front line plus the curve below
            ' it.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            AddLineBP(CenterHem, FCrotchPt)

            dpP1.X = CenterHem.X - 1.0#
            dpP1.Y = CenterHem.Y
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)
            ' The hem curve passes 1.0 in from CenterHem at hem level. The back uses 0.25.
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

            'TRUE FRONT DART
            MidDart1 = LocateMid1(RDart1, LDart1)
            TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

            ' KneeDepth and gdCrotchDepth are both measured from the waist, so their difference is
            ' the knee's distance below the crotch. The knee line is drawn only when the inseam
            ' reaches past it. For example, knee 22 and crotch 10 draw it for a length of 14 but
            ' not for 12.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The knee line is centered on FSideHip.X + FGrain and reaches half the hem plus
                ' KneeCir to either side. Its width is FHem + 2 * KneeCir, so 8 and 1 give 10.
                dpP0.X = FSideHip.X + FGrain - FHem / 2.0# - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + FHem / 2.0# + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, dpP0)
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If

            If udtStyle.LClosure = 21 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtSetting.SeamAll > 0 Then
                DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
            End If

            'Cut on Fly?
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            'SEAM ALLOWANCES
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            'ADD TEXT 
            dpP0.X = -4.0#
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    Friend Sub DartedCulottesBack()
        'CULOTTE BACK
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)
        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - Crotch / 2 + udtSetting.BCrotchHeight
        gdBWaistLength = BWaist

        'determine line angle
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

        ' The back hem starts BCrotchExt to the left of the center back, at y=0.
        CenterHem.X = CbWaistPt.X - BCrotchExt
        CenterHem.Y = 0.0#
        'calculate change in inseam from flare addition
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)   'moves centerhem to inseam length

        AddLineBP(CbWaistPt, LDart1)
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        'draw line at sidewaist for back of hip
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist) 'rotate side around dart1 

        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)
        LinePt(BSideWaist, dpP0, LegLength, dAngle, BSideHem) 'draw full length line at angle angle
        ' Walks back up from the hem by the front side seam length, so the back side seam matches
        ' the front. The front piece must be drafted first, or gdFSideseamLength holds another
        ' value. For example, a front seam of 20 puts BSideWaist 20 from BSideHem along the flared
        ' line.
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BSideWaist, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        AddLineBP(RDart1, BSideWaist)
        RectangleMarking(BSideHip)
        AddLineBP(CenterHem, BCrotchPt)
        dpP1.X = CenterHem.X + 0.25
        dpP1.Y = CenterHem.Y
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

        AddLineBP(BMidHip, CbWaistPt)
        LegLength = LINELENGTH(BMidHip, CbWaistPt)
        dpP1.X = BMidHip.X
        dpP1.Y = BMidHip.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        'DRAW CENTER BACK GRAINLINE
        dpP0.X = CbWaistPt.X + 2.0#
        dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 2.0#
        dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        MidDart1 = LocateMid1(LDart1, RDart1) 'can switch right and left for proper second dart (take out width from build tab if dart points out, not the case here)
        TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = BSideHip.X - BGrain - BHem / 2.0# - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BGrain + BHem / 2.0# + udtSetting.KneeCir
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, dpP1)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)
        End If


        'DRAW HEMLINE SEAM ALLOWANCES
        If udtSetting.SeamAll > 0 Then
            DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
            AddSeams(112, colLBack, True)
        End If

        'ADD TEXT
        dpP0.X = CbWaistPt.X + 2.0#
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        'SEPARATE PIECE
        dpP0.X = -(4.5 * udtSetting.PantFlare)
        dpP0.Y = 0.0#
        SeparatePieces(112, dpP0)


    End Sub

    '*****COULOTTES STYLES WITH KICK PLEAT*****
    Friend Sub BoxPleatCulotteFront()
        Try


            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' The 5 added to X makes room for the pleat. FMidHip, FCrotchPt, the crotch line and
            ' the start of the waist line all carry the same 5, so the band between x=0 and x=5
            ' stays even.
            FMidHip.X = CfWaistPt.X + 5 + udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - Crotch / 2 + udtSetting.FCrotchHeight

            ' Must follow the dimension fetch, which resets FCrotchPt, and must come before
            ' CenterHem is taken from it.
            FCrotchPt.X = FCrotchPt.X + 5
            'FIRST PATTERN BOX PLEAT CULOTTE
            CenterHem.X = FCrotchPt.X
            CenterHem.Y = 0.0#
            gdFWaistLength = FWaist

            'determine line angle
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0#
            dpP1.Y = 0.0#
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

            'calculate change in inseam from flare addition
            CenterHem.X = FCrotchPt.X
            CenterHem.Y = 0.0#
            InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
            Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)   'moves centerhem to inseam length

            'draw dart legs
            dpP0.X = 5
            dpP0.Y = CfWaistPt.Y
            AddLineBP(dpP0, RDart1)
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, DartPt1)

            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            AddLineBP(LDart1, FSideWaist)

            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)
            LinePt(FSideWaist, dpP0, LegLength, -dAngle, FSideHem)
            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(FSideHip, FSideHem)

            gdFSideseamLength = LINELENGTH(FSideHip, FSideHem) + LINELENGTH(FSideWaist, FSideHip)

            FilledRectangleMarking(FSideHip)

            'VERTICAL SEAMLINE FROM (FMidHEM to IrPt [enough added to dart created]), combined to include side arc of pleat
            AddLineBP(CenterHem, FCrotchPt)
            dpP1.X = CenterHem.X - 1.0#
            dpP1.Y = CenterHem.Y
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

            'Draw KickPleat Marks
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0#
            dpP1.Y = CfWaistPt.Y - 4.5
            ' The fold is marked from the waist down 4.5 and then on to the hem at x=0. A dashed
            ' line at x=5 runs from half the crotch depth to the hem.
            DrawMarkings(dpP0, dpP1) '(ptStart, ptEnd)
            gActiveCAD.Last(0)
            ' Each SetLineType directly follows its marking and Last(0). Keep each group together
            ' when reordering.
            SetLineType(4 + 14) 'DASHDOT PLUS ENDS
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y - 4.5
            dpP1.X = 0.0#
            dpP1.Y = CenterHem.Y
            DrawMarkings(dpP0, dpP1) '(ptStart, ptEnd)
            gActiveCAD.Last(0)
            SetLineType(10) 'DASHED
            dpP0.X = 5
            dpP0.Y = CfWaistPt.Y - Crotch / 2
            dpP1.X = 5
            dpP1.Y = CenterHem.Y
            DrawMarkings(dpP0, dpP1) '(ptStart, ptEnd)
            gActiveCAD.Last(0)
            SetLineType(2) 'DASH (start type is CENTER (4)
            dpP1.X = 0.0#
            dpP1.Y = CfWaistPt.Y - 4.5
            FilledCircleMarking(dpP1)

            'FMIDHIP (folds behind dart with radiused dart on top fold) *********

            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)

            'kick pleat closure
            dpP0.X = CfWaistPt.X + 5
            dpP0.Y = CfWaistPt.Y
            dpP1.X = CfWaistPt.X + 5 + udtSetting.FCrotchWidth
            dpP1.Y = CfWaistPt.Y - Crotch / 2 + udtSetting.FCrotchHeight

            Select Case udtStyle.LClosure
                Case 9 'one on flyfront draw closure measurement
                    DrawMarkings(dpP0, dpP1) '(ptStart, ptEnd)
                Case Else
                    AddLineBP(dpP0, dpP1)
            End Select

            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            'DRAW GRAINLINE
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            MidDart1 = LocateMid1(RDart1, LDart1)
            TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = FSideHip.X + FGrain - FHem / 2.0# - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + FHem / 2.0# + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, dpP0)
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If

            dpP0.X = CfWaistPt.X + 5
            dpP0.Y = CfWaistPt.Y

            'Cut on Fly?
            If udtStyle.LClosure = 9 Then CutOnFlyFront(dpP0, FMidHip)

            'SEAM ALLOWANCES
            If udtSetting.SeamAll > 0 Then
                DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
                AddSeams(108, colLFront, True)
            End If

            'ADD TEXT 
            dpP0.X = -4.0#
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    Friend Sub BoxPleatCulottesBack()
        '**********************COULOTTE BACK***************

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        ' Taken from the unshifted center back, so it equals CbWaistPt.X + BCrotchWidth once
        ' CbWaistPt has moved 5.
        BMidHip.X = CbWaistPt.X - 5 + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - Crotch / 2 + udtSetting.BCrotchHeight

        gdBWaistLength = BWaist

        'determine line angle
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

        CenterHem.X = CbWaistPt.X - BCrotchExt
        CenterHem.Y = 0.0#
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)   'moves centerhem to inseam length

        'Draw Fold Lines Before Moving Points
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - 4.5
        DrawMarkings(CbWaistPt, dpP0) '(ptStart, ptEnd)
        gActiveCAD.Last(0)
        SetLineType(4 + 14) 'DASHDOT PLUS ENDS
        FilledCircleMarking(dpP0)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - 4.5
        dpP1.X = CbWaistPt.X
        dpP1.Y = CenterHem.Y
        DrawMarkings(dpP0, dpP1) '(ptStart, ptEnd)
        gActiveCAD.Last(0)
        SetLineType(10) 'DASHED
        dpP0.X = CbWaistPt.X - 5
        dpP0.Y = CbWaistPt.Y - Crotch / 2
        dpP1.X = CbWaistPt.X - 5
        dpP1.Y = CenterHem.Y
        DrawMarkings(dpP0, dpP1) '(ptStart, ptEnd)
        gActiveCAD.Last(0)
        SetLineType(2) 'DASH (start type is CENTER (4)

        CenterHem.X = CbWaistPt.X - BCrotchExt
        CenterHem.Y = 0.0#
        ' CbWaistPt, CenterHem and BCrotchPt move 5 together so the hem, the crotch and the center
        ' back stay aligned. CenterHem is set from the unshifted center back first, so it ends
        ' BCrotchExt + 5 left of the original center back.
        CbWaistPt.X = CbWaistPt.X - 5
        CenterHem.X = CenterHem.X - 5 '*added so corresponds
        BCrotchPt.X = BCrotchPt.X - 5
        'calculate change in inseam from flare addition
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)   'moves centerhem to inseam length

        'draw dart legs
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, LDart1)
        DrawDartLeg(LDart1, DartPt1)
        DrawDartLeg(RDart1, DartPt1)

        'draw line at sidewaist for back of hip
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist) 'rotate side around dart1 

        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)
        LinePt(BSideWaist, dpP0, LegLength, dAngle, BSideHem) 'draw full length line at angle angle

        ' Matches the back side seam to the front one. This relies on gdFSideseamLength from the
        ' front piece, so the front must run first.
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BSideWaist, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        AddLineBP(RDart1, BSideWaist)
        RectangleMarking(BSideHip)
        AddLineBP(CenterHem, BCrotchPt)
        dpP1.X = CenterHem.X + 0.25
        dpP1.Y = CenterHem.Y
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

        'NOTE BCROTCHPT WAS CHANGED FROM BMIDHEM AND BMODCROTCHPT FROM BMODMIDHEM
        dpP0.X = CbWaistPt.X + udtSetting.BCrotchWidth
        dpP0.Y = CbWaistPt.Y - Crotch / 2 + udtSetting.BCrotchHeight
        AddLineBP(dpP0, CbWaistPt)
        LegLength = LINELENGTH(dpP0, CbWaistPt)
        dpP1.X = CbWaistPt.X + udtSetting.BCrotchWidth
        dpP1.Y = CbWaistPt.Y - Crotch / 2 - 0.25 + udtSetting.BCrotchHeight
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        'DRAW CENTER BACK GRAINLINE
        dpP0.X = CbWaistPt.X + 10
        dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 10
        dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        MidDart1 = LocateMid1(LDart1, RDart1)
        TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = BSideHip.X - BGrain - BHem / 2.0# - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BGrain + BHem / 2.0# + udtSetting.KneeCir
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, dpP1)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)
        End If


        'DRAW HEMLINE SEAM ALLOWANCES
        If udtSetting.SeamAll > 0 Then
            DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
            AddSeams(112, colLBack, True)
        End If

        'ADD TEXT
        dpP0.X = CbWaistPt.X + 2.0#
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        'SEPARATE PIECE
        dpP0.X = -(4.5 * udtSetting.PantFlare)
        dpP0.Y = 0.0#
        SeparatePieces(112, dpP0)

    End Sub

    '*****COULOTTE STYLES WITH SLACK FOR SITTING WEARABILITY*****
    Friend Sub ElasticCulottesFront()
        Try


            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            CenterHem.X = FCrotchPt.X
            CenterHem.Y = 0.0#
            FMidHip.X = udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - Crotch / 2 + udtSetting.FCrotchHeight
            gdFWaistLength = FWaist

            'determine line angle
            dpP0.X = 0.0#
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0#
            dpP1.Y = 0.0#
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

            'calculate change in inseam from flare addition
            InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
            Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem) 'moves centerhem to inseam length

            'locate dart point
            DartPt1.X = -udtSetting.FDartPosition
            DartPt1.Y = CfWaistPt.Y
            LegLength = LINELENGTH(FSideWaist, DartPt1)

            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)
            LinePt(FSideWaist, dpP0, LegLength, -dAngle, FSideHem)
            ' FSideHip is placed on the straight side seam, HipDepth below the waist, so the side
            ' seam length needs no separate hip segment.
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)

            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10 'Draw Casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)
                Case 1, 7, 9, 13 'straight, casing stitched on top, drawstring tabs, D-string and holes
                    AddLineBP(CfWaistPt, FSideWaist)
                    ' Only these waist styles replace the recorded waist length with the drawn
                    ' line. Other styles keep FWaist as set above.
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            Select Case udtStyle.LClosure 'pattern must add draw lines and create zipper markings if lapped
                Case 21 'add closures
                    ' With side buttons the waist-to-hip part becomes markings, so the seam line
                    ' starts at the hip.
                    DrawMarkings(FSideWaist, FSideHip) 'button markings '(ptStart, ptEnd)
                    AddLineBP(FSideHip, FSideHem)
                Case Else 'FSideWaist stays right
                    AddLineBP(FSideWaist, FSideHem)
            End Select

            gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)

            'FSideHip MUST BE BELOW FMidHIP IF THERE IS BACK AND FRONT RISE******************

            FilledRectangleMarking(FSideHip)
            '************NOTE FSideWaist MUST BE INSIDE FCrotchPt TO GET SIDESEAM MARKINGS

            'DRAW GRAINLINE
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1) 'draw a vertical grainline with arrowheads

            'CROTCH****add to Cul and Skort, but not to Stovepipe
            dpP1.X = FMidHip.X 'no changes for Culottes
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)

            Select Case udtStyle.LClosure 'pattern must add draw lines and create zipper markings if lapped
                Case 9 'one on flyfront draw closure measurement
                    DrawMarkings(CfWaistPt, FMidHip) '(ptStart, ptEnd)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'HEMLINE AND GRAINLINE
            AddLineBP(CenterHem, FCrotchPt)
            dpP1.X = CenterHem.X - 1.0#
            dpP1.Y = CenterHem.Y
            AddArcBP(FSideHem, dpP1, CenterHem)
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

            'Skort Hemline was drawn at plumb line ******needed when hem flared
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(SsAtKnee, InseamAtKnee)
            End If


            ' A seated figure gets a marked dart across the hip, running from FMidHip.X to the
            ' side hip.
            If udtMeas.SeatedFigure Then
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                DrawDartCenter(dpP0, FSideHip)
                LegLength = LINELENGTH(dpP0, FSideHip)
                ' The arc markings bow 0.5 above and below the hip line, through x = -LegLength/2.
                dpP1.X = -LegLength / 2.0#
                dpP1.Y = FSideHip.Y - 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)
                dpP1.X = -LegLength / 2.0#
                dpP1.Y = FSideHip.Y + 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)
            End If

            If udtStyle.LClosure = 21 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            'Cut on Fly?
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            'SEAM ALLOWANCES
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)


            'ADD TEXT 
            dpP0.X = -4.0#
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    Friend Sub ElasticCulottesBack()


        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - Crotch / 2 + udtSetting.BCrotchHeight
        gdBWaistLength = BWaist
        'determine line angle
        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0.0#
        dpP1.Y = 0.0#
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

        CenterHem.X = CbWaistPt.X - BCrotchExt
        CenterHem.Y = 0.0#
        'calculate change in inseam from flare addition
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)   'moves centerhem to inseam length

        ' The back pivot is BDartPosition in from -gdBodyWidth. For example, width 20 and position
        ' 4 give x = -16.
        DartPt1.X = -(gdBodyWidth - udtSetting.BDartPosition)
        DartPt1.Y = CbWaistPt.Y

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist) 'rotate side around dart1 
        'draw line at sidewaist for back of hip
        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)
        LinePt(BSideWaist, dpP0, LegLength, dAngle, BSideHem) 'draw full length line at angle angle

        ' Matches the back side seam to the front one. This relies on gdFSideseamLength from the
        ' front piece, so the front must run first.
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
        ' Runs after the waist point is moved, so the hip mark sits HipDepth below the matched
        ' waist rather than the original one.
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, BSideHip)

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 1, 4, 9, 13
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select


        Select Case udtStyle.LClosure 'pattern must add draw lines and create zipper markings if lapped
            Case 21 'add closures
                DrawMarkings(BSideWaist, BSideHip) 'button markings '(ptStart, ptEnd)
                AddLineBP(BSideHip, BSideHem)
            Case Else 'BSideWaist stays right
                AddLineBP(BSideWaist, BSideHem)
        End Select

        'FSideHip MUST BE BELOW FMidHIP IF THERE IS BACK AND FRONT RISE******************

        RectangleMarking(BSideHip)
        AddLineBP(CenterHem, BCrotchPt)
        dpP1.X = CenterHem.X + 0.25
        dpP1.Y = CenterHem.Y
        AddArcBP(CenterHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

        AddLineBP(BMidHip, CbWaistPt)

        LegLength = LINELENGTH(BMidHip, CbWaistPt)

        'CROTCH****add to Cul and Skort, but not to Stovepipe
        dpP1.X = BMidHip.X 'no changes for Culottes
        dpP1.Y = BMidHip.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, BMidHip)

        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        'DRAW CENTER BACK GRAINLINE
        dpP0.X = CbWaistPt.X + 2.0#
        dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 2.0#
        dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(SsAtKnee, InseamAtKnee)
        End If

        If udtStyle.LClosure = 21 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        'DRAW HEMLINE SEAM ALLOWANCES
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'ADD TEXT
        dpP0.X = CbWaistPt.X + 2.0#
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = -(4.5 * udtSetting.PantFlare)
        dpP0.Y = 0.0#
        SeparatePieces(112, dpP0)

        '************END OF ELASTIC CULOTTE BACK**************************
    End Sub

    '***SKORT WITH FRONT SIDE DART AT MIDHIP ******
    'PANEL DESIGN FOLLOWS VOGUE SKIRTS SHAPES Spring/SummerPlainWool 2021

    Friend Sub SkortFrontPanel()
        Dim WrapX As Double
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackFrontPantLength(Ss, Inseam)

        'FRONT DARTS
        Select Case udtStyle.NumFWaistDarts 'draw front darts
            Case 0
                AddLineBP(CfWaistPt, FSideWaist) 'waist without dart
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Case 1
                DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
            Case 2
                DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Case 3
                DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
        End Select

        Dim CfHemPt, SideHemPt As Point2d

        Select Case udtStyleText.SkirtWrapShape 'create point to draw sidehem line to
            Case "Straight"
                ' For example, FDartPosition 3 gives 8 here, 3 for the diagonal group and 6 for
                ' Petal. Any other shape name leaves WrapX at 0.
                WrapX = udtSetting.FDartPosition * 2.0# + 2.0#
            Case "Diagonal", "Round Front", "Scalloped", "Curved"
                WrapX = udtSetting.FDartPosition
            Case "Petal"
                WrapX = udtSetting.FDartPosition * 2.0#
        End Select

        CfHemPt.X = 0.0#
        ' Inseam.Y sets the center front hem level, while Ss.Y sets the side hem level.
        CfHemPt.Y = Inseam.Y
        SideHemPt.X = FSideHip.X
        SideHemPt.Y = Ss.Y
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)

        FilledRectangleMarking(FSideHip)
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y
        'STOVEPIPE SERIES OF DRAFTS
        AddLineBP(FSideHip, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y 'Draw Markings at CENTER WAIST
        ' Petal runs the center front mark only halfway down the knee depth.
        If udtStyleText.SkirtWrapShape = "Petal" Then  'started at Inseam changed to start at 1/2 way down
            dpP1.X = CfHemPt.X
            dpP1.Y = CfWaistPt.Y - udtSetting.KneeDepth / 2
            DrawCF(dpP0, dpP1) 'Both Draft break and dart in (not pleat)
        Else
            DrawCF(dpP0, CfHemPt) 'Both Draft break and dart in (not pleat)
        End If


        dpP0.X = 0.0#
        dpP0.Y = CfWaistPt.Y
        dpP1.X = WrapX
        dpP1.Y = CfWaistPt.Y
        Select Case udtStyle.LWaist
            ' Waist style 3 draws the upper edge with DrawCF instead of a plain line.
            Case 3
                DrawCF(CfWaistPt, dpP1) 'create upper center front line for straight side
            Case Else
                AddLineBP(CfWaistPt, dpP1) 'create upper center front line for straight side
        End Select

        Select Case udtStyleText.SkirtWrapShape
            Case "Straight"
                dpP0.X = FSideHip.X 'Dart clear point, added to straight stripe in front 
                dpP0.Y = Ss.Y
                dpP1.X = 0.0#
                dpP1.Y = Ss.Y
                DrawHemline(dpP0, dpP1) 'draw hem line and extra flare dart for slim fitting

                dpP1.X = WrapX
                dpP1.Y = CfHemPt.Y
                DrawHemline(CfHemPt, dpP1)

                dpP0.X = WrapX
                dpP0.Y = CfHemPt.Y
                dpP1.X = WrapX
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1) 'add centerfront at matching dart clear point
            Case "Curved"
                dpP0.X = FSideHip.X
                dpP0.Y = Ss.Y
                dpP1.X = 0.0#
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1) 'draw hemline  

                dpP0.X = WrapX
                dpP0.Y = CfWaistPt.Y
                dpP1.X = WrapX
                dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0.0#
                dpP2.Y = CfHemPt.Y
                AddArcBP(dpP0, dpP1, dpP2) 'curve second dart clearance leg
            Case "Petal"
                dpP0.X = WrapX
                dpP0.Y = CfWaistPt.Y
                dpP1.X = WrapX
                dpP1.Y = CfWaistPt.Y - 0.25
                AddArcBP(dpP0, dpP1, SideHemPt)
            Case "Scalloped"
                LegLength = LINELENGTH(CfWaistPt, CfHemPt)
                ' Ten scallops of equal length each bow 0.5 beyond WrapX. For example, a center
                ' front of 20 gives ten scallops of 2, ending at the hem.
                Dim ScallopLength As Double = LegLength / 10.0#
                dpP0.X = WrapX
                dpP0.Y = CfWaistPt.Y
                For i = 1 To 10
                    dpP1.X = WrapX + 0.5
                    dpP1.Y = dpP0.Y - ScallopLength / 2.0#
                    dpP2.X = WrapX
                    dpP2.Y = dpP0.Y - ScallopLength
                    AddArcBP(dpP0, dpP1, dpP2)
                    dpP0.Y = dpP0.Y - ScallopLength
                Next
                dpP0.X = FSideHip.X 'Dart clear point, added to straight stripe in front 
                dpP0.Y = Ss.Y
                dpP1.X = 0.0#
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1) 'draw hem line and extra flare dart for slim fitting

                dpP0.X = WrapX
                dpP0.Y = CfHemPt.Y
                AddLineBP(CfHemPt, dpP0) 'add centerfront at matching dart clear point
            Case "Diagonal"
                dpP0.X = WrapX
                dpP0.Y = CfWaistPt.Y
                dpP1.X = 0.0#
                dpP1.Y = CfHemPt.Y
                AddLineBP(dpP0, dpP1) 'draw line from upper center to side dart clearance

                dpP0.X = FSideHip.X 'Dart clear point, added to straight stripe in front 
                dpP0.Y = Ss.Y
                dpP1.X = 0.0#
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1) 'at FSideHip to match dart clear point
            Case "Round Front"
                dpP0.X = FSideHip.X 'Dart clear point, added to straight stripe in front 
                dpP0.Y = Ss.Y
                dpP1.X = 0.0#
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1) 'draw hemline  

                dpP0.X = WrapX
                dpP0.Y = CfWaistPt.Y
                dpP1.X = WrapX
                ' The edge runs straight to 3 above the hem, curves to WrapX/2 at hem level, and
                ' is closed by a line to CfHemPt.
                dpP1.Y = CfHemPt.Y + 3
                AddLineBP(dpP0, dpP1) 'draw flat line for casing 

                dpP0.X = WrapX
                dpP0.Y = CfHemPt.Y + 3
                dpP1.X = WrapX
                dpP1.Y = CfHemPt.Y + 2.75
                dpP2.X = WrapX / 2
                dpP2.Y = CfHemPt.Y
                AddArcBP(dpP0, dpP1, dpP2)

                AddLineBP(CfHemPt, dpP2)
        End Select

        'DRAW GRAINLINE
        dpP0.X = FSideHip.X + FGrain
        dpP0.Y = FSideHip.Y
        dpP1.X = FSideHip.X + FGrain
        ' The grainline runs from hip level down to half of that Y.
        dpP1.Y = FSideHip.Y / 2
        DrawGrainline(dpP0, dpP1)

        If udtStyleText.SkirtWrapShape = "Straight" Then
            dpP0.X = WrapX / 2.0#
            dpP0.Y = CfHemPt.Y
            dpP1.X = WrapX / 2.0#
            dpP1.Y = CfWaistPt.Y
            DrawCF(dpP0, dpP1)
        End If

        'DRAW SEAM ALLOWANCES
        If udtSetting.SeamAll > 0 Then
            If udtStyleText.SkirtWrapShape = "Straight" Then
                dpP0.X = FSideHip.X - udtSetting.SeamAll
                dpP0.Y = Ss.Y
                dpP1.X = FSideHip.X - udtSetting.SeamAll
                dpP1.Y = Ss.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHip.X - udtSetting.SeamAll
                dpP0.Y = Ss.Y - udtSetting.HemWidth
                dpP1.X = -RDart1.X + -RDart1.X + udtSetting.SeamAll
                dpP1.Y = Ss.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = WrapX + udtSetting.SeamAll
                dpP0.Y = CfHemPt.Y
                dpP1.X = WrapX + udtSetting.SeamAll
                dpP1.Y = CfHemPt.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = CfHemPt.X
                dpP0.Y = CfHemPt.Y - udtSetting.HemWidth
                dpP1.X = WrapX + udtSetting.SeamAll
                dpP1.Y = CfHemPt.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

        'DRAW HIPDART AND SEAM ALLOWANCES
        If udtMeas.SeatedFigure Then
            DrawFrontHipDart(FSideWaist, FSideHip)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(109, colLSFront, True)
        End If

        'ADD TEXT
        dpP0.X = -4.0#
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skort Side Panel"
        DrawText(dpP0, 109)

        'SEPARATE PIECE
        dpP0.X = Math.Abs(FSideHip.X) + 8.0#
        dpP0.Y = 0.0#
        SeparatePieces(109, dpP0)


        'Front Panel without Irregular Hemline
        If udtStyleText.SkirtWrapShape = "Straight" Then Exit Sub
        If udtStyle.SkortPanel Then
            SkirtFrontFacing(CfWaistPt, CfHemPt, SideHemPt, WrapX)
        End If

    End Sub

End Module
