' Drafts infant bottoms and sheath-dress skirt pieces in the active CAD drawing: a one-piece
' pantaloon that joins front and back, straight, flared and curved skirt hems, slack-pant inseam
' and side-seam lines, and side-button closure markings. The routines share module-level points
' and lengths instead of returning values, so one routine often fills points that a later one
' draws from. The skirt builders pick a fin length and hem allowance, then hand off to a hemline
' routine. Drawn lengths are stored in global gd values for later steps, and a few routines only
' give the right totals when called in order.
Option Explicit On

Module modInfantBottoms

    'Infant pantaloon inseam/sideseam line variables
    Private FWaist As Double, BWaist As Double
    Private dAngle As Double
    Private FSideHem As Point2d, BSideHem As Point2d, HemAllowance As Double
    Private FrontFinLength As Double, BackFinLength As Double
    Private CfHem As Point2d, CbHem As Point2d
    Private FMidCrotch As Point2d, BMidCrotch As Point2d, CfWaistPt As Point2d, BSideWaist As Point2d, BCrotchPt As Point2d
    Private CbWaistPt As Point2d, Crotch As Double, FGrain As Double, BGrain As Double
    Private FHem As Double, BHem As Double, FCrotchExt As Double, BCrotchExt As Double, SideWaist As Point2d
    ''' <summary>
    ''' Scratch points that nearly every routine overwrites, so no value in them survives from one
    ''' call to the next.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' LegLength is reused as scratch, holding a crotch-curve length in the pantaloons and a
    ''' side-line length in the flared skirts.
    ''' </summary>
    Private FInseam As Point2d, BInseam As Point2d, LegLength As Double
    Private FMidHip As Point2d, BMidHip As Point2d
    Private FCrotchPt As Point2d, P0 As Point2d, P1 As Point2d, P2 As Point2d, FSideHip As Point2d, BSideHip As Point2d


    ''' <summary>
    ''' Drafts front and back as one piece from the centre front at x = 0 to the centre back at x =
    ''' -gdBodyWidth, with the inseam/hem line at y = 0; its local FWaist and BWaist hide the module
    ''' fields of the same names.
    ''' </summary>
    Friend Sub InfantPantaloons()

        'PURPOSE: Draw front leg of Infant Pantaloons

        Dim FWaistLength As Double
        Dim CrotchDepth As Double
        Dim FWaist As Double
        Dim BWaist As Double

        Try

            ' Example: gdCrotchDepth 6 and CrotchEase 0.5 give CrotchDepth 8.5, a front waist at y
            ' 8.0 and a back waist at y 8.5; Crotch is then 6.5, so both crotch points land at y =
            ' 2, two above the inseam line whatever the inputs.
            CrotchDepth = 2 + gdCrotchDepth + udtSetting.CrotchEase

            CfWaistPt.X = 0
            CfWaistPt.Y = CrotchDepth - 0.5
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CrotchDepth

            ' Each quarter waist is a quarter of chest plus ease, used below only to place the
            ' grain line.
            FWaist = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            BWaist = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            ' The front extension takes a quarter of the quarter waist and the back a half: with
            ' chest plus ease of 20, the front gets (5 + 0.25) / 4 = 1.3125 and the back (5 -
            ' 0.25) / 2 = 2.375, each before its setting adjustment.
            FCrotchExt = (((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 0.25) / 4 + udtSetting.FCrotchExt
            BCrotchExt = (((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - 0.25) / 2 + udtSetting.BCrotchExt
            Crotch = gdCrotchDepth + udtSetting.CrotchEase
            ' Height of the waistband casing above the waist, twice the elastic width.
            FWaistLength = udtSetting.ElasticWidth * 2

            ' Inseam ends sit 1 inside each crotch point on the y = 0 line.
            FInseam.X = FCrotchExt - 1
            FInseam.Y = 0
            BInseam.X = -(gdBodyWidth + (BCrotchExt - 1))
            BInseam.Y = 0

            FCrotchPt.X = FCrotchExt
            FCrotchPt.Y = CrotchDepth - Crotch
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
            BCrotchPt.Y = CrotchDepth - Crotch

            FMidHip.X = CfWaistPt.X
            FMidHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            BMidHip.X = CbWaistPt.X
            BMidHip.Y = CbWaistPt.Y - udtSetting.HipDepth

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call DrawMarkings(CfWaistPt, CbWaistPt)

            ' The front and back waist lengths are each half of the straight line between the two
            ' waist points.
            gdFWaistLength = LINELENGTH(CfWaistPt, CbWaistPt) / 2
            gdBWaistLength = gdFWaistLength

            'PURPOSE: Draw Waistband
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + FWaistLength
            dpP1.X = CbWaistPt.X
            dpP1.Y = CbWaistPt.Y + FWaistLength
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + FWaistLength
            Call AddLineBP(dpP0, CfWaistPt)

            'PURPOSE:  Add Grain line
            dpP0.X = -FWaist
            dpP0.Y = CrotchDepth - 2
            dpP1.X = -FWaist
            dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            'PURPOSE:  Draw inseam for front leg
            Call AddLineBP(FInseam, BInseam)
            dpP1.X = FInseam.X
            dpP1.Y = FInseam.Y + 0.25
            Call AddArcBP(FInseam, dpP1, FCrotchPt)

            'PURPOSE:  Draw CFWaist - Crotchpt
            Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Call AddLineBP(CfWaistPt, FMidHip)

            ' Front crotch length is the straight centre-front run plus the crotch curve.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'PURPOSE:  Draw back leg of Infant Pantaloons
            dpP0.X = -gdBodyWidth
            dpP0.Y = CrotchDepth + FWaistLength
            Call AddLineBP(dpP0, CbWaistPt)

            'PURPOSE:  Draw inseam for back leg
            dpP1.X = BInseam.X
            dpP1.Y = BInseam.Y + 0.25
            Call AddArcBP(BInseam, dpP1, BCrotchPt)

            'PURPOSE:  Draw CBWaist - Crotchpt
            Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
            Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
            LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

            Call AddLineBP(CbWaistPt, BMidHip)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

            ' Seam allowances are added only when SeamAll is positive, on the same layer 108 as
            ' the outline.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            ' The piece label sits at x = -4, two below the front waist.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' Errors are passed to GeneralError with the name of this routine and are not
            ' rethrown.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' HemlineTreatment 0 or 6 draws a hemline; any other value draws a plain line, and the stored
    ''' front hem length adds gdFHemlineExt to the drawn line either way. The hem allowance is
    ''' marked only for treatment 0 with a positive SeamAll: a drop of HemAllowance set SeamAll in
    ''' from the side hem, then a line across to the centre front at that depth.
    ''' </summary>
    Friend Sub DrawInfantSheathStraightFrontHemline(ByRef CfHem As Point2d, ByRef FSideHem As Point2d, ByRef HemAllowance As Double)

        If udtStyle.HemlineTreatment = 0 Or udtStyle.HemlineTreatment = 6 Then
            Call DrawHemline(CfHem, FSideHem)
        Else
            Call AddLineBP(CfHem, FSideHem)
        End If
        gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

        If udtSetting.SeamAll > 0 Then
            If udtStyle.HemlineTreatment = 0 Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - HemAllowance
                Call DrawHemline(dpP0, dpP1)

                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = CfHem.X
                dpP1.Y = FSideHem.Y - HemAllowance
                Call DrawHemline(dpP0, dpP1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the front hemline with the seam offset taken toward +x; the back also marks the hem
    ''' allowance down the centre-back edge.
    ''' </summary>
    Friend Sub DrawInfantSheathStraightBackHemline(ByRef CbHem As Point2d, ByRef BSideHem As Point2d, ByRef HemAllowance As Double)

        If udtStyle.HemlineTreatment = 0 Or udtStyle.HemlineTreatment = 6 Then
            Call DrawHemline(CbHem, BSideHem)
        Else
            Call AddLineBP(CbHem, BSideHem)
        End If
        gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then
            If udtStyle.HemlineTreatment = 0 Then
                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BSideHem.X + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - HemAllowance
                Call DrawHemline(dpP0, dpP1)

                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = CbHem.X
                dpP1.Y = BSideHem.Y - HemAllowance
                Call DrawHemline(dpP0, dpP1)

                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y
                dpP1.X = CbHem.X
                dpP1.Y = CbHem.Y - HemAllowance
                Call DrawHemline(dpP0, dpP1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The hem curve runs from side to centre front through a control point 3 left of the
    ''' centre-front hem. With a positive SeamAll, the side arm-depth and side hem points are moved
    ''' SeamAll square to the side line; both are ByRef, so the caller's points change too. The hem
    ''' allowance is then drawn at HemAllowance below the moved side hem and curved back to the
    ''' centre front.
    ''' </summary>
    Friend Sub DrawInfantSheathFlaredFrontHemline(ByRef CfHem As Point2d, ByRef FArmDepth As Point2d, ByRef FSideHem As Point2d, ByRef HemAllowance As Double)

        dpP1.X = CfHem.X - 3
        dpP1.Y = CfHem.Y

        Call DrawHemlineCurve(FSideHem, dpP1, CfHem)

        gdFHemline = LENGTHOFARC(FSideHem, dpP1, CfHem) + gdFHemlineExt

        If udtSetting.SeamAll > 0 Then
            Call Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
            Call Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
            Call LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
            Call LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)

            Call Locate(FSideHem, FArmDepth, -HemAllowance, P0)
            Call DrawHemline(FSideHem, P0)

            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y - HemAllowance
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y - HemAllowance
            Call DrawHemlineCurve(dpP0, dpP1, P0)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the flared front hem with offsets and turns reversed, and adds a drop of
    ''' HemAllowance at the centre back; BArmDepth and BSideHem are shifted in place for the caller
    ''' as well.
    ''' </summary>
    Friend Sub DrawInfantSheathFlaredBackHemline(ByRef CbHem As Point2d, ByRef BArmDepth As Point2d, ByRef BSideHem As Point2d, ByRef HemAllowance As Double)

        dpP1.X = CbHem.X + 3
        dpP1.Y = CbHem.Y
        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt


        If udtSetting.SeamAll > 0 Then
            Call Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P0)
            Call Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P1)
            Call LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, BArmDepth)
            Call LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)

            Call Locate(BSideHem, BArmDepth, -HemAllowance, P0)
            Call DrawHemline(BSideHem, P0)

            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - HemAllowance
            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y - HemAllowance
            Call DrawHemlineCurve(dpP0, dpP1, P0)

            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y
            dpP1.X = CbHem.X
            dpP1.Y = CbHem.Y - HemAllowance
            Call DrawHemline(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the fin length by style: a yoked dress ends 0.5 below the arm-depth y, a two-piece
    ''' dress at y = 0, and any other style at -FinLength. Only other styles can take HemWidth as
    ''' the allowance, when HemlineTreatment is 0, and that is also the one treatment whose
    ''' allowance lines get drawn. The side line runs straight down from arm depth to the hem.
    ''' </summary>
    Friend Sub InfantSheathStraightSkirtFront(ByRef FArmDepth As Point2d)

        'PURPOSE:  Draw Infant Sheath dress with straight hemline

        'NOTES:  1) UFront
        '        2) UBack

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Select Case udtStyle.StyleName
            Case "Yoked Dress"
                FrontFinLength = FArmDepth.Y - 0.5
                HemAllowance = udtSetting.SeamAll
            Case "Two Piece Dress"
                FrontFinLength = 0
                HemAllowance = udtSetting.SeamAll
            Case Else
                FrontFinLength = -udtSetting.FinLength
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        FSideHem.X = FArmDepth.X
        FSideHem.Y = FrontFinLength

        Call AddLineBP(FArmDepth, FSideHem)

        Call DrawInfantSheathStraightFrontHemline(CfHem, FSideHem, HemAllowance)

    End Sub

    ''' <summary>
    ''' Same style rules as the straight front, drawn on layer 104 with the centre back at x =
    ''' -gdBodyWidth.
    ''' </summary>
    Friend Sub InfantSheathStraightSkirtBack(ByRef BArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Select Case udtStyle.StyleName
            Case "Yoked Dress"
                BackFinLength = BArmDepth.Y - 0.5
                HemAllowance = udtSetting.SeamAll
            Case "Two Piece Dress"
                BackFinLength = 0
                HemAllowance = udtSetting.SeamAll
            Case Else
                BackFinLength = -udtSetting.FinLength
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        Call AddLineBP(BArmDepth, BSideHem)

        Call DrawInfantSheathStraightBackHemline(CbHem, BSideHem, HemAllowance)

    End Sub

    ''' <summary>
    ''' Overwrites the global HemFlare setting with 2, and the flared back reads that setting
    ''' without setting it, so running the front first gives the back the same flare.
    ''' </summary>
    Friend Sub InfantSheathFlaredSkirtFront(ByRef FArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        udtSetting.HemFlare = 2

        FrontFinLength = -udtSetting.FinLength
        If udtStyle.HemlineTreatment > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        FSideHem.X = FArmDepth.X
        FSideHem.Y = FrontFinLength

        ' The side line keeps its length and is swung outward by the angle INCHtoRAD returns for
        ' the flare, turning by -dAngle on the front and +dAngle on the back.
        dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)

        LegLength = LINELENGTH(FArmDepth, FSideHem)
        Call LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
        Call AddLineBP(FArmDepth, FSideHem)

        Call DrawInfantSheathFlaredFrontHemline(CfHem, FArmDepth, FSideHem, HemAllowance)

    End Sub

    Friend Sub InfantSheathFlaredSkirtBack(ByRef BArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BackFinLength = -udtSetting.FinLength
        ' The back picks its hem allowance the same way as the front.
        If udtStyle.HemlineTreatment > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)

        LegLength = LINELENGTH(BArmDepth, BSideHem)
        Call LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        Call AddLineBP(BArmDepth, BSideHem)

        Call DrawInfantSheathFlaredBackHemline(CbHem, BArmDepth, BSideHem, HemAllowance)

    End Sub

    ''' <summary>
    ''' FrontFinLength here is a ByVal parameter that hides the module field. The hem drops 1 at
    ''' centre front, runs straight for a third of the arm-depth x, then arcs back up to the side at
    ''' fin level, steered by a point 0.25 past the side. UClosure 0 draws the centre-front edge
    ''' with DrawCF; any other value draws a plain line.
    ''' </summary>
    Friend Sub InfantCurvedHemShapeFront(ByVal FrontFinLength As Double, FArmDepth As Point2d)


        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength - 1

        Select Case udtStyle.UClosure
            Case 0
                Call DrawCF(dpP0, dpP1)
            Case Else
                Call AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = 0
        dpP0.Y = FrontFinLength - 1
        dpP1.X = FArmDepth.X / 3
        dpP1.Y = FrontFinLength - 1

        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FArmDepth.X / 3
        dpP0.Y = FrontFinLength - 1
        dpP1.X = FArmDepth.X + 0.25
        dpP1.Y = FrontFinLength
        dpP2.X = FArmDepth.X
        dpP2.Y = FrontFinLength

        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength

        Call AddLineBP(FArmDepth, dpP1)

    End Sub

    ''' <summary>
    ''' The back dips 3 instead of 1, and its centre-back edge runs SeamAll further down. The
    ''' straight run ends at -(gdBodyWidth - |BArmDepth.X / 3|): gdBodyWidth 10 and BArmDepth.X -4.5
    ''' give -8.5.
    ''' </summary>
    Friend Sub InfantCurvedHemShapeBack(ByRef BackFinLength As Double, ByRef BArmDepth As Point2d)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength - 3 - udtSetting.SeamAll
        Call DrawCB(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 3
        dpP1.X = -(gdBodyWidth - Math.Abs(BArmDepth.X / 3))
        dpP1.Y = BackFinLength - 3

        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - Math.Abs(BArmDepth.X / 3))
        dpP0.Y = BackFinLength - 3
        dpP1.X = BArmDepth.X - 0.25
        dpP1.Y = BackFinLength
        dpP2.X = BArmDepth.X
        dpP2.Y = BackFinLength

        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength

        Call AddLineBP(BArmDepth, dpP1)

    End Sub

    Friend Sub InfantSlackFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Call GetInfantPantDimensions(CfWaistPt, CbWaistPt, SideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        dpP0.X = FCrotchExt - 0.75
        dpP0.Y = FCrotchPt.Y - FCrotchExt
        dpP1.X = FCrotchExt - 0.75
        dpP1.Y = 0

        Call Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)

        P2.X = Inseam.X - 20
        P2.Y = Inseam.Y

        P0.X = FSideHip.X
        P0.Y = SideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
        P1.X = FSideHip.X + FGrain + (FHem / 2)
        P1.Y = 0

        Call FindInt(Inseam, P2, P0, P1, Ss)

        gdPantSsLength = LINELENGTH(P0, Ss)

    End Sub

    ''' <summary>
    ''' Back counterpart: the vertical sits at the back crotch extension and the inseam is then
    ''' moved 0.75 toward +x, and the side line's lower end is set by BSideHip.X - BGrain + BHem /
    ''' 2. The start height and distance still come from the front crotch values. No side-seam
    ''' length is stored here.
    ''' </summary>
    Friend Sub InfantSlackBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Call GetInfantPantDimensions(CfWaistPt, CbWaistPt, SideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        dpP0.X = -(gdBodyWidth + BCrotchExt)
        dpP0.Y = FCrotchPt.Y - FCrotchExt
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = 0

        Call Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)

        Inseam.X = Inseam.X + 0.75

        P2.X = Inseam.X - 20
        P2.Y = Inseam.Y

        P0.X = BSideHip.X
        P0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
        P1.X = BSideHip.X - BGrain + (BHem / 2)
        P1.Y = 0

        Call FindInt(Inseam, P2, P0, P1, Ss)

    End Sub

    Friend Sub DrawInfantPantsFrontHemline(ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Call AddLineBP(Ss, Inseam)

        gdFHemline = LINELENGTH(Ss, Inseam)

    End Sub

    Friend Sub DrawInfantPantsBackHemline(ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Call AddLineBP(Ss, Inseam)

        gdBHemline = LINELENGTH(Ss, Inseam)

    End Sub

    ''' <summary>
    ''' The side line is skipped for the "No Sideseam" style. PantsHemline 0 draws a hemline and 2 a
    ''' plain line; any other value draws no hem, yet the front hem length is still stored.
    ''' </summary>
    Friend Sub DrawInfantPantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FCrotchExt As Double, ByRef FCrotchPt As Point2d, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        If Not udtStyle.StyleName = "No Sideseam" Then
            Call AddLineBP(FSideHip, Ss)
        End If

        dpP0.X = FCrotchExt
        dpP0.Y = FCrotchPt.Y
        dpP1.X = Inseam.X
        dpP1.Y = Inseam.Y + 0.25

        Call AddArcBP(dpP0, dpP1, Inseam)

        Select Case udtStyle.PantsHemline
            Case 0
                Call DrawHemline(Ss, Inseam)
            Case 2
                Call AddLineBP(Ss, Inseam)
        End Select
        gdFHemline = LINELENGTH(Ss, Inseam)

    End Sub

    Friend Sub DrawInfantPantsBackSSInseam(ByRef BSideHip As Point2d, ByRef BCrotchPt As Point2d, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        If Not udtStyle.StyleName = "No Sideseam" Then
            Call AddLineBP(BSideHip, Ss)
        End If

        dpP1.X = Inseam.X
        dpP1.Y = Inseam.Y + 0.25

        ' The back inseam arc runs from the inseam to the crotch point, steered by a point 0.25
        ' above the inseam.
        Call AddArcBP(Inseam, dpP1, BCrotchPt)

        Select Case udtStyle.PantsHemline
            Case 0
                Call DrawHemline(Ss, Inseam)
            Case 2
                Call AddLineBP(Ss, Inseam)
        End Select
        gdBHemline = LINELENGTH(Ss, Inseam)

        ' The ruffle length is the sum of both hemlines, so the front routine must have set
        ' gdFHemline before this runs.
        gdRuffleLength = gdFHemline + gdBHemline

    End Sub

    ''' <summary>
    ''' Sets the closure width from the button size: ButtonWidth 0.5 gives 0.25 + 0.25 = 0.5, and
    ''' 1.0 gives 0.5 + 0.5 = 1.0. Its points are taken at the module's FSideHip height and not from
    ''' a parameter. The SideWaist parameter hides the module field of that name.
    ''' </summary>
    Friend Sub SideButtonClosure(ByRef SideWaist As Point2d, ByRef BHip As Double, ByRef Sideseam As Double, ByRef SkirtHipDepth As Double)

        Dim Seam As Double, Typ As Double

        If udtSetting.ButtonWidth < 0.75 Then
            Typ = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            Typ = 0.5
        End If

        Seam = (udtSetting.ButtonWidth / 2) + (Typ)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FSideHip.Y + 0.25
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = FSideHip.Y

        ' Locates a point Seam along the side-hip arc from the side waist, then turns it square by
        ' gdRAngle; that point and the side waist bound the closure markings.
        Call LocatePtArc(SideWaist, dpP1, dpP2, Seam, P0)

        Call LinePt(SideWaist, P0, Seam, gdRAngle, P0)

        dpP1.X = -(gdBodyWidth - BHip - Seam)
        dpP1.Y = FSideHip.Y + 0.25
        dpP2.X = -(gdBodyWidth - BHip - Seam)
        dpP2.Y = FSideHip.Y

        Call DrawArcMarkings(P0, dpP1, dpP2)
        Call DrawMarkings(P0, SideWaist)

        ' A vertical marking at the closure offset runs from hip level down to 2 below Sideseam -
        ' SkirtHipDepth.
        dpP0.X = -(gdBodyWidth - BHip - Seam)
        dpP0.Y = FSideHip.Y
        dpP1.X = -(gdBodyWidth - BHip - Seam)
        dpP1.Y = Sideseam - SkirtHipDepth - 2

        Call DrawMarkings(dpP0, dpP1)

    End Sub

End Module
