''' <summary>
''' Computes the neck, shoulder, armscye and closure-extension geometry of a bodice draft, with
''' center front on X = 0 and center back on X = -gdBodyWidth. CalcNeckline turns the measurements
''' into guide values kept in module fields, and CalcNeckShoulderPoints reads them to place the
''' shared front and back neck and shoulder points. The two armscye routines build on those shoulder
''' points. GetCfNeckPoint and GetCbNeckPoint return the center neck points by neckline code, and
''' CalcNeckLength measures each neckline curve from those center points to the neck points already
''' placed. Because results pass through module fields and shared globals, each routine must run
''' after the routines whose outputs it reads.
''' </summary>
Module modNecklineCalculations

    ''' <summary>
    ''' Scratch point reused by CalcNeckLength as the middle point of each neckline curve.
    ''' </summary>
    Private dpP1 As Point2d
    ''' <summary>
    ''' Front guide values set by CalcNeckline and read by CalcNeckShoulderPoints: Ff is the
    ''' neck-end height, FShHt the shoulder-end height, and FSw and FShRise are distances from
    ''' center front.
    ''' </summary>
    Dim FShHt, Ff, FSw, FShRise As Double
    ''' <summary>
    ''' Intermediate terms of the front shoulder triangle; only CalcNeckline uses them.
    ''' </summary>
    Dim RiseA, RiseB As Double
    ''' <summary>
    ''' Back guide values from CalcNeckline; Bsw and Neck are measured inward from center back, and
    ''' Fb and BShHt are heights.
    ''' </summary>
    Dim Fb, BShHt, Bsw, Neck As Double
    ''' <summary>
    ''' Set by GetCfNeckPoint; CalcNeckShoulderPoints takes a parameter of the same name, which
    ''' hides this field there.
    ''' </summary>
    Dim BustAdj As Double
    ''' <summary>
    ''' Filled by GetFrontDartPoint inside GetCfNeckPoint; only the upper point's Y is read, to
    ''' limit the Strapped neckline.
    ''' </summary>
    Private FUDartPoint, FLDartPoint As Point2d

    ''' <summary>
    ''' Returns the center front neck point: X is always 0 and Y starts from the center front
    ''' length, adjusted per front neckline code. Most codes add twice the bust adjustment, but
    ''' codes 33 and 9, 10, 18 do not. Example, code 8 with Cf 15 and BustAdj 0.25: Y = 15 - 4 + 0.5
    ''' = 11.5.
    ''' </summary>
    Friend Sub GetCfNeckPoint(ByRef CfNeckPt As Point2d)

        ' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0.
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Select Case udtStyle.FNeckline
            Case 7, 31
                CfNeckPt.X = 0
                CfNeckPt.Y = udtMeas.Cf + 1 + (BustAdj * 2)
            Case 8
                CfNeckPt.X = 0
                CfNeckPt.Y = udtMeas.Cf - 4 + (BustAdj * 2)
            Case 4, 23
                CfNeckPt.X = 0
                CfNeckPt.Y = udtMeas.Cf + 0.5 + (BustAdj * 2)
            Case 33
                CfNeckPt.X = 0
                CfNeckPt.Y = udtMeas.Cf - udtSetting.CollarWidth
            Case 9, 10, 18
                CfNeckPt.X = 0
                ' Subtracts 0.5, ButtonWidth + 1 and the neck depth; e.g. Cf 15, ButtonWidth 0.5
                ' and FNeckDepth 2 give 15 - 0.5 - 1.5 - 2 = 11.
                CfNeckPt.Y = udtMeas.Cf - 0.5 - (udtSetting.ButtonWidth + 1) - udtSetting.FNeckDepth
            Case 5
                Select Case udtStyle.StyleName
                    Case "Strapped"
                        CfNeckPt.X = 0
                        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                        ' Clamps the Strapped neck so its Y is never below the upper dart point's
                        ' Y plus 1.
                        If CfNeckPt.Y < FUDartPoint.Y + 1 Then CfNeckPt.Y = FUDartPoint.Y + 1
                    Case Else
                        CfNeckPt.X = 0
                        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
                End Select
            Case Else
                CfNeckPt.X = 0
                CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        End Select

    End Sub
    ''' <summary>
    ''' Returns the center back neck point on the line X = -gdBodyWidth, with Y chosen by back
    ''' neckline code. Codes 4, 13 and 16 read gdpBNeckPt, gdpBShldPt and gdpBArmscyeInt, so
    ''' CalcNeckShoulderPoints and CalcBackUpperArmscyeInt must have run first for those codes.
    ''' </summary>
    Friend Sub GetCbNeckPoint(ByRef CbNeckPt As Point2d)

        Select Case udtStyle.BNeckline
            Case 17
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - udtSetting.CollarWidth
            Case 13
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb + 0.5
                ' A Y above the back shoulder height is replaced by exactly 1 below the shoulder.
                If CbNeckPt.Y > gdpBShldPt.Y Then CbNeckPt.Y = gdpBShldPt.Y - 1
            Case 4
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = gdpBNeckPt.Y - 0.5
            Case 7, 14
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - udtSetting.BNeckDepth
            Case 16
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = gdpBArmscyeInt.Y
            Case Else
                CbNeckPt.X = -gdBodyWidth
                CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        End Select
        ' Applied after the Select, so this style overrides whatever back neckline code chose.
        If udtStyle.StyleName = "Gathered Partlet" Then
            CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - 1.5
        End If

    End Sub
    ''' <summary>
    ''' Derives the front and back guide values used by CalcNeckShoulderPoints; body type 2 differs
    ''' from the others only in the offsets added to Ff and Fb.
    ''' </summary>
    Friend Sub CalcNeckline()

        Select Case udtGlobal.BodyType
            Case 2
                ' Shoulder length is half of front width less the neck diameter (circumference
                ' over pi), minus 0.625, rounded to 2 places; e.g. FWidth 14 and NeckCir 14 give
                ' (14 - 4.456) / 2 - 0.625 = 4.147, stored as 4.15.
                udtMeas.ShLth = Math.Round(((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.625, 2)
                Ff = udtMeas.Cf + 1.5 + udtSetting.FNeckPoint
                FSw = udtMeas.FWidth / 2
                ' Treats gdFSlope as a hypotenuse and half the front width as one leg, so the
                ' other leg is the shoulder height; Math.Sqrt returns NaN if gdFSlope is shorter
                ' than FSw.
                FShHt = Math.Sqrt((gdFSlope ^ 2) - (FSw ^ 2)) + udtSetting.FShoulderPoint
                RiseA = Ff - FShHt
                RiseB = (udtMeas.ShLth ^ 2) - (RiseA ^ 2)
                ' RiseA is the height difference along the shoulder, so sqrt(RiseB) is the
                ' horizontal run of a shoulder line of length ShLth, and FShRise places the neck
                ' end measured from center front. A difference longer than ShLth makes RiseB
                ' negative and FShRise NaN.
                FShRise = FSw - Math.Sqrt(RiseB)
                Fb = udtMeas.Cb + 0.5 + udtSetting.BNeckPoint
                Bsw = udtMeas.BWidth / 2
                BShHt = Math.Sqrt((gdBSlope ^ 2) - ((udtMeas.BWidth / 2) ^ 2)) + udtSetting.BShoulderPoint
                ' Quarter of the neck circumference after adding 1 and removing 1 from the half;
                ' e.g. NeckCir 14 gives (7.5 - 1) / 2 = 3.25.
                Neck = ((((udtMeas.NeckCir + 1) / 2) - 1) / 2)
            Case Else
                udtMeas.ShLth = Math.Round(((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.625, 2)
                Ff = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint
                FSw = udtMeas.FWidth / 2
                FShHt = Math.Sqrt((gdFSlope ^ 2) - (FSw ^ 2)) + udtSetting.FShoulderPoint
                RiseA = Ff - FShHt
                RiseB = (udtMeas.ShLth ^ 2) - (RiseA ^ 2)
                FShRise = FSw - Math.Sqrt(RiseB)
                Fb = udtMeas.Cb + 1 + udtSetting.BNeckPoint
                Bsw = udtMeas.BWidth / 2
                BShHt = Math.Sqrt((gdBSlope ^ 2) - ((udtMeas.BWidth / 2) ^ 2)) + udtSetting.BShoulderPoint
                Neck = ((((udtMeas.NeckCir + 1) / 2) - 1) / 2)
        End Select

        ' Both sign branches add half the split, so any nonzero split widens (positive) or narrows
        ' (negative) each guide by half its value, and zero leaves them unchanged; e.g. FNeckSplit
        ' -1 moves FSw and FShRise 0.5 toward center front.
        If udtSetting.FNeckSplit < 0 Then FSw = FSw + (udtSetting.FNeckSplit / 2)
        If udtSetting.FNeckSplit < 0 Then FShRise = FShRise + (udtSetting.FNeckSplit / 2)
        If udtSetting.BNeckSplit > 0 Then Bsw = Bsw + (udtSetting.BNeckSplit / 2)
        If udtSetting.BNeckSplit > 0 Then Neck = Neck + (udtSetting.BNeckSplit / 2)

        If udtSetting.FNeckSplit > 0 Then FSw = FSw + (udtSetting.FNeckSplit / 2)
        If udtSetting.FNeckSplit > 0 Then FShRise = FShRise + (udtSetting.FNeckSplit / 2)
        If udtSetting.BNeckSplit < 0 Then Bsw = Bsw + (udtSetting.BNeckSplit / 2)
        If udtSetting.BNeckSplit < 0 Then Neck = Neck + (udtSetting.BNeckSplit / 2)

    End Sub
    ''' <summary>
    ''' Places gdpFNeckPt, gdpBNeckPt, gdpFShldPt and gdpBShldPt from CalcNeckline's guide values,
    ''' so CalcNeckline must run first. Each side has a neck-end and a shoulder-end guide point, and
    ''' Locate is called with a distance and a point order picked by the front neckline code; the
    ''' back neckline code can then replace both neck points.
    ''' </summary>
    Friend Sub CalcNeckShoulderPoints(ByVal BustAdj As Double)

        Dim tmpPt As Point2d, dplineb, RadLine As Double
        Dim DartPt As Point2d
        Dim FWaistPt, FHpPt As Point2d
        Dim BWaistPt, BHpPt As Point2d
        Dim tx, tz As Double
        Dim collarAdj As Double

        ' Dart point is offset from center front and below Ff; only codes 7 and 15 use it.
        DartPt.X = -udtSetting.DartPtHorz
        DartPt.Y = Ff - udtSetting.DartPtVert

        'Set Line Points for usage to locate Shoulder points
        FHpPt.X = -(FShRise)
        FHpPt.Y = Ff
        FWaistPt.X = -FSw
        FWaistPt.Y = FShHt
        ' Back X values are measured inward from center back at -gdBodyWidth; the neck end sits
        ' 0.25 nearer center back than Neck alone.
        BHpPt.X = -(gdBodyWidth - (Neck - 0.25))
        BHpPt.Y = Fb
        BWaistPt.X = -(gdBodyWidth - Bsw)
        BWaistPt.Y = BShHt

        'Calc Neck Points
        Select Case udtStyle.FNeckline
            Case 1, 2, 3, 5, 6, 9, 10, 13, 16, 18, 22, 24, 26, 27, 28, 31, 32
                Locate(FHpPt, FWaistPt, udtSetting.NeckWidth, gdpFNeckPt)    '1
                Locate(BHpPt, BWaistPt, udtSetting.NeckWidth, gdpBNeckPt)    '1a
                tx = gdpFNeckPt.X
                tz = gdpFNeckPt.Y
            Case 33
                collarAdj = udtSetting.CollarWidth
                Locate(FHpPt, FWaistPt, collarAdj + udtSetting.NeckWidth, gdpFNeckPt) 'Front at Shoulder
                Locate(BHpPt, BWaistPt, collarAdj + udtSetting.NeckWidth, gdpBNeckPt) 'Back at Shoulder
            Case 8
                'Front
                Locate(FHpPt, FWaistPt, udtSetting.NeckWidth, gdpFNeckPt) 'Front at Neck
                'Back
                Locate(BHpPt, BWaistPt, udtSetting.NeckWidth + 0.5, gdpBNeckPt) 'Back at Neck
            Case 7, 15
                ' Here Locate writes back into FHpPt and BHpPt, so the guide points move before
                ' ShLth is remeasured from them; a later back neckline 4, 8 or 9 override also
                ' uses these moved points.
                Locate(FHpPt, FWaistPt, udtSetting.NeckWidth, FHpPt) 'Front at Shoulder
                Locate(BHpPt, BWaistPt, udtSetting.NeckWidth, BHpPt) 'Back at Shoulder
                udtMeas.ShLth = LineLength(FWaistPt, FHpPt)

                'Front Half Shoulder
                dplineb = Inchtorad(DartPt, FHpPt, 0.5) 'Calculate Line B
                RadLine = LineLength(DartPt, FHpPt)
                LinePt(DartPt, FHpPt, RadLine, dplineb, tmpPt)
                Locate(FWaistPt, tmpPt, udtMeas.ShLth / 2, gdpFNeckPt)    '2

                'Back Half Shoulder
                RadLine = LineLength(BWaistPt, BHpPt)
                ' Uses the negated dplineb, mirroring the front step for the back shoulder.
                LinePt(BWaistPt, BHpPt, RadLine, -dplineb, tmpPt)
                Locate(BWaistPt, tmpPt, udtMeas.ShLth / 2, gdpBNeckPt)   '2a
            Case 20, 21
                ' These codes start from the shoulder end and measure half the shoulder length
                ' toward the neck, rather than NeckWidth from the neck end.
                Locate(FWaistPt, FHpPt, udtMeas.ShLth / 2, gdpFNeckPt)    '2
                Locate(BWaistPt, BHpPt, udtMeas.ShLth / 2, gdpBNeckPt)    '2a
            Case 4, 17, 19
                Locate(FWaistPt, FHpPt, udtMeas.ShLth / 2, gdpFNeckPt)    '2
                Locate(BWaistPt, BHpPt, udtMeas.ShLth / 2 + 0.25, gdpBNeckPt)    '2a
            Case 11, 12, 14, 38, 39
                Locate(FHpPt, FWaistPt, udtSetting.NeckWidth, gdpFNeckPt)    '1
                Locate(BHpPt, BWaistPt, udtSetting.NeckWidth, gdpBNeckPt)    '1a
            Case Else
                Locate(FHpPt, FWaistPt, udtSetting.NeckWidth, gdpFNeckPt)    '1
                Locate(BHpPt, BWaistPt, udtSetting.NeckWidth, gdpBNeckPt)    '1a
        End Select

        'Back Neck Points
        Select Case udtStyle.BNeckline
            ' Runs after the front neckline choice and replaces both neck points, the front one
            ' included.
            Case 4
                Locate(FWaistPt, FHpPt, 2, gdpFNeckPt)    '2
                Locate(BWaistPt, BHpPt, 2, gdpBNeckPt)    '2a
            Case 8, 9
                Locate(FWaistPt, FHpPt, udtMeas.ShLth / 2, gdpFNeckPt)    '2
                Locate(BWaistPt, BHpPt, udtMeas.ShLth / 2, gdpBNeckPt)    '2a
        End Select
        ' Added once here, after every branch, so the bust adjustment reaches the front neck
        ' whichever code placed it.
        gdpFNeckPt.Y = gdpFNeckPt.Y + (BustAdj * 2)

        'Shoulder Points
        FSw = udtMeas.FWidth / 2 + gdDesignEase
        gdpFShldPt.X = -FSw
        gdpFShldPt.Y = FWaistPt.Y + (BustAdj * 2)
        ' Both shoulders move gdDesignEase away from their center lines: front X gets more
        ' negative and back X moves toward 0; the back shoulder Y also grows by half the ease.
        gdpBShldPt.X = BWaistPt.X + gdDesignEase
        gdpBShldPt.Y = BWaistPt.Y + gdDesignEase / 2
        ' These styles level the back points to the front ones; the first group and Dolman also
        ' set the front shoulder to the front neck height, so all four points share one Y.
        Select Case udtStyle.StyleName
            Case "T1110-W", "D1107-W", "D1109-W", "J1106-W", "T1110-C"
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
            Case "Casual Shirt", "Caftan"
                gdpBShldPt.Y = gdpFShldPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
            Case "Kimono", "Peasant"
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
            Case "Dolman"
                gdpFShldPt.Y = gdpFNeckPt.Y
                gdpBNeckPt.Y = gdpFNeckPt.Y
                gdpBShldPt.Y = gdpFShldPt.Y
        End Select

    End Sub
    ''' <summary>
    ''' Returns the front and back closure extensions and also sets gdFHemlineExt and gdBHemlineExt.
    ''' Garment type 8 reads LClosure and never gives a back extension; other types take the front
    ''' from UClosure and the back from BClosure.
    ''' </summary>
    Friend Sub GetExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

        Dim bhalf As Double
        ' bhalf is 0.25 for buttons under 0.75 and 0.5 otherwise, plus 0.25 for front neckline 28;
        ' e.g. ButtonWidth 0.5 gives an overlap of 0.25 + 0.25 = 0.5.
        If (udtSetting.ButtonWidth < 0.75) Then bhalf = 0.25
        If (udtSetting.ButtonWidth >= 0.75) Then bhalf = 0.5
        If udtStyle.FNeckline = 28 Then bhalf += 0.25

        Select Case giGarmentType
            Case 8
                Select Case udtStyle.LClosure
                    Case 1
                        FExtension = (udtSetting.ButtonWidth / 2) + bhalf
                        BExtension = 0
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2) + bhalf
                        gdBHemlineExt = 0
                    Case 13
                        FExtension = udtSetting.DartPtHorz - 0.25
                        BExtension = 0
                        gdFHemlineExt = udtSetting.DartPtHorz - 0.25
                        gdBHemlineExt = 0
                    Case 2
                        FExtension = udtSetting.DartPtHorz - 1 + ((udtSetting.ButtonWidth / 2) + bhalf)
                        BExtension = 0
                        gdFHemlineExt = udtSetting.DartPtHorz - 1 + ((udtSetting.ButtonWidth / 2) + bhalf)
                        gdBHemlineExt = 0
                    Case 3, 15
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    Case 7
                        ' Closure 7 takes the single overlap seven times minus 0.5 at the neck
                        ' while the hemline keeps one overlap; e.g. a 0.5 overlap gives 3.0.
                        FExtension = (((udtSetting.ButtonWidth / 2) + bhalf) * 7) - 0.5
                        BExtension = 0
                        gdFHemlineExt = ((udtSetting.ButtonWidth / 2) + bhalf)
                        gdBHemlineExt = 0
                    Case Else
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select
            Case Else
                Select Case udtStyle.UClosure
                    Case 1
                        FExtension = (udtSetting.ButtonWidth / 2) + bhalf
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2) + bhalf
                    Case 13
                        ' Unlike garment type 8, neck and hemline extensions differ here:
                        ' DartPtHorz + 1 versus DartPtHorz - 0.25.
                        FExtension = udtSetting.DartPtHorz + 1
                        gdFHemlineExt = udtSetting.DartPtHorz - 0.25
                    Case 2
                        FExtension = udtSetting.DartPtHorz - 1 + ((udtSetting.ButtonWidth / 2) + bhalf)
                        gdFHemlineExt = udtSetting.DartPtHorz - 1 + ((udtSetting.ButtonWidth / 2) + bhalf)
                    Case 3, 15
                        FExtension = 0
                        gdFHemlineExt = 0
                    Case 7
                        FExtension = (((udtSetting.ButtonWidth / 2) + bhalf) * 7) - 0.25
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2) + bhalf
                    Case 8
                        FExtension = (udtSetting.ButtonWidth / 2) + bhalf
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2) + bhalf
                    Case 14
                        FExtension = udtSetting.CollarWidth
                        gdFHemlineExt = 0
                    Case 12
                        FExtension = udtSetting.DartPtHorz + 1
                        gdFHemlineExt = 0
                    Case 11
                        FExtension = udtSetting.DartPtHorz + 1
                        gdFHemlineExt = 0
                    Case Else
                        FExtension = 0
                        gdFHemlineExt = 0
                End Select

                Select Case udtStyle.BClosure
                    Case 3
                        BExtension = (udtSetting.ButtonWidth / 2) + bhalf
                        gdBHemlineExt = (udtSetting.ButtonWidth / 2) + bhalf
                    Case 4
                        ' Back closure 4 extends by three eighths of the back width, e.g. BWidth
                        ' 14 gives 5.25, with no hemline extension.
                        BExtension = (udtMeas.BWidth / 2) * 0.75
                        gdBHemlineExt = 0
                    Case Else
                        BExtension = 0
                        gdBHemlineExt = 0
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Measures the front and back neckline curves into gdFNeckLength and gdBNeckLength; gdpFNeckPt
    ''' and gdpBNeckPt must already be set by CalcNeckShoulderPoints.
    ''' </summary>
    Friend Sub CalcNeckLength(ByVal CfNeckPt As Point2d, ByVal CbNeckPt As Point2d)

        ' The middle point shares the center neck's Y and sits 0.25 off center front; the back one
        ' sits 0.5 off center back.
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)

        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = CbNeckPt.Y
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)

    End Sub
    ''' <summary>
    ''' Places gdpBArmscyeInt from the back shoulder point, so CalcNeckShoulderPoints must run
    ''' first; GetCbNeckPoint code 16 then reads its Y.
    ''' </summary>
    Friend Sub CalcBackUpperArmscyeInt()

        Dim P2, P3 As Point2d
        Dim ScyeChestHt As Double

        ScyeChestHt = (udtMeas.Cf / 3) * 2     'Scye Depth
        P2.X = gdpBShldPt.X - 0.125
        P2.Y = gdpBShldPt.Y - 0.75
        ' X is the shoulder X less 0.375, plus the back chest width.
        P3.X = P2.X - 0.25 + udtSetting.BChestWidth
        ' Halfway between shoulder height and two thirds of Cf, i.e. (shoulder Y + scye depth) /
        ' 2; e.g. Cf 15 and shoulder Y 16 give (16 + 10) / 2 = 13 before chest level and neck
        ' depth are added.
        P3.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - (ScyeChestHt)) / 2)
        P3.Y = P3.Y + udtSetting.BChestLevel
        gdpBArmscyeInt.X = P3.X
        gdpBArmscyeInt.Y = P3.Y + udtSetting.BNeckDepth

    End Sub
    ''' <summary>
    ''' Sets gdpFArmscyeInt with X from the front shoulder X plus 0.375 less the front chest width,
    ''' and Y taken directly from CfAtNeck.
    ''' </summary>
    Friend Sub CalcFrontUpperArmscyeInt(ByVal CfAtNeck As Double)

        Dim P2, P3 As Point2d
        Dim ScyeChestHt As Double

        ScyeChestHt = (udtMeas.Cf / 3) * 2     'Scye Depth
        P3.X = gdpFShldPt.X + 0.125
        P3.Y = gdpFShldPt.Y - 0.75
        P2.X = P3.X + 0.25 - udtSetting.FChestWidth
        P2.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - (ScyeChestHt)) / 2)
        P2.Y = P2.Y + udtSetting.FChestLevel - udtSetting.Armdrop

        gdpFArmscyeInt.X = P2.X
        gdpFArmscyeInt.Y = CfAtNeck

    End Sub

End Module
