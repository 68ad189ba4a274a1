''' <summary>
''' Draws the pattern pieces for a family of flared knit skirts, with the front and the back of each
''' style in its own Sub: plain flared, yoked, stretch-yoked, gored and ten-gored. Each Sub first
''' reloads the waist and hip points through modCalcSkirtDarts.GetKnitSkirtDimensions. It then draws
''' seams, darts, grainlines, hemline and labels onto CAD layers and publishes hem and waist lengths
''' in globals such as gdFHemline and gdBWaistLength. The flared, gored and ten-gored Subs shape the
''' side seam in one of four ways, chosen by comparing FlareDepth with zero and with HipDepth, and
''' tilt the lower seam by an angle derived from HemFlare. Module fields such as DartAngle keep
''' their values between Subs, so the yoke back Subs must run after their front Sub.
''' </summary>
Module modKnitSkirtsFlared
    ''' <summary>
    ''' Scratch points shared by all Subs. dpP0 and dpP1 are reassigned many times within one Sub,
    ''' as reference verticals, arc middle points, grainline ends, label anchors and offsets, so
    ''' read them only right after the lines that set them.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, LeftBot As Point2d
    Dim RDart3 As Point2d, LDart3 As Point2d
    ''' <summary>
    ''' Hem-side points of the gored pieces, plus the hem lengths of the two extra ten-gored pieces.
    ''' The ten-gored Subs store each piece's hem length here before adding the lengths into their
    ''' totals, and the back overwrites what the front left.
    ''' </summary>
    Dim dSideHemLength As Double, dCenterHemLength As Double, SideFrontHem As Point2d, SideBackHem As Point2d, FCenterHem As Point2d
    Dim FPanelHem As Point2d, BCenterHem As Point2d, BPanelHem As Point2d, CfHem As Point2d, CbHem As Point2d, FSideHem As Point2d, BSideHem As Point2d
    ''' <summary>
    ''' Waist and hip corner points. Every Sub passes them to GetKnitSkirtDimensions first and then
    ''' works from the values left there, so a waist raised or lowered in one Sub is reloaded at the
    ''' start of the next.
    ''' </summary>
    Dim FSideWaist As Point2d, BSideWaist As Point2d, FSideHip As Point2d, BSideHip As Point2d, CfWaistPt As Point2d, CbWaistPt As Point2d
    Dim FMidHip As Point2d, BMidHip As Point2d
    ''' <summary>
    ''' FWaist and BWaist come from the dimension load and size the second dart in the ten-gored
    ''' Subs. DartAngle is assigned only in the two yoke front Subs and is read unchanged by the two
    ''' yoke back Subs. LegLength is a running scratch length.
    ''' </summary>
    Dim FWaist As Double, BWaist As Double, DartAngle As Double, LegLength As Double
    Dim RDart1 As Point2d, RDart2 As Point2d, LDart1 As Point2d, LDart2 As Point2d, DartPt1 As Point2d, DartPt2 As Point2d
    ''' <summary>
    ''' Flare angle of the seam being built. In the gored and ten-gored Subs, the pieces drawn after
    ''' the side piece mostly reuse the value that piece left, so their gore edges flare by the same
    ''' amount.
    ''' </summary>
    Dim dAngle As Double

    ''' <summary>
    ''' Draws the one-piece flared front on SkirtFrontSeamLayer: side seam, waist finish, straight
    ''' and bias grainlines, hemline, seam allowances and label. It records gdFHemline and, for some
    ''' waist types, gdFWaistLength. Any exception is passed to GeneralError with this method's
    ''' name, and the Sub returns with the drawing as far as it got.
    ''' </summary>
    Friend Sub KnitFlaredSkirtFront()
        Dim BotArc As Point2d

        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLFront)
            ' The hemline calculation takes FSideHip, so it must follow the dimension load. CfHem
            ' and FSideHem then serve as the hem corners.
            modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' For style T1110-W, the center front waist and the side waist are both lifted by
            ' RaiseWaist and kept level. For example, a waist at Y 24 with RaiseWaist 1 becomes Y
            ' 25 at both corners.
            Select Case udtStyle.StyleName
                Case "T1110-W"
                    'keyhole back needs to raise front as well as back
                    CfWaistPt.Y = CfWaistPt.Y + udtSetting.RaiseWaist
                    FSideWaist.Y = CfWaistPt.Y
            End Select

            ' The center front seam is drawn after the style raise, so it runs from the final
            ' waist height down to CfHem.
            SkirtFrontSeams(CfWaistPt, CfHem)
            Dim dWaist2Hemline As Double

            dWaist2Hemline = LINELENGTH(CfWaistPt, CfHem)

            ' FSideHem is first placed straight below the hip at the center front hem height. The
            ' cases below rotate and shorten it, so this is only the unflared starting point.
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y

            ' A vertical reference at FDartPosition, from the waist down to hem level. INCHtoRAD
            ' turns HemFlare over this line into dAngle. Only the no-flare case uses this angle;
            ' the other cases recompute it from their own flare point.
            dpP0.X = udtSetting.FDartPosition
            dpP0.Y = CfWaistPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
            ' There are four cases by FlareDepth. At 0 the whole side seam tilts from the waist.
            ' Below HipDepth the flare starts on the waist-to-hip curve. Equal to HipDepth, it
            ' starts at the hip. Above HipDepth, it starts that far below the hip down the seam.
            If udtSetting.FlareDepth = 0 Then 'no flare straight sides
                LegLength = LINELENGTH(FSideHem, FSideWaist)
                ' LinePt swings FSideHem about FSideWaist by -dAngle while keeping its distance
                ' from the waist, so the hem corner moves sideways before its length along the
                ' seam is fixed.
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                'note the same code is used for a skirt with panel
                Locate(FSideWaist, FSideHem, udtSetting.FinLength + udtSetting.RaiseWaist - udtSetting.SsDrop, FSideHem)
                ' The Locate call above puts the hem corner FinLength + RaiseWaist - SsDrop along
                ' the tilted seam. For example, 22 + 1 - 0.5 places it 22.5 from the side waist.
                AddLineBP(FSideWaist, FSideHem)
                ' The hip notch is the point HipDepth down the tilted seam from the waist, marked
                ' with a filled rectangle. With HipDepth 7, it sits 7 along the seam.
                Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
                FilledRectangleMarking(dpP0)
            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'flare on hip arc
                ' The hip point lifted 0.25 is the middle point that defines the waist-to-hip
                ' curve for LocatePtArc. BotArc lands FlareDepth along that curve, and this Sub
                ' draws the seam above BotArc as a straight line.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, BotArc)
                AddLineBP(FSideWaist, BotArc)
                dpP1.X = BotArc.X
                dpP1.Y = FSideHem.Y
                ' The angle is retaken from a vertical through BotArc, so the flare pivots at the
                ' flare point rather than at the waist.
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                LegLength = LINELENGTH(FSideWaist, BotArc)
                ' The hem corner's distance below BotArc is FinLength minus the part already drawn
                ' above it, so the whole side seam totals FinLength. With FinLength 24 and 4 from
                ' waist to BotArc, the hem corner lands 20 below BotArc.
                Locate(BotArc, FSideHem, udtSetting.FinLength - LegLength, FSideHem)
                AddLineBP(BotArc, FSideHem)
                ' The hip marker goes below BotArc by whatever remains of HipDepth. With HipDepth
                ' 7 and 4 already used above BotArc, it sits 3 down the flared leg.
                Locate(BotArc, FSideHem, udtSetting.HipDepth - LegLength, dpP0)
                FilledRectangleMarking(dpP0)
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then '
                ' Here the flare starts exactly at the hip. BotArc is the hip point itself, the
                ' seam above it is a straight line, and the hip marker sits on the pivot.
                BotArc.X = FSideHip.X
                BotArc.Y = FSideHip.Y
                AddLineBP(FSideWaist, FSideHip)
                dpP1.X = BotArc.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                LegLength = LINELENGTH(FSideWaist, FSideHip)
                ' Same length rule as the hip-curve case, with the straight waist-to-hip distance
                ' as the part already used.
                Locate(BotArc, FSideHem, udtSetting.FinLength - LegLength, FSideHem)
                AddLineBP(BotArc, FSideHem)
                FilledRectangleMarking(FSideHip)
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 'flare depth below hip
                ' In the below-hip case, the waist-to-hip part is drawn as a curve through the
                ' lifted middle point. A straight unflared run of FlareDepth - HipDepth follows
                ' along the original vertical seam; for example, 9 - 7 puts BotArc 2 below the
                ' hip.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BotArc)
                AddLineBP(FSideHip, BotArc)
                dpP1.X = BotArc.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' The length used so far is the curve length plus the straight run. With a 7.1
                ' curve, a run of 2 and FinLength 24, the flared leg ends 14.9 below BotArc.
                LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip) + LINELENGTH(FSideHip, BotArc)
                Locate(BotArc, FSideHem, udtSetting.FinLength - LegLength, FSideHem)
                AddLineBP(BotArc, FSideHem)
                FilledRectangleMarking(FSideHip)
            End If

            ' LWaist codes 2, 3, 5 and 10 get the front casing unless giGarmentType is 3, which
            ' gets a plain waist line instead. Codes 1, 9 and 13 draw the line and also record
            ' gdFWaistLength; any other code draws the line only.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    If giGarmentType = 3 Then
                        AddLineBP(CfWaistPt, FSideWaist)
                    Else
                        ' call the casing code
                        DrawSkirtFrontCasing(CfWaistPt, FSideWaist, SkirtFrontSeamLayer, colLFront)
                    End If
                Case 1, 9, 13
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select

            ' The straight grainline sits at half the hip width and runs from 2 below the waist
            ' down to Y 2.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - 2.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = 2.0
            DrawGrainline(dpP0, dpP1)

            ' For the bias grainline, dpP1 is swung -45 degrees about dpP0, keeping the
            ' waist-to-hip-height length. Both ends then shift 3 to the right so the line stands
            ' apart from the straight grainline.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - 2.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = FSideHip.Y
            LegLength = LINELENGTH(dpP0, dpP1)
            LinePt(dpP0, dpP1, LegLength, DEG2RAD(-45), dpP1)
            dpP0.X = dpP0.X + 3.0
            dpP1.X = dpP1.X + 3.0
            DrawGrainline(dpP0, dpP1)
            ' The middle point for the hem curve, 0.25 left of CfHem at hem height. The same point
            ' is used again to measure the hem.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            'hemline
            Select Case udtStyleText.SkirtWrapShape
                ' With the Straight wrap shape, the style's hem curve is drawn, except for
                ' T1110-W, which gets an arc. The four curved shapes get an arc through the same
                ' three points. Any other shape value draws no hem here, though the length below
                ' is still computed.
                Case "Straight"
                    Select Case udtStyle.StyleName
                        Case "T1110-W"
                            AddArcBP(FSideHem, dpP1, CfHem)
                        Case Else
                            DrawHemlineCurve(FSideHem, dpP1, CfHem)
                    End Select
                Case "Diagonal", "Round Front", "Curved", "Scalloped" 'curve
                    AddArcBP(FSideHem, dpP1, CfHem)

            End Select
            ' The hem length is measured along the arc through dpP1 whichever drawing call was
            ' used, then gdFHemlineExt is added.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            ' For the elastic waist, LeftBot is placed ElasticWidth down the waist-to-hip curve.
            ' It bounds the faced waist band, which is drawn from the waist corners and the
            ' module's dart fields.
            If udtStyle.LWaist = 11 Then 'elastic
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.ElasticWidth, LeftBot)
                DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
            End If
            'add seams
            If udtSetting.SeamAll > 0 Then

                ' The hem seam helper runs only for the Straight wrap shape and not for T1110-W.
                ' Every other case goes straight on to AddSeams.
                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        Select Case udtStyle.StyleName
                            Case "T1110-W"
                                'skip
                            Case Else
                                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                        End Select
                End Select
                ' Seam allowances for the whole front layer are added after the hem seam, so they
                ' include it.
                AddSeams(SkirtFrontSeamLayer, colLFront, True)
            End If
            ' The front label sits 4 left of X 0 and 4 below the waist.
            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamLayer)


            Exit Sub
        Catch ex As Exception

            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Draws the one-piece flared back on SkirtBackSeamLayer the same way as the front, with its
    ''' reference points at negative X and the flare angle applied with the opposite sign. There is
    ''' no Try block, so an exception here reaches the caller. At the end, the back layer is passed
    ''' to SeparatePieces.
    ''' </summary>
    Friend Sub KnitFlaredSkirtBack()
        Dim RFarc As Point2d

        gActiveCAD.SetLayer(-1, SkirtBackSeamLayer)
        gActiveCAD.SetColor(-1, colLBack)
        modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        ' The back hem corners come from the back hemline calculation, which takes BSideHip from
        ' the dimension load.
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)


        ' T1110-W lifts the center back and side waist by RaiseWaist, matching the lift on the
        ' front.
        Select Case udtStyle.StyleName
            Case "T1110-W"
                'keyhole back needs to raise front as well as back
                CbWaistPt.Y = CbWaistPt.Y + udtSetting.RaiseWaist
                BSideWaist.Y = CbWaistPt.Y
        End Select

        SkirtBackSeams(CbWaistPt, CbHem)

        ' BSideHem starts straight below the back hip at the center back hem height, the unflared
        ' starting point.
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        ' A vertical reference at X -(gdBodyWidth - 3), from waist to hem; gdBodyWidth 20 gives X
        ' -17. The dAngle computed from it is used unchanged only in the no-flare case.
        dpP0.X = -(gdBodyWidth - 3.0)
        dpP0.Y = CbWaistPt.Y
        dpP1.X = dpP0.X
        dpP1.Y = BSideHem.Y
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        If udtSetting.FlareDepth = 0 Then 'no flare straight sides

            RFarc.X = BSideWaist.X
            RFarc.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSideHem, BSideWaist)
            ' The back rotates by +dAngle where the front uses -dAngle, so the two side seams tilt
            ' in mirror directions.
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            ' The hem corner uses the same FinLength + RaiseWaist - SsDrop distance along the
            ' tilted seam as the front.
            Locate(BSideWaist, BSideHem, udtSetting.FinLength + udtSetting.RaiseWaist - udtSetting.SsDrop, BSideHem)
            AddLineBP(BSideWaist, BSideHem)
            Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
            FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'flare on hip arc
            ' In the hip-curve case, RFarc lands FlareDepth along the back waist-to-hip curve, and
            ' the seam above it is drawn straight.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, RFarc)
            AddLineBP(BSideWaist, RFarc)
            dpP1.X = RFarc.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(RFarc, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(RFarc, dpP1)
            LinePt(RFarc, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, RFarc)
            ' The back uses the same total-length rule as the front: FinLength minus the
            ' waist-to-RFarc length gives the flared leg.
            Locate(RFarc, BSideHem, udtSetting.FinLength - LegLength, BSideHem)
            AddLineBP(RFarc, BSideHem)
            ' The hip marker goes down the flared leg by what remains of HipDepth after the part
            ' above RFarc.
            Locate(RFarc, BSideHem, udtSetting.HipDepth - LegLength, dpP0)
            FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then '
            ' In the at-hip case, RFarc is located on the curve, but the seam and the flare pivot
            ' use BSideHip directly.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, RFarc)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddLineBP(BSideWaist, BSideHip)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, BSideHip)
            Locate(BSideHip, BSideHem, udtSetting.FinLength - LegLength, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 'flare depth below hip
            ' In the below-hip case, the back curve runs from waist to hip, then straight for
            ' FlareDepth - HipDepth, and RFarc becomes the pivot.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip) 'hip
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, RFarc)
            AddLineBP(BSideHip, RFarc)
            dpP1.X = RFarc.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(RFarc, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(RFarc, dpP1)
            LinePt(RFarc, dpP1, LegLength, dAngle, BSideHem)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' The used length is the curve plus the straight run, so the side seam totals
            ' FinLength.
            LegLength = LENGTHOFARC(BSideWaist, dpP1, BSideHip) + LINELENGTH(BSideHip, RFarc)
            Locate(RFarc, BSideHem, udtSetting.FinLength - LegLength, BSideHem)
            AddLineBP(RFarc, BSideHem)
            FilledRectangleMarking(BSideHip)

        End If


        ' Back waist finish, with the same code groups as the front. Codes 1, 9 and 13 record
        ' gdBWaistLength.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                If giGarmentType = 3 Then
                    AddLineBP(CbWaistPt, BSideWaist)
                Else
                    ' call the casing code
                    DrawSkirtBackCasing(CbWaistPt, BSideWaist, SkirtBackSeamLayer, colLBack)
                End If
            Case 1, 9, 13
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
        End Select
        ' The straight grainline sits 3 right of center back, from 2 below the waist down to Y 2.
        dpP0.X = CbWaistPt.X + 3.0
        dpP0.Y = CbWaistPt.Y - 2.0
        dpP1.X = CbWaistPt.X + 3.0
        dpP1.Y = 2.0
        DrawGrainline(dpP0, dpP1)

        ' The bias grainline turns +45 degrees, mirroring the front's -45, and then shifts 2 to
        ' the left.
        dpP0.X = CbWaistPt.X + 3.0
        dpP0.Y = CbWaistPt.Y - 2.0
        dpP1.X = CbWaistPt.X + 3.0
        dpP1.Y = BSideHip.Y
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, DEG2RAD(45), dpP1)
        dpP0.X = dpP0.X - 2.0
        dpP1.X = dpP1.X - 2.0
        DrawGrainline(dpP0, dpP1)

        ' The hem curve's middle point is 0.25 right of center back at Y 0.
        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = 0
        ' The back hem shape depends on the style name, not on SkirtWrapShape. T1110-W and S1106-W
        ' get an arc; the others get the style's hem curve.
        Select Case udtStyle.StyleName
            Case "T1110-W", "S1106-W"
                AddArcBP(CbHem, dpP1, BSideHem)
            Case Else
                DrawHemlineCurve(CbHem, dpP1, BSideHem)
        End Select
        ' The back hem length is the arc length through the same middle point plus gdBHemlineExt.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt


        'cb
        If udtStyle.LWaist = 11 Then 'elastic
            ' For the elastic waist, LeftBot is ElasticWidth down the back curve, bounding the
            ' faced waist band.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.ElasticWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If
        'add seams
        If udtSetting.SeamAll > 0 Then

            ' The hem seam helper is skipped for T1110-W and S1106-W, matching the arc hem they
            ' get.
            Select Case udtStyle.StyleName

                Case "T1110-W", "S1106-W"
                    'skip
                Case Else
                    DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            End Select
            AddSeams(SkirtBackSeamLayer, colLBack, True)
        End If
        ' The back label sits 2 inside -gdBodyWidth and 4 below the waist.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamLayer)


        'separate back
        dpP0.X = -25.0
        ' The back layer is passed to SeparatePieces with an X offset of -25 and a Y offset of 0.
        dpP0.Y = 0.0
        SeparatePieces(SkirtBackSeamLayer, dpP0)


    End Sub
    ''' <summary>
    ''' Draws the front of the flared yoke skirt, which is the part below the yoke. The waist is
    ''' lowered by LYokeDepth, then the side seam below it is tilted by DartAngle, which stays in
    ''' the module field for the back. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub KnitFlaredYokeSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLFront)
            modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            ' FMidHip, 0.25 above the hip, is the middle point of the side curve. It is rotated
            ' along with the seam so the curve keeps its shape after the tilt.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' FSideHem starts straight below the hip at Y 0, the hem level in this Sub.
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0.0


            'add yoke
            Select Case udtStyle.WaistFit
                ' WaistFit 3 lowers the side waist straight down by LYokeDepth. Other fits find
                ' the new side waist LYokeDepth along the waist-to-hip curve and write it back
                ' over FSideWaist.
                Case 3
                    'side back
                    FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
                Case Else

                    LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.LYokeDepth, FSideWaist)
            End Select

            ' Center front takes the new waist height so the yoke line is level. A lowered side
            ' waist at Y 21 puts CfWaistPt at Y 21.
            CfWaistPt.Y = FSideWaist.Y
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' DartAngle comes from HemFlare over the vertical from the new side waist down to Y 0.
            ' The yoke back Sub reads it from the module field.
            dpP1.X = FSideWaist.X
            dpP1.Y = 0.0
            DartAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare)
            ' Mid-hip, hip and hem are each rotated about FSideWaist by -DartAngle, using a
            ' distance measured just before each call. They keep their distances from the waist
            ' and swing together as one seam.
            LegLength = LINELENGTH(FSideWaist, FMidHip)
            LinePt(FSideWaist, FMidHip, LegLength, -DartAngle, FMidHip)

            LegLength = LINELENGTH(FSideWaist, FSideHip)
            LinePt(FSideWaist, FSideHip, LegLength, -DartAngle, FSideHip)

            LegLength = LINELENGTH(FSideWaist, FSideHem)
            LinePt(FSideWaist, FSideHem, LegLength, -DartAngle, FSideHem)
            AddLineBP(CfWaistPt, FSideWaist)

            ' gdFWaistLength here is the lowered yoke line, from center front to the side.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            ' WaistFit 3 joins waist to hip with a straight line. Other fits use the curve through
            ' the rotated FMidHip.
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)

            ' The hem curve's middle point is at X -0.25 on Y 0. The same point is used to measure
            ' gdFHemline.
            dpP1.X = -0.25
            dpP1.Y = 0
            DrawHemlineCurve(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            'add seams
            If udtSetting.SeamAll > 0 Then
                ' The hem seam helper gets the rotated hip and hem points before the allowances
                ' are added.
                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                AddSeams(SkirtFrontSeamLayer, colLFront, True)
            End If
            ' The label sits 6 left of X 0 and 2 below the rotated hip.
            dpP0.X = -6.0
            dpP0.Y = FSideHip.Y - 2.0
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamLayer)

            Exit Sub
        Catch ex As Exception

            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Draws the back below the yoke, mirroring the front. It rotates by DartAngle as
    ''' KnitFlaredYokeSkirtFront left it, so running it first uses whatever the field last held,
    ''' which is 0 if it was never set. There is no Try block here.
    ''' </summary>
    Friend Sub KnitFlaredYokeSkirtBack()


        gActiveCAD.SetLayer(-1, SkirtBackSeamLayer)
        gActiveCAD.SetColor(-1, colLBack)
        modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        BSideHem.X = BSideHip.X
        BSideHem.Y = 0.0

        'add yoke
        Select Case udtStyle.WaistFit
            Case 3
                'side back
                BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
            Case Else
                LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.LYokeDepth, BSideWaist)
        End Select

        ' Center back is set level with the lowered side waist before the center back seam is
        ' drawn.
        CbWaistPt.Y = BSideWaist.Y
        SkirtBackSeams(CbWaistPt, CbHem)

        ' The rotation uses +DartAngle, mirroring the front's -DartAngle, in the order hip,
        ' mid-hip, hem. Each distance is taken just before its call.
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideWaist, BSideHip, LegLength, DartAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, BSideWaist)
        LinePt(BSideWaist, BMidHip, LegLength, DartAngle, BMidHip)

        LegLength = LINELENGTH(BSideWaist, BSideHem)
        LinePt(BSideWaist, BSideHem, LegLength, DartAngle, BSideHem)

        AddLineBP(CbWaistPt, BSideWaist)

        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        AddLineBP(BSideHip, BSideHem)
        ' The hip marker goes on the rotated hip point, after the side seam is drawn.
        FilledRectangleMarking(BSideHip)

        ' The hem curve's middle point is 0.25 right of center back at Y 0.
        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = 0
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt


        'add seams
        If udtSetting.SeamAll > 0 Then

            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            AddSeams(SkirtBackSeamLayer, colLBack, True)

        End If
        ' The label and the separation offset use FSideHip from this Sub's own dimension load.
        ' Only back points were rotated here, so FSideHip is unrotated.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = FSideHip.Y - 2.0
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamLayer)

        'separate back
        dpP0.X = FSideHip.X
        ' The back layer is passed to SeparatePieces with the front hip's X as the offset.
        dpP0.Y = 0.0
        SeparatePieces(SkirtBackSeamLayer, dpP0)


    End Sub
    ''' <summary>
    ''' The stretch yoke front is drawn like the yoke front, with three differences: the original
    ''' waist length is recorded before lowering, the side below the yoke starts vertical at the
    ''' hip's X, and all side lines are straight. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub KnitStretchYokeFlaredSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLFront)
            modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0.0

            'add yoke
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' After gdFWaistLength has recorded the full original waist, FSideWaist moves onto the
            ' hip's X and down by LYokeDepth. A side waist at (8.5, 24) with hip X 9 and depth 3
            ' becomes (9, 21).
            FSideWaist.X = FSideHip.X
            FSideWaist.Y = FSideWaist.Y - udtSetting.LYokeDepth
            CfWaistPt.Y = FSideWaist.Y
            SkirtFrontSeams(CfWaistPt, CfHem)

            dpP1.X = FSideWaist.X
            dpP1.Y = 0.0
            ' DartAngle is set here too, for KnitStretchYokeFlaredSkirtBack to reuse.
            DartAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(FSideWaist, FMidHip)
            LinePt(FSideWaist, FMidHip, LegLength, -DartAngle, FMidHip)

            LegLength = LINELENGTH(FSideWaist, FSideHip)
            LinePt(FSideWaist, FSideHip, LegLength, -DartAngle, FSideHip)

            LegLength = LINELENGTH(FSideWaist, FSideHem)
            LinePt(FSideWaist, FSideHem, LegLength, -DartAngle, FSideHem)
            AddLineBP(CfWaistPt, FSideWaist)
            ' Waist-to-hip is drawn straight even though FMidHip was rotated; FMidHip takes no
            ' part in this drawing.
            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            dpP1.X = -0.25
            dpP1.Y = 0
            DrawHemlineCurve(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            'add seams
            If udtSetting.SeamAll > 0 Then
                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                AddSeams(SkirtFrontSeamLayer, colLFront, True)
            End If
            dpP0.X = -6.0
            dpP0.Y = FSideHip.Y - 2.0
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamLayer)

            Exit Sub
        Catch ex As Exception

            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Draws the stretch yoke back, mirroring the front. It uses DartAngle as the last front Sub
    ''' left it. There is no Try block here.
    ''' </summary>
    Friend Sub KnitStretchYokeFlaredSkirtBack()
        gActiveCAD.SetLayer(-1, SkirtBackSeamLayer)
        gActiveCAD.SetColor(-1, colLBack)
        modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        BSideHem.X = BSideHip.X
        BSideHem.Y = 0.0

        'add yoke
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        ' gdBWaistLength recorded the original back waist on the line above. BSideWaist then moves
        ' onto the back hip's X and drops by LYokeDepth.
        BSideWaist.X = BSideHip.X
        BSideWaist.Y = BSideWaist.Y - udtSetting.LYokeDepth
        CbWaistPt.Y = BSideWaist.Y

        SkirtBackSeams(CbWaistPt, CbHem)

        LegLength = LINELENGTH(BSideHip, BSideWaist)
        ' Hip, mid-hip and hem rotate by +DartAngle about the lowered side waist, each using its
        ' own distance.
        LinePt(BSideWaist, BSideHip, LegLength, DartAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, BSideWaist)
        LinePt(BSideWaist, BMidHip, LegLength, DartAngle, BMidHip)

        LegLength = LINELENGTH(BSideWaist, BSideHem)
        LinePt(BSideWaist, BSideHem, LegLength, DartAngle, BSideHem)
        AddLineBP(CbWaistPt, BSideWaist)
        AddLineBP(BSideWaist, BSideHip)

        AddLineBP(BSideHip, BSideHem)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = 0
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt


        'add seams
        If udtSetting.SeamAll > 0 Then

            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            AddSeams(SkirtBackSeamLayer, colLBack, True)

        End If
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = FSideHip.Y - 2.0
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamLayer)

        'separate back
        dpP0.X = FSideHip.X - 2.0
        ' The back layer is passed to SeparatePieces with an X offset of the front hip's X minus
        ' 2.
        dpP0.Y = 0.0
        SeparatePieces(SkirtBackSeamLayer, dpP0)
    End Sub
    ''' <summary>
    ''' Gored front: the front is split at a dart line into a center front piece on
    ''' SkirtFrontSeamLayer and a side front piece on SkirtSideFrontSeamLayer. The side front is
    ''' drawn first, and its flare angle and flare height are reused for the center piece's gore
    ''' edge. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub KnitFlaredGoredSkirtFront()
        Dim BotArc As Point2d, LDartMid As Point2d

        Dim CfHem2 As Point2d
        Try

            modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            ' The local CfHem2 holds the center front hem corner from the front hemline
            ' calculation.
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem2, FSideHip, FSideHem)

            'add darts
            Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            ' The dart legs coincide, so the dart is a zero-width seam line from the waist
            ' straight down to DartPt1, shared by both pieces.
            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            ' DartPt1 is LFDartLength straight below the waist point. A waist at Y 24 with a
            ' length of 5 gives Y 19.
            DartPt1.X = RDart1.X
            DartPt1.Y = RDart1.Y - udtSetting.LFDartLength

            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem2.Y

            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = CfHem2.Y

            ' The dart's X goes into gdpEmpireFRDart and gdpEmpireFLDart for use outside this Sub.
            gdpEmpireFRDart.X = RDart1.X
            gdpEmpireFLDart.X = LDart1.X

            gActiveCAD.SetLayer(-1, SkirtFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLFront)
            ' Center front waist: the casing codes draw the gored casing across both layers from
            ' the dart point. Codes 1 and 13 draw center front to dart and set gdFWaistLength to
            ' the full waist, which is replaced later; code 4 draws nothing.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, SkirtFrontSeamLayer, colLFront, SkirtSideFrontSeamLayer, colLSFront)

                Case 1, 13
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 4 'Unfinished
            End Select

            SkirtFrontSeams(CfWaistPt, CfHem2)

            ' Lines from here on go to the side front layer.
            gActiveCAD.SetLayer(-1, SkirtSideFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLSFront)
            ' Codes 1, 9 and 13 draw the side front waist from the side to the dart.
            Select Case udtStyle.LWaist
                Case 1, 9, 13
                    AddLineBP(FSideWaist, LDart1)
            End Select

            ' The gore hem points start at the dart's X on Y 0, before they are tilted.
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = 0
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0
            ' The side front uses the same four cases as the plain flared front, but HemFlare is
            ' split by 3. HemFlare 6 gives each tilted edge a flare of 2.
            If udtSetting.FlareDepth = 0 Then 'no flare
                'side front
                LDartMid.X = DartPt1.X
                LDartMid.Y = DartPt1.Y
                BotArc.X = FSideWaist.X
                BotArc.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                LegLength = LINELENGTH(FSideHem, FSideWaist)
                ' The side seam swings by -dAngle and the gore edge by +dAngle, so the side front
                ' widens toward the hem on both edges.
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSideWaist, FSideHem)

                LegLength = LINELENGTH(LDartMid, SideFrontHem)
                LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(LDartMid, SideFrontHem)
            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'flare on hip arc
                LDartMid.X = DartPt1.X
                LDartMid.Y = DartPt1.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' BotArc lands FlareDepth down the waist-to-hip curve. The seam above it is drawn
                ' as a curve, with a middle point 0.25 above BotArc.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, BotArc)

                dpP1.X = BotArc.X
                dpP1.Y = BotArc.Y + 0.25
                AddArcBP(FSideWaist, dpP1, BotArc)

                dpP1.X = BotArc.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(BotArc, FSideHem)
                ' If the flare point is at or below the dart end, the gore edge runs straight from
                ' DartPt1 down to the flare height before flaring. Otherwise it flares directly
                ' from DartPt1.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    LDartMid.X = DartPt1.X
                    LDartMid.Y = BotArc.Y
                    LegLength = LINELENGTH(LDartMid, SideFrontHem)
                    LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(DartPt1, LDartMid)
                    AddLineBP(LDartMid, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                Else
                    LDartMid.X = DartPt1.X
                    LDartMid.Y = DartPt1.Y
                    LegLength = LINELENGTH(LDartMid, SideFrontHem)
                    LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(LDartMid, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                End If
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then '
                'side front
                LDartMid.X = DartPt1.X
                LDartMid.Y = -udtSetting.LFDartLength
                BotArc.X = FSideHip.X
                BotArc.Y = FSideHip.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' WaistFit 3 joins waist to hip with a straight line; other fits use the curve.
                If udtStyle.WaistFit = 3 Then 'straight side
                    AddLineBP(FSideWaist, FSideHip)
                Else 'arc
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If

                dpP1.X = BotArc.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(BotArc, FSideHem)
                ' With the flare at the hip and the dart ending above it, the gore edge drops
                ' straight to hip height before flaring.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    LDartMid.Y = FSideHip.Y
                    LegLength = LINELENGTH(LDartMid, SideFrontHem)
                    LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(DartPt1, LDartMid)
                    AddLineBP(LDartMid, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                Else
                    LDartMid.Y = DartPt1.Y
                    LegLength = LINELENGTH(LDartMid, SideFrontHem)
                    LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(LDartMid, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 'flare depth below hip
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                If udtStyle.WaistFit = 3 Then 'straight side
                    AddLineBP(FSideWaist, FSideHip)
                Else 'arc
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
                ' Below the hip, BotArc sits FlareDepth - HipDepth down the vertical side seam
                ' from the hip.
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BotArc)
                AddLineBP(FSideHip, BotArc)
                dpP1.X = BotArc.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(BotArc, FSideHem)

                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                ' The gore edge drops straight from DartPt1 to BotArc's height, then flares,
                ' matching the side seam's flare point.
                LDartMid.X = DartPt1.X
                LDartMid.Y = BotArc.Y
                AddLineBP(DartPt1, LDartMid)
                LegLength = LINELENGTH(LDartMid, SideFrontHem)
                LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(LDartMid, SideFrontHem)

            End If
            ' The waist length is the horizontal distance from X 0 to the dart plus the side
            ' front's waist. A dart at X 3 and a side piece of 5.5 give 8.5.
            gdFWaistLength = System.Math.Abs(RDart1.X) + LINELENGTH(LDart1, FSideWaist)
            ' The side front grainline sits 2 left of the dart, from 2 below the waist to 2 above
            ' the side hem corner.
            dpP0.X = LDart1.X - 2.0
            dpP0.Y = LDart1.Y - 2.0
            dpP1.X = LDart1.X - 2.0
            dpP1.Y = FSideHem.Y + 2.0
            DrawGrainline(dpP0, dpP1)


            ' The point 3 left of and 0.25 below SideFrontHem is used only to measure the side
            ' front hem as an arc; DrawHemline draws from the two end points.
            dpP1.X = SideFrontHem.X - 3.0
            dpP1.Y = SideFrontHem.Y - 0.25
            DrawHemline(FSideHem, SideFrontHem)

            gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem) + gdFHemlineExt
            ' Lines from here on go to the center front layer.
            gActiveCAD.SetLayer(-1, SkirtFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLFront)
            ' The center piece's gore edge turns by -dAngle, opposite to the side front's +dAngle,
            ' so both sides of the gore seam gain flare. dAngle is still the side front's value.
            If udtSetting.FlareDepth = 0 Then 'no flare straight sides
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
                ' With NumGores 2, the center front edge also swings by +dAngle, so this piece
                ' flares on both edges.
                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, CfHem2)
                    LinePt(CfWaistPt, CfHem2, LegLength, dAngle, CfHem2)
                    AddLineBP(CfWaistPt, CfHem2)

                End If
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                ' When the flare point is at or above the dart end, the center piece is drawn as
                ' in the no-flare case.
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
                If udtStyle.NumGores = 2 Then

                    LegLength = LINELENGTH(CfWaistPt, CfHem2)
                    LinePt(CfWaistPt, CfHem2, LegLength, dAngle, CfHem2)
                    AddLineBP(CfWaistPt, CfHem2)
                End If
            Else
                ' When the flare point is below the dart end, the gore edge runs straight down to
                ' LDartMid, which still holds the side front's flare height, and then flares.
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)

                'hemline
                AddLineBP(DartPt1, LDartMid)
                FCenterHem.X = LDartMid.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(LDartMid, FCenterHem)
                LinePt(LDartMid, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(LDartMid, FCenterHem)
                ' With NumGores 2, center front drops straight at X 0 to that same height before
                ' flaring.
                If udtStyle.NumGores = 2 Then
                    dpP1.X = 0
                    dpP1.Y = LDartMid.Y
                    AddLineBP(CfWaistPt, dpP1)
                    LegLength = LINELENGTH(dpP1, CfHem2)
                    LinePt(dpP1, CfHem2, LegLength, dAngle, CfHem2)
                    AddLineBP(dpP1, CfHem2)
                End If
            End If
            'hemline
            Select Case udtStyleText.SkirtWrapShape
                ' The Straight wrap shape marks the center hem with DrawMarkings; other shapes
                ' draw a plain line.
                Case "Straight"
                    DrawMarkings(CfHem2, FCenterHem)


                Case Else
                    AddLineBP(CfHem2, FCenterHem)

            End Select
            ' The center Front piece's hem is added to the side front total, measured straight to
            ' match the straight hem.
            gdFHemline = gdFHemline + LINELENGTH(CfHem2, FCenterHem)

            'add seams
            If udtSetting.SeamAll > 0 Then

                ' DartPt1 is passed for both dart arguments because the dart has zero width.
                DrawFlaredGoredFrontHemline(CfHem2, DartPt1, DartPt1, FSideHip, FCenterHem, SideFrontHem, FSideHem)

            End If
            'add seams
            If udtSetting.SeamAll > 0 Then
                ' Allowances are added separately for the center front and side front layers.
                AddSeams(SkirtFrontSeamLayer, colLFront, True)
                AddSeams(SkirtSideFrontSeamLayer, colLSFront, True)
            End If


            ' The front label sits near X 0, and the side front label 3 beyond the hip, both 4
            ' below the waist.
            dpP0.X = -2.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamLayer)

            dpP0.X = FSideHip.X + 3.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Side Front"
            DrawText(dpP0, SkirtSideFrontSeamLayer)

            ' Only the side front layer is moved, with an X offset of -10.
            dpP0.X = -10.0
            dpP0.Y = 0.0
            SeparatePieces(SkirtSideFrontSeamLayer, dpP0)


            Exit Sub
        Catch ex As Exception

            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Gored back: mirrors the gored front, with a center back piece on SkirtBackSeamLayer and a
    ''' side back piece on SkirtSideBackSeamLayer, flare signs reversed and circle markers at the
    ''' dart point. There is no Try block here.
    ''' </summary>
    Friend Sub KnitFlaredGoredSkirtBack()

        Dim RFarc As Point2d, LDartMid As Point2d

        gActiveCAD.SetLayer(-1, SkirtBackSeamLayer)
        gActiveCAD.SetColor(-1, colLBack)
        modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        'add darts
        Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)

        ' The back dart legs coincide at BDartPosition from center back, forming a zero-width seam
        ' line.
        RDart1.X = LDart1.X
        RDart1.Y = LDart1.Y
        ' DartPt1 is LBDartLength below the dart's waist point.
        DartPt1.X = RDart1.X
        DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

        BCenterHem.X = DartPt1.X
        BCenterHem.Y = CbHem.Y

        SideBackHem.X = DartPt1.X
        SideBackHem.Y = CbHem.Y
        ' The casing codes draw the gored back casing across both back layers from LDart1. Codes 1
        ' and 13 record the full back waist, which is replaced later.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, SkirtBackSeamLayer, colLBack, SkirtSideBackSeamLayer, colLSBack)

            Case 1, 13
                AddLineBP(CbWaistPt, RDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 4 'Unfinished
        End Select
        SkirtBackSeams(CbWaistPt, CbHem)
        ' Lines from here on go to the side back layer.
        gActiveCAD.SetLayer(-1, SkirtSideBackSeamLayer)
        gActiveCAD.SetColor(-1, colLSBack)
        Select Case udtStyle.LWaist
            Case 1, 9, 13
                AddLineBP(BSideWaist, LDart1)
        End Select

        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        ' The side back splits HemFlare by 3. Its side seam turns by +dAngle and its gore edge by
        ' -dAngle, opposite to the front.
        If udtSetting.FlareDepth = 0 Then 'no flare
            'side back
            LDartMid.X = DartPt1.X
            LDartMid.Y = DartPt1.Y
            RFarc.X = BSideWaist.X
            RFarc.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            LegLength = LINELENGTH(BSideHem, BSideWaist)
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSideWaist, BSideHem)

            LegLength = LINELENGTH(LDartMid, SideBackHem)
            LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(LDartMid, SideBackHem)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'flare above hip arc
            ' On the hip curve, RFarc lands FlareDepth along the back curve, and the seam above it
            ' is drawn as a curve with a middle point 0.25 above RFarc.
            LDartMid.X = DartPt1.X
            LDartMid.Y = DartPt1.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, RFarc)
            dpP1.X = RFarc.X
            dpP1.Y = RFarc.Y + 0.25
            AddArcBP(BSideWaist, dpP1, RFarc)
            dpP1.X = RFarc.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(RFarc, dpP1, udtSetting.HemFlare / 3)

            LegLength = LINELENGTH(RFarc, dpP1)
            LinePt(RFarc, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(RFarc, BSideHem)

            AddLineBP(RDart1, DartPt1)

            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then

                LDartMid.X = DartPt1.X
                LDartMid.Y = DartPt1.Y
                LegLength = LINELENGTH(LDartMid, SideBackHem)
                LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(LDartMid, SideBackHem)
                FilledCircleMarking(DartPt1)
            Else
                LDartMid.X = DartPt1.X
                LDartMid.Y = DartPt1.Y
                LegLength = LINELENGTH(LDartMid, SideBackHem)
                LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(LDartMid, SideBackHem)
            End If

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 'flare at hip
            'side back
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' RFarc is found on the curve here and is later passed to the hem seam helper, while
            ' the seam itself pivots at BSideHip.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, RFarc)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If udtStyle.WaistFit = 3 Then 'straight side
                AddLineBP(BSideWaist, BSideHip)
            Else 'arc
                AddArcBP(BSideWaist, dpP1, BSideHip)
            End If
            dpP1.X = BSideHip.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            ' With the dart ending above the hip, the gore edge drops straight to hip height
            ' before flaring.
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                LDartMid.X = DartPt1.X
                LDartMid.Y = BSideHip.Y
                LegLength = LINELENGTH(LDartMid, SideBackHem)
                LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)

                AddLineBP(RDart1, DartPt1)
                AddLineBP(DartPt1, LDartMid)
                AddLineBP(LDartMid, SideBackHem)
                FilledCircleMarking(DartPt1)
            Else
                LDartMid.Y = DartPt1.Y
                LegLength = LINELENGTH(LDartMid, SideBackHem)
                LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(RDart1, DartPt1)
                AddLineBP(LDartMid, SideBackHem)
                FilledCircleMarking(DartPt1)
            End If
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 'flare depth below hip
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If udtStyle.WaistFit = 3 Then 'straight side
                AddLineBP(BSideWaist, BSideHip)
            Else 'arc
                AddArcBP(BSideWaist, dpP1, BSideHip)
            End If
            ' Below the hip, RFarc sits FlareDepth - HipDepth down the vertical seam, and the gore
            ' edge drops to RFarc's height.
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, RFarc)
            AddLineBP(BSideHip, RFarc)
            dpP1.X = RFarc.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(RFarc, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(RFarc, dpP1)
            LinePt(RFarc, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(RFarc, BSideHem)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            LDartMid.X = DartPt1.X
            LDartMid.Y = RFarc.Y
            AddLineBP(DartPt1, LDartMid)
            LegLength = LINELENGTH(LDartMid, SideBackHem)
            LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(LDartMid, SideBackHem)

        End If


        ' The point 3 right of and 0.25 below SideBackHem is used only to measure the side back
        ' hem as an arc.
        dpP1.X = SideBackHem.X + 3.0
        dpP1.Y = SideBackHem.Y - 0.25
        DrawHemline(BSideHem, SideBackHem)

        gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem) + gdBHemlineExt
        ' The back waist is the body width minus the dart's distance from X 0, plus the side back
        ' waist. gdBodyWidth 20 and LDart1.X -17 give 3 plus the side back length.
        gdBWaistLength = gdBodyWidth - System.Math.Abs(LDart1.X) + LINELENGTH(RDart1, BSideWaist)
        ' The side back grainline sits 2 right of the dart.
        dpP0.X = LDart1.X + 2.0
        dpP0.Y = LDart1.Y - 2.0
        dpP1.X = LDart1.X + 2.0
        dpP1.Y = BSideHem.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        ' Lines from here on go to the center back layer.
        gActiveCAD.SetLayer(-1, SkirtBackSeamLayer)
        gActiveCAD.SetColor(-1, colLBack)
        ' The center back gore edge turns by +dAngle, opposite to the side back's -dAngle.
        If udtSetting.FlareDepth = 0 Then 'no flare straight sides

            AddLineBP(LDart1, DartPt1)

            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)

            ' With NumGores 2, center back also swings by -dAngle.
            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(CbWaistPt, CbHem)

            End If

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            ' When the flare point is at or above the dart end, the piece is drawn as in the
            ' no-flare case.
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(CbWaistPt, CbHem)
            End If
        Else

            ' In this branch LDartMid keeps the height set in the side back pass, so the gore edge
            ' drops to that height before flaring.
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            LDartMid.X = DartPt1.X
            AddLineBP(DartPt1, LDartMid)

            'hemline

            BCenterHem.X = LDartMid.X
            BCenterHem.Y = BCenterHem.Y


            LegLength = LINELENGTH(LDartMid, BCenterHem)
            LinePt(LDartMid, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(LDartMid, BCenterHem)
            ' With NumGores 2, the center back edge drops straight to the same height, then
            ' flares.
            If udtStyle.NumGores = 2 Then
                dpP1.X = CbWaistPt.X
                dpP1.Y = LDartMid.Y
                AddLineBP(CbWaistPt, dpP1)
                LegLength = LINELENGTH(dpP1, CbHem)
                LinePt(dpP1, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(dpP1, CbHem)
            End If
        End If
        ' The center back hem is a straight line, and its length is added to the side back's hem
        ' length.
        DrawHemline(CbHem, BCenterHem)
        ' The center back hem is added to the side back total above.
        gdHemLength = LINELENGTH(CbHem, BCenterHem)
        gdBHemline = gdBHemline + gdHemLength
        dpP0.X = LDart1.X + 2.0
        dpP0.Y = LDart1.Y - 2.0
        dpP1.X = LDart1.X + 2.0
        dpP1.Y = BSideHem.Y + 2.0

        'add seams
        If udtSetting.SeamAll > 0 Then

            ' DartPt1 is passed twice for the zero-width dart, and RFarc for the flare point.
            DrawFlaredGoredBackHemline(CbHem, DartPt1, DartPt1, RFarc, BCenterHem, SideBackHem, BSideHem)

        End If
        'add seams
        If udtSetting.SeamAll > 0 Then
            ' Allowances are added for both back layers.
            AddSeams(SkirtBackSeamLayer, colLBack, True)
            AddSeams(SkirtSideBackSeamLayer, colLSBack, True)
        End If

        ' The back label sits near -gdBodyWidth, and the side back label just past the dart.
        dpP0.X = -(gdBodyWidth - 1.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamLayer)

        dpP0.X = RDart1.X + 1.0
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Side Back"
        DrawText(dpP0, SkirtSideBackSeamLayer)

        ' The side back and center back layers get different X offsets, -20 and -35.
        dpP0.X = -20.0
        dpP0.Y = 0
        SeparatePieces(SkirtSideBackSeamLayer, dpP0)

        dpP0.X = -35.0
        dpP0.Y = 0
        SeparatePieces(SkirtBackSeamLayer, dpP0)


    End Sub
    ''' <summary>
    ''' Ten-gored front: three pieces. A side panel goes on SkirtPanelFrontSeamLayer, labelled "Side
    ''' Front". The piece between the two darts goes on SkirtSideFrontSeamLayer, labelled "Center
    ''' Front". The front goes on SkirtFrontSeamLayer, labelled "Front". The pieces are drawn from
    ''' the side inward, so the flare angle and flare heights carry from piece to piece. Exceptions
    ''' go to GeneralError.
    ''' </summary>
    Friend Sub KnitFlaredTenGoredSkirtFront()
        Dim BotArc As Point2d, DartEnd As Point2d, LDartMid As Point2d, SidePanelHem As Point2d
        Dim CfHem2 As Point2d
        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLFront)

            modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem2, FSideHip, FSideHem)
            ' The center front seam is drawn from the hem corner the calculation returned, before
            ' CfHem2 is reset.
            SkirtFrontSeams(CfWaistPt, CfHem2)
            'add darts
            Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            ' RDart2 lies further along the waist from RDart1 by half of FWaist minus
            ' FDartPosition. With FWaist 8 and FDartPosition 3, it is 2.5 past RDart1.
            Locate(RDart1, FSideWaist, (FWaist - udtSetting.FDartPosition) / 2, RDart2)

            ' After the seam, CfHem2 is moved to the origin, so the center hem curve below starts
            ' at (0, 0).
            CfHem2.X = 0
            CfHem2.Y = 0
            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y
            ' DartPt1 is LFDartLength below the first dart's waist point.
            DartPt1.X = RDart1.X
            DartPt1.Y = RDart1.Y - udtSetting.LFDartLength

            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y

            LDart2.X = RDart2.X
            LDart2.Y = RDart2.Y
            ' The second dart ends level with the first.
            DartPt2.X = RDart2.X
            DartPt2.Y = DartPt1.Y

            ' The hem points of all three pieces start at the second dart's X on Y 0.
            FCenterHem.X = DartPt2.X
            FCenterHem.Y = 0
            SideFrontHem.X = DartPt2.X
            SideFrontHem.Y = 0
            SidePanelHem.X = DartPt2.X
            SidePanelHem.Y = 0

            ' Lines from here on go to the side panel layer.
            gActiveCAD.SetLayer(-1, SkirtPanelFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLSSFront)
            ' Codes 1, 9 and 13 draw the side panel waist from the side to the second dart.
            Select Case udtStyle.LWaist
                Case 1, 9, 13
                    AddLineBP(FSideWaist, LDart2)
            End Select
            '
            If udtSetting.FlareDepth = 0 Then 'no flare
                'side front
                LDartMid.X = DartPt2.X
                ' With no flare, the side panel splits HemFlare by 5. HemFlare 5 gives each tilted
                ' edge a flare of 1.
                LDartMid.Y = DartPt2.Y
                BotArc.X = FSideWaist.X
                BotArc.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = SidePanelHem.Y
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)
                AddLineBP(LDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                LegLength = LINELENGTH(FSideHem, FSideWaist)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSideWaist, FSideHem)

                LegLength = LINELENGTH(LDartMid, SidePanelHem)
                LinePt(LDartMid, SidePanelHem, LegLength, dAngle, SidePanelHem)
                AddLineBP(LDartMid, SidePanelHem)
            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'flare on hip arc
                LDartMid.X = DartPt2.X
                LDartMid.Y = DartPt2.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' BotArc lands FlareDepth along the waist-to-hip curve. WaistFit 3 draws the part
                ' above it straight; other fits draw a curve.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, BotArc)

                If udtStyle.WaistFit = 3 Then

                    AddLineBP(FSideWaist, BotArc)
                Else
                    dpP1.X = BotArc.X
                    dpP1.Y = BotArc.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, BotArc)

                End If

                dpP1.X = BotArc.X
                dpP1.Y = SidePanelHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(BotArc, FSideHem)
                ' With the flare point at or below the dart end, the panel edge drops straight
                ' from DartPt2 to BotArc's height before flaring.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    LDartMid.X = DartPt2.X
                    LDartMid.Y = BotArc.Y
                    LegLength = LINELENGTH(LDartMid, SidePanelHem)
                    LinePt(LDartMid, SidePanelHem, LegLength, dAngle, SidePanelHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(DartPt2, LDartMid)
                    AddLineBP(LDartMid, SidePanelHem)
                    FilledRectangleMarking(DartPt2)
                Else
                    LDartMid.X = DartPt2.X
                    LDartMid.Y = DartPt2.Y
                    LegLength = LINELENGTH(LDartMid, SidePanelHem)
                    LinePt(LDartMid, SidePanelHem, LegLength, dAngle, SidePanelHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(LDartMid, SidePanelHem)
                    FilledRectangleMarking(DartPt2)
                End If
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then '
                'side front
                LDartMid.X = DartPt2.X
                LDartMid.Y = -udtSetting.LFDartLength
                BotArc.X = FSideHip.X
                BotArc.Y = FSideHip.Y
                ' At the hip, WaistFit 3 draws waist to hip straight; other fits draw the curve.
                If udtStyle.WaistFit = 3 Then 'straight side
                    AddLineBP(FSideWaist, FSideHip)
                Else 'arc
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If


                dpP1.X = BotArc.X
                dpP1.Y = SidePanelHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(BotArc, FSideHem)
                ' With the dart ending above the hip, the panel edge drops to hip height before
                ' flaring.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    LDartMid.X = DartPt2.X
                    LDartMid.Y = FSideHip.Y
                    LegLength = LINELENGTH(LDartMid, SidePanelHem)
                    LinePt(LDartMid, SidePanelHem, LegLength, dAngle, SidePanelHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(DartPt2, LDartMid)
                    AddLineBP(LDartMid, SidePanelHem)
                    FilledRectangleMarking(DartPt2)
                Else
                    LDartMid.Y = DartPt2.Y
                    LegLength = LINELENGTH(LDartMid, SidePanelHem)
                    LinePt(LDartMid, SidePanelHem, LegLength, dAngle, SidePanelHem)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(LDartMid, SidePanelHem)
                    FilledRectangleMarking(DartPt2)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 'flare depth below hip
                ' Below the hip, the side seam runs from waist to hip, then FlareDepth - HipDepth
                ' straight down to BotArc.
                If udtStyle.WaistFit = 3 Then 'straight side
                    AddLineBP(FSideWaist, FSideHip)

                Else 'arc
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BotArc)
                AddLineBP(FSideHip, BotArc)
                dpP1.X = BotArc.X
                dpP1.Y = SidePanelHem.Y
                dAngle = INCHtoRAD(BotArc, dpP1, udtSetting.HemFlare / 5)
                LegLength = LINELENGTH(BotArc, dpP1)
                LinePt(BotArc, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(BotArc, FSideHem)
                AddLineBP(LDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                LDartMid.X = DartPt2.X
                LDartMid.Y = BotArc.Y
                AddLineBP(DartPt2, LDartMid)
                LegLength = LINELENGTH(LDartMid, SidePanelHem)
                LinePt(LDartMid, SidePanelHem, LegLength, dAngle, SidePanelHem)
                AddLineBP(LDartMid, SidePanelHem)

            End If

            ' DartEnd keeps the side panel's flare point for the hem seam helper, because LDartMid
            ' is reused by the next piece.
            DartEnd.X = LDartMid.X
            DartEnd.Y = LDartMid.Y
            ' The side panel grainline sits 2 left of the second dart.
            dpP0.X = LDart2.X - 2.0
            dpP0.Y = LDart2.Y - 2.0
            dpP1.X = LDart2.X - 2.0
            dpP1.Y = FSideHem.Y + 2.0
            DrawGrainline(dpP0, dpP1)

            ' The hem curve runs through a point 3 left of and 0.25 below SidePanelHem, and its
            ' length is stored in dSideHemLength.
            dpP1.X = SidePanelHem.X - 3.0
            dpP1.Y = SidePanelHem.Y - 0.25
            DrawHemlineCurve(FSideHem, dpP1, SidePanelHem)
            dSideHemLength = LENGTHOFARC(FSideHem, dpP1, SidePanelHem)
            dpP0.X = FSideHip.X + 1.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Side Front"
            DrawText(dpP0, SkirtPanelFrontSeamLayer)

            ' Lines from here on go to the layer of the piece between the darts.
            gActiveCAD.SetLayer(-1, SkirtSideFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLSFront)
            ' The hem points are reset to Y 0 under their own darts before tilting.
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = 0
            ' Codes 1, 9 and 13 draw this piece's waist from the first dart to the second.
            Select Case udtStyle.LWaist
                Case 1, 9, 13
                    AddLineBP(LDart1, RDart2)
            End Select

            '
            If udtSetting.FlareDepth = 0 Then 'no flare
                ' With no flare, the angle is recomputed from the second dart's vertical, still at
                ' HemFlare / 5.
                LDartMid.X = DartPt1.X
                LDartMid.Y = DartPt1.Y
                BotArc.X = DartPt2.X
                BotArc.Y = DartPt2.Y
                dpP1.X = DartPt2.X
                dpP1.Y = FPanelHem.Y
                dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)

                AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                ' The edge along the second dart turns by -dAngle and the edge along the first
                ' dart by +dAngle, so the piece widens on both sides.
                LegLength = LINELENGTH(FPanelHem, DartPt2)
                LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(DartPt2, FPanelHem)


                LegLength = LINELENGTH(LDartMid, SideFrontHem)
                LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(LDartMid, SideFrontHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                ' When the flare point is at or above the dart end, both edges flare directly from
                ' their dart points.
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)


                AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                LegLength = LINELENGTH(DartPt1, SideFrontHem)
                LinePt(DartPt1, SideFrontHem, LegLength, dAngle, SideFrontHem)
                LegLength = LINELENGTH(DartPt2, FPanelHem)
                LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(DartPt1, SideFrontHem)
                AddLineBP(DartPt2, FPanelHem)
            Else

                ' When the flare point is below the dart end, LDartMid and BotArc keep the flare
                ' height left by the side panel pass. Only their X values move under the first and
                ' second darts.
                LDartMid.X = DartPt1.X
                BotArc.X = DartPt2.X
                BotArc.Y = BotArc.Y
                FPanelHem.Y = FPanelHem.Y

                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                AddLineBP(DartPt1, LDartMid)
                'hemline side front
                SideFrontHem.X = LDartMid.X
                SideFrontHem.Y = SideFrontHem.Y

                LegLength = LINELENGTH(LDartMid, SideFrontHem)
                LinePt(LDartMid, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(LDartMid, SideFrontHem)
                'center front bottom, line
                AddLineBP(DartPt2, BotArc)
                ' The panel hem corner sits under BotArc, then swings by -dAngle.
                FPanelHem.X = BotArc.X

                LegLength = LINELENGTH(BotArc, FPanelHem)
                LinePt(BotArc, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(BotArc, FPanelHem)


            End If

            ' This piece's grainline sits 1 left of the first dart.
            dpP0.X = LDart1.X - 1.0
            dpP0.Y = LDart1.Y - 2.0
            dpP1.X = LDart1.X - 1.0
            dpP1.Y = FSideHem.Y + 2.0
            DrawGrainline(dpP0, dpP1)
            ' The hem curve's middle point is 1 right of FPanelHem and 0.125 below it, and its
            ' length goes into dCenterHemLength.
            dpP1.X = FPanelHem.X + 1.0
            dpP1.Y = FPanelHem.Y - 0.125
            DrawHemlineCurve(FPanelHem, dpP1, SideFrontHem)
            dCenterHemLength = LENGTHOFARC(FPanelHem, dpP1, SideFrontHem)
            ' The "Center Front" label sits just past the second dart, 4 below the waist.
            dpP0.X = RDart2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Center Front"
            DrawText(dpP0, SkirtSideFrontSeamLayer)

            'waistline
            gActiveCAD.SetLayer(-1, SkirtFrontSeamLayer)
            gActiveCAD.SetColor(-1, colLFront)

            ' The casing codes draw the ten-gored casing using both darts. Codes 1, 9 and 13 draw
            ' center front to the first dart and record the full waist.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    DrawSkirtTenGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, RDart2)
                Case 1, 9, 13
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' The front's gore edge turns by -dAngle, reusing the angle left by the previous
            ' piece.
            If udtSetting.FlareDepth = 0 Then 'no flare straight sides
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                ' When the flare point is at or above the dart end, the edge flares directly from
                ' DartPt1.
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)

            Else

                ' Otherwise the edge drops to LDartMid, which still holds the flare height, then
                ' flares.
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                AddLineBP(DartPt1, LDartMid)

                'hemline
                FCenterHem.X = LDartMid.X
                FCenterHem.Y = FCenterHem.Y


                LegLength = LINELENGTH(LDartMid, FCenterHem)
                LinePt(LDartMid, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(LDartMid, FCenterHem)
            End If

            ' The center hem curve's middle point is 3 left of the origin and 0.1 below it.
            dpP1.X = CfHem2.X - 3.0
            dpP1.Y = CfHem2.Y - 0.1
            DrawHemlineCurve(CfHem2, dpP1, FCenterHem)
            ' The front hem total adds all three pieces plus gdFHemlineExt. For example, 3 + 4 + 5
            ' + 0.5 gives 12.5.
            gdFHemline = LENGTHOFARC(CfHem2, dpP1, FCenterHem) + dSideHemLength + dCenterHemLength + gdFHemlineExt
            dpP0.X = -3.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Front"
            DrawStyleText(dpP0, SkirtFrontSeamLayer)

            'add seams
            If udtSetting.SeamAll > 0 Then

                ' The hem seam helper receives all three pieces' hem points, plus BotArc and
                ' DartEnd as the flare points.
                DrawFlaredPrincessPanelFrontHemline(CfHem2, DartPt1, DartPt1, BotArc, DartEnd, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SidePanelHem)

            End If
            ' Allowances are added to all three front layers.
            If udtSetting.SeamAll > 0 Then
                AddSeams(SkirtFrontSeamLayer, colLFront, True)
                AddSeams(SkirtSideFrontSeamLayer, colLSFront, True)
                AddSeams(SkirtPanelFrontSeamLayer, colLSSFront, True)
            End If


            'separate front
            dpP0.X = -10.0
            ' The two outer layers get X offsets of -10 and -20; the front layer stays where it
            ' is.
            dpP0.Y = 0
            SeparatePieces(SkirtSideFrontSeamLayer, dpP0)
            dpP0.X = -20.0
            dpP0.Y = 0
            SeparatePieces(SkirtPanelFrontSeamLayer, dpP0)

            Exit Sub
        Catch ex As Exception

            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Ten-gored back: mirrors the ten-gored front, with a panel on SkirtPanelBackSeamLayer
    ''' labelled "Center Back", a piece on SkirtSideBackSeamLayer labelled "Side Back" and the back
    ''' on SkirtBackSeamLayer. Flare signs are reversed, and there is no Try block here.
    ''' </summary>
    Friend Sub KnitFlaredTenGoredSkirtBack()
        Dim RFarc As Point2d, DartEnd As Point2d, LDartMid As Point2d, SidePanelHem As Point2d
        gActiveCAD.SetLayer(-1, SkirtBackSeamLayer)
        gActiveCAD.SetColor(-1, colLBack)
        modCalcSkirtDarts.GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        'add darts
        Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
        ' LDart2 lies past LDart1 by half of BWaist minus BDartPosition. BWaist 9 with position 3
        ' puts it 3 further along.
        Locate(LDart1, BSideWaist, (BWaist - udtSetting.BDartPosition) / 2, LDart2)
        ' CbHem moves to center back's X at Y 0 after the center back seam has been drawn.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0
        ' Each dart's legs coincide, making zero-width seam lines.
        RDart1.X = LDart1.X
        RDart1.Y = LDart1.Y

        RDart2.X = LDart2.X
        RDart2.Y = LDart2.Y

        ' Both dart ends sit LBDartLength below the waist.
        DartPt1.X = LDart1.X
        DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        DartPt2.X = LDart2.X
        DartPt2.Y = DartPt1.Y

        BCenterHem.X = DartPt2.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt2.X
        SideBackHem.Y = 0

        ' SidePanelHem starts at the hem height returned for BSideHem, not at 0.
        SidePanelHem.X = DartPt2.X
        SidePanelHem.Y = BSideHem.Y
        ' Lines from here on go to the back panel layer.
        gActiveCAD.SetLayer(-1, SkirtPanelBackSeamLayer)
        gActiveCAD.SetColor(-1, colLSSBack)
        Select Case udtStyle.LWaist
            Case 1, 9, 13
                AddLineBP(BSideWaist, RDart2)
        End Select
        ' The panel's side seam turns by +dAngle and its edge along the second dart by -dAngle,
        ' with HemFlare split by 5.
        If udtSetting.FlareDepth = 0 Then 'no flare
            LDartMid.X = DartPt2.X
            LDartMid.Y = DartPt2.Y
            RFarc.X = BSideWaist.X
            RFarc.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = SidePanelHem.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)

            AddLineBP(RDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            LegLength = LINELENGTH(BSideHem, BSideWaist)
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSideWaist, BSideHem)

            LegLength = LINELENGTH(LDartMid, SidePanelHem)
            LinePt(LDartMid, SidePanelHem, LegLength, -dAngle, SidePanelHem)
            AddLineBP(LDartMid, SidePanelHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'flare on hip arc
            LDartMid.X = DartPt2.X
            LDartMid.Y = DartPt2.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' RFarc lands FlareDepth along the back waist-to-hip curve, and WaistFit 3 draws the
            ' part above it straight.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, RFarc)

            If udtStyle.WaistFit = 3 Then 'straight side
                AddLineBP(BSideWaist, RFarc)
            Else 'arc
                dpP1.X = RFarc.X
                dpP1.Y = RFarc.Y + 0.25
                AddArcBP(BSideWaist, dpP1, RFarc)
            End If

            dpP1.X = RFarc.X
            dpP1.Y = SidePanelHem.Y
            dAngle = INCHtoRAD(RFarc, dpP1, udtSetting.HemFlare / 5)

            LegLength = LINELENGTH(RFarc, dpP1)
            LinePt(RFarc, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(RFarc, BSideHem)
            ' With the dart ending above the flare point, the panel edge drops to RFarc's height
            ' before flaring.
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                LDartMid.X = DartPt2.X
                LDartMid.Y = RFarc.Y
                LegLength = LINELENGTH(LDartMid, SidePanelHem)
                LinePt(LDartMid, SidePanelHem, LegLength, -dAngle, SidePanelHem)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(DartPt2, LDartMid)
                AddLineBP(LDartMid, SidePanelHem)


                FilledCircleMarking(DartPt2)

            Else
                LDartMid.X = DartPt2.X
                LDartMid.Y = DartPt2.Y
                LegLength = LINELENGTH(LDartMid, SidePanelHem)
                LinePt(LDartMid, SidePanelHem, LegLength, -dAngle, SidePanelHem)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(LDartMid, SidePanelHem)
                FilledCircleMarking(DartPt2)
            End If


        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 'flare at hip
            'side back
            LDartMid.X = DartPt2.X
            LDartMid.Y = -udtSetting.LFDartLength
            ' At the hip, RFarc is the hip point itself, and the seam pivots there.
            RFarc.X = BSideHip.X
            RFarc.Y = BSideHip.Y


            If udtStyle.WaistFit = 3 Then 'straight side
                AddLineBP(BSideWaist, BSideHip)
            Else 'arc
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
            End If

            dpP1.X = BSideHip.X
            dpP1.Y = SidePanelHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            ' With the dart ending above the hip, the panel edge drops to hip height before
            ' flaring.
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                LDartMid.X = DartPt2.X
                LDartMid.Y = BSideHip.Y
                LegLength = LINELENGTH(LDartMid, SidePanelHem)
                LinePt(LDartMid, SidePanelHem, LegLength, -dAngle, SidePanelHem)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(DartPt2, LDartMid)
                AddLineBP(LDartMid, SidePanelHem)
                FilledCircleMarking(DartPt2)
            Else
                LDartMid.Y = DartPt2.Y
                LegLength = LINELENGTH(LDartMid, SidePanelHem)
                LinePt(LDartMid, SidePanelHem, LegLength, -dAngle, SidePanelHem)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(LDartMid, SidePanelHem)
                FilledCircleMarking(DartPt2)
            End If

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then 'flare depth below hip
            ' Below the hip, RFarc sits FlareDepth - HipDepth down the vertical seam from the hip.
            If udtStyle.WaistFit = 3 Then 'straight side
                AddLineBP(BSideWaist, BSideHip)
            Else 'arc
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
            End If
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, RFarc)
            AddLineBP(BSideHip, RFarc)
            dpP1.X = RFarc.X
            dpP1.Y = SidePanelHem.Y
            dAngle = INCHtoRAD(RFarc, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(RFarc, dpP1)
            LinePt(RFarc, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(RFarc, BSideHem)
            AddLineBP(RDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            LDartMid.X = DartPt2.X
            LDartMid.Y = RFarc.Y
            AddLineBP(DartPt2, LDartMid)
            LegLength = LINELENGTH(LDartMid, SidePanelHem)
            LinePt(LDartMid, SidePanelHem, LegLength, -dAngle, SidePanelHem)
            AddLineBP(LDartMid, SidePanelHem)

        End If
        ' DartEnd keeps the panel's flare point for the hem seam helper, before LDartMid is
        ' reused.
        DartEnd.X = LDartMid.X
        DartEnd.Y = LDartMid.Y
        ' The hem curve's middle point is 3 right of SidePanelHem at Y 0, and its length goes into
        ' dSideHemLength.
        dpP1.X = SidePanelHem.X + 3.0
        dpP1.Y = 0
        DrawHemlineCurve(BSideHem, dpP1, SidePanelHem)
        dSideHemLength = LENGTHOFARC(BSideHem, dpP1, SidePanelHem)

        ' The panel grainline sits 1 right of the second dart.
        dpP0.X = RDart2.X + 1.0
        dpP0.Y = RDart1.Y - 2.0
        dpP1.X = RDart2.X + 1.0
        dpP1.Y = BSideHem.Y + 2.0
        DrawGrainline(dpP0, dpP1)


        dpP0.X = RDart2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Center Back"
        DrawText(dpP0, SkirtPanelBackSeamLayer)


        'back panel
        gActiveCAD.SetLayer(-1, SkirtSideBackSeamLayer)
        gActiveCAD.SetColor(-1, colLSBack)

        ' Lines from here on go to the side back layer, with hem points under their darts at Y 0.
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0
        ' Codes 1, 9 and 13 draw this piece's waist between the two darts.
        Select Case udtStyle.LWaist
            Case 1, 9, 13
                AddLineBP(RDart2, LDart1)
        End Select

        '
        If udtSetting.FlareDepth = 0 Then 'no flare
            ' With no flare, the angle is recomputed from the second dart's vertical.
            LDartMid.X = DartPt1.X
            LDartMid.Y = DartPt1.Y
            RFarc.X = BSideWaist.X
            RFarc.Y = BSideWaist.Y
            dpP1.X = DartPt2.X
            dpP1.Y = BPanelHem.Y
            dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            AddLineBP(LDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            LegLength = LINELENGTH(BPanelHem, DartPt2)
            ' The edge along the second dart turns by +dAngle and the edge along the first dart by
            ' -dAngle.
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(DartPt2, BPanelHem)
            LegLength = LINELENGTH(LDartMid, SideBackHem)
            LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(LDartMid, SideBackHem)

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)


            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            'hemline

            LegLength = LINELENGTH(DartPt1, SideBackHem)
            ' When the flare point is at or above the dart end, both edges flare directly from
            ' their dart points.
            LinePt(DartPt1, SideBackHem, LegLength, -dAngle, SideBackHem)
            LegLength = LINELENGTH(DartPt2, BPanelHem)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(DartPt1, SideBackHem)
            AddLineBP(DartPt2, BPanelHem)
        Else

            ' When the flare point is below the dart end, LDartMid and RFarc keep the flare height
            ' from the panel pass. Only their X values move under the darts.
            LDartMid.X = DartPt1.X
            RFarc.X = DartPt2.X
            RFarc.Y = RFarc.Y

            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)


            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)

            AddLineBP(DartPt1, LDartMid)
            SideBackHem.X = LDartMid.X
            SideBackHem.Y = SideBackHem.Y
            LegLength = LINELENGTH(LDartMid, SideBackHem)
            LinePt(LDartMid, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(LDartMid, SideBackHem)

            AddLineBP(DartPt2, RFarc)
            BPanelHem.X = RFarc.X

            LegLength = LINELENGTH(RFarc, BPanelHem)
            LinePt(RFarc, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(RFarc, BPanelHem)

        End If
        ' The hem curve's middle point is 3 right of SideBackHem at Y 0, and its length goes into
        ' dCenterHemLength.
        dpP1.X = SideBackHem.X + 3.0
        dpP1.Y = 0
        DrawHemlineCurve(BPanelHem, dpP1, SideBackHem)
        dCenterHemLength = LENGTHOFARC(BPanelHem, dpP1, SideBackHem)
        ' The side back grainline sits 1 left of the second dart.
        dpP0.X = LDart2.X - 1.0
        dpP0.Y = LDart2.Y - 2.0
        dpP1.X = LDart2.X - 1.0
        dpP1.Y = BSideHem.Y + 2.0
        DrawGrainline(dpP0, dpP1)


        dpP0.X = LDart2.X - 0.5
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Side Back"
        DrawText(dpP0, SkirtSideBackSeamLayer)

        gActiveCAD.SetLayer(-1, SkirtBackSeamLayer)
        gActiveCAD.SetColor(-1, colLBack)

        ' The casing codes draw the ten-gored back casing using both darts. Codes 1, 9 and 13 draw
        ' center back to the first dart and record the full back waist.
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                DrawSkirtTenGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LDart2)
            Case 1, 9, 13
                AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select


        ' The back's gore edge turns by +dAngle, reusing the angle from the side back pass.
        If udtSetting.FlareDepth = 0 Then 'no flare straight sides
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
        Else

            ' The edge drops to LDartMid, which still holds the flare height, then flares.
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            LDartMid.X = DartPt1.X
            LDartMid.Y = LDartMid.Y
            AddLineBP(DartPt1, LDartMid)

            'hemline

            BCenterHem.X = LDartMid.X
            BCenterHem.Y = BCenterHem.Y


            LegLength = LINELENGTH(LDartMid, BCenterHem)
            LinePt(LDartMid, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(LDartMid, BCenterHem)

        End If

        ' The center back hem curve's middle point is 0.25 right of CbHem.
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BCenterHem)
        ' The back hem total adds the three pieces' hem lengths plus gdBHemlineExt.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem) + dSideHemLength + dCenterHemLength + gdBHemlineExt


        dpP0.X = -(gdBodyWidth - 1.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Back"
        DrawText(dpP0, SkirtBackSeamLayer)
        'add seams
        If udtSetting.SeamAll > 0 Then

            ' The hem seam helper receives all three pieces' hem points, plus RFarc and DartEnd as
            ' the flare points.
            DrawFlaredPrincessPanelBackHemline(CbHem, DartPt1, DartPt1, RFarc, DartEnd, BCenterHem, SideBackHem, BSideHem, BPanelHem, SidePanelHem)

        End If
        ' Allowances are added to all three back layers.
        If udtSetting.SeamAll > 0 Then
            AddSeams(SkirtBackSeamLayer, colLBack, True)
            AddSeams(SkirtSideBackSeamLayer, colLSBack, True)
            AddSeams(SkirtPanelBackSeamLayer, colLSSBack, True)
        End If


        'separate back
        dpP0.X = -30.0
        ' The three back layers get X offsets of -30, -40 and -50.
        dpP0.Y = 0
        SeparatePieces(SkirtPanelBackSeamLayer, dpP0)
        dpP0.X = -40.0
        dpP0.Y = 0
        SeparatePieces(SkirtSideBackSeamLayer, dpP0)
        dpP0.X = -50.0
        dpP0.Y = 0
        SeparatePieces(SkirtBackSeamLayer, dpP0)
    End Sub

End Module
