' Draws the front and back pattern pieces of a flared gored skirt, each split at its single dart
' into a center gore and a side gore whose edges turn by a flare angle, starting at a chosen depth
' and running to the hem. Both subs work only on shared module-level points and settings. The
' dimension, dart and hemline helpers fill those points first, then the side gore is drawn, then
' the waist and center gore, then hem allowances, labels and piece separation. Waist and hem
' lengths are added into shared globals as each line is drawn. The front uses rectangle marks and
' piece ids 108 and 109; the back reverses the angle signs and uses circle marks and ids 112 and
' 113.
Imports cyneRia.modDrawHemAllowances
Imports cyneRia.modMarkings
Imports cyneRia.modCalc
Imports cyneRia.modFunctionCalls

Partial Module modSkirtsFlared

    ''' <summary>
    ''' The side seam and the center gore's dart edge turn by -dAngle, while the side gore's dart
    ''' edge and a two-gore center edge turn by +dAngle, so the two edges of each gore turn in
    ''' opposite directions.
    ''' </summary>
    Friend Sub FlaredGoredElasticSkirtFront()
        'Purpose:   To draw a Front Flared Gored Elastic Skirt.
        'Returns:   gdFHemline
        'Calls:     GetSkirtDimensions, CalcOneFrontSkirtDartPoint, CalcFrontSkirtHemline,
        '           SkirtFrontSeams

        Dim dpP2 As Point2d
        ' dpP3 is where the side seam starts to flare, and dpP2 is the matching point on the dart
        ' line.
        Dim dpP3 As Point2d
        ' dpP4 is passed to CalcFrontSkirtHemline and SkirtFrontSeams and ends as the center-front
        ' hem corner.
        Dim dpP4 As Point2d

        Try
            ' Nothing later in this sub sets CfWaistPt, FSideHip, FSideHem or DartPt1 itself, so
            ' these four setup calls must come before any drawing.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            CalcFrontSkirtHemline(dpP4, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, dpP4)

            'Locate points
            RDart1.X = DartPt1.X
            ' Both dart legs move onto the vertical through DartPt1, which closes the dart so that
            ' its line separates the center gore from the side gore.
            LDart1.X = DartPt1.X

            ' For LWaist 3, marked in the code as a waistband, the side waist sits straight above
            ' the hip, so the upper side seam is a vertical line rather than the arc drawn in the
            ' other cases.
            If udtStyle.LWaist = 3 Then
                FSideWaist.X = FSideHip.X
            End If

            ' Lines drawn from here until the next GetLayer call go on layer 7.
            GetLayer(iLayerNum, colLayerColor, 7)

            ' Both hem references start at Y = 0 on the dart vertical; LinePt later swings them by
            ' the flare angle, using the distance down to that level as the leg length.
            FCenterHem.X = DartPt1.X : FCenterHem.Y = 0.0#

            SideFrontHem.X = DartPt1.X : SideFrontHem.Y = 0.0#

            ' FlareDepth picks where flaring starts: 0 means at the waist, below HipDepth means
            ' partway to the hip, equal means at the hip, and above means below the hip.
            If udtSetting.FlareDepth = 0 Then
                dpP2.X = DartPt1.X : dpP2.Y = DartPt1.Y
                dpP3.X = FSideWaist.X : dpP3.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X : dpP1.Y = SideFrontHem.Y
                ' A third of HemFlare goes to INCHtoRAD, so HemFlare 1.5 passes 0.5. dAngle is
                ' left set for the center gore, which is drawn after the layer change.
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
                'Draw Basic Lines
                AddLineBP(LDart1, DartPt1)
                Call FilledRectangleMarking(DartPt1)
                LegLength = LINELENGTH(FSideHip, FSideWaist)
                ' The side hem comes from turning the waist-to-hip leg about FSideWaist by
                ' -dAngle, then trimming it to FinLength - SsDrop. With FinLength 24 and SsDrop
                ' 0.5, the side seam is 23.5 long.
                LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
                'Shorten to Finished Length
                Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
                AddLineBP(FSideWaist, FSideHem)

                LegLength = LINELENGTH(dpP2, SideFrontHem)
                ' The dart-side edge turns by +dAngle, the reverse of the side seam.
                LinePt(dpP2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(dpP2, SideFrontHem)


            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

                ' The flare start dpP3 lies FlareDepth along the side seam from the waist.
                dpP2.X = DartPt1.X : dpP2.Y = DartPt1.Y
                Select Case udtStyle.LWaist
                    Case 3 '  With Waistband
                        'Locate on side seam
                        Locate(FSideWaist, FSideHip, udtSetting.FlareDepth, dpP3)
                        AddLineBP(FSideWaist, dpP3)
                    Case Else
                        dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                        ' Without a waistband, the hip curve is an arc through a control point
                        ' 0.25 past the hip in Y. LocatePtArc measures FlareDepth along that arc,
                        ' and the arc is then redrawn only as far as dpP3.
                        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, dpP3)
                        dpP1.X = dpP3.X : dpP1.Y = dpP3.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, dpP3)
                End Select

                'Draw Hemline
                dpP1.X = dpP3.X : dpP1.Y = SideFrontHem.Y
                ' The leg from dpP3 to the hem-level point in line with it is turned by -dAngle to
                ' give FSideHem.
                dAngle = INCHtoRAD(dpP3, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(dpP3, dpP1)
                LinePt(dpP3, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(dpP3, FSideHem)

                ' When the flare starts at or past the dart length, the dart edge drops straight
                ' from DartPt1 to dpP2, level with dpP3, before flaring; otherwise it flares from
                ' DartPt1 itself.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    dpP2.X = DartPt1.X : dpP2.Y = dpP3.Y
                    LegLength = LINELENGTH(dpP2, SideFrontHem)
                    LinePt(dpP2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(DartPt1, dpP2)
                    AddLineBP(dpP2, SideFrontHem)
                    Call FilledRectangleMarking(DartPt1)
                Else
                    dpP2.X = DartPt1.X : dpP2.Y = DartPt1.Y
                    LegLength = LINELENGTH(dpP2, SideFrontHem)
                    LinePt(dpP2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(dpP2, SideFrontHem)
                    Call FilledRectangleMarking(DartPt1)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                dpP2.X = DartPt1.X : dpP2.Y = -udtSetting.LFDartLength
                ' The flare starts exactly at the hip, so the pivot dpP3 is the hip point. The
                ' -LFDartLength set just above is replaced in both inner branches below.
                dpP3.X = FSideHip.X : dpP3.Y = FSideHip.Y
                Select Case udtStyle.LWaist
                    Case 3  'waistbands = True
                        Select Case udtStyle.LClosure
                            Case 21 'Elastic back
                                ' With a waistband and closure 21, the waist-to-hip seam is drawn
                                ' by DrawMarkings instead of a plain line.
                                DrawMarkings(FSideWaist, FSideHip)
                            Case Else
                                AddLineBP(FSideWaist, FSideHip)
                        End Select
                    Case Else
                        dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select

                'Draw Hemline
                dpP1.X = dpP3.X : dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(dpP3, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(dpP3, dpP1)
                LinePt(dpP3, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(dpP3, FSideHem)
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' dpP2 drops to hip level, so the dart edge runs straight down to where the
                    ' flare begins.
                    dpP2.Y = FSideHip.Y
                    LegLength = LINELENGTH(dpP2, SideFrontHem)
                    LinePt(dpP2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(DartPt1, dpP2)
                    AddLineBP(dpP2, SideFrontHem)
                    Call FilledRectangleMarking(DartPt1)
                Else
                    dpP2.Y = DartPt1.Y
                    LegLength = LINELENGTH(dpP2, SideFrontHem)
                    LinePt(dpP2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(dpP2, SideFrontHem)
                    Call FilledRectangleMarking(DartPt1)
                End If

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

                Select Case udtStyle.LWaist
                    Case 3  'waistbands = True
                        Select Case udtStyle.LClosure
                            Case 21 'Elastic back
                                DrawMarkings(FSideWaist, FSideHip)
                            Case Else
                                AddLineBP(FSideWaist, FSideHip)
                        End Select
                    Case Else
                        dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select

                'Draw Hemline
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, dpP3)
                AddLineBP(FSideHip, dpP3)

                dpP1.X = dpP3.X : dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(dpP3, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(dpP3, dpP1)
                LinePt(dpP3, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(dpP3, FSideHem)

                AddLineBP(LDart1, DartPt1)
                Call FilledRectangleMarking(DartPt1)
                dpP2.X = DartPt1.X : dpP2.Y = dpP3.Y

                AddLineBP(DartPt1, dpP2)

                LegLength = LINELENGTH(dpP2, SideFrontHem)
                LinePt(dpP2, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(dpP2, SideFrontHem)

            End If

            'Draw side seams
            AddLineBP(LDart1, FSideWaist)
            ' The front waist length starts with the side-gore waist; the center segment is added
            ' after the layer change.
            gdFWaistLength = LINELENGTH(LDart1, FSideWaist)

            'grainline
            dpP0.X = LDart1.X - 2.0# : dpP0.Y = LDart1.Y - 2.0#
            ' The grainline runs 2 to the side of the dart line, from 2 under the dart leg's Y to
            ' 2 past FSideHem's Y.
            dpP1.X = LDart1.X - 2.0# : dpP1.Y = FSideHem.Y + 2.0#
            Call DrawGrainline(dpP0, dpP1)

            ' Hemline
            dpP1.X = SideFrontHem.X - 3.0# : dpP1.Y = SideFrontHem.Y - 0.25#
            Call DrawHemline(FSideHem, SideFrontHem)
            ' The side-front hem is measured as the arc from SideFrontHem through dpP1, which is 3
            ' along X and 0.25 off the hem level, to FSideHem, plus gdFHemlineExt. The center hem
            ' is added once it is drawn.
            gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem) + gdFHemlineExt

            ' Waistline
            GetLayer(iLayerNum, colLayerColor, 1)
            ' The waist and center gore go on layer 1.
            AddLineBP(CfWaistPt, RDart1)

            gdFWaistLength = gdFWaistLength + LINELENGTH(CfWaistPt, RDart1)


            ' Check for Flare Depth
            If udtSetting.FlareDepth = 0 Then
                ' Draw Dart and Hemline
                AddLineBP(RDart1, DartPt1)
                Call FilledRectangleMarking(DartPt1)
                ' The center gore's dart edge turns by -dAngle, opposite to the side gore's edge,
                ' and reuses the dAngle left by the side-gore branch.
                FCenterHem.X = DartPt1.X : FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)

                ' With two gores, the center-front edge from CfWaistPt to dpP4 is flared as well,
                ' by +dAngle.
                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, dpP4)
                    LinePt(CfWaistPt, dpP4, LegLength, dAngle, dpP4)
                    AddLineBP(CfWaistPt, dpP4)
                End If

            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then


                ' A flare depth within the dart length is drawn like zero depth on the center
                ' gore: the edge flares directly from DartPt1.
                AddLineBP(RDart1, DartPt1)
                Call FilledRectangleMarking(DartPt1)

                FCenterHem.X = DartPt1.X : FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)

                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, dpP4)
                    LinePt(CfWaistPt, dpP4, LegLength, dAngle, dpP4)
                    AddLineBP(CfWaistPt, dpP4)
                End If

            Else
                AddLineBP(RDart1, DartPt1)
                Call FilledRectangleMarking(DartPt1)
                AddLineBP(DartPt1, dpP2)
                ' dpP2 still holds the flare-start point on the dart line set by the side-gore
                ' branch, so this edge runs down to it before flaring. This depends on that branch
                ' having run first.
                FCenterHem.X = dpP2.X : FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(dpP2, FCenterHem)
                LinePt(dpP2, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(dpP2, FCenterHem)
                If udtStyle.NumGores = 2 Then
                    ' The center edge pivots at X = 0, level with dpP2, so it is straight above
                    ' that point and flared below it.
                    dpP1.X = 0.0# : dpP1.Y = dpP2.Y
                    AddLineBP(CfWaistPt, dpP1)
                    LegLength = LINELENGTH(dpP1, dpP4)
                    LinePt(dpP1, dpP4, LegLength, dAngle, dpP4)
                    AddLineBP(dpP1, dpP4)
                End If
            End If

            ' A Straight wrap shape draws the center hem with DrawMarkings; any other shape draws
            ' a plain line.
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    DrawMarkings(dpP4, FCenterHem)
                Case Else
                    AddLineBP(dpP4, FCenterHem)
            End Select

            ' Adds the straight center hem to gdFHemline. For example, a side arc of 8.2 with no
            ' extension and a center hem of 4.1 gives 12.3.
            gdFHemline = gdFHemline + LINELENGTH(dpP4, FCenterHem)


            ' Add seams
            If udtSetting.SeamAll > 0.0# Then DrawFlaredGoredFrontHemline(dpP4, DartPt1, DartPt1, FSideHip, FCenterHem, SideFrontHem, FSideHem)
            ' Hem and seam allowances for pieces 108 and 109 are added only when SeamAll is
            ' positive.
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
            End If

            ' Place Skirt Front and Skirt Side Front labels.
            dpP0.X = -3 : dpP0.Y = CfWaistPt.Y - 4.0#
            ' gsPieceName is set right before each text call, so each name goes with the piece id
            ' passed alongside it.
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 1 : dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)

            ' Only the side front, piece 109, is moved apart, by the offset this call writes into
            ' dpP0.
            GetSeparatePiecesFrontOffset(dpP0)
            'Seperate pieces
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim msg As Exception = ex
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Exceptions go to GeneralError with this method's name, and the sub then returns.
            GeneralError(sProcName, msg)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the front sub with the rotation signs reversed and circle marks at the dart point.
    ''' It has no exception handler, so errors reach the caller.
    ''' </summary>
    Friend Sub FlaredGoredElasticSkirtBack()
        'Purpose:   To draw a Back Flared Gored Elastic Skirt.
        'Returns:   gdBHemline
        'Calls:     GetSkirtDimensions, CalcOneBackSkirtDartPoint, CalcBackSkirtHemline,
        '           SkirtBackSeams

        Dim dpP2 As Point2d
        Dim dpP3 As Point2d

        ' Call Get Dimensions and Seams
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' The dart legs are passed in the reverse order to the front call.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        ' Side-back lines go on layer 8 until the waistline layer change.
        GetLayer(iLayerNum, colLayerColor, 8)

        'Locate points
        RDart1.X = DartPt1.X : LDart1.X = DartPt1.X
        ' The legs close onto the dart vertical, and both hem references start at Y = 0, the same
        ' as on the front.
        BCenterHem.X = DartPt1.X : BCenterHem.Y = 0.0#
        SideBackHem.X = DartPt1.X : SideBackHem.Y = 0.0#

        If udtStyle.LWaist = 3 Then
            BSideWaist.X = BSideHip.X
        End If


        If udtSetting.FlareDepth = 0 Then

            dpP2.X = DartPt1.X : dpP2.Y = DartPt1.Y
            dpP3.X = BSideWaist.X : dpP3.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X : dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
            'Draw Basic Lines
            AddLineBP(RDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)
            LegLength = LINELENGTH(BSideHip, BSideWaist)
            ' Here the side hem comes from turning the hip leg by +dAngle, then trimming it to
            ' FinLength - SsDrop.
            LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
            'Shorten to Finished Length
            Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
            AddLineBP(BSideWaist, BSideHem)

            LegLength = LINELENGTH(dpP2, SideBackHem)
            LinePt(dpP2, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(dpP2, SideBackHem)


        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

            dpP2.X = DartPt1.X : dpP2.Y = DartPt1.Y
            Select Case udtStyle.LWaist
                Case 3 '  With Waistband
                    'Locate on side seam
                    Locate(BSideWaist, BSideHip, udtSetting.FlareDepth, dpP3)
                    AddLineBP(BSideWaist, dpP3)
                Case Else
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    ' The arc control point again lies 0.25 past the hip in Y, and FlareDepth is
                    ' measured along the arc.
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, dpP3)
                    dpP1.X = dpP3.X : dpP1.Y = dpP3.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, dpP3)
            End Select

            'Draw Hemline
            dpP1.X = dpP3.X : dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(dpP3, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(dpP3, dpP1)
            ' On the back the side seam turns by +dAngle and the dart edge by -dAngle.
            LinePt(dpP3, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(dpP3, BSideHem)

            ' The dart edge drops to dpP3's level first only when the flare starts at or past the
            ' back dart length.
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then

                dpP2.X = DartPt1.X : dpP2.Y = dpP3.Y
                LegLength = LINELENGTH(dpP2, SideBackHem)
                LinePt(dpP2, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(RDart1, DartPt1)
                AddLineBP(DartPt1, dpP2)
                AddLineBP(dpP2, SideBackHem)
                Call FilledCircleMarking(DartPt1)
            Else
                dpP2.X = DartPt1.X : dpP2.Y = DartPt1.Y
                LegLength = LINELENGTH(dpP2, SideBackHem)
                LinePt(dpP2, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(RDart1, DartPt1)
                AddLineBP(dpP2, SideBackHem)
                Call FilledCircleMarking(DartPt1)
            End If

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

            Select Case udtStyle.LWaist
                Case 3  'waistbands = True
                    Select Case udtStyle.LClosure
                        Case 21 'Elastic back
                            DrawMarkings(BSideWaist, BSideHip)
                        Case Else
                            AddLineBP(BSideWaist, BSideHip)
                    End Select
                Case Else
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select

            'Draw Hemline
            dpP1.X = BSideHip.X : dpP1.Y = SideBackHem.Y
            ' At hip depth the pivot for the side hem is BSideHip itself.
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(BSideHip, BSideHem)

            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                dpP2.X = DartPt1.X : dpP2.Y = BSideHip.Y
                LegLength = LINELENGTH(dpP2, SideBackHem)
                LinePt(dpP2, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(RDart1, DartPt1)
                AddLineBP(DartPt1, dpP2)
                AddLineBP(dpP2, SideBackHem)
                Call FilledCircleMarking(DartPt1)
            Else
                dpP2.X = DartPt1.X : dpP2.Y = DartPt1.Y
                LegLength = LINELENGTH(dpP2, SideBackHem)
                LinePt(dpP2, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(RDart1, DartPt1)
                AddLineBP(dpP2, SideBackHem)
                Call FilledCircleMarking(DartPt1)
            End If


        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

            Select Case udtStyle.LWaist
                Case 3  'waistbands = True
                    Select Case udtStyle.LClosure
                        Case 21 'Elastic back
                            DrawMarkings(BSideWaist, BSideHip)
                        Case Else
                            AddLineBP(BSideWaist, BSideHip)
                    End Select
                Case Else
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select


            'Locate depth point and hemline
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, dpP3)
            AddLineBP(BSideHip, dpP3)
            ' dpP3 lies FlareDepth - HipDepth along the seam from BSideHip toward the BSideHem
            ' given by CalcBackSkirtHemline.
            dpP1.X = dpP3.X : dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(dpP3, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(dpP3, dpP1)
            LinePt(dpP3, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(dpP3, BSideHem)


            AddLineBP(RDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)
            dpP2.X = DartPt1.X : dpP2.Y = dpP3.Y
            AddLineBP(DartPt1, dpP2)
            LegLength = LINELENGTH(dpP2, SideBackHem)
            LinePt(dpP2, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(dpP2, SideBackHem)


        End If


        dpP1.X = SideBackHem.X + 3.0# : dpP1.Y = SideBackHem.Y - 0.25#
        Call DrawHemline(BSideHem, SideBackHem)
        ' gdHemLength is not updated until after the center-back hem is drawn, so the value added
        ' here is whatever it held when this sub started.
        gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt

        AddLineBP(RDart1, BSideWaist)
        ' The back waist length starts with the side-back segment; the center segment is added
        ' after the layer change.
        gdBWaistLength = LINELENGTH(RDart1, BSideWaist)

        'grainline
        dpP0.X = LDart1.X + 2.0# : dpP0.Y = LDart1.Y - 2.0#
        ' The grainline runs 2 to the other side of the dart line, mirroring the front.
        dpP1.X = LDart1.X + 2.0# : dpP1.Y = BSideHem.Y + 2.0#
        Call DrawGrainline(dpP0, dpP1)


        ' Draw Waistline
        GetLayer(iLayerNum, colLayerColor, 2)
        AddLineBP(CbWaistPt, LDart1)

        gdBWaistLength = gdBWaistLength + LINELENGTH(CbWaistPt, LDart1)
        ' The center-back dart edge turns by +dAngle, the reverse of the front.
        If udtSetting.FlareDepth = 0 Then
            AddLineBP(LDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X : BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)

            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                ' With two gores, the center-back edge to CbHem turns by -dAngle.
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(CbWaistPt, CbHem)
            End If

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then

            AddLineBP(LDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X : BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)

            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(CbWaistPt, CbHem)
            End If
        Else
            AddLineBP(LDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)
            ' Only X is reset here; dpP2.Y keeps the flare-start level from the side-back branch.
            dpP2.X = DartPt1.X
            AddLineBP(DartPt1, dpP2)
            BCenterHem.X = dpP2.X : BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(dpP2, BCenterHem)
            LinePt(dpP2, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(dpP2, BCenterHem)
            If udtStyle.NumGores = 2 Then
                ' The center-back edge pivots at CbWaistPt's X, level with dpP2.
                dpP1.X = CbWaistPt.X : dpP1.Y = dpP2.Y
                AddLineBP(CbWaistPt, dpP1)
                LegLength = LINELENGTH(dpP1, CbHem)
                LinePt(dpP1, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(dpP1, CbHem)
            End If
        End If


        DrawHemline(CbHem, BCenterHem)
        ' gdHemLength takes the center-back hem length, measured after it is drawn.
        gdHemLength = LINELENGTH(CbHem, BCenterHem)

        'Hem allowance
        If udtSetting.SeamAll > 0.0# Then DrawFlaredGoredBackHemline(CbHem, DartPt1, DartPt1, dpP3, BCenterHem, SideBackHem, BSideHem)
        ' Allowances for pieces 112 and 113 are added only when SeamAll is positive.
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
        End If

        ' Place Skirt Back and Skirt Side Back labels.
        dpP0.X = -(gdBodyWidth - 1.0)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' The side-back label sits past the center-back width and dart. For example, gdBodyWidth
        ' 10, BCwd 3 and BDart 1 give -(10 - 4) + 0.5 = -5.5.
        dpP0.X = -(gdBodyWidth - (BCwd + BDart)) + 0.5
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        ''  Seperate pieces
        GetSeparatePiecesBackOffset(dpP0)
        ' The side back, piece 113, moves by the offset from GetSeparatePiecesBackOffset.
        SeparatePieces(113, dpP0)


        ''  Seperate pieces
        dpP0.X = dpP0.X - 3.0
        dpP0.Y = 0.0#
        ' The center back, piece 112, moves 3 further along X than the side back, with Y reset to
        ' 0.
        SeparatePieces(112, dpP0)

    End Sub

End Module
