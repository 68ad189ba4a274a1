''' <summary>
''' Draws halter and sheath dress pattern pieces into the active CAD drawing: several fronts (plain,
''' darted, waist-flared, gathered, armscye princess, slip neck, shirred neck), two kinds of back, a
''' neck tie and a shirred-neck facing. Each front reads measurements and style settings through the
''' Get* helpers, builds points in the shared module-level fields, draws lines and arcs on its
''' layer, adds seams and a label, and most then call a back sub. HalterSheathFront,
''' HalterSheathFrontDarts, HalterSheathWaistFront and HalterSheathArmscyePrincessFront call
''' HalterSheathShoulderPrincessBack when udtStyle.BDarts is 5 and HalterSheathBack otherwise, and
''' HalterSheathGathersFront always calls HalterSheathGathersBack. The backs size their side seam
''' from gdFSideseamLength, so the front that sets it must run first. Every sub writes the same
''' fields, so a value read after a call to another sub here is the one that sub left behind.
''' </summary>
Module modSheathHalters
    Dim lReturnVal As Long
    ''' <summary>
    ''' Working points shared by every sub in the module and never reset between calls, so each sub
    ''' assigns what it needs before using it, and a called sub can overwrite values such as dpP0,
    ''' dpP1, Depth and the fin lengths that its caller had set.
    ''' </summary>
    Private FLDartPoint As New Point2d, BArmDepth As New Point2d, BUDartPoint As New Point2d
    Private FSideHem As New Point2d, BSideHem As New Point2d
    Private ArmscyeTop As New Point2d, DartPt As New Point2d, ArmscyeBottom As New Point2d
    Private ShoulderLeft As New Point2d, ShoulderRight As New Point2d
    Private NeckPt As New Point2d, ShoulderPt As New Point2d, LArmMid As New Point2d, UarmMid As New Point2d
    Private CbNeckPt As New Point2d, SideDartCenter As New Point2d
    Private SideDartPt As New Point2d, SideTop As New Point2d, SideBottom As New Point2d
    Private WaistLeftDart As New Point2d, WaistRightDart As New Point2d
    Private dpP0 As New Point2d, dpP1 As New Point2d, FSideWaist As New Point2d, BSideWaist As New Point2d
    Private FUDartPoint As New Point2d, BLDartPoint As New Point2d
    ''' <summary>
    ''' P0, P1, P2, dpP0 and dpP1 are scratch points reused for arc middle points, seam marks and
    ''' label positions, so their values carry no meaning across a call to another sub.
    ''' </summary>
    Private P0 As New Point2d, P1 As New Point2d, P2 As New Point2d, FArmDepth As New Point2d
    ''' <summary>
    ''' Lengths and widths passed to the Get* calls and read back afterwards; the back subs call the
    ''' same getters again and overwrite them.
    ''' </summary>
    Private SideFrontFinLength As Double, SideBackFinLength As Double, BackFinLength As Double, FExtension As Double
    Private BExtension As Double, SideDartAngle As Double
    Private SideTopLength As Double, SideBottomLength As Double, FChest As Double, BChest As Double
    Private BWDart As Double, Depth As Double, FWaist As Double, LegLength As Double, FrontFinLength As Double
    Private FWDart As Double, FHip As Double, BHip As Double, dAngle As Double, BWaist As Double
    Private BustAdj As Double, HemAllowance As Double, iLayerNum As Integer, colLayerColor As Color

    '----------------------------------------------------------------------------------------------------
    '-Front   Sheath Halter 
    '----------------------------------------------------------------------------------------------------

    Friend Sub HalterSheathFront()
        ' Runs the side bust dart geometry first, then draws the neckline, shoulder, armhole curve
        ' and side seam chosen by udtStyle.FDarts, then the darts, skirt, seams and label, and
        ' finally the back piece. Exceptions raised here or in the back sub it calls all reach
        ' GeneralError under this sub's name.
        Try
            '-Get Layer to draw garment on and set the color
            Call GetLayer(iLayerNum, colLayerColor, 1)
            '-Get Skirt Lengths
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            ' GetFrontDartPoint has to run before CalcAngle, because the side dart angle is
            ' measured from FUDartPoint to the SideTop and SideBottom points that
            ' CalcSheathSideBustDart fills in.
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle comes from FUDartPoint, SideTop and SideBottom and is passed on to
            ' DrawNecklineFront below.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Moves the arm depth point returned by CalcSheathSideBustDart by twice the bust cup
            ' adjustment less the arm drop; for example, BustAdj 0.25 with Armdrop 1 gives a net
            ' change of -0.5.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2 - udtSetting.Armdrop
            ' Two thirds of the Cf measurement, e.g. Cf 18 gives 12; both back subs recompute
            ' Depth with this same formula.
            Depth = udtMeas.Cf / 3 * 2
            '-Make sure waist is an even size after darts are subtracted
            If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            '-Get Values from Neckline Sub
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            DrawBustPt(BustAdj)
            '-Draw Shoulder Line DN
            Call Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            Call AddLineBP(NeckPt, ShoulderPt)
            '-Draw Side Sheath Line
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            '-Determine arcs for sheath
            Select Case udtStyle.FDarts
                Case 3
                    '-Add Arcs to draw sweeped sides
                    dpP1.X = SideTop.X + 1 / 4
                    dpP1.Y = SideTop.Y + 1 / 10
                    ' With FDarts 3 the armhole arc starts at SideTop, and a single straight line
                    ' runs from SideTop to the waist, so that line alone is the side seam length.
                    Call AddArcBP(SideTop, dpP1, ShoulderPt)
                    Call AddLineBP(SideTop, FSideWaist)
                    gdFSideseamLength = LINELENGTH(SideTop, FSideWaist)
                    ' The waist point is moved only after the side line has been drawn and
                    ' measured, so its new position affects only the dart and skirt calls that
                    ' follow.
                    If udtStyle.WaistFit = 3 Then	'Adjust waist in if it is a Standard fit
                        If udtStyle.FDarts = 0 Then
                            FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
                        Else
                            FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                        End If
                    End If
                Case 1
                    '-Add Arcs to draw sweeped sides
                    dpP1.X = FArmDepth.X + 1 / 4
                    dpP1.Y = FArmDepth.Y + 1 / 10
                    Call AddArcBP(FArmDepth, dpP1, ShoulderPt)
                    ' FDarts 1 draws the side in two pieces, armhole to SideTop and SideBottom to
                    ' waist, and leaves the dart opening between SideTop and SideBottom undrawn;
                    ' the lower piece is drawn only for WaistFit 1 or 2.
                    Call AddLineBP(FArmDepth, SideTop)
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then Call AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    ' The stored length is the sum of both pieces without the dart gap, e.g. 4.5
                    ' above plus 6 below gives 10.5.
                    gdFSideseamLength = SideTopLength + SideBottomLength
                    If udtStyle.WaistFit = 3 Then	'-Adjust waist in if it is a Standard fit
                        If udtStyle.FDarts = 0 Then
                            FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
                        Else
                            FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                        End If
                    End If
                Case 2
                    '-Add Arcs to draw sweeped sides
                    dpP1.X = FArmDepth.X + 1 / 4
                    dpP1.Y = FArmDepth.Y + 1 / 10
                    Call AddArcBP(FArmDepth, dpP1, ShoulderPt)
                    Call AddLineBP(FArmDepth, SideTop)
                    ' Unlike case 1, FDarts 2 draws the lower side piece for every WaistFit.
                    Call AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                    If udtStyle.WaistFit = 3 Then	'-Adjust waist in if it is a Standard fit
                        If udtStyle.FDarts = 0 Then
                            FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
                        Else
                            FSideWaist.X = SideBottom.X : FSideWaist.Y = SideBottom.Y
                        End If
                    End If
            End Select
            '-Darts
            Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, _
                                        ShoulderRight, ArmscyeTop, ArmscyeBottom, _
                                        SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            ' Torso darts are drawn after the upper darts and before the skirt; the skirt starts
            ' from FSideWaist as the Select above left it, and garment type 5 gets no skirt.
            If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
            If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor) 'Back piece is Lining
            '-Add Seams to the Body Patterns
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            '-Draw Piece Name
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            ' The back is drawn last, after this front has set gdFSideseamLength, which the back
            ' uses for its side seam.
            Select Case udtStyle.BDarts
                Case 5  'Shoulder Princess
                    Call HalterSheathShoulderPrincessBack()
                Case Else
                    Call HalterSheathBack()
            End Select
        Catch excError As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-Front   Sheath Halter Darts
    '----------------------------------------------------------------------------------------------------
    Friend Sub HalterSheathFrontDarts()
        ' Has the same setup as HalterSheathFront, then moves the armhole-side points about
        ' FUDartPoint using SideDartAngle. When FDarts is 5 it cuts a princess dart into the
        ' armhole, and in every case it draws the side seam as one straight line.
        Try
            '-Get Layer to draw garment on and set the color
            Call GetLayer(iLayerNum, colLayerColor, 1)
            '-Get Skirt Lengths - Front fin length does not have seam allowance or hem allowance
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Applies the same arm depth adjustment as HalterSheathFront, done before ArmscyeTop
            ' is placed relative to this depth.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2 - udtSetting.Armdrop
            '-Get Values from Neckline Sub
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' UarmMid is 1/8 past the shoulder point in X and 3/4 below it in Y.
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            '-Determine Armscye Top Point
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 1 / 4
            LArmMid.Y = FArmDepth.Y
            ' gdFShLth keeps the full neck-to-shoulder length from before ShoulderPt is moved
            ' further down.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '-Determine Shoulder Right Point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' Half the shoulder length plus ShoulderDartPos, e.g. a shoulder of 5 with
            ' ShoulderDartPos 0.25 puts ShoulderRight 2.75 from NeckPt.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            '-Determine Points Along Side Sheath Dart Angle
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            '-Armscye Top Point = Chest Level Bottom if no dart
            Select Case udtStyle.FDarts
                ' FDarts 6 and 7 close the armscye gap by copying ArmscyeBottom into ArmscyeTop.
                ' They then move UarmMid and the shoulder by the same angle, and the neck point
                ' too unless FNeckline is 4.
                Case 6, 7
                    ArmscyeTop.X = ArmscyeBottom.X : ArmscyeTop.Y = ArmscyeBottom.Y
                    'Determine Points Along Dart Angle
                    LegLength = LINELENGTH(FUDartPoint, UarmMid)
                    Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
                    'Determine Points Along Dart Angle
                    LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
                    Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
                    If udtStyle.FNeckline <> 4 Then
                        'Determine Points Along Dart Angle
                        LegLength = LINELENGTH(FUDartPoint, NeckPt)
                        Call LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)
                    End If
            End Select
            '-Draw Neckline
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            Call DrawBustPt(BustAdj)
            '-Draw Shoulder Line
            Call Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            Call AddLineBP(NeckPt, ShoulderPt)
            '-Draw Side Bodice Line
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            Select Case udtStyle.FDarts
                Case 5  'Princess
                    dpP1.X = FArmDepth.X + 1 / 4
                    dpP1.Y = FArmDepth.Y + 0.15
                    ' FindArcInt receives the dart line FUDartPoint–ArmscyeTop and the armhole arc
                    ' FArmDepth, dpP1, ShoulderPt, and writes into ArmscyeTop; Locate with -1 then
                    ' overwrites ArmscyeTop once more.
                    Call FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, ShoulderPt, ArmscyeTop, P0, lReturnVal)
                    Call Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)
                    ' ArmscyeBottom is placed on its own line from FUDartPoint at the same
                    ' distance as ArmscyeTop, so TrueDartEnd receives two legs of equal length.
                    LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
                    Call Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)
                    ' DartPt from TrueDartEnd is the shared end of both drawn dart legs.
                    Call TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, FUDartPoint, DartPt)
                    Call DrawDartLeg(ArmscyeTop, DartPt)
                    Call DrawDartLeg(ArmscyeBottom, DartPt)
                    dpP1.X = ShoulderPt.X - 1 / 8 : dpP1.Y = ShoulderPt.Y - 3 / 4
                    ' Two armhole arcs, shoulder to ArmscyeTop and FArmDepth to ArmscyeBottom,
                    ' replace the single arc that the other FDarts values draw.
                    Call AddArcBP(ShoulderPt, dpP1, ArmscyeTop)
                    dpP1.X = FArmDepth.X + 1 / 4 : dpP1.Y = FArmDepth.Y + 1 / 5
                    Call AddArcBP(FArmDepth, dpP1, ArmscyeBottom)
                Case Else
                    '-Add Arcs to draw sweeped sides
                    dpP1.X = FArmDepth.X + 1 / 4 : dpP1.Y = FArmDepth.Y + 1 / 10
                    Call AddArcBP(FArmDepth, dpP1, ShoulderPt)
            End Select
            '-Adjust waist in if it is a Standard fit
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
            Call AddLineBP(FArmDepth, FSideWaist)
            ' The single straight side line is the whole side seam length that the back sub reads.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            '-Darts
            If (udtStyle.NumFTorsoDarts > 0) Then Call SheathFrontWaistDarts()
            If giGarmentType <> 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor) 'Back piece is Lining
            '-Add Seams to the Body Patterns
            If giGarmentType <> 5 And udtSetting.SeamAll > 0# Then Call AddSeams(100, colUFront, True)
            ' Here the back is drawn before the label, so gdFSideseamLength is already final when
            ' the back reads it.
            Select Case udtStyle.BDarts
                Case 5  'Shoulder Princess
                    Call HalterSheathShoulderPrincessBack()
                Case Else
                    Call HalterSheathBack()
            End Select
            '-Draw Piece Name
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch excError As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-Front   Halter Sheath (Waist Flare 1/8-1/4 Every 2") - Doesn't Include Standard Bodice Type
    '----------------------------------------------------------------------------------------------------
    Friend Sub HalterSheathWaistFront()
        ' Gets the side waist by turning a fixed waist-level point about FUDartPoint by the
        ' negative side dart angle, then draws darts and skirt through the *ForWaist helpers.
        ' Unlike HalterSheathFront, FArmDepth is used without the bust and arm-drop adjustment.
        Try
            '-Get Layer to draw garment on and set the color
            Call GetLayer(iLayerNum, colLayerColor, 1)
            '-Get Skirt Lengths
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = udtMeas.Cf / 3 * 2
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            '-Get Values from Neckline Sub
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            DrawBustPt(BustAdj)
            '-Draw Shoulder Line DN
            Call Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            Call AddLineBP(NeckPt, ShoulderPt)
            '-Draw Side Sheath Line
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            '-Add Arcs to draw sweeped sides
            dpP1.X = FArmDepth.X + 1 / 4 : dpP1.Y = FArmDepth.Y + 1 / 10
            Call AddArcBP(FArmDepth, dpP1, ShoulderPt)

            ' dpP1 becomes the waist-level target before it is turned: WaistFit 1 puts it at X
            ' -(FHip - 3/4), e.g. FHip 10 gives -9.25, and WaistFit 3 puts it at FArmDepth.X. Any
            ' other value keeps the arc middle point set above.
            Select Case udtStyle.WaistFit
                Case 1	'Small size to small size plus one
                    dpP1.X = -(FHip - 3 / 4)
                    dpP1.Y = 0
                Case 3	'Standard size is unchanged
                    dpP1.X = FArmDepth.X
                    dpP1.Y = 0
            End Select
            ' The angle is negated here, while the bodice points elsewhere use +SideDartAngle, so
            ' the waist point turns the other way about the dart point.
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)
            Call AddLineBP(FArmDepth, FSideWaist)
            ' This armhole-to-waist length is what the back sub reads to size its side seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            '-Darts
            If udtStyle.HemlineSweep = 2 Then
                If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontDartsForWaist(SideDartAngle)
                Call SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
            Else
                If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontDartsForWaist(SideDartAngle)
                If giGarmentType <> 5 Then Call SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist) 'Back piece is Lining
            End If
            '-Add Seams to the Body Patterns
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            ' The back comes after gdFSideseamLength has been set above.
            Select Case udtStyle.BDarts
                Case 5  'Shoulder Princess
                    Call HalterSheathShoulderPrincessBack()
                Case Else
                    Call HalterSheathBack()
            End Select
            '-Draw Piece Name
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch excError As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-----Draws Halter Sheath Back
    '----------------------------------------------------------------------------------------------------
    Friend Sub HalterSheathBack()
        ' The side seam runs from the waist-level point toward a chest point and is cut at
        ' gdFSideseamLength, so its length matches the front's. This sub has no Try of its own and
        ' relies on the calling front's handler.
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Call GetExtensions(FExtension, BExtension)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        ' Center back lies at X -gdBodyWidth and widths are taken off that line, e.g. gdBodyWidth
        ' 20 and BChest 9 give X -11.5; Y is one above Depth less the arm drop.
        dpP0.X = -(gdBodyWidth - (BChest - 1 / 2))
        dpP0.Y = Depth + 1 - udtSetting.Armdrop
        ' Waist-level point at Y 0, e.g. gdBodyWidth 20 and BHip 10 give X -(20 - 9.25) = -10.75.
        dpP1.X = -(gdBodyWidth - (BHip - 3 / 4))
        dpP1.Y = 0
        ' BArmDepth is placed gdFSideseamLength from dpP1 toward dpP0, so it only matches the
        ' front when a front sub has already set that global.
        Call Locate(dpP1, dpP0, gdFSideseamLength, BArmDepth)
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        CbNeckPt.X = -gdBodyWidth
        ' The center back neck point starts at the same height as the side arm depth.
        CbNeckPt.Y = BArmDepth.Y
        ' The back layer is chosen here, after the geometry and before the first drawing call.
        Call GetLayer(iLayerNum, colLayerColor, 2)
        '-----Draw Neckline And Closure From Top Of Neckline To Neckline Corner And Also Create And Array Of Shoulder Points
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y
        Call AddLineBP(BArmDepth, dpP1)	'Bottom Of Bodice
        '-Choose End Of Waist To Confirm To Skirt Type  Bodice Length Is Determined By Hip Measurement
        Select Case udtStyle.WaistFit
            Case 1	'small size to small size plus one
                Call AddLineBP(BArmDepth, BSideWaist)    'waist
            Case 3	'standard size is unchanged
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
        End Select
        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
        If giGarmentType <> 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor) 'Back piece is Lining
        '----------------------------------------------------------------------------------------------------
        '-Lower body pattern labels - Text Call Inserts CRLF When It Is Called - Spacing Lines
        '----------------------------------------------------------------------------------------------------
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        '-Add Seams
        If giGarmentType <> 5 And udtSetting.SeamAll > 0# Then Call AddSeams(104, colUBack, True)
        ' GetSeparatePiecesBackOffset fills dpP0, the back piece is moved by it, and its X is kept
        ' in gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    '----------------------------------------------------------------------------------------------------
    '-----Draws Halter Neck Tie
    '----------------------------------------------------------------------------------------------------
    Friend Sub HalterTie()
        ' The neck tie goes on its own layer 143 and is a triangle 1 1/2 wide at Y 0 that narrows
        ' to a point 20 up at X 3/4, its middle.
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 1 + 1 / 2 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' The handle read by gActiveCAD.Last is that of the base line just added, and
        ' SetNumCopiesXData attaches a copy count of 3 to it.
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 3 / 4 : dpP1.Y = 20
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 3 / 4 : dpP0.Y = 20
        dpP1.X = 1 + 1 / 2 : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '-Draw Piece Seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, True) 'Add seams to the body patterns. Needs a special seam for the Odd Shapes.
        '-Name And Separate Pieces
        dpP0.X = 1 / 4 : dpP0.Y = 7
        gsPieceName = "Tie"
        Call DrawText(dpP0, 143)
        ' The tie is moved 7 in X only.
        dpP0.X = 7
        dpP0.Y = 0
        Call SeparatePieces(143, dpP0)
    End Sub

    '----------------------------------------------------------------------------------------------------
    '-Front   Sheath Halter - Gathered
    '----------------------------------------------------------------------------------------------------

    Friend Sub HalterSheathGathersFront()
        ' Draws no bust darts: DrawNecklineFront gets angle 0, the side line flares by dAngle and
        ' runs straight to the hem, and the back is always HalterSheathGathersBack whatever BDarts
        ' holds.
        Try
            '-Get Layer to draw garment on and set the color
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            '-Get Values from Neckline Sub
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Call DrawBustPt(BustAdj)
            '-Draw Shoulder Line DN
            Call Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            Call AddLineBP(NeckPt, ShoulderPt)
            '-Draw Side Sheath Line
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            '-Add Arcs to draw sweeped sides
            dpP1.X = FArmDepth.X + 1 / 4 : dpP1.Y = FArmDepth.Y + 1 / 10
            Call AddArcBP(FArmDepth, dpP1, ShoulderPt)
            ' The halter (type 3) flares by the side dart angle; other types turn HemFlare inches
            ' over a vertical of length Cf into an angle with INCHtoRAD.
            Select Case giGarmentType
                Case 3	'halter
                    dAngle = SideDartAngle
                Case Else
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
            End Select
            dpP1.X = FArmDepth.X : dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            ' P0 is the waist point turned by the side dart angle and is used only to measure
            ' gdFSideseamLength. FSideWaist is turned by dAngle instead, so for type 3 both are
            ' the same point, while other types keep that length but change the direction.
            Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)
            Call LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            '-Draw To Hem
            Call Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
            Call AddLineBP(FArmDepth, FSideHem)
            '-Hemline
            Select Case giGarmentType
                Case 3, 5
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -1 / 4
                    dpP1.Y = FrontFinLength
                    Call AddArcBP(dpP0, dpP1, FSideHem)
                Case Else
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -1 / 4
                    dpP1.Y = FrontFinLength
                    Call DrawHemlineCurve(dpP0, dpP1, FSideHem)
                    gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt
                    If udtSetting.SeamAll > 0# Then
                        ' P0 and P1 lie SeamAll in from each end of the side line. LinePt with
                        ' ±gdRAngle then overwrites FArmDepth and FSideHem, so after this block
                        ' they no longer hold the side line's ends.
                        Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
                        Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
                        Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                        Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)
                        ' Locate gets a negative HemWidth here, measured from FSideHem against the
                        ' direction of FArmDepth.
                        Call Locate(FSideHem, FArmDepth, -udtSetting.HemWidth, P0)
                        Call DrawHemlineSeam(FSideHem, P0)
                        dpP0.X = 0
                        ' The hem seam curve sits at FrontFinLength - HemAllowance.
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = -1 / 4
                        dpP1.Y = FrontFinLength - HemAllowance
                        Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
                    End If
            End Select

            '-Add Seams to the Body Patterns
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            '-Draw Gathers On Back
            Call HalterSheathGathersBack()
            '-Draw Piece Name
            dpP0.X = ShoulderPt.X + 2
            ' Depth is not assigned in this sub; the value used is Cf/3*2 as
            ' HalterSheathGathersBack has just set it.
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch excError As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-Back Draws Halter Sheath With Gathers Back
    '----------------------------------------------------------------------------------------------------
    Friend Sub HalterSheathGathersBack()
        ' Places the arm depth at gdpBArmDepth and drops the side line straight down, then turns
        ' it by dAngle. The line is cut at the same length as the front side and finished with a
        ' matching hem. It has no Try of its own.
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2
        ' gdpBArmDepth is a shared global; this sub sets it here, and the seam block below moves
        ' it again.
        gdpBArmDepth.X = -(gdBodyWidth - BChest)
        gdpBArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        Select Case giGarmentType
            Case 3	'Halter
                ' For the halter a fixed 6 replaces HemFlare in the flare angle.
                dAngle = INCHtoRAD(dpP0, dpP1, 6)
            Case Else
                dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
        End Select
        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterBack(gdpBArmDepth, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = gdpBArmDepth.Y
        Call AddLineBP(dpP0, gdpBArmDepth)	'Bottom Of Bodice
        ' Replaces the waist point set above with one straight below gdpBArmDepth, which is then
        ' turned by +dAngle, the opposite sign to the front.
        BSideWaist.X = gdpBArmDepth.X : BSideWaist.Y = 0 'Cut Straight
        LegLength = LINELENGTH(gdpBArmDepth, BSideWaist)
        Call LinePt(gdpBArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
        '-Draw To Hem
        Call Locate(gdpBArmDepth, BSideWaist, gdFSideseamLength - FrontFinLength, BSideHem)
        Call AddLineBP(gdpBArmDepth, BSideHem)
        '-Hemline
        Select Case giGarmentType
            Case 3, 5
                dpP0.X = -gdBodyWidth
                dpP0.Y = FrontFinLength
                dpP1.X = -gdBodyWidth + 1 / 4
                dpP1.Y = FrontFinLength
                Call AddArcBP(dpP0, dpP1, BSideHem)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = FrontFinLength
                dpP1.X = -gdBodyWidth + 1 / 4
                dpP1.Y = FrontFinLength
                Call DrawHemlineCurve(dpP0, dpP1, BSideHem)
                gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt
                If udtSetting.SeamAll > 0# Then
                    Call Locate(gdpBArmDepth, BSideHem, udtSetting.SeamAll, P0)
                    Call Locate(BSideHem, gdpBArmDepth, udtSetting.SeamAll, P1)
                    ' The gdRAngle signs are the reverse of the front's.
                    Call LinePt(gdpBArmDepth, P0, udtSetting.SeamAll, gdRAngle, gdpBArmDepth)
                    Call LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)
                    Call Locate(BSideHem, gdpBArmDepth, -udtSetting.HemWidth, P0)
                    Call DrawHemlineSeam(BSideHem, P0)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = -gdBodyWidth + 1 / 4
                    dpP1.Y = FrontFinLength - HemAllowance
                    Call DrawHemlineSeamCurve(dpP0, dpP1, P0)
                End If
        End Select
        '-Add Seams
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        '-Draw Piece Name
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = gdpBArmDepth.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        '-Separate Pieces
        dpP0.X = -(udtSetting.HemFlare * 3)
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-Front   Halter Sheath Princess Dart In Armscye - Doesn't Include Standard Bodice Type
    '----------------------------------------------------------------------------------------------------
    Friend Sub HalterSheathArmscyePrincessFront()
        ' Splits the waist dart evenly around FUDartPoint and runs a princess seam from the
        ' armhole through the dart point to the waist. The center front goes on the first layer
        ' and the side front on the layer from GetLayer with 7, each with its own notches and
        ' marks. The side front is moved apart, and then the back is chosen by BDarts.
        Try
            '-Get Layer to draw garment on and set the color
            Call GetLayer(iLayerNum, colLayerColor, 1)
            '-Get Skirt Lengths
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            ' (FHip - 3/4 - FWaist) is shared among the torso darts; e.g. 10, 7 and 2 darts give
            ' 1.125 each. With NumFTorsoDarts 0 the width is 0.
            If udtStyle.NumFTorsoDarts > 0 Then FWDart = (FHip - 3 / 4 - FWaist) / udtStyle.NumFTorsoDarts Else FWDart = 0
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Only the bust adjustment is applied here; the arm drop is not subtracted as it is in
            ' the other fronts.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            Depth = udtMeas.Cf / 3 * 2
            '-Get Values from Neckline Sub
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            '-Determine Armscye Top Point
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 1 / 4
            LArmMid.Y = FArmDepth.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '-Determine Shoulder Right Point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            '-Determine Points Along Dart Angle
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            '-Waist Points
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            '-Make sure waist is an even size after darts are subtracted
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
            '-Draw Neckline
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            '-Draw Shoulder Line
            Call Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            Call AddLineBP(NeckPt, ShoulderPt)
            '-Draw Side Bodice Line
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            dpP1.X = FArmDepth.X + 1 / 4 : dpP1.Y = FArmDepth.Y + 0.15
            ' Places the armscye dart as in the FDarts 5 case of HalterSheathFrontDarts:
            ' ArmscyeTop is set on the armhole, and ArmscyeBottom is set at the same distance from
            ' FUDartPoint.
            Call FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, ShoulderPt, ArmscyeTop, P0, lReturnVal)
            Call Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)

            ' Outlines the center front: armscye to dart point, the shoulder arc, then dart point
            ' to the right waist point with a notch 1/4 outward.
            Call AddLineBP(ArmscyeTop, FUDartPoint)
            dpP1.X = ShoulderPt.X - 1 / 8 : dpP1.Y = ShoulderPt.Y - 3 / 4
            Call AddArcBP(ShoulderPt, dpP1, ArmscyeTop)
            Call AddLineBP(WaistRightDart, FUDartPoint)
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)
            '-Mark Points
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            '-Draw a line at the bottom of the dart for the center front garment
            '-to determine the widths of the center front and upper side
            Select Case giGarmentType
                Case 3	'at the waist darts
                    If udtStyle.ULength <> 4 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        Call AddLineBP(WaistRightDart, dpP0)
                    End If
                Case 5	'above the waist darts
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        Call AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select
            ' GetLayer with 7 switches drawing to the side front; everything from here up to the
            ' grainline belongs to that piece.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            dpP1.X = FArmDepth.X + 1 / 4 : dpP1.Y = FArmDepth.Y + 0.15
            Call AddArcBP(FArmDepth, dpP1, ArmscyeBottom)
            Call AddLineBP(FArmDepth, FSideWaist)
            '-Mark Points
            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 lies 1.75 along the waist leg, and AddArcBP gets P0, P2 and P1, joining the two
            ' marks at 2 near the dart point.
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            Call AddLineBP(ArmscyeBottom, P0)
            Call AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 1 / 4 : dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)
            Call AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            ' The side front's straight side line is the length the back sub reads.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            '-Draw Grain Line
            dpP0.X = FArmDepth.X + 3 : dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3 : dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)
            '-Draw Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            '-Draw Skirt
            If giGarmentType <> 5 Then Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            '-Draw Piece Name
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            '-Draw Side Piece Name
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            '-Add Seams
            If giGarmentType <> 5 And udtSetting.SeamAll > 0# Then Call AddSeams(100, colUFront, True)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0# Then Call AddSeams(102, colUSFront, True)
            '-Put a table under Upper Side Piece
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)
            Select Case udtStyle.BDarts
                Case 5  'Shoulder Princess
                    Call HalterSheathShoulderPrincessBack()
                Case Else
                    Call HalterSheathBack()
            End Select
        Catch excError As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-----Draws HalterShoulder Princess With No Casing  Inner Curve
    '----------------------------------------------------------------------------------------------------
    Friend Sub HalterSheathShoulderPrincessBack()
        ' Splits the back into back (104) and side back (drawn on layer 8, labelled on 105) along
        ' a seam from BUDartPoint on the bodice bottom down to the waist dart. It has no Try of
        ' its own.
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        ' BArmDepth is moved to gdFSideseamLength from BSideWaist, so the back side seam matches
        ' the front's.
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        '-Waist Points
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        BUDartPoint.Y = BArmDepth.Y
        Call GetExtensions(FExtension, BExtension)
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y

        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y
        ' Back piece: the bodice bottom runs from center back to BUDartPoint, then a line goes
        ' down to WaistLeftDart with a notch 1/4 outward.
        Call AddLineBP(dpP1, BUDartPoint)	'Bottom Of Bodice
        ' draw from dart point to the left waist dart point
        Call AddLineBP(BUDartPoint, WaistLeftDart)    'WaistLeftDart
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)	'Left waist dart

       '-Draw a line at the bottom of the dart for the center front garment
       '-to determine the widths of the center back and upper side
        Select Case giGarmentType
            Case 3	'at the waist darts
                If udtStyle.ULength <> 4 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistRightDart.Y
                    Call AddLineBP(WaistLeftDart, dpP0)
                End If
            Case 5	'above the waist darts
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    Call AddLineBP(WaistLeftDart, dpP0)
                End If
        End Select
        ' Layer 8 takes the side back: BArmDepth to BUDartPoint, BUDartPoint to WaistRightDart
        ' with a notch, and the side seam.
        Call GetLayer(iLayerNum, colLayerColor, 8)
        Call AddLineBP(BArmDepth, BUDartPoint)
        ' draw from two points to the right waist dart point
        Call AddLineBP(BUDartPoint, WaistRightDart)
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)	'Right waist dart
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        Call AddLineBP(BArmDepth, BSideWaist)
        ' Only the Y of the shared gdpBArmDepth is updated here.
        gdpBArmDepth.Y = BArmDepth.Y
         '-Draw Center Back Grain Line
        dpP0.X = BArmDepth.X - 3 : dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 3 : dpP1.Y = FrontFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
        If giGarmentType <> 5 Then Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        '-Draw Back Piece Name
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        '-Draw Side Piece Name
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)
        '-Add Seams
        If giGarmentType <> 5 And udtSetting.SeamAll > 0# Then Call AddSeams(104, colUBack, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0# Then Call AddSeams(105, colUSBack, True)
        '-Put a table under Upper Side Piece
        Call GetSeparatePiecesBackOffset(dpP0)	'--Back
        Call SeparatePieces(105, dpP0)	'--Upper Side
        gdSideBackXOffset = dpP0.X

        '----------------------------------------------------------------------------------------------------
        '-Draw Separate Back Bodice Piece
        '----------------------------------------------------------------------------------------------------
        dpP0.X = dpP0.X - 5
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    '----------------------------------------------------------------------------------------------------
    '-Front   Sheath Halter With Standard Diagonal Neckline  Folded CF
    '----------------------------------------------------------------------------------------------------

    Friend Sub SlipNeckHalterFront()
        ' Draws the slip-neck front on a folded center front with straight diagonal neck and
        ' armhole lines and no darts. It sets layer 100 directly and does not call a back piece.
        Try
            '-Get Layer to draw garment on
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            '-Get Skirt Lengths
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            ' GetFrontSideWaist fills FSideWaist from the chest, waist and hip values.
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            '----------------------------------------------------------------------------------------------------
            '-Neck Points
            '----------------------------------------------------------------------------------------------------
            'Center Front Neck Point
            Dim FNeckPt As New Point2d
            FNeckPt.X = 0
            ' The center front neck sits FNeckDepth below Cf on the fold at X 0.
            FNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            'Shoulder Point
            Dim FShldPt As New Point2d
            ' The shoulder point comes from the dart settings, e.g. DartPtHorz 7 gives X -4.5,
            ' with Y DartPtVert + BustRadius.
            FShldPt.X = -(udtSetting.DartPtHorz / 2 + 1)
            FShldPt.Y = udtSetting.DartPtVert + udtSetting.BustRadius
            'Neck Extension
            Dim FNeckExt As Double
            FNeckExt = gdpFShldPt.X + 1 / 4 + udtSetting.FChestWidth
            '----------------------------------------------------------------------------------------------------
            '-Front Sheath Halter With Standard Diagonal Neckline
            '----------------------------------------------------------------------------------------------------
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            dpP1.X = FNeckPt.X
            ' The center front fold runs from the neck to FrontFinLength - CfExtension.
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            Call DrawCF(FNeckPt, dpP1)
            Call AddLineBP(FNeckPt, FShldPt)
            ' The neck and armhole edge lengths are stored in the binding globals.
            gdFNeckBinding = LINELENGTH(FNeckPt, FShldPt)
            Call AddLineBP(FArmDepth, FShldPt)
            gdFArmholeBinding = LINELENGTH(FArmDepth, FShldPt)
            If udtStyle.WaistFit = 3 Then 'Adjust waist in if it is a Standard fit
                FSideWaist.X = FArmDepth.X
            End If
            Select Case udtStyle.HemlineSweep
                Case 2	'cut at side seam for stripes and plaids
                    ' With HemlineSweep 2 and WaistFit 3, FSideWaist becomes FArmDepth itself, so
                    ' the side line drawn next has zero length and gdFSideseamLength is 0.
                    If udtStyle.WaistFit = 3 Then	'adjust waist in if it is a Standard fit
                        FSideWaist.X = FArmDepth.X : FSideWaist.Y = FArmDepth.Y
                    End If
            End Select
            Call AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            '-Draw Piece Seams
            If udtSetting.SeamAll > 0# Then
                ' Short center front marks: SeamAll long above the neck point and HemWidth long at
                ' the hem end.
                dpP0.X = 0
                dpP0.Y = FNeckPt.Y
                dpP1.X = 0
                dpP1.Y = dpP0.Y + udtSetting.SeamAll
                Call DrawCF(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = 0
                dpP1.Y = FrontFinLength - udtSetting.CfExtension - udtSetting.HemWidth
                Call DrawCF(dpP0, dpP1)
            End If

            '-Draw Front Sheath Skirt
            Call DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            '-Add Seams to the Body Patterns
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True) 'Add seams to the body patterns
            '-Draw Piece Name
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch excError As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-----Draws Shirred Neck Halter With Waist Casing
    '----------------------------------------------------------------------------------------------------

    Friend Sub ShirredNeckHalterFront()
        ' Draws one piece used for both front and back: a curved neck, straight lines from
        ' shoulder to arm depth and from arm depth to a flared hem, then the facing.
        Try
            '-Get Layer to draw garment on
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call GetFrontChestHipStraight(FChest, FHip)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            ' HemAllowance is replaced with SeamAll after GetSkirtFinLength, and the hem-end
            ' center front mark below uses it.
            HemAllowance = udtSetting.SeamAll
            '-Neck Points
            'Center Front Neck Point
            Dim FNeckPt As Double
            ' Only the Y is needed, because the center front is at X 0.
            FNeckPt = udtMeas.Cf - udtSetting.FNeckDepth
            'Shoulder Point
            Dim FShldPt As New Point2d
            ' The shoulder sits 3 above Cf, above the neck point, e.g. FSlope 10 gives X -4.
            FShldPt.X = -(udtMeas.FSlope / 2 - 1)
            FShldPt.Y = udtMeas.Cf + 3
            ' Side Point
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cb / 2 - udtSetting.Armdrop
            Dim FSideHem As New Point2d
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            ' LegLength is measured to the unflared hem point (-FHip, FrontFinLength). The target
            ' is then moved out by HemFlare, and Locate places FSideHem at that same length toward
            ' it, so flaring keeps the side length; e.g. FHip 10 and HemFlare 2 aim at X -12.
            LegLength = LINELENGTH(FArmDepth, FSideHem)
            FSideHem.X = -(FHip + udtSetting.HemFlare) ' Adjust Hemline Flare
            FSideHem.Y = FrontFinLength
            Call Locate(FArmDepth, FSideHem, LegLength, FSideHem)

            '-Draw Center Front Grainline
            dpP0.X = 0
            dpP0.Y = FNeckPt
            dpP1.X = 0
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            Call DrawCF(dpP0, dpP1)
            '-Draw Neck And Shoulders CW
            dpP0.X = 0
            dpP0.Y = FNeckPt
            dpP1.X = -1 / 4
            dpP1.Y = FNeckPt
            Call AddArcBP(dpP0, dpP1, FShldPt)

            '-Draw Side Lines
            Call AddLineBP(FShldPt, FArmDepth)
            Call AddLineBP(FArmDepth, FSideHem)
            ' RectangleMarking marks the arm depth, where the shoulder and side lines meet.
            Call RectangleMarking(FArmDepth)
            '-Hemline
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -1 / 4
            dpP1.Y = FrontFinLength
            Call AddArcBP(dpP0, dpP1, FSideHem)
            '-Add Seams
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0# Then
                '-Center Front Seams
                dpP0.X = 0
                dpP0.Y = FNeckPt
                dpP1.X = 0
                dpP1.Y = FNeckPt + udtSetting.SeamAll
                Call DrawCF(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = 0
                dpP1.Y = FrontFinLength - udtSetting.CfExtension - HemAllowance
                Call DrawCF(dpP0, dpP1)
            End If
            '-Draw Piece Name
            dpP0.X = -5
            dpP0.Y = FArmDepth.Y
            ' The label tells the cutter that one piece is cut twice on the fold.
            gsPieceName = "Front and Back - Cut 2 on fold"
            Call DrawStyleText(dpP0, 100)

            ' The facing recomputes its own points and overwrites FArmDepth; nothing else is drawn
            ' after it here.
            Call ShirredNeckFacing()
        Catch excError As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, excError)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '-----Draws Shirred Neck Facing
    '----------------------------------------------------------------------------------------------------
    Friend Sub ShirredNeckFacing()
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        Call GetFrontChestHipStraight(FChest, FHip)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        'Center Front Neck Point
        Dim FNeckPt As Double
        FNeckPt = udtMeas.Cf - udtSetting.FNeckDepth
        'Shoulder Point
        Dim FShldPt As New Point2d
        FShldPt.X = -(udtMeas.FSlope / 2 - 1)
        FShldPt.Y = udtMeas.Cf + 3
        ' Side Point
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cb / 2 - udtSetting.Armdrop
        '-Draw Center Front Grainline
        dpP0.X = 0
        dpP0.Y = FNeckPt
        dpP1.X = 0
        dpP1.Y = FNeckPt - 1
        Call DrawCF(dpP0, dpP1)
        '-Draw Neck And Shoulders CW
        dpP0.X = 0
        dpP0.Y = FNeckPt
        dpP1.X = -1 / 4
        dpP1.Y = FNeckPt
        Call AddArcBP(dpP0, dpP1, FShldPt)
        ' Locate with distance 1 from FShldPt toward the arm depth point overwrites FArmDepth,
        ' which sets where the short side line ends.
        Call Locate(FShldPt, FArmDepth, 1, FArmDepth)
        '-Draw Side Line
        Call AddLineBP(FShldPt, FArmDepth)
        dpP0.X = 0
        dpP0.Y = FNeckPt - 1
        dpP1.X = -1 / 4
        dpP1.Y = FNeckPt - 1
        ' The inner edge runs from 1 below the neck point to the moved FArmDepth, closing the
        ' facing.
        Call AddArcBP(dpP0, dpP1, FArmDepth)
        '-Add Seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
        If udtSetting.SeamAll > 0# Then
            '-Center Front Seams
            dpP0.X = 0
            dpP0.Y = FNeckPt
            dpP1.X = 0
            dpP1.Y = FNeckPt + udtSetting.SeamAll
            Call DrawCF(dpP0, dpP1)
            ' The inner-edge center front mark extends SeamAll below that edge.
            dpP0.X = 0
            dpP0.Y = FNeckPt - 1
            dpP1.X = 0
            dpP1.Y = FNeckPt - 1 - udtSetting.SeamAll
            Call DrawCF(dpP0, dpP1)
        End If
        '-Draw Piece Name
        dpP0.X = -4
        dpP0.Y = FNeckPt - 1 / 4
        gsPieceName = "Front and Back Facing - Cut 2 on fold"
        Call AddText(dpP0, gsPieceName, 0, 1 / 4)
        ' The facing is moved 12 in X only.
        dpP0.X = 12
        dpP0.Y = 0
        Call SeparatePieces(129, dpP0)
    End Sub
End Module
