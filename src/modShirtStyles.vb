' Draws the front, back and companion pieces for a range of shirt, caftan, tie-top, waistband and
' blouse patterns. Each routine computes points from measurements (udtMeas), settings (udtSetting)
' and style choices (udtStyle), then emits lines, arcs, markings, labels and seam allowances
' through the shared drawing helpers. Most front routines fix chest, waist and hip widths, place
' the neck, shoulder, armhole and side points, draw on layer 100, and then call their matching
' back routine inside the same Try block, so errors in the back reach the front's handler. Front
' and back share the module-level point and length fields, so back routines read values the front
' left behind (Depth, gdFShLth, ShoulderPt, the front armhole depth) and must run after it. Front
' X runs from centre front at 0 toward negative values, back X is measured from centre back at
' -gdBodyWidth, side-waist points sit on Y = 0, and hem lengths are set as negative values below
' it.
#Region " Imports "
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Math
Imports System.Reflection

#End Region

Module modShirtStyles
#Region " Shirt Variables "

    ''' <summary>
    ''' Front neck point copied from gdpFNeckPt by the dress shirt and blouse routines.
    ''' DressShirtYoke reads it again to shift the front yoke onto the back shoulder, so it must
    ''' still hold the front value when the yoke is drawn.
    ''' </summary>
    Dim NeckPt As Point2d

   
    ''' <summary>
    ''' Back neck point copied from gdpBNeckPt. DressShirtYoke uses it both to re-place BShoulderPt
    ''' and as the end of the back neck arc.
    ''' </summary>
    Dim BNeckPt As Point2d
    ''' <summary>
    ''' Passed to CalcUpperFrontDarts and DrawFrontArmhole as the lower armhole point.
    ''' WaistbandTopFront starts it equal to ArmscyeTop.
    ''' </summary>
    Dim ArmscyeBottom As Point2d
    ''' <summary>
    ''' The shoulder-line and dart helpers fill ShoulderRight and ShoulderLeft in the blouse
    ''' routines. The princess-seam routines reuse ShoulderLeft as the upper end of the princess
    ''' seam.
    ''' </summary>
    Dim ShoulderRight As Point2d
    Dim ShoulderLeft As Point2d

    ''' <summary>
    ''' Front side point at hem level. The dress shirt styles place it 2 above the fin length, so
    ''' the hem curves down toward centre front.
    ''' </summary>
    Dim FSideHem As Point2d

    ''' <summary>
    ''' Back counterpart of FSideHem, measured from centre back as -(gdBodyWidth - width).
    ''' </summary>
    Dim BSideHem As Point2d

    ''' <summary>
    ''' Waist ends of a princess seam, set half the dart width either side of the dart point's X.
    ''' For example, a dart point at X -4 with width 1 gives -3.5 and -4.5.
    ''' </summary>
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d

    'Tie Top Shirts
    Dim CfNeckPt As Point2d
    ''' <summary>
    ''' Front shoulder end, reused by several styles. DressShirtYoke compares it with BShoulderPt to
    ''' get the shift that moves the front yoke points onto the back shoulder.
    ''' </summary>
    Dim ShoulderPt As Point2d
    ''' <summary>
    ''' Back shoulder end. The dress shirt backs re-place it so its distance from BNeckPt equals
    ''' gdFShLth, which keeps the two shoulder seams the same length.
    ''' </summary>
    Dim BShoulderPt As Point2d


    ''' <summary>
    ''' Upper and lower dart points returned by GetFrontDartPoint and GetBackDartPoint. The princess
    ''' seams bend at the upper point.
    ''' </summary>
    Dim FUDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d

    'Casual Shirt
    Dim FWDart As Double
    ''' <summary>
    ''' Back waist dart width from GetBackDartWidth. The two back princess legs meet the waist
    ''' BWDart/2 either side of BUDartPoint.X.
    ''' </summary>
    Dim BWDart As Double
    ''' <summary>
    ''' Angle handed to DrawNecklineFront and CalcUpperFrontDarts. Styles without a side bust dart
    ''' reset it to 0. The twist tops compute it with CalcAngle at the bust dart point.
    ''' </summary>
    Dim SideDartAngle As Double
    ''' <summary>
    ''' Intermediate value of the Depth formula. Routines that declare a local CbWaist leave this
    ''' field alone, while the waistband and tie-blouse fronts write it here.
    ''' </summary>
    Dim CbWaist As Double
    ''' <summary>
    ''' Cup adjustment filled by BustCupAdjustment. Several routines add BustAdj * 2 to raise the
    ''' armhole depth or the front neck height.
    ''' </summary>
    Dim BustAdj As Double

    ''' <summary>
    ''' Neckline extensions from GetExtensions. They are passed to the centre-front and centre-back
    ''' helpers and, on the oversized front, to the closure line.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    ''' <summary>
    ''' Horizontal distance between the front and back shoulder points. DressShirtYoke uses it to
    ''' slide the front yoke points over to the back.
    ''' </summary>
    Dim FXOffset As Double

    ''' <summary>
    ''' Half-body chest widths per side. The front uses them as -FChest. The back uses them as
    ''' -(gdBodyWidth - BChest), so a back chest of 9 on a body width of 30 lands at X -21.
    ''' </summary>
    Dim FChest As Double
    Dim BChest As Double

    ''' <summary>
    ''' Reference height shared between a front and its back. Each style family uses its own
    ''' formula, and some back routines read it without recomputing it.
    ''' </summary>
    Dim Depth As Double
    Dim FWaist As Double
    Dim BWaist As Double


    ''' <summary>
    ''' Hip widths from GetHip or GetTShirtChest. Some styles also set them directly so the side
    ''' seam or skirt continues from a given point.
    ''' </summary>
    Dim FHip As Double
    Dim BHip As Double

    ''' <summary>
    ''' Side bust dart geometry filled by CalcSheathSideBustDart in the twist tops. SideTop and
    ''' SideBottom also set the dart angle.
    ''' </summary>
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d

    ''' <summary>
    ''' Point where the upper armhole arc meets the lower one. It sits halfway in height between the
    ''' shoulder and the arm depth, plus the chest-level setting: shoulder Y 14, arm depth Y 6 and
    ''' level 0.5 give Y 10.5.
    ''' </summary>
    Dim ArmscyeTop As Point2d
    ''' <summary>
    ''' Middle control point of the upper armhole arc, set 0.125 across and 0.75 below the shoulder,
    ''' so AddArcBP and LENGTHOFARC bend the curve through it.
    ''' </summary>
    Dim UarmMid As Point2d
    ''' <summary>
    ''' Middle control point of the lower armhole arc. It comes either from
    ''' GetFrontLowerArmholePoint or from a fixed 0.25 offset below ArmscyeTop.
    ''' </summary>
    Dim LArmMid As Point2d


    ''' <summary>
    ''' Where the back yoke seam meets the armhole. It is found along the upper back armhole arc at
    ''' BYokeDepth, and is never lower than ArmscyeTop.
    ''' </summary>
    Dim BYokeArmPt As Point2d
    ''' <summary>
    ''' Bottom of the back armhole, at the top of the back side seam.
    ''' </summary>
    Dim BArmDepth As Point2d

    ''' <summary>
    ''' Side-waist points on Y = 0. The back one is often re-placed so the back side seam matches
    ''' gdFSideseamLength.
    ''' </summary>
    Dim BSideWaist As Point2d
    Dim FSideWaist As Point2d

    ''' <summary>
    ''' Layer number and color used with GetLayer and handed on to the skirt drawing routines. They
    ''' are shared by every piece drawn in one run.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As System.Drawing.Color

    'Double Shirt
    Dim FYokeNeck As Point2d
    ''' <summary>
    ''' FYokeNeck and FYokeArm are where the front yoke seam meets the neckline and the armhole.
    ''' DressShirtYoke overwrites both with their rotated positions on the yoke piece.
    ''' </summary>
    Dim FYokeArm As Point2d

    ''' <summary>
    ''' Bottom of the front armhole, at the top of the front side seam.
    ''' </summary>
    Dim FArmDepth As modStructures.Point2d

    ''' <summary>
    ''' Rotation angle and distance used by DressShirtYoke to turn the front yoke points about
    ''' BShoulderPt.
    ''' </summary>
    Dim dAngle As Double
    Dim LegLength As Double

    ''' <summary>
    ''' Hem lengths and hem allowance. Some routines fill them from GetSkirtFinLength, and others
    ''' overwrite them directly, for example with -udtSetting.FinLength.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim HemAllowance As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    ''' <summary>
    ''' Scratch points reused for nearly every line, arc and label. Their values only matter between
    ''' an assignment and the drawing call that follows it.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d

#End Region

