' Draws the front and back torso pattern for styles where each torso half is split into a center
' piece and a side piece by a seam. That seam runs from the shoulder, the armhole, the neckline or
' the center front down to the two legs of a waist dart. Each sub reads the measurements into the
' module fields and derives the armpit, side hem and dart-leg points. It then draws the neckline
' first so the neck and shoulder globals exist, and draws the center piece's seam leg on one layer
' and the side piece's on another. After that it adds grainline, optional side darts, labels and
' optional seam allowances, then moves the pieces apart. The fields below are scratch storage
' shared by all six subs and overwritten on every call. The front subs store the front shoulder
' length in gdFShLth, which ShoulderGoredBack reads, so that front has to be drawn before that
' back.
Imports DevExpress.DocumentServices.ServiceModel.DataContracts
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.TextEditController


Module modClassicGoredStyles

#Region "MEMBER VARIABLES"

    ''' <summary>
    ''' Copies of the neckline globals. ShoulderPt is then adjusted in place, so the globals
    ''' themselves keep the unadjusted shoulder point.
    ''' </summary>
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    ''' <summary>
    ''' Half the spread of the waist dart: each leg sits this far either side of the dart position,
    ''' so the two legs end 2 x dDartWidth apart.
    ''' </summary>
    Private dDartWidth As Double
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Reference height, computed identically in every sub as Cf - Cb/3 - 1; e.g. Cf 18 and Cb 15
    ''' give 18 - 5 - 1 = 12. The armpit Y is Depth less Armdrop.
    ''' </summary>
    Private Depth As Double
    Private FChest As Double
    Private BChest As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Armpit corners of the side seams. Front X runs negative from the center front at 0, while
    ''' back X is measured from -gdBodyWidth, so the back corner is -(gdBodyWidth - BChest).
    ''' </summary>
    Private FArmDepth As Point2d
    Private BArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private UArmMid As Point2d
    Private LArmMid As Point2d
    Private FinLength As Double
    Private HemAllowance As Double
    Private MidShlth As Point2d
    ''' <summary>
    ''' Dart leg ends on the Y = 0 line. The center piece ends on the leg nearer its own center line
    ''' (WaistRightDart on the front, WaistLeftDart on the back), and the side piece takes the other
    ''' leg.
    ''' </summary>
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    ''' <summary>
    ''' Scratch points for arc control points and seam breaks; every sub assigns them before reading
    ''' them.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    ''' <summary>
    ''' Distance from the neck point to the shoulder end of the seam in the shoulder styles.
    ''' </summary>
    Private LegLength As Double
#End Region

    ''' <summary>
    ''' Draws the front torso for the classic Shoulder Dart
    ''' circa July 2016
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ShoulderGoredFront()
        ' A failure in any drawing step is reported through GeneralError with this sub's name.
        ' Entities added before the failure stay in the drawing.
        Try

            '===================================================================
            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUFront)

            'must be here因this belongs in each piece
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' The same Depth formula appears in each sub, so the front and back armpit heights
            ' agree when both use the same measurements.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            ' Straight-line length from the armpit corner to the side hem, kept in a global for
            ' use beyond this sub.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            ' Example: with FTorsoDartPosition 4 and dDartWidth 0.5, the right leg ends at X =
            ' -3.5 and the left leg at X = -4.5. The right leg is therefore the one nearer the
            ' center front.
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            ' gdpFNeckPt and gdpFShldPt are read only after this call, so it must stay ahead of
            ' the shoulder steps.
            DrawNecklineFront(0, FinLength, 0, HemAllowance, LINEFRONT, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Only a positive ShoulderLength raises the shoulder end by 0.25 before the length
            ' adjustment.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            ' ShoulderPt is both the start point and the output here, and the ShoulderLength
            ' setting is passed negated as the distance.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' The final front shoulder length is kept globally because ShoulderGoredBack sizes its
            ' shoulder from it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between Depth and Cf, raised by FChestLevel; e.g. Cf 18 and Depth 12 give 3
            ' + 12 = 15 before the setting.
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel
            '=================================================================
            'now this part is crazy and yes requires the hound
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The seam meets the shoulder just past its midpoint; e.g. a 5-unit shoulder with
            ' ShoulderDartPos 0.5 gives 3 units from the neck.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
            ' The neck-side part of the shoulder belongs to the center front piece.
            AddLineBP(NeckPt, MidShlth)


            P0.X = WaistRightDart.X
            ' Third point for the arc, 0.25 above the leg end in Y, so the curve finishes on the
            ' right dart leg.
            P0.Y = WaistRightDart.Y + 0.25
            AddArcBP(MidShlth, P0, WaistRightDart)

            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            ' The label sits 3 units in from the center front and 2 above Depth.
            DrawStyleText(dpP0, LINEFRONT)
            '=================================================================
            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINESIDEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUSFront)


            'add the shoulder line from neck to shoulder then to  the armpit

            AddLineBP(MidShlth, ShoulderPt)
            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            ' Both seam legs start at MidShlth, so the two pieces meet at the shoulder and
            ' separate by the dart width at the waist.
            AddArcBP(MidShlth, P0, WaistLeftDart)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)
            'add the grainline along back folds
            dpP0.X = -FChest + 3
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 3
            dpP1.Y = Depth
            ' The grainline is placed 3 units in from the armpit X and runs from below the hem up
            ' to Depth.
            DrawGrainline(dpP0, dpP1)


            ' WaistFit 3 skips the side darts for every style in this module.
            If udtStyle.WaistFit = 3 Then
                'no darts
            Else
                DrawFrontSideDarts(FArmDepth, FSideHem)

            End If
            '==========================================
            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)

            'add the text for pattern name and piece name
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            ' The side piece label is offset from the armpit corner so it lands inside that piece.
            DrawText(dpP0, LINESIDEFRONT)

            ' Seam allowances are added only when SeamAll is positive and the garment type is not
            ' 5. Each layer gets its own allowance.
            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINEFRONT, colUFront, True)
            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINESIDEFRONT, colUSFront, True)
            ' GetSeparatePiecesFrontOffset fills dpP0, and only the side front layer is moved by
            ' it. The center front stays in place.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(LINESIDEFRONT, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub


    ''' <summary>
    ''' Back counterpart of ShoulderGoredFront, with no error handler, so an exception here
    ''' propagates to the caller. It relies on gdFShLth from a front sub drawn earlier.
    ''' </summary>
    Friend Sub ShoulderGoredBack()
