' Draws swimwear pattern pieces on the active CAD drawing: a string bikini cup with its straps,
' and the front and back of a halter swimsuit. Each routine first fills chest, waist, hip and dart
' values from shared calculation routines. It then builds the outline with Locate, LinePt, FindInt
' and line or arc adds, and adds seams only when SeamAll is above zero. The Private fields below
' are scratch state shared by all three routines and kept between calls. Armhole, side seam and
' back neckline lengths are written to globals.
Imports System.Reflection
Imports cyneRia.modDartCalculations
Imports cyneRia.modCalc
Imports cyneRia.modEmpireWaistlines
Imports cyneRia.modFunctionCalls
Imports cyneRia.modLayerConstants
Imports cyneRia.modMarkings
Imports cyneRia.modNecklineCalculations
Imports cyneRia.modStrapStyles
Imports cyneRia.modStructures
Imports cyneRia.modText
Imports cyneRia.modNecklines
Imports cyneRia.modNecklineClosuresBack
Imports cyneRia.modErrorCodes
Imports cyneRia.modCalcSkirtLengths

Module modBikiniStyles

    ''' <summary>
    ''' Module-level scratch points and sizes; every routine writes over the ones it uses, and any
    ''' value not written in a call keeps what the last call left.
    ''' </summary>
    Private CbNeckPt As Point2d
    Private FExtension As Double
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private HemAllowance As Double
    Private UArmMid As Point2d
    Private ArmscyeTop As Point2d
    Private FHip As Double
    Private BHip As Double
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private BSideWaist As Point2d
    Private BExtension As Double
    Private BArmDepth As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private WaistLeft As Point2d
    Private WaistRight As Point2d
    Private WaistDartCenter As Point2d
    Private WaistDartPt As Point2d
    Private SideDartCenter As Point2d
    Private DartAngle As Double
    Private BChest As Double
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FSideWaist As Point2d
    Private LegLength As Double
    Private Int1 As Point2d
    Private Int2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private FArmDepth As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private SideDartPt As Point2d
    Private BustAdj As Double
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private FUDartPoint As Point2d

    '************************************************************************************************
    '   SUBROUTINE NAME: StringBikini
    '   PURPOSE: Draws bikini top.
    '   CREATION DATE: 5/2011
    '************************************************************************************************
    Friend Sub StringBikini()
        Try

            ' The cup adjustment is applied only for standard sizes.
            If udtGlobal.BodyType = BodyTypes.StandardSizes Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, dpP0)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            CalcBodiceSideBustDart(WaistLeft, WaistRight, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)

            ' DartAngle is the side dart's opening at the bust point. WaistLeft and FSideWaist are
            ' each turned about FUDartPoint by -DartAngle at their original distance, which closes
            ' the side dart into the lower part.
            DartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            LegLength = LINELENGTH(FUDartPoint, WaistLeft)
            LinePt(FUDartPoint, WaistLeft, LegLength, -DartAngle, WaistLeft)
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            LinePt(FUDartPoint, FSideWaist, LegLength, -DartAngle, FSideWaist)

            gActiveCAD.SetLayer(-1, udtLayers.Cutline)
            gActiveCAD.SetColor(-1, colUFront)

            ' The strap line is centred 5 units from the bust point toward the shoulder; with
            ' StrapWidth 1, its ends sit 0.5 either side of that point.
            Locate(FUDartPoint, ShoulderPt, 5, dpP1)

            ShoulderRight.X = dpP1.X + udtSetting.StrapWidth / 2
            ShoulderRight.Y = dpP1.Y
            ShoulderLeft.X = dpP1.X - udtSetting.StrapWidth / 2
            ShoulderLeft.Y = dpP1.Y
            AddLineBP(ShoulderLeft, ShoulderRight)

            ' P0 lies BustRadius + 0.5 from the bust point toward WaistRight, and P1 is square to
            ' that line. FindInt meets it with the vertical X = 0 line from 0 to Cf, giving the
            ' cup's centre-front corner Int1.
            Locate(FUDartPoint, WaistRight, udtSetting.BustRadius + 0.5, P0)
            LinePt(P0, FUDartPoint, udtSetting.BustRadius + 0.5, -gdRAngle, P1)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf
            FindInt(dpP0, dpP1, P0, P1, Int1)
            AddLineBP(ShoulderRight, Int1)

            ' Kept so the side edge below is forced to the same length as the centre edge.
            LegLength = LINELENGTH(ShoulderRight, Int1)

            ' P2 and P3 mirror P0 and P1 on the side, turned the other way (+gdRAngle). Their line
            ' meets the side seam FArmDepth–FSideWaist, and Int2 is then pulled back along
            ' ShoulderLeft–Int2 to LegLength.
            Locate(FUDartPoint, WaistLeft, udtSetting.BustRadius + 0.5, P2)
            LinePt(P2, FUDartPoint, udtSetting.BustRadius + 0.5, +gdRAngle, P3)
            FindInt(P2, P3, FArmDepth, FSideWaist, Int2)
            Locate(ShoulderLeft, Int2, LegLength, Int2)
            AddLineBP(ShoulderLeft, Int2)

            ' The lower cup edge is an arc from Int1 to Int2, with a point 0.25 left of Int1 at
            ' the same Y as its middle argument.
            dpP0.X = Int1.X - 0.25
            dpP0.Y = Int1.Y
            AddArcBP(Int1, dpP0, Int2)

            ' Grainline runs on X = ShoulderLeft.X, from 0.75 under the strap line's Y to 0.5 past
            ' P0's Y.
            dpP0.X = ShoulderLeft.X
            dpP0.Y = ShoulderRight.Y - 0.75
            dpP1.X = ShoulderLeft.X
            dpP1.Y = P0.Y + 0.5
            DrawGrainline(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then
                AddSeams(udtLayers.Cutline, colUFront, True)
            End If

            ' Straps start 3 beyond the strap line's Y; any other strap style draws none here.
            Select Case udtStyle.StrapStyle
                Case StrapStyles.StraightStrap
                    Straps(ShoulderLeft.Y + 3)
                Case StrapStyles.ShapedCurve
                    ShapedStraps(ShoulderLeft.Y + 3)
            End Select

        Catch ex As System.Exception

            ' Any exception is reported under this routine's name and the piece is left as far as
            ' it was drawn.
            Dim sProc As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)

        End Try
    End Sub

    '************************************************************************************************
    '   SUBROUTINE NAME: SwimsuitHalterFront
    '************************************************************************************************
    Friend Sub SwimsuitHalterFront()
        Try

            gActiveCAD.SetLayer(-1, udtLayers.Cutline)
            gActiveCAD.SetColor(-1, colUFront)

            PMVGetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            If udtGlobal.BodyType = BodyTypes.StandardSizes Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetCurvesFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' With Cb 16 and BustAdj 0.25, the armhole depth point sits at Y = 8 + 0.5 = 8.5.
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + BustAdj * 2

            'draw neckline and shoulder point
            DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, udtLayers.Cutline, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UArmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            ' ShoulderPt is overwritten with a point 1.5 from the neck point along the shoulder
            ' line. The shoulder is cut short there, and the armhole arc below ends at it.
            Locate(gdpFNeckPt, gdpFShldPt, 1.5, ShoulderPt)
            AddLineBP(gdpFNeckPt, ShoulderPt)

            ' The underarm point is moved 0.5 along the side seam toward the waist, then 0.5 in X,
            ' before the armhole arc is drawn and its length stored.
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + (0.5)
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            AddArcBP(FArmDepth, dpP1, ShoulderPt)
            gdFArmLength = LENGTHOFARC(FArmDepth, dpP1, ShoulderPt)
            ' For a regular waist, the side waist takes the underarm X, so the side seam is
            ' vertical; the global copy is taken after this change.
            If udtStyle.WaistFit = WaistFits.RegularWaist Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            'sideseam
            Select Case udtStyle.ULength
                Case StyleLengths.Empire
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, gdpEmpireFSideWaist)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            CurvesEmpireFrontWaistline()

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, udtLayers.Cutline)

            If udtSetting.SeamAll > 0 Then
                AddSeams(udtLayers.Cutline, colUFront, True)
            End If

        Catch ex As System.Exception

            Dim sProc As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)

        End Try
    End Sub

    '************************************************************************************************
    '   SUBROUTINE NAME: SwimsuitHalterBack
    '************************************************************************************************
    Friend Sub SwimsuitHalterBack()
        PMVGetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetCurvesBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        'find side seam scye
        Depth = udtMeas.Cb / 2
        ' With gdBodyWidth 18 and BChest 9, the back underarm X is -(18 - 8.5) = -9.5.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetExtensions(FExtension, BExtension)
        ' The centre back sits at X = -gdBodyWidth. Its top is placed 1 above whichever side waist
        ' the length style uses.
        CbNeckPt.X = -gdBodyWidth

        Select Case udtStyle.ULength
            Case StyleLengths.Empire
                CbNeckPt.Y = gdpEmpireBSideWaist.Y + 1
            Case Else
                CbNeckPt.Y = BSideWaist.Y + 1
        End Select

        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        'draw sideseam and neckline
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The back neckline arcs from the centre back to the underarm, with a point 0.25 in from
        ' the centre back at the same Y as its middle argument.
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BArmDepth)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BArmDepth)
        Select Case udtStyle.ULength
            Case StyleLengths.Empire
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select
        CurvesEmpireBackWaistline()
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = CbNeckPt.X + 1
        dpP0.Y = CbNeckPt.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' SeparatePieces starts from (-5, 0), and gdBackXOffset takes dpP0.X as it stands after
        ' that call.
        dpP0.X = -5
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
