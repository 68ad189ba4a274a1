' Draws the front and back neckline facing pattern pieces into the active CAD drawing. Front
' pieces go on layer 129 in the front facing color and back pieces on layer 139 in the back facing
' color. Each of the four entry routines (sheath, back-only, shirt and no-dart) first settles
' finished lengths from the garment type and style, fills the facing extensions and calls
' CalcNeckline. It then draws the neckline, the center front and center back facings, the shoulder
' lines, the upper and lower outside edges and finally the seam allowances. The drawing routines
' share module-level points. FShoulderPt and BShoulderPt are placed by the shoulder-line routines
' and read by the outside-edge routines, and CfHem is set by DrawCenterFrontFacing before
' DrawLowerOutsideEdge reads it. Each back-drawing routine here switches to layer 139 and restores
' layer 129 before returning.
Option Strict Off
Option Explicit On

Imports cyneRia.modStructures
Imports cyneRia.modDartCalculations
Friend Module modNecklineFacings
    ''' <summary>
    ''' Points shared by the drawing routines. dpP0, dpP1 and dpP2 are reassigned before each
    ''' drawing call that reads them. BNeckPt and BShoulderPt are filled by
    ''' DrawFacingBackShoulderLine, and FShoulderPt by DrawFacingFrontShoulderLine. The outside-edge
    ''' routines then start their lines from these points, so the shoulder routines have to run
    ''' first.
    ''' </summary>
    Private dpP0, dpP1, dpP2, BNeckPt, FShoulderPt, BShoulderPt As modStructures.Point2d
    ''' <summary>
    ''' FHip is filled by GetHip inside DrawLowerOutsideEdge. FExtension and BExtension are filled
    ''' by GetFacingExtensions, or GetExtensions in the back-only path, and the edge routines read
    ''' them; parameters of the same name hide them inside DrawCenterFrontFacing and
    ''' DrawCenterBackFacing. HemAllowance is set per garment type by the entry routines.
    ''' SheathNecklineFacings sets BustAdj to 0 and lets BustCupAdjustment fill it for BodyType 0,
    ''' while the shirt and no-dart routines force it to 0.
    ''' </summary>
    Private FHip, BHip, FExtension, BExtension, HemAllowance, BustAdj As Double
    ''' <summary>
    ''' DrawCenterFrontFacing places CfHem at X 0, at the finished length or at the facing depth
    ''' depending on closure. The HemShape 4 branches of DrawLowerOutsideEdge later read its Y, so
    ''' DrawCenterFrontFacing must run before DrawLowerOutsideEdge. FSideHem is the side hem point
    ''' at the front hip width.
    ''' </summary>
    Private CfHem, FSideHem As modStructures.Point2d
    ''' <summary>
    ''' Y grows upward here: neck points sit at positive Y and finished lengths are mostly negative,
    ''' so a length of -udtSetting.FinLength lies that far below Y 0. Lengths and BustAdj are
    ''' settled first. CalcNeckline and CalcNeckShoulderPoints run before any drawing call, and the
    ''' seams are added only after every edge of both pieces exists.
    ''' </summary>
    Friend Sub SheathNecklineFacings()

        'THE NECKLINE FACING IS BASED ON THE FRONT CB AND BACK CB NECKLINE POINTS
        'THE OUTSIDE EDGE OF THE NECKLINE FACING FRONT AND BACK ARE RELATED TO THE ACTUAL
        'BODY PIECES BY STAY AND TIE OPERATIONS
        'THE NECKLINE FACING ALSO RELATIVE TO THE NECKLINE POINTS - NOT THE ACTUAL BODY PIECES
        'LOCALE FACING SHOULDER POINTS ARE BASED ON THE FACING WIDTH
        'DRAWING UPDATED 5/1/04 & 5/4/04 - TO INCORPORATE CENTER BACK FACING

        Dim CbPeplumLength As Double
        ' FinLength and BackFinLength are the front and back finished-length Y values handed to
        ' the drawing routines. Like CbPeplumLength above them, they stay at 0 whenever no branch
        ' assigns them.
        Dim FinLength As Double
        Dim BackFinLength As Double
        Dim FNeckPt As modStructures.Point2d
        ' This local BNeckPt hides the module field of the same name. The module field is
        ' therefore set only by DrawFacingBackShoulderLine, while this local is passed on to the
        ' outside-edge routines.
        Dim BNeckPt As modStructures.Point2d

        ' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0.
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        ' The center front and center back neck points are fetched before any length is chosen
        ' because both are passed on to DrawFacingFrontShoulderLine and DrawLowerOutsideEdge at
        ' the end.
        GetCfNeckPoint(FNeckPt)
        GetCbNeckPoint(BNeckPt)

        ' First pass over garment type picks the base lengths. For example, a FinLength setting of
        ' 12 gives -12 for front and back in the default case.
        Select Case giGarmentType
            Case 5
                ' Type 5 puts both lengths at half the hip depth below Y 0 (HipDepth 8 gives -4)
                ' and uses the seam allowance as hem allowance.
                BackFinLength = -(udtSetting.HipDepth / 2)
                FinLength = -(udtSetting.HipDepth / 2)
                HemAllowance = udtSetting.SeamAll
            Case 3
                Select Case udtStyle.FNeckline
                    ' Front neckline 30 on type 3 uses RaiseWaist as a positive front length,
                    ' while the back keeps -FinLength.
                    Case 30
                        FinLength = udtSetting.RaiseWaist
                    Case Else
                        FinLength = -udtSetting.FinLength
                End Select
                BackFinLength = -udtSetting.FinLength
            Case 2, 4
                Select Case udtStyle.StyleName
                    ' A capelet front ends at two thirds of the Cf measurement less 2; Cf 15 gives
                    ' 15 / 3 * 2 - 2 = 8. BackFinLength is not assigned in this branch and stays
                    ' 0.
                    Case "Capelet"
                        FinLength = udtMeas.Cf / 3 * 2 - 2
                    Case "Peplum"
                        ' GetSkirtFinLength fills CbPeplumLength, BackFinLength and HemAllowance;
                        ' the front length for a peplum is chosen in the second pass below.
                        GetSkirtFinLength(CbPeplumLength, BackFinLength, CbPeplumLength, BackFinLength, HemAllowance)

                    Case Else
                        FinLength = -udtSetting.FinLength
                        BackFinLength = -udtSetting.FinLength
                End Select
            Case Else
                FinLength = -udtSetting.FinLength
                BackFinLength = -udtSetting.FinLength
        End Select

        ' The extensions must exist before any edge is drawn, because the upper and lower outside
        ' edges read FExtension and BExtension from the module fields. The call also sets
        ' gdFHemlineExt and gdBHemlineExt.
        GetFacingExtensions(FExtension, BExtension)

        ' Both neckline calculations run before any drawing call; CalcNeckShoulderPoints receives
        ' the bust adjustment settled above.
        Call CalcNeckline()

        Call CalcNeckShoulderPoints(BustAdj)

        ' Second pass overrides the front length after the neckline calculations. Cropped styles
        ' end both pieces at Y 0, and peplum styles take either CbPeplumLength or RaiseWaist. A
        ' peplum style in neither list leaves FinLength at 0.
        Select Case giGarmentType
            Case 2
                Select Case udtStyle.StyleName
                    Case "Crop Top"
                        BackFinLength = 0
                        FinLength = 0
                    Case "Peplum"
                        Select Case udtStyleText.PeplumStyle
                            Case "Straight", "Gathered", "Graduated", "Pleated"
                                FinLength = CbPeplumLength
                            Case "Petal", "Circle", "Split", "Handkerchief", "Waistband"
                                FinLength = udtSetting.RaiseWaist
                        End Select
                End Select

            Case 4
                Select Case udtStyle.StyleName
                    Case "Cropped"
                        BackFinLength = 0
                        FinLength = 0
                    Case "Peplum"
                        Select Case udtStyleText.PeplumStyle
                            Case "Straight", "Gathered", "Graduated", "Pleated"
                                FinLength = CbPeplumLength
                            Case "Petal", "Circle", "Split", "Handkerchief", "Waistband"
                                FinLength = udtSetting.RaiseWaist
                        End Select
                End Select
        End Select

        ' Front necklines 38 and 39 have their own routines, and the check below skips everything
        ' else for them, back facing included. Neckline 24 draws its pleated arcs and still gets
        ' the remaining steps. All others use DrawFrontNeckline with FinLength less CfExtension;
        ' for example, -12 and 1 give -13.
        Select Case udtStyle.FNeckline
            Case 38
                Call ShelleyNecklineFacing()
            Case 39
                Call SallyNecklineFacing()
            Case 24
                PleatedFrontNeckFacing()
            Case Else
                Call DrawFrontNeckline(BustAdj, 0, FinLength - udtSetting.CfExtension, 129, colFacingFront)
        End Select

        If udtStyle.FNeckline <> 38 And udtStyle.FNeckline <> 39 Then
            Call DrawCenterFrontFacing(FinLength - udtSetting.CfExtension, FExtension)
            ' Back necklines 8 and 9 get no back neckline or center back facing. The front
            ' shoulder, outside edges and seams below still run, and DrawFacingFrontShoulderLine
            ' also skips the back shoulder line for them.
            If udtStyle.BNeckline <> 8 And udtStyle.BNeckline <> 9 Then
                Call DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, colFacingBack)
                Call DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension)
            End If

            ' the shoulder line SHOULD be done as the final step since both the front and back facing shoulder points are offset
            Call DrawFacingFrontShoulderLine(FNeckPt, BNeckPt)

            ' The lower edge reads CfHem, set by DrawCenterFrontFacing above, and FShoulderPt, set
            ' by the shoulder routine just before. It also draws the back lower edge itself.
            Call DrawLowerOutsideEdge(FNeckPt, BNeckPt, FinLength - udtSetting.CfExtension, BackFinLength - udtSetting.CbExtension)

            ' Seam allowances are added to each piece only when the seam allowance is positive; a
            ' value of 0 leaves both pieces at finished size.
            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)

        End If

    End Sub
    ''' <summary>
    ''' Builds the front facing neckline for neckline 24 from two arcs that share dpP2. AddArcBP is
    ''' given three points each time. dpP2 sits 0.6875 plus FNeckWidth across from gdpFNeckPt.X and
    ''' 0.8125 plus FNeckHeight above the center front neck Y; FNeckWidth 1 and FNeckHeight 0.5 give
    ''' offsets of 1.6875 and 1.3125. X values come from gdpFNeckPt and Y values from the center
    ''' front neck point.
    ''' </summary>
    Friend Sub PleatedFrontNeckFacing()
        Dim FNeckPt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

        GetCfNeckPoint(FNeckPt)

        dpP1.X = gdpFNeckPt.X + 0.25
        dpP1.Y = FNeckPt.Y + 1.75
        dpP2.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        dpP2.Y = FNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
        Call AddArcBP(dpP2, dpP1, gdpFNeckPt)

        ' The second arc runs between the center front neck point and dpP2 through a point 0.25
        ' past center front at neck height.
        dpP1.X = -0.25
        dpP1.Y = FNeckPt.Y
        dpP2.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        dpP2.Y = FNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
        Call AddArcBP(FNeckPt, dpP1, dpP2)

    End Sub
    ''' <summary>
    ''' Draws only the back neck facing. giComponentFlag is 2 for the whole routine and is set to 1
    ''' on exit, so code called in between sees 2. The extensions come from GetExtensions rather
    ''' than GetFacingExtensions, and no front piece or shoulder point calculation is done.
    ''' </summary>
    Friend Sub BackNecklineFacings()

        ' Created 10/12/2011

        Dim BackFinLength As Double
        Dim BNeckPt As modStructures.Point2d

        giComponentFlag = 2

        GetCbNeckPoint(BNeckPt)

        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(BustAdj)
        End If

        GetExtensions(FExtension, BExtension)

        Call CalcNeckline()

        ' Only overlap and placket back closures (3 and 4) run the facing down to the finished
        ' length; the other closures end at Y 0.
        Select Case udtStyle.BClosure
            Case 3, 4
                BackFinLength = -udtSetting.FinLength
            Case Else
                BackFinLength = 0
        End Select

        ' The seam allowance becomes the hem allowance, which DrawCenterBackFacing still passes
        ' through GetHemAllowance.
        HemAllowance = udtSetting.SeamAll

        ' Back necklines 8 and 9 draw no back piece here, yet the seam step below still runs for
        ' layer 139 when the seam allowance is positive.
        If udtStyle.BNeckline <> 8 And udtStyle.BNeckline <> 9 Then
            Call DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, colFacingBack)
            Call DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension)

            ' the shoulder line SHOULD be done as the final step since both the front and back facing shoulder points are offset
            If udtStyle.BNeckline <> 16 And udtStyle.BNeckline <> 13 Then Call DrawFacingBackShoulderLine()

            ' The upper outside edge reads the module BNeckPt and BShoulderPt. Necklines 13 and 16
            ' skip the shoulder line above, but their edge routines start from gdpBShldPt or
            ' gdpBArmscyeInt and do not use those points.
            Call DrawBackUpperOutsideEdge(BNeckPt)
            ' Only closures 3 and 4 get a lower outside edge, since only they have a BackFinLength
            ' below Y 0.
            If udtStyle.BClosure = 3 Or udtStyle.BClosure = 4 Then
                Call DrawBackLowerOutsideEdge(BNeckPt, BackFinLength - udtSetting.CbExtension)
            End If
        End If
        If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)

        giComponentFlag = 1
    End Sub
    ''' <summary>
    ''' Same drawing sequence as the sheath facing, but without the bust adjustment or
    ''' CalcNeckShoulderPoints. CalcNeckline runs before the neck points are fetched.
    ''' </summary>
    Friend Sub ShirtNecklineFacings()

        'THE NECKLINE FACING IS BASED ON THE FRONT CB AND BACK CB NECKLINE POINTS
        'THE OUTSIDE EDGE OF THE NECKLINE FACING FRONT AND BACK ARE RELATED TO THE ACTUAL
        'BODY PIECES BY STAY AND TIE OPERATIONS
        'THE NECKLINE FACING ALSO RELATIVE TO THE NECKLINE POINTS - NOT THE ACTUAL BODY PIECES
        'LOCALE FACING SHOULDER POINTS ARE BASED ON THE FACING WIDTH
        'DRAWING UPDATED 5/1/04 & 5/4/04 - TO INCORPORATE CENTER BACK FACING

        Dim FinLength As Double
        Dim BackFinLength As Double
        Dim FNeckPt As modStructures.Point2d
        Dim BNeckPt As modStructures.Point2d

        Call CalcNeckline()

        GetFacingExtensions(FExtension, BExtension)

        GetCfNeckPoint(FNeckPt)
        GetCbNeckPoint(BNeckPt)

        ' Types 2, 3, 4 and 7 end at -FinLength, and type 5 at half the hip depth. Any other type
        ' leaves both lengths at 0 and HemAllowance at whatever the module field already holds.
        Select Case giGarmentType
            Case 2, 3, 4, 7
                FinLength = -udtSetting.FinLength
                BackFinLength = -udtSetting.FinLength
                HemAllowance = udtSetting.SeamAll
            Case 5
                FinLength = -(udtSetting.HipDepth / 2)
                BackFinLength = -(udtSetting.HipDepth / 2)
                HemAllowance = udtSetting.SeamAll
        End Select

        ' With BustAdj forced to 0, DrawFrontNeckline and the measurement-based lower edges for
        ' necklines 4 and 7 apply no cup adjustment.
        BustAdj = 0
        ' Same neckline dispatch as the sheath routine: 38 and 39 use their own routines and skip
        ' the rest, while 24 continues with the remaining steps.
        Select Case udtStyle.FNeckline
            Case 38
                Call ShelleyNecklineFacing()
            Case 39
                Call SallyNecklineFacing()
            Case 24
                PleatedFrontNeckFacing()
            Case Else
                Call DrawFrontNeckline(BustAdj, 0, FinLength - udtSetting.CfExtension, 129, colFacingFront)
        End Select

        If udtStyle.FNeckline <> 38 And udtStyle.FNeckline <> 39 Then
            Call DrawCenterFrontFacing(FinLength - udtSetting.CfExtension, FExtension)
            If udtStyle.BNeckline <> 8 And udtStyle.BNeckline <> 9 Then
                Call DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, colFacingBack)
                Call DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension)
            End If

            ' the shoulder line SHOULD be done as the final step since both the front and back facing shoulder points are offset
            Call DrawFacingFrontShoulderLine(FNeckPt, BNeckPt)

            Call DrawLowerOutsideEdge(FNeckPt, BNeckPt, FinLength - udtSetting.CfExtension, BackFinLength - udtSetting.CbExtension)

            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)

        End If

    End Sub
    ''' <summary>
    ''' Same drawing sequence as the shirt facing, with style overrides for capelet and tie front. A
    ''' capelet leaves BackFinLength at 0. A tie front ends its front 2 below Y 0 while the back
    ''' uses -FinLength.
    ''' </summary>
    Friend Sub NoDartNecklineFacings()

        'THE NECKLINE FACING IS BASED ON THE FRONT CB AND BACK CB NECKLINE POINTS
        'THE OUTSIDE EDGE OF THE NECKLINE FACING FRONT AND BACK ARE RELATED TO THE ACTUAL
        'BODY PIECES BY STAY AND TIE OPERATIONS
        'THE NECKLINE FACING ALSO RELATIVE TO THE NECKLINE POINTS - NOT THE ACTUAL BODY PIECES
        'LOCALE FACING SHOULDER POINTS ARE BASED ON THE FACING WIDTH
        'DRAWING UPDATED 5/1/04 & 5/4/04 - TO INCORPORATE CENTER BACK FACING

        Dim FinLength As Double
        Dim BackFinLength As Double
        Dim FNeckPt As modStructures.Point2d
        Dim BNeckPt As modStructures.Point2d

        GetCfNeckPoint(FNeckPt)
        GetCbNeckPoint(BNeckPt)

        Select Case giGarmentType
            Case 5
                FinLength = -(udtSetting.HipDepth / 2)
                BackFinLength = -(udtSetting.HipDepth / 2)
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.StyleName
                    Case "Capelet"
                        FinLength = udtMeas.Cf / 3 * 2 - 2
                    Case "Tie Front"
                        FinLength = -2
                        BackFinLength = -udtSetting.FinLength
                    Case Else
                        FinLength = -udtSetting.FinLength
                        BackFinLength = -udtSetting.FinLength
                End Select
        End Select

        Call CalcNeckline()

        GetFacingExtensions(FExtension, BExtension)
        BustAdj = 0

        ' With a positive seam allowance, the module HemAllowance is replaced by the hem width at
        ' this point.
        If udtSetting.SeamAll > 0 Then HemAllowance = udtSetting.HemWidth

        Select Case udtStyle.FNeckline
            Case 38
                Call ShelleyNecklineFacing()
            Case 39
                Call SallyNecklineFacing()
            Case 24
                PleatedFrontNeckFacing()
            Case Else
                Call DrawFrontNeckline(BustAdj, 0, FinLength - udtSetting.CfExtension, 129, colFacingFront)
        End Select

        If udtStyle.FNeckline <> 38 And udtStyle.FNeckline <> 39 Then
            Call DrawCenterFrontFacing(FinLength - udtSetting.CfExtension, FExtension)
            If udtStyle.BNeckline <> 8 And udtStyle.BNeckline <> 9 Then
                Call DrawBackNeckline(BackFinLength - udtSetting.CbExtension, 139, colFacingBack)
                Call DrawCenterBackFacing(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension)
            End If
            Call DrawFacingFrontShoulderLine(FNeckPt, BNeckPt)

            Call DrawLowerOutsideEdge(FNeckPt, BNeckPt, FinLength - udtSetting.CfExtension, BackFinLength - udtSetting.CbExtension)

            ' A tie-front front facing gets no seam allowance, while the back facing still does.
            If udtStyle.StyleName <> "Tie Front" Then
                If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
            End If
            If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)

        End If

    End Sub
    ''' <summary>
    ''' Places FShoulderPt using Locate from gdpFNeckPt toward gdpFShldPt with the facing width, and
    ''' draws the front facing shoulder line. It then adds the back shoulder line unless the back
    ''' neckline excludes it, and finally draws the upper outside edge. The two neck points are only
    ''' passed through to DrawUpperOutsideEdge.
    ''' </summary>
    Friend Sub DrawFacingFrontShoulderLine(ByVal CfNeckPt As Point2d, ByVal CbNeckPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

        Select Case udtStyle.FNeckline

            ' TIE BODICE, CAMISOLE NECKLINE DEFAULT
            Case 7
                ' Neckline 7 uses one less than the facing width, so a width of 3 gives 2.
                Call Locate(gdpFNeckPt, gdpFShldPt, (udtSetting.FacingWidth - 1), FShoulderPt)
                Call AddLineBP(gdpFNeckPt, FShoulderPt)

                ' REVERSED, RIGHT FACE IN

            Case 22, 23

            ' Front necklines 22 and 23 fall in the empty case above, so no front shoulder line is
            ' drawn and FShoulderPt keeps its earlier value. Their upper edges start from
            ' gdpFArmscyeInt and gdpFShldPt instead.
            Case Else
                Call Locate(gdpFNeckPt, gdpFShldPt, (udtSetting.FacingWidth), FShoulderPt)
                Call AddLineBP(gdpFNeckPt, FShoulderPt)

        End Select

        ' Rev 6/23/15 - include square back facings in default shoulder line reference call
        If udtStyle.BNeckline <> 8 And udtStyle.BNeckline <> 9 And udtStyle.BNeckline <> 16 And udtStyle.BNeckline <> 13 Then Call DrawFacingBackShoulderLine()

        ' The upper outside edge is drawn after both shoulder lines because it starts from
        ' FShoulderPt, and its back half from BShoulderPt.
        Call DrawUpperOutsideEdge(CfNeckPt, CbNeckPt)

    End Sub
    ''' <summary>
    ''' Copies the global back neck and shoulder points into the module fields. Locate then
    ''' overwrites BShoulderPt with the facing shoulder point, and the routine draws the shoulder
    ''' line from there to the neck. The resulting BNeckPt and BShoulderPt stay in the module fields
    ''' for DrawBackUpperOutsideEdge.
    ''' </summary>
    Friend Sub DrawFacingBackShoulderLine()
        Dim SeamAllowance As Double
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        Select Case udtStyle.BDarts
            Case 2
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
            Case 4
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
        End Select

        Select Case udtStyle.BNeckline
            Case 10, 11
                ' Back necklines 10 and 11 use one less than the facing width, for example 3
                ' becomes 2.
                SeamAllowance = udtSetting.FacingWidth - 1
                Call Locate(BNeckPt, BShoulderPt, SeamAllowance, BShoulderPt)
                Call AddLineBP(BShoulderPt, BNeckPt)

            Case Else
                Call Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)
                Call AddLineBP(BShoulderPt, BNeckPt)
        End Select
        ' Restores the front layer and color so the caller's following front drawing lands on
        ' layer 129.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
    End Sub
    ''' <summary>
    ''' Draws the front facing's upper outside edge from FShoulderPt down to the facing depth at
    ''' CfNeckPt.Y less FacingWidth. Depending on closure it ends at X = -FacingWidth or at
    ''' FExtension; for example FacingWidth 3 and neck Y 20 end at (-3, 17). Necklines with no case
    ''' here draw no front edge. The back upper edge is drawn afterwards in every case.
    ''' </summary>
    Friend Sub DrawUpperOutsideEdge(ByVal CfNeckPt As Point2d, ByVal CbNeckPt As modStructures.Point2d)
        Dim EdgePt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

        Select Case udtStyle.FNeckline
            ' These necklines use a straight line from the facing-depth point to the shoulder
            ' point.
            Case 11, 12, 38
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(dpP0, FShoulderPt)

            ' A curved edge: each arc is given a third point 0.25 beyond its end at the same
            ' height. Closures 1 and 2, and garment type 4, end at -FacingWidth, while the rest
            ' end at the front extension.
            Case 1, 24, 25, 33
                Select Case udtStyle.UClosure
                    Case 1, 2
                        dpP0.X = -udtSetting.FacingWidth
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = -(udtSetting.FacingWidth + 0.25)
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call AddArcBP(FShoulderPt, dpP1, dpP0)
                    Case Else
                        If giGarmentType = 4 Then
                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = -(udtSetting.FacingWidth + 0.25)
                            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            Call AddArcBP(FShoulderPt, dpP1, dpP0)
                        Else
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = dpP0.X - 0.25
                            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            Call AddArcBP(FShoulderPt, dpP1, dpP0)
                        End If
                End Select

            ' A straight line from the shoulder point to the facing-depth point inside center
            ' front.
            Case 3, 13, 16, 19, 28
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(FShoulderPt, dpP1)

            ' Boat-neck edges: a point on the neck arc is found, pushed 0.25 at -gdRAngle, and
            ' moved FacingWidth from dpP2 to give EdgePt. A line joins EdgePt to FShoulderPt, and
            ' an arc runs from EdgePt to the facing-depth end.
            Case 2, 27
                Select Case udtStyle.UClosure
                    ' boat neck with zipper - always a face out closure
                    Case 1, 2
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = -0.25
                        dpP1.Y = CfNeckPt.Y
                        dpP2.X = gdpFNeckPt.X + 0.6875
                        dpP2.Y = CfNeckPt.Y + 1.8125
                        ' LocatePtArc is tried with 0.25 first; the retry below uses -0.25 when
                        ' the found point lies above dpP2.
                        Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, EdgePt)

                        ' arc start and end points are located at different elevations
                        If EdgePt.Y > dpP2.Y Then
                            Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, EdgePt)
                        End If
                        Call LinePt(dpP2, EdgePt, 0.25, -gdRAngle, EdgePt)
                        Call Locate(dpP2, EdgePt, udtSetting.FacingWidth, EdgePt)
                        Call AddLineBP(EdgePt, FShoulderPt)
                        dpP0.X = -udtSetting.FacingWidth
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = EdgePt.X + 0.05
                        dpP1.Y = EdgePt.Y - 0.25
                        Call AddArcBP(EdgePt, dpP1, dpP0)

                    ' Same boat-neck construction; garment type 4 ends at -FacingWidth, other
                    ' types at FExtension.
                    Case 3, 15
                        Select Case giGarmentType
                            Case 4
                                dpP0.X = 0
                                dpP0.Y = CfNeckPt.Y
                                dpP1.X = -0.25
                                dpP1.Y = CfNeckPt.Y
                                dpP2.X = gdpFNeckPt.X + 0.6875
                                dpP2.Y = CfNeckPt.Y + 1.8125
                                Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, EdgePt)

                                ' arc start and end points are located at different elevations
                                If EdgePt.Y > dpP2.Y Then
                                    Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, EdgePt)
                                End If
                                Call LinePt(dpP2, EdgePt, 0.25, -gdRAngle, EdgePt)
                                Call Locate(dpP2, EdgePt, udtSetting.FacingWidth, EdgePt)
                                Call AddLineBP(EdgePt, FShoulderPt)
                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                dpP1.X = EdgePt.X + 0.05
                                dpP1.Y = EdgePt.Y - 0.25
                                Call AddArcBP(EdgePt, dpP1, dpP0)

                            Case Else
                                dpP0.X = 0
                                dpP0.Y = CfNeckPt.Y
                                dpP1.X = -0.25
                                dpP1.Y = CfNeckPt.Y
                                dpP2.X = gdpFNeckPt.X + 0.6875
                                dpP2.Y = CfNeckPt.Y + 1.8125
                                Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, EdgePt)

                                ' arc start and end points are located at different elevations
                                If EdgePt.Y > dpP2.Y Then
                                    Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, EdgePt)
                                End If
                                Call LinePt(dpP2, EdgePt, 0.25, -gdRAngle, EdgePt)
                                Call Locate(dpP2, EdgePt, udtSetting.FacingWidth, EdgePt)
                                Call AddLineBP(EdgePt, FShoulderPt)
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                dpP1.X = dpP0.X - 0.25
                                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                Call AddArcBP(EdgePt, dpP1, dpP0)
                        End Select

                    ' Same boat-neck construction for no closure, ending at the front extension.
                    Case 0, 5
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = -0.25
                        dpP1.Y = CfNeckPt.Y
                        dpP2.X = gdpFNeckPt.X + 0.6875
                        dpP2.Y = CfNeckPt.Y + 1.8125
                        Call LocatePtArc(dpP2, dpP1, dpP0, 0.25, EdgePt)

                        ' arc start and end points are located at different elevations
                        If EdgePt.Y > dpP2.Y Then
                            Call LocatePtArc(dpP2, dpP1, dpP0, -0.25, EdgePt)
                        End If
                        Call LinePt(dpP2, EdgePt, 0.25, -gdRAngle, EdgePt)
                        Call Locate(dpP2, EdgePt, udtSetting.FacingWidth, EdgePt)
                        Call AddLineBP(EdgePt, FShoulderPt)
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 0.25
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call AddArcBP(EdgePt, dpP1, dpP0)
                End Select

            ' A square edge: a horizontal line at facing depth from below the shoulder point to
            ' -FacingWidth, then a vertical line up to FShoulderPt.
            Case 6, 26
                dpP0.X = FShoulderPt.X
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = -0 - udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = FShoulderPt.X
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = FShoulderPt.X
                dpP1.Y = FShoulderPt.Y
                Call AddLineBP(dpP0, dpP1)

            Case 5
                Dim SqrFrontShldr As modStructures.Point2d
                ' The square corner sits 0.5 less FacingWidth from gdpFNeckPt.X and 1 above neck
                ' height; FacingWidth 3 puts it 2.5 toward center front from that X.
                SqrFrontShldr.X = gdpFNeckPt.X + 0.5 - udtSetting.FacingWidth
                SqrFrontShldr.Y = CfNeckPt.Y + 1
                Call AddLineBP(SqrFrontShldr, FShoulderPt)
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = SqrFrontShldr.X + 0.05
                dpP1.Y = SqrFrontShldr.Y - 0.25
                Call AddArcBP(SqrFrontShldr, dpP1, dpP0)

            Case 4, 17
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                Call AddLineBP(dpP0, FShoulderPt)

            Case 7, 15
                'DO NOT ADD BACK SHOULDER - SHOULDERS ARE LOCATED REVERSED
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth

                Call AddLineBP(FShoulderPt, dpP1)

            ' An arc to the facing depth, shaped by a point 0.25 below the shoulder point.
            Case 30
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = FShoulderPt.X
                dpP1.Y = FShoulderPt.Y - 0.25
                Call AddArcBP(FShoulderPt, dpP1, dpP0)

            ' Neckline 22 starts at the front armscye intersection, drops vertically to facing
            ' depth, then runs across to -FacingWidth.
            Case 22
                dpP0.X = gdpFArmscyeInt.X
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(gdpFArmscyeInt, dpP0)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(dpP0, dpP1)

            ' Neckline 23 starts at gdpFShldPt and drops to a point 1 further in X at facing depth
            ' before running across.
            Case 23
                dpP0.X = gdpFShldPt.X + 1
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(gdpFShldPt, dpP0)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(dpP0, dpP1)

            ' A vertical line from the shoulder point down to facing depth, then across to
            ' -FacingWidth.
            Case 9, 10, 18
                dpP0.X = FShoulderPt.X
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(FShoulderPt, dpP0)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(dpP0, dpP1)

        End Select

        ' The back upper edge is drawn regardless of front neckline, including necklines that drew
        ' nothing above.
        Call DrawBackUpperOutsideEdge(CbNeckPt)

    End Sub
    ''' <summary>
    ''' Places BShoulderPt again, then draws the back facing's upper outside edge at CbNeckPt.Y less
    ''' FacingWidth. Center back lies at X = -gdBodyWidth. With gdBodyWidth 8 and FacingWidth 3, a
    ''' back placket closure stops at -(8 - 3 - 1) = -4, and other closures run to -8.
    ''' </summary>
    Friend Sub DrawBackUpperOutsideEdge(ByVal CbNeckPt As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)

        Select Case udtStyle.BNeckline
            Case 10, 11
                ' Back necklines 10 and 11 start from the module BNeckPt and BShoulderPt that
                ' DrawFacingBackShoulderLine left, using the width less 1.
                Call Locate(BNeckPt, BShoulderPt, udtSetting.FacingWidth - 1, BShoulderPt)
            Case Else
                ' Other necklines restart from the global shoulder point, so whatever BShoulderPt
                ' held before is discarded here.
                BShoulderPt.X = gdpBShldPt.X
                BShoulderPt.Y = gdpBShldPt.Y
                Call Locate(gdpBNeckPt, BShoulderPt, udtSetting.FacingWidth, BShoulderPt)

        End Select

        Select Case udtStyle.BNeckline
            ' Neckline 13: a line from the global shoulder point to 1 inward at facing depth, then
            ' across toward center back.
            Case 13
                ' NO SQUARE BACK FACING OFFSET - FACING IS CIRCLE UNTIL ARMSCYE
                dpP0.X = gdpBShldPt.X - 1
                dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth

                Call AddLineBP(gdpBShldPt, dpP0)

                Select Case udtStyle.BClosure
                    Case 3
                        dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
                        dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case Else
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                End Select
                Call AddLineBP(dpP0, dpP1)

            ' Neckline 16 starts at the back armscye intersection instead of the shoulder, then
            ' runs across to the same center back ends as neckline 13.
            Case 16
                dpP0.X = gdpBArmscyeInt.X
                dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth

                Call AddLineBP(gdpBArmscyeInt, dpP0)

                Select Case udtStyle.BClosure
                    Case 3
                        dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth - 1)
                        dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Case Else
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                End Select
                Call AddLineBP(dpP0, dpP1)

            ' Neckline 4: an arc from FacingWidth in from center back, 0.5 lower than the neck
            ' point, up to the facing shoulder point.
            Case 4
                dpP0.X = -gdBodyWidth + udtSetting.FacingWidth
                dpP0.Y = gdpBNeckPt.Y - 0.5 - udtSetting.FacingWidth
                dpP1.X = dpP0.X + 0.25
                dpP1.Y = dpP0.Y
                Call AddArcBP(dpP0, dpP1, BShoulderPt)

            ' Necklines 10 and 11: a straight line from the shoulder point to FacingWidth in from
            ' center back at facing depth.
            Case 10, 11
                dpP0.X = gdpBNeckPt.X
                dpP0.Y = gdpBNeckPt.Y
                dpP1.X = -gdBodyWidth + udtSetting.FacingWidth
                dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth

                Call AddLineBP(BShoulderPt, dpP1)

            ' These necklines stop one more inch from center back; gdBodyWidth 8 and FacingWidth 3
            ' give -4.
            Case 2, 3, 5, 6
                dpP0.X = (-gdBodyWidth + udtSetting.FacingWidth) + 1
                dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                Call AddLineBP(dpP0, BShoulderPt)

            ' Necklines 7 and 14 go lower by the back neck depth as well as the facing width.
            Case 7, 14
                dpP0.X = -gdBodyWidth + udtSetting.FacingWidth
                dpP0.Y = CbNeckPt.Y - udtSetting.BNeckDepth - udtSetting.FacingWidth
                Call AddLineBP(dpP0, BShoulderPt)

            ' Necklines 1 and 17 choose the arc start by darts and closure. Bust contour darts (4)
            ' start on the line from gdpCbNeck toward gdpRightBackDt. Closures 3 and 4 start
            ' FacingWidth in from center back, and the rest start at center back.
            Case 1, 17

                ' DART ARMSCYE OPTION - LEAVE A LONGER FACING AT ARMSCYE THE WIDTH OF A BUST CONTOUR DART
                If udtStyle.BDarts = 4 Then
                    Call Locate(gdpCbNeck, gdpRightBackDt, udtSetting.FacingWidth, dpP0)
                    dpP1.X = dpP0.X + 0.5
                    dpP1.Y = dpP0.Y - 0.1
                    Call AddArcBP(dpP0, dpP1, BShoulderPt)
                ElseIf udtStyle.BClosure = 3 Or udtStyle.BClosure = 4 Then
                    dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Call AddArcBP(dpP0, dpP1, BShoulderPt)
                Else
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                    Call AddArcBP(dpP0, dpP1, BShoulderPt)
                End If

        End Select

        ' Restores the front layer and color before returning.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
    End Sub
    ''' <summary>
    ''' Draws the front facing's lower outside edge for the closure, neckline and hem shape, then
    ''' the back lower edge. CfNeckPt is replaced by GetCfNeckPoint, so the value passed in is not
    ''' used. FinLength here is the caller's length already less CfExtension.
    ''' </summary>
    Friend Sub DrawLowerOutsideEdge(ByVal CfNeckPt As Point2d, ByVal CbNeckPt As modStructures.Point2d, ByVal FinLength As Double, ByVal BackFinLength As Double)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

        GetCfNeckPoint(CfNeckPt)

        ' obtain body bodice sides
        GetHip(FHip, BHip)

        ' NECK FINISH FACING PLOTTING
        If udtStyle.NeckFinish = 2 Then
            ' For neck finish 2, the facing stops 6 below the facing depth; neck Y 20 and
            ' FacingWidth 3 give a hem at Y 11. The routine draws that hem, the side line and
            ' markings, then the back edge, and leaves before the closure cases.
            CfHem.X = 0
            CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth - 6
            dpP0.X = -udtSetting.FacingWidth
            dpP0.Y = CfHem.Y
            Call AddLineBP(CfHem, dpP0)
            dpP0.X = -udtSetting.FacingWidth
            dpP0.Y = CfHem.Y
            dpP1.X = -udtSetting.FacingWidth
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y + 1
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
            Call DrawMarkings(dpP0, dpP1)
            ' The extra marking below the hem is drawn only with a positive seam allowance and no
            ' front closure.
            If udtSetting.SeamAll > 0 Then
                If udtStyle.UClosure = 0 Then
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - udtSetting.SeamAll
                    Call DrawMarkings(CfHem, dpP0)
                End If
            End If

            Call DrawBackLowerOutsideEdge(CbNeckPt, BackFinLength)
            Exit Sub
        End If

        ' Chooses the front lower edge by front closure.
        Select Case udtStyle.UClosure
            Case 11

                Select Case giGarmentType
                    Case 2, 4, 7
                        ' Peplum styles end with a short hem at FinLength and a line from the
                        ' shoulder point to 3 less than FExtension at neck height.
                        If udtStyle.StyleName = "Peplum" Then
                            dpP0.X = 0
                            dpP0.Y = FinLength
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FinLength
                            Call AddLineBP(dpP0, dpP1)

                            dpP0.X = FExtension - 3
                            dpP0.Y = CfNeckPt.Y
                            Call AddLineBP(FShoulderPt, dpP0)

                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FinLength
                            Call AddLineBP(dpP0, dpP1)
                        Else

                            ' CfHem is reassigned here: the front extension across, and
                            ' FrontHemDepth below the finished length. FSideHem sits at the front
                            ' hip width.
                            CfHem.X = -FExtension
                            CfHem.Y = FinLength - udtSetting.FrontHemDepth

                            FSideHem.X = -FHip
                            FSideHem.Y = FinLength

                            Call AddLineBP(CfHem, FSideHem)

                            dpP0.X = FExtension - 3
                            dpP0.Y = 0
                            Call AddLineBP(FShoulderPt, dpP0)

                            dpP1.X = -(FExtension + 1)
                            dpP1.Y = FinLength

                            Call AddLineBP(dpP0, dpP1)

                            dpP0.X = FSideHem.X
                            ' The side line is extended 3 past the finished length, and the edge
                            ' closes back to 1 beyond the extension.
                            dpP0.Y = FinLength + 3
                            Call AddLineBP(FSideHem, dpP0)

                            dpP1.X = -(FExtension + 1)
                            dpP1.Y = FinLength
                            Call AddLineBP(dpP0, dpP1)
                        End If
                    Case 3, 5
                        ' Length 4 turns the edge at Y 0; other lengths turn at the neck Y less
                        ' the front neck depth.
                        Select Case udtStyle.ULength
                            Case 4
                                dpP0.X = 0
                                dpP0.Y = FinLength
                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength

                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = FExtension - 3
                                dpP0.Y = 0
                                Call AddLineBP(FShoulderPt, dpP0)

                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength

                                Call AddLineBP(dpP0, dpP1)

                            Case Else
                                dpP0.X = 0
                                dpP0.Y = FinLength
                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength

                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = FExtension - 3
                                dpP0.Y = CfNeckPt.Y - udtSetting.FNeckDepth
                                Call AddLineBP(FShoulderPt, dpP0)

                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength

                                Call AddLineBP(dpP0, dpP1)

                        End Select

                End Select

            ' Zipper closures: the edge depends on neckline, then collar, garment type and hem
            ' shape.
            Case 3, 15
                Select Case udtStyle.FNeckline
                    Case 3, 5, 6, 16, 17, 22, 23, 26, 28
                        Select Case udtStyle.CollarStyle
                            Case 33
                                dpP0.X = FExtension
                                dpP0.Y = FinLength
                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength

                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength

                                Call AddLineBP(dpP0, dpP1)
                            Case Else
                                If giGarmentType = 4 Then
                                    dpP0.X = FExtension
                                    dpP0.Y = FinLength
                                    dpP1.X = -udtSetting.FacingWidth
                                    dpP1.Y = FinLength

                                    Call AddLineBP(dpP0, dpP1)

                                    dpP0.X = -udtSetting.FacingWidth
                                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = -udtSetting.FacingWidth
                                    dpP1.Y = FinLength
                                    Call AddLineBP(dpP0, dpP1)

                                Else
                                    ' Hem shape 4 reads CfHem.Y as DrawCenterFrontFacing left it
                                    ' and draws a dart pointing FrontHemDepth below it at
                                    ' DartPtHorz.
                                    Select Case udtStyle.HemShape
                                        Case 4
                                            FSideHem.X = -FHip
                                            FSideHem.Y = FinLength

                                            dpP0.X = FExtension
                                            dpP0.Y = CfHem.Y
                                            Call AddLineBP(dpP0, CfHem)

                                            ' reversed drafting dart plotting

                                            dpP0.X = (-udtSetting.DartPtHorz)
                                            dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                            Call AddLineBP(dpP0, CfHem)

                                            dpP0.X = (-udtSetting.DartPtHorz)
                                            dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                            Call AddLineBP(dpP0, FSideHem)

                                            dpP0.X = FSideHem.X
                                            dpP0.Y = FinLength + 3 ' ADD 3 INCHES TO EXTEND SIDE SEAM PAST FINISHED LNEGTH
                                            Call AddLineBP(FSideHem, dpP0)

                                            ' reversed drafting dart plotting
                                            dpP0.X = -udtSetting.FacingWidth
                                            dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                                            dpP1.X = -udtSetting.FacingWidth
                                            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                            Call AddLineBP(dpP0, dpP1)

                                            dpP0.X = FSideHem.X
                                            dpP0.Y = FinLength + 3 ' ADD 3 INCHES TO EXTEND SIDE SEAM PAST FINISHED LNEGTH
                                            dpP1.X = -udtSetting.DartPtHorz
                                            dpP1.Y = CfHem.Y
                                            Call AddLineBP(dpP0, dpP1)

                                            dpP0.X = -udtSetting.FacingWidth
                                            dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                                            dpP1.X = -udtSetting.DartPtHorz
                                            dpP1.Y = CfHem.Y
                                            Call AddLineBP(dpP0, dpP1)

                                        Case 6
                                            ' Hem shape 6: a hem from X -3 to the hip width at the
                                            ' finished length, plus a 3-inch extension closed at
                                            ' -FacingWidth and at the hip width.
                                            dpP0.X = -3
                                            dpP0.Y = FinLength
                                            dpP1.X = -FHip
                                            dpP1.Y = FinLength
                                            Call AddLineBP(dpP0, dpP1)

                                            dpP0.X = -udtSetting.FacingWidth
                                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                                            dpP1.X = -udtSetting.FacingWidth
                                            dpP1.Y = FinLength + 3
                                            Call AddLineBP(dpP0, dpP1)

                                            dpP0.X = -udtSetting.FacingWidth
                                            dpP0.Y = FinLength + 3
                                            dpP1.X = -FHip
                                            dpP1.Y = FinLength + 3
                                            Call AddLineBP(dpP0, dpP1)

                                            dpP0.X = -FHip
                                            dpP0.Y = FinLength
                                            dpP1.X = -FHip
                                            dpP1.Y = FinLength + 3
                                            Call AddLineBP(dpP0, dpP1)

                                        ' Other hem shapes draw only a horizontal line at facing
                                        ' depth from the extension to -FacingWidth.
                                        Case Else
                                            dpP0.X = FExtension
                                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                            dpP1.X = -udtSetting.FacingWidth
                                            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth

                                            Call AddLineBP(dpP0, dpP1)
                                    End Select
                                End If
                        End Select

                    ' Garment type 4 runs the facing down to the finished length; other types end
                    ' at facing depth.
                    Case 4, 7, 9, 10, 15, 18
                        If giGarmentType = 4 Then
                            dpP0.X = FExtension
                            dpP0.Y = FinLength
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FinLength

                            Call AddLineBP(dpP0, dpP1)

                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FinLength

                            Call AddLineBP(dpP0, dpP1)
                        Else
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth

                            Call AddLineBP(dpP0, dpP1)
                        End If

                    Case Else

                        Select Case udtStyle.HemShape
                            Case 4
                                FSideHem.X = -FHip
                                FSideHem.Y = FinLength

                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                Call AddLineBP(dpP0, CfHem)

                                ' reversed drafting dart plotting

                                dpP0.X = (-udtSetting.DartPtHorz)
                                dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                Call AddLineBP(dpP0, CfHem)

                                dpP0.X = (-udtSetting.DartPtHorz)
                                dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                Call AddLineBP(dpP0, FSideHem)

                                dpP0.X = FSideHem.X
                                dpP0.Y = FinLength + 3 ' ADD 3 INCHES TO EXTEND SIDE SEAM PAST FINISHED LNEGTH
                                Call AddLineBP(FSideHem, dpP0)

                                ' reversed drafting dart plotting
                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = FSideHem.X
                                dpP0.Y = FinLength + 3 ' ADD 3 INCHES TO EXTEND SIDE SEAM PAST FINISHED LNEGTH
                                dpP1.X = -udtSetting.DartPtHorz
                                dpP1.Y = CfHem.Y
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                                dpP1.X = -udtSetting.DartPtHorz
                                dpP1.Y = CfHem.Y
                                Call AddLineBP(dpP0, dpP1)

                            Case 6
                                dpP0.X = -3
                                dpP0.Y = FinLength
                                dpP1.X = -FHip
                                dpP1.Y = FinLength
                                Call AddLineBP(dpP0, dpP1)

                                ' BACK Point
                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                                ' side Point
                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength + 3

                                Call AddLineBP(dpP0, dpP1)


                                ' hem edge
                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = FinLength + 3

                                dpP1.X = -FHip
                                dpP1.Y = FinLength + 3

                                Call AddLineBP(dpP0, dpP1)


                                ' hem &  side seams

                                ' reversed drafting dart plotting
                                dpP0.X = -FHip
                                dpP0.Y = FinLength

                                dpP1.X = -FHip
                                dpP1.Y = FinLength + 3

                                Call AddLineBP(dpP0, dpP1)

                            ' Other hem shapes draw a front lower edge only for garment type 4;
                            ' other types draw nothing here.
                            Case Else
                                If giGarmentType = 4 Then
                                    dpP0.X = FExtension
                                    dpP0.Y = FinLength
                                    dpP1.X = -udtSetting.FacingWidth
                                    dpP1.Y = FinLength

                                    Call AddLineBP(dpP0, dpP1)

                                    dpP0.X = -udtSetting.FacingWidth
                                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = -udtSetting.FacingWidth
                                    dpP1.Y = FinLength

                                    Call AddLineBP(dpP0, dpP1)
                                End If

                        End Select

                End Select

            ' Closure 12 draws markings rather than cut lines down the facing side, plus a hem
            ' line. With a positive seam allowance, the markings repeat outside by it; FacingWidth
            ' 3 and SeamAll 0.625 put them at X -3.625.
            Case 12
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FinLength
                Call DrawMarkings(dpP0, dpP1)

                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = FinLength
                dpP1.X = 0
                dpP1.Y = FinLength
                Call AddLineBP(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth + udtSetting.SeamAll
                    dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.SeamAll
                    Call DrawMarkings(dpP0, dpP1)

                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FinLength - udtSetting.SeamAll

                    dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.Y = FinLength - udtSetting.SeamAll
                    Call DrawMarkings(dpP0, dpP1)
                End If


            ' No closure: a horizontal edge at facing depth from the extension to -FacingWidth.
            ' Front necklines outside the listed values draw nothing.
            Case 0, 5
                Select Case udtStyle.FNeckline
                    Case 3, 5, 6, 16, 17, 19, 22, 23, 26, 28
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)

                    Case 7
                        dpP0.X = FExtension
                        ' Neckline 7 takes its height from the Cf measurement and twice the bust
                        ' adjustment: Cf 14, BustAdj 0.5 and FacingWidth 3 give 14 + 1 + 1 - 3 =
                        ' 13.
                        dpP0.Y = udtMeas.Cf + 1 + (BustAdj * 2) - udtSetting.FacingWidth
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = udtMeas.Cf + 1 + (BustAdj * 2) - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)

                    Case 4
                        dpP0.X = FExtension
                        ' Neckline 4 uses the same measurement-based height with 0.5 in place of
                        ' 1.
                        dpP0.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) - udtSetting.FacingWidth
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = udtMeas.Cf + 0.5 + (BustAdj * 2) - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)

                    Case 9, 10, 15, 18
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)

                End Select

            ' Hidden placket closures draw no front lower edge here; the back lower edge below is
            ' still drawn.
            Case 7

            Case Else
                Select Case udtStyle.FNeckline
                    Case 4, 7
                        dpP0.X = -udtSetting.FacingWidth
                        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = FinLength
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)

                    Case Else
                        Select Case udtStyle.HemShape
                            Case 4
                                FSideHem.X = -FHip
                                FSideHem.Y = FinLength

                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                Call AddLineBP(dpP0, CfHem)

                                ' reversed drafting dart plotting

                                dpP0.X = (-udtSetting.DartPtHorz)
                                dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                Call AddLineBP(dpP0, CfHem)

                                dpP0.X = (-udtSetting.DartPtHorz)
                                dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                Call AddLineBP(dpP0, FSideHem)

                                dpP0.X = FSideHem.X
                                dpP0.Y = FinLength + 3 ' ADD 3 INCHES TO EXTEND SIDE SEAM PAST FINISHED LNEGTH
                                Call AddLineBP(FSideHem, dpP0)

                                ' reversed drafting dart plotting
                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = FSideHem.X
                                dpP0.Y = FinLength + 3 ' ADD 3 INCHES TO EXTEND SIDE SEAM PAST FINISHED LNEGTH
                                dpP1.X = -udtSetting.DartPtHorz
                                dpP1.Y = CfHem.Y
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                                dpP1.X = -udtSetting.DartPtHorz
                                dpP1.Y = CfHem.Y
                                Call AddLineBP(dpP0, dpP1)

                            Case 6
                                dpP0.X = -3
                                dpP0.Y = FinLength
                                dpP1.X = -FHip
                                dpP1.Y = FinLength
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth

                                dpP1.X = -udtSetting.FacingWidth
                                dpP1.Y = FinLength + 3
                                Call AddLineBP(dpP0, dpP1)

                                dpP0.X = -udtSetting.FacingWidth
                                dpP0.Y = FinLength + 3
                                dpP1.X = -FHip
                                dpP1.Y = FinLength + 3
                                Call AddLineBP(dpP0, dpP1)

                                ' side seam
                                dpP0.X = -FHip
                                dpP0.Y = FinLength

                                dpP1.X = -FHip
                                dpP1.Y = FinLength + 3

                                Call AddLineBP(dpP0, dpP1)

                            Case Else
                                ' A tie front ends its facing side at Y 0 and draws a hem from the
                                ' extension to center front at the finished length.
                                If udtStyle.StyleName = "Tie Front" Then
                                    dpP0.X = -udtSetting.FacingWidth
                                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = -udtSetting.FacingWidth
                                    dpP1.Y = 0
                                    Call AddLineBP(dpP0, dpP1)

                                    ' side point
                                    dpP0.X = FExtension
                                    dpP0.Y = FinLength
                                    dpP1.X = 0
                                    dpP1.Y = FinLength
                                    Call AddLineBP(dpP0, dpP1)

                                Else
                                    ' back neck point
                                    dpP0.X = -udtSetting.FacingWidth
                                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                                    dpP1.X = -udtSetting.FacingWidth
                                    dpP1.Y = FinLength
                                    Call AddLineBP(dpP0, dpP1)

                                    ' side point
                                    dpP0.X = FExtension
                                    dpP0.Y = FinLength
                                    dpP1.X = -udtSetting.FacingWidth
                                    dpP1.Y = FinLength
                                    Call AddLineBP(dpP0, dpP1)
                                End If
                        End Select
                End Select
        End Select

        ' Reached by every closure except the neck finish 2 path, which draws the back edge itself
        ' before leaving.
        Call DrawBackLowerOutsideEdge(CbNeckPt, BackFinLength)

    End Sub
    ''' <summary>
    ''' Draws the back facing's lower outside edge by back closure and neckline. BackFinLength
    ''' arrives already less CbExtension.
    ''' </summary>
    Friend Sub DrawBackLowerOutsideEdge(ByVal CbNeckPt As modStructures.Point2d, ByVal BackFinLength As Double)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)
        Select Case udtStyle.BClosure
            ' Closures 0 to 2 draw only a short horizontal line at facing depth going away from
            ' center back. Necklines 2, 3, 5 and 6 make it one inch longer: CbNeckPt.X -8 and
            ' FacingWidth 3 give -8 to -4. Other necklines draw nothing.
            Case 0 To 2
                Select Case udtStyle.BNeckline
                    Case 2, 3, 5, 6
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)
                    Case 4, 10, 11
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
                        dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        Call AddLineBP(dpP0, dpP1)
                    Case Else

                End Select
            ' Other closures draw a vertical edge down to BackFinLength, then a hem to BExtension
            ' past center back. BackFinLength -13 and BExtension 0.5 with CbNeckPt.X -8 end at
            ' (-8.5, -13).
            Case Else
                Select Case udtStyle.BNeckline
                    Case 1, 4, 10, 11, 17
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth
                        dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth
                        dpP0.Y = BackFinLength
                        dpP1.X = CbNeckPt.X - BExtension
                        dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)

                    Case Else
                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP0.Y = CbNeckPt.Y - udtSetting.FacingWidth
                        dpP1.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = CbNeckPt.X + udtSetting.FacingWidth + 1
                        dpP0.Y = BackFinLength
                        dpP1.X = CbNeckPt.X - BExtension
                        dpP1.Y = BackFinLength
                        Call AddLineBP(dpP0, dpP1)

                End Select

        End Select

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
    End Sub

    ''' <summary>
    ''' Draws the center front facing outline through the closure routine for the front closure,
    ''' then labels the piece. CfHem starts at center front at the finished length and is passed to
    ''' the closure routine. The parameter FExtension hides the module field of that name.
    ''' </summary>
    Friend Sub DrawCenterFrontFacing(ByVal FinLength As Double, ByVal FExtension As Double)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

        Dim FNeckPt As modStructures.Point2d
        Dim FBackNeckPt As modStructures.Point2d

        GetCfNeckPoint(FNeckPt)

        FBackNeckPt.X = gdpFNeckPt.X
        FBackNeckPt.Y = gdpFNeckPt.Y

        CfHem.X = 0
        CfHem.Y = FinLength
        ' Neck finish 2 moves the hem 6 below the facing depth, matching DrawLowerOutsideEdge.
        If udtStyle.NeckFinish = 2 Then
            CfHem.Y = FNeckPt.Y - udtSetting.FacingWidth - 6
        End If
        ' This sets the module-level HemAllowance that the closure routines below receive.
        HemAllowance = udtSetting.SeamAll

        Select Case udtStyle.UClosure
            ' Closures with no opening end the facing at the facing depth instead of the finished
            ' length.
            Case 0, 5, 14
                CfHem.X = 0
                CfHem.Y = FNeckPt.Y - udtSetting.FacingWidth
                Call DrawFrontNoClosure(FExtension, FNeckPt, CfHem, HemAllowance, 0, 129, colFacingFront)

            Case 1, 2
                Call DrawSingleBreastedClosure(FExtension, FNeckPt, CfHem, HemAllowance, 129, colFacingFront)

            ' Zipper closures also end at facing depth unless the garment type is 4, which keeps
            ' the finished-length hem.
            Case 3, 17, 18
                ' face in zipper fronts
                If giGarmentType <> 4 Then
                    CfHem.X = 0
                    CfHem.Y = FNeckPt.Y - udtSetting.FacingWidth
                End If
                Call DrawFrontZipperClosure(FExtension, FNeckPt, CfHem, HemAllowance, 0, 129, colFacingFront)

            Case 15
                Call DrawFrontZipperClosure(FExtension, FNeckPt, CfHem, HemAllowance, 0, 129, modLayerConstants.colFacingFront)

            Case 13
                ' The surplice routine receives a copy of the global gdpFNeckPt instead of the
                ' point from GetCfNeckPoint.
                Call DrawSurpliceClosure(FExtension, FBackNeckPt, CfHem, HemAllowance, 129, colFacingFront)

            Case 8
                Call DrawButtonPlacketClosure(FExtension, FNeckPt, CfHem, HemAllowance, 129, colFacingFront)

            Case 7
                Call DrawHiddenPlacketClosure(FExtension, FNeckPt, CfHem, HemAllowance, 129, colFacingFront)

            Case 11
                Call DrawVeeFrontClosure(FExtension, FNeckPt, CfHem, 129, colFacingFront)

            Case 12
                Call DrawDiagonalClosure(FExtension, FNeckPt, CfHem, HemAllowance, 129, colFacingFront)

        End Select

        ' The label sits 0.25 inside the facing width and 0.5 below the neck; FacingWidth 3 puts
        ' it at X -2.75.
        dpP0.X = -(udtSetting.FacingWidth - 0.25)
        dpP0.Y = FNeckPt.Y - 0.5
        gsPieceName = "Neck Facing Front"
        Call DrawText(dpP0, 129)
    End Sub
    ''' <summary>
    ''' Draws the center back facing outline for the back closure, then labels the piece. The
    ''' caller's hem allowance goes through GetHemAllowance first. Closures without a case draw no
    ''' outline here, though the label is still placed.
    ''' </summary>
    Friend Sub DrawCenterBackFacing(ByVal BackFinLength As Double, ByVal HemAllowance As Double, ByVal BExtension As Double)
        Dim BNeckPt As New Point2d
        Dim CbFacingNotch As New Point2d
        Dim CbBackNeckPt As New Point2d

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)

        GetHemAllowance(HemAllowance)

        GetCbNeckPoint(BNeckPt)

        CbBackNeckPt.X = gdpBNeckPt.X
        CbBackNeckPt.Y = gdpBNeckPt.Y

        If udtStyle.NeckFinish = 2 Then
            CbFacingNotch.Y = BNeckPt.Y - udtSetting.FacingWidth - 6
        End If

        ' Closure 0 and the zipper closures end at facing depth at center back. Overlap (4) and
        ' placket (3) closures run to BackFinLength and use the back extension.
        Select Case udtStyle.BClosure
            Case 0
                CbFacingNotch.X = -gdBodyWidth
                CbFacingNotch.Y = BNeckPt.Y - udtSetting.FacingWidth
                Call DrawBackNoClosure(BNeckPt, CbFacingNotch, HemAllowance)

            Case 1, 2, 16, 20
                CbFacingNotch.X = -gdBodyWidth
                CbFacingNotch.Y = BNeckPt.Y - udtSetting.FacingWidth
                Call DrawBackZipperClosure(BNeckPt, CbFacingNotch, HemAllowance)

            Case 4
                CbFacingNotch.X = -gdBodyWidth
                CbFacingNotch.Y = BackFinLength
                Call DrawBackOverlapClosure(BExtension, BNeckPt, CbFacingNotch, HemAllowance)

            Case 3
                CbFacingNotch.X = -gdBodyWidth
                CbFacingNotch.Y = BackFinLength
                Call DrawBackPlacketClosure(BExtension, BNeckPt, CbFacingNotch, HemAllowance)

        End Select

        ' With gdBodyWidth 8 and FacingWidth 3, the label sits at X -7, one inch below the back
        ' neck.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BNeckPt.Y - (udtSetting.FacingWidth / 3)
        gsPieceName = "Neck Facing Back"
        Call DrawText(dpP0, 139)

        ' Restores the front layer and color for the caller's next front drawing.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)

    End Sub
    ''' <summary>
    ''' Fills the front and back facing extensions from the button width and closures, and sets the
    ''' global hemline extensions alongside. The two button-width tests together set BtnExt for
    ''' every value: 0.25 below 0.75, otherwise 0.5.
    ''' </summary>
    Friend Sub GetFacingExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
        Dim BtnExt As Double
        If udtSetting.ButtonWidth < 0.75 Then
            BtnExt = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            BtnExt = 0.5
        End If

        ' Neckline 28 adds 0.25 to the button allowance, so a 1-inch button gives 0.75.
        If udtStyle.FNeckline = 28 Then
            BtnExt = BtnExt + 0.25
        End If
        Select Case udtStyle.UClosure
            Case 1
                ' A single-breasted front extends half the button plus BtnExt: button 0.5 gives
                ' 0.25 + 0.25 = 0.5, and button 1 gives 1.0.
                FExtension = (udtSetting.ButtonWidth / 2) + BtnExt
                gdFHemlineExt = (udtSetting.ButtonWidth / 2) + BtnExt

            Case 13
                ' The surplice facing extends 1 past the dart point, while its hemline extension
                ' is 0.25 short of it.
                FExtension = udtSetting.DartPtHorz + 1
                gdFHemlineExt = udtSetting.DartPtHorz - 0.25

            Case 2
                ' Closure 2 adds the dart point less 1 to the single-breasted amount; DartPtHorz 4
                ' and button 0.5 give 3.5.
                FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + BtnExt)
                gdFHemlineExt = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + BtnExt)

            Case 3, 15
                FExtension = 0
                gdFHemlineExt = 0

            Case 7
                ' The hidden placket facing is seven button extensions less 0.5 (button 0.5 gives
                ' 0.5 * 7 - 0.5 = 3.0), while its hemline extension stays one button extension.
                FExtension = ((udtSetting.ButtonWidth / 2) + BtnExt) * 7 - 0.5
                gdFHemlineExt = (udtSetting.ButtonWidth / 2) + BtnExt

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
                BExtension = (udtSetting.ButtonWidth / 2) + BtnExt
                gdBHemlineExt = (udtSetting.ButtonWidth / 2) + BtnExt

            Case 4
                ' The back overlap extends three quarters of half the back width; BWidth 16 gives
                ' 6, with no hemline extension.
                BExtension = (udtMeas.BWidth / 2) * 0.75
                gdBHemlineExt = 0

            Case Else
                BExtension = 0
                gdBHemlineExt = 0

        End Select
    End Sub
End Module
