''' <summary>
''' Drafts bib-overall pattern pieces into the active CAD drawing from the measurement and setting
''' records: a front bodice, a shoulder strap and a back bodice, each on its own layer and colour.
''' OverallsFront is the entry point. It draws the front, calls OverallSlacksFront, then calls
''' OverallsBack, which draws the strap and back and ends by calling CoverallSlacksBack. The module
''' fields are scratch state shared by both Subs and handed to the Get helpers, so OverallsBack
''' recomputes FinLength, Depth, chest and hip itself instead of relying on what the front left.
''' dpP0 and dpP1 are reused as temporary endpoints for most lines and arcs.
''' </summary>
Module modJumpsuitStyles
    Dim FWaist As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim SDart As Double
    Dim BArmDepth As Point2d
    Dim FExtension As Double
    Dim BExtension As Double
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim FCrotchPt As Point2d
    Dim BCrotchPt As Point2d
    Dim FSideWaist As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    ''' <summary>
    ''' Scratch endpoints that earlier steps leave holding other points, so set both coordinates
    ''' before each reuse.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FSw As Double
    Dim Depth As Double
    Dim BChest As Double
    Dim Chest As Double
    Dim FChest As Double
    Dim FinLength As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim Cb As Double
    Dim Bsw As Double
    Dim BShHt As Double
    Dim FArmDepth As Point2d
    Dim BWaist As Double
    Dim P0 As Point2d
    Dim Neck As Double

    ''' <summary>
    ''' Draws the front outline with center front on X=0 and the piece extending to negative X.
    ''' Unhandled errors here or in the two pieces it calls are reported once through GeneralError
    ''' under this method's name.
    ''' </summary>
    Sub OverallsFront()
        Try
            Dim FOpen As Double
            If udtSetting.ButtonWidth < 0.75 Then
                FOpen = 0.25
            End If
            If udtSetting.ButtonWidth >= 0.75 Then
                FOpen = 0.5
            End If

            ' The Get helpers receive the module fields as arguments, and FChest and FHip must
            ' hold values before the arm-depth and hip points below use them.
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            FinLength = -(udtSetting.HipDepth / 2)
            FSw = (udtMeas.FWidth / 2) + gdDesignEase
            ' For example, FWidth 14 and ease 0.5 give FSw 7.5; with FChestWidth 1, Chest is 8.25,
            ' so the top edge ends at X -7.75.
            Chest = FSw - 0.25 + udtSetting.FChestWidth
            Dim FCfSideWaist As Point2d
            With FCfSideWaist
                .X = 0
                .Y = udtMeas.Cf - 5
            End With

            With FArmDepth
                .X = -FChest
                .Y = 0.5
            End With

            With FSideHip
                .X = -FHip
                ' With HipDepth 8 and HipShape 0.5, the hip point sits at Y -9.5.
                .Y = -udtSetting.HipDepth - (1 + udtSetting.HipShape)
            End With

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            With dpP0
                .X = 0
                .Y = 0
            End With

            AddLineBP(dpP0, FCfSideWaist)
            With dpP1
                .X = -(Chest - 0.5)
                .Y = FCfSideWaist.Y
            End With

            AddLineBP(FCfSideWaist, dpP1)
            With dpP0
                .X = -(Chest - 0.5)
                .Y = FCfSideWaist.Y
            End With

            With dpP1
                .X = -(Chest - 0.5)
                .Y = FCfSideWaist.Y - 0.25
            End With

            ' The arc is fixed by the top corner, a point 0.25 below it and FArmDepth at (-FChest,
            ' 0.5).
            AddArcBP(dpP0, dpP1, FArmDepth)
            DrawMarkings(FArmDepth, FSideHip)
            RectangleMarking(FArmDepth)
            With dpP1
                ' The side extension is 2×ButtonWidth + SeamAll wide. With ButtonWidth 0.75 and
                ' SeamAll 0.5 that is 2.0, so the edge runs at FSideHip.X - 2.0 from arm depth
                ' down to hip level and returns to FSideHip.
                .X = FSideHip.X - ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
                .Y = FArmDepth.Y
            End With

            AddLineBP(FArmDepth, dpP1)

            With dpP0
                .X = FSideHip.X - ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
                .Y = FArmDepth.Y
            End With

            With dpP1
                .X = FSideHip.X - ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
                .Y = FSideHip.Y
            End With

            AddLineBP(dpP0, dpP1)
            With dpP0
                .X = FSideHip.X - ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
                .Y = FSideHip.Y
            End With
            AddLineBP(dpP0, FSideHip)
            CircleMarking(FSideHip)

            ' Depth is two thirds of Cf (Cf 15 gives 10), and it sets the label height; the label
            ' is drawn at (-5, Depth) on layer 100.
            Depth = udtMeas.Cf / 3 * 2
            With dpP0
                .X = -4
                .Y = Depth
            End With
            gsPieceName = "Front"

            With dpP0
                .X = -5
                .Y = Depth
            End With
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' The slacks front is drawn before the back, and OverallsBack chains to the slacks
            ' back, so this one call produces the whole set.
            OverallSlacksFront()
            OverallsBack()
        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the strap on layer 132 and the back on layer 104. It has no handler of its own, so
    ''' when it is called from OverallsFront, failures reach that method's Catch.
    ''' </summary>
    Sub OverallsBack()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        FinLength = -((udtSetting.HipDepth / 2) + 0.25)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        ' This reduces to Depth + 1 + Cb/2 - 0.625. With Cf 15 (Depth 10) and Cb 16 it is 18.375,
        ' which puts CbTopPt at Y 13.375.
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - (10 / 16)
        Dim CbTopPt As Point2d
        With CbTopPt
            .X = -gdBodyWidth
            .Y = Cb - 5
        End With
        ' For example, NeckCir 15 gives (8 - 1) / 2 = 3.5.
        Neck = (((udtMeas.NeckCir + 1) / 2) - 1) / 2
        Bsw = ((udtMeas.BWidth) / 2) + gdDesignEase
        ' Pythagoras with gdBSlope as the hypotenuse and half the back width as one leg; if
        ' gdBSlope is shorter than BWidth/2, the root is NaN.
        BShHt = Math.Sqrt((gdBSlope ^ 2) - ((udtMeas.BWidth / 2) ^ 2))
        With NeckPt
            .X = gdBodyWidth - (Neck - 0.25)
            .Y = Cb + 1
        End With
        With ShoulderPt
            .X = gdBodyWidth - Bsw
            .Y = BShHt
        End With
        With BArmDepth
            .X = -(gdBodyWidth - BChest)
            .Y = 0.5
        End With
        With BSideHip
            .X = -(gdBodyWidth - BHip)
            .Y = -(udtSetting.HipDepth + 1)
        End With
        ' Neck and shoulder points are mirrored to negative X, the side the back is drawn on.
        With dpP0
            .X = -NeckPt.X
            .Y = NeckPt.Y
        End With
        With dpP1
            .X = -ShoulderPt.X
            .Y = ShoulderPt.Y
        End With

        Dim MidNeckShoulder As Point2d
        LocateMid(dpP0, dpP1, MidNeckShoulder)
        Dim CenterFrontShoulder As Point2d
        ' Both strap edges are placed 3/2/2 = 0.75 from the neck-shoulder midpoint, one toward
        ' each end.
        Locate(MidNeckShoulder, dpP0, 3 / 2 / 2, CenterFrontShoulder)
        Dim CenterBackShoulder As Point2d
        Locate(MidNeckShoulder, dpP1, 3 / 2 / 2, CenterBackShoulder)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        Dim dpP01 As Point2d
        ' The same variable is both source and result, so the later strap lines start from this
        ' moved point rather than the shoulder position.
        Locate(CenterFrontShoulder, CbTopPt, -15, CenterFrontShoulder)
        AddLineBP(CbTopPt, CenterFrontShoulder)
        Locate(CenterFrontShoulder, CbTopPt, 3 / 2, dpP01)
        ' dpP01 is first set 1.5 toward CbTopPt, then replaced through LinePt with gdRAngle; it
        ' becomes the point where both strap edge lines end.
        LinePt(CenterFrontShoulder, dpP01, 3 / 2, gdRAngle, dpP01)
        AddLineBP(CenterBackShoulder, dpP01)
        AddLineBP(CenterFrontShoulder, dpP01)
        Locate(CenterBackShoulder, dpP01, -1 / 4, P0)
        With dpP1 : .X = -FChest : .Y = 1 / 2 : End With
        Locate(CbTopPt, dpP1, 3, dpP0)
        ' The curve runs from the back strap edge through P0 to a point 3 along from CbTopPt
        ' toward the front arm-depth point.
        AddArcBP(CenterBackShoulder, P0, dpP0)
        With dpP1
            .X = -gdBodyWidth
            .Y = Cb - 5
        End With
        AddLineBP(dpP0, CbTopPt)
        With dpP0
            .X = -gdBodyWidth + 1
            .Y = Cb - 5
        End With
        gsPieceName = "Strap"
        DrawText(dpP0, 132)
        ' Seams for the strap layer are added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        With dpP1
            .X = -gdBodyWidth
            .Y = FinLength
        End With
        AddLineBP(CbTopPt, dpP1)
        With dpP0
            .X = CbTopPt.X + 3
            .Y = CbTopPt.Y
        End With
        AddLineBP(CbTopPt, dpP0)
        ' The back's top edge runs 3 in from the center back top, then straight down to BArmDepth.
        AddLineBP(dpP0, BArmDepth)
        DrawMarkings(BArmDepth, BSideHip)
        With dpP1
            ' The back extension has the same 2×ButtonWidth + SeamAll width as the front but is
            ' added toward positive X.
            .X = BSideHip.X + ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            .Y = BArmDepth.Y
        End With
        AddLineBP(BArmDepth, dpP1)
        RectangleMarking(BArmDepth)
        With dpP0
            .X = BSideHip.X + ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            .Y = BArmDepth.Y
        End With
        With dpP1
            .X = BSideHip.X + ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            .Y = BSideHip.Y
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BSideHip.X + ((udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            .Y = BSideHip.Y
        End With
        AddLineBP(dpP0, BSideHip)
        CircleMarking(BSideHip)
        With dpP0
            .X = -gdBodyWidth + 1
            .Y = Depth
        End With
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        With dpP0
            ' gdBackXOffset keeps dpP0.X as read after SeparatePieces returns.
            .X = -(5 + (FHip - BWaist)) : .Y = 0
        End With
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        CoverallSlacksBack()
    End Sub
End Module
