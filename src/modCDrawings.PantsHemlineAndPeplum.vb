''' <summary>
''' Turns the current style settings into a sequence of named drawing symbols, each handed to
''' PlaceDrawingSymbolBP together with a point. GetPantsHemlineDrawing nests Select Case on the
''' hemline code, the length option and sometimes the leg style, so it places at most one symbol per
''' call, and any combination with no matching case places nothing. GetPeplumDrawing places several
''' symbols in a fixed order. It first places the waist and upper bodice pieces, chosen from the
''' belted-front, dart, style-name and length settings. It then places the peplum pieces, chosen
''' from the peplum style text and its length argument. Both read fields of udtStyle, and the peplum
''' routine also reads udtStyleText. The peplum routine passes the module fields SymbolName and
''' dpP0, while the pants routine declares locals of the same names that hide those fields.
''' </summary>
Module modCDrawings
   ' SAMPLE GRAPHIC FUNCTIONS

   Private SymbolName As String
   ''' <summary>
   ''' Point passed with every symbol in GetPeplumDrawing; no statement in this module assigns it,
   ''' so every symbol placed by that routine receives the same point.
   ''' </summary>
   Private dpP0 As Point2d

   ''' <summary>
   ''' Places the single pants hem symbol. The outer case is udtStyle.PantsHemline; within it the
   ''' length option picks the name, and for some lengths udtStyle.PantLegStyle decides as well.
   ''' Example: hemline 0, length option 4, leg style 3 goes through Case 0, then Case 4, then Case
   ''' 3 and places FlaredCapriHem.
   ''' </summary>
   Private Sub GetPantsHemlineDrawing()

      ' iLength is not declared in this routine, so this assignment writes the outer variable and
      ' the value stays set after the routine returns; every length switch below reads it.
      iLength = udtStyle.PantLenOption
      ' These locals hide the module fields SymbolName and dpP0, so symbols placed here always get
      ' the point set to Nothing on the next line, and the module's SymbolName is left unchanged.
      Dim SymbolName As String
      Dim dpP0 As Point2d = Nothing

      ' Hemline codes 0 through 11 are handled, with 10 and 11 sharing the ribbing branch; any
      ' other code places no hem symbol at all.
      Select Case udtStyle.PantsHemline
         ' Plain hem: lengths 1 to 3 ignore the leg style, while lengths 4 and 5 also branch on
         ' leg styles 1 to 5; a length outside 1 to 5 places nothing.
         Case 0
            Select Case iLength
               Case 1
                  SymbolName = "ShortsHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "BermudaHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "KneeHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  ' Leg styles are listed out of numeric order (2, 1, 3, 5, 4); only one case can
                  ' match, so the order does not change the result, and a leg style outside 1 to 5
                  ' places nothing.
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "CapriHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimCapriHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredCapriHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutCapriHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightCapriHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedHemLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimHemLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightHemLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Stirrups depend only on the leg style, not on the length, and only styles 2 and 1 have
         ' a symbol; for example, hemline 1 with leg style 3 draws no hem.
         Case 1
            Select Case udtStyle.PantLegStyle
               Case 2
                  SymbolName = "TaperedStirrups"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 1
                  SymbolName = "SlimStirrups"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         ' Band hems are chosen by length alone, so length 5 places StraightBand whatever the leg
         ' style is.
         Case 2
            Select Case iLength
               Case 1
                  SymbolName = "BandShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "BandBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "BandKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "BandCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  SymbolName = "StraightBand"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         Case 3
            Select Case iLength
               Case 1
                  SymbolName = "GodetShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "GodetBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "GodetKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "GodetCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  ' At length 5 only leg styles 2 and 1 have a godet symbol; other leg styles
                  ' place nothing.
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedGodet"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimGodet"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Flounce, and the cuffs, ruffles, scallops and points branches after it, share one
         ' shape: lengths 1 to 4 pick by length alone, and length 5 picks one of five leg-style
         ' variants.
         Case 4
            Select Case iLength
               Case 1
                  SymbolName = "FlounceShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "FlounceBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "FlounceKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "FlounceCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedFlounce"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimFlounce"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredFlounce"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutFlounce"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightFlounce"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         Case 5
            Select Case iLength
               Case 1
                  SymbolName = "CuffsShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "CuffsBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "CuffsKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "CuffsCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedCuffs"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimCuffs"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredCuffs"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutCuffs"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightCuffs"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         Case 6
            Select Case iLength
               Case 1
                  SymbolName = "RufflesShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "RufflesBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "RufflesKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "RufflesCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedRuffles"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimRuffles"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredRuffles"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutRuffles"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightRuffles"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         Case 7
            Select Case iLength
               Case 1
                  SymbolName = "ScallopsShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "ScallopsBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "ScallopsKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "ScallopsCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedScallops"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimScallops"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredScallops"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutScallops"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightScallops"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         Case 8
            Select Case iLength
               Case 1
                  SymbolName = "PointsShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "PointsBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "PointsKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "PointsCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedPoints"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimPoints"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredPoints"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutPoints"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightPoints"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Handkerchief also branches on the leg style at length 4, where only styles 2, 1 and 4
         ' are matched. At length 5 all five leg styles are matched.
         Case 9
            Select Case iLength
               Case 1
                  SymbolName = "HandkerchiefShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "HandkerchiefBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "HandkerchiefKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "HandkerchiefTaperedCapri"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "HandkerchiefCapri"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "HandkerchiefStraightCapri"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedHandkerchief"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimHandkerchief"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "FlaredHandkerchief"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 5
                        SymbolName = "BootCutHandkerchief"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightHandkerchief"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Codes 10 and 11 give identical results. At length 5 only leg styles 2, 1 and 4 have a
         ' ribbing symbol.
         Case 10, 11
            Select Case iLength
               Case 1
                  SymbolName = "RibbingShorts"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "RibbingBermuda"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 3
                  SymbolName = "RibbingKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 4
                  SymbolName = "RibbingCapri"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 5
                  Select Case udtStyle.PantLegStyle
                     Case 2
                        SymbolName = "TaperedRibbing"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 1
                        SymbolName = "SlimRibbing"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 4
                        SymbolName = "StraightRibbing"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
      End Select
   End Sub

   ''' <summary>
   ''' Places the upper waist and bodice symbols first, then the peplum symbols. The parameter
   ''' iLength hides the outer iLength that GetPantsHemlineDrawing sets, so the peplum length comes
   ''' only from the caller. Each name is written to the module field SymbolName, so after return
   ''' that field holds the last symbol placed. Example: unbelted, FDarts 0, another style name,
   ''' ULength 3, PeplumStyle "Straight", iLength 2 places EmpireWaist, FittedUpperSide,
   ''' FittedLowerSide, StraightKnee, StraightKneeHem.
   ''' </summary>
   Private Sub GetPeplumDrawing(ByVal iLength As Integer)

      ' A belted front always places Waistline after its empire piece, whereas an unbelted front
      ' places at most one of EmpireWaist or Waistline.
      If udtStyle.BeltedFront Then
         ' With a belt and FDarts 11, only the two blouson and waistline symbols are placed here;
         ' FittedUpperSide and any midriff symbol are skipped.
         If udtStyle.FDarts = 11 Then 'blouson
            SymbolName = "EmpireBlouson"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "Waistline"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Else
            SymbolName = "EmpireWaist"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "Waistline"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "FittedUpperSide"
            PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' The midriff text must match one of these three values; any other value, including an
            ' empty one, adds no midriff symbol.
            Select Case udtStyleText.MidriffStyle
               Case "Gathered"
                  SymbolName = "MidriffGathers"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case "Pleated"
                  SymbolName = "MidriffPleats"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case "Cummerbund"
                  SymbolName = "MidriffCummerbund"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         End If
      Else
         ' An unbelted blouson places only Blouson in this stage, with no waistline or upper-side
         ' piece.
         If udtStyle.FDarts = 11 Then 'blouson
            SymbolName = "Blouson"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Else
            Select Case udtStyle.StyleName
               ' This case is empty, so for this style name the first stage places nothing and
               ' drawing continues directly with the peplum stage.
               Case "S1109-C"
               Case Else
                  ' ULength 3 swaps Waistline for EmpireWaist. The same value is tested again in
                  ' the Split peplum branch.
                  Select Case udtStyle.ULength
                     Case 3
                        SymbolName = "EmpireWaist"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case Else
                        SymbolName = "Waistline"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
                  ' FittedUpperSide follows whichever waist symbol was chosen above.
                  SymbolName = "FittedUpperSide"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         End If
      End If

      ' The peplum style text chooses the lower pieces; an unmatched text adds nothing, leaving
      ' only the first-stage symbols. Where iLength is used, 3 selects the Long variants, 2 the
      ' Knee ones, and any other value, including 0 or 1, falls to Case Else.
      Select Case udtStyleText.PeplumStyle
         Case "Straight"
            SymbolName = "FittedLowerSide"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' The longer lengths build up in layers: length 3 places the knee piece, the long
            ' piece and the long hem, while length 2 places the knee piece and the knee hem.
            Select Case iLength
               Case 3
                  SymbolName = "StraightKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "StraightLong"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "StraightLongHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "StraightKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "StraightKneeHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case Else
                  SymbolName = "StraightShortHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select

         ' Gathered and Flounce each place a single symbol by length, with no FittedLowerSide
         ' before it.
         Case "Gathered"
            Select Case iLength
               Case 3
                  SymbolName = "StraightGatheredLong"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "StraightGatheredKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case Else
                  SymbolName = "GatheredSkirtShort"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         Case "Flounce"
            Select Case iLength
               Case 3
                  SymbolName = "CircleSkirtLong"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "CircleSkirtKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case Else
                  SymbolName = "CircleSkirtShort"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         ' Lengths 3 and 2 start from FittedLowerSide and add flared pieces, while every other
         ' length uses FlaredLowerSide instead.
         Case "Graduated"
            Select Case iLength
               Case 3
                  SymbolName = "FittedLowerSide"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "FlaredKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "FlaredLong"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "FlaredLongHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "FittedLowerSide"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "FlaredKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "FlaredKneeHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case Else
                  SymbolName = "FlaredLowerSide"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "FlaredShortHem"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         ' Split ignores iLength and chooses by the closure code and the upper length instead. For
         ' example, UClosure 4 with ULength 3 gives SplitPeplumEmpire, and UClosure 1 gives
         ' SplitPeplum.
         Case "Split"
            Select Case udtStyle.UClosure
               Case 0, 3 To 5
                  Select Case udtStyle.ULength
                     Case 3
                        SymbolName = "SplitPeplumEmpire"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case Else
                        SymbolName = "SplitPeplumNoClosure"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
               Case Else
                  SymbolName = "SplitPeplum"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         ' Every pleated length places FittedLowerSide first and then a single pleat symbol chosen
         ' by iLength.
         Case "Pleated"
            Select Case iLength
               Case 3
                  SymbolName = "FittedLowerSide"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "KnifePleatsLong"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case 2
                  SymbolName = "FittedLowerSide"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "KnifePleatsKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               Case Else
                  SymbolName = "FittedLowerSide"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "KnifePleatsPeplum"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
         ' Handkerchief and Waistband both ignore iLength.
         Case "Handkerchief"
            SymbolName = "FittedLowerSide"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "HandkerchiefPeplum"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         ' Waistband places a single symbol with no FittedLowerSide.
         Case "Waistband"
            SymbolName = "PeplumWaistband"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         ' Petal places FittedLowerSide once for every length, and then places pieces by iLength.
         Case "Petal"
            SymbolName = "FittedLowerSide"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            Select Case iLength
               Case 3
                  SymbolName = "StraightKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  SymbolName = "StraightLong"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)

                  ' The closure mapping is the same at every petal length: 1 gives Sng, 2 and 13
                  ' both give Dbl, 7 gives Hid, and 3 or any unlisted value gives Zip.
                  Select Case udtStyle.UClosure
                     Case 1
                        SymbolName = "PetalSngLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 2
                        SymbolName = "PetalDblLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "PetalZipLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 7
                        SymbolName = "PetalHidLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 13
                        SymbolName = "PetalDblLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case Else
                        SymbolName = "PetalZipLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
               ' At knee length the petal symbol is placed before StraightKnee. At long length the
               ' order is reversed, with the straight pieces placed before the petal.
               Case 2
                  Select Case udtStyle.UClosure
                     Case 1
                        SymbolName = "PetalSngKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 2
                        SymbolName = "PetalDblKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "PetalZipKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 7
                        SymbolName = "PetalHidKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 13
                        SymbolName = "PetalDblKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case Else
                        SymbolName = "PetalZipKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
                  SymbolName = "StraightKnee"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
               ' The short length places only the petal symbol, with no straight pieces.
               Case Else
                  Select Case udtStyle.UClosure
                     Case 1
                        SymbolName = "PetalSngShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 2
                        SymbolName = "PetalDblShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 3
                        SymbolName = "PetalZipShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 7
                        SymbolName = "PetalHidShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case 13
                        SymbolName = "PetalDblShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     Case Else
                        SymbolName = "PetalZipShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
      End Select
   End Sub

End Module
