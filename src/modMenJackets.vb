' Drafts a jacket's front and back body panels, and a back panel with a cut-on sleeve and a hood,
' into the active CAD drawing on layers 100 (front), 104 (back) and 132 (hood). Each routine reads
' the measurement, setting and style records, computes key points in the shared module fields,
' then adds lines and three-point arcs, seam allowances and labels. ClassicJacketFront leaves
' gdFShLth and gdBArmBot. ClassicJacketBack adds its lower armhole arc to gdBArmBot, and
' HoodedJacketBack sizes its shoulder from gdFShLth, so the front routine is meant to run first.
Option Strict Off
Option Explicit On

Imports System.Math
Imports CADEngineCameo.NET

Module modMenJackets
    
    ''' <summary>
    ''' Scratch points reused by every routine for the next line or arc, so their values only matter
    ''' just after they are set.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d
    Dim MidShlth As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d

    Dim Neck As Double
    ''' <summary>
    ''' Depth is the armhole depth line shared by front and back. The extensions are filled by
    ''' GetExtensions but not read in this module.
    ''' </summary>
    Dim Depth As Double, FExtension As Double, BExtension As Double
    Dim DartPoint As Point2d
    Dim FChest As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FWaist As Double, BWaist As Double
    Dim ArmscyeTop As Point2d
    Dim BArmDepth As Point2d
    Dim FinLength As Double
    Dim FArmDepth As Point2d
    Dim UArmMid As Point2d, LArmMid As Point2d
    ''' <summary>
    ''' Cb and Fb are the back and front neck heights used only by HoodedJacketBack.
    ''' </summary>
    Dim Cb As Double
    Dim Fb As Double
    Dim BShHt As Double
    Dim Bsw As Double
    Dim BChest As Double

    Dim HemAllowance As Double

    Friend Sub ClassicJacketFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FinLength, HemAllowance)
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Cb / 3 is evaluated before the subtractions. For example, Cf = 18 and Cb = 15 give
            ' 18 - 5 - 1 = 12.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FArmDepth.X = -FChest
            ' The underarm point sits FChest out from centre front (X = 0) and Armdrop below the
            ' depth line.
            FArmDepth.Y = Depth - udtSetting.Armdrop
            DartPoint.X = -udtSetting.FTorsoDartPosition
            DartPoint.Y = FinLength

            DrawNecklineFront(0.0#, FinLength, 0, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' When a shoulder length is set, the shoulder point is lifted 0.25 before Locate
            ' repositions it along the line to NeckPt.
            If udtSetting.ShoulderLength > 0.0# Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' The measured front shoulder length is kept globally because HoodedJacketBack sizes
            ' its back shoulder and sleeve from it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            ' The side seam leaves the underarm 0.75 outward and 0.25 up, then curves through Y =
            ' 0 at 0.5 out to the hem at 0.75 out. With FChest = 10 the hem corner is at X =
            ' -10.75. gdBArmBot starts as the short segment's length, about 0.79.
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0.0#
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)

            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts()

            Select Case udtStyle.HemShape
                Case 6
                    ' With a centre front extension, the hem becomes an arc from the side corner
                    ' to a point CfExtension off the hem line. For HemShape 6 that point ends 3 in
                    ' from centre front instead of at it.
                    If udtSetting.CfExtension <> 0.0# Then
                        dpP0.X = -3.0#
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -3.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FArmDepth.X - 0.75
                        dpP0.Y = FinLength
                        dpP1.X = -3.0#
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        ' The straight HemShape 6 hem stops 3 short of centre front, so 3.0 is
                        ' added back to give the full hem width.
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3.0#

                    End If
                Case Else
                    If udtSetting.CfExtension <> 0.0# Then
                        dpP0.X = 0.0#
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FArmDepth.X - 0.75
                        dpP0.Y = FinLength
                        dpP1.X = 0.0#
                        dpP1.Y = FinLength
                        ' Treatment 0 draws the hem through DrawHemline; any other value draws a
                        ' plain line.
                        Select Case udtStyle.HemlineTreatment
                            Case 0
                                DrawHemline(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(100, colUFront, True)
                ' Hem allowance guides are added only for non-6 shapes with treatment 0 and no
                ' extension. They are a line HemAllowance above the hem from the side to centre
                ' front, and a vertical line at the seam-offset side edge.
                Select Case udtStyle.HemShape
                    Case 6
                    Case Else
                        Select Case udtStyle.HemlineTreatment
                            Case 0
                                If udtSetting.CfExtension = 0.0# Then
                                    dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                                    dpP0.Y = FinLength - HemAllowance
                                    dpP1.X = 0.0#
                                    dpP1.Y = FinLength - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                                    dpP0.Y = FinLength
                                    dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                                    dpP1.Y = FinLength - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                        End Select
                End Select
            End If

            dpP0.X = -4.0#
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            ' The failing method's name is passed to GeneralError so the report identifies the
            ' draft.
            Dim gStrMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(gStrMod, ex)
        End Try
    End Sub

    Friend Sub ClassicJacketBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' HemAllowance must be filled first because GetShirtFinLength takes it as input.
        GetHemAllowance(HemAllowance)
        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        ' The back is drafted from centre back at X = -gdBodyWidth. For example, gdBodyWidth = 30
        ' and BChest = 10 put the underarm at X = -20.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

        'Point2d for Shoulder & Armhole curve:
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' This local NeckPt shadows the module field, so the field keeps the front neck point.
        Dim NeckPt As Point2d
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' Guide points for the back armhole: UArmMid is 0.125 in and 0.75 below the shoulder.
        ' ArmscyeTop is halfway down to the armhole depth, shifted by the chest width, level and
        ' arm drop settings. Shoulder Y 20, depth Y 10, level 0 and drop 1 give Y = 14.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)

        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        AddArcBP(ArmscyeTop, LArmMid, dpP0)
        ' The lower arc is added to the front's underarm segment, and the total armhole length is
        ' that sum plus gdBArmTop.
        gdBArmBot = gdBArmBot + LENGTHOFARC(ArmscyeTop, LArmMid, dpP0)

        FilledCircleMarking(ArmscyeTop)
        gdBArmLength = gdBArmTop + gdBArmBot

        dpP1.X = BArmDepth.X - 0.75
        dpP1.Y = 0.0#
        ' The back side seam ends at the hem 0.5 farther from centre back than the underarm point.
        dpP2.X = BArmDepth.X + 0.5
        dpP2.Y = FinLength
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength

        Select Case udtStyle.HemlineTreatment
            Case 0
                DrawHemline(dpP0, dpP2)
            Case Else
                AddLineBP(dpP0, dpP2)
        End Select
        ' The back hem runs from centre back to the side corner.
        gdBHemline = LINELENGTH(dpP0, dpP2)

        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()
        If udtStyle.BKickPleat Then DrawBackKickPleat(FinLength)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
            If udtStyle.HemlineTreatment = 0 Then
                ' These hem allowance guides mirror the front ones, offset outward by SeamAll at
                ' the side.
                dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
                dpP0.Y = FinLength - HemAllowance
                dpP1.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
                dpP1.Y = FinLength
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
                dpP0.Y = FinLength - HemAllowance
                dpP1.X = -gdBodyWidth
                dpP1.Y = FinLength - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' GetSeparatePiecesBackOffset fills dpP0, the back layer is moved by it, and the X shift
        ' is kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub HoodedJacketBack()

        'Compute Back dimensions:

        FinLength = -udtSetting.FinLength
        ' Each quarter is the circumference plus ease divided by 4. For example, ChestCir 40 and
        ' ChestEase 4 give 11.
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        ' Chest and hip are forced to the larger value, so the side below the sleeve runs straight
        ' down.
        If BChest > BHip Then
            BHip = BChest
        Else : BChest = BHip
        End If
        ' This simplifies to Depth + Cb / 2 + 0.375. For example, Depth 12 and Cb 15 give 19.875,
        ' and Fb sits 1.625 higher.
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1.625
        Bsw = udtMeas.BWidth / 2 + gdDesignEase
        ' Pythagoras with gdBSlope as the hypotenuse and Bsw as one leg. Slope 10 and Bsw 6 give a
        ' height of 8. If Bsw exceeds gdBSlope, Math.Sqrt returns NaN.
        BShHt = Sqrt((gdBSlope ^ 2) - (Bsw ^ 2))
        ' For example, NeckCir 15 gives (8 - 1) / 2 = 3.5.
        Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        NeckPt.X = -(gdBodyWidth - (Neck - 0.25))
        NeckPt.Y = Fb
        ShoulderPt.X = -(gdBodyWidth - Bsw)
        ShoulderPt.Y = BShHt
        Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, gdpBNeckPt)
        ' The back shoulder is made 0.75 longer than the front. Both back points then take the
        ' front Y values so the shoulders match in height, and the neck point moves 0.75 toward
        ' the shoulder.
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth + 0.75, gdpBShldPt)
        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.Y = gdpFShldPt.Y
        Locate(gdpBNeckPt, gdpBShldPt, 0.75, gdpBNeckPt)

        'Draw the back CB:
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = -gdBodyWidth
        ' The centre back line overshoots the neck and hem by SeamAll so it spans the seamed
        ' outline.
        dpP0.Y = Cb + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = Cb / 2
        DrawCBText(dpP0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = Cb
        dpP2.X = gdpBNeckPt.X
        dpP2.Y = gdpBNeckPt.Y + 0.5
        AddArcBP(dpP0, dpP1, dpP2)
        ' The neck arc length is kept and reused below as the horizontal inset where the hood
        ' meets the neck.
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        'Draw the back shoulder TO FSleeve width:
        dpP0.X = gdpBNeckPt.X
        dpP0.Y = gdpBNeckPt.Y + 0.5
        Locate(gdpBShldPt, gdpBNeckPt, 0.25, dpP1)
        AddArcBP(dpP0, dpP1, gdpBShldPt)
        RectangleMarking(gdpBShldPt)
        Dim pt As Point2d
        ' The sleeve top line continues from the shoulder to a point gdFShLth + SleeveLength from
        ' the neck point.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + udtSetting.SleeveLength, pt)
        AddLineBP(gdpBShldPt, pt)

        'SLEEVE OUT-SEAM before back hip curve:
        Dim p3 As Point2d
        ' p3 is placed half the sleeve hem circumference from the wrist end, first back along the
        ' sleeve line and then by LinePt with gdRAngle. The line pt to p3 forms the sleeve hem.
        Locate(pt, gdpBShldPt, udtSetting.SleeveHemCir / 2, p3)
        LinePt(pt, p3, udtSetting.SleeveHemCir / 2, gdRAngle, p3)
        AddLineBP(pt, p3)

        'Intersection point2d:

        LinePt(p3, pt, udtSetting.SleeveHemCir / 2, gdRAngle, P0)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        FindInt(p3, P0, BArmDepth, dpP1, P1)
        'Draw the back armhole curve using 2 arcs:
        Locate(BArmDepth, dpP1, 2.5, P0)
        LinePt(BArmDepth, P0, 2.5, gdRAngle / 2, P0)
        Locate(BArmDepth, dpP1, 6.0#, P1)
        Locate(BArmDepth, p3, 6.0#, P2)
        AddArcBP(P1, P0, P2)
        AddLineBP(dpP1, P1)
        AddLineBP(p3, P2)
        
        'Draw back bottom (FinLength) :
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        'Determine hood style (for now it is a fixed style according to the directions for Hooded Jacket)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        'Mark back ShoulderLine
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = Cb
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = Cb + 0.5
        AddArcBP(dpP0, dpP1, dpP2)

        ' The hood outline rises from the centre back neck to 8 above it, bulging 0.75 beyond
        ' centre back. It crowns at 14.5, drops straight at 5.5 in to a marked point at Cb + 8,
        ' and curves back to the neck seam end.
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -gdBodyWidth
        dpP1.Y = Cb + 0.25
        dpP2.X = -(gdBodyWidth + 0.75)
        dpP2.Y = Cb + 8.0#
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdBodyWidth + 0.75)
        dpP0.Y = Cb + 8.0#
        dpP1.X = -(gdBodyWidth - 5.25)
        dpP1.Y = Cb + 14.5
        dpP2.X = -(gdBodyWidth - 5.5)
        dpP2.Y = Cb + 14.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 14.5
        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = Cb + 8.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 8.0#
        DrawTriangleMarking(dpP0)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 8.0#
        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = Cb + 7.75
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = Cb + 0.5
        AddArcBP(dpP0, dpP1, dpP2)

        ' A second triangle marking is placed on the last hood arc at the point LocatePtArc finds
        ' for 6.
        LocatePtArc(dpP0, dpP1, dpP2, 6, P0)

        DrawTriangleMarking(P0)

        'Marking: BACK & Hood
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Cb / 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Cb + 7.75
        gsPieceName = "Hood"
        DrawText(dpP0, 132)

        'PRE-PROCESS THE BACK
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(104, colUBack, True)
        End If

        'PRE-PROCESS THE HOOD
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(132, colYBack, True)
        End If

        'Clean up unused parts and separate the marking

        dpP0.X = -(udtSetting.SleeveLength * 2)
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)

        'Move hood to the right, spaced down 2 inches to separate both pieces
        dpP0.X = -(gdShWrist * 2)
        dpP0.Y = 2.0#
        SeparatePieces(132, dpP0)

    End Sub

End Module
