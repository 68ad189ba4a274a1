' Draws trouser pattern pieces on CAD layers for a wrap pant, a straight darted yoke pant and a
' tap pant. Each routine sets the front or back layer and colour, builds its reference points
' (mostly through GetPantDimensions and the length and knee-line helpers), then draws the waist or
' yoke, side seam, crotch curve, inseam, hemline, grainline, knee line, seam allowance and label.
' Measured lengths go into module-level globals such as gdFWaistLength and gdFCrotchLength. The
' scratch points dpP0, dpP1, P0 and P2, and the points Ss and Inseam, are shared module state that
' each step overwrites, so the order of assignments matters.
Imports cyneRia.modCalc

Partial Module modSlackStyles

  ''' <summary>
  ''' Draws both the front and back pieces in one pass, switching to the back layer partway through,
  ''' and finally shifts the back layer away from the front with SeparatePieces.
  ''' </summary>
  Friend Sub WrapPantsFront()
    Dim FrontWaist As Double, BackWaist As Double
    Try
      gActiveCAD.SetLayer(-1, cFrontLayer)
      gActiveCAD.SetColor(-1, colLFront)

      ' Fills the shared module-level points by reference; every later step of this routine builds
      ' on them.
      Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip,
                             FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FrontWaist, BackWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
      Call SlackFrontPantLength(Ss, Inseam)
      Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
      ' SsAtHem and InseamAtCuff save the front hem level before SlackBackPantLength overwrites Ss
      ' and Inseam; InseamAtCuff takes Ss.Y so both hem ends lie on the same height.
      Dim SsAtHem As Point2d
      SsAtHem.X = Ss.X
      SsAtHem.Y = Ss.Y
      Dim InseamAtCuff As Point2d
      InseamAtCuff.X = Inseam.X
      InseamAtCuff.Y = Ss.Y
      Call GetWaist(FrontWaist, BackWaist)
      Dim FHip As Double, BHip As Double
      Call GetHip(FHip, BHip)
      ' Pushes the side hip outward (more negative X) by half the front hip amount from GetHip,
      ' e.g. X = -9 with FHip = 2 gives -(9 + 1) = -10; the waist takes the same X so the side
      ' seam is vertical.
      FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
      FSideWaist.X = FSideHip.X

      Call AddLineBP(CfWaistPt, FSideWaist)
      ' This waist length is increased by half the back crotch arc at the end of the routine.
      gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
      dpP0.X = FMidHip.X
      dpP0.Y = FSideHip.Y
      Call AddLineBP(FSideWaist, FSideHip)

      Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
      ' LegLength holds the front crotch arc length only until the back arc replaces it further
      ' down.
      LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

      ' With an on-fly closure the centre front is drawn as markings instead of a plain line.
      Select Case udtStyle.LClosure
        Case cOnFly
          Call DrawMarkings(CfWaistPt, FMidHip)
        Case Else
          Call AddLineBP(CfWaistPt, FMidHip)
      End Select

      ' Front crotch length is the straight centre-front segment plus the curved crotch arc.
      gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
      Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

      ' A hemline is drawn only for non-rolled hems and for leg styles 1, 2 and 5; other styles
      ' get none here.
      If udtStyle.PantsHemline <> cRolled Then
        Select Case udtStyle.PantLegStyle
          Case 1, 2, 5
            Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
        End Select
      End If

      ' The knee line appears only when the finished length reaches below the knee, e.g. KneeDepth
      ' 22 and gdCrotchDepth 10 require PantsFinLength above 12.
      If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
        Call DrawKneeline(InseamAtKnee, SsAtKnee)
        gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
      End If

      'Add Grainline
      dpP0.X = FSideHip.X + FGrain
      dpP0.Y = FSideHip.Y
      dpP1.X = FSideHip.X + FGrain
      dpP1.Y = Ss.Y + 2
      Call DrawGrainline(dpP0, dpP1)

      'Add details to the template
      'Add Notches
      If udtSetting.SeamAll > 0 Then Call AddSeams(cFrontLayer, colLFront, True)
      'Add Dot
      dpP0.X = FSideHip.X + 5
      dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
      gsPieceName = "Front"
      Call DrawStyleText(dpP0, cFrontLayer)
      ' From here all geometry goes to the back layer.
      gActiveCAD.SetLayer(-1, cBackLayer)
      gActiveCAD.SetColor(-1, colLBack)

      ' These calls overwrite Ss, Inseam, SsAtKnee and InseamAtKnee with back values.
      Call SlackBackPantLength(Ss, Inseam)
      Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

      ' Unlike the front, half of BHip is subtracted from the magnitude, moving the side toward
      ' zero, e.g. -10 with BHip = 2 gives -9; if the magnitude is below BHip / 2 the result lands
      ' on the positive side.
      BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
      BSideWaist.X = BSideHip.X

      ' Forces the back hem to the saved front hem level so both pieces end at the same Y.
      Ss.Y = SsAtHem.Y
      Inseam.Y = InseamAtCuff.Y

      Call AddLineBP(CbWaistPt, BSideWaist)
      gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
      dpP0.X = BMidHip.X
      dpP0.Y = BSideHip.Y
      Call AddLineBP(BSideWaist, BSideHip)

      Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
      LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

      Call AddLineBP(BMidHip, CbWaistPt)
      gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
      Call DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
      If udtStyle.PantsHemline <> cRolled Then

        Select Case udtStyle.PantLegStyle
          Case 1, 2, 5
            Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End Select
      End If

      'Add Grainline
      dpP0.X = BSideHip.X - BGrain
      dpP0.Y = BSideHip.Y
      dpP1.X = BSideHip.X - BGrain
      dpP1.Y = Ss.Y + 2
      Call DrawGrainline(dpP0, dpP1)

      If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
        Call DrawKneeline(SsAtKnee, InseamAtKnee)
        gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
      End If

      'Add details to the template
      'Add Notches
      If udtSetting.SeamAll > 0 Then Call AddSeams(cBackLayer, colLBack, True)
      'Add Dot
      dpP0.X = BSideHip.X - 5
      dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
      gsPieceName = "Back"
      Call DrawText(dpP0, cBackLayer)

      ' LegLength now holds the back crotch arc, so each waist length gains half of it.
      gdFWaistLength = gdFWaistLength + LegLength / 2
      gdBWaistLength = gdBWaistLength + LegLength / 2

      ' The back layer is moved left by twice FHip, and that offset is kept in gdSloperXOffset.
      dpP0.X = -(FHip * 2)
      dpP0.Y = 0
      Call SeparatePieces(cBackLayer, dpP0)
      gdSloperXOffset = dpP0.X

    Catch ex As Exception : GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Front of a yoke pant: the top edge is lowered from the waist by FYokeDepth, and the crotch
  ''' line starts from that lowered centre-front point.
  ''' </summary>
  Friend Sub StraightDartedYokePantFront()
    Try
      gActiveCAD.SetLayer(-1, cFrontLayer)
      gActiveCAD.SetColor(-1, colLFront)

      Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
      Call SlackFrontPantLength(Ss, Inseam)
      Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

      'create the beltline yoke
      dYokeWidth = udtSetting.FYokeDepth
      P0.X = CfWaistPt.X
      P0.Y = CfWaistPt.Y - dYokeWidth
      dpP1.X = FSideHip.X
      dpP1.Y = FSideHip.Y + 0.25
      ' Overwrites FSideWaist with the point LocatePtArc returns for distance dYokeWidth on the
      ' curve through the side waist, a point 0.25 above the hip and the side hip, so the side
      ' seam starts at yoke level.
      Call LocatePtArc(FSideWaist, dpP1, FSideHip, dYokeWidth, FSideWaist)
      dpP0.X = CfWaistPt.X
      dpP0.Y = CfWaistPt.Y - dYokeWidth

      Call AddLineBP(dpP0, FSideWaist)
      gdFYokeLength = LINELENGTH(dpP0, FSideWaist)
      dpP1.X = FSideHip.X
      dpP1.Y = FSideHip.Y + 0.25
      ' The side seam is an arc through a point 0.25 above the side hip.
      Call AddArcBP(FSideWaist, dpP1, FSideHip)

      'Add the placement markings for pocket alignment
      dpP0.X = FMidHip.X
      dpP0.Y = FSideHip.Y
      Call FilledRectangleMarking(FSideHip)
      dpP1.X = FSideHip.X
      dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
      Call AddLineBP(FSideHip, dpP1)

      If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
        Call DrawKneeline(InseamAtKnee, SsAtKnee)
        gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
      End If

      'Add Grainline
      dpP0.X = FSideHip.X + FGrain
      dpP0.Y = FSideHip.Y
      dpP1.X = FSideHip.X + FGrain
      dpP1.Y = Ss.Y + 2
      Call DrawGrainline(dpP0, dpP1)

      Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
      LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
      Call AddLineBP(P0, FMidHip)

      gdFCrotchLength = LINELENGTH(P0, FMidHip) + LegLength
      Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

      ' Rolled hems use cuff helpers instead of a hemline; American legs start from a point below
      ' the hip, while straight and Shanghai legs start from knee level.
      If udtStyle.PantsHemline = cRolled Then 'is rolled
        Select Case udtStyle.PantLegStyle
          Case cAmerican
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

            dpP1.X = FCrotchExt - 0.75
            dpP1.Y = FCrotchPt.Y - FCrotchExt
            Call RolledCuff(dpP0, Ss, dpP1, Inseam)
          Case cStraight, cShanghai
            ' Knee-level side point: grain position plus half the hem width plus KneeCir, at waist
            ' height minus KneeDepth plus SsDrop.
            dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            Call StraightLegRolledCuff(dpP0, Ss, Inseam)

        End Select

      Else 'not rolled pant
        Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
      End If

      'Seated Figure
      If udtMeas.SeatedFigure Then
        Call DrawPantsCrotchTuck(FMidHip, FSideHip)
      End If

      ' The on-fly extension is added after the outline is complete.
      If udtStyle.LClosure = cOnFly Then
        Call CutOnFlyFront(CfWaistPt, FMidHip)
      End If

      'Add details to the template
      'Add Notches
      If udtSetting.SeamAll > 0 Then Call AddSeams(cFrontLayer, colLFront, True)

      'Add Dot
      dpP0.X = FSideHip.X / 2
      dpP0.Y = P0.Y - 4
      gsPieceName = "Front"
      Call DrawStyleText(dpP0, cFrontLayer)


    Catch ex As Exception : GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Back of the yoke pant, mirroring the front with grain and knee offsets subtracted; it ends by
  ''' separating the back layer and drawing the waistline facing.
  ''' </summary>
  Friend Sub StraightDartedYokePantBack()
    gActiveCAD.SetLayer(-1, cBackLayer)
    gActiveCAD.SetColor(-1, colLBack)

    Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
    Call SlackBackPantLength(Ss, Inseam)
    Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
    dYokeWidth = udtSetting.FYokeDepth
    P0.X = CbWaistPt.X
    P0.Y = CbWaistPt.Y - dYokeWidth
    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y + 0.25
    Call LocatePtArc(BSideWaist, dpP1, BSideHip, dYokeWidth, BSideWaist)

    Call AddLineBP(P0, BSideWaist)

    gdBYokeLength = LINELENGTH(P0, BSideWaist)
    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y + 0.25
    Call AddArcBP(BSideWaist, dpP1, BSideHip)

    'Add the placement marking for front pockets
    dpP0.X = BMidHip.X
    dpP0.Y = BSideHip.Y
    Call FilledRectangleMarking(BSideHip)
    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
    Call AddLineBP(BSideHip, dpP1)

    'Add Grainline
    dpP0.X = BSideHip.X - BGrain
    dpP0.Y = BSideHip.Y
    dpP1.X = BSideHip.X - BGrain
    dpP1.Y = Ss.Y + 2
    Call DrawGrainline(dpP0, dpP1)

    If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
      ' The back uses DrawBackKneeline rather than DrawKneeline.
      Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
      gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
    End If
    Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
    LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
    Call AddLineBP(BMidHip, P0)

    gdBCrotchLength = LINELENGTH(P0, BMidHip) + LegLength
    Call DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
    If udtStyle.PantsHemline = cRolled Then ' it is rolled
      Select Case udtStyle.PantLegStyle
        ' American rolled cuff: side point one unit below hip depth from the waist, and the back
        ' crotch point used directly.
        Case cAmerican
          dpP0.X = BSideHip.X
          dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
          dpP1.X = BCrotchPt.X
          dpP1.Y = BCrotchPt.Y
          Call RolledCuff(dpP0, Ss, dpP1, Inseam)
        Case cStraight, cShanghai
          dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
          dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
          dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
          dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
          Call StraightLegRolledCuff(dpP0, Ss, Inseam)
      End Select
    Else
      Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
    End If

    'Add details to the template
    'Add Notches
    If udtSetting.SeamAll > 0 Then Call AddSeams(cBackLayer, colLBack, True)
    'Add Dot
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = P0.Y - 4
    gsPieceName = "Back"
    Call DrawText(dpP0, cBackLayer)

    ' Separation offset depends on the dart style: pleated pieces move by -(6 + PleatWidth),
    ' others by the side hip X that GetPantDimensions set in this routine.
    If udtStyle.LDarts = cPleated Then
      dpP0.X = -(6 + udtSetting.PleatWidth)
      dpP0.Y = 0
    Else
      dpP0.X = FSideHip.X
      dpP0.Y = 0
    End If
    Call SeparatePieces(cBackLayer, dpP0)
    ' The waistline facing is drawn only after the back piece has been separated.
    Call YokePantWaistlineFacing()

  End Sub
  ''' <summary>
  ''' Builds a simple front from the hip measurement alone, without GetPantDimensions: centre front
  ''' on X = 0, side seam at -FHip, hem at Y = 0, then finishes the waist by style and draws the
  ''' back.
  ''' </summary>
  Friend Sub TapPantsFront()
    Try
      Dim HipHeight As Double
      Dim FHip As Double

      ' Side height is the hip depth; a casing lowers the centre front by 0.125, and elastic
      ' styles get an extension, e.g. ElasticWidth 1 and SeamAll 0.5 give 2.625 for style 3 and
      ' 4.75 otherwise.
      Sideseam = udtSetting.HipDepth
      Select Case udtStyle.LWaist
        Case cCasing
          CFront = Sideseam - 0.125
        Case 3
          CFront = Sideseam
          HipHeight = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll + 0.125
        Case Else
          CFront = Sideseam
          HipHeight = udtSetting.ElasticWidth * 2 + 2 + udtSetting.SeamAll + 0.25
      End Select
      ' Quarter of hip circumference plus ease, e.g. (40 + 2) / 4 = 10.5.
      FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
      FCrotchExt = 3.5
      FSideWaist.X = -FHip
      FSideWaist.Y = Sideseam
      gdSloperYOffset = CFront
      'create Front Pant Pattern Piece at Origin
      gActiveCAD.SetLayer(-1, cFrontLayer)
      gActiveCAD.SetColor(-1, colLFront)
      'Set Crotch Depth on Centerfront
      dpP0.X = 0
      dpP0.Y = 0.5
      dpP1.X = 0
      dpP1.Y = CFront
      Call AddLineBP(dpP0, dpP1)
      LegLength = LINELENGTH(dpP0, dpP1)

      'Add sideseam
      dpP1.X = -FHip
      dpP1.Y = 0
      Call AddLineBP(FSideWaist, dpP1)

      'Add Crotch curve
      dpP0.X = 0
      dpP0.Y = 0
      dpP1.X = FCrotchExt
      ' The crotch point sits FCrotchExt (3.5) out and 0.75 below crotch depth from the top.
      dpP1.Y = CFront - (gdCrotchDepth + 0.75)
      Call Locate(dpP1, dpP0, 0.25, P2)

      ' P2 is dropped 0.15 and becomes the middle point of the crotch arc.
      P2.Y = P2.Y - 0.15
      dpP0.X = 0
      dpP0.Y = 0.5
      Call AddArcBP(dpP0, P2, dpP1)
      'Add Inseam 
      gdFCrotchLength = LENGTHOFARC(dpP0, P2, dpP1) + LegLength
      ' The inseam end P0 is taken 1.5 from the crotch point and then turned by gdRAngle through
      ' 1.5 with LinePt.
      Call Locate(dpP1, dpP0, 1.5, P0)
      Call LinePt(dpP1, P0, 1.5, gdRAngle, P0)
      dpP1.X = FCrotchExt
      dpP1.Y = CFront - (gdCrotchDepth + 0.75)
      Call AddLineBP(dpP1, P0)

      'Draw along Sideseam
      dpP0.X = -FHip
      dpP0.Y = 0
      ' LegLength now holds the hem-to-inseam distance; the arc midpoint is raised 0.25, e.g. a
      ' distance of 10 puts it 5 along, then lifted.
      LegLength = LINELENGTH(dpP0, P0)
      Call Locate(dpP0, P0, LegLength / 2, dpP1)
      dpP1.Y = dpP1.Y + 0.25
      Call AddArcBP(dpP0, dpP1, P0)
      'Add Grainline
      dpP0.X = -1
      dpP0.Y = 0
      dpP1.X = -1
      dpP1.Y = Sideseam - 2
      Call DrawGrainline(dpP0, dpP1)
      'Add waist seam enclosing
      Select Case udtStyle.LWaist
        Case cCasing
          'Add only the waistline
          dpP0.X = 0
          dpP0.Y = CFront
          Call AddLineBP(dpP0, FSideWaist)
          gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
        ' Style 2 uses the height computed in the Case Else branch above.
        Case 2
          'Add Cutline at WaistHt
          dpP0.X = 0
          dpP0.Y = CFront
          Call DrawMarkings(dpP0, FSideWaist)
          'Add Hemline, each sideseam seam, front centerline seam 
          'and the Elasticwidth
          dpP0.X = udtSetting.SeamAll
          dpP0.Y = CFront + HipHeight
          dpP1.X = FSideWaist.X - udtSetting.SeamAll
          dpP1.Y = CFront + HipHeight
          Call DrawHemlineSeam(dpP0, dpP1)
          dpP0.X = udtSetting.SeamAll
          dpP0.Y = CFront
          dpP1.X = udtSetting.SeamAll
          dpP1.Y = CFront + HipHeight
          Call DrawHemlineSeam(dpP0, dpP1)
          dpP0.X = FSideWaist.X - udtSetting.SeamAll
          dpP0.Y = CFront
          dpP1.X = FSideWaist.X - udtSetting.SeamAll
          dpP1.Y = CFront + HipHeight
          Call DrawHemlineSeam(dpP0, dpP1)
        Case 3
          'Add Cutline at WaistHt
          dpP0.X = 0
          dpP0.Y = CFront
          Call DrawMarkings(dpP0, FSideWaist)
          'Add Ribwidth, add seam to bottom of the ribwidth
          dpP0.X = udtSetting.SeamAll
          dpP0.Y = CFront + (udtSetting.ElasticWidth + 0.125)
          dpP1.X = FSideWaist.X - udtSetting.SeamAll
          dpP1.Y = CFront + (udtSetting.ElasticWidth + 0.125)
          Call DrawMarkings(dpP0, dpP1)
          'Add Ribwidth and enclose the elasticwidth
          dpP0.X = udtSetting.SeamAll
          dpP0.Y = CFront + (udtSetting.ElasticWidth + 0.125) + 1
          dpP1.X = FSideWaist.X - udtSetting.SeamAll
          dpP1.Y = CFront + (udtSetting.ElasticWidth + 0.125) + 1
          Call DrawMarkings(dpP0, dpP1)
          'Add Hemline and  add seams
          dpP0.X = udtSetting.SeamAll
          dpP0.Y = CFront + HipHeight
          dpP1.X = FSideWaist.X - udtSetting.SeamAll
          dpP1.Y = CFront + HipHeight
          Call DrawHemlineSeam(dpP0, dpP1)
          dpP0.X = udtSetting.SeamAll
          dpP0.Y = CFront
          dpP1.X = udtSetting.SeamAll
          dpP1.Y = CFront + HipHeight
          Call DrawHemlineSeam(dpP0, dpP1)
          dpP0.X = FSideWaist.X - udtSetting.SeamAll
          dpP0.Y = CFront
          dpP1.X = FSideWaist.X - udtSetting.SeamAll
          dpP1.Y = CFront + HipHeight
          Call DrawHemlineSeam(dpP0, dpP1)
      End Select
      'Add Dot, label and other text
      dpP0.X = -4
      dpP0.Y = CFront - 4
      gsPieceName = "Front"
      Call DrawStyleText(dpP0, cFrontLayer)
      'Add Seamallowance
      If udtSetting.SeamAll > 0 Then Call AddSeams(cFrontLayer, colLFront, True)
      ' The back piece is drawn right after the front, inside the same error handler.
      Call TapPantsBack()
    Catch ex As Exception : GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
    End Try
  End Sub

End Module
