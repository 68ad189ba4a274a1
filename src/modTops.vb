' Drafts the front, back and yoke pattern pieces for several top styles. Each routine computes 2D
' points from the measurements in udtMeas, the settings in udtSetting and the style choices in
' udtStyle, then adds lines, arcs and markings to CAD layers through gActiveCAD: layer 100 for the
' front, 104 for the back and 132 for the yoke. Waist height sits at Y = 0. Front pieces are drawn
' to the left of the X = 0 line, and back pieces lie near X = -gdBodyWidth before they are shifted
' aside. The module-level point fields and the gd* globals carry results from a front routine into
' the matching back routine, such as gdFSideseamLength and ArmscyeTop, so the front of a style has
' to be drafted first. T1102Front runs its own back and yoke itself.
Imports System.Data.SqlServerCe
Imports cyneRia.modStructures
Imports System.Math
Imports cyneRia.modGlobals
Imports cyneRia.modSettings
Imports cyneRia.modLayerConstants

Module modTops

#Region "Variables"
    ''' <summary>
    ''' Module-level working points and lengths shared by every routine here. They keep their values
    ''' between calls, so a routine can read a point left by an earlier routine. FYokeNeck and
    ''' FYokeArm pass from T1102Front to T1102Yoke in this way, and ArmscyeTop passes from a front
    ''' routine into CalcBackArmDepth.
    ''' </summary>
    Private FYokeNeck As Point2d, FYokeNeck2 As Point2d, FYokeArm As Point2d
    Private BYokeArmPt As Point2d, FXOffset As Double
    Private CfNeckPt As Point2d, CfHem As Point2d
    Private SideFrontFinLength As Double, SideBackFinLength As Double
    Private BArmDepth As Point2d, FArmDepth As Point2d, ArmscyeTop As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d, ShoulderRight As Point2d, NeckPt As Point2d
    Private ShoulderPt As Point2d, LArmMid As Point2d, UarmMid As Point2d
    Private SideDartAngle As Double, SideDartCenter As Point2d, SideDartPt As Point2d, SideTop As Point2d, SideBottom As Point2d
    Private BChest As Double, BSideWaist As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private FChest As Double, Depth As Double, FWaist As Double, FSideWaist As Point2d, FUDartPoint As Point2d
    Private LegLength As Double, P0 As Point2d, FrontFinLength As Double, BackFinLength As Double
    Private FHip As Double, BHip As Double, dAngle As Double, SideBottomLength As Double, SideTopLength As Double
    Private BustAdj As Double, BWaist As Double, HemAllowance As Double
