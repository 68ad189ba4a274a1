' Builds the men's sloper outlines in the active CAD drawing: a shirt front and back with armholes
' and a back shoulder dart, and pant waistlines with one to three front or back darts, including
' back versions turned about the side hip ("wild cut"). Nearly every intermediate point and length
' is a module-level Private field shared between subs, so call order matters. SloperShirtFront
' computes the front, stores SloperFShlth and then calls SloperShirtBack, whose
' SloperBackShoulderDarts reads that length. Each pant Draw sub first calls
' GetPantSloperDimensions, which gets dart widths from CalcSloperPantDartUptake and checks them
' against ShellCalcFrontWaistLength and ShellCalcBackWaistLength. Input comes from the global
' udtMeas, udtShell, udtSetting and udtStyle structures, and output is drawn lines and arcs plus a
' few global lengths.
Imports System.Math

Module modMenSlopers
    ''' <summary>
    ''' Angle set only by GetSloperFrontLowerArmholePoint when udtShell.TummyAdj is positive; it
    ''' turns both the armhole depth point and the lower armhole mid point about ArmscyeTop.
    ''' </summary>
    Private dShellBellyAdjAngle As Double

#Region "Front / Back Pant Sloper Variables"
    ''' <summary>
    ''' Segment lengths summed by both waist-length functions; each call overwrites them, so they
    ''' hold only the segments of the most recent call.
    ''' </summary>
    Private WaistLen1 As Double, WaistLen2 As Double, WaistLen3 As Double, WaistLen4 As Double
    ''' <summary>
    ''' Back shoulder dart apex and leg ends, written by SloperBackShoulderDarts and drawn right
    ''' after it by SloperShirtBack.
    ''' </summary>
    Private SloperBShoulderDtPt As Point2d, SloperLeftDt As Point2d, SloperRightDt As Point2d
    ''' <summary>
    ''' The mid crotch and mid hip points are set directly by GetPantSloperDimensions rather than
    ''' returned through its parameters.
    ''' </summary>
    Private FMidCrotch As Point2d, BMidCrotch As Point2d, FMidHip As Point2d, BMidHip As Point2d
    Private FSideHip As Point2d, BSideHip As Point2d, CfWaistPt As Point2d
    ''' <summary>
    ''' CbAtNeck is the top of the back centerline in SloperShirtBack: udtMeas.Cb less
    ''' udtShell.BNeckDepth.
    ''' </summary>
    Private BSideWaist As Point2d, SloperBNeckPt As Point2d, CbAtNeck As Double
    Private lReturnVal As Long
#End Region

#Region "General Sloper Variables"
    ''' <summary>
    ''' CbDartPt is used only by the one-dart wild cut; RDartLen and LDartLen are scratch values for
    ''' making both legs of the second back dart equal.
    ''' </summary>
    Private CbDartPt As Point2d, RDartLen As Double, LDartLen As Double, MidDart2 As Point2d, MidDart3 As Point2d
    ''' <summary>
    ''' Waist seam lengths with dart intakes left out; GetPantSloperDimensions compares them with
    ''' the FWaist and BWaist targets.
    ''' </summary>
    Private FWaistLen As Double, BWaistLen As Double
    ''' <summary>
    ''' dAngle is shared by the shoulder dart code and the wild cut rotations, so each sub must set
    ''' it before use.
    ''' </summary>
    Private CenterWaist As Point2d, BCrotchPt As Point2d, FCrotchPt As Point2d, dAngle As Double
#End Region

#Region "Calc Back Armscye Dart Variables"
    ''' <summary>
    ''' SloperFShlth comes from SloperShirtFront and must be set before SloperBackShoulderDarts
    ''' runs, because the back dart width is measured against it.
    ''' </summary>
    Private MidShlth As Point2d, NewBShldArm As Point2d, SloperFShlth As Double
#End Region

#Region "Calculate Shell Points Variables"
    ''' <summary>
    ''' The armhole points are reused: the front fills them first and the back then overwrites them.
    ''' </summary>
    Private ArmscyeTop As Point2d, UArmMid As Point2d, LArmMid As Point2d, BArmDepth As Point2d, SloperFShoulderPt As Point2d, SloperBShoulderPt As Point2d
    Private CbWaistPt As Point2d
    ''' <summary>
    ''' Widths here are quarter circumferences plus ease, so one front plus one back piece covers
    ''' half the body.
    ''' </summary>
    Private FHip As Double, BHip As Double, FWaist As Double, BWaist As Double, SDart As Double, Sideseam As Double, CFront As Double, CBack As Double
    Private Crotch As Double, FGrain As Double, BGrain As Double, FHem As Double, BHem As Double, FCrotchExt As Double, BCrotchExt As Double
    Private RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d, RDart2 As Point2d, LDart2 As Point2d, DartPt2 As Point2d
    Private RDart3 As Point2d, LDart3 As Point2d, DartPt3 As Point2d, FDart As Double, BDart As Double, FSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused by every sub and by GetSloperFrontLowerArmholePoint; a value is good
    ''' only until the next assignment or call.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d
    Private Neck As Double, Depth As Double, FChest As Double, Fb As Double, BShHt As Double, Bsw As Double, FinLength As Double
#End Region

#Region "ShellCalcFrontBackPoints Variables"
    Private P0 As Point2d
    Private Ff As Double, FSw As Double, FShHt As Double, FShRise As Double
    Private RiseA As Double, RiseB As Double, FArmDepth As Point2d, LegLength As Double
