' Builds skirt pattern pieces by computing corner points in a frame where centre front lies at X =
' 0 and the piece extends toward negative X, then drawing the waist edge, side seam and hem in
' turn, followed by AddSeams, a label and, in most routines, SeparatePieces. The points and
' working values (CfWaistPt, FSideWaist, dpP0, dpP1, HemAllowance, gdFWaistLength and others) are
' not declared in these routines, so each routine refreshes them with GetSkirtDimensions or direct
' assignment before use. The scratch points dpP0 and dpP1 are reassigned many times within one
' routine. The same piece number (108, 112 or 131) is passed to AddSeams, the text call and
' SeparatePieces for one piece. Some routines pass exceptions to GeneralError with the method
' name, and the others let them propagate.
Imports System.Math

Partial Module modSkirtStyles

    ''' <summary>
    ''' Draws two pieces: a yoke (131) from the waist down to TempB, and the lower front (108) from
    ''' TempB to the hem. The curve from TempB to TempPt is drawn once on layer 9 and again on layer
    ''' 1, so both pieces share the same seam. The yoke is then moved by an offset of (0, 3).
    ''' </summary>
    Friend Sub InsetPanelPullOnSkirtFront()
        ' TempB is the yoke's lower centre-front point, and TempPt is its end on the side seam.
        Dim TempPt As New Point2d, TempB As New Point2d
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' Keeps the yoke above the hip line, so a depth of 10 with a hip depth of 8 becomes 7.
            ' A depth exactly equal to the hip depth is left unchanged.
            If udtSetting.LYokeDepth > udtSetting.HipDepth Then udtSetting.LYokeDepth = udtSetting.HipDepth - 1
            ' HemShape 1 uses SeamAll when a hemline treatment is set and HemWidth when none is
            ' set. Every other shape uses SeamAll.
            Select Case udtStyle.HemShape
                Case 1 'HemShape
                    If udtStyle.HemlineTreatment > 0 Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select
            ' With a zero CfExtension, the centre-front hem and the side hem both sit at Y = 0.
            CfHem.X = 0 : CfHem.Y = -udtSetting.CfExtension
            FSideHem.X = FSideWaist.X : FSideHem.Y = 0
            TempB.X = 0 : TempB.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            ' TempPt is placed on the side line from FSideWaist toward FSideHem using LYokeDepth -
            ' 2, so a yoke depth of 6 passes 4.
            Locate(FSideWaist, FSideHem, udtSetting.LYokeDepth - 2, TempPt)
            GetLayer(iLayerNum, colLayerColor, 9)
            DrawCF(CfWaistPt, TempB)
            ' Last must run straight after DrawCF so that the handle tagged by SetMirrorLineXData
            ' belongs to the centre-front line.
            gActiveCAD.Last(glEHandle0)
            SetMirrorLineXData(glEHandle0)
            Select Case udtStyle.LWaist
                ' Casing is twice the band width plus SeamAll plus 0.125, so a width of 1 and a
                ' seam of 0.5 give 2.625. The waist length is stored before the casing rectangle
                ' is drawn above the waist.
                Case 3 '0.125 elastic casing
                    DrawMarkings(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Casing = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125
                    dpP1.X = CfWaistPt.X
                    dpP1.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
                    DrawCF(CfWaistPt, dpP1)
                    dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + Casing
                    dpP1.X = FSideWaist.X : dpP1.Y = CfWaistPt.Y + Casing
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideWaist.X : dpP0.Y = CfWaistPt.Y + Casing
                    AddLineBP(dpP0, FSideWaist)
                Case Else
                    ' A level waist is drawn straight. Otherwise an arc runs through a second
                    ' point 3 left of centre front, and the arc length becomes the waist length.
                    If CfWaistPt.Y = FSideWaist.Y Then
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Else
                        dpP1.X = CfWaistPt.X - 3 : dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, FSideWaist)
                        gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
                    End If
            End Select
            AddLineBP(FSideWaist, TempPt)
            ' The second arc point lies 0.25 left of TempB on the same level.
            dpP0.X = TempB.X - 0.25 : dpP0.Y = TempB.Y
            AddArcBP(TempB, dpP0, TempPt)
            dpP0.X = -2 : dpP0.Y = TempB.Y + 2
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)
            ' Extends the centre-front marks by SeamAll above the waist and below TempB before
            ' seams are added to the yoke.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                dpP1.X = 0 : dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 0 : dpP0.Y = TempB.Y - udtSetting.SeamAll
                DrawCF(TempB, dpP0)
                AddSeams(131, colYFront, True)
            End If
            ' Switches back to layer 1 for the lower piece, whose centre-front line is also tagged
            ' as a mirror line.
            GetLayer(iLayerNum, colLayerColor, 1)
            DrawCF(CfHem, TempB)
            gActiveCAD.Last(glEHandle0)
            SetMirrorLineXData(glEHandle0)
            If udtSetting.SeamAll > 0 Then
                dpP0.X = TempB.X : dpP0.Y = TempB.Y + udtSetting.SeamAll
                DrawCF(dpP0, TempB)
                ' dpP0.X is still TempB.X from the line above. The mark below the hem uses
                ' HemAllowance rather than SeamAll.
                dpP0.Y = CfHem.Y - HemAllowance
                DrawCF(dpP0, CfHem)
            End If
            ' Repeats the yoke's lower arc with the same points, so the top of the lower piece
            ' matches the yoke seam exactly.
            dpP0.X = TempB.X - 0.25 : dpP0.Y = TempB.Y
            AddArcBP(TempB, dpP0, TempPt)
            AddLineBP(TempPt, FSideHem)
            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtMeas.SeatedFigure = True Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            dpP0.X = -6 : dpP0.Y = TempB.Y - 2
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = 0 : dpP0.Y = 3
            SeparatePieces(131, dpP0)
        Catch ex As Exception
            Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one combined front/back piece whose width is the half hip times SkirtGathers, with the
    ''' back hem lowered by TrainLength. Exceptions are not trapped here.
    ''' </summary>
    Friend Sub NineteenEarlySkirt()
        Dim X As Double
        GetLayer(iLayerNum, colLayerColor, 1)
        ' X is set to 0 for the first argument, and BExtension is used afterward as the width of
        ' the back extension.
        X = 0 : GetExtensions(X, BExtension)
        ' Hip 38 with ease 2 gives FHip 20, and gathers of 2 put CbWaistPt.X at -40.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.RaiseWaist
        CbWaistPt.X = -(FHip * udtSetting.SkirtGathers)
        CbWaistPt.Y = udtSetting.RaiseWaist
        CfHem.X = 0 : CfHem.Y = -udtSetting.FinLength
        ' A finished length of 40 and a train of 10 place CfHem at Y = -40 and CbHem at Y = -50.
        CbHem.X = CbWaistPt.X : CbHem.Y = -(udtSetting.FinLength + udtSetting.TrainLength)
        AddLineBP(CbWaistPt, CfWaistPt)
        AddLineBP(CfWaistPt, CfHem)
        Select Case udtStyle.LClosure
            ' Closure 6 marks centre back and adds a strip BExtension wide to its left, closed at
            ' the waist and at the hem.
            Case 6
                DrawCB(CbWaistPt, CbHem)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension : dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CbWaistPt.Y
                AddLineBP(dpP0, CbWaistPt)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CbHem.Y
                AddLineBP(dpP0, CbHem)
            Case Else
                AddLineBP(CbWaistPt, CbHem)
        End Select
        Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)
        RectangleMarking(dpP0)
        ' dpP2 meets the two hem arcs. With CbHem (-40, -50) and CfHem (0, -40), LegLength is
        ' about 41.23, so dpP2 is about (-19.4, -45).
        LegLength = LINELENGTH(CfHem, CbHem)
        dpP1.X = CbHem.X + 1 : dpP1.Y = CbHem.Y
        dpP2.X = CbHem.X + LegLength / 2 : dpP2.Y = -(udtSetting.FinLength + udtSetting.TrainLength / 2)
        AddArcBP(CbHem, dpP1, dpP2)
        dpP1.X = CfHem.X - 1 : dpP1.Y = CfHem.Y
        AddArcBP(CfHem, dpP1, dpP2)
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
        ' The waist lengths are not measured from the drawn line. Both are a quarter of waist plus
        ' ease, so 28 + 1 gives 7.25.
        gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 : gdBWaistLength = gdFWaistLength
        dpP0.X = -15 : dpP0.Y = -5
        gsPieceName = "Skirt Front/Back"
        DrawText(dpP0, 108)
        dpP0.X = 0 : dpP0.Y = -10
        SeparatePieces(108, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a rectangle GWaistYDim wide from the waist at Y = FinLength down to Y = 0. The back
    ''' corner is pushed TrainLength further left and down to form the train.
    ''' </summary>
    Friend Sub GatheredSkirtWithTrain()
        Dim GWaistYDim As Double
        GetLayer(iLayerNum, colLayerColor, 1)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' Gathers of 2 on a 28 waist give a width of 28. The call above still runs, but the waist
        ' points it sets are replaced here.
        GWaistYDim = (udtSetting.SkirtGathers * udtMeas.WaistCir) / 2
        CfWaistPt.X = 0 : CfWaistPt.Y = udtSetting.FinLength
        CbWaistPt.X = -GWaistYDim : CbWaistPt.Y = CfWaistPt.Y
        CfHem.X = 0 : CfHem.Y = 0
        CbHem.X = -(GWaistYDim + udtSetting.TrainLength) : CbHem.Y = -udtSetting.TrainLength
        ' FSideHem sits below the back waist on the hem line, where the train begins.
        FSideHem.X = CbWaistPt.X : FSideHem.Y = CfHem.Y
        AddLineBP(CfWaistPt, CbWaistPt)
        DrawMarkings(CfWaistPt, CfHem)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
            DrawMarkings(CfWaistPt, dpP0)
            dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - udtSetting.SeamAll
            DrawMarkings(CfHem, dpP0)
        End If
        AddLineBP(CbWaistPt, CbHem)
        AddLineBP(CfHem, FSideHem)
        ' With a train, the hem from FSideHem to CbHem is two arcs meeting at their midpoint P0.
        ' Without one, the hem is a straight line.
        If udtSetting.TrainLength > 0 Then
            LocateMid(FSideHem, CbHem, P0)
            dpP0.X = CbHem.X + 0.25 : dpP0.Y = CbHem.Y
            AddArcBP(CbHem, dpP0, P0)
            dpP0.X = FSideHem.X - 0.25 : dpP0.Y = FSideHem.Y
            AddArcBP(FSideHem, dpP0, P0)
        Else
            AddLineBP(FSideHem, CbHem)
        End If
        dpP0.X = CfWaistPt.X - 4 : dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
        ' The offset is scaled from the finished length, so 40 gives -50.
        dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength * 1.25)
        SeparatePieces(108, dpP0)
    End Sub

    Friend Sub ScarfHemSkirtFront()

        Try
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' FMidHip starts as a direction point at twice FWaist left and a third of the length
            ' up. Locate then uses FinLength - FlareDepth, so 30 and 10 pass 20. The side hem
            ' drops vertically from that point.
            FMidHip.X = -(FWaist * 2) : FMidHip.Y = udtSetting.FinLength * 0.33
            Locate(FSideWaist, FMidHip, udtSetting.FinLength - udtSetting.FlareDepth, FMidHip)
            FSideHem.X = FMidHip.X

            ' Styles 8 and 3 draw elastic finishes, and style 7 widens the side waist by FDart.
            ' Any other style draws darts by count, with a straight waist when the count is 0 or
            ' over 3.
            Select Case udtStyle.LWaist
                Case 8 '3/4 elastic
                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 3 '0.125  elastic
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, iLayerNum, colLayerColor)
                Case 7 '1 cm ease
                    FSideWaist.X = -(FWaist + FDart)
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
                    Select Case udtStyle.NumFWaistDarts
                        Case 1
                            DrawOneFrontSkirtDart()
                        Case 2
                            DrawTwoFrontSkirtDarts()
                        Case 3
                            DrawThreeFrontSkirtDarts()
                        Case Else
                            FSideWaist.X = -FWaist
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End Select
            End Select

            ' A zero FlareDepth gives a single straight side and a straight hem. A positive depth
            ' splits the side at FMidHip, marks it, and shapes the hem.
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddLineBP(FSideWaist, FMidHip)
            End If
            If udtSetting.FlareDepth > 0 Then
                AddLineBP(FMidHip, FSideHem)
                RectangleMarking(FMidHip)
            End If

            If udtSetting.FlareDepth > 0 Then
                SkirtFrontHemShapes(CfHem, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' Garment type 3 tests UClosure and other types test LClosure. Both also need no
            ' hemline treatment and FKickPleat.
            Select Case giGarmentType
                Case 3
                    If udtStyle.UClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then DrawFrontKickPleat(0)  'front
                Case Else
                    If udtStyle.LClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then DrawFrontKickPleat(0)  'front
            End Select

            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(currentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the front on the back, but measures the side from gdBodyWidth and does not trap
    ''' exceptions.
    ''' </summary>
    Friend Sub ScarfHemSkirtBack()
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case 8 '3/4 elastic
                DrawElasticBackSkirtDarts(BSideWaist)
            Case 3 '0.125  elastic
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, iLayerNum, colLayerColor)
            ' Styles 4 and 7 share this path. With a body width of 20, BWaist 7 and BDart 1,
            ' BSideWaist.X is -12.
            Case 4, 7 '1 cm ease
                BSideWaist.X = -(gdBodyWidth - (BWaist + BDart))
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        DrawOneBackSkirtDart()
                    Case 2
                        DrawTwoBackSkirtDarts()
                    Case 3
                        DrawThreeBackSkirtDarts()
                    Case Else
                        BSideWaist.X = -(gdBodyWidth - BWaist)
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End Select
        End Select

        BMidHip.X = -(gdBodyWidth - BWaist * 2) : BMidHip.Y = udtSetting.FinLength * 0.33
        Locate(BSideWaist, BMidHip, udtSetting.FinLength - udtSetting.FlareDepth, BMidHip)
        BSideHem.X = BMidHip.X
        If udtSetting.FlareDepth = 0 Then
            AddLineBP(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BMidHip)
        End If
        If udtSetting.FlareDepth > 0 Then
            AddLineBP(BMidHip, BSideHem)
            RectangleMarking(BMidHip)
        End If

        If udtSetting.FlareDepth > 0 Then
            SkirtBackHemShapes(CbHem, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        Select Case giGarmentType
            Case 3
                ' Garment type 3 tests BClosure = 1, and other types test LClosure = 4.
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then DrawBackKickPleat(0)  'back
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then DrawBackKickPleat(0)  'back
        End Select

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112) ' drawing name
        ' Unlike the front, the back gets its offset from GetSeparatePiecesBackOffset before
        ' SeparatePieces.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' The ByVal parameters shadow the outer points of the same names. The two arcs start 0.5 above
    ''' and 0.5 below the hip line at centre front and converge at FSideHip, so the tuck takes up 1
    ''' at centre front and tapers to nothing at the side.
    ''' </summary>
    Friend Sub DrawSkirtCrotchTuck(ByVal CfWaistPt As Point2d, ByVal FSideHip As Point2d)
        dpP0.X = CfWaistPt.X : dpP0.Y = FSideHip.Y
        DrawDartCenter(dpP0, FSideHip)
        dpP0.X = CfWaistPt.X : dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = CfWaistPt.X - 0.25 : dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
        dpP0.X = CfWaistPt.X : dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = CfWaistPt.X - 0.25 : dpP1.Y = FSideHip.Y - 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub

    ''' <summary>
    ''' Draws a front with a single X dart and a curved side from waist to hip, followed by a
    ''' straight or box-pleated side to the hem. HemShape 8 takes its hem points from
    ''' GetFrontFishTailHem, and a TrainStyle of "Cut On" replaces the usual hem shapes.
    ''' </summary>
    Friend Sub StraightXDartSkirtFront()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Select Case udtStyle.HemShape
                Case 8 'FishTail
                    GetFrontFishTailHem(CfHem, FSideHem)
                Case Else
                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select

            SkirtFrontSeams(CfWaistPt, CfHem)
            DrawOneFrontSkirtXDart()

            ' The arc's middle point lies 0.25 above FSideHip, which bends the waist-to-hip side
            ' slightly.
            FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25  'point where arc ends
            AddArcBP(FSideWaist, FMidHip, FSideHip)

            ' Only garment type 1 gets a labelled hip line from centre front to the side.
            If giGarmentType = 1 Then
                dpP0.X = 0 : dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)
            End If

            FilledRectangleMarking(FSideHip)
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    SkirtFrontHemShapes(CfHem, FSideHem)
            End Select


            ' A seated figure gets both a crotch tuck and a front hip dart.
            If udtMeas.SeatedFigure = True Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            If udtMeas.SeatedFigure = True Then DrawFrontHipDart(FSideWaist, FSideHip)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' Unlike the scarf-hem front, this kick pleat depends only on FKickPleat and is drawn
            ' after the seams.
            If udtStyle.FKickPleat = True Then DrawFrontKickPleat(0)
        Catch ex As Exception
            Dim currentMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(currentMethod, ex)
        End Try
    End Sub

End Module
