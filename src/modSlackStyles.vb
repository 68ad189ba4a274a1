' Draws the front and back pattern pieces for slacks into the active CAD document, each on its own
' layer and colour, from the shared style, setting and measurement records. Each routine first
' calls GetPantDimensions, the leg-length helper and the knee-line helper to fill the module-level
' points and sizes. Only after those calls does it draw the waist, side seam, crotch curve,
' grainline, hem and seam outlines, so that order must be kept. The module-level fields are
' scratch state that all three routines share and overwrite on every call. Measured lengths such
' as the waist, crotch and knee widths are written to global values.
Option Strict Off
Option Explicit On

Partial Module modSlackStyles
    ''' <summary>
    ''' Module-level scratch shared by SlacksFront, SlacksBack and PleatedSlacks. Nothing here is
    ''' reset between calls, so a value read before the current routine's helpers assign it still
    ''' holds what an earlier routine left.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim lLayer, EHandle As Long
    Dim P1, Ss, Inseam, InseamAtHem, gdpFInseam, gdpFInseamAtHem, gdpFSsAtHem As Point2d
    Dim LegLength, ArcLength As Double
    Dim SsAtKnee, InseamAtKnee As Point2d
    Dim CrotchInt, MidCrotch, FMidHip, BMidHip, FCrotchPt, DartPoint As Point2d
    Dim DartAngle As Double
    Dim P0, P2, P3, P4, P5 As Point2d
    Dim Int1 As Point2d
    Dim FCwd As Double
    Dim FSideHip, BSideHip, BMidSideHip As Point2d
    Dim FMidSideHip, FCenterHem, BCenterHem, YokeSideWaist, BackYokePt As Point2d
    Dim dYokeWidth As Double
    Dim FMidCrotch, BMidCrotch, CfWaistPt, BSideWaist, SsPivotPt, INPivotPt, LeftBot, RightBot, BCrotchPt As Point2d
    ''' <summary>
    ''' These lengths are passed to GetPantDimensions with the points and are read afterwards as the
    ''' front and back waist, grain offset, hem width, crotch extension and dart sizes.
    ''' </summary>
    Dim FWaist, BWaist, SDart, Sideseam, CFront, CBack, dAngle, FGrain, BGrain, FHem, BHem, FDart, BDart, FCrotchExt, BCrotchExt As Double
    Dim CbWaistPt, FSideWaist, LDart1, DartPt1, RDart1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3, dpP0, dpP1, dpP2 As Point2d
    ''' <summary>
    ''' Builds the front leg from the shared points. Any exception is reported through GeneralError
    ''' with this method's name, and whatever was already added to the layer stays drawn.
    ''' </summary>
    Friend Sub SlacksFront()
        Try
            ' Layer and colour are set before any geometry is added, and AddSeams at the end uses
            ' the same layer 108 and colour.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Sits 0.25 off the side hip on the same X and serves as the middle point of the
            ' waist-to-hip side arc. A side hip at (10, 20) gives (10, 20.25).
            FMidSideHip.X = FSideHip.X : FMidSideHip.Y = FSideHip.Y + 0.25
            ' Waist styles 3 and 10 get a casing and 8 gets elastic darts. Every other style is
            ' drawn by its front dart count.
            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)
                Case 8
                    DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            ' A seated figure with a positive CfDrop gets a waist of two arcs
                            ' meeting at the midpoint dpP0. Each arc's middle point lies 0.25
                            ' horizontally beyond its end, so a side waist at X 9 uses 9.25, and
                            ' the two arc lengths are summed into gdFWaistLength.
                            If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                                LocateMid(CfWaistPt, FSideWaist, dpP0) : dpP1.X = FSideWaist.X + 0.25 : dpP1.Y = FSideWaist.Y
                                AddArcBP(FSideWaist, dpP1, dpP0)
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                                dpP1.X = CfWaistPt.X - 0.25 : dpP1.Y = CfWaistPt.Y
                                AddArcBP(CfWaistPt, dpP1, dpP0) : gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If
                            ' Only reached with no front darts. The faced waist's lower edge sits
                            ' ElasticWidth down the side arc and down the centre front line toward
                            ' FMidHip.
                            If udtStyle.LWaist = 11 Then
                                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.ElasticWidth, LeftBot)
                                Locate(CfWaistPt, FMidHip, udtSetting.ElasticWidth, RightBot)
                                DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                            End If
                        ' A dart count other than 0 to 3 draws no front waist line in this
                        ' routine.
                        Case 1 : DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2 : DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3 : DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select
            ' WaistFit 3 gives a straight side from waist to hip, or markings instead of a line
            ' when the closure is 21. Any other fit curves through FMidSideHip.
            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.LClosure
                        Case 21 : DrawMarkings(FSideWaist, FSideHip)
                        Case Else : AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else : AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select
            ' Hip line marking at side-hip height. The front passes the centre X minus 2 as the
            ' third argument, and the back passes plus 2.
            dpP0.X = FMidHip.X : dpP0.Y = FSideHip.Y : gsPieceName = "Hip Line" : DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)
            dpP0.X = FSideHip.X : dpP0.Y = FCrotchPt.Y : gsPieceName = "Crotch Line"
            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            ' A short side segment drops 1 + HipShape from the side hip. A HipShape of 0.5 gives
            ' 1.5.
            FilledRectangleMarking(FSideHip) : dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape) : AddLineBP(FSideHip, dpP1)
            ' The knee line is drawn only when the finished length is greater than KneeDepth minus
            ' the crotch depth. With a knee depth of 23 and a crotch depth of 10, the length must
            ' exceed 13.
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee) : gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            ' A vertical grainline at FGrain to the side-hip side, running from hip height to Ss.Y
            ' + 2.
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y : dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1) : AddArcBP(FMidHip, FMidCrotch, FCrotchPt) : LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            Select Case udtStyle.LClosure
                Case 9 : DrawMarkings(CfWaistPt, FMidHip)
                Case Else : AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' Hem style 5 gets a rolled cuff chosen by leg style. Leg styles other than 1, 2 and 4
            ' get no cuff and no hemline here.
            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    Case 2 : dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape) : dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FCrotchPt.Y - FCrotchExt : RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4 : dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Select Case udtStyle.StyleName
                    Case "P1100-W", "P1100-M", "P1100-C"    'Do not need Hemline since it is a totally enclosing hem
                    Case Else : DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
                End Select
            End If
            ' Seated figures get both a crotch tuck and a front hip dart, after the outline is
            ' complete.
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)
            ' Seam allowances are added only when SeamAll is positive, after all the front
            ' outlines have been drawn.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            ' The label sits halfway from X 0 to the side hip, at LFDartLength + 1 below the
            ' centre-front waist Y.
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
            ' Garment type 5 moves the piece by minus the centre-front waist Y, plus 3 or 7 more
            ' for ULength 1 or 2. With CfWaistPt.Y at 40 and ULength 2, the offset Y is -47.
            ' gdSloperYOffset keeps the waist Y.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1 : dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2 : dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else : dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
                    End Select
                    SeparatePieces(108, dpP0) : gdSloperYOffset = CfWaistPt.Y
            End Select
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors SlacksFront on layer 112 using the back points. Grain and hem offsets are subtracted
    ''' from the side hip X, not added. There is no Try here, so exceptions pass to the caller.
    ''' </summary>
    Friend Sub SlacksBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        BMidSideHip.X = BSideHip.X : BMidSideHip.Y = BSideHip.Y + 0.25
        Select Case udtStyle.LWaist
            Case 3, 10 : DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 8
                ' WildCut styles use separate dart routines that also take the centre-back waist
                ' point.
                If Not udtStyle.WildCut Then DrawElasticPantBackDarts(BSideWaist) Else DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
            Case Else
                ' A back dart count of 0 or above 3 draws no back darts.
                Select Case udtStyle.NumBWaistDarts
                    Case 1 : If Not udtStyle.WildCut Then DrawOneBackPantDart() Else DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                    Case 2 : If Not udtStyle.WildCut Then DrawTwoBackPantDarts() Else DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                    Case 3 : If Not udtStyle.WildCut Then DrawThreeBackPantDarts(BSideWaist) Else DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                End Select
        End Select
        ' WildCut always uses a straight side from waist to hip, whatever WaistFit is.
        If udtStyle.WildCut Then
            Select Case udtStyle.LClosure
                Case 21 : DrawMarkings(BSideWaist, BSideHip)
                Case Else : AddLineBP(BSideWaist, BSideHip)
            End Select
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.LClosure
                        Case 21 : DrawMarkings(BSideWaist, BSideHip)
                        Case Else : AddLineBP(BSideWaist, BSideHip)
                    End Select
                Case Else : AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If
        dpP0.X = BMidHip.X : dpP0.Y = BSideHip.Y : gsPieceName = "Hip Line" : DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)
        dpP0.X = BSideHip.X : dpP0.Y = BCrotchPt.Y : gsPieceName = "Crotch Line"
        FilledRectangleMarking(BSideHip) : dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape) : AddLineBP(BSideHip, dpP1)
        ' The back grainline is set BGrain on the negative-X side of the side hip and ends at Ss.Y
        ' + 2, like the front.
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y : dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee) : gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt) : LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' The back crotch length is the straight centre-back length plus the crotch arc length
        ' just measured into LegLength.
        AddLineBP(BMidHip, CbWaistPt) : gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                ' The back cuff's first point lies HipDepth + 1 below the side waist, while the
                ' front measures 1 + HipShape below the side hip.
                Case 2 : dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) : dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y : RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            Select Case udtStyle.StyleName
                Case "P1100-W", "P1100-M", "P1100-C"    'Do not need Hemline since it is a totally enclosing hem
                Case Else : DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            End Select
        End If
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        ' The label is placed at X -(gdBodyWidth - 2), 4 below the centre-back waist.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                    ' Garment type 5 uses the same Y offsets as the front, but takes X from
                    ' gdSloperXOffset.
                    Case 1 : dpP0.X = gdSloperXOffset : dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2 : dpP0.X = gdSloperXOffset : dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else : dpP0.X = gdSloperXOffset : dpP0.Y = -CfWaistPt.Y
                End Select
            Case Else
                ' The back is moved beside the front by a pleat-width offset or by the front side
                ' hip X.
                If udtStyle.LDarts = 2 Then
                    ' With a pleat width of 1.5, the back shifts to X -7.5.
                    dpP0.X = -(udtSetting.PleatWidth + 6) : dpP0.Y = 0
                Else
                    'Change in X needed if the measurements change
                    dpP0.X = FSideHip.X : dpP0.Y = 0
                End If
        End Select
        SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a pleated front. The waist darts are rotated about pivots at Ss.Y under each dart
    ''' point, so each pleat opens by one shared angle, and the side seam swings by that angle once
    ''' per dart. DartEnd1 to DartEnd3 hold the rotated dart points.
    ''' </summary>
    Friend Sub PleatedSlacks()
        Dim MidSideHip, DartEnd1, DartEnd2, DartEnd3 As Point2d
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' The dart points are computed before the length and knee helpers, and they are
            ' rotated below before being drawn.
            CalcTwoFrontPantDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' The waist length is taken from FWaist rather than measured from the drawn lines.
            gdFWaistLength = FWaist
            Dim OrigSideHip As Point2d
            OrigSideHip.X = FSideHip.X : OrigSideHip.Y = FSideHip.Y
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee) : gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y : dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            ' hw is the first dart's width. The pivot lies directly under DartPt1 at Ss.Y.
            DrawGrainline(dpP0, dpP1) : Dim hw As Double = LINELENGTH(RDart1, LDart1) : DartPoint.X = DartPt1.X : DartPoint.Y = Ss.Y
            ' The angle comes from INCHtoRAD for the length PleatWidth minus hw about the pivot. A
            ' pleat width of 2 and a dart width of 0.75 give 1.25.
            DartAngle = INCHtoRAD(DartPt1, DartPoint, udtSetting.PleatWidth - hw)    'Hold half width constant
            ' LegLength is reused as the radius for each LinePt. LDart1 is overwritten with its
            ' rotated position, RDart1 stays put, and DartEnd1 is DartPt1 rotated.
            LegLength = LINELENGTH(DartPoint, LDart1) : LinePt(DartPoint, LDart1, LegLength, DartAngle, LDart1)
            LegLength = LINELENGTH(DartPoint, DartPt1) : LinePt(DartPoint, DartPt1, LegLength, DartAngle, DartEnd1)
            ' For the second dart the pivot moves under DartPt2. RDart2 turns by one angle and
            ' LDart2 by two, so both openings build up along the waist.
            If udtStyle.NumFWaistDarts = 2 Then 'Rotate the second set of darts
                DartPoint.X = DartPt2.X : DartPoint.Y = Ss.Y
                LegLength = LINELENGTH(DartPoint, RDart2) : LinePt(DartPoint, RDart2, LegLength, DartAngle, RDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2) : LinePt(DartPoint, DartPt2, LegLength, DartAngle, DartEnd2)
                LegLength = LINELENGTH(DartPoint, LDart2) : LinePt(DartPoint, LDart2, LegLength, DartAngle * 2, LDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2) : LinePt(DartPoint, DartPt2, LegLength, DartAngle * 2, DartEnd3)
            End If
            ' The side waist turns by DartAngle times the dart count about the last pivot used.
            ' With 2 darts and an angle of 0.05, it turns 0.1.
            LegLength = LINELENGTH(DartPoint, FSideWaist)
            LinePt(DartPoint, FSideWaist, LegLength, DartAngle * udtStyle.NumFWaistDarts, FSideWaist) 'Rotate the waist darts and side seam
            ' The arc's middle point is built from the unrotated side hip + 0.25, then rotated
            ' with the side hip.
            dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y + 0.25 : LegLength = LINELENGTH(DartPoint, dpP0)
            LinePt(DartPoint, dpP0, LegLength, DartAngle * udtStyle.NumFWaistDarts, MidSideHip)
            LegLength = LINELENGTH(DartPoint, FSideHip) : LinePt(DartPoint, FSideHip, LegLength, DartAngle * udtStyle.NumFWaistDarts, FSideHip)
            AddLineBP(CfWaistPt, RDart1) : FCwd = LINELENGTH(CfWaistPt, RDart1)
            ' FCwd is the centre-front-to-first-dart waist length. Each dart's top is drawn as a
            ' peak through its midpoint raised 0.125, with a centre leg down to the midpoint of
            ' its two rotated points.
            DrawDartLeg(RDart1, DartPt1) : DrawDartLeg(LDart1, DartEnd1) : P0 = LocateMid1(RDart1, LDart1) : P0.Y = P0.Y + 0.125
            AddLineBP(RDart1, P0) : AddLineBP(LDart1, P0) : LocateMid(DartPt1, DartEnd1, P1) : DrawDartLeg(P0, P1)
            If udtStyle.NumFWaistDarts = 2 Then
                DrawDartLeg(RDart2, DartEnd2) : DrawDartLeg(LDart2, DartEnd3)
                LocateMid(RDart2, LDart2, P0) : P0.Y = P0.Y + 0.125
                AddLineBP(RDart2, P0) : AddLineBP(LDart2, P0) : LocateMid(DartEnd2, DartEnd3, P1) : DrawDartLeg(P0, P1) : AddLineBP(LDart1, RDart2)
            End If
            ' The waist closes from the last dart's far edge to the rotated side waist, and then
            ' curves down to the rotated side hip.
            If udtStyle.NumFWaistDarts = 2 Then AddLineBP(LDart2, FSideWaist) Else AddLineBP(LDart1, FSideWaist)
            AddArcBP(FSideWaist, MidSideHip, FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape) : AddLineBP(FSideHip, dpP1)
            dpP0.X = FMidHip.X : dpP0.Y = FSideHip.Y : FilledRectangleMarking(FSideHip) : AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            Select Case udtStyle.LClosure
                Case 9 : DrawMarkings(CfWaistPt, FMidHip)
                Case Else : AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)
            DrawPleatedPantsFrontSSInseam(OrigSideHip, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' Here the cuff choice reads the hem style's text "Cuffs" rather than the numeric hem
            ' style.
            If udtStyleText.PantsHemline = "Cuffs" Then
                Select Case udtStyle.PantLegStyle
                    Case 2 : dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape) : dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
            End If
            ' The cut-on fly follows the marked centre-front edge, and seams come after every
            ' outline. The label sits 4 below the waist, halfway to the side hip.
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
End Module
