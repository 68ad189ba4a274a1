''' <summary>
''' Draws the front and back pant pieces of one-piece garments into the active CAD drawing, one
''' piece per routine, in plain, waist-seamed, princess-seam, flared, raised-top and gathered
''' variants. Each routine first passes the shared module fields to GetPantDimensions and derives
''' hem and knee points. It then draws side, crotch, leg and hem lines on layer 108 (front), 112
''' (back), or 109 and 113 (side panels), storing measured lengths in globals such as
''' gdFCrotchLength. It ends with optional AddSeams, SeparatePieces and often ChangeJumpsuitLayers.
''' JumpsuitCulottesBack and JumpsuitGatheredPantBack read gdFSideseamLength, so their front routine
''' must run first.
''' </summary>
Module modJumpsuitPantStyles

    ''' <summary>
    ''' FExtension and BExtension are passed to GetExtensions by the routines that call it.
    ''' Each routine here that reads FExtension makes that call first.
    ''' </summary>
    Dim FExtension As Double
    ''' <summary>
    ''' EmpireJumpsuitSlacksBack declares a local BExtension and EmpireJumpsuitSlacksFront a local
    ''' FExtension, so inside those routines the matching name means the local, not this field.
    ''' </summary>
    Dim BExtension As Double

    ''' <summary>
    ''' Passed as the middle point of the three-point front crotch arc from FMidHip to FCrotchPt,
    ''' whose length feeds gdFCrotchLength.
    ''' </summary>
    Dim FMidCrotch As Point2d ' Point forming the intersection of crotch and inseam
    ''' <summary>
    ''' Passed as the middle point of the three-point back crotch arc from BMidHip to BCrotchPt,
    ''' whose length feeds gdBCrotchLength.
    ''' </summary>
    Dim BMidCrotch As Point2d ' Point forming the intersection of crotch and inseam
    ''' <summary>
    ''' Lower end of the straight center-front line and start of the front crotch curve; the culotte
    ''' routines place it from FCrotchWidth and half the eased crotch depth, and
    ''' JumpsuitGatheredPantFront raises and rotates it.
    ''' </summary>
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    ''' <summary>
    ''' Set through GetBackDartPoint in the princess-seam back routines; its X centers both back
    ''' dart legs and the dart point.
    ''' </summary>
    Dim BUDartPoint As Point2d
    Dim BSideWaist As Point2d
    ''' <summary>
    ''' Knee-height pivot on the side-seam side of the grain line; JumpsuitGatheredPantFront and
    ''' JumpsuitGatheredPantBack rotate the side waist point about it.
    ''' </summary>
    Dim SsPivotPt As Point2d
    ''' <summary>
    ''' Knee-height pivot on the inseam side of the grain line; the gathered routines rotate the
    ''' center waist, mid-hip and crotch points about it.
    ''' </summary>
    Dim INPivotPt As Point2d
    ''' <summary>
    ''' The back routines place it at knee height, BHem/2 + KneeCir beyond the grain line on the
    ''' inseam side; the front routines take it from GetFrontKneeLine.
    ''' </summary>
    Dim InseamAtKnee As Point2d ' Used for princess seam leg closure
    ''' <summary>
    ''' Mirror of InseamAtKnee on the side-seam side; knee widths stored in gdFKneeWidth and
    ''' gdBKneeWidth are measured between these two points.
    ''' </summary>
    Dim SsAtKnee As Point2d ' Used for princess seam leg closure
    ''' <summary>
    ''' Waist-level dart leg half a dart width to the right of the dart point; in the princess
    ''' routines it divides the waistline between the two panel layers.
    ''' </summary>
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d

    ''' <summary>
    ''' Waist take-up for each back dart in the princess-seam back routines, the spare waist width
    ''' divided by NumBTorsoDarts.
    ''' </summary>
    Dim BWDart As Double

    ' For high waist flare pants
    Dim InseamDiff As Double
    ''' <summary>
    ''' Y is set to 0 wherever it is used, so the hem starts on the line y = 0 before any Locate
    ''' shift.
    ''' </summary>
    Dim CenterHem As Point2d ' The center hemline for a pant
    ''' <summary>
    ''' Found by swinging the vertical from FSideWaist down to hem height through the flare angle
    ''' with LinePt.
    ''' </summary>
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d

    Dim FHip As Double ' Used to set the front hip dimension
    Dim FWaist As Double ' Front waist measurement
    Dim BWaist As Double ' back waist measurement
    Dim SDart As Double
    ''' <summary>
    ''' Crotch is assigned only in JumpsuitCulottesFront and JumpsuitCulottesBack (gdCrotchDepth +
    ''' CrotchEase), and read only there.
    ''' </summary>
    Dim Crotch As Double
    ''' <summary>
    ''' Holds the angle from INCHtoRAD used to swing flared side seams or rotate gathered leg
    ''' points, not a dart angle.
    ''' </summary>
    Dim dDartAngle As Double
    Dim FGrain As Double ' For high waist Pants
    Dim BGrain As Double ' For high waist Pants
    Dim FHem As Double ' For high waist Pants
    Dim BHem As Double ' For high waist Pants
    Dim FDart As Double ' For high waist Pants
    Dim BDart As Double ' For high waist Pants
    Dim FCrotchExt As Double '  Front Crotch Extension width
    Dim BCrotchExt As Double '  Back Crotch Extension width
    ''' <summary>
    ''' Top of the center-back line; its Y also sets the vertical offset in the princess back
    ''' routines.
    ''' </summary>
    Dim CbWaistPt As Point2d ' CB at the waist
    Dim FSideWaist As Point2d

    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart1 As Point2d

    ''' <summary>
    ''' Scratch points shared by every routine; each value is meaningful only between its assignment
    ''' and the call that follows.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim Ss As Point2d
    Dim Inseam As Point2d

    ''' <summary>
    ''' Scratch length reused for arc lengths, straight center-line lengths and LinePt rotation
    ''' radii.
    ''' </summary>
    Dim LegLength As Double

    ''' <summary>
    ''' Set by FindInt in the gathered routines from a center line and a horizontal line through the
    ''' crotch point.
    ''' </summary>
    Dim CrotchInt As Point2d ' Point forming the intersection of crotch and inseam
    ''' <summary>
    ''' Midpoint of the crotch point and CrotchInt in the gathered routines;
    ''' JumpsuitGatheredPantBack then rotates it and uses it as an arc end.
    ''' </summary>
    Dim MidCrotch As Point2d ' Point forming the intersection of crotch and inseam

    Dim FCrotchPt As Point2d
    ''' <summary>
    ''' In the gathered routines it also holds rotated waist and crotch-extension points.
    ''' </summary>
    Dim P0 As Point2d ' Used to center and draw princess seam waist arcs
    Dim P1 As Point2d ' Used to center and draw princess seam waist arcs

    ''' <summary>
    ''' Its Y drives the SeparatePieces offset and the value left in gdSloperYOffset for the front
    ''' routines.
    ''' </summary>
    Dim CfWaistPt As Point2d

    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim BCrotchPt As Point2d

    ''' <summary>
    ''' Draws the plain front leg on layer 108: side-hip curve, knee and grain lines, crotch curve,
    ''' side seam, inseam and hem. No waist line or center-front line is drawn. It then moves the
    ''' piece and hands layers 108 and 100 to ChangeJumpsuitLayers, and any exception is reported
    ''' through GeneralError with this routine's name.
    ''' </summary>
    Sub JumpsuitSlacks()

        Try
            gActiveCAD.SetLayer(-1, 108) '     Layer F 
            gActiveCAD.SetColor(-1, colLFront)

            ' Must come first: every shared point and measurement read below is passed through
            ' this call, and it also resets points that other routines in this module move.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' Yields Ss and Inseam, the hem-level side-seam and inseam points used for the
            ' grainline end, the leg seams and the hem.
            SlackFrontPantLength(Ss, Inseam)

            ' Takes Ss and Inseam, so it has to follow SlackFrontPantLength; it yields SsAtKnee
            ' and InseamAtKnee for the knee line.
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The arc from the side waist to the hip passes through a middle point 0.25 straight
            ' above FSideHip.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)

            ' Continues the side line straight down from the hip point by 1 + HipShape, e.g. 1.5
            ' below it for a HipShape of 0.5.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            ' The knee line is drawn only when the finished length exceeds KneeDepth minus
            ' gdCrotchDepth, e.g. with 23 and 10 a length of 14 draws it and 12 does not;
            ' otherwise gdFKneeWidth keeps its old value.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' The grainline sits FGrain to the right of the side-hip point and runs from hip
            ' height down to 2 above Ss.Y.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Only the curved part is measured here; CoverallSlacks and most later routines also
            ' add the straight center-front length.
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' Hemline style 5 draws a cuff: leg style 2 a rolled cuff, leg styles 1 and 4 a
            ' straight-leg cuff, any other leg style no hem at all.
            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    Case Is = 2 ' Roll and Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        ' Second point for the rolled cuff, e.g. FCrotchExt 2.5 and FCrotchPt.Y 20
                        ' give (1.75, 17.5).
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case Is = 1, 4 ' Straight Leg
                        ' Only dpP0 reaches StraightLegRolledCuff: FHem/2 + KneeCir right of the
                        ' grain at knee height raised by SsDrop, e.g. 9 + 3 + 4 + 0.5 = 16.5.
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
            End If

            ' Seam allowances are added while the piece is still on layer 108, before it is moved
            ' and relabeled.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, False)
            End If

            ' Offset for SeparatePieces: fronts use X 0 and the negated waist height as Y, e.g.
            ' -30 for a waist at 30.
            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y

            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)

            ' Keeps the unnegated waist height for use outside this routine.
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of JumpsuitSlacks on layer 112, mirrored to negative X so points step left
    ''' of BSideHip by BGrain. It can also draw the waistline, depending on ULength. It has no Try
    ''' block, so an exception reaches the caller.
    ''' </summary>
    Sub JumpsuitSlacksBack()

        gActiveCAD.SetLayer(-1, 112) '     Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        ' Refreshes every shared field, including any side waist moved by an earlier routine,
        ' before this piece changes BSideWaist.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        ' Moves the side waist 0.75 further negative than the hip point, e.g. -9 becomes -9.75;
        ' the hip arc and the back side seam call both use this moved point.
        BSideWaist.X = BSideHip.X - 0.75
        BSideWaist.Y = BSideWaist.Y

        ' Knee points straddle the back grain line, e.g. BSideHip.X -8, BGrain 3, BHem 8, KneeCir
        ' 0.5 give -15.5 and -6.5, a width of 9.
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        ' ULength 1 or 2 closes the top with a waistline from the center back to the side waist;
        ' other values leave the top open.
        Select Case udtStyle.ULength
            Case 1, 2
                AddLineBP(CbWaistPt, BSideWaist)
            Case Else
        End Select

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        ' With a negative BCrotchHeight a straight piece is added at BMidHip's X from HipDepth/2
        ' below the CB waist down to BMidHip, e.g. from y 26 for waist 30 and HipDepth 8.
        If udtSetting.BCrotchHeight < 0 Then
            dpP0.X = BMidHip.X
            dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth / 2

            AddLineBP(dpP0, BMidHip)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2 ' Roll and Cuff
                    dpP0.X = BSideHip.X
                    ' Back rolled-cuff start is one unit below hip depth measured from the side
                    ' waist; the second point is the crotch point itself.
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)

                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y

                    RolledCuff(dpP0, Ss, dpP1, Inseam)

                Case Is = 1, 4 ' Straight Leg
                    ' Only dpP0 reaches StraightLegRolledCuff: the inseam-side knee point raised
                    ' by SsDrop.
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, False)
        End If

        ' The back's X offset comes from gdSloperXOffset, where the front uses 0.
        dpP0.X = gdSloperXOffset
        dpP0.Y = -CfWaistPt.Y

        SeparatePieces(112, dpP0)
        ChangeJumpsuitLayers(112, 104)

    End Sub
    ''' <summary>
    ''' Front leg for a piece joined at a waist seam: like JumpsuitSlacks, but it also draws waist
    ''' darts, the waistline, the center-front edge or closure extension, and the low-crotch line.
    ''' It leaves the piece on layer 108 with no ChangeJumpsuitLayers call.
    ''' </summary>
    Sub JumpsuitSlacksForWaist()

        Try
            gActiveCAD.SetLayer(-1, 108) '     Layer F 
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            ' Must run before the closure block, which reads FExtension as an absolute X position.
            GetExtensions(FExtension, BExtension)

            ' Waist darts are drawn from the waist point before any outline lines.
            JumpsuitFrontWaistDarts(CfWaistPt)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Closures 1, 2 and 7 draw the center-front marking plus an extension outline: waist
            ' to X FExtension, down to FMidHip height, back to FMidHip. Other closures draw a
            ' plain center line.
            Select Case udtStyle.UClosure
                Case Is = 1, 2, 7
                    DrawCF(CfWaistPt, FMidHip)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    AddLineBP(CfWaistPt, dpP0)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(dpP0, dpP1)

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(FMidHip, dpP1)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)

            End Select

            ' The waistline runs straight from the center-front waist to the side waist.
            AddLineBP(CfWaistPt, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            ' A negative FCrotchHeight adds a straight segment at FMidHip's X from HipDepth/2
            ' below the waist down to FMidHip.
            If udtSetting.FCrotchHeight < 0 Then
                dpP0.X = FMidHip.X
                dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth / 2

                AddLineBP(dpP0, FMidHip)
            End If

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    Case Is = 2 ' Roll and Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case Is = 1, 4 ' Straight Leg
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                ' Without a cuff, only leg styles 1, 2 and 5 get a hemline; JumpsuitSlacks draws
                ' one for every leg style.
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 2, 5
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
                    Case Else
                End Select
            End If


            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, False)
            End If

            ' Places the piece 5 units further down than JumpsuitSlacks, e.g. -35 for a waist at
            ' 30.
            dpP0.X = 0
            dpP0.Y = -(CfWaistPt.Y + 5)

            SeparatePieces(108, dpP0)

            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of JumpsuitSlacksForWaist on layer 112. It always draws the waistline, adds
    ''' darts through JumpsuitBackWaistDarts and an extension for BClosure 3, keeps BSideWaist where
    ''' GetPantDimensions put it, and makes no layer change.
    ''' </summary>
    Sub JumpsuitSlacksBackForWaist()

        gActiveCAD.SetLayer(-1, 112) '     Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        GetExtensions(FExtension, BExtension)

        JumpsuitBackWaistDarts(CbWaistPt)

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        AddLineBP(CbWaistPt, BSideWaist)

        ' BClosure 3 adds an extension BExtension beyond the center back, e.g. CB at -20 and
        ' BExtension 1.25 put the outer edge at -21.25.
        Select Case udtStyle.BClosure
            Case Is = 3
                DrawCB(CbWaistPt, BMidHip)

                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CfWaistPt.Y

                AddLineBP(CbWaistPt, dpP0)

                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y

                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = BMidHip.Y

                AddLineBP(dpP0, dpP1)

                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = BMidHip.Y

                AddLineBP(BMidHip, dpP1)
            Case Else
                AddLineBP(CbWaistPt, BMidHip)
        End Select

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        If udtSetting.BCrotchHeight < 0 Then
            dpP0.X = BMidHip.X
            dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth / 2

            AddLineBP(dpP0, BMidHip)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        ' This If and the one after it together form an either/or: cuffs for hemline 5, otherwise
        ' a plain hem for leg styles 1, 2 and 5.
        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2 ' Roll and Cuff
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)

                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y

                    RolledCuff(dpP0, Ss, dpP1, Inseam)

                Case Is = 1, 4 ' Straight Leg
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        End If

        If udtStyle.PantsHemline <> 5 Then 'Not Roll and Cuff
            Select Case udtStyle.PantLegStyle
                Case Is = 1, 2, 5
                    DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
                Case Else
            End Select
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, False)
        End If

        dpP0.X = gdSloperXOffset
        ' Places the back 5 units further down, matching JumpsuitSlacksForWaist.
        dpP0.Y = -(CfWaistPt.Y + 5)

        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Front leg for a garment cut in one with the bodice: no side-waist curve, waistline or center
    ''' line, only the hip mark and line, knee, grain, crotch curve, leg seams and hem. Its crotch
    ''' length includes the straight center front. Seams are added after the piece moves to layer
    ''' 100.
    ''' </summary>
    Sub CoverallSlacks()

        Try
            gActiveCAD.SetLayer(-1, 108) '     Layer F 
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Adds the straight center-front length to the curve, e.g. 7 + 5.5 = 12.5.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    Case Is = 2 ' Roll and Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case Is = 1, 4 ' Straight Leg
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 2, 5
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
                    Case Else
                End Select
            End If

            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y

            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)

            ' AddSeams runs after the layer change, so it targets layer 100 with colUFront and
            ' True rather than 108.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of CoverallSlacks. The style name decides whether the hip mark is drawn,
    ''' and seams are added after the move to layer 104.
    ''' </summary>
    Sub CoverallSlacksBack()

        gActiveCAD.SetLayer(-1, 112) '     Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        ' For the style named "Overalls" the hip mark and the short hip line are skipped; any
        ' other name draws them.
        Select Case udtStyle.StyleName
            Case "Overalls"
                Exit Select
            Case Else
                FilledRectangleMarking(BSideHip)

                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                AddLineBP(BSideHip, dpP1)
        End Select

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        ' Crotch length is the straight center back plus the curve, as in CoverallSlacks.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2 ' Roll and Cuff
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)

                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y

                    RolledCuff(dpP0, Ss, dpP1, Inseam)

                Case Is = 1, 4 ' Straight Leg
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        End If

        If udtStyle.PantsHemline <> 5 Then 'Not Roll and Cuff
            Select Case udtStyle.PantLegStyle
                Case Is = 1, 2, 5
                    DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
                Case Else
            End Select
        End If

        ' This back uses gdBackXOffset rather than gdSloperXOffset.
        dpP0.X = gdBackXOffset
        dpP0.Y = -CfWaistPt.Y

        SeparatePieces(112, dpP0)
        ChangeJumpsuitLayers(112, 104)

        If udtSetting.SeamAll > 0 Then
            ' Seams are added on layer 104 after ChangeJumpsuitLayers, with colUBack.
            AddSeams(104, colUBack, True)
        End If

    End Sub
    ''' <summary>
    ''' Front leg split by a princess line into a center-front panel on layer 108 and a side-front
    ''' panel on 109. The waist dart runs into a vertical line down to hem level, drawn on both
    ''' layers. The knee width is summed from both halves, and the panels are moved and relabeled
    ''' separately.
    ''' </summary>
    Sub JumpsuitPrincessSeamPantFront()

        Try
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Pushes the side waist 0.75 beyond the hip point, widening the waist the dart takes
            ' up.
            FSideWaist.X = FSideHip.X + 0.75

            ' Dart width per dart is the waist width beyond FWaist, e.g. (9.75 - 7.75) / 2 = 1.0.
            ' With NumFTorsoDarts 0 the Double division gives Infinity, not an error.
            Dim NSTD As Double = (Math.Abs(FSideWaist.X) - FWaist) / udtStyle.NumFTorsoDarts

            ' Dart point DartPtHorz left of X 0, LFDartLength below the waist; its legs sit NSTD/2
            ' each side of it on the waistline.
            DartPt1.X = -udtSetting.DartPtHorz
            DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

            WaistRightDart.X = DartPt1.X + NSTD / 2
            WaistRightDart.Y = CfWaistPt.Y

            WaistLeftDart.X = DartPt1.X - NSTD / 2
            WaistLeftDart.Y = CfWaistPt.Y

            ' Until the next SetLayer, lines belong to the center-front panel: right dart leg,
            ' crotch curve, princess line and the inseam half of the knee line.
            gActiveCAD.SetLayer(-1, 108) '     Layer F
            gActiveCAD.SetColor(-1, colLFront)

            AddLineBP(WaistRightDart, DartPt1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            AddLineBP(DartPt1, dpP1)

            ' This half of the knee line ends on the princess line at knee height raised by
            ' SsDrop.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, dpP0)
            End If

            ' Lines from here belong to the side-front panel: left dart leg, side-hip curve,
            ' princess line and the side half of the knee line.
            gActiveCAD.SetLayer(-1, 109) '     Layer SF
            gActiveCAD.SetColor(-1, colLSFront)

            AddLineBP(WaistLeftDart, DartPt1)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            AddLineBP(DartPt1, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                DrawKneeline(dpP1, SsAtKnee)

                ' Adds this half to the first, e.g. 4.5 + 4.25 = 8.75; when the knee test fails
                ' neither half is written.
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If

            ' DartPt1 is passed twice, as both princess-line points.
            DrawPrincessPantsFrontSSInseam(DartPt1, DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            Select Case udtStyle.PantLegStyle
                Case Is = 1, 2, 5
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
                Case Else
            End Select

            ' Each panel gets its seam allowance while still on its own layer.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If

            ' The center panel keeps X 0; the side panel shares the Y offset but shifts 4 to the
            ' left.
            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)

            dpP0.X = -4
            SeparatePieces(109, dpP0)

            gdSloperYOffset = -CfWaistPt.Y

            ' Relabels both panels only after they have been moved.
            ChangeJumpsuitLayers(108, 100)
            ChangeJumpsuitLayers(109, 102)
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of JumpsuitPrincessSeamPantFront: a center-back panel on layer 112 and a
    ''' side-back panel on 113 split at the back dart. It draws the center-back seam, and the back
    ''' dart width comes from the body width. It has no Try block.
    ''' </summary>
    Sub JumpsuitPrincessSeamPantBack()

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        ' dpP0 is passed along here and then reused as scratch further down.
        GetBackDartPoint(BUDartPoint, dpP0)

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        BSideWaist.X = BSideHip.X - 0.75

        ' Dart width per dart is the width from gdBodyWidth to the moved side waist, less BWaist,
        ' e.g. (20 - 11 - 0.75 - 7.25) / 1 = 1.0.
        BWDart = (gdBodyWidth - Math.Abs(BSideHip.X) - 0.75 - BWaist) / udtStyle.NumBTorsoDarts
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = CbWaistPt.Y

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = CbWaistPt.Y

        DartPt1.X = BUDartPoint.X
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        gActiveCAD.SetLayer(-1, 112) '     Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        ' Lines until the next SetLayer form the center-back panel: left dart leg, crotch curve,
        ' center-back seam, princess line and the inseam half of the knee.
        AddLineBP(WaistLeftDart, DartPt1)

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        ' Draws the center-back seam; its length is added to the curve for gdBCrotchLength.
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y

        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If

        ' Lines from here form the side-back panel: right dart leg, side-hip curve, princess line
        ' and the side half of the knee.
        gActiveCAD.SetLayer(-1, 113) '     Layer SB
        gActiveCAD.SetColor(-1, colLSBack)

        AddLineBP(WaistRightDart, DartPt1)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, SsAtKnee)
            ' Adds the side half to the inseam half stored above.
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        DrawPrincessPantsBackSSInseam(DartPt1, DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        ' Princess routines offer no cuff; only leg styles 1, 2 and 5 get a hemline.
        If udtStyle.PantLegStyle = 1 _
            Or udtStyle.PantLegStyle = 2 _
            Or udtStyle.PantLegStyle = 5 Then

            DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        ' The center-back panel uses gdBackXOffset and the side-back panel gdSideBackXOffset, both
        ' at the negated CB waist height.
        dpP0.X = gdBackXOffset
        dpP0.Y = -CbWaistPt.Y
        SeparatePieces(112, dpP0)

        dpP0.X = gdSideBackXOffset
        SeparatePieces(113, dpP0)

        ChangeJumpsuitLayers(112, 104)
        ChangeJumpsuitLayers(113, 105)

    End Sub
    ''' <summary>
    ''' Flared straight-sided front: builds a hem line at y = 0 cut to the finished length, swings
    ''' the side seam out by PantFlare, and draws straight side seam, inseam and hem with a curved
    ''' crotch. It stores side-seam and hem lengths for JumpsuitCulottesBack, adds a "Front" label,
    ''' and moves the piece to layer 100.
    ''' </summary>
    Sub JumpsuitCulottesFront()

        Try
            gActiveCAD.SetLayer(-1, 108) '      Layer FM
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            GetExtensions(FExtension, BExtension)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Eased crotch depth, e.g. 10 + 0.5 = 10.5.
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' The hem's inner end starts directly below the crotch point at y = 0.
            CenterHem.X = FCrotchPt.X
            CenterHem.Y = 0

            ' Overrides FMidHip, e.g. waist 30 and crotch 10.5 give Y 30 - 5.25 + FCrotchHeight.
            FMidHip.X = udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - Crotch / 2 + udtSetting.FCrotchHeight

            gdFWaistLength = FWaist

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y

            dpP1.X = 0
            dpP1.Y = 0

            ' Turns PantFlare into an angle measured over the vertical from the waist height down
            ' to y = 0.
            dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

            ' Passes the excess of the inseam over the finished length as the Locate distance,
            ' e.g. 28 - 26 = 2 moves CenterHem 2 along the line toward the crotch point.
            InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
            Locate(CenterHem, FCrotchPt, (InseamDiff - udtSetting.PantsFinLength), CenterHem)

            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y

            ' Height from the side waist to the hem line, used as the radius for swinging the side
            ' seam.
            LegLength = LINELENGTH(FSideWaist, dpP0)

            LinePt(FSideWaist, dpP0, LegLength, -dDartAngle, FSideHem)
            ' Rotation lifts the swung point, so its Y is put back on the hem line to keep the hem
            ' straight.
            FSideHem.Y = CenterHem.Y

            AddLineBP(FSideHem, FSideWaist)
            ' JumpsuitCulottesBack reads this to match the back side seam to the front.
            gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)

            ' The hip mark sits HipDepth down the slanted side seam, not at a fixed height.
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)

            FilledRectangleMarking(dpP0)

            ' Grainline halfway between X 0 and the side hip, from 2 below the waist to 2 above
            ' the hem.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2

            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2

            DrawGrainline(dpP0, dpP1)

            ' Crotch curve bends through a point 0.25 below FMidHip; LegLength now holds its
            ' length.
            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)

            Select Case udtStyle.UClosure
                Case Is = 1, 2, 7
                    DrawCF(CfWaistPt, FMidHip)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    AddLineBP(CfWaistPt, dpP0)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(FMidHip, dpP1)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' Crotch length is the straight center front plus the curve just measured.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            AddLineBP(CenterHem, FCrotchPt)

            AddLineBP(CenterHem, FSideHem)
            gdFHemline = LINELENGTH(CenterHem, FSideHem)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            ' gsPieceName is assigned just before the label call that follows.
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y

            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)

            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of JumpsuitCulottesFront: the hem is cut to the finished length, the side
    ''' seam swings through the opposite angle, and the back side waist is reset so the back side
    ''' seam matches gdFSideseamLength. It has no Try block.
    ''' </summary>
    Sub JumpsuitCulottesBack()

        gActiveCAD.SetLayer(-1, 112) '      Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)
        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        ' Places BMidHip BCrotchWidth from the CB waist and half the eased crotch depth below it.
        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - Crotch / 2 + udtSetting.BCrotchHeight

        gdBWaistLength = BWaist

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0
        dpP1.Y = 0
        dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

        ' The hem's inner end lies BCrotchExt beyond the CB X on the line y = 0.
        CenterHem.X = CbWaistPt.X - BCrotchExt
        CenterHem.Y = 0

        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
        Locate(CenterHem, BCrotchPt, (InseamDiff - udtSetting.PantsFinLength), CenterHem)

        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y

        LegLength = LINELENGTH(BSideWaist, dpP0)
        ' Uses +dDartAngle where the front uses -dDartAngle, so the back flares to the opposite
        ' side.
        LinePt(BSideWaist, dpP0, LegLength, dDartAngle, BSideHem)
        BSideHem.Y = CenterHem.Y

        ' Resets BSideWaist along the seam from BSideHem so the back side seam has the front's
        ' length.
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)

        AddLineBP(BSideWaist, BSideHem)

        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        ' The back hip mark uses RectangleMarking where the front uses the filled marking.
        RectangleMarking(dpP0)

        AddLineBP(CenterHem, BCrotchPt)

        AddLineBP(BSideHem, CenterHem)
        gdBHemline = LINELENGTH(CenterHem, BSideHem)

        AddLineBP(BMidHip, CbWaistPt)
        ' Holds the straight center-back length so it can be added to the crotch arc below.
        LegLength = LINELENGTH(BMidHip, CbWaistPt)
        dpP1.X = BMidHip.X
        dpP1.Y = BMidHip.Y - 0.25

        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        ' Back grainline 2 right of the CB X, from 2 above the hem to 2 below the waist.
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CenterHem.Y + 2

        dpP1.X = CbWaistPt.X + 2
        dpP1.Y = CbWaistPt.Y - 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = gdSloperXOffset
        dpP0.Y = -CfWaistPt.Y

        SeparatePieces(112, dpP0)
        ChangeJumpsuitLayers(112, 104)

    End Sub
    ''' <summary>
    ''' Front with a raised top: instead of a waistline it draws a horizontal edge gdSideseam above
    ''' gdpFSideWaist, joins it to the side waist, and runs the center front or closure extension up
    ''' to that edge. The rest matches the plain front. There is no layer change.
    ''' </summary>
    Sub EmpireJumpsuitSlacksFront()

        ' Local that hides the module field, so this routine reads its own FExtension.
        Dim FExtension As Double

        Try
            gActiveCAD.SetLayer(-1, 108) '     Layer F 
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            GetExtensions(FExtension, BExtension)

            Dim Pt1 As Point2d
            Dim Pt2 As Point2d

            ' Pt1 on X 0 and Pt2 at the side-waist X form the top edge, both gdSideseam above
            ' gdpFSideWaist.Y.
            Pt1.X = 0
            Pt1.Y = gdpFSideWaist.Y + gdSideseam

            Pt2.X = gdpFSideWaist.X
            Pt2.Y = gdpFSideWaist.Y + gdSideseam

            ' Front waist darts are drawn only when at least one torso dart is set.
            If udtStyle.NumFTorsoDarts > 0 Then JumpsuitEmpirePantFrontWaistDarts()

            AddLineBP(Pt2, FSideWaist)
            AddLineBP(Pt1, Pt2)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth / 2

            ' Closures 1, 2 and 7 draw the center-front marking from FMidHip to the raised top and
            ' an extension outline at X FExtension; other closures draw a plain center line up to
            ' Pt1.
            Select Case udtStyle.UClosure
                Case Is = 1, 2, 7
                    DrawCF(FMidHip, Pt1)
                    dpP0.X = FExtension
                    dpP0.Y = Pt1.Y

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(dpP0, dpP1)

                    Select Case udtStyle.FNeckline
                        Case 1, 2, 4, 5, 6, 7, 11, 12, 14
                            dpP0.X = 0
                            dpP0.Y = FMidHip.Y

                            dpP1.X = FExtension
                            dpP1.Y = FMidHip.Y

                            AddLineBP(dpP0, dpP1)
                    End Select

                    dpP0.X = FExtension
                    dpP0.Y = Pt1.Y

                    dpP1.X = 0
                    dpP1.Y = Pt1.Y

                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FExtension
                    dpP0.Y = FMidHip.Y

                    dpP1.X = 0
                    dpP1.Y = FMidHip.Y

                    AddLineBP(dpP0, dpP1)
                Case Else
                    AddLineBP(FMidHip, Pt1)
            End Select

            ' The straight part of the crotch length is measured from CfWaistPt, not from the
            ' raised Pt1.
            LegLength = LINELENGTH(CfWaistPt, FMidHip)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt) + LegLength

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)

            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    Case Is = 2 ' Roll and Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case Is = 1, 4 ' Straight Leg
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 2, 5
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
                    Case Else
                End Select
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' Places the piece 5 below the negated waist height; gdSloperYOffset keeps the waist
            ' height less 5.
            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y - 5
            SeparatePieces(108, dpP0)

            gdSloperYOffset = CfWaistPt.Y - 5
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of EmpireJumpsuitSlacksFront: a raised top edge from the side to the center
    ''' back at -gdBodyWidth, a BClosure 3 extension, then the plain back leg. It has no Try block
    ''' and no layer change.
    ''' </summary>
    Sub EmpireJumpsuitSlacksBack()

        ' Local that hides the module field, so this routine reads its own BExtension.
        Dim BExtension As Double

        gActiveCAD.SetLayer(-1, 112) '     Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        GetExtensions(FExtension, BExtension)

        BSideWaist.X = BSideHip.X - 0.75

        ' In VB both Pt1 and Pt2 are Point2d; Pt2 is the raised center-back top and Pt1 the raised
        ' side top.
        Dim Pt1, Pt2 As Point2d
        Pt2.X = -gdBodyWidth
        Pt2.Y = gdpBSideWaist.Y + gdSideseam

        Pt1.X = gdpBSideWaist.X
        Pt1.Y = gdpBSideWaist.Y + gdSideseam

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        ' Back darts are drawn only for exactly one torso dart, unlike the front test for any
        ' positive count.
        If udtStyle.NumBTorsoDarts = 1 Then JumpsuitEmpirePantBackWaistDarts()

        AddLineBP(BSideWaist, Pt1)
        AddLineBP(Pt2, Pt1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BMidHip.Y

        ' For BClosure 3 the center-back line and a BExtension-wide outline run from BMidHip
        ' height up to the raised top.
        Select Case udtStyle.BClosure
            Case Is = 3
                DrawCB(dpP0, Pt2)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BMidHip.Y

                dpP1.X = -gdBodyWidth - BExtension
                dpP1.Y = BMidHip.Y

                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth - BExtension
                dpP0.Y = Pt2.Y

                dpP1.X = -gdBodyWidth - BExtension
                dpP1.Y = BMidHip.Y

                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = Pt2.Y

                dpP1.X = -gdBodyWidth - BExtension
                dpP1.Y = Pt2.Y

                AddLineBP(dpP0, dpP1)
            Case Else
                AddLineBP(dpP0, Pt2)
        End Select

        dpP0.X = -gdBodyWidth
        dpP0.Y = BMidHip.Y
        ' Here the straight part runs up to the raised top Pt2 and is added to the crotch curve.
        LegLength = LINELENGTH(dpP0, Pt2)

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt) + LegLength

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2 ' Roll and Cuff
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)

                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y

                    RolledCuff(dpP0, Ss, dpP1, Inseam)

                Case Is = 1, 4 ' Straight Leg

                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        End If

        If udtStyle.PantsHemline <> 5 Then 'Not Roll and Cuff
            Select Case udtStyle.PantLegStyle
                Case Is = 1, 2, 5
                    DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
                Case Else
            End Select
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = gdBackXOffset
        dpP0.Y = -CfWaistPt.Y - 5

        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Gathered front: pulls the side waist down to gdSideseam, then rotates the side waist about a
    ''' knee pivot and the center waist, mid-hip and crotch points about the opposite knee pivot by
    ''' a grain-derived angle. It redraws the waist, crotch and leg from these points, always draws
    ''' the knee, and stores gdFSideseamLength for JumpsuitGatheredPantBack.
    ''' </summary>
    Sub JumpsuitGatheredPantFront()

        Try
            gActiveCAD.SetLayer(-1, 108) '     Layer F 
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            Dim dBMidHip As Double
            Dim dFSideWaist As Double
            Dim ptFPtBelowFSideWaist As Point2d
            ' Computed before FSideWaist is reset below, so the knee height uses the original
            ' side-waist height.
            Dim dKneeLeg As Double = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            ' Side waist moves straight over the hip point at height gdSideseam.
            FSideWaist.X = FSideHip.X
            FSideWaist.Y = gdSideseam

            ptFPtBelowFSideWaist.X = 0
            ptFPtBelowFSideWaist.Y = udtSetting.RaiseWaist + gdSideseam
            ' Shifts the global side-waist point in place, so every later reader sees it raised
            ' and each further call adds gdSideseam again.
            gdpFSideWaist.Y = gdpFSideWaist.Y + gdSideseam

            ' Distance from the raised side-waist point to the new FSideWaist, used as the Locate
            ' distance after rotation.
            dFSideWaist = LINELENGTH(gdpFSideWaist, FSideWaist)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth / 2
            ' Distance from the half-hip point on X 0 to the raised center point, less HipDepth/2,
            ' e.g. 6 - 4 = 2.
            dBMidHip = LINELENGTH(dpP0, ptFPtBelowFSideWaist)
            dBMidHip = dBMidHip - udtSetting.HipDepth / 2

            ' Locates points for leg pivot rotation
            SsPivotPt.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            INPivotPt.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
            INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            ' Locates Point on the center front at top of hemline
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0
            dpP1.Y = FCrotchPt.Y

            ' Locates Point at end of the front crotch extension
            P0.X = FCrotchExt - 0.25
            P0.Y = FCrotchPt.Y

            'Locates points that center center arc of crotch
            FindInt(dpP0, dpP1, FCrotchPt, P0, CrotchInt)
            LocateMid(dpP1, CrotchInt, FMidHip)
            LocateMid(FCrotchPt, CrotchInt, MidCrotch)
            ' Raises FMidHip by a third of the hip depth, e.g. 8 / 3 ≈ 2.67.
            FMidHip.Y = FMidHip.Y + udtSetting.HipDepth / 3

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            ' Angle for a 4-unit swing over the grainline from its lower end to hip height.
            dDartAngle = INCHtoRAD(dpP1, dpP0, 4) 'Gets Grain angle

            LegLength = LINELENGTH(SsPivotPt, FSideWaist)
            ' Rotates the side waist about SsPivotPt, keeping its distance to the pivot.
            LinePt(SsPivotPt, FSideWaist, LegLength, dDartAngle, FSideWaist)

            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
            dpP1.Y = dKneeLeg
            ' Passes the negative distance dFSideWaist along the line from FSideWaist toward the
            ' knee point.
            Locate(FSideWaist, dpP1, -dFSideWaist, FSideWaist)

            AddLineBP(FSideWaist, dpP1)
            ' Read by JumpsuitGatheredPantBack to size the back side seam.
            gdFSideseamLength = LINELENGTH(FSideWaist, dpP1)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y

            LegLength = LINELENGTH(INPivotPt, dpP0)

            'Gets upper and lower dart width
            LinePt(INPivotPt, dpP0, LegLength, -dDartAngle, P0)
            Locate(P0, FMidHip, -dBMidHip, P0)

            dpP0.X = P0.X - 0.25
            dpP0.Y = P0.Y + 0.05
            ' Waist curve from the rotated center point through a point 0.25 left and 0.05 up to
            ' the side waist.
            AddArcBP(P0, dpP0, FSideWaist)

            LegLength = LINELENGTH(INPivotPt, FMidHip)
            ' FMidHip is rotated by the same angle so the center line stays with the rotated
            ' waist.
            LinePt(INPivotPt, FMidHip, LegLength, -dDartAngle, FMidHip)

            AddLineBP(P0, FMidHip)

            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y

            LegLength = LINELENGTH(INPivotPt, dpP0)

            ' Rotates the crotch-extension end into P0; the crotch curve bends through a point
            ' 0.25 left and 0.1 up from it.
            LinePt(INPivotPt, dpP0, LegLength, -dDartAngle, P0)

            P1.X = P0.X - 0.25
            P1.Y = P0.Y + 0.1
            AddArcBP(FMidHip, P1, P0)

            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            dpP1.Y = dKneeLeg + 0.25

            dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            dpP2.Y = dKneeLeg

            ' Inseam curve from the crotch end through a point 0.25 above the knee to the knee.
            AddArcBP(P0, dpP1, dpP2)

            ' Unlike the other routines, the knee line here is drawn whatever the finished length.
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

            ' Draw Ss Leg line
            dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
            dpP0.Y = dKneeLeg
            AddLineBP(dpP0, Ss)

            ' Draw Inseam Leg line
            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            dpP1.Y = dKneeLeg

            AddLineBP(Inseam, dpP1)

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            ' A hemline is drawn only for hemline style 0.
            If udtStyle.PantsHemline = 0 Then 'STRAIGHT
                ' Gets Inseam Hemline
                DrawHemline(Ss, Inseam)
            End If

            ' DrawPantsFrontHemline runs only when seams are on, just before AddSeams.
            If udtSetting.SeamAll > 0 Then
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
                AddSeams(108, colLFront, True)
            End If

            ' Label sits halfway to the side hip, one unit below the dart length from the waist.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)

            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y - 5

            SeparatePieces(108, dpP0)

            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of JumpsuitGatheredPantFront: builds the crotch from an intersection at the
    ''' center back, rotates the side waist and then resets it so the back side seam has the length
    ''' in gdFSideseamLength, and rotates the center, mid-hip and crotch points about the inseam
    ''' pivot. It has no Try block.
    ''' </summary>
    Sub JumpsuitGatheredPantBack()

        gActiveCAD.SetLayer(-1, 112) '     Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        BSideWaist.X = BSideHip.X
        BSideWaist.Y = gdSideseam

        Dim ptBSidePtAtSideWaist As Point2d
        Dim dBMidHip As Double
        Dim dBSideWaist As Double
        ' Computed from the just-reset BSideWaist, so the knee height is gdSideseam - KneeDepth +
        ' SsDrop.
        Dim dKneeLeg As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ptBSidePtAtSideWaist.X = -gdBodyWidth
        ptBSidePtAtSideWaist.Y = udtSetting.RaiseWaist + gdSideseam

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y

        dpP2.X = -gdBodyWidth
        dpP2.Y = BSideHip.Y

        P0.X = -gdBodyWidth
        P0.Y = BSideHip.Y - 0.25

        ' Intersects the horizontal through the crotch point with the vertical at -gdBodyWidth
        ' below hip height.
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        ' Shifts MidCrotch a third of the crotch-to-intersection X gap, e.g. crotch -24 and
        ' intersection -20 move -22 to about -23.33.
        MidCrotch.X = MidCrotch.X + (BCrotchPt.X - CrotchInt.X) / 3
        ' Shifts the global back side-waist point in place; each call adds gdSideseam again.
        gdpBSideWaist.Y = gdpBSideWaist.Y + gdSideseam
        dBSideWaist = LINELENGTH(gdpBSideWaist, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth / 2

        dBMidHip = LINELENGTH(dpP0, ptBSidePtAtSideWaist)
        dBMidHip = dBMidHip - udtSetting.HipDepth / 2

        ' Pivot heights use the front FSideWaist.Y, which GetPantDimensions refreshed at the start
        ' of this routine.
        INPivotPt.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
        INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth

        SsPivotPt.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
        SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = FSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        dDartAngle = INCHtoRAD(dpP1, dpP0, 4) 'Gets Grain angle

        LegLength = LINELENGTH(SsPivotPt, BSideWaist)
        LinePt(SsPivotPt, BSideWaist, LegLength, -dDartAngle, BSideWaist)

        dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        dpP1.Y = dKneeLeg
        Locate(BSideWaist, dpP1, -dBSideWaist, BSideWaist)
        ' Resets the side waist along the seam from the knee point to the front's
        ' gdFSideseamLength.
        Locate(dpP1, BSideWaist, gdFSideseamLength, BSideWaist)

        AddLineBP(BSideWaist, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y

        LegLength = LINELENGTH(INPivotPt, dpP0)
        ' Rotates the CB waist about INPivotPt by +dDartAngle, the mirror of the front.
        LinePt(INPivotPt, dpP0, LegLength, dDartAngle, P0)

        Locate(P0, BMidHip, -dBMidHip, P0)
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y + 0.05

        ' Waist curve from the rotated CB point through a point 0.25 right and 0.05 up to the side
        ' waist.
        AddArcBP(P0, dpP0, BSideWaist)

        LegLength = LINELENGTH(INPivotPt, BMidHip)
        LinePt(INPivotPt, BMidHip, LegLength, dDartAngle, BMidHip)
        AddLineBP(P0, BMidHip)

        LegLength = LINELENGTH(INPivotPt, MidCrotch)

        ' MidCrotch and then BCrotchPt are rotated about the same pivot, so the crotch keeps its
        ' shape.
        LinePt(INPivotPt, MidCrotch, LegLength, dDartAngle, MidCrotch)
        P1.X = MidCrotch.X + 0.25
        P1.Y = MidCrotch.Y
        AddArcBP(MidCrotch, P1, BMidHip)

        LegLength = LINELENGTH(INPivotPt, BCrotchPt)

        LinePt(INPivotPt, BCrotchPt, LegLength, dDartAngle, BCrotchPt)

        AddLineBP(BCrotchPt, MidCrotch)

        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + 0.2

        dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth

        ' Inseam curve from the crotch point through a point 0.2 above the knee down to knee
        ' height.
        AddArcBP(BCrotchPt, dpP1, dpP2)

        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth

        AddLineBP(dpP0, Ss)

        dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth

        AddLineBP(dpP0, Inseam)

        ' Drawn whatever the finished length, as in the gathered front.
        DrawBackKneeline(InseamAtKnee, SsAtKnee)
        gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = FSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtStyle.PantsHemline = 0 Then 'STRAIGHT
            DrawHemline(Ss, Inseam)
        End If

        If udtSetting.SeamAll > 0 Then
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CfWaistPt.Y - 2

        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' Moved 5 left of gdBackXOffset and 5 below the negated waist height.
        dpP0.X = gdBackXOffset - 5
        dpP0.Y = -CfWaistPt.Y - 5

        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Front leg with no side-waist curve or hip mark: the side waist is lined up over the hip, and
    ''' the center front is either marked or drawn. Its crotch length includes the straight center
    ''' front. Seams go on after the move to layer 100.
    ''' </summary>
    Sub OverallSlacksFront()

        Try
            gActiveCAD.SetLayer(-1, 108) '     Layer F 
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Puts the side waist directly over the hip point for the side seam call.
            FSideWaist.X = FSideHip.X

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Closures 1 and 2 mark the center front with DrawMarkings; every other closure, 7
            ' included, draws a plain line.
            Select Case udtStyle.UClosure
                Case Is = 1, 2
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    Case Is = 2 ' Roll and Cuff
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case Is = 1, 4 ' Straight Leg
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 2, 5
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
                    Case Else
                End Select
            End If

            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y

            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)

            If udtSetting.SeamAll > 0 Then
                ' Seams are added on layer 100 after the move, with False where CoverallSlacks
                ' passes True.
                AddSeams(100, colUFront, False)
            End If

            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Waist-seamed form of JumpsuitPrincessSeamPantFront: it also draws the center-front closure
    ''' and the waistline, split at the dart so each panel gets its own part. It moves the panels 5
    ''' lower.
    ''' </summary>
    Sub JumpsuitPrincessSeamPantFrontForWaist()

        Try
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            FSideWaist.X = FSideHip.X + 0.75

            Dim NSTD As Double = (Math.Abs(FSideWaist.X) - FWaist) / udtStyle.NumFTorsoDarts

            DartPt1.X = -udtSetting.DartPtHorz
            DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

            WaistRightDart.X = DartPt1.X + NSTD / 2
            WaistRightDart.Y = CfWaistPt.Y

            WaistLeftDart.X = DartPt1.X - NSTD / 2
            WaistLeftDart.Y = CfWaistPt.Y

            gActiveCAD.SetLayer(-1, 108) '     Layer F
            gActiveCAD.SetColor(-1, colLFront)

            ' Must precede the closure block, which reads FExtension.
            GetExtensions(FExtension, BExtension)

            Select Case udtStyle.UClosure
                Case Is = 1, 2, 7
                    DrawCF(CfWaistPt, FMidHip)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    AddLineBP(CfWaistPt, dpP0)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(dpP0, dpP1)

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(FMidHip, dpP1)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' The center panel's waistline runs from the center front to the right dart leg only.
            AddLineBP(CfWaistPt, WaistRightDart)

            AddLineBP(WaistRightDart, DartPt1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            AddLineBP(DartPt1, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, dpP0)
            End If

            gActiveCAD.SetLayer(-1, 109) '     Layer SF
            gActiveCAD.SetColor(-1, colLSFront)

            ' The side panel's waistline runs from the left dart leg to the side waist.
            AddLineBP(WaistLeftDart, FSideWaist)
            AddLineBP(WaistLeftDart, DartPt1)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            AddLineBP(DartPt1, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                DrawKneeline(dpP1, SsAtKnee)

                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If

            DrawPrincessPantsFrontSSInseam(DartPt1, DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            Select Case udtStyle.PantLegStyle
                Case Is = 1, 2, 5
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
                Case Else
            End Select

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If

            dpP0.X = 0
            ' Both panels are moved 5 below the negated waist height; the side panel also shifts 4
            ' left.
            dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(108, dpP0)

            dpP0.X = -4
            SeparatePieces(109, dpP0)

            gdSloperYOffset = -CfWaistPt.Y

            ChangeJumpsuitLayers(108, 100)
            ChangeJumpsuitLayers(109, 102)
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Waist-seamed form of JumpsuitPrincessSeamPantBack: it adds the waistline split at the back
    ''' dart between the center-back and side-back panels, and moves them with extra offsets.
    ''' </summary>
    Sub JumpsuitPrincessSeamPantBackForWaist()

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        GetBackDartPoint(BUDartPoint, dpP0)

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        BSideWaist.X = BSideHip.X - 0.75

        BWDart = (gdBodyWidth - Math.Abs(BSideHip.X) - 0.75 - BWaist) / udtStyle.NumBTorsoDarts
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = CbWaistPt.Y

        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = CbWaistPt.Y

        DartPt1.X = BUDartPoint.X
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        gActiveCAD.SetLayer(-1, 112) '     Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        ' The center-back panel's waistline runs from the CB waist to the left dart leg.
        AddLineBP(CbWaistPt, WaistLeftDart)

        AddLineBP(WaistLeftDart, DartPt1)

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y

        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If

        gActiveCAD.SetLayer(-1, 113) '     Layer SB
        gActiveCAD.SetColor(-1, colLSBack)

        ' The side-back panel's waistline runs from the moved side waist to the right dart leg.
        AddLineBP(BSideWaist, WaistRightDart)

        AddLineBP(WaistRightDart, DartPt1)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, SsAtKnee)
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        DrawPrincessPantsBackSSInseam(DartPt1, DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.PantLegStyle = 1 _
            Or udtStyle.PantLegStyle = 2 _
            Or udtStyle.PantLegStyle = 5 Then
            DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        ' The center-back panel moves 5 left of gdBackXOffset, the side-back panel 7 left of
        ' gdSideBackXOffset, both 5 below the negated CB waist height.
        dpP0.X = gdBackXOffset - 5
        dpP0.Y = -(CbWaistPt.Y + 5)
        SeparatePieces(112, dpP0)

        dpP0.X = gdSideBackXOffset - 7
        SeparatePieces(113, dpP0)

        ChangeJumpsuitLayers(112, 104)
        ChangeJumpsuitLayers(113, 105)

    End Sub
    ''' <summary>
    ''' Waist-seamed flared front: takes dimensions from GetCulottePantDimensions, draws darts and
    ''' the closure, flattens the waist to the side-waist height, swings the side seam by HemFlare,
    ''' and draws a curved hem from the side to the inseam. It is moved 5 lower and stays on layer
    ''' 108.
    ''' </summary>
    Sub JumpsuitCulottesFrontForWaist()

        Try
            gActiveCAD.SetLayer(-1, 108) '      Layer FM
            gActiveCAD.SetColor(-1, colLFront)

            ' GetCulottePantDimensions is not given FMidHip, so it is placed here as in
            ' JumpsuitCulottesFront.
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' E.g. waist 30, crotch depth 10 and ease 0.5 give Y 30 - 5.25 + FCrotchHeight.
            FMidHip.X = udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase) / 2 + udtSetting.FCrotchHeight

            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            GetExtensions(FExtension, BExtension)

            JumpsuitFrontWaistDarts(CfWaistPt)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y

            dpP1.X = 0
            dpP1.Y = 0
            ' The flare angle here comes from HemFlare over the height from the waist to y = 0.
            dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

            ' The hem's inner end stays at y = 0 below the crotch point and is not shortened to
            ' the finished length in this routine.
            CenterHem.X = FCrotchPt.X
            CenterHem.Y = 0

            FHip += 0.5

            Select Case udtStyle.UClosure
                Case Is = 1, 2, 7
                    DrawCF(CfWaistPt, FMidHip)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    AddLineBP(CfWaistPt, dpP0)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(dpP0, dpP1)

                    dpP1.X = FExtension
                    dpP1.Y = FMidHip.Y

                    AddLineBP(FMidHip, dpP1)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' Flattens the waist: after the closure is drawn from the original point, CfWaistPt
            ' takes the side-waist height, and the grainline, crotch length and offset below use
            ' that value.
            CfWaistPt.Y = FSideWaist.Y
            AddLineBP(CfWaistPt, FSideWaist)

            dpP0.X = FSideWaist.X
            dpP0.Y = 0

            LegLength = LINELENGTH(FSideWaist, dpP0)

            ' The side hem point is not put back on y = 0, so it keeps the height the rotation
            ' gives it.
            LinePt(FSideWaist, dpP0, LegLength, -dDartAngle, FSideHem)
            AddLineBP(FSideHem, FSideWaist)

            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)

            FilledRectangleMarking(dpP0)

            ' Grainline halfway to the side hip, from 2 below the flattened waist to y 2.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2

            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2

            DrawGrainline(dpP0, dpP1)

            AddLineBP(CenterHem, FCrotchPt)

            LegLength = LINELENGTH(CfWaistPt, FMidHip)

            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)

            ' Crotch length is the curve through a point 0.25 below FMidHip plus the center line
            ' from the flattened waist.
            gdFCrotchLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt) + LegLength

            dpP1.X = CenterHem.X - 1
            dpP1.Y = 0

            ' Curved hem from the side hem through a point 1 left of the inner end.
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)

            If udtSetting.SeamAll > 0 Then
                ' The flared hemline is drawn only when seams are on, just before AddSeams.
                DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = 0
            dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(108, dpP0)

            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Waist-seamed flared back: draws back darts and the closure, swings the side seam by
    ''' HemFlare, and draws a curved hem, the inseam and a crotch curve whose middle point comes
    ''' from BCrotchExt, BCrotchWidth and BCrotchHeight. It does not call SlackBackPantLength and
    ''' has no Try block.
    ''' </summary>
    Sub JumpsuitCulottesBackForWaist()

        gActiveCAD.SetLayer(-1, 112) '      Layer BM
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        GetExtensions(FExtension, BExtension)

        JumpsuitBackWaistDarts(CbWaistPt)

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        dpP0.X = 0
        dpP0.Y = CbWaistPt.Y
        dpP1.X = 0
        dpP1.Y = 0

        ' Flare angle from HemFlare over the height from the CB waist to y = 0.
        dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        Select Case udtStyle.BClosure
            Case Is = 3
                DrawCB(CbWaistPt, BMidHip)

                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CfWaistPt.Y

                AddLineBP(CbWaistPt, dpP0)

                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y

                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = BMidHip.Y

                AddLineBP(dpP0, dpP1)

                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = BMidHip.Y

                AddLineBP(BMidHip, dpP1)
            Case Else
                AddLineBP(CbWaistPt, BMidHip)
        End Select

        LegLength = LINELENGTH(BMidHip, CbWaistPt)

        AddLineBP(CbWaistPt, BSideWaist)

        dpP0.X = BSideWaist.X
        dpP0.Y = 0
        LegLength = LINELENGTH(BSideWaist, dpP0)
        ' Uses +dDartAngle so the back side seam flares opposite to the front.
        LinePt(BSideWaist, dpP0, LegLength, dDartAngle, BSideHem)
        AddLineBP(BSideWaist, BSideHem)

        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        ' Back hip mark HipDepth down the slanted side seam, unfilled.
        RectangleMarking(dpP0)

        ' The hem's inner end lies BCrotchExt beyond -gdBodyWidth on y = 0.
        CenterHem.X = -(gdBodyWidth + BCrotchExt)
        CenterHem.Y = 0

        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = 0
        ' Hem curve from the inner end through a point 0.25 inside -gdBodyWidth to the side hem.
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)

        dpP0.X = -(gdBodyWidth + BCrotchExt)
        dpP0.Y = 0
        ' Inseam runs from the inner hem end up to the crotch point.
        AddLineBP(dpP0, BCrotchPt)

        dpP0.X = -(gdBodyWidth + BCrotchExt)
        dpP0.Y = BCrotchPt.Y

        ' Crotch curve middle point, e.g. gdBodyWidth 20, BCrotchExt 3, zero width and height give
        ' X -21 and Y 1 above the crotch point.
        dpP1.X = -(gdBodyWidth + (BCrotchExt / 3)) + udtSetting.BCrotchWidth
        dpP1.Y = BCrotchPt.Y + (BCrotchExt / 3) + udtSetting.BCrotchHeight
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        ' Crotch length is that curve plus the straight center back from BMidHip to the waist.
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LINELENGTH(BMidHip, CbWaistPt)

        ' Grainline 2 inside -gdBodyWidth, from y 2 up to 2 below the CB waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 2

        dpP1.X = -(gdBodyWidth - 2)
        dpP1.Y = CbWaistPt.Y - 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            ' The flared back hemline is drawn only when seams are on, just before AddSeams.
            DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = gdBackXOffset
        ' Moved by gdBackXOffset and 5 below the negated CB waist height.
        dpP0.Y = -(CbWaistPt.Y + 5)
        SeparatePieces(112, dpP0)

    End Sub


End Module
