' Each routine draws one flat pattern piece as straight lines, and in one case arcs, on its own
' CAD layer and colour, with x running leftward from 0 and y upward from 0. The order is always
' the same: select the layer and colour, draw the outline, add seam allowance only when SeamAll is
' positive, label the piece through gsPieceName and DrawText where a label is drawn, then move the
' layer with SeparatePieces. The dpP0, dpP1 and dpP2 fields are shared scratch points that every
' routine overwrites, so they hold no state between calls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modStrapStyles
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	Dim StrapWidth, StrapLength As Double

	''' <summary>
	''' The belt is half of 1.5 times the waist long and twice StrapWidth wide. For example, a 30
	''' waist and a 1.5 strap give a 22.5 by 3 rectangle.
	''' </summary>
	Friend Sub TrenchCoatBelt()
		Dim bwth, swth As Double
		gActiveCAD.SetLayer(-1, 144)
		gActiveCAD.SetColor(-1, colFBelt)

		bwth = udtMeas.WaistCir * 1.5 / 2
		swth = udtSetting.StrapWidth * 2

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = swth
		AddLineBP(dpP0, dpP1)
		' The left end gets no cut line. Instead it is marked from -SeamAll to swth + SeamAll, so
		' the marking runs past both long edges by the seam allowance.
		dpP0.X = -bwth
		dpP0.Y = -udtSetting.SeamAll
		dpP1.X = -bwth
		dpP1.Y = swth + udtSetting.SeamAll
		DrawMarkings(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -bwth
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = swth
		dpP1.X = -bwth
		dpP1.Y = swth
		AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then AddSeams(144, colFBelt, False)
		dpP0.X = -(bwth / 2)
		dpP0.Y = swth / 2
		gsPieceName = "Belt"
		DrawText(dpP0, 144)

		' The belt sits at Cf + 5, and the later pieces add multiples of StrapWidth to that same
		' base height.
		dpP0.X = 0
		dpP0.Y = udtMeas.Cf + 5
		SeparatePieces(144, dpP0)

	End Sub
	Friend Sub TrenchCoatSleeveStraps()
		Dim lth, wth As Double
		gActiveCAD.SetLayer(-1, 124)
		gActiveCAD.SetColor(-1, colCuff)

		' The sleeve strap is a fixed 12 by 3 rectangle and takes no measurements or settings into
		' account.
		lth = 12
		wth = 3

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		dpP0.X = -lth
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = wth
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
		dpP0.X = -(lth / 2)
		dpP0.Y = wth / 2
		gsPieceName = "Sleeve Straps"
		DrawText(dpP0, 124)

		dpP0.X = 0
		dpP0.Y = udtMeas.Cf + 5 + (udtSetting.StrapWidth * 5)
		SeparatePieces(124, dpP0)

	End Sub
	Friend Sub TrenchCoatEpaulettes()
		Dim lth, wth As Double
		gActiveCAD.SetLayer(-1, 143)
		gActiveCAD.SetColor(-1, colStraps)

		' The length follows gdFShLth. The right end is a point: lines from (0, 0) and (0, 1.5)
		' meet at (1, 0.75), so the tip adds 1 beyond the length.
		lth = gdFShLth
		wth = 1.5

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 1
		dpP1.Y = wth / 2
		AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = wth
		dpP1.X = 1
		dpP1.Y = wth / 2
		AddLineBP(dpP0, dpP1)


		dpP0.X = -lth
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = wth
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)

		dpP0.X = -(lth / 2)
		dpP0.Y = wth / 2
		gsPieceName = "Epaulette"
		DrawText(dpP0, 143)

		dpP0.X = 0
		dpP0.Y = udtMeas.Cf + 5 + (udtSetting.StrapWidth * 3)
		SeparatePieces(143, dpP0)

	End Sub
	Friend Sub TrenchCoatBeltLoops()
		Dim lth, wth As Double

		gActiveCAD.SetLayer(-1, 135)
		gActiveCAD.SetColor(-1, colWaistband)

		' A belt loop is one unit longer than the strap width and 1 wide.
		lth = udtSetting.StrapWidth + 1
		wth = 1

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		dpP0.X = -lth
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = wth
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

		dpP0.X = -(lth / 1.5)
		dpP0.Y = wth / 2
		gsPieceName = "Belt Loops"
		DrawText(dpP0, 135)

		' The loops share the epaulettes' height, Cf + 5 + 3 StrapWidth, but their x is set to -3
		' times the loop length, not 0.
		dpP0.X = -(lth * 3)
		dpP0.Y = udtMeas.Cf + 5 + (udtSetting.StrapWidth * 3)
		SeparatePieces(135, dpP0)

	End Sub
	Friend Sub StraightStraps()
		Dim lth, wth, c, d As Double

		gActiveCAD.SetLayer(-1, 143)
		gActiveCAD.SetColor(-1, colStraps)
		' In style 1 the length is (Cf + 2.75 - 2Cf/3) * 2. For Cf 15, that gives c = 17.75, d =
		' 10 and a length of 15.5. A StrapStyle outside 1 to 3 leaves lth and wth at zero, so
		' every line collapses onto the origin.
		Select Case udtStyle.StrapStyle
			Case 1 'wrap button on WB waistband
				c = udtMeas.Cf + 2.75
				d = udtMeas.Cf / 3 * 2
				lth = (c - d) * 2
				wth = udtSetting.StrapWidth
			Case 2 '2.5 improvement
				lth = 35
				wth = udtSetting.StrapWidth
			Case 3 '2.5 improvement
				lth = 25
				wth = udtSetting.StrapWidth * 2.5
		End Select

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = 0
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		dpP0.X = -lth
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = 0
		dpP1.X = -lth
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = wth
		dpP1.X = -lth
		dpP1.Y = wth
		AddLineBP(dpP0, dpP1)

		If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)

		dpP0.X = -(lth / 2)
		dpP0.Y = wth / 2
        ' Only the label changes with the style name; the geometry is the same for every style.
        Select Case udtStyle.StyleName
            Case "Criss Cross"
                gsPieceName = "Optional Sideseam Tie"
            Case Else
                gsPieceName = "Straps"
        End Select
        DrawText(dpP0, 143)

		dpP0.X = 0
		dpP0.Y = udtMeas.Cf + 5
		SeparatePieces(143, dpP0)

	End Sub

    ''' <summary>
    ''' This draws a fixed 25 long strap that is StrapWidth wide and stores both sizes in the module
    ''' fields. It is placed at the caller's yOffset and gets no label.
    ''' </summary>
    Friend Sub Straps(ByVal yOffset As Double)
        'Purpose: Generic
        'Drawing: None
        'Revisions:

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        StrapLength = 25
        StrapWidth = udtSetting.StrapWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -StrapLength
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = -StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
        dpP0.X = 0
        dpP0.Y = yOffset
        SeparatePieces(143, dpP0)

    End Sub
    Friend Sub ShapedStraps(ByVal yOffset As Double)
        'Purpose: Generic
        'Drawing: None
        'Revisions:

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        StrapLength = 25
        StrapWidth = udtSetting.StrapWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -StrapLength
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        ' The long edges stop at -9.5 and restart at -15.5. The 6-unit gap is closed by arcs
        ' through (-12.5, -0.5) and (-12.5, StrapWidth + 0.5), which widen the strap by 0.5 on
        ' each side at its middle.
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = -9.5
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -15.5
        dpP0.Y = StrapWidth
        dpP1.X = -StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -9.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -15.5
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -9.5
        dpP0.Y = 0.0
        dpP1.X = -12.5
        dpP1.Y = -0.5
        dpP2.X = -15.5
        dpP2.Y = 0.0
        AddArcBP(dpP0, dpP1, dpP2)


        dpP0.X = -9.5
        dpP0.Y = StrapWidth
        dpP1.X = -12.5
        dpP1.Y = StrapWidth + 0.5
        dpP2.X = -15.5
        dpP2.Y = StrapWidth
        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
        dpP0.X = 0
        dpP0.Y = yOffset
        SeparatePieces(143, dpP0)

    End Sub
End Module