#Region "BACK SIDE OF THE TORSO NOW"
        gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEBACK)
        gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUBack)

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        ' Example: gdBodyWidth 20 and BChest 9 put the back armpit corner at X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength
        DrawNecklineBack(FinLength, HemAllowance, LINEBACK, colUBack)
        ' Layer and colour are set again after the neckline call so the following entities land on
        ' LINEBACK.
        gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEBACK)
        gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUBack)

        dDartWidth = GetBackDartWidth(BWaist, BHip)


        ' Example: gdBodyWidth 20, position 4 and width 0.5 give the right leg at -15.5 and the
        ' left at -16.5. The left leg is then 3.5 from the center back at -20, the nearer of the
        ' two.
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        'Neckpoint

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Unlike the front, any nonzero ShoulderLength raises the back shoulder end, including a
        ' negative one.
        If Not udtSetting.ShoulderLength = 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25
        ' The back shoulder end is placed using the front shoulder length as the distance from
        ' NeckPt, so both shoulder seams match.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' Same midpoint-plus-offset rule as the front, taken from the front length so the seams
        ' meet at matching shoulder positions.
        LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos
        ' This uses the raw neckline globals rather than the adjusted ShoulderPt, so the 0.25
        ' raise does not bend the seam's start direction.
        Locate(gdpBNeckPt, gdpBShldPt, LegLength, MidShlth)
        AddLineBP(NeckPt, MidShlth)

        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        ' The center back piece takes the left leg, which is nearer the center back.
        AddArcBP(MidShlth, P0, WaistLeftDart)

        gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINESIDEBACK)
        gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUSBack)

        AddLineBP(MidShlth, ShoulderPt)
        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        ' The side back arc starts at the same MidShlth point and ends on the other leg.
        AddArcBP(MidShlth, P0, WaistRightDart)

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)

        If udtStyle.WaistFit = 3 Then
            'no darts

        Else
            DrawBackSideDarts(BArmDepth, BSideHem)

        End If


        ' Side darts come before this gored side outline, the same order as the front subs use.
        DrawGoredTorsoBack(BArmDepth)
        'add the grainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        ' Grainline 3 units outside the back armpit X, running down to 3 past the hem Y.
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, LINEBACK)
        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, LINESIDEBACK)
        If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINEBACK, colUBack, True)
        If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINESIDEBACK, colUSBack, True)


        ' The side back moves by the fetched offset and the back piece moves 4 further in X, e.g.
        ' an offset X of -30 puts them at -30 and -34. Both final X offsets are kept globally.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LINESIDEBACK, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        SeparatePieces(LINEBACK, dpP0)
        gdBackXOffset = dpP0.X

