' Drafts the front and back pieces of a classic shirt on the active CAD drawing, with the front on
' layer 100 and the back on layer 104. Each routine fetches the finished length and the chest,
' waist and hip widths. It then places side points at armhole depth, waist and hem, and hands them
' to shared helpers for the neckline, shoulder, armhole, darts, side seam, markings, casing, seams
' and label. The module-level fields carry points between these steps. ArmscyeTop and UArmMid are
' assigned only in ClassicShirtFront, yet ClassicShirtBack passes them on, so the front is
' expected to be drafted first.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module modClassicShirtStyles
    Private NeckPt As modStructures.Point2d
    Private HemAllowance As Double
    Private FShoulderPt As Point2d
    Private BShoulderPt As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private ShoulderPt As Point2d
    Private dpP0 As modStructures.Point2d
    Private Depth, FChest, BChest As Double
    Private FHip, BHip As Double
    Private FArmDepth As modStructures.Point2d
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    Private ArmscyeTop, UArmMid As modStructures.Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FWaist, BWaist As Double
    '
    '**************************************************************************
    '
    Friend Sub ClassicShirtFront()
        '
        '****************************************************************************
        '
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Worked example: Cb 18 gives Cf 16.5 (DrawMen sets Cf to Cb minus 1.5), so Depth is
            ' 16.5 - 6 - 1 = 9.5. The armhole-depth point then sits Armdrop below that.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            ' The front centre line is X = 0 and the side points run toward negative X by the half
            ' widths, with the waist line at Y = 0 and the hem at Y = FrontFinLength.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -FWaist
            FSideWaist.Y = 0

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            ' The straight-line distance from armhole depth to hem is stored globally as the front
            ' side-seam length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            ' DrawNecklineFront publishes its neck and shoulder points through gdpFNeckPt and
            ' gdpFShldPt, so those points can only be copied after this call.
            DrawNecklineFront(0, FrontFinLength, 0, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Example: with Cf 16.5 and Depth 9.5, the Y value is 7 / 2 + 9.5 = 13 plus
            ' FChestLevel. X is moved in from the shoulder point by FChestWidth less 0.25.
            ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            If udtStyle.NumFTorsoDarts > 0 Then
                Call DrawFrontWaistDarts()
            End If

            ' Side darts are drawn only when WaistFit is not 3 and no tummy adjustment applies.
            ' GetTummyAdjustment sets TummyAdj to a non-zero value only when the waist is larger
            ' than the chest.
            If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then
                Call DrawFrontSideDarts(FArmDepth, FSideHem)
            End If

            Call DrawTorsoFront(FArmDepth, ArmscyeTop)

            If giGarmentType = 1 Then
                dpP0.X = 0
                dpP0.Y = FArmDepth.Y
                Call DrawMarkings(dpP0, FArmDepth)
                dpP0.X = 0
                dpP0.Y = 0
                Call DrawMarkings(dpP0, FSideWaist)
            End If

            If udtStyle.Casing = True Then
                Call DrawFrontWaistCasing(FChest)
            End If

            ' Seam allowances are skipped for garment type 5, or when SeamAll is zero or less.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

        Catch ex As Exception

            ' The failing method's name is passed with the exception so GeneralError can report
            ' where it happened.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)

        End Try
        '
    End Sub
    '
    '****************************************************************************
    '
    Friend Sub ClassicShirtBack()
        '
        '****************************************************************************
        '
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetShirtFinLength(BackFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        ' The back centre line is X = -gdBodyWidth, and the side points lie the back half widths
        ' in from it. Example: gdBodyWidth 22 and BChest 11 put BArmDepth at X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength
        '
        Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ' Layer and colour are set again here so the back shoulder and armhole go to layer 104,
        ' whatever state the neckline routine leaves behind.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Dim BNeckPt As Point2d
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        Call DrawBackShoulderLine(BNeckPt, BShoulderPt)
        Call DrawBackArmhole(BNeckPt, BShoulderPt, BArmDepth, UArmMid, ArmscyeTop)
        '
        If udtStyle.NumBTorsoDarts > 0 Then
            Call DrawBackWaistDarts()
        End If

        If udtStyle.WaistFit <> 3 And udtSetting.TummyAdj = 0 Then
            Call DrawBackSideDarts(BArmDepth, BSideHem)
        End If
        '
        Call DrawTorsoBack(BArmDepth)

        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BArmDepth.Y
            Call DrawMarkings(dpP0, BArmDepth)
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            Call DrawMarkings(dpP0, BSideWaist)
        End If

        If udtStyle.Casing = True Then
            Call DrawBackWaistCasing(BChest)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call AddSeams(104, colUBack, True)
        End If

        dpP0.X = -gdBodyWidth + 2
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        ' The offset is written into dpP0, layer 104 is moved by it, and its X value is kept in
        ' gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        '
    End Sub

End Module
