' Drafts the front and back bodice pieces of a knit sheath pattern onto CAD layers 100 and 104 in
' their own colours. Both routines keep their points and measurements in module-level fields.
' KnitSheathFront places the neck, shoulder and armscye points, then draws darts and the side
' seam, and stores the front side seam length in gdFSideseamLength. KnitSheathBack passes that
' length and the front's ArmscyeTop to CalcBackArmDepth, so the front must be drafted first. The
' back routine ends by shifting its layer sideways and recording the shift in gdBackXOffset.
Imports cyneRia.modCalc
Imports cyneRia.modGlobals
Imports cyneRia.modStructures

Module modKnitTops
    ''' <summary>
    ''' These points live at module level, so values persist between calls; ArmscyeTop still holds
    ''' the front value when KnitSheathBack passes it to CalcBackArmDepth.
    ''' </summary>
    Private BArmDepth As Point2d
    Private FArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d


    ''' <summary>
    ''' Chest, waist and hip halves are refilled by each routine from the Get helpers, so neither
    ''' routine depends on the other's copies.
    ''' </summary>
    Private BChest As Double
    Private BSideWaist As Point2d
    Private dpP0 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private SideBottomLength As Double
    Private SideTopLength As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private FExtension As Double, BExtension As Double
    ''' <summary>
    ''' Any exception is caught and handed to GeneralError with this method's name, so a failure
    ''' part way leaves a partly drawn front and does not reach the caller.
    ''' </summary>
    Friend Sub KnitSheathFront()
        Try
            giFBodySide = 0
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetKnitDressWaistLength(FrontFinLength, BackFinLength)
            ' Reset first so that only body type 0 gets a cup adjustment and other types use zero.
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)    'To modDartCalculations  
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)    'To modDartCalculations
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            CalcKnitSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth,
                                       SideDartCenter, SideDartPt)
            ' The dart angle is taken before the arm depth is moved below, so it uses the
            ' unadjusted point.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cb / 2
            ' Arm depth shifts by twice the cup adjustment, e.g. BustAdj 0.5 raises FArmDepth.Y by
            ' 1.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, udtSetting.HemWidth, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' With a shoulder length set, the shoulder is lifted 0.25 before Locate repositions it
            ' from NeckPt by the negated length; gdFShLth keeps the resulting length.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between shoulder and arm depth heights plus the chest level, e.g. shoulder Y
            ' 16, arm depth Y 8, level 0 gives 12.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Dart styles 4 to 7 fill the shoulder and armscye split points. Other styles put
            ' ArmscyeBottom on ArmscyeTop so the armhole has no opening.
            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth,
                                        SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt(BustAdj)

            Select Case udtStyle.StyleName        '6.22.23
                Case "Fitting Knit Top", "Fitting Leotard"
                    dpP0.X = 0
                    dpP0.Y = FArmDepth.Y
                    DrawMarkings(dpP0, FArmDepth)
                    dpP0.X = 0
                    dpP0.Y = 0
                    DrawMarkings(dpP0, FSideWaist)   '5.17.22
            End Select

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop,
                                ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            ' Styles 1 and 2 draw the side seam as two segments around the side dart and add their
            ' lengths. Other styles draw one line.
            Select Case udtStyle.FDarts
                Case 1, 2
                    AddLineBP(FArmDepth, SideTop)
                    ' Waist fit 3 gives the lower segment the dart bottom's X.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X  '6.22.2024
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X  '6.22.2024
                    ' Sweep 2 with waist fit 3 collapses the side waist onto the arm depth and
                    ' draws no seam, so the stored seam length becomes zero.
                    Select Case udtStyle.HemlineSweep
                        Case 2
                            If udtStyle.WaistFit = 3 Then
                                FSideWaist.X = FArmDepth.X
                                FSideWaist.Y = FArmDepth.Y
                            Else
                                AddLineBP(FArmDepth, FSideWaist)
                            End If
                        Case Else
                            AddLineBP(FArmDepth, FSideWaist)
                    End Select
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            ' Garment type 5 gets no skirt section.
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ThisMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Has no Try block, so exceptions go to the caller; it must run after KnitSheathFront has set
    ''' gdFSideseamLength.
    ''' </summary>
    Friend Sub KnitSheathBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        Dim dpP1 As Point2d
        GetKnitDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)    'To modDartCalculations
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2
        ' Arm depth starts left of the origin, e.g. body width 10 and BChest 9 give X = -1, at
        ' half of Cb in height.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        Dim BackWaist As Double

        ' A yoke style draws the back neckline and center back here, then reselects layer 104 and
        ' the back colour before drafting continues.
        If udtStyle.FYoke Then
            BackWaist = udtMeas.Cb
            GetExtensions(FExtension, BExtension)
            DrawBackNeckline(BackFinLength, 104, colUBack)
            DrawCenterBack(BackFinLength, udtSetting.HemWidth, BExtension, 104, colUBack)
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
        End If


        ' Waist fit 3 without front darts copies the arm depth height from gdpFArmDepth. Every
        ' other case matches the back side seam to the front seam length.
        If udtStyle.WaistFit = 3 Then   '1.22.16
            If udtStyle.FDarts = 0 Then  '6.13.20
                BArmDepth.Y = gdpFArmDepth.Y
            Else
                CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
            End If
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        End If

        DrawNecklineBack(BackFinLength, udtSetting.HemWidth, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(dpP1, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' Same midpoint rule as the front, but the chest width is added because the back extends
        ' in negative X.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        DrawBackArmhole(dpP1, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        ' Waist fit 3 makes the back side seam vertical from the arm depth.
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        Select Case udtStyle.HemlineSweep
            Case 2
                ' Under sweep 2, only waist fits 1 and 2 draw a seam. Otherwise the side waist
                ' collapses onto the arm depth.
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    AddLineBP(BArmDepth, BSideWaist) '6.22.2024
                Else
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = BArmDepth.Y
                End If
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select

        Select Case udtStyle.StyleName          '5.17.22
            Case "Fitting Knit Top", "Fitting Leotard", "Fitting Swimsuit"
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y
                DrawMarkings(dpP0, BArmDepth)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                DrawMarkings(dpP0, BSideWaist)   '5.17.22
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip, 104, colUBack)  ''7.29.19
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2  '1.2.08
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' The separation offset depends on style. Sweep 2 uses five times the hem flare, e.g.
        ' flare 2 gives -10. Sleeve style 49 uses twice FHip, and all other styles use -7.
        Select Case udtStyle.HemlineSweep
            Case 2
                dpP0.X = -udtSetting.HemFlare * 5  '6.4.20
                dpP0.Y = 0
            Case Else
                If udtStyle.SleeveStyle = 49 Then  '6.21.21
                    dpP0.X = -FHip * 2
                    dpP0.Y = 0
                Else
                    dpP0.X = -7
                    dpP0.Y = 0
                End If
        End Select
        SeparatePieces(104, dpP0)
        ' The applied shift is kept globally so later steps can use it.
        gdBackXOffset = dpP0.X
    End Sub
End Module
