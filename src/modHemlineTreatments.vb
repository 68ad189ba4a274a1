' Draws flat hem-treatment pattern pieces, such as ruffles, godets, flounces and pleated bands,
' into the active CAD drawing, using global measurements and settings. Each routine first selects
' a layer and colour and builds its outline from the shared scratch points dpP0 to dpP2. It then
' sets gsPieceName before each text call, adds seams when SeamAll is positive, and finally calls
' SeparatePieces with an offset. Several routines write back to shared state. Some overwrite
' gdRuffleLength, and some replace a zero RuffleWidth or GodetWidth with a default inside
' udtSetting, so routines run later see those values.
Option Strict Off
Option Explicit On

Module modHemlineTreatments
    ''' <summary>
    ''' Scratch points shared by every routine here. Each drawing call reads whatever they hold at
    ''' that moment, so a coordinate not reassigned before a call carries over from the step before.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d

    ''' <summary>
    ''' Draws one straight ruffle as a rectangle lying left of the origin. Its height is twice
    ''' RuffleWidth, matching the fold noted below. It relies on gdRuffleLength having been set by
    ''' an earlier step.
    ''' </summary>
    Friend Sub StraightRuffles()
        'Ruffles are cut double the width of the ruffle and folded
        Dim dHem, dRFlength, dRWidth As Double

        ' All outlines go on layer 142 in colRuffle, and the later SeparatePieces and AddSeams
        ' calls name the same layer, so these numbers must stay in step.
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        'Get Hem Length
        dHem = udtSetting.RuffleWidth
        ' Half of the gathered length plus a seam allowance at each end. Example: gdRuffleLength
        ' 60, RuffleGathers 2 and SeamAll 0.625 give (120 + 1.25) / 2 = 60.625 long, and
        ' RuffleWidth 3 gives 6 high.
        dRFlength = ((gdRuffleLength * udtSetting.RuffleGathers) + (udtSetting.SeamAll * 2)) / 2
        dRWidth = dHem * 2

        'DRAW END OF RUFFLE
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dRWidth

        ' The four segments trace the corners (0,0), (0,dRWidth), (-dRFlength,dRWidth) and
        ' (-dRFlength,0).
        AddLineBP(dpP1, dpP0)

        dpP0.X = 0
        dpP0.Y = dRWidth
        dpP1.X = -dRFlength
        dpP1.Y = dRWidth

        AddLineBP(dpP0, dpP1)

        dpP0.X = -dRFlength
        dpP0.Y = 0
        dpP1.Y = 0
        dpP1.X = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = -dRFlength
        dpP0.Y = 0
        dpP1.X = -dRFlength
        dpP1.Y = dRWidth

        AddLineBP(dpP1, dpP0)

        'TEXT T0 DESCRIBE
        dpP0.X = -(dRFlength / 2)
        dpP0.Y = dRWidth / 2
        ' The label sits at the rectangle's centre. For types 3 and 8 in the Flounced style the
        ' count is (NumTiers + 2) * 2, and the arithmetic binds tighter than &, so 3 tiers print
        ' "Cut 10".
        Select Case giGarmentType
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                    DrawTextToAngle(dpP0, 0)
                Else
                    gsPieceName = "Cut " & "4" & " or " & "Cut 2 on Fold"
                    DrawTextToAngle(dpP0, 0)
                End If
            Case 5, 6
                gsPieceName = "Cut " & "2"
                DrawTextToAngle(dpP0, 0)
            Case Else
                gsPieceName = "Cut " & "4" & " or " & "Cut 2 on Fold"
                DrawTextToAngle(dpP0, 0)
        End Select

        'SEPARATE THE PIECES
        Select Case giGarmentType
            ' Types 5 and 6 move the piece down by twice its height; every other type moves it
            ' down a fixed 10.
            Case 5, 6
                dpP0.X = 0
                dpP0.Y = -(dRWidth * 2)
            Case Else
                dpP0.X = 0
                dpP0.Y = -10
        End Select
        SeparatePieces(142, dpP0)

        ' A zero or negative SeamAll skips seams entirely.
        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)
    End Sub

    ''' <summary>
    ''' Draws a ring-shaped ruffle whose inner edge is sized to the hem. A cut line crosses the ring
    ''' on the left. This routine also overwrites the shared gdRuffleLength.
    ''' </summary>
    Friend Sub CircularRuffles(ByVal dRuffleWidth As Double)
        Dim x, y, dLength, dFLength, dOff, dRadius As Double

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' A zero width falls back to 2. The parameter is ByVal, so the caller's variable is
        ' untouched.
        If dRuffleWidth = 0 Then dRuffleWidth = 2
        x = 0
        y = 0
        dOff = dRuffleWidth + 0.25
        ' Types 5 and 6 use one pass of front plus back hemline and all other types double it. The
        ' result is stored in gdRuffleLength for later routines.
        Select Case giGarmentType
            Case 5, 6
                gdRuffleLength = gdFHemline + gdBHemline
            Case Else
                gdRuffleLength = (gdFHemline + gdBHemline) * 2
        End Select
        ' Flounced styles use the length as is; every other style adds a seam allowance at each
        ' end.
        Select Case udtStyleText.LStyle
            Case "Flounced"
                dFLength = gdRuffleLength
            Case Else
                dFLength = gdRuffleLength + (udtSetting.SeamAll * 2)
        End Select

        ' Radius from circumference, dFLength / 2π. Example: type 2 with front plus back hemline
        ' 40 gives 80, plus 2 × 0.5 seam gives 81, for a radius of about 12.89. A width of 2 then
        ' puts the outer circle 2.25 further out.
        dRadius = dFLength / 6.28318530717958

        dpP0.X = x
        dpP0.Y = y
        dpP1.X = x - dRadius
        dpP1.Y = y

        ' Both circles use the same first point; the second point sits dRadius, and then dRadius +
        ' dOff, to its left.
        AddCircleBP(dpP0, dpP1)

        dpP0.X = x
        dpP0.Y = y
        dpP1.X = x - dRadius - dOff
        dpP1.Y = y

        AddCircleBP(dpP0, dpP1)

        ' The cut line runs along y = 0 from SeamAll inside the inner edge out to the outer edge.
        dpP0.X = x - dRadius + udtSetting.SeamAll
        dpP0.Y = y
        dpP1.X = x - dRadius - dOff
        dpP1.Y = y

        AddLineBP(dpP0, dpP1)

        ' This extra circle, dRadius − SeamAll from the centre, is drawn only when there is an
        ' allowance.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = x
            dpP0.Y = y
            dpP1.X = x - dRadius + udtSetting.SeamAll
            dpP1.Y = y

            AddCircleBP(dpP0, dpP1)
        End If

        ' Labels stack downward from the centre in steps of 0.375: the style name, an optional cut
        ' count, then the hem note.
        gsPieceName = udtStyle.StyleName
        dpP0.X = x
        dpP0.Y = y

        DrawTextToAngle(dpP0, 0)

        Select Case giGarmentType
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    ' In this routine the printed count is NumTiers itself.
                    gsPieceName = "Cut " & udtStyleText.NumTiers

                    dpP0.Y = dpP0.Y - 0.375

                    DrawTextToAngle(dpP0, 0)
                End If
        End Select

        gsPieceName = "1/4 in (.6 cm) Hem"

        dpP0.Y = dpP0.Y - 0.375

        DrawTextToAngle(dpP0, 0)

        'SEPARATE THE PIECES
        Select Case giGarmentType
            Case 2, 4, 7
                dpP0.X = -3
                dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + (udtSetting.RuffleWidth * 7))
            Case 3
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.X = -3
                        dpP0.Y = -(udtSetting.FinLength / 2)
                    Case 3, 4
                        dpP0.X = -(udtSetting.FinLength + 3)
                        dpP0.Y = -(udtSetting.FinLength * 1.5)
                End Select
            Case 6
                dpP0.X = 12
                dpP0.Y = 8
            Case 8
                dpP0.X = udtSetting.FinLength
                dpP0.Y = 3
        End Select
        SeparatePieces(142, dpP0)
    End Sub

    ''' <summary>
    ''' Draws one sample strip of four points that is repeated along the hem. Point spacing is
    ''' RuffleWidth, point depth is PointDepth, and a seam band of height SeamAll sits above the
    ''' points. A second row of points, 0.559 lower, gives an offset outline, and the cut count
    ''' tells how many strips cover gdRuffleLength.
    ''' </summary>
    Friend Sub PointedTemplate()
        Dim dP As Double
        Dim y As Double
        Dim dPcount As Integer
        Dim dHem As Double
        Dim dHemWidth As Double
        Dim x As Double
        Dim dLength As Double
        Dim dWidth As Double

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' A zero RuffleWidth is replaced inside the shared settings, so the 2 persists for later
        ' routines and dLength / dHem never divides by zero.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        dLength = gdRuffleLength
        dHem = udtSetting.RuffleWidth
        dHemWidth = udtSetting.PointDepth
        ' dP is the number of points over the full length, and dWidth spans exactly four of them.
        dP = dLength / dHem

        dWidth = 4 * dHem
        y = dHem

        ' The top edge overshoots each side by 0.25, at height PointDepth + SeamAll.
        dpP0.X = -0.25
        dpP0.Y = dHemWidth + udtSetting.SeamAll
        dpP1.X = dWidth + 0.25
        dpP1.Y = dHemWidth + udtSetting.SeamAll

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHemWidth
        dpP1.X = dWidth
        dpP1.Y = dHemWidth

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHemWidth
        dpP1.X = 0
        dpP1.Y = dHemWidth + udtSetting.SeamAll

        AddLineBP(dpP0, dpP1)

        dpP0.X = dWidth
        dpP0.Y = dHemWidth
        dpP1.X = dWidth
        dpP1.Y = dHemWidth + udtSetting.SeamAll

        AddLineBP(dpP0, dpP1)

        ' Each pass draws a V from (x, PointDepth) down to ((x + y) / 2, 0) and back up to (y,
        ' PointDepth), then shifts both ends one spacing right. Example: a spacing of 2 gives
        ' spans 0–2, 2–4, 4–6 and 6–8, with tips at x = 1, 3, 5 and 7.
        For dPcount = 1 To 4
            dpP0.X = 0 + x
            dpP0.Y = dHemWidth
            dpP1.X = (y + x) / 2
            dpP1.Y = 0

            AddLineBP(dpP0, dpP1)

            dpP0.X = y
            dpP0.Y = dHemWidth
            dpP1.X = (y + x) / 2
            dpP1.Y = 0

            AddLineBP(dpP0, dpP1)

            x = dHem * dPcount
            y = y + dHem
        Next dPcount

        ' x and y are reset so that the second row starts again at the left. It repeats the same
        ' four Vs 0.559 lower.
        x = 0
        y = dHem
        For dPcount = 1 To 4
            dpP0.X = 0 + x
            dpP0.Y = dHemWidth - 0.559
            dpP1.X = (y + x) / 2
            dpP1.Y = -0.559

            AddLineBP(dpP0, dpP1)

            dpP0.X = y
            dpP0.Y = dHemWidth - 0.559
            dpP1.X = (y + x) / 2
            dpP1.Y = -0.559

            AddLineBP(dpP0, dpP1)

            x = dHem * dPcount
            y = y + dHem
        Next dPcount

        ' After the second loop y equals 5 × dHem, so y − dHem equals dWidth, the right end used
        ' below.
        dpP0.X = -0.25
        dpP0.Y = dHemWidth + udtSetting.SeamAll
        dpP1.X = -0.25
        dpP1.Y = dHemWidth - 0.059

        AddLineBP(dpP0, dpP1)

        ' Only dpP0 changes here and dpP1 keeps the previous end, so the segment runs from (0,
        ' PointDepth − 0.559) to (−0.25, PointDepth − 0.059).
        dpP0.X = -0.25
        dpP0.Y = dHemWidth - 0.059
        dpP0.X = 0
        dpP0.Y = dHemWidth - 0.559

        AddLineBP(dpP0, dpP1)

        dpP0.X = y - dHem + 0.25
        dpP0.Y = dHemWidth + udtSetting.SeamAll
        dpP1.X = y - dHem + 0.25
        dpP1.Y = dHemWidth - 0.059

        AddLineBP(dpP0, dpP1)

        ' By the same reuse of dpP1, this segment joins (dWidth, PointDepth − 0.559) to (dWidth +
        ' 0.25, PointDepth − 0.059).
        dpP0.X = y - dHem + 0.25
        dpP0.Y = dHemWidth - 0.059
        dpP0.X = y - dHem
        dpP0.Y = dHemWidth - 0.559

        AddLineBP(dpP0, dpP1)

        gsPieceName = "Finished Width = " & dLength
        dpP0.X = 0.25
        dpP0.Y = dHemWidth

        DrawTextToAngle(dpP0, 0)

        ' CInt rounds halves to even. A length of 60 at spacing 2 gives 30 points and 7.5 strips,
        ' printed as "Cut 8", while 26 points give 6.5, printed as "Cut 6".
        gsPieceName = "Cut " & CInt(dP / 4)
        dpP0.X = 0.25
        dpP0.Y = dpP0.Y - 0.25

        DrawTextToAngle(dpP0, 0)

        Select Case giGarmentType
            Case 6
                dpP0.X = 7
                dpP0.Y = 0
            Case Else
                dpP0.X = 10
                dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + (udtSetting.PointDepth * 3))
        End Select
        SeparatePieces(142, dpP0)
    End Sub
    ''' <summary>
    ''' Uses the same frame, strip size, labels and offsets as the pointed template, but each point
    ''' becomes an arc from its span's left end to its right end.
    ''' </summary>
    Friend Sub ScallopedTemplate()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        Dim dLength As Double = gdRuffleLength
        Dim dHem As Double = udtSetting.RuffleWidth
        Dim dHemWidth As Double = udtSetting.PointDepth
        Dim dP As Double = dLength / dHem

        Dim dWidth As Double = 4 * dHem
        Dim x As Double
        Dim y As Double = dHem

        Dim dS As Point2d
        Dim dE As Point2d
        Dim dC As Point2d

        dpP0.X = -0.25
        dpP0.Y = dHemWidth + udtSetting.SeamAll
        dpP1.X = dWidth + 0.25
        dpP1.Y = dHemWidth + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHemWidth
        dpP1.X = dWidth
        dpP1.Y = dHemWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHemWidth
        dpP1.X = 0
        dpP1.Y = dHemWidth + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWidth
        dpP0.Y = dHemWidth
        dpP1.X = dWidth
        dpP1.Y = dHemWidth + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)

        For dPcount As Integer = 1 To 4
            dpP0.X = 0 + x
            dpP0.Y = dHemWidth
            dpP1.X = (y + x) / 2
            dpP1.Y = 0

            ' dS keeps the span start before dpP0 is moved to the span end.
            dS.X = dpP0.X
            dS.Y = dpP0.Y
            ' Locate reads the span start and the low midpoint, so it must run before dpP0 is
            ' reassigned. The dC it fills becomes the arc's middle point.
            Locate(dpP0, dpP1, 0.25, dC)

            dpP0.X = y
            dpP0.Y = dHemWidth
            dE.X = dpP0.X
            dE.Y = dpP0.Y

            AddArcBP(dS, dC, dE)

            x = dHem * dPcount
            y = y + dHem
        Next dPcount

        ' Reset so that the lower row of scallops, 0.559 down, starts at the left again.
        x = 0
        y = dHem
        For dPcount As Integer = 1 To 4
            dpP0.X = 0 + x
            dpP0.Y = dHemWidth - 0.559
            dpP1.X = (y + x) / 2
            dpP1.Y = -0.559

            dS.X = dpP0.X
            dS.Y = dpP0.Y
            Locate(dpP0, dpP1, 0.25, dC)

            dpP0.X = y
            dpP0.Y = dHemWidth - 0.559
            dE.X = dpP0.X
            dE.Y = dpP0.Y

            AddArcBP(dS, dC, dE)

            x = dHem * dPcount
            y = y + dHem
        Next dPcount

        dpP0.X = -0.25
        dpP0.Y = dHemWidth + udtSetting.SeamAll
        dpP1.X = -0.25
        dpP1.Y = dHemWidth - 0.059

        AddLineBP(dpP0, dpP1)

        ' As in the pointed template, only dpP0 changes, so this segment links (0, PointDepth −
        ' 0.559) to (−0.25, PointDepth − 0.059).
        dpP0.X = -0.25
        dpP0.Y = dHemWidth - 0.059
        dpP0.X = 0
        dpP0.Y = dHemWidth - 0.559

        AddLineBP(dpP0, dpP1)

        dpP0.X = y - dHem + 0.25
        dpP0.Y = dHemWidth + udtSetting.SeamAll
        dpP1.X = y - dHem + 0.25
        dpP1.Y = dHemWidth - 0.059

        AddLineBP(dpP0, dpP1)

        dpP0.X = y - dHem + 0.25
        dpP0.Y = dHemWidth - 0.059
        dpP0.X = y - dHem
        dpP0.Y = dHemWidth - 0.559

        AddLineBP(dpP0, dpP1)

        gsPieceName = "Finished Width = " & dLength
        dpP0.X = 0.25
        dpP0.Y = dHemWidth

        DrawTextToAngle(dpP0, 0)

        ' The same half-to-even rounding applies to the strip count.
        gsPieceName = "Cut " & CInt(dP / 4)
        dpP0.X = 0.25
        dpP0.Y = dpP0.Y - 0.25

        DrawTextToAngle(dpP0, 0)

        Select Case giGarmentType
            Case 6
                dpP0.X = 7
                dpP0.Y = 0
            Case Else
                dpP0.X = 10
                dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + (udtSetting.PointDepth * 3))
        End Select
        SeparatePieces(142, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a wedge godet with its apex at (0, GodetHeight) and two straight sides opening by
    ''' ±dAng about x = 0. A hem arc joins the sides' ends. A zero GodetWidth is set to 10 inside
    ''' the shared settings.
    ''' </summary>
    Friend Sub TriangleGodet()
        Dim x, y, dAng As Double
        Dim dP1, dp2 As New Point2d

        If udtSetting.GodetWidth = 0 Then udtSetting.GodetWidth = 10

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        x = 0   'Center Pt of Godet
        y = udtSetting.GodetHeight

        dpP0.X = x
        dpP0.Y = y

        dpP1.X = 0
        dpP1.Y = 0

        ' dAng comes from INCHtoRAD using the apex, the base point and half the godet width.
        ' Applying it with both signs keeps the wedge symmetric.
        dAng = INCHtoRAD(dpP0, dpP1, udtSetting.GodetWidth / 2)

        LinePt(dpP0, dpP1, udtSetting.GodetHeight, dAng, dP1)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, -dAng, dp2)

        AddLineBP(dpP0, dP1)
        AddLineBP(dpP0, dp2)
        ' dpP1 is still the origin, so the hem arc's middle point lies on the centre line.
        AddArcBP(dP1, dpP1, dp2)

        dpP0.X = 0
        dpP0.Y = 2

        gsPieceName = "Godet"

        ' DrawText takes no string argument; the label comes from gsPieceName, which is set just
        ' before.
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)

        dpP0.X = 20
        dpP0.Y = 0
        SeparatePieces(142, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a circular godet from (0, GodetHeight) and the origin, adds markings along that
    ''' segment and a filled circle at (0, GodetHeight), then labels, seams and separates it.
    ''' </summary>
    Friend Sub CircularGodet()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight

        dpP1.X = 0
        dpP1.Y = 0

        AddCircleBP(dpP0, dpP1)

        DrawMarkings(dpP0, dpP1)

        FilledCircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 1
        gsPieceName = "Godet"

        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)

        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(142, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a half-circle godet with a straight edge 2 × GodetHeight long on y = 0.
    ''' </summary>
    Friend Sub SemiCircleGodet()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        dpP0.X = udtSetting.GodetHeight * 2
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.GodetHeight * 2
        dpP0.Y = 0

        dpP1.X = udtSetting.GodetHeight
        dpP1.Y = udtSetting.GodetHeight

        dpP2.X = 0
        dpP2.Y = 0

        ' The points (2H, 0), (H, H) and (0, 0) all lie H from (H, 0), the point that receives the
        ' filled circle marking below.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.GodetHeight
        dpP0.Y = 0

        FilledCircleMarking(dpP0)

        dpP0.X = udtSetting.GodetHeight
        dpP0.Y = udtSetting.GodetHeight / 2

        gsPieceName = "Godet"

        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)

        dpP0.X = 15
        dpP0.Y = 0

        SeparatePieces(142, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a godet whose legs run down from top corners at x = 0 and x = GodetWidth, starting at
    ''' height GodetHeight − 0.75 and tilted by opposite angles. A top arc passes through
    ''' (GodetWidth / 2, GodetHeight). Example: height 12 and width 8 give corners at y = 11.25 and
    ''' an arc peak at (4, 12).
    ''' </summary>
    Friend Sub DrawRoundedGodet()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight - 0.75
        dpP1.X = 0
        dpP1.Y = 0
        ' The tilt comes from INCHtoRAD with a fixed 2, so it does not follow GodetWidth.
        Dim dAng As Double = INCHtoRAD(dpP0, dpP1, 2)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight - 0.75
        dpP1.X = 0
        dpP1.Y = 0

        Dim dsx As Double = LINELENGTH(dpP0, dpP1)
        Dim ptR1 As New Point2d
        ' ptR1.Y stays at its default of 0, so the arc's middle point below sits exactly at
        ' GodetHeight.
        ptR1.X = udtSetting.GodetWidth / 2
        Dim ptR2 As New Point2d
        ' The left leg turns by −dAng and the right leg by +dAng, which mirrors them.
        LinePt(dpP0, dpP1, dsx, -dAng, ptR2)
        AddLineBP(dpP0, ptR2)

        dpP0.X = udtSetting.GodetWidth
        dpP0.Y = udtSetting.GodetHeight - 0.75
        dpP1.X = udtSetting.GodetWidth
        dpP1.Y = 0
        dsx = LINELENGTH(dpP0, dpP1)

        Dim ptR3 As New Point2d
        LinePt(dpP0, dpP1, dsx, dAng, ptR3)
        AddLineBP(dpP0, ptR3)

        dpP0.X = 0
        dpP0.Y = udtSetting.GodetHeight - 0.75

        dpP1.X = ptR1.X
        dpP1.Y = ptR1.Y + udtSetting.GodetHeight

        dpP2.X = udtSetting.GodetWidth
        dpP2.Y = udtSetting.GodetHeight - 0.75

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 1

        gsPieceName = "Godet"

        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)

        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(142, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a graduated flounce from two circles that do not share a centre, so the band's width
    ''' varies around the ring. It overwrites gdRuffleLength with front plus back hemline and
    ''' defaults RuffleWidth to 2 inside the shared settings.
    ''' </summary>
    Friend Sub OffsetFlounceHemline()
        Dim y As Double
        Dim x As Double
        Dim dLength As Double
        Dim dCir As Double
        Dim dRadius As Double
        Dim dOff As Double

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2 ' default width
        gdRuffleLength = gdFHemline + gdBHemline

        dOff = udtSetting.RuffleWidth ' set ruffle width
        dCir = gdRuffleLength * 2

        ' Example: front plus back hemline of 31.42 gives dCir 62.83 and a radius of about 10.
        dRadius = dCir / 6.28318530717958

        x = 0 ' center of flounce
        y = 0
        dpP0.X = x
        dpP0.Y = y

        dpP1.X = x
        dpP1.Y = y - dRadius
        AddCircleBP(dpP0, dpP1)

        dpP0.X = x
        dpP0.Y = y - dRadius
        dpP1.X = x
        dpP1.Y = y + dRadius + dOff

        ' Reading the first point as centre, as the inner circle's call does, this circle has
        ' radius 2·dRadius + dOff about (0, −dRadius). The band is then dOff wide at the top and
        ' 2·dRadius + dOff at the bottom, for example 2 and 22 with radius 10 and width 2.
        AddCircleBP(dpP0, dpP1)

        dpP0.X = x
        dpP0.Y = y + dRadius - udtSetting.SeamAll
        dpP1.X = x
        dpP1.Y = y + dRadius + dOff

        ' The cut line crosses the band at the top, its narrowest part, starting SeamAll inside
        ' the inner circle.
        AddLineBP(dpP0, dpP1)
        ' The seam circles repeat both constructions: the inner one shrinks by SeamAll, the outer
        ' one by 0.25.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = x
            dpP0.Y = y
            dpP1.X = x
            dpP1.Y = y - dRadius + udtSetting.SeamAll

            AddCircleBP(dpP0, dpP1)

            dpP0.X = x
            dpP0.Y = y - dRadius
            dpP1.X = x
            dpP1.Y = y + dRadius + dOff - 0.25

            AddCircleBP(dpP0, dpP1)
        End If

        dpP0.X = dRadius + 0.5
        dpP0.Y = y
        gsPieceName = "Graduated Ruffle"
        DrawText(dpP0, 142)

        'Separate the pieces
        Select Case giGarmentType
            Case 2, 4, 7
                dpP0.X = -3
                dpP0.Y = -(udtSetting.FinLength + (udtSetting.RuffleWidth * 8))
            Case 3
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.X = -3
                        dpP0.Y = -udtSetting.FinLength
                    Case 3, 4
                        dpP0.X = -(udtSetting.FinLength + 3)
                        dpP0.Y = -udtSetting.FinLength * 2

                End Select
            Case 8
                dpP0.X = -3
                dpP0.Y = -udtSetting.FinLength
        End Select

        SeparatePieces(142, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a quarter of a handkerchief flounce. A quarter-circle inner edge runs from (0,
    ''' −dRadius) to (dRadius, 0), and straight outer edges dLength away meet it in a square corner.
    ''' dRuffleWidth gets no default here, so a zero width still gives a 0.25 band.
    ''' </summary>
    Friend Sub HandkerchiefFlounce(ByVal dRuffleWidth As Double)
        Dim x, y As Double
        Dim dRadius, dLength, dCir As Double

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' Flounced types 3 and 8 use doubled front plus back hemline, while the rest use doubled
        ' gdRuffleLength. Each adds two seam allowances.
        Select Case giGarmentType
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    dCir = (((gdFHemline + gdBHemline) * 2) + (udtSetting.SeamAll * 2))
                Else
                    dCir = ((gdRuffleLength * 2) + (udtSetting.SeamAll * 2))
                End If
            Case Else
                dCir = ((gdRuffleLength * 2) + (udtSetting.SeamAll * 2))
        End Select

        ' Doubling the plain radius makes the quarter arc, π·dRadius / 2, equal dCir / 2. Example:
        ' gdRuffleLength 40 and SeamAll 0.5 give dCir 81, dRadius of about 25.78 and a quarter arc
        ' of 40.5.
        dRadius = (dCir / 6.28318530717958) * 2
        dLength = dRuffleWidth + 0.25
        x = 0   'Center Pt of Godet
        y = 0

        dpP0.X = x
        dpP0.Y = y

        dpP1.X = 0
        dpP1.Y = y - dRadius

        dpP2.X = dRadius
        dpP2.Y = 0

        Dim ptR1 As New Point2d
        ' ptR1 is found by LinePt from the origin toward (0, −dRadius), at distance dRadius and 45
        ' degrees, and serves as the arc's middle point.
        LinePt(dpP0, dpP1, dRadius, DEG2RAD(45), ptR1)
        AddArcBP(dpP1, ptR1, dpP2)

        ' The four straight segments go down from the arc's start, along the bottom, out from the
        ' arc's end and up the right side, closing at (dRadius + dLength, −(dRadius + dLength)).
        dpP0.X = 0
        dpP0.Y = y - dRadius
        dpP1.X = 0
        dpP1.Y = y - (dRadius + dLength)

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = y - (dRadius + dLength)
        dpP1.X = dRadius + dLength
        dpP1.Y = y - (dRadius + dLength)

        AddLineBP(dpP0, dpP1)

        dpP0.X = dRadius
        dpP0.Y = y
        dpP1.X = dRadius + dLength
        dpP1.Y = y

        AddLineBP(dpP0, dpP1)

        dpP0.X = dRadius + dLength
        dpP0.Y = y - (dRadius + dLength)
        dpP1.X = dRadius + dLength
        dpP1.Y = y

        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)

        dpP0.X = dRadius
        dpP0.Y = -dRadius
        Select Case giGarmentType
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                    DrawTextToAngle(dpP0, 0)
                    dpP0.X = -(gdBodyWidth + 10)
                    dpP0.Y = 0
                    SeparatePieces(142, dpP0)
                Else
                    gsPieceName = "Cut 2"
                    DrawTextToAngle(dpP0, 0)
                    dpP0.X = -(gdBodyWidth + 10)
                    dpP0.Y = -(udtSetting.FinLength / 2)
                    SeparatePieces(142, dpP0)
                End If
            Case Else
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)
                dpP0.X = 10
                dpP0.Y = 20
                SeparatePieces(142, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Draws one rectangular ribbing band one unit shorter than front plus back hemline and
    ''' RuffleWidth high, for example 33 by 2 for a 34 total. The shortened length is also written
    ''' to gdRuffleLength.
    ''' </summary>
    Friend Sub RibbingHem()
        Dim x, y, dRibLength As Double

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        gdRuffleLength = gdFHemline + gdBHemline - 1
        dRibLength = gdRuffleLength

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.RuffleWidth

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRibLength
        dpP1.Y = udtSetting.RuffleWidth

        AddLineBP(dpP0, dpP1)

        dpP0.X = dRibLength
        dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRibLength
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dRibLength
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        ' y is never assigned and keeps its default of 0, so the label lands at (1, 1).
        dpP0.X = 1
        dpP0.Y = 1 - y
        gsPieceName = "Front and Back Ribbing"
        DrawText(dpP0, 142)

        Select Case giGarmentType
            Case 3, 8
                dpP0.X = -(gdBodyWidth + 10)
                dpP0.Y = -(udtSetting.FinLength / 2)
                SeparatePieces(142, dpP0)
            Case 5, 6
                dpP0.X = -(gdBodyWidth + 10)
                dpP0.Y = -5
                SeparatePieces(142, dpP0)
            Case Else
                ' The style "I1105-C" is shifted right by half the band length; other styles go
                ' below and left of the body.
                Select Case udtStyle.StyleName
                    Case "I1105-C"
                        dpP0.X = dRibLength / 2
                        dpP0.Y = 0
                        SeparatePieces(142, dpP0)
                    Case Else
                        dpP0.X = -(gdBodyWidth + 10)
                        dpP0.Y = -(udtSetting.FinLength * 2)
                        SeparatePieces(142, dpP0)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws a double-sided tapered ruffle symmetric about y = 0. It is 2 × RuffleWidth tall
    ''' through the middle, and each end curves in to the centre line.
    ''' </summary>
    Friend Sub TaperedRuffles()
        Dim dHem, dRuffleLength As Double
        Dim dOp As Double
        Dim x As Double
        Dim y As Double
        Dim dLength As Double

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        dRuffleLength = gdRuffleLength * udtSetting.RuffleGathers
        dLength = dRuffleLength
        dHem = udtSetting.RuffleWidth
        ' Each taper spans one eighth of the gathered length. Example: gdRuffleLength 30 and
        ' RuffleGathers 2 give 60 and dOp 7.5, so the straight edges run from 7.5 to 52.5.
        dOp = dRuffleLength / 8

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dRuffleLength
        dpP1.Y = 0
        ' Markings run along the full centre line.
        DrawMarkings(dpP0, dpP1)
        dpP0.X = dOp
        dpP0.Y = dHem
        dpP1.X = dRuffleLength - dOp
        dpP1.Y = dHem

        AddLineBP(dpP0, dpP1)

        dpP0.X = dOp
        dpP0.Y = -dHem
        dpP1.X = dRuffleLength - dOp
        dpP1.Y = -dHem

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dOp - 0.25
        dpP1.Y = dHem
        dpP2.X = dOp
        dpP2.Y = dHem

        ' Each of the four arcs leaves an end point on the centre line, passes 0.25 inside the
        ' straight edge's end and finishes at that end, once above and once below.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dRuffleLength
        dpP0.Y = 0
        dpP1.X = dRuffleLength - (dOp - 0.25)
        dpP1.Y = dHem
        dpP2.X = dRuffleLength - dOp
        dpP2.Y = dHem

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dOp - 0.25
        dpP1.Y = -dHem
        dpP2.X = dOp
        dpP2.Y = -dHem

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dRuffleLength
        dpP0.Y = 0
        dpP1.X = dRuffleLength - (dOp - 0.25)
        dpP1.Y = -dHem
        dpP2.X = dRuffleLength - dOp
        dpP2.Y = -dHem

        AddArcBP(dpP0, dpP1, dpP2)

        'Separate the pieces
        dpP0.X = 0
        dpP0.Y = -(udtSetting.FinLength + udtSetting.HemWidth + (dHem * 2))
        SeparatePieces(142, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, False)
    End Sub

    ''' <summary>
    ''' Draws a flat band for a knife-pleated hem: the finished length plus the fabric taken up by
    ''' eight pleats. It is marked with eight evenly spaced pleat centres, each flanked by legs
    ''' PleatWidth / 2 away.
    ''' </summary>
    Friend Sub KnifePleatedHem(ByVal dRuffleWidth As Double)
        Dim dPcount, x, y As Integer
        Dim dLength, dHem As Double
        Dim dPleatspace, dPleatStart, dOff, dx As Double
        Dim dpPleat As Point2d

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' Flounced types 3 and 8 use front plus back hemline, types 5 and 6 use PantHemCir, and
        ' the rest use gdRuffleLength.
        Select Case giGarmentType
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    dLength = gdFHemline + gdBHemline
                Else
                    dLength = gdRuffleLength
                End If
            Case 5, 6
                dLength = udtSetting.PantHemCir
            Case Else
                dLength = gdRuffleLength
        End Select
        dHem = dRuffleWidth

        y = 8
        dx = udtSetting.PleatWidth
        dPleatspace = dLength / y
        ' Total band length. Example: length 40 and PleatWidth 1 give 40 + 8 + 0.5 = 48.5.
        dOff = dLength + (y * dx) + (udtSetting.PleatWidth / 2)

        ' A pleat leg sits PleatWidth / 2 in from the left edge, which is drawn next.
        dpP0.X = udtSetting.PleatWidth / 2
        dpP0.Y = dHem
        dpP1.X = udtSetting.PleatWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHem
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.125
        dpP0.Y = dHem / 2
        ' Type 8 picks the label by LClosure, where 4 gives CF; every other type picks by
        ' UClosure, where 4 or 6 gives CF. Anything else gets CB.
        Select Case giGarmentType
            Case 8
                Select Case udtStyle.LClosure
                    Case 4
                        DrawCFText(dpP0)
                    Case Else
                        DrawCBText(dpP0)
                End Select
            Case Else
                Select Case udtStyle.UClosure
                    Case 4, 6
                        DrawCFText(dpP0)
                    Case Else
                        DrawCBText(dpP0)
                End Select
        End Select

        dpP0.X = 0
        dpP0.Y = dHem
        dpP1.X = dOff
        dpP1.Y = dHem

        AddLineBP(dpP0, dpP1)

        dpP0.X = dOff
        dpP0.Y = dHem
        dpP1.X = dOff
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = dOff
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Centres fall at dOff / 9 intervals, so the eight pleats leave equal gaps at both ends,
        ' and dPleatStart begins at its default of 0. Example: 48.5 / 9 ≈ 5.39, giving centres at
        ' 5.39 through 43.11 and first legs at 4.89 and 5.89.
        dpPleat.X = dOff / (y + 1)
        dpPleat.Y = dHem

        For x = 1 To y

            dpP0.X = dpPleat.X + dPleatStart
            dpP0.Y = dHem
            dpP1.X = dpPleat.X + dPleatStart
            dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)
            dpP0.X = (dpPleat.X - (udtSetting.PleatWidth / 2)) + dPleatStart
            dpP0.Y = dHem
            dpP1.X = (dpPleat.X - (udtSetting.PleatWidth / 2)) + dPleatStart
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            dpP0.X = (dpPleat.X + (udtSetting.PleatWidth / 2)) + dPleatStart
            dpP0.Y = dHem
            dpP1.X = (dpPleat.X + (udtSetting.PleatWidth / 2)) + dPleatStart
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)

            dPleatStart = dPleatStart + (dOff / (y + 1))
        Next x

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, False)

        ' The cut-count text below is drawn at this same point, since dpP0 is not moved between
        ' the two calls.
        dpP0.X = 10
        dpP0.Y = dHem - 0.5
        gsPieceName = "Front/Back"
        DrawText(dpP0, 142)

        Select Case giGarmentType
            Case 3, 8
                If udtStyleText.LStyle = "Flounced" Then
                    gsPieceName = "Cut " & (udtStyle.NumTiers + 2) * 2
                    DrawTextToAngle(dpP0, 0)
                    dpP0.X = -(gdBodyWidth + 15)  'Moved the cutting instructions over 5 inches to avoide the sizing table from App 3
                    dpP0.Y = -5
                    SeparatePieces(142, dpP0)
                Else
                    gsPieceName = "Cut 2"
                    DrawTextToAngle(dpP0, 0)
                    dpP0.X = -(gdBodyWidth + 10)
                    dpP0.Y = -(udtSetting.FinLength / 2)
                    SeparatePieces(142, dpP0)
                End If
            Case 5, 6
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)
                dpP0.X = -(gdBodyWidth + 10)
                dpP0.Y = -5
                SeparatePieces(142, dpP0)
            Case Else
                gsPieceName = "Cut 2"
                DrawTextToAngle(dpP0, 0)
                dpP0.X = -(gdBodyWidth + 10)
                dpP0.Y = -(udtSetting.FinLength * 2)
                SeparatePieces(142, dpP0)
        End Select
    End Sub
    ''' <summary>
    ''' Draws a petal hem piece: a straight edge of length FHip + BHip + 6 on y = 0, with two arcs
    ''' dipping to a point dRuffleWidth below its middle.
    ''' </summary>
    Friend Sub PetalHemline(ByVal dRuffleWidth As Double, ByVal FHip As Double, ByVal BHip As Double)
        Dim dCir, dP, dHem As Double

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        If dRuffleWidth = 0 Then dRuffleWidth = 2

        ' The added 6 equals the two 3-unit end margins marked below. Example: FHip 20 and BHip 18
        ' give 44, diamonds at 3 and 41, the rectangle at 21, and arcs meeting at (22, −2).
        dCir = (FHip + BHip + 6)
        dHem = dRuffleWidth

        dP = dCir / 4

        dpP0.X = dCir - 3
        dpP0.Y = 0
        DrawDiamondMarking(dpP0)
        dpP0.X = 3
        dpP0.Y = 0
        DrawDiamondMarking(dpP0)

        dpP0.X = BHip + 3
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dCir
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dCir / 2 - 0.25
        dpP1.Y = -dHem
        dpP2.X = dCir / 2
        dpP2.Y = -dHem

        ' Each arc runs from one end of the edge, through a point 0.25 short of the middle, to the
        ' middle point at depth dHem.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dCir
        dpP0.Y = 0
        dpP1.X = (dCir / 2 + 0.25)
        dpP1.Y = -dHem
        dpP2.X = dCir / 2
        dpP2.Y = -dHem

        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then AddSeams(142, colRuffle, True)

        dpP0.X = -(gdBodyWidth + 5)
        dpP0.Y = 0
        SeparatePieces(142, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a kneeband as a rectangle HipCir / 2.5 long and 3 high, with markings along its
    ''' horizontal midline, then labels, seams and separates it. Example: HipCir 40 gives 16 by 3.
    ''' </summary>
    Friend Sub DrawKneeband()
        Dim dHemWidth, x, x0, x1, y, dBWidth As Double
        Dim pt1, pt2 As New Point2d
        Dim dFrontHipLength, dLength, dLength2 As Double
        Dim dPce, dDart, dDartLoc As Double
        Dim i, n, dMark, dGap As Integer

        Dim sBoxSpace As Double
        Dim sBoxWidth As Double

        If udtSetting.ButtonWidth < 0.75 Then sBoxWidth = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then sBoxWidth = 0.5

        ' The kneeband uses layer 124 and colCuff, and the AddSeams and SeparatePieces calls below
        ' name the same layer.
        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)

        sBoxSpace = udtSetting.ButtonWidth / 2 + sBoxWidth

        'SET VERTICAL LINE
        y = 3
        'SET PATTERN SIZE
        x = 2.5
        ' The right end edge is drawn first, at x = HipCir / 2.5 from y = 0 to y.
        pt1.X = udtMeas.HipCir / 2.5
        pt1.Y = 0
        pt2.X = udtMeas.HipCir / 2.5
        pt2.Y = y

        AddLineBP(pt1, pt2)
        'Box Marker

        pt1.X = udtMeas.HipCir / 2.5 + sBoxSpace
        pt1.Y = 0
        pt2.X = udtMeas.HipCir / 2.5 + sBoxSpace
        pt2.Y = y

        pt1.X = udtMeas.HipCir / 2.5
        pt1.Y = 0
        pt2.X = udtMeas.HipCir / 2.5 + sBoxSpace
        pt2.Y = 0
        pt1.X = udtMeas.HipCir / 2.5
        pt1.Y = y
        pt2.X = udtMeas.HipCir / 2.5 + sBoxSpace
        pt2.Y = y
        ' DrawMarkings receives the midline at y / 2 across the full length.
        pt1.X = 0
        pt1.Y = y / 2
        pt2.X = udtMeas.HipCir / 2.5
        pt2.Y = y / 2

        DrawMarkings(pt1, pt2)

        ' The bottom, top and left sides complete the rectangle.
        pt1.X = 0
        pt1.Y = 0
        pt2.X = udtMeas.HipCir / 2.5
        pt2.Y = 0

        AddLineBP(pt1, pt2)

        pt1.X = udtMeas.HipCir / 2.5
        pt1.Y = y
        pt2.X = 0
        pt2.Y = y

        AddLineBP(pt1, pt2)

        pt1.X = 0
        pt1.Y = y
        pt2.X = 0
        pt2.Y = 0

        AddLineBP(pt1, pt2)

        ' The label sits at (2, y − 1), one unit below the top edge.
        pt1.X = 2
        pt1.Y = y - 1
        gsPieceName = "Kneeband"
        DrawText(pt1, 124)

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)

        pt1.X = 6
        pt1.Y = 0
        SeparatePieces(124, pt1)

    End Sub

End Module