#End Region
    End Sub


    ''' <summary>
    ''' Front version where the seam starts on the armhole, so the shoulder and upper armhole stay
    ''' on the center piece.
    ''' </summary>
    Friend Sub ArmscyeGoredFront()
        Try

            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUFront)

            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DrawNecklineFront(0, FinLength, 0, HemAllowance, LINEFRONT, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' The front shoulder length is recorded here too, so any back drawn after this sub
            ' sees this length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'add the shoulder line for this piece
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            ' The upper armhole bend point sits 0.125 beyond and 0.75 below the shoulder end.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' Midway between the shoulder and armpit heights, shifted by FChestLevel and lowered
            ' by Armdrop; e.g. shoulder Y 16 and armpit Y 11 give 13.5 + FChestLevel - Armdrop.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop

            '==================================
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UArmMid, ArmscyeTop)
            '======================
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            ' P0 lies 2 units from ArmscyeTop toward the point half the chest width in, at Depth
            ' height. It steers the arc away from the armhole.
            Locate(ArmscyeTop, dpP0, 2, P0)
            ' The center front seam leg runs from the armhole break to the right dart leg.
            AddArcBP(ArmscyeTop, P0, WaistRightDart)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, LINEFRONT)
#Region "SIDE FRONT TORSO SIDE"
            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINESIDEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUSFront)

            ' Same start point and control point as the center leg, so both pieces share
            ' ArmscyeTop and split only toward the waist.
            AddArcBP(ArmscyeTop, P0, WaistLeftDart)


            ' The armhole below ArmscyeTop goes to the side front piece.
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)
            '=========================================
            'add the grainline along back folds
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            ' The grainline here is 2 units in from the armpit X instead of 3.
            DrawGrainline(dpP0, dpP1)

            ' note if sheering, there are no waist darts,no sides
            'Waist shaping is done with diagonal seam’

            If udtStyle.WaistFit = 3 Then
                'no darts
            Else
                DrawFrontSideDarts(FArmDepth, FSideHem)

            End If
            '==========================================


            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)
