' Drafts the front and back pattern pieces for four gored jacket styles and a blazer onto CAD
' layers, using the measurements in udtMeas and the options in udtSetting and udtStyle. Each gored
' Sub first sets a layer and colour and reads the front and back chest, waist and hip shares. It
' then builds its points in a frame where the dart legs sit on the y=0 row, draws the center
' piece, switches to the side layer and draws the side piece. Finally it adds seams and moves the
' side piece away with SeparatePieces. The module-level points are scratch state that each Sub
' recomputes, except dDartWidth, which BlazerBack takes from BlazerFront. Results also pass
' through globals: the fronts write gdFShLth, gdBArmBot and gdFHemline, which the backs read or
' add to, so a front must run before its back.
Option Explicit On

Module modJacketGoredStyles
    ''' <summary>
    ''' Neck and shoulder points of the piece being drafted. They are copied from the globals the
    ''' neckline routines leave behind and then adjusted, and every Sub overwrites them before use.
    ''' </summary>
    Private NeckPt As Point2d, ShoulderPt As Point2d
    ''' <summary>
    ''' The two waist dart legs sit dDartWidth on either side of the dart centre, so the opening is
    ''' twice this value. BlazerFront sets it from udtSetting.DartWidth and BlazerBack reads it
    ''' without recomputing it.
    ''' </summary>
    Private dDartWidth As Double, WaistRightDart As Point2d, WaistLeftDart As Point2d
    ''' <summary>
    ''' Scratch points reused for every line, arc and seam segment. A value only matters between its
    ''' assignment and the next draw call that consumes it.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' Depth is the Y level derived from udtMeas.Cf and Cb, used for underarm height, grainlines
    ''' and labels. The F/B pairs hold the front and back shares returned by GetChest, GetWaist and
    ''' GetHip.
    ''' </summary>
    Private Depth As Double, FChest As Double, BChest As Double, FWaist As Double, BWaist As Double, FHip As Double, BHip As Double
    ''' <summary>
    ''' Armhole construction points. MidBlade and MidBlade2 are used only by BlazerFront, to place
    ''' the back armhole and pleat on the front piece.
    ''' </summary>
    Private FArmDepth As Point2d, BArmDepth As Point2d, ArmscyeTop As Point2d, UArmMid As Point2d, LArmMid As Point2d, MidBlade As Point2d, MidBlade2 As Point2d
    ''' <summary>
    ''' FinLength and HemAllowance come from GetShirtFinLength and serve as the hem Y and the hem
    ''' fold depth. DartPoint and BDartPoint are the lower ends of the front and back dart lines.
    ''' </summary>
    Private FinLength As Double, HemAllowance As Double, DartPoint As Point2d, BDartPoint As Point2d
    ''' <summary>
    ''' MidShlth is where a shoulder gore meets the shoulder line. P0 to P2 hold curve middle points
    ''' or located points, and LegLength is a working distance passed to Locate.
    ''' </summary>
    Private MidShlth As Point2d, P0 As Point2d, P1 As Point2d, P2 As Point2d, LegLength As Double
    ''' <summary>
    ''' Drafts a front split by a gore running from the shoulder into the waist dart: the center
    ''' front goes on SEAMUFRONT and the side front on SEAMUSFRONT. It writes gdFShLth, gdBArmBot
    ''' and gdFHemline, which the back Subs read. Any exception is passed to GeneralError with this
    ''' Sub's name, and nothing here removes the entities drawn before the failure.
    ''' </summary>
    Friend Sub JacketShoulderGoredFront()
        Try
            'lines can be used in this style
            gActiveCAD.SetLayer(-1, SEAMUFRONT) 'layer for upper front fabric
            gActiveCAD.SetColor(-1, colUFront)
            ' The hem level and fold depth are filled here and not reassigned, so every hem and
            ' seam line below uses these two values.
            GetShirtFinLength(FinLength, HemAllowance)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Worked example: Cf 16 and Cb 18 give Depth = 16 - 6 - 1 = 9. With Armdrop 1,
            ' FArmDepth sits at Y 8 and at X -FChest, the full front chest share measured left
            ' from X 0, where the center front hem starts.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            ' The dart legs straddle FTorsoDartPosition measured left from X 0. With position 4
            ' and dDartWidth 0.5, the right leg is at X -3.5 and the left at X -4.5, both on the
            ' y=0 row.
            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DartPoint.X = -udtSetting.FTorsoDartPosition
            ' A jacket no longer than HipDepth takes the dart straight to the front hem at
            ' FinLength less CfExtension. A longer one stops the dart at -HipDepth, and a separate
            ' straight line carries on to the hem. The test reads udtSetting.FinLength, while the
            ' Y uses the FinLength returned by GetShirtFinLength.
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If
            ' gdpFNeckPt and gdpFShldPt are read only after this call, so the neck and shoulder
            ' points come from the state it leaves.
            Call DrawNecklineFront(0, FinLength, 0, HemAllowance, SEAMUFRONT, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' A positive ShoulderLength raises the shoulder end 0.25 in Y. Locate then re-places
            ' that end using -ShoulderLength along the line to the neck point; a zero or negative
            ' ShoulderLength leaves the Y unchanged.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth records the final front shoulder length. JacketShoulderGoredBack sizes its
            ' back shoulder from it, so this Sub must run first.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The gore meets the shoulder at half its length plus ShoulderDartPos. Example: a 5
            ' shoulder with ShoulderDartPos 0.5 puts MidShlth 3 from the neck point.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
            ' The center front keeps only the neck end of the shoulder; the remainder goes on the
            ' side front after the layer switch.
            Call AddLineBP(NeckPt, MidShlth)
            ' The curve from MidShlth down to the right dart leg gets its middle point 0.25 higher
            ' in Y than the leg itself.
            P0.X = WaistRightDart.X
            P0.Y = WaistRightDart.Y + 0.25
            Call AddArcBP(MidShlth, P0, WaistRightDart)
            ' Right dart leg down to the dart end. For long jackets the next block continues it to
            ' the hem, so the center piece edge reaches the hem.
            Call AddLineBP(WaistRightDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If
            ' HemShape 6 stops the center front hem at X -3, so 3 is added back to gdFHemline to
            ' count the span to X 0. Example: a dart at X -4 gives 1 + 3 = 4. Other shapes draw
            ' from X 0 with DrawHemline.
            Select Case udtStyle.HemShape
                Case 6
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select
            ' With seam allowance on and a shape other than 6, this draws the fold line at the hem
            ' less HemAllowance. It also draws a short vertical at the dart edge, SeamAll outside
            ' it; shape 6 gets neither.
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 Then
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
            ' Label for the center front. DrawStyleText is used for it, while the side piece below
            ' is labelled with DrawText.
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, SEAMUFRONT)
            ' Everything from here up to the seams goes on the side front layer. It reuses
            ' MidShlth, the dart legs and DartPoint, so its edges coincide with the center piece.
            gActiveCAD.SetLayer(-1, SEAMUSFRONT)
            gActiveCAD.SetColor(-1, colUSFront)
            ' Outer part of the shoulder, then the mirror gore curve to the left dart leg, again
            ' with a middle point 0.25 higher in Y than that leg.
            Call AddLineBP(MidShlth, ShoulderPt)
            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            Call AddArcBP(MidShlth, P0, WaistLeftDart)
            Call AddLineBP(DartPoint, WaistLeftDart)
            ' Same dart-line extension as on the center piece, so both pieces reach the hem along
            ' the same X.
            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If
            ' Draws the full front armhole. UArmMid and ArmscyeTop are passed in (ArmscyeTop
            ' twice) and are not read again in this Sub.
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)
            ' The side seam begins with a short step 0.75 left and 0.25 up from FArmDepth. Its
            ' length, sqrt(0.75² + 0.25²) ≈ 0.79, seeds gdBArmBot, which the back Subs then add
            ' to.
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            Call AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)
            ' The side seam curve runs from that step, through FArmDepth.X - 0.5 on the y=0 row,
            ' to FArmDepth.X - 0.75 at the hem. It therefore sits 0.25 nearer X 0 at the dart row
            ' than at the hem.
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            Call AddArcBP(dpP0, dpP1, dpP2)
            ' Side front hem, from the dart to the side seam. Case 4 draws with AddArcBP or
            ' AddLineBP, adding 3 in the straight form; other shapes use DrawHemlineCurve or
            ' DrawHemline. A nonzero CfExtension makes the hem a curve from FinLength -
            ' CfExtension at the dart, through a point 0.25 further left, to FinLength at the
            ' side.
            Select Case udtStyle.HemShape
                Case 4
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        ' gdFHemline is overwritten here with the side front hem length, so after
                        ' this Sub it no longer holds the center front value.
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call DrawHemlineCurve(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select
            ' Side hem seam lines are drawn only for shapes other than 4 and only when CfExtension
            ' is 0, that is, for a straight hem. They are a fold line across plus a vertical at
            ' each edge, each offset SeamAll outward.
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 4 Then
                    If udtSetting.CfExtension = 0 Then
                        dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = DartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = DartPoint.X + udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = DartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            End If
            ' The grainline runs at X FChest less 2 (two units inside the underarm X), from Y
            ' FinLength + 3 up to Depth.
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = DartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            Call DrawText(dpP0, SEAMUSFRONT)
            ' Seams are added to each layer only once all its lines exist. SeparatePieces then
            ' moves only the side front layer, by the dpP0 obtained through
            ' GetSeparatePiecesFrontOffset, leaving the center front where it was drawn.
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUFRONT, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUSFRONT, colUSFront, True)
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(SEAMUSFRONT, dpP0)
        Catch ex As Exception
            Dim st As String
            ' The current method name is what GeneralError receives to identify where the
            ' exception occurred.
            st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the center back and side back for the shoulder-gored style. There is no Try block, so
    ''' exceptions reach the caller. It reads gdFShLth and adds to gdBArmBot, both left by
    ''' JacketShoulderGoredFront, which must run first.
    ''' </summary>
    Friend Sub JacketShoulderGoredBack()
        gActiveCAD.SetLayer(-1, SEAMUBACK)
        gActiveCAD.SetColor(-1, colUBack)
        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        ' The back frame measures from the center back edge at X -gdBodyWidth. Example: body width
        ' 20 and BChest 9 put BArmDepth at X -11, at the same underarm Y as the front.
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        ' Back dart legs, positioned from the center back edge. Width 20, BTorsoDartPosition 4 and
        ' dDartWidth 0.5 give the right leg at X -15.5, the left leg at X -16.5 and the dart
        ' centre at X -16; here the left leg is the one nearer center back.
        dDartWidth = GetBackDartWidth(BWaist, BHip)
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        BDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        ' Same length rule as the front: the dart reaches the hem when the jacket is no longer
        ' than HipDepth, and otherwise stops at -HipDepth.
        If udtSetting.FinLength <= udtSetting.HipDepth Then
            BDartPoint.Y = FinLength - udtSetting.CfExtension
        ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
            BDartPoint.Y = -udtSetting.HipDepth
        End If
        ' Layer and colour are set again after DrawNecklineBack, so the following lines go on the
        ' center back layer regardless of what that call left active.
        Call DrawNecklineBack(FinLength, HemAllowance, SEAMUBACK, colUBack)
        gActiveCAD.SetLayer(-1, SEAMUBACK)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Unlike the front, any nonzero ShoulderLength, negative included, raises the back
        ' shoulder end by 0.25.
        If udtSetting.ShoulderLength <> 0 Then
            ShoulderPt.Y = ShoulderPt.Y + 0.25
        End If
        ' The back shoulder end is first placed gdFShLth from the neck, then re-placed with -0.5
        ' relative to the neck. This ties the back shoulder to the front length rather than to
        ' udtSetting.ShoulderLength.
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Call Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        ' The gore position uses the same half-length plus ShoulderDartPos rule as the front,
        ' applied to the adjusted back shoulder.
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Call Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
        Call AddLineBP(NeckPt, MidShlth)
        ' Ease circles are placed 0.5 in from the neck end here, and 0.5 in from the shoulder end
        ' on the side back.
        Call Locate(NeckPt, ShoulderPt, 0.5, P1)
        Call FilledEaseCircleMarking(P1)
        ' UArmMid is offset -0.125 in X and -0.75 in Y from the shoulder end. ArmscyeTop sits
        ' BChestWidth across, at mid-height between shoulder and underarm plus BChestLevel.
        ' Example: shoulder Y 10 and BArmDepth.Y 8 give 9 + BChestLevel.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' Center back gore curve from MidShlth to the left dart leg, with a middle point 0.25
        ' higher in Y than the leg.
        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        Call AddArcBP(MidShlth, P0, WaistLeftDart)
        ' When chosen, the kick pleat is drawn on the center back layer before the dart and hem
        ' lines.
        If udtStyle.BKickPleat Then Call DrawBackKickPleat(FinLength)
        Call AddLineBP(WaistLeftDart, BDartPoint)
        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength - udtSetting.CfExtension
            Call AddLineBP(BDartPoint, dpP1)
        End If
        ' Center back hem, from the dart end to the center back edge. gdBHemline is set here but
        ' is overwritten by the side back hem further down.
        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        Call DrawHemline(dpP0, dpP1)
        gdBHemline = LINELENGTH(dpP0, dpP1)
        ' Center back hem seams: a vertical SeamAll right of the dart end, and the fold line at
        ' FinLength - HemAllowance running to the center back edge.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X + udtSetting.SeamAll
            dpP1.Y = FinLength
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If

        ' Side back layer: outer shoulder segment, ease mark, then the mirror gore curve to the
        ' right dart leg.
        gActiveCAD.SetLayer(-1, SEAMUSBACK)
        gActiveCAD.SetColor(-1, colUSBack)
        Call AddLineBP(MidShlth, ShoulderPt)
        Call Locate(ShoulderPt, NeckPt, 0.5, P0)
        Call FilledEaseCircleMarking(P0)
        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        Call AddArcBP(MidShlth, P0, WaistRightDart)
        Call AddLineBP(WaistRightDart, BDartPoint)

        ' Upper armhole, then the lower curve from ArmscyeTop to a point 1.25 left and 0.375 up
        ' from BArmDepth. A filled circle marks ArmscyeTop.
        Call DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Call AddArcBP(ArmscyeTop, LArmMid, dpP0)
        Call FilledCircleMarking(ArmscyeTop)
        ' gdBArmBot is accumulated here, not reset. It equals the front step plus this arc only
        ' when a front Sub ran just before; gdBArmLength then adds gdBArmTop.
        gdBArmBot = gdBArmBot + LENGTHOFARC(ArmscyeTop, LArmMid, dpP0)
        gdBArmLength = gdBArmTop + gdBArmBot
        ' For long jackets the side back dart line continues to FinLength itself, without the
        ' CfExtension used on the center back line.
        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength
            Call AddLineBP(BDartPoint, dpP1)
        End If
        ' Side back side seam, from the lower armhole end, through 0.75 left of BArmDepth on the
        ' y=0 row, to 0.5 right of it at the hem. dpP2 stays as the hem's side end for the next
        ' call.
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        dpP1.X = BArmDepth.X - 0.75
        dpP1.Y = 0
        dpP2.X = BArmDepth.X + 0.5
        dpP2.Y = FinLength
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' Side back hem, from the dart end to dpP2. Its length replaces gdBHemline, so the caller
        ' sees the side back value.
        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        Call DrawHemline(dpP0, dpP2)
        gdBHemline = LINELENGTH(dpP0, dpP2)
        ' Side back hem seams: verticals at both hem ends, each SeamAll outside the piece, and the
        ' fold line joining their lower ends.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP1.Y = FinLength
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If
        ' Grainline 3 left of the underarm X, from BArmDepth.Y to FinLength + 3.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        ' Back label 1 in from the center back edge; the Side Back label goes 2 right of the dart
        ' end.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, SEAMUBACK)
        dpP0.X = BDartPoint.X + 2
        dpP0.Y = Depth
        gsPieceName = "Side Back"
        Call DrawText(dpP0, SEAMUSBACK)
        ' After seams, the side back moves by the offset from GetSeparatePiecesBackOffset and the
        ' center back by that X less 4, with Y forced to 0. Example: offset X 30 moves them 30 and
        ' 26. Both X values are kept in gdSideBackXOffset and gdBackXOffset.
        If udtSetting.SeamAll > 0 Then AddSeams(SEAMUBACK, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(SEAMUSBACK, colUSBack, True)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(SEAMUSBACK, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        Call SeparatePieces(SEAMUBACK, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a front whose gore starts at ArmscyeTop on the armhole rather than on the shoulder.
    ''' The whole shoulder stays on the center front, while the armhole is split: the upper part
    ''' goes on the center piece and the lower part on the side piece. Exceptions go to
    ''' GeneralError.
    ''' </summary>
    Friend Sub JacketArmscyeGoredFront()
        Try
            'lines can be used in this style
            gActiveCAD.SetLayer(-1, SEAMUFRONT) 'layer for upper front fabric
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FinLength, HemAllowance)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DartPoint.X = -udtSetting.FTorsoDartPosition
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If
            Call DrawNecklineFront(0, FinLength, 0, HemAllowance, SEAMUFRONT, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth is recorded as in the shoulder-gored front, for any back Sub that reads it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' UArmMid is offset +0.125 in X and -0.75 in Y from the shoulder end, and ArmscyeTop
            ' is FChestWidth further left. Armdrop enters ArmscyeTop.Y twice: with shoulder Y 10,
            ' Depth 9 and Armdrop 1, FArmDepth.Y is 8, the midpoint 9, and ArmscyeTop.Y 8 +
            ' FChestLevel.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' MidShlth is passed as both outputs and is not read afterwards in this Sub.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UArmMid, ArmscyeTop)


            ' The gore curve's middle point P0 lies 2 along the line from ArmscyeTop toward
            ' (-FChest/2, Depth). The right leg goes on the center front, and the same
            ' construction is repeated for the left leg on the side front, so the two edges match
            ' at the top.
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            Call Locate(ArmscyeTop, dpP0, 2, P0)
            Call AddArcBP(ArmscyeTop, P0, WaistRightDart)
            Call AddLineBP(WaistRightDart, DartPoint)
            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If
            ' Center front hem and its seams follow the same shape 6 rule and the +3 adjustment as
            ' in JacketShoulderGoredFront.
            Select Case udtStyle.HemShape
                Case 6
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 Then
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
            ' Here the Front label sits over the dart centre X rather than at X -3.
            dpP0.X = DartPoint.X
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, SEAMUFRONT)
            gActiveCAD.SetLayer(-1, SEAMUSFRONT)
            gActiveCAD.SetColor(-1, colUSFront)

            ' P0 is recomputed identically so the side front curve to the left dart leg shares the
            ' center piece's middle point.
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            Call Locate(ArmscyeTop, dpP0, 2, P0)
            Call AddArcBP(ArmscyeTop, P0, WaistLeftDart)
            Call AddLineBP(WaistLeftDart, DartPoint)
            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If
            ' Only the lower armhole, from ArmscyeTop to FArmDepth, belongs to the side front. The
            ' side seam step and curve that follow match the shoulder-gored version.
            Call DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            Call AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            Call AddArcBP(dpP0, dpP1, dpP2)
            ' In this Sub shape 6, not 4, is the case drawn with AddArcBP or AddLineBP plus 3.
            ' With a nonzero CfExtension both cases draw the same arc with AddArcBP.
            Select Case udtStyle.HemShape
                Case 6
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select
            ' Side hem seams are skipped for shape 6 (the empty Case) and for any nonzero
            ' CfExtension.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.HemShape
                    Case 6
                    Case Else
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = DartPoint.X + udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            Call DrawGrainline(dpP0, dpP1)
            ' The Side Front label is placed near the underarm, 1 right of FArmDepth and 2 below
            ' Depth.
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = Depth - 2
            gsPieceName = "Side Front"
            Call DrawText(dpP0, SEAMUSFRONT)
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUFRONT, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUSFRONT, colUSFront, True)
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(SEAMUSFRONT, dpP0)
        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the armscye-gored front. The whole shoulder is drawn on the center back,
    ''' the upper armhole and gore start at ArmscyeTop, and the side back takes the lower armhole.
    ''' There is no Try block, and it adds to the gdBArmBot left by a front Sub.
    ''' </summary>
    Friend Sub JacketArmscyeGoredBack()
        gActiveCAD.SetLayer(-1, SEAMUBACK)
        gActiveCAD.SetColor(-1, colUBack)
        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        dDartWidth = GetBackDartWidth(BWaist, BHip)
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        BDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        If udtSetting.FinLength <= udtSetting.HipDepth Then
            BDartPoint.Y = FinLength - udtSetting.CfExtension
        ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
            BDartPoint.Y = -udtSetting.HipDepth
        End If
        Call DrawNecklineBack(FinLength, HemAllowance, SEAMUBACK, colUBack)
        gActiveCAD.SetLayer(-1, SEAMUBACK)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' This back neither reads gdFShLth nor applies ShoulderLength; the shoulder line is drawn
        ' entirely by DrawBackShoulderLine.
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ' As on the armscye front, ArmscyeTop.Y subtracts Armdrop again, on top of the Armdrop
        ' already in BArmDepth.Y.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        Call DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)

        ' The gore middle point P0 is 2 from ArmscyeTop toward (-(gdBodyWidth - BChest/2), Depth).
        ' P0 is not reassigned before the side back curve, which reuses it.
        dpP0.X = -(gdBodyWidth - BChest / 2)
        dpP0.Y = Depth
        Call Locate(ArmscyeTop, dpP0, 2, P0)
        Call AddArcBP(ArmscyeTop, P0, WaistLeftDart)
        ' The kick pleat goes on the center back layer before the dart line and hem, as in the
        ' shoulder-gored back.
        If udtStyle.BKickPleat Then Call DrawBackKickPleat(FinLength)
        Call AddLineBP(WaistLeftDart, BDartPoint)
        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength - udtSetting.CfExtension
            Call AddLineBP(BDartPoint, dpP1)
        End If
        ' Center back hem from the dart end to the center back edge; the side back hem below
        ' replaces this gdBHemline value.
        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        Call DrawHemline(dpP0, dpP1)
        gdBHemline = LINELENGTH(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X + udtSetting.SeamAll
            dpP1.Y = FinLength
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If

        ' Side back layer: the curve to the right dart leg reuses P0 from the center back curve,
        ' so both gore edges share a middle point.
        gActiveCAD.SetLayer(-1, SEAMUSBACK)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = -(gdBodyWidth - BChest / 2)
        dpP0.Y = Depth
        Call AddArcBP(ArmscyeTop, P0, WaistRightDart)
        Call AddLineBP(WaistRightDart, BDartPoint)

        ' Lower armhole from ArmscyeTop to 1.25 left and 0.375 up from BArmDepth. Its length is
        ' added to the front's gdBArmBot.
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Call AddArcBP(ArmscyeTop, LArmMid, dpP0)
        gdBArmBot = gdBArmBot + LENGTHOFARC(ArmscyeTop, LArmMid, dpP0)
        ' The filled circle marks ArmscyeTop, where the center back upper armhole ends and the
        ' side back lower armhole begins.
        Call FilledCircleMarking(ArmscyeTop)
        gdBArmLength = gdBArmTop + gdBArmBot
        ' Long jackets continue the side back dart line to FinLength, without CfExtension.
        If udtSetting.FinLength > udtSetting.HipDepth Then
            dpP1.X = BDartPoint.X
            dpP1.Y = FinLength
            Call AddLineBP(BDartPoint, dpP1)
        End If
        ' Side seam and hem, identical to the shoulder-gored back; gdBHemline ends up holding the
        ' side back hem length.
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        dpP1.X = BArmDepth.X - 0.75
        dpP1.Y = 0
        dpP2.X = BArmDepth.X + 0.5
        dpP2.Y = FinLength
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        Call DrawHemline(dpP0, dpP2)
        gdBHemline = LINELENGTH(dpP0, dpP2)
        ' Verticals at both side back hem ends, SeamAll outside, joined by the fold line at
        ' FinLength - HemAllowance.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP1.Y = FinLength
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, SEAMUBACK)
        ' Side Back label 3 right of the dart end and 2 below Depth, lower than in the
        ' shoulder-gored back.
        dpP0.X = BDartPoint.X + 3
        dpP0.Y = Depth - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, SEAMUSBACK)
        If udtSetting.SeamAll > 0 Then AddSeams(SEAMUBACK, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(SEAMUSBACK, colUSBack, True)
        ' The center back moves 4 less in X than the side back; both offsets are stored for later
        ' use.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(SEAMUSBACK, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4
        dpP0.Y = 0
        Call SeparatePieces(SEAMUBACK, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a front whose gore runs from gdpMidFNeckPt on the neckline straight down to underarm
    ''' height at the dart centre X, then to each dart leg. The shoulder line and armhole go on the
    ''' side front. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub JacketNecklineGoredFront()
        Try
            'lines can be used in this style
            gActiveCAD.SetLayer(-1, SEAMUFRONT) 'layer for upper front fabric
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FinLength, HemAllowance)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DartPoint.X = -udtSetting.FTorsoDartPosition
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If
            ' gdpMidFNeckPt is read only after this call, as the top end of the gore.
            Call DrawNecklineFront(0, FinLength, 0, HemAllowance, SEAMUFRONT, colUFront)

            dpP0.X = DartPoint.X
            dpP0.Y = udtSetting.UFDartLength
            Call Locate(gdpMidFNeckPt, dpP0, 3.0#, P0)

            ' The gore is a straight line from the neckline point to (DartPoint.X, FArmDepth.Y),
            ' then on to the right dart leg, so it bends at underarm height. The side front
            ' repeats this path to the left leg.
            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y
            Call AddLineBP(gdpMidFNeckPt, dpP0)
            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y
            Call AddLineBP(dpP0, WaistRightDart)

            ' From the right leg the dart line descends to DartPoint and, for long jackets, on to
            ' the hem.
            Call AddLineBP(WaistRightDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If
            ' Center front hem and seams follow the shape 6 rule and the +3 adjustment used by the
            ' other gored fronts.
            Select Case udtStyle.HemShape
                Case 6
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 Then
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, SEAMUFRONT)
            gActiveCAD.SetLayer(-1, SEAMUSFRONT)
            gActiveCAD.SetColor(-1, colUSFront)
            ' The shoulder points are taken only now, because only the side front draws the
            ' shoulder and armhole; gdFShLth is still recorded for the back.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            dpP0.X = DartPoint.X
            dpP0.Y = udtSetting.UFDartLength
            Call Locate(gdpMidFNeckPt, dpP0, 3.0#, P0)

            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y
            Call AddLineBP(gdpMidFNeckPt, dpP0)
            dpP0.X = DartPoint.X
            dpP0.Y = FArmDepth.Y
            Call AddLineBP(dpP0, WaistLeftDart)
            Call AddLineBP(WaistLeftDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If

            ' Shoulder line and full armhole go on the side front. The side seam, hem and seams
            ' that follow match the armscye-gored front.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            Call AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            Call AddArcBP(dpP0, dpP1, dpP2)
            Select Case udtStyle.HemShape
                Case 6
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.HemShape
                    Case 6
                    Case Else
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = DartPoint.X + udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = DartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            Call DrawText(dpP0, SEAMUSFRONT)
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUFRONT, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUSFRONT, colUSFront, True)
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(SEAMUSFRONT, dpP0)
        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a front whose gore runs from gdpMidFCenterPt across to P0, curves to P1, then drops
    ''' straight to each dart leg. The side front carries the shoulder, armhole and side seam.
    ''' Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub JacketCenterGoredFront()
        Try
            'lines can be used in this style
            gActiveCAD.SetLayer(-1, SEAMUFRONT) 'layer for upper front fabric
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FinLength, HemAllowance)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            dDartWidth = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0
            DartPoint.X = -udtSetting.FTorsoDartPosition
            If udtSetting.FinLength <= udtSetting.HipDepth Then
                DartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf udtSetting.FinLength > udtSetting.HipDepth Then
                DartPoint.Y = -udtSetting.HipDepth
            End If

            Call DrawNecklineFront(0, FinLength, 0, HemAllowance, SEAMUFRONT, colUFront)

            ' P0 is the midpoint between gdpMidFCenterPt and the dart centre X at the same height.
            ' P1 is the midpoint of (DartPoint.X - dDartWidth, Depth) and (DartPoint.X,
            ' gdpMidFCenterPt.Y). Example: centre point (0, 5), dart X -4, dDartWidth 0.5 and
            ' Depth 9 give P0 (-2, 5) and P1 (-4.25, 7).
            dpP0.X = DartPoint.X
            dpP0.Y = gdpMidFCenterPt.Y
            Call LocateMid(dpP0, gdpMidFCenterPt, P0)
            dpP0.X = DartPoint.X - dDartWidth
            dpP0.Y = Depth
            dpP1.X = DartPoint.X
            dpP1.Y = gdpMidFCenterPt.Y
            Call LocateMid(dpP0, dpP1, P1)

            ' Center front gore: a line to P0, a curve to P1 whose middle point is 0.25 higher in
            ' Y than P1, then a straight line from the right dart leg to P1.
            Call AddLineBP(gdpMidFCenterPt, P0)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            Call AddArcBP(P0, dpP0, P1)

            Call AddLineBP(WaistRightDart, P1)

            Call AddLineBP(WaistRightDart, DartPoint)

            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If
            Select Case udtStyle.HemShape
                Case 6
                    dpP0.X = DartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    Call DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 Then
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = DartPoint.X - udtSetting.SeamAll
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = DartPoint.X - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, SEAMUFRONT)
            gActiveCAD.SetLayer(-1, SEAMUSFRONT)
            gActiveCAD.SetColor(-1, colUSFront)
            ' The shoulder points are read only for the side front, which draws the shoulder and
            ' armhole; gdFShLth is set for the back.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            dpP0.X = DartPoint.X - dDartWidth
            dpP0.Y = 0
            ' Side front dart: the left leg down to DartPoint and, for long jackets, on to the
            ' hem.
            Call AddLineBP(WaistLeftDart, DartPoint)
            If udtSetting.FinLength > udtSetting.HipDepth Then
                dpP1.X = DartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                Call AddLineBP(DartPoint, dpP1)
            End If

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)
            ' The same gore path through P0 and P1 is redrawn on the side front after the shoulder
            ' and armhole, ending at the left leg instead of the right.
            Call AddLineBP(gdpMidFCenterPt, P0)
            dpP0.X = P1.X
            dpP0.Y = P1.Y + 0.25
            Call AddArcBP(P0, dpP0, P1)
            Call AddLineBP(WaistLeftDart, P1)
            ' The side seam step, curve and gdBArmBot seed match the other gored fronts.
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            Call AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            Call AddArcBP(dpP0, dpP1, dpP2)
            ' Side front hem cases and their seams follow the armscye-gored front: shape 6 uses
            ' AddLineBP plus 3 for a straight hem.
            Select Case udtStyle.HemShape
                Case 6
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = DartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = DartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        Call DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.HemShape
                    Case 6
                    Case Else
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = DartPoint.X + udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = DartPoint.X + udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = DartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            Call DrawText(dpP0, SEAMUSFRONT)
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUFRONT, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(SEAMUSFRONT, colUSFront, True)
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(SEAMUSFRONT, dpP0)
        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a one-piece blazer front on SEAMUFRONT that also carries the back lower armhole and a
    ''' pleat line down to the hem, plus arc markings for a front dart. It then calls BlazerBack.
    ''' BlazerBack depends on the gdFHemline and dDartWidth set here, and its exceptions are caught
    ''' by this Try.
    ''' </summary>
    Friend Sub BlazerFront()
        Try
            'lines can be used in this style
            gActiveCAD.SetLayer(-1, SEAMUFRONT) 'layer for upper front fabric
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FinLength, HemAllowance)

            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            ' Unlike the gored styles, the dart end goes straight to FinLength and dDartWidth is
            ' half of udtSetting.DartWidth. BDartPoint is set here, but BlazerBack recomputes it
            ' before using it.
            DartPoint.X = -udtSetting.FTorsoDartPosition
            DartPoint.Y = FinLength
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop
            BDartPoint.X = BArmDepth.X - BChest / 3
            BDartPoint.Y = 0
            dDartWidth = udtSetting.DartWidth / 2

            Call DrawNecklineFront(0, FinLength, 0, HemAllowance, SEAMUFRONT, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Front armhole guides use the same formula as the armscye-gored front, including the
            ' second Armdrop subtraction.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'back shoulder, ideals judging from the finished jacket
            MidBlade.X = gdpBShldPt.X - 0.125 + udtSetting.BChestWidth
            ' These follow the back armhole guides but start from gdpBShldPt, which this Sub reads
            ' without calling DrawNecklineBack. Adding BChestWidth to MidBlade.X again gives
            ' MidBlade2.X = gdpBShldPt.X - 0.375 + 2 × BChestWidth.
            MidBlade.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
            MidBlade2.X = MidBlade.X - 0.25 + udtSetting.BChestWidth
            MidBlade2.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop


            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)

            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)
            Dim dOffset As Double
            ' When the back underarm lies right of the front one, MidBlade2 and BArmDepth shift
            ' left by the gap, so BArmDepth.X lands on FArmDepth.X. Example: -8 against -10 gives
            ' dOffset 2. Otherwise neither point moves.
            If (BArmDepth.X > FArmDepth.X) Then
                dOffset = Math.Abs(BArmDepth.X - FArmDepth.X)
            Else
                dOffset = 0
            End If
            MidBlade2.X = MidBlade2.X - dOffset
            BArmDepth.X = BArmDepth.X - dOffset
            'back armhole with fish shaped dart/pleat at center back

            'dartpoint.X is middle of dart, pt.X is half the width of the dart
            dpP1.X = MidBlade2.X
            ' Pleat: a curve from MidBlade2 to dDartWidth right of it on the y=0 row, marked by a
            ' filled rectangle. A straight line then runs to 0.5 left of MidBlade2 at the hem.
            dpP1.Y = MidBlade2.Y - 0.25
            dpP2.X = MidBlade2.X + dDartWidth
            dpP2.Y = 0
            Call AddArcBP(MidBlade2, dpP1, dpP2)
            Call FilledRectangleMarking(dpP2)
            dpP0.X = MidBlade2.X + dDartWidth
            dpP0.Y = 0
            dpP1.X = MidBlade2.X - 0.5
            dpP1.Y = FinLength
            Call AddLineBP(dpP0, dpP1)
            ' Back lower armhole from MidBlade2 to BArmDepth. Its arc length replaces gdBArmBot
            ' rather than adding to it, then gdBArmLength is summed with gdBArmTop.
            dpP1.X = MidBlade2.X
            dpP1.Y = MidBlade2.Y - 0.25
            Call AddArcBP(MidBlade2, dpP1, BArmDepth)
            gdBArmBot = LENGTHOFARC(MidBlade2, dpP1, BArmDepth)
            gdBArmLength = gdBArmTop + gdBArmBot
            Call FilledCircleMarking(MidBlade2)

            ' P2 is the point LocatePtArc returns on the FArmDepth–LArmMid–ArmscyeTop arc with
            ' argument 1. P0 lies 67% of the way from P2 to (ArmscyeTop.X, FinLength), and P1 half
            ' that full distance from P2. With LegLength 12, P0 is 8.04 and P1 is 6 from P2.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            Call LocatePtArc(FArmDepth, LArmMid, ArmscyeTop, 1, P2)
            dpP1.X = ArmscyeTop.X
            dpP1.Y = FinLength
            LegLength = LINELENGTH(P2, dpP1)
            Call Locate(P2, dpP1, LegLength * 0.67, P0)
            Call Locate(P2, P0, LegLength / 2, P1)
            ' Two arc markings from P2 to P0 pass through P1 shifted 0.25 each way in X, giving a
            ' dart 0.5 wide at P1.
            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            Call DrawArcMarkings(P2, dpP0, P0)
            dpP0.X = P1.X + 0.25
            dpP0.Y = P1.Y
            Call DrawArcMarkings(P2, dpP0, P0)
            ' The hem crosses the whole front to MidBlade2.X - 0.5, where the pleat line ends.
            ' Shape 6 stops 3 short of X 0 and adds 3 to gdFHemline; a nonzero CfExtension turns
            ' the hem into a curve through a point 0.25 further left.
            Select Case udtStyle.HemShape
                Case 6
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = -3
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -3.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = MidBlade2.X - 0.5
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2) + 3
                    Else
                        dpP0.X = MidBlade2.X - 0.5
                        dpP0.Y = FinLength
                        dpP1.X = -3
                        dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                    ' For shape 6 the seams are added without any hem fold lines.
                    If udtSetting.SeamAll > 0 Then AddSeams(SEAMUFRONT, colUFront, True)
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = 0
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = MidBlade2.X - 0.5
                        dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = MidBlade2.X - 0.5
                        dpP0.Y = FinLength
                        dpP1.X = 0
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        Call DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
                    ' Blazer fold lines use udtSetting.HemWidth rather than HemAllowance and are
                    ' drawn only for a straight hem. AddSeams follows in either case.
                    If udtSetting.SeamAll > 0 Then
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = MidBlade2.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FinLength - udtSetting.HemWidth
                            dpP1.X = 0
                            dpP1.Y = FinLength - udtSetting.HemWidth
                            Call DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = MidBlade2.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = MidBlade2.X - 0.5 - udtSetting.SeamAll
                            dpP1.Y = FinLength - udtSetting.HemWidth
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                        Call AddSeams(SEAMUFRONT, colUFront, True)
                    End If
            End Select
            dpP0.X = DartPoint.X
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, SEAMUFRONT)
            ' BlazerBack runs last because it places its pleat from gdFHemline and reuses
            ' dDartWidth, both set above.
            BlazerBack()
        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the blazer center back: the shoulder, the upper armhole, a curve from ArmscyeTop to
    ''' the pleat, and a straight pleat line to the hem. It also draws the hem to center back and
    ''' the optional waist darts and kick pleat, then moves the piece. It has no Try of its own; run
    ''' from BlazerFront, its exceptions reach GeneralError there.
    ''' </summary>
    Friend Sub BlazerBack()
        gActiveCAD.SetLayer(-1, SEAMUBACK)
        gActiveCAD.SetColor(-1, colUBack)
        Call GetShirtFinLength(FinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Dim dDepsPleat As Double
        ' The pleat is placed from the chest width the front hem did not cover: dDepsPleat =
        ' FChest + BChest - gdFHemline. Example: 10 + 10 - 12 = 8, and a body width of 20 gives
        ' BDartPoint.X = -12. gdFHemline must therefore hold the blazer front's value.
        dDepsPleat = FChest + BChest - gdFHemline
        'back armhole with fish shaped dart/pleat at center back
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BDartPoint.X = -(gdBodyWidth - dDepsPleat)
        BDartPoint.Y = 0

        Call DrawNecklineBack(FinLength, HemAllowance, SEAMUBACK, colUBack)
        gActiveCAD.SetLayer(-1, SEAMUBACK)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' Armhole guides match the armscye-gored back, including the second Armdrop subtraction in
        ' ArmscyeTop.Y.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Call DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        'dartpoint.X is middle of dart, pt.X is half the width of the dart
        dpP1.X = ArmscyeTop.X
        ' A curve from ArmscyeTop, with a middle point 0.25 lower in Y, to dDartWidth left of the
        ' pleat centre on the y=0 row. A straight line then runs to the pleat centre at the hem.
        dpP1.Y = ArmscyeTop.Y - 0.25
        dpP2.X = BDartPoint.X - dDartWidth
        dpP2.Y = 0
        Call AddArcBP(ArmscyeTop, dpP1, dpP2)
        dpP0.X = BDartPoint.X - dDartWidth
        dpP0.Y = 0
        dpP1.X = BDartPoint.X
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)
        Call FilledRectangleMarking(dpP0)
        dpP0.X = BDartPoint.X
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        ' Hem from the pleat to the center back edge; this Sub does not update gdBHemline.
        Call DrawHemline(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, SEAMUBACK)
        ' Back waist darts are drawn only when the style asks for at least one.
        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        ' Seam lines: the fold line from SeamAll right of the pleat to the center back edge, and a
        ' vertical at that X.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BDartPoint.X + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = BDartPoint.X + udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
            Call AddSeams(SEAMUBACK, colUBack, True)
        End If
        ' Here the kick pleat is drawn after AddSeams, whereas the gored backs draw it before
        ' their dart and hem lines.
        If udtStyle.BKickPleat Then Call DrawBackKickPleat(FinLength)
        ' Only the center back layer is moved; gdBackXOffset keeps its X, and gdSideBackXOffset is
        ' not changed.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(SEAMUBACK, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

End Module
