Option Strict Off
Option Explicit On

''' <summary>
''' Skirt waist, hip and dart dimensions and the skirt waist darts. The front has centre front on
''' X = 0 and runs toward negative X; the back has centre back on X = -gdBodyWidth. The hem lies on
''' Y = 0 and the waist FinLength above it, less the centre and side drops. The darts take up the
''' difference between hip and waist, so the waist seam sewn between the darts measures a quarter
''' of the waist plus ease (FWaist, BWaist) on each piece. Every routine fetches the dimensions
''' again, as the pant dart routines do, so the shared fields below hold only the last call.
''' </summary>
Module modCalcSkirtDarts

    Dim CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, dpP0 As Point2d
    Dim RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3 As Point2d
    Dim FCwd, BCwd, FWaist, BWaist, FDart, BDart, SDart, LegLength As Double

    ''' <summary>
    ''' Lower waist dart styles (udtStyle.LDarts): 1 darts, 2 pleats, 3 box pleats, 4 gored.
    ''' </summary>
    Friend Enum StandSkirtLWaistDarts
        Gored = 4
    End Enum

#Region "Measurements"

    ''' <summary>
    ''' Fills the skirt block: waist and hip points, the distance from each centre to its first dart
    ''' (FCwd, BCwd, the dart positions), the quarter waists and the width of each dart. A zero dart
    ''' position is set to 3 in udtSetting, as the skirt sloper does.
    ''' </summary>
    Friend Sub GetSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d,
                                  ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                                  ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double,
                                  ByRef FDart As Double, ByRef BDart As Double)
        Dim FHip, BHip, dWaistCir, dLength As Double

        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir
        If udtSetting.FDartPosition = 0 Then udtSetting.FDartPosition = 3
        If udtSetting.BDartPosition = 0 Then udtSetting.BDartPosition = 3

        ' A dress or sheath skirt (3, 7) joins the bodice at the chart's waist; a skirt sits at the
        ' low waist. SSMove moves width from the back to the front when positive, and from the
        ' front to the back when negative, at the waist and at the hip.
        Select Case giGarmentType
            Case 3, 7
                dWaistCir = udtMeas.WaistCir
            Case Else
                dWaistCir = udtSetting.LowWaist
        End Select
        FWaist = (dWaistCir + udtSetting.WaistEase) / 4 + udtSetting.SSMove
        BWaist = (dWaistCir + udtSetting.WaistEase) / 4 - udtSetting.SSMove
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + udtSetting.SSMove
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 - udtSetting.SSMove
        FCwd = udtSetting.FDartPosition
        BCwd = udtSetting.BDartPosition

        Call CalcSkirtDartUptake(FDart, BDart, SDart)

        ' Each side waist sits SDart inside its hip; the centres drop straight down and the side
        ' waist drops along the line to the hip.
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.FinLength - udtSetting.CfDrop
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtSetting.FinLength - udtSetting.CbDrop
        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = udtSetting.FinLength
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = udtSetting.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
        If udtSetting.SsDrop <> 0 Then
            Call Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
            Call Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)
        End If

        ' The waist is sewn from the centre to the first dart and from its far leg to the side,
        ' less the intake of the other darts, which lie on that line. Any difference from the
        ' quarter waist is spread over the darts. Example: SSMove 0.5 on hip 40 and low waist 30
        ' with ease 2 and 1 puts the side at -9.9 with one 1.1 dart, a seam of 8.8 against 8.25,
        ' so the dart grows to 1.65.
        If udtStyle.NumFWaistDarts > 0 Then
            dpP0.X = CfWaistPt.X - (FCwd + FDart)
            dpP0.Y = CfWaistPt.Y
            dLength = FCwd + LINELENGTH(dpP0, FSideWaist) - (udtStyle.NumFWaistDarts - 1) * FDart
            FDart = FDart + (dLength - FWaist) / udtStyle.NumFWaistDarts
        End If
        If udtStyle.NumBWaistDarts > 0 Then
            dpP0.X = CbWaistPt.X + (BCwd + BDart)
            dpP0.Y = CbWaistPt.Y
            dLength = BCwd + LINELENGTH(dpP0, BSideWaist) - (udtStyle.NumBWaistDarts - 1) * BDart
            BDart = BDart + (dLength - BWaist) / udtStyle.NumBWaistDarts
        End If
    End Sub

    ''' <summary>
    ''' The dress skirt block, with the arguments in the order the dress callers pass them.
    ''' </summary>
    Friend Sub GetDressSkirtDimensions(ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef CfWaistPt As Point2d,
                                       ByRef CbWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                                       ByRef FWaist As Double, ByRef BWaist As Double, ByRef FCwd As Double, ByRef BCwd As Double,
                                       ByRef FDart As Double, ByRef BDart As Double)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
    End Sub

    ''' <summary>
    ''' Knit skirt block without darts: hip and waist are reduced by StretchReduction and the side
    ''' seam takes all the shaping. WaistFit 2 sets the waist halfway to the hip and 3 (straight)
    ''' at the hip.
    ''' </summary>
    Friend Sub GetKnitSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d,
                                      ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                                      ByRef FWaist As Double, ByRef BWaist As Double)
        Dim FHip, BHip As Double

        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir

        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        FWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        Select Case udtStyle.WaistFit
            Case 2
                FWaist = FWaist + ((FHip - FWaist) / 2)
            Case 3
                FWaist = FHip
        End Select
        BHip = FHip - udtSetting.SSMove
        BWaist = FWaist - udtSetting.SSMove
        FHip = FHip + udtSetting.SSMove
        FWaist = FWaist + udtSetting.SSMove

        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.FinLength - udtSetting.CfDrop
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtSetting.FinLength - udtSetting.CbDrop
        FSideWaist.X = -FWaist
        FSideWaist.Y = udtSetting.FinLength
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = udtSetting.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
        If udtSetting.SsDrop <> 0 Then
            Call Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
            Call Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)
        End If
    End Sub

    ''' <summary>
    ''' Splits the hip-to-waist difference of half the body into front, back and side uptake, as
    ''' the pant darts do: 30 percent each to the front and back darts and 40 to the side seams
    ''' (20 and 40 to the front and back when SSMove is positive, 40 and 20 when negative). Unlike
    ''' the pants, the centre front takes none, so each share is divided by the dart count. The
    ''' side share is halved between the front and back side. Example: hip 40 and low waist 30
    ''' with ease 2 and 1 give 5.5; one front dart takes 1.65 and each side 1.1.
    ''' </summary>
    Friend Sub CalcSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim HipDiff, FPart, BPart, SPart As Double

        Select Case giGarmentType
            Case 3, 7
                HipDiff = ((udtMeas.HipCir + udtSetting.HipEase) - (udtMeas.WaistCir + udtSetting.WaistEase)) / 2
            Case Else
                HipDiff = ((udtMeas.HipCir + udtSetting.HipEase) - (udtSetting.LowWaist + udtSetting.WaistEase)) / 2
        End Select

        If udtSetting.SSMove = 0 Then
            FPart = 0.3
            BPart = 0.3
            SPart = 0.4
        ElseIf udtSetting.SSMove < 0 Then
            FPart = 0.4
            BPart = 0.2
            SPart = 0.4
        Else
            FPart = 0.2
            BPart = 0.4
            SPart = 0.4
        End If

        If udtStyle.NumFWaistDarts > 0 Then
            FDart = Math.Round(HipDiff * FPart / udtStyle.NumFWaistDarts, 3)
        End If
        If udtStyle.NumBWaistDarts > 0 Then
            BDart = Math.Round(HipDiff * BPart / udtStyle.NumBWaistDarts, 3)
        End If
        SDart = Math.Round(HipDiff * SPart / 2, 3)
    End Sub