#End Region

    ''' <summary>
    ''' Computes and draws the front shirt sloper, then draws the back through SloperShirtBack. That
    ''' call sits inside this Try, so an exception in the back also ends up in this handler.
    ''' </summary>
    Friend Sub SloperShirtFront()
        Try
            'Calculate Shell Points
            gActiveCAD.SetLayer(-1, 195)
            ' The front is drawn on layer 195 and the back on 196; SeparatePieces later receives
            ' 196, so the two pieces must stay on separate layers.
            gActiveCAD.SetColor(-1, colSloper)

            ' The waist is at Y = 0, so a negative FinLength puts the hip line below it; a
            ' HipDepth of 8 gives Y = -8.
            FinLength = -udtShell.HipDepth
            ' Ff is the Y of the front neck point; with Cf 17 and FNeckPoint 0 it is 19.75.
            Ff = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint
            FSw = udtMeas.FWidth / 2
            ' The shoulder height is the vertical leg of a right triangle with hypotenuse gdFSlope
            ' and horizontal leg FSw, plus two shell offsets. For example, slope 18 and FSw 8 give
            ' Sqrt(324 - 64) = 16.12. If gdFSlope is smaller than FSw, Sqrt returns NaN.
            FShHt = Sqrt((gdFSlope ^ 2) - (FSw ^ 2)) + udtShell.FShoulderPoint + udtShell.ShoulderHeight
            ' RiseA is the vertical drop from neck to shoulder, and RiseB is the squared
            ' horizontal run of a shoulder of length ShLth over that drop. Continuing the example
            ' with ShLth 6: RiseA = 19.75 - 16.12 = 3.63 and RiseB = 36 - 13.18 = 22.82. The run
            ' is then about 4.78, so FShRise = 8 - 4.78 = 3.22 and the neck sits 3.22 left of
            ' center front. A negative RiseB gives NaN.
            RiseA = Ff - FShHt
            RiseB = (udtMeas.ShLth ^ 2) - (RiseA ^ 2)
            FShRise = FSw - Sqrt(RiseB)
            ' For example, Cf 17 and Cb 18 give 17 - 6 - 1 = 10, and the armhole depth is 10 less
            ' ArmDrop.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            ' Chest 40 with 4 ease gives 11. The front side seam runs from X = -11 at the
            ' underarm, with waist and hip lines at their own quarter widths.
            FChest = (udtMeas.ChestCir + udtShell.ChestEase) / 4
            FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
            FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtShell.ArmDrop

            ' Bnk is the top of the center front line, where the neck curve starts.
            Dim Bnk As Double = udtMeas.Cf - udtShell.FNeckDepth
            Dim SloperFNeckPt As Point2d
            SloperFNeckPt.X = -FShRise
            SloperFNeckPt.Y = Ff
            SloperFShoulderPt.X = -FSw
            SloperFShoulderPt.Y = FShHt
            ' The neck point is passed to Locate both as its start and as its result, so it is
            ' recomputed from its old value toward the shoulder point using NeckWidth.
            Locate(SloperFNeckPt, SloperFShoulderPt, udtShell.NeckWidth, SloperFNeckPt)

            ' Center front runs along X = 0 from the hip line up to Bnk. The neck arc then starts
            ' there, passes 0.25 to the left, and ends at the neck point.
            dpP0.X = 0 : dpP0.Y = FinLength
            dpP1.X = 0 : dpP1.Y = Bnk
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0 : dpP0.Y = Bnk
            dpP1.X = -0.25 : dpP1.Y = Bnk
            AddArcBP(dpP0, dpP1, SloperFNeckPt)

            ' A positive ShoulderLength raises the shoulder point by 0.25 and recomputes it from
            ' the neck point with the negated length. With zero or negative values the point stays
            ' as computed.
            If udtShell.ShoulderLength > 0 Then
                If udtShell.ShoulderLength > 0 Then SloperFShoulderPt.Y = SloperFShoulderPt.Y + 0.25
                Locate(SloperFShoulderPt, SloperFNeckPt, -udtShell.ShoulderLength, SloperFShoulderPt)
            End If

            'draw shoulder line
            AddLineBP(SloperFNeckPt, SloperFShoulderPt)
            ' This length must be stored before SloperShirtBack runs, because the back dart width
            ' is the back shoulder length minus this value.
            SloperFShlth = LINELENGTH(SloperFNeckPt, SloperFShoulderPt)

            ' The upper armhole arc passes 0.125 toward center and 0.75 below the shoulder.
            ' ArmscyeTop is FChestWidth in from the shoulder, at half the height between shoulder
            ' and armhole depth, shifted by FChestLevel. Example: shoulder Y 16.12 and depth Y 9
            ' give 12.56.
            UArmMid.X = SloperFShoulderPt.X + 0.125
            UArmMid.Y = SloperFShoulderPt.Y - 0.75
            ArmscyeTop.X = SloperFShoulderPt.X + 0.25 - udtShell.FChestWidth
            ArmscyeTop.Y = (SloperFShoulderPt.Y - ((SloperFShoulderPt.Y - FArmDepth.Y) / 2)) + udtShell.FChestLevel
            ' FArmDepth is passed ByRef, and with a tummy adjustment it is turned, so the lower
            ' arc and underarm line below use the moved point.
            GetSloperFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)


            'draw upper armscye
            AddArcBP(SloperFShoulderPt, UArmMid, ArmscyeTop)
            ' Top and bottom arc lengths go into globals, and their sum is the full front armhole
            ' length.
            gdSloperFArmTop = LENGTHOFARC(SloperFShoulderPt, UArmMid, ArmscyeTop)

            'draw lower armscye
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdSloperFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

            gdSloperFArmLength = gdSloperFArmTop + gdSloperFArmBot

            ' The underarm line runs from center front to the armhole depth point at that point's
            ' current Y.
            dpP0.X = 0 : dpP0.Y = FArmDepth.Y : AddLineBP(dpP0, FArmDepth)
            ' Waist line at Y = 0 and hip line at FinLength, each from center front out to its
            ' quarter width.
            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = -FWaist : dpP1.Y = 0
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0 : dpP0.Y = FinLength
            dpP1.X = -FHip : dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)

            ' The back comes after the front because its shoulder dart reads SloperFShlth and it
            ' reuses the armhole fields.
            SloperShirtBack()

        Catch ex As Exception
            ' GetCurrentMethod runs inside this handler, so errors from the back are reported
            ' under this sub's name too.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back shirt sloper on layer 196. Its center back is at X = -gdSloperBodyWidth, and
    ''' its underarm, waist and hip lines are measured from X = -gdBodyWidth. It then moves the
    ''' layer by gdSloperXOffset.
    ''' </summary>
    Friend Sub SloperShirtBack()
        gActiveCAD.SetLayer(-1, 196)
        gActiveCAD.SetColor(-1, colSloper)

        FinLength = -udtShell.HipDepth
        ' This local FChest hides the module field of the same name for the rest of this sub.
        Dim FChest As Double = (udtMeas.ChestCir + udtShell.ChestEase) / 4
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
        Fb = udtMeas.Cb + 1
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        ' Example: NeckCir 16 gives (17 / 2 - 1) / 2 = 3.75, and the neck point then sits 3.5 from
        ' center back.
        Neck = ((udtMeas.NeckCir + 1) / 2) - 1
        Neck = Neck / 2
        Bsw = udtMeas.BWidth / 2
        ' Same right-triangle shoulder height as the front, using gdBSlope and half the back
        ' width; NaN if the slope is shorter than the half width.
        BShHt = Sqrt((gdBSlope ^ 2) - ((udtMeas.BWidth / 2) ^ 2)) + udtShell.BShoulderPoint + udtShell.ShoulderHeight
        ' With gdBodyWidth 22 and FChest 11, the back armhole depth point is at X = -11, the same
        ' X as the front one.
        BArmDepth.X = -(gdBodyWidth - FChest)
        BArmDepth.Y = Depth - udtShell.ArmDrop

        SloperBNeckPt.X = -(gdSloperBodyWidth - (Neck - 0.25))
        SloperBNeckPt.Y = Fb
        SloperBShoulderPt.X = -(gdSloperBodyWidth - Bsw)
        SloperBShoulderPt.Y = BShHt

        ' Neck width is applied as on the front. A positive ShoulderLength only raises the
        ' shoulder by 0.25, without the re-measuring done on the front.
        Locate(SloperBNeckPt, SloperBShoulderPt, udtShell.NeckWidth, SloperBNeckPt)
        If udtShell.ShoulderLength > 0 Then SloperBShoulderPt.Y = SloperBShoulderPt.Y + 0.25

        ''Draw Back Centerline
        CbAtNeck = udtMeas.Cb - udtShell.BNeckDepth
        dpP0.X = -gdSloperBodyWidth : dpP0.Y = FinLength
        dpP1.X = -gdSloperBodyWidth : dpP1.Y = CbAtNeck
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdSloperBodyWidth : dpP0.Y = CbAtNeck
        dpP1.X = -(gdSloperBodyWidth - 0.5) : dpP1.Y = CbAtNeck
        AddArcBP(dpP0, dpP1, SloperBNeckPt)

        ' Passing 0 aims the dart apex toward (-gdBodyWidth, 0), the back waist at center.
        SloperBackShoulderDarts(0)
        ' The shoulder is drawn as two pieces with the dart between them: neck to left leg, left
        ' leg to apex, then right leg to shoulder and right leg to apex.
        AddLineBP(SloperBNeckPt, SloperLeftDt)
        AddLineBP(SloperLeftDt, SloperBShoulderDtPt)
        AddLineBP(SloperRightDt, SloperBShoulderPt)
        AddLineBP(SloperRightDt, SloperBShoulderDtPt)


        ' As on the front, the mid point is nudged 0.125 toward center and 0.75 down, and
        ' ArmscyeTop is placed using BChestWidth and BChestLevel.
        UArmMid.X = SloperBShoulderPt.X - 0.125
        UArmMid.Y = SloperBShoulderPt.Y - 0.75

        ArmscyeTop.X = (UArmMid.X - 0.25) + udtShell.BChestWidth
        ArmscyeTop.Y = (SloperBShoulderPt.Y - ((SloperBShoulderPt.Y - BArmDepth.Y) / 2)) + udtShell.BChestLevel
        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        AddArcBP(SloperBShoulderPt, UArmMid, ArmscyeTop)
        gdSloperBArmTop = LENGTHOFARC(SloperBShoulderPt, UArmMid, ArmscyeTop)
        ' The lower back arc passes through a point 0.25 straight below ArmscyeTop and ends at the
        ' armhole depth point.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdSloperBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdSloperBArmLength = gdSloperBArmTop + gdSloperBArmBot
        ' The underarm line ends at X = -gdBodyWidth, the same X used for the waist and hip lines
        ' below.
        dpP1.X = -gdBodyWidth : dpP1.Y = BArmDepth.Y : AddLineBP(BArmDepth, dpP1)

        ''draw waist line
        dpP0.X = -gdBodyWidth : dpP0.Y = 0
        dpP1.X = -(gdBodyWidth - BWaist) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ''draw hip line
        dpP0.X = -gdBodyWidth : dpP0.Y = FinLength
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        ' SeparatePieces gets layer 196 and a point at X = gdSloperXOffset after all back entities
        ' are drawn; anything drawn on 196 later would not be included.
        dpP0.X = gdSloperXOffset : dpP0.Y = 0
        SeparatePieces(196, dpP0)
    End Sub

    ''' <summary>
    ''' Works on the global gdp back points and compares the back shoulder length with gdFShLth. A
    ''' difference of 0.25 or more becomes a dart of that width. A difference of 0 or less gives no
    ''' dart and cuts the back shoulder to the front length. Anything between is raised to a 0.25
    ''' dart. Example: 6.4 against 6 gives a 0.4 dart, 6.1 gives 0.25, and 5.9 gives no dart.
    ''' </summary>
    Friend Sub SloperCalcBackArmscyeDarts()
        LocateMid(gdpBNeckPt, SloperBShoulderPt, MidShlth)
        Dim SloperBShoulderLth As Double = LINELENGTH(gdpBNeckPt, SloperBShoulderPt)
        gdBShldDiff = SloperBShoulderLth - gdFShLth
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        ElseIf gdBShldDiff <= 0 Then
            gbBackShoulderDart = False
            Locate(gdpBNeckPt, SloperBShoulderPt, gdFShLth, SloperBShoulderPt)
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If

        If gbBackShoulderDart Then
            dpP0.X = -gdBodyWidth : dpP0.Y = 0
            ' The apex is 3 units along from the shoulder midpoint toward the back waist at
            ' (-gdBodyWidth, 0).
            Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)
            ' The legs start half the dart width on each side of the midpoint. The right leg is
            ' then re-placed along its own line at the left leg's length, so both legs have equal
            ' length.
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)

            ' The shoulder point is turned about the apex by the dart angle into NewBShldArm. The
            ' left leg end is then replaced by the intersection of the neck-to-NewBShldArm line
            ' with the left leg line, and the right leg is matched to its new length.
            LegLength = LINELENGTH(gdpBShoulderDtPt, SloperBShoulderPt)
            LinePt(gdpBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            ' The angle is measured again from the adjusted legs, and the shoulder point is turned
            ' back by its negative about the apex.
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)

            LegLength = LINELENGTH(gdpBShoulderDtPt, SloperBShoulderPt)
            LinePt(gdpBShoulderDtPt, SloperBShoulderPt, LegLength, -dAngle, SloperBShoulderPt)

            ' Both points share an X of 0.5 in from the shoulder plus BChestWidth; their Ys are 5
            ' and 6.5 below it plus BChestLevel. P0 is preset to the apex height at X = 0. With
            ' the apex and shoulder these go to FindArcInt, which produces a new gdpLeftBackDt.
            dpP0.X = SloperBShoulderPt.X - 0.5 + udtSetting.BChestWidth : dpP0.Y = SloperBShoulderPt.Y - 5 + udtSetting.BChestLevel
            dpP1.X = SloperBShoulderPt.X - 0.5 + udtSetting.BChestWidth : dpP1.Y = SloperBShoulderPt.Y - 6.5 + udtSetting.BChestLevel
            P0.X = 0 : P0.Y = gdpBShoulderDtPt.Y
            FindArcInt(gdpBShoulderDtPt, P0, SloperBShoulderPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)

            ' The right leg end is the new left leg end turned by -dAngle about the apex, so the
            ' legs keep equal length and the measured angle.
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)

        End If

    End Sub

    ''' <summary>
    ''' Computes every pant reference point and width, writing them to the ByRef arguments; the Draw
    ''' subs pass the same-named module fields, so the results land there. Type 5 works from the
    ''' measured waist and a level waist at gdSideseam. Other types use LowWaist, move the centers
    ''' in by the dart widths, and correct dart widths to match the measured seam length. Type 5
    ''' leaves early with its own crotch curve points.
    ''' </summary>
    Friend Sub GetPantSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim GirthSlopeReq As Double, Diff As Double
        Select Case giGarmentType
            Case 5
                FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
                BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

                Sideseam = gdSideseam
                CFront = (Sideseam - 0.125)
                CBack = (Sideseam - 0.25)

            Case Else
                ' Types other than 5 take their waist width from udtShell.LowWaist, not from the
                ' measured waist.
                FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4
                BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4

                ' Both branches come to front + SsMove/2 and back - SsMove/2, so the sum stays the
                ' same. Example: SsMove 1 gives front +0.5 and back -0.5, and -1 gives front -0.5
                ' and back +0.5.
                Select Case udtShell.SsMove
                    Case 0 'no change in pants center
                    Case Is > 0
                        FWaist = FWaist + (udtShell.SsMove / 2)
                        BWaist = BWaist - (udtShell.SsMove / 2)
                    Case Is < 0
                        FWaist = FWaist + (udtShell.SsMove / 2)
                        BWaist = BWaist + (Math.Abs(udtShell.SsMove / 2))
                End Select
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4

                Select Case udtShell.SsMove
                    Case 0 'no change in pants center

                    Case Is > 0
                        FHip = FHip + (udtShell.SsMove / 2)
                        BHip = BHip - (udtShell.SsMove / 2)
                    Case Is < 0
                        FHip = FHip + (udtShell.SsMove / 2)
                        BHip = BHip + (Math.Abs(udtShell.SsMove / 2))
                End Select
                ' All three heights use gdSideseam, so the center front, center back and side
                ' waist start level.
                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront

        End Select
        gdFCrotch = 0.25
        gdBCrotch = 0.5
        ' Example with FHip and BHip both 10.5 and no shell adjustment: FCrotchExt = 2.625 and
        ' BCrotchExt = 5.25 - 0.75 = 4.5.
        FCrotchExt = (FHip * gdFCrotch) + udtShell.FCrotchExt
        BCrotchExt = (BHip * gdBCrotch) - 0.75 + udtShell.BCrotchExt
        ' The two hips plus both crotch extensions must reach thigh + 2.5, and any shortfall is
        ' split between the extensions. Continuing the example with thigh 27: sum 28.125 against
        ' 29.5 gives Diff -1.375, so each extension gains 0.6875. A sum at or above the target
        ' changes nothing.
        GirthSlopeReq = FHip + BHip + (FCrotchExt + BCrotchExt)
        Diff = GirthSlopeReq - (gdThighCir + 2.5)
        If GirthSlopeReq < (gdThighCir + 2.5) Then
            FCrotchExt = FCrotchExt + Math.Abs((Diff / 2))
            BCrotchExt = BCrotchExt + Math.Abs((Diff / 2))
        End If
        ' gdBodyWidth cancels in BGrain, which reduces to (BCrotchExt + BHip) / 2, the mirror of
        ' FGrain.
        FGrain = (FHip + FCrotchExt) / 2
        BGrain = (gdBodyWidth + BCrotchExt - (gdBodyWidth - BHip)) / 2
        ' Each hem half starts at half the hem circumference and is shifted by SsMove in the same
        ' way as waist and hip.
        FHem = udtShell.PantsHemCir / 2
        BHem = udtShell.PantsHemCir / 2

        Select Case udtShell.SsMove
            Case 0 'no change in pants center
            Case Is > 0
                FHem = FHem + (udtShell.SsMove / 2)
                BHem = BHem - (udtShell.SsMove / 2)
            Case Is < 0
                FHem = FHem + (udtShell.SsMove / 2)
                BHem = BHem + (Math.Abs(udtShell.SsMove / 2))
        End Select

        ' Dart widths must exist here because the waist points below are offset by them.
        CalcSloperPantDartUptake(FDart, BDart, SDart)
        Select Case giGarmentType
            Case 5

                ' For type 5 the waist is level at gdSideseam, with center front at X = 0, center
                ' back at X = -gdBodyWidth, and each side waist 0.75 in from its hip.
                CfWaistPt.X = 0 : CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = gdSideseam

                FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = gdSideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75)) : BSideWaist.Y = gdSideseam

                'Locate Crotch points
                Crotch = gdCrotchDepth + udtSetting.CrotchEase
                ' Crotch points are Crotch below the side waist. The front one extends right of
                ' center front to a positive X, and the back one extends left of -gdBodyWidth.
                FCrotchPt.X = FCrotchExt : FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt) : BCrotchPt.Y = BSideWaist.Y - Crotch

                'Locate Hip points
                FMidHip.X = 0 : FMidHip.Y = (gdSideseam - (udtShell.HipDepth / 2)) + udtShell.FCrotchBreak
                BMidHip.X = -gdBodyWidth : BMidHip.Y = (gdSideseam - (udtShell.HipDepth / 2)) + udtShell.BCrotchBreak

            Case Else
                ' Center front moves left by one front dart width and center back right by one
                ' back dart width; each side waist moves in from its hip by SDart.
                CfWaistPt.X = -FDart : CfWaistPt.Y = CFront
                CbWaistPt.X = -(gdBodyWidth - BDart) : CbWaistPt.Y = CBack

                FSideWaist.X = -(FHip - SDart) : FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - SDart)) : BSideWaist.Y = Sideseam

                'Locate Crotch points
                Crotch = gdCrotchDepth + udtShell.CrotchEase
                FCrotchPt.X = FCrotchExt : FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt) : BCrotchPt.Y = BSideWaist.Y - Crotch
                'Locate Hip points
                FMidHip.X = 0 : FMidHip.Y = (FSideWaist.Y - udtShell.HipDepth) + udtShell.FCrotchBreak
                BMidHip.X = (CbWaistPt.X) : BMidHip.Y = (BSideWaist.Y - udtShell.HipDepth) + udtShell.BCrotchBreak

        End Select
        ' Side hip points are a full HipDepth below their side waist, so any side drop applied
        ' later does not move them.
        FSideHip.X = -FHip : FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = BSideWaist.Y - udtShell.HipDepth

        ' Each drop is applied only when positive, by recomputing the waist point toward its hip
        ' point by the drop amount.
        If udtShell.CfDrop > 0 Then Locate(CfWaistPt, FMidHip, udtShell.CfDrop, CfWaistPt)
        If udtShell.CbDrop > 0 Then Locate(CbWaistPt, BMidHip, udtShell.CbDrop, CbWaistPt)

        If udtShell.SsDrop > 0 Then
            Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If

        ' Type 5 chooses its crotch curve style from udtStyle. Exit Sub means the waist-length
        ' check and the udtShell crotch curve code below never run for it.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.FCrotchCurve
                    Case 0
                        FMidCrotch.X = FMidHip.X + udtShell.FCrotchWidth
                        FMidCrotch.Y = FMidHip.Y - 0.5 + udtShell.FCrotchHeight
                    Case 1
                        Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                        FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                        FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
                End Select
                Select Case udtStyle.BCrotchCurve
                    Case 0
                        BMidCrotch.X = BMidHip.X + udtShell.BCrotchWidth
                        BMidCrotch.Y = BMidHip.Y - 0.5 + udtShell.BCrotchHeight
                    Case 1
                        Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
                        BMidCrotch.X = BMidCrotch.X + udtShell.BCrotchWidth
                        BMidCrotch.Y = BMidCrotch.Y + udtShell.BCrotchHeight
                End Select
                Exit Sub

            Case Else
                ' The seam lengths leave out dart intakes; any difference at three decimals is
                ' spread over the darts. Example: front 9.0 against 8.5 with 2 darts adds 0.25 to
                ' each. With no front darts, FDart becomes the whole difference and center front
                ' moves by it. Back darts change only when their count is positive.
                FWaistLen = ShellCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                BWaistLen = ShellCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)

                If Round(FWaistLen, 3) <> Round(FWaist, 3) Or Round(BWaistLen, 3) <> Round(BWaist, 3) Then
                    If udtShell.NumFWaistDarts > 0 Then
                        FDart = FDart + ((FWaistLen - FWaist) / udtShell.NumFWaistDarts)
                    Else
                        FDart = FWaistLen - FWaist
                        CfWaistPt.X = CfWaistPt.X - FDart
                    End If
                    If udtShell.NumBWaistDarts > 0 Then BDart = BDart + ((BWaistLen - BWaist) / udtShell.NumBWaistDarts)
                End If
        End Select
        ' The front mid hip is re-placed along the side-hip line at a distance equal to FHip,
        ' which is the absolute X of FSideHip.
        Locate(FSideHip, FMidHip, Math.Abs(FSideHip.X), FMidHip)
        ' Case 1 first moves the mid hip X to one sixth of the crotch extension; for example,
        ' FCrotchPt.X 3 gives 0.5. The mid crotch is then placed from it relative to center front
        ' waist and shifted by the shell width and height.
        Select Case udtShell.FCrotchCurve
            Case 0
                Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
            Case 1
                FMidHip.X = FCrotchPt.X / 6
                Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
        End Select

        ' The back mid hip is re-placed BHip from the side hip. Case 0 sets the mid crotch
        ' directly from the crotch point. Case 1 first sets the mid hip X to BCrotchPt.X plus a
        ' seventh of its size; for example, -26 becomes -26 + 3.714 = -22.286.
        Locate(BSideHip, BMidHip, BHip, BMidHip)
        Select Case udtShell.BCrotchCurve
            Case 0
                BMidCrotch.X = BCrotchPt.X + 0.25 + udtShell.BCrotchWidth
                BMidCrotch.Y = BCrotchPt.Y + udtShell.BCrotchHeight
            Case 1
                BMidHip.X = BCrotchPt.X + Math.Abs(BCrotchPt.X / 7)
                Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
                BMidCrotch.X = BMidCrotch.X + udtShell.BCrotchWidth
                BMidCrotch.Y = BMidCrotch.Y + udtShell.BCrotchHeight
        End Select
    End Sub

    ''' <summary>
    ''' Adds up the front waist segments between darts. Dart 1 sits FDartPosition left of center
    ''' front. Dart 2 is centered one third of the way from MidWaist toward the side, and dart 3 one
    ''' third in from the side. Every dart removes FDart. Points arrive ByVal, so the caller's
    ''' points stay put, but the shared LegLength is overwritten. A dart count of 0 or above 3
    ''' returns the straight center-to-side length.
    ''' </summary>
    Friend Function ShellCalcFrontWaistLength(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, ByVal FDart As Double) As Double
        'This function will determine the front waist length when there is
        'more than 1 front waist dart.  We will return this length so that
        'the main shell calculations will be determined from the waist
        'plus the dart uptake.
        Dim MidWaist As Point2d, CfWaistPt1 As Point2d, CfWaistPt2 As Point2d, CfWaistPt3 As Point2d
        Dim CfWaistPt4 As Point2d, FSideWaist4 As Point2d, FSideWaist1 As Point2d, FSideWaist2 As Point2d, FSideWaist3 As Point2d

        'Lets Establish Our Centerline
        MidWaist.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart) : MidWaist.Y = CfWaistPt.Y

        'Lets Establish Our Third Point
        LegLength = LINELENGTH(MidWaist, FSideWaist) / 3

        Select Case udtShell.NumFWaistDarts
            Case 1
                CfWaistPt1.X = CfWaistPt.X - udtSetting.FDartPosition : CfWaistPt1.Y = CfWaistPt.Y
                CfWaistPt2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart) : CfWaistPt2.Y = CfWaistPt.Y

                WaistLen1 = LINELENGTH(CfWaistPt, CfWaistPt1)
                WaistLen2 = LINELENGTH(CfWaistPt2, FSideWaist)

                ' Example: center front at X 0, dart position 3, FDart 1 and side at -10 give 3 +
                ' 6 = 9.
                Return WaistLen1 + WaistLen2
            Case 2
                CfWaistPt1.X = CfWaistPt.X - udtSetting.FDartPosition : CfWaistPt1.Y = CfWaistPt.Y
                CfWaistPt2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart) : CfWaistPt2.Y = CfWaistPt.Y
                Locate(MidWaist, FSideWaist, LegLength, FSideWaist2)
                Locate(FSideWaist2, MidWaist, FDart / 2, CfWaistPt3)
                Locate(FSideWaist2, MidWaist, -(FDart / 2), FSideWaist1)
                WaistLen1 = LINELENGTH(CfWaistPt, CfWaistPt1)
                WaistLen2 = LINELENGTH(CfWaistPt2, CfWaistPt3)
                WaistLen3 = LINELENGTH(FSideWaist1, FSideWaist)

                Return WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                CfWaistPt1.X = CfWaistPt.X - udtSetting.FDartPosition : CfWaistPt1.Y = CfWaistPt.Y
                CfWaistPt2.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart) : CfWaistPt2.Y = CfWaistPt.Y
                Locate(MidWaist, FSideWaist, LegLength, FSideWaist2)
                Locate(FSideWaist2, MidWaist, FDart / 2, CfWaistPt3)
                Locate(FSideWaist2, MidWaist, -(FDart / 2), FSideWaist1)
                Locate(FSideWaist, MidWaist, LegLength, CfWaistPt4)
                Locate(CfWaistPt4, MidWaist, FDart / 2, FSideWaist4)
                Locate(CfWaistPt4, MidWaist, -(FDart / 2), FSideWaist3)
                WaistLen1 = LINELENGTH(CfWaistPt, CfWaistPt1)
                WaistLen2 = LINELENGTH(CfWaistPt2, CfWaistPt3)
                WaistLen3 = LINELENGTH(FSideWaist1, FSideWaist4)
                WaistLen4 = LINELENGTH(FSideWaist3, FSideWaist)

                Return WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
            Case Else
                Return LINELENGTH(CfWaistPt, FSideWaist)
        End Select

    End Function

    ''' <summary>
    ''' Back counterpart: the darts run rightward from center back. Counts other than 2 and 3,
    ''' including 0, take Case Else, which still leaves out one dart intake at BDartPosition. In
    ''' cases 2 and 3 the far edge of dart 2 is moved along its leg to make both legs equally long
    ''' to an apex straight below the dart center.
    ''' </summary>
    Friend Function ShellCalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double
        'This function will determine the back waist length when there is
        'more than 1 back waist dart.  We will return this length so that
        'the main shell calculations will be determined from the waist
        'plus the dart uptake.
        Dim MidWaist As Point2d, CbWaistPt1 As Point2d, CbWaistPt2 As Point2d
        Dim dartmdpt As Point2d, LeftDt As Double, RightDt As Double, LdartPt As Point2d
        Dim BSideWaist4 As Point2d, BSideWaist1 As Point2d, BSideWaist2 As Point2d, BSideWaist3 As Point2d

        'Lets Establish Our Centerline
        MidWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart) : MidWaist.Y = CbWaistPt.Y

        'Lets Establish Our Third Point
        LegLength = LINELENGTH(MidWaist, BSideWaist) / 3

        Select Case udtShell.NumBWaistDarts
            Case 2
                Locate(MidWaist, BSideWaist, LegLength, BSideWaist2)
                Locate(BSideWaist2, MidWaist, -(BDart / 2), BSideWaist1)
                Locate(BSideWaist2, MidWaist, BDart / 2, BSideWaist4)
                'now we need to determine how much shorter the right waist will be finished
                'to make up for dart uptake.
                dartmdpt.X = BSideWaist2.X : dartmdpt.Y = CbWaistPt.Y - udtSetting.LBDartLength
                LeftDt = LINELENGTH(BSideWaist1, dartmdpt)
                RightDt = LINELENGTH(BSideWaist4, dartmdpt)
                LeftDt = RightDt - LeftDt
                Locate(BSideWaist1, dartmdpt, -LeftDt, BSideWaist1)

                CbWaistPt2.X = CbWaistPt.X + udtSetting.BDartPosition : CbWaistPt2.Y = CbWaistPt.Y
                CbWaistPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart) : CbWaistPt1.Y = CbWaistPt.Y

                WaistLen1 = LINELENGTH(CbWaistPt, CbWaistPt2)
                WaistLen2 = LINELENGTH(CbWaistPt1, BSideWaist4)
                WaistLen3 = LINELENGTH(BSideWaist1, BSideWaist)

                Return WaistLen1 + WaistLen2 + WaistLen3
            Case 3

                Locate(MidWaist, BSideWaist, LegLength, BSideWaist2)
                Locate(BSideWaist2, MidWaist, -(BDart / 2), BSideWaist1)
                Locate(BSideWaist2, MidWaist, BDart / 2, BSideWaist4)
                dartmdpt.X = BSideWaist2.X : dartmdpt.Y = CbWaistPt.Y - udtSetting.LBDartLength
                LeftDt = LINELENGTH(BSideWaist1, dartmdpt)
                RightDt = LINELENGTH(BSideWaist4, dartmdpt)
                LeftDt = RightDt - LeftDt
                Locate(BSideWaist1, dartmdpt, -LeftDt, BSideWaist1)

                ' Dart 3 is centered one third in from the side. BSideWaist2 now stores one of its
                ' edges, replacing its earlier use as the dart 2 center.
                Locate(BSideWaist, MidWaist, LegLength, LdartPt)
                Locate(LdartPt, BSideWaist, -(BDart / 2), BSideWaist3)
                Locate(LdartPt, BSideWaist, BDart / 2, BSideWaist2)

                CbWaistPt2.X = CbWaistPt.X + udtSetting.BDartPosition : CbWaistPt2.Y = CbWaistPt.Y
                CbWaistPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart) : CbWaistPt1.Y = CbWaistPt.Y

                WaistLen1 = LINELENGTH(CbWaistPt, CbWaistPt2)
                WaistLen2 = LINELENGTH(CbWaistPt1, BSideWaist4)
                WaistLen3 = LINELENGTH(BSideWaist1, BSideWaist3)
                WaistLen4 = LINELENGTH(BSideWaist2, BSideWaist)

                Return WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4

            Case Else
                CbWaistPt2.X = CbWaistPt.X + udtSetting.BDartPosition : CbWaistPt2.Y = CbWaistPt.Y
                CbWaistPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart) : CbWaistPt1.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, CbWaistPt2)
                WaistLen2 = LINELENGTH(CbWaistPt1, BSideWaist)

                Return WaistLen1 + WaistLen2
        End Select

    End Function

    ''' <summary>
    ''' taken is half hip minus half waist, the total intake for one front plus one back piece. In
    ''' each of the three SsMove branches the front, back and side shares add up to 1.0. Example:
    ''' hip 40 + 2 and waist 34 + 1 give 21 - 17.5 = 3.5. With SsMove 0 the front share is 1.05,
    ''' which is 0.525 per dart for one front dart. The side gets 3.5 × 0.4 / 2 = 0.7.
    ''' </summary>
    Friend Sub CalcSloperPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim taken As Double, FPer As Double, BPer As Double, SPer As Double
        Select Case giGarmentType
            Case 5
                taken = ((udtMeas.HipCir + udtShell.HipEase) / 2) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2)
            Case Else
                taken = ((udtMeas.HipCir + udtShell.HipEase) / 2) - ((udtShell.LowWaist + udtShell.WaistEase) / 2)
        End Select

        Select Case udtShell.SsMove
            Case 0 'no change in pants center
                FPer = 0.3 'twice 15%
                BPer = 0.3 'twice 15%
                SPer = 0.4 'twice 20%

            Case Is < 0 'slo center forward
                FPer = 0.4 'twice 20%
                BPer = 0.2 'twice 10%
                SPer = 0.4 'twice 20%

            Case Is > 0 'slo center backward 
                FPer = 0.2 'twice 10%
                BPer = 0.4 'twice 20%
                SPer = 0.4 'twice 20%

        End Select
        ' Dividing by the dart count plus one splits the share between the darts and the extra
        ' center offset, and keeps the divisor at least 1 for counts of zero or more. Results are
        ' rounded to three decimals.
        FDart = Math.Round(((taken * FPer) / (udtShell.NumFWaistDarts + 1)), 3)
        BDart = Math.Round(((taken * BPer) / (udtShell.NumBWaistDarts + 1)), 3)

        SDart = Math.Round((taken * SPer) / 2, 3)

    End Sub

    ''' <summary>
    ''' Draws the front waist with one dart as a chain: center front, right dart edge, apex, left
    ''' dart edge, side waist. Dart placement reads udtShell.FDartPosition, while
    ''' ShellCalcFrontWaistLength reads udtSetting.FDartPosition.
    ''' </summary>
    Friend Sub DrawSloperOneFrontPantDart()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = -(udtShell.FDartPosition + FDart) : CenterWaist.Y = CfWaistPt.Y
        'Lets Establish Our Third Point
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

        ' Example: center front X -0.5, position 3 and FDart 1 give the right edge at -3.5, the
        ' apex at -4.0 and the left edge at -4.5. The apex is LFDartLength below the waist.
        RDart1.X = CfWaistPt.X - udtShell.FDartPosition : RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + (FDart / 2)) : DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart) : LDart1.Y = CfWaistPt.Y

        AddLineBP(CfWaistPt, RDart1)
        AddLineBP(RDart1, DartPt1)
        AddLineBP(DartPt1, LDart1)

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y - 0.05
        AddLineBP(LDart1, FSideWaist)
    End Sub

    ''' <summary>
    ''' Adds a second dart centered one third of the way from CenterWaist toward the side, with
    ''' edges FDart/2 on each side. Its apex starts LFDartLength from the dart center toward
    ''' CenterWaist and is then turned about the dart center by -gdRAngle.
    ''' </summary>
    Friend Sub DrawSloperTwoFrontPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = -(udtShell.FDartPosition + FDart) : CenterWaist.Y = CfWaistPt.Y
        'Lets Establish Our Third Point
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

        Locate(CenterWaist, FSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, FDart / 2, RDart2)
        Locate(MidDart2, CenterWaist, -(FDart / 2), LDart2)
        Locate(MidDart2, CenterWaist, udtShell.LFDartLength, DartPt2)
        LinePt(MidDart2, DartPt2, udtShell.LFDartLength, -gdRAngle, DartPt2)

        RDart1.X = CfWaistPt.X - udtShell.FDartPosition : RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + (FDart / 2)) : DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart) : LDart1.Y = CfWaistPt.Y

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
    ''' Same as two darts, plus a third dart centered one third in from the side. Its apex is built
    ''' and turned the same way, and the chain ends at the side waist after dart 3.
    ''' </summary>
    Friend Sub DrawSloperThreeFrontPantDarts()

        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = -(udtShell.FDartPosition + FDart) : CenterWaist.Y = CfWaistPt.Y
        'Lets Establish Our Third Point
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

        RDart1.X = CfWaistPt.X - udtShell.FDartPosition : RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + (FDart / 2)) : DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart) : LDart1.Y = CfWaistPt.Y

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
    ''' Draws the back waist with one dart. It runs right from center back to the near dart edge,
    ''' down to an apex LBDartLength below the dart center, then from the far edge to the side
    ''' waist.
    ''' </summary>
    Friend Sub DrawSloperOneBackPantDart()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart)) : CenterWaist.Y = CbWaistPt.Y
        'Lets Establish Our Third Point
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition : LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)) : DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart) : RDart1.Y = CbWaistPt.Y

        dpP1.X = CbWaistPt.X + udtShell.BDartPosition : dpP1.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP1)
        AddLineBP(LDart1, DartPt1)

        AddLineBP(RDart1, DartPt1)
        AddLineBP(RDart1, BSideWaist)

    End Sub

    ''' <summary>
    ''' Builds the one-dart back waist, then turns every waist and dart point about BSideHip by
    ''' -gdWildCutAngle (degrees, converted to radians). The whole waist tilts while the side hip
    ''' stays fixed. CbDartPt is the turned copy of the near dart edge, so the center back segment
    ''' ends there.
    ''' </summary>
    Friend Sub DrawSloperWildCutOneBackPantDart()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart)) : CenterWaist.Y = CbWaistPt.Y
        'Lets Establish Our Third Point
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition : LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)) : DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart) : RDart1.Y = CbWaistPt.Y
        dAngle = DEG2RAD(gdWildCutAngle)
        dpP1.X = CbWaistPt.X + udtShell.BDartPosition : dpP1.Y = CbWaistPt.Y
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
    ''' The second back dart is centered one third toward the side with its apex straight below. Its
    ''' far edge is moved along the leg by the leg-length difference so both legs match. Example:
    ''' legs of 5.0 and 4.9 give a 0.1 adjustment.
    ''' </summary>
    Friend Sub DrawSloperTwoBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart)) : CenterWaist.Y = CbWaistPt.Y
        'Lets Establish Our Third Point
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)
        DartPt2.X = MidDart2.X : DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition : LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)) : DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart) : RDart1.Y = CbWaistPt.Y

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
    ''' The dart legs are matched before turning. Each point is turned about the same center
    ''' BSideHip, so distances between points do not change and the legs stay equal.
    ''' </summary>
    Friend Sub DrawSloperWildCutTwoBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart)) : CenterWaist.Y = CbWaistPt.Y
        'Lets Establish Our Third Point
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)

        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)
        DartPt2.X = MidDart2.X : DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition : LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)) : DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart) : RDart1.Y = CbWaistPt.Y
        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen
        Locate(RDart2, DartPt2, -RDartLen, RDart2)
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
    ''' Dart 3 is centered one third in from the side, with its apex straight below. Only dart 2
    ''' gets its legs matched, so dart 3 legs keep whatever lengths the straight drop gives.
    ''' </summary>
    Friend Sub DrawSloperThreeBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart)) : CenterWaist.Y = CbWaistPt.Y
        'Lets Establish Our Third Point
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3

        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)

        Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Locate(MidDart3, BSideWaist, (BDart / 2), RDart3)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition : LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)) : DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart) : RDart1.Y = CbWaistPt.Y

        DartPt2.X = MidDart2.X : DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X : DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength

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
    ''' Three-dart back waist turned about BSideHip by the wild cut angle, with every dart point,
    ''' both waist ends and all apexes included. The same angle keeps the darts in the same shape
    ''' and position relative to each other.
    ''' </summary>
    Friend Sub DrawSloperWildCutThreeBackPantDarts()
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Lets Establish Our Centerline
        CenterWaist.X = (CbWaistPt.X + (udtShell.BDartPosition + BDart)) : CenterWaist.Y = CbWaistPt.Y
        'Lets Establish Our Third Point  BSideHip
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3

        Locate(BSideWaist, CenterWaist, LegLength, MidDart3)
        Locate(CenterWaist, BSideWaist, LegLength, MidDart2)
        Locate(MidDart2, CenterWaist, -(BDart / 2), RDart2)
        Locate(MidDart2, CenterWaist, (BDart / 2), LDart2)

        Locate(MidDart3, BSideWaist, -(BDart / 2), LDart3)
        Locate(MidDart3, BSideWaist, (BDart / 2), RDart3)

        LDart1.X = CbWaistPt.X + udtShell.BDartPosition : LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (udtShell.BDartPosition + (BDart / 2)) : DartPt1.Y = CbWaistPt.Y - udtShell.LBDartLength
        RDart1.X = CbWaistPt.X + (udtShell.BDartPosition + BDart) : RDart1.Y = CbWaistPt.Y

        DartPt2.X = MidDart2.X : DartPt2.Y = CbWaistPt.Y - udtShell.LBDartLength
        DartPt3.X = MidDart3.X : DartPt3.Y = CbWaistPt.Y - udtShell.LBDartLength

        RDartLen = LINELENGTH(RDart2, DartPt2)
        LDartLen = LINELENGTH(LDart2, DartPt2)
        RDartLen = LDartLen - RDartLen

        Locate(RDart2, DartPt2, -RDartLen, RDart2)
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
    ''' Always makes a dart. A back-minus-front shoulder difference below 0.25, including a negative
    ''' one, becomes 0.25; for example, back 6.1 against front 6 gives 0.25. The apex is 3 units
    ''' from the shoulder midpoint toward (-gdBodyWidth, CbWaist). The legs are matched as in
    ''' SloperCalcBackArmscyeDarts, using the sloper fields and without the later reopening steps.
    ''' </summary>
    Friend Sub SloperBackShoulderDarts(ByVal CbWaist As Double)
        LocateMid(SloperBNeckPt, SloperBShoulderPt, MidShlth)
        Dim SloperBShoulderLth As Double = LINELENGTH(SloperBNeckPt, SloperBShoulderPt)
        gdBShldDiff = SloperBShoulderLth - SloperFShlth
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If

        If gbBackShoulderDart Then
            dpP0.X = -gdBodyWidth : dpP0.Y = CbWaist
            Locate(MidShlth, dpP0, 3, SloperBShoulderDtPt)
            Locate(MidShlth, SloperBNeckPt, gdBShldDiff / 2, SloperLeftDt)
            LegLength = LINELENGTH(SloperLeftDt, SloperBShoulderDtPt)
            Locate(MidShlth, SloperBShoulderPt, gdBShldDiff / 2, SloperRightDt)
            Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)
            dAngle = CalcAngle(SloperBShoulderDtPt, SloperRightDt, SloperLeftDt)

            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperBShoulderPt)
            ' The shoulder point is turned about the apex by the dart angle. The neck to
            ' turned-point line then fixes the left leg end, and the right leg is made the same
            ' length.
            LinePt(SloperBShoulderDtPt, SloperBShoulderPt, LegLength, dAngle, NewBShldArm)
            FindInt(SloperBNeckPt, NewBShldArm, SloperLeftDt, SloperBShoulderDtPt, SloperLeftDt)
            LegLength = LINELENGTH(SloperBShoulderDtPt, SloperLeftDt)
            Locate(SloperBShoulderDtPt, SloperRightDt, LegLength, SloperRightDt)

        End If
    End Sub

    ''' <summary>
    ''' Sets the lower armhole mid point and may move FArmDepth, which is ByRef. A positive TummyAdj
    ''' turns both points about ArmscyeTop by an angle from INCHtoRAD. Otherwise a chest over 45
    ''' puts the mid point 0.25 inside the depth point, and smaller chests put it 0.25 below
    ''' ArmscyeTop. The shared dpP0 and LegLength are overwritten.
    ''' </summary>
    Friend Sub GetSloperFrontLowerArmholePoint(ByVal ArmscyeTop As Point2d, ByRef FArmDepth As Point2d, ByRef LArmMid As Point2d)
        If udtShell.TummyAdj > 0 Then
            dpP0.X = ArmscyeTop.X
            ' The second point is straight below ArmscyeTop at -udtSetting.FinLength, the
            ' reference line for INCHtoRAD along with TummyAdj.
            dpP0.Y = -udtSetting.FinLength
            dShellBellyAdjAngle = INCHtoRAD(ArmscyeTop, dpP0, udtShell.TummyAdj)
            LegLength = LINELENGTH(ArmscyeTop, FArmDepth)
            LinePt(ArmscyeTop, FArmDepth, LegLength, -dShellBellyAdjAngle, FArmDepth)
            ' The mid point starts 0.25 below ArmscyeTop and is turned by the same angle as the
            ' depth point, so both tilt together.
            LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
            LinePt(ArmscyeTop, LArmMid, 0.25, -dShellBellyAdjAngle, LArmMid)
        Else
            If udtMeas.ChestCir > 45 Then
                LArmMid.X = FArmDepth.X + 0.25
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
            End If

        End If
    End Sub

End Module
