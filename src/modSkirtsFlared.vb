Imports CADEngineCameo.Objects
Imports CADEngineCameo.Objects.Core
Imports DevExpress.Utils
Imports cyneRia.modEnumerations
Imports cyneRia.modLayerConstants
Imports cyneRia.modStructures

Partial Module modSkirtsFlared

#Region " Declarations "

    ''' <summary>
    ''' Module-level state shared by every drafting routine here. Values persist between calls, so
    ''' each routine must set a point before reading it.
    ''' </summary>
    Private dSideHemLength As Double
    Private dCenterHemLength As Double
    Private HipCurveLength As Double
    Private Gathers As Double
    Private FWaist As Double
    Private BWaist As Double
    Private BCwd As Double
    Private BDart As Double
    Private FDart As Double
    Private LegLength As Double
    Private dAngle As Double
    Private FCwd As Double
    Private colLayerColor As Color
    Private iLayerNum As Integer = -1

    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private LeftBot As Point2d
    Private RDart3 As Point2d
    Private LDart3 As Point2d
    Private SideFrontHem As Point2d
    Private SideBackHem As Point2d
    Private FCenterHem As Point2d
    Private FPanelHem As Point2d
    Private BCenterHem As Point2d
    Private BPanelHem As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private FSideWaist As Point2d
    Private CenterHem As Point2d
    Private Int1 As Point2d
    Private RDart1 As Point2d
    Private RDart2 As Point2d
    Private LDart1 As Point2d
    Private LDart2 As Point2d
    Private DartPt1 As Point2d
    Private DartPt2 As Point2d
    Private MidDart1 As Point2d

    Private FSidePivot As Point2d
    Private BSidePivot As Point2d

#End Region

