' Computes pattern-drafting geometry for bodice, sheath and skirt darts, plus the quarter-body
' chest, waist and hip widths those darts depend on, and draws finished dart legs and centers.
' Inputs come from the udtMeas, udtSetting, udtStyle and udtGlobal structures. Results return
' through ByRef points and through gd/gdp globals that later drafting reads. The side-bust
' routines share one order: size widths with GetChest, GetWaist and GetHip, get the waist dart
' angle from CalcWaistDartAngle, then swing points about the bust point and intersect lines.
' Module fields and globals such as gdpBShldPt are rewritten in place, so call order changes
' results.
Option Strict Off
Option Explicit On
Imports System.Math
Module modDartCalculations
    ''' <summary>
    ''' Module-level working fields. Most methods assign the ones they use before reading them.
    ''' GetChest, GetWaist, GetHip and CalcWaistDartAngle also write FHip, BHip, FChest, BChest,
    ''' Depth, Cwd and BWaist here as a side effect, so a value left by one call can feed the next
    ''' caller.
    ''' </summary>
    Private BArmDepth As modStructures.Point2d
    Private BWDart As Double
    Private lReturnVal As Long
    Dim Distance As Double
    Dim WaistLeftDart As modStructures.Point2d
    Dim WaistRightDart As modStructures.Point2d
    Dim BShHt As Double
    Dim BladeLevel2 As Double
    Dim Blade As Double
    Dim Neck As Double
    Dim Bsw As Double
    Private FArmDepth As modStructures.Point2d
    Dim BChest As Double
    ''' <summary>
    ''' Scratch points that many methods overwrite as line ends and pivot targets; set them before
    ''' reading them.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    Dim FChest As Double
    Dim Chest As Double
    Dim Cwd As Double
    Dim FSw As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim DartLength As Double
    Private FSideWaist As modStructures.Point2d
    Dim FWaistToSide As Double
    ''' <summary>
    ''' Bust point used by CalcSheathSideDartAngle. Several methods declare a parameter or local
    ''' with the same name, which hides this field inside them.
    ''' </summary>
    Private DartPoint As modStructures.Point2d
    Dim BWaistDart As Double
    Dim ChestDiff As Double
    Dim BodyWidth As Double
    Dim dAngle As Double
    ''' <summary>
    ''' Point on the back shoulder line where the shoulder dart is centered; every back shoulder
    ''' dart method rewrites it.
    ''' </summary>
    Private MidShlth As modStructures.Point2d
    Dim LegLength As Double
    Dim BShLth As Double
    Dim Cb As Double
    Dim Fb As Double
    Private NewBShldArm As modStructures.Point2d
    Private BShldArm As modStructures.Point2d
    Private BShldNeck As modStructures.Point2d
    Private Int1 As modStructures.Point2d
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P4 As modStructures.Point2d
    ''' <summary>
    ''' Finished waist length, filled by GetDressWaistLength in the Curves side-waist methods.
    ''' </summary>
    Private FinLength As Double
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    Private SideBottomLength As Double
    ''' <summary>
    ''' Bust cup adjustment used by the side-bust routines; it stays 0 unless udtGlobal.BodyType is
    ''' 0. GetFrontDartPoint and GetBustRadius use a local of the same name instead.
    ''' </summary>
    Private BustAdj As Double
    ''' <summary>
    ''' Splits udtSetting.DartWidth across the front torso darts. One dart takes half, two darts
    ''' take a quarter each, and any other count gives 0. With DartWidth 2, one dart returns 1 and
    ''' two darts return 0.5.
    ''' </summary>
    Friend Function GetMenFrontDartWidth() As Double

        Select Case udtStyle.NumFTorsoDarts

            Case 1
                GetMenFrontDartWidth = udtSetting.DartWidth / 2

            Case 2
                GetMenFrontDartWidth = udtSetting.DartWidth / 4

            Case Else
                GetMenFrontDartWidth = 0
        End Select
    End Function
    ''' <summary>
    ''' Back counterpart of GetMenFrontDartWidth, keyed on udtStyle.NumBTorsoDarts with the same
    ''' half, quarter and zero split.
    ''' </summary>
    Friend Function GetMenBackDartWidth() As Double
        Select Case udtStyle.NumBTorsoDarts
            Case 1
                GetMenBackDartWidth = udtSetting.DartWidth / 2
            Case 2
                GetMenBackDartWidth = udtSetting.DartWidth / 4
            Case Else
                GetMenBackDartWidth = 0

        End Select
    End Function
    ''' <summary>
    ''' Places the front empire seam. It finds the side waist where the side seam crosses the
    ''' finished-length line, then sets the dart legs on either side of the upper dart point and
    ''' publishes copies to the gdp globals. FSideWaist serves as both an input line end and the
    ''' output, and the module field FWDart is overwritten.
    ''' </summary>
    Friend Sub CalcEmpireFrontDarts(ByVal SideBottom As modStructures.Point2d, ByVal FUDartPoint As modStructures.Point2d, ByVal FrontFinLength As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As modStructures.Point2d)
        Dim Point1 As modStructures.Point2d
        'Calculates the front dart width
        FWDart = GetFrontDartWidth(FWaist, FHip)

        ' Two points at Y = FrontFinLength (X 0 and -20) define a horizontal line for the
        ' intersection below; only its height matters.
        Point1.X = 0
        Point1.Y = FrontFinLength
        dpP0.X = -20
        dpP0.Y = FrontFinLength
        'finds the point at the finished length of the garment
        FindInt(SideBottom, FSideWaist, Point1, dpP0, FSideWaist)
        'Calculates the Empire dart points
        If FWDart > 0 Then
            ' The legs straddle the dart point by half the width each. FUDartPoint.X -4 with width
            ' 1 gives legs at -4.5 and -3.5, first laid at the waist, Y 0.
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            ' For ULength 2 or 3, each leg is moved FrontFinLength from its waist position toward
            ' the dart point, so the dart narrows along its slant. The Y set below discards the
            ' vertical part and keeps the X shift.
            If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
        Else
            ' With no width, both legs take the dart point's X, giving a closed dart; their Y is
            ' set below.
            WaistLeftDart.X = FUDartPoint.X
            WaistRightDart.X = FUDartPoint.X
        End If

        ' All three points are forced onto the finished-length line, whichever branch ran.
        FSideWaist.Y = FrontFinLength
        WaistRightDart.Y = FrontFinLength
        WaistLeftDart.Y = FrontFinLength
        ' Body side 0 copies the points as drafted, and side 1 negates X to mirror them across
        ' center front. Any other value leaves the globals as they were.
        Select Case giFBodySide
            Case 0
                gdpFSideWaist.X = FSideWaist.X
                gdpFSideWaist.Y = FSideWaist.Y
                gdpEmpireFRDart.X = WaistRightDart.X
                gdpEmpireFRDart.Y = WaistRightDart.Y
                gdpEmpireFLDart.X = WaistLeftDart.X
                gdpEmpireFLDart.Y = WaistLeftDart.Y
            Case 1
                gdpFSideWaist.X = -FSideWaist.X
                gdpFSideWaist.Y = FSideWaist.Y
                gdpEmpireFRDart.X = -WaistRightDart.X
                gdpEmpireFRDart.Y = WaistRightDart.Y
                gdpEmpireFLDart.X = -WaistLeftDart.X
                gdpEmpireFLDart.Y = WaistLeftDart.Y
        End Select

    End Sub
    ''' <summary>
    ''' Back empire counterpart. It puts the side waist at the hip-based side position on the
    ''' finished-length line and sets the dart legs around the upper back dart point. BArmDepth here
    ''' is the parameter, not the module field. Results go to the back gdp globals without
    ''' mirroring.
    ''' </summary>
    Friend Sub CalcEmpireBackDarts(ByVal BArmDepth As modStructures.Point2d, ByVal BUDartPoint As modStructures.Point2d, ByVal BackFinLength As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As modStructures.Point2d)
        Dim BackDartWidth As Double
        'Calculate the back dart width
        BackDartWidth = GetBackDartWidth(BWaist, BHip)
        'Calculate the Empire waist dart points
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength
        ' For ULength 2 or 3, the side point is walked BackFinLength toward the arm depth so it
        ' follows the side seam slant; its Y is reset below.
        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        End If
        If BackDartWidth > 0 Then
            WaistLeftDart.X = BUDartPoint.X - BackDartWidth / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = BUDartPoint.X + BackDartWidth / 2
            WaistRightDart.Y = 0
            If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
                Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            End If
        Else
            WaistLeftDart.X = BUDartPoint.X
            WaistRightDart.X = BUDartPoint.X
        End If

        BSideWaist.Y = BackFinLength
        WaistRightDart.Y = BackFinLength
        WaistLeftDart.Y = BackFinLength
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        gdpEmpireBRDart.X = WaistRightDart.X
        gdpEmpireBRDart.Y = WaistRightDart.Y
        gdpEmpireBLDart.X = WaistLeftDart.X
        gdpEmpireBLDart.Y = WaistLeftDart.Y
    End Sub

    ''' <summary>
    ''' Derives a bust cup offset from how far the chest exceeds the under-bust plus 4. It also
    ''' stores the offset in udtSetting.BustCupAdj for later drafting.
    ''' </summary>
    Friend Sub DefaultBustCupAdjustment(ByRef BustAdj As Double)
        Dim BustIntAdj As Integer
        Dim UnderBust As Double
        'Sets the Bust cup adjustment for a sheath dress
        UnderBust = udtMeas.UnderBust + 4
        ' CInt rounds to the nearest whole number, and halves go to the even neighbour, so 2.5
        ' becomes 2. Chest 36 with under-bust 30 gives 36 - 34 = 2.
        BustIntAdj = CInt(udtMeas.ChestCir - UnderBust)
        ' The steps for -1 through 2 are fixed. Case Else also catches -2 and below, where the
        ' formula goes negative. A difference of 4 gives (4 - 2) * 0.375 / 2 = 0.375, and -3 gives
        ' -0.9375.
        Select Case BustIntAdj
            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1
                BustAdj = -0.1875
            Case 2
                BustAdj = 0
            Case Else
                BustAdj = (BustIntAdj - 2) * 0.375 / 2
        End Select
        udtSetting.BustCupAdj = BustAdj

    End Sub

    ''' <summary>
    ''' Uses the same table as DefaultBustCupAdjustment, but only returns the value and leaves
    ''' udtSetting untouched.
    ''' </summary>
    Friend Sub BustCupAdjustment(ByRef BustAdj As Double)
        Dim BustIntAdj As Integer
        Dim UnderBust As Double

        UnderBust = udtMeas.UnderBust + 4
        BustIntAdj = CInt(udtMeas.ChestCir - UnderBust)
        Select Case BustIntAdj
            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1
                BustAdj = -0.1875
            Case 2
                BustAdj = 0
            Case Else
                BustAdj = (BustIntAdj - 2) * 0.375 / 2
        End Select

        ' Body types 1 and 2 get no adjustment, whatever the measurements.
        Select Case udtGlobal.BodyType
            Case 1, 2
                BustAdj = 0
        End Select
    End Sub

    ''' <summary>
    ''' Builds the front waist dart at the bust point with legs of equal length and returns its
    ''' opening angle. Besides its ByRef outputs, it overwrites the module fields Depth, BodyWidth,
    ''' BChest, ChestDiff, FChest, BWaist, FWaist, Cwd, BWaistDart, FSideWaist, FWaistToSide,
    ''' DartLength and P0. Callers that use Cwd afterwards get the value set here.
    ''' </summary>
    Friend Sub CalcWaistDartAngle(
        ByRef WaistLeftDart As modStructures.Point2d,
        ByRef WaistRightDart As modStructures.Point2d,
        ByRef WaistDartAngle As Double)
        Dim ChestCir As Double
        Dim WaistCir As Double
        Dim DartCenter As modStructures.Point2d
        ChestCir = udtMeas.ChestCir + udtSetting.ChestEase
        WaistCir = udtMeas.WaistCir + udtSetting.WaistEase
        ' The waist is capped at 6 below the eased chest, which bounds the dart intake: chest 36
        ' with waist 32 becomes 30.
        If WaistCir > ChestCir - 6 Then WaistCir = ChestCir - 6
        Depth = udtMeas.Cf / 3 * 2
        BodyWidth = udtMeas.ChestCir / 2
        ' The back chest uses the under-bust plus 4, and the front takes the quarter chest plus
        ' the amount the back falls short. Chest 36 with under-bust 30 gives BChest 8.5, ChestDiff
        ' 0.5 and FChest 9.5.
        BChest = (udtMeas.UnderBust + 4) / 4
        ChestDiff = ChestCir / 4 - BChest
        FChest = ChestCir / 4 + ChestDiff
        ' 0.375 of waist moves from back to front: waist 28 gives 6.625 back and 7.375 front.
        BWaist = WaistCir / 4 - 0.375
        FWaist = WaistCir / 4 + 0.375
        ' CWDart already keeps its result 0.125 short of DartPtHorz.
        Cwd = CWDart(WaistCir)
        ' The bust point sits DartPtHorz to the side of center front and 2.75 above Cf, lowered by
        ' DartPtVert.
        DartCenter.X = -udtSetting.DartPtHorz
        DartCenter.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert
        ' Side waist height: Depth + 1 less half the back length.
        Dim SideWaist As Double = Depth + 1 - udtMeas.Cb / 2
        If Cwd >= udtSetting.DartPtHorz Then Cwd = DartCenter.X - 0.125
        BWaistDart = GetSheathBackDartWidth()
        ' Side waist X is what the body half-width leaves after the back waist and the back dart.
        FSideWaist.X = -(BodyWidth - BWaist - BWaistDart)
        FSideWaist.Y = SideWaist - 0.375
        ' Front waist still to be spent between the center-front portion Cwd and the side.
        FWaistToSide = FWaist - Cwd
        WaistRightDart.X = -Cwd
        WaistRightDart.Y = 0
        DartLength = LINELENGTH(DartCenter, WaistRightDart)
        ' P0 lies FWaistToSide from the side waist toward the right leg. The left leg is then
        ' placed on the line from the bust point through P0, at the right leg's distance. This
        ' makes both legs match, and the dart takes up the excess waist.
        Locate(FSideWaist, WaistRightDart, FWaistToSide, P0)
        Locate(DartCenter, P0, DartLength, WaistLeftDart)
        ' The angle is measured at the bust point between the two legs. Callers halve it when they
        ' split the intake between the waist and the side.
        WaistDartAngle = CalcAngle(DartCenter, WaistLeftDart, WaistRightDart)

    End Sub

    ''' <summary>
    ''' Decides whether the back shoulder needs a dart. If so, it places the tip and legs so that
    ''' closing the dart brings the back shoulder to the front shoulder length gdFShLth. Sets
    ''' gbBackShoulderDart, gdBShldDiff and the gdp back dart points, and may move gdpBShldPt.
    ''' </summary>
    Friend Sub CalcBackShoulderDarts()
        gbBackShoulderDart = False
        Select Case udtStyle.BDarts
            Case 5, 8
                ' Long-shoulder styles raise the shoulder point 0.25, then set it exactly gdFShLth
                ' from the neck point, so no excess is left to dart.
                If udtSetting.ShoulderLength <> 0 Then
                    '** Long Shoulder
                    gdpBShldPt.Y = gdpBShldPt.Y + 0.25
                    Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
                End If
        End Select
        LegLength = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' The dart center sits at half the shoulder length, shifted by ShoulderDartPos along the
        ' line from the neck point. Shoulder 5.5 with offset 0.25 places it 3 from the neck.
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
        Locate(gdpBNeckPt, gdpBShldPt, LegLength, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        ' Excess of back over front shoulder length: 5.5 against 5 gives 0.5.
        gdBShldDiff = BShLth - gdFShLth
        ' A dart is made only when the excess is above 0.24, so 0.25 qualifies and 0.24 does not.
        ' Long-shoulder styles zero the excess and get no dart.
        Select Case udtStyle.BDarts
            Case 5, 8
                If udtSetting.ShoulderLength <> 0 Then
                    gdBShldDiff = 0
                Else
                    If gdBShldDiff > 0.24 Then
                        gbBackShoulderDart = True
                    End If
                End If
            Case Else
                If gdBShldDiff > 0.24 Then
                    gbBackShoulderDart = True
                End If
        End Select
        If gbBackShoulderDart = True Then
            If gdBShldDiff = 0 Then
                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                '*** TRUE back shoulder dart placement 
                LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
                Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                LocateMid(gdpBNeckPt, gdpBShldPt, gdpLeftBackDt)
                LocateMid(gdpBNeckPt, gdpBShldPt, gdpRightBackDt)
            Else
                ' The tip is BShoulderDartLength from the dart center toward center back at waist
                ' level, (-gdBodyWidth, 0).
                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                '*** TRUE back shoulder dart placement
                Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
                ' Each leg starts half the excess from the dart center, one toward the neck and
                ' one toward the shoulder; an excess of 0.5 puts them 0.25 each side. The right
                ' leg is then reset to the left leg's distance from the tip.
                Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
                LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
                Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
                Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
                ' Opening angle at the tip. The shoulder point is swung by it to NewBShldArm,
                ' where it would sit with the dart closed.
                dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
                LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
                LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
                ' The left leg moves to where the closed shoulder line from the neck meets the
                ' leg's own line to the tip. The right leg is then matched to that length so the
                ' legs sew evenly.
                FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
                LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
                Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)

            End If

        End If

    End Sub
    ''' <summary>
    ''' Moves the back shoulder excess into a neckline dart. It builds a shoulder dart and swings
    ''' the neck point by its angle into BShoulderNeck. It then places the legs on the neckline
    ''' curve and recomputes the tip toward DartPoint. Cb is ByVal, so the neck-depth reduction
    ''' stays local.
    ''' </summary>
    Friend Sub CalcBackNecklineDarts(ByRef DartPoint As modStructures.Point2d, ByVal Cb As Double, ByRef BShoulderNeck As modStructures.Point2d)
        'Calculates the back neckline darts
        Cb = Cb - udtSetting.BNeckDepth
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth
        ' An excess of 0.25 or less is raised to 0.25 and the dart flag is set either way, so each
        ' leg sits at least 0.125 from the dart center.
        If gdBShldDiff > 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        If gbBackShoulderDart = False Then
            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y
        Else
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            '*** TRUE back shoulder dart placement
            Locate(MidShlth, dpP0, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            ' Swinging the neck point about the tip by minus the dart angle gives where the neck
            ' end lands once the shoulder dart closes.
            LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, -dAngle, BShoulderNeck)
            ' Two neckline points at Cb + BNeckHeight, 0.5 and 0.75 in from center back and
            ' shifted by BMidNeckWidth, define with the neck point the arc that the left leg is
            ' placed on.
            dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BMidNeckWidth
            dpP0.Y = Cb + udtSetting.BNeckHeight
            dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BMidNeckWidth
            dpP1.Y = Cb + udtSetting.BNeckHeight
            LocateMidArc(dpP0, dpP1, gdpBNeckPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is the left leg swung by the same angle, so the dart keeps the
            ' shoulder dart's intake. The tip is then moved to BShoulderDartLength from the leg
            ' midpoint toward DartPoint.
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)
            LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
            Locate(P0, DartPoint, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
        End If

    End Sub

    ''' <summary>
    ''' Moves the back shoulder excess to the center back seam. The shoulder dart is built and
    ''' closed. Then the neck point, the center-back neck point and a mid-neck point are swung by
    ''' the dart angle, and the dart is reopened at center back. Rewrites gdpBNeckPt, gdpCbNeck,
    ''' gdpBDartMidNeck and the back dart points.
    ''' </summary>
    Friend Sub CalcBackCenterDarts(ByVal Cb As Double, ByRef BShoulderNeck As modStructures.Point2d)
        Cb = Cb - udtSetting.BNeckDepth
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth
        ' An excess under 0.25 is raised to 0.25, and exactly 0.25 keeps its value; the dart flag
        ' is set either way.
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        If gbBackShoulderDart = False Then
            BShoulderNeck.X = gdpBNeckPt.X
            BShoulderNeck.Y = gdpBNeckPt.Y
        Else
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            '*** TRUE back shoulder dart placement
            Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            ' The angle is recomputed from the left to the right leg, so its sign is opposite to
            ' the earlier one. Swinging by it carries the neck-side points the other way.
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBNeckPt)
            LinePt(gdpBShoulderDtPt, gdpBNeckPt, LegLength, dAngle, gdpBNeckPt)
            ' The center-back neck at (-gdBodyWidth, Cb), and a point 0.5 in from it, are swung to
            ' where they lie with the shoulder dart closed.
            dpP0.X = -gdBodyWidth
            dpP0.Y = Cb
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpCbNeck)
            dpP0.X = -(gdBodyWidth - 0.5)
            dpP0.Y = Cb
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpBDartMidNeck)
            ' The right leg becomes the center-back point level with the tip, swung by the angle.
            ' The left leg is that same point unswung, so the dart opens on the center back line.
            dpP0.X = -gdBodyWidth
            dpP0.Y = gdpBShoulderDtPt.Y
            LegLength = LINELENGTH(gdpBShoulderDtPt, dpP0)
            LinePt(gdpBShoulderDtPt, dpP0, LegLength, dAngle, gdpRightBackDt)
            gdpLeftBackDt.X = -gdBodyWidth
            gdpLeftBackDt.Y = gdpBShoulderDtPt.Y
        End If
    End Sub

    ''' <summary>
    ''' Moves the back shoulder excess into an armhole dart. It closes the shoulder dart by swinging
    ''' gdpBShldPt and finds where a horizontal from the tip meets the armhole curve. It then
    ''' reopens the dart there, with the tip BShoulderDartLength from the new legs.
    ''' </summary>
    Friend Sub CalcBackArmscyeDarts()
        LocateMid(gdpBNeckPt, gdpBShldPt, MidShlth)
        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth
        ' An excess under 0.25 is raised to 0.25, and the dart flag is set either way.
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        Dim P2 As modStructures.Point2d
        If gbBackShoulderDart = True Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            '*** TRUE back shoulder dart placement
            Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)
            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            ' Left-to-right angle. Swinging the shoulder point by its negative closes the shoulder
            ' dart and rewrites gdpBShldPt.
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, -dAngle, gdpBShldPt)
            ' Two armhole guide points below the new shoulder point: 5 and 6.5 down (adjusted by
            ' BChestLevel and Armdrop) and 0.5 in plus BChestWidth across.
            dpP0.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
            dpP0.Y = gdpBShldPt.Y - 5 + udtSetting.BChestLevel - udtSetting.Armdrop
            dpP1.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
            dpP1.Y = gdpBShldPt.Y - 6.5 + udtSetting.BChestLevel - udtSetting.Armdrop
            ' P0, on X 0 level with the tip, forms a horizontal through the tip. FindArcInt meets
            ' it with the armhole curve through the shoulder point and the two guide points,
            ' giving the left leg.
            P0.X = 0
            P0.Y = gdpBShoulderDtPt.Y
            FindArcInt(gdpBShoulderDtPt, P0, gdpBShldPt, dpP0, dpP1, gdpLeftBackDt, P0, lReturnVal)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            ' The right leg is the left leg swung by the dart angle about the tip, which keeps the
            ' intake. The tip is then moved to BShoulderDartLength from the leg midpoint toward
            ' the old tip.
            LinePt(gdpBShoulderDtPt, gdpLeftBackDt, LegLength, -dAngle, gdpRightBackDt)
            LocateMid(gdpLeftBackDt, gdpRightBackDt, P2)
            Locate(P2, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
        End If
    End Sub

    ''' <summary>
    ''' Side bust dart for knit sheaths, drafted from Cb rather than Cf. Half of the front waist
    ''' dart angle is turned into a side dart at the bust point. The side seam is trued with the
    ''' dart closed, and the dart center and tip are placed. FSideWaist here is the parameter, not
    ''' the module field.
    ''' </summary>
    Friend Sub CalcSheathSideBustDartKnits(
        ByRef DartPoint As modStructures.Point2d,
        ByRef SideTop As modStructures.Point2d,
        ByRef SideBottom As modStructures.Point2d,
        ByRef FSideWaist As modStructures.Point2d,
        ByRef FArmDepth As modStructures.Point2d,
        ByRef SideDartCenter As modStructures.Point2d,
        ByRef SideDartPt As modStructures.Point2d)
        Dim SideSeamAngle As Double
        Dim WaistDartAngle As Double
        Dim AngleRad As Double

        ' Reset to 0 so that body types other than 0 get no adjustment.
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If
        GetChest(FChest, BChest)
        Dim WaistCir As Double
        ' WaistCir receives the front quarter waist, not a circumference.
        GetWaist(WaistCir, BWaist)
        GetHip(FHip, BHip)
        ' The point is replaced just below, so this call's lasting effect is on gdFrontWaist and
        ' gdpFSideWaist.
        GetFrontSideWaist(FChest, WaistCir, FHip, FSideWaist)
        ' Depth Cb/2 puts the arm depth halfway up the back length, with the waist at Y 0.
        Depth = udtMeas.Cb / 2
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        FSideWaist.X = -WaistCir
        FSideWaist.Y = 0
        DartPoint.X = -udtSetting.DartPtHorz
        ' The bust point is Cb + 1 above the waist, lowered by DartPtVert and raised by BustAdj.
        DartPoint.Y = udtMeas.Cb + 1 - udtSetting.DartPtVert + BustAdj
        Dim P1 As modStructures.Point2d
        ' Reference point on the front chest, used only to turn DartOverride from a width into an
        ' angle.
        P1.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
        P1.Y = gdpFShldPt.Y - (gdpFShldPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
        '*** Calculate falling dart angles on lower torso part
        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
        WaistDartAngle = WaistDartAngle / 2
        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y
        ' A horizontal through the bust point meets the side seam (arm depth to side waist) at
        ' SideTop, the upper dart leg.
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(DartPoint, SideTop)
        ' Swinging SideBottom, the left waist leg and the side waist by the half angle about the
        ' bust point moves that much waist intake into the side dart.
        LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
        ' The bust adjustment raises the top by twice BustAdj and lengthens both legs by half of
        ' it: BustAdj 0.375 raises the top 0.75 and lengthens the legs 0.1875.
        SideTop.Y = SideTop.Y + BustAdj * 2
        Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)

        ' FDarts 2 moves the lower leg to 2 from the side waist, or halfway if it is nearer than
        ' 2; a leg end 1.5 away moves to 0.75. The upper leg is then swung from it by the dart
        ' angle, so the opening is kept.
        Select Case udtStyle.FDarts
            Case 2

                GetFrontSideWaist(FChest, WaistCir, FHip, FSideWaist)
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                If SideBottomLength < 2 Then
                    Distance = SideBottomLength / 2
                Else
                    Distance = 2
                End If
                SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
                Locate(FSideWaist, SideBottom, Distance, SideBottom)
                LegLength = LINELENGTH(SideBottom, DartPoint)
                LinePt(DartPoint, SideBottom, LegLength, -SideSeamAngle, SideTop)


        End Select
        ' SideBottom is offset by the current FSideWaist.Y. The side waist is then reset to the
        ' style's point at Y 0.
        SideBottom.Y = SideBottom.Y - FSideWaist.Y
        GetFrontSideWaist(FChest, WaistCir, FHip, FSideWaist)
        ' The arm-depth point, raised by the bust adjustment, is swung by the dart angle to P0,
        ' where the upper side seam lies with the dart closed. Crossing the lower leg's line with
        ' P0-to-side-waist puts SideBottom on that trued seam.
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)

        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)
        ' Straight-fit styles run the side seam straight down from the lower leg.
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = SideBottom.X
        End If
        ' DartOverride, doubled, is turned into an angle at the bust point against P1 and taken
        ' off the upper leg, which reduces the dart. The same angle is applied to the arm depth at
        ' the end.
        If udtSetting.DartOverride <> 0 Then
            AngleRad = INCHtoRAD(DartPoint, P1, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -AngleRad, SideTop)
        End If
        ' The upper leg is cut to the lower leg's length so the legs sew evenly.
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Locate(DartPoint, SideTop, LegLength, SideTop)
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        ' If the lower leg ends within 2.5 of the side waist, both legs swing up by a quarter of
        ' the dart angle to leave more seam below.
        If SideBottomLength < 2.5 Then
            SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -(SideSeamAngle / 4), SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            LinePt(DartPoint, SideBottom, LegLength, -(SideSeamAngle / 4), SideBottom)
        End If
        ' The dart center starts at the midpoint of the leg ends. It then moves to where the
        ' bust-point line through it meets the line from SideBottom to P4, which is the bust point
        ' swung about SideBottom by pi minus the seam angle there. This makes the dart fold onto
        ' the side seam. The tip is UFDartLength from the bust point toward that center.
        LocateMid(SideTop, SideBottom, SideDartCenter)
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)
        ' The arm depth is moved Armdrop toward the upper leg.
        Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, -AngleRad, FArmDepth)
        End If


    End Sub

    ''' <summary>
    ''' Looks up the center-front waist portion from the eased waist circumference, in bands rising
    ''' by 0.125 from 1.625 to 4.625. Waist 28 falls in (26.5, 28.5] and returns 2.625.
    ''' </summary>
    Friend Function CWDart(ByVal WaistCir As Double) As Double
        CWDart = 0
        ' A zero or negative waist still returns 1.625, because the later at-most-17.5 test also
        ' matches it.
        If WaistCir = 0 Then CWDart = 0
        If WaistCir <= 17.5 Then CWDart = 1.625
        If WaistCir > 17.5 And WaistCir <= 19 Then CWDart = 1.75
        If WaistCir > 19 And WaistCir <= 21.5 Then CWDart = 1.875

        If WaistCir > 21.5 And WaistCir <= 22.5 Then CWDart = 2
        If WaistCir > 22.5 And WaistCir <= 23.5 Then CWDart = 2.125
        If WaistCir > 23.5 And WaistCir <= 24.5 Then CWDart = 2.25
        If WaistCir > 24.5 And WaistCir <= 25.5 Then CWDart = 2.375
        If WaistCir > 25.5 And WaistCir <= 26.5 Then CWDart = 2.5
        If WaistCir > 26.5 And WaistCir <= 28.5 Then CWDart = 2.625
        If WaistCir > 28.5 And WaistCir <= 30.5 Then CWDart = 2.75
        If WaistCir > 30.5 And WaistCir <= 32.5 Then CWDart = 2.875

        If WaistCir > 32.5 And WaistCir <= 34.5 Then CWDart = 3
        If WaistCir > 34.5 And WaistCir <= 36.5 Then CWDart = 3.125
        If WaistCir > 36.5 And WaistCir <= 38.5 Then CWDart = 3.25
        If WaistCir > 38.5 And WaistCir <= 40.5 Then CWDart = 3.375
        If WaistCir > 40.5 And WaistCir <= 42.5 Then CWDart = 3.5
        If WaistCir > 42.5 And WaistCir <= 44.5 Then CWDart = 3.625
        If WaistCir > 44.5 And WaistCir <= 46.5 Then CWDart = 3.75
        If WaistCir > 46.5 And WaistCir <= 48.5 Then CWDart = 3.875

        If WaistCir > 48.5 And WaistCir <= 50.5 Then CWDart = 4
        If WaistCir > 50.5 And WaistCir <= 52.5 Then CWDart = 4.125
        If WaistCir > 52.5 And WaistCir <= 54.5 Then CWDart = 4.25
        If WaistCir > 54.5 And WaistCir <= 56.5 Then CWDart = 4.375
        If WaistCir > 56.5 And WaistCir <= 58.5 Then CWDart = 4.5
        If WaistCir > 58.5 Then CWDart = 4.625

        ' The result is kept 0.125 short of the bust point's horizontal offset: DartPtHorz 3.5
        ' caps a 4.625 result at 3.375.
        If CWDart >= udtSetting.DartPtHorz Then CWDart = udtSetting.DartPtHorz - 0.125

    End Function

    ''' <summary>
    ''' Quarter chest and hip widths with ease and StretchReduction, split front and back and
    ''' published to gdFrontChest, gdBackChest, gdFrontHip and gdBackHip. The hip values go to the
    ''' module fields FHip and BHip, not to parameters.
    ''' </summary>
    Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)
        Select Case udtGlobal.BodyType
            ' For body types 1 and 2, front and back chest stay equal before the side shift: chest
            ' 36, ease 2 and reduction 1 give 9.5 for both.
            Case 1, 2
                FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
                BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
                FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
                BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
                ' Straight fit sets chest and hip to the larger of the two, front and back
                ' together.
                If udtStyle.WaistFit = 3 Then
                    If FHip > FChest Then
                        FChest = FHip
                        BChest = BHip
                    ElseIf FChest > FHip Then
                        FHip = FChest
                        BHip = BChest
                    Else
                        FChest = FHip
                        BChest = BHip
                    End If
                End If
                ' SideArmPoint moves chest width between the halves: 0.25 turns 9.5 and 9.5 into
                ' 9.75 front and 9.25 back. A negative value moves width the other way.
                If udtSetting.SideArmPoint > 0 Then
                    FChest = FChest + udtSetting.SideArmPoint
                    BChest = BChest - udtSetting.SideArmPoint
                ElseIf udtSetting.SideArmPoint < 0 Then
                    FChest = FChest + udtSetting.SideArmPoint
                    BChest = BChest + Abs(udtSetting.SideArmPoint)
                End If
                gdFrontChest = FChest
                gdBackChest = BChest
                gdFrontHip = FHip
                gdBackHip = BHip
            Case Else

                FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
                BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
                FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
                BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
                If udtStyle.WaistFit = 3 Then
                    If FHip > FChest Then
                        FChest = FHip
                        BChest = BHip
                    ElseIf FChest > FHip Then
                        FHip = FChest
                        BHip = BChest
                    Else
                        FChest = FHip
                        BChest = BHip
                    End If
                Else
                    ' For other fits, the back chest comes from the under-bust plus 4 with ease
                    ' but no stretch factor, and the front gains what the back lacks, floored at
                    ' 0. Chest 36, ease 2 and under-bust 30 give a quarter of 9.5, back 9 and
                    ' front 10.
                    BChest = (udtMeas.UnderBust + 4 + udtSetting.ChestEase) / 4
                    Dim dChestDiff As Double
                    dChestDiff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest
                    If dChestDiff < 0 Then dChestDiff = 0
                    FChest = FChest + dChestDiff
                End If
                If udtSetting.SideArmPoint > 0 Then
                    FChest = FChest + udtSetting.SideArmPoint
                    BChest = BChest - udtSetting.SideArmPoint
                ElseIf udtSetting.SideArmPoint < 0 Then
                    FChest = FChest + udtSetting.SideArmPoint
                    BChest = BChest + Abs(udtSetting.SideArmPoint)
                End If

                ' SideHipPoint shifts hip width between the halves the same way; body types 1 and
                ' 2 skip this step.
                If udtSetting.SideHipPoint > 0 Then
                    FHip = FHip + udtSetting.SideHipPoint
                    BHip = BHip - udtSetting.SideHipPoint
                ElseIf udtSetting.SideHipPoint < 0 Then
                    FHip = FHip + udtSetting.SideHipPoint
                    BHip = BHip + Abs(udtSetting.SideHipPoint)
                End If
                gdFrontChest = FChest
                gdBackChest = BChest
                gdFrontHip = FHip
                gdBackHip = BHip
        End Select
    End Sub

    ''' <summary>
    ''' Quarter waist widths with ease and StretchReduction. Callers often pass a variable named
    ''' WaistCir as FWaist, so that variable receives the front quarter.
    ''' </summary>
    Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)
        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        ' Body types 1 and 2 leave the waist halves equal and add SideArmPoint to the module's
        ' FHip and BHip instead, so each call shifts those fields again.
        Select Case udtGlobal.BodyType
            Case 1, 2
                If udtSetting.SideArmPoint > 0 Then
                    FHip = FHip + udtSetting.SideArmPoint
                    BHip = BHip - udtSetting.SideArmPoint
                ElseIf udtSetting.SideArmPoint < 0 Then
                    FHip = FHip + udtSetting.SideArmPoint
                    BHip = BHip + Abs(udtSetting.SideArmPoint)

                End If
            Case Else
                ' Other body types split SideWaistPoint half each way: 0.5 gives +0.25 front and
                ' -0.25 back.
                If udtSetting.SideWaistPoint > 0 Then
                    FWaist = FWaist + (udtSetting.SideWaistPoint / 2)
                    BWaist = BWaist - (udtSetting.SideWaistPoint / 2)
                ElseIf udtSetting.SideWaistPoint < 0 Then
                    FWaist = FWaist + (udtSetting.SideWaistPoint / 2)
                    BWaist = BWaist + Abs(udtSetting.SideWaistPoint / 2)

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Quarter hip widths that also recompute the module's FChest and BChest. A caller that runs
    ''' GetChest first ends up with the chest values from here. The results are also published to
    ''' the gd chest and hip globals.
    ''' </summary>
    Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)
        Dim BChestDiff As Double

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) * udtSetting.StretchReduction
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If
        Else
            BChest = (udtMeas.UnderBust + 4 + udtSetting.ChestEase) / 4
            BChestDiff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest

            If BChestDiff < 0 Then BChestDiff = 0
            FChest = FChest + BChestDiff
        End If
        ' Body types 1 and 2 apply SideArmPoint to the hips; other body types apply it to the
        ' chest and apply SideHipPoint to the hips.
        Select Case udtGlobal.BodyType
            Case 1, 2
                If udtSetting.SideArmPoint > 0 Then
                    FHip = FHip + udtSetting.SideArmPoint
                    BHip = BHip - udtSetting.SideArmPoint
                ElseIf udtSetting.SideArmPoint < 0 Then
                    FHip = FHip + udtSetting.SideArmPoint
                    BHip = BHip + Abs(udtSetting.SideArmPoint)
                End If
            Case Else
                If udtSetting.SideArmPoint > 0 Then
                    FChest = FChest + udtSetting.SideArmPoint

                    BChest = BChest - udtSetting.SideArmPoint
                ElseIf udtSetting.SideArmPoint < 0 Then
                    FChest = FChest + udtSetting.SideArmPoint

                    BChest = BChest + Abs(udtSetting.SideArmPoint)
                End If
                If udtSetting.SideHipPoint > 0 Then
                    FHip = FHip + udtSetting.SideHipPoint
                    BHip = BHip - udtSetting.SideHipPoint
                ElseIf udtSetting.SideHipPoint < 0 Then
                    FHip = FHip + udtSetting.SideHipPoint
                    BHip = BHip + Abs(udtSetting.SideHipPoint)
                End If
        End Select
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub

    ''' <summary>
    ''' Same split as GetChest's standard-body path, without StretchReduction or body-type cases.
    ''' The hip values go to the module fields.
    ''' </summary>
    Friend Sub GetChestPMB(ByRef FChest As Double, ByRef BChest As Double)
        Dim BChestDiff As Double
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If
        Else
            BChest = (udtMeas.UnderBust + 4 + udtSetting.ChestEase) / 4
            BChestDiff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest

            If BChestDiff < 0 Then BChestDiff = 0
            FChest = FChest + BChestDiff
        End If
        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Abs(udtSetting.SideArmPoint)
        End If
        If udtSetting.SideHipPoint > 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip - udtSetting.SideHipPoint
        ElseIf udtSetting.SideHipPoint < 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip + Abs(udtSetting.SideHipPoint)
        End If
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    ''' <summary>
    ''' Unstretched quarter waists with the SideWaistPoint split, published as gdFrontWaist and
    ''' gdBackWaist. Straight fit instead uses the larger of chest and hip, less the dart widths for
    ''' this waist and hip.
    ''' </summary>
    Friend Sub GetWaistPMB(ByRef FWaist As Double, ByRef BWaist As Double)
        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)

        If udtSetting.SideWaistPoint > 0 Then
            FWaist = FWaist + (udtSetting.SideWaistPoint / 2)
            BWaist = BWaist - (udtSetting.SideWaistPoint / 2)
        ElseIf udtSetting.SideWaistPoint < 0 Then
            FWaist = FWaist + (udtSetting.SideWaistPoint / 2)
            BWaist = BWaist + Abs(udtSetting.SideWaistPoint / 2)
        End If
        Select Case udtStyle.WaistFit
            Case 3
                Call GetChest(FChest, BChest)
                Call GetHip(FHip, BHip)
                ' The dart widths use the unstretched waist, while the chest and hip come from the
                ' stretched GetChest and GetHip. The module FChest, BChest, FHip, BHip, FWDart and
                ' BWDart are all overwritten here.
                FWDart = GetFrontDartWidth(FWaist, FHip)
                BWDart = GetBackDartWidth(BWaist, BHip)
                If FHip > FChest Then
                    FChest = FHip
                    BChest = BHip
                ElseIf FChest > FHip Then
                    FHip = FChest
                    BHip = BChest
                Else
                    FChest = FHip
                    BChest = BHip
                End If
                gdFrontWaist = FChest - FWDart
                gdBackWaist = BChest - BWDart
            Case Else
                gdFrontWaist = FWaist
                gdBackWaist = BWaist
        End Select

    End Sub
    ''' <summary>
    ''' Unstretched counterpart of GetHip with no body-type cases. SideArmPoint shifts the chest and
    ''' SideHipPoint shifts the hip.
    ''' </summary>
    Friend Sub GetHipPMB(ByRef FHip As Double, ByRef BHip As Double)
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)

        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If
        Else
            BChest = (udtMeas.UnderBust + 4 + udtSetting.ChestEase) / 4
            Dim dChestDiff As Double
            dChestDiff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest

            If dChestDiff < 0 Then dChestDiff = 0
            FChest = FChest + dChestDiff
        End If

        If udtSetting.SideArmPoint = 0 Then
            '** do nothing
        ElseIf udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Abs(udtSetting.SideArmPoint)
        End If

        If udtSetting.SideHipPoint = 0 Then
            '** leave as is
        ElseIf udtSetting.SideHipPoint > 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip - udtSetting.SideHipPoint
        ElseIf udtSetting.SideHipPoint < 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip + Abs(udtSetting.SideHipPoint)
        End If
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip

    End Sub
    ''' <summary>
    ''' Quarter chest and hip without stretch or under-bust split, shifted by SideArmPoint and
    ''' SideHipPoint. Both are then forced equal to the larger, so the side seam runs straight.
    ''' Chest 36 and hip 38 with no ease or shifts give 9.5 for all four.
    ''' </summary>
    Friend Sub GetTShirtChest(ByRef FChest As Double, ByRef BChest As Double, ByRef FHip As Double, ByRef BHip As Double)
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)

        '** Calculates arm drop for a sleeveless shell
        If udtSetting.SideArmPoint = 0 Then
            '** do nothing
        ElseIf udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest + Abs(udtSetting.SideArmPoint)
        End If

        If udtSetting.SideHipPoint = 0 Then
            '** leave as is
        ElseIf udtSetting.SideHipPoint > 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip - udtSetting.SideHipPoint
        ElseIf udtSetting.SideHipPoint < 0 Then
            FHip = FHip + udtSetting.SideHipPoint
            BHip = BHip + Abs(udtSetting.SideHipPoint)
        End If
        ' Equalizing after the shifts means the back takes whichever back value matched the larger
        ' front value.
        If FChest > FHip Then
            FHip = FChest
            BHip = BChest
        ElseIf FHip > FChest Then
            FChest = FHip
            BChest = BHip
        Else
            FHip = FChest
            BHip = BChest
        End If
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub

    ''' <summary>
    ''' Returns the back side-seam length from the arm-depth point to the side hip point, using raw
    ''' measurements without ease. It writes many module fields and gdpBShldPt along the way. It
    ''' reads BWaistDart as left by an earlier CalcWaistDartAngle call.
    ''' </summary>
    Friend Function CalcSheathBackSideseam() As Double
        Depth = udtMeas.Cf / 3 * 2
        Dim BodyWidth As Double
        ' These ease locals are never assigned, so they keep the Double default of 0.
        Dim FEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        BChest = (udtMeas.UnderBust + 4 + FEase) / 4
        Dim dChestDiff As Double
        dChestDiff = ((udtMeas.ChestCir + FEase) / 4) - BChest
        If dChestDiff < 0 Then
            dChestDiff = 0
        End If
        FChest = ((udtMeas.ChestCir + FEase) / 4) + dChestDiff
        FWaist = ((udtMeas.WaistCir + WaistEase) / 4) + 0.375
        BWaist = ((udtMeas.WaistCir + WaistEase) / 4) - 0.375
        FHip = ((udtMeas.HipCir + HipEase) / 4) + 0.5
        BHip = ((udtMeas.HipCir + HipEase) / 4) - 0.5
        BodyWidth = (udtMeas.ChestCir + FEase) / 2
        ' The module Cb becomes Depth + 1 - Cb/2 + Cb - 0.625, which equals Depth + Cb/2 + 0.375:
        ' Depth 10 with Cb 16 gives 18.375.
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Fb = Cb + 1
        Bsw = udtMeas.BWidth / 2
        Blade = Bsw - 0.5
        Neck = (((udtMeas.NeckCir + 1) / 2) - 1) / 2
        ' Shoulder height is the leg of a right triangle with gdBSlope as hypotenuse and half the
        ' back width as base: slope 17 with width 16 gives sqrt(289 - 64) = 15. A slope shorter
        ' than half the width makes Sqrt return NaN.
        BShHt = Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2)
        ' The blade level is 70% of the way down from the shoulder height to Depth: 15 and 10 give
        ' 11.5.
        BladeLevel2 = BShHt - ((BShHt - Depth) * 0.7)

        BShldNeck.X = BodyWidth - (Neck - 0.25)
        BShldNeck.Y = Fb
        BShldArm.X = BodyWidth - Bsw
        BShldArm.Y = BShHt
        FSideWaist.X = -(BodyWidth - BWaistDart - BWaist)
        FSideWaist.Y = Depth + 1 - (udtMeas.Cb / 2)
        FArmDepth.X = -(BodyWidth - BChest)
        FArmDepth.Y = Depth
        gdpBShldPt.X = -(BodyWidth - Bsw)
        gdpBShldPt.Y = BShHt
        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        ' P1 is FArmDepth turned about the side waist by gdRAngle. Its line through the side waist
        ' is then crossed with the waist line at Y 0.
        LinePt(FSideWaist, FArmDepth, LegLength, gdRAngle, P1)
        '** Adjust side back hip point
        dpP0.X = -(BodyWidth - (BHip - 0.75))
        dpP0.Y = 0
        dpP1.X = -BodyWidth
        dpP1.Y = 0
        ' If the crossing lands past center back, P1 is raised 0.1 and the lines are crossed once
        ' more.
        FindInt(dpP0, dpP1, P1, FSideWaist, P0)
        If P0.X < dpP1.X Then
            P1.Y = P1.Y + 0.1
            FindInt(dpP0, dpP1, P1, FSideWaist, P0)
        End If

        ' Half the angle at the blade point, between the side waist and P0, is used to swing the
        ' arm depth when the hip side point lies wider than it.
        dpP0.X = -(BodyWidth - Blade)
        dpP0.Y = BladeLevel2 - udtSetting.Armdrop
        dAngle = CalcAngle(dpP0, FSideWaist, P0)
        dAngle = dAngle / 2
        dpP0.X = -(BodyWidth - Blade)
        dpP0.Y = BladeLevel2 - udtSetting.Armdrop
        LegLength = LINELENGTH(dpP0, FArmDepth)
        If Not (-(BodyWidth - (BHip - 0.75)) >= FArmDepth.X) Then
            LinePt(dpP0, FArmDepth, LegLength, -dAngle, FArmDepth)
        End If
        dpP0.X = -(BodyWidth - (BHip - 0.75))
        dpP0.Y = 0
        ' The result is the straight distance from the arm depth, swung or not, to the hip side
        ' point.
        CalcSheathBackSideseam = LINELENGTH(FArmDepth, dpP0)

    End Function
    ''' <summary>
    ''' Front bodice with both a side bust dart and a waist dart. It sizes the front and gets the
    ''' waist dart angle, then moves part of that angle into the side dart by swinging points about
    ''' the bust point. It trues the side seam with the dart closed and places the center and tip of
    ''' both darts. The WaistLeftDart and WaistRightDart parameters come back moved.
    ''' </summary>
    Friend Sub CalcBodiceSideBustDart(
        ByRef WaistLeftDart As modStructures.Point2d,
        ByRef WaistRightDart As modStructures.Point2d,
        ByRef SideTop As modStructures.Point2d,
        ByRef SideBottom As modStructures.Point2d,
        ByRef FSideWaist As modStructures.Point2d,
        ByRef FArmDepth As modStructures.Point2d,
        ByRef SideDartCenter As modStructures.Point2d,
        ByRef SideDartPt As modStructures.Point2d,
        ByRef WaistDartCenter As modStructures.Point2d,
        ByRef WaistDartPt As modStructures.Point2d)
        Dim SideSeamAngle As Double
        Dim WaistDartAngle As Double
        Dim WaistCir As Double
        Dim AngleRad As Double
        Dim Point As modStructures.Point2d
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If
        FSw = udtMeas.FWidth / 2
        ' Chest reference point, FSw less 0.25 in from center front and adjusted by FChestWidth;
        ' it is used only to turn DartOverride into an angle.
        Chest = FSw - 0.25 + udtSetting.FChestWidth
        Depth = udtMeas.Cf / 3 * 2
        '*** Calculates the chest, waist and hip measurements
        GetChest(FChest, BChest)

        GetWaist(WaistCir, BWaist)
        Cwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
        Dim DartPoint As modStructures.Point2d
        DartPoint.X = -udtSetting.DartPtHorz
        DartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
        Dim SideWaist As Double = Depth + 1 - (udtMeas.Cb / 2)
        ' The side waist starts 0.75 in from the module FHip left by GetChest, then is negated to
        ' the left of center front.
        FSideWaist.X = FHip - 0.75
        FSideWaist.Y = SideWaist
        Point.X = -Chest
        Point.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + BustAdj * 2
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        FSideWaist.X = -FSideWaist.X
        FSideWaist.Y = FSideWaist.Y
        '*** Calculate falling dart angles on lower torso part
        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
        ' Dart styles 8, 9 and 12 transfer half the angle to the side. Other styles also transfer
        ' half unless WaistFit is 1 or 2, which keeps the full angle.
        Select Case udtStyle.FDarts
            Case 8, 9, 12
                WaistDartAngle = WaistDartAngle / 2
            Case Else
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                Else
                    WaistDartAngle = WaistDartAngle / 2
                End If
        End Select
        ' Keeps the left leg at least 0.125 to the left of the right leg.
        If WaistLeftDart.X > WaistRightDart.X Then WaistLeftDart.X = WaistRightDart.X - 0.125
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        ' LocatePtArc gets the left leg, a guide point 0.25 right of the side waist, the side
        ' waist and the length WaistCir - Cwd. The side waist is reset from these, so the front
        ' waist left after the center portion spans from the left leg to the side.
        LocatePtArc(WaistLeftDart, dpP1, FSideWaist, WaistCir - Cwd, FSideWaist)

        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y
        ' A horizontal through the bust point meets the side seam at SideTop. SideBottom, the left
        ' waist leg and the side waist are then swung about the bust point by the chosen angle.
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(DartPoint, SideTop)
        LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
        SideTop.Y = SideTop.Y + BustAdj * 2
        Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)

        ' As in the sheath routines, the raised arm depth swung by the dart angle gives P0.
        ' SideBottom then moves onto the trued seam from P0 to the side waist.
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)

        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)
        If udtSetting.DartOverride <> 0 Then
            AngleRad = INCHtoRAD(DartPoint, Point, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -AngleRad, SideTop)
        End If
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Locate(DartPoint, SideTop, LegLength, SideTop)
        ' FDarts 2 moves the lower leg to 2 from the side waist, or halfway if it is nearer, then
        ' swings the upper leg from it by the dart angle.
        Select Case udtStyle.FDarts
            Case 2
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                If SideBottomLength < 2 Then
                    Distance = SideBottomLength / 2
                Else
                    Distance = 2
                End If
                SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
                Locate(FSideWaist, SideBottom, Distance, SideBottom)
                LegLength = LINELENGTH(SideBottom, DartPoint)
                LinePt(DartPoint, SideBottom, LegLength, -SideSeamAngle, SideTop)
        End Select
        ' Keeps the upper leg end at least 0.125 above the lower one.
        If SideTop.Y < SideBottom.Y Then SideTop.Y = SideBottom.Y + 0.125
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = SideBottom.X
        End If

        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        ' For FDarts 1, a lower leg within 2.5 of the side waist swings both legs up by half the
        ' dart angle, more than the quarter the sheath routines use.
        Select Case udtStyle.FDarts
            Case 1
                If SideBottomLength < 2.5 Then
                    SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
                    LegLength = LINELENGTH(DartPoint, SideTop)
                    LinePt(DartPoint, SideTop, LegLength, -(SideSeamAngle / 2), SideTop)
                    LegLength = LINELENGTH(DartPoint, SideBottom)
                    LinePt(DartPoint, SideBottom, LegLength, -(SideSeamAngle / 2), SideBottom)
                End If
        End Select

        ' The side dart center and tip are trued as in the knit sheath routine. The waist dart is
        ' then trued the same way against the center-front waist point (0, 0), and its tip set
        ' UFDartLength from the bust point.
        LocateMid(SideTop, SideBottom, SideDartCenter)
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)

        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        dpP0.X = 0
        dpP0.Y = 0

        dAngle = CalcAngle(WaistRightDart, DartPoint, dpP0)
        LegLength = LINELENGTH(DartPoint, WaistRightDart)
        LinePt(WaistRightDart, DartPoint, LegLength, 3.14159265358979 - dAngle, P1)
        FindInt(DartPoint, WaistDartCenter, WaistRightDart, P1, WaistDartCenter)
        Locate(DartPoint, WaistDartCenter, udtSetting.UFDartLength, WaistDartPt)
        ' The arm depth moves Armdrop from the raised arm depth toward the upper leg, and it takes
        ' the override rotation if there is one.
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        Locate(dpP0, SideTop, udtSetting.Armdrop, FArmDepth)
        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, -AngleRad, FArmDepth)
        End If

    End Sub

    ''' <summary>
    ''' Woven sheath side bust dart, drafted from Cf. It is like the bodice routine, except the side
    ''' waist starts from the back width and back dart. After the transfer, the side waist is reset
    ''' to the hip side point at Y 0, so the lower leg is trued toward the hip.
    ''' </summary>
    Friend Sub CalcSheathSideBustDart(
        ByRef SideTop As modStructures.Point2d,
        ByRef SideBottom As modStructures.Point2d,
        ByRef FSideWaist As modStructures.Point2d,
        ByRef FArmDepth As modStructures.Point2d,
        ByRef SideDartCenter As modStructures.Point2d,
        ByRef SideDartPt As modStructures.Point2d)
        Dim SideSeamAngle As Double
        Dim WaistDartAngle As Double
        Dim WaistCir As Double
        Dim AngleRad As Double
        Dim Point As modStructures.Point2d
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        GetChest(FChest, BChest)

        GetWaist(WaistCir, BWaist)
        GetHip(FHip, BHip)
        ' Raglan replaces the chest and hip widths with the equalized T-shirt values.
        If udtStyle.StyleName = "Raglan" Then
            GetTShirtChest(FChest, BChest, FHip, BHip)

        End If

        Depth = udtMeas.Cf / 3 * 2
        Dim SideWaist As Double = Depth + 1 - (udtMeas.Cb / 2)
        Dim DartPoint As modStructures.Point2d
        DartPoint.X = -udtSetting.DartPtHorz
        DartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
        Cwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
        BWDart = GetSheathBackDartWidth()
        ' The side waist starts at gdBodyWidth less the back quarter waist and the back dart
        ' width, 0.375 below the side-waist level, and is then negated.
        FSideWaist.X = gdBodyWidth - BWaist - BWDart
        FSideWaist.Y = SideWaist - 0.375


        Point.X = -((udtMeas.FWidth / 2) - 0.25) + udtSetting.FChestWidth
        ' Chest reference point, FWidth/2 less 0.25 in, at the midpoint between Depth and Cf,
        ' raised by FChestLevel and the bust adjustment.
        Point.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel + BustAdj * 2
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        FSideWaist.X = -FSideWaist.X
        FSideWaist.Y = FSideWaist.Y
        '*** Calculate falling dart angles on lower torso part
        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
        WaistDartAngle = WaistDartAngle / 2
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        LocatePtArc(WaistLeftDart, dpP1, FSideWaist, WaistCir - Cwd, FSideWaist)

        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(DartPoint, SideTop)
        LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
        SideTop.Y = SideTop.Y + BustAdj * 2
        Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)

        Select Case udtStyle.FDarts

            ' Here FDarts 2 moves the lower leg halfway toward the side waist, with no limit of 2.
            Case 2

                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                Distance = SideBottomLength / 2
                SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
                Locate(FSideWaist, SideBottom, Distance, SideBottom)
                LegLength = LINELENGTH(SideBottom, DartPoint)
                LinePt(DartPoint, SideBottom, LegLength, -SideSeamAngle, SideTop)

        End Select
        ' SideBottom is offset by FSideWaist.Y before the side waist becomes the hip side point,
        ' 0.75 in from the front hip at Y 0.
        SideBottom.Y = SideBottom.Y - FSideWaist.Y
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = 0
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = SideBottom.X

        End If
        ' FDarts 1 swings the upper leg by a further half of the already halved waist angle.
        If udtStyle.FDarts = 1 Then
            dAngle = WaistDartAngle / 2
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, dAngle, SideTop)
        End If
        If udtSetting.DartOverride <> 0 Then
            AngleRad = INCHtoRAD(DartPoint, Point, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -AngleRad, SideTop)
        End If
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Locate(DartPoint, SideTop, LegLength, SideTop)
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        ' If the lower leg ends within 2.5 of the side waist, both legs swing up by a quarter of
        ' the dart angle.
        If SideBottomLength < 2.5 Then
            SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -(SideSeamAngle / 4), SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            LinePt(DartPoint, SideBottom, LegLength, -(SideSeamAngle / 4), SideBottom)
        End If

        ' The dart center and tip are trued as in the other sheath routines, using the function
        ' form LocateMid1 for the midpoint.
        SideDartCenter = LocateMid1(SideTop, SideBottom)
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)

        ' The arm depth moves only when Armdrop is non-zero.
        If udtSetting.Armdrop <> 0 Then
            Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
        End If
        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, -AngleRad, FArmDepth)
        End If
    End Sub

    ''' <summary>
    ''' Lining version of CalcSheathSideBustDart without the FDarts adjustments. DartPoint is
    ''' returned through a parameter.
    ''' </summary>
    Friend Sub CalcLiningSheathSideBustDart(
        ByRef DartPoint As modStructures.Point2d,
        ByRef SideTop As modStructures.Point2d,
        ByRef SideBottom As modStructures.Point2d,
        ByRef FSideWaist As modStructures.Point2d,
        ByRef FArmDepth As modStructures.Point2d,
        ByRef SideDartCenter As modStructures.Point2d,
        ByRef SideDartPt As modStructures.Point2d)
        Dim SideSeamAngle As Double
        Dim WaistDartAngle As Double
        Dim WaistCir As Double
        Dim AngleRad As Double
        Dim Point As modStructures.Point2d
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        GetChest(FChest, BChest)

        GetWaist(WaistCir, BWaist)
        GetHip(FHip, BHip)
        If udtStyle.StyleName = "Raglan" Then
            GetTShirtChest(FChest, BChest, FHip, BHip)

        End If

        Depth = udtMeas.Cf / 3 * 2
        DartPoint.X = -udtSetting.DartPtHorz
        DartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
        Cwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
        If Cwd >= DartPoint.X Then Cwd = DartPoint.X - 0.125


        BWDart = GetSheathBackDartWidth()
        FSideWaist.X = gdBodyWidth - BWaist - BWDart
        FSideWaist.Y = Depth + 1 - (udtMeas.Cb / 2)


        Point.X = -((udtMeas.FWidth / 2) - 0.25) + udtSetting.FChestWidth
        ' Unlike in the sheath routine, the chest reference point is lowered by Armdrop.
        Point.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + BustAdj * 2
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        FSideWaist.X = -FSideWaist.X
        FSideWaist.Y = FSideWaist.Y
        ' This call recomputes the module Cwd that WaistCir - Cwd uses below.
        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
        WaistDartAngle = WaistDartAngle / 2
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        LocatePtArc(WaistLeftDart, dpP1, FSideWaist, WaistCir - Cwd, FSideWaist)

        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(DartPoint, SideTop)
        LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
        SideTop.Y = SideTop.Y + BustAdj * 2
        Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)
        ' Same order as the sheath: offset SideBottom, reset the side waist to the hip point at Y
        ' 0, then true the lower leg against the seam from the swung arm depth.
        SideBottom.Y = SideBottom.Y - FSideWaist.Y
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = 0
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = SideBottom.X

        End If

        If udtSetting.DartOverride <> 0 Then
            AngleRad = INCHtoRAD(DartPoint, Point, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -AngleRad, SideTop)
        End If
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Locate(DartPoint, SideTop, LegLength, SideTop)
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        If SideBottomLength < 2.5 Then
            SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -(SideSeamAngle / 4), SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            LinePt(DartPoint, SideBottom, LegLength, -(SideSeamAngle / 4), SideBottom)
        End If

        SideDartCenter = LocateMid1(SideTop, SideBottom)
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)

        If udtSetting.Armdrop <> 0 Then
            Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
        End If
        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, -AngleRad, FArmDepth)
        End If

    End Sub

    ''' <summary>
    ''' Same steps as CalcSheathSideBustDartKnits, except that GetFrontSideWaist is not called
    ''' before the FDarts 2 step. That step therefore measures from the swung side waist, and
    ''' gdFrontWaist is set only later.
    ''' </summary>
    Friend Sub CalcKnitSheathSideBustDart(
        ByRef DartPoint As modStructures.Point2d,
        ByRef SideTop As modStructures.Point2d,
        ByRef SideBottom As modStructures.Point2d,
        ByRef FSideWaist As modStructures.Point2d,
        ByRef FArmDepth As modStructures.Point2d,
        ByRef SideDartCenter As modStructures.Point2d,
        ByRef SideDartPt As modStructures.Point2d)
        Dim SideSeamAngle As Double
        Dim WaistDartAngle As Double
        Dim AngleRad As Double
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        GetChest(FChest, BChest)
        Dim WaistCir As Double
        GetWaist(WaistCir, BWaist)
        GetHip(FHip, BHip)
        ' Cb-based drafting: the arm depth sits at half the back length and the bust point Cb + 1
        ' up.
        Depth = udtMeas.Cb / 2
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        FSideWaist.X = -WaistCir
        FSideWaist.Y = 0
        DartPoint.X = -udtSetting.DartPtHorz
        DartPoint.Y = udtMeas.Cb + 1 - udtSetting.DartPtVert + BustAdj
        Dim P1 As modStructures.Point2d
        P1.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
        P1.Y = gdpFShldPt.Y - (gdpFShldPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
        '*** Calculate falling dart angles on lower torso part
        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
        WaistDartAngle = WaistDartAngle / 2
        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(DartPoint, SideTop)
        LinePt(DartPoint, SideTop, DartLength, WaistDartAngle, SideBottom)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
        SideTop.Y = SideTop.Y + BustAdj * 2
        Locate(DartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(DartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)

        Select Case udtStyle.FDarts
            Case 2

                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                If SideBottomLength < 2 Then
                    Distance = SideBottomLength / 2
                Else
                    Distance = 2
                End If
                SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
                Locate(FSideWaist, SideBottom, Distance, SideBottom)
                LegLength = LINELENGTH(SideBottom, DartPoint)
                LinePt(DartPoint, SideBottom, LegLength, -SideSeamAngle, SideTop)


        End Select
        SideBottom.Y = SideBottom.Y - FSideWaist.Y
        ' The side waist is reset to the style's point at Y 0 before the lower leg is trued.
        GetFrontSideWaist(FChest, WaistCir, FHip, FSideWaist)
        dAngle = CalcAngle(DartPoint, SideTop, SideBottom)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)

        FindInt(DartPoint, SideBottom, P0, FSideWaist, SideBottom)
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = SideBottom.X

        End If
        If udtSetting.DartOverride <> 0 Then
            AngleRad = INCHtoRAD(DartPoint, P1, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -AngleRad, SideTop)
        End If
        LegLength = LINELENGTH(DartPoint, SideBottom)
        Locate(DartPoint, SideTop, LegLength, SideTop)
        SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
        If SideBottomLength < 2.5 Then
            SideSeamAngle = CalcAngle(DartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(DartPoint, SideTop)
            LinePt(DartPoint, SideTop, LegLength, -(SideSeamAngle / 4), SideTop)
            LegLength = LINELENGTH(DartPoint, SideBottom)
            LinePt(DartPoint, SideBottom, LegLength, -(SideSeamAngle / 4), SideBottom)
        End If
        LocateMid(SideTop, SideBottom, SideDartCenter)
        dAngle = CalcAngle(SideBottom, DartPoint, FSideWaist)
        LegLength = LINELENGTH(DartPoint, SideBottom)
        LinePt(SideBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)
        FindInt(DartPoint, SideDartCenter, SideBottom, P4, SideDartCenter)
        Locate(DartPoint, SideDartCenter, udtSetting.UFDartLength, SideDartPt)
        Locate(FArmDepth, SideTop, udtSetting.Armdrop, FArmDepth)
        If udtSetting.DartOverride <> 0 Then
            LegLength = LINELENGTH(DartPoint, FArmDepth)
            LinePt(DartPoint, FArmDepth, LegLength, -AngleRad, FArmDepth)
        End If

    End Sub

    ''' <summary>
    ''' Runs the woven sheath side-dart construction on scratch points, with P3 as the upper and P7
    ''' as the lower leg end, and returns the final angle between them less a fixed offset. It skips
    ''' the FDarts, DartOverride and short-leg steps. It overwrites the module fields DartPoint,
    ''' FSideWaist, WaistLeftDart and FArmDepth.
    ''' </summary>
    Friend Function CalcSheathSideDartAngle() As Double
        Dim WaistDartAngle As Double
        Dim WaistCir As Double
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If
        FSw = udtMeas.FWidth / 2
        Chest = FSw - 0.25 + udtSetting.FChestWidth
        Depth = udtMeas.Cf / 3 * 2
        GetChest(FChest, BChest)

        GetWaist(WaistCir, BWaist)
        GetHip(FHip, BHip)
        DartPoint.X = -udtSetting.DartPtHorz
        DartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
        Cwd = CWDart(udtMeas.WaistCir + udtSetting.WaistEase)
        If Cwd >= DartPoint.X Then Cwd = DartPoint.X - 0.125
        ' The side waist starts 0.75 in from the front hip at Y 0, then is negated.
        FSideWaist.X = FHip - 0.75
        FSideWaist.Y = 0
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        FSideWaist.X = -FSideWaist.X
        FSideWaist.Y = FSideWaist.Y
        ' Recomputes the module Cwd, which WaistCir - Cwd uses below.
        CalcWaistDartAngle(WaistLeftDart, WaistRightDart, WaistDartAngle)
        WaistDartAngle = WaistDartAngle / 2

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        LocatePtArc(WaistLeftDart, dpP1, FSideWaist, WaistCir - Cwd, FSideWaist)
        dpP1.X = DartPoint.X - 1
        dpP1.Y = DartPoint.Y

        Dim P3 As modStructures.Point2d
        FindInt(FArmDepth, FSideWaist, DartPoint, dpP1, P3)
        DartLength = LINELENGTH(DartPoint, P3)
        Dim P7 As modStructures.Point2d
        LinePt(DartPoint, P3, DartLength, WaistDartAngle, P7)
        LegLength = LINELENGTH(WaistLeftDart, DartPoint)
        LinePt(DartPoint, WaistLeftDart, LegLength, WaistDartAngle, WaistLeftDart)
        LegLength = LINELENGTH(FSideWaist, DartPoint)
        LinePt(DartPoint, FSideWaist, LegLength, WaistDartAngle, FSideWaist)
        P3.Y = P3.Y + BustAdj * 2
        Locate(DartPoint, P3, DartLength + BustAdj / 2, P3)
        Locate(DartPoint, P7, DartLength + BustAdj / 2, P7)
        P7.Y = P7.Y - FSideWaist.Y
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = 0
        dAngle = CalcAngle(DartPoint, P3, P7)
        dpP0.X = FArmDepth.X
        dpP0.Y = FArmDepth.Y + BustAdj * 2
        LegLength = LINELENGTH(dpP0, DartPoint)
        LinePt(DartPoint, dpP0, LegLength, dAngle, P0)
        ' The lower leg end is placed on the trued side seam, as in CalcSheathSideBustDart.
        FindInt(DartPoint, P7, P0, FSideWaist, P7)

        ' The upper leg is cut to the lower leg's length before the angle is measured.
        LegLength = LINELENGTH(DartPoint, P7)
        Locate(DartPoint, P3, LegLength, P3)

        CalcSheathSideDartAngle = CalcAngle(DartPoint, P3, P7) - 0.022222222222222223
    End Function
    ''' <summary>
    ''' DrawDartCenter gets the dart center and tip, then a line is added from each leg end to
    ''' SideDartCenter. The center should already be trued, as the side-bust routines leave it.
    ''' </summary>
    Friend Sub TrueSideDartEnd(ByRef SideDartCenter As modStructures.Point2d, ByRef SideDartPt As modStructures.Point2d, ByRef SideTop As modStructures.Point2d, ByRef SideBottom As modStructures.Point2d)
        'Draws the side dart for the front bodice
        DrawDartCenter(SideDartCenter, SideDartPt)
        AddLineBP(SideTop, SideDartCenter)
        AddLineBP(SideBottom, SideDartCenter)
    End Sub

    ''' <summary>
    ''' Draws a waist dart from two leg ends and a tip without truing. The center sits 0.125 beyond
    ''' the leg midpoint, away from the tip, because Locate is given a negative distance toward
    ''' DartPt1.
    ''' </summary>
    Friend Sub TrueDartEnd1(ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByVal DartPt1 As modStructures.Point2d)


        'Calculates and draws the waist dart legs
        Dim DartCenter As modStructures.Point2d
        LocateMid(RDart1, LDart1, DartCenter)
        Locate(DartCenter, DartPt1, -0.125, DartCenter)
        '** Front left and right waist darts
        AddLineBP(DartCenter, RDart1)
        AddLineBP(DartCenter, LDart1)
        DrawDartCenter(DartCenter, DartPt1)

    End Sub
    ''' <summary>
    ''' Trues and draws a dart from its leg ends. The center starts at their midpoint and moves onto
    ''' the line from DartBottom to P4, the dart point swung by pi minus the angle at DartBottom, so
    ''' the dart folds onto its seam. DartPt receives the tip, UFDartLength from DartPoint.
    ''' </summary>
    Friend Sub TrueDartEnd(ByRef DartTop As modStructures.Point2d, ByRef DartBottom As modStructures.Point2d, ByRef IntPt As modStructures.Point2d, ByRef DartPoint As modStructures.Point2d, ByRef DartPt As modStructures.Point2d)


        'Calculates and draws the waist dart legs
        Dim DartCenter As modStructures.Point2d
        LocateMid(DartTop, DartBottom, DartCenter)
        ' Dart style 7 uses gdRAngle instead of the measured angle at DartBottom.
        If udtStyle.FDarts = 7 Then
            dAngle = gdRAngle
        Else
            dAngle = CalcAngle(DartBottom, DartPoint, IntPt)
        End If
        LegLength = LINELENGTH(DartPoint, DartBottom)
        LinePt(DartBottom, DartPoint, LegLength, 3.14159265358979 - dAngle, P4)

        FindInt(DartPoint, DartCenter, DartBottom, P4, DartCenter)
        Locate(DartPoint, DartCenter, udtSetting.UFDartLength, DartPt)
        DrawDartCenter(DartCenter, DartPt)
        '** Front left and right waist darts
        AddLineBP(DartTop, DartCenter)
        AddLineBP(DartBottom, DartCenter)

    End Sub
    ''' <summary>
    ''' Draws a waist dart that is already trued: DrawDartCenter, then a line from each leg end to
    ''' the center.
    ''' </summary>
    Friend Sub TrueWaistDartEnd(ByRef WaistDartPt As modStructures.Point2d, ByRef WaistDartCenter As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d)
        'Draws the waist dart
        DrawDartCenter(WaistDartPt, WaistDartCenter)
        AddLineBP(WaistRightDart, WaistDartCenter)
        AddLineBP(WaistLeftDart, WaistDartCenter)
    End Sub

    ''' <summary>
    ''' Trues and draws the back shoulder dart from the global leg and tip points, first moving
    ''' gdpBShoulderDtPt to its final distance from the leg midpoint.
    ''' </summary>
    Friend Sub TrueBackShoulderDart()

        Dim ShoulderCenter As modStructures.Point2d
        'Calculates and draws the back shoulder dart
        LocateMid(gdpRightBackDt, gdpLeftBackDt, ShoulderCenter)
        'See if shoulder dart is for a shirt or jacket lining
        Select Case giComponentFlag
            ' Component flag 1 sets the tip BShoulderDartLength from the leg midpoint; other
            ' components use FacingWidth.
            Case 1
                Locate(ShoulderCenter, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)
            Case Else
                Locate(ShoulderCenter, gdpBShoulderDtPt, udtSetting.FacingWidth, gdpBShoulderDtPt)
        End Select

        LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
        ' The center Int1 is where the tip-to-midpoint line meets a line from the left leg, swung
        ' by pi plus the angle at the left leg between the neck and the tip, so the dart folds
        ' onto the shoulder.
        dAngle = CalcAngle(gdpLeftBackDt, gdpBNeckPt, gdpBShoulderDtPt)
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, 3.14159265358979 + dAngle, P1)
        FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)
        DrawDartCenter(gdpBShoulderDtPt, Int1)
        ' Garment type 1 with back dart style 2 matches the right leg to the left leg's length and
        ' draws both with DrawDartLeg; other cases add plain lines.
        If giGarmentType = 1 Then
            Select Case udtStyle.BDarts
                Case 2
                    LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
                    Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
                    DrawDartLeg(gdpLeftBackDt, Int1)
                    DrawDartLeg(gdpRightBackDt, Int1)
                Case Else
                    AddLineBP(gdpLeftBackDt, Int1)
                    AddLineBP(gdpRightBackDt, Int1)
            End Select
        Else
            AddLineBP(gdpLeftBackDt, Int1)
            AddLineBP(gdpRightBackDt, Int1)
        End If

    End Sub

    ''' <summary>
    ''' Facing version. It trues the center the same way, then returns a tip FacingWidth from the
    ''' center toward gdpBShoulderDtPt in BShldDartPt, without moving the global tip.
    ''' </summary>
    Friend Sub TrueFacingBackShoulderDart(ByRef BShldDartPt As modStructures.Point2d)
        LocateMid(gdpLeftBackDt, gdpRightBackDt, P0)
        dAngle = CalcAngle(gdpLeftBackDt, gdpBNeckPt, gdpBShoulderDtPt)
        LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)
        LinePt(gdpLeftBackDt, gdpBShoulderDtPt, LegLength, 3.14159265358979 + dAngle, P1)
        FindInt(gdpBShoulderDtPt, P0, gdpLeftBackDt, P1, Int1)
        Locate(Int1, gdpBShoulderDtPt, udtSetting.FacingWidth, BShldDartPt)
        DrawDartCenter(BShldDartPt, Int1)

        AddLineBP(gdpLeftBackDt, Int1)
        AddLineBP(gdpRightBackDt, Int1)
    End Sub

    ''' <summary>
    ''' Draws a back waist dart whose legs meet 0.125 below their midpoint, with the center line
    ''' running from BWaistDartPt to that point.
    ''' </summary>
    Friend Sub TrueBackWaistDart(ByRef WaistLeftDart As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef BWaistDartPt As modStructures.Point2d)
        'Draws the back waist dart
        Dim BWaistDart As modStructures.Point2d
        LocateMid(WaistLeftDart, WaistRightDart, BWaistDart)
        dpP1.X = BWaistDart.X
        dpP1.Y = BWaistDart.Y - 0.125
        AddLineBP(WaistLeftDart, dpP1)
        dpP1.X = BWaistDart.X
        dpP1.Y = BWaistDart.Y - 0.125
        AddLineBP(WaistRightDart, dpP1)
        dpP1.X = BWaistDart.X
        dpP1.Y = BWaistDart.Y - 0.125
        DrawDartCenter(BWaistDartPt, dpP1)
    End Sub

    ''' <summary>
    ''' Sets the back arm depth so the back side seam from the hip side point equals the front
    ''' length gdFSideseamLength. It then resets X to the back chest position, so only the Y from
    ''' the length step survives.
    ''' </summary>
    Friend Sub CalcBackArmDepth(ByVal gdFSideseamLength As Double, ByRef BSideWaist As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d, ByRef gdpBArmDepth As modStructures.Point2d)
        LegLength = LINELENGTH(gdpBArmDepth, BSideWaist)
        LinePt(BSideWaist, gdpBArmDepth, LegLength, gdRAngle, P1)
        '** Adjust side back hip point
        dpP0.X = BSideWaist.X
        dpP0.Y = 0
        dpP1.X = -gdBodyWidth
        dpP1.Y = 0
        ' Crosses the line from P1 through the side waist with the waist line. If the crossing
        ' lands past center back, P1 is raised 0.1 and the lines are crossed once more.
        FindInt(dpP0, dpP1, P1, BSideWaist, P0)
        If P0.X < dpP1.X Then
            P1.Y = P1.Y + 0.1
            FindInt(dpP0, dpP1, P1, BSideWaist, P0)
        End If
        dAngle = CalcAngle(ArmscyeTop, BSideWaist, P0)
        dAngle = dAngle / 2
        ' When the side waist is not left of the arm depth, only the length is re-measured.
        ' Otherwise the arm depth is first swung about ArmscyeTop by minus half the angle between
        ' the side waist and P0.
        If BSideWaist.X >= gdpBArmDepth.X Then
            dpP2.X = gdpBArmDepth.X
            dpP2.Y = gdpBArmDepth.Y
            ' P0 is rebuilt as the hip side point from the module BHip, left by an earlier width
            ' call.
            P0.X = -(gdBodyWidth - (BHip - 0.75))
            P0.Y = 0
            Locate(P0, dpP2, gdFSideseamLength, gdpBArmDepth)


        Else
            dpP2.X = gdpBArmDepth.X
            dpP2.Y = gdpBArmDepth.Y
            LegLength = LINELENGTH(ArmscyeTop, dpP2)
            LinePt(ArmscyeTop, dpP2, LegLength, -dAngle, gdpBArmDepth)
            P0.X = -(gdBodyWidth - (BHip - 0.75))
            P0.Y = 0
            Locate(P0, gdpBArmDepth, gdFSideseamLength, gdpBArmDepth)
        End If
        gdpBArmDepth.X = -(gdBodyWidth - BChest)

    End Sub

    ''' <summary>
    ''' P0 lies CfNeck.Y from CfNeck toward CfHem, which is Y 0 on a vertical center front. A
    ''' horizontal from P0 meets the side seam FArmDepth-SideHem, and that distance becomes
    ''' gdFWaistLength.
    ''' </summary>
    Friend Sub MeasureFrontWaistline(ByRef CfNeck As modStructures.Point2d, ByRef CfHem As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef SideHem As modStructures.Point2d)

        '*** Measure Front Waist Line 
        Locate(CfNeck, CfHem, CfNeck.Y, P0)
        dpP0.X = P0.X - 1
        dpP0.Y = P0.Y
        FindInt(dpP0, P0, FArmDepth, SideHem, Int1)
        gdFWaistLength = LINELENGTH(P0, Int1)


    End Sub

    Friend Sub MeasureBackWaistline(ByRef CbNeck As modStructures.Point2d, ByRef CbHem As modStructures.Point2d, ByRef gdpBArmDepth As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d)
        '*** Measure Back Waist Line
        Locate(CbNeck, CbHem, CbNeck.Y, P0)
        ' The helper point is at +1 in X because the back runs the other way from the front.
        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y
        FindInt(dpP0, P0, gdpBArmDepth, BSideHem, Int1)
        gdBWaistLength = LINELENGTH(P0, Int1)

    End Sub
    ''' <summary>
    ''' Maternity quarter widths from eased measurements: the chest uses the under-bust split, and
    ''' 0.375 of waist and 0.5 of hip move from back to front. HemlineSweep 1 straightens the sides
    ''' to the widest of chest, waist and hip.
    ''' </summary>
    Friend Sub GetMaternityChestWaistHip(ByRef FChest As Double, ByRef BChest As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FHip As Double, ByRef BHip As Double)
        Dim BChestDiff As Double

        BChest = (udtMeas.UnderBust + 4 + udtSetting.ChestEase) / 4
        BChestDiff = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - BChest

        If BChestDiff < 0 Then BChestDiff = 0

        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + BChestDiff
        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) + 0.375
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4) - 0.375
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) + 0.5
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) - 0.5


        If udtStyle.HemlineSweep = 1 Then
            ' Front waist 12 with chest 10 and hip 11 sets chest and hip to the waist values.
            ' Otherwise chest and hip take the larger of the two, and equal values are left as
            ' they are.
            If FWaist > FChest And FWaist > FHip Then
                FChest = FWaist
                BChest = BWaist
                FHip = FWaist
                BHip = BWaist
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            ElseIf FHip > FChest Then
                FChest = FHip
                BChest = BHip
            End If
        End If
    End Sub

    ''' <summary>
    ''' Upper and lower front dart points share one X. The upper point is UFDartLength below the
    ''' bust point and the lower one LFDartLength below the waist. Side 1 mirrors X to the right of
    ''' center front; any other side value leaves the outputs as they were.
    ''' </summary>
    Friend Sub GetFrontDartPoint(ByRef FUDartPoint As modStructures.Point2d, ByRef FLDartPoint As modStructures.Point2d)
        ' This local stays at 0 unless the body type is 0, and it does not touch the module field.
        Dim BustAdj As Double
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If
        Select Case giFBodySide
            Case 0
                FUDartPoint.X = -udtSetting.DartPtHorz
                FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength
            Case 1
                FUDartPoint.X = udtSetting.DartPtHorz
                FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength
        End Select

    End Sub

    ''' <summary>
    ''' Places the back dart points from center back by BTorsoDartPosition plus half the spacing
    ''' IntSpace. The upper point is at Cb/2 - 1 - UBDartLength and the lower one LBDartLength below
    ''' the waist. The helper calls write the module FWaist and FHip.
    ''' </summary>
    Friend Sub GetBackDartPoint(ByRef BUDartPoint As modStructures.Point2d, ByRef BLDartPoint As modStructures.Point2d)
        Dim BackWaist As Double
        Dim BackHip As Double
        Dim IntSpace As Double
        Dim Depth As Double
        Dim SidePointAdjust As Double
        Call GetWaist(FWaist, BackWaist)
        Call GetHip(FHip, BackHip)

        Depth = udtMeas.Cf / 3 * 2
        SidePointAdjust = Depth + 1 - (udtMeas.Cb / 2)
        Select Case giGarmentType
            Case 3
                If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                    If udtStyle.NumBTorsoDarts > 0 Then
                        ' The spacing is the back hip less 0.75 less the back waist, shared
                        ' between the darts: hip 10 and waist 7 give 2.25, or 1.125 for two darts.
                        IntSpace = ((BackHip - 0.75) - BackWaist) / 2
                    Else
                        IntSpace = 0
                    End If
                Else
                    ' With no back darts, this Double division gives Infinity or NaN without
                    ' raising an error, and the zero-dart branch below does not use IntSpace.
                    IntSpace = ((BackHip - 0.75) - BackWaist) / udtStyle.NumBTorsoDarts

                End If
            Case Else

                If udtStyle.NumBTorsoDarts > 0 Then
                    IntSpace = ((BackHip - 0.75) - BackWaist) / udtStyle.NumBTorsoDarts
                Else
                    IntSpace = 0
                End If
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            Select Case giBBodySide
                Case 0
                    BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - (IntSpace) / 2)
                    ' Depth less SidePointAdjust reduces to Cb/2 - 1, so Cb 16 with UBDartLength 3
                    ' puts the upper point at 4.
                    BUDartPoint.Y = Depth - SidePointAdjust - udtSetting.UBDartLength
                    BLDartPoint.X = BUDartPoint.X
                    BLDartPoint.Y = -udtSetting.LBDartLength
                Case 1
                    ' Side 1 places the point beyond -gdBodyWidth, mirrored about center back.
                    BUDartPoint.X = -(gdBodyWidth + udtSetting.BTorsoDartPosition + (IntSpace) / 2)
                    BUDartPoint.Y = Depth - SidePointAdjust - udtSetting.UBDartLength
                    BLDartPoint.X = BUDartPoint.X
                    BLDartPoint.Y = -udtSetting.LBDartLength
            End Select
        Else
            Select Case giBBodySide
                Case 0
                    BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                    BUDartPoint.Y = Depth - SidePointAdjust - udtSetting.UBDartLength
                    BLDartPoint.X = BUDartPoint.X
                    BLDartPoint.Y = -udtSetting.LBDartLength
                Case 1
                    BUDartPoint.X = -(gdBodyWidth + udtSetting.BTorsoDartPosition)
                    BUDartPoint.Y = Depth - SidePointAdjust - udtSetting.UBDartLength
                    BLDartPoint.X = BUDartPoint.X
                    BLDartPoint.Y = -udtSetting.LBDartLength
            End Select

        End If
        gdBWaistLength = gdBWaistLength
    End Sub

    ''' <summary>
    ''' Picks the front side waist X by waist fit and publishes gdFrontWaist and gdpFSideWaist.
    ''' FWDart stays 0 when there are no front torso darts.
    ''' </summary>
    Friend Sub GetFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As modStructures.Point2d)
        Dim FWDart As Double
        If udtStyle.NumFTorsoDarts > 0 Then
            FWDart = GetFrontDartWidth(FWaist, FHip)
        End If

        ' Fit 2 uses the hip less 0.75. Fit 3 uses the hip for garment types 6 and 8 and the chest
        ' otherwise. Other fits use the hip less 0.75 when darted, else the waist. Hip 10 with
        ' dart 1 under fit 2 gives X -9.25 and gdFrontWaist 8.25.
        Select Case udtStyle.WaistFit
            Case 2
                FSideWaist.X = -(FHip - 0.75)
                gdFrontWaist = FHip - 0.75 - FWDart
            Case 3
                Select Case giGarmentType
                    Case 6, 8
                        FSideWaist.X = -FHip
                        gdFrontWaist = FHip
                    Case Else
                        FSideWaist.X = -FChest
                        gdFrontWaist = FChest - FWDart
                End Select

            Case Else
                If udtStyle.NumFTorsoDarts > 0 Then
                    FSideWaist.X = -(FHip - 0.75)
                Else
                    FSideWaist.X = -FWaist
                End If
                gdFrontWaist = FWaist
        End Select

        FSideWaist.Y = 0
        gdpFSideWaist.X = FSideWaist.X
        gdpFSideWaist.Y = FSideWaist.Y
    End Sub

    ''' <summary>
    ''' Back counterpart, measuring the same choices in from center back at -gdBodyWidth.
    ''' </summary>
    Friend Sub GetBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As modStructures.Point2d)
        Dim BWDart As Double
        If udtStyle.NumBTorsoDarts > 0 Then
            BWDart = GetBackDartWidth(BWaist, BHip)
        End If

        Select Case udtStyle.WaistFit
            Case 2
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                gdBackWaist = BHip - 0.75 - BWDart
            Case 3
                Select Case giGarmentType
                    Case 6, 8
                        BSideWaist.X = -(gdBodyWidth - BHip)
                        gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = -(gdBodyWidth - BChest)
                        gdBackWaist = BChest - BWDart
                End Select


            Case Else
                If udtStyle.NumBTorsoDarts > 0 Then
                    BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If
                gdBackWaist = BWaist
        End Select

        BSideWaist.Y = 0
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
    End Sub


    ''' <summary>
    ''' Front straight-side widths from the raw quarter chest and hip, both shifted by SideArmPoint,
    ''' then set to the larger plus a quarter of ChestEase. Chest 36 and hip 40 with no shift and
    ''' ease 2 give 10.5 for both.
    ''' </summary>
    Friend Sub GetFrontChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)

        If udtSetting.SideArmPoint = 0 Then
            '** do nothing
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = udtMeas.ChestCir / 4 + udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 + udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = udtMeas.ChestCir / 4 + udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 + udtSetting.SideArmPoint
        End If
        If Hip > Chest Then
            Hip = Hip + udtSetting.ChestEase / 4
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        Else
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        End If
        gdFrontChest = Chest
        gdFrontHip = Hip

    End Sub

    ''' <summary>
    ''' Back counterpart, with SideArmPoint taken away instead of added, so the front and back shift
    ''' in opposite directions.
    ''' </summary>
    Friend Sub GetBackChestHipStraight(ByRef Chest As Double, ByRef Hip As Double)

        If udtSetting.SideArmPoint = 0 Then
            '** do nothing
            Chest = udtMeas.ChestCir / 4
            Hip = udtMeas.HipCir / 4
        ElseIf udtSetting.SideArmPoint > 0 Then
            Chest = udtMeas.ChestCir / 4 - udtSetting.SideArmPoint
            Hip = udtMeas.HipCir / 4 - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            Chest = udtMeas.ChestCir / 4 + Abs(udtSetting.SideArmPoint)
            Hip = udtMeas.HipCir / 4 + Abs(udtSetting.SideArmPoint)

        End If
        If Hip > Chest Then
            Hip = Hip + udtSetting.ChestEase / 4
            Chest = Hip
        ElseIf Chest > Hip Then
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        Else
            Chest = Chest + udtSetting.ChestEase / 4
            Hip = Chest
        End If
        gdBackChest = Chest
        gdBackHip = Hip

    End Sub
    ''' <summary>
    ''' Back waist dart width from chest minus waist. Equal measurements give 0.125 and up to 1
    ''' gives 0.25, then 1/16 more for each further inch, reaching 1.1875 past 15. A negative
    ''' difference gives 0.25, and a difference of 8.5 gives 0.75.
    ''' </summary>
    Friend Function GetSheathBackDartWidth() As Double
        '********** Calculates the back waist dart width
        Dim Diff As Double
        Diff = udtMeas.ChestCir - udtMeas.WaistCir
        If Diff = 0 Then
            GetSheathBackDartWidth = 0.125
        ElseIf Diff > 0 And Diff <= 1 Then
            GetSheathBackDartWidth = 0.25
        ElseIf Diff > 1 And Diff <= 2 Then
            GetSheathBackDartWidth = 0.3125
        ElseIf Diff > 2 And Diff <= 3 Then
            GetSheathBackDartWidth = 0.375
        ElseIf Diff > 3 And Diff <= 4 Then
            GetSheathBackDartWidth = 0.4375
        ElseIf Diff > 4 And Diff <= 5 Then
            GetSheathBackDartWidth = 0.5
        ElseIf Diff > 5 And Diff <= 6 Then
            GetSheathBackDartWidth = 0.5625
        ElseIf Diff > 6 And Diff <= 7 Then
            GetSheathBackDartWidth = 0.625
        ElseIf Diff > 7 And Diff <= 8 Then
            GetSheathBackDartWidth = 0.6875
        ElseIf Diff > 8 And Diff <= 9 Then
            GetSheathBackDartWidth = 0.75
        ElseIf Diff > 9 And Diff <= 10 Then
            GetSheathBackDartWidth = 0.8125
        ElseIf Diff > 10 And Diff <= 11 Then
            GetSheathBackDartWidth = 0.875
        ElseIf Diff > 11 And Diff <= 12 Then
            GetSheathBackDartWidth = 0.9375
        ElseIf Diff > 12 And Diff <= 13 Then
            GetSheathBackDartWidth = 1
        ElseIf Diff > 13 And Diff <= 14 Then
            GetSheathBackDartWidth = 1.0625
        ElseIf Diff > 14 And Diff <= 15 Then
            GetSheathBackDartWidth = 1.125
        ElseIf Diff > 15 Then
            GetSheathBackDartWidth = 1.1875
        Else
            GetSheathBackDartWidth = 0.25

        End If

    End Function

    ''' <summary>
    ''' Skirt front side waist chosen by waist fit; it also sets the module FArmDepth. A WaistFit
    ''' outside 1 to 3 leaves X unchanged, and nothing global is published.
    ''' </summary>
    Friend Sub GetSkirtFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As modStructures.Point2d)
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            ' For fit 1, ULength 3 uses the waist; otherwise darted fronts use the hip less 1.5
            ' and undarted ones the waist.
            Case 1
                If udtStyle.ULength = 3 Then
                    FSideWaist.X = -FWaist
                Else
                    If udtStyle.FDarts > 0 Then
                        FSideWaist.X = -(FHip - 1.5)
                    Else
                        FSideWaist.X = -FWaist
                    End If
                End If
            Case 2
                FSideWaist.X = -FWaist
            Case 3
                FSideWaist.X = -FChest

        End Select
        FSideWaist.Y = 0
    End Sub

    ''' <summary>
    ''' Back skirt counterpart, measured in from center back.
    ''' </summary>
    Friend Sub GetSkirtBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As modStructures.Point2d)
        Dim BArmDepth As modStructures.Point2d
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.ULength = 3 Then
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                Else
                    If udtStyle.BDarts > 0 Then
                        BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
                    Else
                        BSideWaist.X = -(gdBodyWidth - BWaist)

                    End If
                End If
            Case 2
                BSideWaist.X = -(gdBodyWidth - BWaist)
            Case 3
                BSideWaist.X = -(gdBodyWidth - BChest)

        End Select
        BSideWaist.Y = 0

    End Sub

    ''' <summary>
    ''' Curves front side waist. It chooses X by waist fit and sets gdFrontWaist using the module
    ''' FWDart from an earlier call. It then finds the empire side point FinLength up the side line.
    ''' Leotards and bodysuits (garment 10) and bikinis (garment 11) use that raised point as their
    ''' side waist.
    ''' </summary>
    Friend Sub GetCurvesFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As modStructures.Point2d)
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.FDarts > 0 Then
                    FSideWaist.X = -(FHip - 1.5)
                Else
                    FSideWaist.X = -FWaist
                End If
                gdFrontWaist = FWaist
            Case 2
                FSideWaist.X = -(FHip - 1.5)
                gdFrontWaist = FHip - 1.5 - FWDart
            Case 3
                FSideWaist.X = -FChest
                gdFrontWaist = FChest - FWDart

        End Select
        FSideWaist.Y = 0
        ' Both arguments are the same field, so FinLength holds whichever value
        ' GetDressWaistLength writes last.
        Call GetDressWaistLength(FinLength, FinLength)
        ' The point is walked FinLength from the side waist toward the arm depth, then its Y is
        ' pinned to FinLength so it sits on the empire line.
        Locate(FSideWaist, FArmDepth, FinLength, gdpEmpireFSideWaist)
        gdpEmpireFSideWaist.Y = FinLength
        Select Case giGarmentType
            Case 10
                Select Case udtStyle.StyleName
                    Case "Leotard", "Bodysuit"
                        FSideWaist.X = gdpEmpireFSideWaist.X
                        FSideWaist.Y = gdpEmpireFSideWaist.Y
                End Select

            Case 11
                Select Case udtStyleText.Silhouette
                    Case "Bikini"
                        FSideWaist.X = gdpEmpireFSideWaist.X
                        FSideWaist.Y = gdpEmpireFSideWaist.Y
                End Select
        End Select
        gdpFSideWaist.X = FSideWaist.X
        gdpFSideWaist.Y = FSideWaist.Y
    End Sub

    ''' <summary>
    ''' Back Curves counterpart, using the module BArmDepth and BWDart.
    ''' </summary>
    Friend Sub GetCurvesBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As modStructures.Point2d)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.BDarts > 0 Then
                    BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If
                gdBackWaist = BWaist
            Case 2
                BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
                gdBackWaist = BHip - 1.5 - BWDart
            Case 3
                BSideWaist.X = -(gdBodyWidth - BChest)
                gdBackWaist = BChest - BWDart
        End Select
        BSideWaist.Y = 0
        Call GetDressWaistLength(FinLength, FinLength)
        Locate(BSideWaist, BArmDepth, FinLength, gdpEmpireBSideWaist)
        gdpEmpireBSideWaist.Y = FinLength
        Select Case giGarmentType
            Case 10
                Select Case udtStyle.StyleName
                    Case "Leotard", "Bodysuit"
                        BSideWaist.X = gdpEmpireBSideWaist.X
                        BSideWaist.Y = gdpEmpireBSideWaist.Y
                End Select

            Case 11
                Select Case udtStyleText.Silhouette
                    Case "Bikini"
                        BSideWaist.X = gdpEmpireBSideWaist.X
                        BSideWaist.Y = gdpEmpireBSideWaist.Y
                End Select
        End Select
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
    End Sub

    ''' <summary>
    ''' Same choices as GetSkirtFrontSideWaist, also writing the module FArmDepth and publishing no
    ''' globals.
    ''' </summary>
    Friend Sub GetCurvesSkirtFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As modStructures.Point2d)
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.ULength = 3 Then
                    FSideWaist.X = -FWaist
                Else
                    If udtStyle.FDarts > 0 Then
                        FSideWaist.X = -(FHip - 1.5)
                    Else
                        FSideWaist.X = -FWaist
                    End If
                End If
            Case 2
                FSideWaist.X = -FWaist
            Case 3
                FSideWaist.X = -FChest

        End Select
        FSideWaist.Y = 0
    End Sub

    ''' <summary>
    ''' Back counterpart of GetCurvesSkirtFrontSideWaist.
    ''' </summary>
    Friend Sub GetCurvesSkirtBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As modStructures.Point2d)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cb / 2
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.ULength = 3 Then
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                Else
                    If udtStyle.BDarts > 0 Then
                        BSideWaist.X = -(gdBodyWidth - (BHip - 1.5))
                    Else
                        BSideWaist.X = -(gdBodyWidth - BWaist)

                    End If
                End If
            Case 2
                BSideWaist.X = -(gdBodyWidth - BWaist)
            Case 3
                BSideWaist.X = -(gdBodyWidth - BChest)

        End Select
        BSideWaist.Y = 0
    End Sub

    ''' <summary>
    ''' Princess variant of the armhole dart. It closes the back shoulder dart by swinging
    ''' gdpBShldPt and swings ArmscyeTop the same way, so the side bodice seam takes the rotation.
    ''' ArmscyeBottom comes back equal to the new ArmscyeTop.
    ''' </summary>
    Friend Sub CalcBackArmscyePrincessDarts(ByRef ArmscyeTop As modStructures.Point2d, ByRef ArmscyeBottom As modStructures.Point2d)
        '*** Princess Darts
        MidShlth = LocateMid1(gdpBNeckPt, gdpBShldPt)

        BShLth = LINELENGTH(gdpBNeckPt, gdpBShldPt)
        gdBShldDiff = BShLth - gdFShLth
        ' An excess under 0.25 is raised to 0.25 and the flag is set either way, so the rotation
        ' block runs.
        If gdBShldDiff >= 0.25 Then
            gbBackShoulderDart = True
        Else
            gdBShldDiff = 0.25
            gbBackShoulderDart = True
        End If
        If gbBackShoulderDart = True Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            '*** TRUE back shoulder dart placement
            Locate(MidShlth, dpP0, 3, gdpBShoulderDtPt)

            Locate(MidShlth, gdpBNeckPt, gdBShldDiff / 2, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpLeftBackDt, gdpBShoulderDtPt)

            Locate(MidShlth, gdpBShldPt, gdBShldDiff / 2, gdpRightBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpRightBackDt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, dAngle, NewBShldArm)

            FindInt(gdpBNeckPt, NewBShldArm, gdpLeftBackDt, gdpBShoulderDtPt, gdpLeftBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)


            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpLeftBackDt)
            Locate(gdpBShoulderDtPt, gdpRightBackDt, LegLength, gdpRightBackDt)
            dAngle = CalcAngle(gdpBShoulderDtPt, gdpLeftBackDt, gdpRightBackDt)
            LegLength = LINELENGTH(gdpBShoulderDtPt, gdpBShldPt)
            LinePt(gdpBShoulderDtPt, gdpBShldPt, LegLength, -dAngle, gdpBShldPt)
            '*** Adjust the Side Bodice seam rotated back shoulder dart in gdBShldDiff
            LegLength = LINELENGTH(gdpBShoulderDtPt, ArmscyeTop)
            LinePt(gdpBShoulderDtPt, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
        End If
        ArmscyeBottom.X = ArmscyeTop.X
        ArmscyeBottom.Y = ArmscyeTop.Y
    End Sub

    ''' <summary>
    ''' Bust curve radius from the chest circumference, in bands of 2 from 2.5 to 4.625, plus the
    ''' bust cup adjustment for body type 0. Chest 38 falls in (36.5, 38.5] for 3.25; with
    ''' under-bust 30 the adjustment is 0.375, giving 3.625.
    ''' </summary>
    Friend Function GetBustRadius() As Double

        Dim BustCurveRadius As Double
        Dim BustAdj As Double

        GetBustRadius = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If
        ' A zero chest still gets 2.5, because the at-most-26.5 test also matches it.
        If udtMeas.ChestCir = 0 Then BustCurveRadius = 0
        If udtMeas.ChestCir <= 26.5 Then BustCurveRadius = 2.5
        If udtMeas.ChestCir > 26.5 And udtMeas.ChestCir <= 28.5 Then BustCurveRadius = 2.625
        If udtMeas.ChestCir > 28.5 And udtMeas.ChestCir <= 30.5 Then BustCurveRadius = 2.75
        If udtMeas.ChestCir > 30.5 And udtMeas.ChestCir <= 32.5 Then BustCurveRadius = 2.875

        If udtMeas.ChestCir > 32.5 And udtMeas.ChestCir <= 34.5 Then BustCurveRadius = 3
        If udtMeas.ChestCir > 34.5 And udtMeas.ChestCir <= 36.5 Then BustCurveRadius = 3.125
        If udtMeas.ChestCir > 36.5 And udtMeas.ChestCir <= 38.5 Then BustCurveRadius = 3.25
        If udtMeas.ChestCir > 38.5 And udtMeas.ChestCir <= 40.5 Then BustCurveRadius = 3.375
        If udtMeas.ChestCir > 40.5 And udtMeas.ChestCir <= 42.5 Then BustCurveRadius = 3.5
        If udtMeas.ChestCir > 42.5 And udtMeas.ChestCir <= 44.5 Then BustCurveRadius = 3.625
        If udtMeas.ChestCir > 44.5 And udtMeas.ChestCir <= 46.5 Then BustCurveRadius = 3.75
        If udtMeas.ChestCir > 46.5 And udtMeas.ChestCir <= 48.5 Then BustCurveRadius = 3.875

        If udtMeas.ChestCir > 48.5 And udtMeas.ChestCir <= 50.5 Then BustCurveRadius = 4
        If udtMeas.ChestCir > 50.5 And udtMeas.ChestCir <= 52.5 Then BustCurveRadius = 4.125
        If udtMeas.ChestCir > 52.5 And udtMeas.ChestCir <= 54.5 Then BustCurveRadius = 4.25
        If udtMeas.ChestCir > 54.5 And udtMeas.ChestCir <= 56.5 Then BustCurveRadius = 4.375
        If udtMeas.ChestCir > 56.5 And udtMeas.ChestCir <= 58.5 Then BustCurveRadius = 4.5
        If udtMeas.ChestCir > 58.5 Then BustCurveRadius = 4.625
        BustCurveRadius = BustCurveRadius + BustAdj
        GetBustRadius = BustCurveRadius

    End Function
End Module
