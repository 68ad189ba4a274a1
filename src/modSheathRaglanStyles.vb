Module modSheathRaglanStyles
    ''' <summary>
    ''' These module fields are shared by every routine here and keep their values between calls.
    ''' The back routines never set BustAdj; they use the value left by the front routine that
    ''' called them.
    ''' </summary>
    Dim SideTopLength, SideBottomLength, BustAdj, SideDartAngle As Double
    Dim BHip, BChest As Double
    Dim HemAllowance, FrontFinLength, BackFinLength As Double
    Dim SideFrontFinLength, SideBackFinLength As Double
    Dim dAngle As Double
    Dim FChest, Depth, FHip, FWaist, BWaist, LegLength As Double
    Dim iLayerNum As Integer
    Dim colLayerColor As Color
    Dim FLDartPoint As New Point2d
    Dim BArmDepth, FSideHem, BSideHem As New Point2d
    Dim FArmDepth, ArmscyeTop, ArmscyeBottom As New Point2d
    Dim ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt As New Point2d
    Dim LArmMid, UarmMid As New Point2d
    Dim BSideWaist As New Point2d
    Dim SideDartCenter, SideDartPt As New Point2d
    Dim SideTop, SideBottom, dpP0, dpP1, FSideWaist As New Point2d
    Dim P0, P1, FUDartPoint As New Point2d

    ''' <summary>
    ''' This drafts the waist-dart front, then draws the back through SheathRaglanBack, then
    ''' measures the front armhole. Because of this order the back always sees this draft's side
    ''' seam length.
    ''' </summary>
    Friend Sub SheathRaglanWaistDartFront()
        '******************************************************************************************
        'PROCEDURE:	SheathRaglanWaistDartFront
        'DESC:      This procedure draws the Sheath with Raglan Or Slanted Yoke sleeve with Waist Dart style
        '           Body Front Pattern.
        'ARGS:      None
        'RETURNS:	Nothing
        'REVISIONS:
        '           XX/XX/93 Development
        '           Rev 1.01    Added fullness dart for two piece sleeve style  5/20/94
        '           Rev 1.02    Changed code to use CreateFilledRect    4/11/95
        '           Rev 2.00    Reconfigured for version 4  5/15/96
        '           Rev 5.45    Arm depth position adjusted when additional length added  12/23/02
        '           Rev 6.40      Code reviewed  1/23/03
        '           Rev 6.65    FHip - .75 used instead of HipWidth for side waist position  11/16/05
        '*****************************************************************************************
        Try
            'Get sketch layer name and color
            GetLayer(iLayerNum, colLayerColor, 1)
            'Get skirt fin length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength,
                              SideBackFinLength, HemAllowance)
            'Get bust cup size adjustment
            BustCupAdjustment(BustAdj)
            'Get front dart intake points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'Get the body chest, waist, and hip widths
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            'Calculate the BUST points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            'determine the side dart angle
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            'Determine the length from the underarm to the waist along the sideseam
            Select Case udtStyle.WaistFit
                ' The side waist target is 0.75 in from the hip width for FROMSIDE and below the
                ' arm depth for 2. X is negative because the front is drafted to the left of
                ' center front at X = 0; FHip 9.5 gives X = -8.75.
                Case FROMSIDE
                    dpP1.X = -(FHip - 0.75)
                    dpP1.Y = 0
                Case 2
                    dpP1.X = gdpFArmDepth.X
                    dpP1.Y = 0
            End Select
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
            'Locate the armscye reference points 
            dpP1.X = gdpFShldPt.X + ARMSCYEREFX0
            dpP1.Y = gdpFShldPt.Y - ARMSCYEREFY
            ' gdFArmLength is still the value held on entry; CalcRaglanSleeveFrontArmhole replaces
            ' it only at the end of this routine. The mid and lower arm points are passed half of
            ' it less 1 and less 1.25, so a value of 16 gives 7 and 6.75.
            LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, HemAllowance,
                                FRONTPATTERN, colUFront)
            'Get sketch layer name and color 
            GetLayer(iLayerNum, colLayerColor, 1)
            ' The middle control point of the raglan seam starts halfway between the neck and mid
            ' arm points. It is then moved 0.375, turned by gdRAngle from the line toward the mid
            ' arm point, so the seam is drawn as a shallow curve.
            Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
            Call Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            Call LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            'Draw bust point at the front dart intake
            Call DrawBustPt(BustAdj)
            'create upper sleeve
            AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            'Create sleeve notch
            Call FilledRectangleMarking(gdpFMidArm)
            ' dpP1 was reused for the armscye reference, so the side waist target is rebuilt
            ' before the side seam is drawn. In this pass every WaistFit other than 2 takes the
            ' hip-based position.
            Select Case udtStyle.WaistFit
                Case 2
                    dpP1.X = gdpFArmDepth.X
                    dpP1.Y = 0
                Case Else
                    dpP1.X = -(FHip - 0.75)
                    dpP1.Y = 0
            End Select
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
            AddLineBP(gdpFArmDepth, FSideWaist)
            ' A HemlineSweep of 2 draws the flared skirt for every garment type.
            If udtStyle.HemlineSweep = 2 Then
                If udtStyle.NumFTorsoDarts > 0 Then
                    SheathFrontDartsForWaist(SideDartAngle)
                End If
                'Draw the front skirt
                SheathFlaredSkirtForWaist(FUDartPoint,
                                        SideDartAngle, FSideWaist, FHip)
            Else
                ' Without the flared sweep, gowns get a skirt only at LEGSK length, blouses get
                ' only waist darts and only at ULength 1, and every other garment is drawn as a
                ' dress with a straight skirt.
                Select Case giGarmentType
                    Case GOWN
                        Select Case udtStyle.ULength
                            Case LEGSK 'Calf or Long Skt
                                If udtStyle.NumFTorsoDarts > 0 Then
                                    SheathFrontDartsForWaist(SideDartAngle)
                                End If
                                SheathStraightSkirtForWaist(FUDartPoint,
                                        SideDartAngle, FSideWaist)
                            Case Else
                                If udtStyle.NumFTorsoDarts > 0 Then
                                    SheathFrontDartsForWaistDresses(SideDartAngle,
                                                          FSideWaist)
                                End If
                        End Select
                    Case BLOUSE
                        If udtStyle.ULength = 1 Then
                            If udtStyle.NumFTorsoDarts > 0 Then
                                SheathFrontDartsForWaistDresses(SideDartAngle, FSideWaist)
                            End If
                        End If
                    Case Else 'Dress
                        If udtStyle.NumFTorsoDarts > 0 Then
                            SheathFrontDartsForWaist(SideDartAngle)
                        End If
                        'Draw the front skirt
                        SheathStraightSkirtForWaist(FUDartPoint,
                                              SideDartAngle, FSideWaist)
                End Select
            End If
            'Draw seam allowance
            If giGarmentType <> BLOUSE And udtSetting.SeamAll > 0 Then
                'Draw the front, sleeve and other front seam allowances
                AddSeams(FRONTPATTERN, colUFront, True)
            End If
            'Length of Sideseams
            gdFSideseamLength = LINELENGTH(gdpFArmDepth, FSideWaist)
            dpP0.X = gdpFShldPt.X + 1
            dpP0.Y = gdpFArmDepth.Y
            'Draw the style name and sizing text
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONTPATTERN)

            'Draw back body from raglan or slanted yoke sleeve style
            Call SheathRaglanBack()
            'Calculate the armhole for the front
            'of a raglan or slanted yoke sleeve style
            Call CalcRaglanSleeveFrontArmhole(FArmDepth)

        Catch ex As Exception
            ' Errors are reported under this routine's name and drafting stops there. Pieces drawn
            ' before the failure remain.
            Dim strCurrentProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strCurrentProc, ex)
        End Try
    End Sub
    Friend Sub SheathRaglanFront()
        '******************************************************************************************
        'PROCEDURE:	SheathRaglanFront
        'DESC:      This procedure draws the Sheath - Convertible With Raglan Or Slanted Yoke
        '           sleeve style Garment Front Pattern.
        'ARGS:      None
        'RETURNS:	Nothing
        'REVISIONS:
        '           XX/XX/93 Development
        '           Rev 1.01    Added fullness dart for two piece sleeve style  5/20/94
        '           Rev 1.02    Changed code to use CreateFilledRect    4/11/95
        '           Rev 2.00    Reconfigured for version 4  5/15/96
        '           Rev 5.45    Arm depth position adjusted when additional length added  12/23/02
        '           Rev 6.40      Code reviewed  1/23/03
        '           Rev 6.65    FHip - .75 used instead of HipWidth for side waist position  11/16/05
        '           Rev 7.20    Dutch tailor option added 3/1/15
        '*****************************************************************************************
        Try
            'Get sketch layer name and color
            GetLayer(iLayerNum, colLayerColor, 1)
            'Get skirt fin length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength,
                              SideBackFinLength, HemAllowance)
            'Get bust cup size adjustment
            BustCupAdjustment(BustAdj)
            'Get front dart intake points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'Get the body chest, waist, and hip widths
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            'Calculate the BUST points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            If udtStyle.WaistFit = FROMARMDEPTH Then
                FSideWaist.X = SideBottom.X
            End If
            ' The blouse test comes after the FROMARMDEPTH test so its hip-based side waist wins.
            If giGarmentType = BLOUSE Then
                FSideWaist.X = -(FHip - 0.75)
            End If
            ' Each unit of bust adjustment moves the arm depth two units further from the waist at
            ' Y = 0. BustAdj 0.25 adds 0.5.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            ' This shifts the arm depth 1 along the side seam toward the side waist, after the
            ' bust change. It is copied to gdpFArmDepth before the necklines are drawn.
            Call Locate(FArmDepth, FSideWaist, 1, FArmDepth)
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y
            'Draw the necklines
            Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, HemAllowance,
                                FRONTPATTERN, colUFront)
            'Get sketch layer name and color 
            GetLayer(iLayerNum, colLayerColor, 1)
            dpP1.X = gdpFShldPt.X + ARMSCYEREFX0
            dpP1.Y = gdpFShldPt.Y - ARMSCYEREFY
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
            Call Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            Call LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)

            Call DrawBustPt(BustAdj)
            'create upper sleeve
            AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)

            AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
            'Create sleeve notch
            Call FilledRectangleMarking(gdpFMidArm)
            'Draw the front upper darts
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom,
                                     ShoulderLeft, ShoulderRight, ArmscyeTop,
                                     ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth,
                                     FSideWaist)
            AddLineBP(FArmDepth, SideTop)
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            AddLineBP(SideBottom, FSideWaist)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            'Draw the front waist darts
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            'Draw the front skirt
            Select Case giGarmentType
                Case GOWN
                    Select Case udtStyle.ULength
                        Case LEGSK 'Calf or Long Skt
                            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            ' Shorter gowns get only a waistline from center front to the side
                            ' waist, instead of a skirt.
                            dpP0.X = 0
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case BLOUSE
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = FSideWaist.Y
                        AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select
            'Draw seam allowance
            If giGarmentType <> BLOUSE And udtSetting.SeamAll > 0 Then
                'Draw the front, sleeve and other front seam allowances
                AddSeams(FRONTPATTERN, colUFront, True)
            End If
            'Length of Sideseams
            gdFSideseamLength = SideTopLength + SideBottomLength
            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y
            'Draw the style name and sizing text
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONTPATTERN)
            'Draw back body from raglan or slanted yoke sleeve style
            Call SheathRaglanBack()
            'Calculate the armhole for the front
            'of a raglan or slanted yoke sleeve style
            Call CalcRaglanSleeveFrontArmhole(FArmDepth)

        Catch ex As Exception
            Dim strCurrentProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strCurrentProc, ex)
        End Try
    End Sub
    ''' <summary>
    ''' There is no Try block here. When called from a front routine, errors reach that routine's
    ''' Catch and are reported under its name.
    ''' </summary>
    Friend Sub SheathRaglanBack()
        '******************************************************************************************
        'PROCEDURE:	SheathRaglanBack
        'DESC:      This procedure draws the Sheath Convertible With Raglan Or Slanted Yoke
        '           Back Sleeves style pattern.
        'ARGS:      None
        'RETURNS:	Nothing
        'REVISIONS:
        '           MM/DD/YY  Development
        '           Rev 1.02    Changed code to use CreateFilledRect    4/11/95
        '           Rev 2.00    Reconfigured for version 4  5/15/96
        '           Rev 5.00    Added Dutch tailor option   7/19/02
        '           Rev 5.45    Check for back waist darts corrected  12/20/02
        '           Rev 6.40      Code reviewed  1/23/03
        '           Rev 6.65    FHip - .75 used instead of HipWidth for side waist position  11/16/05
        '           Rev 7.20    Neckline position changed for different tailoring methods  2/28/15
        '*****************************************************************************************
        'Get sketch layer name and color
        GetLayer(iLayerNum, colLayerColor, 2)
        'Get skirt fin length
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        'Get the body chest, waist & hip widths
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        'Calculate the neckline
        CalcNeckline()
        'Calculate the back neckline points
        CalcNeckShoulderPoints(BustAdj)
        ' Depth is two thirds of Cf, so Cf 15 gives 10.
        Depth = udtMeas.Cf / 3 * 2
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 2.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X
        ' Before the level and arm drop settings, ArmscyeTop sits 60% of the way down from the
        ' shoulder to Depth. Shoulder Y 16 and Depth 10 give 12.4.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop
        ' Back X values are measured from X = -gdBodyWidth, where the back waistline and hem
        ' begin. gdBodyWidth 20 and BChest 8 give X = -12.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' This side waist only aims the arm depth placement. It is set again by WaistFit after the
        ' armhole is drawn.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        ' The back arm depth is placed gdFSideseamLength from the back side waist so the back side
        ' seam matches the front one. The calling front routine must set gdFSideseamLength before
        ' calling this.
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        'Locate the armscye reference points 
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)
        Call LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
        Call Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        ' The back uses +gdRAngle where the fronts use -gdRAngle; keep the pair in step when
        ' changing either.
        Call LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)
        'Create upper sleev
        AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)
        Call FilledCircleMarking(gdpBMidArm)
        ' With FROMARMDEPTH the back side waist drops straight below the arm depth, so the side
        ' seam is vertical.
        If udtStyle.WaistFit = FROMARMDEPTH Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
        End If
        AddLineBP(BArmDepth, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        'draw the Back Sheath
        Select Case giGarmentType
            Case GOWN
                Select Case udtStyle.ULength
                    Case LEGSK 'Calf or Long Skt
                        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case BLOUSE
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End Select
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        'Draw the style name and sizing text
        gsPieceName = "Back"
        Call DrawText(dpP0, BACKPATTERN)

        'Draw seam allowance
        If giGarmentType <> BLOUSE And udtSetting.SeamAll > 0 Then
            'Draw the back, sleeve and other back seam allowances
            AddSeams(BACKPATTERN, colUBack, True)
        End If
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(BACKPATTERN, dpP0)
        gdBackXOffset = dpP0.X

        'Calculate the back of a raglan or slanted yoke sleeve
        Call CalcRaglanSleeveBackArmhole(BArmDepth)

    End Sub
    Friend Sub SheathRaglanNoDartFront()
        '******************************************************************************************
        'PROCEDURE:	SheathRaglanNoDartFront
        'DESC:      This procedure draws the Sheath - Blouson Style Children's and Plus size 
        '           front body.
        'ARGS:      None
        'RETURNS:	Nothing
        'REVISIONS:
        '           Rev 1.02    Changed code to use CreateFilledRect    4/11/95
        '           Rev 2.00    Reconfigured for version 4  5/15/96
        '           Rev 3.20    Fixed raglan neckline error causing wrong size lines  10/26/98
        '           Rev 5.45    Waist position changed when Raise Waist button selected  1/3/03
        '           Rev 6.40      Code reviewed  1/23/03
        '           Rev 6.65    FHip - .75 used instead of HipWidth for side waist position  11/16/05
        '*****************************************************************************************
        Try
            'Get sketch layer name and color
            GetLayer(iLayerNum, colLayerColor, 1)
            'Get skirt fin length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength,
                              SideBackFinLength, HemAllowance)
            'Get bust cup size adjustment
            BustCupAdjustment(BustAdj)
            'Get the body chest, waist, and hip widths
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            ' Cf cancels out here, so Depth always ends as Cb / 2 - 0.625. With Cb 16 that gives
            ' 7.375, whatever Cf is.
            Dim dDepthDiff As Double = (Depth + 1) - (udtMeas.Cb / 2)
            Depth = Depth - (dDepthDiff - 0.375)
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            If udtStyle.WaistFit = FROMARMDEPTH Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If
            ' The 0.5 raise comes after the side waist X was chosen from the unraised arm depth.
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = 0
            ' This is measured to the side waist at Y = 0, after the 0.5 raise. The Empire case
            ' later moves the side waist without updating this length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            'Draw the necklines
            Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, HemAllowance,
                                FRONTPATTERN, colUFront)
            'Get sketch layer name and color 
            GetLayer(iLayerNum, colLayerColor, 1)
            dpP1.X = gdpFShldPt.X + ARMSCYEREFX0
            dpP1.Y = gdpFShldPt.Y - ARMSCYEREFY
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
            Call Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            Call LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            'Draw bust point at the front dart intake
            Call DrawBustPt(BustAdj)
            'create upper sleeve
            AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
            gdFUpperArmLength = LENGTHOFARC(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
            'Create sleeve notch
            Call FilledRectangleMarking(gdpFMidArm)
            ' With FROMARMDEPTH the side waist is placed on the arm depth and no side seam is
            ' drawn. The skirt and waist lines then start from the arm depth until a later case
            ' resets its Y.
            If udtStyle.WaistFit = FROMARMDEPTH Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If
            'Draw the front waist darts
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            'Draw the front skirt
            Select Case udtStyle.ULength
                ' Both LEGSK and 0 take the full skirt; blouses get none.
                Case LEGSK, 0 'Calf or Long Skirt
                    If giGarmentType <> BLOUSE Then
                        DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                    End If
                ' Empire places the side waist straight below the arm depth at the RaiseWaist
                ' height, not at Y = 0.
                Case 3 'Empire
                    FSideWaist.X = FArmDepth.X
                    FSideWaist.Y = udtSetting.RaiseWaist
                    dpP0.X = 0
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(FArmDepth, FSideWaist)
                    AddLineBP(dpP0, FSideWaist)
                    gdpFSideWaist.X = FSideWaist.X
                    gdpFSideWaist.Y = FSideWaist.Y
                    gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                ' Blouson keeps the side waist at Y = 0 and draws only the waistline from center
                ' front.
                Case Else 'Blouson
                    FSideWaist.Y = 0
                    dpP0.X = 0
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(dpP0, FSideWaist)
                    gdpFSideWaist.X = FSideWaist.X
                    gdpFSideWaist.Y = FSideWaist.Y
                    gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
            End Select
            'Draw seam allowance
            If giGarmentType <> BLOUSE And udtSetting.SeamAll > 0 Then
                'Draw the front, sleeve and other front seam allowances
                AddSeams(FRONTPATTERN, colUFront, True)
            End If

            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y
            'Draw the style name and sizing text
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONTPATTERN)

            'Draw back body from raglan or slanted yoke sleeve style
            Call SheathRaglanNoDartBack()
            'Calculate the armhole for the front
            'of a raglan or slanted yoke sleeve style
            Call CalcRaglanSleeveFrontArmhole(FArmDepth)

        Catch ex As Exception
            Dim strCurrentProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strCurrentProc, ex)
        End Try
    End Sub
    Friend Sub SheathRaglanNoDartBack()
        '******************************************************************************************
        'PROCEDURE:	SheathRaglanNoDartBack
        'DESC:      This procedure draws the Back Raglan or Slanted Yoke Sheath - Children's and 
        '           Extended Size Range pattern.
        'ARGS:      None
        'RETURNS:	Nothing
        'REVISIONS:
        '           MM/DD/YY  Development
        '           Rev 1.02    Changed code to use CreateFilledRect    4/11/95
        '           Rev 2.00    Reconfigured for version 4  5/15/96
        '           Rev 5.00    Added Dutch tailor option   7/19/02
        '           Rev 5.45    Back armhole changed when Raise Waist button selected      1/3/03
        '           Rev 6.40      Code reviewed  1/23/03
        '           Rev 6.65    FHip - .75 used instead of HipWidth for side waist position  11/16/05
        '           Rev 7.20    Neckline position changed for different tailoring methods  2/28/15
        '*****************************************************************************************
        'Get sketch layer name and color
        GetLayer(iLayerNum, colLayerColor, 2)
        'Get skirt fin length
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        'Get the body chest, waist & hip widths
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        'Calculate the neckline
        CalcNeckline()
        'Calculate the back neckline points
        CalcNeckShoulderPoints(BustAdj)

        Depth = udtMeas.Cf / 3 * 2
        ' As on the front, Cf cancels and Depth ends as Cb / 2 - 0.625, so both pieces share the
        ' same arm depth height.
        Dim dDepthDiff As Double = (Depth + 1) - (udtMeas.Cb / 2)
        Depth = Depth - (dDepthDiff - 0.375)

        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 2.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        ' Without front darts, the back arm depth is built like the front's: moved Armdrop toward
        ' the side waist, then raised 0.5. The tapered branch instead matches the front side seam
        ' length.
        If udtStyle.FDarts = 0 Then
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth
            'Locate the armscye reference points 
            Call Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
            BArmDepth.Y = BArmDepth.Y + 0.5
        Else 'Tapered
            Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        End If
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)
        Call LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
        Call Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        Call LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)
        'Create upper sleev
        AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)
        Call FilledCircleMarking(gdpBMidArm)
        If udtStyle.WaistFit = FROMARMDEPTH Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        'draw the Back Sheath
        Select Case udtStyle.ULength
            Case LEGSK, 0 'Calf or Long Skt
                If giGarmentType < BLOUSE Then
                    DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
                End If
            Case 3 'Empire
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = udtSetting.RaiseWaist
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                AddLineBP(BArmDepth, BSideWaist)
                AddLineBP(dpP0, BSideWaist)
                gdpBSideWaist.X = BSideWaist.X
                gdpBSideWaist.Y = BSideWaist.Y
                gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            Case Else 'Blouson
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = 0
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                AddLineBP(BArmDepth, BSideWaist)
                AddLineBP(dpP0, BSideWaist)
                gdpBSideWaist.X = BSideWaist.X
                gdpBSideWaist.Y = BSideWaist.Y
                gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        'Draw the style name and sizing text
        gsPieceName = "Back"
        Call DrawText(dpP0, BACKPATTERN)

        'Draw seam allowance
        If giGarmentType <> BLOUSE And udtSetting.SeamAll > 0 Then
            'Draw the back, sleeve and other back seam allowances
            AddSeams(BACKPATTERN, colUBack, True)
        End If
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(BACKPATTERN, dpP0)
        gdBackXOffset = dpP0.X
        'Calculate the back of a raglan or slanted yoke sleeve
        Call CalcRaglanSleeveBackArmhole(BArmDepth)

    End Sub
    Friend Sub SheathRaglanBlousonFront()
        '******************************************************************************************
        'PROCEDURE:	SheathRaglanBlousonFront
        'DESC:      This procedure draws the Sheath Blouson Style Raglan Or Slanted Yoke Sleeve 
        '           Body Front Pattern.
        'ARGS:      None
        'RETURNS:	Nothing
        'REVISIONS:
        '           MM/DD/YY  Development
        '           Rev 1.02    Changed code to use CreateFilledRect    4/11/95
        '           Rev 2.00    Reconfigured for version 4  5/15/96
        '           Rev 5.45    Back and side hemline changed when Hem Length Adj is used  2/18/03
        '           Rev 6.40      Code reviewed  1/23/03
        '           Rev 6.65    FHip - .75 used instead of HipWidth for side waist position  11/16/05
        '           Rev 7.21    Layer color added    6/27/22
        '*****************************************************************************************
        Try
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            'Get skirt fin length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength,
                              SideBackFinLength, HemAllowance)
            'Calculate the BUST points
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist,
                                 FArmDepth, SideDartCenter, SideDartPt)
            'determine the side dart angle
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            'Adjust length of side seam to raise or drop garment hemline
            Select Case giGarmentType
                ' Gowns keep the side dart angle. Other garments turn the hem flare setting into
                ' an angle about the arm depth, over the height down to the fin length.
                Case GOWN
                    dAngle = SideDartAngle
                Case Else
                    dpP1.X = FArmDepth.X
                    dpP1.Y = FrontFinLength
                    dAngle = INCHtoRAD(FArmDepth, dpP1, udtSetting.HemFlare)
            End Select
            Select Case udtStyle.WaistFit
                Case FROMSIDE
                    dpP1.X = -(FHip - 0.75)
                    dpP1.Y = 0
                Case FROMARMDEPTH
                    dpP1.X = gdpFArmDepth.X
                    dpP1.Y = 0
            End Select
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The side waist swings about the arm depth by -dAngle while keeping its distance from
            ' it.
            LinePt(FArmDepth, FSideWaist, LegLength, -dAngle, FSideWaist)
            ' gdpFArmDepth lies 1 along the seam from FArmDepth and is where the armhole curves
            ' end. FArmDepth stays the start of the side hem and seam allowance lines.
            Call Locate(FArmDepth, FSideWaist, 1, gdpFArmDepth)
            dpP1.X = gdpFShldPt.X + ARMSCYEREFX0
            dpP1.Y = gdpFShldPt.Y - ARMSCYEREFY
            Call RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, HemAllowance,
                                FRONTPATTERN, colUFront)
            'Get sketch layer name and color 
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            Call LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            Call LocateMid(gdpFMidArm, gdpRaglanFMidNeck, gdpFMidChest)
            Call Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            Call LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            Call DrawBustPt(BustAdj)
            'create upper sleeve
            AddArcBP(gdpRaglanFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            'Create sleeve notch
            Call FilledRectangleMarking(gdpFMidArm)
            'Calculate the front waist dart point
            dpP1.X = FArmDepth.X
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            'calculate end point for the hem line
            Call Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
            AddLineBP(gdpFArmDepth, FSideHem)
            gdFSideseamLength = LINELENGTH(gdpFArmDepth, FSideHem)
            'Draw the front hemline
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            ' A control point 0.25 from center front, at the same height, keeps the hem level
            ' where it leaves center front.
            dpP1.X = -0.25
            dpP1.Y = FrontFinLength
            Call DrawHemlineCurve(dpP0, dpP1, FSideHem)
            'Length of hemline curve
            gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt

            'Draw seam allowance
            If udtSetting.SeamAll > 0 Then
                ' From here on, FArmDepth and FSideHem hold points offset SeamAll from the seam
                ' line. CalcRaglanSleeveFrontArmhole later receives this FArmDepth.
                Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
                Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
                Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)
                ' A negative distance places P0 HemWidth beyond the side hem, extending the side
                ' seam line past the hem.
                Call Locate(FSideHem, FArmDepth, -udtSetting.HemWidth, P0)
                Call DrawHemlineSeam(FSideHem, P0)
                dpP0.X = 0
                ' The hem allowance curve is the hemline offset in Y by HemAllowance, keeping the
                ' same 0.25 flat start at center front.
                dpP0.Y = FrontFinLength - HemAllowance
                dpP1.X = -0.25
                dpP1.Y = FrontFinLength - HemAllowance
                Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
                'Draw the front, sleeve and other front seam allowances
                Call AddSeams(FRONTPATTERN, colUFront, True)
            End If

            dpP0.X = gdpFShldPt.X + 1
            dpP0.Y = gdpFArmDepth.Y
            'Draw the style name and sizing text
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONTPATTERN)

            'Draw back body from raglan or slanted yoke sleeve style
            Call SheathRaglanBlousonBack()
            'Calculate the armhole for the front
            'of a raglan or slanted yoke sleeve style
            Call CalcRaglanSleeveFrontArmhole(FArmDepth)

            Exit Sub

        Catch ex As Exception
            Dim strCurrentProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strCurrentProc, ex)
        End Try
    End Sub
    Friend Sub SheathRaglanBlousonBack()
        '******************************************************************************************
        'PROCEDURE:	SheathRaglanBlousonBack
        'DESC:      This procedure draws the Sheath Blouson Style Raglan Or Slanted Yoke Sleeve 
        '           Back Pattern.
        'ARGS:      None
        'RETURNS:	Nothing
        'REVISIONS:
        '           MM/DD/YY  Development
        '           Rev 1.02    Changed code to use CreateFilledRect    4/11/95
        '           Rev 2.00    Reconfigured for version 4  5/15/96
        '           Rev 5.00    Added Dutch tailor option   7/19/02
        '           Rev 5.45    Add garment back length adjust support  12/23/02
        '           Rev 6.40      Code reviewed  1/23/03
        '           Rev 6.65    FHip - .75 used instead of HipWidth for side waist position  11/16/05
        'REV 7.01.7 (11-2-22)
        '           Modified code to position back piece
        '           The .Cb measurement is ignored for special fitting in the method of french muslins,
        '           as it is easier to remove length from the front piece. This means that the
        '           bottom of the front piece is 'longer' than the back piece when the hiplength is
        '           less than the actual body length. This leads to uneqal hemline lengths when there
        '           is a hem flare. The back piece is extended so that the hemline of the front
        '           piece essentially 'overlaps' the backpiece hemline. A backFinlength variable is set
        '           at some point and can not be changed. The hem flare, however, is not measured
        '           from the back but from the front piece (another quirk of the zalvaNia programming).
        '           Therefore, ignoring the Cb measurement during fitting means that the back hemline
        '           simply needs an aadditional length added to it when Positiing the front piece,
        '           so the hemline of the back piece instead of the length defined by CBLength Plus
        '           the 'fin length' - to get the exact length of the front piece at hip.
        '*****************************************************************************************
        'Get sketch layer name and color
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength,
                          SideBackFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 2.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        'Locate a point 1 inch below within the front pattern's armhole
        Call Locate(BArmDepth, BSideWaist, 1, BArmDepth)
        'Locate the back armdepth along a line
        Call Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The arm depth is Armdrop below Depth at the back chest width. Depth 10 and Armdrop 0.5
        ' give Y = 9.5.
        BArmDepth.Y = Depth - udtSetting.Armdrop
        'Calculate the back Tapered waist side point
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        'Calculate the angle of the side seam for tapered style
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
        'Length of back sideseam
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        'Calculate the new side waist point
        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
        'Calculate a back armdepth point
        Locate(BArmDepth, BSideWaist, HALFINCH * 3, BArmDepth)
        'Calculate a back sideseam hemline point
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem)
        'Locate the armscye reference points 
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        Call LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)
        Call LocateMid(gdpBMidArm, gdpRaglanBMidNeck, gdpBMidChest)
        Call Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        Call LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)
        AddArcBP(gdpRaglanBMidNeck, gdpBMidChest, gdpBMidArm)
        'create upper sleeve
        Call FilledCircleMarking(gdpBMidArm)
        AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)
        AddLineBP(BArmDepth, BSideHem)
        dpP0.X = -gdBodyWidth
        ' The back hem starts at X = -gdBodyWidth at BackFinLength, with the same 0.25 flat start
        ' as the front.
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength
        Call DrawHemlineCurve(dpP0, dpP1, BSideHem)
        'Length of hemline curve
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        'Draw the style name and sizing text
        gsPieceName = "Back"
        Call DrawText(dpP0, BACKPATTERN)
        'Draw seam allowance
        If udtSetting.SeamAll > 0 Then
            Call Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P0)
            Call Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P1)
            ' The signs of gdRAngle here are the reverse of the blouson front's seam offsets; keep
            ' them mirrored.
            Call LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, BArmDepth)
            Call LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)
            Call Locate(BSideHem, BArmDepth, -udtSetting.HemWidth, P0)
            Call DrawHemlineSeam(BSideHem, P0)
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth + 0.25
            dpP1.Y = BackFinLength - HemAllowance
            Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
            'Draw the back, sleeve and other back seam allowances
            Call AddSeams(BACKPATTERN, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        'Draw the style name and sizing text
        gsPieceName = "Back"
        Call DrawText(dpP0, BACKPATTERN)

        ' The back is separated by three times the hem flare. HemFlare 2 gives an X offset of -6.
        dpP0.X = -(udtSetting.HemFlare * 3)
        dpP0.Y = 0
        Call SeparatePieces(BACKPATTERN, dpP0)
        gdBackXOffset = dpP0.X
        'Calculate the back of a raglan or slanted yoke sleeve
        Call CalcRaglanSleeveBackArmhole(BArmDepth)

        Exit Sub

    End Sub
    ''' <summary>
    ''' The front armhole is measured as two arcs: shoulder to ArmscyeTop through UarmMid, then
    ''' ArmscyeTop to the arm depth through LArmMid. This overwrites the module points ShoulderPt,
    ''' UarmMid, ArmscyeTop and LArmMid, and sets gdFArmLength, which the drafting routines read on
    ''' their next run.
    ''' </summary>
    Friend Sub CalcRaglanSleeveFrontArmhole(FArmDepth As Point2d)
        '******************************************************************************************
        'PROCEDURE: CalcRaglanSleeveFrontArmhole
        'DESC:      This procedure calculates and set the front raglan or slanted yoke
        '           sleeve style armhole measurements.
        'ARGS:      FArmDepth = Front arm depth point
        'RETURNS:	Nothing
        'REVISIONS:
        '           11/26/96  Development
        '           Rev 5.00  Added Dutch tailor option   7/19/02
        '           Rev 6.40      Code reviewed  1/23/03
        '*****************************************************************************************
        'Get the shoulder location point
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        UarmMid.X = ShoulderPt.X + ARMSCYEREFX0
        UarmMid.Y = ShoulderPt.Y - ARMSCYEREFY
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ' ArmscyeTop is halfway in height between the shoulder and the arm depth, shifted by
        ' FChestLevel. Shoulder Y 16 and arm depth Y 8 give 12.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
        ' LArmMid is 0.25 toward center front from the arm depth, at the same height.
        LArmMid.X = FArmDepth.X + 0.25
        LArmMid.Y = FArmDepth.Y
        'Upper sleeve length
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        'Lower sleeve
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot
    End Sub
    ''' <summary>
    ''' This is the back counterpart of the front armhole measure and sets gdBArmLength.
    ''' CalcNeckShoulderPoints is called with 0 here, not BustAdj, before gdpBShldPt is read.
    ''' </summary>
    Friend Sub CalcRaglanSleeveBackArmhole(BArmDepth As Point2d)
        '******************************************************************************************
        'PROCEDURE:	CalcRaglanSleeveBackArmhole
        'DESC:      This procedure calculates and set the back raglan or slanted yoke
        '           sleeve style armhole measurements.
        'ARGS:      BArmDepth = Back arm depth point
        'RETURNS:	Nothing
        'REVISIONS:
        '           11/26/96  Development
        '           Rev 5.00  Added Dutch tailor option   7/19/02
        '           Rev 6.40      Code reviewed  1/23/03
        '*****************************************************************************************
        Call CalcNeckShoulderPoints(0)
        'Get the shoulder location point
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        'Get the back armscye arc points
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        ' LArmMid is 0.25 below ArmscyeTop, not level with the arm depth as on the front.
        LArmMid.Y = ArmscyeTop.Y - 0.25
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        'Lower sleeve
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub

End Module
