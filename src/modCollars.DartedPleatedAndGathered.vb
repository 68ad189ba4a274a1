' Builds flat pattern outlines for several collar styles on CAD layer 116 in colour colUCollar,
' using neck lengths, body measurements and style settings held outside the routines. Every
' routine reuses the shared scratch points dpP0, dpP1, P0 and P1, so each point must be set again
' before each drawing call. Each piece is labelled by setting gsPieceName just before DrawText,
' and AddSeams adds seam allowance only when SeamAll is positive. Where an entity is tagged with
' extra data, gActiveCAD.Last is called straight after drawing it, so glEHandle0 refers to that
' entity and not to a later one.
Partial Module modCollars
   ''' <summary>
   ''' Draws a straight band dBack long and CollarWidth high with four darts along the neck edge at
   ''' 20%, 40%, 60% and 80% of dBack; the end edge slants out by CollarSpread.
   ''' </summary>
   Friend Sub DartedCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)
      Dim dBack As Double
      ' FNeckline values 3, 16 and 29 add only half the front neck length, and 2 is added in every
      ' case. Example: back 3 and front 4 give 3 + 2 + 2 = 7 for those necklines and 9 otherwise.
      Select Case udtStyle.FNeckline
         Case 3, 16, 29
            dBack = gdBNeckLength + gdFNeckLength / 2 + 2
         Case Else
            dBack = gdBNeckLength + gdFNeckLength + 2
      End Select

      DrawCollarCB(udtSetting.CollarWidth)
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      'draw the collar edge
      dpP0.X = dBack : dpP0.Y = 0
      ' The end runs from (dBack, 0) to (dBack + CollarSpread, CollarWidth), so a positive spread
      ' makes the outer edge longer than the neck edge.
      dpP1.X = dBack + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
      AddLineBP(dpP0, dpP1)
      DrawDiamondMarking(dpP0)
      dpP1.X = dBack + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
      AddLineBP(dpP0, dpP1)

      'draw the darts now
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      ' Locate gets the neck edge and dBack * 0.2, and its result P0 is used as the centre of the
      ' first dart.
      Locate(dpP0, dpP1, dBack * 0.2, P0)

      Dim dpPoint As Point2d
      ' Each dart is 0.5 wide at the neck edge, 0.25 either side of P0, and its point stops 0.5
      ' below the outer edge; with CollarWidth 3 the point sits at Y 2.5.
      dpPoint.X = P0.X : dpPoint.Y = udtSetting.CollarWidth - 0.5
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      DrawDartLeg(dpP1, dpPoint)

      ' The dart legs overwrote dpP0 and dpP1, so the neck edge must be set again before each
      ' Locate call.
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      Locate(dpP0, dpP1, dBack * 0.4, P0)
      dpPoint.X = P0.X : dpPoint.Y = udtSetting.CollarWidth - 0.5
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      DrawDartLeg(dpP1, dpPoint)

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      Locate(dpP0, dpP1, dBack * 0.6, P0)
      dpPoint.X = P0.X : dpPoint.Y = udtSetting.CollarWidth - 0.5
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      DrawDartLeg(dpP1, dpPoint)

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      Locate(dpP0, dpP1, dBack * 0.8, P0)
      dpPoint.X = P0.X : dpPoint.Y = udtSetting.CollarWidth - 0.5
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      DrawDartLeg(dpP1, dpPoint)

      ' Notch set 0.5 past the back neck length on the neck edge.
      dpP0.X = gdBNeckLength + 0.5 : dpP0.Y = 0
      FilledRectangleMarking(dpP0)

      dpP0.X = 2 : dpP0.Y = udtSetting.CollarWidth / 2
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
   End Sub
   ''' <summary>
   ''' Same outline and spacing as DartedCollar, but each of the four markings is a pair of parallel
   ''' legs 0.5 apart, running straight up to half the collar width instead of meeting at a point.
   ''' </summary>
   Friend Sub PleatedCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)
      Dim dBack As Double
      Select Case udtStyle.FNeckline
         Case 3, 16, 29
            dBack = gdBNeckLength + gdFNeckLength / 2 + 2
         Case Else
            dBack = gdBNeckLength + gdFNeckLength + 2
      End Select

      DrawCollarCB(udtSetting.CollarWidth)
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      'draw the collar edge
      dpP0.X = dBack : dpP0.Y = 0
      dpP1.X = dBack + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
      AddLineBP(dpP0, dpP1)
      DrawDiamondMarking(dpP0)
      dpP1.X = dBack + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
      AddLineBP(dpP0, dpP1)

      'draw the darts now
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      Locate(dpP0, dpP1, dBack * 0.2, P0)

      Dim dpPoint As Point2d
      ' Each leg keeps its own X offset, P0.X minus or plus 0.25, so the pair stays parallel; with
      ' CollarWidth 3 both legs end at Y 1.5.
      dpPoint.X = P0.X - 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      dpPoint.X = P0.X + 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP1, dpPoint)

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      Locate(dpP0, dpP1, dBack * 0.4, P0)
      dpPoint.X = P0.X - 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      dpPoint.X = P0.X + 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP1, dpPoint)

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      Locate(dpP0, dpP1, dBack * 0.6, P0)
      dpPoint.X = P0.X - 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      dpPoint.X = P0.X + 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP1, dpPoint)

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      Locate(dpP0, dpP1, dBack * 0.8, P0)
      dpPoint.X = P0.X - 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y
      DrawDartLeg(dpP0, dpPoint)
      dpPoint.X = P0.X + 0.25 : dpPoint.Y = udtSetting.CollarWidth / 2
      dpP1.X = P0.X + 0.25 : dpP1.Y = P0.Y
      DrawDartLeg(dpP1, dpPoint)

      dpP0.X = gdBNeckLength + 0.5 : dpP0.Y = 0
      FilledRectangleMarking(dpP0)

      dpP0.X = 2 : dpP0.Y = udtSetting.CollarWidth / 2
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
   End Sub
   ''' <summary>
   ''' Draws a strip twice CollarWidth high from x = -dYoke to dBack, with diamond notches at x = 0
   ''' on both long edges, a centre line at dBack and a marking along the middle height.
   ''' </summary>
   Friend Sub WrappedTieCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)
      ' dYoke is fixed at 18 whatever the measurements are.
      Dim dBack As Double = gdBNeckLength + gdFNeckLength, dYoke As Double = 18

      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
      dpP1.X = -dYoke : dpP1.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)
      dpP0.X = -dYoke : dpP0.Y = 0
      dpP1.X = -dYoke : dpP1.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = -dYoke : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth * 2
      DrawDiamondMarking(dpP0)
      DrawDiamondMarking(dpP1)

      ' Closures 0, 1, 2, 3, 5, 7 and 8 put the notches at gdFNeckLength, the CF label near x = 0
      ' and the CB label near dBack. Every other closure swaps the two labels and moves the
      ' notches to gdBNeckLength.
      Select Case udtStyle.UClosure
         Case 0, 1, 2, 3, 5, 7, 8
            dpP0.X = gdFNeckLength : dpP0.Y = 0
            dpP1.X = gdFNeckLength : dpP1.Y = udtSetting.CollarWidth * 2
            FilledRectangleMarking(dpP0)
            FilledRectangleMarking(dpP1)
            dpP0.X = 0.125 : dpP0.Y = udtSetting.CollarWidth - 0.25
            DrawCFText(dpP0)
            dpP0.X = dBack - 0.125 : dpP0.Y = 1
            DrawCBText(dpP0)
         Case Else
            dpP0.X = gdBNeckLength : dpP0.Y = 0
            dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2
            FilledRectangleMarking(dpP0)
            FilledRectangleMarking(dpP1)
            dpP0.X = 0.125 : dpP0.Y = udtSetting.CollarWidth - 0.25
            DrawCBText(dpP0)
            dpP0.X = dBack - 0.125 : dpP0.Y = 1
            DrawCFText(dpP0)
      End Select

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dBack : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      ' The centre line reaches SeamAll beyond both long edges; SeamAll 0.5 and CollarWidth 3 give
      ' Y from -0.5 to 6.5.
      dpP0.X = dBack : dpP0.Y = -udtSetting.SeamAll
      dpP1.X = dBack : dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
      DrawCF(dpP0, dpP1)
      ' Last must come straight after DrawCF so the mirror-line data lands on that centre line.
      gActiveCAD.Last(glEHandle0)
      SetMirrorLineXData(glEHandle0)
      dpP0.X = dBack : dpP0.Y = udtSetting.CollarWidth
      DrawPlaceOnFoldText(dpP0)
      dpP1.X = dBack : dpP1.Y = udtSetting.CollarWidth * 2
      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)
      dpP1.X = dBack : dpP1.Y = udtSetting.CollarWidth
      dpP0.X = -dYoke : dpP0.Y = udtSetting.CollarWidth
      DrawMarkings(dpP0, dpP1)

      dpP0.X = gdBNeckLength : dpP0.Y = 0.5
      dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
      DrawGrainline(dpP0, dpP1)

      dpP0.X = 0.5 : dpP0.Y = udtSetting.CollarWidth
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
   End Sub
   ''' <summary>
   ''' Draws a triangle from the front neck point: a line toward the centre front, a line across to
   ''' x = 25 at neck point height, and a fold line joining the two ends.
   ''' </summary>
   Friend Sub TriangleDrapeCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)
      Dim dTemp As Double, dYlength As Double, dBustAdjustment As Double

      ' BustCupAdjustment runs only for BodyType 0; otherwise the adjustment stays 0. Example: Cf
      ' 14, FNeckDepth 3 and adjustment 0.5 give dTemp = 14 - 3 + 1 = 12.
      If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(dBustAdjustment)

      dTemp = udtMeas.Cf - udtSetting.FNeckDepth + dBustAdjustment * 2
      dYlength = -udtSetting.FinLength

      'draw CF first then a line down to the hipline
      dpP0.X = 0 : dpP0.Y = dTemp
      ' P0 comes from Locate on the line from gdpFNeckPt toward (0, dTemp) with the front neck and
      ' fin CF lengths added together; P1 uses the front neck length alone and marks the notch.
      Locate(gdpFNeckPt, dpP0, gdFNeckLength + gdFinCFLength, P0)
      AddLineBP(P0, gdpFNeckPt)
      'draw FNeckPt
      Locate(gdpFNeckPt, dpP0, gdFNeckLength, P1)
      FilledRectangleMarking(P1)
      dpP0.X = 25 : dpP0.Y = gdpFNeckPt.Y
      AddLineBP(gdpFNeckPt, dpP0)
      'draw the foldline now
      dpP0.X = 25 : dpP0.Y = gdpFNeckPt.Y
      ' Joins P0 to the same (25, neck point Y) end as the neck line, which closes the triangle.
      AddLineBP(P0, dpP0)
      dpP0.X = 5 : dpP0.Y = gdpFNeckPt.Y - 3
      dpP1.X = 20 : dpP1.Y = gdpFNeckPt.Y - 3
      DrawGrainline(dpP0, dpP1)

      dpP0.X = 2 : dpP0.Y = dTemp
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
   End Sub
   ''' <summary>
   ''' Draws a small front piece: an arc through (0, dY), (-0.25, dY) and the front neck point, a
   ''' short shoulder segment, a front edge dropping CollarPoint, and a closing arc.
   ''' </summary>
   Friend Sub MockFlatCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)


      Dim dY As Double, dBustCup As Double
      If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(dBustCup)
      'just a plain old head to toe calculation
      dY = udtMeas.Cf + 0.5 + dBustCup * 2
      'first lets build the Fouldline
      dpP0.X = 0 : dpP0.Y = dY
      dpP1.X = -0.25 : dpP1.Y = dY
      AddArcBP(dpP0, dpP1, gdpFNeckPt)
      gActiveCAD.Last(glEHandle0)
      ' Tags the arc just drawn with a copy count of 3.
      SetNumCopiesXData(glEHandle0, 3)
      'now the lines
      Locate(gdpFShldPt, gdpFNeckPt, 0.5, P0)
      AddLineBP(gdpFNeckPt, P0)
      dpP0.X = 0 : dpP0.Y = dY
      ' The front edge drops CollarPoint below dY and leans 0.5 to the left.
      dpP1.X = -0.5 : dpP1.Y = dY - udtSetting.CollarPoint
      AddLineBP(dpP0, dpP1)
      'now draw a CF line
      dpP1.X = -0.75 : dpP1.Y = dY - udtSetting.CollarPoint
      dpP0.X = -0.5 : dpP0.Y = dY - udtSetting.CollarPoint
      AddArcBP(P0, dpP1, dpP0)

      dpP0.X = -1 : dpP0.Y = dY - 0.25
      dpP1.X = -1 : dpP1.Y = dY - (udtSetting.CollarPoint - 0.25)
      DrawGrainline(dpP0, dpP1)
      dpP0.X = -3 : dpP0.Y = dY - 0.5
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)

   End Sub
   ''' <summary>
   ''' Draws a rectangle twice CollarWidth high and 2.5 times the neck length long, with a CF label
   ''' at the far end and both a straight grainline and a bias grainline at the back neck length.
   ''' </summary>
   Friend Sub GatheredCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)
      Dim dWidth As Double
      Select Case udtStyle.FNeckline
         Case 3, 16, 29
            dWidth = gdBNeckLength + gdFNeckLength / 2
         Case Else
            dWidth = gdBNeckLength + gdFNeckLength
      End Select
      ' Example: back 3 and front 4 give 7 * 2.5 = 17.5; necklines 3, 16 and 29 count half the
      ' front, giving 5 * 2.5 = 12.5.
      dWidth *= 2.5
      DrawCollarCB(udtSetting.CollarWidth * 2)
      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dWidth : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      'ok now draw the collar edge
      'draw a line from the neck point
      dpP0.X = dWidth : dpP0.Y = 0
      dpP1.X = dWidth : dpP1.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)              'draw the collar edge
      DrawDiamondMarking(dpP0)
      dpP0.X = dWidth : dpP0.Y = 0.75
      DrawCFText(dpP0)
      dpP1.X = dWidth : dpP1.Y = udtSetting.CollarWidth * 2
      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)

      dpP0.X = gdBNeckLength : dpP0.Y = 0.5
      dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
      DrawGrainline(dpP0, dpP1)

      dpP0.X = gdBNeckLength : dpP0.Y = 0.5
      dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
      DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
      dpP0.X = gdBNeckLength + 3 : dpP0.Y = udtSetting.CollarWidth - 1
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

   End Sub
   ''' <summary>
   ''' Draws the fall above Y 0 and the stand below it down to -StandWidth. Along the way it writes
   ''' FExtension and StandWidth, which are not local to this routine.
   ''' </summary>
   Friend Sub StandFallCollar()
      Dim dBtnHole As Double   'the button extension to the CF

      ' The two tests together give every button width one value: 0.25 below 0.75, and 0.5 from
      ' 0.75 up.
      If udtSetting.ButtonWidth < 0.75 Then dBtnHole = 0.25
      If udtSetting.ButtonWidth >= 0.75 Then dBtnHole = 0.5

      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)

      ' Example: ButtonWidth 1 gives 0.5 + 0.5 = 1 for closures 1, 7 and 8. Closure 2 also adds
      ' DartPtHorz - 1, so DartPtHorz 3 gives 3. Any other closure gives 0.
      Select Case udtStyle.UClosure
         Case 1
            FExtension = udtSetting.ButtonWidth / 2 + dBtnHole
         Case 2 'full front closure
            FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + dBtnHole)
         Case 7, 8 'a partial bodice front closure
            FExtension = udtSetting.ButtonWidth / 2 + dBtnHole
         Case Else
            FExtension = 0
      End Select

      Dim dWidth As Double
      ' Necklines 3, 16 and 29 leave FExtension out of the width, although the diamond below still
      ' subtracts it.
      Select Case udtStyle.FNeckline
         Case 3, 16, 29
            dWidth = gdBNeckLength + gdFNeckLength / 2
         Case Else
            dWidth = gdBNeckLength + gdFNeckLength + FExtension
      End Select
      StandWidth = udtSetting.CollarWidth
      DrawCollarCB(udtSetting.CollarWidth)

      dpP0.X = 0 : dpP0.Y = 0
      ' The neck marking stops 0.5 short of dWidth, where the slanted fall end begins; the stand
      ' bottom runs the full dWidth, and a later line joins the two ends.
      dpP1.X = dWidth - 0.5 : dpP1.Y = 0
      DrawMarkings(dpP0, dpP1)

      'ok now draw the 1" piping part
      dpP0.X = dWidth - 0.5 : dpP0.Y = 0
      dpP1.X = dWidth + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
      AddLineBP(dpP0, dpP1)
      'draw the collar edge
      dpP1.X = dWidth + udtSetting.CollarSpread : dpP1.Y = udtSetting.CollarWidth
      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
      AddLineBP(dpP0, dpP1)

      'draw the seams now
      dpP0.X = 0 : dpP0.Y = -StandWidth
      dpP1.X = dWidth : dpP1.Y = -StandWidth
      AddLineBP(dpP0, dpP1)

      dpP0.X = dWidth : dpP0.Y = -StandWidth
      dpP1.X = dWidth - 0.5 : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)

      dpP0.X = dWidth - FExtension : dpP0.Y = -StandWidth
      ' The diamond sits FExtension in from the stand end, and the filled rectangle sits at the
      ' back neck length.
      DrawDiamondMarking(dpP0)
      dpP0.X = gdBNeckLength : dpP0.Y = -StandWidth
      FilledRectangleMarking(dpP0)
      ' Here seams are added before the label is placed.
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
      dpP0.X = 1 : dpP0.Y = -1
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
   End Sub
   ''' <summary>
   ''' Draws a ribbing strip twice CollarWidth high, with a marking along the middle height,
   ''' diamonds at the midpoint of the length and two pairs of filled notches.
   ''' </summary>
   Friend Sub RibbingCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)
      ' Example: back 3 and front 4 give 6 + 8 - 1 = 13.
      Dim dWidth As Double = CDbl(gdBNeckLength * 2 + gdFNeckLength * 2) - 1

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)
      gActiveCAD.Last(glEHandle0)
      ' Only the left end line is tagged as do-not-copy; the right end is left untagged.
      SetDoNotCopyXData(glEHandle0)
      dpP0.X = dWidth : dpP0.Y = 0
      dpP1.X = dWidth : dpP1.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)

      dpP0.X = 0 : dpP0.Y = 0
      dpP1.X = dWidth : dpP1.Y = 0
      AddLineBP(dpP0, dpP1)
      dpP1.X = dWidth : dpP1.Y = udtSetting.CollarWidth * 2
      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth * 2
      AddLineBP(dpP0, dpP1)
      dpP1.X = dWidth : dpP1.Y = udtSetting.CollarWidth
      dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
      DrawMarkings(dpP0, dpP1)

      dpP0.X = dWidth / 2 : dpP0.Y = 0
      dpP1.X = dWidth / 2 : dpP1.Y = udtSetting.CollarWidth * 2
      DrawDiamondMarking(dpP0)
      DrawDiamondMarking(dpP1)
      ' The notch pairs sit 2 * gdFNeckLength apart and are centred on the diamonds: back 3 and
      ' front 4 put them at 2.5 and 10.5, around the midpoint 6.5.
      dpP0.X = gdBNeckLength - 0.5 : dpP0.Y = 0
      dpP1.X = gdBNeckLength - 0.5 : dpP1.Y = udtSetting.CollarWidth * 2
      FilledRectangleMarking(dpP0)
      FilledRectangleMarking(dpP1)

      dpP0.X = gdBNeckLength - 0.5 + gdFNeckLength * 2 : dpP0.Y = 0
      dpP1.X = gdBNeckLength - 0.5 + gdFNeckLength * 2 : dpP1.Y = udtSetting.CollarWidth * 2
      FilledRectangleMarking(dpP0)
      FilledRectangleMarking(dpP1)

      dpP0.X = gdBNeckLength : dpP0.Y = 0.5
      dpP1.X = gdBNeckLength : dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
      DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

      dpP0.X = gdBNeckLength + 3 : dpP0.Y = udtSetting.CollarWidth
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
   End Sub
   ''' <summary>
   ''' Draws a diamond-shaped piece centred on x = 0 around a fold line at Y = Cf, with a lower
   ''' point at dTemp and an upper point at Cf + FNeckDepth, so each half is FNeckDepth deep.
   ''' </summary>
   Friend Sub InsetCowlCollar()
      gActiveCAD.SetLayer(-1, 116)
      gActiveCAD.SetColor(-1, colUCollar)

      Dim dTemp As Double, dXlength As Double, dBustCup As Double
      'just a regular draped collar with a back section
      If udtGlobal.BodyType = 0 Then Call BustCupAdjustment(dBustCup)
      dTemp = udtMeas.Cf - udtSetting.FNeckDepth
      ' Abs makes the half-width positive on either side of x = 0; a neck point X of -3 gives 6.
      dXlength = System.Math.Abs(gdpFNeckPt.X * 2)

      dpP0.X = dXlength : dpP0.Y = udtMeas.Cf
      dpP1.X = -dXlength : dpP1.Y = udtMeas.Cf
      DrawCF(dpP0, dpP1)
      gActiveCAD.Last(glEHandle0)
      ' The fold line is tagged do-not-copy straight after DrawCF.
      SetDoNotCopyXData(glEHandle0)

      dpP0.X = dXlength : dpP0.Y = udtMeas.Cf
      dpP1.X = 0 : dpP1.Y = dTemp
      AddLineBP(dpP0, dpP1)
      dpP0.X = 0 : dpP0.Y = dTemp
      dpP1.X = -dXlength : dpP1.Y = udtMeas.Cf
      AddLineBP(dpP0, dpP1)

      dpP0.X = dXlength : dpP0.Y = udtMeas.Cf
      dpP1.X = 0 : dpP1.Y = udtMeas.Cf + udtSetting.FNeckDepth
      AddLineBP(dpP0, dpP1)
      dpP0.X = 0 : dpP0.Y = udtMeas.Cf + udtSetting.FNeckDepth
      dpP1.X = -dXlength : dpP1.Y = udtMeas.Cf
      AddLineBP(dpP0, dpP1)
      dpP0.X = -1 : dpP0.Y = udtMeas.Cf - 1
      gsPieceName = udtStyleText.CollarStyle & " Collar"
      DrawText(dpP0, 116)
      dpP0.X = 0 : dpP0.Y = udtMeas.Cf - 0.25
      ' gsPieceName is reused for the fold label, so the piece name has to be drawn before this
      ' overwrite.
      gsPieceName = "Foldline"
      DrawTextToAngle(dpP0, 0)
      If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)

   End Sub
End Module
