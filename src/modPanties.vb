''' <summary>
''' Drafts stretch-knit panty patterns on CAD layers from shared measurements (udtMeas), settings
''' (udtSetting) and style choices, with one routine per cut: plain, princess-seamed, bloomers,
''' waist-height, thong and string bikini. Each routine works out quarter-circumference widths
''' scaled by a stretch reduction and builds front and back outlines point by point in the shared
''' scratch points dpP0–dpP2. It records waist and leg lengths in global gd… fields, adds seam
''' allowances when SeamAll is positive, and then passes each layer with an offset to
''' SeparatePieces. Front pieces run from the centre-front fold at x = 0 toward negative x, while
''' back pieces are measured inward from x = -gdBodyWidth. PantiesFront and PrincessPantiesFront
''' draw the front and then call their back routine, and the back routines' Bikinis branch reads
''' FHip left by the front, so a front routine has to run first.
''' </summary>
Friend Module modPanties
    ''' <summary>
    ''' Module-level state shared by every routine and kept between calls. Most values are
    ''' reassigned at the start of each routine, but the back routines read FHip in their Bikinis
    ''' branch without setting it, so FHip holds whatever the last front routine computed.
    ''' </summary>
    Private CfWaistPt, CbWaistPt, FSideWaist, FSideHip, BSideWaist, BSideHip As Point2d
    ''' <summary>
    ''' TempLegLength holds a crotch arc length that is later added into gdFLegLength. dAngle is the
    ''' waist tilt used by Bloomers, BCrotch is the back crotch depth, and CBack is the back length
    ''' used by StringBikiniPanties.
    ''' </summary>
    Private TempLegLength, dAngle, BCrotch, CBack As Double
    ''' <summary>
    ''' RDart1 is the front princess-seam point filled by GetFrontDartPoint and LDart1 the back one
    ''' filled by GetBackDartPoint. P0 and P1 are working points on the waist or leg curve in
    ''' Bloomers and ThongFront.
    ''' </summary>
    Private RDart1, LDart1, P0, P1 As Point2d
    ''' <summary>
    ''' Scratch length reused for many measurements; in WaistHeightPanties and StringBikiniPanties
    ''' it carries the first leg arc until it is added into gdFLegLength.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Scratch points reassigned for every guide curve, line, label position and placement offset.
    ''' Leftover values matter only where a step reads them on purpose: in Bloomers, the second
    ''' LinePt reads dpP1 as the first one wrote it.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d
    'variables for equations
    Private FHip, BHip, FWaist, BWaist, Crotch, CFront, dHipDepth, FInseam, dHipHeight As Double
    ''' <summary>
    ''' Side point found on the thong's hip guide curve, computed separately for the front and then
    ''' the back in ThongFront.
    ''' </summary>
    Private SideAtHip As Point2d

    ''' <summary>
    ''' Draws the plain panty front on layer 131 and then calls PantiesBack, so one call yields both
    ''' pieces. Any exception from either piece ends up in the Catch below.
    ''' </summary>
    Friend Sub PantiesFront()
        Try
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' Garment types 10 and 11 scale by StretchReduction and all others by
            ' PantyStretchReduction. Example: HipCir 38, HipEase 2 and a reduction of 0.9 give
            ' FHip = 40 / 4 × 0.9 = 9.
            Select Case giGarmentType
                Case 10, 11
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                Case Else
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
            End Select
            ' FInseam is half the crotch width, and the side guide works with the hip depth less
            ' 2; for example, HipDepth 9 gives dHipDepth 7.
            FInseam = udtSetting.CrotchWidth / 2
            dHipDepth = udtSetting.HipDepth - 2


            ' Both named styles build a three-point guide from the waist width at y = 0 down to
            ' the hip width near dHipDepth, and receive FSideWaist back from LocatePtArc at
            ' dHipHeight. Hip Huggers use a third of dHipDepth (7 gives about 2.33) and Bikinis
            ' use half (3.5).
            Select Case udtStyleText.PantyStyle
                Case "Hip Huggers"
                    dHipHeight = dHipDepth / 3
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 1 / 4)
                    dpP2.X = -FHip
                    dpP2.Y = -dHipDepth
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                Case "Bikinis"
                    dHipHeight = dHipDepth / 2
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 1 / 2)
                    dpP2.X = -FHip
                    dpP2.Y = -(dHipDepth - 1 / 8)
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                ' With any other style text the side waist stays at y = 0, so the waist runs
                ' straight from centre front to -FWaist.
                Case Else
                    FSideWaist.X = -FWaist
                    FSideWaist.Y = 0
                    FSideHip.X = -FHip
                    FSideHip.Y = udtSetting.HipDepth - 2
            End Select

            'front
            'waistline
            CfWaistPt.X = 0
            ' Centre front is placed level with the side waist, so the waistline drawn next is
            ' horizontal.
            CfWaistPt.Y = FSideWaist.Y
            ' Type 10, and type 11 with the Maillot silhouette, follow ULength: 1 draws a plain
            ' line and records its length, and 3 hands the line to DrawSkirtFrontCasing. Any other
            ' ULength draws no waist here and leaves gdFWaistLength at its previous value. Every
            ' other case draws the plain line.
            Select Case giGarmentType
                Case Is = 10
                    Select Case udtStyle.ULength
                        Case Is = 1                                         'regular
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                        Case Is = 3                                         'with casing
                            DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 131, colYFront)
                    End Select
                Case Is = 11
                    Select Case udtStyleText.Silhouette
                        Case Is = "Maillot"                                            'French Cut Leotards only
                            Select Case udtStyle.ULength
                                Case Is = 1                                         'regular
                                    AddLineBP(CfWaistPt, FSideWaist)
                                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                                Case Is = 3                                         'with casing
                                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 131, colYFront)
                            End Select
                        Case Else 'Is = "Tankini" Or "Bikini"
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End Select
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            End Select


            ' The leg cut starts from the side and centre waist points; choosing a crotch panel
            ' switches to the panel variant.
            If udtStyle.CrotchPanel Then
                FrontPanelLegCut(FSideWaist, CfWaistPt)
            Else

                FrontLegCut(FSideWaist, CfWaistPt)
            End If

            ' Label sits 4 left of the centre front and half a unit below the side waist.
            dpP0.X = -4
            dpP0.Y = FSideWaist.Y - 1 / 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 131)

            'add seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If
            ' Vertical placement: sleeved Maillot and Bikini, and every Tankini, drop by FinLength
            ' + 5, and type 10 sleeved drops by RaiseWaist as well. Unsleeved pieces drop by 4 and
            ' other garment types by 10. Example: FinLength 20 gives y = -25.
            Select Case udtStyleText.Silhouette
                Case Is = "Maillot"                                            'French Cut Leotards only
                    If udtStyle.LStyle > 0 Then ' sleeved
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 5)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If
                Case Is = "Tankini"
                    dpP0.X = 0
                    dpP0.Y = -(udtSetting.FinLength + 5)
                Case Is = "Bikini"
                    If udtStyle.LStyle > 0 Then 'sleeved
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 5)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If
                Case Else
                    Select Case giGarmentType
                        Case 10
                            If udtStyle.LStyle > 0 Then ' sleeved
                                dpP0.X = 0
                                dpP0.Y = -(udtSetting.FinLength + 5 + udtSetting.RaiseWaist)
                            Else
                                dpP0.X = 0
                                dpP0.Y = -4
                            End If
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = -10
                    End Select
            End Select
            SeparatePieces(131, dpP0)

            ' The back runs after the front so it can reuse module fields the front set, notably
            ' FHip in its Bikinis branch.
            PantiesBack()
        Catch ex As Exception
            ' Log the exception message
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GetCurrentMethod names this routine, so the report says PantiesFront even when the
            ' failure arose inside PantiesBack.
            GeneralError(sMod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the plain panty back on layer 132, mirrored across the body: x values are measured in
    ''' from -gdBodyWidth. This routine has no handler of its own, so when PantiesFront calls it,
    ''' its exceptions reach that method's Catch.
    ''' </summary>
    Friend Sub PantiesBack()
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        ' Same quarter-width rule as the front. Example: gdBodyWidth 20 and BWaist 7 put the side
        ' waist at x = -13.
        Select Case giGarmentType
            Case 10, 11
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
            Case Else
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.PantyStretchReduction
        End Select

        dHipDepth = udtSetting.HipDepth - 2
        Select Case udtStyleText.PantyStyle
            Case "Hip Huggers"
                dHipHeight = dHipDepth / 3
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -dHipDepth
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            ' This guide takes its hip X from FHip, the value left by the front routine; it is
            ' computed from HipCir with the same formula as BHip, so the two agree when the front
            ' ran with the same settings.
            Case "Bikinis"
                dHipHeight = dHipDepth / 2
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - FHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - FHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            Case Else
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = 0
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = udtSetting.HipDepth - 2
        End Select

        'back
        'waistline
        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = BSideWaist.Y
        ' Same waist rules as the front: ULength 1 draws the line and records gdBWaistLength, 3
        ' draws the casing, and any other value for these cases draws nothing and leaves the
        ' length unchanged.
        Select Case giGarmentType
            Case Is = 10
                Select Case udtStyle.ULength
                    Case Is = 1                                         'regular
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    Case Is = 3                                         'with casing
                        DrawSkirtBackCasing(CbWaistPt, BSideWaist, 132, colYBack)
                End Select
            Case Is = 11
                Select Case udtStyleText.Silhouette
                    Case Is = "Maillot"                                            'French Cut Leotards only
                        Select Case udtStyle.ULength
                            Case Is = 1                                         'regular
                                AddLineBP(CbWaistPt, BSideWaist)
                                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                            Case Is = 3                                         'with casing
                                DrawSkirtBackCasing(CbWaistPt, BSideWaist, 132, colYBack)
                        End Select
                    Case Else 'Is = "Tankini" Or "Bikini"
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End Select
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        If udtStyle.CrotchPanel Then
            BackPanelLegCut(BSideWaist, CbWaistPt)
        Else
            BackLegCut(BSideWaist, CbWaistPt)
        End If

        ' Back label goes 1 inside the centre back and 2 below the waist.
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = BSideWaist.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 132)

        'add seams
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        ' A zero gdBackXOffset is replaced with -4 and written back to the global, so later
        ' routines also see -4.
        If gdBackXOffset = 0 Then gdBackXOffset = -4
        ' Vertical placement uses the same silhouette rules as the front, with gdBackXOffset as
        ' the horizontal offset.
        Select Case udtStyleText.Silhouette
            Case Is = "Maillot"                                            'French Cut Leotards only
                If udtStyle.LStyle > 0 Then ' sleeved
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 5)
                Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -4
                End If
            Case Is = "Tankini"
                dpP0.X = gdBackXOffset
                dpP0.Y = -(udtSetting.FinLength + 5)
            Case Is = "Bikini"
                If udtStyle.LStyle > 0 Then 'sleeved
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 5)
                Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -4
                End If
            Case Else
                Select Case giGarmentType
                    Case 10
                        If udtStyle.LStyle > 0 Then ' sleeved
                            dpP0.X = gdBackXOffset
                            dpP0.Y = -(udtSetting.FinLength + 5 + udtSetting.RaiseWaist)
                        Else
                            dpP0.X = gdBackXOffset
                            dpP0.Y = -4
                        End If
                    Case Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -10
                End Select
        End Select

        SeparatePieces(132, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a princess-seamed front as two pieces, the centre front on layer 131 and the side
    ''' front on layer 133, split at the seam point from GetFrontDartPoint. It then draws the back
    ''' that the dart style text selects.
    ''' </summary>
    Friend Sub PrincessPantiesFront()
        Try
            ' A local Double starts at 0, so TempLength lifts the centre front only when LDarts =
            ' 2; otherwise the centre-front and side waists stay level.
            Dim TempLength As Double
            Dim LDart As Point2d
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' Only the X of RDart1 and LDart is kept; both Y values are reset from the waist
            ' heights further down.
            GetFrontDartPoint(RDart1, LDart)
            Select Case giGarmentType
                Case 10, 11
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                Case Else
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
            End Select
            FInseam = udtSetting.CrotchWidth / 2
            dHipDepth = udtSetting.HipDepth - 2
            
            ' Same side waist as PantiesFront. With LDarts = 2 the centre-front lift is 2 ×
            ' dHipHeight for Hip Huggers, 1.5 × dHipHeight for Bikinis and 0.6 × dHipDepth
            ' otherwise. For dHipDepth 7 these give about 4.67, 5.25 and 4.2.
            Select Case udtStyleText.PantyStyle
                Case "Hip Huggers"
                    dHipHeight = dHipDepth / 3
                    If udtStyle.LDarts = 2 Then
                        TempLength = dHipHeight * 2
                    End If
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 1 / 4)
                    dpP2.X = -FHip
                    dpP2.Y = -dHipDepth
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                Case "Bikinis"
                    dHipHeight = dHipDepth / 2
                    If udtStyle.LDarts = 2 Then
                        TempLength = dHipHeight * 1.5
                    End If
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 1 / 2)
                    dpP2.X = -FHip
                    dpP2.Y = -(dHipDepth - 1 / 8)
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                Case Else
                    If udtStyle.LDarts = 2 Then
                        TempLength = dHipDepth * 0.6
                    End If
                    FSideWaist.X = -FWaist
                    FSideWaist.Y = 0
                    FSideHip.X = -FHip
                    FSideHip.Y = udtSetting.HipDepth - 2
            End Select

            'front
            'waistline
            CfWaistPt.X = 0
            ' The seam splits the waist at one X. RDart1, the centre-front end, takes the raised
            ' centre-front height, and LDart, the side-front end, takes the side height. Both
            ' points are copied into the gdpEmpire globals.
            CfWaistPt.Y = FSideWaist.Y + TempLength
            RDart1.Y = CfWaistPt.Y
            LDart.X = RDart1.X
            LDart.Y = FSideWaist.Y
            gdpEmpireFRDart.X = RDart1.X
            gdpEmpireFRDart.Y = RDart1.Y

            gdpEmpireFLDart.X = LDart.X
            gdpEmpireFLDart.Y = LDart.Y
            ' Types 10 and 11 with ULength 3 draw both waist segments through
            ' DrawSkirtGoredFrontCasing. Otherwise the centre segment goes on layer 131 and the
            ' side segment on 133. gdFWaistLength records the whole centre-to-side distance, not
            ' the length of either segment.
            Select Case giGarmentType
                Case Is = 10, 11
                    Select Case udtStyle.ULength
                        Case Is = 3                                         'with casing
                            DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, 131, colYFront, 133, colYSFront)
                        Case Else
                            gActiveCAD.SetLayer(-1, 131)
                            gActiveCAD.SetColor(-1, colYFront)
                            AddLineBP(CfWaistPt, RDart1)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                            gActiveCAD.SetLayer(-1, 133)
                            gActiveCAD.SetColor(-1, colYSFront)
                            AddLineBP(LDart, FSideWaist)
                    End Select
                Case Else
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                    gActiveCAD.SetLayer(-1, 133)
                    gActiveCAD.SetColor(-1, colYSFront)
                    AddLineBP(LDart, FSideWaist)
            End Select

            ' Layer 131 is set again because the waist step can leave 133 active. The side-front
            ' label is placed 1 inside its side point.
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            dpP0.X = -3
            dpP0.Y = FSideWaist.Y - 1 / 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 131)
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FSideWaist.Y - 1 / 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 133)

            'leg cut
            If udtStyle.CrotchPanel Then
                FrontPanelPrincessLegCut(FSideWaist, CfWaistPt)
            Else

                FrontPrincessLegCut(FSideWaist, CfWaistPt)
            End If
            ' add seams

            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(133, colYSFront, True)
            End If

            'separate func 
            If gdBackXOffset = 0 Then gdBackXOffset = -4
            Select Case udtStyleText.Silhouette
                Case Is = "Maillot"                                            'French Cut Leotards only
                    If udtStyle.LStyle > 0 Then ' sleeved
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 5)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If
                Case Is = "Tankini"
                    dpP0.X = 0
                    dpP0.Y = -(udtSetting.FinLength + 5)
                Case Is = "Bikini"
                    If udtStyle.LStyle > 0 Then 'sleeved
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 5)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If
                Case Else
                    Select Case giGarmentType
                        Case 10
                            If udtStyle.LStyle > 0 Then ' sleeved
                                dpP0.X = 0
                                dpP0.Y = -(udtSetting.FinLength + 5 + udtSetting.RaiseWaist)
                            Else
                                dpP0.X = 0
                                dpP0.Y = -4
                            End If
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = -10
                    End Select
            End Select
            ' The front and the side front share the vertical offset; the side front differs only
            ' by X = -3.
            SeparatePieces(131, dpP0)
            dpP0.X = -3
            SeparatePieces(133, dpP0)

            'back
            Select Case udtStyleText.LDarts
                Case "Princess"
                    PrincessPantiesBack()
                Case "Shirred"
                    PantiesBack()
            End Select
        Catch ex As Exception
            ' Log the exception message
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try


    End Sub
    ''' <summary>
    ''' Draws the back as a centre back (layer 132) and a side back (layer 134), split at LDart1.
    ''' Like PantiesBack it reads FHip in its Bikinis branch and has no handler of its own.
    ''' </summary>
    Friend Sub PrincessPantiesBack()
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        ' Both arguments are LDart1. Only its X is used afterwards, because its Y is reset to the
        ' side waist height before any drawing.
        GetBackDartPoint(LDart1, LDart1)
        Select Case giGarmentType
            Case 10, 11
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
            Case Else
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.PantyStretchReduction

        End Select

        dHipDepth = udtSetting.HipDepth - 2
        Select Case udtStyleText.PantyStyle
            Case "Hip Huggers"
                dHipHeight = dHipDepth / 3
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 1 / 4)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -dHipDepth
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            Case "Bikinis"
                dHipHeight = dHipDepth / 2
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - FHip)
                dpP1.Y = -(dHipDepth - 1 / 2)
                dpP2.X = -(gdBodyWidth - FHip)
                dpP2.Y = -(dHipDepth - 1 / 8)
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            Case Else
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = 0
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = udtSetting.HipDepth - 2
        End Select

        'back
        'waistline
        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = BSideWaist.Y
        ' Unlike the front, the back seam point is not raised: it sits at the side waist height,
        ' and both gdpEmpireBRDart and gdpEmpireBLDart receive this same point.
        LDart1.Y = BSideWaist.Y
        gdpEmpireBRDart.X = LDart1.X
        gdpEmpireBRDart.Y = LDart1.Y
        gdpEmpireBLDart.X = LDart1.X
        gdpEmpireBLDart.Y = LDart1.Y
        ' Types 11 and 10 run identical code. ULength 3 goes through DrawSkirtGoredBackCasing, and
        ' any other value draws the centre segment on 132 and the side segment on 134.
        ' gdBWaistLength is the full distance from centre back to side.
        Select Case giGarmentType
            Case Is = 11
                Select Case udtStyle.ULength
                    Case Is = 3                                         'with casing
                        DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, 132, colYBack, 134, colYSBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 132)
                        gActiveCAD.SetColor(-1, colYBack)
                        AddLineBP(CbWaistPt, LDart1)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

                        gActiveCAD.SetLayer(-1, 134)
                        gActiveCAD.SetColor(-1, colYSBack)
                        AddLineBP(LDart1, BSideWaist)
                End Select
            Case Is = 10
                Select Case udtStyle.ULength
                    Case Is = 3                                         'with casing
                        DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, 132, colYBack, 134, colYSBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 132)
                        gActiveCAD.SetColor(-1, colYBack)
                        AddLineBP(CbWaistPt, LDart1)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

                        gActiveCAD.SetLayer(-1, 134)
                        gActiveCAD.SetColor(-1, colYSBack)
                        AddLineBP(LDart1, BSideWaist)
                End Select
            Case Else
                gActiveCAD.SetLayer(-1, 132)
                gActiveCAD.SetColor(-1, colYBack)
                AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

                gActiveCAD.SetLayer(-1, 134)
                gActiveCAD.SetColor(-1, colYSBack)
                AddLineBP(LDart1, BSideWaist)
        End Select

        ' Each label sits 1 inside its piece's left edge (centre back or seam point) and 2 below
        ' the waist.
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = BSideWaist.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 132)
        dpP0.X = LDart1.X + 1
        dpP0.Y = BSideWaist.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 134)

        'leg cut
        If udtStyle.CrotchPanel Then
            BackPanelPrincessLegCut(BSideWaist, CbWaistPt)
        Else

            BackPrincessLegCut(BSideWaist, CbWaistPt)
        End If

        ' add seams
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(134, colYSBack, True)
        End If

        'separate func 
        If gdSideBackXOffset = 0 Then gdSideBackXOffset = -7
        If gdBackXOffset = 0 Then gdBackXOffset = -10

        ' Vertical placement follows the same silhouette rules as the front, with
        ' gdSideBackXOffset as the side back's horizontal offset.
        Select Case udtStyleText.Silhouette
            Case Is = "Maillot"                                            'French Cut Leotards only
                If udtStyle.LStyle > 0 Then ' sleeved
                    dpP0.X = gdSideBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 5)
                Else
                    dpP0.X = gdSideBackXOffset
                    dpP0.Y = -4
                End If
            Case Is = "Tankini"
                dpP0.X = gdSideBackXOffset
                dpP0.Y = -(udtSetting.FinLength + 5)
            Case Is = "Bikini"
                If udtStyle.LStyle > 0 Then 'sleeved
                    dpP0.X = gdSideBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 5)
                Else
                    dpP0.X = gdSideBackXOffset
                    dpP0.Y = -4
                End If
            Case Else
                Select Case giGarmentType
                    Case 10
                        If udtStyle.LStyle > 0 Then ' sleeved
                            dpP0.X = gdSideBackXOffset
                            dpP0.Y = -(udtSetting.FinLength + 5 + udtSetting.RaiseWaist)
                        Else
                            dpP0.X = gdSideBackXOffset
                            dpP0.Y = -4
                        End If
                    Case Else
                        dpP0.X = gdSideBackXOffset
                        dpP0.Y = -10
                End Select
        End Select
        SeparatePieces(134, dpP0)

        ' The back takes the side back's offset moved 4 further left; for example, -7 becomes -11.
        dpP0.X = dpP0.X - 4
        SeparatePieces(132, dpP0)

    End Sub

    ''' <summary>
    ''' Draws bloomers as a front leg piece (layer 108), a back leg piece (layer 112) and a crotch
    ''' panel folded at centre front (layer 132). The hip widths add no ease. The front waist is
    ''' tilted by -dAngle and the back by +dAngle, so the two waists mirror each other.
    ''' </summary>
    Friend Sub Bloomers()
        Try
            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            BHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            ' Crotch adds 1.5 before scaling, while in BCrotch only the 2.75 is scaled, because
            ' multiplication binds first. Example: gdCrotchDepth 10 and a FourWayStretchReduction
            ' of 0.9 give Crotch 10.35 and BCrotch 12.475.
            Crotch = (gdCrotchDepth + 1.5) * udtSetting.FourWayStretchReduction
            BCrotch = gdCrotchDepth + 2.75 * udtSetting.FourWayStretchReduction

            FSideWaist.X = -FHip
            FSideWaist.Y = 0

            ' trim waist inseam line
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5)
            dAngle = INCHtoRAD(dpP0, dpP1, 2)

            'add a front section for the leg
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' The fold line is stretched by SeamAll past both ends so that it also spans the seam
            ' allowance.
            dpP0.X = 0
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            dpP0.X = -1 / 8
            dpP0.Y = -4
            DrawFoldlineText(dpP0)
            dpP0.X = 0
            dpP0.Y = 0
            ' P0 and P1 mark a third and 0.67 of the way from centre front to the side waist.
            ' LinePt then places dpP1 at the side distance from P0 turned by -dAngle. It next
            ' overwrites FSideWaist from P1 toward dpP1 by the same angle, and the waist arc runs
            ' from centre front through P0 to that tilted side point.
            LegLength = LINELENGTH(FSideWaist, dpP0)
            Locate(dpP0, FSideWaist, LegLength / 3, P0)
            Locate(dpP0, FSideWaist, LegLength * 0.67, P1)
            'angle waist point to follow the waist line
            LegLength = LINELENGTH(FSideWaist, P0)
            LinePt(P0, FSideWaist, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FSideWaist, P1)
            LinePt(P1, dpP1, LegLength, -dAngle, FSideWaist)
            AddArcBP(dpP0, P0, FSideWaist)

            ' The hip point (-FHip, HipDepth + 3/4 down) goes through the same two LinePt steps.
            ' The first step writes back into dpP0, and the second gives dpSideFront, the lower
            ' end of the side seam.
            dpP0.X = -FHip
            dpP0.Y = -(udtSetting.HipDepth + 3 / 4)
            LegLength = LINELENGTH(dpP0, P0)
            LinePt(P0, dpP0, udtSetting.HipDepth + 3 / 4, -dAngle, dpP0)
            Dim dpSideFront As Point2d
            LegLength = LINELENGTH(dpP0, P1)
            LinePt(P1, dpP0, udtSetting.HipDepth + 3 / 4, -dAngle, dpSideFront)
            AddLineBP(FSideWaist, dpSideFront)

            ' The front crotch curve leaves the fold at Crotch - 2.5 and ends CrotchWidth + 1/2
            ' out and 1/4 lower. The next arc joins the side seam end to that same point, which
            ' closes the leg opening.
            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -1 / 4
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = dpSideFront.X + 1 / 4
            dpP1.Y = dpSideFront.Y - 0.05
            dpP2.X = -(udtSetting.CrotchWidth + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpSideFront, dpP1, dpP2)


            'draw the back
            'add a back leg section and back center 
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            BSideWaist.X = -(gdBodyWidth - BHip)
            BSideWaist.Y = 0
            ' The back fold lies on x = -gdBodyWidth and reaches BCrotch - 4 below the waist, plus
            ' SeamAll at each end.
            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = -(BCrotch - 4) - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - 1 / 4)
            dpP0.Y = -4
            DrawFoldlineText(dpP0)
            'mirror front to back
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            LegLength = LINELENGTH(BSideWaist, dpP0)
            Locate(dpP0, BSideWaist, LegLength / 3, P0)
            Locate(dpP0, BSideWaist, LegLength * 0.67, P1)

            LegLength = LINELENGTH(BSideWaist, P0)
            LinePt(P0, BSideWaist, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(BSideWaist, P1)
            LinePt(P1, dpP1, LegLength, dAngle, BSideWaist)
            AddArcBP(dpP0, P0, BSideWaist)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = -(udtSetting.HipDepth + 3 / 4)

            LegLength = LINELENGTH(dpP0, P0)
            LinePt(P0, dpP0, udtSetting.HipDepth + 3 / 4, dAngle, dpP0)
            Dim dpSideBack As Point2d
            LegLength = LINELENGTH(dpP0, P1)
            LinePt(P1, dpP0, udtSetting.HipDepth + 3 / 4, dAngle, dpSideBack)
            AddLineBP(BSideWaist, dpSideBack)

            ' The back crotch curve ends CrotchWidth + 2.5 in from the fold and 3/8 below its
            ' start; the side seam end curves to the same point.
            dpP0.X = -gdBodyWidth
            dpP0.Y = -(BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 1 / 4)
            dpP1.Y = -(BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2 + 1 / 2))
            dpP2.Y = -(BCrotch - 3 - 5 / 8)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = dpSideBack.X - 1 / 4
            dpP1.Y = dpSideBack.Y - 0.05
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2 + 1 / 2))
            dpP2.Y = -(BCrotch - 3 - 5 / 8)
            AddArcBP(dpSideBack, dpP1, dpP2)

            ' The panel folds at centre front from Crotch - 2.5 to Crotch + 4, a length of 6.5.
            ' Its upper half repeats the front crotch curve and its lower half reaches CrotchWidth
            ' + 2.5 out. The two sides meet at (-CrotchWidth, -Crotch).
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            dpP0.X = -1 / 8
            dpP0.Y = -(Crotch + 3)
            DrawFoldlineText(dpP0)

            'crotch curve
            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -1 / 4
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = -(Crotch)
            dpP1.X = -udtSetting.CrotchWidth
            dpP1.Y = -(Crotch - 1 / 4)
            dpP2.X = -(udtSetting.CrotchWidth + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = -(Crotch + 4)
            dpP1.X = -1 / 4
            dpP1.Y = -(Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth + 2 + 1 / 2)
            dpP2.Y = -(Crotch + 3 + 5 / 8)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = -(Crotch)
            dpP1.X = -(udtSetting.CrotchWidth + 1 / 8)
            dpP1.Y = -(Crotch + 1 / 4)
            dpP2.X = -(udtSetting.CrotchWidth + 2 + 1 / 2)
            dpP2.Y = -(Crotch + 3 + 5 / 8)
            AddArcBP(dpP0, dpP1, dpP2)

            'pieces name
            dpP0.X = -6
            dpP0.Y = -2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = -2
            gsPieceName = "Back"
            DrawText(dpP0, 112)
            dpP0.X = -1 / 2 - 1
            dpP0.Y = -(Crotch + 1)
            gsPieceName = "Crotch Panel"
            DrawText(dpP0, 132)

            'add seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(112, colLBack, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(132, colYBack, True)
            End If

            'separate pieces
            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(112, dpP0)
            dpP0.X = 0
            dpP0.Y = -6
            SeparatePieces(132, dpP0)


        Catch ex As Exception
            ' Log the exception message
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the same three pieces as Bloomers, but with a straight waist and vertical side seams
    ''' of HipDepth length, uses half the crotch width, and records the leg lengths.
    ''' </summary>
    Friend Sub WaistHeightPanties()
        Try
            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            ' Back hip equals the front hip, and Crotch and BCrotch follow the Bloomers formulas.
            BHip = FHip
            Crotch = (gdCrotchDepth + 1.5) * udtSetting.FourWayStretchReduction
            BCrotch = gdCrotchDepth + 2.75 * udtSetting.FourWayStretchReduction

            FSideWaist.X = -FHip
            FSideWaist.Y = 0
            'add a front section for the leg
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            dpP0.X = 0
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            dpP0.X = -1 / 8
            dpP0.Y = -4
            DrawFoldlineText(dpP0)

            ' The waist runs straight from centre front to -FHip and the side then drops by
            ' HipDepth. Example: FHip 8.55 and HipDepth 9 put the side-seam bottom at (-8.55, -9).
            dpP0.X = 0
            dpP0.Y = 0
            AddLineBP(dpP0, FSideWaist)
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth
            AddLineBP(FSideWaist, dpP0)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -1 / 4
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -((udtSetting.CrotchWidth) / 2 + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            ' The leg arc runs from the side-seam bottom, with a control point 0.15 inside it, to
            ' the crotch point at CrotchWidth / 2 + 1/2.
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP1.X = FSideWaist.X + 0.15
            dpP1.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP2.X = -((udtSetting.CrotchWidth) / 2 + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            ' This front leg arc length is held in LegLength and added into gdFLegLength further
            ' down.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            'draw the back
            'add a back leg section and back center 
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            BSideWaist.X = -(gdBodyWidth - BHip)
            BSideWaist.Y = 0
            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = -(BCrotch - 4) - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - 1 / 4)
            dpP0.Y = -4
            DrawFoldlineText(dpP0)
            'mirror front to back
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            AddLineBP(dpP0, BSideWaist)
            ' The back waist is a straight line BHip long.
            gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
            dpP0.X = BSideWaist.X
            dpP0.Y = BSideWaist.Y - udtSetting.HipDepth
            AddLineBP(BSideWaist, dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = -(BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 1 / 4)
            dpP1.Y = -(BCrotch - 4)
            dpP2.X = -(gdBodyWidth - ((udtSetting.CrotchWidth) / 2 + 2 + 1 / 2))
            dpP2.Y = -(BCrotch - 3 - 5 / 8)
            AddArcBP(dpP0, dpP1, dpP2)

            ' The back leg arc mirrors the front one about the back fold, and its length alone
            ' becomes gdBLegLength.
            dpP0.X = BSideWaist.X
            dpP0.Y = BSideWaist.Y - udtSetting.HipDepth
            dpP1.X = BSideWaist.X - 1 / 4
            dpP1.Y = BSideWaist.Y - udtSetting.HipDepth
            dpP2.X = -(gdBodyWidth - ((udtSetting.CrotchWidth) / 2 + 2 + 1 / 2))
            dpP2.Y = -(BCrotch - 3 - 5 / 8)
            AddArcBP(dpP0, dpP1, dpP2)
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            dpP0.X = -1 / 8
            dpP0.Y = -(Crotch + 3)
            DrawFoldlineText(dpP0)

            'crotch curve
            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -1 / 4
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -((udtSetting.CrotchWidth) / 2 + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -((udtSetting.CrotchWidth) / 2)
            dpP0.Y = -(Crotch)
            dpP1.X = -((udtSetting.CrotchWidth) / 2)
            dpP1.Y = -(Crotch - 1 / 4)
            dpP2.X = -((udtSetting.CrotchWidth) / 2 + 1 / 2)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)
            ' TempLegLength keeps the panel's upper side arc so it can be added to the front leg
            ' length below.
            TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            dpP0.X = 0
            dpP0.Y = -(Crotch + 4)
            dpP1.X = -1 / 4
            dpP1.Y = -(Crotch + 4)
            dpP2.X = -((udtSetting.CrotchWidth) / 2 + 2 + 1 / 2)
            dpP2.Y = -(Crotch + 3 + 5 / 8)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -((udtSetting.CrotchWidth) / 2)
            dpP0.Y = -(Crotch)
            dpP1.X = -((udtSetting.CrotchWidth) / 2 + 1 / 8)
            dpP1.Y = -(Crotch + 1 / 4)
            dpP2.X = -((udtSetting.CrotchWidth) / 2 + 2 + 1 / 2)
            dpP2.Y = -(Crotch + 3 + 5 / 8)
            AddArcBP(dpP0, dpP1, dpP2)
            ' gdFLegLength is the sum of three arcs: the front leg, the panel's upper side and the
            ' panel's lower side.
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength + TempLegLength


            'pieces name
            dpP0.X = -6
            dpP0.Y = -2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = -2
            gsPieceName = "Back"
            DrawText(dpP0, 112)
            dpP0.X = -1 / 2 - 1
            dpP0.Y = -(Crotch + 1)
            gsPieceName = "Crotch Panel"
            DrawText(dpP0, 132)

            'add seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(112, colLBack, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(132, colYBack, True)
            End If

            'separate pieces
            dpP0.X = -FHip
            dpP0.Y = 10
            SeparatePieces(112, dpP0)
            dpP0.X = 0
            dpP0.Y = -12
            SeparatePieces(132, dpP0)

        Catch ex As Exception
            ' Log the exception message
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a thong front (layer 131) and back (layer 132) in one routine. The widths add no ease
    ''' and the depth comes from half the crotch length. Each side point lies 2.5 along a
    ''' waist-to-hip guide curve.
    ''' </summary>
    Friend Sub ThongFront()
        Try
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            FHip = (udtMeas.HipCir) / 4 * udtSetting.PantyStretchReduction
            FWaist = (udtMeas.WaistCir) / 4 * udtSetting.PantyStretchReduction
            BWaist = (udtMeas.WaistCir) / 4 * udtSetting.PantyStretchReduction
            ' Example: CrotchLength 26 and a reduction of 0.9 give Crotch (13 - 1.25) × 0.9 =
            ' 10.575 and dHipDepth 10.575 / 2 - 1 ≈ 4.29. FInseam is a fixed 3/8.
            Crotch = ((udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction)

            dHipDepth = (Crotch / 2) - 1
            FInseam = 3 / 8
            CFront = udtMeas.Cf


            'front
            'side hip point
            dHipHeight = 2.5
            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(dHipDepth - 1 / 2)
            dpP2.X = -FHip
            dpP2.Y = -(dHipDepth - 1 / 8)
            LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, SideAtHip)
            LegLength = LENGTHOFARC(SideAtHip, dpP1, dpP2)
            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2, P0)
            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
            AddArcBP(SideAtHip, P1, P0)

            ' From P0 the leg curves down to the crotch point (-3/8, -Crotch), with its control
            ' point 1/4 right of and 0.1 below P0. That curve's length alone is gdFLegLength.
            dpP1.X = P0.X + 1 / 4
            dpP1.Y = P0.Y - 0.1
            dpP2.X = -FInseam
            dpP2.Y = -(Crotch)
            AddArcBP(P0, dpP1, dpP2)
            gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)

            ' The fold runs from the crotch up to half a unit below SideAtHip, with SeamAll added
            ' at each end, and the crotch edge is the 3/8 line along y = -Crotch.
            dpP0.X = 0
            dpP0.Y = -Crotch - udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = SideAtHip.Y - 1 / 2 + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = -Crotch
            dpP1.X = -FInseam
            dpP1.Y = -Crotch
            AddLineBP(dpP0, dpP1)

            'top of pants
            dpP0.X = 0
            dpP0.Y = SideAtHip.Y - 1 / 2
            dpP1.X = -1 / 4
            dpP1.Y = SideAtHip.Y - 1 / 2
            AddArcBP(dpP0, dpP1, SideAtHip)
            gdFWaistLength = LENGTHOFARC(dpP0, dpP1, SideAtHip)

            ' DrawDOGS gets a line one unit below the side point that stops 1 short of the centre
            ' front and 1 short of the waist width.
            dpP0.X = -1
            dpP0.Y = SideAtHip.Y - 1
            dpP1.X = -FWaist + 1
            dpP1.Y = SideAtHip.Y - 1
            DrawDOGS(dpP0, dpP1)

            dpP0.X = -4
            dpP0.Y = SideAtHip.Y - 3
            gsPieceName = "Thong Front"
            DrawStyleText(dpP0, 131)

            dpP0.X = -1 / 8
            dpP0.Y = SideAtHip.Y - 5
            DrawFoldlineText(dpP0)
            'back
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)
            'side point
            dpP0.X = -(gdBodyWidth - BWaist)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth - FHip)
            dpP1.Y = -(dHipDepth - 1 / 2)
            dpP2.X = -(gdBodyWidth - FHip)
            dpP2.Y = -(dHipDepth - 1 / 8)
            LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, SideAtHip)
            LegLength = LENGTHOFARC(SideAtHip, dpP1, dpP2)
            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2, P0)
            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2 - 1 / 4, P1)
            AddArcBP(SideAtHip, P1, P0)

            ' LocateMid is called with the back inseam point, P0 and P1. The back leg then rises
            ' straight from the inseam to a point 3/4 further in and 2 above P1 as it stands after
            ' that call, and curves on to P0. gdBLegLength adds the line and the curve.
            dpP0.X = -(gdBodyWidth - FInseam)
            dpP0.Y = -(Crotch)
            LocateMid(dpP0, P0, P1)
            dpP0.X = -(gdBodyWidth - FInseam)
            dpP0.Y = -(Crotch)
            dpP1.X = -((gdBodyWidth - FInseam) - 3 / 4)
            dpP1.Y = P1.Y + 2
            AddLineBP(dpP0, dpP1)
            LegLength = LINELENGTH(dpP0, dpP1)
            dpP0.X = -((gdBodyWidth - FInseam) - 3 / 4)
            dpP0.Y = P1.Y + 2
            dpP1.X = P0.X - 1 / 4
            dpP1.Y = P0.Y + 0.05
            AddArcBP(dpP0, dpP1, P0)
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, P0) + LegLength

            dpP0.X = -gdBodyWidth
            dpP0.Y = -(Crotch)
            dpP1.X = -(gdBodyWidth - FInseam)
            dpP1.Y = -(Crotch)
            AddLineBP(dpP0, dpP1)
            'top of pants
            dpP0.X = -gdBodyWidth
            dpP0.Y = SideAtHip.Y - 1 / 2 + udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = -Crotch - udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = SideAtHip.Y - 1 / 2
            dpP1.X = -(gdBodyWidth - 1 / 4)
            dpP1.Y = SideAtHip.Y - 1 / 2
            AddArcBP(dpP0, dpP1, SideAtHip)
            gdBWaistLength = LENGTHOFARC(dpP0, dpP1, SideAtHip)

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = SideAtHip.Y - 1
            dpP1.X = SideAtHip.X - 1
            dpP1.Y = SideAtHip.Y - 1
            DrawDOGS(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = SideAtHip.Y - 1
            gsPieceName = "Thong Back"
            DrawText(dpP0, 132)

            ' add seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(132, colYBack, True)
            End If

            ' The front drop uses FinLength + 4, one less than the plain and princess routines,
            ' and -4 for all other silhouettes.
            Select Case udtStyleText.Silhouette
                Case Is = "Maillot"                                            'French Cut Leotards only
                    If udtStyle.LStyle > 0 Then ' sleeved
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If
                Case Is = "Tankini"
                    dpP0.X = 0
                    dpP0.Y = -(udtSetting.FinLength + 4)
                Case Is = "Bikini"
                    If udtStyle.LStyle > 0 Then 'sleeved
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If
                Case Else
                    dpP0.X = 0
                    dpP0.Y = -4
            End Select
            SeparatePieces(131, dpP0)

            ' A zero back offset defaults to -4, and the default is stored in the global.
            If gdBackXOffset = 0 Then gdBackXOffset = -4
            Select Case udtStyleText.Silhouette
                Case Is = "Maillot"                                            'French Cut Leotards only
                    If udtStyle.LStyle > 0 Then ' sleeved
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -4
                    End If
                Case Is = "Tankini"
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 4)
                Case Is = "Bikini"
                    If udtStyle.LStyle > 0 Then 'sleeved
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -4
                    End If
                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -10
            End Select
            SeparatePieces(132, dpP0)
        Catch ex As Exception
            ' Log the exception message
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a string bikini front and back whose waists are set from the centre lengths gdCfl and
    ''' gdCbl rather than y = 0. The front waist lies 3/4 below CFront and the back waist 3/4 above
    ''' it. The leg arcs are summed into gdFLegLength and gdBLegLength.
    ''' </summary>
    Friend Sub StringBikiniPanties()
        Try

            ' The width is two thirds of the quarter hip: HipCir 38 and a reduction of 0.9 give
            ' 9.5 × 0.67 × 0.9 ≈ 5.73.
            FHip = (udtMeas.HipCir) / 4 * 0.67 * udtSetting.PantyStretchReduction
            CFront = gdCfl
            CBack = gdCbl
            ' Front depth is gdCrotchDepth less 2 3/8 and back depth less 1 1/8, both scaled; for
            ' example, 10 and 0.9 give 6.8625 and 7.9875.
            Crotch = (gdCrotchDepth - (2 + 3 / 8)) * udtSetting.FourWayStretchReduction
            BCrotch = (gdCrotchDepth - (1 + 1 / 8)) * udtSetting.FourWayStretchReduction
            'front
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' The front fold runs from the waist at CFront - 3/4 down to CFront - (Crotch + 4),
            ' with SeamAll added at each end.
            dpP0.X = 0
            dpP0.Y = (CFront - 3 / 4) + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = (CFront - (Crotch + 4)) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            dpP0.X = -1 / 8
            dpP0.Y = (CFront - 3 / 4) - 4
            DrawFoldlineText(dpP0)
            dpP0.X = 0
            dpP0.Y = (CFront - 3 / 4)
            dpP1.X = -FHip
            dpP1.Y = (CFront - 3 / 4)
            AddLineBP(dpP0, dpP1)
            gdFWaistLength = LINELENGTH(dpP0, dpP1)
            ' The side leg arc runs from the waist end to half the crotch width, 2 1/4 above the
            ' crotch line, and LegLength keeps its length.
            dpP0.X = -FHip
            dpP0.Y = (CFront - 3 / 4)
            dpP1.X = -(udtSetting.CrotchWidth / 2 + 1 / 8)
            dpP1.Y = (CFront - (Crotch - 2 - 1 / 2))
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = (CFront - (Crotch - 2 - 1 / 4))

            AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            ' The crotch corner sits 1/8 inside half the crotch width. TempLegLength is the arc up
            ' to the side leg, and the next arc continues down to Crotch + 3 5/8.
            dpP0.X = -(udtSetting.CrotchWidth / 2 - 1 / 8)
            dpP0.Y = (CFront - (Crotch))
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 1 / 8)
            dpP1.Y = CFront - (Crotch) + 1 / 4
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = (CFront - (Crotch - 2 - 1 / 4))

            AddArcBP(dpP0, dpP1, dpP2)
            TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2 - 1 / 8)
            dpP0.Y = (CFront - (Crotch))
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 1 / 8)
            dpP1.Y = (CFront - (Crotch + 1 / 4))
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1 + 1 / 2)
            dpP2.Y = (CFront - (Crotch + 3 + 5 / 8))

            AddArcBP(dpP0, dpP1, dpP2)
            ' gdFLegLength adds the side leg arc, the upper corner arc and this lower arc; the
            ' closing arc back to the fold is not counted.
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength + TempLegLength
            dpP0.X = 0
            dpP0.Y = (CFront - (Crotch + 4))
            dpP1.X = -(1 / 4)
            dpP1.Y = (CFront - (Crotch + 4))
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1 + 1 / 2)
            dpP2.Y = (CFront - (Crotch + 3 + 5 / 8))


            AddArcBP(dpP0, dpP1, dpP2)


            'back
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)
            ' The back fold's top and the back waist are placed from CFront, not CBack, so the
            ' back waist sits 1.5 above the front waist. CBack sets the fold's lower end and the
            ' label height.
            dpP0.X = -gdBodyWidth
            dpP0.Y = (CFront + 3 / 4) + udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = (CBack - (BCrotch - 4)) - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - 1 / 4)
            dpP0.Y = (CBack - 2)
            DrawFoldlineText(dpP0)
            dpP0.X = -gdBodyWidth
            dpP0.Y = CFront + 3 / 4
            dpP1.X = -(gdBodyWidth - FHip)
            dpP1.Y = (CFront + 3 / 4)
            AddLineBP(dpP0, dpP1)
            gdBWaistLength = LINELENGTH(dpP0, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - (BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 1 / 4)
            dpP1.Y = (CBack - (BCrotch - 4))
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1 + 1 / 2))
            dpP2.Y = (CBack - (BCrotch - 3 - 5 / 8))

            AddArcBP(dpP0, dpP1, dpP2)

            ' The back leg runs from the waist end through a control point at the crotch-curve
            ' height to the crotch end, 1 1/2 beyond half the crotch width; this arc alone is
            ' gdBLegLength.
            dpP0.X = -(gdBodyWidth - FHip)
            dpP0.Y = (CFront + 3 / 4)
            dpP1.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1 + 5 / 8))
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1 + 1 / 2))
            dpP2.Y = (CBack - (BCrotch - 3 - 5 / 8))

            AddArcBP(dpP0, dpP1, dpP2)
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -2
            dpP0.Y = CFront - (3 / 2)
            gsPieceName = "Front"
            DrawText(dpP0, 131)

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = CFront
            gsPieceName = "Back"
            DrawText(dpP0, 132)

            'add seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(132, colYBack, True)
            End If
            ' Offsets subtract CFront, so they grow with the front length. Example: CFront 8,
            ' FinLength 20 and a sleeved Maillot give y = -32.
            Select Case udtStyleText.Silhouette
                Case Is = "Maillot"                                            'French Cut Leotards only
                    If udtStyle.LStyle > 0 Then ' sleeved
                        dpP0.X = 0
                        dpP0.Y = -(CFront + udtSetting.FinLength + 4)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -(CFront)
                    End If
                Case Is = "Tankini"
                    dpP0.X = 0
                    dpP0.Y = -(CFront + udtSetting.FinLength + 6)
                Case Is = "Bikini"
                    If udtStyle.LStyle > 0 Then 'sleeved
                        dpP0.X = 0
                        dpP0.Y = -(CFront + udtSetting.FinLength + 6)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -(CFront)
                    End If
                Case Else
                    dpP0.X = 0
                    dpP0.Y = -(CFront)

            End Select

            SeparatePieces(131, dpP0)
            ' The back uses gdBackXOffset as it stands, with no default for zero. It drops 2
            ' further than the front for a sleeved Maillot and 1 further for Tankini and sleeved
            ' Bikini.
            Select Case udtStyleText.Silhouette
                Case Is = "Maillot"                                            'French Cut Leotards only
                    If udtStyle.LStyle > 0 Then ' sleeved
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CFront + udtSetting.FinLength + 6)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CFront)
                    End If
                Case Is = "Tankini"
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(CFront + udtSetting.FinLength + 7)
                Case Is = "Bikini"
                    If udtStyle.LStyle > 0 Then 'sleeved
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CFront + udtSetting.FinLength + 7)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CFront)
                    End If
                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(CFront)
            End Select

            SeparatePieces(132, dpP0)
        Catch ex As Exception
            ' Log the exception message
            Dim sMod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMod, ex)
        End Try
    End Sub


End Module