#End Region

    ''' <summary>
    ''' Drafts the woven bodice front with a skirt. It gathers the measurements, places the side
    ''' bust dart, shoulder and armhole, then draws the side seam in one or two parts depending on
    ''' udtStyle.FDarts. It leaves gdFSideseamLength and ArmscyeTop for T1100Back to use.
    ''' </summary>
    Friend Sub T1100Front()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = modGlobals.eSides.sFront
            ' Fills the finished lengths and HemAllowance that are handed to DrawNecklineFront
            ' below.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = EnumBodyTypes.btNotSet Then
                ' Only btNotSet gets a cup adjustment. Other body types keep BustAdj at 0.
                BustCupAdjustment(BustAdj)
            End If
            ' GetChest, GetWaist and GetHip return the front and back widths through their
            ' arguments.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Two thirds of udtMeas.Cf. For example, Cf = 18 gives a Depth of 12.
            Depth = (udtMeas.Cf / 3) * 2
            ' Fills the dart endpoints, FSideWaist and FArmDepth through its arguments. The dart
            ' angle on the next line is measured at FUDartPoint between the top and bottom legs of
            ' the dart.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' FArmDepth is raised by twice the cup adjustment only after the dart has been placed,
            ' so the dart is computed from the unadjusted point. For example, BustAdj = 0.5 lifts
            ' it by 1. ArmscyeTop below is computed from the raised value.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            ' Works on copies of the neck and shoulder points, so the shoulder changes below do
            ' not alter gdpFShldPt.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Locate runs even when ShoulderLength is 0, with a distance of zero. Only a positive
            ' ShoulderLength also lifts the shoulder by 0.25 first.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth records the final front shoulder length. T1102Back and T1102Yoke read this
            ' global to size the back shoulder.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' UarmMid sits 0.125 right of and 0.75 below the shoulder point, as a middle point for
            ' the upper armhole curve.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ' ArmscyeTop is halfway down from the shoulder to the arm depth, then moved by the
            ' chest settings. For example, a shoulder Y of 16 and an FArmDepth.Y of 8 give 16 - 4
            ' = 12 plus FChestLevel. A shoulder X of -5 gives -4.625 - FChestWidth.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' Dart styles 4 to 7 get their armhole and shoulder split points from
            ' CalcUpperFrontDarts. All other styles make ArmscyeBottom equal to ArmscyeTop, so the
            ' two points coincide.
            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt(BustAdj)

            ' Only these two style names get guide markings. One runs across from X = 0 to
            ' FArmDepth at arm-depth height, and one runs from the origin to FSideWaist.
            Select Case udtStyle.StyleName
                Case "T1100-W", "M1100-W"
                    dpP0.X = 0
                    dpP0.Y = FArmDepth.Y
                    DrawMarkings(dpP0, FArmDepth)
                    dpP0.X = 0
                    dpP0.Y = 0
                    DrawMarkings(dpP0, FSideWaist)
                Case Else
            End Select

            '::Drawing Sloper lines
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            ' With FDarts 1 or 2 the side dart splits the side seam, so two segments are drawn and
            ' their lengths are added. Both lengths are taken before the WaistFit 3 adjustment
            ' below. With WaistFit 3 the lower segment is not drawn, and FSideWaist moves onto
            ' SideBottom: both coordinates for case 1, only X for case 2.
            Select Case udtStyle.FDarts
                Case 1
                    AddLineBP(FArmDepth, SideTop)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                    Select Case udtStyle.WaistFit
                        Case 3
                            FSideWaist.X = SideBottom.X
                            FSideWaist.Y = SideBottom.Y
                        Case Else
                            AddLineBP(SideBottom, FSideWaist)
                    End Select
                Case 2
                    AddLineBP(FArmDepth, SideTop)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                    Select Case udtStyle.WaistFit
                        Case 3
                            FSideWaist.X = SideBottom.X
                        Case Else
                            AddLineBP(SideBottom, FSideWaist)
                    End Select
                ' Without a side dart the seam is one straight line. WaistFit 3 makes it vertical
                ' by giving FSideWaist the X of FArmDepth before the length is measured.
                Case Else
                    Select Case udtStyle.WaistFit
                        Case 3
                            FSideWaist.X = FArmDepth.X
                    End Select

                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                    AddLineBP(FArmDepth, FSideWaist)
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Male garments and the two W1100 styles end at the waist, with no skirt attached.
            If giGarmentType <> eBodyType.btMale And udtStyle.StyleName <> "W1100-W" And udtStyle.StyleName <> "W1100-C" Then
                DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            End If

            ' Seam allowances are added only when SeamAll is positive, and the same holds in every
            ' routine here.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The piece label is anchored 4 units right of the arm-depth point, at its height.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            ' GeneralError receives the name of the failing method. Nothing here removes the
            ' entities already added before the exception.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the bodice back that matches T1100Front. It reads gdFSideseamLength, gdpFArmDepth and
    ''' the ArmscyeTop left by the front, and writes gdpBArmDepth and gdpBShldPt for later use. It
    ''' then shifts layer 104 by the offset from GetSeparatePiecesBackOffset.
    ''' </summary>
    Friend Sub T1100Back()

        '::Back of Basic Bodice 1.8.11
        giBBodySide = modGlobals.eSides.sBack
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' BSideWaist from this call is replaced just below, and is recomputed only for style
        ' T1107-W.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = (udtMeas.Cf / 3) * 2

        Dim pDummy As Point2d, dArmBackHalfWidth As Double = udtMeas.Cb

        ' The back is measured from X = -gdBodyWidth. For example, with gdBodyWidth = 20, BChest =
        ' 9 and BHip = 10, BArmDepth.X = -11 and BSideWaist.X = -(20 - 9.25) = -10.75.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        If udtStyle.StyleName = "T1107-W" Then GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        '::Back of Basic Bodice 1.8.11
        gActiveCAD.SetLayer(-1, 104)
        ' Layer 104 and the back colour are selected after DrawNecklineBack returns, so the lines
        ' below land on the back layer whatever that call left active.
        gActiveCAD.SetColor(-1, colUBack)

        ' At this point ArmscyeTop still holds the value from the last front routine, because it
        ' is only recomputed further down. A straight fit with no front darts instead copies the
        ' front arm-depth height.
        If udtStyle.WaistFit = 3 And udtStyle.FDarts = 0 Then BArmDepth.Y = gdpFArmDepth.Y Else CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
        ' A straight fit places the side waist directly below the arm depth, at Y = 0.
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X : BSideWaist.Y = 0
        ' pDummy carries the back neck point into the shoulder and armhole drawing calls.
        pDummy.X = gdpBNeckPt.X
        pDummy.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Unlike the front, only T1100-W gets the back guide markings, not M1100-W.
        Select Case udtStyle.StyleName
            Case "T1100-W"
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y
                DrawMarkings(dpP0, BArmDepth)
                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                DrawMarkings(dpP0, BSideWaist)
            Case Else
        End Select

        DrawBackShoulderLine(pDummy, ShoulderPt)

        ' These are the front offsets with the X signs reversed, because the back armhole curves
        ' the other way. ArmscyeTop is halfway between the shoulder and BArmDepth, plus
        ' BChestLevel.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(pDummy, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        ' Copies ShoulderPt back into the global after the shoulder and armhole calls.
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y

        ' WaistFit 1 and 2 draw the side seam to the waist. WaistFit 3 draws none and moves
        ' BSideWaist onto BArmDepth, so the skirt starts from the arm-depth point.
        Select Case udtStyle.WaistFit
            Case 1, 2
                AddLineBP(BArmDepth, BSideWaist)
            Case 3 '-- Straight
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        If giGarmentType <> eBodyType.btMale Then
            DrawSheathBackSkirt(BSideWaist, BHip, 104, colUBack)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' The label sits 3 units in from the X = -gdBodyWidth edge and 2 units above Depth.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts the knit top front. It follows T1100Front, but takes its lengths from
    ''' GetKnitDressWaistLength and uses the knit side-dart routine. HemAllowance is not set here,
    ''' so DrawNecklineFront receives whatever value the field last held.
    ''' </summary>
    Friend Sub T1101Front()

        Try
            giFBodySide = modGlobals.eSides.sFront
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetKnitDressWaistLength(FrontFinLength, BackFinLength)
            BustAdj = 0
            If udtGlobal.BodyType = EnumBodyTypes.btNotSet Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' FSideWaist is set first, then handed to CalcKnitSheathSideBustDart, which also
            ' returns FUDartPoint for the angle below.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            CalcKnitSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' For example, udtMeas.Cb = 16 gives a Depth of 8.
            Depth = udtMeas.Cb / 2

            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            ' Here LArmMid sits 0.25 below ArmscyeTop. T1100Front instead places it beside
            ' FArmDepth.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt(BustAdj)

            ' Only the fitting knit top and the fitting leotard get the arm-depth and waist guide
            ' markings.
            Select Case udtStyle.StyleName
                Case "Fitting Knit Top", "Fitting Leotard"
                    dpP0.X = 0
                    dpP0.Y = FArmDepth.Y
                    DrawMarkings(dpP0, FArmDepth)
                    dpP0.X = 0
                    dpP0.Y = 0
                    DrawMarkings(dpP0, FSideWaist)
                Case Else
            End Select

            '::Drawing Sloper lines
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            ' With a side dart, both seam segments are always drawn. WaistFit 3 first moves the
            ' lower segment under SideBottom, so the summed length reflects the drawn seam.
            Select Case udtStyle.FDarts
                Case 1, 2
                    AddLineBP(FArmDepth, SideTop)
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                ' Without a dart, sweep 1 draws the straight seam. Sweep 2 with a straight fit
                ' collapses FSideWaist onto FArmDepth, so no seam is drawn and gdFSideseamLength
                ' becomes 0. Other sweep values draw no seam here, but the length is still
                ' measured.
                Case Else
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            AddLineBP(FArmDepth, FSideWaist)
                        Case 2
                            If udtStyle.WaistFit = 3 Then
                                FSideWaist.X = FArmDepth.X
                                FSideWaist.Y = FArmDepth.Y
                            Else
                                AddLineBP(FArmDepth, FSideWaist)
                            End If
                    End Select

                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Unlike T1100Front, only male garments skip the skirt.
            If giGarmentType <> eBodyType.btMale Then
                DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the knit back that matches T1101Front. Its arm depth comes from the front's
    ''' gdFSideseamLength or gdpFArmDepth. It then moves layer 104 by an offset chosen from
    ''' HemlineSweep and SleeveStyle, and records that offset in gdBackXOffset.
    ''' </summary>
    Friend Sub T1101Back()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = modGlobals.eSides.sBack
        GetKnitDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' This is the same choice as in T1100Back, written as nested conditions. Only a straight
        ' fit with no front darts copies the front height, and every other case calls
        ' CalcBackArmDepth with the ArmscyeTop left over from the front.
        If udtStyle.WaistFit = 3 Then
            If udtStyle.FDarts = 0 Then
                BArmDepth.Y = gdpFArmDepth.Y
            Else
                CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
            End If
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        End If

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Dim pDummy As Point2d
        DrawBackShoulderLine(pDummy, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(pDummy, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

        ' Sweep 1 always draws the side seam. Sweep 2 draws it only for WaistFit 1 or 2, and
        ' otherwise moves BSideWaist onto BArmDepth. Other sweep values draw no back side seam.
        Select Case udtStyle.HemlineSweep
            Case 1
                AddLineBP(BArmDepth, BSideWaist)
            Case 2
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    AddLineBP(BArmDepth, BSideWaist)
                Else
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = BArmDepth.Y
                End If
        End Select

        Select Case udtStyle.StyleName
            Case "Fitting Knit Top", "Fitting Leotard", "Fitting Swimsuit"
                dpP0.X = -gdBodyWidth
                dpP0.Y = BArmDepth.Y
                DrawMarkings(dpP0, BArmDepth)
                dpP0.X = -gdBodyWidth
                ' The waist marking uses BSideWaist.Y rather than 0, because sweep 2 may have
                ' lifted BSideWaist to arm depth.
                dpP0.Y = BSideWaist.Y
                DrawMarkings(dpP0, BSideWaist)
            Case Else
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        If giGarmentType <> eBodyType.btMale Then
            DrawSheathBackSkirt(BSideWaist, BHip, 104, colUBack)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        '::Translate Back to the Left
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                If udtStyle.SleeveStyle = modDresses.eDressSleeveStyle.dsSleeveless Then
                    dpP0.X = -(FHip * 2)
                    dpP0.Y = 0
                Else
                    dpP0.X = -7
                    dpP0.Y = 0
                End If
            Case 2
                dpP0.X = -udtSetting.HemFlare * 5
                dpP0.Y = 0
        End Select
        SeparatePieces(104, dpP0)
        ' gdBackXOffset keeps the shift applied to the back layer for routines that run later.
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts the shirt front with a button extension, a front yoke seam and a curved hem. It then
    ''' calls T1102Back and T1102Yoke, so all three pieces come from this one call. Errors from
    ''' those two are caught here and reported under this method's name.
    ''' </summary>
    Friend Sub T1102Front()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetTShirtChest(FChest, BChest, FHip, BHip)
            Dim dFrontExt As Double, dBackExt As Double
            GetExtensions(dFrontExt, dBackExt)
            ' For example, Cf = 17 and Cb = 15 give Depth = 17 - 5 - 1 = 11. FArmDepth lies FChest
            ' left of X = 0 and Armdrop below Depth.
            Depth = CDbl(udtMeas.Cf) - (CDbl(udtMeas.Cb) / 3) - 1
            FArmDepth.X = -1 * FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' A negative finished length puts the hem below the waist line at Y = 0. For example,
            ' FinLength = 8 puts the hem at Y = -8.
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            CalcNeckline()
            CalcNeckShoulderPoints(0)
            ' Unlike the other fronts, the global shoulder point is moved in place and always
            ' raised by 0.5. gdFShLth then sizes the back and yoke shoulders.
            Locate(gdpFShldPt, gdpFNeckPt, -udtSetting.ShoulderLength, gdpFShldPt)

            gdpFShldPt.Y = (gdpFShldPt.Y + 0.5)
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

            ArmscyeTop.X = gdpFShldPt.X + 0.25 - udtSetting.FChestWidth
            ' ArmscyeTop.Y is halfway between Depth and udtMeas.Cf, plus FChestLevel, minus
            ' Armdrop. For example, Cf = 17 and Depth = 11 give 14 before those settings.
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop

            UarmMid.X = gdpFShldPt.X + 0.05
            UarmMid.Y = gdpFShldPt.Y - 0.25
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The line at X = 0 runs from the hem up to the neck depth. gdStartButton is set 1
            ' unit above its neck end.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth
            DrawCF(dpP0, dpP1)
            gdFinCFLength = LINELENGTH(dpP0, dpP1)
            gdStartButton = dpP1.Y + 1

            '::CF Markings
            dpP0.X = 0
            dpP0.Y = FrontFinLength / 2
            DrawCFText(dpP0)

            ' The foldline is marked at dFrontExt, and the outer edge is drawn at three times
            ' that. For example, dFrontExt = 1.5 puts the fold at 1.5 and the edge at 4.5. The
            ' edge is closed across at neck height and at the hem.
            dpP0.X = dFrontExt
            dpP0.Y = FrontFinLength
            dpP1.X = dFrontExt
            dpP1.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth
            DrawMarkings(dpP0, dpP1)
            dpP0.X = dFrontExt
            dpP0.Y = FrontFinLength / 2
            DrawFoldlineText(dpP0)

            dpP0.X = dFrontExt * 3
            dpP0.Y = FrontFinLength
            dpP1.X = dFrontExt * 3
            dpP1.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth
            dpP1.X = dFrontExt * 3
            dpP1.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = dFrontExt * 3
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            '::Front Yoke
            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth + 1.75
            dpP2.X = gdpFNeckPt.X + 0.6875
            dpP2.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth + 0.8125
            LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1, FYokeNeck)
            LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1.25, FYokeNeck2)

            dpP1.X = -0.25
            dpP1.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth
            dpP2.X = 0
            dpP2.Y = CDbl(udtMeas.Cf) - udtSetting.FNeckDepth
            ' Only the neckline below the yoke is drawn, from the X = 0 neck point to FYokeNeck.
            AddArcBP(dpP2, dpP1, FYokeNeck)

            gdFNeckLength = LENGTHOFARC(dpP2, dpP1, FYokeNeck) + 1
            ' gdFArmTop measures the whole upper arc from the shoulder, but only the part from
            ' ArmscyeTop up to FYokeArm is drawn. The section above it belongs to the yoke.
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
            LocatePtArc(gdpFShldPt, UarmMid, ArmscyeTop, 1, FYokeArm)
            dpP1.X = FYokeArm.X + 0.05
            dpP1.Y = FYokeArm.Y - 0.25
            AddArcBP(ArmscyeTop, dpP1, FYokeArm)

            ' This is the front yoke seam. FYokeNeck and FYokeArm stay in the fields for T1102Yoke
            ' to move onto the back.
            AddLineBP(FYokeNeck, FYokeArm)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            ' The side seam stops 2 units above the hem level, where the curved hem begins.
            dpP0.X = FArmDepth.X
            dpP0.Y = FrontFinLength + 2
            AddLineBP(dpP0, FArmDepth)

            ' The hem is straight for its first FChest/3 from X = 0. It then rises 2 units to the
            ' side seam through two arcs that meet at P0, the midpoint of that rise.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -(FChest / 3)
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FChest / 3)
            dpP0.Y = FrontFinLength
            dpP1.X = -(FChest - 0.5)
            dpP1.Y = FrontFinLength + 2
            LocateMid(dpP0, dpP1, P0)
            dpP1.X = -(FChest / 3 + 0.25)
            dpP1.Y = FrontFinLength
            dpP2.X = -(FChest / 3)
            dpP2.Y = FrontFinLength
            AddArcBP(P0, dpP1, dpP2)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FrontFinLength + 2
            dpP2.X = FArmDepth.X
            dpP2.Y = FrontFinLength + 2
            AddArcBP(P0, dpP1, dpP2)

            ' This is a 2-unit waist marking at Y = 0 from the X = 0 line.
            dpP0.Y = 0 : dpP0.X = 0
            dpP1.Y = 0 : dpP1.X = -2
            DrawMarkings(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            T1102Back()
            T1102Yoke()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the shirt back below the yoke. Its shoulder length is matched to gdFShLth from the
    ''' front. Its top edge is the yoke seam at BYokeArmPt, it has an optional box pleat beyond the
    ''' DrawCB line and a curved hem, and it is shifted 12 units left.
    ''' </summary>
    Private Sub T1102Back()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetTShirtChest(FChest, BChest, FHip, BHip)
        BackFinLength = -udtSetting.FinLength
        Depth = CDbl(udtMeas.Cf) - CDbl(udtMeas.Cb) / 3 - 1
        gdBShldDiff = 0
        ' gdBShldDiff is cleared before CalcBackArmscyeDarts runs.
        CalcBackArmscyeDarts()
        gdpBShldPt.X = gdpBShldPt.X
        gdpBShldPt.Y = gdpBShldPt.Y
        ' Sets the back shoulder point gdFShLth from the back neck, so that the back and front
        ' shoulders have equal length.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

        If udtSetting.ShoulderLength > 0 Then gdpBShldPt.Y = (gdpBShldPt.Y + (udtSetting.ShoulderLength / 2))

        ' Both branches place the yoke armhole point the same way. A standard body puts ArmscyeTop
        ' 0.25 below it. Other body types put ArmscyeTop 55% of the way down from the shoulder to
        ' Depth; for example, shoulder Y = 16 and Depth = 11 give 13.25, plus BChestLevel minus
        ' Armdrop.
        Select Case udtGlobal.BodyType
            Case EnumBodyTypes.btStandard
                BYokeArmPt.X = gdpBShldPt.X - 0.15 + (udtSetting.BChestWidth)
                BYokeArmPt.Y = udtMeas.Cb - udtSetting.BYokeDepth + udtSetting.BChestLevel
                ArmscyeTop.X = BYokeArmPt.X - 0.1
                ArmscyeTop.Y = BYokeArmPt.Y - 0.25

            Case Else
                BYokeArmPt.X = gdpBShldPt.X - 0.15 + (udtSetting.BChestWidth)
                BYokeArmPt.Y = udtMeas.Cb - udtSetting.BYokeDepth + udtSetting.BChestLevel
                ArmscyeTop.X = BYokeArmPt.X - 0.1
                ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.55 + udtSetting.BChestLevel - udtSetting.Armdrop

        End Select

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' The DrawCB line extends SeamAll past the yoke seam and past a hem that sits 2 below
        ' BackFinLength.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2 - udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        If udtStyle.CbBoxPleat Then
            dpP0.X = -(gdBodyWidth + 1)
            dpP0.Y = BackFinLength - 2 - udtSetting.SeamAll
            dpP1.X = -(gdBodyWidth + 1)
            dpP1.Y = BYokeArmPt.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = BYokeArmPt.Y
            dpP1.X = -(gdBodyWidth + 1)
            dpP1.Y = BYokeArmPt.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - 2
            dpP1.X = -(gdBodyWidth + 1)
            dpP1.Y = BackFinLength - 2
            AddLineBP(dpP0, dpP1)

        End If

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        AddLineBP(BYokeArmPt, dpP1)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        LegLength = LINELENGTH(BYokeArmPt, ArmscyeTop)

        ' The short armhole edge from ArmscyeTop up to the yoke is drawn only when the gap exceeds
        ' 0.125. The standard-body gap of 0.25 always passes this test.
        If BYokeArmPt.Y > (ArmscyeTop.Y + 0.125) Then AddLineBP(ArmscyeTop, BYokeArmPt)

        gdBArmTop = LINELENGTH(ArmscyeTop, BYokeArmPt)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, BYokeArmPt, ArmscyeTop)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        ' The lower armhole arc drops 0.25 below ArmscyeTop and ends at BArmDepth. Its length is
        ' added to the upper length to give gdBArmLength.
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)

        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength + 2
        AddLineBP(BArmDepth, dpP1)

        ' The back hem mirrors the front. It is straight for BChest/3 from the DrawCB line, then
        ' two arcs meet at P0 and rise to the side seam, which ends 2 above BackFinLength.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = -(gdBodyWidth - BChest / 3)
        dpP1.Y = BackFinLength - 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BackFinLength + 2
        dpP1.X = -(gdBodyWidth - BChest / 3)
        dpP1.Y = BackFinLength - 2
        LocateMid(dpP0, dpP1, P0)
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = BackFinLength + 2
        dpP1.X = -(gdBodyWidth - BChest + 0.5)
        dpP1.Y = BackFinLength + 2
        AddArcBP(dpP0, dpP1, P0)
        dpP0.X = -(gdBodyWidth - BChest / 3)
        dpP0.Y = BackFinLength - 2
        dpP1.X = -(gdBodyWidth - (BChest / 3 + 0.25))
        dpP1.Y = BackFinLength - 2
        AddArcBP(dpP0, dpP1, P0)

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        '::Translate Back to the Left
        dpP0.X = -12
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Builds the back yoke on layer 132. It keeps the back neckline and adds the front yoke
    ''' section, carried across the shoulder seam so the yoke includes it. This routine overwrites
    ''' FYokeNeck, FYokeArm and gdBArmTop, so it expects exactly one run after T1102Front and
    ''' T1102Back.
    ''' </summary>
    Private Sub T1102Yoke()

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        GetTShirtChest(FChest, BChest, FHip, BHip)
        Depth = CDbl(udtMeas.Cf) - CDbl(udtMeas.Cb) / 3 - 1
        Dim YokePT2 As Point2d
        ' YokePT2 is the back yoke armhole point from T1102Back, without the BChestLevel shift.
        YokePT2.X = gdpBShldPt.X - 0.15 + (udtSetting.BChestWidth)
        YokePT2.Y = udtMeas.Cb - udtSetting.BYokeDepth
        ' FXOffset and the shoulder height difference below translate front points so that the
        ' front shoulder point lands on the back shoulder point.
        FXOffset = Abs(gdpFShldPt.X - gdpBShldPt.X)

        dpP0.X = -gdBodyWidth
        dpP0.Y = udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = YokePT2.Y - udtSetting.SeamAll
        ' The fold edge at X = -gdBodyWidth runs from the back neck to the yoke seam, inset by
        ' SeamAll at both ends.
        DrawCF(dpP0, dpP1)

        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, dpP0)
        DrawMarkings(gdpBNeckPt, dpP0)

        '-- Line to Shoulder
        dpP1.X = -gdBodyWidth : dpP1.Y = YokePT2.Y
        AddLineBP(YokePT2, dpP1)

        '--Rotate Front NeckPt to a 0th Degree Angle
        dpP2.X = gdpFNeckPt.X - FXOffset
        dpP2.Y = gdpFNeckPt.Y - (gdpFShldPt.Y - gdpBShldPt.Y)
        dAngle = CalcAngle(gdpBShldPt, gdpBNeckPt, dpP2)

        '-- Draw Cresent Neckline
        dpP1.X = FYokeNeck.X - FXOffset
        dpP1.Y = FYokeNeck.Y - (gdpFShldPt.Y - gdpBShldPt.Y)
        LegLength = LINELENGTH(gdpBShldPt, dpP1)
        LinePt(gdpBShldPt, dpP1, LegLength, PI - dAngle, FYokeNeck)
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = udtMeas.Cb - udtSetting.BNeckDepth
        dpP2.X = -gdBodyWidth
        dpP2.Y = udtMeas.Cb - udtSetting.BNeckDepth
        AddArcBP(dpP2, dpP1, gdpBNeckPt)
        gdBNeckLength = LENGTHOFARC(dpP2, dpP1, gdpBNeckPt)

        '-- Draw Cresent Back Shoulderline
        AddLineBP(gdpBNeckPt, FYokeNeck)

        '--Rotate Back ArmPT to a 0th Degree Angle
        dpP1.X = FYokeArm.X - FXOffset
        dpP1.Y = FYokeArm.Y - (gdpFShldPt.Y - gdpBShldPt.Y)
        LegLength = LINELENGTH(gdpBShldPt, dpP1)
        LinePt(gdpBShldPt, dpP1, LegLength, PI - dAngle, FYokeArm)

        '--Back Armscye Curve
        dpP0.X = FYokeArm.X - 0.05
        dpP0.Y = FYokeArm.Y - 0.25
        AddArcBP(FYokeArm, dpP0, YokePT2)
        ' This overwrites the gdBArmTop set by T1102Back, so the yoke's upper armhole length is
        ' the one left afterwards.
        gdBArmTop = LENGTHOFARC(FYokeArm, dpP0, YokePT2)

        '--Line from Back Neck to Back Arm
        AddLineBP(FYokeNeck, FYokeArm)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = udtMeas.Cb - 1
        gsPieceName = "Yoke"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        dpP0.X = -5 : dpP0.Y = 5
        SeparatePieces(132, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a front with no bust dart and a reduced Depth. The side seam runs straight from the
    ''' arm depth to the waist, and a skirt is added for non-male garments.
    ''' </summary>
    Friend Sub T1103Front()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = EnumBodyTypes.btNotSet Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = (udtMeas.Cf / 3) * 2
            ' Depth reduces to udtMeas.Cb / 2 - 0.625. For example, Cf = 18 and Cb = 16 give Depth
            ' = 12 and dTopWaist = 5, so Depth = 12 - 4.625 = 7.375.
            Dim dArmBackHalfWidth = CDbl(udtMeas.Cb) / 2
            Dim dTopWaist As Double = Depth + 1 - dArmBackHalfWidth
            Depth = Depth - (dTopWaist - 3 / 8)

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' FArmDepth is found with Armdrop as the distance along the line from the chest point
            ' at Depth toward the hip point at the hem. It is then raised by 0.5.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' A straight fit puts the side waist directly below the arm depth. Other fits put it
            ' at 0.75 in from FHip.
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X Else FSideWaist.X = -(FHip - 0.75)
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = 0
            ' The length is measured before sweep 2 may collapse FSideWaist onto FArmDepth, so it
            ' is always the full distance from arm to waist.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            DrawBustPt(0)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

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
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            If giGarmentType <> eBodyType.btMale Then
                DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a front with no side-seam shaping and a fixed front extension below the hem. The dart
    ''' values are computed and passed to DrawNecklineFront, but no dart is drawn. The piece has
    ''' markings below the neck point, a vertical side seam, and a curved join 6 units below the
    ''' hem.
    ''' </summary>
    Friend Sub T1108Front()

        Try
            giFBodySide = modGlobals.eSides.sFront
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = EnumBodyTypes.btNotSet Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcKnitSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Depth = udtMeas.Cb / 2
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            CfNeckPt.X = 0
            ' CfNeckPt is raised by twice BustAdj, as FArmDepth is, and lengthened by the CfLength
            ' setting.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2) + udtSetting.CfLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            ' Dis = -6 places the lower front marking 6 below the hem. For example, FrontFinLength
            ' = -10 puts it at -16.
            Dim dSeam As Point2d, Dis As Double = -6

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            '-- 1/4" CF Seam Short Markings
            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 0.25
            dpP1.X = CfNeckPt.X - 1
            dpP1.Y = CfNeckPt.Y - 0.25
            DrawMarkings(dpP0, dpP1)
            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 1
            dpP1.X = CfNeckPt.X - 1
            dpP1.Y = CfNeckPt.Y - 1
            DrawMarkings(dpP0, dpP1)
            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 1.75
            dpP1.X = CfNeckPt.X - 1
            dpP1.Y = CfNeckPt.Y - 1.75
            DrawMarkings(dpP0, dpP1)
            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 2.5
            dpP1.X = CfNeckPt.X - 1
            dpP1.Y = CfNeckPt.Y - 2.5
            DrawMarkings(dpP0, dpP1)

            '-- Add Side Seam Sewline and Marking
            FSideWaist.X = FArmDepth.X
            dSeam.X = FArmDepth.X
            dSeam.Y = FrontFinLength
            AddLineBP(FArmDepth, dSeam)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            '-- Add Front Marking
            dpP0.X = 0 : dpP0.Y = FrontFinLength + Dis
            dpP1.X = -(FChest / 2) : dpP1.Y = FrontFinLength + Dis
            AddLineBP(dpP0, dpP1)

            '-- Connect Front Marking to Front Side Seam and bottom Hem
            dpP0.X = dSeam.X : dpP0.Y = FrontFinLength : dpP1.X = dSeam.X : dpP1.Y = FrontFinLength + Dis / 2
            AddLineBP(dpP0, dpP1)
            dpP1.X = dSeam.X : dpP1.Y = FrontFinLength
            DrawMarkings(CfHem, dpP1)
            dpP0.X = -(FChest / 2) : dpP0.Y = FrontFinLength + Dis
            dpP1.X = dSeam.X + 0.25 : dpP1.Y = FrontFinLength + Dis / 2
            dpP2.X = dSeam.X : dpP2.Y = FrontFinLength + Dis / 2
            AddArcBP(dpP0, dpP1, dpP2)

            '-- CF Construction Lines from CF Bottom Hem POINT
            dpP1.X = CfHem.X : dpP1.Y = FrontFinLength + Dis - udtSetting.SeamAll
            DrawCF(CfHem, dpP1)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back for T1108Front. Its arm depth is taken from gdpFArmDepth, and its side seam
    ''' runs straight down to BackFinLength and across to X = -gdBodyWidth. It is then shifted 7
    ''' units left, and the shift is recorded in gdBackXOffset.
    ''' </summary>
    Friend Sub T1108Back()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = eSides.sBack
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = gdpFArmDepth.Y

        Dim pDummy As Point2d
        Dim CF2BK As Double = (BackFinLength / 2)
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(pDummy, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' ArmscyeTop is halfway down from the shoulder to the arm depth, copied from the front,
        ' plus BChestLevel.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(pDummy, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        BSideWaist.X = BArmDepth.X
        Dim dSeam As Point2d
        ' The side seam is vertical, and the hem joins its lower end to the X = -gdBodyWidth edge.
        dSeam.X = BArmDepth.X : dSeam.Y = BackFinLength : AddLineBP(BArmDepth, dSeam)
        dpP0.X = -gdBodyWidth : dpP0.Y = dSeam.Y : AddLineBP(dpP0, dSeam)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        '::Translate Back to the Left
        dpP0.X = -7
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
