' Draws the classic vest pattern pieces into the active CAD drawing, in adult and children's
' variants and in shell and lining versions. Each routine builds points from measurements and
' settings, then adds lines, arcs, dart legs, labels and seam allowances to the layer that is
' active. ClassicVestFront, ClassicVestLiningFront and ChildrenClassicVestLiningFront end by
' calling a back routine, and ChildrenClassicVestFront does so only for style T1104-C, so each
' back is drawn after its front. The fronts publish the shoulder length in gdFShLth and the
' underarm height in gdpFArmDepth.Y, and the backs reuse both so the pieces match. Front pieces
' run outward from the X=0 line into negative X, back pieces lie between -gdBodyWidth and the
' side, and the hem sits at Y = -FinLength.
Imports CADEngineCameo_NET

Module modVests
    ''' <summary>
    ''' These module-level fields are shared by every routine below. Most are reassigned by the
    ''' routine that reads them, but HemAllowance and BustAdj can carry values over from an earlier
    ''' call.
    ''' </summary>
    Dim CbWaist As Double
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    Dim lReturnVal As Long
    Dim CfHem, CbHem, FSideHem, BSideHem, BArmDepth, ArmscyeTop, DartPt, NeckPt, BNeckPt, ShoulderPt, UarmMid, LArmMid As modStructures.Point2d
    Dim WaistLeftDart, WaistRightDart As modStructures.Point2d
    Dim FChest, BChest, Cwd, Depth, FWaist As Double
    Dim FSideWaist, FUDartPoint, Int1, Int2, P0, P1 As modStructures.Point2d
    Dim FinLength, FWDart, FHip, BHip As Double
    Dim FArmDepth As modStructures.Point2d
    Dim BustAdj, BWaist, WDartLength, HemAllowance, BWDart As Double
    '////////////////////////////////////////////////////////////
    '///////////////CLASSIC VEST PATTERN COMPUTATIONS //////////
    '///////////////////////////////////////////////////////////
    Friend Sub ClassicVestFront()
        Try

            ' Lines and arcs go to the layer and color that are active, so both are set before
            ' anything is added for this piece.
            gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_UFRONT)
            gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colUFront)

            ' BustAdj is recomputed only for the women's body type; otherwise DrawNecklineFront
            ' receives whatever value the field already holds.
            If udtGlobal.BodyType = BodyType.btWomen Then _
               Call BustCupAdjustment(BustAdj)

            ' The length setting is negated so the hem falls below the Y=0 line. For example, a
            ' setting of 4 gives FinLength -4 and WDartLength -4.9.
            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            WDartLength = FinLength - 1 + 0.1


            ' The front and back chest, hip and waist fields are all filled here, and each one is
            ' read after these calls.
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            ' Depth is two thirds of udtMeas.Cf, and CbWaist subtracts half of udtMeas.Cb from
            ' Depth + 1. For example, values of 18 and 16 give Depth 12 and CbWaist 13 - 8 = 5.
            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = (Depth + 1) - (udtMeas.Cb / 2)

            'JACKET LINING
            FWDart = (FHip - 0.75 - FWaist) / 2

            ' The dart apex sits DartPtHorz to the left of X=0. Its height, with udtMeas.Cf 18,
            ' DartPtVert 2 and UFDartLength 5, is (18 + 2.75 - 2) - 5 = 13.75. FWDart from FHip 12
            ' and FWaist 10 is (12 - 0.75 - 10) / 2 = 0.625.
            FUDartPoint.X = -udtSetting.DartPtHorz
            FUDartPoint.Y = (udtMeas.Cf + 2.75 - udtSetting.DartPtVert) - udtSetting.UFDartLength

            ' Locate receives the chest point at (-FChest, Depth - CbWaist), the hip point on the
            ' hem and Armdrop, and it writes FArmDepth. That point is the underarm corner that the
            ' armhole and side seam start from.
            dpP0.X = -FChest
            dpP0.Y = Depth - CbWaist

            dpP1.X = -FHip
            dpP1.Y = FinLength

            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' Only the Y value is published. The back routines copy it over their own underarm
            ' height so the front and back side seams start level.
            gdpFArmDepth.Y = FArmDepth.Y

            ' The neck and shoulder points are read from the globals right after this call.
            DrawNecklineFront(Nothing, FinLength, BustAdj, HemAllowance, LayerConstants.LAYER_UFRONT, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' A positive ShoulderLength raises the shoulder point by 0.25 before Locate receives
            ' the negated length. A zero or negative setting keeps the height that the neckline
            ' produced.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The back routines lay off their shoulder with this value.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'armhole
            UarmMid.X = ShoulderPt.X + 0.125
            ' The upper armhole guide point sits 0.125 to the right of the shoulder point and 0.75
            ' below it.
            UarmMid.Y = ShoulderPt.Y - 0.75
            ' ArmscyeTop is halfway down from the shoulder to the underarm, shifted by
            ' FChestLevel. With a shoulder at Y 16 and an underarm at Y 8, that gives 12 +
            ' FChestLevel.
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' The hem runs from X=0 out to the underarm X, so the side seam drops straight down.
            CfHem.X = 0
            CfHem.Y = FinLength

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FinLength

            AddLineBP(NeckPt, ShoulderPt)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)

            ' The upper dart legs start half the dart width on either side of the apex at Y=0. For
            ' example, DartPtHorz 4 and FWDart 0.625 give X -3.6875 and -4.3125.
            dpP0.X = FUDartPoint.X + (FWDart / 2)
            dpP0.Y = 0

            Call DrawDartLeg(dpP0, FUDartPoint)

            dpP0.X = FUDartPoint.X - (FWDart / 2)
            dpP0.Y = 0

            Call DrawDartLeg(dpP0, FUDartPoint)

            ' The hem curve starts 0.5 in and 2 below the hem line. Its middle point is moved 0.25
            ' toward the side hem and then 0.05 up, and the three-point arc ends at FSideHem.
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2

            Call Locate(dpP1, FSideHem, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05
            AddArcBP(dpP0, dpP1, FSideHem)

            ' The lower left leg is a vertical segment from Y=0 that reaches below the hem, for
            ' example to -5.65 with WDartLength -4.9 and SeamAll 0.5. FindArcInt puts its crossing
            ' with the hem arc in Int1, and the leg is drawn only to that point.
            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = (WDartLength - 0.25) - udtSetting.SeamAll
            Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)


            Call DrawDartLeg(P0, Int1)

            ' The right leg's segment ends at WDartLength - 2, for example -6.9, and is then
            ' trimmed the same way at the hem arc.
            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = (WDartLength - 2)
            Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)
            Call DrawDartLeg(P0, Int1)

            ' This dart centre line depends on Int1 from the FindArcInt just above. It runs from
            ' the apex down to the right leg's crossing height.
            dpP1.X = FUDartPoint.X
            dpP1.Y = Int1.Y
            Call DrawDartLeg(FUDartPoint, dpP1)

            ' The side seam arc bows 0.15 toward the centre at Y=0.5 on its way from the underarm
            ' to the side hem.
            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5
            Call AddArcBP(FArmDepth, dpP1, FSideHem)

            ' This line closes the front from the X=0 hem corner to the point 0.5 in and 2 below,
            ' where the hem arc begins.
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Call AddLineBP(CfHem, dpP1)

            dpP0.X = -4
            dpP0.Y = Depth

            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerConstants.LAYER_UFRONT)

            ' Seam allowances are added only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then _
               Call AddSeams(LayerConstants.LAYER_UFRONT, colUFront, True)

            ' ClassicVestBack runs inside this Try. Its exceptions are therefore reported under
            ' this method's name, since GetCurrentMethod is evaluated here.
            ClassicVestBack()

        Catch exp As Exception
            Dim currentMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, exp)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the shell back. It reads gdFShLth, gdpFArmDepth.Y and HemAllowance as the front left
    ''' them, so it must run after a front routine.
    ''' </summary>
    Friend Sub ClassicVestBack()

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)

        FinLength = -udtSetting.FinLength
        WDartLength = FinLength + 0.1

        Depth = (udtMeas.Cf / 3) * 2
        CbWaist = (Depth + 1) - (udtMeas.Cb / 2)

        'JACKET LINING
        BWDart = (BHip - 0.75 - BWaist) / 2

        ' HemAllowance is not set in this routine and carries the front's value. The neck and
        ' shoulder points are copied from the globals after this call.
        DrawNecklineBack(FinLength, HemAllowance, LayerConstants.LAYER_UBACK, colUBack)

        gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_UBACK)
        gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back spans from center back at -gdBodyWidth to the side at -(gdBodyWidth - BChest).
        ' For example, 30 and 10 give -30 and -20.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CbHem.X = -gdBodyWidth
        CbHem.Y = FinLength
        BSideHem.X = -(gdBodyWidth - BChest)
        BSideHem.Y = FinLength

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        'back torso 
        Call Locate(BArmDepth, dpP1, udtSetting.Armdrop, BArmDepth)

        ' The X value from Locate is kept, but Y is replaced by the front's underarm height.
        BArmDepth.Y = gdpFArmDepth.Y

        ' The dart's waist points are BWDart apart at Y=0.5, with the apex midway. For example,
        ' gdBodyWidth 30, BTorsoDartPosition 4 and BWDart 1 give -26, -25 and an apex at -25.5.
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = 0.5
        WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart)
        WaistRightDart.Y = 0.5
        DartPt.X = WaistLeftDart.X + (BWDart / 2)
        DartPt.Y = Depth - udtSetting.UBDartLength

        'armhole
        Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' The Locate above lays off the back shoulder with gdFShLth, so the back shoulder matches
        ' the front shoulder length.
        AddLineBP(BNeckPt, ShoulderPt)

        ' The signs are mirrored from the front because this armhole lies toward larger X from the
        ' back centre.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        ' The side arc bows 0.15 toward center back at Y=0.5.
        dpP1.X = BSideHem.X - 0.15
        dpP1.Y = 0.5
        Call AddArcBP(BArmDepth, dpP1, BSideHem)
        AddLineBP(CbHem, BSideHem)

        'darts
        Call DrawDartLeg(WaistRightDart, DartPt)
        ' The vertical dart lines extend SeamAll below the hem.
        dpP1.X = DartPt.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(DartPt, dpP1)

        Call DrawDartLeg(WaistLeftDart, DartPt)
        dpP1.X = WaistLeftDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(WaistLeftDart, dpP1)

        dpP1.X = WaistRightDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(WaistRightDart, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth


        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerConstants.LAYER_UBACK, colUBack, True)
        End If

        ' The back layer is moved by the offset GetSeparatePiecesBackOffset writes into dpP0.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(LayerConstants.LAYER_UBACK, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the neck facing and the front lining on two layers. It does not set gdFShLth, so
    ''' ClassicVestLiningBack uses the shoulder length from whichever front routine last set it.
    ''' </summary>
    Friend Sub ClassicVestLiningFront()

        Try
            gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_FACING_FRONT)
            gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colFacingFront)

            If udtGlobal.BodyType = BodyType.btWomen Then _
               Call BustCupAdjustment(BustAdj)

            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            WDartLength = FinLength - 1 + 0.1

            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = (Depth + 1) - (udtMeas.Cb / 2)

            'JACKET LINING
            FWDart = (FHip - 0.75 - FWaist) / 2

            FUDartPoint.X = -udtSetting.DartPtHorz
            FUDartPoint.Y = (udtMeas.Cf + 2.75 - udtSetting.DartPtVert) - udtSetting.UFDartLength

            dpP0.X = -FChest
            dpP0.Y = Depth - CbWaist

            dpP1.X = -FHip
            dpP1.Y = FinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            gdpFArmDepth.Y = FArmDepth.Y

            ' FinLength is passed for two parameters.
            LiningNoDartNecklines(FinLength, FinLength, HemAllowance)

            CfHem.X = 0
            CfHem.Y = FinLength

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FinLength
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            End If
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The facing takes the neck half of the shoulder and then runs to the dart apex. The
            ' apex-to-midpoint edge is drawn again on the lining layer so that both pieces close
            ' along it.
            Dim MidPoint As Point2d = LocateMid1(NeckPt, ShoulderPt)
            Call AddLineBP(NeckPt, MidPoint)
            Call AddLineBP(FUDartPoint, MidPoint)

            ' Only the dart leg nearer the centre bounds the facing, and the lining gets the other
            ' leg.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            Call AddLineBP(WaistRightDart, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Call Locate(dpP1, FSideHem, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05

            ' Int1 is where this leg meets the hem arc. The facing hem then runs straight from the
            ' point 2 below the hem to Int1.
            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = (WDartLength - 0.25) - udtSetting.SeamAll
            Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)

            Call AddLineBP(P0, Int1)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            Call AddLineBP(dpP0, Int1)

            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Call AddLineBP(CfHem, dpP1)


            ' Everything from here to the labels goes onto the lining layer.
            gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_FACING_SIDE_FRONT)
            gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colFacingSideFront)

            'armhole
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            Call AddLineBP(MidPoint, ShoulderPt)
            Call AddLineBP(FUDartPoint, MidPoint)

            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            Call AddLineBP(WaistLeftDart, FUDartPoint)

            ' dpP0 and dpP1 were overwritten above, so the hem arc points are rebuilt before the
            ' next intersection.
            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Call Locate(dpP1, FSideHem, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05

            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = WDartLength - 2
            Call FindArcInt(P0, P1, dpP0, dpP1, FSideHem, Int1, Int2, lReturnVal)
            Call AddLineBP(P0, Int1)

            ' The lining hem arcs from the leg's crossing to the side hem, passing 0.25 in from
            ' the side corner.
            dpP1.X = FSideHem.X + 0.25
            dpP1.Y = FSideHem.Y
            Call AddArcBP(Int1, dpP1, FSideHem)

            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5
            Call AddArcBP(FArmDepth, dpP1, FSideHem)

            'Jacket New
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 2
            dpP1.Y = FSideHem.Y + 1
            ' The grainline is 2 to the right of the underarm and runs from underarm height to 1
            ' above the hem.
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, LayerConstants.LAYER_FACING_FRONT)
            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = Depth
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, LayerConstants.LAYER_FACING_SIDE_FRONT)

            If udtSetting.SeamAll > 0 Then _
               Call AddSeams(LayerConstants.LAYER_FACING_FRONT, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then _
              Call AddSeams(LayerConstants.LAYER_FACING_SIDE_FRONT, colFacingSideFront, True)

            ' Only the lining layer is moved, and the facing stays in place.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(LayerConstants.LAYER_FACING_SIDE_FRONT, dpP0)

            ClassicVestLiningBack()
        Catch exp As Exception
            Dim currentMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, exp)
        End Try

    End Sub
    ''' <summary>
    ''' This sets BWDart, CbHem and BSideHem the same way as ClassicVestBack (BWDart as
    ''' ChildrenClassicVestBack for T1104-C). It also needs
    ''' gdFShLth and gdpFArmDepth from a front routine.
    ''' </summary>
    Friend Sub ClassicVestLiningBack()
        gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_FACING_BACK)
        gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colFacingBack)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)

        FinLength = -udtSetting.FinLength
        WDartLength = FinLength + 0.1

        Depth = (udtMeas.Cf / 3) * 2
        CbWaist = (Depth + 1) - (udtMeas.Cb / 2)

        'JACKET LINING
        BWDart = (BHip - 0.75 - BWaist) / 2
        ' The children's vest takes the dart width setting, as ChildrenClassicVestBack does.
        If udtStyle.StyleName = "T1104-C" Then BWDart = udtSetting.DartWidth
        CbHem.X = -gdBodyWidth
        CbHem.Y = FinLength
        BSideHem.X = -(gdBodyWidth - BChest)
        BSideHem.Y = FinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        'back torso 
        Call Locate(BArmDepth, dpP1, udtSetting.Armdrop, BArmDepth)

        ' The X value from Locate is kept, and Y is matched to the front underarm.
        BArmDepth.Y = gdpFArmDepth.Y

        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = 0.5
        WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart)
        WaistRightDart.Y = 0.5
        DartPt.X = WaistLeftDart.X + (BWDart / 2)
        DartPt.Y = Depth - udtSetting.UBDartLength

        ' The neck facing goes on the side-back layer, and the lining back follows on the other
        ' layer.
        gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_FACING_SIDE_BACK)
        gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colFacingSideBack)

        Dim FacingPt As New Point2d
        Dim backnecklength As Double
        ' The facing depth along the shoulder is the smaller of half the shoulder minus 0.25 and
        ' FacingWidth. For example, gdFShLth 5 with FacingWidth 2 gives 2, while FacingWidth 3
        ' gives 2.25.
        If gdFShLth / 2 - 0.25 < udtSetting.FacingWidth Then
            backnecklength = (gdFShLth / 2) - 0.25
        Else
            backnecklength = udtSetting.FacingWidth
        End If

        Call Locate(BNeckPt, ShoulderPt, backnecklength, FacingPt)
        Call AddLineBP(BNeckPt, FacingPt)

        Dim cp1 As New Point2d
        Dim sp1 As New Point2d

        ' The facing's lower edge ends on the center back line at this height. sp1, 0.25 inward,
        ' shapes the arc.
        cp1.X = -gdBodyWidth
        cp1.Y = (udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth)
        sp1.X = cp1.X + 0.25
        sp1.Y = cp1.Y

        Call AddArcBP(FacingPt, sp1, cp1)

        gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_FACING_BACK)
        gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colFacingBack)
        ' The rest of the shoulder is laid off so the total from the neck equals gdFShLth. For
        ' example, 5 - 2 = 3.
        Call Locate(FacingPt, ShoulderPt, gdFShLth - backnecklength, ShoulderPt)
        Call AddLineBP(FacingPt, ShoulderPt)
        ' The same facing arc is drawn again so the lining back shares the facing's edge.
        Call AddArcBP(FacingPt, sp1, cp1)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        dpP1.X = BSideHem.X - 0.15
        dpP1.Y = 0.5
        Call AddArcBP(BArmDepth, dpP1, BSideHem)

        Call AddLineBP(CbHem, BSideHem)

        'darts
        Call DrawDartLeg(WaistRightDart, DartPt)
        dpP1.X = DartPt.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(DartPt, dpP1)

        Call DrawDartLeg(WaistLeftDart, DartPt)
        dpP1.X = WaistLeftDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(WaistLeftDart, dpP1)
        dpP1.X = WaistRightDart.X
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(WaistRightDart, dpP1)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LayerConstants.LAYER_FACING_BACK, colFacingBack, True)
            Call AddSeams(LayerConstants.LAYER_FACING_SIDE_BACK, colFacingSideBack, True)

        End If

        ' These labels are placed on the layers that hold the matching geometry.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = cp1.Y + 2
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, LayerConstants.LAYER_FACING_SIDE_BACK)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        Call DrawText(dpP0, LayerConstants.LAYER_FACING_BACK)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(LayerConstants.LAYER_FACING_BACK, dpP0)

        ' The side-back layer reuses the X offset from GetSeparatePiecesBackOffset but with Y
        ' fixed at 3.
        dpP0.Y = 3
        Call SeparatePieces(LayerConstants.LAYER_FACING_SIDE_BACK, dpP0)

    End Sub
    ''' <summary>
    ''' The children's front takes the dart width and position straight from settings and draws the
    ''' armhole as two arcs.
    ''' </summary>
    Friend Sub ChildrenClassicVestFront()
        Try
            gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_UFRONT)
            gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colUFront)

            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            WDartLength = FinLength - 1 + 0.1

            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            Depth = (udtMeas.Cf / 3) * 2
            ' This local CbWaist hides the module field, so the field keeps whatever value it had
            ' before.
            Dim CbWaist As Double = (Depth + 1) - (udtMeas.Cb / 2)

            'JACKET LINING
            FWDart = udtSetting.DartWidth

            ' The apex X comes from FTorsoDartPosition, and its height is UFDartLength itself
            ' rather than an offset from a measurement.
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            dpP0.X = -FChest
            dpP0.Y = Depth - CbWaist

            dpP1.X = -FHip
            dpP1.Y = FinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            gdpFArmDepth.Y = FArmDepth.Y

            ' BustAdj is not recomputed in this routine, so the module field's current value is
            ' passed.
            Call DrawNecklineFront(Nothing, FinLength, BustAdj, HemAllowance, LayerConstants.LAYER_UFRONT, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'armhole
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            AddLineBP(NeckPt, ShoulderPt)
            ' The first arc runs from the shoulder to ArmscyeTop through UarmMid, and the second
            ' from there to the underarm through LArmMid, 0.25 in.
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            dpP0.X = FUDartPoint.X + (FWDart / 2)
            dpP0.Y = 0

            Call DrawDartLeg(dpP0, FUDartPoint)

            dpP0.X = FUDartPoint.X - (FWDart / 2)
            dpP0.Y = 0

            Call DrawDartLeg(dpP0, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            ' FSideWaist serves as the side hem corner here, in the role FSideHem plays in the
            ' adult front.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FinLength

            Call Locate(dpP1, FSideWaist, 0.25, dpP1)

            dpP1.Y = dpP1.Y + 0.05
            Call AddArcBP(dpP0, dpP1, FSideWaist)

            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = (WDartLength - 0.25) - udtSetting.SeamAll
            Call FindArcInt(P0, P1, dpP0, dpP1, FSideWaist, Int1, Int2, lReturnVal)

            Call DrawDartLeg(P0, Int1)

            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = (WDartLength - 2)
            Call FindArcInt(P0, P1, dpP0, dpP1, FSideWaist, Int1, Int2, lReturnVal)
            Call DrawDartLeg(P0, Int1)

            dpP1.X = FUDartPoint.X
            dpP1.Y = Int1.Y
            ' This line depends on Int1 holding the right leg's crossing from the FindArcInt just
            ' above.
            Call DrawDartLeg(FUDartPoint, dpP1)

            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5
            Call AddArcBP(FArmDepth, dpP1, FSideWaist)

            'CF Hem
            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = -4
            dpP0.Y = Depth

            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LayerConstants.LAYER_UFRONT)

            If udtSetting.SeamAll > 0 Then _
               Call AddSeams(LayerConstants.LAYER_UFRONT, colUFront, True)

            ' Only style T1104-C draws a back from here, and for other styles only the front is
            ' drawn.
            Select Case udtStyle.StyleName
                Case "T1104-C"
                    ChildrenClassicVestBack()
                Case Else
            End Select

        Catch exp As Exception
            Dim currentMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, exp)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the children's shell back with the dart at BTorsoDartPosition (Cwd) and width
    ''' DartWidth. HemAllowance and gdFShLth carry the front's values.
    ''' </summary>
    Friend Sub ChildrenClassicVestBack()

        gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_UBACK)
        gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colUBack)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)

        FinLength = -udtSetting.FinLength
        WDartLength = FinLength + 0.1
        Cwd = udtSetting.BTorsoDartPosition

        Depth = (udtMeas.Cf / 3) * 2
        ' This local hides the module field of the same name.
        Dim CbWaist As Double = (Depth + 1) - (udtMeas.Cb / 2)

        'JACKET LINING
        BWDart = udtSetting.DartWidth

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength

        'back torso 
        Call Locate(BArmDepth, dpP1, udtSetting.Armdrop, BArmDepth)
        ' The underarm height is matched to the front piece.
        BArmDepth.Y = gdpFArmDepth.Y

        Call DrawNecklineBack(FinLength, HemAllowance, LayerConstants.LAYER_UBACK, colUBack)

        gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_UBACK)
        gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colUBack)

        'armhole
        Call Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        ' The lower armhole arc passes through a point directly under ArmscyeTop and 0.25 lower.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' The side arc bows 0.15 toward center back at Y=0.5 and ends at the side hem corner.
        dpP1.X = -(gdBodyWidth - BChest + 0.15)
        dpP1.Y = 0.5
        dpP2.X = -(gdBodyWidth - BChest)
        dpP2.Y = FinLength
        Call AddArcBP(BArmDepth, dpP1, dpP2)

        'back torso 
        dpP0.X = -(gdBodyWidth - BChest)
        ' This hem line runs from the side corner to center back.
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        ' Dart legs run from each waist point to the apex midway between them. For example,
        ' gdBodyWidth 30, Cwd 4 and BWDart 1 put the waist points at -26 and -25 and the apex at
        ' -25.5.
        dpP0.X = -(gdBodyWidth - Cwd - BWDart)
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP1.Y = Depth - udtSetting.UBDartLength
        Call DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP0.Y = Depth - udtSetting.UBDartLength
        dpP1.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP1.Y = FinLength - udtSetting.SeamAll
        ' The vertical guide lines extend SeamAll below the hem.
        Call DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - (BWDart / 2))
        dpP0.Y = Depth - udtSetting.UBDartLength
        dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = 0.5
        Call DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd)
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - Cwd)
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Cwd - BWDart)
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - Cwd - BWDart)
        dpP1.Y = FinLength - udtSetting.SeamAll
        Call DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth

        gsPieceName = "Back"
        Call DrawText(dpP0, LayerConstants.LAYER_UBACK)

        If udtSetting.SeamAll > 0 Then _
           Call AddSeams(LayerConstants.LAYER_UBACK, colUBack, True)

        ' This piece uses a fixed offset of 5 to the left instead of an offset routine.
        dpP0.X = -5
        dpP0.Y = 0
        Call SeparatePieces(LayerConstants.LAYER_UBACK, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the children's facing and lining front. Here the hem's side end is at -FChest rather
    ''' than at the underarm X.
    ''' </summary>
    Friend Sub ChildrenClassicVestLiningFront()

        Dim MidPoint As Point2d
        Try
            gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_FACING_FRONT)
            gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colFacingFront)

            FinLength = -udtSetting.FinLength

            HemAllowance = udtSetting.SeamAll

            WDartLength = FinLength - 1 + 0.1

            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = (Depth + 1) - (udtMeas.Cb / 2)

            'JACKET LINING
            FWDart = udtSetting.DartWidth

            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            dpP0.X = -FChest
            dpP0.Y = Depth - CbWaist

            dpP1.X = -FHip
            dpP1.Y = FinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            gdpFArmDepth.Y = FArmDepth.Y

            LiningNoDartNecklines(FinLength, FinLength, HemAllowance)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = (gdpFShldPt.Y + 0.25)
            End If
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            Call LocateMid(NeckPt, ShoulderPt, MidPoint)
            Call AddLineBP(NeckPt, MidPoint)
            Call AddLineBP(FUDartPoint, MidPoint)

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            Call AddLineBP(WaistRightDart, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            ' dpP2 is the side end of the hem arc, and FindArcInt is given this point in place of
            ' FSideHem.
            dpP2.X = -FChest
            dpP2.Y = FinLength
            Call Locate(dpP1, dpP2, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05

            P0.X = FUDartPoint.X + (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X + (FWDart / 2)
            P1.Y = (WDartLength - 0.25) - udtSetting.SeamAll
            Call FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
            Call AddLineBP(P0, Int1)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            Call AddLineBP(dpP0, Int1)

            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            Call AddLineBP(dpP0, dpP1)

            ' The lining front goes to LAYER_USFRONT, not to the adult lining layer.
            gActiveCAD.SetLayer(CADLayerNumber.PLUS_SAMPLE_LAYER, LayerConstants.LAYER_USFRONT)
            gActiveCAD.SetColor(CADLayerNumber.PLUS_SAMPLE_LAYER, colUSFront)

            'armhole
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            Call AddLineBP(MidPoint, ShoulderPt)
            Call AddLineBP(FUDartPoint, MidPoint)
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            Call AddLineBP(WaistLeftDart, FUDartPoint)

            dpP0.X = -0.5
            dpP0.Y = FinLength - 2
            dpP1.X = -0.5
            dpP1.Y = FinLength - 2
            ' FSideWaist equals dpP2 here, so the FindArcInt below intersects the same arc the
            ' middle point was built toward.
            FSideWaist.X = -FChest
            FSideWaist.Y = FinLength
            Call Locate(dpP1, FSideWaist, 0.25, dpP1)
            dpP1.Y = dpP1.Y + 0.05

            P0.X = FUDartPoint.X - (FWDart / 2)
            P0.Y = 0

            P1.X = FUDartPoint.X - (FWDart / 2)
            P1.Y = WDartLength - 2
            Call FindArcInt(P0, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)
            Call AddLineBP(P0, Int1)

            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y
            Call AddArcBP(Int1, dpP1, FSideWaist)

            dpP1.X = FArmDepth.X + 0.15
            dpP1.Y = 0.5
            ' dpP2 is set again to the same side hem corner for the side seam arc.
            dpP2.X = -FChest
            dpP2.Y = FinLength
            Call AddArcBP(FArmDepth, dpP1, dpP2)

            'Jacket New
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 2
            dpP1.Y = FSideWaist.Y + 1
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            Call DrawText(dpP0, LayerConstants.LAYER_FACING_FRONT)
            dpP0.X = ArmscyeTop.X + 0.25
            dpP0.Y = Depth
            gsPieceName = "Lining Front"
            Call DrawText(dpP0, LayerConstants.LAYER_USFRONT)

            If udtSetting.SeamAll > 0 Then _
               Call AddSeams(LayerConstants.LAYER_FACING_FRONT, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then _
              Call AddSeams(LayerConstants.LAYER_USFRONT, colUSFront, True)

            ' Only the lining layer is moved, by a fixed offset of 4 to the left.
            dpP0.X = -4
            dpP0.Y = 0
            Call SeparatePieces(LayerConstants.LAYER_USFRONT, dpP0)

            ' When the style is T1104-C, ClassicVestLiningBack uses DartWidth for the back dart,
            ' matching ChildrenClassicVestBack.
            ClassicVestLiningBack()

        Catch exp As Exception
            Dim currentMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, exp)
        End Try
    End Sub

End Module