#Region "Casual Shirt"


    ''' <summary>
    ''' Draws the casual shirt front. Widths come from GetTShirtChest, plus GetWaist and GetHip when
    ''' WaistFit is 1. OversizedShirtNecklines sets the neck and shoulder. The routine then draws a
    ''' level shoulder, a straight 10-long armhole, a curved side to the waist and an optional
    ''' sheath skirt. It ends by calling CasualShirtBack, which reuses this routine's gdFShLth.
    ''' </summary>
    Friend Sub CasualShirtFront()
        Try


            'Casual Shirt - Front
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)

            ' Label height reference: Cf + 4.75 - DartPtVert. For example, Cf 15 and DartPtVert 3
            ' give 16.75, and the label sits 2 above it.
            Depth = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + 2


            SideDartAngle = 0

            ' WaistFit 1 pulls the side waist in to 0.75 inside the hip width. Any other value
            ' keeps the side at the chest width and sets FHip to -FChest.
            If udtStyle.WaistFit = 1 Then
                Call modDartCalculations.GetWaist(FWaist, BWaist)
                Call modDartCalculations.GetHip(FHip, BHip)
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = 0
            Else
                FSideWaist.X = -FChest
                FSideWaist.Y = 0
                FHip = -FChest
            End If


            ' Publishes the front widths for later pieces. gdFrontWaist is the side-waist X made
            ' positive.
            gdFrontChest = FChest
            gdFrontWaist = Abs(FSideWaist.X)
            gdFrontHip = FHip

            'Neckline and Shoulder
            Call modNecklines.OversizedShirtNecklines(FrontFinLength, BackFinLength, HemAllowance)

            Call GetLayer(iLayerNum, colLayerColor, 1)


            ' Pushes the shoulder point 5 further toward the side and levels it with the neck
            ' point, so the shoulder seam is horizontal. Its length goes to gdFShLth, which
            ' CasualShirtBack reuses so both shoulders match.
            gdpFShldPt.X = gdpFShldPt.X - 5
            gdpFShldPt.Y = gdpFNeckPt.Y
            Call modFunctionCalls.AddLineBP(gdpFNeckPt, gdpFShldPt)
            gdFShLth = modCalc.LINELENGTH(gdpFNeckPt, gdpFShldPt)

            ' The armhole is a straight 10-unit drop below the shoulder end. That length becomes
            ' gdFArmLength, and the lower end gets a filled rectangle marker.
            dpP0.X = gdpFShldPt.X
            dpP0.Y = gdpFShldPt.Y - 10

            Call modFunctionCalls.AddLineBP(gdpFShldPt, dpP0)
            gdFArmLength = modCalc.LINELENGTH(gdpFShldPt, dpP0)

            Call modMarkings.FilledRectangleMarking(dpP0)

            'Side front
            dpP0.X = gdpFShldPt.X
            ' The side runs from the armhole bottom to the side waist, with dpP1 at Y 0.25
            ' straight above the side waist bending the arc. When the armhole bottom already has
            ' the side-waist X, all three points share one X, so a straight line is drawn instead.
            dpP0.Y = gdpFShldPt.Y - 10
            dpP1.X = FSideWaist.X
            dpP1.Y = 0.25

            If dpP0.X = FSideWaist.X Then
                Call modFunctionCalls.AddLineBP(dpP0, FSideWaist)
            Else
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, FSideWaist)
            End If


            ' WaistFit 3 sets the skirt's hip width to the side-waist distance from centre front,
            ' so the skirt starts where the bodice side ends.
            If udtStyle.WaistFit = 3 Then
                FHip = Abs(FSideWaist.X)
            End If

            If udtStyle.NumFTorsoDarts > 0 Then
                Call modSheathWaistDarts.SheathFrontWaistDarts()
            End If

            ' Garment type 5 gets no skirt. Every other type attaches a sheath skirt at FSideWaist
            ' using FHip and the current layer.
            If giGarmentType <> 5 Then
                Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If


            'Label
            dpP0.X = -FChest / 2
            ' The label sits at half the chest width from centre front, 2 above Depth.
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)
            ' Seam allowances are added only when SeamAll is positive. Every piece in this module
            ' repeats the same check.
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            ' The back is drawn inside this Try, so an exception there is caught by this handler.
            Call CasualShirtBack()


        Catch myEx As Exception
            ' The handler passes the method name and exception to GeneralError and does not
            ' rethrow, so drawing stops at the failing step.
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the casual shirt back as a mirror of the front, measuring widths from the centre back
    ''' line at -gdBodyWidth. It recomputes its own widths and Depth, but needs gdFShLth from
    ''' CasualShirtFront to size the shoulder.
    ''' </summary>
    Friend Sub CasualShirtBack()

        Call GetLayer(iLayerNum, colLayerColor, 2)

        Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)


        Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)

        Depth = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + 2


        If udtStyle.WaistFit = 1 Then
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            ' With WaistFit 1 the side waist sits 0.75 inside the back hip. For example,
            ' gdBodyWidth 30 and BHip 9.5 give X -(30 - 8.75) = -21.25.
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0

        Else
            BSideWaist.X = -(gdBodyWidth - BChest)
            BSideWaist.Y = 0
            BHip = -BChest

        End If

        ' Publishes the back widths. Waist and hip both take BHip here.
        gdBackChest = BChest
        gdBackWaist = BHip
        gdBackHip = BHip

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        ' Levels the back shoulder with the back neck point, then re-places it along that line at
        ' gdFShLth from the neck, so it matches the front shoulder length.
        gdpBShldPt.Y = gdpBNeckPt.Y
        Call modCalc.Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        Call modFunctionCalls.AddLineBP(gdpBNeckPt, gdpBShldPt)

        ' The back armhole is also a straight 10-unit drop. It ends in a filled circle where the
        ' front used a filled rectangle.
        dpP1.X = gdpBShldPt.X
        dpP1.Y = gdpBShldPt.Y - 10
        Call modFunctionCalls.AddLineBP(gdpBShldPt, dpP1)
        gdBArmLength = modCalc.LINELENGTH(gdpBShldPt, dpP1)

        Call modMarkings.FilledCircleMarking(dpP1)

        'Side back
        dpP0.X = gdpBShldPt.X
        ' Same side-seam rule as the front: an arc through a point 0.25 above the side waist, or a
        ' straight line when the X values already agree.
        dpP0.Y = gdpBShldPt.Y - 10
        dpP1.X = BSideWaist.X
        dpP1.Y = 0.25

        If dpP0.X = BSideWaist.X Then
            Call modFunctionCalls.AddLineBP(dpP0, BSideWaist)
        Else
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, BSideWaist)
        End If

        ' As on the front, WaistFit 3 sets the skirt's hip width from the side-waist position.
        If udtStyle.WaistFit = 3 Then
            BHip = Abs(BSideWaist.X)
        End If

        If udtStyle.NumBTorsoDarts > 0 Then
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        If giGarmentType <> 5 Then
            Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If



        ' The back label sits 2 in from centre back at the Depth height.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        ' dpP0 is reused as the offset argument. Whatever GetSeparatePiecesBackOffset leaves in it
        ' is what SeparatePieces uses to move layer 104.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
    End Sub


#End Region

#Region "Caftans"

    ''' <summary>
    ''' Draws a caftan front as straight lines. It has a wide horizontal shoulder, a 10-long
    ''' vertical armhole, a diagonal side to 6 above the hem, a rounded corner and a straight hem
    ''' back to centre front. It ends by calling CaftanBack.
    ''' </summary>
    Friend Sub CaftanFront()

        Try
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            ' Chest width per side is a quarter of chest plus ease, plus 3. For example, (36 +
            ' 4)/4 + 3 = 13. Hip, waist and chest globals all take this value.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3
            FHip = FChest
            gdFrontChest = FChest
            gdFrontWaist = FChest
            gdFrontHip = FChest

            Dim Widthback As Double
            Dim Lengthback As Double

            Lengthback = 10

            SideDartAngle = 0
            ' Shoulder width is the chest width less 2.5 and the neck width. For example, 13 - 2.5
            ' - 2.5 = 8, measured from the neck point.
            Widthback = FChest - 2.5 - udtSetting.NeckWidth
            gdFArmLength = Lengthback
            ' The necklines helper must run first, because the shoulder is built from the neck
            ' point it leaves in gdpFNeckPt.
            Call modNecklines.OversizedShirtNecklines(FrontFinLength, BackFinLength, HemAllowance)
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            ' The shoulder is horizontal: its end is Widthback to the side of the neck point at
            ' the same height.
            gdpFShldPt.X = gdpFNeckPt.X - Widthback
            gdpFShldPt.Y = gdpFNeckPt.Y
            Call modFunctionCalls.AddLineBP(gdpFNeckPt, gdpFShldPt)

            ' The armhole is a 10-long vertical drop; its length was already stored as
            ' gdFArmLength above.
            dpP1.X = gdpFNeckPt.X - Widthback
            dpP1.Y = gdpFNeckPt.Y - Lengthback
            Call modFunctionCalls.AddLineBP(gdpFShldPt, dpP1)


            dpP0.X = gdpFNeckPt.X - Widthback
            ' Diagonal side from the armhole bottom out to the hip width, stopping 6 above the
            ' hem.
            dpP0.Y = gdpFNeckPt.Y - Lengthback
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength + 6
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            ' The corner turns from 6 above the hem to a point 6 in from the side on the hem, with
            ' dpP1 0.25 below the start bending it. With FHip 13 and hem -30, the arc runs from
            ' (-13, -24) to (-7, -30). A circle marker tags its start.
            dpP0.X = -FHip
            dpP0.Y = FrontFinLength + 6

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength + 5.75

            dpP2.X = -(FHip - 6)
            dpP2.Y = FrontFinLength
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
            Call modMarkings.CircleMarking(dpP0)

            ' The hem runs straight from the end of the corner arc to centre front.
            dpP0.X = -(FHip - 6)
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = FrontFinLength
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            'Neckline Notch

            dpP0.X = gdpFNeckPt.X - Widthback + 0.25
            ' Notch at the armhole bottom, pointing 0.25 toward centre front.
            dpP0.Y = gdpFNeckPt.Y - Lengthback
            dpP1.X = gdpFNeckPt.X - Widthback
            dpP1.Y = gdpFNeckPt.Y - Lengthback
            Call modMarkings.DrawNotch(dpP0, dpP1)

            'Label

            dpP0.X = -4
            ' The caftan routines do not compute Depth, so the label height is whatever Depth the
            ' module last held.
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            Call CaftanBack()

        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the caftan back as the front mirrored about the back layout: shoulder and notch
    ''' offsets are added instead of subtracted, and widths are measured from -gdBodyWidth.
    ''' </summary>
    Friend Sub CaftanBack()

        Call GetLayer(iLayerNum, colLayerColor, 2)

        'Front and Back

        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3
        ' The back uses the same formula as the front, so both sides are equally wide.
        BHip = BChest

        gdBackChest = BChest
        gdBackWaist = BChest
        gdBackHip = BChest


        Dim Widthback As Double
        Dim Lengthback As Double

        Lengthback = 10
        ' This routine does not call GetSkirtFinLength. Its hem is fixed at -FinLength, replacing
        ' whatever the front left in BackFinLength.
        BackFinLength = -udtSetting.FinLength
        Widthback = BChest - 2.5 - udtSetting.NeckWidth
        gdBArmLength = Lengthback

        ' The back shoulder extends Widthback to the right of the back neck point, mirroring the
        ' front.
        gdpBShldPt.X = gdpBNeckPt.X + Widthback
        gdpBShldPt.Y = gdpBNeckPt.Y
        Call modFunctionCalls.AddLineBP(gdpBNeckPt, gdpBShldPt)

        dpP1.X = gdpBNeckPt.X + Widthback
        dpP1.Y = gdpBNeckPt.Y - Lengthback
        Call modFunctionCalls.AddLineBP(gdpBShldPt, dpP1)


        ' Diagonal side from the back armhole bottom to the hip width, 6 above the back hem.
        dpP0.X = gdpBNeckPt.X + Widthback
        dpP0.Y = gdpBNeckPt.Y - Lengthback
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength + 6
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)


        ' Rounded corner, as on the front, but ending 6 toward centre back on the hem line.
        dpP0.X = -(gdBodyWidth - BHip)
        dpP0.Y = BackFinLength + 6

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength + 5.75

        dpP2.X = -(gdBodyWidth - (BHip - 6))
        dpP2.Y = BackFinLength
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
        Call modMarkings.CircleMarking(dpP0)


        ' The back hem runs from centre back to the end of the corner arc.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - (BHip - 6))
        dpP1.Y = BackFinLength
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        'Neckline Notch

        dpP0.X = gdpBNeckPt.X + Widthback - 0.25
        ' Back notch points 0.25 toward centre back, opposite the front one.
        dpP0.Y = gdpBNeckPt.Y - Lengthback
        dpP1.X = gdpBNeckPt.X + Widthback
        dpP1.Y = gdpBNeckPt.Y - Lengthback
        Call modMarkings.DrawNotch(dpP0, dpP1)

        'Label
        dpP0.X = -(gdBodyWidth - 2)
        ' Back label 2 in from centre back at Depth.
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
    End Sub
#End Region

#Region "Dress Shirts"
#Region "Princess Seams"


#Region "Shoulder Darts"
    ''' <summary>
    ''' Draws an oversized shirt front with a dropped, slanted side. A line from an extended
    ''' shoulder point to the hip-width hem sets the side. Its crossing with the waist line, raised
    ''' 5, becomes the armhole bottom. The hem is either straight or, for closure 11, angled. It
    ''' ends by calling OversizedShirtBack, which needs gdFShLth and gdpFShldPt from here.
    ''' </summary>
    Friend Sub OversizedShirtFront()
        Try
            'Front and Back

            Call modNecklineCalculations.GetExtensions(FExtension, BExtension)
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            ' Hip width is a quarter of hip plus ease. For example, (40 + 4)/4 = 11. The hem
            ' allowance is forced to the general seam setting.
            FHip = (udtMeas.HipCir + udtSetting.ChestEase) / 4
            HemAllowance = udtSetting.SeamAll

            ' The side hem corner sits at the hip width on the front hem line.
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            gdFrontHip = FHip

            'Front Chest and Back Chest are not equal for Dolman.
            Call modNecklines.OversizedShirtNecklines(FrontFinLength, BackFinLength, HemAllowance)


            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' Extends the shoulder 6 beyond the neckline helper's shoulder point along the
            ' neck–shoulder line, then raises it 2. This point only steers the side line. The
            ' drawn shoulder ends 0.5 further out at P0.
            Call modCalc.Locate(gdpFShldPt, gdpFNeckPt, -6, ShoulderPt)
            ShoulderPt.Y = ShoulderPt.Y + 2

            Call modCalc.Locate(ShoulderPt, gdpFNeckPt, -0.5, P0)
            Call modFunctionCalls.AddLineBP(gdpFNeckPt, P0)
            gdFShLth = modCalc.LINELENGTH(gdpFNeckPt, P0)

            ' The waist line from X 0 to X -20 is crossed with the line from ShoulderPt to the
            ' side hem. The crossing point is then moved 5 along that line away from the hem,
            ' giving the armhole bottom.
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = -20
            dpP1.Y = 0
            Call modCalc.FindInt(dpP0, dpP1, ShoulderPt, FSideHem, FSideWaist)

            Call modCalc.Locate(FSideWaist, FSideHem, -5, FSideWaist)
            Call modFunctionCalls.AddLineBP(FSideWaist, FSideHem)

            ' The chest width is read back from where the slanted side ended up, not from a
            ' measurement. The waist copies it.
            gdFrontChest = Abs(FSideWaist.X)
            gdFrontWaist = gdFrontChest

            ' The armhole is the straight line from the shoulder end P0 to the raised side point,
            ' and its length becomes gdFArmLength.
            Call modFunctionCalls.AddLineBP(P0, FSideWaist)
            gdFArmLength = modCalc.LINELENGTH(P0, FSideWaist)

            ' Closure 11 draws a slanted edge from the extension at the waist to a hem point
            ' DartPtHorz in from centre front and FrontHemDepth lower, and joins the side hem to
            ' it. Other closures draw a straight hem to centre front.
            Select Case udtStyle.UClosure

                Case 11
                    ' Colt (Use Sleeves)
                    dpP0.X = FExtension
                    dpP0.Y = 0
                    dpP1.X = -udtSetting.DartPtHorz
                    dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    Call modFunctionCalls.AddLineBP(FSideHem, dpP1)
                Case Else
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength
                    Call modFunctionCalls.AddLineBP(FSideHem, dpP1)
            End Select

            ' Filled rectangle at the armhole bottom, the matching point the back marks the same
            ' way.
            Call modMarkings.FilledRectangleMarking(FSideWaist)

            'Label

            dpP0.X = -4
            ' Front label 4 in from centre front at Depth.
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            Call OversizedShirtBack()
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the oversized shirt back with the same slanted-side method as the front. It relies on
    ''' the front's gdFShLth and gdpFShldPt, so it must run after OversizedShirtFront.
    ''' </summary>
    Friend Sub OversizedShirtBack()

        ' The back hip uses the same formula as the front. The back hem is fixed at -FinLength,
        ' and the allowance at SeamAll.
        BHip = (udtMeas.HipCir + udtSetting.ChestEase) / 4
        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength


        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' The guide point is gdFShLth from the back neck toward the back shoulder, at the height
        ' of the front helper's shoulder point. The drawn shoulder ends at P0, again gdFShLth from
        ' the neck along that direction.
        Call modCalc.Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
        ShoulderPt.Y = gdpFShldPt.Y

        Call modCalc.Locate(gdpBNeckPt, ShoulderPt, gdFShLth, P0)
        Call modFunctionCalls.AddLineBP(gdpBNeckPt, P0)

        ' Crosses the waist line (from centre back to X 0) with the line from the guide point to
        ' the back side hem, then raises the result 5 along that line, as on the front.
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call modCalc.FindInt(dpP0, dpP1, ShoulderPt, BSideHem, BSideWaist)

        Call modCalc.Locate(BSideWaist, BSideHem, -5, BSideWaist)

        ' The back chest and waist copy the front chest, so both pieces report equal widths. The
        ' hip keeps the back's own value.
        gdBackChest = gdFrontChest
        gdBackWaist = gdBackChest
        gdBackHip = BHip

        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)


        Call modFunctionCalls.AddLineBP(P0, BSideWaist)
        gdBArmLength = modCalc.LINELENGTH(P0, BSideWaist)

        ' The back hem runs from centre back to the side hem corner.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        Call modFunctionCalls.AddLineBP(dpP0, BSideHem)


        Call modMarkings.FilledRectangleMarking(BSideWaist)

        ' The kick pleat is added only when the style asks for a back kick pleat.
        If udtStyle.BKickPleat = True Then
            Call modMarkings.DrawBackKickPleat(BackFinLength)
        End If

        'Label
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
    End Sub
