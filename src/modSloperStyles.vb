' Drafts the base garment slopers from the body measurements in udtMeas and the fit settings in
' udtShell, udtSetting and udtStyle, and draws them into gActiveCAD on layers 195 to 199: a bodice
' front and back, a sleeve, skirt and pant fronts and backs with waist darts, and a leotard front
' and back. The Private fields are shared scratch state, so each routine reads values left by
' whichever routine ran before it. GetSloperArmDrop measures the front and back armholes
' repeatedly while lowering the front armhole, then draws the sheath front and back. SleeveSloper
' afterwards reads the armhole lengths and gdSloperCapIncrement they leave. Each back routine
' reuses lengths taken from its front, which is why SkirtSloperFront, PantsSloperFront and
' SloperLeotardFront end by calling their back routine.
Option Strict Off
Option Explicit On

Module modSloperStyles

    ''' <summary>
    ''' Shared scratch values. Most are overwritten by several routines, and some carry a result
    ''' from one routine to the next: dSloperFShlth and dSloperFSideseamLength go from the front
    ''' bodice to the back, and dPantSsLength from PantsSloperFront to PantsSloperBack. Front pieces
    ''' lie at negative X with the center front at X = 0. Back pieces are measured from the center
    ''' back at -gdSloperBodyWidth or -gdBodyWidth. Y is 0 on the bodice waist line and on the skirt
    ''' and pant hem line.
    ''' </summary>
    Private dSloperFShlth As Double, BWDart As Double, SideBottomLength As Double, dPantSsLength As Double, WaistLen1 As Double
    Private WaistLen2 As Double, WaistLen3 As Double, WaistLen4 As Double, dSloperFSideseamLength As Double, dFSlope As Double
    Private dBSlope As Double, ArmscyeTop As Point2d, FMidCrotch As Point2d, BMidCrotch As Point2d, FMidHip As Point2d
    Private BMidHip As Point2d, FSideHip As Point2d, BSideHip As Point2d, CfWaistPt As Point2d, BSideWaist As Point2d
    Private FWaistLenBefore As Double, BWaistLenBefore As Double, FUDartPoint As Point2d, SideLength As Double
    Private BArmDepth As Point2d, NewBShldArm As Point2d, UarmMid As Point2d, LArmMid As Point2d, SloperLeftDt As Point2d
    Private SloperRightDt As Point2d, SloperBShoulderDtPt As Point2d, BWaistLen As Double, BCrotchPt As Point2d, CbDartPt As Point2d
    Private CbAtNeck As Double, CfAtNeck As Double, MidDart2 As Point2d, MidDart3 As Point2d, CenterWaist As Point2d
    Private RDartLen As Double, LDartLen As Double, SloperFShoulderPt As Point2d, FCrotchPt As Point2d, Ss As Point2d
    Private Inseam As Point2d, LegLength As Double, P0 As Point2d, P1 As Point2d, P2 As Point2d, SideDartCenter As Point2d
    Private SideDartPt As Point2d, SideTop As Point2d, SideBottom As Point2d, WaistRightDart As Point2d, WaistLeftDart As Point2d
    Private Cb As Double, Fb As Double, Bsw As Double, Neck As Double, BWaist As Double, BShHt As Double, BShLth As Double
    Private SloperBShoulderPt As Point2d, MidShlth As Point2d, DartLength As Double, FSideWaist As Point2d, Distance As Double
    Private dAngle As Double, FHip As Double, BHip As Double, BChest As Double, ChestDiff As Double, SloperBNeckPt As Point2d
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, ArmShelf As Double, FShHt As Double, FChest As Double, Cwd As Double
    Private Ff As Double, FSw As Double, Depth As Double, Chest As Double, FWaist As Double, RiseA As Double, RiseB As Double
    Private FShRise As Double, FWaistLen As Double, BustAdj As Double, SloperFNeckPt As Point2d, FArmDepth As Point2d
    ''' <summary>
    ''' gdSloperCapIncrement is zeroed by GetSloperArmDrop and grows by 0.01 on each
    ''' CalcSloperDropArmhole call. SleeveSloper subtracts it from 0.7 to get the cap fit. SDart is
    ''' how far each side waist is set in from the hip line.
    ''' </summary>
    Private SloperFShLth As Double, gdSloperCapIncrement As Double, SloperArmDrop As Double, CbWaistPt As Point2d, SDart As Double
    Private FCwd As Double, BCwd As Double, Sideseam As Double, CFront As Double, CBack As Double, Crotch As Double
    Private FGrain As Double, BGrain As Double, FHem As Double, BHem As Double, FCrotchExt As Double, BCrotchExt As Double
    Private MidDart1 As Point2d, RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d, RDart2 As Point2d, LDart2 As Point2d
    ''' <summary>
    ''' FDart and BDart hold the width of one front and one back waist dart. The dimension routines
    ''' recompute them on every call, and the dart drawing routines read them straight after.
    ''' </summary>
    Private DartPt2 As Point2d, RDart3 As Point2d, LDart3 As Point2d, DartPt3 As Point2d, FDart As Double, BDart As Double
    '------------------------------------------------------added 11/28/05
    Friend Sub GetSloperArmDrop()
        ' Must run before SleeveSloper, which reads the armhole lengths and gdSloperCapIncrement
        ' this routine leaves. Both counters are reset first, so a second call starts from the
        ' same base. ArmDrop begins at the user's ArmDropSetting and is written into udtShell, so
        ' it keeps its final value after this call.
        SloperArmDrop = 0
        gdSloperCapIncrement = 0
        ' BodiceSloperFrontArmhole does not read udtShell.ArmDrop itself. The value reaches the
        ' armhole through CalcSloperSheathSideBustDart, which passes it to Locate when it places
        ' FArmDepth. Each increase therefore changes FArmDepth and the measured front armhole
        ' length.
        udtShell.ArmDrop = SloperArmDrop + udtShell.ArmDropSetting
        ' get the increment to the front armhole height that still optomizes
        ' the front sleeve cap width
        BodiceSloperFrontArmhole()
        Dim SloperDropArmHole As Boolean
        CalcSloperDropArmhole(SloperDropArmHole)
        ' Each pass drops the front armhole a further 0.125 and re-runs both armhole passes.
        ' CalcSloperDropArmhole also adds 0.01 to gdSloperCapIncrement on every call, so each pass
        ' lowers the cap as well. The loop stops once the predicted sleeve width reaches the bicep
        ' plus 0.75, or once ArmDrop passes 4.
        Do While SloperDropArmHole = True And udtShell.ArmDrop <= 4
            ' With ArmDropSetting 0 the step can be added at most 33 times, ending at 4.125.
            ' CalcSloperDropArmhole then runs at most 34 times, so gdSloperCapIncrement can reach
            ' 0.34, which leaves SleeveSloper a cap fit of 0.36.
            udtShell.ArmDrop = udtShell.ArmDrop + 0.125
            SloperArmDrop = udtShell.ArmDrop
            BodiceSloperFrontArmhole()
            CalcSloperDropArmhole(SloperDropArmHole)
        Loop
        ' The sheath pieces are drawn only after the loop settles. SheathSloperFront must come
        ' first, because SheathSloperBack reuses its shoulder length dSloperFShlth, its side seam
        ' length dSloperFSideseamLength and its BustAdj.
        SheathSloperFront()
        SheathSloperBack()
    End Sub

    ''' <summary>
    ''' Predicts the sleeve width that the current gdSloperBArmLength and gdSloperFArmLength would
    ''' give, and sets the flag when that width is still below the bicep plus 0.75. Its side effect
    ''' matters to the caller: every call that reaches the end of the Try adds 0.01 to
    ''' gdSloperCapIncrement, whatever the outcome.
    ''' </summary>
    Friend Sub CalcSloperDropArmhole(ByRef SloperDropArmHole As Boolean)
        Try
            Dim x As Double, y As Double, Armhole As Double, Armsize As Double, Diff As Double, CapDiff As Double, FullArm As Double
            Dim Capsize As Double
            ' Each armhole length gets 0.15 of allowance for this prediction only. SleeveSloper
            ' later uses the raw lengths.
            x = (gdSloperBArmLength + 0.15)
            y = (gdSloperFArmLength + 0.15)
            ' The step added to gdSloperCapIncrement at the end of this call is taken off as well,
            ' so Capsize is the CapFit that SleeveSloper uses when this is the last call.
            Capsize = (0.7 - gdSloperCapIncrement)
            Capsize = Capsize - 0.01
            ' Cap height is the mean armhole length times Capsize, as in SleeveSloper. Example:
            ' back 8.85 and front 7.85 give x = 9 and y = 8, and at 0.7 the cap height is 5.95.
            Armhole = (x + y) / 2 * Capsize
            ' These are the horizontal run of each cap side, by Pythagoras. For 9, 8 and 5.95 they
            ' are 6.75 and 5.35, so FullArm is 12.10. If the cap height exceeds the shorter side,
            ' Math.Sqrt returns NaN and no exception is raised. CapDiff is then NaN, the
            ' comparison below is False, and the loop stops.
            Armsize = Math.Sqrt((x ^ 2) - (Armhole ^ 2))
            Diff = Math.Sqrt((y ^ 2) - (Armhole ^ 2))
            FullArm = (Armsize + Diff)
            ' When the hem is at least as wide as FullArm, the reduction below is always 2 / 5 =
            ' 0.4. Otherwise it grows with how far FullArm exceeds the hem.
            If FullArm > udtSetting.SleeveHemCir Then
                CapDiff = udtSetting.SleeveHemCir
            Else
                CapDiff = FullArm - 2.0#
            End If
            ' The width is pulled back by a fifth of its excess over the hem, or over FullArm - 2
            ' when the hem is wider. Example: FullArm 12.10 and hem 10 give 12.10 - 2.10 / 5 =
            ' 11.68. With a bicep of 11 that is under 11.75, so the armhole is dropped again.
            CapDiff = FullArm - (FullArm - CapDiff) / 5
            gdSloperCapIncrement = gdSloperCapIncrement + 0.01
            If CapDiff < udtMeas.Bicep + 0.75 Then
                SloperDropArmHole = True
            Else
                SloperDropArmHole = False
            End If
        Catch ex As Exception
            ' An exception is reported through GeneralError and leaves SloperDropArmHole as it
            ' was. If the flag was True, the caller's loop goes on until ArmDrop passes 4, and the
            ' 0.01 step is not added for that call.
            Dim ExText As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExText, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Measures the front armhole without adding any geometry, leaving gdSloperFArmTop,
    ''' gdSloperFArmBot, gdSloperFArmLength and dSloperFSideseamLength. It then measures the back by
    ''' calling BodiceSloperBackArmhole. The armhole is two arcs, from the shoulder point to
    ''' ArmscyeTop and from ArmscyeTop to FArmDepth, each bent through a helper point.
    ''' </summary>
    Friend Sub BodiceSloperFrontArmhole()
        ' BustAdj is cleared so BustCupAdjustment starts from zero when BodyType is 0. With any
        ' other body type, the bust lift stays 0 throughout this pass.
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj) ' added 3/15,12, 10/28/15
        Ff = udtMeas.Cf + 2.75 + udtShell.FNeckPoint   ' front neck to shoulder length
        FSw = udtMeas.FWidth / 2.0#
        Chest = FSw - 0.25 + udtShell.FChestWidth
        Depth = udtMeas.Cf / 3 * 2
        ' Shoulder height comes from Pythagoras, with the FSlope measurement as hypotenuse and
        ' half the front width as the run. FSlope 17 and FSw 8 give 15. FSlope below FSw makes
        ' Math.Sqrt return NaN.
        FShHt = Math.Sqrt((udtMeas.FSlope ^ 2) - (FSw ^ 2))
        ' RiseA is how far the neck level Ff sits above the shoulder height. FShRise is FSw less
        ' the run of a shoulder line of length ShLth with that rise: FSw 8, ShLth 5 and RiseA 3
        ' give 8 - 4 = 4.
        RiseA = (Ff - FShHt)
        RiseB = ((udtMeas.ShLth ^ 2) - (RiseA ^ 2))
        FShRise = FSw - Math.Sqrt((RiseB))
        ' BChest is a quarter of underbust plus 4 plus ease. ChestDiff, never negative, is how far
        ' the full chest quarter exceeds BChest, and it is added again to the front, so FChest
        ' ends twice ChestDiff above BChest. UnderBust 32, ChestCir 38 and ease 2 give BChest 9.5,
        ' ChestDiff 0.5 and FChest 10.5.
        BChest = (udtMeas.UnderBust + 4.0# + udtShell.ChestEase) / 4.0#
        ChestDiff = ((udtMeas.ChestCir + udtShell.ChestEase) / 4) - BChest
        If ChestDiff < 0 Then ChestDiff = 0
        FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0# + ChestDiff     ' front chest
        ' SideArmPoint moves chest width from back to front. It is added to FChest here and taken
        ' off BChest in the back routines, so the total stays the same.
        FChest = FChest + udtShell.SideArmPoint     ' added 11/28/05
        ' shelf, adjust as needed
        ArmShelf = Math.Abs((FChest - Chest) * 0.15)
        ' The shelf is 15% of the gap between the chest at the side seam and the chest width
        ' across the armhole, with a floor of 0.25. FChest 10.5 and Chest 6.75 give 0.5625.
        ' ArmShelf sets how far LArmMid sits in from FArmDepth.
        If ArmShelf < 0.25 Then
            ArmShelf = 0.25
        End If
        ' Fills FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter and
        ' SideDartPt. It also rewrites the shared FChest, FHip, BWaist, BHip, Chest, ChestDiff and
        ' ArmShelf, so the lines below and BodiceSloperBackArmhole use those refreshed values.
        CalcSloperSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        ' Only FArmDepth's X is reset to the chest side. Its Y, which the callee has already
        ' passed through Locate with udtShell.ArmDrop, is kept and lifted by twice BustAdj.
        FArmDepth.X = -FChest
        FArmDepth.Y = FArmDepth.Y + BustAdj * 2    ' added 3/15,12, 10/28/15
        '-----------------------------------------------------------
        SloperFShoulderPt.X = -FSw
        SloperFShoulderPt.Y = FShHt + BustAdj * 2    ' added 3/15,12, 10/28/15
        ' first arm point
        UarmMid.X = SloperFShoulderPt.X + 0.125
        ' UarmMid sits 0.125 toward the center front and 0.75 below the shoulder point, and bends
        ' the upper arc. ArmscyeTop sits 0.375 toward the center front from the shoulder point,
        ' less FChestWidth.
        UarmMid.Y = SloperFShoulderPt.Y - 0.75
        ' find armscye top
        ArmscyeTop.X = UarmMid.X + 0.25 - udtShell.FChestWidth
        ' chest level increase adds small amount to armscye size from neck side
        ArmscyeTop.Y = (SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2) + udtShell.FChestLevel
        ' second arm point
        LArmMid.X = FArmDepth.X + ArmShelf
        ' LArmMid is level with FArmDepth and ArmShelf toward the center front, which gives the
        ' lower arc a flat run at the underarm.
        LArmMid.Y = FArmDepth.Y

        ' These lengths feed CalcSloperDropArmhole. SheathSloperFront later measures them again on
        ' the points it draws.
        gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
        gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot

        '-----------------------------------------------------------
        LegLength = LINELENGTH(FArmDepth, SideTop)
        ' This is the same sum as the darted branch of SheathSloperFront: arm depth to the top of
        ' the side dart, plus the bottom of the dart to the side waist, leaving out the dart
        ' opening. BodiceSloperBackArmhole passes it on to size the back side seam.
        dSloperFSideseamLength = LegLength + LINELENGTH(SideBottom, FSideWaist)
        BodiceSloperBackArmhole()
    End Sub
    ''' <summary>
    ''' Measures the back armhole into gdSloperBArmTop, gdSloperBArmBot and gdSloperBArmLength
    ''' without adding geometry. It relies on BodiceSloperFrontArmhole having just set
    ''' dSloperFSideseamLength, BHip, BWaist and ArmscyeTop.
    ''' </summary>
    Friend Sub BodiceSloperBackArmhole()

        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)

        Depth = udtMeas.Cf / 3 * 2

        Dim ArmDepth As Double
        ' roughly the same as front red line 2.5 from neckpoint
        ' this value is used to calculate the armdepth after
        ' the side waist corner has been calculated
        ArmDepth = Depth + 1 - udtMeas.Cb / 2
        Cwd = udtShell.BTorsoDartPosition

        ' GetBackDartWidth receives BWaist and BHip as the front pass left them. BWaist is
        ' recomputed below from the same formula, and BHip is not recomputed in this routine at
        ' all.
        BWDart = GetBackDartWidth(BWaist, BHip)

        '* 11/08/09
        BChest = (udtMeas.UnderBust + 4.0# + udtShell.ChestEase) / 4.0#
        ChestDiff = ((udtMeas.ChestCir + udtShell.ChestEase) / 4) - BChest
        If ChestDiff < 0 Then ChestDiff = 0
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4

        ' Both branches amount to BChest - SideArmPoint, the mirror of the front's FChest +
        ' SideArmPoint. With SideArmPoint 0.25, 0.25 moves from back to front.
        If udtShell.SideArmPoint > 0 Then
            BChest = BChest - udtShell.SideArmPoint
        ElseIf udtShell.SideArmPoint < 0 Then
            BChest = BChest + Math.Abs(udtShell.SideArmPoint)
        End If

        Cb = udtMeas.Cb
        Fb = Cb + 1.0# + udtShell.BNeckPoint
        Bsw = udtMeas.BWidth / 2.0#
        Neck = ((udtMeas.NeckCir + 1.0#) / 2.0# - 1.0#) / 2.0#
        ' Back shoulder height comes from Pythagoras, with BSlope over half the back width. BSlope
        ' must be at least Bsw for a real result.
        BShHt = Math.Sqrt(udtMeas.BSlope ^ 2 - (Bsw) ^ 2)
        ' A back point at distance d from the center back gets X = -(gdSloperBodyWidth - d). The
        ' shoulder therefore sits Bsw from the center back, and the arm depth sits BChest from it.
        SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt

        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        ' CalcSloperBackArmDepth below resets only this Y. It re-places BArmDepth from the waist
        ' corner using the front side seam length, then restores X to BChest from the center back.
        ' ArmscyeTop still holds the front armhole's top when it is passed in, and it is replaced
        ' by the back one just after.
        BArmDepth.Y = Depth
        ' override 3/26/11, the waist length was off by 2.5"
        BSideWaist.X = -(gdSloperBodyWidth - (BHip - 0.75))
        ' The side waist sits 0.75 in from the hip quarter BHip on the waist line, and the side
        ' hip sits HipDepth below it.
        BSideWaist.Y = 0
        ' 3/26/11
        BSideHip.X = -(gdSloperBodyWidth - BHip)
        BSideHip.Y = -udtShell.HipDepth
        ' recalculates new waistlen sizes
        CalcSloperBackArmDepth(dSloperFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        ' first armhole point
        UarmMid.X = SloperBShoulderPt.X - 0.125
        ' UarmMid and ArmscyeTop mirror the front construction but move toward the center back.
        ' BChestWidth and BChestLevel take the place of the front settings.
        UarmMid.Y = SloperBShoulderPt.Y - 0.75
        ' find armscye top
        ArmscyeTop.X = UarmMid.X - 0.25 + udtShell.BChestWidth
        ArmscyeTop.Y = (SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2) + udtShell.BChestLevel
        ' second arm point
        LArmMid.X = ArmscyeTop.X
        ' Unlike the front measuring pass, LArmMid sits 0.25 straight below ArmscyeTop, with no
        ' ArmShelf offset.
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' These back lengths feed the next CalcSloperDropArmhole check.
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot

    End Sub
    ''' <summary>
    ''' Draws the front bodice on layer 195: the center front line, neck curve, shoulder, two
    ''' armhole arcs and side seam, then the hip curve, hip line and waist line. The shoulder and
    ''' neck points are recomputed from Cf rather than from FSlope. It leaves dSloperFShlth,
    ''' dSloperFSideseamLength, BustAdj and the front armhole lengths for SheathSloperBack and
    ''' SleeveSloper.
    ''' </summary>
    Friend Sub SheathSloperFront()
        Try
            gActiveCAD.SetLayer(-1, 195)
            gActiveCAD.SetColor(-1, colSloper)
            ' udtShell.FDarts becomes exactly 0 or 1, so the side seam Select below always matches
            ' one of its cases. SloperBustCupAdjustment, called next, reads it.
            If udtStyle.FDarts > 0 Then udtShell.FDarts = 1 Else udtShell.FDarts = 0
            SloperBustCupAdjustment(BustAdj)
            ' used to increase the height of the HiLo skirt if desired
            If udtShell.FinLength = 0 Then
                ' The default is stored in udtShell, so later routines also see KneeDepth as
                ' FinLength.
                udtShell.FinLength = udtShell.KneeDepth
            End If

            ' The shoulder slope here is Cf + 3 rather than the FSlope measurement used by the
            ' measuring pass. Cf 14 gives 17, and with FSw 8 the height is 15 before
            ' FShoulderPoint and ShoulderHeight are added.
            dFSlope = udtMeas.Cf + 3
            Depth = udtMeas.Cf / 3 * 2

            ' NeckCir 14 gives (7.5 - 1) / 2 = 3.25.
            Neck = ((udtMeas.NeckCir + 1.0#) / 2.0# - 1.0#) / 2.0# ' half the neck width
            FSw = udtMeas.FWidth / 2.0#
            FShHt = Math.Sqrt((dFSlope ^ 2) - (FSw ^ 2)) + udtShell.FShoulderPoint + udtShell.ShoulderHeight
            Ff = udtMeas.Cf + 2.75 + udtShell.FNeckPoint

            SloperFNeckPt.X = -Neck
            SloperFNeckPt.Y = Ff + gdDesignEase / 2
            SloperFShoulderPt.X = -FSw
            SloperFShoulderPt.Y = FShHt
            ' Locate re-places the neck point relative to the shoulder point by
            ' udtShell.NeckWidth, and the result overwrites SloperFNeckPt.
            Locate(SloperFNeckPt, SloperFShoulderPt, udtShell.NeckWidth, SloperFNeckPt)
            ' start moving points according to Plus data
            SloperFNeckPt.Y = SloperFNeckPt.Y + BustAdj * 2    ' added 3/15,12, 10/28/15
            SloperFShoulderPt.Y = SloperFShoulderPt.Y + BustAdj * 2    ' added 3/15,12, 10/28/15
            ' adds shoulder length if needed
            'Small contour at shoulder, line about 3/16" longer for bust adjustment
            If Not udtShell.ShoulderLength = 0 Then
                ' Any non-zero ShoulderLength changes the shoulder line through Locate with the
                ' negated value. Only a positive value also lifts the shoulder point by 0.25
                ' first.
                If udtShell.ShoulderLength > 0 Then
                    SloperFShoulderPt.Y = SloperFShoulderPt.Y + 0.25
                End If
                ' moves shoulder point out for increase shoulder lenght
                Locate(SloperFShoulderPt, SloperFNeckPt, -udtShell.ShoulderLength, SloperFShoulderPt)
            End If
            ' dSloperFShlth is taken after the bust lift and any shoulder length change.
            ' SheathSloperBack uses it to re-place the back shoulder point.
            dSloperFShlth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)
            ' ChestDiff here is the value left by the last CalcSloperSheathSideBustDart run in the
            ' armhole passes. The call below recomputes it from the same measurements.
            FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0# + ChestDiff
            FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
            FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
            FChest = FChest + udtShell.SideArmPoint     ' added 11/28/05
            ' SideHipPoint moves hip width to the front. FSideHip below is placed from this FHip
            ' before the next call replaces FHip with the plain quarter hip.
            FHip = FHip + udtShell.SideHipPoint ' added 11/28/05

            FSideHip.X = -FHip
            FSideHip.Y = -udtShell.HipDepth

            ' Reruns the side bust dart with the final udtShell.ArmDrop, which refreshes
            ' FArmDepth, SideTop, SideBottom and SideDartPt. The FSideWaist it returns is then
            ' replaced by GetSloperFrontSideWaist.
            CalcSloperSheathSideBustDart(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Puts the side waist on the waist line at -FWaist, using the quarter waist with ease
            ' computed above.
            GetSloperFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2    ' added 3/15,12, 10/28/15
            ' first arm point
            UarmMid.X = SloperFShoulderPt.X + 0.125
            UarmMid.Y = SloperFShoulderPt.Y - 0.75
            ' find armscye top
            ArmscyeTop.X = UarmMid.X + 0.25 - udtShell.FChestWidth
            ' Unlike the measuring pass, the drawn ArmscyeTop is also lowered by ArmDropSetting.
            ArmscyeTop.Y = (SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2) + udtShell.FChestLevel - udtShell.ArmDropSetting
            ' second arm point
            LArmMid.X = ArmscyeTop.X
            ' The drawn lower arc bends through a point 0.25 below ArmscyeTop, not the ArmShelf
            ' point the measuring pass used. The lengths recorded below are the ones SleeveSloper
            ' fits the cap to.
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' start drawing front neck lines, left side first
            CfAtNeck = udtMeas.Cf - udtShell.FNeckDepth + BustAdj * 2    ' added 3/15,12, 10/28/15
            ' CfAtNeck is the center front height at the neckline: Cf less the neck depth, lifted
            ' by the bust adjustment like the other neck points.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = CfAtNeck
            AddLineBP(dpP0, dpP1)
            ' new neck point, do arc between cf to new neck point
            dpP0.X = 0
            dpP0.Y = CfAtNeck
            ' As in the other AddArcBP calls here, the middle point is a helper set a short
            ' distance from an end point. This one is 0.25 toward the side at the center front
            ' neck height.
            dpP1.X = -0.25
            dpP1.Y = CfAtNeck
            AddArcBP(dpP0, dpP1, SloperFNeckPt)
            ' add shoulder line from left neckpoint to shoulder point
            AddLineBP(SloperFNeckPt, SloperFShoulderPt)
            ' SloperFShLth repeats the shoulder length for SloperBackShoulderDarts, which compares
            ' the back shoulder with it.
            SloperFShLth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)
            ' now do the shoulder seam to arm dept
            AddArcBP(SloperFShoulderPt, UarmMid, ArmscyeTop)
            ' These lengths overwrite those from the measuring passes and are the ones
            ' SleeveSloper reads.
            gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot

            ' end of drawing front neck line
            Select Case udtShell.FDarts
                ' FDarts 0 draws a plain side seam from arm depth to side waist. FDarts 1 draws
                ' the seam above the dart, both dart legs to SideDartPt and the seam below the
                ' dart, and the recorded side seam length leaves out the dart opening.
                Case 0
                    AddLineBP(FArmDepth, FSideWaist)
                    dSloperFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case 1
                    AddLineBP(FArmDepth, SideTop)
                    LegLength = LINELENGTH(FArmDepth, SideTop)
                    AddLineBP(SideDartPt, SideTop)
                    AddLineBP(SideDartPt, SideBottom)
                    AddLineBP(SideBottom, FSideWaist)
                    dSloperFSideseamLength = LegLength + LINELENGTH(SideBottom, FSideWaist)
            End Select
            ' section of skirt below hip
            Select Case giGarmentType
                ' Every garment type draws the same three segments here. They are the center front
                ' from the waist down to hip depth, the side curve from waist to hip through a
                ' point 0.25 above FSideHip, and the hip line back to the center front.
                Case 3, 5
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(FSideHip, dpP1)
                Case Else
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    AddLineBP(FSideHip, dpP1)
            End Select
            CfWaistPt.X = 0
            CfWaistPt.Y = 0

            AddLineBP(CfWaistPt, FSideWaist)
            ' Garment type 7 adds a side line from the hip down to -FinLength and a marked line
            ' across the body at that height. FinLength is measured down from the waist.
            Select Case giGarmentType
                Case 7
                    dpP1.X = FSideHip.X
                    dpP1.Y = -udtShell.FinLength
                    AddLineBP(FSideHip, dpP1)
                    'marked line
                    dpP0.X = FSideHip.X
                    dpP0.Y = -udtShell.FinLength
                    dpP1.X = 0
                    dpP1.Y = -udtShell.FinLength
                    AddLineBP(dpP0, dpP1)
            End Select

        Catch ex As Exception
            ' The error is reported through GeneralError with this method's name, and the routine
            ' ends there.
            Dim ExText As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExText, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back bodice on layer 196 and finally shifts it with SeparatePieces. It depends on
    ''' SheathSloperFront having just run, since it reuses the front shoulder length dSloperFShlth,
    ''' the front side seam length dSloperFSideseamLength and the front BustAdj.
    ''' </summary>
    Friend Sub SheathSloperBack()
        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)

        If udtShell.FinLength = 0 Then
            udtShell.FinLength = udtShell.KneeDepth
        End If

        Cb = udtMeas.Cb
        ' The back slope is Cb + 1, and the height comes from Pythagoras over half the back width.
        ' Cb 16 and BWidth 15 give the square root of 289 - 56.25, about 15.26, before
        ' BShoulderPoint and ShoulderHeight are added.
        dBSlope = udtMeas.Cb + 1
        Fb = Cb + 1.0# + udtShell.BNeckPoint
        Bsw = udtMeas.BWidth / 2.0#
        ' NeckCir 14 gives Neck 3.25, the back neck point's distance from the center back.
        Neck = ((udtMeas.NeckCir + 1.0#) / 2.0# - 1.0#) / 2.0#
        BShHt = Math.Sqrt(dBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2) + udtShell.BShoulderPoint + udtShell.ShoulderHeight
        Depth = udtMeas.Cf / 3 * 2
        ' Unlike the measuring pass, BChest here is a plain quarter of chest plus ease, with no
        ' underbust comparison.
        BChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4
        If udtShell.SideArmPoint > 0 Then
            BChest = BChest - udtShell.SideArmPoint
        ElseIf udtShell.SideArmPoint < 0 Then
            BChest = BChest + Math.Abs(udtShell.SideArmPoint)
        End If
        ' Both branches subtract SideHipPoint from BHip, the mirror of the front's FHip +
        ' SideHipPoint.
        If udtShell.SideHipPoint > 0 Then
            BHip = BHip - udtShell.SideHipPoint
        ElseIf udtShell.SideHipPoint < 0 Then
            BHip = BHip + Math.Abs(udtShell.SideHipPoint)
        End If

        SloperBNeckPt.X = -(gdSloperBodyWidth - Neck)
        SloperBNeckPt.Y = Fb
        SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt

        ' The neck point is shifted by NeckWidth as on the front. The shoulder point is then
        ' re-placed from it with the front shoulder length, so dSloperFShlth must already hold
        ' SheathSloperFront's value.
        Locate(SloperBNeckPt, SloperBShoulderPt, udtShell.NeckWidth, SloperBNeckPt)
        Locate(SloperBNeckPt, SloperBShoulderPt, dSloperFShlth, SloperBShoulderPt)
        ' if the shoulder length was adjusted in the front sheath code then the
        ' code will also adjust the shoulder length in the same manner for the back
        ' sheath code.
        ' next line should put back shoulder up 0.25
        ' may needed to be adjusted if minimum dart fold is changed
        If udtShell.ShoulderLength = 0 Then
            ' exit sub removed 3/26/11
        Else
            SloperBShoulderPt.Y = SloperBShoulderPt.Y + 0.25
        End If
        ' if the front has no darts then move the sloper neck back level with front shoulder
        If udtStyle.FDarts = 0 Then SloperBNeckPt.Y = SloperBNeckPt.Y + BustAdj * 2  ' added 3/15,12, 10/28/15
        If udtStyle.FDarts = 0 Then SloperBShoulderPt.Y = SloperBShoulderPt.Y + BustAdj * 2  ' added 3/15,12, 10/28/15

        ' Puts the back side waist on the waist line, BWaist from the center back.
        GetSloperBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BSideHip.X = -(gdSloperBodyWidth - BHip)
        BSideHip.Y = -udtShell.HipDepth

        ' Without front darts, the center back neck is lifted by twice BustAdj, like the neck and
        ' shoulder points above. With front darts it keeps Cb less BNeckDepth.
        CbAtNeck = Cb - udtShell.BNeckDepth
        If udtStyle.FDarts = 0 Then
            CbAtNeck = CbAtNeck + BustAdj * 2  ' added 3/15,12, 10/28/15
        End If
        SloperBNeckPt.Y = SloperBNeckPt.Y
        'Small contour at shoulder, line about 3/16" longer for bust adjustment
        SloperBShoulderPt.Y = SloperBShoulderPt.Y
        ' BArmDepth starts at the chest side and at Depth height. The Locate below re-places it
        ' from BSideWaist with the front side seam length. Unlike the measuring pass, its X is not
        ' restored afterwards.
        BArmDepth.X = -(gdSloperBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' recalculates new waistlen sizes
        Locate(BSideWaist, BArmDepth, dSloperFSideseamLength, BArmDepth)
        ' first armhole point
        UarmMid.X = SloperBShoulderPt.X - 0.125
        UarmMid.Y = SloperBShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtShell.BChestWidth
        ' The drawn back ArmscyeTop is lowered by ArmDropSetting, as on the front.
        ArmscyeTop.Y = (SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2) + udtShell.BChestLevel - udtShell.ArmDropSetting
        ' The center back runs from the waist up to CbAtNeck. A straight segment then goes to a
        ' point 0.5 plus BNeckWidth from the center back and BNeckHeight higher, and an arc goes
        ' on to the neck point.
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = 0
        dpP1.X = -gdSloperBodyWidth
        dpP1.Y = CbAtNeck
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = CbAtNeck
        dpP1.X = -(gdSloperBodyWidth - 0.5) + udtShell.BNeckWidth
        dpP1.Y = CbAtNeck + udtShell.BNeckHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdSloperBodyWidth - 0.5) + udtShell.BNeckWidth
        dpP0.Y = CbAtNeck + udtShell.BNeckHeight
        dpP1.X = -(gdSloperBodyWidth - 0.75) + udtShell.BNeckWidth
        dpP1.Y = CbAtNeck + udtShell.BNeckHeight

        AddArcBP(dpP0, dpP1, SloperBNeckPt)
        '----------------------------------------------------------------------------------------------------------
        AddLineBP(SloperBNeckPt, SloperBShoulderPt)
        AddArcBP(SloperBShoulderPt, UarmMid, ArmscyeTop)
        ' These back lengths overwrite the measuring pass values and are read by SleeveSloper.
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot
        ' The back has no side dart, so the side seam is one straight line from arm depth to the
        ' side waist.
        AddLineBP(BArmDepth, BSideWaist)

        ' For every garment type the center back line to hip depth and the side curve are the
        ' same. The hip line also matches, drawn with its end points in either order.
        Select Case giGarmentType
            Case 3, 5   'if the waist has been opened then draw the line to the waist midpoint
                dpP0.X = -gdSloperBodyWidth
                dpP0.Y = 0
                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = -udtShell.HipDepth
                AddLineBP(dpP0, dpP1)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)

                dpP0.X = -(gdSloperBodyWidth - BHip)
                dpP0.Y = 0 - udtShell.HipDepth
                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = 0 - udtShell.HipDepth
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = -gdSloperBodyWidth
                dpP0.Y = 0
                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = -udtShell.HipDepth

                AddLineBP(dpP0, dpP1)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25

                AddArcBP(BSideWaist, dpP1, BSideHip)
                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = -udtShell.HipDepth
                AddLineBP(BSideHip, dpP1)

        End Select
        CbWaistPt.X = -gdSloperBodyWidth
        CbWaistPt.Y = 0
        AddLineBP(CbWaistPt, BSideWaist)
        ' 3/29/11 drew a line to mark the finlength of a hi lo skirt
        Select Case giGarmentType
            Case 7

                ' horizontal marked line
                dpP1.X = BSideHip.X
                dpP1.Y = -udtShell.FinLength
                AddLineBP(BSideHip, dpP1)

                ' marked line across the body
                dpP0.X = BSideHip.X
                dpP0.Y = -udtShell.FinLength
                dpP1.X = -gdSloperBodyWidth
                dpP1.Y = -udtShell.FinLength

                AddLineBP(dpP0, dpP1)
        End Select

        ' 11/13/11
        Select Case giGarmentType
            ' Every garment type ends with exactly one SeparatePieces call for layer 196 at
            ' (gdSloperXOffset, 0). Type 5 makes it inside this Select and exits, and all other
            ' types reach the call after it.
            Case 5
                Select Case udtStyle.StyleName
                    Case "Overalls", "Coveralls"
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = 0
                        SeparatePieces(196, dpP0)
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = 0
                        SeparatePieces(196, dpP0)
                End Select
                Exit Sub
        End Select
        dpP0.X = gdSloperXOffset
        dpP0.Y = 0
        SeparatePieces(196, dpP0)

    End Sub

    ''' <summary>
    ''' Derives the bust lift from how far the chest exceeds underbust plus 4. The difference is
    ''' stored in an Integer, so with Option Strict Off it is rounded to the nearest whole number,
    ''' with halves going to the even number: 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend Sub SloperBustCupAdjustment(ByRef BustAdj As Double)
        Dim Adjust As Integer, BasicCir As Double
        BasicCir = udtMeas.UnderBust + 4.0#
        Adjust = udtMeas.ChestCir - BasicCir

        ' Differences of -1 to 2 give no lift. Any other value gives 0.375 for every 2 units above
        ' 2: 4 gives 0.375, 6 gives 0.75, and -3 gives -0.9375.
        Select Case Adjust
            Case -1
                BustAdj = 0
            Case 0
                BustAdj = 0
            Case 1
                BustAdj = 0
            Case 2
                BustAdj = 0
            Case Else
                BustAdj = 0.375 * (Adjust - 2.0#) / 2.0#
        End Select

        ' Only lifts above 0.375 are halved, and only when udtShell.FDarts is 0. SheathSloperFront
        ' sets that flag just before the call. A difference of 6 without front darts ends at
        ' 0.375.
        If BustAdj > 0.375 Then
            '----------------------------------------------------------------added 11/28/05
            If udtShell.FDarts = 0 Then
                BustAdj = BustAdj / 2
            End If
            '----------------------------------------------------------------end added 11/28/05
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Draws the sleeve on layer 199 from the armhole lengths the sheath routines leave and the cap
    ''' fit GetSloperArmDrop leaves, so it must run after them. The cap top sits at X = 0. The back
    ''' cap end is at -SideTopWidth and the front cap end at +RightSideTopWidth, both at height
    ''' SleeveLength, and the hem points are found from them toward Y = 0.
    ''' </summary>
    Friend Sub SleeveSloper()
        ' length of both halves
        Dim BUarmTop As Double, RArmTopLength As Double, BSideseamLength As Double, SideLength1 As Double
        Dim SleeveWidth As Double, CenterTopWidth As Double, SideTopWidth As Double, RightSideTopWidth As Double
        Dim SideBotWidth As Double, LeftBotWidth As Double, RightBotWidth As Double
        Dim Shift As Double, Midshift As Double, HemLine As Double
        Dim A As Point2d, B As Point2d, C As Point2d, D As Point2d, E As Point2d, F As Point2d, G As Point2d, H As Point2d, K As Point2d
        Dim LeftCapEnd As Point2d, RightCapEnd As Point2d, LeftBot As Point2d, RightBot As Point2d, LeftHem As Point2d, RightHem As Point2d
        Try
            gActiveCAD.SetLayer(-1, 199)
            gActiveCAD.SetColor(-1, colSloper)
            ' A zero sleeve length or hem falls back to udtSetting and is stored in udtShell, so
            ' later calls keep the default.
            If udtShell.SleeveLength = 0 Then
                udtShell.SleeveLength = udtSetting.SleeveLength
            End If
            If udtShell.SleeveHem = 0 Then
                udtShell.SleeveHem = udtSetting.SleeveHemCir
            End If
            BUarmTop = gdSloperBArmLength
            RArmTopLength = gdSloperFArmLength
            Dim CapFit As Double
            ' CapFit starts at 0.7 and loses 0.01 for every CalcSloperDropArmhole call. After a
            ' single call with no drop it is 0.69.
            CapFit = 0.7 - gdSloperCapIncrement
            ' The cap height is the mean armhole length times CapFit, and BSideseamLength is the
            ' height of the cap top above the hem. Back 9, front 8 and CapFit 0.7 give a cap of
            ' 5.95, and with SleeveLength 23 the top sits at 28.95.
            CenterTopWidth = (BUarmTop + RArmTopLength) / 2 * CapFit
            BSideseamLength = CenterTopWidth + udtShell.SleeveLength
            ' Each side's width comes from Pythagoras, with the armhole length as hypotenuse and
            ' the cap height as the rise. 9 with 5.95 gives 6.75 and 8 with 5.95 gives 5.35, so
            ' SleeveWidth is 12.10.
            SideTopWidth = Math.Sqrt(BUarmTop ^ 2 - CenterTopWidth ^ 2)
            RightSideTopWidth = Math.Sqrt(RArmTopLength ^ 2 - CenterTopWidth ^ 2)
            SleeveWidth = SideTopWidth + RightSideTopWidth
            ' SleeveWidth 12.10 with Bicep 11 gives SideBotWidth 10.875. With Bicep 13 it gives
            ' 12.10 - 0.25 = 11.85.
            If SleeveWidth > udtMeas.Bicep Then
                ' the shoulder side of the cap will be moved to get the cap to fit
                ' in the armhole if it grows bigger than the bicep cir.
                SideBotWidth = udtMeas.Bicep - 0.125
            Else
                SideBotWidth = SleeveWidth - 0.25
            End If
            RightBotWidth = SideBotWidth / 2
            LeftBotWidth = SideBotWidth / 2
            SideLength1 = udtShell.SleeveLength
            ' Midshift is the X of the middle of the cap width, measured from the cap top. In the
            ' example it is -(6.75 - 6.05) = -0.70, so the hem is centered under the full cap
            ' width and not under the top.
            Midshift = -(SideTopWidth - SleeveWidth / 2)
            ' SleeveLength 23 gives 12.5, the height used for the temporary point B and for
            ' LeftBot and RightBot.
            HemLine = SideLength1 / 2 + 1 ' removed 0.875 to lengthen hem height 5/27/09
            ' Shift is half the hem width on each side of Midshift. Hem 10 puts the hem ends at
            ' -5.70 and 4.30 before Locate sets them at SleeveLength from the cap ends.
            Shift = udtShell.SleeveHem / 2       ' sloper has 1/4 sleeve hem increase incl
            ' A, B, C and D are temporary points
            ' find E, left side cap mid
            dpP0.X = -(SideTopWidth - SideTopWidth / 8)
            ' E comes from Locate on the segment from a point one eighth of SideTopWidth in from
            ' the back cap end to a point one eighth of SleeveWidth beside the cap top, with
            ' distance SideTopWidth / 8. F below uses the same segment taken from the cap-top end,
            ' with distance SleeveWidth / 8.
            dpP0.Y = SideLength1          'end of armcap, armhole side, left piece
            dpP1.X = -(SleeveWidth / 8)
            dpP1.Y = BSideseamLength  'cap top, left side
            Distance = (SideTopWidth / 8)
            Locate(dpP0, dpP1, Distance, E)
            'find H, intersection of temp lines
            A.X = -(SideTopWidth - SideTopWidth / 2)
            A.Y = SideLength1
            B.X = -(SideBotWidth / 4)
            'height of left side top
            B.Y = HemLine
            D.X = -(SleeveWidth / 8)
            D.Y = BSideseamLength
            'left cap side, end of cap, topside
            C.X = -(SideTopWidth - SideTopWidth / 8)
            C.Y = SideLength1

            FindInt(A, B, D, C, H)
            Locate(H, A, -0.25, H)

            dpP0.X = -(SleeveWidth / 8)
            dpP0.Y = BSideseamLength
            dpP1.X = -(SideTopWidth - SideTopWidth / 8)
            dpP1.Y = SideLength1
            Distance = (SleeveWidth / 8)
            Locate(dpP0, dpP1, Distance, F)
            ' now do G, right side cap mid
            dpP0.X = RightSideTopWidth / 2 + RightSideTopWidth / 4
            ' G and K repeat the construction on the front side. G uses a quarter of
            ' RightSideTopWidth and starts three quarters of RightSideTopWidth out from the
            ' center. K uses an eighth of SleeveWidth from beside the cap top.
            dpP0.Y = SideLength1
            dpP1.X = SleeveWidth / 8
            dpP1.Y = BSideseamLength
            Distance = (RightSideTopWidth / 4)
            Locate(dpP0, dpP1, Distance, G)
            dpP0.X = SleeveWidth / 8
            dpP0.Y = BSideseamLength
            dpP1.X = RightSideTopWidth / 2 + RightSideTopWidth / 4
            dpP1.Y = SideLength1
            Distance = (SleeveWidth / 8)
            Locate(dpP0, dpP1, Distance, K)

            ' ends of the arm cap and bottom widths
            LeftCapEnd.X = -SideTopWidth
            LeftCapEnd.Y = SideLength1
            LeftBot.X = -LeftBotWidth
            LeftBot.Y = HemLine
            RightCapEnd.X = RightSideTopWidth
            RightCapEnd.Y = SideLength1
            RightBot.X = RightBotWidth
            RightBot.Y = HemLine

            ' draw the arm cap left side
            dpP1.X = LeftCapEnd.X + 0.25
            ' The back half of the cap is an arc from the cap end to E, a straight E-F segment,
            ' and an arc from the cap top to F. Each arc's helper sits 0.25 from its first point.
            dpP1.Y = LeftCapEnd.Y
            AddArcBP(LeftCapEnd, dpP1, E)
            AddLineBP(E, F)
            dpP0.X = 0
            dpP0.Y = BSideseamLength
            dpP1.X = -0.25
            dpP1.Y = BSideseamLength
            AddArcBP(dpP0, dpP1, F)
            ' draw the arm cap right side
            dpP0.X = 0
            ' The front half is an arc from the cap top to K, a straight G-K segment, and an arc
            ' from G to the front cap end. The last arc's helper sits 0.25 back from that cap end.
            dpP0.Y = BSideseamLength
            dpP1.X = 0.25
            dpP1.Y = BSideseamLength
            AddArcBP(dpP0, dpP1, K)
            AddLineBP(G, K)
            dpP1.X = RightCapEnd.X - 0.25
            dpP1.Y = RightCapEnd.Y
            AddArcBP(G, dpP1, RightCapEnd)

            ' locate the hem points from the center of the sleeve
            Midshift = -(SideTopWidth - SleeveWidth / 2)
            LeftHem.X = Midshift - Shift
            LeftHem.Y = 0
            RightHem.X = Midshift + Shift
            RightHem.Y = 0
            Locate(LeftCapEnd, LeftHem, udtShell.SleeveLength, LeftHem)
            Locate(RightCapEnd, RightHem, udtShell.SleeveLength, RightHem)
            ' RightHem takes LeftHem's height so the hem line is level. Only LeftHem's Y survives
            ' from the two Locate calls.
            RightHem.Y = LeftHem.Y
            AddLineBP(LeftCapEnd, LeftHem)
            AddLineBP(RightCapEnd, RightHem)
            AddLineBP(LeftHem, RightHem)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -gdSleeveSloperYOffset
        Catch ex As Exception
            Dim ExText As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExText, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the skirt front on layer 197, then calls SkirtSloperBack. Garment type 8 takes its
    ''' points from GetSkirtSloperDimensions and every other type from
    ''' GetDressSkirtSloperDimensions. Y = 0 is the hem line, the waist sits about FinLength above
    ''' it, and the center front is at X = 0.
    ''' </summary>
    Friend Sub SkirtSloperFront()
        Try
            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)
            '5/28/11
            udtShell.FinLength = CInt(udtSetting.KneeDepth)
            ' CInt rounds KneeDepth to a whole number, with halves going to the even number, so
            ' 22.5 becomes 22. This replaces any FinLength already held in udtShell.
            Select Case giGarmentType
                Case 8
                    GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                Case Else
                    GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            End Select
            ' current as of 4/20/10

            If udtShell.NumFWaistDarts = 1 Then
                DrawSloperOneFrontSkirtDarts()
            ElseIf udtShell.NumFWaistDarts = 2 Then
                DrawSloperTwoFrontSkirtDarts()
            ElseIf udtShell.NumFWaistDarts = 3 Then
                DrawSloperThreeFrontSkirtDarts()
            End If

            ' The front waist segments are drawn only by the dart routines above, so a dart count
            ' outside 1 to 3 leaves them out. Here the center front goes from the hem to the
            ' waist, the side curve goes from waist to hip, and the side and hem lines close the
            ' piece.
            dpP0.X = 0
            dpP0.Y = 0
            AddLineBP(dpP0, CfWaistPt)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = 0
            AddLineBP(FSideHip, dpP1)
            ' draw the hip center back line
            dpP0.X = FSideHip.X
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = 0

            AddLineBP(dpP0, dpP1)
            ' The vertical shift passed to SeparatePieces depends on the garment type. Type 3 with
            ' ULength 1 to 3 moves down by udtSetting.FinLength, type 8 moves by the setting
            ' FinLength less the shell FinLength, and all others move down by the center front
            ' waist height.
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.ULength
                        Case 1, 2, 3
                            dpP0.X = 0
                            dpP0.Y = -udtSetting.FinLength
                            SeparatePieces(197, dpP0)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = -CfWaistPt.Y
                            SeparatePieces(197, dpP0)
                    End Select
                Case 8
                    dpP0.X = 0
                    dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                    SeparatePieces(197, dpP0)
                Case Else
                    dpP0.X = 0
                    dpP0.Y = -CfWaistPt.Y
                    SeparatePieces(197, dpP0)
            End Select

            ' SkirtSloperBack runs inside this Try, so its errors are reported under this method's
            ' name.
            SkirtSloperBack()
        Catch ex As Exception
            Dim ExText As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExText, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the skirt back on layer 198 and shifts it right by gdSloperXOffset. It recomputes all
    ''' its own points, so it does not depend on the front's results. The back waist segments come
    ''' only from the dart routines, which need NumBWaistDarts between 1 and 3.
    ''' </summary>
    Friend Sub SkirtSloperBack()
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)
        Select Case giGarmentType
            Case 8
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select

        Select Case udtShell.NumBWaistDarts
            Case 1
                DrawSloperBackSkirtOneDart()
            Case 2
                DrawSloperBackSkirtTwoDarts()
            Case 3
                DrawSloperBackSkirtThreeDarts()
        End Select
        ' marked line
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0
        ' The center back goes from the waist to the hem. The side curve then goes from waist to
        ' hip, the side goes down to the hem, and the hem line closes the piece.
        AddLineBP(CbWaistPt, dpP1)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = 0
        AddLineBP(BSideHip, dpP1)


        ' draw the hip and center back line
        dpP0.X = BSideHip.X
        dpP0.Y = 0
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' These are the same vertical shifts as the front, but the default case uses the center
        ' back waist height, and every case adds gdSloperXOffset.
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 1, 2, 3
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -udtSetting.FinLength
                        SeparatePieces(198, dpP0)
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -CbWaistPt.Y
                        SeparatePieces(198, dpP0)
                End Select
            Case 8
                dpP0.X = gdSloperXOffset
                dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                SeparatePieces(198, dpP0)
            Case Else
                dpP0.X = gdSloperXOffset
                dpP0.Y = -CbWaistPt.Y
                SeparatePieces(198, dpP0)
        End Select

    End Sub

    ''' <summary>
    ''' Draws the pant front on layer 197, then calls PantsSloperBack, which needs dPantSsLength
    ''' from here. Y = 0 is the hem and X = 0 the center front. The leg is laid out about a grain
    ''' line at FSideHip.X + FGrain, with the hem FHem wide and the knee KneeWidth wider on each
    ''' side.
    ''' </summary>
    Friend Sub PantsSloperFront()
        Try
            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)
            GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Only garment type 6 draws waist darts. Other types move the side waist 0.75 in from
            ' the hip and draw a straight waist.
            If giGarmentType = 6 Then
                If udtShell.NumFWaistDarts = 1 Then
                    DrawSloperOneFrontPantDart()
                ElseIf udtShell.NumFWaistDarts = 2 Then
                    DrawSloperTwoFrontPantDarts()
                ElseIf udtShell.NumFWaistDarts = 3 Then
                    DrawSloperThreeFrontPantDarts()
                End If
            Else
                FSideWaist.X = FSideHip.X + 0.75
                AddLineBP(CfWaistPt, FSideWaist)
            End If

            ' find the pants sloper leg length
            dpP0.X = FCrotchExt - 0.75  ' half the crotch extention
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            dpP1.X = FSideHip.X + FGrain + FHem / 2
            dpP1.Y = 0
            ' Inseam comes from Locate, starting at a point FCrotchExt - 0.75 across and
            ' FCrotchExt below the crotch level and heading for the inseam hem corner, with
            ' distance PantsFinLength less FCrotchExt.
            Locate(dpP0, dpP1, udtShell.PantsFinLength - FCrotchExt, Inseam)
            ' P2 lies 20 to the left of Inseam at the same height, which gives a level line. Its
            ' crossing with the side line from P0, one below hip depth, to the side hem corner P1
            ' gives Ss, the end of the side seam.
            P2.X = Inseam.X - 20
            P2.Y = Inseam.Y

            ' locate the front point, P0, SS, P1 where the sidehip X remains constant
            P0.X = FSideHip.X
            P0.Y = FSideWaist.Y - (udtShell.HipDepth + 1.0#) + udtShell.SsDrop
            P1.X = FSideHip.X + FGrain - FHem / 2
            P1.Y = 0
            ' Inseam = lower inseam point, P0, P1, and P2 used to find Ss
            FindInt(Inseam, P2, P0, P1, Ss)
            ' After the crossing, both ends are moved back to the hem corners in X and keep the
            ' heights just found.
            Inseam.X = FSideHip.X + FGrain + FHem / 2
            Ss.X = FSideHip.X + FGrain - FHem / 2
            ' dPantSsLength is the front side seam from P0 to Ss. PantsSloperBack places its own
            ' Ss with this length.
            dPantSsLength = LINELENGTH(P0, Ss)
            Dim KneeY As Double
            ' The knee line is KneeDepth below the side waist, moved by SsDrop as P0 is.
            KneeY = FSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtShell.LowHipDepth)
            AddLineBP(FSideHip, dpP1)
            ' The crotch curve runs from FMidHip through FMidCrotch to FCrotchPt, all three set by
            ' GetPantSloperDimensions.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(CfWaistPt, FMidHip)
            ' The side runs from the low hip down to the knee corner, KneeWidth beyond the hem,
            ' then on to Ss. The inseam runs from the crotch curve to the knee corner and then to
            ' Inseam, and the knee and hem lines close the leg.
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtShell.LowHipDepth)
            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth
            dpP1.Y = KneeY
            AddLineBP(dpP0, dpP1)
            dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth
            dpP0.Y = KneeY
            AddLineBP(dpP0, Ss)
            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
            dpP1.Y = KneeY + 0.25
            dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
            dpP2.Y = KneeY

            AddArcBP(FCrotchPt, dpP1, dpP2)
            dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
            dpP0.Y = KneeY
            AddLineBP(dpP0, Inseam)
            dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth
            dpP0.Y = KneeY
            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth
            dpP1.Y = KneeY
            AddLineBP(dpP0, dpP1)
            AddLineBP(Inseam, Ss)

            ' Type 5 shifts the front by gdSloperYOffset. Type 6 shifts it only for the Sweat
            ' Pants, Work Out and Tap Pants styles, using a side length of PantsFinLength +
            ' gdCrotchDepth + CrotchEase + twice ElasticWidth. Classic and any other style stay in
            ' place.
            Select Case giGarmentType
                Case 5
                    dpP0.X = 0
                    dpP0.Y = gdSloperYOffset
                    SeparatePieces(197, dpP0)
                Case 6
                    Select Case udtStyleText.LStyle
                        Case "Classic"
                        Case "Sweat Pants", "Work Out"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.ElasticWidth * 2
                            dpP0.X = 0
                            dpP0.Y = -(CFront - SideLength)
                            SeparatePieces(197, dpP0)
                        Case "Tap Pants"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.ElasticWidth * 2
                            dpP0.X = 0
                            dpP0.Y = -(SideLength - gdSloperYOffset)
                            SeparatePieces(197, dpP0)
                    End Select
            End Select
            ' PantsSloperBack runs inside this Try, so its errors are reported under this method's
            ' name.
            PantsSloperBack()
        Catch ex As Exception
            Dim ExText As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExText, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the pant back on layer 198, mirroring the front with X measured from the center back.
    ''' It must follow PantsSloperFront, because Ss is placed with the front's dPantSsLength.
    ''' </summary>
    Friend Sub PantsSloperBack()
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideWaist.Y - (udtShell.HipDepth + 1.0#) + udtShell.SsDrop
        dpP1.X = BSideHip.X - BGrain + BHem / 2
        dpP1.Y = 0
        ' Ss comes from Locate on the side line from one below hip depth toward the side hem
        ' corner, with the front side seam length as the distance.
        Locate(dpP0, dpP1, dPantSsLength, Ss)
        ' locate P0 where the BSideHipX  remains constant
        ' locate P2 where the Ss Y remains constant
        P2.X = Ss.X + 20
        P2.Y = Ss.Y
        P0.X = -(gdBodyWidth + BCrotchExt)
        P0.Y = BCrotchPt.Y
        P1.X = BSideHip.X - BGrain - BHem / 2
        P1.Y = 0
        ' The level line through Ss crosses the line from the back crotch point (P0 reused) to the
        ' inseam hem corner. That crossing is Inseam, so the back inseam ends at the same height
        ' as the side seam, and both ends are then moved to the hem corners in X.
        FindInt(Ss, P2, P0, P1, Inseam)
        Inseam.X = BSideHip.X - BGrain - BHem / 2
        Ss.X = BSideHip.X - BGrain + BHem / 2
        Dim KneeY As Double
        KneeY = BSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop

        If giGarmentType = 6 Then
            Select Case udtShell.NumBWaistDarts
                Case 1
                    If udtShell.WildCut = True Then
                        DrawSloperWildCutOneBackPantDart()
                    Else
                        DrawSloperOneBackPantDart()
                    End If
                Case 2
                    If udtShell.WildCut = True Then
                        DrawSloperWildCutTwoBackPantDarts()
                    Else
                        DrawSloperTwoBackPantDarts()
                    End If
                Case 3
                    If udtShell.WildCut = True Then
                        DrawSloperWildCutThreeBackPantDarts()
                    Else
                        DrawSloperThreeBackPantDarts()
                    End If
            End Select
        Else
            BSideWaist.X = BSideHip.X - 0.75
        End If

        ' A HipDepth of 4 or less is raised to 5 in udtShell. Points already placed in this call
        ' keep the old depth, and later calls use 5.
        If udtShell.HipDepth <= 4 Then
            udtShell.HipDepth = 5
        End If
        ' With a wild cut, the side from waist to hip is a straight line. Otherwise it bends
        ' through a point 0.25 above BSideHip.
        If giGarmentType = 6 Then
            If udtShell.WildCut Then
                AddLineBP(BSideWaist, BSideHip)
            Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)

            End If
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)

        End If
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)
        AddLineBP(BSideHip, dpP1)
        ' verticle line
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)
        dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
        dpP1.Y = KneeY
        AddLineBP(dpP0, dpP1)
        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
        dpP0.Y = KneeY
        AddLineBP(dpP0, Ss)

        dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP0.Y = KneeY
        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP1.Y = KneeY + 0.25
        AddArcBP(dpP0, dpP1, BCrotchPt)

        ' add a horizontal line
        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP1.Y = KneeY
        AddLineBP(Inseam, dpP1)
        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
        dpP0.Y = KneeY
        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP1.Y = KneeY
        AddLineBP(dpP0, dpP1)
        AddLineBP(Ss, Inseam)
        ' The back crotch curve runs from BMidHip through BMidCrotch to BCrotchPt. The center back
        ' then goes up to CbWaistPt, which a wild-cut dart routine may have turned.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)

        ' The shifts match the front's, with gdSloperXOffset added. Under type 6 every other
        ' style, Classic included, is shifted by gdSloperXOffset only.
        Select Case giGarmentType
            Case 5
                dpP0.X = gdSloperXOffset
                dpP0.Y = gdSloperYOffset
                SeparatePieces(198, dpP0)
            Case 6
                Select Case udtStyleText.LStyle
                    Case "Sweat Pants", "Work Out"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.ElasticWidth * 2
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(CFront - SideLength)
                        SeparatePieces(198, dpP0)
                    Case "Tap Pants"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.ElasticWidth * 2
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -(SideLength - gdSloperYOffset)

                        SeparatePieces(198, dpP0)
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = 0
                        SeparatePieces(198, dpP0)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the pant dimensions, then draws the front waist with one dart. The dart legs open
    ''' at FDartPosition and FDartPosition + FDart to the side of CfWaistPt, and the point lies
    ''' midway and LFDartLength below the waist. With CfWaistPt.X 0, FDartPosition 3 and FDart 1,
    ''' the legs are at -3 and -4 and the point at -3.5.
    ''' </summary>
    Friend Sub DrawSloperOneFrontPantDart()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = -(udtShell.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        RDart1.X = CfWaistPt.X - udtShell.FDartPosition
        RDart1.Y = CfWaistPt.Y
        ' dart point with respect to the rdart1 and ldart1
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, RDart1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y - 0.05
        AddLineBP(LDart1, FSideWaist)
    End Sub

    ''' <summary>
    ''' Adds a second dart centered LegLength, one third of the waist from CenterWaist to the side,
    ''' along from CenterWaist. Its legs are FDart / 2 either side of that center, and its point is
    ''' LFDartLength away, found with LinePt turned by -gdRAngle.
    ''' </summary>
    Friend Sub DrawSloperTwoFrontPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = -(udtShell.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y ' added 5/31/09
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        ' CenterWaist is the outer leg of the first dart, so LegLength is a third of the waist
        ' left beyond that dart.
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        RDart1.X = CfWaistPt.X - udtShell.FDartPosition
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, RDart1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y - 0.05
        AddLineBP(LDart2, FSideWaist)
    End Sub

    ''' <summary>
    ''' Like the two-dart case, plus a third dart centered LegLength in from FSideWaist. Darts two
    ''' and three then sit at the thirds of the waist beyond the first dart.
    ''' </summary>
    Friend Sub DrawSloperThreeFrontPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = -(udtShell.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        ' MidDart2 is in the center, is moved to the fsidewaist to find Middart3
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        ' MidDart3 is measured from the side waist back toward CenterWaist, whereas MidDart2 is
        ' measured from CenterWaist outward.
        Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(MidDart3, CenterWaist, FDart / 2, RDart3)
        Locate(MidDart3, CenterWaist, -(FDart / 2), LDart3)
        Locate(MidDart3, CenterWaist, udtShell.LFDartLength, DartPt3)
        LinePt(MidDart3, DartPt3, udtShell.LFDartLength, -gdRAngle, DartPt3)

        RDart1.X = CfWaistPt.X - udtShell.FDartPosition
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, RDart1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)
    End Sub

    ''' <summary>
    ''' Back darts mirror the front toward positive X from CbWaistPt. The legs are at BDartPosition
    ''' and BDartPosition + BDart, and the point lies midway, LBDartLength below the center back
    ''' waist height.
    ''' </summary>
    Friend Sub DrawSloperOneBackPantDart()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        dpP1.X = CbWaistPt.X + udtShell.BDartPosition
        dpP1.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)
    End Sub

    ''' <summary>
    ''' Builds the one-dart back waist, then re-places every waist point with LinePt from BSideHip,
    ''' using its own distance from BSideHip and the angle -DEG2RAD(gdWildCutAngle). CbWaistPt and
    ''' BSideWaist are shared fields, so PantsSloperBack draws its side and center back to the
    ''' turned points.
    ''' </summary>
    Friend Sub DrawSloperWildCutOneBackPantDart()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        ' The same angle is applied to every point, so the waist and dart keep their shape
        ' relative to each other.
        dAngle = DEG2RAD(gdWildCutAngle)
        dpP1.X = CbWaistPt.X + udtShell.BDartPosition
        dpP1.Y = CbWaistPt.Y
        LegLength = LINELENGTH(BSideHip, dpP1)
        LinePt(BSideHip, dpP1, LegLength, -dAngle, CbDartPt)
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)
        AddLineBP(CbWaistPt, CbDartPt)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)
    End Sub

    ''' <summary>
    ''' The second dart's legs straddle MidDart2, one third of the waist along from CenterWaist, and
    ''' its point sits straight below MidDart2 at LBDartLength under the center back waist height.
    ''' </summary>
    Friend Sub DrawSloperTwoBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)    ' added 5/31/09

        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        ' Dart two's legs differ in length because the waist runs at a slope. Locate moves RDart2
        ' along its leg by the negative of the difference, so that leg matches the other. If
        ' LDart2's leg is 0.2 longer, RDart2 is located with -0.2.
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)

        AddLineBP(RDart2, DartPt2)

        AddLineBP(RDart2, BSideWaist)

    End Sub

    ''' <summary>
    ''' Same construction as DrawSloperTwoBackPantDarts, then every waist and dart point is turned
    ''' about BSideHip, as in the one-dart wild cut.
    ''' </summary>
    Friend Sub DrawSloperWildCutTwoBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)    ' added 5/31/09

        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        ' The turn comes after the leg evening, so the evened RDart2 is turned with the rest.
        dAngle = DEG2RAD(gdWildCutAngle)
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)

        AddLineBP(RDart2, DartPt2)

        AddLineBP(RDart2, BSideWaist)

    End Sub

    ''' <summary>
    ''' Dart three is centered LegLength in from BSideWaist, with legs BDart / 2 either side and its
    ''' point LBDartLength below the center back waist height. Only dart two's legs are evened out.
    ''' </summary>
    Friend Sub DrawSloperThreeBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)    ' added 5/31/09

        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        ' MidDart3 is measured from the side; MidDart2 from CenterWaist.
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Locate(MidDart3, BSideWaist, BDart / 2, RDart3)
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub

    ''' <summary>
    ''' Same construction as DrawSloperThreeBackPantDarts, followed by the wild-cut turn of all
    ''' waist and dart points about BSideHip.
    ''' </summary>
    Friend Sub DrawSloperWildCutThreeBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)    ' added 5/31/09

        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Locate(MidDart3, BSideWaist, BDart / 2, RDart3)
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)

        ' Every point, including the third dart's legs and point, is turned by the same angle
        ' about BSideHip.
        dAngle = DEG2RAD(gdWildCutAngle)

        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
        LegLength = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
        LegLength = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLength, -dAngle, LDart2)
        LegLength = LINELENGTH(BSideHip, LDart3)
        LinePt(BSideHip, LDart3, LegLength, -dAngle, LDart3)
        LegLength = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
        LegLength = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLength, -dAngle, RDart2)
        LegLength = LINELENGTH(BSideHip, RDart3)
        LinePt(BSideHip, RDart3, LegLength, -dAngle, RDart3)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
        LegLength = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLength, -dAngle, DartPt2)
        LegLength = LINELENGTH(BSideHip, DartPt3)
        LinePt(BSideHip, DartPt3, LegLength, -dAngle, DartPt3)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub

    ''' <summary>
    ''' For skirts the dart position is FCwd, which both dimension routines set from FDartPosition.
    ''' The legs fall at -FCwd and -(FCwd + FDart), and the point lies midway, LFDartLength below
    ''' the center front waist height.
    ''' </summary>
    Friend Sub DrawSloperOneFrontSkirtDarts()

        Select Case giGarmentType
            Case 8
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        LocateMid(RDart1, LDart1, MidDart1)

        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, RDart1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, FSideWaist)
    End Sub

    ''' <summary>
    ''' The second front skirt dart is placed as in the pant version: centered a third of the
    ''' remaining waist along from CenterWaist, with legs FDart / 2 either side.
    ''' </summary>
    Friend Sub DrawSloperTwoFrontSkirtDarts()

        Select Case giGarmentType
            Case 8
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select

        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, RDart1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y - 0.05
        AddLineBP(LDart2, FSideWaist)
    End Sub

    ''' <summary>
    ''' The third dart is centered a third of the remaining waist in from FSideWaist, so darts two
    ''' and three split the waist beyond the first dart into thirds.
    ''' </summary>
    Friend Sub DrawSloperThreeFrontSkirtDarts()

        Select Case giGarmentType
            Case 8
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        CenterWaist.X = -(FCwd + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3
        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)
        Locate(FSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(MidDart3, CenterWaist, FDart / 2, RDart3)
        Locate(MidDart3, CenterWaist, -(FDart / 2), LDart3)
        Locate(MidDart3, CenterWaist, udtShell.LFDartLength, DartPt3)
        LinePt(MidDart3, DartPt3, udtShell.LFDartLength, -gdRAngle, DartPt3)
        DartPt1.X = -(FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        RDart1.X = -FCwd
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -(FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        AddLineBP(CfWaistPt, RDart1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)
        AddLineBP(LDart1, RDart2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(LDart2, RDart3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(LDart3, FSideWaist)
    End Sub

    ''' <summary>
    ''' The back waist runs from CbWaistPt to the inner dart leg at BCwd from the center back. It
    ''' continues from the outer leg at BDartPosition + BDart to the side waist, with the dart point
    ''' midway and LBDartLength below.
    ''' </summary>
    Friend Sub DrawSloperBackSkirtOneDart()
        Select Case giGarmentType
            Case 8
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        LocateMid(RDart1, LDart1, MidDart1)

        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        dpP0.X = RDart1.X + 0.25
        dpP0.Y = RDart1.Y - 0.01

        ' The last waist piece is an arc whose helper sits 0.25 toward the side and 0.01 below
        ' RDart1.
        AddArcBP(RDart1, dpP0, BSideWaist)

    End Sub

    ''' <summary>
    ''' Builds the two back darts as in the pant version, with dart two's legs evened out.
    ''' </summary>
    Friend Sub DrawSloperBackSkirtTwoDarts()
        Select Case giGarmentType
            Case 8
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)    ' added 5/31/09

        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
        ' This routine also draws the center back from the hem line up to the waist before the
        ' waist pieces.
        dpP0.X = CbWaistPt.X
        dpP0.Y = 0
        AddLineBP(dpP0, CbWaistPt)
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, BSideWaist)
    End Sub

    ''' <summary>
    ''' Builds three back darts as in the pant version: dart three is centered a third of the waist
    ''' in from the side, and only dart two's legs are evened out.
    ''' </summary>
    Friend Sub DrawSloperBackSkirtThreeDarts()

        Select Case giGarmentType
            Case 8
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select
        CenterWaist.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)    ' added 5/31/09

        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)

        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, BDart / 2, LDart2)
        Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Locate(MidDart3, BSideWaist, BDart / 2, RDart3)

        DartPt2.X = MidDart2.X
        DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X
        DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y
        LDart1.X = CbWaistPt.X + udtShell.BDartPosition
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
        dpP0.X = CbWaistPt.X
        dpP0.Y = 0
        AddLineBP(dpP0, CbWaistPt)
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, LDart2)
        AddLineBP(LDart2, DartPt2)
        AddLineBP(RDart2, DartPt2)
        AddLineBP(RDart2, LDart3)
        AddLineBP(LDart3, DartPt3)
        AddLineBP(RDart3, DartPt3)
        AddLineBP(RDart3, BSideWaist)
    End Sub


    ''' <summary>
    ''' Sets the straight skirt's waist and hip corners and dart widths through its ByRef arguments.
    ''' It also writes FHip, BHip, SDart, CFront, CBack, Sideseam and the waist lengths into shared
    ''' fields. Missing FinLength, LowWaist and dart positions are defaulted and stored in udtShell.
    ''' </summary>
    Friend Sub GetSkirtSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As _
                                           Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)
        If udtShell.FinLength = 0 Then
            udtShell.FinLength = udtShell.KneeDepth     'added 9/3/11
        End If
        If udtShell.LowWaist = 0 Then
            udtShell.LowWaist = udtMeas.WaistCir
        End If
        Sideseam = udtShell.FinLength

        FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4   ' front waist
        BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4   ' back waist
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' front hip
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

        ' Both non-zero branches move SsMove from back to front, as FWaist + SsMove and BWaist -
        ' SsMove, so the total is unchanged. SsMove 0.5 turns quarters of 9.5 and 9.5 into 10 and
        ' 9. The hips below follow the same rule.
        If udtShell.SsMove = 0 Then
        ElseIf udtShell.SsMove > 0 Then
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist - udtShell.SsMove
        ElseIf udtShell.SsMove < 0 Then
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist + Math.Abs(udtShell.SsMove)
        End If
        If udtShell.SsMove = 0 Then
        ElseIf udtShell.SsMove > 0 Then
            FHip = FHip + udtShell.SsMove
            BHip = BHip - udtShell.SsMove
        ElseIf udtShell.SsMove < 0 Then
            FHip = FHip + udtShell.SsMove
            BHip = BHip + Math.Abs(udtShell.SsMove)

        End If

        CFront = udtShell.FinLength
        CBack = udtShell.FinLength
        Sideseam = udtShell.FinLength
        If udtShell.FDartPosition = 0 Then
            udtShell.FDartPosition = 3
        End If
        If udtShell.BDartPosition = 0 Then
            udtShell.BDartPosition = 3
        End If
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition
        ' Dart widths come from the hip-to-waist difference. CalcSloperSkirtDartUptake divides by
        ' the dart counts, so both counts need to be at least 1 for finite widths.
        CalcSloperSkirtDartUptake(FDart, BDart, SDart)

        CfWaistPt.X = 0# ' front waist - Load in the x-vertex
        CfWaistPt.Y = CFront

        CbWaistPt.X = -gdBodyWidth ' back waist - Load in the x-vertex
        CbWaistPt.Y = CBack
        ' The side waist is SDart in from the hip line and level with the center front before any
        ' drops. The side hip is HipDepth below it.
        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = Sideseam

        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = Sideseam
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtShell.HipDepth

        ' These are the waist lengths before the drops. The comparison below skips the dart
        ' recalculation when the drops change nothing.
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

        ' Only positive drops apply here. CfDrop and CbDrop lower the center points straight down,
        ' and SsDrop moves the side waists with Locate toward the side hips.
        If udtShell.CfDrop > 0 Then
            CfWaistPt.X = 0#
            CfWaistPt.Y = CFront - udtShell.CfDrop
        End If

        If udtShell.CbDrop > 0 Then
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CBack - udtShell.CbDrop
        End If

        If udtShell.SsDrop > 0 Then
            Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            '5/15/13 locate the side seam waist at user defined down
            Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)

        End If

        ' With no drops the points are unchanged, the lengths compare exactly equal, and the
        ' routine exits.
        FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)
        If FWaistLen = FWaistLenBefore And BWaistLen = BWaistLenBefore Then
            ' skips the calculation below if the waist sizes are the same
            Exit Sub
        Else
            ' FWaistLen + BWaistLen covers one front and one back quarter, so twice the change is
            ' the change in full waist. Example: the front grows 0.2 and the back 0.1, so LowWaist
            ' rises 0.6 and the dart uptake is redone. udtShell.LowWaist holds the larger value
            ' only while the uptake is redone, so each call starts from the same base.
            Dim WaistGrowth As Double = ((FWaistLen + BWaistLen) - (FWaistLenBefore + BWaistLenBefore)) * 2.0#
            udtShell.LowWaist = udtShell.LowWaist + WaistGrowth
            CalcSloperSkirtDartUptake(FDart, BDart, SDart)
            udtShell.LowWaist = udtShell.LowWaist - WaistGrowth
        End If
    End Sub

    ''' <summary>
    ''' Sets the dress skirt points with the side waist at FinLength and both centers 0.125 lower.
    ''' It then adjusts FDart and BDart so the waist outside the darts equals FWaist and BWaist.
    ''' Dart widths are only recomputed when both counts are above zero; otherwise FDart, BDart and
    ''' SDart keep the values passed in.
    ''' </summary>
    Friend Sub GetDressSkirtSloperDimensions(ByRef FSideWaist As Point2d,
          ByRef BSideWaist As Point2d, ByRef CfWaistPt As Point2d,
          ByRef CbWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FWaist As Double, ByRef BWaist As Double,
          ByRef FCwd As Double, ByRef BCwd As Double, ByRef FDart As Double, ByRef BDart As Double)

        Sideseam = udtShell.FinLength

        FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4   ' front waist
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4   ' back waist
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' front hip
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' back hip

        ' SDart is computed here too, so it is also left as passed in when either count is zero.
        If udtShell.NumFWaistDarts > 0 And udtShell.NumBWaistDarts > 0 Then CalcDressSkirtSloperDartUptake(FDart, BDart, SDart)
        If udtShell.FDartPosition = 0 Then
            udtShell.FDartPosition = 3
        End If
        If udtShell.BDartPosition = 0 Then
            udtShell.BDartPosition = 3
        End If
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition

        Sideseam = udtShell.FinLength
        '7/10/15
        CfWaistPt.X = 0#
        ' The centers sit 0.125 below the side waist, which is at FinLength.
        CfWaistPt.Y = udtShell.FinLength - 0.125      ' changed 5/15/11
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtShell.FinLength - 0.125      ' changed  5/15/11

        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = udtShell.FinLength
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = udtShell.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth

        'This section was rewritten to keep the waist size of the dress
        'equal and the same when darts are present.

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = FSideWaist.Y - udtShell.HipDepth

        ' The front waist is measured as the arc from the dart position to the side waist, plus
        ' the straight FCwd from the center front, less the dart widths. Any surplus over FWaist
        ' is added to the darts in equal shares. Arc 7.2, FCwd 3 and one dart of 1 give 9.2, so
        ' with FWaist 9 the dart grows to 1.2.
        dpP0.X = -FCwd
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -(FCwd + 0.25)
        dpP1.Y = CfWaistPt.Y
        Dim ArcLen As Double
        ArcLen = LENGTHOFARC(dpP0, dpP1, FSideWaist)
        ' Front counts other than 2 and 3 take the one-dart branch. On the back below, counts
        ' other than 1 and 2 take the three-dart branch.
        If udtShell.NumFWaistDarts = 3 Then
            ArcLen = ArcLen + FCwd - (FDart * 3)
        ElseIf udtShell.NumFWaistDarts = 2 Then
            ArcLen = ArcLen + FCwd - FDart * 2
        Else
            ArcLen = ArcLen + FCwd - FDart
        End If
        ArcLen = Math.Round(ArcLen, 3) '------------------------------------------------------------------------added 6/5/07
        If udtShell.NumFWaistDarts = 3 Then
            FDart = FDart + (ArcLen - FWaist) / 3
        ElseIf udtShell.NumFWaistDarts = 2 Then
            FDart = FDart + (ArcLen - FWaist) / 2
        Else
            FDart = FDart + (ArcLen - FWaist)
        End If

        ' The back is measured the same way, from BCwd off the center back to BSideWaist.
        dpP0.X = -(gdBodyWidth - BCwd)
        dpP0.Y = CbWaistPt.Y
        dpP1.X = -(gdBodyWidth - (BCwd + 0.25))
        dpP1.Y = CbWaistPt.Y

        ArcLen = LENGTHOFARC(dpP0, dpP1, BSideWaist)

        If udtShell.NumBWaistDarts = 1 Then
            ArcLen = ArcLen + BCwd - BDart

        ElseIf udtShell.NumBWaistDarts = 2 Then
            ArcLen = ArcLen + BCwd - (BDart * 2)
        Else
            ArcLen = ArcLen + BCwd - (BDart * 3)
        End If
        ArcLen = Math.Round(ArcLen, 3)
        If udtShell.NumBWaistDarts = 1 Then
            BDart = BDart + (ArcLen - BWaist)
        ElseIf udtShell.NumBWaistDarts = 2 Then
            BDart = BDart + (ArcLen - BWaist) / 2
        Else
            BDart = BDart + (ArcLen - BWaist) / 3
        End If

    End Sub
    ''' <summary>
    ''' Sends 33% of twice each side's hip-less-waist width, from GetHip and GetWaist, to that
    ''' side's darts, divided by its dart count. 34% of the half-circumference difference is split
    ''' over the two side seams. Hip 40 with ease 2 and waist 30 with ease 1 give HipWaist 5.5 and
    ''' SDart 0.935.
    ''' </summary>
    Friend Sub CalcDressSkirtSloperDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim HipWaist As Double
        '-------------------------------------------------------------------------------4/6/09
        HipWaist = (udtMeas.HipCir + udtShell.HipEase) / 2 - (udtMeas.WaistCir + udtShell.WaistEase) / 2
        '-------------------------------------------------------------------------------5/10/16
        Dim WaistFWid As Double, WaistBWid As Double, HipFWid As Double, HipBWid As Double
        GetWaist(WaistFWid, WaistBWid)
        GetHip(HipFWid, HipBWid)
        ' Both counts must be above zero, which GetDressSkirtSloperDimensions checks before
        ' calling.
        FDart = (HipFWid - WaistFWid) * 2 * 0.33 / udtShell.NumFWaistDarts
        BDart = (HipBWid - WaistBWid) * 2 * 0.33 / udtShell.NumBWaistDarts
        '-------------------------------------------------------------------------------end 5/10/16

        SDart = (HipWaist * 0.34) / 2
    End Sub

    ''' <summary>
    ''' Sets every pant point and width through its ByRef arguments. It also writes FHip, BHip,
    ''' FCwd, BCwd, CFront, CBack, Sideseam, Crotch, FMidHip, BMidHip, FMidCrotch, BMidCrotch,
    ''' gdFCrotch and gdBCrotch. Garment type 5 works from the measured waist with fixed 0.75 side
    ''' insets, and other types use LowWaist, SsMove and the dart widths. Each dart routine calls
    ''' this again, so the points are rebuilt from scratch each time.
    ''' </summary>
    Friend Sub GetPantSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        If udtShell.LowWaist = 0 Then
            udtShell.LowWaist = udtMeas.WaistCir
        End If
        If udtShell.FDartPosition = 0 Then
            udtShell.FDartPosition = 3
        End If
        If udtShell.BDartPosition = 0 Then
            udtShell.BDartPosition = 3
        End If

        Select Case giGarmentType
            Case 5
                If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
                FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4   ' front waist
                BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4   ' back waist

                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' front hip
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' back hip
                FCwd = CWDart(udtMeas.WaistCir + udtShell.WaistEase)
                BCwd = CWDart(udtMeas.WaistCir + udtShell.WaistEase)

                Sideseam = gdSideseam
                CFront = Sideseam - 0.125
                CBack = Sideseam - 0.25
            Case Else
                FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4   ' front waist

                BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4   ' back waist
                If udtShell.SsMove = 0 Then
                ElseIf udtShell.SsMove > 0 Then
                    FWaist = FWaist + udtShell.SsMove
                    BWaist = BWaist - udtShell.SsMove
                ElseIf udtShell.SsMove < 0 Then
                    FWaist = FWaist + udtShell.SsMove
                    BWaist = BWaist + Math.Abs(udtShell.SsMove)
                End If

                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' front hip
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' back hip

                If udtShell.SsMove = 0 Then
                ElseIf udtShell.SsMove > 0 Then
                    FHip = FHip + udtShell.SsMove
                    BHip = BHip - udtShell.SsMove
                ElseIf udtShell.SsMove < 0 Then
                    FHip = FHip + udtShell.SsMove
                    BHip = BHip + Math.Abs(udtShell.SsMove)
                End If
                '-----------------------------------------------------------------------------------------------------------------07/23/20
                CFront = gdSideseam
                CBack = gdSideseam
                '-----------------------------------------------------------------------------------------------------------------end 07/23/20
                Sideseam = CFront
        End Select

        ' get the crotch extensiion

        gdFCrotch = 0.25
        gdBCrotch = 0.5
        ' The front extension is a quarter of FHip and the back is half of BHip less 0.75, each
        ' plus the user's setting. FHip and BHip of 10 give 2.5 and 4.25.
        FCrotchExt = FHip * gdFCrotch + udtShell.FCrotchExt
        BCrotchExt = BHip * gdBCrotch - 0.75 + udtShell.BCrotchExt

        Dim TotalA As Double, TotalB As Double
        ' If both hips plus both extensions fall short of the thigh plus 2.5, the shortfall is
        ' split evenly. 26.75 against a thigh of 25 is 0.75 short, so each extension grows by
        ' 0.375.
        TotalA = FHip + BHip + (FCrotchExt + BCrotchExt)
        TotalB = TotalA - (gdThighCir + 2.5)
        '------------------------------------------------------------------------------7/25/19
        ' If the crotch extension is too small then add material to each side
        If TotalA < gdThighCir + 2.5 Then
            FCrotchExt = FCrotchExt + Math.Abs(TotalB / 2)    ' added code 04/24/12
            BCrotchExt = BCrotchExt + Math.Abs(TotalB / 2)    ' added code 04/24/12
        End If
        ' FGrain is half the span from side hip to crotch point, so FSideHip.X + FGrain lies
        ' midway between them. FHip 10 and extension 2.5 put the grain at -3.75. gdBodyWidth
        ' cancels in BGrain, which is half of BHip + BCrotchExt.
        FGrain = ((FHip + FCrotchExt)) / 2      ' front grain width
        BGrain = ((gdBodyWidth + BCrotchExt) - (gdBodyWidth - BHip)) / 2  ' back grain width
        FCwd = FHip - FGrain
        BCwd = BHip - BGrain

        ' hip to pant hem

        FHem = udtShell.PantsHemCir / 2 - 0.25
        BHem = udtShell.PantsHemCir / 2 + 0.25
        ' The front hem is 0.5 narrower than the back for the same hem circumference. SsMove
        ' shifts half its value from back to front, by the same rule as the waist and hip.
        If udtShell.SsMove = 0 Then
        ElseIf udtShell.SsMove > 0 Then
            FHem = FHem + (udtShell.SsMove / 2)
            BHem = BHem - (udtShell.SsMove / 2)
        ElseIf udtShell.SsMove < 0 Then
            FHem = FHem + (udtShell.SsMove / 2)
            BHem = BHem + Math.Abs(udtShell.SsMove / 2)
        End If

        ' The dart widths use the counts plus one, so zero darts are allowed here.
        CalcSloperPantDartUptake(FDart, BDart, SDart)
        Select Case giGarmentType
            Case 5
                CfWaistPt.X = 0               ' front waist
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth    ' back waist
                CbWaistPt.Y = gdSideseam
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = gdSideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                BSideWaist.Y = gdSideseam

                Crotch = gdCrotchDepth + udtShell.CrotchEase
                ' locate the crotch point
                FCrotchPt.X = FCrotchExt                 ' front crotch
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)      ' back crotch
                BCrotchPt.Y = BSideWaist.Y - Crotch
                ' locate the midhip point
                FMidHip.X = 0        ' added 3/24/11
                ' For type 5 the mid hip sits half the hip depth below the waist, plus the crotch
                ' break. Other types place it at the full hip depth.
                FMidHip.Y = gdSideseam - udtShell.HipDepth / 2 + udtShell.FCrotchBreak
                ' added 3/24/11
                BMidHip.X = -gdBodyWidth      ' added 3/24/11
                BMidHip.Y = gdSideseam - udtShell.HipDepth / 2 + udtShell.BCrotchBreak
                ' changed to user value 4/1/11
            Case Else
                CfWaistPt.X = -FDart              ' front waist
                CfWaistPt.Y = CFront
                CbWaistPt.X = -(gdBodyWidth - BDart)    ' back waist
                CbWaistPt.Y = CBack
                FSideWaist.X = -(FHip - SDart)
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
                BSideWaist.Y = Sideseam
                Crotch = gdCrotchDepth + udtShell.CrotchEase
                ' locate the crotch point
                FCrotchPt.X = FCrotchExt                 ' front crotch
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)      ' back crotch
                BCrotchPt.Y = BSideWaist.Y - Crotch
                ' locate the midhip point
                FMidHip.X = 0        ' added 3/24/11
                FMidHip.Y = FSideWaist.Y - udtShell.HipDepth + udtShell.FCrotchBreak
                ' added 3/24/11

                BMidHip.X = CbWaistPt.X       ' added 3/24/11
                BMidHip.Y = BSideWaist.Y - udtShell.HipDepth + udtShell.BCrotchBreak
        End Select

        FSideHip.X = -FHip         ' added 3/24/11
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth

        BSideHip.X = -(gdBodyWidth - BHip)         ' added 3/24/11
        BSideHip.Y = BSideWaist.Y - udtShell.HipDepth
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)

        ' Drops here apply whenever they are non-zero, negative values included. CfDrop moves the
        ' center front with Locate toward FMidHip, CbDrop moves the center back toward BMidHip,
        ' and SsDrop moves the side waists toward the side hips.
        If udtShell.CfDrop <> 0 Then
            Locate(CfWaistPt, FMidHip, udtShell.CfDrop, CfWaistPt)
        End If
        If udtShell.CbDrop <> 0 Then
            Locate(CbWaistPt, BMidHip, udtShell.CbDrop, CbWaistPt)
        End If
        If udtShell.SsDrop <> 0 Then
            Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If

        Select Case giGarmentType
            Case 5
                Select Case udtShell.FCrotchCurve
                    Case 0       ' use the sloper front crotch point
                        FMidCrotch.X = FMidHip.X + udtShell.FCrotchWidth
                        FMidCrotch.Y = FMidHip.Y - 0.5 + udtShell.FCrotchHeight
                    Case 1 ' use the contour front crotch point
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                        FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
                End Select
                Select Case udtShell.BCrotchCurve
                    Case 0       ' use the sloper back crotch point
                        BMidCrotch.X = BMidHip.X + udtShell.BCrotchWidth
                        BMidCrotch.Y = BMidHip.Y - 0.5 + udtShell.BCrotchHeight
                    Case 1 ' use the contour back crotch point
                        Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
                        BMidCrotch.X = BMidCrotch.X + udtShell.BCrotchWidth
                        BMidCrotch.Y = BMidCrotch.Y + udtShell.BCrotchHeight
                End Select
            Case Else
                'if the waist has changed then the side and back sizes must be changed
                FWaistLen = ShellCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)

                BWaistLen = ShellCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
                ' The waist measured outside the darts is compared with the target quarter, and
                ' any difference is shared over the darts: 9.3 against 9 with two darts widens
                ' each by 0.15. With no front darts the difference moves CfWaistPt.X instead. With
                ' no back darts the back is left as it is.
                If FWaistLen = FWaist And BWaistLen = BWaist Then
                    ' the waist is unchanged
                Else
                    If udtShell.NumFWaistDarts > 0 Then
                        FDart = FDart + (FWaistLen - FWaist) / udtShell.NumFWaistDarts
                    Else
                        FDart = FWaistLen - FWaist
                        CfWaistPt.X = CfWaistPt.X - FDart
                    End If
                    If udtShell.NumBWaistDarts > 0 Then BDart = BDart + (BWaistLen - BWaist) / udtShell.NumBWaistDarts
                End If

                ' FMidHip is re-placed with Locate from FSideHip at the side hip's distance from X
                ' = 0, before the crotch helpers are set.
                Locate(FSideHip, FMidHip, Math.Abs(FSideHip.X), FMidHip)
                Select Case udtShell.FCrotchCurve
                    Case 0
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                        FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
                    Case 1 ' just the regular contour
                        ' The contour curve moves FMidHip to one sixth of FCrotchExt past the
                        ' center front.
                        FMidHip.X = FCrotchPt.X / 6
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                        FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
                End Select
                Locate(BSideHip, BMidHip, BHip, BMidHip)

                Select Case udtShell.BCrotchCurve
                    Case 0 ' use the back crotch point
                        BMidCrotch.X = BCrotchPt.X + 0.25 + udtShell.BCrotchWidth
                        BMidCrotch.Y = BCrotchPt.Y + udtShell.BCrotchHeight
                    Case 1 ' use the contour back crotch point
                        ' BMidHip moves a seventh of BCrotchPt's distance from X = 0 back toward X
                        ' = 0: a BCrotchPt.X of -24 gives -20.57.
                        BMidHip.X = BCrotchPt.X + Math.Abs(BCrotchPt.X / 7)       ' added 3/24/11
                        Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
                        BMidCrotch.X = BMidCrotch.X + udtShell.BCrotchWidth
                        BMidCrotch.Y = BMidCrotch.Y + udtShell.BCrotchHeight
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Returns the front waist length without the dart openings: the straight pieces from CfWaistPt
    ''' to the first dart, between darts, and from the last dart to FSideWaist, built as the front
    ''' dart routines build them. It writes LegLength and WaistLen1 to WaistLen4 as side effects. A
    ''' dart count above 3 matches no case and returns 0.
    ''' </summary>
    Friend Function ShellCalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d,
                                      ByRef FDart As Double) As Double
        Dim WaistB As Point2d, WaistC As Point2d, WaistE As Point2d, WaistF As Point2d, WaistG As Point2d, WaistH As Point2d
        Dim WaistI As Point2d, WaistJ As Point2d, TempC As Point2d
        TempC.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
        TempC.Y = CfWaistPt.Y
        LegLength = LINELENGTH(TempC, FSideWaist) / 3
        Select Case udtShell.NumFWaistDarts
            Case 0
                ShellCalcFrontWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Case 1
                WaistB.X = CfWaistPt.X - udtShell.FDartPosition
                WaistB.Y = CfWaistPt.Y
                WaistC.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
                WaistC.Y = CfWaistPt.Y
                WaistLen1 = LINELENGTH(CfWaistPt, WaistB)
                WaistLen2 = LINELENGTH(WaistC, FSideWaist)
                ShellCalcFrontWaistLength = WaistLen1 + WaistLen2
            Case 2
                WaistB.X = CfWaistPt.X - udtShell.FDartPosition
                WaistB.Y = CfWaistPt.Y
                WaistC.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
                WaistC.Y = CfWaistPt.Y
                Locate(TempC, FSideWaist, LegLength, WaistH)
                Locate(WaistH, TempC, FDart / 2, WaistE)
                Locate(WaistH, TempC, -(FDart / 2), WaistF)
                WaistLen1 = LINELENGTH(CfWaistPt, WaistB)
                WaistLen2 = LINELENGTH(WaistC, WaistE)
                WaistLen3 = LINELENGTH(WaistF, FSideWaist)
                ShellCalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3

            Case 3
                WaistB.X = CfWaistPt.X - udtShell.FDartPosition
                WaistB.Y = CfWaistPt.Y
                WaistC.X = CfWaistPt.X - (udtShell.FDartPosition + FDart)
                WaistC.Y = CfWaistPt.Y
                Locate(TempC, FSideWaist, LegLength, WaistH)
                Locate(WaistH, TempC, FDart / 2, WaistE)
                Locate(WaistH, TempC, -(FDart / 2), WaistF)
                Locate(FSideWaist, TempC, LegLength, WaistJ)
                Locate(WaistJ, TempC, FDart / 2, WaistI)
                Locate(WaistJ, TempC, -(FDart / 2), WaistG)
                WaistLen1 = LINELENGTH(CfWaistPt, WaistB)
                WaistLen2 = LINELENGTH(WaistC, WaistE)
                WaistLen3 = LINELENGTH(WaistF, WaistI)
                WaistLen4 = LINELENGTH(WaistG, FSideWaist)
                ShellCalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select
    End Function

    ''' <summary>
    ''' Returns the back waist length between darts, built as the back dart routines build them,
    ''' including the evening of dart two's legs. With zero darts or more than 3, no case assigns a
    ''' value and 0 is returned. GetPantSloperDimensions then sees a mismatch but changes nothing,
    ''' because the back has no darts to widen.
    ''' </summary>
    Friend Function ShellCalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double
        Dim WaistB As Point2d, WaistC As Point2d, WaistE As Point2d
        Dim WaistF As Point2d, WaistH As Point2d, WaistI As Point2d, WaistJ As Point2d, TempC As Point2d

        TempC.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)   ' added 5/31/09
        TempC.Y = CbWaistPt.Y
        LegLength = LINELENGTH(TempC, BSideWaist) / 3

        Select Case udtShell.NumBWaistDarts
            Case 0
            Case 1          'FOR PLEATS ALSO.
                WaistC.X = CbWaistPt.X + udtShell.BDartPosition
                WaistC.Y = CbWaistPt.Y
                WaistB.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                WaistB.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistC)
                WaistLen2 = LINELENGTH(WaistB, BSideWaist)
                ShellCalcBackWaistLength = WaistLen1 + WaistLen2
            Case 2
                Locate(TempC, BSideWaist, LegLength, WaistH)
                Locate(WaistH, TempC, -(BDart / 2), WaistE)
                Locate(WaistH, TempC, BDart / 2, WaistF)

                Dim RDartLen As Double, LDartLen As Double, tempDartPt2 As Point2d
                tempDartPt2.X = WaistH.X
                tempDartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
                RDartLen = LINELENGTH(WaistE, tempDartPt2)
                LDartLen = LINELENGTH(WaistF, tempDartPt2)
                RDartLen = LDartLen - RDartLen
                Locate(WaistE, tempDartPt2, -RDartLen, WaistE)

                WaistC.X = CbWaistPt.X + udtShell.BDartPosition
                WaistC.Y = CbWaistPt.Y
                WaistB.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                WaistB.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistC)
                WaistLen2 = LINELENGTH(WaistB, WaistF)
                WaistLen3 = LINELENGTH(WaistE, BSideWaist)
                ShellCalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                Locate(TempC, BSideWaist, LegLength, WaistH)
                Locate(WaistH, TempC, -(BDart / 2), WaistE)
                Locate(WaistH, TempC, BDart / 2, WaistF)

                Dim RDartLen As Double, LDartLen As Double, tempDartPt2 As Point2d
                tempDartPt2.X = WaistH.X
                tempDartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
                RDartLen = LINELENGTH(WaistE, tempDartPt2)
                LDartLen = LINELENGTH(WaistF, tempDartPt2)
                RDartLen = LDartLen - RDartLen
                Locate(WaistE, tempDartPt2, -RDartLen, WaistE)

                Locate(BSideWaist, TempC, LegLength, WaistJ)
                ' In the three-dart case WaistH is reused for dart three's side leg once dart two
                ' no longer needs it.
                Locate(WaistJ, BSideWaist, -(BDart / 2), WaistI)
                Locate(WaistJ, BSideWaist, BDart / 2, WaistH)
                WaistC.X = CbWaistPt.X + udtShell.BDartPosition
                WaistC.Y = CbWaistPt.Y
                WaistB.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                WaistB.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, WaistC)
                WaistLen2 = LINELENGTH(WaistB, WaistF)
                WaistLen3 = LINELENGTH(WaistE, WaistI)
                WaistLen4 = LINELENGTH(WaistH, BSideWaist)
                ShellCalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select

    End Function

    ''' <summary>
    ''' Splits the half-circumference hip-to-waist difference 30/30/40 between front darts, back
    ''' darts and side seams, or 40/20/40 and 20/40/40 when the side seam is moved. Dividing by the
    ''' count plus one narrows darts as their number grows and allows zero darts. A difference of 6
    ''' with one front dart gives FDart 1.8 / 2 = 0.9 and SDart 1.2.
    ''' </summary>
    Friend Sub CalcSloperPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        ' expand if the pant waist is to get bigger
        Dim HipWaistDiff As Double, FPart As Double, BPart As Double, SPart As Double
        If giGarmentType = 5 Then
            HipWaistDiff = (udtMeas.HipCir + udtShell.HipEase) / 2 - (udtMeas.WaistCir + udtShell.WaistEase) / 2
        Else
            HipWaistDiff = (udtMeas.HipCir + udtShell.HipEase) / 2 - (udtShell.LowWaist + udtShell.WaistEase) / 2
        End If
        If udtShell.SsMove = 0 Then
            FPart = 0.3
            BPart = 0.3
            SPart = 0.4
        ElseIf udtShell.SsMove < 0 Then
            FPart = 0.4
            BPart = 0.2
            SPart = 0.4
        ElseIf udtShell.SsMove > 0 Then
            FPart = 0.2
            BPart = 0.4
            SPart = 0.4
        End If
        ' Changed to use # of darts to insure darts are narrorer if number of darts increase 4/8/13
        FDart = Math.Round((HipWaistDiff * FPart) / (udtShell.NumFWaistDarts + 1), 3)
        BDart = Math.Round((HipWaistDiff * BPart) / (udtShell.NumBWaistDarts + 1), 3)
        SDart = Math.Round((HipWaistDiff * SPart) / 2, 3)
    End Sub
    ''' <summary>
    ''' Builds a back shoulder dart that takes up the back shoulder's excess over the front shoulder
    ''' SloperFShLth, at least 0.25, and always sets gbBackShoulderDart. The dart point comes from
    ''' Locate from the shoulder midpoint with distance 3, heading for the center back waist at
    ''' (-gdBodyWidth, 0). The legs start gdBShldDiff / 2 either side of the midpoint.
    ''' </summary>
    Friend Sub SloperBackShoulderDarts()
        LocateMid(SloperBNeckPt, SloperBShoulderPt, MidShlth)
        BShLth = LINELENGTH(SloperBNeckPt, SloperBShoulderPt)
        ' A difference below 0.25 is replaced with 0.25, so a back shoulder no longer than the
        ' front still gets a 0.25 dart.
        gdBShldDiff = BShLth - SloperFShLth
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        If gbBackShoulderDart Then

            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            ' create a horizontal line from the side seam shoulding point
            ' the length of the distance between the sloper back and front
            Locate(MidShlth, dpP0, 3, SloperBShoulderDtPt)
            ' Half the difference goes on each side of the shoulder midpoint, so the legs start
            ' gdBShldDiff apart.
            Locate(MidShlth, SloperBNeckPt, gdBShldDiff / 2, SloperLeftDt)
            LegLength = LINELENGTH(SloperLeftDt, SloperBShoulderDtPt)
            Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2, SloperRightDt)
            ' Locate a temporary point along the horizontal line from the
            ' 3 inch point to approximately the same distance as the point just
            ' found along the shoulder line
            Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
            ' bend the horizontal line so it ares toward the left dart point
            dAngle = CalcAngle(SloperBShoulderDtPt, SloperRightDt, SloperLeftDt)
            ' construct is a new shoulder point that is the same distance as the
            ' ends of the shoulder dart
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperBShoulderPt)
            ' The shoulder point is swung about the dart point by the angle between the dart legs.
            ' The left leg is then found where the neck-to-NewBShldArm line crosses it, and the
            ' right leg is set to the same length from the dart point.
            LinePt(SloperBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)
            ' find where the new shoulder point crosses the dart line and create a new left point
            FindInt(SloperBNeckPt, NewBShldArm, SloperLeftDt, SloperBShoulderDtPt, SloperLeftDt)
            ' locate the right side dart point to open and close the dart
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperLeftDt)
            Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
        End If


    End Sub

    ''' <summary>
    ''' Builds the front side bust dart: the apex DartPoint, the dart legs SideTop and SideBottom on
    ''' the side seam, the side waist FSideWaist, the dart center, the stitched point SideDartPt and
    ''' the arm depth FArmDepth. The lower leg is the upper one turned about the apex by half the
    ''' waist dart angle. The legs are then lifted for the bust and limited by DartOverride and the
    ''' 2.5 rule, and FArmDepth is finally moved by udtShell.ArmDrop. Shared chest, waist and hip
    ''' fields are rewritten for the callers.
    ''' </summary>
    Friend Sub CalcSloperSheathSideBustDart(ByRef DartPoint As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d, _
        ByRef FSideWaist As Point2d, ByRef FArmDepth As Point2d, ByRef SideDartCenter As Point2d, ByRef SideDartPt As Point2d)
        ' SIDE BUST DART LOCATION ADJUSTMENT AND DART LENGTH
        ' x location is worked out below based upon a point along the arm depth line,
        If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
        BChest = (udtMeas.UnderBust + 4.0# + udtShell.ChestEase) / 4.0#
        ChestDiff = ((udtMeas.ChestCir + udtShell.ChestEase) / 4) - BChest
        If ChestDiff < 0 Then ChestDiff = 0
        ' FChest again exceeds BChest by twice ChestDiff. Chest in the shelf formula next still
        ' holds the previous routine's value, because it is refreshed a few lines below.
        FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0# + ChestDiff
        ' shelf, adjust as needed
        ArmShelf = Math.Abs((FChest - Chest) * 0.15)
        If ArmShelf < 0.25 Then
            ArmShelf = 0.25
        End If
        ' add side ease to chest with the new method (old style messed up body width line)
        FChest = FChest + udtShell.SideArmPoint     ' added 11/28/05
        FHip = FHip + udtShell.SideHipPoint ' added 11/28/05
        ' use old method and create a side ease line once again

        Dim A As Double, FWaist As Double

        FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4   ' front waist
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4   ' back waist
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' front hip
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4          ' back hip

        ' added 4/9/04 - force width to be no more than frontwidth / 2 + 1.25
        FSw = udtMeas.FWidth / 2.0#
        Chest = FSw - 0.25 + udtShell.FChestWidth
        Depth = udtMeas.Cf / 3 * 2
        Dim ArmDepth As Double
        Dim ArmPoint As Point2d, TempPt As Point2d
        ' roughly the same as front red line 2.5 from neck point
        ' this value is used to calculate the armdepth after
        ' the side waist corner has been calculated
        ArmDepth = Depth + 1 - udtMeas.Cb / 2
        ' new format for cross section line first point
        DartPoint.X = -udtShell.BustApex
        ' The apex is BustApex in from the center front and BustDepth below Cf + 2.75, the front
        ' neck level before FNeckPoint. Cf 14 and BustDepth 9 give 7.75 before BustAdj is added.
        DartPoint.Y = udtMeas.Cf + 2.75 - udtShell.BustDepth + BustAdj
        Cwd = CWDart(udtMeas.WaistCir + udtShell.WaistEase)
        BWDart = GetBackDartWidth(BWaist, BHip)
        ' This first side waist is a temporary point for the dart construction: gdBodyWidth less
        ' the back quarter waist and back dart, negated below, and 0.375 below ArmDepth = Depth +
        ' 1 - Cb / 2. It is replaced by a fixed waist corner further down.
        FSideWaist.X = gdBodyWidth - BWaist - BWDart
        FSideWaist.Y = ArmDepth - 0.375    ' this drop has been changed from 0.5 on 8/12/15 for ticket 32101
        ' first arm point
        ArmPoint.X = -Chest
        ' ArmPoint is read only when DartOverride is set, as the reference that turns the override
        ' into an angle.
        ArmPoint.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtShell.FChestLevel - udtShell.ArmDrop + BustAdj * 2    ' added 3/15,12, 10/28/15
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth

        FSideWaist.X = -FSideWaist.X
        FSideWaist.Y = FSideWaist.Y

        Dim WaistAng As Double

        '   this sub calculates the dart width at waist for waist shaping
        '   and corrects for the error from scaling errors
        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistAng)
        ' Only half the waist dart angle goes into the side bust dart.
        WaistAng = WaistAng / 2

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        ' LocatePtArc re-places FSideWaist from WaistLeftDart with the length FWaist - Cwd, the
        ' front quarter waist less the center waist dart from CWDart.
        LocatePtArc(WaistLeftDart, dpP1, FSideWaist, FWaist - Cwd, FSideWaist)        ' point at bwaist line

        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y
        ' dpP1 is the apex moved 1 toward the side, so SideTop is where the line from FArmDepth to
        ' the side waist meets the level line through the apex.
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)

        DartLength = LINELENGTH(DartPoint, SideTop)                   'this line lenght will not change
        ' SideBottom is SideTop turned about the apex by WaistAng at the same distance. The waist
        ' points below are turned by the same angle.
        LinePt(DartPoint, SideTop, DartLength, WaistAng, SideBottom)           'bottom dart points at proper angel

        ' relocate the waist point to compensate for the shift in location of the dart from the sideseam
        ' points going to the waist line get locatd back to the waist line
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        LinePt(DartPoint, WaistLeftDart, LegLength, WaistAng, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        LinePt(DartPoint, FSideWaist, LegLength, WaistAng, FSideWaist)

        ' locate the dart points to match the bustapex position
        ' adjust BustAdj to get dart upward if it hits the armhole at dart point
        SideTop.Y = SideTop.Y + BustAdj * 2    ' added 3/15,12, 10/28/15
        ' Both legs become DartLength + BustAdj / 2 long, after SideTop is lifted by twice
        ' BustAdj.
        Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)      ' adds bustadjusted to lenght to accoumidate for angle
        Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)

        ' SideBottom drops by the current FSideWaist.Y before FSideWaist is reset to the waist
        ' line at Y = 0.
        SideBottom.Y = SideBottom.Y - FSideWaist.Y      ' 4/20/09

        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)

        ' FSideWaist shifted to waist line to both come up with an armdepth point
        ' and to match with the back pant waist diff. 3/28/11
        FSideWaist.X = -(FHip - 0.75)     ' added 3/24/11 shift waist in for pant match    ' 4/20/09
        FSideWaist.Y = 0       ' added 4/1/11          ' 4/20/09
        ' The fixed side waist is 0.75 in from the plain quarter hip FHip set above. P0 is
        ' FArmDepth lifted by the bust and turned by the dart angle, and the lower leg is cut
        ' where the apex-to-SideBottom line crosses the P0-to-FSideWaist line.
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2    ' added 3/15,12, 10/28/15
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)
        ' INCHtoRAD turns twice the override into an angle from DartPoint and ArmPoint. The upper
        ' leg is turned back by that angle, and the same A turns FArmDepth at the end.
        If Not udtShell.DartOverride = 0 Then
            A = INCHtoRAD(DartPoint, ArmPoint, udtShell.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -A, SideTop)
        End If

        ' SideTop is set to the lower leg's length so both dart legs match.
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Locate(DartPoint, SideTop, LegLength, SideTop)
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        If SideBottomLength < 2.5 Then       ' 4/20/09
            'after all other adjustment check the lenght of line from bottom dart leg
            ' to the side waist. if the line is gets shorter than 2.5"
            ' then increase the angle at the side dart, both the marker and
            ' the sloper will have their points adjusted.
            dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
            ' Both legs are turned by a quarter of the dart angle in the same direction. A dart of
            ' 0.2 radians moves each leg by -0.05.
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -dAngle / 4, SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            LinePt(DartPoint, SideBottom, LegLength, -dAngle / 4, SideBottom)
        End If

        ' check to make sure the side seam is longer than front half of dart
        LocateMid(SideTop, SideBottom, SideDartCenter)
        ' The dart center moves to where the apex-to-midpoint line meets a line from SideBottom at
        ' the angle π - dAngle. SideDartPt is then placed from the apex toward that center with
        ' distance UFDartLength.
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, TempPt)
        FindInt(DartPoint, SideDartCenter, SideBottom, TempPt, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtShell.UFDartLength, SideDartPt)
        ' Move the armhole point from the ArmDepht point to the end of
        ' the sideup line, this keeps the amounth of ease in the side seams
        ' For more body shaping than the old 03-05-17
        Locate(FArmDepth, SideTop, udtShell.ArmDrop, FArmDepth)
        If Not udtShell.DartOverride = 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, -A, FArmDepth)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same split as CalcSloperPantDartUptake, but each side's share is divided by the
    ''' dart count itself, so both counts must be at least 1. A difference of 6 with one front dart
    ''' gives FDart 1.8, and SDart is 1.2.
    ''' </summary>
    Friend Sub CalcSloperSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        ' expand if the pant waist is to get bigger
        Dim HipWaistDiff As Double, FPart As Double, BPart As Double, SPart As Double

        If giGarmentType = 5 Then
            HipWaistDiff = (udtMeas.HipCir + udtShell.HipEase) / 2 - (udtMeas.WaistCir + udtShell.WaistEase) / 2
        Else
            HipWaistDiff = (udtMeas.HipCir + udtShell.HipEase) / 2 - (udtShell.LowWaist + udtShell.WaistEase) / 2
        End If

        If udtShell.SsMove = 0 Then
            FPart = 0.3
            BPart = 0.3
            SPart = 0.4
        ElseIf udtShell.SsMove < 0 Then
            FPart = 0.4
            BPart = 0.2
            SPart = 0.4
        ElseIf udtShell.SsMove > 0 Then
            FPart = 0.2
            BPart = 0.4
            SPart = 0.4
        End If
        ' dart width is the part divided by the number of darts
        FDart = Math.Round((HipWaistDiff * FPart) / udtShell.NumFWaistDarts, 3)
        BDart = Math.Round((HipWaistDiff * BPart) / udtShell.NumBWaistDarts, 3)
        SDart = Math.Round((HipWaistDiff * SPart) / 2, 3)
    End Sub

    ''' <summary>
    ''' Splits the half-circumference hip-to-waist difference 33% to the front darts and 33% to the
    ''' back darts, each divided by its count, and 34% over the two side seams, without rounding.
    ''' HipWaist 5.5 with one front dart gives FDart 1.815.
    ''' </summary>
    Friend Sub CalcSloperDressSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim HipWaistDiff As Double, SPart As Double
        HipWaistDiff = (udtMeas.HipCir + udtShell.HipEase) / 2 - (udtMeas.WaistCir + udtShell.WaistEase) / 2
        Dim WaistFWid As Double, WaistBWid As Double, HipFWid As Double, HipBWid As Double
        GetWaist(WaistFWid, WaistBWid)
        GetHip(HipFWid, HipBWid)
        FDart = HipWaistDiff * 0.33 / udtShell.NumFWaistDarts
        BDart = HipWaistDiff * 0.33 / udtShell.NumBWaistDarts
        SDart = HipWaistDiff * 0.34 / 2
    End Sub

    ''' <summary>
    ''' Resets only BArmDepth.Y. Both branches re-place BArmDepth from a waist corner BHip - 0.75
    ''' from the center back, using the front side seam length, and the last line puts X back at
    ''' BChest from the center back. The parameter is ByVal and hides the module field of the same
    ''' name, so nothing is written back through it.
    ''' </summary>
    Friend Sub CalcSloperBackArmDepth(ByVal dSloperFSideseamLength As Double, ByRef BSideWaist As Point2d, _
                                      ByRef ArmscyeTop As Point2d, ByRef BArmDepth As Point2d)
        ' this routine will calulate a new BArmDepth x,y coordinat line
        ' that is based upon the location of the SideWaist Coordinates.
        ' The object is to keep the side seam line slightly shorter than the
        ' side line to keep the side seam in back to sit straight on the bodice.
        ' first project the side seam into the back
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        ' P1 is BArmDepth turned about BSideWaist by gdRAngle. P0 is where the BSideWaist-P1 line
        ' crosses the waist line, running from the side waist to the center back.
        LinePt(BSideWaist, BArmDepth, LegLength, gdRAngle, P1)
        dpP0.X = BSideWaist.X
        dpP0.Y = 0
        dpP1.X = -gdBodyWidth
        dpP1.Y = 0
        FindInt(dpP0, dpP1, P1, BSideWaist, P0)
        ' If that crossing falls beyond the center back, P1 is raised by 0.1 and the crossing is
        ' found again, once only.
        If P0.X < dpP1.X Then
            P1.Y = P1.Y + 0.1
            FindInt(dpP0, dpP1, P1, BSideWaist, P0)
        End If
        ' angle between the side waist and the back waist at the y height of the side waist
        dAngle = CalcAngle(ArmscyeTop, BSideWaist, P0)
        ' The half angle is used only when the side waist lies toward the center back from the arm
        ' depth. In that case BArmDepth is first turned about ArmscyeTop by -dAngle and then
        ' placed from the waist corner. Otherwise it is placed from the waist corner toward its
        ' old position.
        dAngle = dAngle / 2
        ' use the front sideseam length as the distance the back sideseam travels
        If BSideWaist.X >= BArmDepth.X Then ' the side line is in back
            dpP2.X = BArmDepth.X
            dpP2.Y = BArmDepth.Y
            P0.X = -(gdBodyWidth - (BHip - 0.75))
            P0.Y = 0
            Locate(P0, dpP2, dSloperFSideseamLength, BArmDepth)
        Else
            dpP2.X = BArmDepth.X
            dpP2.Y = BArmDepth.Y
            LegLength = LINELENGTH(ArmscyeTop, dpP2)
            LinePt(ArmscyeTop, dpP2, LegLength, -dAngle, BArmDepth)
            P0.X = -(gdBodyWidth - (BHip - 0.75))
            P0.Y = 0
            Locate(P0, BArmDepth, dSloperFSideseamLength, BArmDepth)
        End If
        ' Only the Y from the Locate survives.
        BArmDepth.X = -(gdBodyWidth - BChest)
    End Sub

    ''' <summary>
    ''' Draws the leotard front on layer 195 from the neck down to a crotch strap, then calls
    ''' SloperLeotardBack, which reuses the dSloperFSideseamLength set here. The neck level and arm
    ''' depth come from Cb rather than Cf. The leg is cut by curves from the hip down to the strap
    ''' at Crotch = CrotchLength / 2 - 1.25 below the waist.
    ''' </summary>
    Friend Sub SloperLeotardFront()
        Dim V1 As Double, V2 As Double, V3 As Double
        Try
            gActiveCAD.SetLayer(-1, 195)
            gActiveCAD.SetColor(-1, colSloper)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)   ' added 3/15,12, 10/x/15
            Ff = udtMeas.Cb + 1.0# + udtShell.FNeckPoint   ' front neck to shoulder length
            'changed 01/11/08
            FSw = udtMeas.FWidth / 2.0#
            Chest = FSw - 0.25 + udtShell.FChestWidth
            Depth = udtMeas.Cb / 2  ' this opens the armhole
            FShHt = Math.Sqrt((udtMeas.FSlope ^ 2) - (FSw ^ 2))
            RiseA = (Ff - FShHt)
            RiseB = ((udtMeas.ShLth ^ 2) - (RiseA ^ 2))
            FShRise = FSw - Math.Sqrt((RiseB))
            ' CrotchLength 60 gives Crotch 28.75 and V2 13.375, the depth below the waist where
            ' the side curve turns toward the crotch.
            Crotch = (udtMeas.CrotchLength / 2) - 1.25
            V2 = (Crotch / 2) - 1
            ' V1 is really cwd * 2 and a comparison of front and back and work area amount
            V1 = udtShell.CrotchWidth / 2
            ' The neck point starts FShRise from the center front at height Ff, which is the
            ' shoulder line's run toward the center front from the shoulder point. NeckWidth is
            ' then applied with Locate, as on the bodice.
            SloperFNeckPt.X = -FShRise
            SloperFNeckPt.Y = Ff + BustAdj * 2    ' added 3/15,12, 10/28/15
            SloperFShoulderPt.X = -FSw
            SloperFShoulderPt.Y = FShHt + BustAdj * 2    ' added 3/15,12, 10/28/15
            Locate(SloperFNeckPt, SloperFShoulderPt, udtShell.NeckWidth, SloperFNeckPt)
            FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0#
            FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
            FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
            FChest = FChest + udtShell.SideArmPoint     ' added 11/28/05
            FHip = FHip + udtShell.SideHipPoint ' added 11/28/05

            GetSloperFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            FSideHip.X = -FHip
            FSideHip.Y = -udtShell.HipDepth
            FArmDepth.X = -FChest
            ' The armhole bottom sits Cb / 2 above the waist, lowered by udtShell.ArmDrop, and
            ' there is no side bust dart.
            FArmDepth.Y = Depth - udtShell.ArmDrop + BustAdj * 2    ' added 3/15,12, 10/28/15
            WaistLeftDart.X = FUDartPoint.X - V3 / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + V3 / 2
            WaistRightDart.Y = 0

            UarmMid.X = SloperFShoulderPt.X + 0.125
            UarmMid.Y = SloperFShoulderPt.Y - 0.75
            ' find armscye top

            ArmscyeTop.X = UarmMid.X + 0.25 - udtShell.FChestWidth
            ArmscyeTop.Y = (SloperFShoulderPt.Y - (SloperFShoulderPt.Y - FArmDepth.Y) / 2) + udtShell.FChestLevel
            ' second arm point
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' 2nd arm point same as front important that front and back lengths match,
            ' points change length after dart folding
            CfAtNeck = udtMeas.Cf - udtShell.FNeckDepth + BustAdj * 2    ' added 3/15,12, 10/28/15
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = CfAtNeck
            AddLineBP(dpP0, dpP1)
            ' new neck point, do arc between cf to new neck point
            dpP0.X = 0
            dpP0.Y = CfAtNeck
            dpP1.X = -0.25
            dpP1.Y = CfAtNeck
            AddArcBP(dpP0, dpP1, SloperFNeckPt)
            ' add shoulder line from left neckpoint to shoulder point
            AddLineBP(SloperFNeckPt, SloperFShoulderPt)
            SloperFShLth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)
            ' now do the shoulder seam to arm dept
            AddArcBP(SloperFShoulderPt, UarmMid, ArmscyeTop)
            gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot
            AddLineBP(FArmDepth, FSideWaist)
            dSloperFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' end of drawing front neck line

            ' section of leg below hip
            dpP1.X = -FHip
            ' The leg opening is a curve from the side waist to the hip side at V2 - 0.125 below
            ' the waist, then a curve across to the strap end, V1 from the center front at
            ' -Crotch. The center front runs straight down to the strap, and the strap is a level
            ' line.
            dpP1.Y = -(V2 - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(V2 - 0.125)
            AddArcBP(FSideWaist, dpP1, dpP2)
            dpP0.X = -FHip
            dpP0.Y = -(V2 - 0.125)
            dpP1.X = -(FHip - 0.25)
            dpP1.Y = dpP0.Y            ' mod 10/19/07 sloper crotch is half the circ
            dpP2.X = -V1
            dpP2.Y = -Crotch
            AddArcBP(dpP0, dpP1, dpP2)
            ' crotch is about 1/2 the thigh width, increasing the width to give more ease in
            ' larger sizes this is incorporated in the pant crotch area.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -Crotch
            AddLineBP(dpP0, dpP1)
            ' CF crotch straight strap
            dpP0.X = 0
            dpP0.Y = -Crotch
            dpP1.X = -V1
            dpP1.Y = -Crotch
            AddLineBP(dpP0, dpP1)
            SloperLeotardBack()
        Catch ex As Exception
            Dim ExText As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExText, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the leotard back on layer 196 and shifts it by gdSloperXOffset. The back arm depth is
    ''' placed from the side waist with the front side seam length, so SloperLeotardFront must run
    ''' first.
    ''' </summary>
    Friend Sub SloperLeotardBack()
        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)
        Dim V1 As Double, V2 As Double
        BChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4.0#
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4
        If udtShell.SideArmPoint > 0 Then
            BChest = BChest - udtShell.SideArmPoint
        ElseIf udtShell.SideArmPoint < 0 Then
            BChest = BChest + Math.Abs(udtShell.SideArmPoint)
        End If
        If udtShell.SideHipPoint > 0 Then
            BHip = BHip - udtShell.SideHipPoint
        ElseIf udtShell.SideHipPoint < 0 Then
            BHip = BHip + Math.Abs(udtShell.SideHipPoint)
        End If
        Cb = udtMeas.Cb
        Fb = Cb + 1.0# + udtShell.BNeckPoint
        Bsw = udtMeas.BWidth / 2.0#
        ' The back neck adds 2 to the circumference where the bodice adds 1: NeckCir 14 gives 3.5.
        Neck = ((udtMeas.NeckCir + 2.0#) / 2.0# - 1.0#) / 2.0#
        BShHt = Math.Sqrt(udtMeas.BSlope ^ 2 - (Bsw) ^ 2)
        Depth = udtMeas.Cb / 2         ' this sets the armdepth on the sloper back
        Crotch = (udtMeas.CrotchLength / 2) - 1.25
        ' V2 is the point at which the curve to crotch must take place
        V2 = (Crotch / 2) - 1
        ' V1 is really cwd * 2 and a comparison of front and back and work area amount
        V1 = udtSetting.CrotchWidth / 2
        SloperBNeckPt.X = -(gdSloperBodyWidth - Neck)
        SloperBNeckPt.Y = Fb
        SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt
        Locate(SloperBNeckPt, SloperBShoulderPt, udtShell.NeckWidth, SloperBNeckPt)
        GetSloperBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, dSloperFSideseamLength, BArmDepth)
        BSideHip.X = -(gdSloperBodyWidth - BHip)
        BSideHip.Y = -udtShell.HipDepth
        ' CbAtNeck is the back at neck
        CbAtNeck = Cb - udtShell.BNeckDepth
        SloperBNeckPt.Y = SloperBNeckPt.Y
        'Small contour at shoulder, line about 3/16" longer for bust adjustment
        SloperBShoulderPt.Y = SloperBShoulderPt.Y
        UarmMid.X = SloperBShoulderPt.X - 0.125     'added 11/01/05
        UarmMid.Y = SloperBShoulderPt.Y - 0.75
        ' find armscye top

        ArmscyeTop.X = UarmMid.X - 0.25 + udtShell.BChestWidth
        ArmscyeTop.Y = (SloperBShoulderPt.Y - (SloperBShoulderPt.Y - BArmDepth.Y) / 2) + udtShell.BChestLevel
        ' second arm point
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' end new code 4/1/05
        ' line from center back waist->neck->shoulder point->arm
        dpP0.X = -(gdSloperBodyWidth - 1)
        ' The center back starts from a waist point 1 in from the center back and runs up to the
        ' neck, so it slants. The same waist point starts the line down to the crotch further
        ' below.
        dpP0.Y = 0
        dpP1.X = -(gdSloperBodyWidth)     ' use for leotard
        dpP1.Y = CbAtNeck         ' squared off cloth places
        AddLineBP(dpP0, dpP1)
        ' back neck leotard point

        dpP0.X = -gdSloperBodyWidth     ' use for leotard
        dpP0.Y = CbAtNeck


        dpP1.X = -(gdSloperBodyWidth - 0.5) + udtShell.BNeckWidth    ' place a square on inside corner
        ' when the back neck is opened
        dpP1.Y = CbAtNeck + udtShell.BNeckHeight
        AddLineBP(dpP0, dpP1)
        ' square off the outside corner
        dpP0.X = -(gdSloperBodyWidth - 0.5) + udtShell.BNeckWidth     ' use for leotard
        dpP0.Y = CbAtNeck + udtShell.BNeckHeight     ' squared off cloth places
        dpP1.X = -(gdSloperBodyWidth - 0.75) + udtShell.BNeckWidth
        dpP1.Y = CbAtNeck + udtShell.BNeckHeight

        AddArcBP(dpP0, dpP1, SloperBNeckPt)

        AddLineBP(SloperBNeckPt, SloperBShoulderPt)
        AddArcBP(SloperBShoulderPt, UarmMid, ArmscyeTop)
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot
        AddLineBP(BArmDepth, BSideWaist)
        '********************************************************************************last drawn
        dpP1.X = -(gdSloperBodyWidth - BHip)
        dpP1.Y = -(V2 - 0.5)
        dpP2.X = -(gdSloperBodyWidth - BHip)
        dpP2.Y = -(V2 - 0.125)
        ' curve from the waist to the hip
        AddArcBP(BSideWaist, dpP1, dpP2)

        ' new section of back leg
        dpP0.X = -(gdSloperBodyWidth - BHip)
        ' The back leg curves from the hip side 2.75 toward the center back, reaching V2 + 2.75
        ' below the waist. It then curves to the strap end, V1 from the center back just above
        ' -Crotch, and a short line closes the strap.
        dpP0.Y = -(V2 - 0.125)

        dpP1.X = -(gdSloperBodyWidth - (BHip - 1.75))
        dpP1.Y = -(V2 + 2.25)

        dpP2.X = -(gdSloperBodyWidth - (BHip - 2.75))
        dpP2.Y = -(V2 + 2.75)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdSloperBodyWidth - (BHip - 2.75))
        dpP0.Y = -(V2 + 2.75)

        dpP1.X = -(gdSloperBodyWidth - V1 - 0.25)
        dpP1.Y = -(Crotch - 0.5)

        dpP2.X = -(gdSloperBodyWidth - V1)
        dpP2.Y = -(Crotch - 0.25)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - V1)
        dpP0.Y = -Crotch
        dpP1.X = -(gdBodyWidth - V1)
        dpP1.Y = -(Crotch - 0.25)
        AddLineBP(dpP0, dpP1)


        ' crotch is about 1/2 the thigh width, increasing the width to give more ease in
        ' larger sizes this is incorporated in the pant crotch area.
        dpP0.X = -(gdSloperBodyWidth - 1)
        dpP0.Y = 0
        dpP1.X = -(gdSloperBodyWidth)
        dpP1.Y = -Crotch
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdSloperBodyWidth - V1)
        dpP0.Y = -Crotch
        dpP1.X = -(gdSloperBodyWidth)
        dpP1.Y = -Crotch
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdSloperXOffset
        dpP0.Y = 0
        SeparatePieces(196, dpP0)

    End Sub

    ''' <summary>
    ''' Leaves FSideWaist on the waist line, Y = 0, at X = -FWaist, which is FWaist from the center
    ''' front.
    ''' </summary>
    Friend Sub GetSloperFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As Point2d)
        Select Case udtShell.WaistFit
            Case 1
                FSideWaist.X = -FWaist
            Case 2
                FSideWaist.X = -(FHip - 1.5)
            Case 3
                FSideWaist.X = -FChest
        End Select
        FSideWaist.X = -FWaist
        FSideWaist.Y = 0
    End Sub
    ''' <summary>
    ''' Leaves BSideWaist on the waist line, Y = 0, at BWaist from the center back at -gdBodyWidth.
    ''' </summary>
    Friend Sub GetSloperBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)
        ' calculate back side waist corner 3/29/11
        Select Case udtShell.WaistFit
            Case 1
                BSideWaist.X = -(gdBodyWidth - BWaist)
            Case 2
                BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
            Case 3
                BSideWaist.X = -(gdBodyWidth - BChest)
        End Select
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
    End Sub

End Module
