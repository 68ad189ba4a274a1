' Draws the men's garment patterns onto the shared CAD canvas, with one entry routine each for
' shirts, jackets, jumpsuits and pants. Each routine points gActiveCAD at CAD1 and clears it, then
' picks piece-drawing routines from fields of the shared udtStyle and udtStyleText records, so
' those records must be filled before a call. Pieces are drawn in a fixed order: main body,
' optional sloper, then block creation for print, full-screen or save (in three of the four
' routines), and finally sleeve, collar and pocket. Some branches also write into
' udtSetting.TummyAdj or udtStyle.LStyle, changing state that later drawing reads.
Option Strict Off
Imports PLUSManaged
Module modPatternsMen

  Friend Sub DrawMShirt()
    '*** PURPOSE: draw entire shirt pattern, called from here and from Style form
    '*** Sleeves created at time of opening
    Dim bBodiceOK As Boolean = True
    ' Every later drawing call goes through gActiveCAD, so it is pointed at CAD1 before clearing;
    ' clearing first means each call redraws the whole pattern rather than adding to an earlier
    ' one.
    gActiveCAD = CAD1

    gActiveCAD.ClearDrawing()

    '*********************************************************
    '*** Front ***
    '*********************************************************
    Select Case udtStyle.StyleName
      Case "T1100-M"
        Call ClassicShirtFront()
        Call ClassicShirtBack()

      Case "T1102-M", "T1101-M", "T1104-M"
        ' bBodiceOK is always True, so this only tests whether a front yoke is chosen. YokeSeam
        ' values 3, 2 and 1 each map to one yoke front, and any other value draws no front.
        If udtStyle.FYoke = bBodiceOK Then
          Select Case udtStyle.YokeSeam
            Case 3
              Call ShirtChestYokeFront()
            Case 2
              Call ShirtShoulderYokeFront()
            Case 1
              Call ShirtArmscyeYokeFront()
          End Select

          '*********************************************************
          '*** Back ***
          '*********************************************************
          If udtStyle.BYoke = bBodiceOK Then
            Select Case udtStyle.YokeSeam
              Case 3
                Call ShirtChestYokeBack()
              Case 2
                Call ShirtShoulderYokeBack()
              Case 1
                Call ShirtArmscyeYokeBack()
            End Select
          Else
            ' BDarts 5 and 6 pick gored backs; any other value, including 0, gives the classic
            ' back, so a back is always drawn when no back yoke is set.
            Select Case udtStyle.BDarts
              Case 5
                Call ShoulderGoredBack()
              Case 6
                Call ArmscyeGoredBack()
              Case Else
                Call ClassicShirtBack()
            End Select
          End If
        Else
          ' Without a front yoke, FDarts 1 to 4 each choose a gored front and any other value
          ' gives the classic front. The back selection below repeats the yoked branch, so the
          ' back does not depend on the front's yoke.
          Select Case udtStyle.FDarts
            Case 1
              Call ShoulderGoredFront()
            Case 2
              Call ArmscyeGoredFront()
            Case 3
              Call NecklineGoredFront()
            Case 4
              Call CenterGoredFront()
            Case Else
              Call ClassicShirtFront()
          End Select

          '*********************************************************
          '*** Back ***
          '*********************************************************
          If udtStyle.BYoke = bBodiceOK Then
            Select Case udtStyle.YokeSeam
              Case 3
                Call ShirtChestYokeBack()
              Case 2
                Call ShirtShoulderYokeBack()
              Case 1
                Call ShirtArmscyeYokeBack()
            End Select
          Else
            Select Case udtStyle.BDarts
              Case 5
                Call ShoulderGoredBack()
              Case 6
                Call ArmscyeGoredBack()
              Case Else
                Call ClassicShirtBack()
            End Select
          End If
        End If
        If udtStyle.StyleName = "Sweatshirt" Then
          Call RibbingHem()
        End If

      Case "T1103-M"
        ' The zero stays in udtSetting after this call; of the routines here, only DrawMJacket
        ' restores it from udtDefault.
        udtSetting.TummyAdj = 0
        Call ClassicVestFront()

      Case "T1105-M"
        Call DressShirtFront()

      Case "T1106-M"

      Case "T1107-M"
        ' FDarts 1 pairs the shoulder-gored front with the shoulder-gored back; every other value
        ' gives the classic pair.
        If udtStyle.FDarts = 1 Then
          Call ShoulderGoredFront()
          Call ShoulderGoredBack()
        Else
          Call ClassicShirtFront()
          Call ClassicShirtBack()
        End If
    End Select

    ' The sloper is drawn after the style pieces, so it lies over them on the same canvas.
    If udtGlobal.ShowSloper Then
      Call SloperShirtFront()
    End If

    'Put blocks in drawing so we can find how many unique symbols to we have
    'so we can run NonOverlapSymbols - needs more than one symbol defined
    If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
      ' This runs after the body and sloper are drawn, so the symbol count covers those pieces.
      ' For example, a count of 1 skips NonOverlapSymbols.
      Call CreateBlocks(gActiveCAD)
      Dim lNumSyms As Long = gActiveCAD.GetSymbolDefinitionCount()
      If lNumSyms > 1 Then
        gActiveCAD.NonOverlapSymbols(1)
      End If
    End If

    ' Styles -1, 22 and 23 have no separate sleeve piece, as in DrawBlouse.
    Select Case udtStyle.SleeveStyle
      Case -1, 22, 23
      Case Else
        Call DrawSleeve()
    End Select
    Call DrawCollar()
    Call DrawPocket()

    ' Points gActiveCAD back at CAD1 on exit, whatever a called routine set it to.
    gActiveCAD = CAD1


  End Sub

  Friend Sub DrawMJacket()

    gActiveCAD = CAD1

    gActiveCAD.ClearDrawing()
    ' Each jacket draw starts from the default TummyAdj, undoing a zero left by a vest draw; for
    ' J1101-M it is zeroed again just below.
    udtSetting.TummyAdj = udtDefault.TummyAdj

    '*********************************************************
    'Main Body of Jacket ( front )
    '*********************************************************
    Select Case udtStyle.StyleName
      Case "J1101-M"
        udtSetting.TummyAdj = 0
        ' Uses the same FDarts and BDarts codes as the shirt fronts and backs, mapped to the
        ' jacket routines.
        Select Case udtStyle.FDarts
          Case 1
            Call JacketShoulderGoredFront()
          Case 2
            Call JacketArmscyeGoredFront()
          Case 3
            Call JacketNecklineGoredFront()
          Case 4
            Call JacketCenterGoredFront()
          Case Else
            Call ClassicJacketFront()
        End Select

        '*********************************************************
        'Main Body of Jacket ( back )
        '*********************************************************
        Select Case udtStyle.BDarts
          Case 5
            Call JacketShoulderGoredBack()
          Case 6
            Call JacketArmscyeGoredBack()
          Case Else
            Call ClassicJacketBack()
        End Select
    End Select

    If udtGlobal.ShowSloper Then
      Call SloperShirtFront()
    End If

    'Put blocks in drawing so we can find how many unique symbols to we have
    'so we can run NonOverlapSymbols - needs more than one symbol defined
    If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
      Call CreateBlocks(gActiveCAD)
      Dim lNumSyms As Long = gActiveCAD.GetSymbolDefinitionCount()
      If lNumSyms > 1 Then
        gActiveCAD.NonOverlapSymbols(1)
      End If
    End If
    ' Unlike DrawMShirt, a sleeve is drawn only for styles -1, 0, 22 and 23, and every other value
    ' draws none.
    Select Case udtStyle.SleeveStyle
      Case -1, 0, 22, 23
        Call DrawSleeve()
    End Select
    Call DrawCollar()
    Call DrawPocket()

    gActiveCAD = CAD1

  End Sub
  Friend Sub DrawMJumpsuit()
    gActiveCAD = CAD1

    gActiveCAD.ClearDrawing()

    '*********************************************************
    'Main Body of Jumpsuit 
    '*********************************************************
    Select Case udtStyle.StyleName
      ' Only M1101-M draws overalls here. The second Select below is separate, so a style name
      ' matches at most one of the two.
      Case "M1101-M"
        Call OverallsFront()
    End Select

    Select Case udtStyle.StyleName

      Case "Leotard", "Bodysuit"

        ' FDarts 1 to 4 set LStyle 2 and draw no front slacks here; other values set LStyle 1 and
        ' draw them. The back runs next and its assignment wins: for example, FDarts 2 with BDarts
        ' 0 ends with LStyle 1.
        Select Case udtStyle.FDarts
          Case 1, 2, 3, 4
            udtStyle.LStyle = 2
          Case Else
            udtStyle.LStyle = 1
            Call JumpsuitSlacks()
        End Select
        Select Case udtStyle.BDarts
          Case 5, 6
            udtStyle.LStyle = 2
          Case Else
            udtStyle.LStyle = 1
            Call JumpsuitSlacksBack()
        End Select

        ' This hemline choice uses the numeric PantsHemline (2 band, 3 ribbing), while DrawMPants
        ' matches the text form.
        Select Case udtStyle.PantsHemline
          Case 2
            Call DrawKneeband()
          Case 3
            Call RibbingHem()
        End Select


    End Select

    If udtGlobal.ShowSloper Then
      ' Every style except Leotard gets both the shirt and the pants sloper.
      If Not udtStyle.StyleName = "Leotard" Then
        Call SloperShirtFront()
        Call PantsSloperFront()
      End If
    End If

    'Put blocks in drawing so we can find how many unique symbols to we have
    'so we can run NonOverlapSymbols - needs more than one symbol defined
    If gsFormFlag = "frmPrint" Or gsFormFlag = "frmFullScreen" Or gsFormFlag = "frmSave" Then
      Call CreateBlocks(gActiveCAD)
      Dim lNumSyms As Long = gActiveCAD.GetSymbolDefinitionCount()
      If lNumSyms > 1 Then
        gActiveCAD.NonOverlapSymbols(1)
      End If
    End If

    Select Case udtStyle.SleeveStyle
      Case -1, 0, 22, 23
        Call DrawSleeve()
    End Select
    Call DrawCollar()
    Call DrawPocket()

    gActiveCAD = CAD1

  End Sub
  Friend Sub DrawMPants()
    gActiveCAD = CAD1

    gActiveCAD.ClearDrawing()

    '*********************************************************
    'Main Body of Pant
    '*********************************************************

    Select Case udtStyle.StyleName
      ' P1101-M always gets the fly front, with no closure check.
      Case "P1101-M"
        Call BoxerShorts()
        Call FlyFront()
        '*** Knit Pant
      Case "P1102-M"
        Call KnitSlacksFront()
        Call KnitSlacksBack()
      Case "P1103-M", "P1104-M"

        '*** Draw Pants front
        Select Case udtStyle.LWaist
          ' LWaist 7 draws the pull-on front. For 4, the LDarts text decides, and a text other
          ' than the three listed draws neither front nor back. 3 always uses plain slacks, and
          ' any other value gives pleated slacks only for "Pleats".
          Case 7
            Call PullOnPants()
            Call SlacksBack()
          Case 4
            Select Case udtStyleText.LDarts
              Case "Darts", "Box Pleats"
                Call SlacksFront()
                Call SlacksBack()
              Case "Pleats"
                Call PleatedSlacks()
                Call SlacksBack()
            End Select
          Case 3
            Call SlacksFront()
            Call SlacksBack()
          Case Else
            Select Case udtStyleText.LDarts
              Case "Pleats"
                Call PleatedSlacks()
                Call SlacksBack()
              Case Else
                Call SlacksFront()
                Call SlacksBack()
            End Select
        End Select


        '*** Fly-front ***
        Select Case udtStyleText.LClosure
          Case "Button Fly"
            Call FlyFront()
        End Select

      Case "P1105-M"
        Call YokeJeans()
        Call YokeJeansBack()

        Select Case udtStyleText.LClosure
          Case "Button Fly"
            Call FlyFront()
        End Select

      Case "P1106-M"
        Call P1108Front()
        Call P1108Back()
    End Select

    ' The waist piece is chosen after and apart from the style branch, so it applies to every
    ' pants style. For LWaist 2, a back dart count of 0 gives the no-dart facing; 3, 5 and 6 draw
    ' no waist piece.
    Select Case udtStyle.LWaist
      Case 1, 8
        Call PantWaistband()
      Case 2
        If udtStyle.NumBWaistDarts = 0 Then
          Call PantNoDartFacing()
        Else
          Call PantFacing()
        End If
      Case 4, 7
        Call ElasticWaistband()

      Case 13
        Call RibbingWaistband()

      Case 3, 5, 6
    End Select

    ' Only the texts "Band" and "Ribbing" add a hem piece; any other text adds none.
    Select Case udtStyleText.PantsHemline
      Case "Band"
        Call DrawKneeband()
      Case "Ribbing"
        Call RibbingHem()
    End Select


    ' Pants draw only the pants sloper, and this routine skips the block step and the sleeve and
    ' collar calls.
    If udtGlobal.ShowSloper Then
      Call PantsSloperFront()
    End If

    Call DrawPocket()

    gActiveCAD = CAD1

  End Sub

End Module