#End Region
    ''' <summary>
    ''' Draws a dress shirt front with a yoke seam. Only the part of the armhole below the yoke is
    ''' drawn, but the full armhole length is recorded. The side runs straight (WaistFit 3) or
    ''' through the side waist, and the hem curves up 2 toward the side. It ends by calling
    ''' DressShirtBack, which reuses Depth, gdFShLth, ShoulderPt and the yoke points.
    ''' </summary>
    Friend Sub DressShirtFront()
        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)

            'Bodice demarcations

            Select Case udtStyle.WaistFit
                ' WaistFit 3 takes straight T-shirt widths. Other fits take separate chest, waist
                ' and hip widths before the side waist is placed.
                Case 3
                    Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)
                Case Else
                    Call modDartCalculations.GetChest(FChest, BChest)
                    Call modDartCalculations.GetWaist(FWaist, BWaist)
                    Call modDartCalculations.GetHip(FHip, BHip)

            End Select

            Call modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Dim FExtension As Double

            Call modNecklineCalculations.GetExtensions(FExtension, BExtension)


            ' The neckline and neck/shoulder points must be computed before ShoulderPt, NeckPt and
            ' the yoke points are read from gdpFNeckPt and gdpFShldPt.
            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(0)

            ' Depth here is Cf - Cb/3 - 1. For example, Cf 15 and Cb 16 give 8.67. The arm depth
            ' sits Armdrop below it.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1


            FArmDepth.X = -FChest

            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' The front hem is fixed at -FinLength. The side hem point is 2 higher, so the hem
            ' curves down toward centre front.
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength + 2
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Moves the shoulder end along the neck–shoulder line by ShoulderLength, then stores
            ' the resulting shoulder length in gdFShLth for the back and the yoke.
            Call modCalc.Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = modCalc.LINELENGTH(gdpFNeckPt, ShoulderPt)

            ' The upper armhole control point sits 0.125 across and 0.75 below the shoulder end.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75


            ' The armhole top sits 0.25 inside the shoulder end less the front chest-width
            ' setting, at half height between shoulder and arm depth plus FChestLevel.
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            Call modArmholeCalculations.GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)


            'Yoke Points
            dpP1.X = gdpFNeckPt.X + 0.25
            ' dpP1 and dpP2 rebuild the neckline arc near the neck point. LocatePtArc places
            ' FYokeNeck 1 along that arc from gdpFNeckPt, and the yoke neckline helper draws the
            ' part below it.
            dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1.75

            dpP2.X = gdpFNeckPt.X + 0.6875
            dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.8125
            Call modFunctionCalls.LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1, FYokeNeck)
            Call modNecklineShapesFront.DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength)


            ' FYokeArm sits 1 along the upper armhole arc from the shoulder. The front then draws
            ' only from FYokeArm down, because the yoke piece carries the part above.
            Call modFunctionCalls.LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)

            Call modFunctionCalls.AddLineBP(FYokeArm, ArmscyeTop)
            Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' Armhole lengths use the full arc from the shoulder, including the part moved to the
            ' yoke, so gdFArmLength reflects the whole armhole.
            gdFArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmBot = modCalc.LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            ' The yoke seam joins the two yoke points, closing the top of the front piece.
            Call modFunctionCalls.AddLineBP(FYokeNeck, FYokeArm)

            Call modMarkings.FilledRectangleMarking(ArmscyeTop)

            ' WaistFit 3 draws one straight line from the arm depth to the side hem. Other fits go
            ' to the side waist, then curve to the hem through a point 0.25 above the hem corner.
            Select Case udtStyle.WaistFit
                Case 3
                    'Shift straight waists


                    Call modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                Case Else
                    Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y + 0.25

                    Call modFunctionCalls.AddArcBP(FSideWaist, dpP0, FSideHem)

            End Select


            ' A flat hem runs from centre front out a third of the chest width. Then the hem
            ' curves up. For example, FChest 10 and hem -10 give a flat run to X -3.33, and the
            ' side end at (-9.5, -8).
            dpP0.X = 0
            dpP0.Y = FrontFinLength

            dpP1.X = -(FChest / 3)
            dpP1.Y = FrontFinLength
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            ' P0 is the midpoint between the end of the flat hem and a point 0.5 inside the chest
            ' width, 2 up. With the numbers above, that is (-6.42, -9). The two arcs through it
            ' form the curved tail.
            dpP0.X = -(FChest / 3)
            dpP0.Y = FrontFinLength
            dpP1.X = -(FChest - 0.5)
            dpP1.Y = FrontFinLength + 2
            Call modCalc.LocateMid(dpP0, dpP1, P0)

            dpP1.X = -(FChest / 3 + 0.25)
            dpP1.Y = FrontFinLength
            dpP2.X = -(FChest / 3)
            dpP2.Y = FrontFinLength
            ' First arc, from P0 back to the flat hem end, bending through a point 0.25 beyond it
            ' so the curve meets the flat hem smoothly.
            Call modFunctionCalls.AddArcBP(P0, dpP1, dpP2)

            dpP1.X = FSideHem.X + 0.25
            dpP1.Y = FSideHem.Y
            ' Second arc, from P0 up to the side hem corner, bending through a point 0.25 inside
            ' that corner.
            Call modFunctionCalls.AddArcBP(P0, dpP1, FSideHem)



            ' Waist darts are drawn only when the style has front torso darts.
            If udtStyle.NumFTorsoDarts > 0 Then 'There are Waist darts.
                Call modSheathWaistDarts.SheathFrontWaistDarts()
            End If

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            'Label
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)


            ' The back is drawn inside this Try, so exceptions there go to this handler.
            Call DressShirtBack()

        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the dress shirt back below a horizontal yoke line and then calls DressShirtYoke. It
    ''' needs Depth and gdFShLth from DressShirtFront, and DressShirtYoke also reads ShoulderPt,
    ''' NeckPt, FYokeNeck and FYokeArm, so the front must run first.
    ''' </summary>
    Friend Sub DressShirtBack()


        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        'Bodice demarcations

        Select Case udtStyle.WaistFit
            Case 3
                Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)
            Case Else
                Call modDartCalculations.GetChest(FChest, BChest)
                Call modDartCalculations.GetWaist(FWaist, BWaist)
                Call modDartCalculations.GetHip(FHip, BHip)

        End Select


        ' The back side waist comes from GetBackSideWaist, using the widths chosen for the current
        ' WaistFit.
        Call modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BackFinLength = -udtSetting.FinLength


        ' The back arm depth sits at the back chest width from centre back, at the same Depth -
        ' Armdrop height as the front.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' As on the front, the back side hem sits 2 above the back hem line.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength + 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder is placed gdFShLth from the back neck. When ShoulderLength is positive
        ' it is raised by half that value. For example, ShoulderLength 1 raises it 0.5.
        Call modCalc.Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        If udtSetting.ShoulderLength > 0 Then
            BShoulderPt.Y = BShoulderPt.Y + udtSetting.ShoulderLength / 2
        End If

        ' The back armhole control point mirrors the front: 0.125 toward centre back and 0.75 down
        ' from the shoulder.
        UarmMid.X = BShoulderPt.X - 0.125
        UarmMid.Y = BShoulderPt.Y - 0.75

        ' The back armhole top is 0.25 in from the control point plus the back chest-width
        ' setting, at half height between shoulder and arm depth plus BChestLevel.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' The yoke meets the armhole BYokeDepth along the upper arc. If that point falls below
        ' ArmscyeTop, it is lifted to ArmscyeTop's height, so the yoke line never drops below the
        ' armhole top.
        Call modFunctionCalls.LocatePtArc(BShoulderPt, UarmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)
        If BYokeArmPt.Y < ArmscyeTop.Y Then BYokeArmPt.Y = ArmscyeTop.Y


        ' The centre back is drawn from the yoke height down to 2 below the back hem. The back's
        ' side hem sits 2 above it, so the hem dips 4 from side to centre.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        Call modNecklineClosuresBack.DrawAlternateCenterBack(dpP1, dpP0.Y, udtSetting.SeamAll, 0, 104, colUBack)

        ' The layer is requested again after the centre-back helper, which was given its own layer
        ' number and color (104, colUBack).
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        'Yoke Lines
        dpP1.X = -gdBodyWidth
        ' The yoke line runs horizontally from the armhole to centre back at the yoke height.
        dpP1.Y = BYokeArmPt.Y
        Call modFunctionCalls.AddLineBP(BYokeArmPt, dpP1)

        ' The short straight piece from the armhole top up to the yoke point is drawn only when
        ' the gap is more than 0.125, so no near-zero segment is added.
        If BYokeArmPt.Y > ArmscyeTop.Y + 0.125 Then
            Call modFunctionCalls.AddLineBP(ArmscyeTop, BYokeArmPt)
        End If

        ' The lower back armhole arcs from ArmscyeTop to the arm depth, through a point 0.25 below
        ' ArmscyeTop.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        Call modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, BArmDepth)


        ' As on the front, the top length covers the full upper arc from the shoulder, including
        ' the part that goes to the yoke.
        gdBArmTop = modCalc.LENGTHOFARC(BShoulderPt, UarmMid, ArmscyeTop)
        gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        Call modMarkings.FilledCircleMarking(ArmscyeTop)


        ' Same side-seam choice as the front: straight for WaistFit 3, otherwise through the side
        ' waist with a curve to the hem.
        Select Case udtStyle.WaistFit
            Case 3
                'Shift straight waists

                Call modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
            Case Else
                Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 0.25

                Call modFunctionCalls.AddArcBP(BSideWaist, dpP0, BSideHem)
        End Select

        'Center back Lower Bodice

        dpP0.X = -gdBodyWidth
        ' The flat back hem runs from centre back out a third of the back chest, at 2 below the
        ' back hem line.
        dpP0.Y = BackFinLength - 2
        dpP1.X = -(gdBodyWidth - BChest / 3)
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' P0 is the midpoint between a point 0.25 outside the arm depth at the side hem height and
        ' the end of the flat hem. The two arcs through it form the back tail.
        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BackFinLength + 2
        dpP1.X = -(gdBodyWidth - BChest / 3)
        dpP1.Y = BackFinLength - 2
        Call modCalc.LocateMid(dpP0, dpP1, P0)

        dpP1.X = BSideHem.X - 0.5
        dpP1.Y = BSideHem.Y
        ' The arc from the side hem corner to P0 bends through a point 0.5 outside the corner.
        Call modFunctionCalls.AddArcBP(BSideHem, dpP1, P0)

        dpP0.X = -(gdBodyWidth - BChest / 3)
        dpP0.Y = BackFinLength - 2
        dpP1.X = -(gdBodyWidth - (BChest / 3 + 0.25))
        dpP1.Y = BackFinLength - 2
        ' The arc from the flat hem end to P0 bends through a point 0.25 further from centre back.
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, P0)


        If udtStyle.NumBTorsoDarts > 0 Then
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If
        'Label
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        ' Records the back piece's X offset, as left in dpP0 after separation, for later use.
        gdBackXOffset = dpP0.X

        ' The clamped yoke point is passed on so the yoke's lower edge lines up with the back's
        ' yoke line.
        Call DressShirtYoke(BYokeArmPt)
    End Sub

    ''' <summary>
    ''' Builds the shirt yoke on layer 132. The back yoke is drawn above the yoke line. The front
    ''' yoke strip, between FYokeNeck, FYokeArm and the front shoulder, is shifted so its shoulder
    ''' meets the back shoulder, then turned about BShoulderPt, so the two join as one piece. The
    ''' yoke neck length is totalled into gdBNeckLength.
    ''' </summary>
    Friend Sub DressShirtYoke(ByVal BYokeArmPt As Point2d)


        Dim FShldPt As Point2d
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)

        'Yoke Back Pattern
        Call modCalc.Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        ' BShoulderPt has just been re-placed so its distance from BNeckPt is exactly gdFShLth
        ' again after any raise in the back routine. Markings are drawn along that back shoulder.
        Call modMarkings.DrawMarkings(BNeckPt, BShoulderPt)
        'This is the indent for the Shirt Yoke
        FXOffset = Abs(ShoulderPt.X - BShoulderPt.X)

        ' FShldPt is used here as the centre back neck point. The centre back edge of the yoke
        ' runs from it down to the yoke line, on layer 132 with the back extension.
        FShldPt.X = -gdBodyWidth
        FShldPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        Call modNecklineClosuresBack.DrawAlternateCenterBack(FShldPt, BYokeArmPt.Y, HemAllowance, BExtension, 132, colYBack)
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 10)

        ' The bottom edge of the yoke repeats the back's yoke line, from the armhole point to
        ' centre back.
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        Call modFunctionCalls.AddLineBP(BYokeArmPt, dpP1)


        ' Shifts the front neck point by FXOffset across and by the shoulder height difference
        ' down. When the back shoulder lies left of the front one, the front shoulder itself would
        ' land exactly on BShoulderPt.
        dpP2.X = NeckPt.X - FXOffset
        dpP2.Y = NeckPt.Y - (ShoulderPt.Y - BShoulderPt.Y)


        ' dAngle is the angle at BShoulderPt between the back neck point and the shifted front
        ' neck point. The front yoke points are turned using PI - dAngle.
        dAngle = modCalc.CalcAngle(BShoulderPt, BNeckPt, dpP2)

        ' FYokeNeck is shifted the same way, then re-placed at the same distance (LegLength) from
        ' BShoulderPt using the angle PI - dAngle. After this step it holds its yoke position.
        dpP1.X = FYokeNeck.X - FXOffset
        dpP1.Y = FYokeNeck.Y - (ShoulderPt.Y - BShoulderPt.Y)
        LegLength = modCalc.LINELENGTH(BShoulderPt, dpP1)
        Call modCalc.LinePt(BShoulderPt, dpP1, LegLength, PI - dAngle, FYokeNeck)

        ' The back neck arc runs from centre back, through a point 0.5 toward the side, to
        ' BNeckPt. Its length starts gdBNeckLength.
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = udtMeas.Cb - udtSetting.BNeckDepth
        dpP2.X = -gdBodyWidth
        dpP2.Y = udtMeas.Cb - udtSetting.BNeckDepth

        Call modFunctionCalls.AddArcBP(dpP2, dpP1, BNeckPt)

        gdBNeckLength = modCalc.LENGTHOFARC(dpP2, dpP1, BNeckPt)

        ' The straight front part of the yoke neckline adds its length, so gdBNeckLength covers
        ' the whole yoke neck edge.
        Call modFunctionCalls.AddLineBP(BNeckPt, FYokeNeck)
        gdBNeckLength = gdBNeckLength + modCalc.LINELENGTH(BNeckPt, FYokeNeck)

        ' FYokeArm gets the same shift and turn as FYokeNeck, keeping the front yoke's shape.
        dpP1.X = FYokeArm.X - FXOffset
        dpP1.Y = FYokeArm.Y - (ShoulderPt.Y - BShoulderPt.Y)
        LegLength = modCalc.LINELENGTH(BShoulderPt, dpP1)
        Call modCalc.LinePt(BShoulderPt, dpP1, LegLength, PI - dAngle, FYokeArm)

        dpP0.X = FYokeArm.X - 0.05
        dpP0.Y = FYokeArm.Y - 0.25


        ' The line from the turned front armhole point to BShoulderPt, followed by the upper back
        ' armhole arc down to the yoke point, form the yoke's armhole edge.
        Call modFunctionCalls.AddLineBP(FYokeArm, BShoulderPt)

        UarmMid.X = BShoulderPt.X - 0.125
        UarmMid.Y = BShoulderPt.Y - 0.75

        Call modFunctionCalls.AddArcBP(BShoulderPt, UarmMid, BYokeArmPt)


        ' The turned front yoke seam closes the yoke outline.
        Call modFunctionCalls.AddLineBP(FYokeNeck, FYokeArm)


        'Label
        dpP0.X = -(gdBodyWidth - 3)
        ' The yoke label sits 3 in from centre back, 1 below the Cb height.
        dpP0.Y = udtMeas.Cb - 1
        gsPieceName = "Yoke"
        Call modText.DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then Call AddSeams(132, colYBack, True)

        ' The Y of the yoke's separation offset is forced to 5, whatever the offset routine
        ' returned.
        Call GetSeparatePiecesBackOffset(dpP0)
        dpP0.Y = 5
        Call SeparatePieces(132, dpP0)


    End Sub

    ''' <summary>
    ''' Draws a dress shirt front split by a princess seam that starts halfway along the yoke seam.
    ''' The seam runs through the upper dart point to two waist legs FWDart apart, then straight to
    ''' the hem. The centre panel goes on layer 100 and the side panel on layer 7, and only the side
    ''' front (102) is separated. No back routine is called here.
    ''' </summary>
    Friend Sub DressShirtShoulderPrincessFront()
        Try
            Dim FExtension As Double

            Call GetLayer(iLayerNum, colLayerColor, 1)


            Select Case udtStyle.WaistFit
                Case 3
                    Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)
                Case Else
                    Call modDartCalculations.GetChest(FChest, BChest)
                    Call modDartCalculations.GetWaist(FWaist, BWaist)
                    Call modDartCalculations.GetHip(FHip, BHip)

            End Select

            ' Gets the front dart width and dart points before the side waist, because the seam
            ' legs are placed from FUDartPoint and FWDart.
            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)



            Call modNecklineCalculations.GetExtensions(FExtension, BExtension)

            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(0)

            ' Same Depth formula as the plain dress shirt: Cf - Cb/3 - 1.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            ' The side hem sits straight below the arm depth, 2 above the hem line.
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength + 2

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' As in the plain dress shirt, the shoulder is moved by ShoulderLength and its length
            ' is stored for the back and the yoke.
            Call modCalc.Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = modCalc.LINELENGTH(gdpFNeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            Call modArmholeCalculations.GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)


            ' The princess seam meets the waist half the dart width either side of the dart point.
            ' For example, dart X -4 and FWDart 1.5 give -3.25 and -4.75.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0


            'Yoke Points
            dpP1.X = gdpFNeckPt.X + 0.25
            ' The yoke neck point is found 1 along the rebuilt neckline arc, exactly as in
            ' DressShirtFront.
            dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1.75

            dpP2.X = gdpFNeckPt.X + 0.6875
            dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.8125

            'This is the length of the line from the neckline to the Shoulder
            Call modFunctionCalls.LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1, FYokeNeck)

            Call modNecklineShapesFront.DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength)

            ' The yoke armhole point sits 1 along the upper armhole arc from the shoulder.
            Call modFunctionCalls.LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)

            'This is the horizontal shift but I really want a 60 degree angle in the center front Yoke
            UarmMid.X = FYokeArm.X + 0.05
            UarmMid.Y = FYokeArm.Y - 0.25

            ' The princess seam starts at the midpoint of the yoke seam. The centre panel's yoke
            ' edge runs only from FYokeNeck to that midpoint.
            Call modCalc.LocateMid(FYokeNeck, FYokeArm, ShoulderLeft)
            Call modFunctionCalls.AddLineBP(FYokeNeck, ShoulderLeft)

            ' The centre panel's princess edge runs from the yoke midpoint down to the dart point,
            ' then to the waist leg nearer centre front.
            Call modFunctionCalls.AddLineBP(ShoulderLeft, FUDartPoint)
            Call modFunctionCalls.AddLineBP(FUDartPoint, WaistRightDart)

            ' The waist notch points 0.25 toward centre front.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            Call modMarkings.DrawNotch(WaistRightDart, dpP1)
            ' Filled markers 2 along each leg from the dart point give matching points for sewing
            ' the panels together.
            Call modCalc.Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Call modCalc.Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call modMarkings.FilledRectangleMarking(P0)
            Call modMarkings.FilledRectangleMarking(P1)

            ' Below the waist, the edge runs from the waist leg to 1 above the hem directly under
            ' the dart point, then straight down to the hem.
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength + 1
            Call modFunctionCalls.AddLineBP(WaistRightDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            ' The centre panel's hem is flat from centre front to below the dart point.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength


            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            'Front Right top
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
            ' The side front goes on layer 7. Its top is the other half of the yoke seam, then the
            ' armhole below the yoke.
            Call modFunctionCalls.AddLineBP(ShoulderLeft, FYokeArm)
            Call modFunctionCalls.AddLineBP(FYokeArm, ArmscyeTop)
            Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' UarmMid is restored to its shoulder-based position before measuring, so the armhole
            ' length uses the original upper arc.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            gdFArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmBot = modCalc.LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            Call modMarkings.FilledRectangleMarking(ArmscyeTop)


            ' The side-seam choice is the same as in the plain dress shirt.
            Select Case udtStyle.WaistFit
                Case 3
                    'Shift straight waists
                    Call modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                Case Else
                    Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y + 0.25

                    Call modFunctionCalls.AddArcBP(FSideWaist, dpP0, FSideHem)

            End Select


            'Front Left Top
            Call modFunctionCalls.AddLineBP(ShoulderLeft, FUDartPoint)
            ' The side panel repeats the princess seam down to the dart point but turns to the
            ' other waist leg. Together, the two legs take out FWDart at the waist.
            Call modFunctionCalls.AddLineBP(FUDartPoint, WaistLeftDart)

            Call modCalc.Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Call modCalc.Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call modMarkings.FilledRectangleMarking(P0)
            Call modMarkings.FilledRectangleMarking(P1)

            ' The side panel's notch points 0.25 away from centre front, mirroring the centre
            ' panel's.
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            Call modMarkings.DrawNotch(WaistLeftDart, dpP1)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength + 1
            Call modFunctionCalls.AddLineBP(WaistLeftDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            'Center front
            dpP0.X = FUDartPoint.X
            ' The side panel's hem curves from below the dart point to the side hem through P0.
            ' For example, dart X -4, FChest 10 and hem -10 give P0 at the midpoint of (-4, -10)
            ' and (-9.5, -8), which is (-6.75, -9).
            dpP0.Y = FrontFinLength
            dpP1.X = -(FChest - 0.5)
            dpP1.Y = FrontFinLength + 2
            Call modCalc.LocateMid(dpP0, dpP1, P0)

            dpP1.X = FUDartPoint.X - 0.25
            dpP1.Y = FrontFinLength
            dpP2.X = FUDartPoint.X

            dpP2.Y = FrontFinLength
            Call modFunctionCalls.AddArcBP(P0, dpP1, dpP2)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FSideHem.Y
            Call modFunctionCalls.AddArcBP(P0, dpP1, FSideHem)




            'Grain line
            dpP0.X = FArmDepth.X + 3
            ' The grain line runs vertically 3 inside the arm depth, from the arm depth height to
            ' 3 above the hem.
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call modMarkings.DrawGrainline(dpP0, dpP1)


            If udtStyle.NumFTorsoDarts > 0 Then
                Call modSheathWaistDarts.SheathFrontWaistDarts()
            End If
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            ' The side front label sits 4 inside the arm depth and 1 below it.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call modText.DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

            ' Only layer 102 is moved apart. The centre front panel stays where it was drawn.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back with a princess seam that drops from the yoke line straight down to the upper
    ''' back dart point, splitting it into a back (104) and a side back (layer 8, then 105). It
    ''' reads Depth and gdFShLth without computing them, so a front routine must run first. It ends
    ''' by drawing the yoke.
    ''' </summary>
    Friend Sub DressShirtShoulderPrincessBack()

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.WaistFit
            Case 3
                Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)
            Case Else
                Call modDartCalculations.GetChest(FChest, BChest)

                Call modDartCalculations.GetWaist(FWaist, BWaist)
                Call modDartCalculations.GetHip(FHip, BHip)

        End Select
        ' Gets the back dart width and dart point before the waist legs are placed.
        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)
        Call modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)


        BackFinLength = -udtSetting.FinLength
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' Replaces the side waist from GetBackSideWaist with one at the back waist width on Y = 0.
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        ' The back side hem sits straight below the back arm depth, 2 above the back hem.
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength + 2

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        ' As in DressShirtBack, the back shoulder is placed gdFShLth from the neck and raised by
        ' half of any positive ShoulderLength.
        Call modCalc.Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        If udtSetting.ShoulderLength > 0 Then BShoulderPt.Y = BShoulderPt.Y + udtSetting.ShoulderLength / 2

        UarmMid.X = BShoulderPt.X - 0.125
        UarmMid.Y = BShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' The yoke meets the armhole BYokeDepth along the upper arc, and is never below
        ' ArmscyeTop's height.
        Call modFunctionCalls.LocatePtArc(BShoulderPt, UarmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)
        If BYokeArmPt.Y < ArmscyeTop.Y Then BYokeArmPt.Y = ArmscyeTop.Y

        ' Back waist legs sit BWDart/2 either side of the back dart point.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0


        ' The centre back line runs from the yoke height to 2 below the back hem.
        dpP0.X = -(gdBodyWidth) 'Shift Center back Hem

        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        Call modNecklineClosuresBack.DrawAlternateCenterBack(dpP1, dpP0.Y, udtSetting.SeamAll, 0, 104, colUBack)

        ' The back princess seam starts on the yoke line directly above the dart point. The centre
        ' back panel's yoke edge runs from centre back to that spot.
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        ShoulderLeft.X = BUDartPoint.X
        ShoulderLeft.Y = BYokeArmPt.Y
        Call modFunctionCalls.AddLineBP(dpP1, ShoulderLeft)
        Call modFunctionCalls.AddLineBP(ShoulderLeft, BUDartPoint)
        Call modFunctionCalls.AddLineBP(BUDartPoint, WaistLeftDart)
        Call modMarkings.FilledCircleMarking(BUDartPoint)

        ' The back notch at the left waist leg points 0.25 toward centre back.
        dpP1.X = WaistLeftDart.X - 0.25
        dpP1.Y = WaistLeftDart.Y
        Call modMarkings.DrawNotch(WaistLeftDart, dpP1)

        ' Below the waist, the leg goes to the hem line under the dart point, then drops 2 to the
        ' centre back hem level.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength

        Call modFunctionCalls.AddLineBP(WaistLeftDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Flat centre back hem, 2 below the back hem line, from centre back to under the dart
        ' point.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)


        ' The side back is drawn on layer 8.
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 8)


        'Top Back
        Call modFunctionCalls.AddLineBP(ShoulderLeft, BYokeArmPt)

        ' The short armhole segment up to the yoke point is drawn only when the gap is more than
        ' 0.125.
        If BYokeArmPt.Y > ArmscyeTop.Y + 0.125 Then
            Call modFunctionCalls.AddLineBP(ArmscyeTop, BYokeArmPt)
        End If

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        Call modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, BArmDepth)


        ' Lengths are taken over the full upper arc from the shoulder, so gdBArmLength includes
        ' the yoke part.
        gdBArmTop = modCalc.LENGTHOFARC(BShoulderPt, UarmMid, ArmscyeTop)
        gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        Call modMarkings.FilledCircleMarking(ArmscyeTop)

        Select Case udtStyle.WaistFit
            Case 3
                'Shift straight waists
                Call modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
            Case Else
                Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 0.25
                Call modFunctionCalls.AddArcBP(BSideWaist, dpP0, BSideHem)

        End Select

        ' The side back repeats the princess seam down to the dart point, then turns to the right
        ' waist leg.
        Call modFunctionCalls.AddLineBP(ShoulderLeft, BUDartPoint)
        Call modFunctionCalls.AddLineBP(BUDartPoint, WaistRightDart)

        Call modMarkings.FilledCircleMarking(BUDartPoint)

        dpP1.X = WaistRightDart.X - 0.25
        dpP1.Y = WaistRightDart.Y
        Call modMarkings.DrawNotch(WaistRightDart, dpP1)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength

        Call modFunctionCalls.AddLineBP(WaistRightDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' P0 is the midpoint between a point 0.25 outside the arm depth at the side hem height and
        ' the hem point under the dart. The two arcs through it shape the side back hem.
        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BackFinLength + 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2
        Call modCalc.LocateMid(dpP0, dpP1, P0)


        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = BackFinLength + 2
        dpP1.X = -(gdBodyWidth - BChest + 0.5)
        dpP1.Y = BackFinLength + 2
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X + 0.25
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, P0)


        'Grain line
        dpP0.X = BArmDepth.X - 3
        ' The back grain line runs 3 inside the arm depth, from its height to 3 above the back
        ' hem.
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call modMarkings.DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        ' The side back label sits 2 across and 1 up from the dart point.
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call modText.DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        ' The side back is separated first and its offset stored. The back is then moved 3 further
        ' left than the side back, and its offset stored, before the yoke is drawn.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3

        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        Call DressShirtYoke(BYokeArmPt)

    End Sub

#End Region

#Region "Armscye Princess Seam"
    ''' <summary>
    ''' Draws a dress shirt front like the shoulder-princess version, but the princess seam starts
    ''' at the armhole top instead of mid-yoke. The front yoke edge is the full yoke seam plus the
    ''' armhole section down to ArmscyeTop. No back routine is called here.
    ''' </summary>
    Friend Sub DressShirtArmscyePrincessFront()
        Try
            Dim FExtension As Double

            Call GetLayer(iLayerNum, colLayerColor, 1)

            Select Case udtStyle.WaistFit
                Case 3
                    Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)
                Case Else
                    Call modDartCalculations.GetChest(FChest, BChest)
                    Call modDartCalculations.GetWaist(FWaist, BWaist)
                    Call modDartCalculations.GetHip(FHip, BHip)

            End Select

            FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)


            Call modNecklineCalculations.GetExtensions(FExtension, BExtension)

            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints(0)

            ' Same Depth, arm depth, hem and side hem rules as the shoulder-princess front.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength + 2

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The shoulder is moved by ShoulderLength along the neck–shoulder line and its length
            ' stored for the back and the yoke.
            Call modCalc.Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = modCalc.LINELENGTH(gdpFNeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75


            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            Call modArmholeCalculations.GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

            ' Waist legs sit half the front dart width either side of the dart point.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            'Yoke Points
            dpP1.X = NeckPt.X + 0.25
            ' The yoke neck point is found 1 along the rebuilt neckline arc, starting from the
            ' copied NeckPt.
            dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1.75

            dpP2.X = NeckPt.X + 0.6875
            dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.8125

            'This is the length of the line from the neckline to the Shoulder
            Call modFunctionCalls.LocatePtArc(NeckPt, dpP1, dpP2, 1, FYokeNeck)

            Call modNecklineShapesFront.DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength)

            Call modFunctionCalls.LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)

            ' The centre panel keeps the armhole from the yoke point down to ArmscyeTop, then the
            ' full yoke seam.
            Call modFunctionCalls.AddLineBP(FYokeArm, ArmscyeTop)


            Call modFunctionCalls.AddLineBP(FYokeNeck, FYokeArm)

            ' The princess seam runs from the armhole top to the dart point, then to the waist leg
            ' nearer centre front.
            Call modFunctionCalls.AddLineBP(ArmscyeTop, FUDartPoint)
            Call modFunctionCalls.AddLineBP(FUDartPoint, WaistRightDart)

            ' Matching markers 2 along each leg from the dart point.
            Call modCalc.Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call modCalc.Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call modMarkings.FilledRectangleMarking(P0)
            Call modMarkings.FilledRectangleMarking(P1)

            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            Call modMarkings.DrawNotch(WaistRightDart, dpP1)

            ' Below the waist, the leg runs to 1 above the hem under the dart point, then straight
            ' to the hem.
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength + 1
            Call modFunctionCalls.AddLineBP(WaistRightDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength

            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength


            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            'Front Right top
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
            ' The side front (layer 7) starts with the lower armhole from ArmscyeTop to the arm
            ' depth.
            Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' The armhole top length is measured over the whole upper arc from the shoulder, so it
            ' includes the parts drawn on the centre panel and the yoke.
            gdFArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmBot = modCalc.LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            Call modMarkings.FilledRectangleMarking(ArmscyeTop)


            ' Same straight or waisted side seam as the other dress shirt fronts.
            Select Case udtStyle.WaistFit
                Case 3
                    'Shift straight waists
                    Call modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                Case Else
                    Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y + 0.25

                    Call modFunctionCalls.AddArcBP(FSideWaist, dpP0, FSideHem)

            End Select

            'Front Left Top
            Call modFunctionCalls.AddLineBP(ArmscyeTop, FUDartPoint)
            ' The side panel shares the seam from ArmscyeTop to the dart point, then turns to the
            ' other waist leg.
            Call modFunctionCalls.AddLineBP(FUDartPoint, WaistLeftDart)

            Call modCalc.Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call modCalc.Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call modMarkings.FilledRectangleMarking(P0)
            Call modMarkings.FilledRectangleMarking(P1)

            ' This notch points 0.25 away from centre front.
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            Call modMarkings.DrawNotch(WaistLeftDart, dpP1)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength + 1
            Call modFunctionCalls.AddLineBP(WaistLeftDart, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = FrontFinLength
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            'Center front

            dpP0.X = FUDartPoint.X
            ' The side panel hem curves through the midpoint of the hem point under the dart and a
            ' point 0.5 inside the chest width, 2 up.
            dpP0.Y = FrontFinLength
            dpP1.X = -(FChest - 0.5)
            dpP1.Y = FrontFinLength + 2
            Call modCalc.LocateMid(dpP0, dpP1, P0)

            dpP1.X = FUDartPoint.X - 0.25
            dpP1.Y = FrontFinLength
            dpP2.X = FUDartPoint.X

            dpP2.Y = FrontFinLength
            Call modFunctionCalls.AddArcBP(P0, dpP1, dpP2)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FSideHem.Y
            Call modFunctionCalls.AddArcBP(P0, dpP1, FSideHem)

            'Grain line
            dpP0.X = FArmDepth.X + 3
            ' The grain line runs 3 inside the arm depth, as in the shoulder-princess front.
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call modMarkings.DrawGrainline(dpP0, dpP1)

            If udtStyle.NumFTorsoDarts > 0 Then
                Call modSheathWaistDarts.SheathFrontWaistDarts()
            End If
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call modText.DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

            ' Only the side front layer is moved apart.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back with a princess seam from the armhole top to the back dart point, then calls
    ''' DressShirtYoke. Depth, gdFShLth and BNeckPt are read from module state rather than computed
    ''' here, so a front routine and an earlier back neck setup must come first.
    ''' </summary>
    Friend Sub DressShirtArmscyePrincessBack()

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        Select Case udtStyle.WaistFit
            Case 3
                Call modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)
            Case Else
                Call modDartCalculations.GetChest(FChest, BChest)
                Call modDartCalculations.GetWaist(FWaist, BWaist)
                Call modDartCalculations.GetHip(FHip, BHip)
        End Select

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)
        Call modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)

        Call modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BackFinLength = -udtSetting.FinLength
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        ' Replaces the side waist from GetBackSideWaist with one at the back waist width on Y = 0.
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength + 2


        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder is placed gdFShLth from BNeckPt, then raised by half of any positive
        ' ShoulderLength.
        Call modCalc.Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
        If udtSetting.ShoulderLength > 0 Then BShoulderPt.Y = BShoulderPt.Y + udtSetting.ShoulderLength / 2

        UarmMid.X = BShoulderPt.X - 0.125
        UarmMid.Y = BShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' The yoke armhole point is found BYokeDepth along the upper arc and is never lower than
        ' ArmscyeTop.
        Call modFunctionCalls.LocatePtArc(BShoulderPt, UarmMid, ArmscyeTop, udtSetting.BYokeDepth, BYokeArmPt)
        If BYokeArmPt.Y < ArmscyeTop.Y Then BYokeArmPt.Y = ArmscyeTop.Y

        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'Center Back Line
        dpP0.X = -gdBodyWidth
        ' The centre back runs from the yoke height to 2 below the back hem.
        dpP0.Y = BackFinLength - 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        Call modNecklineClosuresBack.DrawAlternateCenterBack(dpP1, dpP0.Y, udtSetting.SeamAll, 0, 104, colUBack)

        'Shoulder Line

        dpP1.X = -gdBodyWidth
        ' The yoke line spans the whole back, from centre back to the yoke armhole point, because
        ' the princess seam starts below it.
        dpP1.Y = BYokeArmPt.Y
        Call modFunctionCalls.AddLineBP(dpP1, BYokeArmPt)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BYokeArmPt.Y
        LegLength = modCalc.LINELENGTH(BYokeArmPt, ArmscyeTop)

        ' The armhole piece from ArmscyeTop up to the yoke point is drawn only when the gap is
        ' more than 0.125.
        If BYokeArmPt.Y > ArmscyeTop.Y + 0.125 Then
            Call modFunctionCalls.AddLineBP(ArmscyeTop, BYokeArmPt)
        End If
        ' The upper length is measured over an arc through the yoke point from the shoulder to
        ' ArmscyeTop.
        gdBArmTop = modCalc.LENGTHOFARC(BShoulderPt, BYokeArmPt, ArmscyeTop)

        ' The back princess seam leaves the armhole top and runs to the back dart point, then to
        ' the waist leg nearer centre back.
        Call modFunctionCalls.AddLineBP(ArmscyeTop, BUDartPoint)

        Call modFunctionCalls.AddLineBP(BUDartPoint, WaistLeftDart)


        dpP1.X = WaistLeftDart.X - 0.25
        dpP1.Y = WaistLeftDart.Y
        Call modMarkings.DrawNotch(WaistLeftDart, dpP1)

        Call modMarkings.FilledCircleMarking(BUDartPoint)

        ' Below the waist, the leg runs to the hem line under the dart point, then drops 2 to the
        ' centre back hem level.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength

        Call modFunctionCalls.AddLineBP(WaistLeftDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        Call modFunctionCalls.AddLineBP(dpP0, dpP1)


        ' The side back goes on layer 8, starting with the lower armhole.
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 8)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        ' The lower arc bends through a point 0.25 below ArmscyeTop. Its length completes
        ' gdBArmLength.
        Call modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        Call modMarkings.FilledCircleMarking(ArmscyeTop)


        ' Straight side for WaistFit 3; otherwise the side runs through the side waist and curves
        ' to the hem.
        Select Case udtStyle.WaistFit
            Case 3
                'Shift straight waists
                Call modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
            Case Else
                Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 0.25
                Call modFunctionCalls.AddArcBP(BSideWaist, dpP0, BSideHem)

        End Select

        ' The side back shares the seam to the dart point, then turns to the other waist leg.
        Call modFunctionCalls.AddLineBP(ArmscyeTop, BUDartPoint)
        Call modFunctionCalls.AddLineBP(BUDartPoint, WaistRightDart)

        Call modMarkings.FilledCircleMarking(BUDartPoint)

        dpP1.X = WaistRightDart.X - 0.25
        dpP1.Y = WaistRightDart.Y
        Call modMarkings.DrawNotch(WaistRightDart, dpP1)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength

        Call modFunctionCalls.AddLineBP(WaistRightDart, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' P0 is the midpoint between a point 0.25 outside the arm depth at side hem height and the
        ' hem point under the dart. The two arcs through it form the side back hem.
        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BackFinLength + 2
        dpP1.X = BUDartPoint.X
        dpP1.Y = BackFinLength - 2

        Call modCalc.LocateMid(dpP0, dpP1, P0)

        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = BackFinLength + 2
        dpP1.X = -(gdBodyWidth - BChest + 0.5)
        dpP1.Y = BackFinLength + 2
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BackFinLength - 2
        dpP1.X = BUDartPoint.X + 0.25
        dpP1.Y = BackFinLength - 2
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, P0)


        'Grain line
        dpP0.X = BArmDepth.X - 2
        ' This back grain line sits 2 inside the arm depth, one closer than in the
        ' shoulder-princess back.
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        Call modMarkings.DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call modText.DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        ' The side back is separated first. The back is then moved 4 further left than the side
        ' back, and both offsets are stored before the yoke is drawn.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 4
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        Call DressShirtYoke(BYokeArmPt)
    End Sub
#End Region
#End Region

#Region "Tie Tops"
#Region "Sheath"
    'Fitted Bodice and Sheath Skirt
    Friend Sub TieTopSheathFront()
        ' Draws a tie-top front with a fitted bodice and optional sheath skirt. The top edge
        ' curves from centre front to 2 beyond the armhole top, and a 2-by-10 rectangle rises from
        ' the armhole top. The front side seam length is stored for TieTopSheathBack, which is
        ' called at the end.
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)


            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modNecklineCalculations.CalcNeckline()

            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            ' Depth starts at two thirds of Cf, then has CbWaist - 0.375 taken off. The Cf terms
            ' cancel, leaving Cb/2 - 0.625. For example, Cb 16 gives 7.375 whatever Cf is.
            Depth = udtMeas.Cf / 3 * 2
            Dim CbWaist As Double

            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)


            ' The arm depth is found Armdrop along the line from the chest width at Depth toward
            ' the hip width at the hem. Later it is raised 0.5.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call modCalc.Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' WaistFit 3 keeps the side waist straight under the arm depth. Other fits put it 0.75
            ' inside the hip.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If
            FSideWaist.Y = 0
            ' The raised arm depth height is published in gdpFArmDepth so the back can match it
            ' when it has no darts.
            FArmDepth.Y = FArmDepth.Y + 0.5
            gdpFArmDepth.Y = FArmDepth.Y

            Dim WaistBack As modStructures.Point2d   'Point coordinates of Shoulder

            ' NeckPt is copied from the neckline results. WaistBack takes the front shoulder point
            ' from gdpFShldPt.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            WaistBack.X = gdpFShldPt.X
            WaistBack.Y = gdpFShldPt.Y

            ' Unlike the dress shirts, ArmscyeTop also subtracts Armdrop from its height and sits
            ' 0.375 inside the shoulder point.
            ArmscyeTop.X = WaistBack.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = WaistBack.Y - (WaistBack.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop


            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The top of the centre front is 2 below the armhole top.
            CfNeckPt.X = 0
            CfNeckPt.Y = ArmscyeTop.Y - 2

            Call modNecklineCalculations.GetExtensions(FExtension, BExtension)
            ' The centre front edge runs from that point down to the hem less CfExtension, using
            ' the front extension and hem allowance.
            Call modNecklineClosuresFront.DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)
            gdCFLength = CfNeckPt.Y + (FrontFinLength - udtSetting.CfExtension)

            ' The top edge arcs from centre front to 2 beyond the armhole top, bending through a
            ' point 0.25 off centre front at the same height.
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            dpP2.X = ArmscyeTop.X + 2
            dpP2.Y = ArmscyeTop.Y
            Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, dpP2)

            Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' The side seam length is measured before the hemline case below can collapse the side
            ' waist. The back uses this value to size its own side seam.
            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            ' Hemline sweep 2 with WaistFit 3 moves the side waist onto the arm depth and draws no
            ' bodice side, so the skirt starts there. Every other combination draws the side line.
            Select Case udtStyle.HemlineSweep
                Case 2

                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y
                    Else
                        Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
                    End If
                Case Else
                    Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            End Select

            ' A rectangle 2 wide and 10 tall rises from the armhole top: two verticals, then the
            ' top edge.
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = ArmscyeTop.X + 2
            dpP1.Y = ArmscyeTop.Y + 10
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            Call modFunctionCalls.AddLineBP(ArmscyeTop, dpP1)

            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y + 10
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)


            If udtStyle.NumFTorsoDarts > 0 Then 'There are Waist darts.
                Call modSheathWaistDarts.SheathFrontWaistDarts()
            End If

            ' No skirt for garment type 5. Seams are likewise added only when a skirt is drawn and
            ' SeamAll is positive.
            If giGarmentType <> 5 Then
                Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            dpP0.X = WaistBack.X + 1
            ' The front label sits 1 beyond the shoulder point's X, 2 below the arm depth.
            dpP0.Y = FArmDepth.Y - 2

            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            Call TieTopSheathBack()
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the tie-top back. It matches the front's side seam length and, for dartless WaistFit
    ''' 3, its arm depth height. It reads the front's gdFSideseamLength, gdpFArmDepth and
    ''' ArmscyeTop, so it must follow TieTopSheathFront.
    ''' </summary>
    Friend Sub TieTopSheathBack()

        Dim dp As modStructures.Point2d   'Point coordinates of Back Waist
        ' The back body side is reset to 0 before drawing.
        giBBodySide = 0
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)

        ' Same Depth formula as the front, which reduces to Cb/2 - 0.625.
        Depth = udtMeas.Cf / 3 * 2
        Dim CbWaist As Double
        CbWaist = Depth + 1 - udtMeas.Cb / 2
        Depth = Depth - (CbWaist - 0.375)

        BArmDepth.X = -(gdBodyWidth - BChest)

        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' Dartless WaistFit 3 copies the front arm depth height. Otherwise CalcBackArmDepth
        ' derives the height from the front side seam length.
        If udtStyle.WaistFit = 3 And udtStyle.FDarts = 0 Then
            BArmDepth.Y = gdpFArmDepth.Y

        Else
            ' ArmscyeTop still holds the front's value at this point, because the back armhole top
            ' is only computed further down.
            Call modDartCalculations.CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

        End If

        ' The X is reset to the back chest width after the helper, whatever X it returned.
        BArmDepth.X = -(gdBodyWidth - BChest)

        ' WaistFit 3 puts the side waist straight under the arm depth. Other fits put it 0.75
        ' inside the back hip.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
        End If

        ' Moves the arm depth along the side line so it is exactly gdFSideseamLength from the side
        ' waist, so the front and back side seams match.
        Call modCalc.Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        Dim WaistBack As modStructures.Point2d   'Point coordinates of Shoulder

        WaistBack.X = gdpBShldPt.X
        WaistBack.Y = gdpBShldPt.Y
        ' The back armhole top mirrors the front, 0.375 toward centre back plus BChestWidth.
        ' Unlike the front, Armdrop is not subtracted.
        ArmscyeTop.X = WaistBack.X - 0.375 + udtSetting.BChestWidth
        ArmscyeTop.Y = WaistBack.Y - (WaistBack.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' The centre back top sits 2 below the back armhole top.
        dp.X = -gdBodyWidth

        dp.Y = ArmscyeTop.Y - 2

        Call modNecklineCalculations.GetExtensions(FExtension, BExtension)

        ' The centre back runs from there to the back hem less CbExtension.
        Call modNecklineClosuresBack.DrawAlternateCenterBack(dp, BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' The top edge arcs from centre back to 2 short of the armhole top, bending through a
        ' point 0.25 off centre back.
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = dp.Y
        dpP2.X = ArmscyeTop.X - 2
        dpP2.Y = ArmscyeTop.Y
        Call modFunctionCalls.AddArcBP(dp, dpP1, dpP2)
        Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' WaistFit 1 and 2 draw the back side line. WaistFit 3 collapses the side waist onto the
        ' arm depth so the skirt starts there. Other values do neither.
        Select Case udtStyle.WaistFit
            Case 1, 2
                Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)
            Case 3
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
        End Select


        ' The same 2-by-10 rectangle as the front, on the centre back side of the armhole top.
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - 2
        dpP1.Y = ArmscyeTop.Y + 10
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        Call modFunctionCalls.AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y + 10
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        ' No skirt and no seams for garment type 5.
        If giGarmentType <> 5 Then
            Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        'Label
        dpP0.X = -(gdBodyWidth - 3)
        ' Back label 3 in from centre back, 2 above Depth.
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)

        ' The back piece is separated using the offset from GetSeparatePiecesFrontOffset, and its
        ' X is stored in gdBackXOffset.
        Call modMarkings.GetSeparatePiecesFrontOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
#End Region

#Region "Dress"

    ''' <summary>
    ''' Draws a tie-top dress front bodice with empire darts and an empire waistline. The shape is
    ''' the tie-top outline, with a curved top edge and a 2-by-10 rectangle above the armhole. It
    ''' stores the side seam length and arm depth for DressTieTopBack, then calls it.
    ''' </summary>
    Friend Sub DressTieTopFront()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            ' The dress waist length sets the fin lengths used for the arm depth line and the
            ' empire dart calculation.
            Call modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)

            ' dpP0 takes the second dart point, but it is only a scratch point and is overwritten
            ' a few lines later.
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, dpP0)

            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetHip(FHip, BHip)

            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modNecklineCalculations.CalcNeckline()

            Call modNecklineCalculations.CalcNeckShoulderPoints(BustAdj)
            HemAllowance = udtSetting.SeamAll
            ' Depth reduces to Cb/2 - 0.625, as in the other tie tops.
            Depth = udtMeas.Cf / 3 * 2
            Dim CbWaist As Double

            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)

            ' The arm depth is found Armdrop along the line from the chest at Depth toward the hip
            ' at the hem, then raised 0.5 and published for the back.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call modCalc.Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)

            End If
            FSideWaist.Y = 0
            FArmDepth.Y = FArmDepth.Y + 0.5
            gdpFArmDepth.Y = FArmDepth.Y

            'Note this is a Bodice only but uses the Side Waist for the Hip

            Call modDartCalculations.CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)


            ' The empire fin lengths replace the dress waist lengths after the empire darts have
            ' been computed with the latter.
            Call modEmpireWaistlines.GetEmpireFinLength(FrontFinLength, BackFinLength)
            Dim WaistBack As modStructures.Point2d   'Point coordinates of Shoulder

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            WaistBack.X = gdpFShldPt.X
            WaistBack.Y = gdpFShldPt.Y

            ' ArmscyeTop sits 0.375 inside the front shoulder point, at half height between
            ' shoulder and arm depth, plus FChestLevel and less Armdrop.
            ArmscyeTop.X = WaistBack.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = WaistBack.Y - (WaistBack.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25


            ' The centre front top is 2 below the armhole top, and the centre front runs down to
            ' the empire hem less CfExtension.
            CfNeckPt.X = 0
            CfNeckPt.Y = ArmscyeTop.Y - 2

            Call modNecklineCalculations.GetExtensions(FExtension, BExtension)
            Call modNecklineClosuresFront.DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)
            gdCFLength = CfNeckPt.Y + (FrontFinLength - udtSetting.CfExtension)

            ' The top edge arcs from centre front to 2 beyond the armhole top.
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            dpP2.X = ArmscyeTop.X + 2
            dpP2.Y = ArmscyeTop.Y
            Call modFunctionCalls.AddArcBP(CfNeckPt, dpP1, dpP2)

            Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' The side seam is drawn and its length stored for the back's matching.
            Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            ' A 2-wide, 10-tall rectangle rises from the armhole top.
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = ArmscyeTop.X + 2
            dpP1.Y = ArmscyeTop.Y + 10
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            Call modFunctionCalls.AddLineBP(ArmscyeTop, dpP1)


            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y + 10
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)

            Call modEmpireWaistlines.EmpireFrontWaistline()

            ' Belted fronts, and length style 2, set the front waist length to the full front
            ' waist width.
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Then
                gdFWaistLength = FWaist 'Belted
            End If
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            ' Length style 2 also draws the front belt piece, after the seams are added.
            If udtStyle.ULength = 2 Then Call modPeplumStyles.BeltFront()

            'Label
            dpP0.X = FArmDepth.X + 3
            ' Label 3 inside the arm depth, 1 below it.
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            Call DressTieTopBack()
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the tie-top dress back with empire darts. The side seam is matched to the front's
    ''' stored length, or the arm depth is copied for dartless WaistFit 3. It reads the front's
    ''' ArmscyeTop, gdpFArmDepth and gdFSideseamLength, so it must follow DressTieTopFront.
    ''' </summary>
    Friend Sub DressTieTopBack()

        Dim WaistBack As modStructures.Point2d   'Point coordinates of Back Waist
        Dim dp As modStructures.Point2d   'Point coordinates of Back Waist

        giBBodySide = 0
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)
        ' dpP0 takes the second back dart point only as scratch, and is reused below.
        Call modDartCalculations.GetBackDartPoint(BUDartPoint, dpP0)
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)


        ' Depth reduces to Cb/2 - 0.625.
        Depth = udtMeas.Cf / 3 * 2
        Dim CbWaist As Double

        CbWaist = Depth + 1 - udtMeas.Cb / 2
        Depth = Depth - (CbWaist - 0.375)


        BArmDepth.X = -(gdBodyWidth - BChest)


        BArmDepth.Y = Depth

        ' The side waist starts 0.75 inside the back hip, before the empire darts use it.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The empire back darts are computed with the dress waist length, before the empire fin
        ' lengths replace it.
        Call modDartCalculations.CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)


        Call modEmpireWaistlines.GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Dartless WaistFit 3 copies the front arm depth height. Otherwise the height comes from
        ' the front side seam length, with ArmscyeTop still holding the front value.
        If udtStyle.WaistFit = 3 And udtStyle.FDarts = 0 Then
            BArmDepth.Y = gdpFArmDepth.Y

        Else
            Call modDartCalculations.CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        End If

        BArmDepth.X = -(gdBodyWidth - BChest)

        ' WaistFit 3 moves the side waist straight under the arm depth before the seam is matched.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If


        ' The arm depth is moved along the side line to exactly gdFSideseamLength from the side
        ' waist, matching the front side seam.
        Call modCalc.Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        WaistBack.X = gdpBShldPt.X
        WaistBack.Y = gdpBShldPt.Y
        ' The back armhole top is 0.375 toward centre back from the back shoulder point plus
        ' BChestWidth.
        ArmscyeTop.X = WaistBack.X - 0.375 + udtSetting.BChestWidth
        ArmscyeTop.Y = WaistBack.Y - (WaistBack.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' The centre back top is 2 below the back armhole top. The empire fin lengths are fetched
        ' again before the centre back is drawn to the hem less CbExtension.
        dp.X = -gdBodyWidth

        dp.Y = ArmscyeTop.Y - 2

        Call modEmpireWaistlines.GetEmpireFinLength(FrontFinLength, BackFinLength)
        Call modNecklineCalculations.GetExtensions(FExtension, BExtension)

        Call modNecklineClosuresBack.DrawAlternateCenterBack(dp, BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' The top edge arcs from centre back to 2 short of the armhole top.
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = dp.Y
        dpP2.X = ArmscyeTop.X - 2
        dpP2.Y = ArmscyeTop.Y
        Call modFunctionCalls.AddArcBP(dp, dpP1, dpP2)
        Call modFunctionCalls.AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' For WaistFit 3 the side waist X is pinned to the arm depth again and published in
        ' gdpBSideWaist.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X

        End If


        Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)


        ' The same 2-by-10 rectangle as the front, on the centre back side.
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - 2
        dpP1.Y = ArmscyeTop.Y + 10

        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10

        Call modFunctionCalls.AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y + 10
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10

        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 3)
        ' The label is placed before the empire waistline is drawn.
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)

        Call modEmpireWaistlines.EmpireBackWaistline()


        ' Belted backs, and length style 2, set the back waist length to the full back waist
        ' width.
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Then
            gdBWaistLength = BWaist 'Belted
        End If

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        ' The back is separated and its offset stored before the back belt is drawn for length
        ' style 2.
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        If udtStyle.ULength = 2 Then Call modPeplumStyles.BeltBack()

    End Sub
