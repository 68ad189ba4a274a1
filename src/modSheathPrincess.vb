''' <summary>
''' Drafts the princess-seam variants of a sheath bodice (armscye, shoulder, neckline, panel style
''' and princess panel) on the active CAD drawing. Each variant draws its pieces on numbered layers
''' (100, 102, 103 for the front; 104, 105, 106 for the back), labels them, adds seams except for
''' garment type 5, and moves the side pieces apart. The front and back routines share the module
''' fields below, and each routine reloads its measurements through the Get* helpers when it starts.
''' Front routines set gdFSideseamLength, which the back routines pass to CalcBackArmDepth, so the
''' front is drafted before its back. SheathPanelStyleFront drives the whole panel-style chain: it
''' calls SheathPanelStyleBack, which calls SheathUnderarmPanel, and the underarm panel reads points
''' and offsets that both earlier routines left in the module fields.
''' </summary>
Module modSheathPrincess

#Region "Module Variables"

    ''' <summary>
    ''' These are working points and measurements shared by every routine instead of being passed
    ''' between them. A value left by one call is still there in the next call. SheathUnderarmPanel
    ''' in particular reads MidFStyleline, MidSideBottom, SideTop, SideBottom, FArmDepth,
    ''' ArmscyeTop, FWDart, BArmscyeTop, BUDartPoint, MidBStyleline and BWDart as the two
    ''' panel-style routines left them.
    ''' </summary>
    Dim BArmscyeTop As Point2d, SideFrontFinLength As Double, SideBackFinLength As Double, HemAllowance As Double, BLDartPoint As Point2d
    Dim FUDartPoint As Point2d, FLDartPoint As Point2d
    Dim BArmDepth As Point2d, BackFinLength As Double, FSideHip As Point2d, UarmMid As Point2d, ArmscyeTop As Point2d
    ''' <summary>
    ''' XOffset and YOffset first hold the absolute horizontal and vertical gap between MidSideTop
    ''' and MidSideBottom, set in SheathPanelStyleFront. SheathUnderarmPanel later reuses XOffset
    ''' for the front-to-back underarm shift, so the first meaning only holds until then.
    ''' </summary>
    Dim XOffset As Double, YOffset As Double
    Dim BNeckPt As Point2d, BUDartPoint As Point2d, MidFStyleline As Point2d, MidBStyleline As Point2d
    ''' <summary>
    ''' dPanelAngle is the angle at MidSideBottom that SheathUnderarmPanel uses to place the shifted
    ''' front armhole points on the side panel.
    ''' </summary>
    Dim MidSideTop As Point2d, MidSideBottom As Point2d, dPanelAngle As Double
    Dim SideDartAngle As Double
    Dim FArmDepth As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d, ShoulderRight As Point2d, NeckPt As Point2d, ShoulderPt As Point2d, WaistRightDart As Point2d, WaistLeftDart As Point2d
    Dim LArmMid As Point2d, SideTop As Point2d, SideBottom As Point2d, BSideWaist As Point2d
    Dim SideTopLength As Double, SideBottomLength As Double, SideDartCenter As Point2d, SideDartPt As Point2d
    Dim FWDart As Double, FHip As Double, BHip As Double
    ''' <summary>
    ''' dpP0..dpP2 here and P0..P2 below are scratch points. They are rewritten for notches,
    ''' grainlines, label positions and dart markers, and each use assigns them just before.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim FChest As Double, Depth As Double, BChest As Double, FWaist As Double
    Dim FSideWaist As Point2d, LegLength As Double
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, FrontFinLength As Double
    Dim SideFUDartPoint As Point2d, SideBUDartPoint As Point2d, SideWaistRightDart As Point2d, SideWaistLeftDart As Point2d, Int1 As Point2d
    ''' <summary>
    ''' Each front routine resets BustAdj to 0 and fills it through BustCupAdjustment only for
    ''' BodyType 0. It then raises FArmDepth.Y by twice this value.
    ''' </summary>
    Dim BWDart As Double, BustAdj As Double, BWaist As Double, dAngle As Double

#End Region

#Region "Sheath Princess"

    ''' <summary>
    ''' Armscye princess front. The side bust dart's angle is applied about FUDartPoint so the dart
    ''' opens at the armhole, between ArmscyeTop and its placed copy ArmscyeBottom. The centre front
    ''' goes on layer 100 and the side front on 102. Any exception goes to GeneralError with this
    ''' method's name and the routine returns normally, leaving whatever was already drawn.
    ''' </summary>
    Friend Sub SheathArmscyePrincessFront()
        'Calculates, draws, and locates the armscye princess front bodice on sheath patterns

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' GetSkirtFinLength supplies the fin lengths and hem allowance read below.
            ' FrontFinLength sets the lower end of the grainline and is passed to the neckline
            ' routine.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            ' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0.
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' Depth is two-thirds of the Cf measurement, e.g. Cf 15 gives 10.
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle is the angle at FUDartPoint between SideTop and SideBottom, that is,
            ' the opening of the side bust dart found by CalcSheathSideBustDart.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Raising FArmDepth by 2 × BustAdj (e.g. 0.25 gives 0.5) happens after the side dart
            ' is found. Only the underarm point moves; SideTop and SideBottom keep their
            ' positions.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' The waist dart legs sit half the dart width either side of the dart point's X, on
            ' the waist line at Y = 0. For example, FUDartPoint.X −4 with FWDart 2 gives legs at
            ' −3 and −5.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            ' With WaistFit 3 the side waist is pulled straight under the underarm point, so the
            ' side seam has no waist shaping.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw the neck scoop
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X 'need neck pt for the style altered jacket width need to adjust code below if you use ShoulderPt.Y instead of gdpFShldpt.Y if you alter min sew.
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength setting first lifts the shoulder tip by 0.25. Locate then
            ' moves the tip along the shoulder by the negated setting, measured from ShoulderPt
            ' toward NeckPt, and the resulting length goes to gdFShLth.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The armhole guide points are offsets from the final shoulder tip. UarmMid is 0.125
            ' across and 0.75 down. ArmscyeTop is halfway from the shoulder to the arm depth plus
            ' FChestLevel (shoulder Y 16 and FArmDepth.Y 10 give 13 with a zero setting), and 0.25
            ' minus FChestWidth across from UarmMid.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' ShoulderRight is placed along the shoulder from NeckPt at half the shoulder length
            ' plus ShoulderDartPos. For example, a shoulder 5 long with ShoulderDartPos 0.25 gives
            ' 2.75.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each point below the armscye seam is placed again through LinePt, at its same
            ' distance from FUDartPoint, using SideDartAngle. ArmscyeTop stays put and its placed
            ' copy becomes ArmscyeBottom, so the side dart's opening now lies between those two.
            ' LArmMid and FArmDepth are overwritten in place, so every later use sees the moved
            ' positions.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawBustPt(BustAdj)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            'Draw the Upper Darts
            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)

            'draw faux fm panel 
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw the facing layer
            gActiveCAD.SetLayer(-1, 102)
            ' Layer 102 holds the side front, whose seam starts at ArmscyeBottom rather than
            ' ArmscyeTop.
            gActiveCAD.SetColor(-1, colUSFront)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            ' The side front seam does not meet FUDartPoint. It stops 2 short on each leg, and an
            ' arc through a point 1.75 down the waist leg joins the two ends. P0 and P1 are
            ' therefore both line ends and match marks.
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The side seam length is measured after FArmDepth was moved and before any WaistFit 3
            ' change to FSideWaist.Y. The back routines read it back through gdFSideseamLength.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'draw the Side Front
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' WaistFit 1 and 2 draw the side seam as it stands. WaistFit 3 draws the seam only for
            ' HemShape 2, then sets FSideWaist onto FArmDepth, and that point is the side point
            ' the skirt routine receives.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
                If udtStyle.HemShape = 2 Then 'Chamfered Hemline
                    AddLineBP(FArmDepth, FSideWaist)
                End If
                FSideWaist.Y = FArmDepth.Y
            End If

            ' Torso darts and the skirt continuation follow the bodice. Garment type 5 gets no
            ' skirt and no seam allowance below.
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If Not giGarmentType = 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            ' The text routines read the global gsPieceName, so it has to be set before each
            ' DrawStyleText or DrawText call.
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            'seperate the pieces
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Armscye princess back. A curved princess seam runs from the armhole to BUDartPoint, with the
    ''' centre back on layer 104 and the side back on 105. This routine has no Try block, so an
    ''' exception here reaches the caller.
    ''' </summary>
    Friend Sub SheathArmscyePrincessBack()
        'Calculates, draws, and locates the armscye princess back bodice on sheath patterns

        'Select the Back layer
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)
        ' Depth (Cf 15 gives 10) is the starting arm depth Y. X positions are measured back from
        ' gdBodyWidth, e.g. gdBodyWidth 20 and BChest 9 give −11.
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The side waist X uses BHip less 0.75, e.g. BHip 10 with gdBodyWidth 20 gives −10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'draw the neck scoop
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        'need new back armscyetop pt for princess line if chest measaurement is within the range fine
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ' CalcBackArmDepth is given the front side seam length, so this relies on a front routine
        ' having set gdFSideseamLength first. Its X result is then replaced using BChest + 0.25.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ' ArmscyeTop and ArmscyeBottom are computed as the same point and both handed to
        ' CalcBackArmscyePrincessDarts. The code after that call treats them as two separate seam
        ' ends.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ArmscyeBottom.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeBottom.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        CalcBackArmscyePrincessDarts(ArmscyeTop, ArmscyeBottom)
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' Ease circles 0.5 in from each end of the shoulder are added for FDartShape 2 with four
        ' front darts, or for garment type 4.
        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = 4 Then
            Locate(NeckPt, ShoulderPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(ShoulderPt, NeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        'draw the back armscye princess darts
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        ' The arcs from ArmscyeTop and from ArmscyeBottom to BUDartPoint are measured. Each end is
        ' then moved along its own arc to the average of the two lengths, e.g. 6 and 5 both become
        ' 5.5, so the centre back and side back seams come out the same length.
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim dArmYL As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - dArmYL) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - dArmYL) / 2), ArmscyeBottom)

        ' The upper armhole is drawn after the averaging so that it ends at the moved ArmscyeTop.
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        'not sure if this is a straight or curved line...for paper no seam allowance
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        'select layer for back facing
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'draw the back facing pattern
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth)
        ' dpP1 is set to the same middle point again, so the side back arc mirrors the centre back
        ' one.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)
        ' For WaistFit 3 the side waist collapses onto BArmDepth and no side seam line is drawn.
        ' Otherwise the side waist is recalculated from BHip and the seam is drawn.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
            AddLineBP(BArmDepth, BSideWaist)
        End If

        'draw the grainline
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        If Not giGarmentType = 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        'pieces names
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104) 'draw Back text 
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105) 'draw facing text 

        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        'seperate the pieces
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Shoulder princess front. UarmMid, ShoulderPt and ShoulderRight are also placed about
    ''' FUDartPoint with SideDartAngle, so the side dart opens in the shoulder between ShoulderRight
    ''' and its copy ShoulderLeft. The armhole is whole on the side front.
    ''' </summary>
    Friend Sub SheathShoulderPrincessFront()
        'Calculates, draws, and locates the shoulder princess front bodice on sheath patterns

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FWDart = GetFrontDartWidth(FWaist, FHip)
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            'draw the neck scoop
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop is set to ArmscyeBottom so the armhole on the side front runs unbroken
            ' from the moved shoulder to the moved underarm.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderLeft is the placed copy of ShoulderRight. NeckPt to ShoulderRight stays on
            ' the centre front, and ShoulderLeft to ShoulderPt goes to the side front.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            AddLineBP(NeckPt, ShoulderRight)
            DrawBustPt(BustAdj)

            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(ShoulderLeft, ShoulderPt)

            ' ArmholeType 3 draws the armhole with one full routine; any other value draws the
            ' upper and lower halves separately.
            Select Case udtStyle.ArmholeType
                Case 3
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
                Case Else
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            End Select

            ' The marker layout is the same as the armscye variant (2 and 1.75 from FUDartPoint),
            ' but it starts from ShoulderLeft.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
                If udtStyle.HemShape = 2 Then 'Chamfered Hemline
                    AddLineBP(FArmDepth, FSideWaist)
                End If
                FSideWaist.Y = FArmDepth.Y
            End If

            'draw the Side Front
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If Not giGarmentType = 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            'seperate the pieces
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shoulder princess back. The princess seam runs from the back shoulder dart point
    ''' gdpBShoulderDtPt down to BUDartPoint, splitting the back between layers 104 and 105.
    ''' </summary>
    Friend Sub SheathShoulderPrincessBack()
        'Calculates, draws, and locates the shoulder princess back bodice on sheath patterns

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'draw the neck scoop
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'need the new back armscye top for princess line
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        ' The arm depth Y comes from CalcBackArmDepth. The X is reset to the plain BChest width,
        ' with no 0.25 added as in the armscye back.
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The lines below draw from gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt once
        ' CalcBackShoulderDarts has run.
        CalcBackShoulderDarts()

        'New Back Shoulder Top Point
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' The centre back shoulder runs from BNeckPt to the left dart leg. The seam then goes from
        ' gdpBShoulderDtPt to that leg and curves through a point 0.25 above BUDartPoint down to
        ' it.
        AddLineBP(BNeckPt, gdpLeftBackDt)

        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = 4 Then
            Locate(BNeckPt, gdpLeftBackDt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        'select layer for back facing
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'draw the back facing pattern
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = 4 Then
            Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
            FilledEaseCircleMarking(P0)
        End If
        Select Case udtStyle.ArmholeType
            Case 3
                DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
            Case Else
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        End Select

        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        'calculate the back body waist and draw
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        ' The side seam is drawn for every WaistFit here; WaistFit 3 only moves the side waist X
        ' under BArmDepth. The arm depth Y is then kept in gdpBArmDepth.
        AddLineBP(BArmDepth, BSideWaist)
        gdpBArmDepth.Y = BArmDepth.Y

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If Not giGarmentType = 5 Then DrawSheathPrincessBackSkirt(BLDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        'pieces names
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104) 'draw Back text 
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105) 'draw frac text 

        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        'seperate the pieces
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 7
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Neckline princess front. CalcUpperFrontDarts is given every shoulder, armhole and dart point
    ''' together with SideDartAngle. The princess seam runs from FUDartPoint to gdpNeckBottom on the
    ''' centre front and to gdpNeckTop on the side front.
    ''' </summary>
    Friend Sub SheathNecklinePrincessFront()
        'Calculates, draws, and locates the neckline princess front bodice on sheath patterns

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FWDart = GetFrontDartWidth(FWaist, FHip)
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            'draw the neck scoop
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = ShoulderPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' This single call replaces the inline LinePt placement done in the armscye and
            ' shoulder variants. The drawing below uses the point variables passed here.
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            'calculate the Waist points and draw
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            'draw the neck and armholes and marking notches
            AddLineBP(FUDartPoint, gdpNeckBottom)
            AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)

            DrawBustPt(BustAdj)

            'draw faux fm panel
            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' In this variant the shoulder line and the whole armhole go on side front layer 102,
            ' because the seam leaves from the neckline.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Select Case udtStyle.ArmholeType
                Case 3
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
                Case Else
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            End Select

            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(gdpNeckTop, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The side seam is always drawn here; WaistFit 3 only moved FSideWaist.X earlier.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)

            'draw the Side Front
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            If Not giGarmentType = 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            'seperate the pieces
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Neckline princess back. Straight seams run from BUDartPoint to the back neckline dart legs:
    ''' gdpLeftBackDt on the centre back (104) and gdpRightBackDt on the side back (105). The
    ''' shoulder and armhole go on the side back.
    ''' </summary>
    Friend Sub SheathNecklinePrincessBack()
        'Calculates, draws, and locates the neckline princess back bodice on sheath patterns

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'draw the neck scoop
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        AddLineBP(BUDartPoint, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        'select layer for back facing
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(BUDartPoint, gdpRightBackDt)

        'draw shoulder line
        DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)

        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = 4 Then
            Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(gdpBShldPt, gdpBNeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        'draw the back facing pattern
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

        'need the new back armscye top for princess line
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Select Case udtStyle.ArmholeType
            Case 3
                DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
            Case Else
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        End Select

        AddLineBP(BUDartPoint, WaistRightDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If Not giGarmentType = 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        'pieces names
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104) 'draw Back text 
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105) 'draw frac text 

        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        'seperate the pieces
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 7
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Panel style front. The front is split at a vertical style line, MidFStyleline, instead of a
    ''' bust dart to the armhole. The side dart's opening at that line is saved as offsets for the
    ''' underarm panel. Only the centre front is drawn on layer 100; SheathPanelStyleBack then draws
    ''' the back and the side panel before the front is labelled.
    ''' </summary>
    Friend Sub SheathPanelStyleFront()
        'calculates, draws, and locates the panel style front bodice on sheath patterns

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FWDart = GetFrontDartWidth(FWaist, FHip)

            Depth = udtMeas.Cf / 3 * 2
            ' FSideHip marks the hip at the fin length; only its X is used later, to place the
            ' side panel.
            FSideHip.X = -FHip
            FSideHip.Y = FrontFinLength

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' Here the front side seam length is the sum of its two parts either side of the side
            ' dart, not the straight FArmDepth to FSideWaist distance used by the other variants.
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            gdFSideseamLength = SideTopLength + SideBottomLength

            ' The style line X comes from half the FWidth measurement plus design ease and
            ' FChestWidth. For example, FWidth 14, gdDesignEase 0.5 and FChestWidth 0 give −6.75.
            ' Its Y is 2 below FUDartPoint, and P0, 10 above it, makes the line vertical.
            MidFStyleline.X = -((udtMeas.FWidth / 2) + gdDesignEase - 0.25 + udtSetting.FChestWidth) + 0.5
            MidFStyleline.Y = FUDartPoint.Y - 2
            P0.X = MidFStyleline.X
            P0.Y = MidFStyleline.Y + 10
            ' The right waist dart leg is set from the style line rather than from FUDartPoint, so
            ' the waist dart sits on the panel seam.
            WaistRightDart.X = MidFStyleline.X + FWDart / 2
            WaistRightDart.Y = 0

            ' The vertical style line is crossed with FUDartPoint–SideTop and with
            ' FUDartPoint–SideBottom, giving the dart's opening at the style line. The gaps
            ' between the two crossings become XOffset and YOffset, and dAngle is the opening's
            ' angle at FUDartPoint.
            FindInt(MidFStyleline, P0, FUDartPoint, SideTop, MidSideTop)
            FindInt(MidFStyleline, P0, FUDartPoint, SideBottom, MidSideBottom)

            XOffset = Math.Abs(MidSideTop.X - MidSideBottom.X)
            YOffset = Math.Abs(MidSideTop.Y - MidSideBottom.Y)
            dAngle = CalcAngle(FUDartPoint, MidSideTop, MidSideBottom)

            LegLength = LINELENGTH(FUDartPoint, MidFStyleline)
            ' P0 becomes MidFStyleline placed about FUDartPoint with −dAngle, which gives the
            ' other dart leg end.
            LinePt(FUDartPoint, MidFStyleline, LegLength, -dAngle, P0)

            'draw the neck scoop
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            'draw the bust point
            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            'Draw the Side Dart
            'need to find the mid point which will be the center of the side dart...will eventually need to be midpoint of new armscye top to sidethinking not...actually it is not the true dart center when you have altered the length of the the jacket which will write a different proce for to save screen space
            LocateMid(P0, MidFStyleline, SideDartCenter)
            Locate(FUDartPoint, SideDartCenter, 0.5, SideDartPt)

            'draw the side dart legs
            DrawDartLeg(SideDartPt, P0)
            DrawDartLeg(SideDartPt, MidFStyleline)

            'draw the side dart line 
            TrueSideDartEnd(SideDartCenter, SideDartPt, P0, MidFStyleline)
            AddLineBP(P0, ArmscyeTop)
            FilledRectangleMarking(MidFStyleline)
            AddLineBP(WaistRightDart, MidFStyleline)
            FilledRectangleMarking(WaistRightDart)

            ' If the fin length lies above the dart end (FrontFinLength > −LFDartLength), the dart
            ' line is cut at the hem and MidFStyleline.X moves to that crossing, where the hem
            ' below ends. Otherwise the dart is drawn to its end and a vertical line continues to
            ' the hem. For example, FrontFinLength −20 with LFDartLength 7 draws to −7 and then
            ' from −7 to −20.
            If FrontFinLength > -udtSetting.LFDartLength Then
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                FindInt(WaistRightDart, dpP1, P0, P1, Int1)
                AddLineBP(WaistRightDart, Int1)
                MidFStyleline.X = Int1.X
            Else
                dpP1.X = MidFStyleline.X
                dpP1.Y = -udtSetting.LFDartLength
                AddLineBP(WaistRightDart, dpP1)

                If -udtSetting.LFDartLength <> FrontFinLength Then
                    dpP0.X = MidFStyleline.X
                    dpP0.Y = -udtSetting.LFDartLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            End If

            ' Garment type 3 gets a plain hem line, and type 5 gets one only when ULength is 1.
            ' Every other type gets a hemline whose length is kept in gdHemLength, which the
            ' underarm panel adds into gdFHemline.
            Select Case giGarmentType
                Case 3
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                Case 5
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = MidFStyleline.X
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                    End If
                Case Else
                    ' Hemline
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    DrawHemline(dpP0, dpP1)
                    gdHemLength = LINELENGTH(dpP0, dpP1)
                    ' With seams on, the hem allowance is outlined. A vertical line runs SeamAll
                    ' beyond the style-line edge, and a line runs across at FrontFinLength −
                    ' HemWidth.
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = MidFStyleline.X - udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = MidFStyleline.X - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - udtSetting.HemWidth
                        dpP1.X = MidFStyleline.X - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select

            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The back and underarm panel run inside this Try, using the front's style line,
            ' offsets and side dart points. A failure in either is reported under this method's
            ' name.
            SheathPanelStyleBack()

            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y - 1
            ' The name is set again because the routines just called left gsPieceName holding
            ' their own piece names.
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Panel style back. The centre back goes on layer 104, with its own dart point taken from the
    ''' BWidth measurement. It then moves the piece and hands on to SheathUnderarmPanel, which uses
    ''' the BArmscyeTop, BUDartPoint, MidBStyleline and BWDart set here.
    ''' </summary>
    Friend Sub SheathPanelStyleBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The dart point X comes from half of BWidth. For example, gdBodyWidth 20 and BWidth 14
        ' give −(20 − 6.5) − 0.5 = −14. Y is at the arm depth, and the style line starts 2 below
        ' it.
        BUDartPoint.X = -(gdBodyWidth - ((udtMeas.BWidth / 2) - 0.5)) - 0.5
        BUDartPoint.Y = Depth
        MidBStyleline.X = BUDartPoint.X
        MidBStyleline.Y = BUDartPoint.Y - 2
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        'Neckline Drawing routite
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)

        'draw the back armscye princess darts
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        BArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' The back armhole top is lowered by 1 and by the Armdrop setting, on top of the usual
        ' half-depth plus BChestLevel formula.
        BArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 - 1 + udtSetting.BChestLevel - udtSetting.Armdrop

        DrawUpperBackArmhole(ShoulderPt, UarmMid, BArmscyeTop)
        FilledCircleMarking(BArmscyeTop)
        'for folded edge under arm give 1/8" seam allownace instat of 1/2 for sewing
        dpP1.X = MidBStyleline.X
        ' The middle point of the underarm curve is 0.25 above the style line end.
        dpP1.Y = BUDartPoint.Y + (1 / 8) * 2
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)
        FilledCircleMarking(dpP2)
        'Add the dart
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)
        ' This is the same hem-or-dart-end test as the front, using BackFinLength and
        ' LBDartLength. The cut case moves MidBStyleline.X to the hem crossing, and the hem lines
        ' below use that X.
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LBDartLength <> BackFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        Select Case giGarmentType
            Case 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BackFinLength
                    dpP1.X = MidBStyleline.X
                    dpP1.Y = BackFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)
                ' gdBHemline holds the back hem length plus gdBHemlineExt.
                gdBHemline = LINELENGTH(dpP0, dpP1) + gdBHemlineExt
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = MidBStyleline.X + udtSetting.SeamAll
                    dpP0.Y = BackFinLength
                    dpP1.X = MidBStyleline.X + udtSetting.SeamAll
                    dpP1.Y = BackFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BackFinLength - udtSetting.HemWidth
                    dpP1.X = MidBStyleline.X + udtSetting.SeamAll
                    dpP1.Y = BackFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        'back label
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtStyle.BKickPleat = True Then
            DrawBackKickPleat(BackFinLength)
        End If

        ' The centre back moves by −(FChest + ChestEase/2), e.g. FChest 9 and ChestEase 2 give
        ' −10.
        dpP0.X = -(FChest + udtSetting.ChestEase / 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        ' The side panel is drafted last, after both the front and the back have set the points it
        ' reuses.
        SheathUnderarmPanel()

    End Sub

    ''' <summary>
    ''' Underarm side panel on layer 102. The front part of its armhole is carried over from the
    ''' panel front by XOffset and YOffset and placed about MidSideBottom. The back armhole and dart
    ''' are then shifted so BArmDepth meets FArmDepth, joining both halves in one piece.
    ''' </summary>
    Friend Sub SheathUnderarmPanel()

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The left front waist dart leg is taken from the style line the panel front left behind.
        WaistLeftDart.X = MidFStyleline.X - FWDart / 2
        WaistLeftDart.Y = 0

        ' dpP0 is SideTop moved by the style-line offsets, and dPanelAngle is the angle at
        ' MidSideBottom between dpP0 and SideBottom.
        dpP0.X = SideTop.X + XOffset
        dpP0.Y = SideTop.Y - YOffset
        dPanelAngle = CalcAngle(MidSideBottom, dpP0, SideBottom)

        'armscyetop
        ArmscyeTop.X = ArmscyeTop.X + XOffset
        ArmscyeTop.Y = ArmscyeTop.Y - YOffset

        'arm mid
        LArmMid.X = FArmDepth.X + 0.25 + XOffset
        LArmMid.Y = FArmDepth.Y - YOffset

        FArmDepth.X = FArmDepth.X + XOffset
        FArmDepth.Y = FArmDepth.Y - YOffset

        LegLength = LINELENGTH(MidSideBottom, ArmscyeTop)
        LinePt(MidSideBottom, ArmscyeTop, LegLength, dPanelAngle, ArmscyeTop)
        LegLength = LINELENGTH(MidSideBottom, LArmMid)
        LinePt(MidSideBottom, LArmMid, LegLength, dPanelAngle, LArmMid)
        LegLength = LINELENGTH(MidSideBottom, FArmDepth)
        LinePt(MidSideBottom, FArmDepth, LegLength, dPanelAngle, FArmDepth)

        'draw the side Body armhole
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        ' The arc length is stored as the front lower armhole and added to gdFArmTop to give
        ' gdFArmLength.
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

        FilledRectangleMarking(ArmscyeTop)

        'side front waist line
        AddArcBP(MidFStyleline, MidSideBottom, ArmscyeTop)

        'draw the new front dart
        FilledRectangleMarking(MidFStyleline)
        AddLineBP(WaistLeftDart, MidFStyleline)
        FilledRectangleMarking(WaistLeftDart)
        ' This is the same hem-or-dart-end test as in SheathPanelStyleFront, now for the panel's
        ' left dart leg.
        If FrontFinLength > -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            FindInt(WaistLeftDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
            MidFStyleline.X = Int1.X
        Else
            dpP1.X = MidFStyleline.X
            dpP1.Y = -udtSetting.LFDartLength
            AddLineBP(WaistLeftDart, dpP1)
            If -udtSetting.LFDartLength <> FrontFinLength Then
                dpP0.X = MidFStyleline.X
                dpP0.Y = -udtSetting.LFDartLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        '----back panel
        'draw the back body waist points and draw
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        ' XOffset is reused here as the X gap between the moved FArmDepth and the back arm depth.
        ' For example, −8 and −11 give 3, and every back point shifts right by it.
        XOffset = FArmDepth.X - BArmDepth.X

        BArmscyeTop.X = BArmscyeTop.X + XOffset
        BArmscyeTop.Y = BArmscyeTop.Y
        BArmDepth.X = BArmDepth.X + XOffset
        BUDartPoint.X = BUDartPoint.X + XOffset
        MidBStyleline.X = MidBStyleline.X + XOffset
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'draw the Side Body armhole
        dpP1.X = BArmscyeTop.X
        dpP1.Y = BArmscyeTop.Y - 0.25
        ' The back lower armhole runs from BArmscyeTop to FArmDepth, the shared underarm point,
        ' through a point 0.25 below BArmscyeTop.
        AddArcBP(BArmscyeTop, dpP1, FArmDepth)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, dpP1, FArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(BArmscyeTop)
        'for folded edge under arm give 1/8" seam allownace instat of 1/2 for sewing
        dpP1.X = MidBStyleline.X
        dpP1.Y = BUDartPoint.Y + (1 / 8) * 2
        dpP2.X = MidBStyleline.X
        dpP2.Y = BUDartPoint.Y
        AddArcBP(BArmscyeTop, dpP1, dpP2)
        FilledCircleMarking(dpP2)
        'Add the dart
        dpP0.X = MidBStyleline.X
        dpP0.Y = BUDartPoint.Y

        AddLineBP(dpP0, WaistRightDart)
        dpP0.X = BUDartPoint.X + BWDart / 2
        dpP0.Y = 0
        FilledCircleMarking(dpP0)
        ' The panel's back dart uses FrontFinLength as its hem level, as do all of the panel's hem
        ' lines below. The cut case moves MidBStyleline.X to the crossing.
        If FrontFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = FrontFinLength
            P1.X = -BHip
            P1.Y = FrontFinLength
            dpP1.X = MidBStyleline.X
            dpP1.Y = -udtSetting.LBDartLength
            FindInt(WaistRightDart, dpP1, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
            MidBStyleline.X = Int1.X
        Else
            dpP1.X = BUDartPoint.X
            dpP1.Y = -udtSetting.LBDartLength
            AddLineBP(WaistRightDart, dpP1)
            If -udtSetting.LBDartLength <> FrontFinLength Then
                dpP0.X = MidBStyleline.X
                dpP0.Y = -udtSetting.LBDartLength
                dpP1.X = MidBStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            End If
        End If

        'new label and grainline
        'pieces names
        dpP0.X = FArmDepth.X
        ' The grainline runs straight through FArmDepth, from 2 below it down to FrontFinLength +
        ' 2.
        dpP0.Y = FArmDepth.Y - 2
        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength + 2

        DrawGrainline(dpP0, dpP1)
        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y - 2
        gsPieceName = "Side Panel"
        DrawText(dpP0, 102) 'draw side text

        Select Case giGarmentType
            Case 3
                dpP0.X = MidBStyleline.X
                dpP0.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = MidBStyleline.X
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                End If
            Case Else
                dpP0.X = MidBStyleline.X
                dpP0.Y = FrontFinLength
                dpP1.X = MidFStyleline.X
                dpP1.Y = FrontFinLength
                DrawHemline(dpP0, dpP1)
                ' gdFHemline adds this panel's hem, the front's gdHemLength and gdFHemlineExt.
                gdFHemline = LINELENGTH(dpP0, dpP1) + gdHemLength + gdFHemlineExt
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = MidFStyleline.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidFStyleline.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = MidBStyleline.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = MidBStyleline.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = MidBStyleline.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth
                    dpP1.X = MidFStyleline.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        'seperate the pieces
        dpP0.X = FSideHip.X / 2
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Princess panel front. As in the shoulder princess, the side dart is placed into the
    ''' shoulder. A second seam 3 left of FUDartPoint then splits the side into a front centre panel
    ''' (102) and a side front (103), giving three front pieces.
    ''' </summary>
    Friend Sub SheathPrincessPanelFront()
        'Calculates, draws, and locates the princess panel front bodice on sheath patterns

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' The waist dart width is worked out here as half of FHip less 0.75 less FWaist. For
            ' example, FHip 10 and FWaist 7 give 1.125.
            FWDart = (FHip - 0.75 - FWaist) / 2
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            ' The second seam has its own dart 3 to the left with the same width. Its top point is
            ' UFDartLength + 1 below FUDartPoint.
            SideWaistLeftDart.X = FUDartPoint.X - 3 - FWDart / 2
            SideWaistLeftDart.Y = 0
            SideWaistRightDart.X = FUDartPoint.X - 3 + FWDart / 2
            SideWaistRightDart.Y = 0
            SideFUDartPoint.X = FUDartPoint.X - 3
            SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1

            'draw the neck scoop
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)


            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            AddLineBP(NeckPt, ShoulderRight)
            DrawBustPt(BustAdj)

            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(ShoulderLeft, ShoulderPt)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'draw the grainline
            dpP0.X = WaistLeftDart.X - 1.5
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' The line from ArmscyeBottom to SideFUDartPoint is the new seam. It is drawn on both
            ' 102 and 103 with matching rectangle marks.
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistRightDart)
            FilledRectangleMarking(ArmscyeBottom)
            FilledRectangleMarking(SideFUDartPoint)

            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            FilledRectangleMarking(SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistLeftDart)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            ' The lower armhole, side seam length and side seam all belong to side front layer
            ' 103.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            AddLineBP(FArmDepth, FSideWaist)

            'draw the grainline
            dpP0.X = FSideWaist.X + 0.5
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            If Not giGarmentType = 5 Then
                DrawSheathPrincessPanelFrontSkirt(FUDartPoint, SideFUDartPoint, WaistRightDart, SideWaistRightDart, WaistLeftDart, SideWaistLeftDart, FSideWaist, FHip)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = SideWaistRightDart.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"
            DrawText(dpP0, 102)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

            'seperate the pieces
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            dpP0.X = dpP0.X - 5
            SeparatePieces(103, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Princess panel back. It uses the shoulder dart princess seam of the shoulder princess back,
    ''' plus a second seam 3 right of BUDartPoint running from the armhole at ArmscyeTop. This gives
    ''' three pieces, on layers 104, 105 and 106.
    ''' </summary>
    Friend Sub SheathPrincessPanelBack()
        'Calculates, draws, and locates the princess panel back bodice on sheath patterns

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        'draw the neck scoop
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The dart width is half of BHip less 0.75 less BWaist. For example, BHip 10 and BWaist
        ' 7.5 give 0.875, and each leg sits half of that either side.
        BWDart = (BHip - 0.75 - BWaist) / 2
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        SideWaistLeftDart.X = BUDartPoint.X + 3 - BWDart / 2
        SideWaistLeftDart.Y = 0
        SideWaistRightDart.X = BUDartPoint.X + 3 + BWDart / 2
        SideWaistRightDart.Y = 0
        SideBUDartPoint.X = BUDartPoint.X + 3
        SideBUDartPoint.Y = BUDartPoint.Y

        'need the new back armscye top for princess line
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)

        CalcBackShoulderDarts()

        'new Back Shoulder Pt
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' The armhole top is also lowered by the Armdrop setting.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        'select layer for back facing
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'draw the back facing pattern

        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        'draw the grainline
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' A straight seam runs from ArmscyeTop down to SideBUDartPoint, at the same Y as
        ' BUDartPoint. From there it goes to the side dart's left leg on 105 and to its right leg
        ' on 106.
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        FilledCircleMarking(ArmscyeTop)
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)

        'draw the back second layer
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistRightDart)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)
        If Not giGarmentType = 5 Then
            DrawSheathPrincessPanelBackSkirt(BUDartPoint, SideBUDartPoint, WaistRightDart, SideWaistRightDart, WaistLeftDart, SideWaistLeftDart, BSideWaist, BHip)
        End If

        'pieces names
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104) 'draw Back text 
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 106)

        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

        'seperate the pieces
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 5
        SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 5
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

#End Region

End Module