#Region " Flared Darted Skirt Front "

    ''' <summary>
    ''' Drafts the front skirt in this order: sideseam by flare case, waist by darts, elastic or
    ''' waistband, then grainlines, hem, seams and label. Any error goes to GeneralError and drawing
    ''' stops there.
    ''' </summary>
    Friend Sub FlaredDartedSkirtFront()

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            ' Must run first, because every step below builds on these waist, hip, width and dart
            ' values.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            FMidHip.X = FSideHip.X
            ' The middle point 0.25 above the hip gives the three-point arc through waist and hip
            ' its curve. The same offset is rebuilt below wherever this arc is measured, so drawn
            ' and measured lengths agree.
            FMidHip.Y = FSideHip.Y + 0.25

            'Used to calculate hemline
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y

            'Finds the flare in radians from hip to hemline
            dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)

            ' Four cases on FlareDepth measured from the waist. Zero flares from the hip through
            ' CalcFrontFlaredSideseam. Less than HipDepth pivots on the hip curve. Equal pivots at
            ' the hip. Greater pivots on the straight seam below the hip.
            If udtSetting.FlareDepth = 0 Then

                CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, FSideHem, FWaist,
                  DartPt1, RDart1, LDart1)

                ' Draw the little circle marking at the hip level

                Select Case udtStyle.LClosure 'Corected 4/6/18

                    Case 21 'Zipper

                        'Added 5/3/2016
                        DrawMarkings(FSideWaist, FSideHip)

                        AddLineBP(FSideHip, FSideHem)

                        ' A zipper side skips the hip arc and marks waist to hip instead. The jump
                        ' keeps the hip-to-hem line from being drawn twice.
                        GoTo Mark

                End Select

                AddArcBP(FSideWaist, FMidHip, FSideHip)

                AddLineBP(FSideHip, FSideHem)

Mark:
                FilledRectangleMarking(FSideHip)

                ' Seated figures get the crotch tuck, drawn from center front waist to the hip
                ' point in every flare case.
                If udtMeas.SeatedFigure = True Then

                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

                End If

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25

                'Find the foot of the flared side
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FSidePivot)

                'Draws hip line to the flare beginning
                AddLineBP(FSideWaist, FSidePivot)

                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y

                dAngle = INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)

                LegLength = LINELENGTH(FSidePivot, dpP1)

                LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)

                'Locates the first part of the side hemline
                LegLength = LINELENGTH(FSideWaist, FSidePivot)

                ' Sets the pivot-to-hem run so that waist-to-pivot plus pivot-to-hem equals
                ' FinLength - SsDrop. For example, FinLength 25, SsDrop 0.5 and a 3 in
                ' waist-to-pivot leg give 21.5 in from the pivot, or 24.5 in overall.
                Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, FSideHem)

                AddLineBP(FSidePivot, FSideHem)

                ' FSideHip is moved onto the flared line, HipDepth - LegLength past the pivot
                ' (HipDepth 8 with a 5 in leg gives 3 in). The grainline, bias line and waistband
                ' below read this moved point, so this step must stay ahead of them.
                Locate(FSidePivot, FSideHem, udtSetting.HipDepth - LegLength, FSideHip)

                'Draw the little circle filled at the hip level
                FilledRectangleMarking(FSideHip)

                'Draw the crotch curve as a tuck
                'Lengthens/shortens the back crotch curve. the amount varies from no tuck to a large tuck
                If udtMeas.SeatedFigure = True Then

                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

                ' The pivot is the hip point itself, so the flare begins right at the hip.
                FSidePivot.X = FSideHip.X
                FSidePivot.Y = FSideHip.Y

                'Draw the little circle marking at the hip level

                Select Case udtStyle.LClosure 'Corrected 4/6/18

                    Case 21 'Zipper

                        DrawMarkings(FSideWaist, FSideHip)

                    Case Else


                        AddArcBP(FSideWaist, FMidHip, FSideHip)

                End Select

                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y

                dAngle = INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)

                LegLength = LINELENGTH(FSidePivot, dpP1)

                LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)

                'Locates the first part of the side hemline
                LegLength = LINELENGTH(FSideWaist, FSideHip)

                Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, FSideHem)

                AddLineBP(FSidePivot, FSideHem)

                FilledRectangleMarking(FSideHip)

                'Draw the crotch curve as a tuck
                'Lengthens/shortens the back crotch curve. the amount varies from no tuck to a large tuck
                If udtMeas.SeatedFigure = True Then

                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

                End If

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25

                'Draw a hip curve
                AddArcBP(FSideWaist, dpP1, FSideHip)

                'Find the foot of the flared sideseam
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FSidePivot)

                'Draws line to the flare beginning
                AddLineBP(FSideHip, FSidePivot)

                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y

                dAngle = INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)

                LegLength = LINELENGTH(FSidePivot, dpP1)

                LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25

                ' Waist-to-pivot here is the hip arc length plus the straight run, so the hem is
                ' placed from the whole seam length.
                LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip) + LINELENGTH(FSideHip, FSidePivot)

                Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, FSideHem)

                AddLineBP(FSidePivot, FSideHem)

                'Draw the little circle marking at the hip level
                FilledRectangleMarking(FSideHip)

                'Draw the crotch curve as a tuck
                'Lengthens/shortens the back crotch curve. the amount varies from no tuck to a large tuck
                If udtMeas.SeatedFigure = True Then

                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

                End If

            End If

            ' Only a zero flare depth draws the waist as one arc here. Otherwise the elastic or
            ' dart routines build the waist, and a dart count other than 1, 2 or 3 draws no darts.
            If udtSetting.FlareDepth = 0 Then

                dpP1.X = -0.25
                dpP1.Y = CfWaistPt.Y

                If udtStyle.LWaist = 11 Then 'Waistband

                    ' Lowers both waist points by the band width. CfWaistPt stays lowered for the
                    ' rest of this call, so the grainline and label below shift down with it.
                    CfWaistPt.Y = CfWaistPt.Y - udtSetting.WaistbandWidth
                    FSideWaist.Y = CfWaistPt.Y
                    DrawMarkings(CfWaistPt, FSideWaist)

                Else

                    AddArcBP(CfWaistPt, dpP1, FSideWaist)

                End If

                ' Recorded in both cases, including the waistband case where no arc is drawn.
                gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)

            Else

                Select Case udtStyle.LWaist

                    Case 8 'Elastic

                        DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                    Case Else

                        If udtStyle.NumFWaistDarts = 1 Then 'One dart

                            DrawOneFrontSkirtDart()

                        ElseIf udtStyle.NumFWaistDarts = 2 Then 'Two darts

                            DrawTwoFrontSkirtDarts()

                        ElseIf udtStyle.NumFWaistDarts = 3 Then 'Three darts

                            DrawThreeFrontSkirtDarts()

                        End If

                End Select

            End If

            'Draw the grainline on the skirt front
            dpP0.X = FSideHip.X / 2
            ' The grainline runs from 2 in below the waist down to Y = 2, halfway across the hip
            ' width.
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            'Draw bias line on front skirt
            dpP0.X = FSideHip.X / 2
            dpP0.Y = FSideHip.Y + 3
            dpP1.X = FSideHip.X / 2
            dpP1.Y = FSideHip.Y - 5
            ' The front bias line is drawn at -45° and the back at +45°, spanning from 3 in above
            ' to 5 in below the hip.
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            ' This point, 0.25 left of the center front hem, is the middle point of the hem curve
            ' and is reused to measure it.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            'Switched to this 6/27/20
            Select Case udtStyleText.SkirtWrapShape

                Case "Straight"

                    DrawHemlineCurve(FSideHem, dpP1, CfHem)

                Case "Diagonal", "Rounded", "Curved", "Scalloped"

                    AddArcBP(FSideHem, dpP1, CfHem)

            End Select

            ' Measured through the same three points as the drawn curve, plus the stored
            ' extension. It is set even when the wrap shape matches no case above and no hem is
            ' drawn.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            If udtStyle.LWaist = 11 Then 'Waistband

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25

                ' LeftBot lies WaistbandWidth down the hip arc from the side waist and gives the
                ' lower side corner of the faced waist.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)

                DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)

            End If

            If udtSetting.SeamAll > 0 Then

                If udtStyle.SkirtWrapShape = 1 Then 'Straight

                    DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)

                End If

                'Now add lines for seam allowance
                AddSeams(108, colLFront, True)

            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

#End Region

#Region " Flared Darted Skirt Back "

    ''' <summary>
    ''' Drafts the back skirt in the same order as the front, but without an error handler, so an
    ''' exception passes to the caller. It ends by laying out the back as a separate piece.
    ''' </summary>
    Friend Sub FlaredDartedSkirtBack()

        '******************************************************
        'DESCRIPTION: Finds part of the perimeter points in the
        '             back skirt (front of dress) and draws it
        '             to the screen.
        'ASSUMPTIONS: CMarg CHip CWaist have incoming values.
        'EFFECTS: Creates a "slim-line" pattern that
        'COMMENTS: Starts at CF hem point
        '******************************************************

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                           FWaist, BWaist, FDart, BDart)

        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        'Used to calculate hemline
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        'Flare point
        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth

        'Finds the flare in radians from hip to fin length
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

        If udtSetting.FlareDepth = 0 Then

            CalcBackFlaredSideseam(CbWaistPt, BSideWaist, BSideHip, BMidHip, BSideHem,
              BWaist, DartPt1, RDart1, LDart1)

            AddArcBP(BSideWaist, BMidHip, BSideHip)

            AddLineBP(BSideHip, BSideHem)

            FilledRectangleMarking(BSideHip)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            'Find the foot of the flared back side
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BSidePivot)

            AddLineBP(BSideWaist, BSidePivot)

            dpP1.X = BSidePivot.X
            dpP1.Y = BSideHem.Y

            dAngle = INCHtoRAD(BSidePivot, dpP1, udtSetting.HemFlare)

            LegLength = LINELENGTH(BSidePivot, dpP1)

            ' Rotates by +dAngle where the front rotates by -dAngle, so the back flare turns the
            ' opposite way from the front.
            LinePt(BSidePivot, dpP1, LegLength, dAngle, BSideHem)

            'Locates the first part of the side hemline
            LegLength = LINELENGTH(BSideWaist, BSidePivot)

            Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)

            AddLineBP(BSidePivot, BSideHem)

            ' Unlike the front, the hip mark goes to dpP0 and BSideHip keeps its unflared
            ' position, so the bias line and waistband below still use the original hip point.
            Locate(BSidePivot, BSideHem, udtSetting.HipDepth - LegLength, dpP0)

            'Draw the little circle marking at the hip level
            FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            'Find the foot of the flared back side
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BSidePivot)

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            'Draw the little circle marking at the hip level

            Select Case udtStyle.LClosure 'Corrected 4/6/18

                Case 21 'Zipper

                    'Added 5/3/2016
                    DrawMarkings(BSideWaist, BSideHip)

                    GoTo Mark

            End Select

            AddArcBP(BSideWaist, BMidHip, BSideHip)

Mark:
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y

            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)

            LegLength = LINELENGTH(BSideHip, dpP1)

            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)

            'Locates the first part of the side hemline
            LegLength = LINELENGTH(BSideWaist, BSideHip)

            Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)

            AddLineBP(BSideHip, BSideHem)

            'Draw the little circle marking at the hip level
            FilledRectangleMarking(BSideHip)

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            'Draw a hip curve
            AddArcBP(BSideWaist, dpP1, BSideHip)

            'Find the foot of the flared sideseam
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BSidePivot)

            'Draw from the foot of the flared side
            AddLineBP(BSideHip, BSidePivot)

            dpP1.X = BSidePivot.X
            dpP1.Y = BSideHem.Y

            dAngle = INCHtoRAD(BSidePivot, dpP1, udtSetting.HemFlare)

            LegLength = LINELENGTH(BSidePivot, dpP1)

            LinePt(BSidePivot, dpP1, LegLength, dAngle, BSideHem)

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            LegLength = LENGTHOFARC(BSideWaist, dpP1, BSideHip) + LINELENGTH(BSideHip, BSidePivot)

            Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)

            AddLineBP(BSidePivot, BSideHem)

            'Draw the little circle marking at the hip level
            FilledRectangleMarking(BSideHip)

        End If

        If udtSetting.FlareDepth = 0 Then

            dpP1.X = CbWaistPt.X + 0.25
            dpP1.Y = CbWaistPt.Y

            If udtStyle.LWaist = 11 Then 'Waistband

                BSideWaist.Y = CbWaistPt.Y
                DrawMarkings(CbWaistPt, BSideWaist)

            Else

                AddArcBP(CbWaistPt, dpP1, BSideWaist)

            End If

            gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)

        Else

            Select Case udtStyle.LWaist

                Case 8 'Elastic

                    DrawElasticBackSkirtDarts(BSideWaist)

                Case Else

                    Select Case udtStyle.NumBWaistDarts

                        Case 1 'One dart

                            DrawOneBackSkirtDart()

                        Case 2 'Two darts

                            DrawTwoBackSkirtDarts()

                        Case 3 'Three darts

                            DrawThreeBackSkirtDarts()

                    End Select

            End Select

        End If

        'Draw the grainline on the skirt back
        dpP0.X = CbWaistPt.X + 3
        dpP0.Y = CbWaistPt.Y - 2
        dpP1.X = CbWaistPt.X + 3
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        'Draw bias line on back skirt
        dpP0.X = CbWaistPt.X + 4
        dpP0.Y = BSideHip.Y + 3
        dpP1.X = CbWaistPt.X + 4
        dpP1.Y = BSideHip.Y - 5
        DrawBiasGrainline(dpP0, dpP1, gd45Angle)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y

        DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If udtStyle.LWaist = 11 Then 'Waistband

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)

            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)

        End If

        If udtSetting.SeamAll > 0 Then

            'Added 1/11/12
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)

            AddSeams(112, colLBack, True)

        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"

        DrawText(dpP0, 112)

        'Find the starting point for pieces as the separate patterns.
        GetSeparatePiecesBackOffset(dpP0)

        ' 112 identifies the back piece for seams, text and separation alike.
        SeparatePieces(112, dpP0)

    End Sub

#End Region

#Region " Flared Elastic Skirt Front "

    ''' <summary>
    ''' Drafts an undarted front. The side waist is swung out by the flare angle, and the whole
    ''' sideseam is one straight line from waist to hem.
    ''' </summary>
    Friend Sub FlaredElasticSkirtFront()

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'Dart points for skirt corset
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            'Use cfWaistPt
            '   -with waistline dart lengths, sideseam to hip to hemline.

            FSideWaist.X = FSideHip.X

            dpP1.X = 0
            dpP1.Y = 0

            ' The flare angle comes from HemFlare over the span from the center front waist to the
            ' origin, not from the hip as in the darted front.
            dAngle = INCHtoRAD(CfWaistPt, dpP1, udtSetting.HemFlare)

            LegLength = LINELENGTH(DartPt1, FSideWaist)

            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            AddLineBP(CfWaistPt, FSideWaist)

            ' The waist here is a straight line, so its length is a plain line length rather than
            ' an arc length.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            LegLength = LINELENGTH(FSideHip, FSideWaist)

            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

            ' With no pivot, the full seam length FinLength - SsDrop runs from the side waist, so
            ' 25 and 0.5 give 24.5 in.
            Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)

            Select Case udtStyle.LClosure 'Corrected 4/6/18

                Case 21 'Zipper

                    'Added 5/3/16
                    DrawMarkings(FSideWaist, FSideHip)

                    AddLineBP(FSideHip, FSideHem)

                    GoTo Mark

            End Select

            AddLineBP(FSideWaist, FSideHem)

Mark:
            ' The hip mark moves to HipDepth down the flared seam, and the grainline and bias line
            ' below use this point.
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)

            FilledRectangleMarking(FSideHip)

            ' The hem arc's middle point is fixed at (-0.25, 0) here instead of following CfHem.
            dpP1.X = -0.25
            dpP1.Y = 0

            Select Case udtStyleText.SkirtWrapShape

                Case "Straight"

                    DrawHemlineCurve(FSideHem, dpP1, CfHem)

                Case "Diagonal", "Rounded", "Curved", "Scalloped"

                    AddArcBP(FSideHem, dpP1, CfHem)

            End Select

            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            'Draw the grainline on the skirt front
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            'Draw bias line on front skirt
            dpP0.X = FSideHip.X / 2
            dpP0.Y = FSideHip.Y + 3
            dpP1.X = FSideHip.X / 2
            dpP1.Y = FSideHip.Y - 5
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            If udtSetting.SeamAll > 0 Then

                Select Case udtStyleText.SkirtWrapShape

                    Case "Straight"

                        DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)

                End Select

                'Now add lines for seam allowance
                AddSeams(108, colLFront, True)

            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

#End Region

End Module
