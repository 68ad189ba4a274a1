' Drafts four flared skirt pieces (an elastic-waist back, a gathered front-and-back, a pleated
' front and back, and a slinky front) as outlines on the current layer. Each routine follows the
' same path: it picks a layer, loads the skirt block points and dart points from the shared skirt
' helpers, and rotates the side seam points about a dart point or the side waist to add flare. It
' then draws the outline, records waist and hemline lengths in the gd globals, adds seam
' allowances when SeamAll is positive, and labels the piece (108 for front, 112 for back). The
' points are module-level state that each routine overwrites, so a routine depends only on the
' helpers it calls itself, in order.
Partial Module modSkirtsFlared
   ''' <summary>
   ''' Scratch point shared by every routine here and reused for control points, grainline ends and
   ''' label positions, so its value never carries over between steps.
   ''' </summary>
   Private dpP0 As Point2d

   Friend Sub FlaredElasticSkirtBack()
      'Draw a flared skirt back with an elastic waist
      GetLayer(iLayerNum, colLayerColor, 2)
      GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
      CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
      SkirtBackSeams(CbWaistPt, CbHem)
      ' Moves the side waist straight above the hip, so the rotation below starts from a vertical
      ' side seam.
      BSideWaist.X = BSideHip.X
      dpP1.X = 0 : dpP1.Y = 0
      ' Converts the HemFlare setting into an angle; the same angle swings the side waist about
      ' DartPt1 and the hem about the new side waist.
      dAngle = INCHtoRAD(CbWaistPt, dpP1, udtSetting.HemFlare)
      LegLength = LINELENGTH(DartPt1, BSideWaist)
      LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
      LegLength = LINELENGTH(BSideHip, BSideWaist)
      LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

      ' Trims the side seam to finished length less the side drop; with FinLength 24 and SsDrop
      ' 0.5 the hem sits 23.5 down the seam from the side waist.
      Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
      AddLineBP(CbWaistPt, BSideWaist)
      ' Measured only after the side waist has been rotated, so it reflects the flared waist.
      gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
      Select Case udtStyle.LClosure
         ' Closure code 21 marks the side seam instead of drawing it and matches the button
         ' closure added further down.
         Case 21 : DrawMarkings(BSideWaist, BSideHem)
         Case Else : AddLineBP(BSideWaist, BSideHem)
      End Select

      ' Re-places the hip point HipDepth down the rotated side seam, replacing the block's hip
      ' point before it is marked.
      Locate(BSideWaist, BSideHem, udtSetting.HipDepth, BSideHip)
      FilledRectangleMarking(BSideHip)

      ' Control point a quarter unit inside centre back at hem level gives the hem curve a square
      ' start at centre back.
      dpP1.X = CbWaistPt.X + 0.25 : dpP1.Y = CbHem.Y
      DrawHemlineCurve(CbHem, dpP1, BSideHem)
      ' Hemline length is the arc plus the stored extension, for use by other pieces.
      gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

      dpP0.X = CbWaistPt.X + 3 : dpP0.Y = CbWaistPt.Y - 2
      dpP1.X = CbWaistPt.X + 3 : dpP1.Y = 2
      DrawGrainline(dpP0, dpP1)
      dpP0.X = CbWaistPt.X + 3 : dpP0.Y = BSideHip.Y + 3
      dpP1.X = CbWaistPt.X + 3 : dpP1.Y = BSideHip.Y - 5
      ' Bias grainline sits between hip level +3 and −5 at 45 degrees.
      DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

      If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
      ' Seated figures get an extra hip dart on the back side.
      If udtMeas.SeatedFigure Then Call DrawBackHipDart(BSideWaist, BSideHip)

      If udtSetting.SeamAll > 0 Then
         DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
         ' Seam allowances go only when SeamAll is positive, after the outline is complete.
         AddSeams(112, colLBack, True)
      End If

      'Piece name and information
      dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
      gsPieceName = "Skirt Back"
      DrawText(dpP0, 112)
      ' The label point is replaced with the back offset before the piece is separated from the
      ' front.
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(112, dpP0)
   End Sub

   Friend Sub FlaredGatheredSkirt()
      Try
         GetLayer(iLayerNum, colLayerColor, 1)
         GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
         CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
         CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
         SkirtFrontSeams(CfWaistPt, CfHem)
         gdFWaistLength = FWaist
         gdBWaistLength = BWaist

         ' Gather allowance is half of waist plus ease; with a 28 waist and 1 ease it is 29 × 2 /
         ' 4 = 14.5, pushed out at the side seam.
         gathers = (udtMeas.WaistCir + udtSetting.WaistEase) * 2 / 4
         dpP0.X = 0 : dpP0.Y = CfWaistPt.Y : dpP1.X = 0 : dpP1.Y = 0
         dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
         ' This dart angle is the one that rotates the side waist and hem, so the dart is closed
         ' into flare at the side.
         dAngle = CalcAngle(DartPt1, RDart1, LDart1)

         LegLength = LINELENGTH(FSideWaist, DartPt1)
         LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

         ' Starts the hem at the hip X on the hem line, Y = 0, before rotating it with the waist.
         FSideHem.X = FSideHip.X : FSideHem.Y = 0
         LegLength = LINELENGTH(DartPt1, FSideHem)
         LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)

         ' The full FinLength is used here, with no side drop subtracted.
         Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
         ' Both side seam ends move left by the gather amount, keeping the seam parallel while
         ' widening waist and hem.
         FSideWaist.X = FSideWaist.X - gathers
         FSideHem.X = FSideHem.X - gathers
         AddLineBP(FSideWaist, FSideHem)

         'Side waist to waist arc.
         dpP1.X = -0.25 : dpP1.Y = CfWaistPt.Y
         dpP2.X = FSideWaist.X - gathers : dpP2.Y = FSideWaist.Y
         ' Waist arc runs from centre front to the widened side waist through a point a quarter
         ' unit left of centre front.
         AddArcBP(CfWaistPt, dpP1, FSideWaist)

         'Hemline curve
         dpP1.X = -0.25 : dpP1.Y = CfHem.Y
         ' Only the listed wrap shapes draw a hem; any other value leaves the hem undrawn though
         ' its length is still computed below.
         Select Case udtStyleText.SkirtWrapShape
            Case "Straight" : DrawHemlineCurve(FSideHem, dpP1, CfHem)
            Case "Diagonal", "Rounded", "Curved", "Scalloped" : AddArcBP(FSideHem, dpP1, CfHem)
         End Select
         ' Length is taken from the same three points whichever hem shape was drawn.
         gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

         If udtSetting.SeamAll > 0 Then
            Select Case udtStyleText.SkirtWrapShape
               Case "Straight" : DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, 0)
               Case Else
            End Select

            ' Seams are added for every shape; only Straight gets the sheath hemline drawn first.
            AddSeams(108, colLFront, True)
         End If

         dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
         gsPieceName = "Skirt Front and Back"
         DrawStyleText(dpP0, 108)
         gsPieceName = "Cut Two on Fold"
         ' Each extra label line steps down 0.375 below the previous one.
         dpP0.Y = dpP0.Y - 0.375
         DrawTextToAngle(dpP0, 0)
         gsPieceName = "Or Four with Seams"
         dpP0.Y = dpP0.Y - 0.375
         DrawTextToAngle(dpP0, 0)
      Catch ex As Exception
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         GeneralError(sProcName, ex)
      End Try
   End Sub

   Friend Sub FlaredPleatedSkirtFront()
      'Draw a flared double dart skirt front with pleats at center front
      Dim dOffset, dSeam As Double
      ' Used as the flare amount for the side seam angle below.
      dSeam = 5

      Try
         GetLayer(iLayerNum, colLayerColor, 1)
         GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
         CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
         CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
         SkirtFrontSeams(CfWaistPt, CfHem)

         ' Mid-hip control point sits a quarter unit above the side hip to round the hip curve.
         FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25
         DartPt2.Y = FSideWaist.Y - udtSetting.HipDepth
         HipCurveLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)

         'Waist placement
         dAngle = CalcAngle(DartPt2, RDart2, LDart2)
         LegLength = LINELENGTH(FSideWaist, DartPt2)
         LinePt(DartPt2, FSideWaist, LegLength, -dAngle, FSideWaist)
         'Locates waist point so side/front waist equals FWaist-FCwd
         dpP1.X = LDart1.X - 0.25 : dpP1.Y = LDart1.Y
         LocatePtArc(LDart1, dpP1, FSideWaist, FWaist - FCwd, FSideWaist)
         'Side hemline placement
         dpP0.X = 0 : dpP0.Y = CfWaistPt.Y : dpP1.X = 0 : dpP1.Y = 0
         ' The 5-unit flare from dSeam becomes the side hem angle applied about the side waist.
         dAngle = INCHtoRAD(dpP0, dpP1, dSeam)
         LegLength = LINELENGTH(FSideHip, FSideWaist)
         LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
         ' Side seam length is finished length less side drop, measured from the side waist.
         Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)

         'Moves the garment section to the left
         dOffset = 6
         ' Shifting the side section 6 left opens the pleat; LDart1 and DartPt1 are not shifted,
         ' so later points subtract dOffset themselves.
         FSideWaist.X = FSideWaist.X - dOffset
         FMidHip.X = FMidHip.X - dOffset
         FSideHip.X = FSideHip.X - dOffset
         FSideHem.X = FSideHem.X - dOffset

         'Center Front to Right Dart 1 - RDart1 to CF DartPt1
         AddLineBP(CfWaistPt, RDart1)
         AddLineBP(RDart1, DartPt1)
         dpP1.X = DartPt1.X : dpP1.Y = 0
         ' Marks the centre-front side of the pleat from the dart point down to the hem line.
         DrawMarkings(DartPt1, dpP1)

         'Right Dart 1 to Left Dart 1 - RDart1 to LDart1
         dpP0.X = DartPt1.X - dOffset : dpP0.Y = DartPt1.Y
         dpP1.X = LDart1.X - dOffset : dpP1.Y = LDart1.Y
         ' Upper edge from the shifted dart point to the shifted left dart leg closes the pleat's
         ' side section.
         AddLineBP(dpP0, dpP1)

         'Draw Darts
         'Left Dart 1 to CF DartPt1
         dpP0.X = DartPt1.X - dOffset : dpP0.Y = DartPt1.Y
         dpP1.X = DartPt1.X - dOffset : dpP1.Y = 0
         DrawMarkings(dpP0, dpP1)
         dpP0.X = DartPt1.X - 3 : dpP0.Y = DartPt1.Y
         dpP1.X = DartPt1.X - 3 : dpP1.Y = 0
         ' Pleat centre line lies 3 left of the dart point, halfway across the 6-unit opening.
         DrawPleatCenter(dpP0, dpP1)

         dpP0.X = DartPt1.X - dOffset : dpP0.Y = DartPt1.Y
         AddLineBP(dpP0, DartPt1)
         dpP0.X = DartPt1.X - dOffset : dpP0.Y = 0
         dpP1.X = DartPt1.X : dpP1.Y = 0
         ' Hem line across the pleat opening at Y = 0 joins the two pleat edges.
         DrawHemline(dpP0, dpP1)

         'Left Front Waist to Left Dart 1 - LDart1 to FSideWaist
         dpP0.X = LDart1.X - dOffset : dpP0.Y = LDart1.Y
         AddLineBP(dpP0, FSideWaist)
         ' Waist length is the centre-front part plus the shifted side part; e.g. FCwd 3 and a 4.5
         ' segment give 7.5.
         gdFWaistLength = FCwd + LINELENGTH(dpP0, FSideWaist)
         'Left Front Waist to Hemline- FSideWaist to FSideHem
         AddLineBP(FSideWaist, FSideHem)

         'Locate FSideHem to center hem curve
         dpP1.X = DartPt1.X - 0.25 - dOffset : dpP1.Y = 0
         CenterHem.X = DartPt1.X - dOffset : CenterHem.Y = 0
         ' Hem curve ends at the shifted centre hem, with a control point a quarter unit further
         ' left.
         DrawHemlineCurve(FSideHem, dpP1, CenterHem)

         'Locate CenterHem to CfHem
         dpP0.X = DartPt1.X : dpP0.Y = 0
         DrawHemline(dpP0, CfHem)
         LegLength = LINELENGTH(dpP0, CfHem)
         'Hemline length = Arc + Ext + CfHem to CenterHem
         gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem) + gdFHemlineExt + LegLength

         If udtSetting.SeamAll > 0 Then
            dpP0.X = DartPt1.X - dOffset : dpP0.Y = -udtSetting.HemWidth
            dpP1.X = 0 : dpP1.Y = -udtSetting.HemWidth
            ' Hem seam line runs HemWidth below the hem from the pleat's side edge to centre
            ' front.
            DrawHemlineSeam(dpP0, dpP1)
            Locate(FSideHem, FSideHip, udtSetting.SeamAll, P0)
            ' P0 and P1 are SeamAll along the side seam from each end, then turned by gdRAngle off
            ' the seam to lie on the seam allowance.
            LinePt(FSideHem, P0, udtSetting.SeamAll, gdRAngle, P0)
            Locate(FSideHip, FSideHem, udtSetting.SeamAll, P1)
            LinePt(FSideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
            ' The negative distance extends Int1 beyond P0, away from P1, by HemWidth to reach the
            ' hem fold.
            Locate(P0, P1, -udtSetting.HemWidth, Int1)
            DrawHemlineSeam(P0, Int1)

            dpP0.X = CenterHem.X : dpP0.Y = CenterHem.Y - udtSetting.HemWidth
            dpP1.X = dpP0.X - 0.25 : dpP1.Y = dpP0.Y
            ' Arc closes the hem allowance from the side seam to below the shifted centre hem.
            AddArcBP(Int1, dpP1, dpP0)
            AddSeams(108, colLFront, True)
         End If

         'Piece name and information
         dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 6
         gsPieceName = "Skirt Front"
         DrawStyleText(dpP0, 108)
      Catch ex As Exception
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         GeneralError(sProcName, ex)
      End Try
   End Sub

   Friend Sub FlaredPleatedSkirtBack()
      'Draws the back piece for a double dart pleated skirt.
      Dim dOffset, dSeam As Double

      dSeam = 5

      GetLayer(iLayerNum, colLayerColor, 2)
      GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
      CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
      CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
      SkirtBackSeams(CbWaistPt, CbHem)

      BMidHip.X = BSideHip.X : BMidHip.Y = BSideHip.Y + 0.25
      ' This dart point depth is used only to rotate the side waist; it is reset to the back dart
      ' length before the dart is drawn.
      DartPt1.Y = BSideWaist.Y - udtSetting.HipDepth

      'Waist placement
      dAngle = CalcAngle(DartPt1, RDart1, LDart1)
      LegLength = LINELENGTH(BSideWaist, DartPt1)
      LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
      'Side hemline placement
      dpP0.X = 0 : dpP0.Y = CbWaistPt.Y : dpP1.X = 0 : dpP1.Y = 0
      dAngle = INCHtoRAD(dpP0, dpP1, dSeam)
      LegLength = LINELENGTH(BSideHip, BSideWaist)
      LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

      'Draw the shape on the back
      dOffset = 6
      ' Back pleat opens to the right by 6, mirroring the front, with signs reversed throughout.
      BSideWaist.X = BSideWaist.X + dOffset
      BMidHip.X = BMidHip.X + dOffset
      BSideHip.X = BSideHip.X + dOffset
      BSideHem.X = BSideHem.X + dOffset

      'Center Back to Left Dart 1 - CbWaistPt to LDart1
      DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength : AddLineBP(CbWaistPt, LDart1)
      AddLineBP(LDart1, DartPt1)
      dpP1.X = DartPt1.X : dpP1.Y = 0
      DrawMarkings(DartPt1, dpP1)

      'Left Dart 1 to Right Dart 1 - LDart1 to RDart1
      dpP0.X = DartPt1.X + dOffset : dpP0.Y = DartPt1.Y
      dpP1.X = RDart1.X + dOffset : dpP1.Y = RDart1.Y
      AddLineBP(dpP0, dpP1)

      'Draw Darts
      'Right dart 1 to CB DartPt1
      dpP0.X = DartPt1.X + dOffset : dpP0.Y = DartPt1.Y
      dpP1.X = DartPt1.X + dOffset : dpP1.Y = 0
      DrawMarkings(dpP0, dpP1)
      dpP0.X = DartPt1.X + 3 : dpP0.Y = DartPt1.Y
      dpP1.X = DartPt1.X + 3 : dpP1.Y = 0
      ' Pleat centre 3 right of the dart point, halfway across the opening.
      DrawPleatCenter(dpP0, dpP1)
      dpP0.X = DartPt1.X + dOffset : dpP0.Y = DartPt1.Y
      AddLineBP(dpP0, DartPt1)
      dpP0.X = DartPt1.X + dOffset : dpP0.Y = 0
      dpP1.X = DartPt1.X : dpP1.Y = 0
      DrawHemline(dpP0, dpP1)

      'Locate pleat center to back side waist
      dpP0.X = RDart1.X + dOffset : dpP0.Y = RDart1.Y
      ' Side waist is placed so the pleat-to-side segment is BWaist − BCwd; with BWaist 7 and BCwd
      ' 2.5 it is 4.5.
      Locate(dpP0, BSideWaist, BWaist - BCwd, BSideWaist)
      AddLineBP(dpP0, BSideWaist)
      gdBWaistLength = BCwd + LINELENGTH(dpP0, BSideWaist)
      'Right Back Waist to Hemline - BSideWaist to BSideHem
      Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
      AddLineBP(BSideWaist, BSideHem)

      dpP0.X = CbWaistPt.X + 2 : dpP0.Y = CbWaistPt.Y - 2
      dpP1.X = CbWaistPt.X + 2 : dpP1.Y = 2
      DrawGrainline(dpP0, dpP1)

      'Locate CenterBackHem to CbHem
      dpP0.X = DartPt1.X : dpP0.Y = 0
      DrawHemline(dpP0, CbHem)
      LegLength = LINELENGTH(dpP0, CbHem)
      'Locate BSideHem to center hem curve
      dpP0.X = DartPt1.X + dOffset : dpP0.Y = 0
      dpP1.X = dpP0.X + 0.25 : dpP1.Y = 0
      DrawHemlineCurve(dpP0, dpP1, BSideHem)
      'Hemline Length = arc +dOffset + ext + CbHem to CenterHem
      gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + dOffset + LegLength + gdBHemlineExt

      If udtStyle.LWaist = 11 Then
         'Locates the details to draw a skirt back with a side closure and a wide facing
         dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
         ' Finds LeftBot a waistband width down the hip curve for the wide facing.
         LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
         'Sends all of the data to the main code
         Call DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
      End If

      If udtSetting.SeamAll > 0 Then
         dpP0.X = DartPt1.X + dOffset : dpP0.Y = -udtSetting.HemWidth
         dpP1.X = CbHem.X : dpP1.Y = -udtSetting.HemWidth
         DrawHemlineSeam(dpP0, dpP1)
         Locate(BSideHem, BSideHip, udtSetting.SeamAll, P0)
         ' Rotation signs are the reverse of the front's because the side seam lies on the other
         ' side.
         LinePt(BSideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
         Locate(BSideHip, BSideHem, udtSetting.SeamAll, P1)
         LinePt(BSideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
         Locate(P0, P1, -udtSetting.HemWidth, Int1)
         DrawHemlineSeam(P0, Int1)
         dpP0.X = DartPt1.X + dOffset : dpP0.Y = CbHem.Y - udtSetting.HemWidth
         dpP1.X = dpP0.X + 0.25 : dpP1.Y = dpP0.Y
         AddArcBP(Int1, dpP1, dpP0)
         AddSeams(112, colLBack, True)
      End If

      'Piece name and information
      dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
      gsPieceName = "Skirt Back"
      DrawText(dpP0, 112)
      GetSeparatePiecesBackOffset(dpP0)
      SeparatePieces(112, dpP0)
   End Sub

   Friend Sub SlinkySkirtFront()
      'Code to create a slinky skirt front
      Try
         GetLayer(iLayerNum, colLayerColor, 1)
         GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
         CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
         CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

         FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25
         ' Dart point is HipDepth below centre front waist and is the pivot for all the rotations
         ' below.
         DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth
         HipCurveLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)

         'Waist placement
         dAngle = CalcAngle(DartPt1, RDart1, LDart1)
         LegLength = LINELENGTH(FSideWaist, DartPt1)
         LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
         dpP1.X = 0 : dpP1.Y = 0
         'Reset of dAngle for front waist
         dAngle = INCHtoRAD(CfWaistPt, dpP1, 2)
         LegLength = LINELENGTH(FSideHip, DartPt1)
         LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)
         LegLength = LINELENGTH(FMidHip, DartPt1)
         LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)
         'Relocates side hip & mid hip points to the inner waist dart point
         LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.HipDepth + (10 - udtSetting.HipDepth), FSideHip)
         ' Mid-hip is placed a quarter unit short of HipDepth along the same curve.
         LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.HipDepth - 0.25, FMidHip)
         'Adds hip curve if belly is not high enough
         If FMidHip.Y > FSideWaist.Y Then LocatePtArc(FSideWaist, FMidHip, FSideHip, -(udtSetting.HipDepth - 0.25), FMidHip)
         FMidHip.X = FMidHip.X + 0.3

         'Side hemline placement
         dAngle = dAngle * 1.5
         dpP0.X = FSideHip.X : dpP0.Y = 0
         LegLength = LINELENGTH(DartPt1, dpP0)
         LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)
         LegLength = LINELENGTH(DartPt1, FSideHem)
         ' The rotated hem point is passed through LinePt again with the same angle.
         LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)

         ' Side seam below the hip is finished length less drop less 10; with FinLength 24 and
         ' SsDrop 0.5 it is 13.5.
         Locate(FSideHip, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - (udtSetting.HipDepth + (10 - udtSetting.HipDepth)), FSideHem)
         dpP1.X = 0 : dpP1.Y = FSideHip.Y
         ' Centre front stays straight only down to hip level.
         AddLineBP(CfWaistPt, dpP1)
         dpP0.X = 0 : dpP0.Y = FSideHip.Y
         dpP1.X = 0 : dpP1.Y = 0
         LegLength = LINELENGTH(dpP0, dpP1)
         ' Below the hip, centre front is swung by the positive angle to P0, so the centre also
         ' flares.
         LinePt(dpP0, dpP1, LegLength, dAngle, P0)
         AddLineBP(dpP0, P0)

         'Add waist arc
         dpP0.X = -0.25 : dpP0.Y = CfWaistPt.Y
         ' Side waist is moved along the waist arc until the arc equals FWaist, so the drawn and
         ' recorded waist match.
         LocatePtArc(CfWaistPt, dpP0, FSideWaist, FWaist, FSideWaist)
         AddArcBP(CfWaistPt, dpP0, FSideWaist)
         gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
         AddArcBP(FSideWaist, FMidHip, FSideHip)
         AddLineBP(FSideHip, FSideHem)
         FilledRectangleMarking(FSideHip)

         dpP1.X = 0 : dpP1.Y = 0
         ' Hem arc joins the side hem to the flared centre hem through the origin.
         AddArcBP(FSideHem, dpP1, P0)

         ' Bias grainline sits halfway to the side hip, from 8 below the waist to 6 above the hem.
         dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - 8
         dpP1.X = dpP0.X : dpP1.Y = 6
         DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

         If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

         dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
         gsPieceName = "Skirt Front"
         DrawStyleText(dpP0, 108)
      Catch ex As Exception
         Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
         GeneralError(sProcName, ex)
      End Try
   End Sub

End Module
