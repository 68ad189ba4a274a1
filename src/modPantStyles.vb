' Drafts flat pattern pieces for several pant styles. It computes coordinates from the body
' measurements in udtMeas and the settings in udtSetting, then draws lines, arcs, markings,
' grainlines and labels into the active CAD document, one layer per piece. The Friend routines
' each draw a garment or one side of it, setting the layer and colour before drawing on it. They
' add seam allowances through AddSeams only when SeamAll is positive and finally move pieces apart
' with SeparatePieces. Every routine shares the module-level point and length fields, so any field
' a routine reads without setting it holds whatever an earlier routine left there. Crotch and hem
' lengths are written to globals such as gdFCrotchLength, gdBCrotchLength, gdFHemline and
' gdBHemline.
Option Explicit On
Module modPantStyles
#Region "Pants Pattern Styles"
    ''' <summary>
    ''' Module-level working state shared by every routine below. Each routine reassigns the fields
    ''' it needs, and a field that is not reassigned keeps the value from the routine that last ran.
    ''' </summary>
    Dim FMidCrotch, BMidCrotch, FMidHip, BMidHip, CfWaistPt, BSideWaist, FSideHip, BSideHip, BCrotchPt As Point2d
    Dim dAngle, FHip, BHip, FWaist, BWaist, SDart, Sideseam, CFront, CBack, Crotch, FGrain, BGrain, FHem, BHem, FDart, BDart As Double
    Dim FCrotchExt, BCrotchExt As Double
    Dim CbWaistPt, FSideWaist As Point2d
    Dim LDart1, DartPt1, RDart1, RDart2, LDart2, DartPt2 As Point2d
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim SideLength As Double
    ''' <summary>
    ''' Ss and Inseam hold the hem side-seam and inseam points that SlackFrontPantLength and
    ''' SlackBackPantLength fill in the hiking routines; BriefsBack overwrites them with its own leg
    ''' points.
    ''' </summary>
    Dim Ss, Inseam As Point2d
    Dim LegLength As Double
    Dim FCrotchPt As Point2d
    ''' <summary>
    ''' ShortsSS and ShortsInseam mark where the hiking pants leg is split into upper and lower
    ''' pieces; DartPoint is the pivot the front dart points are rotated about.
    ''' </summary>
    Dim P0, P1, P2, MidHip, ShortsSS, ShortsInseam, DartPoint As Point2d
    Dim DartAngle, Distance As Double

    ''' <summary>
    ''' Drafts a pleated elastic-waist front and a straight back in one pass. In the
    ''' drafted-from-scratch styles Y = 0 is the hem, Y = SideLength the finished waist, center
    ''' front is at X = 0 and the side at negative X. Worked example: HipCir 40 and HipEase 4 give a
    ''' quarter of 11, so FHip = 11.25 + 5 = 16.25 and BHip = 10.75. The extra 5 on the front
    ''' matches the pleat marks drawn between 5 and 9 in from the side edge.
    ''' </summary>
    Friend Sub WorkOutPants()
        Try
            ' Side length covers finished length, crotch depth plus ease, and twice the elastic
            ' width, e.g. 30 + 10 + 0.5 + 2 × 1 = 42.5. CFront, CBack and Sideseam all start equal
            ' to it, so the waist is level across each piece.
            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.ElasticWidth * 2)
            CFront = SideLength
            CBack = SideLength
            Sideseam = SideLength

            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25 + 5
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25
            FWaist = FHip
            BWaist = BHip

            ' Front extension is a quarter of the front hip quarter and back extension half of the
            ' back one, each plus a user adjustment: with 11.25 and 10.75 that is 2.8125 and 5.375
            ' before adjustment.
            FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25) / 4 + udtSetting.FCrotchExt
            BCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25) / 2 + udtSetting.BCrotchExt
            ' Crotch is measured down from the waist, so Sideseam - Crotch is the crotch line
            ' height. With the numbers above it is 42.5 - 10.5 = 32, which is PantsFinLength plus
            ' twice the elastic width.
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            Dim ElasticAllow As Double
            ' Briefs get only a seam allowance above the waist. Other garment types get a casing
            ' of twice the elastic width plus seam allowance plus 1/8, e.g. 2 + 0.5 + 0.125 =
            ' 2.625.
            Select Case giGarmentType
                Case modGlobals.GarmentType.Briefs
                    ElasticAllow = udtSetting.SeamAll
                Case Else
                    ElasticAllow = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll + 0.125
            End Select

            'Draw the Front Pattern
            gActiveCAD.SetLayer(-1, cFrontLayer)
            ' The layer and colour are set before any drawing, so every line until the next
            ' SetLayer call belongs to the front piece.
            gActiveCAD.SetColor(-1, colLFront)
            ' Top edge of the waist casing, raised ElasticAllow above the finished waist. The two
            ' short verticals that follow close its ends at center front (X = 0) and at the side
            ' (X = -FWaist).
            dpP0.X = 0
            dpP0.Y = CFront + ElasticAllow
            dpP1.X = -FWaist 'The Waist measurement is the getting a minimum of 1 inch to 2 inches as ease.
            dpP1.Y = SideLength + ElasticAllow
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CFront + ElasticAllow
            dpP1.X = 0
            dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)

            dpP0.X = -FWaist
            dpP0.Y = CFront + ElasticAllow
            dpP1.X = -FWaist
            dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)

            ' Draw the Pleats
            dpP0.X = -(FWaist - 5)
            ' Pleat marks are measured in from the side edge at -FWaist. The first fold line sits
            ' 5 in and runs from the casing top to 5 below the waist. Stitch marks 2 deep follow
            ' at 7 and 9 in, joined by horizontal marks at CFront - 2.
            dpP0.Y = CFront + ElasticAllow
            dpP1.X = -(FWaist - 5)
            dpP1.Y = CFront - 5
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -(FWaist - 7)
            dpP0.Y = CFront
            dpP1.X = -(FWaist - 7)
            dpP1.Y = CFront - 2
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -(FWaist - 5)
            dpP0.Y = CFront - 2
            dpP1.X = -(FWaist - 7)
            dpP1.Y = CFront - 2
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -(FWaist - 9)
            dpP0.Y = CFront
            dpP1.X = -(FWaist - 9)
            dpP1.Y = CFront - 2
            DrawMarkings(dpP0, dpP1)

            ' This horizontal mark at CFront - 2 runs from center front to the last pleat mark,
            ' closing off the pleat area.
            dpP0.X = 0
            dpP0.Y = CFront - 2
            dpP1.X = -(FWaist - 9)
            dpP1.Y = CFront - 2
            DrawMarkings(dpP0, dpP1)

            ' The waist is a marking, not a cut line; the cut edge is the casing top drawn with
            ' AddLineBP above it.
            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = -FWaist
            dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1) '<- Finished Waist Line

            ' Side seam from the side waist to the hem at -FHip; because FWaist equals FHip here,
            ' it is vertical.
            dpP0.X = -FWaist
            dpP0.Y = SideLength
            dpP1.X = -FHip
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' Grainline centered across the front at -FHip / 2, inset 2 from both the waist and
            ' the hem.
            dpP0.X = -FHip + FHip / 2
            dpP0.Y = SideLength - 2
            dpP1.X = -FHip + FHip / 2
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1) '<- Grainline

            ' Hem runs from the side out past center front to the crotch extension tip on the
            ' positive X side.
            dpP0.X = -FHip
            dpP0.Y = 0
            dpP1.X = FCrotchExt
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' Inseam rises straight from the hem to the crotch line height, e.g. 32 in the example
            ' above.
            dpP0.X = FCrotchExt
            dpP0.Y = 0
            dpP1.X = FCrotchExt
            dpP1.Y = Sideseam - Crotch  'Zero's out the crotchline but uses the short
            AddLineBP(dpP0, dpP1)

            'Draw the Front Crotch Length Measurement
            dpP0.X = 0
            dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = FCrotchExt / 4
            dpP1.Y = Sideseam - Crotch + FCrotchExt / 4
            dpP2.X = FCrotchExt
            dpP2.Y = Sideseam - Crotch
            AddArcBP(dpP0, dpP1, dpP2)
            ' LegLength is a scratch field reused throughout the module; here it holds the front
            ' crotch arc length, which is added to the straight center-front segment below.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = 0
            dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)
            ' Front crotch length is the straight center front from the curve start to the waist
            ' plus the arc, e.g. (42.5 - 34.8) + arc length.
            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            ' gsPieceName is assigned right before each DrawStyleText or DrawText call, and every
            ' piece in the module keeps that pairing.
            dpP0.X = -FWaist / 2
            dpP0.Y = CFront - 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, cFrontLayer)

            'Draw the Back Pattern
            gActiveCAD.SetLayer(-1, cBackLayer)
            gActiveCAD.SetColor(-1, colLBack)

            ' The back is drawn to the left of the front: center back at X = -gdBodyWidth, side at
            ' -(gdBodyWidth - BHip), and crotch extension further left at -(gdBodyWidth +
            ' BCrotchExt).
            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = SideLength + ElasticAllow 'Draw the body line
            dpP1.X = -gdBodyWidth
            dpP1.Y = SideLength + ElasticAllow
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = SideLength + ElasticAllow
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = SideLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = SideLength + ElasticAllow
            dpP1.X = -gdBodyWidth
            dpP1.Y = SideLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth + BCrotchExt)
            dpP1.Y = Sideseam - Crotch 'Zero's out the crotchline but uses the short
            AddLineBP(dpP0, dpP1)

            ' Back crotch curve from the extension tip at crotch height to center back, HipDepth
            ' below the waist. Its middle point is at the same height only 1/4 from the tip, so
            ' the curve leaves the tip level.
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = Sideseam - Crotch
            dpP1.X = -(gdBodyWidth + BCrotchExt) + 0.25
            dpP1.Y = Sideseam - Crotch
            dpP2.X = -gdBodyWidth
            dpP2.Y = CBack - udtSetting.HipDepth
            AddArcBP(dpP0, dpP1, dpP2)

            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            ' Straight center back from HipDepth below the waist up to the waist; together with
            ' the arc above it gives gdBCrotchLength.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - udtSetting.HipDepth
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack
            AddLineBP(dpP0, dpP1)
            gdBCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            ' Back finished waist marking from center back to the side, both ends at SideLength.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1)

            ' Back grainline 7 left of the side edge, running from 5 below the waist to 2 above
            ' the hem.
            dpP0.X = -(gdBodyWidth - BHip) - 7
            dpP0.Y = SideLength - 5
            dpP1.X = -(gdBodyWidth - BHip) - 7
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            ' This line runs along the back side edge at -(gdBodyWidth - BHip), from the hem up to
            ' the waist.
            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = SideLength
            AddLineBP(dpP0, dpP1) '<- Center Back marking

            ' Back hem from the side edge out to the back crotch extension.
            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth + BCrotchExt)
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)   ' Bottom Back Crotchline marking

            ' Seams are added per layer, and only when an allowance is set. By this point nothing
            ' more is drawn on either layer.
            If udtSetting.SeamAll > 0 Then
                AddSeams(cFrontLayer, colLFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(cBackLayer, colLBack, True)
            End If

            ' Back label sits 2 in from center back; its Y uses CFront, which equals CBack in this
            ' routine.
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CFront - 2
            gsPieceName = "Back"
            DrawText(dpP0, cBackLayer)
            ' SeparatePieces is given an offset of (-15, 0) for the back layer; SweatPants uses
            ' (-8, 0) for the same step.
            dpP0.X = -15
            dpP0.Y = 0
            SeparatePieces(cBackLayer, dpP0)

        Catch ex As Exception
            ' Handle the exception here
            Dim sCurrentName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The exception is reported through GeneralError with this method's name, taken by
            ' reflection, and is not rethrown. Anything drawn before the failure stays in the
            ' drawing.
            GeneralError(sCurrentName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same draft as WorkOutPants without the pleats. FHip drops the extra 5, and the front label
    ''' sits at a fixed X of -4.
    ''' </summary>
    Friend Sub SweatPants()
        Try
            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.ElasticWidth * 2)
            CFront = SideLength
            CBack = SideLength
            Sideseam = SideLength

            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25
            FWaist = FHip
            BWaist = BHip

            FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25) / 4 + udtSetting.FCrotchExt
            BCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25) / 2 + udtSetting.BCrotchExt
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            Dim ElasticAllow As Double
            ' Unlike WorkOutPants, the non-briefs casing here is only twice the elastic width,
            ' with no seam allowance or 1/8 added; e.g. ElasticWidth 1 gives a casing 2 above the
            ' waist.
            Select Case giGarmentType
                Case modGlobals.GarmentType.Briefs
                    ElasticAllow = udtSetting.SeamAll
                Case Else
                    ElasticAllow = udtSetting.ElasticWidth * 2
            End Select

            'Draw the Front Pattern
            gActiveCAD.SetLayer(-1, cFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)
            dpP0.X = 0
            dpP0.Y = CFront + ElasticAllow
            dpP1.X = -FWaist
            dpP1.Y = SideLength + ElasticAllow
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CFront + ElasticAllow
            dpP1.X = 0
            dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)

            dpP0.X = -FWaist
            dpP0.Y = CFront + ElasticAllow
            dpP1.X = -FWaist
            dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = -FWaist
            dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1) '<- Finished Waist Line

            dpP0.X = -FWaist
            dpP0.Y = SideLength
            dpP1.X = -FHip
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = -FHip + FHip / 2
            dpP0.Y = SideLength - 2
            dpP1.X = -FHip + FHip / 2
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1) '<- Grainline

            dpP0.X = -FHip
            dpP0.Y = 0
            dpP1.X = FCrotchExt
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = FCrotchExt
            dpP0.Y = 0
            dpP1.X = FCrotchExt
            dpP1.Y = Sideseam - Crotch 'Zero's out the crotchline but uses the short
            AddLineBP(dpP0, dpP1)

            'Draw the Front Crotch Length Measurement
            dpP0.X = 0
            dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = FCrotchExt / 4
            dpP1.Y = Sideseam - Crotch + FCrotchExt / 4
            dpP2.X = FCrotchExt
            dpP2.Y = Sideseam - Crotch
            AddArcBP(dpP0, dpP1, dpP2)

            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = 0
            dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)
            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            dpP0.X = -4 'Front Waist 4 inch to the left
            dpP0.Y = CFront - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, cFrontLayer)

            'Draw the Back Pattern
            gActiveCAD.SetLayer(-1, cBackLayer)
            gActiveCAD.SetColor(-1, colLBack)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = SideLength + ElasticAllow 'Draw the body line
            dpP1.X = -gdBodyWidth
            dpP1.Y = SideLength + ElasticAllow
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = SideLength + ElasticAllow
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = SideLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = SideLength + ElasticAllow
            dpP1.X = -gdBodyWidth
            dpP1.Y = SideLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth + BCrotchExt)
            dpP1.Y = Sideseam - Crotch 'Zero's out the crotchline but uses the short
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = Sideseam - Crotch
            dpP1.X = -(gdBodyWidth + BCrotchExt) + 0.25
            dpP1.Y = Sideseam - Crotch
            dpP2.X = -gdBodyWidth
            dpP2.Y = CBack - udtSetting.HipDepth
            AddArcBP(dpP0, dpP1, dpP2)

            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - udtSetting.HipDepth
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack
            AddLineBP(dpP0, dpP1)
            gdBCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - BHip) - 7
            dpP0.Y = SideLength - 5
            dpP1.X = -(gdBodyWidth - BHip) - 7
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = SideLength
            AddLineBP(dpP0, dpP1) '<- Center Back marking

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth + BCrotchExt)
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)   ' Bottom Back Crotchline marking

            If udtSetting.SeamAll > 0 Then
                AddSeams(cFrontLayer, colLFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(cBackLayer, colLBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CFront - 2
            gsPieceName = "Back"
            DrawText(dpP0, cBackLayer)
            ' The back layer is shifted by (-8, 0) here, against (-15, 0) in WorkOutPants.
            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(cBackLayer, dpP0)

        Catch ex As Exception
            ' Handle the exception here
            Dim sCurrentName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentName, ex)
        End Try
    End Sub

    Friend Sub HikingPants()
        Try
            'Draw The front pants pattern
            gActiveCAD.SetLayer(-1, cFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            ' SlackFrontPantLength supplies the hem side-seam point Ss and the inseam hem point
            ' Inseam; Ss.Y sets the pivot height for the dart rotation below.
            SlackFrontPantLength(Ss, Inseam)

            'Work out the Dart for the Front of the ShortsSS
            Dim ShortsHalf As Double
            ' OldFSideHip keeps the side hip before it is rotated, so both grainlines can still be
            ' placed from the original position.
            Dim OldFSideHip As Point2d
            Dim NewDartPt1, NewDartPt2L, NewDartPt2R As New Point2d
            OldFSideHip.X = FSideHip.X
            OldFSideHip.Y = FSideHip.Y
            ' ShortsHalf is the current width across the first dart's waist legs. DartPoint is
            ' placed straight below the first dart tip at hem height. INCHtoRAD turns the width
            ' PleatWidth - ShortsHalf about that pivot into DartAngle.
            ShortsHalf = LINELENGTH(RDart1, LDart1)
            DartPoint.X = DartPt1.X
            DartPoint.Y = Ss.Y
            DartAngle = INCHtoRAD(DartPt1, DartPoint, udtSetting.PleatWidth - ShortsHalf)

            ' Each point is moved with its own distance from DartPoint plus DartAngle, so it keeps
            ' that distance from the pivot. LDart1 is replaced in place. The tip goes to
            ' NewDartPt1 so that the original DartPt1 remains for the right leg.
            LegLength = LINELENGTH(DartPoint, LDart1)
            LinePt(DartPoint, LDart1, LegLength, DartAngle, LDart1)
            LegLength = LINELENGTH(DartPoint, DartPt1)
            LinePt(DartPoint, DartPt1, LegLength, DartAngle, NewDartPt1)

            ' With two darts the pivot moves below DartPt2. Its right leg turns by DartAngle and
            ' its left leg by twice that, because the first dart's turn also carries everything
            ' beyond it. LegLength is recomputed before each call because it must be that point's
            ' own distance to the pivot.
            If udtStyle.NumFWaistDarts = 2 Then
                DartPoint.X = DartPt2.X
                DartPoint.Y = Ss.Y
                LegLength = LINELENGTH(DartPoint, RDart2)
                LinePt(DartPoint, RDart2, LegLength, DartAngle, RDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, DartAngle, NewDartPt2R)
                LegLength = LINELENGTH(DartPoint, LDart2)
                LinePt(DartPoint, LDart2, LegLength, (DartAngle * 2), LDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, (DartAngle * 2), NewDartPt2L)
            End If

            ' The side waist and side hip turn by DartAngle times the dart count, about whichever
            ' pivot DartPoint last held. For example, two darts at 0.02 rad each swing the side
            ' waist 0.04 rad about the pivot below DartPt2.
            LegLength = LINELENGTH(DartPoint, FSideWaist)
            LinePt(DartPoint, FSideWaist, LegLength, (DartAngle * udtStyle.NumFWaistDarts), FSideWaist)
            ' MidHip is the point 1/4 above the side hip, rotated the same way; it is the middle
            ' point of the hip curve arc.
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP0)
            LinePt(DartPoint, dpP0, LegLength, DartAngle * (udtStyle.NumFWaistDarts), MidHip)

            LegLength = LINELENGTH(DartPoint, FSideHip)
            LinePt(DartPoint, FSideHip, LegLength, DartAngle * (udtStyle.NumFWaistDarts), FSideHip)

            'Work out ShortsSS position
            Distance = 8
            dpP0.X = FSideHip.X
            dpP0.Y = FCrotchPt.Y
            Locate(dpP0, Ss, Distance, ShortsSS)
            ' The inseam reference line starts 1/2 inside the extension and half the extension
            ' below the crotch point, and runs to the hem point Inseam.
            dpP0.X = FCrotchExt - 0.5
            dpP0.Y = FCrotchPt.Y - (FCrotchExt / 2)
            dpP2.X = ShortsSS.X + 1
            dpP2.Y = ShortsSS.Y
            FindInt(dpP0, Inseam, ShortsSS, dpP2, ShortsInseam)

            ' The waist runs from center front to the first dart's right leg. The original DartPt1
            ' serves that leg and the rotated NewDartPt1 serves the left leg.
            AddLineBP(CfWaistPt, RDart1)
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, NewDartPt1)
            ' The dart cap is the midpoint of the two waist legs raised 1/8 and joined to both
            ' legs. A center line runs from it to the midpoint of the two tips.
            LocateMid(RDart1, LDart1, P0)
            P0.Y = P0.Y + 0.125
            AddLineBP(RDart1, P0)

            AddLineBP(LDart1, P0)
            LocateMid(DartPt1, NewDartPt1, P1)
            DrawDartLeg(P0, P1)

            If udtStyle.NumFWaistDarts = 2 Then
                DrawDartLeg(RDart2, NewDartPt2R)
                DrawDartLeg(LDart2, NewDartPt2L)
                LocateMid(RDart2, LDart2, P0)
                P0.Y = P0.Y + 0.125
                AddLineBP(RDart2, P0)
                AddLineBP(LDart2, P0)
                LocateMid(NewDartPt2R, NewDartPt2L, P1)
                DrawDartLeg(P0, P1)
                AddLineBP(LDart1, RDart2)
            End If

            ' With two darts the waist runs between them from LDart1 to RDart2 and then continues
            ' from LDart2 to the side; with one dart it runs from LDart1.
            If udtStyle.NumFWaistDarts = 2 Then
                AddLineBP(LDart2, FSideWaist) 'waistline
            Else
                AddLineBP(LDart1, FSideWaist) 'waistline
            End If

            ' The hip curve passes through the rotated MidHip. A straight segment 1 + HipShape
            ' long then drops from the side hip, and a 1/4 notch marks the side hip point.
            AddArcBP(FSideWaist, MidHip, FSideHip)  'Hip curve
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)   ' front Side
            dpP0.X = FSideHip.X + 0.25
            dpP0.Y = FSideHip.Y
            DrawNotch(FSideHip, dpP0)

            ' Front crotch curve through the block's mid-hip and mid-crotch points; with the
            ' straight center front from the waist to FMidHip it gives gdFCrotchLength.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)    '<- Front Crotchline
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' The leg line curves from the crotch point to ShortsInseam, its middle point 1/4
            ' above ShortsInseam.
            dpP1.X = ShortsInseam.X
            dpP1.Y = ShortsInseam.Y + 0.25
            AddArcBP(FCrotchPt, dpP1, ShortsInseam) ' ShortsSS Fwd Crotchline

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, ShortsSS)

            ' The upper piece ends at the split line from ShortsSS to ShortsInseam, and that
            ' line's length is stored as gdFHemline.
            DrawHemline(ShortsSS, ShortsInseam)
            gdFHemline = LINELENGTH(ShortsSS, ShortsInseam)  'Get Front Pant Length 

            ' Grainline X uses the unrotated side hip plus FGrain, so the upper and lower
            ' grainlines line up across the split.
            dpP0.X = OldFSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = OldFSideHip.X + FGrain
            dpP1.Y = ShortsSS.Y + 2
            DrawGrainline(dpP0, dpP1) '<- Grainline

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            'Draw Front Pant Hemline
            udtSetting.HemWidth = 2
            DrawPantsFrontHemline(ShortsSS, dpP0, FSideWaist, ShortsInseam, FCrotchExt, FCrotchPt)

            If udtSetting.SeamAll > 0 Then
                AddSeams(cFrontLayer, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, cFrontLayer)

            'Draw the Lower Front Pants Pattern
            gActiveCAD.SetLayer(-1, cSFrontLayer)
            ' The Lower Front piece goes on its own layer: split line, side seam down to Ss, hem,
            ' and inseam back up to ShortsInseam. The layer is then shifted by (0, -10).
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(ShortsSS, ShortsInseam)
            AddLineBP(ShortsSS, Ss)
            DrawHemline(Ss, Inseam)
            AddLineBP(Inseam, ShortsInseam)

            dpP0.X = OldFSideHip.X + FGrain
            dpP0.Y = ShortsSS.Y - 2
            dpP1.X = OldFSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = ShortsSS.Y - 2
            gsPieceName = "Lower Front"
            DrawText(dpP0, cSFrontLayer)

            ' With an allowance set, the lower piece's hem is drawn from the real hem points Ss
            ' and Inseam before AddSeams runs on its layer.
            If udtSetting.SeamAll > 0 Then
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
                AddSeams(cSFrontLayer, colLSFront, True)
            End If
            dpP0.X = 0
            dpP0.Y = -10
            SeparatePieces(cSFrontLayer, dpP0)

        Catch ex As Exception
            ' Handle the exception here
            Dim sCurrentName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of HikingPants with the same 8-unit split. It has no Try block, so errors
    ''' reach the caller. It calls GetPantDimensions again rather than reusing the front's points,
    ''' several of which HikingPants moved.
    ''' </summary>
    Friend Sub HikingPantsBack()
        'Draw The back pants pattern
        gActiveCAD.SetLayer(-1, cBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' SlackBackPantLength replaces Ss and Inseam with the back hem points.
        SlackBackPantLength(Ss, Inseam)

        ' LWaist 4 draws no dart: a straight waist, or, with WildCut, a straight waist drawn after
        ' center back and the side waist are swung about the side hip by -gdWildCutAngle. Other
        ' LWaist values choose by NumBWaistDarts, and a count outside 0 to 3 draws no waist here.
        Select Case udtStyle.LWaist
            Case 4
                If Not udtStyle.WildCut Then
                    AddLineBP(CbWaistPt, BSideWaist)
                    gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Else
                    dAngle = DEG2RAD(gdWildCutAngle)
                    LegLength = LINELENGTH(BSideHip, CbWaistPt)
                    LinePt(BSideHip, CbWaistPt, LegLength, -(dAngle), CbWaistPt)
                    LegLength = LINELENGTH(BSideHip, BSideWaist)
                    LinePt(BSideHip, BSideWaist, LegLength, -(dAngle), BSideWaist)
                    AddLineBP(CbWaistPt, BSideWaist)
                    gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End If
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 0
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    Case 1
                        If Not udtStyle.WildCut Then
                            DrawOneBackPantDart()
                        Else
                            DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        End If
                    Case 2
                        If Not udtStyle.WildCut Then
                            DrawTwoBackPantDarts()
                        Else
                            DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        End If
                    Case 3
                        If Not udtStyle.WildCut Then
                            DrawThreeBackPantDarts(BSideWaist)
                        Else
                            DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        End If
                End Select
        End Select

        ' Same split construction as the front, except that the inseam reference line starts at
        ' the back crotch point itself.
        Distance = 8
        dpP0.X = BSideHip.X
        dpP0.Y = BCrotchPt.Y
        Locate(dpP0, Ss, Distance, ShortsSS)
        dpP2.X = ShortsSS.X + 1
        dpP2.Y = ShortsSS.Y
        FindInt(BCrotchPt, Inseam, ShortsSS, dpP2, ShortsInseam)

        ' WildCut keeps a straight side from waist to hip; otherwise the hip curve bows through a
        ' point 1/4 above the side hip.
        If udtStyle.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
        End If

        ' The back notch points toward -X, the opposite way from the front's.
        dpP1.X = BSideHip.X - 0.25
        dpP1.Y = BSideHip.Y
        DrawNotch(BSideHip, dpP1)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        ' Back grainline BGrain left of the side hip, running from hip level to 2 above the split.
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = ShortsSS.Y + 2
        DrawGrainline(dpP0, dpP1) '<- Grainline

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)    '<- Back Crotchline
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)
        ' gdBCrotchLength is the straight center back from the waist to BMidHip plus the crotch
        ' arc.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength


        ' On the back, the leg line is straight from the crotch point to ShortsInseam rather than
        ' curved as on the front.
        AddLineBP(BCrotchPt, ShortsInseam)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(dpP1, ShortsSS)

        DrawHemline(ShortsInseam, ShortsSS)
        ' The split line length is stored as gdBHemline, measured the same way as gdFHemline.
        gdBHemline = LINELENGTH(ShortsSS, ShortsInseam)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        udtSetting.HemWidth = 2
        DrawPantsBackHemline(ShortsSS, ShortsInseam, dpP0, BSideWaist)

        If udtSetting.SeamAll > 0 Then
            AddSeams(cBackLayer, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, cBackLayer)

        ' The Lower Back piece is drawn on cSBackLayer from the split line down to the back hem
        ' points.
        gActiveCAD.SetLayer(-1, cSBackLayer)
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(ShortsSS, ShortsInseam)
        AddLineBP(ShortsSS, Ss)
        AddLineBP(ShortsInseam, Inseam)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = Ss.Y + 2
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = ShortsSS.Y - 2
        DrawGrainline(dpP0, dpP1)
        DrawHemline(Inseam, Ss)

        If udtSetting.SeamAll > 0 Then
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            AddSeams(cSBackLayer, colLSBack, True)
        End If

        dpP0.X = ShortsSS.X - 4
        dpP0.Y = ShortsSS.Y - 2
        gsPieceName = "Lower Back"
        DrawText(dpP0, cSBackLayer)

        ' Both back layers move 5 left, and the lower one also moves 10 down so that it sits below
        ' the upper one.
        dpP0.X = -5
        dpP0.Y = -10
        SeparatePieces(cSBackLayer, dpP0)
        dpP0.X = -5
        dpP0.Y = 0
        SeparatePieces(cBackLayer, dpP0)
    End Sub

    ''' <summary>
    ''' The briefs front reuses the block but widens the side waist in place of a dart and cuts the
    ''' leg near the crotch. The local dpP0, dpP1, Inseam and LegLength shadow the module fields, so
    ''' the module's copies are left untouched.
    ''' </summary>
    Friend Sub Briefs()
        Try
            'Draw The front pants pattern
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' FHip is not an argument to GetPantDimensions and is not set here, so it carries the
            ' value from the last routine in this module that assigned it. For example, FHip 11.25
            ' and gdFCrotch 0.2 give 1.75.
            FCrotchExt = FHip * gdFCrotch - 0.5
            FGrain = (FHip + FCrotchExt) / 2 ' redraw the grain line
            ' Adding FDart to the side waist X moves the dart width into the side seam, and no
            ' dart is drawn.
            FSideWaist.X = FSideWaist.X + FDart

            Dim dpP0, dpP1, SideSeamPt, Inseam As New Point2d
            ' Leg opening: the inseam point is 2 in from and 3 below the crotch point, and the
            ' side seam ends 1/2 past the side hip at crotch height.
            Inseam.X = FCrotchPt.X - 2
            Inseam.Y = FCrotchPt.Y - 3
            SideSeamPt.X = FSideHip.X + 0.5
            SideSeamPt.Y = FCrotchPt.Y

            gActiveCAD.SetLayer(-1, cFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            AddLineBP(CfWaistPt, FSideWaist) 'waistline
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)  'Hip curve

            ' The side drops 1 + HipShape straight below the hip, then runs straight to the side
            ' seam end at crotch height.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)   ' front Side

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, SideSeamPt)

            ' The grainline is fixed 3 in from the side hip, from 2 below the waist to 1 above the
            ' leg point.
            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 2
            dpP1.X = FSideHip.X + 3
            dpP1.Y = SideSeamPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)    '<- Front Crotchline
            Dim LegLength As Double
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength


            ' The leg line curves from Inseam up to the crotch point through a point 1/2 in from
            ' and 1/4 below it.
            dpP1.X = FCrotchPt.X - 0.5
            dpP1.Y = FCrotchPt.Y - 0.25
            AddArcBP(Inseam, dpP1, FCrotchPt) ' front leg line

            ' This arc joins SideSeamPt to Inseam along the leg opening, bowing 1/4 past the side
            ' point.
            dpP1.X = SideSeamPt.X + 0.25
            dpP1.Y = SideSeamPt.Y
            AddArcBP(SideSeamPt, dpP1, Inseam) ' Inseam

            If udtSetting.SeamAll > 0 Then
                AddSeams(cFrontLayer, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, cFrontLayer)

        Catch ex As Exception
            ' Handle the exception here
            Dim sCurrentName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Briefs back with no Try block. Unlike Briefs it writes the module-level Inseam and Ss. BDart
    ''' is fixed at 1/2 before the dart routines are called.
    ''' </summary>
    Friend Sub BriefsBack()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' FHip and BHip are not set here, so they carry over from earlier routines. BGrain is the
        ' average of FHip and FHip scaled by gdFCrotch.
        FCrotchExt = FHip * gdFCrotch - 0.5
        BCrotchExt = BHip * gdBCrotch
        BGrain = (FHip + (FHip * gdFCrotch)) / 2
        BDart = 0.5

        ' Inseam sits 2 to the right of and 3 below the back crotch point; the side seam end sits
        ' 1/2 left of the side hip at the front crotch height.
        Inseam.X = BCrotchPt.X + 2
        Inseam.Y = BCrotchPt.Y - 3
        Ss.X = BSideHip.X - 0.5
        Ss.Y = FCrotchPt.Y

        gActiveCAD.SetLayer(-1, cBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        ' LWaist 4 again means no dart. With WildCut the waist corners swing about BSideHip and
        ' the side is straight. Without it the side curve runs from hip to waist, the reverse of
        ' the direction drawn in the dart branch.
        If udtStyle.LWaist = 4 Then
            If udtStyle.WildCut Then
                dAngle = DEG2RAD(gdWildCutAngle)
                LegLength = LINELENGTH(BSideHip, CbWaistPt)
                LinePt(BSideHip, CbWaistPt, LegLength, -(dAngle), CbWaistPt)
                LegLength = LINELENGTH(BSideHip, BSideWaist)
                LinePt(BSideHip, BSideWaist, LegLength, -(dAngle), BSideWaist)
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

                AddLineBP(BSideWaist, BSideHip)
            Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideHip, dpP1, BSideWaist)
            End If
        Else
            ' Draw the Dart on the Back Pants Pattern
            If Not udtStyle.WildCut Then
                DrawOneBackPantDart()
            Else
                DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
            End If

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
        End If

        AddLineBP(BSideHip, Ss)

        dpP0.X = BSideHip.X - 3
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3
        dpP1.Y = Ss.Y + 1
        DrawGrainline(dpP0, dpP1)

        ' The back leg line curves from the crotch point to Inseam; the back side seam then curves
        ' from Inseam to Ss, bowing 1/2 left of Ss.
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, Inseam)   ' Back Leg line

        dpP1.X = Ss.X - 0.5
        dpP1.Y = Ss.Y
        AddArcBP(Inseam, dpP1, Ss)   ' Back side seam

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)    '<- Back Crotchline
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtSetting.SeamAll > 0 Then
            AddSeams(cBackLayer, colLBack, True)
        End If

        ' The back label's Y comes from CfWaistPt, 2 below the front waist height.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, cBackLayer)
        dpP0.X = -3
        dpP0.Y = 0
        SeparatePieces(cBackLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Front briefs with an elastic casing. The waist is a level marking at FSideWaist.Y from X = 0
    ''' to straight above the side hip, so the side seam is vertical. CfWaistPt.X is forced to 0 so
    ''' the center front line starts at X = 0.
    ''' </summary>
    Friend Sub ElasticBriefs()
        Try
            'Draw The front pants pattern
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            CfWaistPt.X = 0
            FCrotchExt = FHip * gdFCrotch - 0.5
            FGrain = (FHip + FCrotchExt) / 2 ' redraw the grain line

            ' These locals shadow the module fields; SideSeamPt sits directly below the side hip,
            ' without the 1/2 offset used in Briefs.
            Dim Inseam, SideSeamPt As New Point2d
            Inseam.X = FCrotchPt.X - 2
            Inseam.Y = FCrotchPt.Y - 3
            SideSeamPt.X = FSideHip.X
            SideSeamPt.Y = FCrotchPt.Y

            gActiveCAD.SetLayer(-1, cFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideWaist.Y
            DrawMarkings(dpP0, dpP1)
            dpP0.X = FSideHip.X
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, SideSeamPt)

            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 2
            dpP1.X = FSideHip.X + 3
            dpP1.Y = SideSeamPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP1.X = FCrotchPt.X - 0.5
            dpP1.Y = FCrotchPt.Y - 0.25
            AddArcBP(Inseam, dpP1, FCrotchPt) ' front leg line

            dpP1.X = SideSeamPt.X + 0.25
            dpP1.Y = SideSeamPt.Y
            AddArcBP(SideSeamPt, dpP1, Inseam) ' Inseam

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)    '<- Front Crotchline
            Dim LegLength As Double
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtSetting.SeamAll > 0 Then
                Dim ElasticAllow As Double
                ElasticAllow = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll + 0.125
                dpP0.X = udtSetting.SeamAll
                dpP0.Y = FSideWaist.Y + ElasticAllow
                dpP1.X = FSideHip.X - udtSetting.SeamAll
                dpP1.Y = FSideWaist.Y + ElasticAllow
                DrawMarkings(dpP0, dpP1)
                dpP0.X = FSideHip.X - udtSetting.SeamAll
                dpP0.Y = FSideWaist.Y + ElasticAllow
                dpP1.X = FSideHip.X - udtSetting.SeamAll
                dpP1.Y = FSideWaist.Y
                DrawMarkings(dpP0, dpP1)
                dpP0.X = udtSetting.SeamAll
                dpP0.Y = FSideWaist.Y
                dpP1.X = udtSetting.SeamAll
                dpP1.Y = FSideWaist.Y + ElasticAllow
                DrawMarkings(dpP0, dpP1)
                AddSeams(cFrontLayer, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, cFrontLayer)
        Catch ex As Exception
            ' Handle the exception here
            Dim sCurrentName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The local FCrotchPt shadows the module field, so GetPantDimensions fills the local and the
    ''' module's FCrotchPt keeps its earlier value. There is no Try block here.
    ''' </summary>
    Friend Sub ElasticBriefsBack()
        Dim FCrotchPt, Inseam, SideSeamPt As New Point2d

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' As in BriefsBack, FHip and BHip carry over from earlier routines.
        FCrotchExt = FHip * gdFCrotch - 0.5
        BCrotchExt = BHip * gdBCrotch
        BGrain = (FHip + (FHip * gdFCrotch)) / 2
        BDart = 0.5

        Inseam.X = BCrotchPt.X + 2
        Inseam.Y = BCrotchPt.Y - 3
        SideSeamPt.X = BSideHip.X
        SideSeamPt.Y = FCrotchPt.Y

        gActiveCAD.SetLayer(-1, cBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        ' The back waist is a level marking from the center back X to straight above the side hip;
        ' the side then runs straight down.
        dpP0.X = CbWaistPt.X
        dpP0.Y = BSideWaist.Y
        dpP1.X = BSideHip.X
        dpP1.Y = BSideWaist.Y
        DrawMarkings(dpP0, dpP1)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, SideSeamPt)

        dpP0.X = BSideHip.X - 3
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3
        dpP1.Y = SideSeamPt.Y + 1
        DrawGrainline(dpP0, dpP1)

        ' The leg line's middle point is only 0.1 right of the crotch point, against 0.25 in
        ' BriefsBack.
        dpP1.X = BCrotchPt.X + 0.1
        dpP1.Y = BCrotchPt.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, Inseam)   ' Back Leg line

        dpP1.X = SideSeamPt.X - 0.5
        dpP1.Y = SideSeamPt.Y
        AddArcBP(Inseam, dpP1, SideSeamPt)   ' Back side seam

        Dim LegLength As Double
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)    '<- Back Crotchline
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' The casing marks match the front, but their end points are offset by SeamAll from center
        ' back and the side in the opposite X direction to the front's.
        If udtSetting.SeamAll > 0 Then
            Dim ElasticAllow As Double
            ElasticAllow = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll + 0.125
            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
            dpP0.Y = BSideWaist.Y + ElasticAllow
            dpP1.X = BSideHip.X + udtSetting.SeamAll
            dpP1.Y = BSideWaist.Y + ElasticAllow
            DrawMarkings(dpP0, dpP1)
            dpP0.X = BSideHip.X + udtSetting.SeamAll
            dpP0.Y = BSideWaist.Y + ElasticAllow
            dpP1.X = BSideHip.X + udtSetting.SeamAll
            dpP1.Y = BSideWaist.Y
            DrawMarkings(dpP0, dpP1)
            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
            dpP0.Y = BSideWaist.Y
            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
            dpP1.Y = BSideWaist.Y + ElasticAllow
            DrawMarkings(dpP0, dpP1)
            AddSeams(cBackLayer, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, cBackLayer)
        ' The back layer is shifted by (-6, 0).
        dpP0.X = -6
        dpP0.Y = 0
        SeparatePieces(cBackLayer, dpP0)
    End Sub

    ''' <summary>
    ''' Boxer shorts whose back is split into a back piece and a yoke on cYBackLayer. The crotch
    ''' allowance is a fixed 2, and the FCrotchExt and BCrotchExt adjustments from udtSetting are
    ''' not added.
    ''' </summary>
    Friend Sub BoxerShorts()
        Try
            Dim ShortLength, PLength, Lx, Bx, Ax, Ay As Double
            Dim Midpt, Midpt2 As New Point2d

            ' A finished length over 10 is replaced by 3. So 20 gives SideLength = 3 + 10 + 2 = 15
            ' with crotch depth 10, while 8 gives 20.
            If udtSetting.PantsFinLength > 10 Then
                ShortLength = 3
            Else
                ShortLength = udtSetting.PantsFinLength
            End If
            SideLength = ShortLength + gdCrotchDepth + 2
            Sideseam = SideLength
            CFront = SideLength
            CBack = SideLength

            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25
            FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25) / 4
            BCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25) / 2
            FWaist = FHip
            BWaist = BHip
            Crotch = gdCrotchDepth + 2
            FHem = (udtSetting.PantHemCir / 4)
            BHem = (udtSetting.PantHemCir / 4)

            Dim ElasticAllow As Double
            ' The casing height is twice the elastic width plus seam allowance plus 1/8, e.g. 2 +
            ' 0.5 + 0.125 = 2.625.
            ElasticAllow = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll + 0.125

            'Draw the Front Pattern
            gActiveCAD.SetLayer(-1, cFrontLayer)
            gActiveCAD.SetColor(-1, colLFront)

            ' The front waist stops 1/2 short of -FWaist. The side seam arc then runs down to
            ' -FHip, ending 1/2 above the hem through a point 3/4 above it.
            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = -FWaist + 0.5
            dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1) '<- Finished Waist Line

            dpP0.X = -FWaist + 0.5
            dpP0.Y = SideLength
            dpP1.X = -FHip
            dpP1.Y = 0.75
            dpP2.X = -FHip
            dpP2.Y = 0.5
            AddArcBP(dpP0, dpP1, dpP2)  'Side seam

            dpP0.X = -FHip + FHip / 2
            dpP0.Y = SideLength - 2
            dpP1.X = -FHip + FHip / 2
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1) '<- Grainline

            ' The bottom edge curves from the extension tip at Y = 0 up to the side corner at Y =
            ' 0.5.
            dpP0.X = FCrotchExt
            dpP0.Y = 0
            dpP1.X = -FHip + 0.25
            dpP1.Y = 0.5
            dpP2.X = -FHip
            dpP2.Y = 0.5
            AddArcBP(dpP0, dpP1, dpP2)  'bottom of ShortsSS

            ' Lx records the straight inseam height Sideseam - Crotch, which equals ShortLength
            ' (e.g. 3). The yoke later uses it to place its bottom.
            dpP0.X = FCrotchExt
            dpP0.Y = 0
            dpP1.X = FCrotchExt
            dpP1.Y = Sideseam - Crotch
            AddLineBP(dpP0, dpP1)   ' front crotch line
            Lx = LINELENGTH(dpP0, dpP1) ' Straight length
            ' The crotch curve's middle point is 1/4 inside the extension tip at crotch height.
            dpP0.X = 0
            dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = FCrotchExt - 0.25
            dpP1.Y = Sideseam - Crotch
            dpP2.X = FCrotchExt
            dpP2.Y = Sideseam - Crotch
            AddArcBP(dpP0, dpP1, dpP2)
            PLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            'Draw the Front Crotch Length Measurement
            dpP0.X = 0
            ' The center front runs from FCrotchExt above the crotch line up to the waist; its
            ' length plus the arc gives gdFCrotchLength.
            dpP0.Y = CFront - (Crotch - FCrotchExt)
            dpP1.X = 0
            dpP1.Y = CFront
            DrawCF(dpP0, dpP1)
            AddLineBP(dpP0, dpP1)
            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + PLength

            dpP0.X = 1.25
            dpP0.Y = CFront + 0.75 - (Crotch - FCrotchExt)
            dpP1.X = 1.25
            dpP1.Y = CFront
            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = 0
            dpP1.Y = CFront
            DrawMarkings(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - FCrotchExt)
            dpP1.X = 1.25
            dpP1.Y = CFront + 0.75 - (Crotch - FCrotchExt)


            ' The casing marks sit SeamAll beyond center front and beyond the narrowed side at
            ' -(FWaist - 0.5).
            dpP0.X = udtSetting.SeamAll
            dpP0.Y = CFront + ElasticAllow ' Front Waistband
            dpP1.X = -(FWaist - 0.5 + udtSetting.SeamAll) 'The Waist measurement is the getting a minimum of 1 inch to 2 inches as ease..
            dpP1.Y = SideLength + ElasticAllow
            DrawMarkings(dpP0, dpP1)

            dpP0.X = udtSetting.SeamAll
            dpP0.Y = CFront
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = CFront + ElasticAllow
            DrawMarkings(dpP0, dpP1) ' <- Front Center Waistband seam

            dpP0.X = -(FWaist - 0.5 + udtSetting.SeamAll)
            dpP0.Y = SideLength
            dpP1.X = -(FWaist - 0.5 + udtSetting.SeamAll)
            dpP1.Y = SideLength + ElasticAllow
            DrawMarkings(dpP0, dpP1) '<- Front SideSeam Waistband seam

            If udtSetting.SeamAll > 0 Then
                AddSeams(cFrontLayer, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CFront - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, cFrontLayer)

            'Draw the Back Pattern
            gActiveCAD.SetLayer(-1, cBackLayer)
            gActiveCAD.SetColor(-1, colLBack)

            ' The line from the back side waist toward (-gdBodyWidth, CBack) is drawn only for its
            ' first two thirds, ending at Midpt. For example, a 12-long line puts Midpt 8 from the
            ' side.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            dpP1.X = -FWaist - 0.5
            dpP1.Y = SideLength

            PLength = LINELENGTH(dpP0, dpP1)
            Locate(dpP1, dpP0, (PLength / 3) * 2, Midpt)
            DrawWaistline(Midpt, dpP1)  ' Back Waist Line

            dpP0.X = Midpt.X - udtSetting.SeamAll
            dpP0.Y = Midpt.Y + ElasticAllow
            dpP1.X = -(FWaist + 0.5 - udtSetting.SeamAll) 'The Waist measurement is the getting a minimum of 1 inch to 2 inches as ease..
            dpP1.Y = SideLength + ElasticAllow
            DrawMarkings(dpP0, dpP1)

            dpP0.X = Midpt.X - udtSetting.SeamAll
            dpP0.Y = Midpt.Y
            dpP1.X = Midpt.X - udtSetting.SeamAll
            dpP1.Y = Midpt.Y + ElasticAllow
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -(FWaist + 0.5 - udtSetting.SeamAll)
            dpP0.Y = SideLength
            dpP1.X = -(FWaist + 0.5 - udtSetting.SeamAll)
            dpP1.Y = SideLength + ElasticAllow
            DrawMarkings(dpP0, dpP1)


            ' The yoke seam runs straight from Midpt to HipDepth below the waist, shifted 0.75
            ' further left, and Bx keeps its length.
            dpP1.X = Midpt.X - 0.75
            dpP1.Y = CBack - udtSetting.HipDepth
            AddLineBP(Midpt, dpP1)
            FilledCircleMarking(Midpt)
            Bx = LINELENGTH(Midpt, dpP1)
            Locate(dpP1, Midpt, -0.25, P2)
            ' The back crotch vertical sits 1.25 beyond BCrotchExt and is drawn only up to its
            ' midpoint Midpt2. An arc then joins Midpt2 to the bottom of the yoke seam. Ax keeps
            ' the lower half's length, e.g. 1.5 for a crotch height of 3.
            dpP0.X = -(gdBodyWidth + BCrotchExt + 1.25)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth + BCrotchExt + 1.25)
            dpP1.Y = Sideseam - Crotch

            PLength = LINELENGTH(dpP0, dpP1)
            Locate(dpP0, dpP1, PLength / 2, Midpt2)
            AddLineBP(dpP0, Midpt2)
            Ax = LINELENGTH(dpP0, Midpt2)

            dpP2.X = Midpt.X - 0.75
            dpP2.Y = CBack - udtSetting.HipDepth
            P2.X = Midpt2.X + 0.25
            P2.Y = Midpt2.Y
            AddArcBP(Midpt2, P2, dpP2)
            FilledCircleMarking(Midpt2)
            Ay = LENGTHOFARC(Midpt2, P2, dpP2) + Bx


            ' The back grainline sits 2 left of -FHip.
            dpP0.X = -FHip - 2
            dpP0.Y = SideLength - 5
            dpP1.X = dpP0.X
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            ' The back side seam has the same shape as the front's but starts at -FWaist - 0.5, 1
            ' wider at the waist than the front's -FWaist + 0.5.
            dpP0.X = -FWaist - 0.5
            dpP0.Y = SideLength
            dpP1.X = -FHip
            dpP1.Y = 0.75
            dpP2.X = -FHip
            dpP2.Y = 0.5
            AddArcBP(dpP0, dpP1, dpP2)  'Side seam

            dpP0.X = -(gdBodyWidth + BCrotchExt + 1.25)
            dpP0.Y = 0
            dpP1.X = -FHip - 0.25
            dpP1.Y = 0.5
            dpP2.X = -FHip
            dpP2.Y = 0.5
            AddArcBP(dpP0, dpP1, dpP2)  'bottom of ShortsSS

            If udtSetting.SeamAll > 0 Then
                AddSeams(cBackLayer, colLBack, True)
            End If

            'Draw the button area
            gActiveCAD.SetLayer(-1, cYBackLayer)
            ' SideLength is raised by 2 in the module field, so the yoke top sits 2 higher and
            ' SideLength stays 2 larger after this routine. CbWaistPt is set halfway between
            ' -gdBodyWidth and -FHip at that height.
            gActiveCAD.SetColor(-1, colYBack)
            SideLength = SideLength + 2

            dpP0.X = -gdBodyWidth
            dpP0.Y = SideLength
            dpP1.X = -FHip
            dpP1.Y = SideLength
            PLength = LINELENGTH(dpP0, dpP1)
            Locate(dpP1, dpP0, PLength / 2, CbWaistPt)
            DrawWaistline(CbWaistPt, dpP1)

            dpP0.X = CbWaistPt.X
            dpP0.Y = CbWaistPt.Y + ElasticAllow
            dpP1.X = -FHip + udtSetting.SeamAll
            dpP1.Y = SideLength + ElasticAllow
            DrawMarkings(dpP0, dpP1)

            dpP0.X = CbWaistPt.X
            dpP0.Y = CbWaistPt.Y
            dpP1.X = CbWaistPt.X
            dpP1.Y = CbWaistPt.Y + ElasticAllow
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -(FHip - udtSetting.SeamAll)
            dpP0.Y = SideLength
            dpP1.X = -(FHip - udtSetting.SeamAll)
            dpP1.Y = SideLength + ElasticAllow
            DrawMarkings(dpP0, dpP1) '<- Back SideSeam Waistband seam

            ' The yoke's center back runs down to Y = -1.5 and is marked to be placed on the fold;
            ' the short CB mark extends SeamAll below it.
            dpP0.X = CbWaistPt.X
            dpP0.Y = -1.5
            dpP1.X = CbWaistPt.X
            dpP1.Y = -(1.5 + udtSetting.SeamAll)
            DrawCB(dpP0, dpP1)

            dpP1.X = CbWaistPt.X + 0.5
            dpP1.Y = 1.5
            DrawPlaceOnFoldText(dpP1)

            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -1.5
            dpP1.X = -(gdBodyWidth + BCrotchExt)
            dpP1.Y = Sideseam - Crotch
            PLength = LINELENGTH(dpP0, dpP1)
            ' The yoke bottom starts Lx - Ax to the right of center back, e.g. 3 - 1.5 = 1.5, so
            ' Lx and Ax must be set before this point. It then curves up to the side top at
            ' (-FHip, SideLength), with a filled circle at each end.
            dpP0.X = CbWaistPt.X + (Lx - Ax)
            dpP0.Y = -1.5
            dpP1.X = CbWaistPt.X
            dpP1.Y = -1.5
            AddLineBP(dpP0, dpP1) 'bottom of ShortsSS
            dpP0.X = CbWaistPt.X + (Lx - Ax)
            dpP0.Y = -1.5
            dpP1.X = dpP0.X + 0.15
            dpP1.Y = -1.25

            dpP2.X = -FHip
            dpP2.Y = SideLength
            AddArcBP(dpP0, dpP1, dpP2)
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP2)
            PLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP1.X = CbWaistPt.X
            dpP1.Y = -1.5
            DrawCB(CbWaistPt, dpP1)
            ' Here gdBCrotchLength is the yoke's center back from its top to Y = -1.5 plus the
            ' yoke bottom arc.
            gdBCrotchLength = LINELENGTH(CbWaistPt, dpP1) + PLength

            If udtSetting.SeamAll > 0 Then
                AddSeams(cYBackLayer, colYBack, True)
            End If

            ' The Back label is placed on cBackLayer, 2 right of the yoke's center back X.
            dpP0.X = CbWaistPt.X + 2
            dpP0.Y = CFront - 2
            gsPieceName = "Back"
            DrawText(dpP0, cBackLayer)

            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(cBackLayer, dpP0)

            ' The yoke layer is shifted by -(gdBodyWidth + 3) in X.
            dpP0.X = -(gdBodyWidth + 3)
            dpP0.Y = 0
            SeparatePieces(cYBackLayer, dpP0)

        Catch ex As Exception
            ' Handle the exception here
            Dim sCurrentName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sCurrentName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the front side into a separate side panel PantPanelWidth wide, centered on -FWaist;
    ''' there is no Try block. For example, FWaist 11.25 and PantPanelWidth 4 put the front side at
    ''' -9.25 and the panel between -13.25 and -9.25.
    ''' </summary>
    Friend Sub PanelPants()
        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.ElasticWidth * 2)
        CFront = SideLength
        CBack = SideLength
        Sideseam = SideLength

        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25
        FWaist = FHip
        BWaist = BHip

        ' Here the front crotch extension is half the front hip quarter rather than a quarter,
        ' e.g. 5.625 for a quarter of 11.25.
        FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25) / 2 + udtSetting.FCrotchExt
        BCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 - 0.25) / 2 + udtSetting.BCrotchExt
        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        Dim ElasticAllow As Double
        Select Case giGarmentType
            Case modGlobals.GarmentType.Briefs
                ElasticAllow = udtSetting.SeamAll
            Case Else
                ElasticAllow = udtSetting.ElasticWidth * 2
        End Select

        'Draw the Front Pattern
        gActiveCAD.SetLayer(-1, cFrontLayer)
        gActiveCAD.SetColor(-1, colLFront)
        dpP0.X = 0
        dpP0.Y = CFront + ElasticAllow
        dpP1.X = -(FWaist) + (udtSetting.PantPanelWidth / 2) 'The Waist measurement is the getting a minimum of 1 inch to 2 inches as ease..
        dpP1.Y = SideLength + ElasticAllow
        AddLineBP(dpP0, dpP1) '<- Front Waistband

        dpP0.X = 0
        dpP0.Y = CFront + ElasticAllow
        dpP1.X = 0
        dpP1.Y = CFront
        AddLineBP(dpP0, dpP1) '<- Front Center Waistband seam

        dpP0.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP0.Y = CFront + ElasticAllow
        dpP1.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP1.Y = CFront
        AddLineBP(dpP0, dpP1) '<- Front SideSeam Waistband seam

        dpP0.X = 0
        dpP0.Y = CFront
        dpP1.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP1.Y = SideLength
        DrawMarkings(dpP0, dpP1) '<- Finished Waist Line

        dpP0.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP0.Y = SideLength
        dpP1.X = -(FHip) + (udtSetting.PantPanelWidth / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The front grainline sits 2 inside the panel seam.
        dpP0.X = -(FWaist - (udtSetting.PantPanelWidth / 2) - 2)
        dpP0.Y = SideLength - 2
        dpP1.X = -(FWaist - (udtSetting.PantPanelWidth / 2) - 2)
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1) '<- Grainline

        dpP0.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP0.Y = 0
        dpP1.X = FCrotchExt
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = FCrotchExt
        dpP0.Y = 0
        dpP1.X = FCrotchExt
        dpP1.Y = Sideseam - Crotch  'Zero's out the crotchline but uses the short
        AddLineBP(dpP0, dpP1)

        'Draw the Front Crotch Length Measurement
        dpP0.X = 0
        dpP0.Y = Sideseam - Crotch + FCrotchExt
        dpP1.X = FCrotchExt / 4
        dpP1.Y = Sideseam - Crotch + FCrotchExt / 4
        dpP2.X = FCrotchExt
        dpP2.Y = Sideseam - Crotch
        AddArcBP(dpP0, dpP1, dpP2)
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = Sideseam - Crotch + FCrotchExt
        dpP1.X = 0
        dpP1.Y = CFront
        AddLineBP(dpP0, dpP1)
        gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

        dpP0.X = -4 'Front Waist 4 inch to the left
        dpP0.Y = CFront - 2
        gsPieceName = "Front"
        DrawStyleText(dpP0, cFrontLayer)

        'Draw The front Side Panel of the pants pattern
        gActiveCAD.SetLayer(-1, cSBackLayer)
        ' The side panel is drawn on cSBackLayer. Its inner edge repeats the front's side edge
        ' from (-FWaist + w/2, SideLength) to (-FHip + w/2, 0), which is vertical because FWaist
        ' equals FHip.
        gActiveCAD.SetColor(-1, colLSBack)
        dpP0.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP0.Y = CFront + ElasticAllow
        dpP1.X = -(FWaist) - (udtSetting.PantPanelWidth / 2)
        dpP1.Y = SideLength + ElasticAllow
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP0.Y = CFront + ElasticAllow
        dpP1.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP1.Y = CFront
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FWaist) - (udtSetting.PantPanelWidth / 2)
        dpP0.Y = SideLength + ElasticAllow
        dpP1.X = -(FWaist) - (udtSetting.PantPanelWidth / 2)
        dpP1.Y = SideLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP0.Y = CFront
        dpP1.X = -(FWaist) - (udtSetting.PantPanelWidth / 2)
        dpP1.Y = SideLength
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP0.Y = SideLength
        dpP1.X = -(FHip) + (udtSetting.PantPanelWidth / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FWaist) - (udtSetting.PantPanelWidth / 2)
        dpP0.Y = 0
        dpP1.X = -(FWaist) + (udtSetting.PantPanelWidth / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FWaist) - (udtSetting.PantPanelWidth / 2)
        dpP0.Y = 0
        dpP1.X = -(FWaist) - (udtSetting.PantPanelWidth / 2)
        dpP1.Y = SideLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(FWaist + (udtSetting.PantPanelWidth / 2) - 1)
        dpP0.Y = CFront - 2
        gsPieceName = "Side Panel"
        DrawText(dpP0, cSBackLayer)

        'Draw the Back Pattern
        gActiveCAD.SetLayer(-1, cBackLayer)
        gActiveCAD.SetColor(-1, colLBack)

        ' The back side edge moves in by half the panel width, to -(gdBodyWidth - (BHip - w/2)).
        dpP0.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2)))
        dpP0.Y = SideLength + ElasticAllow 'Draw the body line
        dpP1.X = -gdBodyWidth
        dpP1.Y = SideLength + ElasticAllow
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2)))
        dpP0.Y = SideLength + ElasticAllow
        dpP1.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2)))
        dpP1.Y = SideLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = SideLength + ElasticAllow
        dpP1.X = -gdBodyWidth
        dpP1.Y = SideLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + BCrotchExt)
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = Sideseam - Crotch 'Zero's out the crotchline but uses the short
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + BCrotchExt)
        dpP0.Y = Sideseam - Crotch
        dpP1.X = -(gdBodyWidth + BCrotchExt) + 0.25
        dpP1.Y = Sideseam - Crotch
        dpP2.X = -gdBodyWidth
        dpP2.Y = CBack - udtSetting.HipDepth
        AddArcBP(dpP0, dpP1, dpP2)

        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CBack - udtSetting.HipDepth
        dpP1.X = -gdBodyWidth
        dpP1.Y = CBack
        AddLineBP(dpP0, dpP1)
        gdBCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

        dpP0.X = -gdBodyWidth
        dpP0.Y = CBack
        dpP1.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2)))
        dpP1.Y = SideLength
        DrawMarkings(dpP0, dpP1)

        ' The back grainline sits 2 inside that narrowed side edge.
        dpP0.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2) - 2))
        dpP0.Y = SideLength - 5
        dpP1.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2) - 2))
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2)))
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2)))
        dpP1.Y = SideLength
        AddLineBP(dpP0, dpP1) '<- Center Back marking

        dpP0.X = -(gdBodyWidth - (BHip - (udtSetting.PantPanelWidth / 2)))
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)   ' Bottom Back Crotchline marking

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CFront - 2
        gsPieceName = "Back"
        DrawText(dpP0, cBackLayer)

        ' Seams for all three layers are added only after every piece is drawn, and only with an
        ' allowance set.
        If udtSetting.SeamAll > 0 Then
            AddSeams(cFrontLayer, colLFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(cBackLayer, colLBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(cSBackLayer, colLSBack, True)
        End If

        ' The back layer moves 12 left and the side panel 5 left, while the front stays in place.
        dpP0.X = -12
        dpP0.Y = 0
        SeparatePieces(cBackLayer, dpP0)

        dpP0.X = -5
        dpP0.Y = 0
        SeparatePieces(cSBackLayer, dpP0)

    End Sub
#End Region


End Module
