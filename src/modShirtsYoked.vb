''' <summary>
''' Drafts the front and back bodice outlines of a yoked shirt for three yoke placements: shoulder,
''' armscye and chest. Each pair of Subs works the same way. It computes armhole, side and shoulder
''' points in module-level fields, hands them to a yoke routine, then turns them by the YokeGathers
''' setting. It then draws the yoke seam, armhole arcs, darts, torso, label and seams on layer
''' ULAYER (front) or 104 (back). Each back Sub reads gdFShLth, which its front Sub sets, so the
''' front must run first. The armhole lengths are stored in globals that both halves add up.
''' </summary>
Module modShirtsYoked
    ''' <summary>
    ''' Scratch geometry shared by all six Subs; every Sub overwrites the fields it uses, so no
    ''' value carries over between calls except through the global gd* variables.
    ''' </summary>
    Dim FrontFinLength, YokeDepth As Double
    Dim FArmDepth, BArmDepth As Point2d
    Dim ShoulderPt, NeckPt, BNeckPt As Point2d
    Dim UArmMid, LArmMid As Point2d
    Dim FSideWaist, BSideWaist As Point2d
    Dim FSideHem, BSideHem As Point2d
    Dim ArmscyeTop As Point2d
    Dim BChest As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest, Depth, FWaist, LegLength As Double
    Dim FHip, BHip, dAngle As Double
    Dim BWaist, HemAllowance As Double
    Dim FExtension, BExtension As Double
    ''' <summary>
    ''' Read-only with no initializer, so every CalcNeckShoulderPoints and yoke call below receives
    ''' zero for it.
    ''' </summary>
    Private ReadOnly BustAdj As Double
    ''' <summary>
    ''' Front of a shoulder yoke: the yoke seam runs from centre front at YokeDepth out to the
    ''' shoulder point.
    ''' </summary>
    Friend Sub ShirtShoulderYokeFront()
        Try
            GetShirtFinLength(FrontFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' Armhole depth from the centre front and back measurements, e.g. Cf 16 and Cb 15 give
            ' 16 - 5 - 1 = 10, before Armdrop is taken off.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            ' Centre front lies at X = 0 and the side seam at -FChest, so both the underarm and
            ' side waist points share that X until gathers move them.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -FChest
            FSideWaist.Y = 0

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'increase shoulder curvature for button closure
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            ' Moves ShoulderPt along its line with NeckPt using the ShoulderLength setting; it
            ' runs after the optional 0.25 lift, so the lift is kept in the final shoulder slope.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' Front shoulder length kept globally; the back Subs pass it to Locate so both
            ' shoulder seams match.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Mid-control point of the upper armhole arc, 0.125 inward and 0.75 below the shoulder
            ' tip; the back uses -0.125 to mirror it.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ' Worked example: ShoulderPt.X -6 gives UArmMid.X -5.875 and ArmscyeTop.X -5.625 minus
            ' FChestWidth.
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between shoulder and underarm heights plus FChestLevel, e.g. shoulder Y 14
            ' and arm depth Y 8 give 14 - 3 = 11, then the level is added.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Yoke line height measured from the front neckline depth (the same Y as p1) by the
            ' FYokeDepth setting.
            YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
            ' Called with the points before any gather shift or rotation, so the yoke piece keeps
            ' the ungathered shoulder and armhole.
            ShoulderYokeFront(NeckPt, ShoulderPt, 0, YokeDepth)

            Dim p1, p2, p3 As Point2d
            p1.X = 0
            p1.Y = udtMeas.Cf - udtSetting.FNeckDepth  'bottom of front neckline
            p3.X = 0
            p3.Y = FrontFinLength - udtSetting.CfExtension
            p2.X = 0
            p2.Y = YokeDepth

            ' Active layer and colour are set before DrawCenterFront and the outline segments that
            ' follow.
            gActiveCAD.SetLayer(ACTIVE_CAD, ULAYER)
            gActiveCAD.SetColor(ACTIVE_CAD, colUFront)

            DrawCenterFront(0, FrontFinLength, FExtension, HemAllowance, ULAYER, colUFront)

            ' WaistFit 3 moves the shoulder, armhole and underarm points outward by YokeGathers in
            ' X and jumps past the rotation below, so only one of the two gather methods is ever
            ' applied.
            Select Case udtStyle.WaistFit
                Case Is = 3
                    If udtSetting.YokeGathers <> 0 Then
                        ShoulderPt.X = ShoulderPt.X - udtSetting.YokeGathers
                        UArmMid.X = UArmMid.X - udtSetting.YokeGathers
                        ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                        FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
                    End If
                    GoTo L0
            End Select
            ' Otherwise the armhole points are turned about the side waist point by an angle
            ' INCHtoRAD derives from YokeGathers; each LinePt call keeps the point's distance from
            ' FSideWaist, so this is a rotation. Zero gathers skips it here.
            If udtSetting.YokeGathers <> 0 Then
                dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)

                LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)

                LegLength = LINELENGTH(UArmMid, FSideWaist)
                LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)

                LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                ' Re-levels ArmscyeTop with the rotated shoulder but with FArmDepth not yet
                ' rotated, since that point is moved only in the next step.
                ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

                LegLength = LINELENGTH(FArmDepth, FSideWaist)
                LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
            End If
