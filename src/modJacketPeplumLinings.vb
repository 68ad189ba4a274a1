''' <summary>
''' Drafts the facing and lining pattern pieces for peplum jackets in four variants: plain,
''' dartless, gathered with a flared side, and shoulder princess. Each front routine builds its
''' points from the measurement, style and setting globals, draws the front pieces on layers 129 and
''' 177, and then calls its matching back routine, which draws on layers 139 and 178. The front must
''' run first, because the back reads gdFShLth and gdFSideseamLength, which the front writes, to
''' size its facing and match its side seam. The module-level points and lengths are shared scratch
''' state that every routine overwrites, so a field a routine does not assign keeps the value an
''' earlier call left.
''' </summary>
Module modJacketPeplumLinings

#Region "PEPLUM LINING VARIABLES"

  ''' <summary>
  ''' Every routine below reads and writes these module-level points and lengths; none is reset
  ''' between calls, so each keeps its last assigned value until reassigned.
  ''' </summary>
  Dim MidCfWaist As Point2d
  Dim BNeckPt As Point2d
  Dim FSideHem As Point2d
  Dim BSideHem As Point2d
  Dim FUDartPoint As Point2d
  Dim FLDartPoint As Point2d
  Dim BUDartPoint As Point2d
  Dim BLDartPoint As Point2d
  Dim FArmDepth As Point2d
  Dim BArmDepth As Point2d
  ''' <summary>
  ''' GetDressWaistLength fills these finished front and back lengths; each piece uses them as the y
  ''' coordinate of its hem line.
  ''' </summary>
  Dim FrontFinLength As Double
  Dim BackFinLength As Double
  Dim ArmscyeTop As Point2d
  Dim ArmscyeBottom As Point2d
  Dim ShoulderLeft As Point2d
  Dim ShoulderRight As Point2d
  Dim NeckPt As Point2d
  Dim ShoulderPt As Point2d
  Dim LArmMid As Point2d
  Dim UarmMid As Point2d
  Dim SideDartAngle As Double
  Dim SideDartCenter As Point2d
  Dim SideDartPt As Point2d
  Dim SideTop As Point2d
  Dim SideBottom As Point2d
  Dim WaistLeftDart As Point2d
  Dim WaistRightDart As Point2d
  Dim BChest As Double
  Dim BSideWaist As Point2d
  ''' <summary>
  ''' dpP0 and dpP1 are temporary points for reference lines, label anchors and offsets; each value
  ''' only matters until the next call that reads it.
  ''' </summary>
  Dim dpP0 As Point2d
  Dim dpP1 As Point2d

  Dim FChest As Double
  Dim Depth As Double
  Dim FWaist As Double
  Dim FSideWaist As Point2d
  Dim LegLength As Double
  Dim P0 As Point2d
  Dim P1 As Point2d
  Dim P2 As Point2d

  Dim FWDart As Double
  Dim FHip As Double
  Dim BHip As Double
  Dim dAngle As Double
  Dim SideBottomLength As Double
  Dim SideTopLength As Double
  Dim BustAdj As Double
  Dim BWaist As Double
  Dim HemAllowance As Double
  Dim BWDart As Double
  ''' <summary>
  ''' This is the facing width actually drawn, which can be narrower than udtSetting.FacingWidth
  ''' when the shoulder is short.
  ''' </summary>
  Dim dFacingWidth As Double
  Dim FacingTopPt As Point2d
  Dim FacingMidPt As Point2d
  Dim FacingBotPt As Point2d