#End Region

#Region "Dart points"

    ''' <summary>
    ''' The first front dart: RDart1 is the leg nearer centre front, FCwd from it, LDart1 the far
    ''' leg and DartPt1 the point, LFDartLength below the middle of the dart.
    ''' </summary>
    Friend Sub CalcOneFrontSkirtDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        RDart1.X = CfWaistPt.X - FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = CfWaistPt.X - (FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
    End Sub

    ''' <summary>
    ''' The first front dart and a second one centred a third of the way from the first dart's far
    ''' leg to the side waist, its point square to the waist line.
    ''' </summary>
    Friend Sub CalcTwoFrontSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d,
                                          ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
        Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        LegLength = LINELENGTH(LDart1, FSideWaist) / 3
        Call Locate(LDart1, FSideWaist, LegLength, dpP0)
        Call Locate(dpP0, LDart1, FDart / 2, RDart2)
        Call Locate(dpP0, LDart1, -(FDart / 2), LDart2)
        Call Locate(dpP0, LDart1, udtSetting.LFDartLength, DartPt2)
        Call LinePt(dpP0, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)
    End Sub

    ''' <summary>
    ''' The first back dart: LDart1 is the leg nearer centre back, BCwd from it, RDart1 the far leg
    ''' and DartPt1 the point, LBDartLength below the middle of the dart.
    ''' </summary>
    Friend Sub CalcOneBackSkirtDartPoint(ByRef LDart1 As Point2d, ByRef RDart1 As Point2d, ByRef DartPt1 As Point2d)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (BCwd + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        RDart1.X = CbWaistPt.X + (BCwd + BDart)
        RDart1.Y = CbWaistPt.Y
    End Sub

    ''' <summary>
    ''' The first back dart and a second one centred a third of the way from the first dart's far
    ''' leg to the side waist. As for the pants, LDart2 is the leg nearer centre back.
    ''' </summary>
    Friend Sub CalcTwoBackSkirtDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d,
                                          ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        LegLength = LINELENGTH(RDart1, BSideWaist) / 3
        Call Locate(RDart1, BSideWaist, LegLength, dpP0)
        Call Locate(dpP0, RDart1, -(BDart / 2), RDart2)
        Call Locate(dpP0, RDart1, BDart / 2, LDart2)
        Call Locate(dpP0, RDart1, udtSetting.LBDartLength, DartPt2)
        Call LinePt(dpP0, DartPt2, udtSetting.LBDartLength, gdRAngle, DartPt2)
    End Sub

#End Region

#Region "Layout"

    ''' <summary>
    ''' Draws the front waist with one dart on the active drawing and stores the sewn front waist
    ''' in gdFWaistLength. The caller has set the layer.
    ''' </summary>
    Friend Sub DrawOneFrontSkirtDart()
        Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        Call AddLineBP(CfWaistPt, RDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call AddLineBP(LDart1, FSideWaist)
        Call TrueDartEnd1(RDart1, LDart1, DartPt1)
        gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)
    End Sub

    Friend Sub DrawTwoFrontSkirtDarts()
        Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        Call AddLineBP(CfWaistPt, RDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call AddLineBP(LDart1, RDart2)
        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)
        Call AddLineBP(LDart2, FSideWaist)
        Call TrueDartEnd1(RDart1, LDart1, DartPt1)
        Call TrueDartEnd1(RDart2, LDart2, DartPt2)
        gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, RDart2) + LINELENGTH(LDart2, FSideWaist)
    End Sub

    ''' <summary>
    ''' The third dart is centred a third of the way from the side waist back to the first dart,
    ''' so the three darts share the waist beyond the first dart in thirds. LegLength is the third
    ''' that CalcTwoFrontSkirtDartPoints measured.
    ''' </summary>
    Friend Sub DrawThreeFrontSkirtDarts()
        Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        Call Locate(FSideWaist, LDart1, LegLength, dpP0)
        Call Locate(dpP0, LDart1, FDart / 2, RDart3)
        Call Locate(dpP0, LDart1, -(FDart / 2), LDart3)
        Call Locate(dpP0, LDart1, udtSetting.LFDartLength, DartPt3)
        Call LinePt(dpP0, DartPt3, udtSetting.LFDartLength, -gdRAngle, DartPt3)

        Call AddLineBP(CfWaistPt, RDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call AddLineBP(LDart1, RDart2)
        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)
        Call AddLineBP(LDart2, RDart3)
        Call DrawDartLeg(RDart3, DartPt3)
        Call DrawDartLeg(LDart3, DartPt3)
        Call AddLineBP(LDart3, FSideWaist)
        Call TrueDartEnd1(RDart1, LDart1, DartPt1)
        Call TrueDartEnd1(RDart2, LDart2, DartPt2)
        Call TrueDartEnd1(RDart3, LDart3, DartPt3)
        gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, RDart2) + LINELENGTH(LDart2, RDart3) + LINELENGTH(LDart3, FSideWaist)
    End Sub

    ''' <summary>
    ''' The front dart moved to the centre front, as the dress X dart is: the centre front part of
    ''' the waist turns about the dart point until the dart closes, and lines from the dart point
    ''' to the first and the turned centre front waist form the X at centre front.
    ''' </summary>
    Friend Sub DrawOneFrontSkirtXDart()
        Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

        LegLength = LINELENGTH(DartPt1, CfWaistPt)
        Call LinePt(DartPt1, CfWaistPt, LegLength, CalcAngle(DartPt1, RDart1, LDart1), dpP0)
        Call AddLineBP(dpP0, LDart1)
        Call AddLineBP(LDart1, FSideWaist)
        Call DrawDartLeg(DartPt1, CfWaistPt)
        Call DrawDartLeg(DartPt1, dpP0)
        gdFWaistLength = LINELENGTH(dpP0, LDart1) + LINELENGTH(LDart1, FSideWaist)
    End Sub

    Friend Sub DrawOneBackSkirtDart()
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        Call AddLineBP(CbWaistPt, LDart1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call AddLineBP(RDart1, BSideWaist)
        Call TrueDartEnd1(LDart1, RDart1, DartPt1)
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, BSideWaist)
    End Sub

    Friend Sub DrawTwoBackSkirtDarts()
        Call CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        Call AddLineBP(CbWaistPt, LDart1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call AddLineBP(RDart1, LDart2)
        Call DrawDartLeg(LDart2, DartPt2)
        Call DrawDartLeg(RDart2, DartPt2)
        Call AddLineBP(RDart2, BSideWaist)
        Call TrueDartEnd1(LDart1, RDart1, DartPt1)
        Call TrueDartEnd1(LDart2, RDart2, DartPt2)
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, LDart2) + LINELENGTH(RDart2, BSideWaist)
    End Sub

    Friend Sub DrawThreeBackSkirtDarts()
        Call CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

        Call Locate(BSideWaist, RDart1, LegLength, dpP0)
        Call Locate(dpP0, RDart1, -(BDart / 2), RDart3)
        Call Locate(dpP0, RDart1, BDart / 2, LDart3)
        Call Locate(dpP0, RDart1, udtSetting.LBDartLength, DartPt3)
        Call LinePt(dpP0, DartPt3, udtSetting.LBDartLength, gdRAngle, DartPt3)

        Call AddLineBP(CbWaistPt, LDart1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call AddLineBP(RDart1, LDart2)
        Call DrawDartLeg(LDart2, DartPt2)
        Call DrawDartLeg(RDart2, DartPt2)
        Call AddLineBP(RDart2, LDart3)
        Call DrawDartLeg(LDart3, DartPt3)
        Call DrawDartLeg(RDart3, DartPt3)
        Call AddLineBP(RDart3, BSideWaist)
        Call TrueDartEnd1(LDart1, RDart1, DartPt1)
        Call TrueDartEnd1(LDart2, RDart2, DartPt2)
        Call TrueDartEnd1(LDart3, RDart3, DartPt3)
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, LDart2) + LINELENGTH(RDart2, LDart3) + LINELENGTH(RDart3, BSideWaist)
    End Sub

    ''' <summary>
    ''' Elastic waist front, as for the pants: the dart uptake is halved, only the first dart is
    ''' drawn and the elastic gathers the rest. The second dart's place is returned as well. The
    ''' caller's FSideWaist is filled again.
    ''' </summary>
    Friend Sub DrawElasticFrontSkirtDarts(ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef LDart1 As Point2d,
                                          ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d, ByRef LDart2 As Point2d,
                                          ByRef DartPt2 As Point2d)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        FDart = FDart / 2

        RDart1.X = CfWaistPt.X - FCwd
        RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (FCwd + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
        LDart1.X = CfWaistPt.X - (FCwd + FDart)
        LDart1.Y = CfWaistPt.Y
        Call Locate(LDart1, FSideWaist, LINELENGTH(LDart1, FSideWaist) / 3, dpP0)
        Call Locate(dpP0, LDart1, FDart / 2, RDart2)
        Call Locate(dpP0, LDart1, -(FDart / 2), LDart2)
        Call Locate(dpP0, LDart1, udtSetting.LFDartLength, DartPt2)
        Call LinePt(dpP0, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        Call AddLineBP(CfWaistPt, RDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call AddLineBP(LDart1, FSideWaist)
        Call TrueDartEnd1(RDart1, LDart1, DartPt1)
        gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)
    End Sub

    ''' <summary>
    ''' Elastic waist back: one dart of half the uptake at the first dart position. The caller's
    ''' BSideWaist is filled again.
    ''' </summary>
    Friend Sub DrawElasticBackSkirtDarts(ByRef BSideWaist As Point2d)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        BDart = BDart / 2

        LDart1.X = CbWaistPt.X + BCwd
        LDart1.Y = CbWaistPt.Y
        DartPt1.X = CbWaistPt.X + (BCwd + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        RDart1.X = CbWaistPt.X + (BCwd + BDart)
        RDart1.Y = CbWaistPt.Y

        Call AddLineBP(CbWaistPt, LDart1)
        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call AddLineBP(RDart1, BSideWaist)
        Call TrueDartEnd1(LDart1, RDart1, DartPt1)
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, BSideWaist)
    End Sub

#End Region

End Module