L0:
            ' Yoke seam on the body: style 4 is two straight lines dipping 2 below the yoke line
            ' at half the shoulder X; YOKE_YOKE is an arc through a point 0.25 from centre front;
            ' any other style is one straight line.
            Select Case udtStyle.YokeStyle
                Case Is = 4
                    dpP0.X = 0
                    dpP0.Y = YokeDepth
                    dpP1.X = ShoulderPt.X / 2
                    dpP1.Y = YokeDepth - 2
                    AddLineBP(dpP0, dpP1)
                    AddLineBP(dpP1, ShoulderPt)
                Case Is = YOKE_YOKE
                    dpP1.X = -0.25
                    dpP1.Y = p2.Y
                    AddArcBP(ShoulderPt, dpP1, p2)
                Case Else
                    AddLineBP(p2, ShoulderPt)
            End Select

            ' Upper armhole arc; its length plus the lower arc's gives gdFArmLength for later use.
            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

            ' Recomputed because ArmscyeTop may have been shifted or rotated since LArmMid was
            ' first set.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            'front left side seam length may need to be adjusted later in yoke code for style
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            ' Side seam length runs straight from the (possibly gathered) underarm to the
            ' hip-width hem point.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts()
            ' Side darts are drawn only when the gathered WaistFit 3 is off and no tummy
            ' adjustment is set.
            If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then DrawFrontSideDarts(FArmDepth, FSideHem)
            If giGarmentType <> 5 Then DrawTorsoFront(FArmDepth, ArmscyeTop)
            'Note the left side seam (x=0) is the center front grainline for yoke pattern generation

            dpP0.X = -4
            ' Label anchor 4 units to the side of centre front at the waist line.
            dpP0.Y = 0
            gsPieceName = "Front"
            DrawStyleText(dpP0, ULAYER)

            If udtStyle.Casing Then DrawFrontWaistCasing(BChest)

            ' Seam allowance is added last, after every outline segment of the front exists.
            If udtSetting.SeamAll > 0 Then AddSeams(ULAYER, colUFront, True)

        Catch ex As Exception
            ' Errors are reported under this Sub's own name instead of being passed to the caller.
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back of a shoulder yoke; it has no error handler, so exceptions reach the caller, and it
    ''' needs gdFShLth from ShirtShoulderYokeFront.
    ''' </summary>
    Friend Sub ShirtShoulderYokeBack()
        Dim p1, p2, p3 As Point2d

        GetShirtFinLength(FrontFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        ' Back points sit relative to centre back at -gdBodyWidth, with the side at BChest in from
        ' it and the hem side at BHip in from it.
        BSideWaist.X = -(gdBodyWidth - BChest)
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'increase shoulder curvature for button closure
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' Mirrors the front offsets: X moves the opposite way and the 0.25 and chest width terms
        ' swap sign.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' Back yoke line measured from the back neck depth by BYokeDepth.
        YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
        GetExtensions(FExtension, BExtension)
        ShoulderYokeBack(BNeckPt, ShoulderPt, YokeDepth)

        p1.X = -gdBodyWidth
        p1.Y = YokeDepth
        p2.X = -gdBodyWidth
        p2.Y = 0
        p3.X = -gdBodyWidth
        p3.Y = YokeDepth

        ' Centre back goes on layer 104, which SeparatePieces later moves as one unit.
        DrawCenterBack(FrontFinLength, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(ACTIVE_CAD, 104)
        gActiveCAD.SetColor(ACTIVE_CAD, colUBack)

        ' Back gathers move points by +YokeGathers, the direction away from centre back, and
        ' re-set BArmDepth.Y before skipping the rotation.
        Select Case udtStyle.WaistFit
            Case Is = 3
                ShoulderPt.X = ShoulderPt.X + udtSetting.YokeGathers
                UArmMid.X = UArmMid.X + udtSetting.YokeGathers 'check this for yoke gathers
                ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                BArmDepth.Y = Depth - udtSetting.Armdrop
                GoTo L0
        End Select

        ' Unlike the front, this rotation runs even when YokeGathers is zero; -dAngle mirrors the
        ' front's turn.
        dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)

        LegLength = LINELENGTH(ShoulderPt, BSideWaist)
        LinePt(BSideWaist, ShoulderPt, LegLength, -dAngle, ShoulderPt)

        LegLength = LINELENGTH(UArmMid, BSideWaist)
        LinePt(BSideWaist, UArmMid, LegLength, -dAngle, UArmMid)

        LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
        LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

L0:
        ' p3 is the centre back point on the yoke line; YOKE_YOKE curves through 0.25 inside
        ' centre back, any other style is a straight line.
        Select Case udtStyle.YokeStyle
            Case Is = YOKE_YOKE
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = p3.Y
                AddArcBP(ShoulderPt, dpP1, p3)
            Case Else
                AddLineBP(p3, ShoulderPt)
        End Select

        AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

        ' dpP1 is reused as the lower armhole control point, 0.25 below ArmscyeTop.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        'Back bottom part of armscye arc, from armscyetop to beginning of underarm, is the center back of the lining piece
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then DrawBackSideDarts(BArmDepth, BSideHem)
        If giGarmentType <> 5 Then DrawTorsoBack(BArmDepth)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 0
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtStyle.Casing Then DrawBackWaistCasing(BChest)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' Any other sweep keeps dpP0 from the label anchor above, e.g. gdBodyWidth 20 shifts the
        ' back by -18.
        Select Case udtStyle.HemlineSweep
            Case BUBBLE, CONE
                dpP0.X = -FHip
                dpP0.Y = 0
            Case FLARE
                dpP0.X = -udtSetting.HemFlare * 5 'to separate the flare of the front
                dpP0.Y = 0
        End Select
        ' Moves the whole layer 104 by dpP0 so the back does not overlap the front, and records
        ' the shift for later pieces.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Front of an armscye yoke: the yoke seam runs from centre front to ArmscyeTop, so only the
    ''' lower armhole is drawn here.
    ''' </summary>
    Friend Sub ShirtArmscyeYokeFront()
        Try
            GetShirtFinLength(FrontFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            'store shoulder points
            CalcNeckShoulderPoints(BustAdj)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -FChest
            FSideWaist.Y = 0

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'increase shoulder curvature for button closure
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Styles 1 and 4 put the yoke line exactly at the armhole top; the others lower it by
            ' FYokeDepth.
            Select Case udtStyle.YokeStyle
                Case Is = 1, 4
                    YokeDepth = ArmscyeTop.Y
                Case Else
                    YokeDepth = ArmscyeTop.Y - udtSetting.FYokeDepth
            End Select

            ' Receives the points before gathers, the same as the shoulder yoke.
            ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, BustAdj, YokeDepth)
            Dim p1, p2, p3 As Point2d
            p1.X = 0
            p1.Y = udtMeas.Cf - udtSetting.FNeckDepth  'bottom of front neckline
            p3.X = 0
            p3.Y = FrontFinLength - udtSetting.CfExtension
            p2.X = 0
            p2.Y = YokeDepth

            gActiveCAD.SetLayer(ACTIVE_CAD, ULAYER)
            gActiveCAD.SetColor(ACTIVE_CAD, colUFront)

            DrawCenterFront(0, FrontFinLength, FExtension, HemAllowance, ULAYER, colUFront)

            ' With the yoke ending at ArmscyeTop, only ArmscyeTop and FArmDepth are shifted or
            ' rotated.
            Select Case udtStyle.WaistFit
                Case Is = 3
                    ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                    FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
                    GoTo L0
            End Select

            ' Runs for every WaistFit other than 3, with zero gathers as well.
            dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)

            LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
            LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)