#End Region

  ''' <summary>
  ''' LiningPeplumFront()
  ''' </summary>
  ''' <remarks>FRONT Facing and lining for plain peplum</remarks>
  Friend Sub LiningPeplumFront()

    Try

      '===============
      gActiveCAD.SetLayer(-1, 129) 'front 'root'
      ' Everything drawn until the next layer switch goes on layer 129, which is labelled Facing
      ' Front below and gets its own seam allowance pass.
      gActiveCAD.SetColor(-1, colFacingFront)

      '----if its RTW size then no need to add any bust cup adjustment
      BustAdj = 0
      ' BustAdj is zeroed first, so every body type other than 0 uses no adjustment; the value
      ' later shifts FArmDepth.Y by twice its size and is passed to LiningNecklines.
      If udtGlobal.BodyType = 0 Then
        Call BustCupAdjustment(BustAdj)
      End If

      ' The getters fill the module fields by reference; FWaist and FHip feed GetFrontDartWidth,
      ' and FChest feeds the armhole.
      Call GetDressWaistLength(FrontFinLength, BackFinLength)
      Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
      Call GetChest(FChest, BChest)
      Call GetWaist(FWaist, BWaist)
      Call GetHip(FHip, BHip)
      HemAllowance = udtSetting.SeamAll

      ' Depth is two thirds of the centre front measurement, so a Cf of 15 gives 10.
      Depth = udtMeas.Cf / 3 * 2

      'find the front waist (since the waist point is the waist/side dart vertex point)
      Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
      ' SideDartAngle is computed from FUDartPoint and the two side dart leg ends; LiningNecklines
      ' receives it later.
      SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

      'find the FSideWaist
      'if style has no torso (front) darts then place waist style dart on the side by waist
      If udtStyle.NumFTorsoDarts = 0 Then FSideWaist.X = -FWaist

      ' FWDart is the total front waist dart width; the legs below sit half of it on each side of
      ' FUDartPoint.X, so X = -3.5 with a width of 1 gives legs at -4 and -3.
      FWDart = GetFrontDartWidth(FWaist, FHip)

      '-----find the point where the waist line touches the edge of the Cb (y=0)
      MidCfWaist.X = 0
      MidCfWaist.Y = FrontFinLength
      dpP0.X = -20
      dpP0.Y = FrontFinLength
      ' FindInt is given the side seam line through SideBottom and FSideWaist and a horizontal
      ' line at y = FrontFinLength from x = 0 to x = -20, and its result overwrites FSideWaist.
      ' The side seam end therefore sits on the finished-length line.
      Call FindInt(SideBottom, FSideWaist, MidCfWaist, dpP0, FSideWaist)

      WaistLeftDart.X = FUDartPoint.X - FWDart / 2
      WaistLeftDart.Y = 0

      WaistRightDart.X = FUDartPoint.X + FWDart / 2
      WaistRightDart.Y = 0

      '--for jackets with belts or vests
      If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
        ' With a belt, or with ULength 2 or 3, Locate receives each leg end, FUDartPoint and
        ' FrontFinLength and writes back into the same leg. Both legs then leave the y = 0 line.
        Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
        Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
      End If

      ' The bust adjustment is applied only after the side dart geometry and its angle have been
      ' taken from the unadjusted arm depth, so only the armhole and the upper side seam see it.
      FArmDepth.Y = FArmDepth.Y + BustAdj * 2
      Depth = udtMeas.Cf / 3 * 2

      ' NeckPt and ShoulderPt are copied from gdpFNeckPt and gdpFShldPt only after this call.
      Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)

      NeckPt.X = gdpFNeckPt.X
      NeckPt.Y = gdpFNeckPt.Y
      ShoulderPt.X = gdpFShldPt.X
      ShoulderPt.Y = gdpFShldPt.Y
      ' A positive ShoulderLength first moves the shoulder end 0.25 in y, then passes the length
      ' negated to Locate with NeckPt, and the result replaces ShoulderPt.
      If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
      Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

      ' UarmMid sits 1/8 toward centre front in x and 3/4 less in y than the shoulder point; it is
      ' the upper armhole control point.
      UarmMid.X = ShoulderPt.X + 1 / 8
      UarmMid.Y = ShoulderPt.Y - 3 / 4

      ' ArmscyeTop.Y is halfway between the shoulder and the arm depth, plus FChestLevel: a
      ' shoulder y of 17 and an arm depth y of 9 give 13 before the offset. Its X is 1/4 past
      ' UarmMid, less FChestWidth.
      ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
      ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

      ' LArmMid is the lower armhole control point, 1/4 toward centre front from the arm depth at
      ' the same height.
      LArmMid.X = FArmDepth.X + 1 / 4
      LArmMid.Y = FArmDepth.Y

      ' gdFShLth is global, and the back routines read it to size the back facing and, in
      ' LiningPeplumBack, to decide on ease marks. It must therefore be set before the back is
      ' drawn.
      gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

      ' The facing is kept a quarter short of half the shoulder. A shoulder of 5 caps it at 2.25,
      ' so a FacingWidth of 3 becomes 2.25 while a FacingWidth of 2 is kept.
      If gdFShLth / 2 - 1 / 4 < udtSetting.FacingWidth Then
        dFacingWidth = gdFShLth / 2 - 1 / 4
      Else
        dFacingWidth = udtSetting.FacingWidth
      End If

      ' The facing outline runs from the neck to FacingTopPt on the shoulder, down to FacingMidPt
      ' at the bust point height and FacingBotPt at the finished length, then across to centre
      ' front at x = 0.
      Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
      AddLineBP(NeckPt, FacingTopPt)

      FacingMidPt.X = -dFacingWidth
      FacingMidPt.Y = FUDartPoint.Y
      AddLineBP(FacingTopPt, FacingMidPt)

      FacingBotPt.X = -dFacingWidth
      FacingBotPt.Y = FrontFinLength
      AddLineBP(FacingMidPt, FacingBotPt)

      dpP0.X = 0
      dpP0.Y = FrontFinLength
      AddLineBP(FacingBotPt, dpP0)

      '================================ FRONT SIDE
      gActiveCAD.SetLayer(-1, 177) 'front 'side'
      ' The shared facing edge is drawn again on layer 177, so the lining piece has its own copy
      ' of the boundary when the pieces are separated.
      gActiveCAD.SetColor(-1, colFacingSideFront)

      AddLineBP(FacingTopPt, FacingMidPt)
      AddLineBP(FacingMidPt, FacingBotPt)
      AddLineBP(FacingTopPt, ShoulderPt)

      Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

      AddLineBP(FArmDepth, SideTop)
      ' SideTopLength and SideBottomLength are the side seam parts above and below the side dart.
      ' Their sum becomes gdFSideseamLength, which the back uses to match its side seam.
      SideTopLength = LINELENGTH(FArmDepth, SideTop)

      '-----draw the side dart for the front side
      Call DrawDartLeg(SideDartPt, SideTop)
      ' Both dart legs start at SideDartPt; TrueSideDartEnd then receives the dart centre and both
      ' leg ends to finish the dart end.
      Call DrawDartLeg(SideDartPt, SideBottom)

      Call TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)

      '-------draw the side waist line for the front
      If udtStyle.StyleName = "Cropped" Then FSideWaist.X = SideBottom.X

      ' These overrides change only X, so the waist end keeps the Y found by FindInt. For WaistFit
      ' 3, a style with no front darts takes the arm depth X; otherwise it takes the lower dart
      ' leg X.
      If udtStyle.WaistFit = 3 Then
        If udtStyle.FDarts = 0 Then FSideWaist.X = FArmDepth.X Else FSideWaist.X = SideBottom.X
      End If
      AddLineBP(SideBottom, FSideWaist)
      SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
      ' A belted front adds the belt width plus 1/4 to the stored length only; the drawn seam is
      ' not lengthened.
      If udtStyle.BeltedFront Then SideBottomLength = SideBottomLength + udtSetting.BeltWidth + 1 / 4

      gdFSideseamLength = SideTopLength + SideBottomLength

      dpP0.X = 0
      dpP0.Y = FrontFinLength
      ' The lining hem runs from the bottom of the facing edge to the side seam end.
      AddLineBP(FacingBotPt, FSideWaist)

      FSideWaist.X = -(FHip - 3 / 4)
      FSideWaist.Y = FrontFinLength

      If udtStyle.NumFTorsoDarts > 0 Then
        ' Torso darts are drawn on the lining only when the style has them, using the dart legs
        ' placed above.
        Call PeplumLiningFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
      End If

      ' Seam allowances are added per layer only when SeamAll is positive; HemAllowance holds the
      ' same SeamAll value.
      If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

      dpP0.X = -2
      dpP0.Y = FArmDepth.Y - 1
      ' DrawText takes only a point and a layer, so the piece name travels through the global
      ' gsPieceName, which is set just before each call.
      gsPieceName = "Facing Front"
      Call DrawText(dpP0, 129)

      dpP0.X = FArmDepth.X + 4
      dpP0.Y = FArmDepth.Y - 1
      gsPieceName = "Lining Front"
      Call DrawText(dpP0, 177)

      dpP0.X = -3
      dpP0.Y = 0
      ' SeparatePieces runs after the seams and labels are on layer 177, and it is given the point
      ' (-3, 0).
      Call SeparatePieces(177, dpP0)

      '--call the sub to draw the back facing and lining pattern pieces
      Call LiningPeplumBack()

    Catch ex As Exception
      Dim st As String
      ' The method name comes from reflection inside this Catch. An exception raised in
      ' LiningPeplumBack, which has no handler of its own, is therefore reported under this front
      ' routine's name.
      st = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(st, ex)
    End Try

  End Sub

  ''' <summary>
  ''' LiningPeplumBack()
  ''' </summary>
  ''' <remarks>BACK Facing and lining for plain peplum</remarks>
  Friend Sub LiningPeplumBack()

    ' This local BNeckPt hides the module field of the same name inside this routine only.
    Dim BNeckPt As Point2d

    gActiveCAD.SetLayer(-1, 139) 'back 'root'
    gActiveCAD.SetColor(-1, colFacingBack)

    ' The measurements are fetched again here, but gdFShLth and gdFSideseamLength still have to
    ' come from a front routine.
    Call GetDressWaistLength(FrontFinLength, BackFinLength)
    Call GetBackDartPoint(BUDartPoint, BLDartPoint)
    Call GetChest(FChest, BChest)
    Call GetWaist(FWaist, BWaist)
    Call GetHip(FHip, BHip)
    HemAllowance = udtSetting.SeamAll

    '-----calc back waist at side
    BWDart = GetBackDartWidth(BWaist, BHip)

    Depth = udtMeas.Cf / 3 * 2

    'find points for side seam lines
    BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
    ' The side hip point is measured from centre back at x = -gdBodyWidth. With gdBodyWidth 10 and
    ' BHip 9 it lands at -(10 - 8.25) = -1.75, that is, BHip less 3/4 from centre back.
    BSideWaist.Y = BackFinLength
    BWDart = GetBackDartWidth(BWaist, BHip)

    ' The back dart legs sit half of BWDart on each side of BUDartPoint.X at y = 0, as on the
    ' front.
    WaistLeftDart.X = BUDartPoint.X - BWDart / 2
    WaistLeftDart.Y = 0

    WaistRightDart.X = BUDartPoint.X + BWDart / 2
    WaistRightDart.Y = 0

    '--for jackets with belts or vests
    If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
      Call Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
      Call Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
    End If

    '==================
    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y

    ShoulderPt.X = gdpBShldPt.X
    ShoulderPt.Y = gdpBShldPt.Y

    ' BArmDepth starts BChest from centre back at height Depth. Locate then re-places it from
    ' BSideWaist using gdFSideseamLength, which ties the back side seam to the front one.
    BArmDepth.X = -(gdBodyWidth - BChest)
    BArmDepth.Y = Depth

    Select Case udtStyle.BeltedBack
      Case False
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
      Case True
        ' A belted back passes the front length less BeltWidth, whereas the belted front added
        ' BeltWidth plus 1/4 to that stored length.
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
    End Select

    ' These points mirror the front: UarmMid moves 1/8 the other way in x, and ArmscyeTop adds
    ' BChestWidth where the front subtracts FChestWidth.
    UarmMid.X = ShoulderPt.X - 1 / 8
    UarmMid.Y = ShoulderPt.Y - 3 / 4

    ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
    ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

    '=============================== BACK SIDE
    gActiveCAD.SetLayer(-1, 178) 'back 'side'
    gActiveCAD.SetColor(-1, colFacingSideBack)

    ' Front dart styles 8, 9, 12 and 13 make the back facing exactly half the front shoulder
    ' length; every other value uses the same clamp as the front.
    Select Case udtStyle.FDarts
      Case 8 To 9, 12 To 13
        dFacingWidth = gdFShLth / 2
      Case Else
        '------change the facing width if too close to the shoulder dart on a dart
        If gdFShLth / 2 - 1 / 4 < udtSetting.FacingWidth Then
          dFacingWidth = gdFShLth / 2 - 1 / 4
        Else
          dFacingWidth = udtSetting.FacingWidth
        End If
    End Select

    Call Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
    AddLineBP(gdpBNeckPt, FacingTopPt)

    FacingBotPt.X = -gdBodyWidth
    ' The lower facing end sits at centre back, at Cb less BNeckDepth less the unclamped
    ' FacingWidth, for example 16 - 1 - 3 = 12. FacingMidPt, 1/4 from centre back at the same
    ' height, shapes the arc.
    FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
    FacingMidPt.X = FacingBotPt.X + 1 / 4
    FacingMidPt.Y = FacingBotPt.Y

    ' This facing arc is drawn on layer 178 here and again on layer 139 below, so each piece keeps
    ' the shared edge.
    AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

    gActiveCAD.SetLayer(-1, 139) 'back 'root'
    gActiveCAD.SetColor(-1, colFacingBack)

    '-----this modification ensures that the facing goes beyond the shoulder
    LegLength = LINELENGTH(BNeckPt, FacingTopPt) + LINELENGTH(FacingTopPt, ShoulderPt)
    ' LegLength is the back shoulder measured from the neck through FacingTopPt to the shoulder.
    ' When it exceeds the front shoulder, for example 5.25 against 5, ease circles mark
    ' FacingTopPt and the point Locate gives for the 0.25 difference toward the shoulder.
    If LegLength > gdFShLth Then
      Call Locate(FacingTopPt, ShoulderPt, LegLength - gdFShLth, dpP0)
      Call EaseCircleMarking(dpP0)
      Call EaseCircleMarking(FacingTopPt)
    End If

    AddLineBP(FacingTopPt, ShoulderPt)
    AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

    Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

    ' With a non-zero BackFinLength, the side waist is rebuilt from y = 0 and Locate is given
    ' BArmDepth and BackFinLength. With zero, the BSideWaist set earlier is kept.
    If BackFinLength <> 0 Then
      BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
      BSideWaist.Y = 0
      Call Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
    End If

    ' Crop styles give the waist end the arm depth X, so the side seam has the same X at both
    ' ends.
    Select Case udtStyle.StyleName
      Case "Crop Top", "Cropped"
        BSideWaist.X = BArmDepth.X
    End Select

    AddLineBP(BArmDepth, BSideWaist)
    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength

    ' The back hem runs from centre back at the finished length to the side waist end.
    AddLineBP(dpP0, BSideWaist)

    If udtStyle.NumBTorsoDarts > 0 Then
      Call PeplumLiningBackWaistDarts(WaistRightDart, WaistLeftDart)
    End If

    If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

    ' On the back, layer 178 is labelled Facing Back and layer 139 Lining Back, which is the
    ' reverse of the front's root and side roles.
    dpP0.X = -(gdBodyWidth - 1)
    dpP0.Y = FacingBotPt.Y + 2
    gsPieceName = "Facing Back"
    Call DrawText(dpP0, 178)

    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = Depth + 2
    gsPieceName = "Lining Back"
    Call DrawText(dpP0, 139)

    ' Both back pieces are given x = -FHip; dpP0.X is left as it is between the two calls, and the
    ' facing also gets y = 3.
    dpP0.X = -FHip
    dpP0.Y = 0
    Call SeparatePieces(139, dpP0)

    dpP0.Y = 3
    Call SeparatePieces(178, dpP0)

  End Sub

