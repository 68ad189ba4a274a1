Imports DevExpress.XtraEditors
Imports System.Reflection

Module modBlousesPrincess

    ''' <summary>
    ''' Drafting state shared by all four routines. Each routine refills the measurements, dart
    ''' points and waist points it needs before drawing. The back shoulder length is taken from
    ''' gdFShLth, which only the front routines set.
    ''' </summary>
    Dim FWDart As Double
    Dim BWDart As Double
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim NeckPt As Point2d
    Dim BNeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    Dim FUDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim Depth As Double
    Dim FChest As Double
    Dim BChest As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FArmDepth As Point2d
    Dim BArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim UArmMid As Point2d
    Dim LArmMid As Point2d
    Dim HemAllowance As Double
    Dim ShoulderRight As Point2d
    Dim LegLength As Double


    '----------------------------------------------------------------------------------------
    '  Subroutine BlouseShoulderPrincessFront
    '  Main routine for generating princess panels from the front pattern.
    ' ---------------------------------------------------------------------------------------
    Friend Sub BlouseShoulderPrincessFront()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FWDart = GetFrontDartWidth(FWaist, FHip)

            ' Set the depth for the darts. Setting this between 2-3 inches will
            ' lead to a better shaped armhole. The dart end does not need to be
            ' 1 1/4 inch from the waist seam!
            Depth = udtMeas.Cb * 0.44

            ' Depth is 0.44 of Cb and sets the armhole depth level. For example, Cb 16 gives Depth
            ' 7.04, and with Cf 17 and Armdrop 1 the arm depth sits at Y 8.96.
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ' The dart legs sit at the waist line (Y 0), half the dart width on each side of the
            ' upper dart point. For example, FWDart 1.5 puts each leg 0.75 away.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0.0#
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0.0#

            ' Front neck
            DrawNecklineFront(0.0#, FrontFinLength, 0.0#, HemAllowance, 100, colUFront)

            ' Draw shoulder line
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Raise the shoulder point 0.25 only when a shoulder length is set.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' Kept so the back routines can make the back shoulder the same length as this front
            ' shoulder.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)

            ' Draw a perpendicular line, for the dart.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            ' The princess seam leaves the shoulder at half its length plus ShoulderDartPos from
            ' the neck. For example, a 5.0 shoulder with ShoulderDartPos 0.5 puts it 3.0 from the
            ' neck point.
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' The front piece (layer 100) runs from the neck to the seam point, curves to the dart
            ' point and goes down the right leg. The side front reuses the same arc with the left
            ' leg, so both seam edges are the same curve.
            AddLineBP(NeckPt, ShoulderRight)
            dpP1.X = FUDartPoint.X
            ' The arc's middle point sits 0.25 above the dart point, which gives the curve its
            ' bend.
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            ' Text
            dpP0.X = -2.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' -----------------------------------------------------------------
            ' Draw the side front, back and extension if necessary
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' The side front takes the rest of the shoulder, from the seam point out to the
            ' shoulder point.
            AddLineBP(ShoulderRight, ShoulderPt)

            ' From shoulder to velda neck dart
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ShoulderRight, dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, WaistLeftDart)

            ' Draw the inner line of the shoulder
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            dpP0.X = FSideWaist.X + 2.0#
            dpP0.Y = FrontFinLength + 4.0#
            dpP1.X = FSideWaist.X + 2.0#
            dpP1.Y = FArmDepth.Y
            DrawGrainline(dpP0, dpP1)

            ' Darts are only applicable for H3 Yoke + TS2 garments
            If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
                ' For WaistFit 3 with HemlineSweep 2, the side waist is collapsed onto the arm
                ' depth point. No side seam is drawn, and gdFSideseamLength becomes 0.
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            ' Get the length of the side of the bodice
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Sheath the Front waist.
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Draw the skirt/peplum panels
            If Not giGarmentType = 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' Seams
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The side front gets seams under the same rule as the front. Garment type 5 gets
            ' neither skirt panels nor seams.
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Text
            dpP0.X = FUDartPoint.X - 2.0#
            dpP0.Y = FArmDepth.Y - 1.0#
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Separate pieces.
            GetSeparatePiecesFrontOffset(dpP0)
            ' Only the side front is moved. The front stays where it was drafted.
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim currentMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(currentMethodName, ex)
        End Try
    End Sub

    '----------------------------------------------------------------------------------------
    '  Subroutine BlouseShoulderPrincessBack
    '  Main routine for generating princess panels from the back pattern.
    ' ---------------------------------------------------------------------------------------
    Friend Sub BlouseShoulderPrincessBack()

        ' Get the hip, chest and waist, needed to calculate the side waist and dart
        ' width
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        ' Unlike the front routines, there is no Try here, so an exception goes to the caller.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' Set the depth for the darts. Setting this between 2-3 inches will
        ' lead to a better shaped armhole. The dart end does not need to be
        ' 1 1/4 inch from the waist seam!
        Depth = udtMeas.Cb * 0.44

        ' The back is drafted from the far edge at -gdBodyWidth. For example, body width 20 and
        ' BChest 9.5 put the back arm depth at X -10.5.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        ' Back neck
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        ' Draw shoulder line
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The legs are mirrored from the front. Here the back piece takes the left leg and the
        ' side back takes the right.
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0.0#
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0.0#
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25
        ' The back shoulder is cut to the front shoulder length in gdFShLth, so a front routine
        ' must run first for the shoulder seams to match.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        LegLength = LINELENGTH(BNeckPt, ShoulderPt)

        ' Draw a perpendicular line, for the dart.
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
        Locate(BNeckPt, ShoulderPt, LegLength, ShoulderRight)
        AddLineBP(BNeckPt, ShoulderRight)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)

        ' Draw the shoulder line
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(ShoulderRight, ShoulderPt)

        ' From shoulder to velda neck dart
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ShoulderRight, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)

        ' Draw the inner line of the shoulder
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        ' The back grainline sits 2 to the left of the side waist, where the front one sits 2 to
        ' the right.
        dpP0.X = BSideWaist.X - 2.0#
        dpP0.Y = BArmDepth.Y
        dpP1.X = BSideWaist.X - 2.0#
        dpP1.Y = BackFinLength + 4.0#
        DrawGrainline(dpP0, dpP1)

        ' Darts are only applicable for H3 Yoke + TS2 garments
        If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        ' Sheath the back waist.
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        ' Draw the skirt/peplum panels
        If Not giGarmentType = 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' Text
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2.0#
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' Seams
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Separate pieces.
        GetSeparatePiecesBackOffset(dpP0)
        ' The side back is moved first and its X offset is saved. The back is then placed 3
        ' further left with Y reset to 0. For example, a side back offset of -12 puts the back at
        ' -15.
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3.0#
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    '----------------------------------------------------------------------------------------
    '  Subroutine BlouseArmscyePrincessFront
    '  Main routine for generating princess panels from the armscye pattern.
    ' ---------------------------------------------------------------------------------------
    Friend Sub BlouseArmscyePrincessFront()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FWDart = GetFrontDartWidth(FWaist, FHip)
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0.0#
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0.0#

            ' Front neck
            DrawNecklineFront(0.0#, FrontFinLength, 0.0#, HemAllowance, 100, colUFront)

            ' Draw shoulder line
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' In the armhole variant the shoulder is not split. The whole shoulder belongs to the
            ' front piece.
            AddLineBP(NeckPt, ShoulderPt)

            ' Draw the inner line of the shoulder
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' The upper armhole arc, from shoulder to ArmscyeTop, belongs to the front piece. Its
            ' length goes into gdFArmTop.
            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
            ' ArmscyeTop is marked here and again on the side front, so both pieces carry the
            ' matching mark.
            Call FilledRectangleMarking(ArmscyeTop)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            ' The princess seam starts at ArmscyeTop instead of the shoulder.
            AddArcBP(ArmscyeTop, dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            ' Text
            dpP0.X = -2.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' -----------------------------------------------------------------
            ' Draw the side front, back and extension if necessary
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + 0.25
            AddArcBP(ArmscyeTop, dpP1, FUDartPoint)
            AddLineBP(FUDartPoint, WaistLeftDart)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' The lower armhole arc belongs to the side front. The full armhole length is the sum
            ' of both arcs, for example 4.5 + 4.0 = 8.5.
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            Call FilledRectangleMarking(ArmscyeTop)

            dpP0.X = FSideWaist.X + 2.0#
            dpP0.Y = FrontFinLength + 4.0#
            dpP1.X = FSideWaist.X + 2.0#
            dpP1.Y = FArmDepth.Y
            DrawGrainline(dpP0, dpP1)

            ' Darts are only applicable for H3 Yoke + TS2 garments
            If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            ' Get the length of the side of the bodice
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Sheath the Front waist.
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' Draw the skirt/peplum panels
            If Not giGarmentType = 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            ' Seams
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Text
            dpP0.X = FArmDepth.X + 2.0#
            dpP0.Y = FArmDepth.Y - 1.0#
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Separate pieces.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim currentMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(currentMethodName, ex)
        End Try
    End Sub

    '----------------------------------------------------------------------------------------
    '  Subroutine BlouseArmscyePrincessBack
    '  Main routine for generating princess panels from the back pattern.
    ' ---------------------------------------------------------------------------------------
    Friend Sub BlouseArmscyePrincessBack()

        ' Get the hip, chest and waist, needed to calculate the side waist and dart
        ' width
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' Set the depth for the darts. Setting this between 2-3 inches will
        ' lead to a better shaped armhole. The dart end does not need to be
        ' 1 1/4 inch from the waist seam!
        Depth = udtMeas.Cb * 0.44

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        ' Back neck
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        ' Draw shoulder line
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0.0#
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0.0#
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)

        ' Draw the inner line of the shoulder
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
        ' The back uses circle marks at ArmscyeTop where the front uses rectangle marks.
        Call FilledCircleMarking(ArmscyeTop)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)

        ' Draw the side back
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' From shoulder to velda neck dart
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        ' As on the front, the total back armhole length is the top arc plus the bottom arc.
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        Call FilledCircleMarking(ArmscyeTop)

        dpP0.X = BSideWaist.X - 2.0#
        dpP0.Y = BArmDepth.Y
        dpP1.X = BSideWaist.X - 2.0#
        dpP1.Y = BackFinLength + 4.0#
        DrawGrainline(dpP0, dpP1)

        ' Darts are only applicable for H3 Yoke + TS2 garments
        If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        ' Sheath the back waist.
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        ' Draw the skirt/peplum panels
        If Not giGarmentType = 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' Text
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2.0#
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' Seams
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Separate pieces.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3.0#
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
