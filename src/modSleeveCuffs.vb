''' <summary>
''' Builds sleeve cuff and sleeve placket pattern pieces in the active CAD drawing, with one Friend
''' Sub for each style. Each routine first sets the layer and colour, then works out a length and
''' width from udtSetting, and in some routines from udtStyleText.SleevePlacket or
''' udtStyle.StyleName. It then draws the outline with AddLineBP, AddArcBP or AddCircleBP, draws
''' fold and slit lines with DrawMarkings, and labels the piece through gsPieceName. Where seams are
''' added, they are added only when SeamAll is positive, and most routines end with SeparatePieces.
''' The scratch points dpP0 to dpP2 and the size fields belong to the whole module and are
''' overwritten from routine to routine. Cuff routines use layer 124 with colCuff, and placket
''' routines use layer 125 with colPlacket.
''' </summary>
Module modSleeveCuffs
    ''' <summary>
    ''' Shared scratch points for every drawing call. Each call receives whatever values they hold
    ''' at that moment, so a segment sets the X and Y it needs before the call rather than relying
    ''' on values left by an earlier segment or routine.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' CuffLength, CuffWidth and FExtension keep their values between calls. A routine that assigns
    ''' them overwrites what the previous style left. A routine that declares locals with the same
    ''' names leaves these fields unchanged.
    ''' </summary>
    Dim CuffLength As Double
    Dim CuffWidth As Double
    ''' <summary>
    ''' Extra length added past the cuff measurement. It is 1 for a "Tailored" placket and
    ''' ButtonWidth/2 + 0.75 otherwise, so a 0.5 button gives 0.25 + 0.75 = 1.0.
    ''' </summary>
    Dim FExtension As Double
    ''' <summary>
    ''' Draws a rectangular cuff whose two bottom corners are rounded. The left, right and bottom
    ''' edges stop 0.75 short of each lower corner, and two arcs join them.
    ''' </summary>
    Friend Sub ShirtCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        ' A "Tailored" placket adds a fixed 1 and draws no marking. Any other value adds the
        ' button extension and marks its inner edge at CuffLength − FExtension, the original cuff
        ' measurement. For example, SleeveCuffLength 9 with ButtonWidth 0.5 gives FExtension 1.0,
        ' CuffLength 10 and the marking at x = 9.
        Select Case udtStyleText.SleevePlacket
            Case Is = "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength - FExtension
                dpP0.Y = 0
                dpP1.X = CuffLength - FExtension
                dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
        End Select

        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0.75
        ' The left edge stops at y = 0.75, leaving room for the lower-left corner arc drawn below.
        AddLineBP(dpP0, dpP1)
        ' Only the entity handle read into glEHandle0 right after this first outline segment is
        ' given the value 3 through SetNumCopiesXData. The later segments are not tagged.
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = 0.75
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.75
        dpP0.Y = 0
        dpP1.X = CuffLength - 0.75
        dpP1.Y = 0
        ' The bottom edge is inset 0.75 from both ends so that it meets the two corner arcs. With
        ' CuffLength 10 it runs from x = 0.75 to 9.25.
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0.75
        dpP1.X = 0
        dpP1.Y = 0.625
        dpP2.X = 0.75
        dpP2.Y = 0
        ' The three points (0, 0.75), (0, 0.625) and (0.75, 0) join the end of the left edge to
        ' the start of the inset bottom edge.
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = CuffLength
        dpP0.Y = 0.75
        dpP1.X = CuffLength
        dpP1.Y = 0.625
        dpP2.X = CuffLength - 0.75
        dpP2.Y = 0
        ' The right corner passes its points bottom-first, mirroring the left corner's points
        ' across the cuff's length.
        AddArcBP(dpP2, dpP1, dpP0)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        ' DrawText receives only a point and a layer number, so the label text is put into the
        ' shared gsPieceName just before the call.
        gsPieceName = "Shirt Cuff"
        DrawText(dpP0, 124)
        ' Seams are added only when SeamAll is positive. A zero or negative allowance leaves the
        ' outline without seams.
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        ' The point given to SeparatePieces is 2.5 times the cuff length along X, so it scales
        ' with the piece. A 10 cuff gives x = 25.
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a rectangular cuff with both top corners cut off by 1 × 1 diagonals. The extension and
    ''' marking rules are the same as the shirt cuff's.
    ''' </summary>
    Friend Sub AngledCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        Select Case udtStyleText.SleevePlacket
            Case Is = "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength - FExtension
                dpP0.Y = 0
                dpP1.X = CuffLength - FExtension
                dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
        End Select

        ' The upper-right diagonal from (CuffLength, CuffWidth − 1) to (CuffLength − 1, CuffWidth)
        ' is drawn first, so it is the entity that receives the copy tag.
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth - 1
        dpP1.X = CuffLength - 1
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth - 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The top edge runs only between x = 1 and CuffLength − 1, the inner ends of the two
        ' corner diagonals.
        dpP0.X = CuffLength - 1
        dpP0.Y = CuffWidth
        dpP1.X = 1
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth - 1
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The upper-left diagonal from (0, CuffWidth − 1) to (1, CuffWidth) closes the outline.
        dpP0.X = 0
        dpP0.Y = CuffWidth - 1
        dpP1.X = 1
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Angled Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a rectangular cuff with a pointed tab standing out from the middle third of its right
    ''' end.
    ''' </summary>
    Friend Sub TabbedCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        Select Case udtStyleText.SleevePlacket
            Case Is = "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                ' In this style the non-Tailored marking is at x = FExtension, measured from the
                ' left end rather than back from the right end.
                dpP0.X = FExtension
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
        End Select

        ' The right edge is split at CuffWidth/3 and at CuffWidth − CuffWidth/3. The gap between
        ' those heights becomes the base of the tab.
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth / 3
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        ' The tab's parallel sides reach FExtension past CuffLength, then converge to a tip 0.125
        ' further out at mid-width. With width 3, length 10 and FExtension 1, the sides are at y =
        ' 1 and 2 and the tip is at (11.125, 1.5).
        dpP0.X = CuffLength + FExtension
        dpP0.Y = CuffWidth / 3
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth / 3
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth - (CuffWidth / 3)
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength + FExtension
        dpP0.Y = CuffWidth - (CuffWidth / 3)
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth - (CuffWidth / 3)
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength + FExtension
        dpP0.Y = CuffWidth - (CuffWidth / 3)
        dpP1.X = CuffLength + 0.125 + FExtension
        dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength + FExtension
        dpP0.Y = CuffWidth / 3
        dpP1.X = CuffLength + 0.125 + FExtension
        dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Tab Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a plain rectangular cuff, with an extension marking for every placket other than
    ''' "Tailored".
    ''' </summary>
    Friend Sub BarrelCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        Select Case udtStyleText.SleevePlacket
            Case Is = "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                ' The marking sits at the original cuff measurement, FExtension in from the right
                ' end.
                dpP0.X = CuffLength - FExtension
                dpP0.Y = 0
                dpP1.X = CuffLength - FExtension
                dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
        End Select

        ' The right edge is drawn first and is the entity given the copy tag.
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Barrel Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a double-depth cuff folded at CuffWidth. Button extensions of FExtension lie on both
    ''' sides of the measurement, and the lower half flares a further 1 outward at the bottom edge.
    ''' The placket style is not consulted.
    ''' </summary>
    Friend Sub FrenchCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        ' CuffLength here is the bare measurement, and FExtension always uses the button-width
        ' formula.
        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = udtSetting.SleeveCuffLength
        FExtension = udtSetting.ButtonWidth / 2 + 0.75

        ' A vertical marking at x = CuffLength over the full doubled height 2 × CuffWidth marks
        ' the right end of the measurement.
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth * 2
        DrawMarkings(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = CuffLength + FExtension
        dpP0.Y = CuffWidth
        dpP1.X = CuffLength + FExtension
        dpP1.Y = CuffWidth * 2
        AddLineBP(dpP0, dpP1)
        ' The bottom edge runs from −(FExtension + 1) to CuffLength + FExtension + 1. With length
        ' 9 and FExtension 1 it spans −2 to 11, while the top edge spans −1 to 10.
        dpP0.X = -(FExtension + 1)
        dpP0.Y = 0
        dpP1.X = CuffLength + FExtension + 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength + FExtension
        dpP0.Y = CuffWidth * 2
        dpP1.X = -FExtension
        dpP1.Y = CuffWidth * 2
        AddLineBP(dpP0, dpP1)
        ' The horizontal marking at y = CuffWidth is the fold between the two halves of the cuff.
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        DrawMarkings(dpP0, dpP1)
        ' The vertical marking at x = 0 marks the left end of the measurement, matching the one at
        ' x = CuffLength.
        dpP0.X = 0
        dpP0.Y = CuffWidth * 2
        dpP1.X = 0
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -FExtension
        dpP0.Y = CuffWidth
        dpP1.X = -FExtension
        dpP1.Y = CuffWidth * 2
        AddLineBP(dpP0, dpP1)
        ' Two diagonals run from each extension's lower corner at (±, CuffWidth) out by 1 to the
        ' bottom edge, giving the lower half its flare.
        dpP0.X = -FExtension
        dpP0.Y = CuffWidth
        dpP1.X = -(FExtension + 1)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength + FExtension
        dpP0.Y = CuffWidth
        dpP1.X = CuffLength + (FExtension + 1)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "French Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a single-depth cuff with a flared turn-back hanging below y = 0. The turn-back's lower
    ''' edge is curved.
    ''' </summary>
    Friend Sub MockFrenchCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        ' For "Tailored", CuffLength includes the extension of 1, and a plain line closes the
        ' right end. Otherwise CuffLength stays the measurement, and a separate rectangle
        ' FExtension wide is drawn past it, divided from the cuff by a marking.
        Select Case udtStyleText.SleevePlacket
            Case Is = "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength
                dpP0.Y = 0
                dpP1.X = CuffLength
                dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength

                dpP0.X = CuffLength
                dpP0.Y = 0
                dpP1.X = CuffLength
                dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
                dpP0.X = CuffLength
                dpP0.Y = CuffWidth
                dpP1.X = CuffLength + FExtension
                dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = CuffLength
                dpP0.Y = 0
                dpP1.X = CuffLength + FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpP0.X = CuffLength + FExtension
                dpP0.Y = 0
                dpP1.X = CuffLength + FExtension
                dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
        End Select

        ' The bottom edge at y = 0 is drawn as a marking, since it is the fold between the cuff
        ' and the turn-back. It is followed by the copy-tag step.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The turn-back sides flare 1 outward at each end and reach down to y = −(CuffWidth +
        ' 0.75).
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -1
        dpP1.Y = -(CuffWidth + 0.75)
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength + 1
        dpP1.Y = -(CuffWidth + 0.75)
        AddLineBP(dpP0, dpP1)
        ' The turn-back's lower edge is an arc between the two flared corners. Its middle point
        ' (CuffLength/2, −CuffWidth) is 0.75 above the ends, so the curve rises at the centre.
        dpP0.X = -1
        dpP0.Y = -(CuffWidth + 0.75)
        dpP1.X = CuffLength / 2
        dpP1.Y = -CuffWidth
        dpP2.X = CuffLength + 1
        dpP2.Y = -(CuffWidth + 0.75)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Mock French Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a folded band as long as the sleeve hem circumference, with the fold marked along its
    ''' middle.
    ''' </summary>
    Friend Sub BandCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        ' The width is doubled because the band folds, and the marking at half height is the fold
        ' line. SleeveCuffWidth 2 gives a band 4 tall with the fold at y = 2.
        CuffWidth = udtSetting.SleeveCuffWidth * 2
        CuffLength = udtSetting.SleeveHemCir

        dpP0.X = 0
        dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Band Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        ' The separation point uses 1.5 times the band length rather than the 2.5 used by most
        ' cuffs.
        dpP0.X = CuffLength * 1.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a cuff whose top edge is two arcs meeting in a peak 1 above the edge at mid-length.
    ''' The extension rules are the same as the mock French cuff's.
    ''' </summary>
    Friend Sub WesternCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        ' A "Tailored" placket folds the extension of 1 into CuffLength. Any other value draws a
        ' separate FExtension-wide rectangle beyond the measurement.
        Select Case udtStyleText.SleevePlacket
            Case Is = "Tailored"
                FExtension = 1
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength + FExtension
                dpP0.X = CuffLength
                dpP0.Y = 0
                dpP1.X = CuffLength
                dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
            Case Else
                FExtension = udtSetting.ButtonWidth / 2 + 0.75
                CuffWidth = udtSetting.SleeveCuffWidth
                CuffLength = udtSetting.SleeveCuffLength

                dpP0.X = CuffLength
                dpP0.Y = 0
                dpP1.X = CuffLength
                dpP1.Y = CuffWidth
                DrawMarkings(dpP0, dpP1)
                dpP0.X = CuffLength
                dpP0.Y = CuffWidth
                dpP1.X = CuffLength + FExtension
                dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = CuffLength
                dpP0.Y = 0
                dpP1.X = CuffLength + FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpP0.X = CuffLength + FExtension
                dpP0.Y = 0
                dpP1.X = CuffLength + FExtension
                dpP1.Y = CuffWidth
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        ' The left arc runs from (0, CuffWidth) through (0.25, CuffWidth) up to the peak at
        ' (CuffLength/2, CuffWidth + 1). The next arc mirrors it down to the right corner.
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0.25
        dpP1.Y = CuffWidth
        dpP2.X = CuffLength * 0.5
        dpP2.Y = CuffWidth + 1
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = CuffLength * 0.5
        dpP0.Y = CuffWidth + 1
        dpP1.X = CuffLength - 0.25
        dpP1.Y = CuffWidth
        dpP2.X = CuffLength
        dpP2.Y = CuffWidth
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Western Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a circular flounce as two circles around the origin: an inner wrist circle and an
    ''' outer hem circle CuffWidth further out, joined by a radial line.
    ''' </summary>
    Friend Sub FlounceCuff()
        Dim FlounceDiameter As Double
        ' These locals hide the module fields, so this routine leaves the shared CuffLength and
        ' CuffWidth unchanged.
        Dim CuffLength As Double
        Dim CuffWidth As Double
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth
        ' The length includes a seam allowance at both ends. A 9 hem with SeamAll 0.5 gives 10.
        CuffLength = udtSetting.SleeveHemCir + udtSetting.SeamAll * 2
        ' Dividing by 2π gives the radius of a circle whose circumference is CuffLength. A length
        ' of 10 gives about 1.592.
        FlounceDiameter = CuffLength / 6.28318530717958

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -FlounceDiameter
        dpP1.Y = 0
        ' The inner circle is given the origin and the point (−FlounceDiameter, 0). The outer
        ' circle's point lies a further CuffWidth along the negative X axis.
        AddCircleBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -FlounceDiameter - CuffWidth
        dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)
        ' The radial line joins the two circles along the negative X axis.
        dpP0.X = -FlounceDiameter
        dpP0.Y = 0
        dpP1.X = -FlounceDiameter - CuffWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' When seams are on, one more circle is added 0.25 beyond the outer circle, and AddSeams
        ' is not called.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -FlounceDiameter - (CuffWidth + 0.25)
            dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)
        End If
        ' The name label sits 0.5 to the right of the inner circle's point, and the hem note sits
        ' 1 below it at angle 0.
        dpP0.X = 0 + (FlounceDiameter + 0.5)
        dpP0.Y = 0
        gsPieceName = "Flounce Cuff"
        DrawText(dpP0, 124)
        gsPieceName = "1/4 in (.6 cm) Hem"
        dpP0.Y = dpP0.Y - 1
        DrawTextToAngle(dpP0, 0)
        ' The separation point is based on SleeveHemCir + CuffWidth rather than on CuffLength.
        dpP0.X = udtSetting.SleeveHemCir + CuffWidth
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a flounce whose outer circle is centred at (FlounceDiameter, 0) instead of the origin,
    ''' so the ring is narrow on one side and wide on the other.
    ''' </summary>
    Friend Sub OffsetFlounceCuff()
        Dim FlounceDiameter As Double
        Dim CuffLength As Double
        Dim CuffWidth As Double
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth
        ' No seam allowance is added to the length here, unlike the plain flounce.
        CuffLength = udtSetting.SleeveHemCir
        FlounceDiameter = CuffLength / 6.28318530717958

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -FlounceDiameter
        dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)
        ' The outer circle's centre and point are 2 × FlounceDiameter + CuffWidth apart. With a
        ' hem of 10 and width 2 that is about 3.183 + 2 = 5.183.
        dpP0.X = FlounceDiameter
        dpP0.Y = 0
        dpP1.X = -FlounceDiameter - CuffWidth
        dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)

        ' When seams are on, the inner seam circle's point is pulled in by SeamAll, and the outer
        ' seam circle is 0.25 beyond the offset outer circle.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -FlounceDiameter + udtSetting.SeamAll
            dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)
            dpP0.X = FlounceDiameter
            dpP0.Y = 0
            dpP1.X = -FlounceDiameter - (CuffWidth + 0.25)
            dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)
        End If
        dpP0.X = FlounceDiameter + 0.5
        dpP0.Y = 0
        gsPieceName = "Flounce Cuff"
        DrawText(dpP0, 124)
        ' The separation point is twice the hem circumference along X.
        dpP0.X = udtSetting.SleeveHemCir * 2
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a wrist circle centred in a square whose half-side is the circle's radius plus
    ''' CuffWidth.
    ''' </summary>
    Friend Sub HandkerchiefCuff()
        Dim HandDiameter As Double
        Dim CuffLength As Double
        Dim CuffWidth As Double
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = udtSetting.SleeveHemCir
        ' HandDiameter is the hem circumference divided by 2π, the radius whose circumference
        ' matches the hem.
        HandDiameter = CuffLength / 6.28318530717958

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -HandDiameter
        dpP1.Y = 0
        AddCircleBP(dpP0, dpP1)
        ' The square's corners are at ±(HandDiameter + CuffWidth). A hem of 10 with width 3 gives
        ' a half-side of about 4.592 and a side of about 9.183.
        dpP0.X = -HandDiameter - CuffWidth
        dpP0.Y = HandDiameter + CuffWidth
        dpP1.X = -HandDiameter - CuffWidth
        dpP1.Y = -HandDiameter - CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -HandDiameter - CuffWidth
        dpP0.Y = -HandDiameter - CuffWidth
        dpP1.X = HandDiameter + CuffWidth
        dpP1.Y = -HandDiameter - CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -HandDiameter - CuffWidth
        dpP0.Y = HandDiameter + CuffWidth
        dpP1.X = HandDiameter + CuffWidth
        dpP1.Y = HandDiameter + CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = HandDiameter + CuffWidth
        dpP0.Y = HandDiameter + CuffWidth
        dpP1.X = HandDiameter + CuffWidth
        dpP1.Y = -HandDiameter - CuffWidth
        AddLineBP(dpP0, dpP1)

        ' Both the inner seam circle and the AddSeams call depend on a positive SeamAll.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -HandDiameter + udtSetting.SeamAll
            dpP1.Y = 0
            AddCircleBP(dpP0, dpP1)
            AddSeams(124, colCuff, False)
        End If
        dpP0.X = HandDiameter + 0.25
        dpP0.Y = 0
        gsPieceName = "Handkerchief Cuff"
        DrawText(dpP0, 124)
        gsPieceName = "1/4 in (.6 cm) Hem"
        dpP0.Y = dpP0.Y - 1
        DrawTextToAngle(dpP0, 0)
        dpP0.X = udtSetting.SleeveHemCir + CuffWidth
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a cuff as long as the hem circumference. Its sides bow 0.25 outward, and the bottom
    ''' arc spans from x = −1 to CuffLength + 1, rising 0.25 at the centre.
    ''' </summary>
    Friend Sub WingCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth
        ' The length here is the hem circumference, not the cuff length setting.
        CuffLength = udtSetting.SleeveHemCir

        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = -0.25
        dpP1.Y = CuffWidth / 2
        dpP2.X = -1
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = CuffLength + 0.25
        dpP1.Y = CuffWidth / 2
        dpP2.X = CuffLength + 1
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        ' The bottom arc reaches 1 past each end, meeting the lower ends of the two side arcs.
        dpP0.X = -1
        dpP0.Y = 0
        dpP1.X = CuffLength / 2
        dpP1.Y = 0.25
        dpP2.X = CuffLength + 1
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Wing Cuff"
        DrawText(dpP0, 124)
        ' The third AddSeams argument is True here, while most cuffs pass False.
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, True)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a cuff whose two halves are swung about the bottom centre by an angle. The left half
    ''' uses the angle and the right half its negative, and arcs along the top and bottom join the
    ''' rotated sides.
    ''' </summary>
    Friend Sub StandOutCuff()
        Dim P0 As Point2d
        Dim P1 As Point2d
        Dim P2 As Point2d
        Dim P3 As Point2d

        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        'initialize variables
        If gdFinWrist = 0 Then gdFinWrist = udtSetting.SleeveCuffLength
        ' CuffLength comes from the global gdFinWrist. The line above fills gdFinWrist from
        ' SleeveCuffLength when it is zero, and that value stays set for later callers.
        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = gdFinWrist

        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        ' The angle comes from INCHtoRAD with the left edge's endpoints and 1/2. It is used as is
        ' for the left side and negated for the right side.
        Dim angle As Double = INCHtoRAD(dpP0, dpP1, 1 / 2)
        ' P0 is the top centre and P1 the bottom centre. P1 is the start point for every LinePt
        ' call, and P0 is the top arc's middle point.
        P0.X = CuffLength / 2
        P0.Y = CuffWidth
        P1.X = CuffLength / 2
        P1.Y = 0
        dpP1.X = 0
        dpP1.Y = CuffWidth
        dpP0.X = 0
        dpP0.Y = 0
        ' P2 and P3 are produced by LinePt from P1, a left corner, that corner's distance from P1
        ' and the angle. The bottom-left corner gives P2 and the top-left corner gives P3.
        Dim TheLength As Double = LINELENGTH(P1, dpP0)
        LinePt(P1, dpP0, TheLength, angle, P2)
        TheLength = LINELENGTH(P1, dpP1)
        LinePt(P1, dpP1, TheLength, angle, P3)
        AddLineBP(P2, P3)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        ' The right corners go through the same steps with −angle, producing P4 and P5 as the
        ' mirror of P2 and P3.
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        TheLength = LINELENGTH(P1, dpP0)
        Dim P4 As Point2d
        LinePt(P1, dpP0, TheLength, -angle, P4)
        TheLength = LINELENGTH(P1, dpP1)
        Dim P5 As Point2d
        LinePt(P1, dpP1, TheLength, -angle, P5)
        AddLineBP(P4, P5)
        ' The bottom arc P2–P1–P4 and the top arc P3–P0–P5 join the swung sides through the two
        ' centre points.
        AddArcBP(P2, P1, P4)
        AddArcBP(P3, P0, P5)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Stand Out Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a fixed-size placket with several fold lines, two diagonal folds across a raised tab
    ''' at the upper right, and a slash line. Only the bottom edge depends on a setting, SeamAll.
    ''' </summary>
    Friend Sub TailoredPlacket()
        ' Width1 is 4.75. The outline runs from y = −SeamAll up to Length1 = 5, with a tab from x
        ' = 3.25 to 4.75 rising to 6.25.
        Const Length1 As Double = 5
        Const Width1 As Double = 4.25 + 0.5

        'set layer for pattern
        gActiveCAD.SetLayer(-1, 125)
        'set seam color
        gActiveCAD.SetColor(-1, colPlacket)

        ' The bottom edge sits at −SeamAll, so the piece extends below the origin by the seam
        ' allowance. With SeamAll 0 it lies on y = 0.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = Width1
        dpP1.Y = -udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = Length1
        AddLineBP(dpP0, dpP1)
        dpP0.X = Width1
        dpP0.Y = Length1 + 1.25
        dpP1.X = Width1
        dpP1.Y = -udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = Length1
        dpP1.X = 3.25
        dpP1.Y = Length1
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3.25
        dpP0.Y = Length1
        dpP1.X = 3.25
        dpP1.Y = Length1 + 1.25
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3.25
        dpP0.Y = Length1 + 1.25
        dpP1.X = Width1
        dpP1.Y = Length1 + 1.25
        AddLineBP(dpP0, dpP1)
        'cross marking left
        dpP0.X = 1 / 4
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 1 / 4
        dpP1.Y = Length1 - 1 / 4
        ' The vertical fold lines at x = 1/4 and x = 1 stop 1/4 below the top. Their labels "Fold
        ' 5" and "Fold 6" are rotated 90 degrees through DEG2RAD.
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1 / 4
        dpP0.Y = 2.5
        Dim angle As Double = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 5", angle)
        'cross marking right
        dpP0.X = 1
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 1
        dpP1.Y = Length1 - 1 / 4
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = 2.5
        angle = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 6", angle)
        ' A horizontal marking 1/4 below the top runs from x = 1/4 to Width1 − 1.25 = 3.5, closing
        ' off the two left folds.
        dpP0.X = 1 / 4
        dpP0.Y = Length1 - 1 / 4
        dpP1.X = Width1 - 1.25
        dpP1.Y = Length1 - 1 / 4
        DrawMarkings(dpP0, dpP1)
        ' The fold at x = 3.5 runs the full height, including the tab, and is labelled "Fold 2".
        dpP0.X = Width1 - 1.25
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = Width1 - 1.25
        dpP1.Y = Length1 + 1.25
        DrawMarkings(dpP0, dpP1)
        dpP0.X = Width1 - 1.25
        dpP0.Y = 2.5
        angle = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 2", angle)
        dpP0.X = Width1 - 1 / 4
        dpP0.Y = Length1 + 1.25
        dpP1.X = Width1 - 1 / 4
        dpP0.Y = -udtSetting.SeamAll
        DrawMarkings(dpP0, dpP1)
        ' The "Fold 1" label sits at x = Width1 − 1/4 = 4.5, halfway up at y = 2.5.
        dpP0.X = Width1 - 1 / 4
        dpP0.Y = 2.5
        angle = DEG2RAD(90)
        DrawFoldlineTextWithNumbers(dpP0, "Fold 1", angle)
        ' Two crossing diagonals span the tab square from x 3.5 to 4.5 and from y 5.25 to 6.25.
        ' They are labelled "Fold 4" at −gd45Angle and "Fold 3" at gd45Angle.
        dpP0.X = Width1 - 1.25
        dpP0.Y = Length1 + 1.25
        dpP1.X = Width1 - 1 / 4
        dpP1.Y = Length1 + 1 / 4
        DrawMarkings(dpP0, dpP1)
        dpP0.X = Width1 - 1.25
        dpP0.Y = Length1 + 9 / 8
        angle = -gd45Angle
        DrawFoldlineTextWithNumbers(dpP0, "Fold 4", angle)
        dpP0.X = Width1 - 1.25
        dpP0.Y = Length1 + 1 / 4
        dpP1.X = Width1 - 1 / 4
        dpP1.Y = Length1 + 1.25
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 4.25
        dpP0.Y = Length1 + 7 / 8
        angle = gd45Angle
        DrawFoldlineTextWithNumbers(dpP0, "Fold 3", angle)
        dpP0.X = 1.75
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 1.75
        dpP1.Y = Length1 - 1 / 4
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 2.5
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 2.5
        dpP1.Y = Length1 - 1 / 4
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 2.125
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 2.125
        dpP1.Y = Length1 - 1 / 2
        DrawMarkings(dpP0, dpP1)
        ' The "Slash Line" label is set along the centre at the angle gdRAngle.
        dpP0.X = 2.125
        dpP0.Y = 2 + 1 / 8
        gsPieceName = "Slash Line"
        DrawTextToAngle(dpP0, gdRAngle)
        dpP0.X = 1.75
        dpP0.Y = Length1 - 1 / 4
        dpP1.X = 2.125
        dpP1.Y = Length1 - 1 / 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 2.5
        dpP0.Y = Length1 - 1 / 4
        dpP1.X = 2.125
        dpP1.Y = Length1 - 1 / 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = 1
        gsPieceName = "Placket"
        DrawText(dpP0, 125)
        ' This placket passes True as AddSeams' third argument.
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, True)
        ' Placket pieces are separated using a point at SleeveHemCir + 2 along X.
        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a fixed 2.5 × 10 placket rectangle; no size depends on the settings.
    ''' </summary>
    Friend Sub StraightPlacket()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 125)
        'set seam color
        gActiveCAD.SetColor(-1, colPlacket)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 2.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 10
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 10
        dpP1.X = 2.5
        dpP1.Y = 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2.5
        dpP0.Y = 10
        dpP1.X = 2.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.25
        dpP0.Y = 1
        gsPieceName = "Placket"
        DrawText(dpP0, 125)
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, False)
        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a folded ribbing strip 1 shorter than the hem circumference, with the fold marked at
    ''' mid-height.
    ''' </summary>
    Friend Sub RibbingCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        ' A hem of 9 gives a strip 8 long. SleeveCuffWidth 2 gives a height of 4 with the fold at
        ' y = 2.
        Dim Length As Double = udtSetting.SleeveHemCir - 1
        Dim Width As Double = udtSetting.SleeveCuffWidth * 2
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = Width
        dpP1.X = Length
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)
        dpP0.X = Length
        dpP0.Y = Width
        dpP1.X = Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = Width / 2
        dpP1.X = Length
        dpP1.Y = Width / 2
        DrawMarkings(dpP0, dpP1)
        ' Seams are added here before the label is drawn.
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = 2
        dpP0.Y = Width - 1
        gsPieceName = "Rib Cuff"
        DrawText(dpP0, 124)
        dpP0.X = Length * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Builds the same swung corners as the stand-out cuff, then rounds both top corners with short
    ''' arcs so that the ends look like petals.
    ''' </summary>
    Friend Sub PetalCuff()
        Dim P0 As Point2d
        Dim P1 As Point2d
        Dim P2 As Point2d
        Dim P3 As Point2d

        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        'initialize variables
        If gdFinWrist = 0 Then gdFinWrist = udtSetting.SleeveCuffLength
        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = gdFinWrist

        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        Dim angle As Double = INCHtoRAD(dpP0, dpP1, 1 / 2)
        P0.X = CuffLength / 2
        P0.Y = CuffWidth
        P1.X = CuffLength / 2
        P1.Y = 0
        dpP1.X = 0
        dpP1.Y = CuffWidth
        dpP0.X = 0
        dpP0.Y = 0
        Dim TheLength As Double = LINELENGTH(P1, dpP0)
        LinePt(P1, dpP0, TheLength, angle, P2)
        TheLength = LINELENGTH(P1, dpP1)
        LinePt(P1, dpP1, TheLength, angle, P3)

        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        TheLength = LINELENGTH(P1, dpP0)
        Dim P4 As Point2d
        LinePt(P1, dpP0, TheLength, -angle, P4)
        TheLength = LINELENGTH(P1, dpP1)
        Dim P5 As Point2d
        LinePt(P1, dpP1, TheLength, -angle, P5)

        Dim P6 As Point2d
        ' P6 and P7 are located on the top arc P3–P0–P5, 1 in from each end. They must be computed
        ' before P3 and P5 are overwritten below, so they use the swung corners.
        LocatePtArc(P3, P0, P5, 1, P6)
        Dim P7 As Point2d
        LocatePtArc(P5, P0, P3, 1, P7)

        ' Locate writes back into P3 and P5. After this step they no longer hold the swung corners
        ' but the points Locate derives toward P2 and P4.
        Locate(P3, P2, 1, P3)
        Locate(P5, P4, 1, P5)
        ' The side arcs P2–P3–P6 and P4–P5–P7 form the softened corners. The bottom arc P2–P1–P4
        ' and the top arc P6–P0–P7 complete the outline.
        AddArcBP(P2, P3, P6) 'softened
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        AddArcBP(P4, P5, P7) 'softened
        AddArcBP(P2, P1, P4)
        AddArcBP(P6, P0, P7)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Petal Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a doubled, folded strip whose length is the cuff length multiplied by the gathers
    ''' factor.
    ''' </summary>
    Friend Sub RuffleCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth * 2
        ' SleeveCuffLength 9 with SleeveGathers 1.5 gives a strip 13.5 long.
        CuffLength = udtSetting.SleeveCuffLength * udtSetting.SleeveGathers

        dpP0.X = 0
        dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
    End Sub
    ''' <summary>
    ''' Draws a folded tie strip with a pointed free end. The fold is along its length, the left end
    ''' is marked to be placed on the fold, and circles mark half the hem circumference.
    ''' </summary>
    Friend Sub TieCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        CuffWidth = udtSetting.SleeveCuffWidth * 2
        ' Half the hem circumference plus 10, so a hem of 10 gives a length of 15.
        CuffLength = (udtSetting.SleeveHemCir / 2) + 10

        ' Two lines from the corners at x = CuffLength meet at a tip 1 further out at mid-height.
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength + 1
        dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = CuffLength + 1
        dpP1.Y = CuffWidth / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength + 1
        dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        ' The left-end marking reaches SeamAll beyond both long edges. The place-on-fold text sits
        ' 1/8 inside it.
        dpP0.X = 0
        dpP0.Y = CuffWidth + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -udtSetting.SeamAll
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 0 + 1 / 8
        dpP0.Y = CuffWidth / 2
        DrawPlaceOnFoldText(dpP0)
        ' Circle markings on the bottom and top edges sit at x = SleeveHemCir/2, 10 short of
        ' CuffLength.
        dpP0.X = udtSetting.SleeveHemCir / 2
        dpP0.Y = 0
        CircleMarking(dpP0)
        dpP1.X = udtSetting.SleeveHemCir / 2
        dpP1.Y = CuffWidth
        CircleMarking(dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Tie Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a rectangle widened to take four pleats spaced evenly along it. Each pleat has a
    ''' centre line and two legs.
    ''' </summary>
    Friend Sub PleatedCuff()
        Const Spaces As Integer = 4
        Dim sp As Double
        Dim Dist As Double
        Dim i As Integer
        Dim p0 As Point2d
        Dim Accum As Double
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = udtSetting.SleeveHemCir

        sp = udtSetting.SleevePleatWidth
        ' The total length is the hem circumference plus four pleat widths. A hem of 10 with pleat
        ' width 1 gives 14.
        Dist = CuffLength + Spaces * sp

        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = Dist
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = Dist
        dpP0.Y = CuffWidth
        dpP1.X = Dist
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = Dist
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Pleat centres are Dist/5 apart, starting one step in. Accum starts at 0, so with Dist 14
        ' the centres are at 2.8, 5.6, 8.4 and 11.2, with legs 0.5 either side.
        p0.X = Dist / (Spaces + 1)
        p0.Y = CuffWidth
        For i = 1 To Spaces
            dpP0.X = p0.X + Accum
            dpP0.Y = CuffWidth
            dpP1.X = p0.X + Accum
            dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)
            dpP0.X = p0.X - sp / 2 + Accum
            dpP0.Y = CuffWidth
            dpP1.X = p0.X - sp / 2 + Accum
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            dpP0.X = p0.X + sp / 2 + Accum
            dpP0.Y = CuffWidth
            dpP1.X = p0.X + sp / 2 + Accum
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)

            ' Accum advances by one spacing per pleat, shifting the next pleat's centre and both
            ' legs.
            Accum += Dist / (Spaces + 1)
        Next
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = 1
        dpP0.Y = CuffWidth - 1 / 2
        gsPieceName = "Pleated Cuff"
        DrawText(dpP0, 124)
        dpP0.X = CuffLength * 2.5
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a fixed 1.25 × 6 bias strip with two lengthwise markings and a bias grainline.
    ''' </summary>
    Friend Sub BiasPlacket()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 125)
        'set seam color
        gActiveCAD.SetColor(-1, colPlacket)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 6
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 6
        dpP1.X = 1.25
        dpP1.Y = 6
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1.25
        dpP0.Y = 6
        dpP1.X = 1.25
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'cross reference
        dpP0.X = 1 / 4
        dpP0.Y = 6
        dpP1.X = 1 / 4
        dpP1.Y = 0
        ' The markings at x = 1/4 and x = 1 leave a 1/4 strip at each long edge.
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = 6
        dpP1.X = 1
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        'bias placket
        dpP0.X = 3 / 4
        dpP0.Y = 2
        dpP1.X = 3 / 4
        dpP1.Y = 3.25
        ' The grainline is drawn between (3/4, 2) and (3/4, 3.25) with the angle −gd45Angle.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
        dpP0.X = 1 / 4
        dpP0.Y = 1
        gsPieceName = "Placket"
        DrawText(dpP0, 125)
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, False)
        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a fixed 3 × 4 facing with a slit marked up its centre.
    ''' </summary>
    Friend Sub FacingPlacket()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 125)
        'set seam color
        gActiveCAD.SetColor(-1, colPlacket)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 4
        dpP1.X = 3
        dpP1.Y = 4
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3
        dpP0.Y = 4
        dpP1.X = 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Three markings fan out from (1.5, 3) to the bottom edge at 1.5 and 1.5 ± 1/8, making the
        ' slit 1/4 wide at its open end.
        dpP0.X = 1.5
        dpP0.Y = 3
        dpP1.X = 1.5
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.5
        dpP0.Y = 3
        dpP1.X = 1.5 - 1 / 8
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.5
        dpP0.Y = 3
        dpP1.X = 1.5 + 1 / 8
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1 / 4
        dpP0.Y = 1
        gsPieceName = "Placket"
        DrawText(dpP0, 125)
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, True)
        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a fixed 3 × 10 slit facing with a boxed slit down the middle.
    ''' </summary>
    Friend Sub CapeFacingPlacket()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 125)
        'set seam color
        gActiveCAD.SetColor(-1, colPlacket)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 10
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 10
        dpP1.X = 3
        dpP1.Y = 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = 3
        dpP0.Y = 10
        dpP1.X = 3
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1.5
        dpP0.Y = 10 - 1.25
        dpP1.X = 1.5
        dpP1.Y = 1.25
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.5 - 1 / 4
        dpP0.Y = 10 - 1
        dpP1.X = 1.5 - 1 / 4
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.5 + 1 / 4
        dpP0.Y = 10 - 1
        dpP1.X = 1.5 + 1 / 4
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.5 - 1 / 4
        dpP0.Y = 10 - 1
        dpP1.X = 1.5 + 1 / 4
        dpP1.Y = 10 - 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.5 - 1 / 4
        dpP0.Y = 1
        dpP1.X = 1.5 + 1 / 4
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1 / 4
        dpP0.Y = 1
        gsPieceName = "Slit Facing"
        DrawText(dpP0, 125)
        If udtSetting.SeamAll > 0 Then AddSeams(125, colPlacket, True)
        dpP0.X = udtSetting.SleeveHemCir + 2
        dpP0.Y = 0
        SeparatePieces(125, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a cuff with a notched fold-back flap below the fold line. The style name chooses the
    ''' sizes.
    ''' </summary>
    Friend Sub FoldBackCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        Dim CuffLength As Double
        Dim CuffWidth As Double
        ' The four gown styles take the cuff length and width settings. "Yoked Chemise" doubles
        ' the width. Every other style takes gdFinWrist as the length.
        Select Case udtStyle.StyleName
            Case Is = "17th Mid Gown", "17th Mantua", "18th Early Gown", "18th Late Gown"
                CuffLength = udtSetting.SleeveCuffLength
                CuffWidth = udtSetting.SleeveCuffWidth
            Case Is = "Yoked Chemise"
                CuffLength = udtSetting.SleeveCuffLength
                CuffWidth = udtSetting.SleeveCuffWidth * 2
            Case Else
                CuffLength = gdFinWrist
                CuffWidth = udtSetting.SleeveCuffWidth
        End Select

        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The flap's sides run from the fold corners inward to (1, −2) and (CuffLength − 1, −2).
        ' Two lines from those points meet at (CuffLength/2, −1), notching the lower edge upward
        ' at the centre.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = -2
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength - 1
        dpP0.Y = -2
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength / 2
        dpP0.Y = -1
        dpP1.X = 1
        dpP1.Y = -2
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength / 2
        dpP0.Y = -1
        dpP1.X = CuffLength - 1
        dpP1.Y = -2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        ' The separation point is one cuff length along X.
        dpP0.X = CuffLength * 1
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a rectangle whose bottom edge is an arc dipping from y = 1/2 at the sides to y = 0 at
    ''' mid-length.
    ''' </summary>
    Friend Sub Mittens()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)
        CuffWidth = udtSetting.SleeveCuffWidth
        CuffLength = udtSetting.SleeveCuffLength

        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        ' The side edges start at y = 1/2 so that they meet the ends of the arc.
        dpP0.X = 0
        dpP0.Y = 1 / 2
        dpP1.X = CuffLength / 2
        dpP1.Y = 0
        dpP2.X = CuffLength
        dpP2.Y = 1 / 2
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = CuffLength
        dpP0.Y = 1 / 2
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 1 / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1 / 2
        dpP0.Y = CuffWidth - 1 / 2
        gsPieceName = "Mittens"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        ' The separation point is fixed at x = 10 rather than scaled to the piece.
        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a plain cuff rectangle with a fold marked at mid-height. The style name chooses the
    ''' length and width.
    ''' </summary>
    Friend Sub StraightCuff()
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        Dim CuffLength As Double
        Dim CuffWidth As Double
        ' "Classic Chemise" and "Shift" take gdFinWrist only when SleeveStyle is 3 and the cuff
        ' length setting otherwise. "Yoked Chemise" doubles the width, and unlisted styles take
        ' gdFinWrist.
        Select Case udtStyle.StyleName
            Case Is = "Raglan Chemise"
                CuffLength = udtSetting.SleeveCuffLength
                CuffWidth = udtSetting.SleeveCuffWidth
            Case Is = "Classic Chemise", "Shift"
                Select Case udtStyle.SleeveStyle
                    Case Is = 3
                        CuffLength = gdFinWrist
                    Case Else
                        CuffLength = udtSetting.SleeveCuffLength
                End Select
                CuffWidth = udtSetting.SleeveCuffWidth
            Case Is = "17th Mid Gown", "17th Mantua", "18th Early Gown", "18th Late Gown"
                CuffLength = udtSetting.SleeveCuffLength
                CuffWidth = udtSetting.SleeveCuffWidth
            Case Is = "Yoked Chemise"
                CuffLength = udtSetting.SleeveCuffLength
                CuffWidth = udtSetting.SleeveCuffWidth * 2
            Case Else
                CuffLength = gdFinWrist
                CuffWidth = udtSetting.SleeveCuffWidth
        End Select

        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The marking's end point copies dpP0.Y, so the fold line stays horizontal at half the
        ' width.
        dpP0.X = 0
        dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength
        dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1
        gsPieceName = "Cuff"
        DrawText(dpP0, 124)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
    End Sub
    ''' <summary>
    ''' Draws a binding strip with a centre fold. Its length depends on the style name and, for the
    ''' chemise styles, on SleeveStyle.
    ''' </summary>
    Friend Sub SleeveHemBinding()
        Dim CuffLength As Double
        Dim CuffWidth As Double
        'set layer for pattern
        gActiveCAD.SetLayer(-1, 124)
        'set seam color
        gActiveCAD.SetColor(-1, colCuff)

        ' The width defaults to double the cuff width. Only "Raglan Chemise" resets it to the
        ' single width.
        CuffWidth = udtSetting.SleeveCuffWidth * 2
        Select Case udtStyle.StyleName
            Case Is = "Raglan Chemise"
                CuffLength = udtSetting.SleeveCuffLength
                CuffWidth = udtSetting.SleeveCuffWidth
            Case Is = "Classic Chemise", "Shift"
                Select Case udtStyle.SleeveStyle
                    Case Is = 3
                        CuffLength = gdFinWrist
                    Case Else
                        CuffLength = udtSetting.SleeveCuffLength
                End Select
            ' "17th Mid Gown" is the only gown name listed here, so other gown styles fall to
            ' gdFinWrist.
            Case Is = "17th Mid Gown"
                CuffLength = udtSetting.SleeveCuffLength
            Case Else
                CuffLength = gdFinWrist
        End Select

        dpP0.X = 0
        dpP0.Y = CuffWidth / 2
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth / 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = 0
        dpP1.X = CuffLength
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = CuffLength
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = CuffWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CuffWidth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 2
        dpP0.Y = CuffWidth - 1 / 4
        gsPieceName = "Sleeve Hem Binding"
        ' The label text is passed to AddTextBP directly and placed 1/4 below the top edge.
        AddTextBP(dpP0, ModGlobals.gsPieceName)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
    End Sub

End Module