L0:
            ' Style 5 dips 2 below the yoke line at half the armhole X; YOKE_YOKE arcs through
            ' 0.25 from centre front; any other style is a straight line.
            Select Case udtStyle.YokeStyle
                Case Is = 5
                    dpP0.X = 0
                    dpP0.Y = YokeDepth
                    dpP1.X = ArmscyeTop.X / 2 's/b yoke depth
                    dpP1.Y = YokeDepth - 2
                    AddLineBP(dpP0, dpP1)
                    AddLineBP(dpP1, ArmscyeTop)
                Case Is = YOKE_YOKE
                    dpP1.X = -0.25
                    dpP1.Y = p2.Y
                    AddArcBP(ArmscyeTop, dpP1, p2)
                Case Else
                    AddLineBP(p2, ArmscyeTop)
                    If udtStyle.YokeStyle = 4 Then
                        ' Style 4 also gets a circle mark 0.5 beyond centre front on the yoke
                        ' line.
                        dpP0.X = p2.X - 0.5
                        dpP0.Y = p2.Y
                        Call CircleMarking(dpP0)
                    End If
            End Select

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            ' gdFArmTop is not set in this Sub; the total uses whatever value it holds when this
            ' line runs.
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            'front left side seam length may need to be adjusted later in yoke code for style
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts()
            If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then DrawFrontSideDarts(FArmDepth, FSideHem)
            If giGarmentType <> 5 Then DrawTorsoFront(FArmDepth, ArmscyeTop)

            dpP0.X = -4
            dpP0.Y = 0
            gsPieceName = "Front"
            DrawStyleText(dpP0, ULAYER)

            If udtStyle.Casing Then DrawFrontWaistCasing(BChest)

            If udtSetting.SeamAll > 0 Then AddSeams(ULAYER, colUFront, True)

        Catch ex As Exception
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back of an armscye yoke, mirroring the front and reading gdFShLth from
    ''' ShirtArmscyeYokeFront.
    ''' </summary>
    Friend Sub ShirtArmscyeYokeBack()
        Dim p1, p2, p3 As Point2d

        GetShirtFinLength(FrontFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        BSideWaist.X = -(gdBodyWidth - BChest)
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'increase shoulder curvature for button closure
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' Same style rule as the front, using BYokeDepth.
        Select Case udtStyle.YokeStyle
            Case Is = 1, 4
                YokeDepth = ArmscyeTop.Y
            Case Else
                YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth
        End Select
        GetExtensions(FExtension, BExtension)
        ArmscyeYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)

        p1.X = -gdBodyWidth
        p1.Y = YokeDepth
        p2.X = -gdBodyWidth
        p2.Y = 0
        p3.X = -gdBodyWidth
        p3.Y = YokeDepth

        DrawCenterBack(FrontFinLength, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(ACTIVE_CAD, 104)
        gActiveCAD.SetColor(ACTIVE_CAD, colUBack)

        ' Only the armhole top and underarm are moved, keeping Y at the armdrop depth.
        Select Case udtStyle.WaistFit
            Case Is = 3
                ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                BArmDepth.Y = Depth - udtSetting.Armdrop
                GoTo L0
        End Select

        dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)

        LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
        LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

