' Computes bra draft geometry: the front bust point, a cup adjustment, the front and back chest
' split, the waist dart angle, the side bust dart and the back waist dart width.
' CalcBraBodiceSideBustDart is the main path. It fills cup, chest and waist values, places the
' side waist and underarm, then calls CalcBraWaistDartAngle. It splits that angle between the side
' dart and the waistline. CalcBraWaistDartAngle rewrites the shared fields BChest, BWaist, FChest,
' nBodyWidth and CbWaist, so after it returns they hold its values, not the caller's.
Imports System.Reflection
Imports cyneRia.modNecklineCalculations
Imports cyneRia.modDartCalculations
Imports cyneRia.modStructures
Imports cyneRia.modErrorCodes
Imports cyneRia.modFunctionCalls
Imports cyneRia.modCalc
Module modBraDartCalculations

    Private nBodyWidth As Double
    Private BustAdj As Double

    Private FChest As Double
    Private BChest As Double
    Private Cwd As Double
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private CbWaist As Double
    Private BWaistDart As Double
    Private FWaist As Double
    Private BWaist As Double
    Private SideWaist As Point2d
    Private DartLength As Double
    Private Depth As Double
    Private LegLength As Double
    Private P0 As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private ChestDiff As Double
    Public DartEase As Double

    Friend Sub GetFrontBraDartPoint(ByRef FUDartPoint As Point2d)
        ' The local BustAdj stays zero unless the body type is standard sizes.
        Dim BustAdj As Double

        If udtGlobal.BodyType = BodyTypes.StandardSizes Then
            BustCupAdjustment(BustAdj)
        End If

        FUDartPoint.X = -udtSetting.BraBustPt
        ' With Cf 14, BraBustDepth 9 and no adjustment, the point's Y is 14 + 2.75 - 9 = 7.75.
        FUDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.BraBustDepth + BustAdj
    End Sub

    Friend Sub BraBustCupAdjustment(ByRef BustAdj As Double)
        Dim number As Integer
        ' number is the bra bust circumference less underbust + 4, rounded by CInt (halves go to
        ' the even integer). From -1 to 2 a fixed table applies. Any other value uses (number - 2)
        ' × 0.1875, so 4 gives 0.375 and -3 gives -0.9375.
        number = CInt(udtSetting.BraBustCir - (udtMeas.UnderBust + 4))
        Select Case number
            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1
                BustAdj = -0.1875
            Case 2
                BustAdj = 0
            Case Else
                BustAdj = ((number) - 2) * 0.375 / 2
        End Select
    End Sub

    Friend Sub CalcBraWaistDartAngle(ByRef WaistLeft As Point2d, ByRef WaistRight As Point2d, ByRef WaistDartAngle As Double)
        Dim dCircum As Double
        Dim Origin As Point2d

        ' dCircum is the smaller of underbust and waist. If it reaches the bra bust circumference,
        ' it becomes that circumference less 6.
        If udtMeas.UnderBust < udtMeas.WaistCir Then
            dCircum = udtMeas.UnderBust
        Else
            dCircum = udtMeas.WaistCir
        End If
        If dCircum >= udtSetting.BraBustCir Then
            dCircum = udtSetting.BraBustCir - 6
        End If

        ' Since Depth is Cb / 2, CbWaist always works out to 1, putting SideWaist at Y = 0.625.
        Depth = udtMeas.Cb / 2
        nBodyWidth = udtSetting.BraBustCir / 2

        ' FChest = BraBustCir / 2 - BChest. With BraBustCir 36 and UnderBust 30: BChest 8.5,
        ' ChestDiff 0.5, FChest 9.5.
        BChest = (udtMeas.UnderBust + 4) / 4
        ChestDiff = (udtSetting.BraBustCir / 4) - BChest
        FChest = (udtSetting.BraBustCir / 4) + ChestDiff
        BWaist = dCircum / 4 - 0.375
        FWaist = dCircum / 4 + 0.375
        Cwd = udtSetting.BraBustPt
        CbWaist = Depth + 1 - (udtMeas.Cb / 2)

        BWaistDart = BraBackDartWidth()
        SideWaist.X = -(nBodyWidth - BWaist - BWaistDart)
        SideWaist.Y = (CbWaist) - 0.375
        WaistRight.X = -Cwd
        WaistRight.Y = 0

        ' Origin is (0, 0), so both dart legs have length Cwd. WaistLeft lies that far from the
        ' origin toward the point FWaist - Cwd from SideWaist, and the angle between the legs is
        ' returned.
        DartLength = LINELENGTH(Origin, WaistRight)
        Locate(SideWaist, WaistRight, FWaist - Cwd, P0)
        Locate(Origin, P0, DartLength, WaistLeft)
        WaistDartAngle = CalcAngle(Origin, WaistRight, WaistLeft)
    End Sub

    Friend Sub GetBraChest(ByRef FChest As Double, ByRef BChest As Double)
        Dim ChestDiff As Double

        ' With ChestCir 36 and BustMound 10: BChest 8, ChestDiff 1, FChest 10, raised to the
        ' 10.375 floor. With BustMound 8, the negative difference is clamped to 0 and FChest stays
        ' 9.
        BChest = ((udtMeas.ChestCir) - (udtSetting.BustMound * 2)) / 2
        ChestDiff = ((udtMeas.ChestCir) / 4) - BChest
        If ChestDiff < 0 Then
            ChestDiff = 0
        End If
        FChest = ((udtMeas.ChestCir) / 4) + ChestDiff
        If FChest < (udtSetting.BustMound + 0.375) Then
            FChest = udtSetting.BustMound + 0.375
        End If
    End Sub

    Friend Sub CalcBraBodiceSideBustDart(ByRef WaistLeft As Point2d, ByRef WaistRight As Point2d, ByRef SideDartAngle As Double, ByRef FSideWaist As Point2d, ByRef FArmDepth As Point2d)
        Dim SideDartAngle1 As Double
        Dim FUDartPoint As Point2d
        Dim FWaist As Double

        BraBustCupAdjustment(BustAdj)
        GetBraChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetFrontDartPoint(FUDartPoint, dpP0)

        Depth = udtMeas.Cb / 2

        'bust front width
        nBodyWidth = BChest * 2

        'cb waist 
        CbWaist = Depth + 1 - (udtMeas.Cb / 2)

        'back waist dart width
        Cwd = udtSetting.BraBustPt
        BWaistDart = BraBackDartWidth()

        'find position of side front waist- curve seam 
        FSideWaist.X = -(nBodyWidth - BWaist - BWaistDart)
        FSideWaist.Y = (CbWaist) - 0.375

        'find front armdepth
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        'lines for side bust darts location method
        CalcBraWaistDartAngle(WaistLeft, WaistRight, SideDartAngle1)
        'fsidewaist arc
        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        ' FSideWaist is placed at distance FWaist - Cwd along an arc from WaistLeft, using a point
        ' 0.25 right of FSideWaist.
        LocatePtArc(WaistLeft, dpP1, FSideWaist, FWaist - Cwd, FSideWaist)

        ' A horizontal line through the bust point meets the side seam at SideTop. SideBottom is
        ' SideTop turned by minus half the waist dart angle about the bust point.
        dpP1.X = FUDartPoint.X - 1
        dpP1.Y = FUDartPoint.Y
        FindInt(FArmDepth, FSideWaist, FUDartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(FUDartPoint, SideTop)
        LinePt(FUDartPoint, SideTop, DartLength, -(SideDartAngle1 / 2), SideBottom)

        'rotate waistline half of side dart angle
        LegLength = LINELENGTH(WaistRight, FUDartPoint)
        LinePt(FUDartPoint, WaistRight, LegLength, -(SideDartAngle1 / 2), WaistRight)
        LegLength = LINELENGTH(WaistLeft, FUDartPoint)
        LinePt(FUDartPoint, WaistLeft, LegLength, (SideDartAngle1 / 2), WaistLeft)
        LegLength = LINELENGTH(FSideWaist, FUDartPoint)
        LinePt(FUDartPoint, FSideWaist, LegLength, SideDartAngle1 / 2, FSideWaist)

        ' With BustAdj 0.375, SideTop rises 0.75 and both dart legs are set to DartLength +
        ' 0.1875. FArmDepth gets the same 0.75 rise at the end.
        SideTop.Y = SideTop.Y + (BustAdj * 2)
        Locate(FUDartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(FUDartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)
        ' A nonzero override turns SideTop about the bust point by INCHtoRAD's result for twice
        ' the override, keeping its leg length. SideDartAngle is measured only after this.
        If udtSetting.DartOverride <> 0 Then
            Dim RadAngle As Double
            RadAngle = INCHtoRAD(FUDartPoint, FArmDepth, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(FUDartPoint, SideTop)
            LinePt(FUDartPoint, SideTop, LegLength, RadAngle, SideTop)
        End If
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

    End Sub

    Friend Function BraBackDartWidth() As Double
        Dim dCircum As Double
        Dim BraBustCir As Double

        BraBustCir = udtSetting.BraBustCir
        ' Each 1-unit band of bust less waist adds 0.0625: 0 < d ≤ 1 gives 0.25, and 36 - 28 = 8
        ' gives 0.6875. Above 15 the width stays 1.1875. Any negative difference passes the first
        ' test and gets 0.25.
        dCircum = BraBustCir - udtMeas.WaistCir
        BraBackDartWidth = 0
        If dCircum <> 0 And dCircum <= 1 Then
            BraBackDartWidth = 0.25
        ElseIf dCircum > 1 And dCircum <= 2 Then
            BraBackDartWidth = 0.3125
        ElseIf dCircum > 2 And dCircum <= 3 Then
            BraBackDartWidth = 0.375
        ElseIf dCircum > 3 And dCircum <= 4 Then
            BraBackDartWidth = 0.4375
        ElseIf dCircum > 4 And dCircum <= 5 Then
            BraBackDartWidth = 0.5
        ElseIf dCircum > 5 And dCircum <= 6 Then
            BraBackDartWidth = 0.5625
        ElseIf dCircum > 6 And dCircum <= 7 Then
            BraBackDartWidth = 0.625
        ElseIf dCircum > 7 And dCircum <= 8 Then
            BraBackDartWidth = 0.6875
        ElseIf dCircum > 8 And dCircum <= 9 Then
            BraBackDartWidth = 0.75
        ElseIf dCircum > 9 And dCircum <= 10 Then
            BraBackDartWidth = 0.8125
        ElseIf dCircum > 10 And dCircum <= 11 Then
            BraBackDartWidth = 0.875
        ElseIf dCircum > 11 And dCircum <= 12 Then
            BraBackDartWidth = 0.9375
        ElseIf dCircum > 12 And dCircum <= 13 Then
            BraBackDartWidth = 1.0
        ElseIf dCircum > 13 And dCircum <= 14 Then
            BraBackDartWidth = 1.0625
        ElseIf dCircum > 14 And dCircum <= 15 Then
            BraBackDartWidth = 1.125
        ElseIf dCircum > 15 Then
            BraBackDartWidth = 1.1875
        End If
        ' Only a difference of exactly zero matches no band, and it gets 0.125.
        If BraBackDartWidth = 0 Then BraBackDartWidth = 0.125
    End Function
End Module
