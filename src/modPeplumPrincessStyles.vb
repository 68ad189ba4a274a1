Option Strict Off
Option Explicit On

''' <summary>
''' Drafts the four princess-line peplum bodices (armscye, shoulder, neckline and panel), front and
''' back. Front pieces put centre front at X = 0 with the side toward negative X. Back pieces put
''' centre back at X = -gdBodyWidth with the side toward larger X. Each piece is drawn on its own
''' CAD layer: 100, 102 and 103 for the front, 104, 105 and 106 for the back. AddSeams and
''' SeparatePieces are called with the same layer numbers, so the layer active when a line is added
''' decides which piece the line belongs to.
''' </summary>
Module modPeplumPrincessStyles
    '*******************************************************************************
    '*
    '*         File Name:   modPeplumPrincessStyles.vb
    '*   Global Variables:  None
    '*
    '*  Modification History:
    '*   [1] added Option Strict Off Statement to avoid overflow exceptions
    '*
    '*******************************************************************************

    Dim dDartWidth As Double

    ''' <summary>
    ''' These working points and lengths are shared by every routine in the module and are never
    ''' reset between calls. A value a routine reads but does not assign carries over from whichever
    ''' routine ran last. When reordering steps, keep each assignment ahead of its first use.
    ''' </summary>
    Dim SideFUDartPoint As Point2d
    Dim SideBUDartPoint As Point2d
    Dim SideWaistLeftDart As Point2d
    Dim SideWaistRightDart As Point2d
    Dim FLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d
    Dim ArmscyeTop As Point2d
    Dim BNeckPt As Point2d
    Dim SideDartAngle As Double
    Dim FArmDepth As Point2d
    Dim BArmDepth As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim BSideWaist As Point2d
    Dim SideDartCenter As Point2d


    Dim SideDartPt As Point2d

    Dim FWDart As Double
    Dim FHip As Double
    Dim BHip As Double

    Dim dpP0 As Point2d        'A temporary location shared point.
    Dim dpP1 As Point2d        'Another temporary location shared point.
    Dim FChest As Double
    Dim HemAllowance As Double
    Dim Depth As Double
    Dim BChest As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim BWDart As Double
    Dim BustAdj As Double
    Dim BWaist As Double

    '* Procedure Name: PeplumArmscyePrincessFront
    '* Description: The subroutine calculates the remaining coordinates and draws
    '*   the armscye princess front peplum pattern pieces.
    '* Called by:
    '*   DrawPattern
    '*****************************************************
    Friend Sub PeplumArmscyePrincessFront()

        Try

            'Drafting
            gActiveCAD.SetLayer(-1, 100)        'Establish current layer for the entity
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0. It feeds the
            ' arm depth and DrawNecklineFront.
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then              'If Misses figure type
                BustCupAdjustment(BustAdj)              'Adjust for bust cup size
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll

            ' Two thirds of Cf: Cf 15 gives an arm depth of 10.
            Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)

            'get point for side princess seam at bust point
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle is the opening at FUDartPoint between SideTop and SideBottom. Every
            ' point moved onto the side front is turned by this one angle.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The arm depth moves by twice the bust adjustment, for example 1 for a BustAdj of
            ' 0.5. This has to happen before the armhole points below are derived from FArmDepth.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2 'adjust for bust size

            ' The side waist starts 0.75 inside the front hip width: FHip 10 gives X = -9.25, with
            ' X = 0 at centre front.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0 'shows the waist length from the center fold
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' The waist dart is centred under the dart point. With FUDartPoint.X = -4 and FWDart =
            ' 1.5, the legs fall at -4.75 and -3.25.
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            'If is a fitted style, the rotate the dart leg seam at the waistline
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or
                    udtStyle.ULength = 3 Then
                ' For belted fronts and ULength 2 or 3, the dart legs are moved using FUDartPoint
                ' and FrontFinLength before the width is measured. Other styles keep the plain
                ' spread of FWDart / 2 either side of the dart point.
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

            End If

            'save dart width
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            'set the side waist to the same length as the dress waistline
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            ' dDartWidth was measured before this step, while the dart legs still had their
            ' located or zero Y, so flattening them here does not change it. Setting Y keeps only
            ' the X from Locate and puts the side and both dart legs on one waistline at
            ' FrontFinLength.
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength


            'Set point for the neck point 
            'Principle line -Shoudline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'if designing with a grade shoulder length, use the grade 
            'shoulderline length from the center ployline
            If udtSetting.ShoulderLength > 0 Then
                ' Only for a graded shoulder length: the shoulder point gets 0.25 of ease in Y
                ' before it is placed along the shoulder line.
                ShoulderPt.Y = gdpFShldPt.Y + 0.25    'Add ease to the shoulder line
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Start on Upper Armhole---------------------------------------------
            'Upper armhole - upper half of the half armhole circumference = 4.5"
            UarmMid.X = ShoulderPt.X + 0.125                   'Move out toward the shoulder for the width defined that extends from the bodice center front
            ' UarmMid sits 0.125 past the shoulder point in X and 0.75 off it in Y. ArmscyeTop
            ' below is placed at the level midway between ShoulderPt.Y and FArmDepth.Y, shifted by
            ' FChestLevel: shoulder Y 2 and arm depth Y 10 give 6 before the shift. Its X works
            ' out to ShoulderPt.X + 0.375 - FChestWidth.
            UarmMid.Y = ShoulderPt.Y - 0.75                    'Move down from the shoulderline for the elbow

            'Move in from the chest level to the underarm edge of the front interior for "front chest width"
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth     'A temporary value
            'Rotate to the distance from the ShoulderPt to the chest level of the front interior
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            '----------------------End of     Upper Armhole ------------------------------------------

            'Draw the lower half of the armhole
            LArmMid.X = FArmDepth.X + 0.25                    'Move out from center front 1/4" from the arm depth (x)
            LArmMid.Y = FArmDepth.Y                        'Move down for the lower half of the armhole to the arm depth at the side seam (y)

            'Start Neckline Edge---------------------------------
            'Neckline
            'Center neckline with the CF
            'Draw the front neckline and shoulder line at the same time
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder dart position is half the shoulder length plus ShoulderDartPos,
            ' measured from NeckPt. A 5 shoulder with ShoulderDartPos 0.5 puts ShoulderRight 3
            ' along.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'rotate to the angle of the bust dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' Each point is turned about FUDartPoint by SideDartAngle at its own distance from the
            ' dart point, so LegLength must be remeasured before every call. ArmscyeTop stays on
            ' the front piece, and its turned copy ArmscyeBottom starts the side front armhole.
            ' LArmMid and FArmDepth are replaced in place.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            'NOW START THE INTERIOR
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            ' Lines added from here until the layer switch belong to the front piece, layer 100.
            AddLineBP(NeckPt, ShoulderPt)
            'measure the front shoulder length and store it for use when
            'drawing the back shoulder line
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' In this style the upper armhole is on the front piece and the lower one on the side
            ' front. gdFArmLength adds the two arc lengths.
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            'store the upper area of the armhole for the back armhole = front + back
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            FilledRectangleMarking(ArmscyeTop)

            'draw the ease line
            AddLineBP(ArmscyeTop, FUDartPoint)

            AddLineBP(WaistRightDart, FUDartPoint)

            'add darts
            'outline the front dart
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' These are matching notches 2 from the dart point on each front dart leg. The side
            ' front places its pair at the same distances so the seams line up.
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Centre front at the waistline.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            'draw the waistline with darts
            AddLineBP(dpP0, WaistRightDart)
            '----------------------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 102)        'set the layer
            ' Everything after this goes to the side front piece, layer 102.
            gActiveCAD.SetColor(-1, colUSFront)     'set the color

            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            'move the side front waist to the arm depth and the waist to the arm depth
            Select Case udtStyle.StyleName
                ' Crop styles take the side waist straight below the arm depth.
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            AddLineBP(FArmDepth, FSideWaist)

            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 lies 1.75 along the lower leg and shapes the arc between the two notch points.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)

            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'store the side seam length
            If udtStyle.BeltedFront Then
                ' For belted fronts the stored side seam includes BeltWidth. The back routines
                ' subtract BeltWidth again when they place the back arm depth.
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            'draw the waistline with darts
            AddLineBP(WaistLeftDart, FSideWaist)
            'store the bottom front waistline for the pdf file
            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y
                ' This is the front waist from centre front to side, less the dart intake: 9
                ' across with 1.5 of dart gives 7.5.
                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - dDartWidth
            End If
            ' gdFWaistLength stores the measurement, not the drawn waistline.
            gdFWaistLength = FWaist

            'Add grainlines-----------------------------
            dpP0.X = FArmDepth.X + 3
            ' The grainline sits 3 from the arm depth in X and runs from arm depth level to 3 past
            ' the waistline.
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3

            'Front Grainline
            DrawGrainline(dpP0, dpP1)
            'Add waist darts
            If udtStyle.NumFTorsoDarts > 0 Then PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

            If udtStyle.BeltedFront Then
                BeltFront()
            End If

            ' The style text must match exactly; any other value draws no peplum. The back
            ' routines draw only Straight, Graduated, Split and Petal, so the other styles add
            ' nothing to the back.
            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    GatheredPeplum()
                Case "Flounce"
                    CircularPeplum()
                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Pleated"
                    PeplumKnifePleatedSkirt()
                Case "Petal"
                    PetalPeplumFront()
                Case "Handkerchief"
                    HandkerchiefSkirt()
                Case "Waistband"
                    PeplumWaistband()
            End Select

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Seam allowances are added only when SeamAll is above 0. The HemAllowance passed to
            ' the neckline comes from the same setting.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            ' Only the side front is moved away; the front stays where it was drafted.
            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(102, dpP0)

        Catch ex As Exception
            ' Errors are reported with this routine's name and are not rethrown here, so drawing
            ' stops part way through. The back routines have no handler, so their exceptions reach
            ' the caller.
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try

    End Sub       '****PeplumArmscyePrincessFront
    '* *****************************************************************************
    '*
    '*     TITLE: PeplumArmscyePrincessBack
    '*
    '*     DESCRIPTION: Calculates the points and adds the steps to the planbox
    '         file to draw the base back dress pattern for style Armscye Princess Back.
    '****Called by: DrawPattern
    '
    '     INPUT:  None
    '
    '     OUTPUT:  None
    Friend Sub PeplumArmscyePrincessBack()


        ' This constant is used as a Case label, so Select Case on BeltedBack can test for True.
        Const y As Boolean = True
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)     'Back upper bodice
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' Centre back lies at X = -gdBodyWidth: gdBodyWidth 20 and BChest 9 give X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The side waist sits 0.75 in from the back hip width: gdBodyWidth 20 and BHip 10 give
        ' -(20 - 9.25) = -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'If is a fitted style, the rotate the dart leg seam at the waistline
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or
                    udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        'save dart width
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        'Draw the shoulder line starting with the back neckpoint and shoulder
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        ' Only the X of BArmDepth from CalcBackArmDepth is replaced, with 0.25 of ease over
        ' BChest.
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))

        'Draw the Upper back, the shoulder at the same time as the arm depth to the armhole

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        'rotate down for the back under arm edge
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' This mirrors the front: ArmscyeTop.X works out to ShoulderPt.X - 0.375 + BChestWidth, at
        ' the level midway between shoulder and arm depth, plus BChestLevel.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ArmscyeBottom.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' ArmscyeBottom starts equal to ArmscyeTop. CalcBackArmscyePrincessDarts is then given
        ' both points.
        ArmscyeBottom.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        CalcBackArmscyePrincessDarts(ArmscyeTop, ArmscyeBottom)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        'If is a Haltered or Shoulder Tie AND have a shoulder tab
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or
            giGarmentType = 4 Then       'Shoulder Tie
            'add a dart mark for the dart in the neckline shoulder
            Locate(BNeckPt, ShoulderPt, 0.5, P1)
            ' And binds tighter than Or, so these marks are added when FDartShape is 2 together
            ' with FDarts 4, or for garment type 4 whatever the dart settings. The two marks sit
            ' 0.5 in from each end of the back shoulder line.
            FilledEaseCircleMarking(P1)
            Locate(ShoulderPt, BNeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        'draw from the back shoulder to the back underarm edge
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        'draw the side back panel/bodice seam

        'Side back upper section---------------------------------------------------------------------------------
        'Draw from the under arm edge to the back dart point
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        ' LegLength keeps the length of the back panel's princess curve. LocatePtArc uses it below
        ' to place ArmscyeBottom, so nothing may reassign LegLength in between.
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)


        'add a dart in the side back upper panel
        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)

        'draw from the CF to the side waist level
        dpP0.X = -gdBodyWidth
        ' The back waistline runs from centre back at the side waist level.
        dpP0.Y = BSideWaist.Y                   'waist level
        AddLineBP(dpP0, WaistLeftDart)

        ' Everything after this goes to the side back, layer 105.
        gActiveCAD.SetLayer(-1, 105)        'Set the layer
        gActiveCAD.SetColor(-1, colUSBack)        'set the color

        'keep the side back under armscye seam the same length
        Select Case udtStyle.BeltedBack
            Case False
                ' The side back underarm seam is held to gdFSideseamLength, which the front
                ' routines store, so the matching front must be drafted first for the side seams
                ' to agree. Belted fronts add BeltWidth to the stored length, and the belted case
                ' here takes it off again.
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case y
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength, ArmscyeBottom)

        'draw the armhole from the under arm edge to the lower arm hole.
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth)

        ' This uses the same 0.1 and 0.25 offsets from the dart point as the back panel curve, so
        ' both princess curves share one control point.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)

        AddLineBP(BUDartPoint, WaistRightDart)

        FilledCircleMarking(BUDartPoint)

        'draw from the back dart to the side waist and to the side backbottom
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        ' BSideWaist is reset to the hip-based side waist before the side seam is drawn, replacing
        ' whatever the earlier calls left in it.
        BSideWaist.Y = BackFinLength
        AddLineBP(BArmDepth, BSideWaist)

        'add a side back waist dart
        AddLineBP(WaistRightDart, BSideWaist)
        'store the bottom back waistline for the pdf file
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            ' For the belted case, this is the back waist from centre back to side, less the dart
            ' intake.
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - dDartWidth
        End If
        ' gdBWaistLength stores the measurement, not the drawn waistline.
        gdBWaistLength = BWaist

        'add the back grainline
        dpP0.X = BArmDepth.X - 3
        ' The grainline sits 3 toward centre back from the arm depth, and its lower end is 3 past
        ' FrontFinLength.
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)

        'add side back panel waist darts
        If udtStyle.NumBTorsoDarts > 0 Then PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)

        If udtStyle.BeltedBack Then
            BeltBack()
        End If


        Select Case udtStyleText.PeplumStyle
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        'Add the title and information block
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth             'lower left inside pattern
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        GetSeparatePiecesBackOffset(dpP0)

        ' The side back is moved first and its X offset recorded in gdSideBackXOffset. The back is
        ' then moved 3 further and recorded in gdBackXOffset.
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        'add the back pattern
        dpP0.X = dpP0.X - 3
        ' The back piece is moved in X only.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub     '****PeplumArmscyePrincessBack
    '* *****************************************************************************
    '*
    '*     TITLE: PeplumShoulderPrincessFront
    '*
    '*     DESCRIPTION: Calculates the points and adds the steps to the planbox
    '         file to draw the base front dress pattern for the shoulder princess style.
    '****Called by: DrawPattern
    '
    '     INPUT:  None
    '
    '     OUTPUT:  None
    Friend Sub PeplumShoulderPrincessFront()

        Try

            'Drafting
            gActiveCAD.SetLayer(-1, 100)        'Establish current layer for the entity
            gActiveCAD.SetColor(-1, colUFront)
            'Front upperbodice 1

            GetDressWaistLength(FrontFinLength, BackFinLength)


            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If


            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' CalcNeckline and CalcNeckShoulderPoints run only in this style, before the neck and
            ' shoulder points are read from gdpFNeckPt and gdpFShldPt.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)

            'get point for side princess seam at bust point
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0 'shows the waist length from the center fold

            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            'If is a fitted style, the rotate the dart leg seam at the waistline
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or
                     udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

            End If
            'save dart width
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            'set the side waist to the same length as the dress waistline
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            'Set point for the neck point 
            'Principle line -Shoudline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'if designing with a grade shoulder length, use the grade 
            '   shoulderline length from the center polyline
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25    'Add ease to the shoulder line
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            'Start on Upper Armhole---------------------------------------------
            'Upper armhole - upper half of the half armhole circumference = 4.5"
            UarmMid.X = ShoulderPt.X + 0.125                   'Move out toward the shoulder for the width defined that extends from the bodice center front
            UarmMid.Y = ShoulderPt.Y - 0.75                    'Move down from the shoulderline for the elbow

            'Move in from the chest level to the underarm edge of the front interior for "front chest width"
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth     'A temporary value
            'Rotate to the distance from the ShoulderPt to the chest level of the front interior
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            '----------------------End of     Upper Armhole ------------------------------------------

            'Draw the lower half of the armhole
            LArmMid.X = FArmDepth.X + 0.25                    'Move out from center front 1/4" from the arm depth (x)
            LArmMid.Y = FArmDepth.Y                        'Move down for the lower half of the armhole to the arm depth at the side seam (y)


            'Start Neckline Edge---------------------------------
            'Neckline
            'Center neckline with the CF
            'Draw the front neckline and shoulder line at the same time
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Both lengths are taken before ShoulderPt is turned below, so gdFShLth holds the
            ' unturned neck-to-shoulder distance.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)                  'Store the shoulder line length to reference the back


            'The point at the tip of the dart - at the edge of the shoulderline.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'MOVE THE SHOULDER BY MOVING THE SHOULDER SEAM TO ARMPIT.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            'move the arm hole up to the shoulder seam
            ArmscyeTop.X = ArmscyeBottom.X
            ' The upper armhole now ends at the turned point, so the upper and lower armhole arcs
            ' on the side front meet at ArmscyeBottom.
            ArmscyeTop.Y = ArmscyeBottom.Y

            'SHIFT THE SHOULDERLINE TO THE PRINCESS DART BY ROTATING AT THE DART TIP
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)


            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            ' ShoulderPt and UarmMid move to the side front with the dart. NeckPt stays on the
            ' front, so the front shoulder runs only from NeckPt to ShoulderRight.
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            'SHIFT THE SHOULDER DART TO THE PRINCESS LINE BY ROTATING AT THE FUDARTPOINT
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderRight stays on the front. Its turned copy, ShoulderLeft, is where the side
            ' front's princess seam meets the shoulder.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'NOW START THE INTERIOR
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'draw the shoulderline to the armhole
            AddLineBP(NeckPt, ShoulderRight)

            ' The front princess seam runs from ShoulderRight through the dart point to the waist
            ' dart leg.
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)


            'Now draw the front shoulder dart
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)

            '----------------------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 102)        'set the layer
            gActiveCAD.SetColor(-1, colUSFront)    'set the color

            ' Lines from here are on the side front, layer 102.
            AddLineBP(ShoulderLeft, ShoulderPt)        'Draw the shoulder from the armhole to the CF - A parallel line to the Neck to UArmMid line.
            'Upper armhole
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            'Lower armhole
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            ' In this style both armhole halves are on the side front.
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            'OUTLINE THE PRINCESS DART
            'Draw the princessline and darts
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            ' Notches 2 from the dart point on ShoulderLeft and WaistLeftDart match the pair on
            ' the front.
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)

            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'store the side seam length
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            'move the side front waist to the arm depth and the waist to the arm depth
            Select Case udtStyle.StyleName
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            AddLineBP(FArmDepth, FSideWaist)

            AddLineBP(FSideWaist, WaistLeftDart)
            'store the bottom front waistline for the pdf file
            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y
                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - dDartWidth
            End If
            gdFWaistLength = FWaist

            'Add grainlines-----------------------------
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3

            'Front Grainline
            DrawGrainline(dpP0, dpP1)

            'Add waist darts
            If udtStyle.NumFTorsoDarts > 0 Then PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

            If udtStyle.BeltedFront Then
                BeltFront()
            End If


            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    GatheredPeplum()
                Case "Flounce"
                    CircularPeplum()
                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Pleated"
                    PeplumKnifePleatedSkirt()
                Case "Petal"
                    PetalPeplumFront()
                Case "Handkerchief"
                    HandkerchiefSkirt()
                Case "Waistband"
                    PeplumWaistband()
            End Select

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try

    End Sub       '****PeplumShoulderPrincessFront
    '* *****************************************************************************
    '*
    '*     TITLE: PeplumShoulderPrincessBack
    '*
    '*     DESCRIPTION: Calculates the points and adds the steps to the planbox
    '         file to draw the base back dress pattern for the shoulder princess style.
    '*           
    '****Called by: DrawPattern
    '
    '     INPUT:  None
    '
    '     OUTPUT:  None
    Friend Sub PeplumShoulderPrincessBack()


        Const y As Boolean = True
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)     'Back upper bodice

        GetDressWaistLength(FrontFinLength, BackFinLength)
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        'Draw the shoulder line starting with the back neckpoint and shoulder
        'back upperbodice 1
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' CalcBackShoulderDarts is called before the gdpLeftBackDt, gdpRightBackDt and
        ' gdpBShoulderDtPt points are drawn below.
        CalcBackShoulderDarts()

        'dart
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' This uses a fixed -0.5 where the front routines use ShoulderLength.
        Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        'rotate down for the back under arm edge
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        ' LArmMid sits 0.25 from ArmscyeTop in Y.
        LArmMid.Y = ArmscyeTop.Y - 0.25

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        If udtStyle.NumBTorsoDarts = 0 Then
            ' With no torso darts, the side waist takes the waist width: gdBodyWidth 20 and BWaist
            ' 8 give -12. This value is used only to place the arm depth. The side seam further
            ' down resets BSideWaist to the hip-based width.
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If

        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'If is a fitted style, the rotate the dart leg seam at the waistline
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or
            udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        'save dart width
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

        'Add a neckline dart
        AddLineBP(NeckPt, gdpLeftBackDt)
        'If is a Haltered or Shoulder Tie 
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or
            giGarmentType = 4 Then       'Shoulder Tie
            'add a dart mark for the dart in the neckline shoulder
            Locate(NeckPt, gdpLeftBackDt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)

        'draw from the ends of the waistline and darts to the side backlength(CoreFrontLength)
        'add a dart
        AddLineBP(BUDartPoint, WaistLeftDart)

        'draw from the shoulder dart intake point to the back dart point
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        'draw from the CB to the waist dart
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, 105)        'Set the layer
        gActiveCAD.SetColor(-1, colUSBack)        'set the color

        'shoulder dart
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)


        'If is a Haltered or Shoulder Tie
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or
                giGarmentType = 4 Then       'Shoulder Tie
            'add a dart mark for the dart in the neckline shoulder
            Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
            FilledEaseCircleMarking(P0)
        End If

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        'keep the underarm edge the same length
        Select Case udtStyle.BeltedBack
            Case False
                ' This applies the same front side seam rule as the other back routines.
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case y
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        'draw the arm hole
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        ' The back armhole length is the sum of its upper and lower arcs.
        gdBArmLength = gdBArmTop + gdBArmBot

        ' Marks the point where the upper and lower back armhole arcs meet.
        FilledCircleMarking(ArmscyeTop)
        AddLineBP(BUDartPoint, WaistRightDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        Select Case udtStyle.StyleName
            Case "Crop Top", "Cropped"
                ' Crop styles take the side waist straight below the arm depth.
                BSideWaist.X = BArmDepth.X
        End Select
        AddLineBP(BArmDepth, BSideWaist)

        'add a side back waist dart
        AddLineBP(WaistRightDart, BSideWaist)

        'add the back grainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)

        'store the bottom back waistline for the pdf file
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - dDartWidth
        End If
        gdBWaistLength = BWaist

        'add side back panel waist darts
        If udtStyle.NumBTorsoDarts > 0 Then PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)

        If udtStyle.BeltedBack Then
            BeltBack()
        End If

        Select Case udtStyleText.PeplumStyle
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        'Add the title and information block
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth             'lower left inside pattern
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' The back piece is placed 3 beyond the side back.
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub     '****PeplumShoulderPrincessBack

    '* *****************************************************************************
    '*
    '*     TITLE: PeplumNecklinePrincessFront
    '*
    '*     DESCRIPTION: Calculates the points and adds the steps to the planbox
    '         file to draw the base front dress pattern for the neckline princess style.
    '****Called by: DrawPattern
    '
    '     INPUT:  None
    '
    '     OUTPUT:  None
    Friend Sub PeplumNecklinePrincessFront()

        Try

            'Drafting
            gActiveCAD.SetLayer(-1, 100)        'Establish current layer for the entity
            gActiveCAD.SetColor(-1, colUFront)
            'Front upperbodice 1
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)

            'get point for side princess seam at bust point
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0 'shows the waist length from the center fold

            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            'If is a fitted style, the rotate the dart leg seam at the waistline
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or
                       udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
            'save dart width
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            'set the side waist to the same length as the dress waistline
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            ' Waist fit 3 puts the side waist straight below the arm depth before the neckline is
            ' drawn; crop styles do the same later.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            HemAllowance = udtSetting.SeamAll

            'NOW START THE INTERIOR
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)


            'Set point for the neck point 
            'Principle line -Shoudline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'if designing with a grade shoulder length, use the grade 
            '   shoulderline length from the center polyline
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25    'Add ease to the shoulder line
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            'measure the front shoulder length and store it for use when
            'drawing the back shoulder line
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Start on Upper Armhole---------------------------------------------
            'Upper armhole - upper half of the half armhole circumference = 4.5"
            UarmMid.X = ShoulderPt.X + 0.125                   'Move out toward the shoulder for the width defined that extends from the bodice center front
            UarmMid.Y = ShoulderPt.Y - 0.75                    'Move down from the shoulderline for the elbow

            'Move in from the chest level to the underarm edge of the front interior for "front chest width"
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth     'A temporary value
            'Rotate to the distance from the ShoulderPt to the chest level of the front interior
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            '----------------------End of     Upper Armhole ------------------------------------------

            'Lower Arm hole
            LArmMid.X = FArmDepth.X + 0.25                    'Move out from center front 1/4" from the arm depth (x)
            LArmMid.Y = FArmDepth.Y                        'Move down for the lower half of the armhole to the arm depth at the side seam (y)

            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)


            ' In this style the princess seam starts at the neckline: at gdpNeckBottom on the
            ' front and at gdpNeckTop on the side front.
            AddLineBP(FUDartPoint, gdpNeckBottom)
            AddLineBP(FUDartPoint, WaistRightDart)


            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)

            '----------------------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 102)        'set the layer
            gActiveCAD.SetColor(-1, colUSFront)    'set the color

            'start a shoulder line
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)


            Select Case udtStyle.ArmholeType
                ' ArmholeType 3 draws the whole front armhole in one call. Other types draw upper
                ' and lower halves, with the lower half starting at ArmscyeBottom.
                Case 3
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

                Case Else
                    'Draw the upper and lower halves of the armhole
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            End Select

            'Draw the princessline and darts
            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(gdpNeckTop, P0)
            AddLineBP(WaistLeftDart, P1)

            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'store the side seam length
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If
            'move the side front waist to the arm depth and the waist to the arm depth
            Select Case udtStyle.StyleName
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            AddLineBP(FArmDepth, FSideWaist)

            AddLineBP(WaistLeftDart, FSideWaist)
            'store the bottom front waistline for the pdf file
            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y
                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - dDartWidth
            End If
            gdFWaistLength = FWaist

            'Add grainlines-----------------------------
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3

            'Front Grainline
            DrawGrainline(dpP0, dpP1)
            'Add waist darts
            If udtStyle.NumFTorsoDarts > 0 Then PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)


            If udtStyle.BeltedFront Then
                BeltFront()
            End If


            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    GatheredPeplum()
                Case "Flounce"
                    CircularPeplum()
                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Pleated"
                    PeplumKnifePleatedSkirt()
                Case "Petal"
                    PetalPeplumFront()
                Case "Handkerchief"
                    HandkerchiefSkirt()
                Case "Waistband"
                    PeplumWaistband()
            End Select

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try

    End Sub       '****PeplumNecklinePrincessFront

    '* *****************************************************************************
    '*
    '*     TITLE: PeplumNecklinePrincessBack
    '*
    '*     DESCRIPTION: Calculates the points and adds the steps to the planbox
    '         file to draw the base back dress pattern for the neckline princess style.
    '****Called by: DrawPattern
    '
    '     INPUT:  None
    '
    '     OUTPUT:  None
    Friend Sub PeplumNecklinePrincessBack()


        Const y As Boolean = True
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)     'Back upper bodice
        'get measurements
        GetDressWaistLength(FrontFinLength, BackFinLength)
        'Get the back dart end point
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)

        BWDart = GetBackDartWidth(BWaist, BHip)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        If udtStyle.NumBTorsoDarts = 0 Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'If is a fitted style, the rotate the dart leg seam at the waistline
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or
            udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        'save dart width
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

        'Draw the back neckline and Shoulder line
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        'Draw the shoulder line starting with the back neckpoint and shoulder
        'back upperbodice 1
        gActiveCAD.SetLayer(-1, 104)        'Set the layer
        gActiveCAD.SetColor(-1, colUBack)   'set the color

        AddLineBP(BUDartPoint, gdpLeftBackDt)

        'draw from the ends of the waistline and darts to the side backlength(CoreFrontLength)
        AddLineBP(BUDartPoint, WaistLeftDart)

        ' The back panel's princess seam runs from the neckline dart point gdpLeftBackDt through
        ' BUDartPoint to the waist dart leg.
        FilledCircleMarking(BUDartPoint)

        'notch the dart.
        dpP0.X = WaistLeftDart.X - 0.25
        ' Notch 0.25 toward centre back from the left dart leg at the waist.
        dpP0.Y = WaistLeftDart.Y

        DrawNotch(WaistLeftDart, dpP0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y                   'waist level
        AddLineBP(dpP0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, 105)        'Set the layer
        gActiveCAD.SetColor(-1, colUSBack)        'set the color

        'shoulder dart
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ' The side back seam starts from the same dart point toward gdpRightBackDt.
        AddLineBP(BUDartPoint, gdpRightBackDt)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        'If is a Haltered or Shoulder Tie AND have a shoulder tab
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Or
            giGarmentType = 4 Then       'Shoulder Tie
            'add a dart mark for the dart in the neckline shoulder
            Locate(BNeckPt, ShoulderPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(ShoulderPt, BNeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        'keep the underarm edge the same length
        Select Case udtStyle.BeltedBack
            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case y
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        'Upper armhole - upper half of the half armhole circumference = 4.5"
        UarmMid.X = ShoulderPt.X - 0.125                   'Move out toward the shoulder for the width defined that extends from the bodice center back
        UarmMid.Y = ShoulderPt.Y - 0.75                    'Move down from the shoulderline for the elbow

        'Move in from the chest level to the underarm edge of the back interior for "back chest width"
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth     'A temporary value
        'Rotate to the distance from the ShoulderPt to the chest level of the back interior
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        'UNDER ARMHOLE------------------------------------------------
        Select Case udtStyle.ArmholeType
            ' ArmholeType 3 draws the whole back armhole in one call.
            Case 3
                'draw the entire back armhole as a single entity
                DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

            Case Else
                'draw from the back shoulder to the back underarm edge
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                'Draw the lower half of the armhole
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        End Select

        'add a dart in the side back upper panel
        AddLineBP(BUDartPoint, WaistRightDart)

        FilledCircleMarking(BUDartPoint)

        'draw from the back dart to the side waist and to the side backbottom
        If udtStyle.WaistFit = 3 Then
            ' Waist fit 3 puts the side waist straight below the arm depth; crop styles do the
            ' same below.
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BackFinLength
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = BackFinLength
        End If

        Select Case udtStyle.StyleName
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X
        End Select
        AddLineBP(BArmDepth, BSideWaist)


        AddLineBP(WaistRightDart, BSideWaist)

        'add the back grainline
        dpP0.X = BArmDepth.X - 2
        ' The grainline sits 2 toward centre back from the arm depth and ends 3 past
        ' BackFinLength.
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        'store the bottom back waistline for the pdf file
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - dDartWidth
        End If
        gdBWaistLength = BWaist

        'add side back panel waist darts
        If udtStyle.NumBTorsoDarts > 0 Then PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)


        If udtStyle.BeltedBack Then
            BeltBack()
        End If

        Select Case udtStyleText.PeplumStyle
            Case "Straight"

                StraightPeplumBack(BSideWaist, BHip)
            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)
            Case "Split"

                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"

                StraightPeplumBack(BSideWaist, BHip)
        End Select

        'Add the title and information block
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth             'lower left inside pattern
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub     '****PeplumNecklinePrincessBack


    '* *****************************************************************************
    '*
    '*     TITLE: PeplumPrincessPanelFront
    '*
    '*     DESCRIPTION: Calculates the points and adds the steps to the planbox
    '         file to draw the base front dress pattern for the princess panel style.
    '****Called by: DrawPattern
    '
    '     INPUT:  None
    '
    '     OUTPUT:  None
    Friend Sub PeplumPrincessPanelFront()

        Try

            'Drafting
            gActiveCAD.SetLayer(-1, 100)        'Establish current layer for the entity
            gActiveCAD.SetColor(-1, colUFront)
            'Front upperbodice 1

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If


            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)

            ' Two waist darts share the hip-to-waist difference. FHip 10 and FWaist 7 give (10 -
            ' 0.75 - 7) / 2 = 1.125 per dart, 2.25 in all. This replaces the GetFrontDartWidth
            ' result the other styles use.
            FWDart = (FHip - 0.75 - FWaist) / 2

            'get point for side princess seam at bust point
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cf / 3 * 2

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            'If is a fitted style, the rotate the dart leg seam at the waistline
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or
                    udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If


            'save dart width
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            ' The second dart sits 3 toward the side from the first, with the same width.
            ' FUDartPoint.X = -4 and FWDart 1.125 put its legs at -7.5625 and -6.4375.
            SideWaistLeftDart.X = FUDartPoint.X - 3 - FWDart / 2
            SideWaistLeftDart.Y = 0
            SideWaistRightDart.X = FUDartPoint.X - 3 + FWDart / 2
            SideWaistRightDart.Y = 0

            SideFUDartPoint.X = FUDartPoint.X - 3
            ' Its dart point is UFDartLength + 1 less in Y than FUDartPoint.
            SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1

            'If is a fitted style, the rotate the dart leg seam at the waistline
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or
                    udtStyle.ULength = 3 Then
                Locate(SideWaistRightDart, SideFUDartPoint, FrontFinLength, SideWaistRightDart)
                Locate(SideWaistLeftDart, SideFUDartPoint, FrontFinLength, SideWaistLeftDart)

                ' dDartWidth includes the second dart only for fitted styles. Otherwise it holds
                ' the first dart alone.
                dDartWidth = dDartWidth + LINELENGTH(SideWaistRightDart, SideWaistLeftDart)
            End If

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'Set point for the neck point 
            'Principle line -Shoudline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'if designing with a grade shoulder length, use the grade 
            '   shoulderline length from the center polyline
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25    'Add ease to the shoulder line
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            'measure the front shoulder length and store it for use when
            'drawing the back shoulder line
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            'Upper armhole - upper half of the half armhole circumference = 4.5"
            UarmMid.X = ShoulderPt.X + 0.125                   'Move out toward the shoulder for the width defined that extends from the bodice center front
            UarmMid.Y = ShoulderPt.Y - 0.75                    'Move down from the shoulderline for the elbow

            'Move in from the chest level to the underarm edge of the front interior for "front chest width"
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth     'A temporary value
            'Rotate to the distance from the ShoulderPt to the chest level of the front interior

            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            '----------------------End of     Upper Armhole ------------------------------------------

            'Draw the lower half of the armhole
            LArmMid.X = FArmDepth.X + 0.25                    'Move out from center front 1/4" from the arm depth (x)
            LArmMid.Y = FArmDepth.Y                        'Move down for the lower half of the armhole to the arm depth at the side seam (y)

            'Start Neckline Edge---------------------------------
            'Neckline
            'Center neckline with the CF
            'Draw the front neckline and shoulder line at the same time
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'rotate to the angle of the bust dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            'move the arm hole up to the shoulder seam
            ArmscyeTop.X = ArmscyeBottom.X
            ' The upper armhole now ends at the turned point, where the centre panel's seam to
            ' SideFUDartPoint also starts.
            ArmscyeTop.Y = ArmscyeBottom.Y

            'SHIFT THE SHOULDERLINE TO THE PRINCESS DART BY ROTATING AT THE DART TIP
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)


            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            'SHIFT THE SHOULDER DART TO THE PRINCESS LINE BY ROTATING AT THE DART TIP
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            AddLineBP(NeckPt, ShoulderRight)

            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(WaistRightDart, dpP0)

            '----------------------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 102)        'set the layer
            ' Layer 102 here is the front centre panel, between the two princess seams; the side
            ' front goes on layer 103.
            gActiveCAD.SetColor(-1, colUSFront)     'set the color

            AddLineBP(ShoulderLeft, ShoulderPt)        'Draw the shoulder from the armhole to the CF - A parallel line to the Neck to UArmMid line.
            'UPPER ARMHOLE------------------------------------------------
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            'add the bust dart
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)

            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Add grainlines-----------------------------
            dpP0.X = WaistLeftDart.X - 0.5
            dpP0.Y = FArmDepth.Y
            dpP1.X = WaistLeftDart.X - 0.5
            dpP1.Y = FrontFinLength + 3

            'Front Grainline
            DrawGrainline(dpP0, dpP1)


            'add the center front panel dart
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            ' ArmscyeBottom and SideFUDartPoint are marked on both panels, so the second princess
            ' seam gets matching notches.
            AddLineBP(SideFUDartPoint, SideWaistRightDart)
            FilledRectangleMarking(ArmscyeBottom)
            FilledRectangleMarking(SideFUDartPoint)

            AddLineBP(SideWaistRightDart, WaistLeftDart)
            ' LegLength now holds the centre panel's waist width, between the two darts. It is
            ' read again for gdEmpireFWaistLength and must not be reassigned before then.
            LegLength = LINELENGTH(SideWaistRightDart, WaistLeftDart)


            'draw the side front panel return dart
            gActiveCAD.SetLayer(-1, 103) 'set the layer
            gActiveCAD.SetColor(-1, colUSSFront) 'set the color

            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            FilledRectangleMarking(SideFUDartPoint)

            AddLineBP(SideFUDartPoint, SideWaistLeftDart)
            '2 curves
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)


            'add the side front panel
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            ' The side panel waist is drawn at the dart leg's Y. FSideWaist is set to
            ' FrontFinLength only afterwards, for the peplum calls.
            FSideWaist.Y = SideWaistLeftDart.Y
            'store the side seam length
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            'move the side front waist to the arm depth and the waist to the arm depth
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' Waist fit 1 or 2 draws the side seam. Fit 3 closes the side panel at the arm
                ' depth with no separate side seam. Other values draw no side seam line.
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            End If
            AddLineBP(SideWaistLeftDart, FSideWaist)

            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            'Add grainlines-----------------------------
            dpP0.X = SideWaistLeftDart.X - 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = SideWaistLeftDart.X - 1
            dpP1.Y = FrontFinLength + 3

            'Front Grainline
            DrawGrainline(dpP0, dpP1)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = SideWaistRightDart.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"
            DrawText(dpP0, 102)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

            If udtStyle.BeltedFront Then
                ' The belted front waist is the side panel waist, plus the distance from centre
                ' front (X = 0) to the first dart, plus the centre panel waist. For example, 3 +
                ' 3.25 + 2.5 = 8.75.
                gdEmpireFWaistLength = LINELENGTH(SideWaistLeftDart, FSideWaist) + Math.Abs(WaistRightDart.X) + LegLength
            End If
            gdFWaistLength = FWaist

            GetSeparatePiecesFrontOffset(dpP0)

            ' The centre panel is moved first and the side front 3 further; the front stays in
            ' place. The belt and peplum are added after this separation.
            SeparatePieces(102, dpP0)

            dpP0.X = dpP0.X - 3

            SeparatePieces(103, dpP0)

            If udtStyle.BeltedFront Then BeltFront()

            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    GatheredPeplum()
                Case "Flounce"
                    CircularPeplum()
                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Pleated"
                    PeplumKnifePleatedSkirt()
                Case "Petal"
                    PetalPeplumFront()
                Case "Handkerchief"
                    HandkerchiefSkirt()
                Case "Waistband"
                    PeplumWaistband()
            End Select

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try

    End Sub       '****PeplumPrincessPanelFront


    '* *****************************************************************************
    '*
    '*     TITLE: PeplumPrincessPanelBack
    '*
    '*     DESCRIPTION: Calculates the points and adds the steps to the planbox
    '         file to draw the base back dress pattern for the princess panel style.
    '****Called by: DrawPattern
    '
    '     INPUT:  None
    '
    '     OUTPUT:  None
    Friend Sub PeplumPrincessPanelBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)     'Back upper bodice

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2     'depth of the armhole (draped)

        BWDart = GetBackDartWidth(BWaist, BHip)

        HemAllowance = udtSetting.SeamAll

        'Arm depth 
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        ' Y stays 0 here, where the other back routines use BackFinLength, until the side seam
        ' step sets it. CalcBackArmDepth sees this value.
        BSideWaist.Y = 0

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)        'set the layer
        gActiveCAD.SetColor(-1, colUBack)   'set the color

        ' This replaces the GetBackDartWidth result above. BHip 10 and BWaist 7.5 give (10 - 0.75
        ' - 7.5) / 2 = 0.875 per dart.
        BWDart = (BHip - 0.75 - BWaist) / 2

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'If is a fitted style, the rotate the dart leg seam at the waistline
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or
                    udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        'save dart width
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

        'The side in the center or back princess line at the waistline
        SideWaistLeftDart.X = BUDartPoint.X + 3 - BWDart / 2
        ' The second back dart sits 3 toward the side (larger X), with the same width as the
        ' first.
        SideWaistLeftDart.Y = 0
        SideWaistRightDart.X = BUDartPoint.X + 3 + BWDart / 2
        SideWaistRightDart.Y = 0

        SideBUDartPoint.X = BUDartPoint.X + 3
        ' Unlike the front panel, no extra 1 is added to this dart length.
        SideBUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength

        'If is a fitted style, the rotate the dart leg seam at the waistline
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or
                udtStyle.ULength = 3 Then
            Locate(SideWaistRightDart, SideBUDartPoint, BackFinLength, SideWaistRightDart)
            Locate(SideWaistLeftDart, SideBUDartPoint, BackFinLength, SideWaistLeftDart)

            dDartWidth = dDartWidth + LINELENGTH(SideWaistRightDart, SideWaistLeftDart)
        End If

        'keep the underarm edge the same length
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        ' Only the X of the CalcBackArmDepth result is replaced, without the 0.25 of ease the
        ' armscye back adds.
        BArmDepth.X = -(gdBodyWidth - BChest)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'Set point for the neck point 
        'Principle line -Shoudline
        If udtSetting.ShoulderLength <> 0 Then
            ShoulderPt.Y = ShoulderPt.Y + 0.25    'Add ease to the shoulder line
            ' The back shoulder is set to gdFShLth, the front shoulder length stored by the front
            ' routine, so the two shoulders match only if the front ran first. A ShoulderLength of
            ' zero skips both this step and the 0.25 raise.
            Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        End If

        'Upper armhole - upper half of the half armhole circumference = 4.5"
        UarmMid.X = ShoulderPt.X - 0.125                   'Move out toward the shoulder for the width defined that extends from the bodice center back
        UarmMid.Y = ShoulderPt.Y - 0.75                    'Move down from the shoulderline for the elbow

        'Move in from the chest level to the underarm edge of the back interior for "back chest width"
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth     'A temporary value
        'Rotate to the distance from the ShoulderPt to the chest level of the back interior
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        ' ArmscyeTop above also subtracts Armdrop, which the other back routines do not.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        'draw the shoulderline to the armhole
        CalcBackShoulderDarts()

        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)

        'add a dart
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)        'Set the layer
        gActiveCAD.SetColor(-1, colUSBack)

        ' Layer 105 is the back centre panel; the side back goes on layer 106.
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        'add the center back panel grainline
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        'start the center back panel return darts
        'Both the side back panel dart and the center back panel have the same waist dimension
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)
        FilledCircleMarking(ArmscyeTop)

        AddLineBP(WaistRightDart, SideWaistLeftDart)
        ' LegLength now holds the back centre panel's waist width and is read again for
        ' gdEmpireBWaistLength.
        LegLength = LINELENGTH(WaistRightDart, SideWaistLeftDart)

        gActiveCAD.SetLayer(-1, 106)        'Set the layer
        gActiveCAD.SetColor(-1, colUSSBack)        'set the color

        AddLineBP(ArmscyeTop, SideBUDartPoint)

        AddLineBP(SideBUDartPoint, SideWaistRightDart)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        'extensions into the back waistline
        If udtStyle.WaistFit = 3 Then
            ' Waist fit 3 puts the side waist below the arm depth and draws no separate side seam.
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BackFinLength
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = BackFinLength
            AddLineBP(BArmDepth, BSideWaist)
        End If

        AddLineBP(SideWaistRightDart, BSideWaist)

        'add the back grainlines
        'Add grainlines-----------------------------
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3

        'Side Back Grainline
        DrawGrainline(dpP0, dpP1)

        'add the title and information block

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth             'lower left inside pattern
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 106)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(106, colUSSBack, True)

        If udtStyle.BeltedBack Then
            ' The belted back waist is the side panel waist, plus the distance from centre back (X
            ' = -gdBodyWidth) to the first dart leg, plus the centre panel waist. gdBodyWidth 20
            ' with WaistLeftDart.X -17 gives 3 for the middle term.
            gdEmpireBWaistLength = LINELENGTH(SideWaistRightDart, BSideWaist) + (gdBodyWidth - Math.Abs(WaistLeftDart.X)) + LegLength
        End If
        gdBWaistLength = BWaist

        If udtStyle.BeltedBack Then BeltBack()

        Select Case udtStyleText.PeplumStyle
            Case "Straight"

                StraightPeplumBack(BSideWaist, BHip)
            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)
            Case "Split"

                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"

                StraightPeplumBack(BSideWaist, BHip)
        End Select

        GetSeparatePiecesBackOffset(dpP0)

        ' The side back is moved first and recorded in gdSideBackXOffset. The centre panel and
        ' then the back each follow 3 further, and gdBackXOffset holds the last offset.
        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3

        SeparatePieces(105, dpP0)

        dpP0.X = dpP0.X - 3

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub     '****PeplumPrincessPanelBack


End Module
