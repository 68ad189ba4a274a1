' Builds the back view of a pants style on the gsDrawBackCAD surface by choosing named symbol keys
' and placing each one through PlaceBackDrawingSymbolBP. GetPantsBackDrawing hides and clears the
' surface, then runs a fixed series of Select Case blocks. They cover the base body, the leg
' length and leg style, the hemline, darts, the waist treatment and pockets, all read from
' udtStyle and udtStyleText. Some blocks call GetPantsBackHemlineDrawing, GetPantBackDarts and
' GetPantsPocketBackDrawing instead of placing symbols directly. Only after all of these steps is
' the surface deselected, shown and zoomed, so the order of the blocks is the order in which
' symbols are added.
Partial Module modWDrawingsBack
   
   '******************************************************************************
   'Procedure:         GetPantsBackDrawing
   'Description:       Driving routine to format the back pants drawing.
   'Parameters:
   'Returns:           None
   'Revision:          0
   '--------------------------------------------------
   'Date:              Jan 7, 2004
   'Revision:          0
   '--------------------------------------------------
   'Revision history:  <add additional comments and follow same format>
   'Date/Initials      Description
   '******************************************************************************
   Friend Sub GetPantsBackDrawing()
      
      ' Never assigned in this routine, so every placement call below receives the same value;
      ' only the symbol key differs from one call to the next.
      Dim ptLocation As Point2d
      ' Reused for every symbol: each key is assigned just before the call that places it.
      Dim strKey As String
      
      
      ' iLength is not declared here, so it lives at module level, and every length branch below
      ' reads it. The inline comments map 1 to shorts, 2 to bermuda, 3 to knee, 4 to capri and 5
      ' to long. Any other value places no length symbol in any block.
      iLength = udtStyle.PantLenOption
      
      ' The surface stays hidden while it is rebuilt and is made visible again only at the end.
      ' Clearing first stops symbols from a previously drawn style from mixing with the new ones.
      gsDrawBackCAD.Visible = False
      gsDrawBackCAD.ClearDrawing()
      
      'place proper front skort symbol
      Select Case udtStyle.StyleName
         Case "P1100-W", "P1101-W", "P1103-W", "P1104-W", "P1106-W", "P1111-W"
            strKey = "FittedLowerSide"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "PantCrotch"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
         Case "P1102-W"
            strKey = "FittedLowerSide"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            ' P1102-W gets its leg symbol only here, since it is absent from the next block. Only
            ' capri (4) and long (5) add one, so lengths 1 to 3 draw just the side.
            Select Case iLength
               Case 4
                  strKey = "Capri1102Back"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 5
                  strKey = "Pant1102Back"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            End Select
         Case "P1105-W"
            strKey = "HipHuggerHipCurve"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "HipHuggerPantCrotch"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "JeansYoke"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
      End Select
      
      
      ' Places leg length symbols and style-specific details. For the generic fitted styles, capri
      ' and long also depend on PantLegStyle. For example, P1104-W with iLength 4 and PantLegStyle
      ' 3 places "FlaredCapri". A PantLegStyle outside 1 to 5 places no leg symbol.
      Select Case (udtStyle.StyleName)
         Case "P1100-W", "P1101-W", "P1103-W", "P1104-W", "P1105-W", "P1111-W"
            Select Case iLength
               Case 1 'shorts
                  strKey = "Shorts"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 2 'bermuda
                  strKey = "Bermuda"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 3 'knee
                  strKey = "Knee"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 4 'capri
                  Select Case udtStyle.PantLegStyle
                     Case 2 'tapered
                        strKey = "Capri"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 1 'slim
                        strKey = "SlimCapri"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 3 'flared
                        strKey = "FlaredCapri"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 5 'BootCut
                        strKey = "BootCutCapri"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 4 'straight
                        strKey = "StraightCapri"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  End Select
               Case 5 'long
                  Select Case udtStyle.PantLegStyle
                     Case 2 'tapered
                        strKey = "SlackTaperedLong"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 1 'slim
                        strKey = "SlackSlimLong"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 3 'flared
                        strKey = "SlackFlared"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 4 'straight
                        strKey = "SlackStraight"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 5 'BootCut
                        strKey = "SlackBootCut"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  End Select
            End Select
            
         ' P1106-W always places "SlackStraight" and "PrincessWaist" before its length symbol,
         ' whatever the length. For long trousers, leg styles 2 and 4 share the same "Trousers"
         ' key.
         Case "P1106-W"
            
            strKey = "SlackStraight"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "PrincessWaist"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            Select Case iLength
               Case 1 'shorts
                  strKey = "TrousersShorts"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 2 'bermuda
                  strKey = "TrousersBermuda"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 3 'knee
                  strKey = "TrousersKnee"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 4 'capri
                  strKey = "TrousersCapri"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 5 'trousers
                  Select Case udtStyle.PantLegStyle
                     Case 2, 4 'straight
                        strKey = "Trousers"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 1 'slim
                        strKey = "TrouserSlim"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 3 'flared
                        strKey = "TrouserFlared"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case 5 'bootcut
                        strKey = "TrouserBootCut"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  End Select
            End Select
            
         ' P1107-W places a fixed set of four symbols and ignores both iLength and PantLegStyle.
         Case "P1107-W"
            strKey = "Bermuda"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "BermudaHem"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "PantCrotch"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "FittedLowerSide"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            
         ' P1108-W also draws a fixed set, with no length or leg-style variation.
         Case "P1108-W"
            strKey = "FittedLowerSide"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "PantCrotch"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "BootyShortsBack"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            
         ' P1109-W places base and waist symbols, then one culotte symbol per length. PantLegStyle
         ' is not consulted for this style.
         Case "P1109-W"
            strKey = "FittedLowerSide"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "PantCrotch"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "WrapPantsWaistBack"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            
            Select Case iLength
               Case 1 'shorts
                  strKey = "CulottesShorts"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 2 'bermuda
                  strKey = "CulottesBermuda"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 3 'knee
                  strKey = "CulottesKnee"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 4 'capri
                  strKey = "CulottesCapri"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 5 'long
                  strKey = "Culottes"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            End Select
         ' P1110-W chooses panel symbols by length. For capri and long, leg style 1 gets the slim
         ' variant and every other value, including unlisted ones, gets the standard panel.
         Case "P1110-W"
            strKey = "FittedLowerSide"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "PantCrotch"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "PanelHipCurve"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            Select Case iLength
               Case 1 'shorts
                  strKey = "PanelPantShorts"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 2 'three-quarter
                  strKey = "PanelPantBermuda"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 3 'knee
                  strKey = "PanelPantKnee"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case 4 'capri
                  Select Case udtStyle.PantLegStyle
                     Case 1
                        strKey = "PanelPantSlimCapri"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case Else
                        strKey = "PanelPantCapri"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  End Select
               Case 5 'long
                  Select Case udtStyle.PantLegStyle
                     Case 1
                        strKey = "PanelPantSlim"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     Case Else
                        strKey = "PanelPant"
                        Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  End Select
            End Select
            
            ' When the hemline is not Blank, P1110-W also gets the generic hem-length symbols on
            ' top of its panel symbol. Only leg styles 1, 2 and 4 are handled for capri and long.
            ' For example, iLength 5 with PantLegStyle 3 leaves just "PanelPant".
            If Not (udtStyle.PantsHemline = Hem.Blank) Then
               Select Case iLength
                  Case 1 'shorts
                     strKey = "Shorts"
                     Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  Case 2 'three-quarter
                     strKey = "Bermuda"
                     Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  Case 3 'knee
                     strKey = "Knee"
                     Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  Case 4 'capri
                     Select Case udtStyle.PantLegStyle
                        Case 2
                           strKey = "Capri"
                           Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                        Case 1
                           strKey = "SlimCapri"
                           Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                        Case 4
                           strKey = "StraightCapri"
                           Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     End Select
                  Case 5 'long
                     Select Case udtStyle.PantLegStyle
                        Case 2
                           strKey = "SlackTaperedLong"
                           Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                        Case 1
                           strKey = "SlackSlimLong"
                           Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                        Case 4
                           strKey = "SlackStraight"
                           Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                     End Select
               End Select
            End If
            
      End Select
      
      
      ' The separate hemline drawing runs only for the listed styles. P1102-W and P1107-W through
      ' P1109-W never reach it.
      Select Case udtStyle.StyleName
         Case "P1100-W", "P1101-W", "P1103-W", "P1104-W", "P1105-W", "P1106-W", "P1110-W", "P1111-W"
            ' Both conditions must hold: a FaceCut crotch or a skort panel suppresses the hemline
            ' drawing entirely.
            If ((Not udtStyle.CrotchCut = Crotch.FaceCut) And (Not udtStyle.SkortPanel)) Then Call GetPantsBackHemlineDrawing()
         Case Else
               'do nothing
      End Select
      
      
      ' Back darts are added only for these five styles, and are skipped when the waist is
      ' InnerFaceZipper.
      Select Case udtStyle.StyleName
         Case "P1100-W", "P1103-W", "P1104-W", "P1107-W", "P1111-W"
            If Not udtStyle.LWaist = Waist.InnerFaceZipper Then Call GetPantBackDarts()
         Case Else
      End Select
      
      ' Chooses the waist treatment from LWaist. The branches compare StyleName against both the
      ' coded names and descriptive names such as "Hip Huggers", "Wrap Pants", "Stretch Yoke",
      ' "Tap Pants" and "Peg Top".
      Select Case udtStyle.LWaist
         Case Waist.FBStraight, Waist.FBCurved, Waist.FBSloped, Waist.FBSlopedAtEnds
            ' P1105-W always gets the hip hugger band. "Hip Huggers" gets it only when there is no
            ' skort panel and otherwise falls to the Else branch.
            If (udtStyle.StyleName = "P1105-W" Or (udtStyle.StyleName = "Hip Huggers" And Not udtStyle.SkortPanel)) Then
               strKey = "HipHuggerWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               If (udtStyle.LClosure = Closure.FlyFront) Then
                  strKey = "HipWaistbandFlyFront"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               End If
            Else
               ' Wrap Pants get no waistband symbol at all under these waist types. Every other
               ' style gets the zipper waist.
               If (udtStyle.StyleName <> "Wrap Pants") Then
                  strKey = "ZipperWaist"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  ' A fly front adds a waistband overlay on top of whichever band was just placed.
                  If (udtStyle.LClosure = Closure.FlyFront) Then
                     strKey = "WaistbandFlyFront"
                     Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  End If
               End If
            End If
         ' Hip hugger styles use their own facing symbol. Everything else gets the plain facing.
         Case Waist.FacedStraight
            If (udtStyle.StyleName = "P1105-W" Or udtStyle.StyleName = "Hip Huggers") Then
               strKey = "HipHuggerFacingWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            Else
               strKey = "FacingWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            End If
         ' Elastic-type waists: "Tap Pants" deliberately places nothing. "Peg Top" gets the
         ' elastic waist without gathers, and every other style gets both.
         Case Waist.InseamBand, Waist.NoWaist
            Select Case udtStyle.StyleName
               Case "Stretch Yoke"
                  strKey = "StretchYoke"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case "Tap Pants"
               Case "P1105-W", "Hip Huggers"
                  strKey = "HipHuggerElasticWaist"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               Case Else
                  strKey = "ElasticWaist"
                  Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  If udtStyle.StyleName <> "Peg Top" Then
                     strKey = "ElasticGathers"
                     Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
                  End If
            End Select
         ' High straight waists place both symbols for every style, with no style check.
         Case Waist.FBHighStraight
            strKey = "HighWaist"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "FacingWaist"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
         ' Non-hip-hugger styles need both the facing and the yoke symbol here. Hip huggers use
         ' the single hip hugger facing.
         Case Waist.InnerFaceZipper
            If ((udtStyle.StyleName = "P1105-W") Or udtStyle.StyleName = "Hip Huggers") Then
               strKey = "HipHuggerFacingWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            Else
               strKey = "FacingWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
               strKey = "YokedWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            End If
         ' Yoked waists reuse the waistband symbols from the fitted-band case but never add a fly
         ' front overlay.
         Case Waist.YokedWaist
            If ((udtStyle.StyleName = "P1105-W") Or udtStyle.StyleName = "Hip Huggers") Then
               strKey = "HipHuggerWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            Else
               strKey = "ZipperWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            End If
         Case Waist.FacedYoke
            If ((udtStyle.StyleName = "P1105-W") Or udtStyle.StyleName = "Hip Huggers") Then
               strKey = "HipHuggerFacingWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            Else
               strKey = "FacingWaist"
               Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            End If
         ' An undefined waist is drawn the same as an elastic waist with gathers.
         Case Waist.UndefinedWaist
            strKey = "ElasticWaist"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
            strKey = "ElasticGathers"
            Call PlaceBackDrawingSymbolBP(strKey, ptLocation)
         ' Any other waist value adds no waist symbol.
         Case Else
      End Select
      
      ' P1102-W never gets pocket drawings. Other styles call the pocket routine when either the
      ' upper or the lower pocket text differs from "No Pocket". For example, UPocket "No Pocket"
      ' with any other LPocket still calls it.
      Select Case udtStyle.StyleName
         Case "P1102-W"
         Case Else
            If (Not udtStyleText.UPocket = "No Pocket") Or (Not udtStyleText.LPocket = "No Pocket") Then Call GetPantsPocketBackDrawing()
      End Select
      
      ' Runs only after every symbol and sub-drawing has been placed, so the view is shown and
      ' zoomed on the finished drawing.
      gsDrawBackCAD.DeSelectAll()
      gsDrawBackCAD.Visible = True
      gsDrawBackCAD.ZoomAllTool()
   End Sub
   
End Module