#End Region
#End Region

#Region "Blouses"
#Region "Waist Bands"
    ''' <summary>
    ''' Draws a waistband top front whose straight side runs from the arm depth to a hem half the
    ''' hip depth below the waist. The front neckline and armhole come from the shared helpers, with
    ''' no side dart. It then draws the back and the separate waistband piece.
    ''' </summary>
    Friend Sub WaistbandTopFront()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            HemAllowance = udtSetting.SeamAll
            ' Both hems are set to half the hip depth below the waist. For example, HipDepth 8
            ' gives -4. The back routine uses BackFinLength from here.
            FrontFinLength = -(udtSetting.HipDepth / 2)
            BackFinLength = -(udtSetting.HipDepth / 2)
            ' Depth reduces to Cb/2 - 0.625. This routine stores CbWaist in the module field.
            Depth = udtMeas.Cf / 3 * 2

            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)
            SideDartAngle = 0

            ' The arm depth is found Armdrop along the line from chest at Depth toward hip at the
            ' hem.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call modCalc.Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' The side is vertical: the side hem and side waist both sit straight below the arm
            ' depth. The side seam length is measured to the waist.
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength 'The sides go to the Waist Line
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)


            ' The front neckline is drawn with a zero side dart angle, then the neck and shoulder
            ' points are read back from its results.
            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength first raises the shoulder 0.25, then moves it along the
            ' neck–shoulder line by that length.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Call modCalc.Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ' Because UarmMid is 0.125 in from the shoulder, ArmscyeTop lands 0.375 in from the
            ' shoulder less FChestWidth.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' The lower armhole point is the same as the armhole top for this style.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            Call modMarkings.DrawBustPt(0)
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            'Side


            Call modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
            ' The hem runs from centre front to the side. A circle marker sits 4 above the side
            ' hem.
            dpP0.X = 0
            dpP0.Y = FSideHem.Y
            Call modFunctionCalls.AddLineBP(dpP0, FSideHem)
            dpP0.X = FSideHem.X
            dpP0.Y = FSideHem.Y + 4
            Call modMarkings.CircleMarking(dpP0)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            ' Label 2 beyond the shoulder X, 4 above Depth.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            ' The back is drawn before the waistband, both inside this Try.
            Call WaistbandTopBack()
            Call TopWaistband()
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the waistband top back with a vertical side from the arm depth to the hem. The arm
    ''' depth height is taken from gdpFArmDepth.Y and the hem from BackFinLength, so it depends on
    ''' values set before it runs.
    ''' </summary>
    Friend Sub WaistbandTopBack()

        Dim WaistBack As modStructures.Point2d   'Point coordinates of Back Waist

        giBBodySide = 0
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)
        ' Depth reduces to Cb/2 - 0.625. The module CbWaist field is overwritten.
        Depth = udtMeas.Cf / 3 * 2
        CbWaist = Depth + 1 - udtMeas.Cb / 2
        Depth = Depth - (CbWaist - 0.375)


        ' The back neckline uses the BackFinLength and HemAllowance left by the front, then the
        ' layer is reset to 2.
        Call modNecklines.DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The arm depth X is at the back chest width, and its height is replaced with the front
        ' arm depth height, so both sides start level.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = gdpFArmDepth.Y
        ' The back side hem is straight below the arm depth, at half the hip depth below the
        ' waist.
        BSideHem.X = BArmDepth.X
        BSideHem.Y = -(udtSetting.HipDepth / 2)
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        Call modDrawShoulderlines.DrawBackShoulderLine(WaistBack, BShoulderPt)

        ' The back armhole control point and top mirror the front rules from the back shoulder.
        UarmMid.X = BShoulderPt.X - 0.125
        UarmMid.Y = BShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel


        Call modArmholeCalculations.DrawBackArmhole(WaistBack, BShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        ' Vertical side, hem from centre back to the side, and a circle marker 4 above the side
        ' hem, matching the front.
        Call modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideHem.Y
        Call modFunctionCalls.AddLineBP(dpP0, BSideHem)
        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 4
        Call modMarkings.CircleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)

        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws the waistband as a rectangle on layer 135, set directly on the CAD object. It spans
    ''' half the hip depth in height and the front plus back hip plus 15 in length. Centre front is
    ''' marked to be cut on the fold.
    ''' </summary>
    Friend Sub TopWaistband()

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        Dim HeartLength As Double
        Dim dLength As Double
        Call modDartCalculations.GetHip(FHip, BHip)

        ' For example, HipDepth 8, FHip 10 and BHip 9.5 give a band 4 high running from X 0 to X
        ' -34.5.
        HeartLength = udtSetting.HipDepth / 2

        dLength = -(FHip + BHip + 15)

        'Front Part
        dpP0.X = 0
        ' The centre front line extends SeamAll beyond both long edges, and the fold text sits
        ' just beside it.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = HeartLength + udtSetting.SeamAll
        Call modMarkings.DrawCF(dpP0, dpP1)

        dpP0.X = -0.25
        dpP0.Y = 1

        Call modText.DrawPlaceOnFoldText(dpP0)


        ' Top edge, end edge and bottom edge close the rectangle back to centre front.
        dpP0.X = 0
        dpP0.Y = HeartLength
        dpP1.X = dLength
        dpP1.Y = HeartLength
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = dLength
        dpP0.Y = HeartLength
        dpP1.X = dLength
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dLength
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Filled circles on both long edges at X -(FHip + BHip) mark where the extra 15 starts. In
        ' the example above that is X -19.5.
        dpP0.X = -(FHip + BHip)
        dpP0.Y = 0
        Call modMarkings.FilledCircleMarking(dpP0)

        dpP0.X = -(FHip + BHip)
        dpP0.Y = HeartLength
        Call modMarkings.FilledCircleMarking(dpP0)

        gsPieceName = "Waistband"
        ' The label is centred in the band.
        dpP0.X = dLength / 2
        dpP0.Y = HeartLength / 2
        Call modText.DrawText(dpP0, 135)
        If udtSetting.SeamAll > 0 Then Call AddSeams(135, colWaistband, True)
        dpP0.X = 0
        ' The band is moved down by the hip depth plus 3 when separated.
        dpP0.Y = -(udtSetting.HipDepth + 3)
        Call SeparatePieces(135, dpP0)

    End Sub

#End Region
#Region "Twist Tops"
#Region "Principle Dart"
    ''' <summary>
    ''' Draws a twist-top front bodice with a side bust dart and empire darts, using the shared
    ''' neckline, shoulder, dart and armhole helpers. It ends by calling DressBack in
    ''' modDressBodices, not a routine from this module.
    ''' </summary>
    Friend Sub TwistTopFront()
        Try
            ' The front body side is reset to 0 before drawing.
            giFBodySide = 0

            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            Call modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)


            Call modDartCalculations.BustCupAdjustment(BustAdj)

            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)


            Call modDartCalculations.GetChest(FChest, BChest)

            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll

            ' Depth here stays at two thirds of Cf, without the CbWaist reduction the tie tops
            ' apply.
            Depth = udtMeas.Cf / 3 * 2

            ' The side bust dart fills the side, dart and arm depth points. SideDartAngle is the
            ' angle at the dart point between the dart's top and bottom.
            Call modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The arm depth is raised by twice the cup adjustment.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' The empire darts start from the lower side dart point. The empire fin lengths then
            ' replace the dress waist lengths before the neckline is drawn.
            Call modDartCalculations.CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            Call modEmpireWaistlines.GetEmpireFinLength(FrontFinLength, BackFinLength)
            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength first raises the shoulder 0.25, then moves it along the
            ' neck–shoulder line. The result sets gdFShLth.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Call modCalc.Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ' ArmscyeTop lands 0.375 in from the shoulder less FChestWidth. The lower control
            ' point is 0.25 inside the arm depth.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' The upper dart helper receives the bodice points and the side dart angle, and fills
            ' the shoulder left/right points and armhole points that the next drawing calls use.
            Call modDrawBodiceDarts.CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            Call modMarkings.DrawBustPt(BustAdj)

            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' The bodice side is drawn only for WaistFit 1 or 2. The length is measured for all
            ' fits, before WaistFit 3 moves the side waist under the arm depth.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            End If

            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            Call modEmpireWaistlines.EmpireFrontWaistline()

            'Empire waistline, SideWaist is on Bodice

            'Label

            dpP0.X = FArmDepth.X + 3
            ' Label 3 inside the arm depth, 1 below it.
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            ' Length style 2 adds the front belt after seams are added.
            If udtStyle.ULength = 2 Then Call modPeplumStyles.BeltFront()
            Call modDressBodices.DressBack()
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub


