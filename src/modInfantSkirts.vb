' Draws infant skirt pattern pieces on CAD layer 108 from the chest measurement, ease, gathering
' ratio and finished skirt length held in the global udtMeas, udtSetting and udtStyle records.
' InfantCircleSkirt builds a half-circle piece from a waist arc and a hem arc that share a centre,
' with straight edges chosen by the closure type. InfantGatheredSkirt builds a rectangle whose
' width scales with the gathering ratio. Both routines reuse the module-level scratch points dpP0
' to dpP2, so each drawing call needs its points reassigned just before it. Each routine sets the
' layer and colour first, adds seams only when SeamAll is positive, labels the piece through
' gsPieceName and ends with SeparatePieces.
Option Strict Off
Option Explicit On
Module modInfantSkirts
    '================================================================================
    '
    '   Module	    : modInfantSkirts
    '   Version	    : 8.0
    '   Comment     : The following module contains 
    '               : SKIRT TEMPLATES
    '
    '================================================================================
    '
    '----------------------------------------------------------------
    '			MODULE VARIABLES
    '----------------------------------------------------------------

    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d

    ''' <summary>
    ''' Corner points of the gathered skirt rectangle: the centre-front waist at the origin, the
    ''' side waist and side hem to its left, and the centre-front hem below it. Only
    ''' InfantGatheredSkirt sets them.
    ''' </summary>
    Dim CfWaistPt As Point2d, SideWaist As Point2d, FSideHem As Point2d, CfHem As Point2d
    ''' <summary>
    ''' Closure extension depths, passed to GetExtensions at the start of InfantCircleSkirt.
    ''' FExtension sets the height of the front-closure strip and BExtension the height of the
    ''' centre-back zip strip.
    ''' </summary>
    Dim FExtension As Double, BExtension As Double

    Friend Sub InfantCircleSkirt()
        '----------------------------------------------------
        '	MODULE    	: infantCircleSkirt
        '	DESCRIPTION	: DRAWS THE FRONT AND BACK CIRCLE SKIRT
        '----------------------------------------------------

        '--------------------------------------
        '	Create Layer On Which To Draw Pattern
        '-------------------------------------

        GetExtensions(FExtension, BExtension)

        ' Everything drawn below goes onto layer 108, the same number later passed to AddSeams,
        ' DrawText and SeparatePieces.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Dim WaistRad As Double, WaistCir As Double
        Dim WaistPt As Integer

        Dim FinSkirt As Double
        FinSkirt = udtSetting.SktFinLength

        ' WaistPt holds SktFinLength converted to a whole number and serves as both X and Y of the
        ' arc centre. FinSkirt keeps the unrounded length as the gap between the waist and hem
        ' arcs.
        WaistPt = udtSetting.SktFinLength
        ' Only the Two Piece Dress uses the plain eased chest as its waist. Every other style
        ' multiplies it by SkirtGathers, so chest 20 plus ease 2 with gathers 1.5 gives 33.
        Select Case udtStyle.StyleName
            Case "Two Piece Dress"
                WaistCir = udtMeas.ChestCir + udtSetting.ChestEase
            Case Else
                WaistCir = (udtMeas.ChestCir + udtSetting.ChestEase) * udtSetting.SkirtGathers
        End Select
        ' The full circle of this radius equals WaistCir, and the piece is a half circle, so its
        ' waist arc measures WaistCir / 2. With WaistCir 33 the radius is about 5.25.
        WaistRad = WaistCir / (2 * Math.PI)

        '//Draw The Curved Waist Line
        dpP0.X = (WaistPt - WaistRad)
        dpP0.Y = WaistPt
        dpP1.X = WaistPt
        dpP1.Y = (WaistPt - WaistRad)
        dpP2.X = (WaistPt + WaistRad)
        dpP2.Y = WaistPt
        ' The three points are the left end, the point straight below the centre and the right
        ' end, so the arc is the lower half circle.
        AddArcBP(dpP0, dpP1, dpP2)

        ' The straight edges join each waist-arc end to the matching hem-arc end and are FinSkirt
        ' long. A UClosure value not listed here draws neither edge.
        Select Case udtStyle.UClosure
            Case 0 'None
                dpP0.X = (WaistPt - WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X - FinSkirt
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt + WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X + FinSkirt
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

            Case 1 'Front
                dpP0.X = (WaistPt - WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X - FinSkirt
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt + WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X + FinSkirt
                dpP1.Y = WaistPt
                ' For a front closure the right edge is drawn as centre front. The three lines
                ' after it add a rectangle FExtension deep above that edge.
                DrawCF(dpP0, dpP1)

                dpP0.X = (WaistPt + WaistRad)
                dpP0.Y = WaistPt + FExtension
                dpP1.X = dpP0.X + FinSkirt
                dpP1.Y = WaistPt + FExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt + WaistRad)
                dpP0.Y = WaistPt + FExtension
                dpP1.X = dpP0.X
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt + WaistRad) + FinSkirt
                dpP0.Y = WaistPt + FExtension
                dpP1.X = dpP0.X
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

            Case 3 'Side
                dpP0.X = (WaistPt - WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X - FinSkirt
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt + WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X + FinSkirt
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

            Case 6 'CB Zip
                dpP0.X = (WaistPt - WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X - FinSkirt
                dpP1.Y = WaistPt
                ' The centre-back zip mirrors the front case: the left edge becomes centre back,
                ' with a rectangle BExtension deep above it.
                DrawCB(dpP0, dpP1)

                dpP0.X = (WaistPt - WaistRad)
                dpP0.Y = WaistPt + BExtension
                dpP1.X = dpP0.X - FinSkirt
                dpP1.Y = WaistPt + BExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt - WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X
                dpP1.Y = WaistPt + BExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt - WaistRad) - FinSkirt
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X
                dpP1.Y = WaistPt + BExtension
                AddLineBP(dpP0, dpP1)

                dpP0.X = (WaistPt + WaistRad)
                dpP0.Y = WaistPt
                dpP1.X = dpP0.X + FinSkirt
                dpP1.Y = WaistPt
                AddLineBP(dpP0, dpP1)

        End Select

        '//Draw The Curved Hem Line
        dpP0.X = (WaistPt - WaistRad - FinSkirt)
        dpP0.Y = WaistPt
        dpP1.X = WaistPt
        dpP1.Y = (WaistPt - WaistRad - FinSkirt)
        dpP2.X = (WaistPt + WaistRad + FinSkirt)
        dpP2.Y = WaistPt
        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, False)
        End If

        dpP0.X = WaistPt + 3
        dpP0.Y = WaistPt - 7
        gsPieceName = "Front"
        DrawText(dpP0, 108)

        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(108, dpP0)

    End Sub
    Friend Sub InfantGatheredSkirt()
        '-------------------------------------------------
        '	MODULE    	: SkirtGathered
        '	DESCRIPTION	: skirt with gathered section
        '-------------------------------------------------

        '========================================================
        '	VARIABLE DEFINITION
        '========================================================
        Dim iQtrGatherLth As Double, iGatherExtension As Double
        Dim dHipLine As Double
        Dim taker As Double


        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '  Draw Output Rectangle of iGatherSkirt
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        iQtrGatherLth = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        ' The length is negated so the skirt hangs below the waist at Y = 0.
        dHipLine = udtSetting.SktFinLength * -1
        iGatherExtension = udtSetting.SkirtGathers * iQtrGatherLth

        CfWaistPt.X = 0
        CfWaistPt.Y = 0
        SideWaist.X = -iGatherExtension
        SideWaist.Y = CfWaistPt.Y
        FSideHem.X = -iGatherExtension
        FSideHem.Y = dHipLine
        CfHem.X = 0
        CfHem.Y = dHipLine

        ' For UStyle 10, taker is the depth of a tuck strip above the waist: 1 plus the seam
        ' allowance plus 0.125, so SeamAll 0.5 gives 1.625. Other styles use 0, so the waist
        ' allowance below starts at the waist itself.
        If udtStyle.UStyle = 10 Then
            taker = 1 + udtSetting.SeamAll + 0.125
        Else
            taker = 0
        End If

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        DrawCF(CfWaistPt, CfHem)
        If udtStyle.UStyle = 10 Then
            DrawMarkings(CfWaistPt, SideWaist)
        Else
            AddLineBP(CfWaistPt, SideWaist)
        End If
        AddLineBP(SideWaist, FSideHem)
        DrawHemline(CfHem, FSideHem)
        ' The hem length is stored globally as the front hem, and gdBHemline is set to zero
        ' because this routine draws no separate back piece.
        gdFHemline = LINELENGTH(CfHem, FSideHem)
        gdBHemline = 0

        '//DRAW THE TUCK LINES
        If udtStyle.UStyle = 10 Then
            dpP1.X = CfWaistPt.Y
            dpP1.Y = CfWaistPt.Y + taker
            DrawCF(CfWaistPt, dpP1)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + taker
            dpP1.X = SideWaist.X
            dpP1.Y = CfWaistPt.Y + taker
            AddLineBP(dpP0, dpP1)

            dpP0.X = SideWaist.X
            dpP0.Y = CfWaistPt.Y + taker
            AddLineBP(dpP0, SideWaist)
        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '   CALCULATE SEAM ALLOWANCE
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If udtSetting.SeamAll > 0 Then

            ' The side seam allowance runs SeamAll outside the side edge, from waist level down to
            ' HemWidth below the hem.
            dpP0.X = SideWaist.X - udtSetting.SeamAll
            dpP0.Y = SideWaist.Y
            dpP1.X = SideWaist.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemline(dpP0, dpP1)

            ' The bottom of the allowance runs back to centre front, HemWidth below the hem.
            dpP0.X = SideWaist.X - udtSetting.SeamAll
            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.HemWidth
            DrawHemline(dpP0, dpP1)

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '   ADD WAISTBAND ALLOWANCE
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + taker

            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y + taker + udtSetting.SeamAll

            DrawCF(dpP0, dpP1)

            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.HemWidth
            DrawHemline(CfHem, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, False)
        End If

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 0.5
        ' gsPieceName is set before DrawText or DrawStyleText, which take no name argument.
        gsPieceName = "Skirt Front and Back"

        If udtStyle.UStyle = 10 Then
            DrawStyleText(dpP0, 108)
        Else
            DrawText(dpP0, 108)
        End If

        dpP0.X = -4
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "Cut Two On Fold"
        AddTextBP(dpP0, gsPieceName)

        dpP0.X = 0
        dpP0.Y = -5
        SeparatePieces(108, dpP0)
    End Sub

End Module