#Region "Pleated Peplum"


  ''' <summary>
  ''' The dartless front takes its arm depth from the chest and hip lines instead of the side dart,
  ''' draws no torso darts, and stores its single side seam segment in gdFSideseamLength before
  ''' calling LiningPeplumNoDartsBack.
  ''' </summary>
  Friend Sub LiningPeplumNoDartsFront()

    Try
      gActiveCAD.SetLayer(-1, 129) 'front 'root'
      gActiveCAD.SetColor(-1, colFacingFront)

      '----if its RTW size then no need to add any bust cup adjustment
      If udtGlobal.BodyType = 0 Then
        Call BustCupAdjustment(BustAdj)
      End If

      Call GetDressWaistLength(FrontFinLength, BackFinLength)
      Call GetChest(FChest, BChest)
      Call GetHip(FHip, BHip)
      Call GetWaist(FWaist, BWaist)
      Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
      FWDart = GetFrontDartWidth(FWaist, FHip)
      HemAllowance = udtSetting.SeamAll

      Depth = udtMeas.Cf / 3 * 2

      ' FArmDepth is given by Locate from the chest point (-FChest, Depth), the hip point (-FHip,
      ' FrontFinLength) and Armdrop, and is then offset by 1/2 in y.
      dpP0.X = -FChest
      dpP0.Y = Depth

      dpP1.X = -FHip
      dpP1.Y = FrontFinLength

      Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
      FArmDepth.Y = FArmDepth.Y + 1 / 2

      WaistLeftDart.X = FUDartPoint.X - FWDart / 2
      WaistLeftDart.Y = 0

      WaistRightDart.X = FUDartPoint.X + FWDart / 2
      WaistRightDart.Y = 0

      If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
        Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
        Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
      End If

      ' Unlike LiningNecklines, this call receives no side dart angle and no bust adjustment.
      Call LiningNoDartNecklines(FrontFinLength, BackFinLength, HemAllowance)

      NeckPt.X = gdpFNeckPt.X
      NeckPt.Y = gdpFNeckPt.Y
      ShoulderPt.X = gdpFShldPt.X
      ShoulderPt.Y = gdpFShldPt.Y
      If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
      Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

      UarmMid.X = ShoulderPt.X + 1 / 8
      UarmMid.Y = ShoulderPt.Y - 3 / 4

      ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
      ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

      LArmMid.X = FArmDepth.X + 1 / 4
      LArmMid.Y = FArmDepth.Y

      gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
      If gdFShLth / 2 - 1 / 4 < udtSetting.FacingWidth Then
        dFacingWidth = gdFShLth / 2 - 1 / 4
      Else
        dFacingWidth = udtSetting.FacingWidth
      End If
      Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
      AddLineBP(NeckPt, FacingTopPt)

      FacingMidPt.X = -dFacingWidth
      FacingMidPt.Y = FUDartPoint.Y
      AddLineBP(FacingTopPt, FacingMidPt)

      FacingBotPt.X = -dFacingWidth
      FacingBotPt.Y = FrontFinLength
      AddLineBP(FacingMidPt, FacingBotPt)

      dpP0.X = 0
      dpP0.Y = FrontFinLength
      AddLineBP(FacingBotPt, dpP0)

      '================================ FRONT SIDE
      gActiveCAD.SetLayer(-1, 177) 'front 'side'
      gActiveCAD.SetColor(-1, colFacingSideFront)

      AddLineBP(FacingTopPt, FacingMidPt)
      AddLineBP(FacingMidPt, FacingBotPt)
      AddLineBP(FacingTopPt, ShoulderPt)

      Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

      ' The side waist starts FWaist from centre front at y = 0. FindInt then takes the line from
      ' FArmDepth through it and the finished-length line, and its result replaces FSideWaist.
      FSideWaist.X = -FWaist
      FSideWaist.Y = 0

      MidCfWaist.X = 0
      MidCfWaist.Y = FrontFinLength
      dpP0.X = -20
      dpP0.Y = FrontFinLength
      Call FindInt(FArmDepth, FSideWaist, MidCfWaist, dpP0, FSideWaist)

      Select Case udtStyle.StyleName
        Case "Crop Top", "Cropped"
          FSideWaist.X = FArmDepth.X
      End Select

      AddLineBP(FArmDepth, FSideWaist)
      ' The whole side seam is this one segment, plus BeltWidth and 1/4 for a belted front;
      ' LiningPeplumNoDartsBack reads the stored value.
      gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
      If udtStyle.BeltedFront Then gdFSideseamLength = gdFSideseamLength + udtSetting.BeltWidth + 1 / 4
      AddLineBP(FacingBotPt, FSideWaist)

      If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

      dpP0.X = -2
      dpP0.Y = FArmDepth.Y - 1
      gsPieceName = "Facing Front"
      Call DrawText(dpP0, 129)

      dpP0.X = FArmDepth.X + 4
      dpP0.Y = FArmDepth.Y - 1
      gsPieceName = "Lining Front"
      Call DrawText(dpP0, 177)

      dpP0.X = -3
      dpP0.Y = 0
      Call SeparatePieces(177, dpP0)

      '--call the sub to draw the back facing and lining pattern pieces
      Call LiningPeplumNoDartsBack()

    Catch ex As Exception
      Dim st As String
      st = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(st, ex)
    End Try

  End Sub

  ''' <summary>
  ''' The back for the dartless front has no dart and no ease check. Its side seam end comes from
  ''' WaistFit before the arm depth is matched to gdFSideseamLength.
  ''' </summary>
  Friend Sub LiningPeplumNoDartsBack()

    gActiveCAD.SetLayer(-1, 139) 'back root
    gActiveCAD.SetColor(-1, colFacingBack)

    Call GetDressWaistLength(FrontFinLength, BackFinLength)
    Call GetChest(FChest, BChest)
    Call GetWaist(FWaist, BWaist)
    Call GetHip(FHip, BHip)

    BWDart = GetBackDartWidth(BWaist, BHip)
    Depth = udtMeas.Cf / 3 * 2

    ShoulderPt.X = gdpBShldPt.X
    ShoulderPt.Y = gdpBShldPt.Y

    BArmDepth.X = -(gdBodyWidth - BChest)
    BArmDepth.Y = Depth

    ' WaistFit 1 puts the side at the back waist width from centre back. WaistFit 2 and 3 drop
    ' it straight down from the chest.
    Select Case udtStyle.WaistFit
      Case 1
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = BackFinLength
      Case 2, 3
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength
    End Select

    ' A WaistFit other than 1, 2 or 3 leaves BSideWaist holding whatever value the module field
    ' last had, and that value then feeds this Locate call.
    Select Case udtStyle.BeltedBack
      Case False
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
      Case True
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
    End Select

    UarmMid.X = ShoulderPt.X - 1 / 8
    UarmMid.Y = ShoulderPt.Y - 3 / 4

    ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
    ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

    gActiveCAD.SetLayer(-1, 178) 'back side
    gActiveCAD.SetColor(-1, colFacingSideBack)

    Select Case udtStyle.FDarts
      Case 8 To 9, 12 To 13
        dFacingWidth = gdFShLth / 2
      Case Else
        '------change the facing width if too close to the shoulder dart on a dart
        If gdFShLth / 2 - 1 / 4 < udtSetting.FacingWidth Then
          dFacingWidth = gdFShLth / 2 - 1 / 4
        Else
          dFacingWidth = udtSetting.FacingWidth
        End If
    End Select

    Call Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
    AddLineBP(gdpBNeckPt, FacingTopPt)

    FacingBotPt.X = -gdBodyWidth
    FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
    FacingMidPt.X = FacingBotPt.X + 1 / 4
    FacingMidPt.Y = FacingBotPt.Y

    AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

    gActiveCAD.SetLayer(-1, 139) 'back root
    gActiveCAD.SetColor(-1, colFacingBack)

    AddLineBP(FacingTopPt, ShoulderPt)
    AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y
    Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

    If BackFinLength <> 0 Then
      ' This rebuild starts from BWaist, whereas LiningPeplumBack starts from BHip less 3/4.
      BSideWaist.X = -(gdBodyWidth - BWaist)
      BSideWaist.Y = 0
      Call Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
    End If

    Select Case udtStyle.StyleName
      Case "Crop Top", "Cropped"
        BSideWaist.X = BArmDepth.X
    End Select

    AddLineBP(BArmDepth, BSideWaist)
    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength
    AddLineBP(dpP0, BSideWaist)

    If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

    dpP0.X = -(gdBodyWidth - 1)
    dpP0.Y = FacingBotPt.Y + 2
    gsPieceName = "Facing Back"
    Call DrawText(dpP0, 178)

    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = Depth + 2
    gsPieceName = "Lining Back"
    Call DrawText(dpP0, 139)

    dpP0.X = -FHip
    dpP0.Y = 0
    Call SeparatePieces(139, dpP0)

    dpP0.Y = 3
    Call SeparatePieces(178, dpP0)

  End Sub

  ''' <summary>
  ''' LiningPeplumGathersFront()
  ''' </summary>
  ''' <remarks>DARTLESS GATHERED peplum tip shell</remarks>
  Friend Sub LiningPeplumGathersFront()
    ' This variant draws a flared side seam and curved hems, each with its own hem seam lines, and
    ' it adds seams only inside its SeamAll block.
    Try
      gActiveCAD.SetLayer(-1, 129) 'front 'root'
      gActiveCAD.SetColor(-1, colFacingFront)

      Call GetDressWaistLength(FrontFinLength, BackFinLength)
      '----if its RTW size then no need to add any bust cup adjustment
      BustAdj = 0
      If udtGlobal.BodyType = 0 Then
        Call BustCupAdjustment(BustAdj)
      End If

      Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
      Call GetChest(FChest, BChest)
      Call GetWaist(FWaist, BWaist)
      Call GetHip(FHip, BHip)
      HemAllowance = udtSetting.SeamAll
      Depth = udtMeas.Cf / 3 * 2

      Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

      SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
      '-------draw the side waist line for the front
      FSideWaist.Y = 0
      ' FSideWaist.Y is zeroed just before this, so the seam line passed to FindInt runs from
      ' SideBottom to the side waist X at y = 0.
      MidCfWaist.X = 0
      MidCfWaist.Y = FrontFinLength
      dpP0.X = -20
      dpP0.Y = FrontFinLength
      Call FindInt(SideBottom, FSideWaist, MidCfWaist, dpP0, FSideWaist)

      WaistLeftDart.X = FUDartPoint.X - FWDart / 2
      WaistLeftDart.Y = 0

      WaistRightDart.X = FUDartPoint.X + FWDart / 2
      WaistRightDart.Y = 0
      '--for jackets with belts or vests
      If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
        Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
        Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
      End If

      FArmDepth.Y = FArmDepth.Y + BustAdj * 2
      Depth = udtMeas.Cf / 3 * 2

      Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)

      NeckPt.X = gdpFNeckPt.X
      NeckPt.Y = gdpFNeckPt.Y
      ShoulderPt.X = gdpFShldPt.X
      ShoulderPt.Y = gdpFShldPt.Y

      UarmMid.X = ShoulderPt.X + 1 / 8
      UarmMid.Y = ShoulderPt.Y - 3 / 4
      ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
      ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

      LArmMid.X = FArmDepth.X + 1 / 4
      LArmMid.Y = FArmDepth.Y

      gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

      If gdFShLth / 2 - 1 / 4 < udtSetting.FacingWidth Then
        dFacingWidth = gdFShLth / 2 - 1 / 4
      Else
        dFacingWidth = udtSetting.FacingWidth
      End If

      Call Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
      AddLineBP(NeckPt, FacingTopPt)
      FacingMidPt.X = -dFacingWidth
      FacingMidPt.Y = FUDartPoint.Y
      AddLineBP(FacingTopPt, FacingMidPt)

      FacingBotPt.X = -dFacingWidth
      FacingBotPt.Y = FrontFinLength
      AddLineBP(FacingMidPt, FacingBotPt)

      dpP0.X = 0
      dpP0.Y = FacingBotPt.Y
      ' The facing hem runs from FacingBotPt straight to centre front. With seams, a parallel line
      ' sits HemAllowance inside it, and a short vertical line marks the facing edge SeamAll
      ' further from centre front.
      Call DrawHemline(FacingBotPt, dpP0)
      If udtSetting.SeamAll > 0 Then
        dpP0.X = 0
        dpP0.Y = FrontFinLength - HemAllowance
        dpP1.X = FacingBotPt.X - udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = FacingBotPt.X - udtSetting.SeamAll
        dpP0.Y = FrontFinLength
        dpP1.X = FacingBotPt.X - udtSetting.SeamAll
        dpP1.Y = FacingBotPt.Y - HemAllowance
        Call DrawHemlineSeam(dpP0, dpP1)
      End If
      '================================ FRONT SIDE

      gActiveCAD.SetLayer(-1, 177) 'front 'side'
      gActiveCAD.SetColor(-1, colFacingSideFront)

      AddLineBP(FacingTopPt, ShoulderPt)
      FacingMidPt.X = -dFacingWidth
      FacingMidPt.Y = FUDartPoint.Y
      AddLineBP(FacingTopPt, FacingMidPt)

      FacingBotPt.X = -dFacingWidth
      FacingBotPt.Y = FrontFinLength
      AddLineBP(FacingMidPt, FacingBotPt)

      Call DrawLiningFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

      dpP0.X = 0
      dpP0.Y = 0

      dpP1.X = 0
      dpP1.Y = udtMeas.Cf

      ' dAngle converts a flare of 1.3 times HemFlare, for example 2.6 for a HemFlare of 2, into
      ' an angle against a reference line of length Cf from the origin.
      dAngle = INCHtoRAD(dpP0, dpP1, 1.3 * udtSetting.HemFlare)

      dpP1.X = FArmDepth.X
      dpP1.Y = 0

      '-----find the point of the fullness line at center front
      LegLength = LINELENGTH(dpP1, FUDartPoint)
      ' The point (FArmDepth.X, 0) is given to LinePt with its distance from FUDartPoint and
      ' -SideDartAngle to get P0, whose distance from FArmDepth is the seam length. The same call
      ' with -dAngle gives the flared hem point FSideHem.
      LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
      gdFSideseamLength = LINELENGTH(FArmDepth, P0)
      LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideHem)

      ' FSideHem is re-placed from FArmDepth using the seam length less FrontFinLength. The stored
      ' seam length is then measured on the drawn line, plus the belt allowance when belted.
      Locate(FArmDepth, FSideHem, gdFSideseamLength - FrontFinLength, FSideHem)
      AddLineBP(FArmDepth, FSideHem)
      '---get the true side seam length by factoring the waist dart width
      Select Case udtStyle.BeltedFront
        Case False
          gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
        Case True
          gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) + udtSetting.BeltWidth + 1 / 4
      End Select

      '---the shaping curve
      dpP0.X = FacingBotPt.X
      ' The hem curve starts at the facing edge, CfExtension short of the finished length in y,
      ' takes a control point 1/4 toward the side, and ends at FSideHem.
      dpP0.Y = FrontFinLength - udtSetting.CfExtension
      dpP1.X = FacingBotPt.X - 1 / 4
      dpP1.Y = FrontFinLength - udtSetting.CfExtension
      Call DrawHemlineCurve(dpP0, dpP1, FSideHem)
      '=================================================================
      '-----these modifications allow for lining hem and facing hem SEAM lines

      If udtSetting.SeamAll > 0 Then
        ' With seams, FArmDepth and FSideHem are each moved SeamAll off the side seam, turned by
        ' gdRAngle in opposite senses. Both stay moved, so the label below is placed from the
        ' shifted FArmDepth.
        Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
        Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
        Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
        Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)

        '------move the sidehem parallel with the armhole sideseam line
        Call Locate(FSideHem, FArmDepth, -HemAllowance, P0)
        ' P0 lies HemAllowance beyond FSideHem along the seam line, with the distance passed
        ' negated to Locate; the hem seam curve below then ends at it.
        Call DrawHemlineSeam(FSideHem, P0)

        dpP0.X = FacingBotPt.X + udtSetting.SeamAll
        dpP0.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
        dpP1.X = FacingBotPt.X - 1 / 4
        dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
        Call DrawHemlineSeamCurve(dpP0, dpP1, P0)

        dpP0.X = FacingBotPt.X + udtSetting.SeamAll
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = FacingBotPt.X + udtSetting.SeamAll
        dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
        Call DrawHemlineSeam(dpP0, dpP1)

        ' For this variant AddSeams runs only here, after the hem seam lines are drawn.
        Call AddSeams(129, colFacingFront, True)
        Call AddSeams(177, colFacingSideFront, True)
      End If
      dpP0.X = FacingMidPt.X
      dpP0.Y = Depth
      gsPieceName = "Facing Front"
      Call DrawText(dpP0, 129)

      dpP0.X = FArmDepth.X + 4
      dpP0.Y = Depth
      gsPieceName = "Lining Front"
      Call DrawText(dpP0, 177)

      dpP0.X = -3
      dpP0.Y = 0

      Call SeparatePieces(177, dpP0)

      '--call the sub to draw the back facing and lining pattern pieces
      Call LiningPeplumGathersBack()
    Catch ex As Exception
      Dim st As String
      st = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(st, ex)
    End Try

  End Sub
  ''' <summary>
  '''   LiningPeplumGathersBack()
  ''' </summary>
  ''' <remarks>NO DART,straight except for cropped, BACK Facing and lining for plain basqie, skirt, gathered peplum</remarks>
  Friend Sub LiningPeplumGathersBack()

    gActiveCAD.SetLayer(-1, 139) 'back root
    gActiveCAD.SetColor(-1, colFacingBack)

    ' No dart is drawn. The side seam is angled out from the arm depth and cut to the front side
    ' seam length.
    Call GetDressWaistLength(FrontFinLength, BackFinLength)
    Call GetChest(FChest, BChest)
    Call GetWaist(FWaist, BWaist)
    Call GetHip(FHip, BHip)

    HemAllowance = udtSetting.SeamAll
    Depth = udtMeas.Cf / 3 * 2

    '------find points for side seam lines
    BArmDepth.X = -(gdBodyWidth - BChest)
    ' The back arm depth here is Depth less Armdrop, not Depth as in the other back routines.
    BArmDepth.Y = (Depth - udtSetting.Armdrop)

    BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
    BSideWaist.Y = 0
    ' dAngle turns a fixed flare of 4 over the arm-to-hip line into an angle, and LinePt applies
    ' it to BSideWaist from BArmDepth. BArmDepth then moves 1.5 toward it, and BSideHem is placed
    ' gdFSideseamLength from the new BArmDepth, so the back side seam matches the front.
    dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
    LegLength = LINELENGTH(BArmDepth, BSideWaist)
    LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
    Locate(BArmDepth, BSideWaist, 1.5, BArmDepth)
    Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem)

    ''===================================================================
    ShoulderPt.X = gdpBShldPt.X
    ShoulderPt.Y = gdpBShldPt.Y

    UarmMid.X = ShoulderPt.X - 1 / 8
    UarmMid.Y = ShoulderPt.Y - 3 / 4

    ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
    ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2) - 1 + udtSetting.BChestLevel - udtSetting.Armdrop
    UarmMid.X = ShoulderPt.X - 1 / 8
    UarmMid.Y = ShoulderPt.Y - 3 / 4

    ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
    ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

    gActiveCAD.SetLayer(-1, 178) 'back 'side'
    gActiveCAD.SetColor(-1, colFacingSideBack)

    ' This back routine does not check the FDarts cases; the facing width always comes from the
    ' clamp.
    If gdFShLth / 2 - 1 / 4 < udtSetting.FacingWidth Then
      dFacingWidth = gdFShLth / 2 - 1 / 4
    Else
      dFacingWidth = udtSetting.FacingWidth
    End If

    Call Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
    AddLineBP(gdpBNeckPt, FacingTopPt)

    FacingBotPt.X = -gdBodyWidth
    FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
    FacingMidPt.X = FacingBotPt.X + 1 / 4
    FacingMidPt.Y = FacingBotPt.Y

    AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

    gActiveCAD.SetLayer(-1, 139) 'back root
    gActiveCAD.SetColor(-1, colFacingBack)
    AddLineBP(FacingTopPt, ShoulderPt)

    AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y
    Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

    AddLineBP(BArmDepth, BSideHem)
    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength
    dpP1.X = -gdBodyWidth + 1 / 4
    dpP1.Y = BackFinLength
    ' The back hem is an arc from centre back at BackFinLength, through a point 1/4 in, to
    ' BSideHem.
    AddArcBP(dpP0, dpP1, BSideHem)

    If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)
    dpP0.X = -(gdBodyWidth - 1 / 2)
    dpP0.Y = FacingBotPt.Y + 2
    gsPieceName = "Facing Back"
    Call DrawText(dpP0, 178)
    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = Depth
    gsPieceName = "Lining Back"
    Call DrawText(dpP0, 139)

    ' The back lining is given x = -2 × HemFlare, and the facing keeps that X with y = 3.
    dpP0.X = -udtSetting.HemFlare * 2
    dpP0.Y = 0
    Call SeparatePieces(139, dpP0)
    dpP0.Y = 3
    Call SeparatePieces(178, dpP0)
  End Sub

#End Region

  ''' <summary>
  ''' LiningPeplumShoulderPrincessFront()
  ''' </summary>
  ''' <remarks></remarks>
  Friend Sub LiningPeplumShoulderPrincessFront()

    ' The side bust dart is moved into a shoulder princess seam: armhole and shoulder points go
    ' through LinePt with SideDartAngle around FUDartPoint. The centre panel is drawn on layer
    ' 129, the side panel on 177, and the back comes from LiningPeplumBack.
    Try
      gActiveCAD.SetLayer(-1, 129) 'front 'root'
      gActiveCAD.SetColor(-1, colFacingFront)

      Call GetDressWaistLength(FrontFinLength, BackFinLength)
      BustAdj = 0
      If udtGlobal.BodyType = 0 Then  '----if its RTW size then no need to add any bust cup adjustment
        Call BustCupAdjustment(BustAdj)
      End If

      Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
      Call GetChest(FChest, BChest)
      Call GetWaist(FWaist, BWaist)
      Call GetHip(FHip, BHip)

      HemAllowance = udtSetting.SeamAll
      Depth = udtMeas.Cf / 3 * 2

      Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

      SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

      FWDart = GetFrontDartWidth(FWaist, FHip)

      FSideWaist.Y = 0
      MidCfWaist.X = 0
      MidCfWaist.Y = FrontFinLength
      dpP0.X = -20
      dpP0.Y = FrontFinLength
      Call FindInt(SideBottom, FSideWaist, MidCfWaist, dpP0, FSideWaist)

      WaistLeftDart.X = FUDartPoint.X - FWDart / 2
      WaistLeftDart.Y = 0
      WaistRightDart.X = FUDartPoint.X + FWDart / 2
      WaistRightDart.Y = 0

      '--for jackets with belts or vests
      If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
        Call Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
        Call Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
      End If

      FArmDepth.Y = FArmDepth.Y + BustAdj * 2
      Depth = udtMeas.Cf / 3 * 2

      NeckPt.X = gdpFNeckPt.X
      NeckPt.Y = gdpFNeckPt.Y
      ShoulderPt.X = gdpFShldPt.X
      ShoulderPt.Y = gdpFShldPt.Y
      If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
      Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

      UarmMid.X = ShoulderPt.X + 1 / 8
      UarmMid.Y = ShoulderPt.Y - 3 / 4

      ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
      ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
      LArmMid.X = FArmDepth.X + 1 / 4
      LArmMid.Y = FArmDepth.Y

      gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

      LegLength = LINELENGTH(NeckPt, ShoulderPt)
      ' The princess seam meets the shoulder at half its length plus ShoulderDartPos from the
      ' neck, so a shoulder of 5 and a ShoulderDartPos of 0.5 give 3.
      LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
      Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

      ' Each armhole and shoulder point keeps its distance from FUDartPoint and is given
      ' SideDartAngle through LinePt. ArmscyeTop is then set to the moved ArmscyeBottom, so the
      ' two armhole arcs meet there.
      LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
      'CHANGED THE ARMSCYE VARIABLES PER PRINCESS
      '0RIGINALLY ARMCYTOP {ARMSCYECENTER}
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
      ' ShoulderRight stays on the centre panel, and its moved copy becomes ShoulderLeft, the side
      ' panel's end of the princess seam.
      LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

      ' LiningNecklines runs after the moves, but NeckPt was copied from gdpFNeckPt before this
      ' call.
      Call LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj, HemAllowance)

      ' The centre panel runs from the neck to ShoulderRight, FUDartPoint and WaistRightDart. A
      ' notch 1/4 from the waist end and filled markers 2 from FUDartPoint on each leg pair with
      ' the side panel's markers.
      AddLineBP(NeckPt, ShoulderRight)
      AddLineBP(ShoulderRight, FUDartPoint)
      AddLineBP(WaistRightDart, FUDartPoint)
      dpP1.X = WaistRightDart.X + 1 / 4
      dpP1.Y = WaistRightDart.Y
      Call DrawNotch(WaistRightDart, dpP1)
      Call Locate(FUDartPoint, ShoulderRight, 2, P0)
      Call Locate(FUDartPoint, WaistRightDart, 2, P1)
      Call FilledRectangleMarking(P0)
      Call FilledRectangleMarking(P1)

      dpP0.X = 0
      dpP0.Y = FrontFinLength
      AddLineBP(dpP0, WaistRightDart)

      '================================ FRONT SIDE
      gActiveCAD.SetLayer(-1, 177) 'front 'side'
      gActiveCAD.SetColor(-1, colFacingSideFront)

      AddLineBP(ShoulderLeft, ShoulderPt)
      AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
      ' The upper and lower armhole arc lengths and their sum are stored in the globals gdFArmTop,
      ' gdFArmBot and gdFArmLength.
      gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
      AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
      gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
      gdFArmLength = gdFArmTop + gdFArmBot

      FilledRectangleMarking(ArmscyeTop)
      Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
      Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
      Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
      Call FilledRectangleMarking(P0)
      Call FilledRectangleMarking(P1)
      AddLineBP(ShoulderLeft, P0)
      AddLineBP(WaistLeftDart, P1)

      '-----draw the side waist notch
      dpP1.X = WaistLeftDart.X - 1 / 4
      dpP1.Y = WaistLeftDart.Y
      Call DrawNotch(WaistLeftDart, dpP1)

      ' The side panel's princess edge is an arc from P0 through P2, which is 1.75 along the waist
      ' leg, to P1, so the markers at 2 on both panels fall at the arc ends.
      AddArcBP(P0, P2, P1)
      FilledRectangleMarking(P0)
      FilledRectangleMarking(P1)

      '-------draw the side waist line for the front
      '  If Cropped then hips at waist
      Select Case udtStyle.BeltedFront
        ' The stored side seam length is measured before the Cropped and WaistFit 3 overrides
        ' below. A belt adds BeltWidth here, without the extra 1/4 used by the plain front.
        Case True
          gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
        Case False
          gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
      End Select
      Select Case udtStyle.StyleName
        Case "Cropped" : FSideWaist.X = FArmDepth.X
      End Select
      If udtStyle.WaistFit = 3 Then
        FSideWaist.X = FArmDepth.X
      End If
      AddLineBP(FArmDepth, FSideWaist)
      AddLineBP(FSideWaist, WaistLeftDart)

      dpP0.X = FArmDepth.X + 3
      dpP0.Y = FArmDepth.Y
      dpP1.X = FArmDepth.X + 3
      dpP1.Y = FrontFinLength + 3
      ' The grainline lies 3 from the arm depth in x and runs from the arm depth height to 3 past
      ' the finished length.
      Call DrawGrainline(dpP0, dpP1)

      If udtStyle.NumFTorsoDarts > 0 Then
        ' Torso darts here are drawn by PeplumFrontWaistDarts, not by PeplumLiningFrontWaistDarts
        ' as in the plain front.
        Call PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
      End If

      dpP0.X = ShoulderRight.X + 2
      dpP0.Y = FArmDepth.Y - 1
      gsPieceName = "Front"
      Call DrawStyleText(dpP0, 129)

      dpP0.X = FArmDepth.X + 4
      dpP0.Y = FArmDepth.Y - 1
      gsPieceName = "Side Front"
      Call DrawText(dpP0, 177)
      If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
      If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

      dpP0.X = -4
      dpP0.Y = 0

      Call SeparatePieces(177, dpP0)

      '--call the sub to draw the back facing and lining pattern pieces
      Call LiningPeplumBack()

    Catch ex As Exception
      Dim st As String
      st = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(st, ex)
    End Try

  End Sub

End Module