#End Region

#Region "Sheath"

    ''' <summary>
    ''' Draws a sheath twist-top front with the side bust dart angle widened, the shared bodice
    ''' helpers and an optional sheath skirt. It draws on layer 100 directly and calls no back
    ''' routine.
    ''' </summary>
    Friend Sub SheathTwistTopFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0

            ' The side fin lengths are passed as 0 because only the front and back lengths and the
            ' hem allowance are needed.
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)


            Call modDartCalculations.BustCupAdjustment(BustAdj)

            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)


            ' Depth here is half of Cb. For example, Cb 16 gives 8.
            Depth = udtMeas.Cb / 2


            Call modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = modCalc.CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The dart angle is widened by what INCHtoRAD returns for 1 unit, measured against a
            ' vertical line of length Cf from the origin.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf
            SideDartAngle = SideDartAngle + modCalc.INCHtoRAD(dpP0, dpP1, 1)

            'Front only
            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            ' The neck and shoulder points come from the neckline drawn just above with the
            ' widened dart angle.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength first raises the shoulder 0.25, then moves it along the
            ' neck–shoulder line. The result is stored in gdFShLth.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Call modCalc.Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ' The armhole top is 0.375 in from the shoulder less FChestWidth. The lower control
            ' point is 0.25 below the armhole top.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            Call modDrawBodiceDarts.CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            Call modMarkings.DrawBustPt(BustAdj)
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' WaistFit 3 moves the side waist straight under the arm depth before the side is
            ' drawn and measured.
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
            Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                Call modSheathWaistDarts.SheathFrontWaistDarts()
            End If

            ' The skirt is drawn on layer 100 with the front color, not with iLayerNum. Type 5
            ' gets no skirt and no seams.
            If giGarmentType <> 5 Then
                Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            dpP0.X = FArmDepth.X + 3
            ' Label 3 inside the arm depth, 1 below it.
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

#End Region
#End Region
#End Region

#Region "Slanted Sideseam"
    ''' <summary>
    ''' Draws a sheath front whose side flares out 8 beyond the hip from the waist down. The side
    ''' seam length is recorded for the fitted side position before the side is moved out. It ends
    ''' by calling SheathSlantedSideseamBack, which reads FArmDepth from here.
    ''' </summary>
    Friend Sub SheathSlantedSideseamFront()
        Dim CfHem As Point2d   'Point coordinates of Center Front Hem
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call modDartCalculations.BustCupAdjustment(BustAdj)
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call modDartCalculations.GetWaist(FWaist, BWaist)

            ' Depth is two thirds of Cf, and the arm depth sits Armdrop below it at the chest
            ' width.
            Depth = udtMeas.Cf / 3 * 2

            ' The centre front hem is CfExtension below the front hem. The side hem is 8 beyond
            ' the hip width on the hem line.
            CfHem.X = 0
            CfHem.Y = FrontFinLength - udtSetting.CfExtension

            FSideHem.X = -(FHip + 8)
            FSideHem.Y = FrontFinLength

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' The neckline is drawn with the module's current SideDartAngle, since this routine
            ' does not set it.
            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The armhole control point and top follow the shoulder rules used by the blouses,
            ' with no shoulder lengthening.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            Call modMarkings.DrawBustPt(0)
            Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' The side seam length is measured to the fitted side waist, 0.75 inside the hip, even
            ' though the side drawn below is wider.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)

            'Side
            FSideWaist.X = -(FHip + 8)
            ' The drawn side waist is moved out to 8 beyond the hip. The side runs from the arm
            ' depth to there, then straight down to the side hem at the same X.
            FSideWaist.Y = 0
            Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            Call modFunctionCalls.AddLineBP(FSideHem, FSideWaist)

            'Label
            dpP0.X = ShoulderPt.X + 2
            ' Label 2 beyond the shoulder X, 4 above Depth.
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            ' The hem shape is drawn between the centre front hem and the side hem, then seams are
            ' added, then the kick pleat if the style asks for one.
            Call modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtStyle.FKickPleat Then Call modMarkings.DrawFrontKickPleat(FSideHem.Y)

            Call SheathSlantedSideseamBack()
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the slanted-side sheath back as a mirror of the front, with its side flaring 8 beyond
    ''' the back hip from the waist down. It takes its arm depth height from the front's FArmDepth.
    ''' </summary>
    Friend Sub SheathSlantedSideseamBack()

        Dim CbHem As Point2d   'Point coordinates of Center Back Hem
        Dim WaistBack As Point2d   'Point coordinates of Back Waist

        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)

        ' Depth is two thirds of Cf, as in the front.
        Depth = udtMeas.Cf / 3 * 2

        ' The back arm depth sits at the back chest width, level with the front arm depth.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = FArmDepth.Y

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The centre back hem is CbExtension below the back hem. The back side hem is 8 beyond the
        ' back hip.
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.CbExtension

        BSideHem.X = -(gdBodyWidth - (BHip + 8))
        BSideHem.Y = BackFinLength

        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        ' The back neckline is drawn first, then the layer is reset to 2.
        Call modNecklines.DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        Call modDrawShoulderlines.DrawBackShoulderLine(WaistBack, BShoulderPt)

        ' The back shoulder point is read again from gdpBShldPt after the shoulder line helper has
        ' run.
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        ' The back armhole control point and top mirror the front rules from the back shoulder.
        UarmMid.X = BShoulderPt.X - 0.125
        UarmMid.Y = BShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShoulderPt.Y - (BShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        Call modArmholeCalculations.DrawBackArmhole(WaistBack, BShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'Side
        BSideWaist.X = -(gdBodyWidth - (BHip + 8))
        ' The back side waist is also moved out 8 beyond the hip, so the side runs from the arm
        ' depth to the waist, then straight down to the hem.
        BSideWaist.Y = 0
        Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)
        Call modFunctionCalls.AddLineBP(BSideWaist, BSideHem)

        ' Back hem shape between the centre back hem and the side hem, then the back kick pleat if
        ' required.
        Call modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
        If udtStyle.BKickPleat Then Call modMarkings.DrawBackKickPleat(BSideHem.Y)

        'Label
        dpP0.X = -(gdBodyWidth - 3)
        ' Back label 3 in from centre back, 2 above Depth.
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
#End Region

#Region "Tie Blouses"
    ''' <summary>
    ''' Draws a tie-blouse front that ends 2 below the waist and continues below into a tie shaped
    ''' by three arcs reaching 15 below that. The front side seam length, measured to the waist, is
    ''' passed directly to TieBlouseBack.
    ''' </summary>
    Friend Sub TieBlouseFront()
        Try
            ' The front ends at Y -2. The tie arcs are placed relative to this value.
            FrontFinLength = -2
            HemAllowance = udtSetting.SeamAll
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            Call modDartCalculations.BustCupAdjustment(BustAdj)

            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call modDartCalculations.GetWaist(FWaist, BWaist)

            ' Depth reduces to Cb/2 - 0.625, and the module CbWaist field is written.
            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)


            ' The arm depth is found Armdrop along the line from chest at Depth toward hip at the
            ' blouse end.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call modCalc.Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y

            Call modNecklines.DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The shoulder end is moved along the neck–shoulder line by ShoulderLength, and the
            ' shoulder line is drawn here directly.
            Call modCalc.Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ' The armhole top sits halfway between Depth and Cf, plus FChestLevel, less Armdrop.
            ' For example, Cf 15 and Depth 7.375 give 11.19 before those settings.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75


            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y + 0.25

            Call modFunctionCalls.AddLineBP(NeckPt, ShoulderPt)

            gdFShLth = modCalc.LINELENGTH(NeckPt, ShoulderPt)

            ' ArmscyeTop is passed for both the armhole top and bottom arguments.
            Call modArmholeCalculations.DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
            ' The side seam length is measured from the arm depth to the waist at Y 0. Only then
            ' is the side end moved down to the blouse end at -2.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0

            gdFSideseamLength = modCalc.LINELENGTH(FArmDepth, FSideWaist)
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength

            Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)


            ' The centre front edge of the tie arcs from the blouse end at centre front down 15,
            ' bowing 0.5 past centre front.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -0.5
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            ' From the side end, the tie arcs 3 across and 6 down, then sweeps back to the tie tip
            ' on centre front 15 below the blouse end.
            dpP0.X = FSideWaist.X
            dpP0.Y = FrontFinLength
            dpP1.X = FSideWaist.X + 1.5
            dpP1.Y = FrontFinLength - 2
            dpP2.X = FSideWaist.X + 3
            dpP2.Y = FrontFinLength - 6
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = FSideWaist.X + 3
            dpP0.Y = FrontFinLength - 6
            dpP1.X = FSideWaist.X + 4
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            'Label


            dpP0.X = ArmscyeTop.X + 2
            ' Label 2 beyond the armhole top X, 2 above Depth.
            dpP0.Y = Depth + 2

            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            Call TieBlouseBack(gdFSideseamLength)
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the front facing for the tie blouse: neckline facings first, then a band FacingWidth
    ''' wide along the shoulder and down the side, plus the same tie outline as the front. Seams are
    ''' added on layer 129.
    ''' </summary>
    Friend Sub TieBlouseFrontFacing()

        Try
            ' BackFinLength is set to -2 and used as the front end height of the facing, matching
            ' TieBlouseFront's FrontFinLength.
            BackFinLength = -2
            HemAllowance = udtSetting.SeamAll
            Call modDartCalculations.BustCupAdjustment(BustAdj)

            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call modDartCalculations.GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)


            ' The arm depth is found exactly as in the front, then raised 0.5.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip

            dpP1.Y = BackFinLength
            Call modCalc.Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            FArmDepth.Y = FArmDepth.Y + 0.5
            ' The neckline facings are drawn first, then the layer changes to 13 for the outline.
            Call modNecklineFacings.NoDartNecklineFacings()
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 13)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The shoulder end is pulled to FacingWidth from the neck point, so the facing covers
            ' only that much of the shoulder.
            Call modCalc.Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)

            ' The side end is at the arm depth X on the facing's end line. The arm depth point is
            ' then moved to FacingWidth from that end, limiting the side edge.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = BackFinLength
            Call modCalc.Locate(FSideWaist, FArmDepth, udtSetting.FacingWidth, FArmDepth)


            Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)

            ' A horizontal line from the shortened side point to FacingWidth from centre front
            ' forms the facing's inner edge.
            dpP1.X = -udtSetting.FacingWidth
            dpP1.Y = FArmDepth.Y

            Call modFunctionCalls.AddLineBP(FArmDepth, dpP1)

            ' The tie arcs repeat the front's shape, measured from -2.
            dpP0.X = 0
            dpP0.Y = BackFinLength
            dpP1.X = -0.5
            dpP1.Y = BackFinLength - 10
            dpP2.X = 0
            dpP2.Y = BackFinLength - 15
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = FSideWaist.X
            dpP0.Y = BackFinLength
            dpP1.X = FSideWaist.X + 1.5
            dpP1.Y = BackFinLength - 2
            dpP2.X = FSideWaist.X + 3
            dpP2.Y = BackFinLength - 6
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = FSideWaist.X + 3
            dpP0.Y = BackFinLength - 6
            dpP1.X = FSideWaist.X + 4
            dpP1.Y = BackFinLength - 10
            dpP2.X = 0
            dpP2.Y = BackFinLength - 15
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
        Catch myEx As Exception
            Dim strCurrentMethod As String = MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strCurrentMethod, myEx)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the tie-blouse back ending 2 below the waist. The armhole bottom is set from the front
    ''' side seam length it receives, and a hemline with hem seam lines is drawn. The parameter
    ''' stands in for the module-wide gdFSideseamLength inside this routine.
    ''' </summary>
    Friend Sub TieBlouseBack(ByVal gdFSideseamLength As Double)

        BackFinLength = -2
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modDartCalculations.GetChest(FChest, BChest)

        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)

        ' Depth reduces to Cb/2 - 0.625.
        Depth = udtMeas.Cf / 3 * 2

        Dim CbWaist As Double
        CbWaist = Depth + 1 - udtMeas.Cb / 2

        Depth = Depth - (CbWaist - 0.375)
        ' The back neckline is drawn with the -2 end height, then the layer is reset to 2.
        Call modNecklines.DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)


        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        BArmDepth.X = -(gdBodyWidth - BChest)

        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The module's ShoulderPt is reused for the back shoulder, placed gdFShLth from the back
        ' neck so it matches the front shoulder length.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Call modCalc.Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' The back armhole control point and top mirror the front rules.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ' The shoulder line and upper armhole arc are drawn, and the upper arc length is stored.
        Call modFunctionCalls.AddLineBP(gdpBNeckPt, ShoulderPt)

        Call modFunctionCalls.AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        gdBArmTop = modCalc.LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' CalcBackArmDepth derives the arm depth from the front side seam length, and its X is
        ' reset to the back chest width.
        Call modDartCalculations.CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)

        ' The lower arc runs through a point 0.25 below the armhole top, and the two lengths sum
        ' to gdBArmLength.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        Call modFunctionCalls.AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        gdBArmBot = modCalc.LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        gdBArmLength = gdBArmTop + gdBArmBot
        Call modMarkings.FilledCircleMarking(ArmscyeTop)

        ' The side runs straight down from the arm depth to the -2 end line.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength

        Call modFunctionCalls.AddLineBP(BArmDepth, BSideWaist)

        ' Hemline from centre back to the side end.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        Call modMarkings.DrawHemline(dpP0, BSideWaist)


        dpP0.X = -gdBodyWidth
        ' The hem seam line runs HemWidth below the hemline, from centre back to SeamAll beyond
        ' the side. A short vertical closes it at that X.
        dpP0.Y = BackFinLength - udtSetting.HemWidth

        dpP1.X = BSideWaist.X + udtSetting.SeamAll
        dpP1.Y = BackFinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)


        dpP0.X = BSideWaist.X + udtSetting.SeamAll
        dpP0.Y = BackFinLength
        dpP1.X = BSideWaist.X + udtSetting.SeamAll
        dpP1.Y = BackFinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)


        'Label
        dpP0.X = -(gdBodyWidth - 3)
        ' Back label 3 in from centre back, 2 above Depth.
        dpP0.Y = Depth + 2


        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the outer edge of the tie facing inward from FShldPt. CfNeckPt.Y is first set from the
    ''' front neckline shape and cup adjustment. Then, per neckline shape and, for some shapes, per
    ''' closure, the edge is drawn FacingWidth below or inside the neckline. Closures with an
    ''' extension end at FExtension, others at FacingWidth from centre front.
    ''' </summary>
    Friend Sub DrawTieFacingOutsideEdge(ByVal FShldPt As Point2d)

        Call modDartCalculations.BustCupAdjustment(BustAdj)

        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y


        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y


        ' Each neckline shape gets its own front neck height relative to Cf, always raised by
        ' twice the cup adjustment. Unlisted shapes use Cf - FNeckDepth.
        Select Case udtStyle.FNeckline

            Case NecklineShapeF.Oversized
                CfNeckPt.Y = udtMeas.Cf + 1 + BustAdj * 2
            Case NecklineShapeF.Scoop
                CfNeckPt.Y = udtMeas.Cf + 0.5 + BustAdj * 2

            Case NecklineShapeF.ScoopSquare
                CfNeckPt.Y = udtMeas.Cf + 0.5 + BustAdj * 2
            Case NecklineShapeF.YokeJewel
                CfNeckPt.Y = udtMeas.Cf - 4 + BustAdj * 2
            Case NecklineShapeF.YokeSquared
                CfNeckPt.Y = udtMeas.Cf - 1 + BustAdj * 2
            Case Else

                CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
        End Select


        'UShaped Closure has no Extension
        Dim FExtension As Double
        ' The extension width is needed by the closure cases that end the facing at FExtension.
        Call modNecklineCalculations.GetExtensions(FExtension, BExtension)


        Select Case udtStyle.FNeckline
            Case NecklineShapeF.Normal

                Select Case udtStyle.UClosure
                    Case ClosureTypeU.No, ClosureTypeU.Hook
                        'Draw the Right line from Shoulderpoint
                        dpP0.X = -udtSetting.FacingWidth 'Left Side
                        ' With no closure or a hook, one arc runs from the shoulder to FacingWidth
                        ' below the neck at FacingWidth from centre front, bending through a point
                        ' 0.25 below the shoulder.
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 0.25

                        Call modFunctionCalls.AddArcBP(FShldPt, dpP1, dpP0)

                    Case ClosureTypeU.Extension
                        'This is the center front Extentsion
                        'draws the right line from the shoulder point
                        dpP0.X = -udtSetting.FacingWidth 'Left Side
                        ' With an extension, the shoulder arc stops at P0, FacingWidth along it. A
                        ' second arc then carries the edge to the extension line.
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 0.25
                        Call modFunctionCalls.LocatePtArc(FShldPt, dpP1, dpP0, udtSetting.FacingWidth, P0)
                        Call modFunctionCalls.AddArcBP(FShldPt, dpP1, P0)


                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth 'Left Side
                        dpP1.X = dpP0.X - 0.25
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call modFunctionCalls.AddArcBP(P0, dpP1, dpP0)
                    Case ClosureTypeU.Button, ClosureTypeU.Zip
                        ' Button and zip closures use the same two-arc edge as the extension case.
                        dpP0.X = -udtSetting.FacingWidth 'Left Side
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 0.25
                        Call modFunctionCalls.LocatePtArc(FShldPt, dpP1, dpP0, udtSetting.FacingWidth, P0)
                        Call modFunctionCalls.AddArcBP(FShldPt, dpP1, P0)


                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth 'Left Side
                        dpP1.X = dpP0.X - 0.25
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call modFunctionCalls.AddArcBP(P0, dpP1, dpP0)
                End Select


            Case NecklineShapeF.TurtleMock, NecklineShapeF.BarBoat, NecklineShapeF.BarBoatOff, NecklineShapeF.TurtleExtended, NecklineShapeF.HalterType, NecklineShapeF.StrapNeck
                ' These shapes get a single straight edge from the shoulder to FacingWidth below
                ' and inside the neck.
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth

                Call modFunctionCalls.AddLineBP(FShldPt, dpP1)

            Case NecklineShapeF.Oversized, NecklineShapeF.OverNeckline
                Select Case udtStyle.UClosure
                    Case ClosureTypeU.No, ClosureTypeU.Hook
                        ' P2 is found 0.25 along the neck arc from dpP2. If that point is higher
                        ' than dpP2, the other direction (-0.25) is used.
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y


                        dpP1.X = -0.25
                        dpP1.Y = CfNeckPt.Y

                        dpP2.X = NeckPt.X + 0.6875
                        dpP2.Y = CfNeckPt.Y + 1.8125

                        Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, 0.25, P2)
                        If P2.Y > dpP2.Y Then
                            Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, -0.25, P2)
                        End If

                        ' P2 is then turned with LinePt about dpP2 using -gdRAngle, and pushed to
                        ' FacingWidth from dpP2, giving the facing edge's start. It is joined to
                        ' the shoulder.
                        Call modCalc.LinePt(dpP2, P2, 0.25, -gdRAngle, P2)
                        Call modCalc.Locate(dpP2, P2, udtSetting.FacingWidth, P2)
                        Call modFunctionCalls.AddLineBP(P2, FShldPt)


                        ' Without a closure, the edge then arcs from P2 to FacingWidth from centre
                        ' front.
                        dpP0.X = -udtSetting.FacingWidth    'Left Side
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = P2.X + 0.05
                        dpP1.Y = P2.Y - 0.25
                        Call modFunctionCalls.AddArcBP(P2, dpP1, dpP0)

                    Case ClosureTypeU.Extension
                        ' With an extension, the same P2 construction applies, but the arc ends at
                        ' the extension line.
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y

                        dpP1.X = -0.25
                        dpP1.Y = CfNeckPt.Y

                        dpP2.X = NeckPt.X + 0.6875
                        dpP2.Y = CfNeckPt.Y + 1.8125

                        Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, 0.25, P2)
                        If P2.Y > dpP2.Y Then
                            Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, -0.25, P2)
                        End If

                        Call modCalc.LinePt(dpP2, P2, 0.25, -gdRAngle, P2)
                        Call modCalc.Locate(dpP2, P2, udtSetting.FacingWidth, P2)
                        Call modFunctionCalls.AddLineBP(P2, FShldPt)

                        dpP0.X = FExtension    'Left Side
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 0.25
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call modFunctionCalls.AddArcBP(P2, dpP1, dpP0)

                    Case ClosureTypeU.Zip, ClosureTypeU.Button
                        ' Zip and button closures also end at the extension line.
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y

                        dpP1.X = -0.25
                        dpP1.Y = CfNeckPt.Y

                        dpP2.X = NeckPt.X + 0.6875
                        dpP2.Y = CfNeckPt.Y + 1.8125

                        Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, 0.25, P2)
                        If P2.Y > dpP2.Y Then
                            Call modFunctionCalls.LocatePtArc(dpP2, dpP1, dpP0, -0.25, P2)
                        End If

                        Call modCalc.LinePt(dpP2, P2, 0.25, -gdRAngle, P2)
                        Call modCalc.Locate(dpP2, P2, udtSetting.FacingWidth, P2)
                        Call modFunctionCalls.AddLineBP(P2, FShldPt)

                        dpP0.X = FExtension    'Left Side
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 0.25
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call modFunctionCalls.AddArcBP(P2, dpP1, dpP0)
                End Select


            Case NecklineShapeF.OverNeckModeCowl, NecklineShapeF.OverNeckCowl

                ' Cowl shapes get a right-angled edge: a horizontal line FacingWidth below the
                ' neck height, and a vertical line up to the shoulder.
                dpP0.X = FShldPt.X
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                dpP1.X = 0 - udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth

                Call modFunctionCalls.AddLineBP(dpP0, dpP1)

                dpP0.X = FShldPt.X
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                dpP1.X = FShldPt.X
                dpP1.Y = FShldPt.Y

                Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            Case NecklineShapeF.Surplice
                ' Surplice starts 0.5 right of the neck point, less FacingWidth, and 1 above the
                ' neck height, joins that point to the shoulder, then arcs to centre front.
                P0.X = NeckPt.X + 0.5 - udtSetting.FacingWidth
                P0.Y = CfNeckPt.Y + 1

                Call modFunctionCalls.AddLineBP(P0, FShldPt)

                'Draw the Right line from Shoulderpoint
                dpP0.X = -udtSetting.FacingWidth 'Left Side
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                dpP1.X = P0.X + 0.05
                dpP1.Y = P0.Y - 0.25

                Call modFunctionCalls.AddArcBP(P0, dpP1, dpP0)

            Case NecklineShapeF.SweetHeart, NecklineShapeF.Oval
                ' Sweetheart and oval shapes arc from FacingWidth inside the neck to the shoulder,
                ' bending through a point 0.25 further from centre front.
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y

                Call modFunctionCalls.AddArcBP(dpP0, dpP1, FShldPt)
            Case NecklineShapeF.Square, NecklineShapeF.BoatNeck, NecklineShapeF.BoatOffShoulder

                ' Square and boat shapes get one straight line from the shoulder to FacingWidth
                ' below and inside the neck.
                dpP1.X = -udtSetting.FacingWidth 'Left Side
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth

                Call modFunctionCalls.AddLineBP(FShldPt, dpP1)
            Case NecklineShapeF.BoatPoint, NecklineShapeF.BoatOvalT, NecklineShapeF.BoatDip
                'Draw from Center Front
                dpP0.X = FShldPt.X
                ' These boat shapes drop vertically from the shoulder to FacingWidth below the
                ' neck, then run horizontally to FacingWidth from centre front.
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call modFunctionCalls.AddLineBP(FShldPt, dpP0)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        End Select

    End Sub

#End Region


End Module