#End Region



            'add the text for pattern name and piece name
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, LINESIDEFRONT)

            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINEFRONT, colUFront, True)
            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINESIDEFRONT, colUSFront, True)
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(LINESIDEFRONT, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Armhole gored back. NeckPt is taken from the stored back neck point.
    ''' </summary>
    Friend Sub ArmscyeGoredBack()
#Region "BACK SIDE OF THE TORSO NOW"


        gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEBACK)
        gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUBack)

        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'here is where neck point is needed to be first

        DrawNecklineBack(FinLength, HemAllowance, LINEBACK, colUBack)

        '========================================

        gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEBACK)
        gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUBack)
        ' Depth is computed only after the neckline is drawn in this sub. Nothing before this line
        ' reads it.
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength


        dDartWidth = GetBackDartWidth(BWaist, BHip)


        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        'Neckpoint

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'add the shoulder line for this piece
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' Mirrors the front offsets in X because back X values grow toward the side seam from
        ' -gdBodyWidth.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ' Halfway between the shoulder and armpit heights plus BChestLevel. Unlike the front,
        ' Armdrop is not subtracted here.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)

        ' Drawn on LINEBACK, so the upper back armhole belongs to the center back piece.
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)


        dpP0.X = -(gdBodyWidth - (BChest / 2))
        dpP0.Y = Depth
        ' P0 is 2 units from ArmscyeTop toward half the back chest width at Depth height. The same
        ' P0 serves both seam legs.
        Locate(ArmscyeTop, dpP0, 2, P0)
        ' The center back leg ends on the left dart leg, the one nearer the center back.
        AddArcBP(ArmscyeTop, P0, WaistLeftDart)


#Region "SIDE BACK TORSO SIDE"
        gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINESIDEBACK)
        gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUSBack)

        dpP0.X = -(gdBodyWidth - (BChest / 2))
        dpP0.Y = Depth
        ' The side back leg shares ArmscyeTop and P0 with the center leg and ends on the right
        ' dart leg.
        AddArcBP(ArmscyeTop, P0, WaistRightDart)

        ' The armhole below ArmscyeTop goes to the side back piece.
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        '========================================
        ' note if sheering, there are no waist darts,no sides
        'Waist shaping is done with diagonal seam’

        If udtStyle.WaistFit = 3 Then
            'no darts
        Else
            DrawBackSideDarts(BArmDepth, BSideHem)

        End If


        '==========================================
        DrawGoredTorsoBack(BArmDepth)
        'add the grainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, LINEBACK)
        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, LINESIDEBACK)

        If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINEBACK, colUBack, True)
        If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINESIDEBACK, colUSBack, True)


        ' Same separation as ShoulderGoredBack: the side back is moved by the offset, and the back
        ' is moved a further 4 in X with Y at 0.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LINESIDEBACK, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        SeparatePieces(LINEBACK, dpP0)
        gdBackXOffset = dpP0.X

#End Region
#End Region
    End Sub

    ''' <summary>
    ''' Front version where the seam starts at gdpMidFNeckPt on the neckline, so the whole shoulder
    ''' and armhole belong to the side piece.
    ''' </summary>
    Friend Sub NecklineGoredFront()

        Try

            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUFront)

            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DrawNecklineFront(0, FinLength, 0, HemAllowance, LINEFRONT, colUFront)

            'draws the neckline have dart or not


            dpP0.X = WaistRightDart.X
            ' Aim point straight above the right dart leg, at the UFDartLength height.
            dpP0.Y = udtSetting.UFDartLength

            ' P0 is 3 units from the neckline start toward that aim point. It is computed even
            ' when the seam is straight.
            Locate(gdpMidFNeckPt, dpP0, 3, P0)

            ' With no front torso darts the seam legs are straight lines. Any other count gives
            ' arcs bent by P0.
            Select Case udtStyle.NumFTorsoDarts
                Case 0
                    'add line center to waist as this a design option
                    '3 piece has Pivot point instead
                    AddLineBP(gdpMidFNeckPt, WaistRightDart)

                Case Else
                    'neckline dart(s)
                    AddArcBP(gdpMidFNeckPt, P0, WaistRightDart)

            End Select

            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, LINEFRONT)
#Region "SIDE TORSO FRONT"
            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINESIDEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUSFront)
            ' The neck and shoulder are prepared only here, on the side layer, because this style
            ' puts them on the side piece.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Select Case udtStyle.NumFTorsoDarts
                Case 0
                    'add line center to waist as this a design option
                    '3 piece has Pivot point instead
                    AddLineBP(gdpMidFNeckPt, WaistLeftDart)

                Case Else
                    ' The side leg shares the neckline start and P0 with the center leg and ends
                    ' on the farther dart leg.
                    AddArcBP(gdpMidFNeckPt, P0, WaistLeftDart)

            End Select
            ' Drawn while LINESIDEFRONT is active, so the shoulder belongs to the side front
            ' piece.
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            'add the grainline along back folds
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            ' note if sheering, there are no waist darts,no sides
            'Waist shaping is done with diagonal seam’

            If udtStyle.WaistFit = 3 Then
                'no darts
            Else
                DrawFrontSideDarts(FArmDepth, FSideHem)

            End If
            '==========================================
            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)

            'add the text for pattern name and piece name
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, LINESIDEFRONT)
#End Region


            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINEFRONT, colUFront, True)
            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINESIDEFRONT, colUSFront, True)
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(LINESIDEFRONT, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Front version where the seam starts at gdpMidFCenterPt. It follows a straight segment, a
    ''' short arc and a straight drop to the dart legs.
    ''' </summary>
    Friend Sub CenterGoredFront()

        Try

            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUFront)

            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DrawNecklineFront(0, FinLength, 0, HemAllowance, LINEFRONT, colUFront)

            'find a point directly
            dpP0.X = WaistRightDart.X
            ' The point level with gdpMidFCenterPt, directly above the right dart leg.
            dpP0.Y = gdpMidFCenterPt.Y

            ' P0 is halfway across from the center point to the dart column; e.g. a center point
            ' at (-1, 16) and a leg X of -3.5 give P0 = (-2.25, 16).
            LocateMid(dpP0, gdpMidFCenterPt, P0)

            dpP0.X = WaistRightDart.X - dDartWidth
            dpP0.Y = Depth
            dpP1.X = WaistRightDart.X
            dpP1.Y = gdpMidFCenterPt.Y
            ' P1 is halfway between (leg X - dDartWidth, Depth) and (leg X, center Y); continuing
            ' the example with Depth 12 and width 0.5, it is the midpoint of (-4, 12) and (-3.5,
            ' 16), which is (-3.75, 14).
            LocateMid(dpP0, dpP1, P1)

            'add line center to waist as this a design option
            '3 piece has Pivot point instead
            AddLineBP(gdpMidFCenterPt, P0)
            ' The arc from P0 to P1 uses a control point 0.25 above P1 in Y.
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            AddArcBP(P0, dpP0, P1)

            ' Below P1 the center piece runs straight to the right dart leg.
            AddLineBP(WaistRightDart, P1)

            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, LINEFRONT)
#Region "SIDE TORSO FRONT"
            gActiveCAD.SetLayer(CAD_ACTIVE_MAIN, LINESIDEFRONT)
            gActiveCAD.SetColor(CAD_ACTIVE_MAIN, colUSFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            ' The shoulder and whole armhole are drawn on the side layer, because this seam leaves
            ' the center piece no armhole.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            ' The upper segment and arc are added again on the side layer so both pieces carry the
            ' shared seam down to P1.
            AddLineBP(gdpMidFCenterPt, P0)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            AddArcBP(P0, dpP0, P1)

            ' Below P1 the side piece runs to the left dart leg, opening the dart width between
            ' the pieces.
            AddLineBP(WaistLeftDart, P1)


            'add the grainline along back folds
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            ' note if sheering, there are no waist darts,no sides
            'Waist shaping is done with diagonal seam’

            If udtStyle.WaistFit = 3 Then
                'no darts
            Else
                DrawFrontSideDarts(FArmDepth, FSideHem)

            End If
            '==========================================
            DrawGoredTorsoFront(FArmDepth, ArmscyeTop)

            'add the text for pattern name and piece name
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, LINESIDEFRONT)
#End Region


            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINEFRONT, colUFront, True)
            If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then AddSeams(LINESIDEFRONT, colUSFront, True)
            ' Only the side front layer is moved apart. The center front stays where it was drawn.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(LINESIDEFRONT, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub
End Module
