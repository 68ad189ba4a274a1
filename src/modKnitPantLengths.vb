''' <summary>
''' Computes and drafts the leg of knit pant pattern pieces. Two length methods place the hem-level
''' side-seam point Ss and the inseam point Inseam for the front and the back. Four drawing methods
''' then trace the side seam, crotch curve, inseam, hem and hem allowances from those points. The
''' front length method stores the side-seam length in gdPantSsLength, and the back length method
''' places its Ss at that same distance, so the front runs first. The back SS/inseam method likewise
''' adds gdFHemline, set by the front one, into gdRuffleLength. Branching follows
''' udtStyle.PantLegStyle and PantsHemline, with exceptions by giGarmentType and style name, and the
''' module-level points are scratch storage shared by all of them.
''' </summary>
Module modKnitPantLengths
    ''' <summary>
    ''' Module-level geometry shared by all six methods. The length methods pass these fields to
    ''' GetKnitPantDimensions and then read them. The drawing methods declare parameters with
    ''' several of the same names, and those parameters shadow these fields inside them.
    ''' </summary>
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    Private FCrotchPt As Point2d
    Private BCrotchPt As Point2d
    ''' <summary>
    ''' FHip and BHip are only passed to GetHip in the P1109-W branches of the length methods.
    ''' KnitDrawPantsBackSSInseam reads BHip for the Overalls line without setting it.
    ''' </summary>
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    ''' <summary>
    ''' DartAngle holds the CalcAngle result whose double is handed to LinePt at the hem corners.
    ''' dAngle holds the flare angle from INCHtoRAD.
    ''' </summary>
    Private DartAngle As Double
    Private dAngle As Double
    Private LegLength As Double
    ''' <summary>
    ''' The hem ends sit at the hip X plus the grain offset (front) or minus it (back), then half
    ''' the hem width to either side. In this module these fields get values only by being passed to
    ''' GetKnitPantDimensions in the length methods. The two hemline methods read them directly, so
    ''' they depend on a length method having run first.
    ''' </summary>
    Private FGrain As Double
    Private BGrain As Double
    Private FHem As Double
    Private BHem As Double
    Private FCrotchExt As Double
    Private BCrotchExt As Double
    ''' <summary>
    ''' Scratch points reused by every method. Each step overwrites them, and a step that reads one
    ''' without setting it gets whatever an earlier step left there.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d

    ''' <summary>
    ''' Places the front hem corners and writes them back through the ByRef Ss and Inseam. Inseam is
    ''' set along a line from the crotch extension, and Ss where a horizontal through Inseam meets
    ''' the side-seam line. Both X values are then snapped so the hem spans exactly FHem, centred on
    ''' FSideHip.X + FGrain. The method stores the side-seam length in gdPantSsLength for the back
    ''' method. A PantLegStyle outside 1 to 5 leaves both points and gdPantSsLength untouched.
    ''' </summary>
    Friend Sub KnitSlackFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        ' Every case below reads fields passed in this call, so the call must stay first; nothing
        ' else in the method assigns them before they are read.
        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip,
                        FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        Select Case udtStyle.PantLegStyle
            Case 2
                ' Inseam is placed PantsFinLength - FCrotchExt from the crotch-extension point,
                ' aimed at the side of the hem at Y = 0. That point is 0.75 in from FCrotchExt and
                ' FCrotchExt below FCrotchPt. For example, a length of 30 and an FCrotchExt of 2
                ' give a distance of 28.
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + (FHem / 2)
                dpP1.Y = 0
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)

                ' A point 20 to the left at the same Y makes a horizontal line through Inseam.
                ' FindInt crosses it with the side-seam line from P0 (hip depth plus 1, shifted by
                ' SsDrop) toward Y = 0, so Ss comes out level with Inseam.
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y

                P0.X = FSideHip.X
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - (FHem / 2)
                P1.Y = 0
                FindInt(Inseam, P2, P0, P1, Ss)

                ' Only the Y values from Locate and FindInt survive; the X values are replaced so
                ' the hem is exactly FHem wide. For example, FSideHip.X -10, FGrain 5 and FHem 8
                ' give Inseam.X -1 and Ss.X -9.
                Inseam.X = FSideHip.X + FGrain + (FHem / 2)
                Ss.X = FSideHip.X + FGrain - (FHem / 2)

                ' For P1109-W the side hip and waist X move outward by half FHip and keep the
                ' negative sign: -10 with FHip 4 becomes -12. P0 was set before this, so the
                ' stored length runs from the old hip X to the moved Ss.
                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                ' The back method places its Ss at this distance along its own side seam.
                gdPantSsLength = LINELENGTH(P0, Ss)

            Case 1, 3, 5
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + (FHem / 2)
                dpP1.Y = 0
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)

                ' For these leg styles the side seam is measured from a knee point instead of from
                ' hip depth. That point is KneeCir inward from the side hem end, at the knee depth
                ' below the side waist, plus SsDrop.
                P0.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                P0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - (FHem / 2)
                P1.Y = 0
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                FindInt(Inseam, P2, P0, P1, Ss)
                Inseam.X = FSideHip.X + FGrain + (FHem / 2)
                Ss.X = FSideHip.X + FGrain - (FHem / 2)
                gdPantSsLength = LINELENGTH(P0, Ss)

            Case 4
                dpP1.X = FCrotchExt - 0.5
                dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                dpP2.X = FCrotchExt - 0.75
                dpP2.Y = FCrotchPt.Y - FCrotchExt
                ' Style 4 measures the crotch curve from FCrotchPt through two points derived from
                ' FCrotchExt. It subtracts that arc length, rather than FCrotchExt, from the
                ' finished length.
                Dim CrotchArcLen As Double = LENGTHOFARC(FCrotchPt, dpP1, dpP2)
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                ' Both points share X = FCrotchExt - 0.75, so Inseam falls straight down from the
                ' crotch extension, and its X is not snapped afterward.
                dpP1.X = FCrotchExt - 0.75
                dpP1.Y = 0
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - CrotchArcLen, Inseam)

                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                ' The side seam drops straight from the hip X and ends level with Inseam; SsDrop
                ' is not applied to P0 in this style.
                Ss.X = FSideHip.X
                Ss.Y = Inseam.Y

                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                gdPantSsLength = LINELENGTH(P0, Ss)

        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the front method for the back leg, where X offsets run the other way. The side hem
    ''' end is BSideHip.X - BGrain + BHem/2, and the inseam end is one hem width further negative.
    ''' Ss is located gdPantSsLength along the back side seam, so the front method must already have
    ''' set that value. Inseam is then found level with Ss on the back inseam line, and
    ''' gdPantSsLength is left unchanged.
    ''' </summary>
    Friend Sub KnitSlackBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip,
                        FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        Select Case udtStyle.PantLegStyle
            Case 2
                ' Starting at hip depth plus 1 (with SsDrop) and heading toward the side hem end,
                ' Ss lands at the front side-seam length, so both side seams are equal.
                dpP0.X = BSideHip.X
                dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2)
                dpP1.Y = 0
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P2.X = Ss.X + 20
                P2.Y = Ss.Y

                ' The back inseam line runs from the crotch-extension point (X = -(gdBodyWidth +
                ' BCrotchExt), at BCrotchPt.Y) toward the inseam hem end. It is intersected with a
                ' horizontal through Ss.
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - (BHem / 2)
                P1.Y = 0
                FindInt(Ss, P2, P0, P1, Inseam)

                ' As on the front, only the Y values are kept. With BSideHip.X -10, BGrain 5 and
                ' BHem 8, Inseam.X is -19 and Ss.X is -11.
                Inseam.X = BSideHip.X - BGrain - (BHem / 2)
                Ss.X = BSideHip.X - BGrain + (BHem / 2)
                ' For P1109-W the back side moves by half BHip in the opposite sense to the front:
                ' -10 with BHip 4 becomes -8.
                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
            Case 1, 3, 5
                ' The back knee point is KneeCir in from the side hem end, toward the grain, at
                ' the knee depth with SsDrop. Ss is placed gdPantSsLength from it.
                dpP0.X = BSideHip.X - BGrain + (BHem / 2) - udtSetting.KneeCir
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2)
                dpP1.Y = 0
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - (BHem / 2)
                P1.Y = 0
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                FindInt(Ss, P2, P0, P1, Inseam)
                Inseam.X = BSideHip.X - BGrain - (BHem / 2)
                Ss.X = BSideHip.X - BGrain + (BHem / 2)
            Case 4
                ' Style 4 drops the side seam straight down from BSideHip.X and the inseam
                ' straight down at X = -(gdBodyWidth + BCrotchExt - 1). Both start from
                ' FSideWaist.Y less HipDepth + 1.
                dpP0.X = BSideHip.X
                dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                dpP1.X = BSideHip.X
                dpP1.Y = 0
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                P0.X = -(gdBodyWidth + BCrotchExt - 1)
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                P1.X = -(gdBodyWidth + BCrotchExt - 1)
                P1.Y = 0
                FindInt(Ss, P2, P0, P1, Inseam)
                Inseam.X = -(gdBodyWidth + BCrotchExt - 1)
                If udtStyle.StyleName = "P1109-W" Then
                    GetHip(FHip, BHip)
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the front hem finish chosen by udtStyle.PantsHemline between Ss and Inseam. FGrain and
    ''' FHem here are module fields, not parameters. The other front names are the caller's
    ''' arguments, which shadow the fields of the same name.
    ''' </summary>
    Friend Sub KnitDrawPantsFrontHemline(ByRef Ss As Point2d, ByRef FSideHip As Point2d, ByRef FSideWaist As Point2d, ByRef Inseam As Point2d, ByRef FCrotchExt As Double, ByRef FCrotchPt As Point2d)

        Select Case udtStyle.PantsHemline
            Case 1
                ' For the stirrup hem, both knee points sit at the knee depth, KneeCir in from
                ' each hem end. The inseam-side point is passed first.
                dpP0.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + (FHem / 2) - udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                StirrupsFront(Ss, Inseam, dpP1, dpP0)
            Case 3,
                 4,
                 6, 7, 8, 9, 10, 11
                ' These hemline values get only a plain straight edge between the two corners.
                AddLineBP(Ss, Inseam)
            Case Else
                ' With no seam allowance, nothing more is drawn for these hemlines. Otherwise each
                ' hem corner, offset outward by SeamAll, gets a turn-up point built from a point
                ' HemWidth along its seam.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = Ss.X - udtSetting.SeamAll
                    dpP0.Y = Ss.Y
                    dpP1.X = FSideHip.X - udtSetting.SeamAll
                    dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
                    ' dpP1 becomes a point HemWidth along the horizontal through dpP0; it is the
                    ' hem-line reference for CalcAngle.
                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    ' A seam with exactly equal X needs no angle: the turn-up point is HemWidth
                    ' straight below the corner. Otherwise LinePt is given twice the CalcAngle
                    ' result.
                    If P0.X - dpP0.X = 0.0 Then
                        P1.X = dpP0.X
                        P1.Y = dpP0.Y - udtSetting.HemWidth
                    Else
                        DartAngle = CalcAngle(dpP0, P0, dpP1)
                        LinePt(dpP0, P0, udtSetting.HemWidth, (DartAngle * 2.0), P1)
                    End If
                    ' For garment type 6 in style P1111-W the side edge of the allowance is
                    ' skipped, though P1 is still used for the fold line below.
                    Select Case giGarmentType
                        Case 6
                            If udtStyle.StyleName <> "P1111-W" Then
                                dpP0.X = Ss.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                DrawHemline(dpP0, P1)
                            End If
                        Case Else
                            dpP0.X = Ss.X - udtSetting.SeamAll
                            dpP0.Y = Ss.Y
                            DrawHemline(dpP0, P1)
                    End Select
                    ' The inseam corner uses the same construction, with the allowance added on
                    ' +X. The seam direction is taken toward the crotch-extension point that the
                    ' length method used.
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    If P0.X - dpP0.X = 0.0 Then
                        P2.X = dpP0.X
                        P2.Y = dpP0.Y - udtSetting.HemWidth
                    Else
                        DartAngle = CalcAngle(dpP0, P0, dpP1)
                        LinePt(dpP0, P0, udtSetting.HemWidth, (DartAngle * 2.0), P2)
                    End If
                    ' Draws the fold line across the turn-up, then the inseam-side edge of the
                    ' allowance.
                    DrawHemline(P1, P2)
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    DrawHemline(dpP0, P2)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of the front hemline method, with allowances offset to +X at the side and
    ''' to -X at the inseam; BGrain and BHem are module fields here. The inseam turn-up is not built
    ''' from the seam direction. It is a fixed point 1 to the left of Inseam, level with the side
    ''' turn-up point.
    ''' </summary>
    Friend Sub KnitDrawPantsBackHemline(ByRef Ss As Point2d, ByRef Inseam As Point2d, ByRef BSideHip As Point2d, ByRef BSideWaist As Point2d)
        Dim SideHemPt As Point2d

        Select Case udtStyle.PantsHemline
            Case 1
                ' The stirrup knee points sit at the back knee depth, each KneeCir outside its hem
                ' end, with the inseam side passed first.
                dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                StirrupsBack(Ss, Inseam, dpP0, dpP1)
            Case 3,
                 4,
                 6, 7, 8, 9, 10, 11
                AddLineBP(Ss, Inseam)
            Case Else
                If udtSetting.SeamAll > 0 Then
                    ' The side turn-up corner is built as on the front, but with the allowance
                    ' added on +X; SideHemPt receives the turned point.
                    dpP0.X = Ss.X + udtSetting.SeamAll
                    dpP0.Y = Ss.Y
                    dpP1.X = BSideHip.X + udtSetting.SeamAll
                    dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    If P0.X - dpP0.X = 0.0 Then
                        SideHemPt.X = dpP0.X
                        SideHemPt.Y = dpP0.Y - udtSetting.HemWidth
                    Else
                        DartAngle = CalcAngle(dpP0, P0, dpP1)
                        LinePt(dpP0, P0, udtSetting.HemWidth, (DartAngle * 2.0), SideHemPt)
                    End If
                    Dim InseamHemPt As Point2d
                    Select Case giGarmentType
                        Case 6
                            If udtStyle.StyleName <> "P1111-W" Then
                                dpP0.X = Ss.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                DrawHemline(dpP0, SideHemPt)
                            End If
                        Case Else
                            dpP0.X = Ss.X + udtSetting.SeamAll
                            dpP0.Y = Ss.Y
                            DrawHemline(dpP0, SideHemPt)
                    End Select
                    ' For example, Inseam.X -19 and SeamAll 0.5 give an allowance edge from X
                    ' -19.5 at hem level to X -20 at the turn-up height.
                    InseamHemPt.X = Inseam.X - 1
                    InseamHemPt.Y = SideHemPt.Y
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    DrawHemline(dpP0, InseamHemPt)
                    DrawHemline(SideHemPt, InseamHemPt)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the front side seam, crotch curve, inseam and hem for the chosen leg style, starting
    ''' from the Ss and Inseam found by KnitSlackFrontPantLength. Flared styles 3 and 5 rotate Ss
    ''' and Inseam, and because both are ByRef the caller gets the flared points. Leg styles 1, 2, 4
    ''' and 5 store the hem length in gdFHemline, which the back SS/inseam method adds into
    ''' gdRuffleLength.
    ''' </summary>
    Friend Sub KnitDrawPantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FSideWaist As Point2d, ByRef FCrotchExt As Double, ByRef FCrotchPt As Point2d,
                                    ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Dim FKneeDepthY As Double
        ' A LWaist of 9 adds FYokeDepth to the knee line. For example, waist Y 40, KneeDepth 22,
        ' SsDrop 0.5 and FYokeDepth 3 give 21.5 instead of 18.5.
        If udtStyle.LWaist = 9 Then
            FKneeDepthY = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
        Else
            FKneeDepthY = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        End If

        Dim FKneeCirP1 As Point2d
        Dim FKneeCirP2 As Point2d
        ' The side knee point sits KneeCir outside the side hem end; for P1110-W it moves back in
        ' by half PantPanelWidth.
        Select Case udtStyle.StyleName
            Case "P1110-W"
                FKneeCirP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir + udtSetting.PantPanelWidth / 2
            Case Else
                FKneeCirP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
        End Select

        FKneeCirP1.Y = FKneeDepthY
        FKneeCirP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
        FKneeCirP2.Y = FKneeDepthY

        ' Knee-shaped legs are drawn only when the finished length exceeds KneeDepth -
        ' gdCrotchDepth. For example, KneeDepth 22 and a crotch depth of 10 need more than 12. A
        ' shorter length takes the short-leg branch, which joins the hip to Ss and the crotch to
        ' Inseam directly.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

            Select Case udtStyle.PantLegStyle
                Case 2
                    ' Each side seam starts 1 + HipShape below the hip point; garment type 6 in
                    ' style P1111-W draws no side seam here.
                    Select Case giGarmentType
                        Case 6
                            If udtStyle.StyleName <> "P1111-W" Then
                                dpP0.X = FSideHip.X
                                dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                AddLineBP(dpP0, Ss)
                            End If
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                    ' For a godet hem, a marker is placed GodetHeight from Ss along the side seam
                    ' toward dpP0.
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    ' Draws the crotch curve from FCrotchPt to the crotch-extension point, using
                    ' the points the length method used, then a straight inseam to Inseam.
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                Case 1
                    ' Style 1 bends both seams at the knee line. The side seam passes through
                    ' FKneeCirP1. The inseam is an arc from the crotch through a point 0.25 above
                    ' FKneeCirP2, ending on FKneeCirP2.
                    If udtStyle.StyleName <> "P1111-W" Then
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        AddLineBP(dpP0, FKneeCirP1)
                        AddLineBP(FKneeCirP1, Ss)
                    End If
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FKneeDepthY + 0.25
                    AddArcBP(FCrotchPt, dpP1, FKneeCirP2)
                    AddLineBP(FKneeCirP2, Inseam)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, FKneeCirP2, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If


                Case 3
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, FKneeCirP1)
                    ' INCHtoRAD turns half of PantFlare into an angle at the knee point. LinePt
                    ' then swings Ss about the knee by that angle while keeping the knee-to-hem
                    ' length, so each seam carries half the flare. Ss is overwritten in place.
                    dAngle = INCHtoRAD(Ss, FKneeCirP1, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(Ss, FKneeCirP1)
                    LinePt(FKneeCirP1, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(FKneeCirP1, Ss)

                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FKneeDepthY + 0.25
                    AddArcBP(FCrotchPt, dpP1, FKneeCirP2)

                    ' The inseam turns by +dAngle, opposite to the side seam, so the two hem
                    ' corners spread apart.
                    dAngle = INCHtoRAD(Inseam, FKneeCirP2, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(Inseam, FKneeCirP2)
                    LinePt(FKneeCirP2, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, FKneeCirP2)

                ' Style 4 draws the same straight side seam, crotch curve and inseam as style 2,
                ' with no knee points.
                Case 4
                    Select Case giGarmentType
                        Case 6
                            Select Case udtStyle.StyleName
                                Case "P1111-W"
                                Case Else
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                ' Style 5 flares like style 3. It ends each seam with an arc from the knee point
                ' through a point 0.25 above the flared hem corner, instead of a straight line.
                Case 5
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FKneeDepthY
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FKneeDepthY
                    dAngle = INCHtoRAD(Ss, dpP0, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FKneeDepthY
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FKneeDepthY + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FKneeDepthY
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FKneeDepthY
                    dAngle = INCHtoRAD(Inseam, dpP1, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)

                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = FKneeDepthY
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' In the short leg, P1111-W in garment type 6 draws no side seam. P1109-W starts it at
            ' the hip point itself rather than 1 + HipShape below.
            Select Case giGarmentType
                Case 6
                    Select Case udtStyle.StyleName
                        Case "P1111-W"
                        Case "P1109-W"
                            AddLineBP(FSideHip, Ss)
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select

            ' The crotch-to-hem arc runs from (FCrotchExt, FCrotchPt.Y) through a point 0.25 above
            ' Inseam.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)

        End If

        ' For a godet hem, a centre line runs GodetHeight in +Y from the hem midpoint P0. Two
        ' lines from SeamAll either side of P0 meet at its top, and the apex gets a filled marker.
        If udtStyle.PantsHemline = 3 Then
            LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            DrawPleatCenter(dpP1, P0)
            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)
            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)
            FilledCircleMarking(dpP1)
        End If

        ' Hemline 0 gets a DrawHemline edge and hemlines 3 and 4 a plain line; other hemline
        ' values draw nothing here. Leg style 3 draws a curved hem through a point 1 in from
        ' Inseam and 0.25 below it, and leaves gdFHemline unchanged.
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                Select Case udtStyle.PantsHemline
                    Case 0
                        DrawHemline(Ss, Inseam)
                    Case 3, 4
                        AddLineBP(Ss, Inseam)
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case 3
                dpP1.X = Inseam.X - 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case 4
                Select Case udtStyle.PantsHemline
                    Case 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        DrawHemline(Ss, Inseam)
                        ' With SeamAll > 0, leg style 4 with a DrawHemline edge also gets a
                        ' rectangular allowance. It has verticals HemWidth long at Ss - SeamAll
                        ' and Inseam + SeamAll, joined at Inseam.Y - HemWidth. The Ss vertical is
                        ' skipped for P1111-W in garment type 6.
                        If udtSetting.SeamAll > 0 Then
                            Select Case giGarmentType
                                Case 6
                                    If udtStyle.StyleName <> "P1111-W" Then
                                        dpP0.X = Ss.X - udtSetting.SeamAll
                                        dpP0.Y = Ss.Y
                                        dpP1.X = Ss.X - udtSetting.SeamAll
                                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                                        DrawHemline(dpP0, dpP1)
                                    End If
                                Case Else
                                    dpP0.X = Ss.X - udtSetting.SeamAll
                                    dpP0.Y = Ss.Y
                                    dpP1.X = Ss.X - udtSetting.SeamAll
                                    dpP1.Y = Ss.Y - udtSetting.HemWidth
                                    DrawHemline(dpP0, dpP1)
                            End Select

                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y
                            dpP1.X = Inseam.X + udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemline(dpP0, dpP1)
                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - udtSetting.HemWidth
                            dpP1.X = Ss.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemline(dpP0, dpP1)
                        End If
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of KnitDrawPantsFrontSSInseam, with X offsets mirrored: knee points are
    ''' placed with opposite signs and the flare rotations are reversed. Ss and Inseam are ByRef and
    ''' are replaced in flared styles 3 and 5. It ends by summing both hem lengths into
    ''' gdRuffleLength, so the front method must run first for the total to include the current
    ''' front hem.
    ''' </summary>
    Friend Sub KnitDrawPantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BSideWaist As Point2d, ByRef BCrotchExt As Double, ByRef BCrotchPt As Point2d,
                                ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        Dim BKneeDepthY As Double
        If udtStyle.LWaist = 9 Then
            BKneeDepthY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth
        Else
            BKneeDepthY = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        End If
        Dim BKneeCirP1 As Point2d
        Select Case udtStyle.StyleName
            Case "P1110-W"
                ' The back side knee point sits KneeCir outside the side hem end, on +X, and
                ' P1110-W pulls it in by half the panel width. For example, side end -11, KneeCir
                ' 1 and panel width 2 give -11.
                BKneeCirP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir - udtSetting.PantPanelWidth / 2
            Case Else
                BKneeCirP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
        End Select
        Dim BKneeCirP2 As Point2d
        BKneeCirP2.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        BKneeCirP2.Y = BKneeDepthY
        BKneeCirP1.Y = BKneeDepthY

        ' Uses the same knee-length test as the front.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

            Select Case udtStyle.PantLegStyle
                Case 2
                    Select Case giGarmentType
                        Case 6
                            ' P1109-W starts the side seam at the hip point, P1111-W skips it, and
                            ' every other style starts it 1 + HipShape below.
                            Select Case udtStyle.StyleName
                                Case "P1109-W"
                                    AddLineBP(BSideHip, Ss)
                                Case "P1111-W"
                                Case Else
                                    dpP0.X = BSideHip.X
                                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    ' The back inseam for leg style 2 is one straight line from Inseam to
                    ' BCrotchPt, with no separate crotch curve.
                    AddLineBP(Inseam, BCrotchPt)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, BCrotchPt, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    ' For garment type 5 with UStyle 10 and an allowance, a line is drawn parallel
                    ' to the side seam, SeamAll away. Each end is located SeamAll along the seam,
                    ' then turned by gdRAngle about its base. The signs are opposite because the
                    ' two bases face opposite ways, so both ends land on the same side.
                    If giGarmentType = 5 Then
                        If udtStyle.UStyle = 10 Then
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = BSideHip.X
                                dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                Locate(dpP0, Ss, udtSetting.SeamAll, P0)
                                Locate(Ss, dpP0, udtSetting.SeamAll, P1)
                                LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                                LinePt(Ss, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                AddLineBP(P0, P1)
                            End If
                        End If
                    End If
                Case 1
                    If udtStyle.StyleName <> "P1111-W" Then
                        ' Once the side seam is drawn, dpP0 is set to the knee point, so the godet
                        ' marker below is measured from Ss toward the knee.
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        AddLineBP(dpP0, BKneeCirP1)
                        dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                        dpP0.Y = BKneeDepthY
                        AddLineBP(BKneeCirP1, Ss)
                    End If
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    ' The back inseam is an arc from the knee point, through 0.25 above it, to
                    ' BCrotchPt, then a line from Inseam to the knee point. Its godet marker is
                    ' measured toward that 0.25-above point.
                    dpP1.X = BKneeCirP2.X
                    dpP1.Y = BKneeCirP2.Y + 0.25
                    AddArcBP(BKneeCirP2, dpP1, BCrotchPt)
                    AddLineBP(Inseam, BKneeCirP2)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP1, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                Case 3
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, BKneeCirP1)
                    ' The back flare turns Ss by +dAngle and Inseam by -dAngle, the reverse of the
                    ' front's signs.
                    dAngle = INCHtoRAD(BKneeCirP1, Ss, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(BKneeCirP1, Ss)
                    LinePt(BKneeCirP1, Ss, LegLength, dAngle, Ss)
                    AddLineBP(BKneeCirP1, Ss)

                    dpP1.X = BKneeCirP2.X
                    dpP1.Y = BKneeCirP2.Y + 0.25
                    AddArcBP(BCrotchPt, dpP1, BKneeCirP2)

                    dAngle = INCHtoRAD(BKneeCirP2, Inseam, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(BKneeCirP2, Inseam)
                    LinePt(BKneeCirP2, Inseam, LegLength, -dAngle, Inseam)
                    AddLineBP(BKneeCirP2, Inseam)
                Case 4
                    Select Case giGarmentType
                        Case 6
                            Select Case udtStyle.StyleName
                                Case "P1109-W"
                                    AddLineBP(BSideHip, Ss)
                                Case "P1111-W"
                                Case Else
                                    dpP0.X = BSideHip.X
                                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    ' The style 4 inseam arcs from BCrotchPt through a point 0.25 above the
                    ' knee-depth point at X = -(gdBodyWidth + BCrotchExt - 1), the X the length
                    ' method gave Inseam. It then runs straight to Inseam.
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BKneeDepthY + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BKneeDepthY
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    AddLineBP(Inseam, dpP2)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP2, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                    ' Overalls with an allowance get a line from X = -(gdBodyWidth - BHip -
                    ' SeamAll), at the side-seam start height, to SeamAll right of Ss.
                    If giGarmentType = 5 Then
                        Select Case udtStyle.StyleName
                            Case "Overalls"
                                If udtSetting.SeamAll > 0 Then
                                    P0.X = -(gdBodyWidth - BHip - udtSetting.SeamAll)
                                    P0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                    P1.X = Ss.X + udtSetting.SeamAll
                                    P1.Y = Ss.Y
                                    AddLineBP(P0, P1)
                                End If
                        End Select
                    End If

                ' Style 5 mirrors the front: a knee line, a flared hem corner rotated about the
                ' knee point, then an arc through 0.25 above the flared corner.
                Case 5
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BKneeDepthY
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = BKneeDepthY
                    dAngle = INCHtoRAD(dpP0, Ss, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(dpP0, Ss)
                    LinePt(dpP0, Ss, LegLength, dAngle, Ss)

                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = BKneeDepthY
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP1.Y = BKneeDepthY + 0.25
                    dpP2.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP2.Y = BKneeDepthY
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BKneeDepthY
                    dAngle = INCHtoRAD(dpP0, Inseam, (udtSetting.PantFlare / 2))
                    LegLength = LINELENGTH(dpP0, Inseam)
                    LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BKneeDepthY
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' The short leg uses the same side-seam choices as the front, then an arc from Inseam,
            ' through 0.25 above it, to BCrotchPt.
            Select Case giGarmentType
                Case 6
                    Select Case udtStyle.StyleName
                        Case "P1109-W"
                            AddLineBP(BSideHip, Ss)
                        Case "P1111-W"
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select

            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(Inseam, dpP1, BCrotchPt)
        End If


        ' Builds the godet wedge at the back hem midpoint, as on the front.
        If udtStyle.PantsHemline = 3 Then
            LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            DrawPleatCenter(dpP1, P0)
            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)
            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            DrawPleatCenter(dpP0, dpP1)
            FilledCircleMarking(dpP1)
        End If


        ' Draws the hem edge and sets gdBHemline as on the front, except that style 3 curves
        ' through a point 1 to the right of Inseam.
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                Select Case udtStyle.PantsHemline
                    Case 0
                        DrawHemline(Ss, Inseam)
                    Case 3, 4
                        AddLineBP(Ss, Inseam)
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
            Case 3
                dpP1.X = Inseam.X + 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case 4
                Select Case udtStyle.PantsHemline
                    Case 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        DrawHemline(Ss, Inseam)
                        ' The allowance rectangle is mirrored, +X at the side and -X at the
                        ' inseam; in garment type 6 the side vertical is skipped when LStyle is
                        ' 18.
                        If udtSetting.SeamAll > 0 Then
                            Select Case giGarmentType
                                Case 6
                                    Select Case udtStyle.LStyle
                                        Case 18
                                        Case Else
                                            dpP0.X = Ss.X + udtSetting.SeamAll
                                            dpP0.Y = Ss.Y
                                            dpP1.X = Ss.X + udtSetting.SeamAll
                                            dpP1.Y = Ss.Y - udtSetting.HemWidth
                                            DrawHemline(dpP0, dpP1)
                                    End Select
                                Case Else
                                    dpP0.X = Ss.X + udtSetting.SeamAll
                                    dpP0.Y = Ss.Y
                                    dpP1.X = Ss.X + udtSetting.SeamAll
                                    dpP1.Y = Ss.Y - udtSetting.HemWidth
                                    DrawHemline(dpP0, dpP1)
                            End Select
                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y
                            dpP1.X = Inseam.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemline(dpP0, dpP1)
                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - udtSetting.HemWidth
                            dpP1.X = Ss.X + udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - udtSetting.HemWidth
                            DrawHemline(dpP0, dpP1)
                        End If
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
        End Select

        ' Leg style 3 sets neither gdFHemline nor gdBHemline, so for it this sum uses whatever
        ' values those totals held before.
        gdRuffleLength = gdFHemline + gdBHemline
    End Sub

End Module
