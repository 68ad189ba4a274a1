Option Explicit On
Imports cyneRia.modStructures
Imports System.Math
Imports cyneRia.modDartCalculations
Imports cyneRia.modCalc
Imports cyneRia.modNecklines
Imports cyneRia.modArmholeCalculations
Imports cyneRia.modMarkings
Imports cyneRia.modDrawShoulderlines
Imports cyneRia.modText
Imports cyneRia.modGlobals
Imports cyneRia.modNecklineCalculations
Imports cyneRia.modNecklineClosuresFront
Imports cyneRia.modNecklineClosuresBack
Imports cyneRia.modFunctionCalls
Imports cyneRia.modLayerConstants
Imports cyneRia.modCalcSkirtLengths
Imports cyneRia.modSheathWaistDarts
Imports cyneRia.modSheathSkirts
Imports cyneRia.modYokes
Imports cyneRia.modStrapStyles
Imports cyneRia.modWaistbands
Imports cyneRia.modDrawHemAllowances
''' <summary>
''' Coordinates: X = 0 is center front and center back lies at X = -gdBodyWidth. Fronts are measured
''' leftward from 0 and backs rightward from -gdBodyWidth. Y = 0 is the side waist level, necks sit
''' above it and hems below at minus the finished length.
''' </summary>
Module modJacketStyles
    ''' <summary>
    ''' These fields carry values from a front routine into the back, panel, sleeve or hood routine
    ''' it calls next. FChest, HemAllowance, FArmdepth, Depth and the like are read there without
    ''' being recomputed, so those callees expect the front to have run first.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private Depth As Double
    Private HemAllowance As Double
    Private YokeDepth As Double
    Private SideDartAngle As Double
    Private WristCir As Double
    Private SleeveLength As Double
    Private dlength As Double
    Private BustAdj As Double
    Private FExtension As Double
    Private BExtension As Double
    Private FChest As Double
    Private BChest As Double
    Private FWaist As Double
    Private BWaist As Double
    Private LegLength As Double
    Private FHip As Double
    Private BHip As Double
    Private dangle As Double
    Private iLayerNum As Integer
    Private colLayerColor As Color
    Private FUdartpoint As New Point2d
    Private FLdartpoint As New Point2d
    Private CbNeckPt As New Point2d
    Private CfNeckPt As New Point2d
    Private TopWristPt As New Point2d
    Private BottomWristPt As New Point2d
    Private FTopWrist As New Point2d
    Private FMidNeck As New Point2d
    Private BMidNeck As New Point2d
    Private FCenterHem As New Point2d
    Private BSideHem As New Point2d
    Private FSideHem As New Point2d
    Private BArmDepth As New Point2d
    Private ArmscyeTop As New Point2d
    Private ArmscyeBottom As New Point2d
    Private ShoulderLeft As New Point2d
    Private ShoulderRight As New Point2d
    Private NeckPt As New Point2d
    Private BNeckPt As New Point2d
    Private ShoulderPt As New Point2d
    Private LArmMid As New Point2d
    Private UarmMid As New Point2d
    Private SideDartCenter As New Point2d
    Private SideDartPt As New Point2d
    Private SideTop As New Point2d
    Private SideBottom As New Point2d
    Private WaistLeftDart As New Point2d
    Private WaistRightDart As New Point2d
    Private BCenterHem As New Point2d
    Private BSideWaist As New Point2d
    Private dpP0 As New Point2d
    Private dpP1 As New Point2d
    Private dpP2 As New Point2d
    Private FSideWaist As New Point2d
    Private P0 As New Point2d
    Private P1 As New Point2d
    Private P2 As New Point2d
    Private P3 As New Point2d
    Private P4 As New Point2d
    Private FArmdepth As New Point2d

    'corrected 03/04/2010
    Friend Sub BoxJacketFront()
        ' The back is drawn from inside this Try, so an error in BoxJacketBack is reported under
        ' this routine's name.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            'get cup size adjustments
            GetExtensions(FExtension, BExtension)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)

            'set variables
            HemAllowance = udtSetting.HemWidth

            ' The hem is at minus the finished length. Example: FinLength 24 puts it at Y = -24.
            FrontFinLength = -udtSetting.FinLength

            'set the Depth (just above bustline)
            Depth = udtMeas.Cf / 3 * 2

            'now move the Depth
            Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 3 / 8)

            ' The two Depth steps above reduce to Cb/2 - 5/8, so Cf cancels out. Example: Cb 16
            ' gives Depth 7.375, and with Armdrop 0 the armdepth sits at 7.875.
            FArmdepth.X = -FChest
            FArmdepth.Y = Depth - udtSetting.Armdrop + 1 / 2

            'now draw the front neckline
            SideDartAngle = 0
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'make all the points
            'get the Neck points for the dress to use
            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With

            'start building shape
            'going clockwise around the pattern
            DrawBustPt(0)

            ' With a shoulder length set, the shoulder point is raised 1/4 before Locate moves it
            ' along the neck-to-shoulder line.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' Several back routines in this module size the back shoulder to this length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'do mid-upper arm point
            UarmMid.X = ShoulderPt.X + 1 / 8
            ' The upper arm mid point sits 1/8 toward center front and 3/4 below the shoulder
            ' point.
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            'set the ease across the chest and at the Armdepth Points
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ' ArmscyeTop sits halfway between shoulder and armdepth height, then is shifted by
            ' FChestLevel. FChestWidth moves it toward the side. Example: shoulder Y 14 and
            ' armdepth Y 8 give 11.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmdepth.Y) / 2 + udtSetting.FChestLevel

            ' LArmMid sits 1/4 toward center front of the armdepth, at the same height.
            LArmMid.X = FArmdepth.X + 1 / 4
            LArmMid.Y = FArmdepth.Y

            'now draw from the neckline to the front shoulder line
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'now do the armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmdepth, UarmMid, ArmscyeTop, ArmscyeTop)

            'now draw the side seams from the Armdepth to the hemline
            FSideWaist.X = FArmdepth.X
            ' FSideWaist holds the side hem corner here, at the hem level.
            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmdepth, FSideWaist)

            'add flares and hem extension
            If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                ' The center-front end of the hem drops by CfExtension, and the hem curves from
                ' there to the side.
                dpP0.X = 0
                dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = -(1 / 4)
                dpP1.Y = FrontFinLength - udtSetting.CfExtension
                AddArcBP(dpP0, dpP1, FSideWaist)

            Else
                Select Case udtStyle.HemShape
                    ' HemShape 6 starts the straight hem 3 from center front instead of at it.
                    Case 6
                        dpP0.X = -3
                        dpP0.Y = FrontFinLength
                        AddLineBP(dpP0, FSideWaist)

                    Case Else
                        Select Case udtStyle.UClosure
                            ' UClosure 11 draws a slanted edge from (FExtension, 0) to DartPtHorz
                            ' left of center front, FrontHemDepth below the hem. The side hem runs
                            ' straight to that point.
                            Case 11
                                dpP0.X = FExtension
                                dpP0.Y = 0

                                dpP1.X = -udtSetting.DartPtHorz
                                dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth
                                AddLineBP(dpP0, dpP1)

                                AddLineBP(FSideWaist, dpP1)
                                dpP0.X = dpP1.X
                                dpP0.Y = dpP1.Y

                            Case Else
                                dpP0.X = 0
                                dpP0.Y = FrontFinLength

                                DrawHemline(dpP0, FSideWaist)

                        End Select
                End Select
            End If

            ' dpP0 is whatever the branch above left in it. gdFHemlineExt is added on top.
            gdFHemline = LINELENGTH(dpP0, FSideWaist) + gdFHemlineExt
            'now do the text
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Hem fold and side guides are drawn only with a seam allowance, and not for HemShape
            ' 6 or FNeckline 29.
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 And udtStyle.FNeckline <> 29 Then
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth

                    ' The guide stops SeamAll outside the side seam. Example: side at -10 with
                    ' SeamAll 5/8 gives -10.625.
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FSideWaist.X - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                AddSeams(100, colUFront, True)
            End If

            'now do back
            BoxJacketBack()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

    'CORRECTED 03/04/2010
    Friend Sub BoxJacketBack()

        ' No handler of its own: BoxJacketFront calls this and catches for it.
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        'set variables
        HemAllowance = udtSetting.HemWidth

        BackFinLength = -udtSetting.FinLength

        'set the Depth (just above bustline)
        Depth = udtMeas.Cf / 3 * 2

        'now move the Depth
        Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 3 / 8)
        ' The back armdepth is BChest right of center back. Example: gdBodyWidth 20 and BChest 9
        ' give X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Same height rule as the front armdepth: Depth - Armdrop + 1/2.
        BArmDepth.Y = Depth - udtSetting.Armdrop + 1 / 2
        'now draw the back neckline
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        'make all the points
        'get the Neck points for the dress to use
        GetLayer(iLayerNum, colLayerColor, 2)
        ' Slot 2 is chosen only after DrawNecklineBack, which is given layer 104 directly.
        With BNeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        'do mid-upper arm point
        UarmMid.X = ShoulderPt.X - 1 / 8
        ' The back mid point sits 1/8 toward center back, mirroring the front's 1/8 toward center
        ' front.
        UarmMid.Y = ShoulderPt.Y - 3 / 4

        'set the ease across the chest and at goupet points
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ' Halfway between shoulder and back armdepth height, shifted by BChestWidth and
        ' BChestLevel.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'now draw the back side
        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength
        AddLineBP(BArmDepth, dpP1)

        ' CbBackstyle 2 starts the hem 1 right of center back. Every other value starts it at
        ' center back on the fold.
        Select Case udtStyle.CbBackstyle
            Case Is <> 2
                'CB on fold
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = BArmDepth.X
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)

            Case 2
                'CB at 1" off fold
                dpP0.X = -(gdBodyWidth - 1)
                dpP0.Y = BackFinLength
                dpP1.X = BArmDepth.X
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)
        End Select

        ' gdBHemlineExt is added like the front's extension.
        gdBHemline = LINELENGTH(dpP0, dpP1) + gdBHemlineExt

        ' add a pleat in the back if required
        If udtStyle.BKickPleat = True Then
            DrawBackKickPleat(BackFinLength)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            'draw the hem seam allowance and add seam lines
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - udtSetting.HemWidth

            ' The back guide ends SeamAll past the side seam, on the positive X side.
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BArmDepth.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = BArmDepth.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            AddSeams(104, colUBack, True)
        End If

        ' GetSeparatePiecesBackOffset fills dpP0 before layer 104 is moved.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)


    End Sub
    'corrected 03/04/2010
    Friend Sub Cape()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            ' DISPLAY FRONT PATTERN PIECE
            'STARTING WITH THE NECK POINT AT (0,0)

            'get the finished lengths for each piece

            FrontFinLength = -udtSetting.FinLength

            'now set the Depth from the neck (just above bustline)
            Depth = (udtMeas.Cf / 3 * 2) - 2

            ' A quarter of the eased chest plus 1/2. Example: chest 36 and ease 4 give 10.5.
            FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 1 / 2

            ' HORIZONTAL LOCATION BASED ON THE FRONT CHEST MEASUREMENT
            ' PLUS 25% OF THAT MEASUREMENT
            'set the Armdepth points

            Dim FUartDepth As Double

            ' The cape reaches 25% past that width. Example: 10.5 gives 13.125.
            FUartDepth = FChest + (FChest / 4)

            SideDartAngle = 0

            HemAllowance = udtSetting.HemWidth

            'NOW DRAW NECKLINE FRONT
            FArmdepth.X = -FUartDepth
            ' FArmdepth here is the end of the shoulder drape, at Cf*2/3 - 2. Example: Cf 15 gives
            ' 8.
            FArmdepth.Y = Depth
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'NOW CONNECT THE FRONT NECKLINE TO THE ARMDEPTH
            dpP1.X = -(FUartDepth - 1 / 4)
            ' The control point 1/4 in and 1 above makes the drape curve bulge upward.
            dpP1.Y = Depth + 1
            AddArcBP(gdpFNeckPt, dpP1, FArmdepth)

            ' The side edge flares toward a hem point 3 beyond FUartDepth. Example: 13.125 aims at
            ' X -16.125.
            dpP1.X = -(FUartDepth + 3)
            dpP1.Y = FrontFinLength
            Locate(dpP1, FArmdepth, 1 / 2, FSideHem)
            AddLineBP(FArmdepth, FSideHem)


            'now add hemline and flare

            FCenterHem.X = 0
            FCenterHem.Y = FrontFinLength
            dpP1.X = -3
            dpP1.Y = FrontFinLength

            'draw hemline from center front to sideFront flare
            DrawHemlineCurve(FSideHem, dpP1, FCenterHem)
            'draw pattern markings
            dpP0.X = -(FUartDepth - 4)
            ' Markings 4 in from the drape point, from 4.5 above the waist to 3 below it.
            dpP0.Y = 4 + 1 / 2
            dpP1.X = -(FUartDepth - 4)
            dpP1.Y = -3

            DrawMarkings(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then
                'now draw the hem allowances
                DrawFlaredFrontHemline(FArmdepth, FSideHem, FCenterHem)
                'now add seam allowances
                AddSeams(100, colUFront, True)
            End If


            'NOW DO THE TEXT
            dpP0.X = -(FUartDepth - 2)
            dpP0.Y = Depth
            gsPieceName = "Cape Front"
            DrawStyleText(dpP0, 100)

            ' DO BACK PIECE
            DrawNecklineBack(FrontFinLength, HemAllowance, 104, colUBack)

            ' The back neckline uses FrontFinLength too, so both cape halves share one hem level.
            GetLayer(iLayerNum, colLayerColor, 2)
            'DRAW LINE FROM CENTBACK TO ARMDEPTH
            'NOW determine the back Armdepth
            BArmDepth.X = -(gdBodyWidth - (FUartDepth - 1 / 2))
            ' The back drape point sits FUartDepth - 1/2 from center back. Example: 12.625.
            BArmDepth.Y = Depth

            dpP1.X = -(gdBodyWidth - (FUartDepth - 3 / 4))
            dpP1.Y = Depth + 1

            AddArcBP(gdpBNeckPt, dpP1, BArmDepth)

            ' The same 3 of flare as the front.
            dpP1.X = -(gdBodyWidth - (FUartDepth + 3))
            dpP1.Y = FrontFinLength
            Locate(dpP1, BArmDepth, 1 / 2, BSideHem)
            AddLineBP(BArmDepth, BSideHem)

            'now add hemline and flare

            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = FrontFinLength
            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = FrontFinLength
            'draw hemline from center back to side back flare
            DrawHemlineCurve(BSideHem, dpP1, BCenterHem)

            ' add a pleat in the back if required
            If udtStyle.BKickPleat = True Then
                DrawBackKickPleat(FrontFinLength)
            End If

            If udtSetting.SeamAll > 0 Then
                'now draw the hem allowances
                DrawFlaredBackHemline(BArmDepth, BSideHem, BCenterHem)
                'now add seam allowances
                AddSeams(104, colUBack, True)

            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Cape Back"
            DrawText(dpP0, 104)

            GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(104, dpP0)

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
    'corrected 03/05/2010
    Friend Sub PanelJacketFront()
        Dim FArmPoint As New Point2d

        Try
            'SET VARIABLES
            GetLayer(iLayerNum, colLayerColor, 1)

            'SET THE DEPTH BELOW THE NECK LINE
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 7 / 4

            'set the horizontal location of the Armdepth points
            'based on whether the hip or chest measurement
            'is larger
            If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
                ' The larger of eased hip and eased chest is used so the straight panel clears
                ' both. Equal values take the chest branch with the same result. Example: hip 40 +
                ' 4 gives FChest 11.
                FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Else
                FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            End If

            With FArmdepth
                .X = -FChest
                ' Depth here is Cf - Cb/3 - 7/4 (Cf 15, Cb 16 gives about 7.92), lowered by
                ' Armdrop and raised by twice BustAdj.
                .Y = Depth - udtSetting.Armdrop + BustAdj * 2
            End With

            'lengths
            FrontFinLength = -udtSetting.FinLength
            'now set up the hem
            HemAllowance = udtSetting.HemWidth

            'SIDE FRONT DART
            SideDartAngle = 0

            'NOW DRAW NECKLINE FRONT
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'ADJUST SHOULDER POINT IF A SHOULDER LENGTH IS ENTERED
            If udtSetting.ShoulderLength > 0 Then
                ' With a shoulder length set, the shared gdpFShldPt itself is moved along the
                ' shoulder line and raised by half that length (1 gives 1/2). Later readers of
                ' gdpFShldPt see the moved point.
                Locate(gdpFShldPt, gdpFNeckPt, -udtSetting.ShoulderLength, gdpFShldPt)
                gdpFShldPt.Y = gdpFShldPt.Y + (udtSetting.ShoulderLength / 2)
            End If

            'set the shoulder point location
            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With

            'set the locations of Armdepth and the upper arm mid point
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            'set the ease across the chest and at the goupet points
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmdepth.Y) / 2 + udtSetting.FChestLevel


            'NOW DRAW SHOULDER LINE
            'DRAW FROM NECK POINT TO SHOULDER POINT
            AddLineBP(ShoulderPt, gdpFNeckPt)
            ' Measured after any shoulder-length adjustment above.
            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
            'NOW DO ARM CUT
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            ' Only the upper armhole is measured here. PanelJacketUnderArmPanel measures the lower
            ' part and adds it.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            'mark the goupet point

            With FArmPoint
                ' FArmPoint keeps ArmscyeTop as it is now. It travels through PanelJacketBack to
                ' the underarm panel.
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y
            End With

            FilledRectangleMarking(ArmscyeTop)

            'and round the hemline edge of the armscye

            dpP1.X = FArmPoint.X + 1 / 20
            ' Rounds the front's lower edge of the opening, from 1/4 toward center front of
            ' ArmscyeTop at Y = 0 up to ArmscyeTop.
            dpP1.Y = FArmPoint.Y - 1 / 4
            dpP2.X = FArmPoint.X + 1 / 4
            dpP2.Y = 0
            AddArcBP(dpP2, dpP1, ArmscyeTop)

            ' NOW DO HEM LINE
            dpP0.X = ArmscyeTop.X + 1 / 4
            ' The front side edge runs from 1/4 toward center front of ArmscyeTop at the waist to
            ' 1/2 toward the side at the hem. The underarm panel's front edge starts at that hem
            ' point.
            dpP0.Y = 0
            dpP1.X = ArmscyeTop.X - 51 / 100
            dpP1.Y = FrontFinLength + 1 / 4
            dpP2.X = ArmscyeTop.X - 1 / 2
            dpP2.Y = FrontFinLength
            AddArcBP(dpP0, dpP1, dpP2)

            'now add hem extension and flare if required
            If udtStyle.HemShape = 6 Then
                dpP0.X = -3
                dpP0.Y = FrontFinLength
                dpP1.X = ArmscyeTop.X - 1 / 2
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
            Else
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = ArmscyeTop.X - 1 / 2
                dpP1.Y = FrontFinLength
                DrawHemline(dpP0, dpP1)
            End If
            ' Only the front piece's own hem. The underarm panel adds half of its hem later.
            gdFHemline = LINELENGTH(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemShape <> 6 Then
                    ' The guides stop SeamAll beyond the front's hem corner at ArmscyeTop.X - 1/2.
                    dpP0.X = ArmscyeTop.X - 1 / 2 - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = ArmscyeTop.X - 1 / 2 - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = 0
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth

                    dpP1.X = ArmscyeTop.X - 1 / 2 - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                AddSeams(100, colUFront, True)
            End If

            'add the text
            dpP0.X = (ArmscyeTop.X / 2)
            ' The label sits halfway between center front and ArmscyeTop.
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            'NOW DO THE BACK
            PanelJacketBack(FArmPoint)

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    'corrected 03/05/2010
    Friend Sub PanelJacketBack(ByVal FArmPoint As Point2d)
        'new Depth numbers
        Depth = udtMeas.Cf / 3 * 2
        ' Depth1 = Cf*2/3 + 1 - Cb/2, so Depth - Depth1 = Cb/2 - 1. Example: Cb 16 puts the back
        ' armdepth at 7 before Armdrop.
        Dim Depth1 As Double = Depth + 1 - udtMeas.Cb / 2

        BackFinLength = -udtSetting.FinLength
        'get the back chest number
        'based on whether the hip or chest is larger
        If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
            BChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Else
            BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        End If

        With BArmDepth
            .X = -(gdBodyWidth - BChest)
            .Y = Depth - Depth1 - udtSetting.Armdrop
        End With

        'set the ease across the chest and at the Armdepth Points
        UarmMid.X = gdpBShldPt.X - 1 / 2 + udtSetting.BChestWidth
        ' UarmMid is lowered by Armdrop and Depth1 and shifted by BChestLevel, the same way
        ' BArmDepth was lowered.
        UarmMid.Y = gdpBShldPt.Y - 3 / 4 + udtSetting.BChestLevel - udtSetting.Armdrop - Depth1

        ArmscyeTop.X = UarmMid.X - 1 / 100
        ' ArmscyeTop is 2/5 of the way down from the shoulder to Depth (Cf*2/3), not to
        ' BArmDepth.Y. It then takes the same level shifts as UarmMid. Example: shoulder 15 and
        ' Depth 10 give 13 before the shifts.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * (2 / 5) + udtSetting.BChestLevel - udtSetting.Armdrop - Depth1
        ' BArmPoint copies ArmscyeTop and is handed on to PanelJacketUnderArmPanel.
        Dim BArmPoint As Point2d
        With BArmPoint
            .X = ArmscyeTop.X
            .Y = ArmscyeTop.Y
        End With
        ' HemAllowance still holds the value PanelJacketFront set.
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        'NOW ADD SIDE BACK TO BACK
        GetLayer(iLayerNum, colLayerColor, 2)
        'NOW ADD SHOULDER DARTS IF REQUIRED
        CalcBackShoulderDarts()

        ' No back shoulder dart when CalcBackShoulderDarts leaves gdBShldDiff under 1/4, or when
        ' FNeckline is 4.
        If gdBShldDiff < 1 / 4 Or udtStyle.FNeckline = 4 Then
            'draw straight down to shoulder
            AddLineBP(gdpBNeckPt, gdpBShldPt)
        Else
            'draw down to dart, then to shoulder
            AddLineBP(gdpBNeckPt, gdpLeftBackDt)
            DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
            DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
            AddLineBP(gdpBShldPt, gdpRightBackDt)
            'draw the real dart so that the dart leg lengths can be calculated
            TrueBackShoulderDart()
        End If

        'NOW DO BACK ARMSCYE ON NEW BACK
        AddArcBP(gdpBShldPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)
        'MARK THE ARM OPENING
        FilledCircleMarking(BArmPoint)
        ' The rounded lower edge of the opening runs from BArmPoint to 1 1/4 toward center back at
        ' Y = 0.
        dpP1.X = BArmPoint.X - 1 - 1 / 4
        dpP1.Y = 1 / 4
        dpP2.X = BArmPoint.X - 1 - 1 / 4
        dpP2.Y = 0
        AddArcBP(BArmPoint, dpP1, dpP2)

        'NOW DRAW ROUND ARMSCYE EDGE
        dpP0.X = BArmPoint.X - 1 - 1 / 4
        ' The back side edge runs from that waist point down to BArmPoint.X at the hem, mirroring
        ' the front edge.
        dpP0.Y = 0
        dpP1.X = BArmPoint.X
        dpP1.Y = BackFinLength + 1 / 4
        dpP2.X = BArmPoint.X
        dpP2.Y = BackFinLength
        AddArcBP(dpP2, dpP1, dpP0)

        'hemline
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = BArmPoint.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)
        gdBHemline = LINELENGTH(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = BArmPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = BArmPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - udtSetting.HemWidth

            dpP1.X = BArmPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            AddSeams(104, colUBack, True)
        End If


        'add a pleat in the back if required
        If udtStyle.BKickPleat = True Then
            DrawBackKickPleat(BackFinLength)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' The back is shifted by BArmPoint.X minus ChestEase.
        dpP0.X = BArmPoint.X - udtSetting.ChestEase
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        'NOW DO THE ARMPANEL BODY RESTING ON TOP OF THE BODY
        PanelJacketUnderArmPanel(FArmPoint, BArmPoint)

    End Sub

    'NEW SCRIPT PROCEDURE ADDED 02/10/2010 **************
    Friend Sub PanelJacketUnderArmPanel(ByVal FArmPoint As Point2d, ByVal BArmPoint As Point2d)

        'lengths
        FrontFinLength = -udtSetting.FinLength
        'see if using hip or chest
        If udtMeas.HipCir + udtSetting.HipEase > udtMeas.ChestCir + udtSetting.ChestEase Then
            FChest = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Else
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        End If

        ' The panel is drawn on slot 7. Its label, seams and separation use layer 102.
        GetLayer(iLayerNum, colLayerColor, 7)

        'draw the arm opening
        'draw the receiving armpanel piece
        dpP1.X = FArmPoint.X - 1 / 20
        ' Lower front armhole of the panel, from FArmPoint down to FArmdepth. Its length is added
        ' to gdFArmTop from the front.
        dpP1.Y = FArmPoint.Y - 1 / 4
        AddArcBP(FArmPoint, dpP1, FArmdepth)
        gdFArmBot = LENGTHOFARC(FArmPoint, dpP1, FArmdepth)

        gdFArmLength = gdFArmTop + gdFArmBot
        FilledRectangleMarking(FArmPoint)

        'NOW DO ROUND ON BOTTOM OF FRONT PANEL
        dpP1.X = FArmPoint.X - 1 / 4
        dpP1.Y = 0
        AddLineBP(FArmPoint, dpP1)

        dpP0.X = FArmPoint.X - 1 / 4
        dpP0.Y = 0
        dpP1.X = FArmPoint.X + 51 / 100
        dpP1.Y = FrontFinLength + 1 / 4
        dpP2.X = FArmPoint.X + 1 / 2
        dpP2.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, dpP0)

        'DO BACK PIECE
        Dim BodyBackDif As Double
        ' BodyBackDif shifts the back armdepth and BArmPoint sideways so the back armdepth lands
        ' on FArmdepth. Both lower armhole curves of the panel then meet at one point. Example:
        ' FArmdepth.X -11 and BArmDepth.X -9 give a shift of -2.
        BodyBackDif = FArmdepth.X - BArmDepth.X
        BArmDepth.X = BArmDepth.X + BodyBackDif
        BArmPoint.X = BArmPoint.X + BodyBackDif
        dpP1.X = FArmdepth.X - 1 / 4
        dpP1.Y = FArmdepth.Y
        AddArcBP(BArmPoint, dpP1, FArmdepth)
        gdBArmBot = LENGTHOFARC(BArmPoint, dpP1, FArmdepth)
        ' Total back armhole: the upper part from PanelJacketBack plus this lower part.
        gdBArmLength = gdBArmTop + gdBArmBot



        'DO NOTCH
        FilledCircleMarking(BArmPoint)
        'NOW DO CONTROL LINE ON UA AND ROUND ON LA
        dpP1.X = BArmPoint.X - 76 / 100
        ' The back top corner of the panel rounds from BArmPoint down to 3/4 toward center back at
        ' Y = 0.
        dpP1.Y = 1 / 4
        BArmDepth.X = BArmPoint.X - 3 / 4
        BArmDepth.Y = 0
        AddArcBP(BArmPoint, dpP1, BArmDepth)

        'DO NOTCH
        FilledCircleMarking(BArmPoint)

        ' From there the back edge runs straight to 1 beyond BArmPoint.X at the hem.
        dpP0.X = BArmPoint.X - 3 / 4
        dpP0.Y = 0
        dpP1.X = BArmPoint.X - 1
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        'NOW DO HEM LINE
        dpP0.X = FArmPoint.X + 1 / 2
        dpP0.Y = FrontFinLength
        dpP1.X = BArmPoint.X - 1
        dpP1.Y = FrontFinLength
        DrawHemline(dpP0, dpP1)
        ' LegLength now holds the panel's hem width, which is split below.
        LegLength = LINELENGTH(dpP0, dpP1)

        'draw the notch marking
        dpP1.X = FArmdepth.X
        dpP1.Y = FArmdepth.Y - 1 / 4
        ' The notch 1/4 below FArmdepth marks where the front and back lower armhole curves meet.
        DrawNotch(FArmdepth, dpP1)

        'NOW DO GRAINLINE
        dpP0.X = FArmdepth.X
        dpP0.Y = FArmdepth.Y - 1
        dpP1.X = FArmdepth.X
        dpP1.Y = FrontFinLength + 2
        DrawGrainline(dpP0, dpP1)

        ' now add seams
        If udtSetting.SeamAll > 0 Then
            'now draw the hem allowances
            dpP0.X = FArmPoint.X + 1 / 2 + udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = FArmPoint.X + 1 / 2 + udtSetting.SeamAll
            dpP1.Y = FrontFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BArmPoint.X - 1 - udtSetting.SeamAll
            dpP0.Y = FrontFinLength

            dpP1.X = BArmPoint.X - 1 - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FArmPoint.X + 1 / 2 + udtSetting.SeamAll
            dpP0.Y = FrontFinLength - udtSetting.HemWidth
            dpP1.X = BArmPoint.X - 1 - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            AddSeams(102, colUSFront, True)
        End If


        ' The panel's hem width is split evenly between the front and back hem totals. Example: a
        ' panel hem of 6 adds 3 to each.
        gdFHemline = gdFHemline + LegLength / 2
        gdBHemline = gdBHemline + LegLength / 2

        'ADD THE TEXT
        dpP0.X = BArmPoint.X + 1
        dpP0.Y = FArmdepth.Y - 2
        gsPieceName = "Side Panel"
        DrawText(dpP0, 102)

        ' The panel is shifted by -(4 + ChestEase/2). Example: ease 4 gives -6.
        dpP0.X = -(4 + udtSetting.ChestEase / 2)
        dpP0.Y = 0
        SeparatePieces(102, dpP0)

    End Sub

    Friend Sub ShrugFront()

        Try
            ' DRAW THE SHRUG FRONT PATTERN

            GetLayer(iLayerNum, colLayerColor, 1)
            'get the neckpoints
            CalcNeckline()
            CalcNeckShoulderPoints(0)
            'determine the chest distance
            FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
            Depth = (udtMeas.Cf / 3 * 2)

            ' set the neck and shoulder points

            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With

            ' The neck point moves along the shoulder line by NeckWidth.
            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)

            'get the round of the sleeve
            WristCir = udtSetting.SleeveHemCir / 2

            'get the sleeve length
            If udtSetting.SleeveLength = 0 Then
                ' A zero sleeve length is replaced by the default inside udtSetting itself.
                ' ShrugBack reads udtSetting.SleeveLength with no check of its own, so it gets
                ' this value.
                udtSetting.SleeveLength = udtDefault.SleeveWristLen
            End If
            SleeveLength = udtSetting.SleeveLength

            ' dlength is a quarter of the neck point height and sets the underarm level. Example:
            ' NeckPt.Y 16 gives 4.
            dlength = (NeckPt.Y / 4)
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y - 1 / 4


            'draw the curve from the neck point to the chest
            dpP2.X = -FChest
            dpP2.Y = dlength
            AddArcBP(NeckPt, dpP1, dpP2)
            'draw the line from the neck point to the Wrist
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            ' The top line runs level from the neck point by ShLth + SleeveLength. Example: 5 + 20
            ' gives 25.
            dpP1.Y = NeckPt.Y
            AddLineBP(NeckPt, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            ' The sleeve end drops by WristCir, half the sleeve hem circumference. Example: 10
            ' gives 5.
            dpP1.Y = NeckPt.Y - WristCir
            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y - WristCir
            'draw wrist
            dpP1.X = -(FChest + 4 + WristCir)
            dpP1.Y = NeckPt.Y - WristCir
            AddLineBP(dpP0, dpP1)
            'draw the line from wrist to end of underarm of body
            dpP0.X = -(FChest + 4 + WristCir)
            dpP0.Y = NeckPt.Y - WristCir
            dpP1.X = -FChest
            dpP1.Y = dlength + 1 / 4
            dpP1.X = -(FChest + 4 + WristCir - 1 / 4)
            dpP1.Y = NeckPt.Y - WristCir
            dpP2.X = -FChest
            dpP2.Y = dlength
            ' Curve from the body underarm point (-FChest, dlength) out to the end of the sleeve
            ' underline.
            AddArcBP(dpP2, dpP1, dpP0)

            'here are the seam allowances if set
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If


            'now add the label
            dpP0.X = -8
            ' Label height uses gdpBNeckPt from CalcNeckShoulderPoints.
            dpP0.Y = (gdpBNeckPt.Y - 4)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'draw back now
            ShrugBack()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try


    End Sub
    Friend Sub ShrugBack()

        'DRAW THE BACK OF THE SHRUG
        'use the measurements decided on in the front
        'from the sleeve template draw the back piece using the same meas as front

        GetLayer(iLayerNum, colLayerColor, 2)
        ' The neck points are recomputed, but FChest is not. It still holds the value set by
        ' ShrugFront or OverlapShrugFront, whichever called this.
        CalcNeckline()
        CalcNeckShoulderPoints(0)

        With NeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With

        dlength = (NeckPt.Y / 4)
        WristCir = udtSetting.SleeveHemCir / 2
        ' No default check here: a zero sleeve length was already replaced by the calling front
        ' routine.
        SleeveLength = udtSetting.SleeveLength
        'add the neckwidth
        Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
        'add the neckwidth and neckheight
        CbNeckPt.X = -gdBodyWidth
        ' Center back runs from dlength up to Cb - BNeckDepth.
        CbNeckPt.Y = udtMeas.Cb
        dpP0.X = -gdBodyWidth
        dpP0.Y = dlength

        dpP1.X = -gdBodyWidth
        dpP1.Y = CbNeckPt.Y - udtSetting.BNeckDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = (CbNeckPt.Y - udtSetting.BNeckDepth)

        dpP1.X = -(gdBodyWidth - 1 / 2)
        dpP1.Y = CbNeckPt.Y - udtSetting.BNeckDepth
        AddArcBP(dpP0, dpP1, NeckPt)

        'draw the line from the neck point to the Wrist
        dpP1.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        ' Mirrors the front: the sleeve runs toward positive X from the back neck point.
        dpP1.Y = NeckPt.Y
        AddLineBP(NeckPt, dpP1)

        dpP0.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        dpP0.Y = NeckPt.Y
        dpP1.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        dpP1.Y = NeckPt.Y - WristCir
        AddLineBP(dpP0, dpP1)

        dpP0.X = NeckPt.X + (udtMeas.ShLth + SleeveLength)
        dpP0.Y = NeckPt.Y - WristCir
        'draw wrist
        dpP1.X = -(gdBodyWidth - (FChest + 4 + WristCir))
        dpP1.Y = NeckPt.Y - WristCir
        AddLineBP(dpP0, dpP1)
        'draw the line from wrist to end of underarm of body
        dpP0.X = -(gdBodyWidth - (FChest + 4 + WristCir))
        dpP0.Y = NeckPt.Y - WristCir
        dpP1.X = -(gdBodyWidth - (FChest + 4 + WristCir - 1 / 4))
        dpP1.Y = NeckPt.Y - WristCir
        dpP2.X = -(gdBodyWidth - FChest)
        dpP2.Y = dlength
        AddArcBP(dpP0, dpP1, dpP2)

        'draw the line from the underarm to the center back
        dpP0.X = -(gdBodyWidth - FChest)
        ' The back closes with a level line at dlength from the underarm to center back.
        dpP0.Y = dlength
        dpP1.X = -gdBodyWidth
        dpP1.Y = dlength
        AddLineBP(dpP0, dpP1)
        'here are the seam allowances if set

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = NeckPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Shifted left by the body width plus the full arm length plus 3.
        dpP0.X = -(gdBodyWidth + (udtMeas.ShLth + SleeveLength + 3))
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

    End Sub

    Friend Sub OverlapShrugFront()
        '   DRAW THE OVERLAP SHRUG
        '   TO DRAW FRONT AND CF LINE
        '   THEN MOVE BACK UP TO START OF FRONT NECKLINE

        Dim CfNeckX As Double

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            'get the neckpoints
            CalcNeckline()
            CalcNeckShoulderPoints(0)
            'determine the chest distance

            FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
            Depth = (udtMeas.Cf / 3 * 2)
            'start with wrist
            WristCir = udtSetting.SleeveHemCir / 2

            'get the sleeve length
            If udtSetting.SleeveLength = 0 Then
                ' Same default rule as ShrugFront, which ShrugBack relies on.
                udtSetting.SleeveLength = udtDefault.SleeveWristLen
            End If
            SleeveLength = udtSetting.SleeveLength

            dlength = (gdpFNeckPt.Y / 4)

            ' UClosure 1 puts the overlap 2 past center front and 2 puts it 4. Any other value
            ' leaves CfNeckX at 0, so the overlap line drops straight down 3/4.
            Select Case udtStyle.UClosure
                Case 1
                    CfNeckX = 2
                Case 2
                    CfNeckX = 4
            End Select


            CfNeckPt.X = 0
            ' CF neck at Cf - FNeckDepth, raised by twice BustAdj.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
            ' set the neck and shoulder points

            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With
            'draw the vertical line up
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 0
            ' CF marking from the neck down 5.
            dpP1.Y = CfNeckPt.Y - 5
            DrawMarkings(dpP0, dpP1)

            'NOW DRAW ARC AT FRONT NECKLINE
            dpP0.X = 0
            dpP0.Y = (CfNeckPt.Y)
            dpP1.X = -1 / 4
            dpP1.Y = CfNeckPt.Y
            dpP2.X = NeckPt.X + 11 / 16
            dpP2.Y = CfNeckPt.Y + 13 / 16
            AddArcBP(dpP0, dpP1, NeckPt)

            ' gdFNeckLength is the arc from center front to the neck point.
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
            ' add the overlap line
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y
            dpP1.X = CfNeckX
            ' The overlap line goes from the CF neck out to CfNeckX, 3/4 down. The front edge then
            ' curves from there to the underarm point.
            dpP1.Y = CfNeckPt.Y - 3 / 4
            AddLineBP(dpP0, dpP1)


            dpP0.X = CfNeckX
            dpP0.Y = CfNeckPt.Y - 3 / 4

            dpP1.X = -(FChest - 1 / 4)
            dpP1.Y = dlength
            dpP2.X = -FChest
            dpP2.Y = dlength

            AddArcBP(dpP0, dpP1, dpP2)

            'draw the line from the neck point to the Wrist
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP1.Y = NeckPt.Y
            AddLineBP(NeckPt, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y
            dpP1.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP1.Y = NeckPt.Y - WristCir
            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X - (udtMeas.ShLth + SleeveLength)
            dpP0.Y = NeckPt.Y - WristCir
            'draw wrist
            dpP1.X = -(FChest + 4 + WristCir)
            dpP1.Y = NeckPt.Y - WristCir
            AddLineBP(dpP0, dpP1)
            'draw the line from wrist to end of underarm of body
            dpP0.X = -(FChest + 4 + WristCir)
            dpP0.Y = NeckPt.Y - WristCir
            dpP1.X = -FChest
            dpP1.Y = dlength + 1 / 4
            dpP1.X = -(FChest + 4 + WristCir - 1 / 4)
            dpP1.Y = NeckPt.Y - WristCir
            dpP2.X = -FChest
            dpP2.Y = dlength

            AddArcBP(dpP2, dpP1, dpP0)

            'here are the seam allowances if set
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If


            'now add the label
            dpP0.X = -8
            dpP0.Y = (gdpBNeckPt.Y - 4)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'draw back now
            ShrugBack()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try


    End Sub

    Friend Sub YokedSwingCoatFront()

        Try

            ' DRAW THE SWING COAT START WITH FRONT

            ' BODY WIDTH IS + FROM CENTER BACK LEFT TO CENTER FRONT RIGHT
            ' OR     - FROM CENTER FRONT LEFT TO CENTER BACK RIGHT

            'CALCULATE THE FINISHED LENGTH OF EACH PATTERN PIECE
            HemAllowance = udtSetting.HemWidth
            FrontFinLength = -udtSetting.FinLength
            ' The back uses the same length here. YokedSwingCoatBack replaces both through
            ' GetSkirtFinLength.
            BackFinLength = FrontFinLength
            'MAKE SURE WE ARE DRAWING ON LAYER 1
            GetLayer(iLayerNum, colLayerColor, 1)
            'GET THE CUP SIZE ADJUSTMENT
            BustCupAdjustment(BustAdj)
            'GET THE SIDE FRONT DART POINT  JUST ADD CUP SIZE
            GetFrontDartPoint(FUdartpoint, FLdartpoint)

            'GET THE BACK AND FRONT CHEST, WAIST, AND HIP DISTANCES
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            'go to the side to get the sideBody bust pt
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmdepth, SideDartCenter, SideDartPt)

            ' A SIDE DART IS REQUIRED
            SideDartAngle = CalcAngle(SideDartPt, SideTop, SideBottom)
            ' The armdepth is raised by twice the cup adjustment. Example: BustAdj 1/4 gives 1/2.
            FArmdepth.Y = FArmdepth.Y + BustAdj * 2

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'make all the points
            'get the Neck points for the dress to use
            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With
            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With
            'do mid-upper arm point
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            'set the ease across the chest and at the Armdepth Points
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmdepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmdepth.X + 1 / 4
            LArmMid.Y = FArmdepth.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            '**********************************SHOULDER LINE AND PT
            ' get lower shoulder line distance
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' set dart to half the distance and use the addition set by user
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

            ' ShoulderRight sits half the shoulder length plus ShoulderDartPos from the neck.
            ' Example: shoulder 5 with position 0 gives 2.5.
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' ArmscyeBottom is taken from ArmscyeTop here, before the Select below may overwrite
            ' ArmscyeTop. Each LinePt keeps the point's distance from SideDartPt and applies
            ' SideDartAngle. LArmMid and FArmdepth are moved in place.
            LegLength = LINELENGTH(SideDartPt, ArmscyeTop)
            LinePt(SideDartPt, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(SideDartPt, LArmMid)
            LinePt(SideDartPt, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(SideDartPt, FArmdepth)
            LinePt(SideDartPt, FArmdepth, LegLength, SideDartAngle, FArmdepth)

            ' Cases 4, 6 and 7 turn the upper armhole and shoulder points by the same angle and
            ' make ArmscyeTop equal ArmscyeBottom, so the armhole closes and the dart moves
            ' elsewhere. Case 4 also turns ShoulderRight into ShoulderLeft, opening a shoulder
            ' dart. Case 5 leaves the gap at the armhole for the dart drawn below.
            Select Case udtStyle.FDarts
                Case 4
                    ' darted shoulder/waist line
                    'SET THE ARMPIECE TOP AS MID UP ARM
                    ArmscyeTop.X = ArmscyeBottom.X
                    ArmscyeTop.Y = ArmscyeBottom.Y

                    LegLength = LINELENGTH(SideDartPt, UarmMid)
                    LinePt(SideDartPt, UarmMid, LegLength, SideDartAngle, UarmMid)
                    LegLength = LINELENGTH(SideDartPt, ShoulderPt)
                    LinePt(SideDartPt, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
                    LegLength = LINELENGTH(SideDartPt, ShoulderRight)
                    LinePt(SideDartPt, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

                Case 6, 7
                    ' straight shoulder line with neck waist dart
                    'SET THE ARMPIECE TOP AS MID UP ARM
                    ArmscyeTop.X = ArmscyeBottom.X
                    ArmscyeTop.Y = ArmscyeBottom.Y
                    LegLength = LINELENGTH(SideDartPt, UarmMid)
                    LinePt(SideDartPt, UarmMid, LegLength, SideDartAngle, UarmMid)
                    LegLength = LINELENGTH(SideDartPt, ShoulderPt)
                    LinePt(SideDartPt, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
                    ' FNeckline 4 keeps the neck point where it is.
                    If udtStyle.FNeckline <> 4 Then
                        LegLength = LINELENGTH(SideDartPt, NeckPt)
                        LinePt(SideDartPt, NeckPt, LegLength, SideDartAngle, NeckPt)
                    End If

            End Select
            DrawBustPt(BustAdj)

            Select Case udtStyle.FDarts
                Case 4
                    'DRAW SHOULDER LINE FROM NECKPOINT TO SHOULDER POINT
                    AddLineBP(NeckPt, ShoulderRight)
                    AddLineBP(ShoulderLeft, ShoulderPt)
                Case 5
                    ' FNeckline 8 starts the shoulder at gdpDrapedFNeckPt.
                    If udtStyle.FNeckline = 8 Then
                        AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                    Else
                        AddLineBP(NeckPt, ShoulderPt)
                    End If
                Case 6, 7
                    'YOKED SWING
                    'DRAW SHOULDER LINE FROM NECKPOINT TO SHOULDER POINT
                    AddLineBP(NeckPt, ShoulderPt)
            End Select
            'DO FRONT ARM CUT
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeBottom, LArmMid, FArmdepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmdepth)
            'TOTAL FRONT ARMSCYE LENGTH
            gdFArmLength = gdFArmTop + gdFArmBot
            'DO NOTCH
            FilledRectangleMarking(ArmscyeTop)

            ' do the dart ends
            Select Case udtStyle.FDarts
                Case 4
                    ' Darted shoulder/waist line style
                    TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, SideDartPt, FUdartpoint)
                    ' right leg of shoulder dart
                    DrawDartLeg(ShoulderRight, FUdartpoint)

                    ' left dart leg
                    DrawDartLeg(ShoulderLeft, FUdartpoint)
                Case 5
                    'STRAIGHT SHOULDER LINE STYLE
                    TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmdepth, SideDartPt, FUdartpoint)
                    ' right leg of the dart
                    DrawDartLeg(ArmscyeTop, FUdartpoint)

                    ' left dart leg
                    DrawDartLeg(ArmscyeBottom, FUdartpoint)

            End Select

            'Draw Side Front
            gdFSideseamLength = LINELENGTH(FArmdepth, FSideWaist)
            ' The side seam starts vertical from the armdepth to the hem. It is then swung by
            ' HemFlare, converted with INCHtoRAD, about FArmdepth while keeping its length.
            FSideHem.X = FArmdepth.X
            FSideHem.Y = BackFinLength
            dangle = INCHtoRAD(FArmdepth, FSideHem, udtSetting.HemFlare)
            LegLength = LINELENGTH(FArmdepth, FSideHem)
            LinePt(FArmdepth, FSideHem, LegLength, -dangle, FSideHem)
            AddLineBP(FArmdepth, FSideHem)
            ' This final value, armdepth to flared hem, is what YokedSwingCoatBack passes to
            ' CalcBackArmDepth to match the back side seam.
            gdFSideseamLength = LINELENGTH(FArmdepth, FSideHem)

            'DO CENTER FRONT TO FLARE LINE CONNECTION
            'DRAW HEMLINE FROM FRONT
            dpP0.X = 0
            ' The center-front end of the hem is lowered by CfExtension.
            dpP0.Y = BackFinLength - udtSetting.CfExtension
            dpP1.X = -1 / 4
            dpP1.Y = BackFinLength - udtSetting.CfExtension
            DrawHemlineCurve(dpP0, dpP1, FSideHem)

            'now do the text
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                'DRAW THE SEAM ALLOWANCES
                DrawSheathFlaredFrontHemline(FArmdepth, FSideHem, FrontFinLength)

                AddSeams(100, colUFront, True)
            End If


            'now do back
            YokedSwingCoatBack()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
    Friend Sub YokedSwingCoatBack()
        Dim centerback As New Point2d
        Dim waistline As New Point2d
        Dim yokehem As New Point2d

        GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        'get the Waist starting point

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' next set the Armdepth height
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'set the locations of Armdepth and the upper arm mid point

        With BNeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With


        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' get the back yoke depth from above
        YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth

        'get the sidebody width to get the back armdepth
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

        'get the cupsize adjustments
        GetExtensions(FExtension, BExtension)

        'CALL DRAW YOKE SUB TO DRAW IT
        ArmscyeYokeBack(BNeckPt, ShoulderPt, UarmMid, ArmscyeTop, YokeDepth)

        ' YokeDepth is BYokeDepth below ArmscyeTop. Example: ArmscyeTop Y 11 and BYokeDepth 3 give
        ' 8.
        centerback.X = -gdBodyWidth
        centerback.Y = YokeDepth
        yokehem.X = -gdBodyWidth
        yokehem.Y = BackFinLength - udtSetting.CbExtension
        waistline.X = -gdBodyWidth
        waistline.Y = YokeDepth

        GetLayer(iLayerNum, colLayerColor, 2)
        'DO CENTERBACK FROM YOKE TO HEM
        DrawAlternateCenterBack(waistline, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        ' The back armdepth height follows the front's final FArmdepth.Y. BSideWaist starts there
        ' for the sheath skirt.
        BArmDepth.Y = FArmdepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y
        dpP1.X = -(gdBodyWidth - 1 / 4)
        dpP1.Y = waistline.Y
        ' Curve from ArmscyeTop to center back at yoke depth, with a control 1/4 in from center
        ' back.
        AddArcBP(ArmscyeTop, dpP1, waistline)

        'now do the armscye
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25


        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        'mark the goupet point
        FilledCircleMarking(ArmscyeTop)

        ' Now do back waist dart
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()

        End If


        ' take the back sheath side
        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        'NOW DO THE TEXT
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Garment type 5 gets no back seam allowance here.
        If giGarmentType <> 5 Then
            If udtSetting.SeamAll > 0 Then
                AddSeams(104, colUBack, True)
            End If
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub BoleroJacketFront()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            'GET THE CUP SIZE ADJUSTMENT
            BustCupAdjustment(BustAdj)

            'GET THE BACK AND FRONT CHEST, WAIST, AND HIP DISTANCES
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' get the finished lengths for each piece

            FrontFinLength = 0
            ' get the Bust Depth
            Depth = udtMeas.Cf / 3 * 2
            'move the depth up to the bust level
            Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 3 / 8)
            'the point is up and to the left of center
            SideDartPt.X = -udtSetting.DartPtHorz
            ' FrontFinLength is 0, so the bolero ends at Y = 0. SideDartPt serves as the
            ' front-edge point: DartPtHorz left of center front and 2.75 above Cf less DartPtVert.
            ' The curves below use only its height.
            SideDartPt.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert

            'set the Armdepth points

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' FArmdepth is located Armdrop along the line from the chest point at Depth toward the
            ' hip point at the hem, then raised 1/2.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmdepth)
            FArmdepth.Y = FArmdepth.Y + 1 / 2
            '   set up shoulder line and neck

            CalcNeckShoulderPoints(0)

            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With


            'set the ease across the chest and around the Armdepth Points
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmdepth.Y) / 2 + udtSetting.FChestLevel

            'now draw the front edge curve from the neck point
            dpP0.X = -1 / 2
            dpP0.Y = SideDartPt.Y
            ' The control point sits 1 from the edge point toward the neck, then 1/4 toward center
            ' front.
            Locate(dpP0, gdpFNeckPt, 1, dpP1)
            dpP1.X = dpP1.X + 1 / 4
            AddArcBP(gdpFNeckPt, dpP1, dpP0)

            'neck up to shoulderPT
            AddLineBP(gdpFNeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
            'DRAW ARMPIECE
            DrawFrontArmhole(gdpFNeckPt, ShoulderPt, FChest, FArmdepth, UarmMid, ArmscyeTop, ArmscyeTop)
            'NOW DRAW THE SIDE SEAM
            FSideWaist.X = FArmdepth.X + 1
            ' The side waist sits 1 toward center front of the armdepth, at Y = 0.
            FSideWaist.Y = 0
            AddLineBP(FArmdepth, FSideWaist)
            dpP0.X = -1 / 2
            dpP0.Y = SideDartPt.Y
            dpP1.X = FSideWaist.X + 1 / 4
            dpP1.Y = FSideWaist.Y
            ' The front edge curves from the edge point down to the side waist.
            AddArcBP(dpP0, dpP1, FSideWaist)

            ' Passed to BoleroJacketBack so the back side seam is laid out to the same length.
            gdFSideseamLength = LINELENGTH(FArmdepth, FSideWaist)
            'ADD GRAIN LINE
            dpP0.X = -4
            dpP0.Y = ShoulderPt.Y - 3
            dpP1.X = -4
            dpP1.Y = 4
            DrawGrainline(dpP0, dpP1)

            'now do the text
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            'DRAW THE SEAM ALLOWANCES

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'now do back
            BoleroJacketBack(gdFSideseamLength)
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub BoleroJacketBack(ByVal gdFSideseamLength As Double)
        GetLayer(iLayerNum, colLayerColor, 2)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' The back ends at Y = 0, and DrawNecklineBack gets 0 length and 0 allowance.
        BackFinLength = 0

        Depth = udtMeas.Cf / 3 * 2
        'move the depth up to the bust level
        Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 3 / 8)

        'GET THE NECK,SHOULDER  AREA CALCULATION
        CalcNeckline()
        ' Uses the front's BustAdj.
        CalcNeckShoulderPoints(BustAdj)

        With BNeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With
        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With

        ' The back shoulder is cut to the front length gdFShLth.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        'set the Armdepth points
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        'SET UP SIDE WAIST
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0

        'now draw the back neckline
        DrawNecklineBack(0, 0, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)
        'NECK TO SHOULDER
        AddLineBP(BNeckPt, ShoulderPt)

        ' get the angle for the back armdepth
        BSideWaist.X = BArmDepth.X - 1
        ' The back side waist sits 1 toward center back of the armdepth, mirroring the front's 1
        ' toward center front. It replaces the BHip - 3/4 value set above.
        BSideWaist.Y = 0
        ' The back armdepth is placed the front side-seam length from BSideWaist toward the old
        ' armdepth. Example: a front side seam of 7 gives a back side seam of 7.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' start doing back side
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)


        'NOW DRAW SIDE BODY
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideWaist)
        'now do the text
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        'DRAW THE SEAM ALLOWANCES

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' seperate the back piece
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    '*************UPDATED 02/15/2010****************************
    Friend Sub HoodedCoverupFront()


        Dim neckdrop As Double
        Dim ArmHoleBack As Double

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            'CALCULATE THE FINISHED LENGTH OF EACH PATTERN PIECE
            'get the Neck points for the dress to use
            CalcNeckline()
            CalcNeckShoulderPoints(0)
            Depth = udtMeas.Cf / 3 * 2
            FrontFinLength = -udtSetting.FinLength
            'add some ease to the hip and chest
            FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) + 3

            ' Chest and hip each get 3 more than the quarter. Example: chest 36 + 4 gives 13.
            FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 3

            'new neckdrop
            neckdrop = (gdpFNeckPt.Y) / 2
            ' Get the center neck to armhole distance
            ArmHoleBack = FChest - 2.5 - udtSetting.NeckWidth


            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With

            'center front
            dpP0.X = 0
            ' The CF line runs SeamAll past both the neckline at Cf/3 and the hem.
            dpP0.Y = udtMeas.Cf / 3 + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = FrontFinLength - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            ' add text to mark CF on fold
            dpP0.X = -1 / 8
            dpP0.Y = 1
            DrawPlaceOnFoldText(dpP0)


            'DRAW NECK LINE
            dpP1.X = -2
            ' The neck is a straight line to 2 left of center front at Cf/3, then level to center
            ' front. gdFNeckLength covers only the slanted part, and the hood uses it. The
            ' triangle is the match point for the hood.
            dpP1.Y = udtMeas.Cf / 3
            AddLineBP(NeckPt, dpP1)
            gdFNeckLength = LINELENGTH(NeckPt, dpP1)
            DrawTriangleMarking(dpP1)

            'draw the cf neck line
            dpP0.X = -2
            dpP0.Y = udtMeas.Cf / 3
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf / 3
            AddLineBP(dpP0, dpP1)
            'now draw the line from the neck to the armhole
            dpP1.X = NeckPt.X - ArmHoleBack
            dpP1.Y = NeckPt.Y
            ' The shoulder runs level by ArmHoleBack = FChest - 2.5 - NeckWidth. Example: 13 with
            ' NeckWidth 0 gives 10.5.
            AddLineBP(NeckPt, dpP1)
            CircleMarking(NeckPt)
            'draw the armhole side seam
            dpP0.X = NeckPt.X - ArmHoleBack
            dpP0.Y = NeckPt.Y
            dpP1.X = NeckPt.X - ArmHoleBack
            dpP1.Y = NeckPt.Y - neckdrop
            AddLineBP(dpP0, dpP1)
            ' The armhole is the straight side drop of neckdrop.
            gdFArmLength = LINELENGTH(dpP0, dpP1)

            'draw the lower side seam
            dpP0.X = NeckPt.X - ArmHoleBack
            dpP0.Y = NeckPt.Y - neckdrop
            dpP1.X = NeckPt.X - ArmHoleBack
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)
            'draw the hem to the CF
            dpP0.X = NeckPt.X - ArmHoleBack
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)
            gdFHemline = LINELENGTH(dpP0, dpP1)
            dpP1.X = NeckPt.X - ArmHoleBack
            dpP1.Y = NeckPt.Y - neckdrop
            FilledRectangleMarking(dpP1)

            'NOW DO TEXT IN THE MIDDLE
            dpP0.X = -8
            dpP0.Y = (Depth)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'DRAW THE SEAM ALLOWANCES

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'now do back
            HoodedCoverupBack()
            ' The hood must come after the back: CoverUpHood sizes its neck edges from
            ' gdBNeckLength, set in HoodedCoverupBack, and gdFNeckLength, set above.
            CoverUpHood()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    'corrected 03/05/2010
    Friend Sub HoodedCoverupBack()

        Dim CbArmPt As New Point2d
        Dim ArmHoleBack As Double

        GetLayer(iLayerNum, colLayerColor, 2)

        'MAKE BACK NECKLINE
        With NeckPt
            .X = gdpBNeckPt.X
            ' The back neck and shoulder are placed at the front neck height.
            .Y = gdpFNeckPt.Y
        End With
        With ShoulderPt
            .X = NeckPt.X + ArmHoleBack
            .Y = NeckPt.Y
        End With

        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) + 3

        BHip = NeckPt.X + ArmHoleBack
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 3

        ' The armhole drop is half the front neck height. Example: 16 gives 8.
        BArmDepth.Y = (gdpFNeckPt.Y / 2)

        BackFinLength = -udtSetting.FinLength
        ' Get the center neck to armhole distance
        ArmHoleBack = BChest - 2.5 - udtSetting.NeckWidth
        CbArmPt.X = -gdBodyWidth
        CbArmPt.Y = NeckPt.Y - 1
        DrawAlternateCenterBack(CbArmPt, BackFinLength, udtSetting.SeamAll, BExtension, 104, colUBack)


        'FIRST ADD NECKLINE TO CENTER BACK

        dpP0.X = -gdBodyWidth
        dpP0.Y = NeckPt.Y - 1
        dpP1.X = -(gdBodyWidth - 1 / 2)
        dpP1.Y = NeckPt.Y - 1
        AddArcBP(dpP0, dpP1, NeckPt)
        ' gdBNeckLength sizes the back neck edge of CoverUpHood.
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
        'now draw the line from the neck to the armhole
        dpP1.X = NeckPt.X + ArmHoleBack
        dpP1.Y = NeckPt.Y
        AddLineBP(NeckPt, dpP1)
        'draw the armhole side seam
        dpP0.X = NeckPt.X + ArmHoleBack
        dpP0.Y = NeckPt.Y
        dpP1.X = NeckPt.X + ArmHoleBack
        dpP1.Y = NeckPt.Y - BArmDepth.Y
        AddLineBP(dpP0, dpP1)
        gdBArmLength = LINELENGTH(dpP0, dpP1)
        'draw the hem to the CB
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = NeckPt.X + ArmHoleBack
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        ' The back hem length is written into gdBHemline.
        gdBHemline = LINELENGTH(dpP0, dpP1)
        'draw the last side seam
        dpP0.X = NeckPt.X + ArmHoleBack
        dpP0.Y = NeckPt.Y - BArmDepth.Y
        dpP1.X = NeckPt.X + ArmHoleBack
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        dpP1.X = NeckPt.X + ArmHoleBack
        dpP1.Y = NeckPt.Y - BArmDepth.Y
        FilledCircleMarking(dpP1)

        'now do the text
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If


        ' separate pattern pieces
        dpP0.X = (-(12 + (Abs(BChest - FHip))))
        ' Shifted 12 plus the gap between BChest and FHip.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

    End Sub
    'corrected 03/05/2010
    Friend Sub CoverUpHood()
        ' DRAW HOOD FOR HOODED COVERUP
        '-----------------------------
        '  make a triangle 12 in by 10 in

        Dim Ahood As Double
        Dim Bhood As Double
        ' The hood sets layer 116 and the collar color directly instead of going through GetLayer.
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Ahood 12 is the hood height, and Bhood 10 is the distance to its center-front line.
        Ahood = 12
        'measure down from neckline
        Bhood = 10

        dpP0.X = 0
        dpP0.Y = 0
        ' bottom base of hood
        dpP1.X = -1 / 2
        dpP1.Y = Ahood / 2
        AddLineBP(dpP0, dpP1)
        ' draw curve for back neckline then drape outward
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0

        ' The back neck edge leaves the origin at -30 degrees for gdBNeckLength. The circle marks
        ' where it ends.
        LinePt(dpP0, dpP1, gdBNeckLength, DEG2RAD(-30), P0)
        Locate(dpP0, P0, 1 / 4, dpP1)
        dpP1.X = dpP1.X + 1 / 10
        AddArcBP(dpP0, dpP1, P0)
        CircleMarking(P0)

        dpP1.X = Bhood - 4
        dpP1.Y = P0.Y - gdFNeckLength
        ' The front neck part runs gdFNeckLength from P0. The triangle matches the one on the
        ' front neckline.
        Locate(P0, dpP1, gdFNeckLength, P1)
        AddLineBP(P0, P1)
        DrawTriangleMarking(P1)

        'center front line
        dpP0.X = Bhood
        dpP0.Y = P1.Y
        dpP1.X = Bhood
        dpP1.Y = Ahood
        ' The hood's center front is at X = Bhood. A strip 1 wide beyond it closes the piece.
        DrawCF(dpP0, dpP1)

        dpP0.X = Bhood
        dpP0.Y = Ahood
        dpP1.X = Bhood / 2
        dpP1.Y = Ahood
        AddLineBP(dpP0, dpP1)
        dpP0.X = Bhood / 2
        dpP0.Y = Ahood
        dpP1.X = (Bhood / 2) - 1 / 4
        dpP1.Y = Ahood
        dpP2.X = -1 / 2
        dpP2.Y = Ahood / 2
        ' The crown curves from Bhood/2 at the top down to the base point (-1/2, Ahood/2).
        AddArcBP(dpP0, dpP1, dpP2)
        'CF
        dpP0.X = Bhood
        dpP0.Y = Ahood
        dpP1.X = Bhood + 1
        dpP1.Y = Ahood
        AddLineBP(dpP0, dpP1)
        dpP0.X = Bhood + 1
        dpP0.Y = Ahood
        dpP1.X = Bhood + 1
        dpP1.Y = P1.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = Bhood + 1
        dpP0.Y = P1.Y
        AddLineBP(P1, dpP0)
        dpP0.X = 4
        dpP0.Y = Ahood / 2
        gsPieceName = "Hood"
        DrawText(dpP0, 116)

        'get seam allowances if they are set
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If


        ' separate pattern pieces
        dpP0.X = -(gdBodyWidth * 2.5)
        ' Shifted 2.5 body widths left and 6 up.
        dpP0.Y = 6
        SeparatePieces(116, dpP0)


    End Sub

    Friend Sub WarmUpFront()

        Dim FSleeveTop As New Point2d

        Try
            ' DISPLAY FRONT PATTERN PIECE
            ' STARTING WITH THE NECK POINT AT (0,0)
            'SINCE WARMUP PANTS CAN HAVE A CASING NEEDING
            'CORRECTION IN THE FRONT CUT OF THE FRONT SIDE BODY AND SIDE PANEL

            If udtStyle.CasingStyle = 1 Then
                ' CasingWidth is written into udtSetting, not kept locally. Casing style 1 gives 2
                ' + WaistbandWidth (1.5 gives 3.5), any other style gives 0. WarmUpBack repeats
                ' the same rule so both sides agree.
                udtSetting.CasingWidth = 2 + udtSetting.WaistbandWidth
            Else
                udtSetting.CasingWidth = 0
            End If

            GetLayer(iLayerNum, colLayerColor, 1)

            'get the finished lengths for each piece
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            'get cup size adjustments
            BustCupAdjustment(BustAdj)

            'get the shaping points for the dart leg
            GetFrontDartPoint(FUdartpoint, FLdartpoint)
            'get the chest distance
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' next set the Armdepth Depth
            Depth = udtMeas.Cf / 3 * 2
            ' next set the Armdepth point
            FArmdepth.X = -FChest
            ' The armdepth sits 2 below Cf*2/3, less Armdrop.
            FArmdepth.Y = Depth - 2 - udtSetting.Armdrop
            'get the side waist mark
            FSideWaist.X = -(FHip - 3 / 4)
            ' The side waist sits FHip - 3/4 from center front.
            FSideWaist.Y = 0

            'set the center front neck point
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2

            CalcNeckline()
            CalcNeckShoulderPoints(0)

            ' set the neck, shoulder point

            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With
            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' get  new sideBody width numbers for addition
            GetExtensions(FExtension, BExtension)

            ' Center front is drawn down to the hem lowered by CfExtension.
            DrawCenterFront(SideDartAngle, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

            '*****************************THIS IS THE START OF THE SLEEVE*************************
            'set up the midneck point on the front
            FMidNeck.X = gdpFNeckPt.X + 11 / 16 + udtSetting.FNeckWidth
            ' FMidNeck is 11/16 out and 13/16 up from the neck and CF neck points, plus FNeckWidth
            ' and FNeckHeight. The body neckline stops there and the sleeve takes the rest.
            FMidNeck.Y = CfNeckPt.Y + 13 / 16 + udtSetting.FNeckHeight

            'now draw the Sleeve pattern
            gActiveCAD.SetLayer(-1, 120)
            ' The front sleeve half goes on layer 120. GetLayer(1) later returns drawing to the
            ' body.
            gActiveCAD.SetColor(-1, colUSleeve)

            'first do the topsleeve front from cfNeck point to midsleeve point
            dpP1.X = gdpFNeckPt.X + 1 / 4
            dpP1.Y = CfNeckPt.Y + 7 / 4
            AddArcBP(gdpFNeckPt, dpP1, FMidNeck)

            ' The sleeve top lies SleeveLength + 6 + shoulder length from the neck, along the
            ' shoulder line. Example: 22 + 6 + 5 gives 33.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            ' FTopWrist keeps this point for aligning both sleeve halves. The wrist line is half
            ' the hem circumference, turned by -gdRAngle; the back uses +gdRAngle.
            FTopWrist.X = TopWristPt.X
            FTopWrist.Y = TopWristPt.Y
            ' get the sleeve length + front neck shoulder to Wrist line
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

            'now rotate it

            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            'DRAW A LINE FROM TOP TO BOTTOM FOR THE STRAIGHT UNDER LINE
            'AND DRAW IN THE SLEEVEHEAD TO JOIN THE BODY AT THE UNDERARM POINT

            AddLineBP(TopWristPt, BottomWristPt)
            ' P0 is halfway down the side seam. P1 is the same distance from the armdepth toward
            ' the bottom wrist point. P2 starts midway between them.
            LegLength = LINELENGTH(FArmdepth, FSideWaist)
            ' divide the under side in two
            Locate(FArmdepth, FSideWaist, LegLength / 2, P0)

            'divide the top side in two
            Locate(FArmdepth, BottomWristPt, LegLength / 2, P1)

            'get the center between the the P0 and P1
            P2 = LocateMid1(P0, P1)
            ' first get the P2 total

            LegLength = LINELENGTH(FArmdepth, P2)
            ' P2 is pulled halfway back to FArmdepth, then set (Bicep + 1)/2 from FSleeveTop, the
            ' neck-to-wrist midpoint. Example: bicep 11 gives 6.
            Locate(P2, FArmdepth, LegLength / 2, P2)
            ' neck point plus sleeve length
            LocateMid(gdpFNeckPt, TopWristPt, FSleeveTop)

            'now move P2  1/2 bicep + 1/2 to get the point
            Locate(FSleeveTop, P2, (udtMeas.Bicep + 1) / 2, P2)

            '   now divide the corner in two and drop down 1/4
            LocatePtArc(P1, P2, P0, 1 / 4, P3)

            ' drop the corner 1/4
            P1.Y = P2.Y + 1 / 4
            'set the drop by the corner on the underarm line
            P3.Y = P1.Y + 3 / 50
            'add the arc on the under sleeve line
            AddArcBP(P1, P3, P2)
            'DRAW IN SLEEVETOP
            AddLineBP(FMidNeck, P2)
            FilledRectangleMarking(P2)
            ' P1 was lifted 1/4 above P2 and P3 0.06 above P1 before the underarm arc.
            AddLineBP(BottomWristPt, P1)
            FilledCircleMarking(P1)

            '...and back to the front pattern piece
            GetLayer(iLayerNum, colLayerColor, 1)

            dpP0.X = 0
            dpP0.Y = (CfNeckPt.Y)

            ' draw the curve betw the cf neck pt and the front neck pt
            dpP1.X = -1 / 4
            dpP1.Y = CfNeckPt.Y

            AddArcBP(dpP0, dpP1, FMidNeck)
            DrawBustPt(BustAdj)

            'draw in the underarm on the side sleeve head to
            'the top of the FArmdepth
            LocatePtArc(P0, P2, P1, 1 / 4, P4)

            ' The body side of the sleeve head bows 1/4 to the same P2 as the sleeve, so the two
            ' seams meet.
            AddArcBP(P0, P4, P2)
            AddLineBP(FMidNeck, P2)
            FilledRectangleMarking(P2)

            If udtStyle.WaistFit = 3 Then
                ' WaistFit 3 drops the side straight down from the armdepth.
                FSideWaist.X = FArmdepth.X

            End If

            AddLineBP(FSideWaist, P0)
            FilledCircleMarking(P0)
            'sheath waist darts
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            ' front sheath side
            If giGarmentType <> 5 Then
                ' Garment type 5 gets no skirt section.
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'do sleeve stuff now
            dpP0.X = 0
            dpP0.Y = FTopWrist.Y
            dpP1.X = 0
            dpP1.Y = 0
            ' WarmUpBack aligns its half to the same target line, X = 0 from FTopWrist.Y to 0.
            AlignPieces(120, gdpFNeckPt, FTopWrist, dpP0, dpP1)

            'add grain line
            dpP0.X = 0
            dpP0.Y = (FTopWrist.Y - 3)
            dpP1.X = 0
            dpP1.Y = -5
            DrawGrainline(dpP0, dpP1)

            'NOW DO BACK
            WarmUpBack(FTopWrist)
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub WarmUpBack(ByVal FTopWrist As Point2d)
        Dim FSleeveTop As New Point2d
        Dim BSleeveTop As New Point2d

        'ALLOW AN EXTRA WIDTH FOR THE CASING USED ON THE WARMUP PATTERN
        If udtStyle.CasingStyle = 1 Then
            ' Same casing rule as WarmUpFront.
            udtSetting.CasingWidth = 2 + udtSetting.WaistbandWidth
        Else
            udtSetting.CasingWidth = 0
        End If

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        ' get the chest distance
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' next set the Armdepth Depth
        Depth = udtMeas.Cf / 3 * 2

        ' NEW BACK NECK CENTER PT
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        'set the side waist mark
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        'set the armpit point
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        With NeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With
        DrawCenterBack(BackFinLength, HemAllowance, BExtension, 104, colUBack)

        'Draw in half back neckline on new back
        GetLayer(iLayerNum, colLayerColor, 2)
        'CENTER MID NECK POINT, HALF WAY TO NECK POINT
        dpP1.X = -(gdBodyWidth - 1 / 2) + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
        ' The back neckline is drawn only to BMidNeck. The sleeve carries the rest.
        LocateMidArc(CbNeckPt, dpP1, NeckPt, BMidNeck)

        ' do neckline on back
        AddArcBP(CbNeckPt, dpP1, BMidNeck)
        ' gdBNeckLength measures the whole arc to NeckPt, not just the drawn part.
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, NeckPt)

        '********************SLEEVE STUFF***************
        '   now do the Sleeve
        '   start on the back
        '   add length to the back of the Sleeve so it extends up to mid Back

        gActiveCAD.SetLayer(-1, 119)
        ' The back sleeve half goes on layer 119 and is moved to 120 further down.
        gActiveCAD.SetColor(-1, colSleeve)

        'now draw the Sleevehead on the back
        dpP0.X = -(gdBodyWidth - 1 / 2) + udtSetting.BNeckWidth
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -(gdBodyWidth - 3 / 4) + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y

        'draw the curve for the neckline it should be 1/4 deep
        LocatePtArc(NeckPt, dpP1, dpP0, 1 / 4, FSleeveTop)
        AddArcBP(BMidNeck, FSleeveTop, NeckPt)

        ' The back sleeve top uses the same length as the front.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        'EXTEND SHOULDER
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' ShoulderPt was first cut to the front shoulder length. The wrist line direction comes
        ' from that point.
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        'NOW ROTATE AND DRAW THE WRIST LINE
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        ' Turned by +gdRAngle, mirroring the front's -gdRAngle.
        AddLineBP(TopWristPt, BottomWristPt)

        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        ' divide the under side in two
        Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
        'divide the top side in two
        Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
        'get the center between the the P0 and P1
        P2 = LocateMid1(P0, P1)
        ' first get the P2 total
        LegLength = LINELENGTH(BArmDepth, P2)
        Locate(P2, BArmDepth, LegLength / 2, P2)

        LocateMid(NeckPt, TopWristPt, BSleeveTop)
        Locate(BSleeveTop, P2, (udtMeas.Bicep + 1) / 2, P2)

        'now divide the corner in two and drop down 1/4
        LocatePtArc(P1, P2, P0, 1 / 4, P3)
        ' drop the corner 1/4
        P1.Y = P2.Y + 1 / 4
        'set the drop by the corner on the underarm line
        P3.Y = P1.Y + 3 / 50
        'add the arc on the under sleeve line
        AddArcBP(P1, P3, P2)

        AddLineBP(BottomWristPt, P1)
        FilledCircleMarking(P1)
        'ADD MID BACKNECK POINT
        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)

        ' add the sleeve placket
        'LOCATE THE BOTTOM FOLD OF PLACKET AT 1/4 THE TOTAL DISTANCE
        ' FROM BOTTOM WRIST POINT TO TOP WRIST POINT

        Dim C1 As Double
        Dim pkdestp As New Point2d
        Dim pkdestp2 As New Point2d
        Dim PkDestp3 As New Point2d
        Dim pkdestp4 As New Point2d

        C1 = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, C1 / 4, pkdestp)

        ' move this point down 1/2"  to use as the bottom fold location
        Locate(BottomWristPt, TopWristPt, C1 / 4 - 1 / 2, pkdestp2)

        Locate(pkdestp, TopWristPt, 1, PkDestp3)

        ' also set the length of the top of the placket
        Locate(pkdestp, TopWristPt, 3 / 2, pkdestp4)

        ' now do the placket according to style

        Select Case udtStyleText.SleevePlacket

            ' Tailored: one 4 1/2 line turned to the sleeve angle.
            Case "Tailored"
                ' draw a 4 1/2" long line for the bottom fold

                Dim lengthfromcornerofplacket As Double = 9 / 2
                Locate(pkdestp, TopWristPt, lengthfromcornerofplacket, PkDestp3)

                ' now rotate these lines to match the sleeve hole angle

                LinePt(pkdestp, PkDestp3, lengthfromcornerofplacket, gdRAngle, PkDestp3)

                DrawDartLeg(pkdestp, PkDestp3)

             ' Bias Bound: a 3 slit, with two legs from its top to 1/8 either side of its base and
             ' an eased circle on one side.
             Case "Bias Bound"
                ' set bound points and rotate them

                Locate(pkdestp, TopWristPt, 3, PkDestp3)
                ' now rotate these lines to match the sleeve hole angle

                LinePt(pkdestp, PkDestp3, 3, gdRAngle, PkDestp3)

                Locate(pkdestp, BottomWristPt, 1 / 8, pkdestp2)
                DrawDartLeg(PkDestp3, pkdestp2)

                'draw eased circle on line
                FilledEaseCircleMarking(pkdestp2)
                Locate(pkdestp, BottomWristPt, -1 / 8, pkdestp2)

                DrawDartLeg(PkDestp3, pkdestp2)
                'extend the bottom placket line up 3"
                DrawDartLeg(pkdestp, PkDestp3)

             Case Else
                'do the other sleeve placket styles
                If udtStyle.SleeveCuff > 0 Then
                    ' here are the styles that use a point at the center of the overlap
                    Select Case udtStyle.SleeveCuff

                        ' These cuff values draw no placket marks.
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                        ' Same marks as Bias Bound.
                        Case 2
                            ' set sleevetip and rotate
                            Locate(pkdestp, TopWristPt, 3, PkDestp3)
                            'now rotate
                            LinePt(pkdestp, PkDestp3, 3, gdRAngle, PkDestp3)

                            Locate(pkdestp, BottomWristPt, 1 / 8, pkdestp2)
                            DrawDartLeg(PkDestp3, pkdestp2)
                            'draw eased circle on line
                            FilledEaseCircleMarking(pkdestp2)
                            Locate(pkdestp, BottomWristPt, -1 / 8, pkdestp2)
                            DrawDartLeg(PkDestp3, pkdestp2)

                            'extend the bottom placket line up 3"
                            DrawDartLeg(pkdestp, PkDestp3)

                    End Select
                End If
        End Select
        GetLayer(iLayerNum, colLayerColor, 2)

        'DO SLEEVEHEAD
        LocatePtArc(P0, P2, P1, 1 / 4, P4)
        AddArcBP(P0, P4, P2)
        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        AddLineBP(BSideWaist, P0)
        FilledCircleMarking(P0)

        'sheath waist darts
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If


        If giGarmentType <> 5 Then
            ' take the back sheath side
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        'ALIGN THE SLEEVE WITH THE NECKPOINT
        dpP0.X = 0
        dpP0.Y = FTopWrist.Y
        dpP1.X = 0
        dpP1.Y = 0
        ' The back sleeve is aligned to the same target as the front sleeve, using the front's
        ' FTopWrist.Y. That is why WarmUpFront passes FTopWrist in.
        AlignPieces(119, gdpBNeckPt, TopWristPt, dpP0, dpP1)
        'NOW DO THE TEXT
        dpP0.X = -2
        dpP0.Y = (CbNeckPt.Y / 2)
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)

        'NOW MOVE THE SLEEVE TO THE FRONT SLEEVE LAYER
        ChangeLayers(119, 120, colUSleeve)
        'NOW DO THE TEXT ON THE BACK PATTERN PIECE
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = (CbNeckPt.Y / 2)
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        'DRAW THE SEAM ALLOWANCES
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If


        'DO THE SEAM ALLOWANCE ON SLEEVE
        If udtSetting.SeamAll > 0 Then
            ' After ChangeLayers moved the back sleeve half from 119 to 120, this one AddSeams
            ' call covers both sleeve halves. It has to stay after ChangeLayers.
            AddSeams(120, colUSleeve, True)
        End If

        ' seperate back piece

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        'SEPARATE SLEEVE
        dpP0.X = 3 / 2 * FHip
        ' The sleeve is shifted 1.5 times FHip right and 10 up.
        dpP0.Y = 10
        SeparatePieces(120, dpP0)

    End Sub

    Friend Sub HoodedJacketFront()

        ' BODY WIDTH IS + FROM CENTER BACK LEFT TO CENTER FRONT RIGHT
        ' OR     - FROM CENTER FRONT LEFT TO CENTER BACK RIGHT

        Dim SleeveHemTop As New Point2d
        Dim SleeveHemBottom As New Point2d

        'MAKE SURE WE ARE DRAWING ON LAYER 1
        Try
            GetLayer(iLayerNum, colLayerColor, 1)


            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth

            'GET THE FRONT CHEST, AND HIP DISTANCES
            GetFrontChestHipStraight(FChest, FHip)
            'get the Neck points for the dress to use
            CalcNeckline()
            CalcNeckShoulderPoints(0)

            ' next set the Armdepth Depth

            Depth = udtMeas.Cf / 3 * 2

            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With

            ' The neck point moves 3/4 along the shoulder line. The shoulder point is moved by
            ' Locate with -1 and then raised 1/2, and gdFShLth is measured after both.
            Locate(NeckPt, ShoulderPt, 3 / 4, NeckPt)
            Locate(ShoulderPt, NeckPt, -1, ShoulderPt)
            ShoulderPt.Y = ShoulderPt.Y + 1 / 2
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' A straight body: the armdepth sits at full hip width.
            FArmdepth.X = -FHip
            FArmdepth.Y = Depth
            'hem and center line first
            dpP0.X = 0
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = 0
            dpP1.Y = FrontFinLength
            DrawCF(dpP0, dpP1)

            dpP0.X = 5
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = 5
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)
            'add a line to go left from the breaking point
            dpP0.X = (-2 - 1 / 4)
            ' The top edge runs from 2 1/4 left of center front to X 5, then curves to the neck
            ' column 8 above the neck point.
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = 5
            dpP1.Y = udtMeas.Cf + 17
            AddLineBP(dpP0, dpP1)

            dpP0.X = (-2 - 1 / 4)
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 33 / 4
            dpP2.X = NeckPt.X
            dpP2.Y = NeckPt.Y + 8
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 2
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 8
            ' The neck column runs from 2 to 8 above the neck point. Triangles at both heights
            ' mark the fold lines.
            AddLineBP(dpP0, dpP1)

            dpP0.X = (NeckPt.X)
            dpP0.Y = NeckPt.Y + 2
            'draw the neck and shoulder line
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 7 / 4
            ' The neck curve rejoins the shoulder 2 along it.
            Locate(NeckPt, ShoulderPt, 2, dpP2)
            AddArcBP(dpP0, dpP1, dpP2)
            AddLineBP(dpP2, ShoulderPt)

            ' mark fold line for the coat sleeve head
            dpP0.X = (NeckPt.X)
            dpP0.Y = NeckPt.Y + 2
            DrawTriangleMarking(dpP0)

            ' mark fold line for the hood sleeve head
            dpP0.X = (NeckPt.X)
            dpP0.Y = NeckPt.Y + 8
            DrawTriangleMarking(dpP0)


            'mark the shoulder point and draw the sleeve
            RectangleMarking(ShoulderPt)
            ' The sleeve continues the shoulder line to shoulder length + SleeveLength.
            Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, SleeveHemTop)
            AddLineBP(ShoulderPt, SleeveHemTop)

            Locate(SleeveHemTop, ShoulderPt, udtSetting.SleeveHemCir / 2, SleeveHemBottom)
            ' now rotate this
            LinePt(SleeveHemTop, SleeveHemBottom, udtSetting.SleeveHemCir / 2, -gdRAngle, SleeveHemBottom)
            AddLineBP(SleeveHemTop, SleeveHemBottom)

            ' P0 gives the direction of the sleeve underline. FindInt meets it with the straight
            ' side seam at hip width.
            LinePt(SleeveHemBottom, SleeveHemTop, udtSetting.SleeveHemCir / 2, -gdRAngle, P0)
            ' drop straight down
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            FindInt(SleeveHemBottom, P0, FArmdepth, dpP1, P1)
            'create the underarm roundoff

            Locate(FArmdepth, dpP1, 5 / 2, P0)
            LinePt(FArmdepth, P0, 5 / 2, -(gdRAngle / 2), P0)

            ' do the points for the underarm arc

            Locate(FArmdepth, dpP1, 6, P1)
            Locate(FArmdepth, SleeveHemBottom, 6, P2)
            'do the arc for the ease in the Sleeve
            AddArcBP(P1, P0, P2)

            ' do the side seam and the under sleeve
            AddLineBP(dpP1, P1)
            AddLineBP(SleeveHemBottom, P2)
            'hemline
            dpP0.X = 5
            dpP0.Y = FrontFinLength
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'DRAW THE SEAM ALLOWANCES
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'now do back
            HoodedJacketBack()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    'corrected 02/22/2010
    Friend Sub HoodedJacketBack()

        Dim SleeveHemTop As New Point2d
        Dim SleeveHemBottom As New Point2d
        Dim CbNeckPt As New Point2d

        'GET THE BACK CHEST, AND HIP DISTANCES
        BackFinLength = -udtSetting.FinLength
        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        GetBackChestHipStraight(BChest, BHip)

        ' next set the Armdepth Depth
        Depth = udtMeas.Cf / 3 * 2
        'set the Armdepth points
        With BArmDepth
            .X = -(gdBodyWidth - BChest)
            .Y = Depth

        End With

        With BNeckPt
            .X = gdpBNeckPt.X
            ' The back neck and shoulder heights come from the front points.
            .Y = gdpFNeckPt.Y

        End With
        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpFShldPt.Y

        End With
        'center back neck point
        With CbNeckPt
            .X = -gdBodyWidth
            .Y = udtMeas.Cb
        End With

        GetLayer(iLayerNum, colLayerColor, 2)
        'now draw the back closure
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, udtSetting.SeamAll, BExtension, 104, colUBack)

        'create the angle to attach the hood back neck
        dpP1.X = -(gdBodyWidth - 1 / 2)
        ' The back neck rises 1/2 at the neck point. Its length, gdBNeckLength, sizes the hood's
        ' neck edge.
        dpP1.Y = CbNeckPt.Y
        dpP2.X = BNeckPt.X
        dpP2.Y = BNeckPt.Y + 1 / 2
        AddArcBP(CbNeckPt, dpP1, dpP2)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, dpP2)

        'draw the line up 1/2 from the neckpoint to the shoulder
        dpP0.X = BNeckPt.X
        dpP0.Y = BNeckPt.Y + 1 / 2
        Locate(ShoulderPt, BNeckPt, 1 / 4, dpP1)
        ' The shoulder curves from the raised neck point, with a control 1/4 toward the neck.
        AddArcBP(dpP0, dpP1, ShoulderPt)
        ' rectangle marking
        RectangleMarking(ShoulderPt)

        ' draw the sleeve line
        Locate(BNeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, SleeveHemTop)
        ' Same sleeve length as the front: gdFShLth + SleeveLength.
        AddLineBP(ShoulderPt, SleeveHemTop)

        Locate(SleeveHemTop, ShoulderPt, udtSetting.SleeveHemCir / 2, SleeveHemBottom)
        ' now rotate this
        LinePt(SleeveHemTop, SleeveHemBottom, udtSetting.SleeveHemCir / 2, gdRAngle, SleeveHemBottom)
        AddLineBP(SleeveHemTop, SleeveHemBottom)
        LinePt(SleeveHemBottom, SleeveHemTop, udtSetting.SleeveHemCir / 2, gdRAngle, P0)

        ' drop straight down
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        FindInt(SleeveHemBottom, P0, BArmDepth, dpP1, P1)

        ' now create the underarm roundoff  move the up length a total of 2.5" at a 45 degree angle
        Locate(BArmDepth, dpP1, 5 / 2, P0)
        ' +gdRAngle/2 mirrors the front's -gdRAngle/2.
        LinePt(BArmDepth, P0, 5 / 2, gdRAngle / 2, P0)

        ' now do the underarm points 6" from the underarm
        Locate(BArmDepth, dpP1, 6, P1)
        Locate(BArmDepth, SleeveHemBottom, 6, P2)
        'draw the underarm curve
        AddArcBP(P1, P0, P2)
        ' add the side seam and the under sleeve
        AddLineBP(dpP1, P1)
        AddLineBP(SleeveHemBottom, P2)
        ' hemline
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        'NOW DRAW THE HOOD
        GetLayer(iLayerNum, colLayerColor, 10)
        ' The hood neck reaches gdBNeckLength right of center back, 1/2 up, so it matches the back
        ' neckline.
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -(gdBodyWidth - 1 / 4)
        dpP1.Y = CbNeckPt.Y
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = CbNeckPt.Y + 1 / 2
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = CbNeckPt.Y + 1 / 4

        dpP2.X = -(gdBodyWidth + 3 / 4)
        'LOCATE .75 PAST THE BACK NECK POINT
        dpP2.Y = CbNeckPt.Y + 8
        AddArcBP(dpP0, dpP1, dpP2)

        ' The hood back swings 3/4 past center back at 8 up, then crowns at 14 1/2 up, 5 1/2 in.
        dpP0.X = -(gdBodyWidth + 3 / 4)
        dpP0.Y = CbNeckPt.Y + 8
        dpP1.X = -(gdBodyWidth - 21 / 4)
        dpP1.Y = CbNeckPt.Y + 29 / 2
        dpP2.X = -(gdBodyWidth - 11 / 2)
        dpP2.Y = CbNeckPt.Y + 29 / 2
        AddArcBP(dpP0, dpP1, dpP2)
        ' draw in the front edge of the hood
        dpP0.X = -(gdBodyWidth - 11 / 2)
        dpP0.Y = CbNeckPt.Y + 29 / 2
        dpP1.X = -(gdBodyWidth - 11 / 2)
        dpP1.Y = CbNeckPt.Y + 8
        AddLineBP(dpP0, dpP1)
        ' mark fold line for the hood
        dpP0.X = -(gdBodyWidth - 11 / 2)
        dpP0.Y = CbNeckPt.Y + 8
        DrawTriangleMarking(dpP0)


        ' draw the hood neck edge
        dpP0.X = -(gdBodyWidth - 11 / 2)
        dpP0.Y = CbNeckPt.Y + 8

        dpP1.X = -(gdBodyWidth - 11 / 2)
        dpP1.Y = CbNeckPt.Y + 31 / 4
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = CbNeckPt.Y + 1 / 2
        AddArcBP(dpP0, dpP1, dpP2)
        ' The triangle sits 6 along the hood neck edge.
        LocatePtArc(dpP0, dpP1, dpP2, 6, P0)
        'make a triangleMarking
        DrawTriangleMarking(P0)

        'now do the text
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = CbNeckPt.Y / 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbNeckPt.Y + 31 / 4
        gsPieceName = "Hood"
        ' Hood label and seams use layer 132.
        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If

        'separate pattern pieces
        dpP0.X = (-(udtSetting.SleeveLength * 2))
        ' The back is shifted two sleeve lengths left, and the hood one sleeve length left and 2
        ' up.
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        'now do the hood
        dpP0.X = (-(udtSetting.SleeveLength))
        dpP0.Y = 2
        SeparatePieces(132, dpP0)

    End Sub

    Friend Sub SwingCape()
        Try
            '------------------------------------------------------------------------
            ' DISPLAY FRONT PATTERN PIECE
            ' STARTING WITH THE NECK POINT AT (0,0)
            '------------------------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 1)
            ' GET THE HIP DISTANCES
            GetHip(FHip, BHip)

            ' The drape runs 6 past SleeveLength beyond the shoulder.
            Dim strapdistance As Double = udtSetting.SleeveLength + 6

            FrontFinLength = -udtSetting.FinLength
            BackFinLength = FrontFinLength

            Depth = udtMeas.Cf / 3 * 2

            ' 10% of the negative length. Example: FinLength 30 gives -3.
            Dim HemControl As Double = FrontFinLength * 0.1
            SideDartAngle = 0

            HemAllowance = udtSetting.HemWidth

            'NOW DRAW NECKLINE FRONT
            Dim FNeckToWaist As Double
            ' GetExtensions fills FNeckToWaist, which only FNeckline 29 uses.
            GetExtensions(FNeckToWaist, BExtension)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'make all the points
            'get the Neck points for the dress to use

            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X
                ' The shoulder is raised 1/2.
                .Y = gdpFShldPt.Y + 1 / 2
            End With
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            ' mark the shoulder drape line
            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' P0 ends the drape, shoulder length + strapdistance from the neck.
            Locate(NeckPt, ShoulderPt, strapdistance + gdFShLth, P0)
            AddLineBP(ShoulderPt, P0)

            'DRAW HEM LINE AND CURVE AT SIDE TO CENTER
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            DrawHemline(dpP0, FSideHem)
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 1 / 4
            ' The hem curve ends at 3/4 of (P0.X + FHip), at HemControl height. Example: P0.X -30
            ' and FHip 11 give -14.25. The circle marks where the hem and drape curves meet.
            dpP2.X = (P0.X + FHip) * 3 / 4
            dpP2.Y = HemControl

            AddArcBP(FSideHem, dpP1, dpP2)
            FilledCircleMarking(dpP2)

            'add the shoulder sleevehem
            dpP2.X = (P0.X + FHip) * 3 / 4
            dpP2.Y = HemControl
            dpP1.X = P0.X + 1 / 4
            dpP1.Y = P0.Y - 1 / 2
            AddArcBP(P0, dpP1, dpP2)

            ' Its distance is reused from center back so the back curves meet at the same offset.
            Dim DGrainline As Double = Abs(dpP2.X)

            'DO GRAINLINE
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -2
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            Select Case udtStyle.FNeckline
                ' FNeckline 29 adds a line from (FNeckToWaist, 0) to center front at the hem, with
                ' hem guides SeamAll wide.
                Case 29
                    ' start at cf
                    dpP0.X = (FNeckToWaist)
                    dpP0.Y = 0

                    ' draw to hem
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

                    ' add hem seam markings
                    dpP0.X = (udtSetting.SeamAll)
                    dpP0.Y = FrontFinLength
                    dpP1.X = (udtSetting.SeamAll)
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawMarkings(dpP0, dpP1)

                    dpP0.X = 0
                    dpP0.Y = FrontFinLength - udtSetting.HemWidth

                    dpP1.X = (udtSetting.SeamAll)
                    dpP1.Y = FrontFinLength - udtSetting.HemWidth
                    DrawMarkings(dpP0, dpP1)
            End Select

            ' draw the hem allowance
            If udtSetting.SeamAll > 0 Then
                DrawStraightFrontHemline(FSideHem)
                AddSeams(100, colUFront, True)
            End If

            'NOW DO THE TEXT
            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'now do the back neckline
            DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

            'NOW DO THE BACK
            GetLayer(iLayerNum, colLayerColor, 2)
            Dim BShoulderPt As New Point2d
            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            BShoulderPt.X = gdpBShldPt.X
            BShoulderPt.Y = gdpBShldPt.Y + 1 / 2
            BSideHem.X = -(gdBodyWidth - BHip)
            BSideHem.Y = FrontFinLength
            'SHOULDER
            Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
            AddLineBP(BNeckPt, BShoulderPt)
            ' now draw the back drape line
            Locate(BNeckPt, BShoulderPt, (strapdistance) + gdFShLth, P1)
            ' The back drape end is set to the front drape height, then brought back to
            ' strapdistance + gdFShLth from the back neck.
            P1.Y = P0.Y

            Locate(BNeckPt, P1, (strapdistance) + gdFShLth, P1)

            AddLineBP(BShoulderPt, P1)
            ' now draw the hemLine and curvature
            dpP0.X = -gdBodyWidth
            dpP0.Y = FrontFinLength
            DrawHemline(dpP0, BSideHem)
            dpP1.X = BSideHem.X
            dpP1.Y = BSideHem.Y + 1 / 4
            dpP2.X = -(gdBodyWidth - DGrainline)
            dpP2.Y = HemControl

            AddArcBP(BSideHem, dpP1, dpP2)
            FilledCircleMarking(dpP2)

            ' add the shoulder sleevehem
            dpP2.X = -(gdBodyWidth - DGrainline)
            dpP2.Y = HemControl
            dpP1.X = P1.X - 1 / 4
            dpP1.Y = P1.Y - 1 / 2
            AddArcBP(P1, dpP1, dpP2)

            ' add the seams when added

            If udtSetting.SeamAll > 0 Then
                DrawStraightBackHemline(BSideHem)
                AddSeams(104, colUBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Back"
            DrawText(dpP0, 104)

            ' A fixed shift of 50 left.
            dpP0.X = -50
            dpP0.Y = 0
            SeparatePieces(104, dpP0)

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try


    End Sub

    Friend Sub Poncho()
        Try
            '------------------------------------------------------------------------
            ' DISPLAY FRONT PATTERN PIECE
            ' STARTING WITH THE NECK POINT AT (0,0)
            '------------------------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 1)
            ' GET THE HIP DISTANCES

            GetHip(FHip, BHip)

            Dim Controlpt As Double

            Dim strapdistance As Double = udtSetting.SleeveLength + 6

            FrontFinLength = -udtSetting.FinLength
            BackFinLength = FrontFinLength

            Depth = udtMeas.Cf / 3 * 2

            Controlpt = FrontFinLength * 0.1

            SideDartAngle = 0

            ' HemAllowance takes SeamAll here, not HemWidth.
            HemAllowance = udtSetting.SeamAll

            'NOW DRAW NECKLINE FRONT
            Dim NtoWaist As Double

            Dim WristWidth As Double
            ' The wrist end is half the cuff length when a cuff is chosen, otherwise half the hem
            ' circumference.
            If udtStyle.SleeveCuff > 0 Then
                WristWidth = udtSetting.SleeveCuffLength / 2
            Else
                WristWidth = udtSetting.SleeveHemCir / 2
            End If

            GetExtensions(NtoWaist, BExtension)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'make all the points
            'get the Neck points for the dress to use
            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With
            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y + 1 / 2

            End With
            ' draw the shoulder drape line
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, strapdistance + gdFShLth, TopWristPt)
            AddLineBP(NeckPt, TopWristPt)

            ' The overarm length runs from the neck to the top wrist point.
            gdSleeveOverarmLength = LINELENGTH(NeckPt, TopWristPt)
            ' get the wrist line
            Locate(TopWristPt, ShoulderPt, WristWidth, BottomWristPt)
            ' Turned by -gdRAngle; the back uses +gdRAngle.
            LinePt(TopWristPt, BottomWristPt, WristWidth, -gdRAngle, BottomWristPt)
            AddLineBP(TopWristPt, BottomWristPt)

            ' The side hem corner sits halfway between center front and the wrist top X. Example:
            ' -30 gives -15.
            FSideHem.X = TopWristPt.X / 2
            FSideHem.Y = FrontFinLength
            AddLineBP(BottomWristPt, FSideHem)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, FSideHem)
            gdFHemline = LINELENGTH(dpP0, FSideHem)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -2
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            Select Case udtStyle.FNeckline
                Case 29
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = NtoWaist
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
            End Select
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'NOW DO THE TEXT
            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'now do the back neckline and sleeve
            DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

            'NOW DO THE BACK
            GetLayer(iLayerNum, colLayerColor, 2)
            Dim BShoulderPt As New Point2d
            ' ADD SHOULDER TO SHOULDER LENGTH ON BACK
            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            BShoulderPt.X = gdpBShldPt.X
            BShoulderPt.Y = gdpBShldPt.Y + 1 / 2
            Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
            Locate(BNeckPt, BShoulderPt, strapdistance + gdFShLth, TopWristPt)

            P1.Y = P0.Y
            ' The back drape is set to the same length as the front drape.
            Locate(BNeckPt, TopWristPt, strapdistance + gdFShLth, TopWristPt)
            AddLineBP(BNeckPt, TopWristPt)

            Locate(TopWristPt, BShoulderPt, WristWidth, BottomWristPt)

            LinePt(TopWristPt, BottomWristPt, WristWidth, gdRAngle, BottomWristPt)
            AddLineBP(TopWristPt, BottomWristPt)

            ' The back side hem sits gdFHemline from center back, so both hems are equal.
            BSideHem.X = -(gdBodyWidth - gdFHemline)
            BSideHem.Y = FrontFinLength
            AddLineBP(BottomWristPt, BSideHem)
            dpP0.X = -gdBodyWidth
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, BSideHem)

            ' add the seams when added
            If udtSetting.SeamAll > 0 Then
                AddSeams(104, colUBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Back"
            DrawText(dpP0, 104)

            ' Shifted three sleeve lengths left.
            dpP0.X = -(udtSetting.SleeveLength * 3)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

    ' Corrected 31 March 2010
    Friend Sub CardiganFront()


    End Sub

    'Corrected 31 March 2010
    Friend Sub Capelet()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            ' DISPLAY FRONT PATTERN PIECE
            'STARTING WITH THE NECK POINT AT (0,0)

            'now set the Depth of the neckline
            Depth = (udtMeas.Cf / 3 * 2) - 2

            FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 1 / 2

            ' armscye at points
            Dim FUartDepth As Double
            FUartDepth = FChest + (FChest / 4)

            ' The hem sits at armdepth level, Cf*2/3 - 2. Example: Cf 15 gives 8.
            FrontFinLength = Depth
            BackFinLength = Depth

            FArmdepth.X = -FUartDepth
            FArmdepth.Y = Depth

            SideDartAngle = 0

            HemAllowance = udtSetting.HemWidth

            'NOW DRAW NECKLINE FRONT
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'NOW CONNECT THE FRONT NECKLINE TO THE ARMDEPTH
            dpP1.X = -(FUartDepth - 1 / 4)
            dpP1.Y = Depth + 1
            ' curve over the shoulder
            AddArcBP(gdpFNeckPt, dpP1, FArmdepth)

            ' HemShape 1 runs the hem to center front and 6 stops it 3 short. Other values draw no
            ' front hem.
            Select Case udtStyle.HemShape
                Case 1
                    FCenterHem.X = 0
                    FCenterHem.Y = FrontFinLength
                    'draw hemline from center front to side
                    DrawHemline(FArmdepth, FCenterHem)

                Case 6
                    FCenterHem.X = -3
                    FCenterHem.Y = FrontFinLength

                    'draw hemline from center front to side
                    DrawHemline(FArmdepth, FCenterHem)

            End Select
            If udtSetting.SeamAll > 0 Then
                'now draw the hem allowances
                DrawStraightFrontHemline(FArmdepth)
                'now add seam allowances
                AddSeams(100, colUFront, True)
            End If


            'NOW DO THE TEXT
            dpP0.X = -(FUartDepth - 2)
            dpP0.Y = Depth + 3
            gsPieceName = "Capelet Front"
            DrawStyleText(dpP0, 100)

            DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

            'NOW DO THE BACK
            GetLayer(iLayerNum, colLayerColor, 2)
            'DRAW LINE FROM CENTBACK TO ARMDEPTH

            'DETERMINE THE BACK ARMDEPTH AT THE SAME LEVEL AS FRONT
            BArmDepth.X = -(gdBodyWidth - (FUartDepth - 1 / 2))
            ' The back drape point sits FUartDepth - 1/2 from center back, at the front's height.
            BArmDepth.Y = Depth
            dpP1.X = -(gdBodyWidth - (FUartDepth - 3 / 4))
            dpP1.Y = Depth + 1

            AddArcBP(gdpBNeckPt, dpP1, BArmDepth)

            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = BackFinLength

            DrawHemline(BArmDepth, BCenterHem)

            If udtSetting.SeamAll > 0 Then
                DrawStraightBackHemline(BArmDepth)
                'now add seam allowances
                AddSeams(104, colUBack, True)

            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth + 3
            gsPieceName = "Capelet Back"
            DrawText(dpP0, 104)

            GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(104, dpP0)
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ' corrected 03/04/2010
    Friend Sub TrenchCoatFront()


        Try
            'DRAWING TRENCH CODE 450
            GetLayer(iLayerNum, colLayerColor, 1)
            'GET THE FINISHED LENGTHS OF THE GARMENT
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            ' FRONT TRENCH CODE 450

            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            ' NEXT SET THE ARMDEPTH POINTS
            'SET THE ARMDEPTH POINTS IN RELATION TO THE HIP AND CHEST DISTANCES
            Dim Ddepth As Double

            ' Ddepth keeps the difference before Depth is reduced.
            Ddepth = Depth + 1 - udtMeas.Cb / 2
            ' As in BoxJacketFront this reduces to Cb/2 - 5/8, e.g. Cb 16 gives 7.375. Ddepth
            ' above keeps the unreduced difference.
            Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 3 / 8)

            SideDartAngle = 0


            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            ' FSideWaist.X is taken before FArmdepth is raised 1/2.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmdepth)
            FSideWaist.X = FArmdepth.X

            FArmdepth.Y = FArmdepth.Y + 1 / 2
            FSideWaist.Y = 0
            ' Armdepth to waist.
            gdFSideseamLength = LINELENGTH(FArmdepth, FSideWaist)


            ' draw the neckline also
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            'get the Neck points for the dress to use
            With NeckPt
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X
                .Y = gdpFShldPt.Y
            End With

            'raise by 1/4"
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            'set the ease across the chest and at the Armdepth Points
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmdepth.Y) / 2 + udtSetting.FChestLevel
            'LEVEL ARMPOINTS TO SET GOUPET AS LOWEST POINT IN CURVE
            ArmscyeBottom.X = ArmscyeTop.X
            ' ArmscyeBottom equals ArmscyeTop, so no armhole dart opens.
            ArmscyeBottom.Y = ArmscyeTop.Y

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4
            'SET BUST POINT
            DrawBustPt(0)

            'DRAW FRONT SHOULDERLINE
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmdepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'ADD SIDE SHEATH SKIRT FROM THE ARMDEPTH
            FSideWaist.X = FArmdepth.X
            ' The skirt section starts at the armdepth.
            FSideWaist.Y = FArmdepth.Y

            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)


            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'NOW DO THE TEXT
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'NOW DO BACK
            TrenchCoatBack()

            'now draw the straps that will be needed
            ' start with the belt
            TrenchCoatBelt()

            'draw epaulettes
            TrenchCoatEpaulettes()

            ' Sleeve straps are drawn only without a cuff.
            If udtStyle.SleeveCuff = 0 Then
                'draw sleeve straps
                TrenchCoatSleeveStraps()
            End If

            'draw the belt loops
            TrenchCoatBeltLoops()
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try


    End Sub

    ' corrected 03/04/2010
    Friend Sub TrenchCoatBack()
        Dim BNeckPt As New Point2d

        ' Reset before the back is drawn.
        giBBodySide = 0

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        ' BACK TRENCH CODE 450
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        'make all the points
        'get the Neck points for the dress to use
        GetLayer(iLayerNum, colLayerColor, 2)
        'DRAW SIDE BACK
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The back armdepth height comes from gdpFArmDepth.Y.
        BArmDepth.Y = gdpFArmDepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        With BNeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With
        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With

        ' The back shoulder is cut to the front length.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        'draw the shoulder line
        AddLineBP(BNeckPt, ShoulderPt)


        'DRAW IN AN UPPER ARM MID POINT
        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4

        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'DRAW SIDE BACK
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y
        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'SET PIECE TO SEPERATE POINT
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ' corrected 03/04/2010
    Friend Sub JeansJacketFront()
        Dim CfNeckPoint As New Point2d
        Dim CfYokePt As New Point2d
        Dim CfHemPt As New Point2d

        Try

            'get the cup size adjustment
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)


            ' get the face adjustments
            GetExtensions(FExtension, BExtension)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)


            'set the finished length
            If udtSetting.FinLength > 4 Then
                ' The jacket length is capped at 4 below the waist: FinLength 10 gives a hem at
                ' -4, FinLength 3 gives -3. JeansJacketBack applies the same cap.
                FrontFinLength = -4

            Else
                FrontFinLength = -udtSetting.FinLength

            End If
            'set the hem allowance
            HemAllowance = udtSetting.SeamAll
            ' next set the Armdepth Depth
            Depth = udtMeas.Cf / 3 * 2

            'move the depth up to the bust level
            Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 3 / 8)

            'set the Armdepth points

            dpP0.X = -FChest
            ' Depth has been reduced to Cb/2 - 5/8 above. FArmdepth is located Armdrop along the
            ' line from the chest point at that height toward the hip point at the hem, then
            ' raised 1/2.
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmdepth)
            FArmdepth.Y = FArmdepth.Y + 1 / 2

            FSideWaist.X = FArmdepth.X
            FSideWaist.Y = FrontFinLength

            gdFSideseamLength = LINELENGTH(FArmdepth, FSideWaist)

            'start layout here for jeans pattern modification

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y


            'raise by 1/4"
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4

            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            'set the ease across the chest and at the Armdepth Points
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmdepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            YokeDepth = ArmscyeTop.Y

            ' The yoke seam sits at ArmscyeTop height.
            ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UarmMid, BustAdj, YokeDepth)


            'set the center front points at the neck, the hem and the yoke
            CfNeckPoint.X = 0
            CfNeckPoint.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CfHemPt.X = 0
            CfHemPt.Y = FrontFinLength - udtSetting.CfExtension
            CfYokePt.X = 0
            CfYokePt.Y = YokeDepth

            LegLength = LINELENGTH(CfNeckPoint, ArmscyeTop)
            ' Panel seams are centered at half the distance from CF neck to ArmscyeTop, with
            ' points 3/2 either side at the yoke and 3/4 either side at the hem. Example:
            ' LegLength 10 puts the yoke points at -6.5 and -3.5 and the hem points at -5.75 and
            ' -4.25.
            ShoulderLeft.X = -(LegLength / 2 + 3 / 2)
            ShoulderLeft.Y = CfYokePt.Y

            ShoulderRight.X = -(LegLength / 2 - 3 / 2)
            ShoulderRight.Y = CfYokePt.Y

            WaistRightDart.X = -(LegLength / 2 - 3 / 4)
            WaistRightDart.Y = CfHemPt.Y

            WaistLeftDart.X = -(LegLength / 2 + 3 / 4)
            WaistLeftDart.Y = CfHemPt.Y

            ' now get the waistline length
            gdFWaistLength = LINELENGTH(CfHemPt, FSideWaist)

            DrawAlternateCenterFront(CfYokePt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            'add panel lines
            GetLayer(iLayerNum, colLayerColor, 1)
            ' Each piece gets its own copy of a shared seam. ShoulderRight to WaistRightDart is
            ' drawn on slot 1 and again on slot 7, and ShoulderLeft to WaistLeftDart on slot 7 and
            ' again on slot 5.
            AddLineBP(CfYokePt, ShoulderRight)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(CfHemPt, WaistRightDart)
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(ShoulderRight, ShoulderLeft)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(ShoulderLeft, WaistLeftDart)
            AddLineBP(WaistRightDart, WaistLeftDart)


            dpP0.X = ShoulderLeft.X + 1
            dpP0.Y = FArmdepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3

            ' add a grainline
            DrawGrainline(dpP0, dpP1)

            'draw the side front piece
            GetLayer(iLayerNum, colLayerColor, 5)
            AddLineBP(ShoulderLeft, ArmscyeTop)
            AddLineBP(ShoulderLeft, WaistLeftDart)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4
            AddArcBP(ArmscyeTop, LArmMid, FArmdepth)

            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmdepth)

            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)

            gdFSideseamLength = LINELENGTH(FSideWaist, FArmdepth)
            AddLineBP(FSideWaist, FArmdepth)

            AddLineBP(WaistLeftDart, FSideWaist)

            ' add the grainline to the pattern
            dpP0.X = FArmdepth.X + 3
            dpP0.Y = FArmdepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)

            'put a text

            dpP0.X = ShoulderRight.X + 1 / 2
            dpP0.Y = ShoulderRight.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = ShoulderLeft.X + 1 / 2
            dpP0.Y = ShoulderRight.Y - 2
            gsPieceName = "Center Front"
            DrawText(dpP0, 102)

            dpP0.X = FArmdepth.X + 2
            dpP0.Y = ShoulderRight.Y - 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 103)

            'SEAM ALLOWANCES
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If


            If udtSetting.SeamAll > 0 Then
                AddSeams(103, colUSSFront, True)
            End If

            'separate the pieces

            GetSeparatePiecesFrontOffset(dpP0)
            ' 102 uses the front offset, and 103 goes 3 further left.
            SeparatePieces(102, dpP0)

            'side front
            dpP0.X = dpP0.X - 3
            dpP0.Y = 0

            SeparatePieces(103, dpP0)

            'now do back
            JeansJacketBack()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub


    'corrected 03/04/2010
    Friend Sub JeansJacketBack()

        Dim CbYokePt As New Point2d
        Dim CbHemPt As New Point2d
        Dim WaistCurveTop As New Point2d

        ' Prepare Variables
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The same 4 cap as the front.
        If udtSetting.FinLength > 4 Then
            BackFinLength = -4

        Else
            BackFinLength = -udtSetting.FinLength

        End If

        HemAllowance = udtSetting.SeamAll
        ' The back uses Cb/2, not the front's lowered value.
        Depth = udtMeas.Cb / 2

        'NOW SET THE VARIABLES FOR THE PATTERN
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        With BNeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4

        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        YokeDepth = ArmscyeTop.Y

        WaistCurveTop.X = -gdBodyWidth
        WaistCurveTop.Y = YokeDepth

        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)

        GetExtensions(FExtension, BExtension)

        ArmscyeYokeBack(BNeckPt, ShoulderPt, UarmMid, ArmscyeTop, YokeDepth)

        CbYokePt.X = -gdBodyWidth
        CbYokePt.Y = YokeDepth

        CbHemPt.X = -gdBodyWidth
        CbHemPt.Y = BackFinLength

        LegLength = LINELENGTH(CbYokePt, ArmscyeTop)

        ' The back panel seam leaves the yoke LegLength/3 from ArmscyeTop toward center back. It
        ' reaches the hem LegLength/2 from center back. Both hem points share one X, so the back
        ' and side back meet at a single hem point.
        ShoulderLeft.X = ArmscyeTop.X - LegLength / 3
        ShoulderLeft.Y = YokeDepth

        WaistLeftDart.X = CbHemPt.X + LegLength / 2
        WaistLeftDart.Y = CbHemPt.Y

        WaistRightDart.X = WaistLeftDart.X
        WaistRightDart.Y = CbHemPt.Y

        'back armdepth
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' Reset to Depth - Armdrop after CalcBackArmDepth.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength

        gdBWaistLength = LINELENGTH(CbHemPt, BSideWaist)

        ' Back on slot 2, side back on slot 8.
        GetLayer(iLayerNum, colLayerColor, 2)

        DrawAlternateCenterBack(WaistCurveTop, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        AddLineBP(CbYokePt, ShoulderLeft)

        AddLineBP(ShoulderLeft, WaistLeftDart)

        AddLineBP(CbHemPt, WaistLeftDart)

        GetLayer(iLayerNum, colLayerColor, 8)

        AddLineBP(ShoulderLeft, ArmscyeTop)

        AddLineBP(ShoulderLeft, WaistRightDart)

        'NOW DO BACK ARMSCYE ON NEW BACK
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 1 / 4

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        gdBArmLength = gdBArmTop + gdBArmBot
        'MAKE A CIRCLE MARKING HERE FOR A NOTCH
        FilledCircleMarking(ArmscyeTop)
        'NOW DRAW SIDE BODY
        AddLineBP(BArmDepth, BSideWaist)

        AddLineBP(WaistRightDart, BSideWaist)
        'do grainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        'mark it
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = ShoulderLeft.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = ShoulderLeft.X + 1 / 2
        dpP0.Y = ShoulderLeft.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        'SEAM ALLOWANCES
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        'back
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        'SETS UP PATTERN FOR THE WAISTBAND
        udtSetting.WaistbandWidth = 1.5

        ' WaistbandWidth was just overwritten with 1.5 in udtSetting. JeansJacketWaistband and
        ' anything run after it see that value.
        JeansJacketWaistband()

    End Sub

    Friend Sub BlazerFront()

        Dim bShoulderlift As Double
        Dim BreakToArmPoint As New Point2d
        Dim localbreaklinestart As New Point2d
        Dim breaklinesize As Double
        Dim bUartDepth As New Point2d
        Dim localbreaklineEase As New Point2d

        Try
            ' DRAW FRONT PATTERN PIECE
            ' STARTING WITH THE NECK POINT AT (0,0)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            ' GET THE BACK AND FRONT CHEST, WAIST, AND HIP
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'set the Depth 1" below the neckline
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            'set the Armdepth point
            FArmdepth.X = -FChest
            ' Depth = Cf - Cb/3 - 1. Example: Cf 15 and Cb 16 give about 8.67, before Armdrop.
            FArmdepth.Y = Depth - udtSetting.Armdrop

            localbreaklinestart.X = -udtSetting.FTorsoDartPosition
            localbreaklinestart.Y = FrontFinLength

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop
            'tuck in by 1/3 of the back chest
            BreakToArmPoint.X = BArmDepth.X - BChest / 3
            BreakToArmPoint.Y = 0

            ' The side seam meets the waist 1/2 toward center front of localbreaklineEase.
            breaklinesize = 1 / 2

            'draw the neckline

            DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'raise by 1/4"
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'set the locations of Armdepth and the upper arm mid point

            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            'set the ease across the chest and at the Armdepth Points

            ' drop to the new armdepth here
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ' Armdrop is subtracted here as well, on top of the Armdrop already in FArmdepth.Y.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmdepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            bUartDepth.X = gdpBShldPt.X - 1 / 8 + udtSetting.BChestWidth
            ' The blazer front also carries the side-back armhole. These points are built from the
            ' back shoulder point gdpBShldPt, lowered by Armdrop.
            bUartDepth.Y = gdpBShldPt.Y - 3 / 4 + udtSetting.BChestLevel - udtSetting.Armdrop

            localbreaklineEase.X = bUartDepth.X - 1 / 4 + udtSetting.BChestWidth
            localbreaklineEase.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmdepth, UarmMid, ArmscyeTop, ArmscyeTop)

            'CALCULATE THE DIFFERENCE BACK TO FRONT AT ARMDEPTH
            If BArmDepth.X > FArmdepth.X Then
                ' When the back armdepth lies right of the front armdepth, the break point and
                ' BArmDepth both move left by the gap. Example: back at -9 and front at -11 gives
                ' a shift of 2.
                bShoulderlift = Abs(BArmDepth.X - FArmdepth.X)
            Else
                bShoulderlift = 0
            End If

            'set the break line new point
            localbreaklineEase.X = localbreaklineEase.X - bShoulderlift
            ' move the BArmDepth line over the same amount
            BArmDepth.X = BArmDepth.X - bShoulderlift

            ' NOW DO BACK ARMSCYE ON THE FRONT
            dpP1.X = localbreaklineEase.X
            dpP1.Y = localbreaklineEase.Y - 1 / 4
            ' The side seam runs from that waist point to 1/2 beyond localbreaklineEase at the
            ' hem.
            dpP2.X = localbreaklineEase.X + breaklinesize
            dpP2.Y = 0

            AddArcBP(localbreaklineEase, dpP1, dpP2)
            FilledRectangleMarking(dpP2)

            'draw the side seam
            dpP0.X = localbreaklineEase.X + breaklinesize
            dpP0.Y = 0
            dpP1.X = localbreaklineEase.X - 1 / 2
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP1.X = localbreaklineEase.X
            dpP1.Y = localbreaklineEase.Y - 1 / 4
            AddArcBP(localbreaklineEase, dpP1, BArmDepth)

            gdBArmBot = LENGTHOFARC(localbreaklineEase, dpP1, BArmDepth)
            gdBArmLength = gdBArmTop + gdBArmBot

            FilledCircleMarking(localbreaklineEase)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4
            ' P2 sits 1 along the lower front armhole. Two arcs from P2 to P0 (67% of the way
            ' toward the hem below ArmscyeTop) bow 1/4 each way at the midpoint P1.
            LocatePtArc(FArmdepth, LArmMid, ArmscyeTop, 1, P2)

            dpP1.X = ArmscyeTop.X
            dpP1.Y = FrontFinLength

            LegLength = LINELENGTH(P2, dpP1)
            Locate(P2, dpP1, LegLength * 0.67, P0)
            Locate(P2, P0, LegLength / 2, P1)
            dpP0.X = P1.X - 1 / 4
            dpP0.Y = P1.Y

            DrawArcMarkings(P2, dpP0, P0)
            dpP0.X = P1.X + 1 / 4
            dpP0.Y = P1.Y

            DrawArcMarkings(P2, dpP0, P0)

            'ADD THE HEMLINE
            Select Case udtStyle.HemShape
              ' HemShape 6 starts the hem 3 from center front and adds those 3 back into
              ' gdFHemline so the total still runs to center front.
              Case 6

                'CROP STYLE
                'IF CF EXTENSION IS BEING USED, DRAW CURVED HEM
                If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                    ' Cropped hem with a CF extension curves from 3 left of center front.
                    dpP0.X = -3
                    dpP0.Y = FrontFinLength - udtSetting.CfExtension
                    dpP1.X = -3 - 1 / 4
                    dpP1.Y = FrontFinLength - udtSetting.CfExtension
                    dpP2.X = localbreaklineEase.X - 1 / 2
                    dpP2.Y = FrontFinLength
                    'DRAW HEMLINE FROM FRONT TO SIDE FRONT
                    AddArcBP(dpP0, dpP1, dpP2)
                    gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2) + 3

                Else
                    dpP0.X = localbreaklineEase.X - 1 / 2
                    dpP0.Y = FrontFinLength
                    dpP1.X = -3
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                End If

                If udtSetting.SeamAll > 0 Then
                    AddSeams(100, colUFront, True)
                End If

            Case Else
                If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength - udtSetting.CfExtension
                    'draw mini hem to mark point of betw body front and extension length
                    dpP1.X = -1 / 4
                    dpP1.Y = FrontFinLength - udtSetting.CfExtension
                    dpP2.X = localbreaklineEase.X - 1 / 2
                    dpP2.Y = FrontFinLength

                    'draw curve betw center front and side
                    AddArcBP(dpP0, dpP1, dpP2)

                    gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                Else
                    'draw Straight hemline from side to center front
                    dpP0.X = localbreaklineEase.X - 1 / 2

                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - udtSetting.CfExtension

                    DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)

                End If

                If udtSetting.SeamAll > 0 Then
                    ' With a CF extension or tummy adjustment only AddSeams runs. The hem fold and
                    ' side guides are drawn only for the straight hem.
                    If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                    Else
                        ' hem seam line
                        dpP0.X = localbreaklineEase.X - 1 / 2 - udtSetting.SeamAll
                        dpP0.Y = FrontFinLength - udtSetting.HemWidth

                        dpP1.X = 0
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)

                        'side seam also
                        dpP0.X = localbreaklineEase.X - 1 / 2 - udtSetting.SeamAll
                        dpP0.Y = FrontFinLength

                        dpP1.X = localbreaklineEase.X - 1 / 2 - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - udtSetting.HemWidth
                        DrawHemlineSeam(dpP0, dpP1)

                    End If

                    'NOW DRAW THE SEAM ALLOWANCES
                    AddSeams(100, colUFront, True)
                End If
            End Select
            'NOW ADD TEXT
            dpP0.X = (ArmscyeTop.X + 3)
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            'now do the back
            BlazerBack()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try

    End Sub

    Friend Sub BlazerBack()

        Dim xyz As Double
        Dim bFArmPoint As New Point2d
        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'width of the back at the hem
        xyz = FChest + BChest - gdFHemline
        ' set the Armdepth Depth
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        'NOW SET THE VARIABLES FOR THE PATTERN
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        'get the side point
        bFArmPoint.X = -(gdBodyWidth - xyz)
        ' xyz is the back's share of the hem: FChest + BChest minus the front hem gdFHemline left
        ' by BlazerFront. Example: 10 + 9 - 12 = 7, so the side point sits 7 right of center back.
        ' This only holds when BlazerFront has just run.
        bFArmPoint.Y = 0

        With NeckPt
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X
            .Y = gdpBShldPt.Y
        End With

        'now draw the back neckline
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ' Lowered by Armdrop here as well as through BArmDepth.Y.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        ' Only the upper back armhole is drawn here. The lower part runs from ArmscyeTop down to
        ' the side point at Y = 0.
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 1 / 4

        Dim TranslateOffset As Double
        dpP2.X = bFArmPoint.X - TranslateOffset
        dpP2.Y = 0

        'draw the lower armhole down to the side point
        AddArcBP(ArmscyeTop, dpP1, dpP2)

        ' draw the side seam
        dpP0.X = bFArmPoint.X - TranslateOffset
        dpP0.Y = 0
        ' The side seam drops straight from the side point to the hem at the same X.
        dpP1.X = bFArmPoint.X
        dpP1.Y = BackFinLength

        AddLineBP(dpP0, dpP1)

        ' mark the side point
        FilledRectangleMarking(dpP0)

        dpP0.X = bFArmPoint.X
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)

        'now do the text
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Now do back waist dart
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()

        End If

        If udtSetting.SeamAll > 0 Then
            dpP0.X = bFArmPoint.X + udtSetting.SeamAll
            ' The hem guides use HemAllowance as returned by GetSkirtFinLength above.
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance

            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = bFArmPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = bFArmPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance

            DrawHemlineSeam(dpP0, dpP1)
            'now add the seams
            AddSeams(104, colUBack, True)

        End If
        ' add a pleat in the back if required
        If udtStyle.BKickPleat = True Then
            DrawBackKickPleat(BackFinLength)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub


End Module