L0:
        ' p3 is centre back on the yoke line; the yoke seam ends at ArmscyeTop.
        Select Case udtStyle.YokeStyle
            Case Is = YOKE_YOKE
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = p3.Y
                AddArcBP(ArmscyeTop, dpP1, p3)
            Case Else
                AddLineBP(p3, ArmscyeTop)
        End Select

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        'Back bottom part of armscye arc, from armscyetop to beginning of underarm, is the center back of the lining piece
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        ' Adds to gdBArmTop as currently held, since this Sub does not compute the upper arc.
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then DrawBackSideDarts(BArmDepth, BSideHem)
        If giGarmentType <> 5 Then DrawTorsoBack(BArmDepth)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 0
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtStyle.Casing Then DrawBackWaistCasing(BChest)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' Same piece separation as the shoulder yoke back, defaulting to the label anchor offset.
        Select Case udtStyle.HemlineSweep
            Case BUBBLE, CONE
                dpP0.X = -FHip
                dpP0.Y = 0
            Case FLARE
                dpP0.X = -udtSetting.HemFlare * 5 'to separate the flare of the front
                dpP0.Y = 0
        End Select
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Front of a chest yoke: the yoke seam crosses the body below the underarm and meets the side
    ''' seam.
    ''' </summary>
    Friend Sub ShirtChestYokeFront()
        Dim dpPArmTop, dpAdjacentPoint As Point2d

        Try
            GetShirtFinLength(FrontFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            'store shoulder points
            CalcNeckShoulderPoints(BustAdj)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -FChest
            FSideWaist.Y = 0

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'increase shoulder curvature for button closure
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'assume armdepth is correctly located
            dpPArmTop.X = FArmDepth.X
            dpPArmTop.Y = FArmDepth.Y

            ' Yoke line starts FYokeDepth from the underarm height.
            YokeDepth = dpPArmTop.Y - udtSetting.FYokeDepth

            Dim p1, p2, p3 As Point2d

            p1.X = 0
            p1.Y = udtMeas.Cf - udtSetting.FNeckDepth  'bottom of front neckline
            p3.X = 0
            p3.Y = FrontFinLength - udtSetting.CfExtension
            p2.X = 0
            p2.Y = YokeDepth

            'left side seam
            dpAdjacentPoint.X = 20
            ' Builds a line through p2 at constant Y, reaching X = 20, and FindInt writes its
            ' crossing with the side seam into dpPArmTop, the yoke's side end.
            dpAdjacentPoint.Y = p2.Y
            FindInt(p2, dpAdjacentPoint, FArmDepth, FSideWaist, dpPArmTop)

            ' Gets the yoke end on the side seam, not the underarm point.
            ChestYokeFront(ShoulderPt, dpPArmTop, ArmscyeTop, UArmMid, LArmMid, FArmDepth, BustAdj)

            ' Gathers shift the side end of the body piece only, after the yoke is drafted.
            dpPArmTop.X = dpPArmTop.X - udtSetting.YokeGathers

            ' Styles 3 and YOKE_YOKE lower the centre front end by a further FYokeDepth from the
            ' crossing point's Y.
            Select Case udtStyle.YokeStyle
                Case 3, YOKE_YOKE
                    p2.X = 0
                    p2.Y = dpPArmTop.Y - udtSetting.FYokeDepth
            End Select

            gActiveCAD.SetLayer(ACTIVE_CAD, ULAYER)
            gActiveCAD.SetColor(ACTIVE_CAD, colUFront)

            DrawCenterFront(0, FrontFinLength, FExtension, HemAllowance, ULAYER, colUFront)

            Select Case udtStyle.YokeStyle
                Case Is = YOKE_YOKE
                    dpP1.X = -0.25
                    dpP1.Y = p2.Y
                    AddArcBP(dpPArmTop, dpP1, p2)
                Case Else
                    AddLineBP(p2, dpPArmTop)
            End Select
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            ' The yoke takes FYokeDepth of the side seam, so that much is taken off the
            ' underarm-to-hem length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) - udtSetting.FYokeDepth
            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts()

            ' Torso is drawn from the yoke's side end instead of the underarm, and no side darts
            ' are drawn for this yoke.
            If giGarmentType <> 5 Then DrawTorsoFront(dpPArmTop, ArmscyeTop)

            dpP0.X = -4
            dpP0.Y = 0
            gsPieceName = "Front"
            DrawStyleText(dpP0, ULAYER)

            If udtStyle.Casing Then DrawFrontWaistCasing(BChest)

            If udtSetting.SeamAll > 0 Then AddSeams(ULAYER, colUFront, True)

        Catch ex As Exception
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back of a chest yoke, mirroring the front and reading gdFShLth from ShirtChestYokeFront.
    ''' </summary>
    Friend Sub ShirtChestYokeBack()
        Dim dpPArmTop, dpPB As Point2d
        Dim p1, p2, p3 As Point2d

        GetShirtFinLength(FrontFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BSideWaist.X = -(gdBodyWidth - BChest)
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        'increase shoulder curvature for button closure
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        GetExtensions(FExtension, BExtension)

        dpPArmTop.X = BArmDepth.X
        dpPArmTop.Y = BArmDepth.Y
        ' Back yoke line starts BYokeDepth from the back underarm height.
        YokeDepth = dpPArmTop.Y - udtSetting.BYokeDepth

        p1.X = -gdBodyWidth
        p1.Y = YokeDepth
        p2.X = -gdBodyWidth
        p2.Y = 0
        p3.X = -gdBodyWidth
        p3.Y = YokeDepth

        dpPB.X = -20
        dpPB.Y = p3.Y
        ' Crossing of the constant-Y line through p3 (toward X = -20) with the back side seam
        ' gives the yoke's side end.
        FindInt(p3, dpPB, BArmDepth, BSideWaist, dpPArmTop)

        ChestYokeBack(BNeckPt, ShoulderPt, dpPArmTop, UArmMid, ArmscyeTop, BArmDepth)
        ' Gathers move the side end by +YokeGathers, mirroring the front.
        dpPArmTop.X = dpPArmTop.X + udtSetting.YokeGathers

        Select Case udtStyle.YokeStyle
            Case 3, YOKE_YOKE
                YokeDepth = dpPArmTop.Y - udtSetting.BYokeDepth
            Case Else
                YokeDepth = dpPArmTop.Y
        End Select

        DrawCenterBack(FrontFinLength, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(ACTIVE_CAD, 104)
        gActiveCAD.SetColor(ACTIVE_CAD, colUBack)

        ' Style 3 runs a straight line from centre back BYokeDepth off the side end's height;
        ' YOKE_YOKE curves through 0.25 inside centre back at that height; any other style is a
        ' line at the side end's own height.
        Select Case udtStyle.YokeStyle
            Case Is = 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = dpPArmTop.Y - udtSetting.BYokeDepth
                AddLineBP(dpP0, dpPArmTop)
            Case Is = YOKE_YOKE
                dpP0.X = -gdBodyWidth
                dpP0.Y = dpPArmTop.Y - udtSetting.BYokeDepth
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = dpPArmTop.Y - udtSetting.BYokeDepth
                AddArcBP(dpP0, dpP1, dpPArmTop)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = dpPArmTop.Y
                AddLineBP(dpP0, dpPArmTop)
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        ' Torso starts at the yoke's side end; this back draws no side darts.
        If giGarmentType <> 5 Then DrawTorsoBack(dpPArmTop)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 0
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtStyle.Casing Then DrawBackWaistCasing(BChest)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' Same piece separation as the other backs, defaulting to the label anchor offset.
        Select Case udtStyle.HemlineSweep
            Case BUBBLE, CONE
                dpP0.X = -FHip
                dpP0.Y = 0
            Case FLARE
                dpP0.X = -udtSetting.HemFlare * 5 'to separate the flare of the front
                dpP0.Y = 0
        End Select
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

End Module
