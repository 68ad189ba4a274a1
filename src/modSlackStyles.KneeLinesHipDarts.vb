' Derives the knee-line points of the front and back pant legs, and draws the side hip darts and
' the crotch tuck markings. Every routine branches on fields of the shared udtStyle record and
' measures with udtSetting and udtMeas values, so those must be filled before any call. The knee
' routines return their two points through ByRef parameters. The dart and tuck routines write into
' shared points such as dpP0, dpP1, DartPt1 and DartPoint and hand them to the drawing helpers.
' Because those scratch points and LegLength are shared, a call here overwrites whatever a caller
' last left in them.
Partial Module modSlackStyles
#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles
    Friend Sub GetFrontKneeLine(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByVal FCrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d, ByRef SsAtKnee As Point2d, ByRef InseamAtKnee As Point2d)
        Dim Hdepth As Double
        ' Hdepth starts as the full knee depth, used when measuring from the side waist; only the
        ' PantLegStyle 2 default case replaces it with a shorter depth measured from a point below
        ' the hip.
        Hdepth = udtSetting.KneeDepth

        With udtStyle
            Select Case .PantLegStyle
                Case 2
                    Select Case .StyleName
                        ' Boyfriend styles pass FSideWaist, Ss and Hdepth to Locate for the side
                        ' knee point, then give the inseam point the Inseam X at that same Y, so
                        ' the knee line is horizontal.
                        Case "Boyfriend", "No Ss Boyfriend"
                            Locate(FSideWaist, Ss, Hdepth, SsAtKnee)
                            InseamAtKnee.X = Inseam.X
                            InseamAtKnee.Y = SsAtKnee.Y

                        Case Else
                            ' The start point sits 1 + HipShape lower in Y than the side hip, and
                            ' the depth is cut by HipDepth + 1; with KneeDepth 22 and HipDepth 8,
                            ' Hdepth becomes 13.
                            Hdepth = udtSetting.KneeDepth - (udtSetting.HipDepth + 1)
                            dpP1.X = FSideHip.X
                            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            Locate(dpP1, Ss, Hdepth, SsAtKnee)
                            ' dpP0 at X 0 and the knee Y forms a horizontal line through SsAtKnee.
                            ' FindInt is given that line and the FCrotchPt–Inseam segment and
                            ' fills InseamAtKnee, so the inseam knee point follows the inseam
                            ' slope rather than a fixed X.
                            dpP0.X = 0
                            dpP0.Y = SsAtKnee.Y
                            FindInt(SsAtKnee, dpP0, FCrotchPt, Inseam, InseamAtKnee)
                    End Select
                Case 4
                    Select Case .CrotchCut
                        Case 4
                            ' The knee width is placed symmetrically about FSideHip.X + FGrain.
                            ' With FSideHip.X 0, FGrain 5, FHem 8 and KneeCir 0.5, SsAtKnee.X is
                            ' 0.5 and InseamAtKnee.X is 9.5, a span of FHem + 2 × KneeCir = 9.
                            SsAtKnee.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                            ' Knee Y is KneeDepth below the side waist Y, raised by SsDrop; with
                            ' waist Y 0, KneeDepth 22 and SsDrop 0.5 it is -21.5.
                            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            InseamAtKnee.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                            InseamAtKnee.Y = SsAtKnee.Y
                        Case Else
                            ' Locate only supplies the knee Y here, because the side X is then
                            ' forced back to FSideHip.X, giving a vertical side seam from hip to
                            ' knee.
                            Locate(FSideWaist, Ss, Hdepth, SsAtKnee)
                            SsAtKnee.X = FSideHip.X
                            InseamAtKnee.X = Inseam.X
                            InseamAtKnee.Y = SsAtKnee.Y
                    End Select
                Case Else

                    Select Case .StyleName
                        Case "No Inseam"
                            SsAtKnee.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            InseamAtKnee.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                            InseamAtKnee.Y = SsAtKnee.Y
                            ' LegLength must be taken before InseamAtKnee is moved, since it keeps
                            ' the symmetric knee width; this overwrites the shared LegLength as a
                            ' side effect.
                            LegLength = LINELENGTH(SsAtKnee, InseamAtKnee)
                            ' The inseam point moves to the crotch X at knee level. Locate is then
                            ' given that point, SsAtKnee and LegLength, with SsAtKnee also
                            ' receiving the result, so the side point is re-measured from the
                            ' crotch line.
                            InseamAtKnee.X = FCrotchPt.X
                            InseamAtKnee.Y = SsAtKnee.Y
                            Locate(InseamAtKnee, SsAtKnee, LegLength, SsAtKnee)
                        Case "Boyfriend", "No Ss Boyfriend"
                            Locate(FSideWaist, Ss, Hdepth, SsAtKnee)
                            InseamAtKnee.X = Inseam.X
                            InseamAtKnee.Y = SsAtKnee.Y
                        Case Else
                            ' The default case uses the same symmetric knee width and knee Y as
                            ' CrotchCut 4 of PantLegStyle 4.
                            SsAtKnee.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            InseamAtKnee.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                            InseamAtKnee.Y = SsAtKnee.Y
                    End Select
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Mirrors GetFrontKneeLine for the back piece with the same style branches. The grain offset,
    ''' half hem and KneeCir enter with opposite signs, so the inseam knee point lies at smaller X
    ''' than the side point.
    ''' </summary>
    Friend Sub GetBackKneeLine(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByVal BCrotchPt As Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d, ByRef SsAtKnee As Point2d, ByRef InseamAtKnee As Point2d)
        Dim Hdepth As Double
        Hdepth = udtSetting.KneeDepth

        With udtStyle
            Select Case .PantLegStyle
                Case 2
                    Select Case .StyleName
                        Case "Boyfriend", "No Ss Boyfriend"
                            Locate(BSideWaist, Ss, Hdepth, SsAtKnee)
                            InseamAtKnee.X = Inseam.X
                            InseamAtKnee.Y = SsAtKnee.Y
                        Case Else
                            Hdepth = udtSetting.KneeDepth - (udtSetting.HipDepth + 1)

                            dpP1.X = BSideHip.X
                            dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            Locate(dpP1, Ss, Hdepth, SsAtKnee)
                            dpP0.X = 0
                            dpP0.Y = SsAtKnee.Y
                            FindInt(SsAtKnee, dpP0, BCrotchPt, Inseam, InseamAtKnee)
                    End Select
                Case 4
                    Select Case .CrotchCut
                        Case 4
                            ' With BSideHip.X 0, BGrain 5, BHem 8 and KneeCir 0.5, SsAtKnee.X is
                            ' -0.5 and InseamAtKnee.X is -9.5. That is the same span of 9 as the
                            ' front, centred on BSideHip.X - BGrain.
                            SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                            SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                            InseamAtKnee.Y = SsAtKnee.Y
                        Case Else
                            Locate(BSideWaist, Ss, Hdepth, SsAtKnee)
                            SsAtKnee.X = BSideHip.X
                            InseamAtKnee.X = Inseam.X
                            InseamAtKnee.Y = SsAtKnee.Y
                    End Select
                Case Else
                    Select Case .StyleName
                        Case "No Inseam"
                            SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                            SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                            InseamAtKnee.Y = SsAtKnee.Y
                            ' As on the front, the knee width is stored before the inseam point
                            ' moves to BCrotchPt.X, and the side point is re-measured from there.
                            LegLength = LINELENGTH(SsAtKnee, InseamAtKnee)
                            InseamAtKnee.X = BCrotchPt.X
                            InseamAtKnee.Y = SsAtKnee.Y
                            Locate(InseamAtKnee, SsAtKnee, LegLength, SsAtKnee)
                        Case "Boyfriend", "No Ss Boyfriend"
                            Locate(BSideWaist, Ss, Hdepth, SsAtKnee)
                            InseamAtKnee.X = Inseam.X
                            InseamAtKnee.Y = SsAtKnee.Y
                        Case Else
                            SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                            SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                            InseamAtKnee.Y = SsAtKnee.Y
                    End Select
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Draws a front side hip dart unless the style is Stretch Yoke. Every other path places three
    ''' points on the side seam and a tip, then draws two legs and a centre line.
    ''' </summary>
    Friend Sub DrawFrontHipDart(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim LenDart As Double
        ' Dart length scales with the hip: a HipCir of 40 gives a LenDart of 5.
        LenDart = udtMeas.HipCir / 8

        With udtStyle
            Select Case .StyleName
                Case "Stretch Yoke"
                    'no hip dart
                Case Else
                    Select Case .WaistFit
                        Case 3
                            ' The leg points lie HipDepth/2 ± 1 along the FSideWaist–FSideHip line
                            ' and DartPt1 at HipDepth/2, so the legs start 2 units apart on the
                            ' seam. With a HipDepth of 8 they sit at 5, 3 and 4.
                            Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                            Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                            Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                            ' LinePt turns from DartPt1 by -gdRAngle against FSideWaist to give a
                            ' provisional tip. Locate then recomputes DartPoint from DartPt1, that
                            ' tip and LenDart, so the final tip depends on HipCir as well as
                            ' HipDepth.
                            LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                            Locate(DartPt1, DartPoint, LenDart, DartPoint)
                            DrawDartLeg(dpP0, DartPoint)
                            DrawDartLeg(dpP1, DartPoint)
                            DrawDartCenter(DartPt1, DartPoint)
                        Case Else
                            ' In these branches the If chain only positions the points, and the
                            ' legs and centre are drawn once after End If. Any new branch must
                            ' therefore set dpP0, dpP1, DartPt1 and DartPoint.
                            If .LWaist = 3 Then
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                Locate(DartPt1, DartPoint, LenDart, DartPoint)
                            ElseIf .StyleName = "Boyfriend" Then
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                Locate(DartPt1, DartPoint, LenDart, DartPoint)
                            Else
                                Select Case .LWaist
                                    Case 7
                                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                        LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                        Locate(DartPt1, DartPoint, LenDart, DartPoint)
                                    Case Else
                                        ' For other LWaist values the seam is treated as curved.
                                        ' FMidSideHip sits 0.25 higher in Y than FSideHip and is
                                        ' the middle point passed to LocatePtArc, with the same
                                        ' HipDepth/2 ± 1 distances.
                                        FMidSideHip.X = FSideHip.X
                                        FMidSideHip.Y = FSideHip.Y + 0.25
                                        LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                        LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                        LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                        ' On the curved seam the tip is turned against FSideHip
                                        ' with +gdRAngle, where the straight cases use FSideWaist
                                        ' and -gdRAngle.
                                        LinePt(DartPt1, FSideHip, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                                        Locate(DartPt1, DartPoint, LenDart, DartPoint)
                                End Select
                            End If
                            DrawDartLeg(dpP0, DartPoint)
                            DrawDartLeg(dpP1, DartPoint)
                            DrawDartCenter(DartPt1, DartPoint)
                    End Select
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Back counterpart of DrawFrontHipDart. It first exits without drawing for the garment types
    ''' and styles listed below, then builds the dart the same way with the angle signs reversed.
    ''' </summary>
    Friend Sub DrawBackHipDart(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)
        Dim LenDart As Double
        LenDart = udtMeas.HipCir / 8

        With udtStyle
            Select Case giGarmentType
                Case 6
                    ' For garment type 6, an LDarts of 2 or a Sailor, Inset Panel or Stretch Yoke
                    ' style leaves before any shared point is touched.
                    If .LDarts = 2 Then Exit Sub
                    Select Case .StyleName
                        Case "Sailor", "Inset Panel", "Stretch Yoke"
                            Exit Sub
                    End Select
                Case 8
                    ' No back hip dart
                    Select Case .StyleName
                        ' Garment type 8 skips only Inset Panel; other garment types fall through
                        ' to the dart construction.
                        Case "Inset Panel"
                            Exit Sub
                    End Select
            End Select
            ' WildCut takes precedence over every WaistFit and LWaist choice and uses the
            ' straight-seam dart.
            If .WildCut = True Then

                Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                Locate(DartPt1, DartPoint, LenDart, DartPoint)
                DrawDartLeg(dpP0, DartPoint)
                DrawDartLeg(dpP1, DartPoint)
                DrawDartCenter(DartPt1, DartPoint)
            Else
                Select Case .WaistFit
                    Case 3
                        Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                        Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                        Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                        LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                        Locate(DartPt1, DartPoint, LenDart, DartPoint)
                        DrawDartLeg(dpP0, DartPoint)
                        DrawDartLeg(dpP1, DartPoint)
                        DrawDartCenter(DartPt1, DartPoint)
                    Case Else
                        ' As on the front, these branches only place points, and the drawing
                        ' follows End If.
                        If .LWaist = 3 Then
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                            LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                            Locate(DartPt1, DartPoint, LenDart, DartPoint)
                        ElseIf .StyleName = "Boyfriend" Then
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                            LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                            Locate(DartPt1, DartPoint, LenDart, DartPoint)
                        Else
                            Select Case .LWaist
                                ' The back tests LWaist 4 for the straight seam, where the front
                                ' tests 7.
                                Case 4
                                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                                    LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                                    Locate(DartPt1, DartPoint, LenDart, DartPoint)
                                Case Else
                                    ' On the curved back seam, BMidSideHip is 0.25 higher in Y
                                    ' than BSideHip, and the tip uses BSideHip with -gdRAngle, the
                                    ' reverse of the front.
                                    BMidSideHip.X = BSideHip.X
                                    BMidSideHip.Y = BSideHip.Y + 0.25
                                    LocatePtArc(BSideWaist, BMidSideHip, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                    LocatePtArc(BSideWaist, BMidSideHip, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                    LocatePtArc(BSideWaist, BMidSideHip, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                                    LinePt(DartPt1, BSideHip, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                    Locate(DartPt1, DartPoint, LenDart, DartPoint)
                            End Select
                        End If
                        DrawDartLeg(dpP0, DartPoint)
                        DrawDartLeg(dpP1, DartPoint)
                        DrawDartCenter(DartPt1, DartPoint)
                End Select
            End If 'End If WildCut
        End With


    End Sub
    ''' <summary>
    ''' Marks the crotch tuck as a centre line at hip level from the FMidHip X to FSideHip, plus two
    ''' arc markings 0.5 either side of it in Y.
    ''' </summary>
    Friend Sub DrawPantsCrotchTuck(ByVal FMidHip As Point2d, ByVal FSideHip As Point2d)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y
        ' LegLength is overwritten with the length of the tuck line, which changes the shared
        ' value that other routines may read.
        LegLength = LINELENGTH(dpP0, FSideHip)
        DrawDartCenter(dpP0, FSideHip)

        ' Each marking pairs a point at FMidHip.X with one 0.25 lower in X at the same Y, and
        ' passes FSideHip as the third point; this first one is 0.5 lower in Y than the tuck line.
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y - 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)

        ' The second marking repeats the same pattern 0.5 higher in Y, so the two arcs sit
        ' symmetrically about the tuck line.
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub
End Module
