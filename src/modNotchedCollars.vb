' Draws front necklines, lapels, front facings and collar pattern pieces for notched-lapel and
' revere styles, plus vest variants, by placing points with geometry helpers and adding lines and
' arcs to the active CAD layer. Neckline routines take their layer and color from the caller,
' while facing and collar routines set their own (129 facing, 116 upper collar, 117 under collar,
' 100 vest front). Points live in module fields and globals such as gdpRollLineTop, so one
' routine's results feed the next. LapelNecklineFacing calls NotchedUpperCollar, which calls
' NotchedUnderCollar unless BClosure is 4. SquareLapelNecklineFacing calls SquaredNotchedCollar,
' which reuses the FExtension it set.
Option Strict Off
Option Explicit On
Module modNotchedCollars
    Private FHip, BHip As Double ' front and back hip measurement
    ''' <summary>
    ''' Collar center-back points and the neck arc's middle point. The collar and neckline routines
    ''' overwrite them on each call rather than resetting them.
    ''' </summary>
    Private CbNeckPt, CbStylePt, dpMidNeck As modStructures.Point2d
    ''' <summary>
    ''' Roll allowance picked from CollarRollType. There is no Case Else, so a type outside the
    ''' handled range keeps the value from the previous call.
    ''' </summary>
    Private dRollAmount As Double
    ''' <summary>
    ''' Scratch points reused for reference lines, arc middle points and hem corners; whatever one
    ''' routine leaves in them is still there when the next routine starts.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Scratch length, reassigned before nearly every Locate or LinePt call; read it only right
    ''' after the assignment that precedes it.
    ''' </summary>
    Private LegLength As Double
    Private FNeckPt As modStructures.Point2d
    ''' <summary>
    ''' General construction points. TopNotch and NotchPt hold the lapel or notch corner, and some
    ''' routines read NotchPt as a previous routine left it.
    ''' </summary>
    Private P0, P1, P2, P4, P9, P10, TopNotch, NotchPt As modStructures.Point2d
    Private dAngle As Double
    ''' <summary>
    ''' Extensions come from GetExtensions, and the hem allowance is chosen by garment type. BustAdj
    ''' here is the module copy that LapelNecklineFacing reads and writes, separate from the
    ''' parameters of the same name elsewhere.
    ''' </summary>
    Private FExtension, BExtension, BustAdj, HemAllowance As Double
    ''' <summary>
    ''' dpRollBot is the bottom of the roll line at x = FExtension. LapelPt is the lapel tip, which
    ''' gets rotated into place by LapelAngle.
    ''' </summary>
    Private dpRollBot, LapelPt As modStructures.Point2d

    ''' <summary>
    ''' Draws the front neckline and notched lapel on the caller's layer. It finds the roll-line top
    ''' from the neck and shoulder points, builds the lapel tip from LapelWidth and LapelAngle,
    ''' marks the notch and draws the neck arc. It then draws the lapel edge chosen by LapelShape,
    ''' LapelStyle and UClosure. BustAdj shifts dpRollBot.Y by twice its value, and the roll-line
    ''' top left in gdpRollLineTop is read by later routines.
    ''' </summary>
    Friend Sub LapelNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim lCtr As Long
        Dim dWidth, dRadius As Double
        Dim mP, dpMidPt As modStructures.Point2d

        ' lCtr is handed to FindArcInt starting from 0.
        lCtr = 0
        ' Radius of the rounded lapel corner for LapelShape 2: P0 and P4 sit 2 from LapelPt and P1
        ' sits 1.75.
        dRadius = 2

        'square lapel style
        Select Case udtStyle.LapelStyle
            ' LapelStyle 3 hands the whole job to SquareLapelNeckline and returns, so none of the
            ' notched geometry below runs for it.
            Case 3
                SquareLapelNeckline(BustAdj, iLayerNum, LayerColor)
                Exit Sub
        End Select

        'set layer
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Fills the module fields FExtension and BExtension, which dpRollBot and the collar
        ' routines read.
        GetExtensions(FExtension, BExtension)

        dpRollBot.X = FExtension
        ' Worked example: udtMeas.Cf 17, FNeckDepth 3 and BustAdj 0.5 give dpRollBot.Y = 17 - 3 +
        ' 1 = 15.
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'front neck pt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        ' dWidth is half the collar width less 0.25, so CollarWidth 3 gives 1.25. Measuring the
        ' shoulder-to-neck length plus dWidth from the shoulder point through the neck point
        ' places dpMidPt dWidth beyond the neck point on the shoulder line.
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        dWidth = (udtSetting.CollarWidth / 2) - 0.25
        Call Locate(gdpFShldPt, FNeckPt, LegLength + dWidth, dpMidPt)

        'find roll line to Center front
        Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
        Call LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)

        ' Two points 0.25 apart, both at height udtMeas.Cf, give FindArcInt a horizontal reference
        ' line; the roll-line top is read back from gdpRollLineTop.
        dpP0.X = 0 : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf
        Call FindArcInt(dpRollBot, dpMidPt, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lCtr)
        ' Moves the roll-line top NotchDepth toward dpRollBot, writing the result into the same
        ' global.
        Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)

        ' A point level with the roll-line top at x = 0 lets the lapel width be measured past that
        ' line. If the top is 2.5 from x = 0 and LapelWidth is 3, LapelPt lands 5.5 from the top,
        ' which is 3 beyond x = 0.
        dpP1.X = 0 : dpP1.Y = gdpRollLineTop.Y
        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)

        ' P4 lies off the neck point at the shoulder length, turned by the negated gdRAngle.
        ' NotchPt is where the LapelPt–roll-top line meets the line from the neck point to P4.
        ' LapelPt is then swung about NotchPt by LapelAngle, keeping its distance from NotchPt.
        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)
        Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
        LegLength = LINELENGTH(NotchPt, LapelPt)
        Call LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)

        DrawMarkings(gdpRollLineTop, dpRollBot)
        CircleMarking(gdpRollLineTop)

        'notch width
        Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
        DrawTriangleMarking(NotchPt)

        ' For the Raglan style the neck arc starts from gdpRaglanFMidNeck instead, but the roll
        ' line above was already fixed from the standard neck point, so only the arc changes. The
        ' middle point's X moves by 0.2 - NotchDepth * 0.1; for example, NotchDepth 1 gives +0.1.
        Select Case udtStyle.StyleName
            Case "Raglan"
                FNeckPt.X = gdpRaglanFMidNeck.X
                FNeckPt.Y = gdpRaglanFMidNeck.Y
                Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
                Call LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)
                dpMidNeck.X = dpMidNeck.X + 0.2 - udtSetting.NotchDepth * 0.1
        End Select

        AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)

        ' LapelShape 2 with LapelStyle 2 draws a peaked lapel with a curved edge. Other styles
        ' under shape 2 round the lapel corner with radius dRadius. Any other shape draws straight
        ' lapel lines and one arc down to dpRollBot.
        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    Case 2
                        'apex
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(gdpRollLineTop, NotchPt)

                        'notch seams 
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If
                        ' The notch edge is split at mP, the midpoint of NotchPt–LapelPt. P1 and
                        ' P0 are found on the arc from LapelPt through dpP1 to dpRollBot at half
                        ' that length and at 0.25 beyond it, so a length of 3 puts them at 1.5 and
                        ' 1.75.
                        LegLength = LINELENGTH(NotchPt, LapelPt)
                        Call LocateMid(NotchPt, LapelPt, mP)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
                        AddLineBP(NotchPt, mP)
                        AddArcBP(mP, P1, P0)
                        ' The middle point is recomputed from P0 because the remaining arc starts
                        ' at P0 rather than at the lapel tip.
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = P0.X + 0.03
                            dpP1.Y = P0.Y - 0.5
                        End If
                        AddArcBP(P0, dpP1, dpRollBot)
                    Case Else
                        'roll points for arc neckline
                        Call Locate(LapelPt, gdpRollLineTop, dRadius, P0)
                        Call Locate(LapelPt, gdpRollLineTop, dRadius - 0.25, P1)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If

                        Call Locate(LapelPt, dpRollBot, dRadius, P4)
                        AddArcBP(P0, P1, P4)

                        AddLineBP(gdpRollLineTop, P0)
                        AddLineBP(P4, dpRollBot)
                End Select
            Case Else
                Select Case udtStyle.LapelStyle
                    Case 2
                        ' Straight peaked lapel: the tip is raised PeakDepth above NotchPt, then
                        ' the notch line and the peak edge are drawn as two straight lines.
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(gdpRollLineTop, NotchPt)
                        AddLineBP(LapelPt, NotchPt)
                    Case Else
                        AddLineBP(LapelPt, gdpRollLineTop)
                End Select
                ' Both closure cases end the lapel with one arc from LapelPt to dpRollBot; only
                ' the middle point differs.
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Draws the front facing on layer 129. It repeats the roll-line and lapel construction of
    ''' LapelNeckline, then draws the facing's inner edge, center line and hem by HemShape. Seams
    ''' follow, then the upper collar and the back facings. It works on the module BustAdj instead
    ''' of taking one as a parameter.
    ''' </summary>
    Friend Sub LapelNecklineFacing()
        Dim lCtr As Long
        Dim dWidth, dLength, dRadius As Double
        Dim mP, dpMidPt As modStructures.Point2d

        lCtr = 0
        dRadius = 2
        'set layer and color
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        'square lapel style
        Select Case udtStyle.LapelStyle
            ' LapelStyle 3 goes to SquareLapelNecklineFacing, which also draws the back facings
            ' and the squared collar itself.
            Case 3
                SquareLapelNecklineFacing()
                Exit Sub
        End Select

        ' No front darts means no bust adjustment. With darts, BustCupAdjustment fills the module
        ' BustAdj only for BodyType 0; otherwise the field keeps its earlier value.
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(BustAdj)
        End If

        ' dLength is the hem's Y position. Garment types 2, 4 and 7 use -FinLength, while types 5
        ' and 3 choose by ULength. dLength is a local, so an unmatched case leaves it at 0;
        ' HemAllowance keeps its earlier module value when no garment type matches.
        Select Case giGarmentType
            Case 2, 4, 7
                dLength = 0 - udtSetting.FinLength
                ' giComponentFlag 2 makes the hem allowance equal to the seam allowance instead of
                ' HemWidth.
                If giComponentFlag = 2 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
            ' For type 5, ULength 1 or 2 drops the hem by Blousing, 3 raises it by RaiseWaist, and
            ' anything else drops it by half of HipDepth, so HipDepth 8 gives dLength -4.
            Case 5
                HemAllowance = udtSetting.HemWidth
                Select Case udtStyle.ULength
                    Case 1, 2
                        dLength = 0 - udtSetting.Blousing
                    Case 3
                        dLength = udtSetting.RaiseWaist
                    Case Else
                        dLength = 0 - (udtSetting.HipDepth / 2)
                End Select
            ' Type 3 has no Case Else for ULength, unlike type 5, so other values leave dLength at
            ' 0.
            Case 3
                Select Case udtStyle.ULength
                    Case 3 : dLength = udtSetting.RaiseWaist
                    Case 1, 2 : dLength = 0 - udtSetting.Blousing
                    Case 4 : dLength = 0 - udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth
        End Select

        'extensions
        Call GetExtensions(FExtension, BExtension)
        ' GetHip fills FHip and BHip; FHip sets how far the bowed-hem facing reaches across.
        Call GetHip(FHip, BHip)

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'front neck pt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        dWidth = (udtSetting.CollarWidth / 2) - 0.25
        Call Locate(gdpFShldPt, FNeckPt, LegLength + dWidth, dpMidPt)

        'find roll line to Center front
        Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
        Call LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)

        dpP0.X = 0 : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf
        Call FindArcInt(dpRollBot, dpMidPt, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lCtr)
        Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)
        ' Here the neck arc is drawn straight after the roll-line top is adjusted, without the
        ' Raglan substitution that LapelNeckline makes.
        AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)

        dpP1.X = 0 : dpP1.Y = gdpRollLineTop.Y
        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)

        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)
        Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
        LegLength = LINELENGTH(NotchPt, LapelPt)
        Call LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)

        DrawMarkings(gdpRollLineTop, dpRollBot)
        CircleMarking(gdpRollLineTop)

        'notch width
        Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
        DrawTriangleMarking(NotchPt)

        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    Case 2
                        'apex
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(gdpRollLineTop, NotchPt)

                        'notch seams 
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If
                        LegLength = LINELENGTH(NotchPt, LapelPt)
                        Call LocateMid(NotchPt, LapelPt, mP)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
                        AddLineBP(NotchPt, mP)
                        AddArcBP(mP, P1, P0)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = P0.X + 0.03
                            dpP1.Y = P0.Y - 0.5
                        End If
                        AddArcBP(P0, dpP1, dpRollBot)
                    Case Else
                        'roll points for arc neckline
                        Call Locate(LapelPt, gdpRollLineTop, dRadius, P0)
                        Call Locate(LapelPt, gdpRollLineTop, dRadius - 0.25, P1)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If

                        Call Locate(LapelPt, dpRollBot, dRadius, P4)
                        AddArcBP(P0, P1, P4)

                        AddLineBP(gdpRollLineTop, P0)
                        AddLineBP(P4, dpRollBot)
                End Select
            Case Else
                Select Case udtStyle.LapelStyle
                    Case 2
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(gdpRollLineTop, NotchPt)
                        AddLineBP(LapelPt, NotchPt)
                    Case Else
                        AddLineBP(LapelPt, gdpRollLineTop)
                End Select
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If
        End Select
        'CF
        Call Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = 0 - udtSetting.FacingWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP1, P0)

        ' HemShape 6 draws a bowed hem. The center and extension lines stop 3 above dLength, and
        ' an arc runs from (FExtension, dLength + 3) through (-2.75, dLength) to (-3, dLength).
        ' With dLength -20 those lines stop at -17.
        Select Case udtStyle.HemShape
            Case 6
                dpP0.X = 0 : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 : dpP1.Y = dLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.X = FExtension : dpP1.Y = dLength + 3
                AddLineBP(dpRollBot, dpP1)

                dpP0.X = FExtension : dpP0.Y = dLength + 3
                dpP1.X = -2.75 : dpP1.Y = dLength
                dpP2.X = -3 : dpP2.Y = dLength
                AddArcBP(dpP0, dpP1, dpP2)

                'create facing
                dpP0.X = -3 : dpP0.Y = dLength
                dpP1.X = 0 - FHip : dpP1.Y = dLength
                AddLineBP(dpP0, dpP1)

                ' The facing's lower part is a box from x = -FacingWidth to -FHip between dLength
                ' and dLength + 3, while its edge at -FacingWidth runs up to the neck-depth line.
                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = dLength + 3
                dpP1.X = 0 - FHip : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - FHip : dpP0.Y = dLength
                dpP1.X = 0 - FHip : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)
            ' Square hem: the center line and the extension line both run down to dLength.
            Case Else
                dpP0.X = 0 : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 : dpP1.Y = dLength
                DrawCF(dpP0, dpP1)

                dpP1.X = FExtension : dpP1.Y = dLength
                AddLineBP(dpRollBot, dpP1)

                ' With a seam allowance, the hem seam box spans x from FExtension + SeamAll to
                ' -FacingWidth - SeamAll and Y from dLength down to dLength - HemAllowance.
                ' FExtension 1, SeamAll 0.625, FacingWidth 3, dLength -20 and HemAllowance 1.5
                ' give x 1.625 to -3.625 and Y -20 to -21.5.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = FExtension : dpP1.Y = dLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength - HemAllowance
                    dpP1.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    'create facing
                    dpP0.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                ' The hem line itself runs from the extension to the facing edge at dLength and is
                ' drawn with DrawHemlineSeam.
                dpP0.X = FExtension : dpP0.Y = dLength
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = dLength
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = dLength
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)

        End Select

        ' The label goes 0.5 inside the facing edge at height CollarWidth.
        dpP0.X = 0 - udtSetting.FacingWidth + 0.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = "Notched Collar Facing" : DrawText(dpP0, 129)
        ' Seams are added only for a positive SeamAll, after every facing line is on layer 129.
        If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)

        ' NotchedUpperCollar receives the module BustAdj and switches to layer 116.
        ' BackNecklineFacings runs after it, so it also comes after any under collar drawn inside.
        NotchedUpperCollar(BustAdj)
        BackNecklineFacings()

    End Sub
    ''' <summary>
    ''' Draws the upper collar on layer 116 and then, unless BClosure is 4, the under collar. It
    ''' rebuilds the roll line the way the lapel routines do and extends it by gdBNeckLength to
    ''' reach the collar's back. It then squares off the center back by CollarWidth, shapes the
    ''' notch by NotchShape, and aligns, labels and offsets the piece. dAngle here is a local
    ''' holding the notch angle, and dRadius holds the lapel angle in radians.
    ''' </summary>
    Friend Sub NotchedUpperCollar(ByVal BustAdj As Double)
        Dim lCtr As Long
        Dim dWidth, dRadius, dAngle As Double
        Dim P3 As modStructures.Point2d

        lCtr = 0
        'set layer
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'extensions
        GetExtensions(FExtension, BExtension)

        'roll amount
        Select Case udtStyle.CollarRollType
            Case 1 : dRollAmount = 0.5
            Case 2 : dRollAmount = 1
            Case 3 : dRollAmount = 1.5
            Case 4 : dRollAmount = 2
        End Select

        ' Without front darts the bust adjustment is dropped, which changes only this call's copy
        ' of BustAdj.
        If udtStyle.FDarts = 0 Then BustAdj = 0
        dAngle = DEG2RAD(udtSetting.NotchAngle)
        dRadius = DEG2RAD(udtSetting.LapelAngle)   'lapel angle

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'front neck pt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        dWidth = (udtSetting.CollarWidth / 2) - 0.25
        ' P0 plays the role dpMidPt has in the neckline routines: it lies dWidth beyond the neck
        ' point along the shoulder line.
        Call Locate(gdpFShldPt, FNeckPt, LegLength + dWidth, P0)


        ' P1 continues the line from dpRollBot through P0 by gdBNeckLength. If dpRollBot to P0 is
        ' 10 and gdBNeckLength is 3.5, P1 is 13.5 from dpRollBot, 3.5 past P0.
        LegLength = LINELENGTH(dpRollBot, P0)
        Call Locate(dpRollBot, P0, LegLength + gdBNeckLength, P1)
        'find roll line to Center front
        'same exact code in all collar types
        dpP0.X = 0 : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf
        ' FindArcInt takes P0 as its second point here, and the result is stepped NotchDepth
        ' toward dpRollBot just as in the neckline routines.
        Call FindArcInt(dpRollBot, P0, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lCtr)
        Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)


        'end of UC center back
        Call Locate(P1, P0, dWidth + dRollAmount, P2)
        Call LinePt(P1, P2, dWidth + dRollAmount, 0 - gdRAngle, P2)

        'collar style pt
        Call Locate(FNeckPt, gdpFShldPt, 0.5, P4)
        Call Locate(P4, P2, gdBNeckLength, CbStylePt)
        'add stylepoint and square line extension
        AddLineBP(P4, CbStylePt)

        ' collar height
        Call Locate(CbStylePt, P4, udtSetting.CollarWidth, CbNeckPt)
        Call LinePt(CbStylePt, CbNeckPt, udtSetting.CollarWidth, gdRAngle, CbNeckPt)
        'add collar neck point and collar center back line
        'mirror CB by layer
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            DrawCB(CbStylePt, CbNeckPt)
            Call Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            Call LinePt(CbNeckPt, dpP0, BExtension, 0 - gdRAngle, dpP0)
            Call Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            Call LinePt(CbStylePt, dpP1, BExtension, gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            ' Last is called right after the line is added so that glEHandle0 refers to that line
            ' when its XData is set; any entity added in between would take the tag instead.
            gActiveCAD.Last(glEHandle0)
            SetNumCopiesXData(glEHandle0, 3)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        ElseIf udtStyle.BClosure = 1 Or udtStyle.BClosure = 2 Then
            AddLineBP(CbStylePt, CbNeckPt)
            gActiveCAD.Last(glEHandle0)
            SetNumCopiesXData(glEHandle0, 3)
        Else
            DrawCB(CbStylePt, CbNeckPt)
            gActiveCAD.Last(glEHandle0)
            SetMirrorLineXData(glEHandle0)
            'CB seam locate MX, adds seam pts also
            TinyCircleMarking(dpP0)
            gActiveCAD.Last(glEHandle0)
            SetNumCopiesXData(glEHandle0, 1)
            ' With a seam allowance the center back is extended SeamAll past each end: the
            ' negative distance places dpP0 beyond CbNeckPt and dpP1 beyond CbStylePt.
            If udtSetting.SeamAll > 0 Then
                Call Locate(CbNeckPt, CbStylePt, 0 - udtSetting.SeamAll, dpP0)
                Call Locate(CbStylePt, CbNeckPt, 0 - udtSetting.SeamAll, dpP1)
                DrawCB(CbNeckPt, dpP0)
                DrawCB(CbStylePt, dpP1)
            End If
        End If
        'set collar height pt for cb match the lapel width
        Call Locate(CbStylePt, CbNeckPt, dWidth, P0)
        ' dpMidNeck is 0.25 past P1 on the side away from CbStylePt, giving the arc from P1 to the
        ' roll-line top its middle point.
        Call Locate(P1, CbStylePt, -0.25, dpMidNeck)

        'arc to collar center back top
        AddArcBP(P1, dpMidNeck, gdpRollLineTop)
        ' P3 is gdBNeckLength from CbNeckPt toward CbStylePt, turned by gdRAngle about CbNeckPt;
        ' the outer collar edge is built from it.
        Call Locate(CbNeckPt, CbStylePt, gdBNeckLength, P3)
        Call LinePt(CbNeckPt, P3, gdBNeckLength, gdRAngle, P3)

        'collar roll line to notch height
        dpP1.X = 0 : dpP1.Y = gdpRollLineTop.Y
        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)
        'set lapel angle end point
        dRadius = DEG2RAD(udtSetting.LapelAngle)
        'front shoulder line extension to the lapel angle line
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)
        'find intersection of lapel line and lapel angle line
        Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
        'trim top lapel angle line
        LegLength = LINELENGTH(NotchPt, LapelPt)
        Call LinePt(NotchPt, LapelPt, LegLength, dRadius, LapelPt)
        'notch width
        Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
        AddLineBP(gdpRollLineTop, NotchPt)

        'sidepoints
        FilledRectangleMarking(CbStylePt)
        DrawMarkings(gdpRollLineTop, P1)
        DrawMarkings(P1, dpMidNeck)
        CircleMarking(gdpRollLineTop)

        'notchpt
        Select Case udtStyle.NotchShape
            Case 2
                'notch pt
                TopNotch.X = NotchPt.X + udtSetting.NotchPoint : TopNotch.Y = NotchPt.Y
                If dAngle > 0 Then Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dAngle, TopNotch)
                ' Shape 2 draws only the half of the notch edge nearest NotchPt, leaving the rest
                ' for the rounded tip drawn below.
                Call Locate(TopNotch, NotchPt, udtSetting.NotchPoint / 2, P1)
                AddLineBP(P1, NotchPt)
                DrawTriangleMarking(NotchPt)
                ' Outer edge: P0 sits a third of gdBNeckLength from P3 toward CbNeckPt, and P1
                ' sits 0.25 closer to P3. P2 is a third of the way from P3 to TopNotch. With
                ' gdBNeckLength 3.6, P0 is 1.2 from P3 and P1 is 0.95.
                Call Locate(P3, CbNeckPt, gdBNeckLength / 3, P0)
                Call Locate(P3, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)
                LegLength = LINELENGTH(P3, TopNotch)
                LegLength = LegLength / 3
                Call Locate(P3, TopNotch, LegLength, P2)
                AddArcBP(P0, P1, P2)
                AddLineBP(CbNeckPt, P0)
                ' Rounded tip: P4 is halfway from TopNotch to P2, and P9 is 0.25 nearer TopNotch
                ' than P4. P1 is reused for the point halfway along the notch edge, and the arc
                ' P4–P9–P1 replaces the sharp corner at TopNotch. For a length of 4, P4 is 2 and
                ' P9 is 1.75 from TopNotch.
                LegLength = LINELENGTH(TopNotch, P2)
                Call Locate(TopNotch, P2, LegLength / 2, P4)
                Call Locate(P2, TopNotch, (LegLength / 2) + 0.25, P9)
                AddLineBP(P2, P4)
                Call Locate(TopNotch, NotchPt, udtSetting.NotchPoint / 2, P1)
                AddArcBP(P4, P9, P1)

            Case Else
                'notch pt
                TopNotch.X = NotchPt.X + udtSetting.NotchPoint : TopNotch.Y = NotchPt.Y
                ' Case Else builds the same outer edge, but the notch edge and the run from P2 to
                ' TopNotch are straight lines meeting at a sharp tip.
                If dAngle > 0 Then Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dAngle, TopNotch)
                AddLineBP(TopNotch, NotchPt)
                DrawTriangleMarking(NotchPt)
                Call Locate(P3, CbNeckPt, gdBNeckLength / 3, P0)
                Call Locate(P3, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)
                LegLength = LINELENGTH(P3, TopNotch)
                LegLength = LegLength / 3
                Call Locate(P3, TopNotch, LegLength, P2)
                AddArcBP(P0, P1, P2)
                AddLineBP(CbNeckPt, P0)
                AddLineBP(P2, TopNotch)
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        'allign center back
        dpP0.X = CbStylePt.X : dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth
        AlignPieces(116, CbStylePt, CbNeckPt, CbStylePt, dpP0)

        'text
        dpP0.X = CbNeckPt.X + 3 : dpP0.Y = CbNeckPt.Y + (udtSetting.CollarWidth / 2)
        gsPieceName = "Notched Upper Collar" : DrawText(dpP0, 116)
        ' The place-on-fold note sits 0.25 inside the center back at mid collar height.
        dpP0.X = CbStylePt.X + 0.25 : dpP0.Y = CbStylePt.Y + (udtSetting.CollarWidth / 2) : DrawPlaceOnFoldText(dpP0)

        ' Offset passed to SeparatePieces for layer 116; CollarWidth 3 gives (-9, 1).
        dpP0.X = 0 - (udtSetting.CollarWidth * 3) : dpP0.Y = 1
        SeparatePieces(116, dpP0)

        ' BClosure 4 skips the under collar entirely.
        If udtStyle.BClosure <> 4 Then NotchedUnderCollar(BustAdj)

    End Sub

    ''' <summary>
    ''' Draws the under collar on layer 117 using the construction of NotchedUpperCollar. It differs
    ''' in which line carries the copy count, in how the center back is tagged, in the added bias
    ''' grainline, in its label and in its separation offset. It reads the module FExtension and
    ''' dRollAmount and overwrites shared points such as CbStylePt, CbNeckPt and gdpRollLineTop.
    ''' </summary>
    Friend Sub NotchedUnderCollar(ByVal BustAdj As Double)
        Dim lCtr As Long
        Dim dWidth, dRadius, dAngle As Double
        Dim P3 As modStructures.Point2d

        lCtr = 0
        'set layer
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colUCollar)

        'extensions
        GetExtensions(FExtension, BExtension)

        'roll amount
        Select Case udtStyle.CollarRollType
            Case 1 : dRollAmount = 0.5
            Case 2 : dRollAmount = 1
            Case 3 : dRollAmount = 1.5
            Case 4 : dRollAmount = 2
        End Select

        'if no darts
        If udtStyle.FDarts = 0 Then BustAdj = 0
        dAngle = DEG2RAD(udtSetting.NotchAngle)
        dRadius = DEG2RAD(udtSetting.LapelAngle)   'lapel angle

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'front neck pt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        dWidth = (udtSetting.CollarWidth / 2) - 0.25
        Call Locate(gdpFShldPt, FNeckPt, LegLength + dWidth, P0)


        LegLength = LINELENGTH(dpRollBot, P0)
        Call Locate(dpRollBot, P0, LegLength + gdBNeckLength, P1)
        'find roll line to Center front
        'same exact code in all collar types
        dpP0.X = 0 : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf
        Call FindArcInt(dpRollBot, P0, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lCtr)
        Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)


        'end of UC center back
        Call Locate(P1, P0, dWidth + dRollAmount, P2)
        Call LinePt(P1, P2, dWidth + dRollAmount, 0 - gdRAngle, P2)

        'collar style pt
        Call Locate(FNeckPt, gdpFShldPt, 0.5, P4)
        Call Locate(P4, P2, gdBNeckLength, CbStylePt)
        'add stylepoint and square line extension
        AddLineBP(P4, CbStylePt)
        ' Here the style line P4–CbStylePt carries copy count 3 instead of the center-back line.
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        ' collar height
        Call Locate(CbStylePt, P4, udtSetting.CollarWidth, CbNeckPt)
        Call LinePt(CbStylePt, CbNeckPt, udtSetting.CollarWidth, gdRAngle, CbNeckPt)
        'add collar neck point and collar center back line
        'mirror CB by layer
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            AddLineBP(CbStylePt, CbNeckPt)
            Call Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            Call LinePt(CbNeckPt, dpP0, BExtension, 0 - gdRAngle, dpP0)
            Call Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            Call LinePt(CbStylePt, dpP1, BExtension, gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        ElseIf udtStyle.BClosure = 1 Or udtStyle.BClosure = 2 Then
            AddLineBP(CbStylePt, CbNeckPt)
        Else
            AddLineBP(CbStylePt, CbNeckPt)   'mirror by layer in NAA file
        End If
        'set collar height pt for cb match the lapel width
        Call Locate(CbStylePt, CbNeckPt, dWidth, P0)
        Call Locate(P1, CbStylePt, -0.25, dpMidNeck)

        'arc to collar center back top
        AddArcBP(P1, dpMidNeck, gdpRollLineTop)
        Call Locate(CbNeckPt, CbStylePt, gdBNeckLength, P3)
        Call LinePt(CbNeckPt, P3, gdBNeckLength, gdRAngle, P3)

        'collar roll line to notch height
        dpP1.X = 0 : dpP1.Y = gdpRollLineTop.Y
        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)
        'set lapel angle end point
        dRadius = DEG2RAD(udtSetting.LapelAngle)
        'front shoulder line extension to the lapel angle line
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)
        'find intersection of lapel line and lapel angle line
        Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
        'trim top lapel angle line
        LegLength = LINELENGTH(NotchPt, LapelPt)
        Call LinePt(NotchPt, LapelPt, LegLength, dRadius, LapelPt)
        'notch width
        Call Locate(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
        AddLineBP(gdpRollLineTop, NotchPt)

        'sidepoints
        FilledRectangleMarking(CbStylePt)
        DrawMarkings(gdpRollLineTop, P1)
        DrawMarkings(P1, dpMidNeck)
        CircleMarking(gdpRollLineTop)

        ' Bias grainline: P0 and P9 start 0.25 in from each end of P1–dpMidNeck and are offset by
        ' gdRAngle in opposite directions. Each is then pulled 1 toward the other before the
        ' grainline is drawn at the negated gd45Angle.
        Call Locate(P1, dpMidNeck, 0.25, P0)
        Call Locate(dpMidNeck, P1, 0.25, P9)

        'bias grainline
        LinePt(P1, P0, 0.25, gdRAngle, P0)
        LinePt(dpMidNeck, P9, 0.25, 0 - gdRAngle, P9)
        Call Locate(P0, P9, 1, P0)
        Call Locate(P9, P0, 1, P9)
        DrawBiasGrainline(P0, P9, 0 - gd45Angle)

        'notchpt
        Select Case udtStyle.NotchShape
            Case 2
                'notch pt
                TopNotch.X = NotchPt.X + udtSetting.NotchPoint : TopNotch.Y = NotchPt.Y
                If dAngle > 0 Then Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dAngle, TopNotch)
                Call Locate(TopNotch, NotchPt, udtSetting.NotchPoint / 2, P1)
                AddLineBP(P1, NotchPt)
                DrawTriangleMarking(NotchPt)
                Call Locate(P3, CbNeckPt, gdBNeckLength / 3, P0)
                Call Locate(P3, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)
                LegLength = LINELENGTH(P3, TopNotch)
                LegLength = LegLength / 3
                Call Locate(P3, TopNotch, LegLength, P2)
                AddArcBP(P0, P1, P2)
                AddLineBP(CbNeckPt, P0)
                LegLength = LINELENGTH(TopNotch, P2)
                Call Locate(TopNotch, P2, LegLength / 2, P4)
                Call Locate(P2, TopNotch, (LegLength / 2) + 0.25, P9)
                AddLineBP(P2, P4)
                Call Locate(TopNotch, NotchPt, udtSetting.NotchPoint / 2, P1)
                AddArcBP(P4, P9, P1)

            Case Else
                'notch pt
                TopNotch.X = NotchPt.X + udtSetting.NotchPoint : TopNotch.Y = NotchPt.Y
                If dAngle > 0 Then Call LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dAngle, TopNotch)
                AddLineBP(TopNotch, NotchPt)
                DrawTriangleMarking(NotchPt)
                Call Locate(P3, CbNeckPt, gdBNeckLength / 3, P0)
                Call Locate(P3, CbNeckPt, (gdBNeckLength / 3) - 0.25, P1)
                LegLength = LINELENGTH(P3, TopNotch)
                LegLength = LegLength / 3
                Call Locate(P3, TopNotch, LegLength, P2)
                AddArcBP(P0, P1, P2)
                AddLineBP(CbNeckPt, P0)
                AddLineBP(P2, TopNotch)
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(117, colUCollar, True)

        'allign center back
        dpP0.X = CbStylePt.X : dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth
        AlignPieces(117, CbStylePt, CbNeckPt, CbStylePt, dpP0)

        'text
        dpP0.X = CbNeckPt.X + 3 : dpP0.Y = CbNeckPt.Y + (udtSetting.CollarWidth / 2)
        gsPieceName = "Notched Under Collar" : DrawText(dpP0, 117)
        dpP0.X = CbStylePt.X + 0.25 : dpP0.Y = CbStylePt.Y + (udtSetting.CollarWidth / 2) : DrawCBText(dpP0)

        ' Offset for layer 117. CollarWidth 3 gives (7, 1), on the opposite side in X from the
        ' upper collar's (-9, 1).
        dpP0.X = udtSetting.CollarWidth + 4 : dpP0.Y = 1
        SeparatePieces(117, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a square lapel neckline on the caller's layer without the arc-based roll line. P2 is
    ''' where the line from the origin to P1 meets the horizontal at udtMeas.Cf - NotchDepth; P1
    ''' lies 1 past the neck point on the shoulder line. TopNotch lies LapelWidth beyond x = 0 on
    ''' that level, and NotchPt is where TopNotch–P2 meets the line turned off the neck point.
    ''' gdpRollLineTop is set near the end.
    ''' </summary>
    Friend Sub SquareLapelNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'set layer
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'front neck pt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y


        ' The Raglan neck point is swapped in before any construction here, so P1, the neck line
        ' and the notch all use it.
        Select Case udtStyle.StyleName
            Case "Raglan"
                FNeckPt.X = gdpRaglanFMidNeck.X
                FNeckPt.Y = gdpRaglanFMidNeck.Y
        End Select


        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call Locate(gdpFShldPt, FNeckPt, LegLength + 1, P1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        dpP2.X = -2 : dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
        Call FindInt(P1, dpP0, dpP1, dpP2, P2)

        dpP1.X = 0 : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        LegLength = LINELENGTH(P2, dpP1)
        Call Locate(P2, dpP1, LegLength + udtSetting.LapelWidth, TopNotch)

        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)
        Call FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)
        AddLineBP(FNeckPt, NotchPt)
        LegLength = LINELENGTH(NotchPt, TopNotch)
        Call LinePt(NotchPt, TopNotch, LegLength, dAngle, TopNotch)

        'radius line
        If (udtStyle.LapelShape = 0) Then udtStyle.LapelShape = 1
        Select Case udtStyle.LapelShape
            Case 2
                'roll points for arc neckline
                Call Locate(TopNotch, NotchPt, 0.5, P0)
                Call Locate(TopNotch, NotchPt, 0.25, P1)
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                Else
                    dpP1.X = TopNotch.X + 0.03
                    dpP1.Y = TopNotch.Y - 0.5
                End If
                LocatePtArc(TopNotch, dpP1, dpRollBot, 0.5, P4)
                AddArcBP(P0, P1, P4)
                AddLineBP(NotchPt, P0)
                AddLineBP(P4, dpRollBot)

                'notchpt
                LegLength = LINELENGTH(NotchPt, TopNotch)
                ' P10 marks the notch width, measured from NotchPt along the lapel edge.
                Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)
            Case Else
                AddLineBP(TopNotch, NotchPt)
                'roll points for arc neckline
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(TopNotch, dpP1, dpRollBot)
                Else
                    dpP1.X = TopNotch.X + 0.03
                    dpP1.Y = TopNotch.Y - 0.5
                    AddArcBP(TopNotch, dpP1, dpRollBot)
                End If

                'notchpt
                LegLength = LINELENGTH(NotchPt, TopNotch)
                Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)
        End Select



        'sidepoints
        Call Locate(NotchPt, TopNotch, 1, gdpRollLineTop)
        DrawMarkings(gdpRollLineTop, dpRollBot)
        CircleMarking(NotchPt)

    End Sub


    ''' <summary>
    ''' Draws the one-piece squared notched collar on layer 116. It reads FExtension and
    ''' gdpRollLineTop as SquareLapelNecklineFacing leaves them before calling it. It rebuilds
    ''' NotchPt and TopNotch the way the square lapel does but offsets by NotchWidth, then tilts the
    ''' neck line by an angle from dRollAmount. It squares off a mirrored center back of CollarWidth
    ''' and shapes the notch by NotchShape.
    ''' </summary>
    Friend Sub SquaredNotchedCollar(ByVal BustAdj As Double)

        'set layer
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)


        'roll amount
        Select Case udtStyle.CollarRollType
            Case 1 : dRollAmount = 1
            Case 2 : dRollAmount = 2
            Case 3 : dRollAmount = 3
            Case 4 : dRollAmount = 4
        End Select

        If udtStyle.FDarts = 0 Then BustAdj = 0


        Dim dWidth As Double
        Dim dNAngle, dLAngle As Double
        Dim PMID, P3 As modStructures.Point2d

        dNAngle = DEG2RAD(udtSetting.NotchAngle)
        dLAngle = DEG2RAD(udtSetting.LapelAngle)

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        'find PMID, shoulder line to adjusted gdpFNeckPt
        dWidth = (udtSetting.CollarWidth / 2) - 0.25
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call Locate(gdpFShldPt, FNeckPt, LegLength + dWidth, PMID)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        dpP2.X = -2 : dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
        Call FindInt(PMID, dpP0, dpP1, dpP2, P2)

        dpP1.X = 0 : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        LegLength = LINELENGTH(P2, dpP1)
        ' TopNotch is placed NotchWidth past x = 0, where the square lapel uses LapelWidth.
        Call Locate(P2, dpP1, LegLength + udtSetting.NotchWidth, TopNotch)

        '**lapel angle**
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)

        'center fronts adjusted to Notch Hgt
        Call FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)
        AddLineBP(FNeckPt, NotchPt)
        LegLength = LINELENGTH(NotchPt, TopNotch)
        Call LinePt(NotchPt, TopNotch, LegLength, dLAngle, TopNotch)


        'sidepoints
        CircleMarking(NotchPt)

        'neckpoint
        LegLength = LINELENGTH(FNeckPt, NotchPt)
        ' P0 extends the NotchPt-to-FNeckPt line beyond the neck point by gdBNeckLength + 0.125.
        ' With NotchPt–FNeckPt 4 and gdBNeckLength 3.5, it lies 7.625 from NotchPt.
        Call Locate(NotchPt, FNeckPt, LegLength + gdBNeckLength + 0.125, P0)

        LegLength = gdBNeckLength + 0.125
        ' dAngle is what INCHtoRAD returns for NotchPt, P0 and dRollAmount. P0 is then placed
        ' gdBNeckLength + 0.125 from NotchPt at that angle, and CbNeckPt lies gdBNeckLength from
        ' the neck point toward it.
        dAngle = INCHtoRAD(NotchPt, P0, dRollAmount)
        Call LinePt(NotchPt, P0, LegLength, dAngle, P0)
        Call Locate(FNeckPt, P0, gdBNeckLength, CbNeckPt)
        'square line on new angle and add collar style pt
        AddLineBP(FNeckPt, CbNeckPt)
        FilledRectangleMarking(FNeckPt)
        ' CbStylePt is first put CollarWidth + 0.5 from CbNeckPt at gdRAngle to the neck line,
        ' then pulled back along that direction to exactly CollarWidth from CbNeckPt.
        LegLength = udtSetting.CollarWidth + 0.5
        Call LinePt(CbNeckPt, FNeckPt, LegLength, gdRAngle, CbStylePt)
        Call Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        ' back collars is first line of upper collar = center back line
        DrawCB(CbStylePt, CbNeckPt)
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        'locate seam adjustments "other"
        If udtSetting.SeamAll > 0 Then
            Call Locate(CbStylePt, CbNeckPt, 0 - udtSetting.SeamAll, P0)
            Call Locate(CbNeckPt, CbStylePt, 0 - udtSetting.SeamAll, P1)
            DrawCB(CbStylePt, P0)
            DrawCB(CbNeckPt, P1)
        End If
        ' dWidth is recomputed with the same formula, so P3 sits that far from CbNeckPt along the
        ' center back; CollarWidth 3 puts it 1.25 away.
        dWidth = (udtSetting.CollarWidth / 2) - 0.25
        'offset collar style line using half the collar width
        Call Locate(CbNeckPt, CbStylePt, dWidth, P3)

        'upper lines
        DrawMarkings(gdpRollLineTop, PMID)
        DrawMarkings(PMID, P3)

        'ending corner
        LegLength = gdBNeckLength
        Call LinePt(CbStylePt, CbNeckPt, LegLength, gdRAngle, P9)
        Call Locate(CbStylePt, P9, gdBNeckLength, P9)
        AddLineBP(CbStylePt, P9)

        ' A NotchShape of 0 is written back into udtStyle as 1.
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1
        Select Case udtStyle.NotchShape
            Case 1
                'locate notch width
                Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                'lines from center below collar to TopNotch
                AddLineBP(NotchPt, P10)
                'notch pt
                P0.X = P10.X + udtSetting.NotchPoint : P0.Y = P10.Y
                If dNAngle > 0 Then Call LinePt(P10, P0, udtSetting.NotchPoint, dNAngle, P0)
                AddLineBP(P10, P0)
                'triangle mark
                DrawTriangleMarking(P10)
                AddLineBP(P9, P0)
            Case 2

                LegLength = LINELENGTH(NotchPt, TopNotch)
                Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                AddLineBP(NotchPt, P10)
                'notch pt
                P0.X = P10.X + udtSetting.NotchPoint : P0.Y = P10.Y
                If dNAngle > 0 Then Call LinePt(P10, P0, udtSetting.NotchPoint, dNAngle, P0)
                ' Pointed shape: P1 and the new P0 lie NotchPoint - 0.25 and NotchPoint from the
                ' first tip toward P9. The arc P10–P1–P0 replaces the straight notch edge, and
                ' P9–P0 then closes the outline.
                Call Locate(P0, P9, udtSetting.NotchPoint - 0.25, P1)
                Call Locate(P0, P9, udtSetting.NotchPoint, P0)
                'pointed line
                AddArcBP(P10, P1, P0)
                DrawTriangleMarking(P10)
                AddLineBP(P9, P0)
        End Select

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        'allign center back
        dpP0.X = CbNeckPt.X : dpP0.Y = CbNeckPt.Y + udtSetting.CollarWidth
        AlignPieces(116, CbNeckPt, CbStylePt, CbNeckPt, dpP0)

        dpP0.X = CbStylePt.X + 1 : dpP0.Y = CbStylePt.Y - 0.25
        gsPieceName = "Notched Collar" : DrawText(dpP0, 116)
        'add text
        dpP0.X = CbNeckPt.X + 0.25 : dpP0.Y = CbNeckPt.Y + (udtSetting.CollarWidth / 2)
        DrawPlaceOnFoldText(dpP0)

        dpP0.X = 4 : dpP0.Y = 3
        SeparatePieces(116, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the square-lapel facing on layer 129, following the hem and seam handling of
    ''' LapelNecklineFacing with the square-lapel construction. Its dBustAdj is a local that starts
    ''' at 0 on each call. It leaves gdpRollLineTop 1 along NotchPt–TopNotch, draws the back
    ''' facings, then calls SquaredNotchedCollar with the same bust adjustment.
    ''' </summary>
    Friend Sub SquareLapelNecklineFacing()
        Dim dLength, dBustAdj As Double
        Dim dFacingTop As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        If udtStyle.FDarts = 0 Then
            dBustAdj = 0
        Else
            ' BustCupAdjustment fills the local only for darted BodyType 0; every other case keeps
            ' 0.
            If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(dBustAdj)
        End If

        ' Unlike LapelNecklineFacing, garment types 2, 4 and 7 use HemWidth here, with no
        ' giComponentFlag check.
        Select Case giGarmentType
            Case 2, 4, 7
                dLength = 0 - udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth
            Case 5
                HemAllowance = udtSetting.HemWidth
                Select Case udtStyle.ULength
                    Case 1, 2
                        dLength = 0 - udtSetting.Blousing
                    Case 3
                        dLength = udtSetting.RaiseWaist
                    Case Else
                        dLength = 0 - (udtSetting.HipDepth / 2)
                End Select
            Case 3
                Select Case udtStyle.ULength
                    Case 3 : dLength = udtSetting.RaiseWaist
                    Case 1, 2 : dLength = 0 - udtSetting.Blousing
                    Case 4 : dLength = 0 - udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth
        End Select

        'extensions
        GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)

        ' dFacingTop plays the part dpRollBot has in the other routines; dpRollBot itself is not
        ' assigned here.
        dFacingTop.X = FExtension
        dFacingTop.Y = udtMeas.Cf - udtSetting.FNeckDepth + (dBustAdj * 2)


        'find P1, shoulder line to adjusted gdpFNeckPt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        ' Same square-lapel construction as SquareLapelNeckline, except the neck point stays the
        ' standard one with no Raglan substitution.
        Call Locate(gdpFShldPt, FNeckPt, LegLength + 1, P1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        dpP2.X = -2 : dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
        Call FindInt(P1, dpP0, dpP1, dpP2, P2)

        dpP1.X = 0 : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        LegLength = LINELENGTH(P2, dpP1)
        Call Locate(P2, dpP1, LegLength + udtSetting.LapelWidth, TopNotch)

        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)
        Call FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)
        AddLineBP(FNeckPt, NotchPt)
        LegLength = LINELENGTH(NotchPt, TopNotch)
        Call LinePt(NotchPt, TopNotch, LegLength, dAngle, TopNotch)


        Select Case udtStyle.LapelShape
            Case 2
                'roll points for arc neckline
                Call Locate(TopNotch, NotchPt, 0.5, P0)
                Call Locate(TopNotch, NotchPt, 0.25, P1)
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dFacingTop.X
                    dpP1.Y = dFacingTop.Y + 0.5
                Else
                    dpP1.X = TopNotch.X + 0.03
                    dpP1.Y = TopNotch.Y - 0.5
                End If
                ' The rounded tip ends 0.5 along the arc toward dFacingTop, the same spacing the
                ' square lapel uses.
                LocatePtArc(TopNotch, dpP1, dFacingTop, 0.5, P4)
                AddArcBP(P0, P1, P4)
                AddLineBP(NotchPt, P0)
                AddLineBP(P4, dFacingTop)

                'notchpt
                LegLength = LINELENGTH(NotchPt, TopNotch)
                Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)
            Case Else
                'roll points for arc neckline
                AddLineBP(TopNotch, NotchPt)
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dFacingTop.X
                    dpP1.Y = dFacingTop.Y + 0.5
                    AddArcBP(TopNotch, dpP1, dFacingTop)
                Else
                    dpP1.X = TopNotch.X + 0.03
                    dpP1.Y = TopNotch.Y - 0.5
                    AddArcBP(TopNotch, dpP1, dFacingTop)
                End If

                'notchpt
                LegLength = LINELENGTH(NotchPt, TopNotch)
                Call Locate(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)
        End Select

        'sidepoints
        Call Locate(NotchPt, TopNotch, 1, gdpRollLineTop)
        DrawMarkings(gdpRollLineTop, dFacingTop)
        CircleMarking(NotchPt)

        'CF
        Call Locate(FNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
        AddLineBP(FNeckPt, P0)
        dpP1.X = 0 - udtSetting.FacingWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP1, P0)
        Select Case udtStyle.HemShape
            Case 6
                dpP0.X = 0 : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 : dpP1.Y = dLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.X = FExtension : dpP1.Y = dLength + 3
                AddLineBP(dFacingTop, dpP1)

                dpP0.X = FExtension : dpP0.Y = dLength + 3
                dpP1.X = -2.75 : dpP1.Y = dLength
                dpP2.X = -3 : dpP2.Y = dLength
                AddArcBP(dpP0, dpP1, dpP2)

                'create facing
                dpP0.X = -3 : dpP0.Y = dLength
                dpP1.X = 0 - FHip : dpP1.Y = dLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = dLength + 3
                dpP1.X = 0 - FHip : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - FHip : dpP0.Y = dLength
                dpP1.X = 0 - FHip : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = 0 : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 : dpP1.Y = dLength
                DrawCF(dpP0, dpP1)

                dpP1.X = FExtension : dpP1.Y = dLength
                AddLineBP(dFacingTop, dpP1)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = FExtension : dpP1.Y = dLength
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength - HemAllowance
                    dpP1.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    'create facing
                    dpP0.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = FExtension : dpP0.Y = dLength
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = dLength
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = dLength
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = 0 - udtSetting.FacingWidth + 0.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = "Notched Collar Facing" : DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)

        'begin work on 2nd pc of collar
        BackNecklineFacings()

        SquaredNotchedCollar(dBustAdj)
    End Sub

    ''' <summary>
    ''' Draws a revere neckline with no notch on the caller's layer. LapelPt starts LapelWidth
    ''' beyond FExtension at the neck point's height and is swung about the neck point by
    ''' LapelAngle; FExtension 1 and LapelWidth 3 start it at X 4. The roll line runs from the neck
    ''' point to dpRollBot, and the lapel edge follows LapelShape, LapelStyle and UClosure.
    ''' </summary>
    Friend Sub RevereNeckline(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim dRadius As Double
        Dim mP As modStructures.Point2d

        dRadius = 2
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LapelPt.X = FExtension + udtSetting.LapelWidth
        LapelPt.Y = FNeckPt.Y
        'set lapel at roll line angle
        LegLength = LINELENGTH(FNeckPt, LapelPt)
        Call LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)

        'sidepoints
        DrawMarkings(FNeckPt, dpRollBot)

        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    ' The peaked branches read NotchPt from the module field as another routine
                    ' last set it; this routine does not assign it.
                    Case 2
                        'apex
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(FNeckPt, NotchPt)

                        'notch seams 
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If
                        LegLength = LINELENGTH(NotchPt, LapelPt)
                        Call LocateMid(NotchPt, LapelPt, mP)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
                        AddLineBP(NotchPt, mP)
                        AddArcBP(mP, P1, P0)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = P0.X + 0.03
                            dpP1.Y = P0.Y - 0.5
                        End If
                        AddArcBP(P0, dpP1, dpRollBot)
                    Case Else
                        'roll points for arc neckline
                        Call Locate(LapelPt, FNeckPt, dRadius, P0)
                        Call Locate(LapelPt, FNeckPt, dRadius - 0.25, P1)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If
                        Call Locate(LapelPt, dpRollBot, dRadius, P4)
                        AddArcBP(P0, P1, P4)
                        AddLineBP(FNeckPt, P0)
                        AddLineBP(P4, dpRollBot)
                End Select
            Case Else
                Select Case udtStyle.LapelStyle
                    Case 2
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(FNeckPt, NotchPt)
                        AddLineBP(LapelPt, NotchPt)
                    Case Else
                        AddLineBP(FNeckPt, LapelPt)
                End Select
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the revere facing on layer 129: the RevereNeckline lapel shape, the inner edge, the
    ''' center line and hem by HemShape, then seams, the label and the back facings. The bust
    ''' adjustment is a local that starts at 0 on each call.
    ''' </summary>
    Friend Sub RevereNecklineFacing()
        Dim dpLengthPt As modStructures.Point2d
        Dim dLength, dBustAdj, dRadius As Double

        dRadius = 2
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)


        'dart mods
        If udtStyle.FDarts = 0 Then
            dBustAdj = 0
        Else
            ' dBustAdj is filled only for darted BodyType 0 and otherwise stays 0.
            If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(dBustAdj)
        End If

        ' dLength stays 0 when no case matches.
        Select Case giGarmentType
            Case 2, 4, 7
                dLength = 0 - udtSetting.FinLength
                HemAllowance = udtSetting.HemWidth  'facing piece uses hem allow = hemwidth
            Case 5
                HemAllowance = udtSetting.HemWidth
                Select Case udtStyle.ULength
                    Case 1, 2
                        dLength = 0 - udtSetting.Blousing
                    Case 3
                        dLength = udtSetting.RaiseWaist
                    Case Else
                        dLength = 0 - (udtSetting.HipDepth / 2)
                End Select
            Case 3
                Select Case udtStyle.ULength
                    Case 3 : dLength = udtSetting.RaiseWaist
                    Case 1, 2 : dLength = 0 - udtSetting.Blousing
                    Case 4 : dLength = 0 - udtSetting.HipDepth
                End Select
                HemAllowance = udtSetting.HemWidth
        End Select

        'extensions
        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)

        'over shoulder line

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth + (dBustAdj * 2)

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y


        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LapelPt.X = FExtension + udtSetting.LapelWidth
        LapelPt.Y = FNeckPt.Y
        'set lapel at roll line angle
        LegLength = LINELENGTH(FNeckPt, LapelPt)
        Call LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)

        'sidepoints
        DrawMarkings(FNeckPt, dpRollBot)

        'lapel shape and facing or not
        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    Case 2
                        'apex
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(FNeckPt, NotchPt)

                        'notch seams 
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If
                        LegLength = LINELENGTH(NotchPt, LapelPt)
                        Call LocateMid(NotchPt, LapelPt, dpLengthPt)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, LegLength / 2, P1)
                        Call LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
                        AddLineBP(NotchPt, dpLengthPt)
                        AddArcBP(dpLengthPt, P1, P0)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = P0.X + 0.03
                            dpP1.Y = P0.Y - 0.5
                        End If
                        AddArcBP(P0, dpP1, dpRollBot)
                    Case Else
                        'roll points for arc neckline
                        Call Locate(LapelPt, FNeckPt, dRadius, P0)
                        Call Locate(LapelPt, FNeckPt, dRadius - 0.25, P1)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X
                            dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03
                            dpP1.Y = LapelPt.Y - 0.5
                        End If
                        Call Locate(LapelPt, dpRollBot, dRadius, P4)
                        AddArcBP(P0, P1, P4)
                        AddLineBP(FNeckPt, P0)
                        AddLineBP(P4, dpRollBot)
                End Select
            Case Else
                Select Case udtStyle.LapelStyle
                    Case 2
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(FNeckPt, NotchPt)
                        AddLineBP(LapelPt, NotchPt)
                    Case Else
                        AddLineBP(FNeckPt, LapelPt)
                End Select
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If
        End Select

        'CF

        Call Locate(FNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
        AddLineBP(FNeckPt, P0)
        dpP1.X = 0 - udtSetting.FacingWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth

        AddLineBP(dpP1, P0)
        'bowed hem not shapes
        Select Case udtStyle.HemShape
            ' The bowed hem matches the notched facings: lines stop at dLength + 3 and an arc
            ' curves to (-3, dLength).
            Case 6
                dpP0.X = 0 : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 : dpP1.Y = dLength + 3
                DrawCF(dpP0, dpP1)

                dpP1.X = FExtension : dpP1.Y = dLength + 3
                AddLineBP(dpRollBot, dpP1)

                dpP0.X = FExtension : dpP0.Y = dLength + 3
                dpP1.X = -2.75 : dpP1.Y = dLength
                dpP2.X = -3 : dpP2.Y = dLength
                AddArcBP(dpP0, dpP1, dpP2)

                'create facing
                dpP0.X = -3 : dpP0.Y = dLength
                dpP1.X = 0 - FHip : dpP1.Y = dLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = dLength + 3
                dpP1.X = 0 - FHip : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 - FHip : dpP0.Y = dLength
                dpP1.X = 0 - FHip : dpP1.Y = dLength + 3
                AddLineBP(dpP0, dpP1)
                'end bowed hem
            Case Else
                dpP0.X = 0 : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = 0 : dpP1.Y = dLength
                DrawCF(dpP0, dpP1)
                dpP1.X = FExtension : dpP1.Y = dLength
                AddLineBP(dpRollBot, dpP1)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = FExtension : dpP1.Y = dLength
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength - HemAllowance
                    dpP1.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    'create facing
                    dpP0.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP0.Y = dLength
                    dpP1.X = 0 - udtSetting.FacingWidth - udtSetting.SeamAll : dpP1.Y = dLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                dpP0.X = FExtension : dpP0.Y = dLength
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = dLength
                ' The square hem line is drawn with DrawHemline here, where the notched facings
                ' use DrawHemlineSeam.
                DrawHemline(dpP0, dpP1)
                dpP0.X = 0 - udtSetting.FacingWidth : dpP0.Y = dLength
                dpP1.X = 0 - udtSetting.FacingWidth : dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
                'end square hem
        End Select

        dpP0.X = 0 - udtSetting.FacingWidth + 0.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = "Revere Collar Facing" : DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)

        ' Back facings follow the front facing, and no collar piece is drawn for the revere.
        BackNecklineFacings()
    End Sub
    ''' <summary>
    ''' Draws the vest lapel on front layer 100, building the roll line, neck arc and lapel tip as
    ''' in LapelNeckline but with no bust adjustment. It then draws the roll line again on collar
    ''' layer 116 together with the lapel edge, label and seams. The collar layer is offset by (5,
    ''' 0).
    ''' </summary>
    Friend Sub LapelVestNeckline()
        Dim dWidth, dRadius As Double
        Dim lCtr As Long
        Dim dpMidPt As modStructures.Point2d
        lCtr = 0
        dRadius = 2
        'front collar shaping
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        GetExtensions(FExtension, BExtension)

        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'front neck pt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        dWidth = (udtSetting.CollarWidth / 2) - 0.25
        Call Locate(gdpFShldPt, FNeckPt, LegLength + dWidth, dpMidPt)

        'find line to Center front
        Call Locate(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
        Call LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)

        dpP0.X = 0 : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf
        Call FindArcInt(dpRollBot, dpMidPt, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lCtr)

        Call Locate(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)

        dpP1.X = 0 : dpP1.Y = gdpRollLineTop.Y
        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        Call Locate(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)


        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        Call LinePt(FNeckPt, gdpFShldPt, LegLength, 0 - gdRAngle, P4)
        Call FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)
        LegLength = LINELENGTH(NotchPt, LapelPt)
        Call LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)
        ' The roll line is added on both layers, so the front piece and the collar piece each
        ' carry it.
        AddLineBP(gdpRollLineTop, dpRollBot)
        'Arc
        AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)

        'collar over layer line
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        AddLineBP(gdpRollLineTop, dpRollBot)

        ' Vest lapel shapes: 2 gives the rounded corner of radius 2, and anything else gives a
        ' straight edge and one arc to dpRollBot. LapelStyle is not consulted.
        Select Case udtStyle.LapelShape
            Case 2

                Call Locate(LapelPt, gdpRollLineTop, dRadius, P0)
                Call Locate(LapelPt, gdpRollLineTop, dRadius - 0.25, P1)
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                End If
                Call Locate(LapelPt, dpRollBot, dRadius, P4)
                AddArcBP(P0, P1, P4)
                AddLineBP(gdpRollLineTop, P0)
                AddLineBP(P4, dpRollBot)
            Case Else
                'lapel line
                AddLineBP(LapelPt, gdpRollLineTop)
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If

        End Select
        'text
        dpP0.X = gdpRollLineTop.X + 1 : dpP0.Y = gdpRollLineTop.Y - 2
        gsPieceName = "Collar" : DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then Call AddSeams(116, colUCollar, True)

        dpP0.X = 5 : dpP0.Y = 0
        SeparatePieces(116, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the vest revere: the roll line from the neck point to dpRollBot goes on layer 100 and
    ''' again on layer 116, followed by the lapel edge, label and seams on 116. The label position
    ''' reads gdpRollLineTop, which this routine does not set, so it uses the value an earlier
    ''' routine left.
    ''' </summary>
    Friend Sub RevereVestNeckline()
        Dim dRadius As Double

        dRadius = 2

        'front collar shaping
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        GetExtensions(FExtension, BExtension)


        'over shoulder line
        dpRollBot.X = FExtension
        dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'front neck pt
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LapelPt.X = FExtension + udtSetting.LapelWidth
        LapelPt.Y = FNeckPt.Y

        'set lapel at roll line angle
        LegLength = LINELENGTH(FNeckPt, LapelPt)
        ' LapelPt is swung about the neck point by LapelAngle; FExtension 1 and LapelWidth 3 start
        ' it at X 4 before the turn.
        Call LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)
        AddLineBP(FNeckPt, dpRollBot)

        'collar over layer line
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        AddLineBP(FNeckPt, dpRollBot)

        Select Case udtStyle.LapelShape
            Case 2

                'roll points for arc neckline
                Call Locate(LapelPt, FNeckPt, dRadius, P0)
                Call Locate(LapelPt, FNeckPt, dRadius - 0.25, P1)
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                End If
                Call Locate(LapelPt, dpRollBot, dRadius, P4)
                AddArcBP(P0, P1, P4)

                AddLineBP(FNeckPt, P0)
                AddLineBP(P4, dpRollBot)
            Case Else
                AddLineBP(FNeckPt, LapelPt)
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X
                    dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03
                    dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If
        End Select
        'text
        dpP0.X = gdpRollLineTop.X + 1 : dpP0.Y = gdpRollLineTop.Y - 2
        gsPieceName = "Collar" : DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then Call AddSeams(116, colUCollar, True)

        dpP0.X = 5 : dpP0.Y = 0
        SeparatePieces(116, dpP0)

    End Sub

End Module
