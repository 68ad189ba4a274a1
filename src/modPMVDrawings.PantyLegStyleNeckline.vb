' Picks named drawing symbols for panty, leotard leg and swimwear back neckline views, based on
' style settings held in module-level state such as udtStyle and udtStyleText. Each method maps
' style codes through nested Select Case blocks to symbol names. It assigns each name to
' SymbolName and passes it with the point dpP0 to PlaceBackDrawingSymbolBP or
' PlaceDrawingSymbolBP. The panty routine manages its own canvas: it hides and clears
' gsDrawBackCAD before placing symbols, then deselects, shows and zooms it afterwards. The leg
' style and neckline routines only add symbols and do nothing to clear or refresh the view.
#Region "Imports"

Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.Utils.Drawing.Helpers

#End Region

Partial Module modPMVDrawings

   ''' <summary>
   ''' Rebuilds the back view for the current panty. The PantyStyle text picks the garment,
   ''' LeotardLegStyle 1 to 4 picks the leg height, and LDarts adds seam symbols after the base
   ''' shape. A PantyStyle text that matches no case leaves the canvas empty, but it is still shown
   ''' and zoomed.
   ''' </summary>
   Friend Sub GetPantyDrawing()
      ' Hiding the canvas while it is cleared and rebuilt keeps the intermediate states off
      ' screen. It is made visible again only after every symbol has been placed.
      gsDrawBackCAD.Visible = False
      ' Clearing first makes the result depend only on the current style, so repeated calls do not
      ' stack symbols from an earlier panty choice.
      gsDrawBackCAD.ClearDrawing()
      ' Matching is on the style's text label, not on a numeric code. A label equal to none of
      ' these cases places nothing.
      Select Case udtStyleText.PantyStyle
         Case "Briefs"
            ' For values 1 to 4 the symbol names run through Hip, HighHip, High and Thigh
            ' variants. Any other value, including 5, places no symbol for this garment.
            Select Case udtStyle.LeotardLegStyle
               Case 1
                  ' The base outline is placed first; dart symbols are only ever added after it.
                  SymbolName = "BriefHip"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ' LDarts 1 adds the princess seam alone, and LDarts 2 adds the same princess
                  ' seam plus a shirred symbol. Zero or any other value leaves the plain outline.
                  ' For example, Briefs with LeotardLegStyle 1 and LDarts 2 places BriefHip,
                  ' PrincessHipCut and ShirredHipCut, in that order.
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHipCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHipCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHipCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 2
                  SymbolName = "BriefHighHip"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHighHipCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHighHipCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHighHipCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 3
                  SymbolName = "BriefHigh"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 4
                  SymbolName = "BriefThigh"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessThighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessThighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredThighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
            End Select
         ' Same structure as the Briefs branch, using hip hugger symbol names. For example,
         ' LeotardLegStyle 3 with LDarts 1 places HipHuggerHigh, then PrincessHipHuggerHighCut.
         Case "Hip Huggers"
            Select Case udtStyle.LeotardLegStyle
               Case 1
                  SymbolName = "HipHuggerHip"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHipHuggerHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHipHuggerHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHipHuggerHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 2
                  SymbolName = "HipHuggerHighHip"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHipHuggerHighHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHipHuggerHighHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHipHuggerHighHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 3
                  SymbolName = "HipHuggerHigh"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHipHuggerHighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHipHuggerHighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHipHuggerHighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 4
                  SymbolName = "HipHuggerThigh"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHipHuggerThigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHipHuggerThigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHipHuggerThigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
            End Select
         ' Same structure again for bikinis. Names are spelled out per case rather than derived
         ' from one pattern: LeotardLegStyle 3 pairs PrincessBikiniHigh with ShirredBikiniHighCut.
         Case "Bikinis"
            Select Case udtStyle.LeotardLegStyle
               Case 1
                  SymbolName = "BikiniHip"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessBikiniHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessBikiniHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredBikiniHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 2
                  SymbolName = "BikiniHighHip"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessBikiniHighHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessBikiniHighHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredBikiniHighHip"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 3
                  SymbolName = "BikiniHigh"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessBikiniHigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessBikiniHigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredBikiniHighCut"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 4
                  SymbolName = "BikiniThigh"
                  PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessBikiniThigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessBikiniThigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredBikiniThigh"
                     PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                  End If
            End Select
         ' Thong, String Bikini, Waist Brief and Bloomers each draw one fixed symbol and ignore
         ' both LeotardLegStyle and LDarts.
         Case "Thong"
            SymbolName = "Thong"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
         Case "String Bikini"
            SymbolName = "StringBikini"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
         Case "Waist Brief"
            SymbolName = "WaistBrief"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
         Case "Bloomers"
            SymbolName = "Bloomer"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
         ' Tap pants ignore leg style and darts; only the waist treatment changes which symbol is
         ' drawn.
         Case "Tap Pants"
            ' LWaist 10 selects the drawstring version. Every other value, including 0, falls
            ' through to the elastic version, so Tap Pants always produces a drawing.
            Select Case udtStyle.LWaist
               Case 10
                  SymbolName = "TapPantsDrawstring"
               Case Else
                  SymbolName = "TapPantsElastic"
            End Select
            ' A single placement call after the inner Select serves both waist variants.
            ' SymbolName is always set by this point because of the Case Else.
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
      End Select
      ' Deselecting after placement means no symbol is left highlighted when the canvas is shown
      ' again.
      gsDrawBackCAD.DeSelectAll()
      gsDrawBackCAD.Visible = True
      ' The zoom runs last, after every symbol exists, so it is computed from the finished
      ' drawing.
      gsDrawBackCAD.ZoomAllTool()

   End Sub

   ''' <summary>
   ''' Adds leg-opening symbols for a leotard. LeotardLegStyle picks the leg height and FDarts picks
   ''' between two dart layouts. ULength marks the waistline, where the code's own comments call 1
   ''' cut and 3 empire. LDarts adds princess and shirred seam symbols. Nothing is cleared or
   ''' zoomed, so symbols join whatever the drawing already holds. FDarts values other than 0 and 1,
   ''' and LeotardLegStyle values outside 1 to 5, place nothing.
   ''' </summary>
   Friend Sub GetLeotardLegStyleDrawing()
      Select Case udtStyle.LeotardLegStyle
         Case 1
            ' FDarts 0 always places the plain cut for the height, then optional empire and seam
            ' symbols. FDarts 1 first checks ULength and LDarts to decide whether a plain cut is
            ' drawn at all.
            Select Case udtStyle.FDarts
               Case 0
                  SymbolName = "HipCut"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  ' Empire symbols are added only for an empire waistline that also has lower
                  ' darts. VB And evaluates both sides, which has no effect here because neither
                  ' side has side effects.
                  If udtStyle.ULength = 3 And udtStyle.LDarts > 0 Then
                     SymbolName = "EmpirePrincess"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     ' With LDarts 2, the empire shirring follows the empire princess symbol. So
                     ' ULength 3 with LDarts 2 places HipCut, EmpirePrincess, EmpireShirring,
                     ' PrincessHipCut and ShirredHipCut, five symbols in all.
                     If udtStyle.LDarts = 2 Then
                        SymbolName = "EmpireShirring"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     End If
                  End If
                  ' These seam symbols are placed independently of the empire check above, so they
                  ' appear for any ULength.
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHipCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHipCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHipCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 1
                  ' ULength 1 or 3 lets LDarts choose the layout. Any other waistline skips LDarts
                  ' and places only the princess cut, with no plain HipCut.
                  Select Case udtStyle.ULength
                     Case 1, 3 'Cut or Empire Waistline
                        ' In this branch EmpirePrincess is placed for ULength 1 as well as 3. Only
                        ' the LDarts 2 branch below tests ULength.
                        If udtStyle.LDarts = 1 Then
                           SymbolName = "PrincessHipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "EmpirePrincess"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.LDarts = 2 Then
                           SymbolName = "PrincessHipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "ShirredHipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           ' For LDarts 2, empire symbols are added only when ULength is 3. Here
                           ' shirring is placed before EmpirePrincess, the reverse of the order
                           ' used when FDarts is 0.
                           If udtStyle.ULength = 3 Then 'if empire waistline
                              SymbolName = "EmpireShirring"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                              SymbolName = "EmpirePrincess"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                           End If
                        Else 'no Darts
                           ' With FDarts 1 and an LDarts value other than 1 or 2, the plain hip
                           ' cut is the only symbol placed.
                           SymbolName = "HipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                     Case Else
                        SymbolName = "PrincessHipCut"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Leg style 2 repeats the style 1 logic with high hip symbols. The empire symbol names
         ' stay the same across all four heights.
         Case 2
            Select Case udtStyle.FDarts
               Case 0
                  SymbolName = "HighHipCut"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.ULength = 3 And udtStyle.LDarts > 0 Then
                     SymbolName = "EmpirePrincess"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     If udtStyle.LDarts = 2 Then
                        SymbolName = "EmpireShirring"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     End If
                  End If
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHighHipCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHighHipCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHighHipCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 1
                  Select Case udtStyle.ULength
                     Case 1, 3 'Cut or Empire Waistline
                        If udtStyle.LDarts = 1 Then
                           SymbolName = "PrincessHighHipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "EmpirePrincess"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.LDarts = 2 Then
                           SymbolName = "PrincessHighHipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "ShirredHighHipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           If udtStyle.ULength = 3 Then 'if empire waistline
                              SymbolName = "EmpireShirring"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                              SymbolName = "EmpirePrincess"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                           End If
                        Else 'no Darts
                           SymbolName = "HighHipCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                     Case Else
                        SymbolName = "PrincessHighHipCut"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Leg style 3 repeats the same logic with high cut symbols, including the FDarts 1
         ' fallback that draws only the princess cut.
         Case 3
            Select Case udtStyle.FDarts
               Case 0
                  SymbolName = "HighCut"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.ULength = 3 And udtStyle.LDarts > 0 Then
                     SymbolName = "EmpirePrincess"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     If udtStyle.LDarts = 2 Then
                        SymbolName = "EmpireShirring"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     End If
                  End If
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessHighCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessHighCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredHighCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 1
                  Select Case udtStyle.ULength
                     Case 1, 3 'Cut or Empire Waistline
                        If udtStyle.LDarts = 1 Then
                           SymbolName = "PrincessHighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "EmpirePrincess"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.LDarts = 2 Then
                           SymbolName = "PrincessHighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "ShirredHighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           If udtStyle.ULength = 3 Then 'if empire waistline
                              SymbolName = "EmpireShirring"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                              SymbolName = "EmpirePrincess"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                           End If
                        Else 'no Darts
                           SymbolName = "HighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                     Case Else
                        SymbolName = "PrincessHighCut"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Leg style 4 repeats it with thigh cut symbols. For example, FDarts 1 with ULength 2
         ' places only PrincessThighCut.
         Case 4
            Select Case udtStyle.FDarts
               Case 0
                  SymbolName = "ThighCut"
                  PlaceDrawingSymbolBP(SymbolName, dpP0)
                  If udtStyle.ULength = 3 And udtStyle.LDarts > 0 Then
                     SymbolName = "EmpirePrincess"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     If udtStyle.LDarts = 2 Then
                        SymbolName = "EmpireShirring"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                     End If
                  End If
                  If udtStyle.LDarts = 1 Then
                     SymbolName = "PrincessThighCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  ElseIf udtStyle.LDarts = 2 Then
                     SymbolName = "PrincessThighCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                     SymbolName = "ShirredThighCut"
                     PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End If
               Case 1
                  Select Case udtStyle.ULength
                     Case 1, 3 'Cut or Empire Waistline
                        If udtStyle.LDarts = 1 Then
                           SymbolName = "PrincessThighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "EmpirePrincess"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ElseIf udtStyle.LDarts = 2 Then
                           SymbolName = "PrincessThighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           SymbolName = "ShirredThighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                           If udtStyle.ULength = 3 Then 'if empire waistline
                              SymbolName = "EmpireShirring"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                              SymbolName = "EmpirePrincess"
                              PlaceDrawingSymbolBP(SymbolName, dpP0)
                           End If
                        Else 'no Darts
                           SymbolName = "ThighCut"
                           PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                     Case Else
                        SymbolName = "PrincessThighCut"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                  End Select
            End Select
         ' Leg style 5 places one fixed symbol and ignores FDarts, ULength and LDarts.
         Case 5
            SymbolName = "LittleBoy"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
      End Select
   End Sub


   ''' <summary>
   ''' Adds one back neckline symbol chosen by the FNeckline code. Any code not listed, such as 0 or
   ''' 7, places nothing. Nothing is cleared, so the symbol joins whatever is already drawn.
   ''' </summary>
   Friend Sub GetSwimwearNecklineDrawing()
      ' These locals shadow the module-level SymbolName and dpP0, so this method leaves the
      ' module's values unchanged. The point passed on is the local one, which this method does
      ' not assign, so it holds the default value of Point2d.
      Dim SymbolName As String
      Dim dpP0 As Point2d
      ' Each code appears in only one Case, so the order of the cases does not change the result.
      Select Case udtStyle.FNeckline
         Case 28
            SymbolName = "BackJeweledVee"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         ' Three codes map to the same back shape; for example, FNeckline 24 draws BackJewel
         ' exactly as 1 does.
         Case 1, 24, 25
            SymbolName = "BackJewel"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 2
            SymbolName = "BackScoop"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 3
            SymbolName = "BackVNeck"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 16
            SymbolName = "BackCurvedVee"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 4
            SymbolName = "BackBoat"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 17
            SymbolName = "BackVeeBoat"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 5
            SymbolName = "BackSweetheart"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 27
            SymbolName = "BackTaj"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 6
            SymbolName = "BackSquare"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 26
            SymbolName = "BackStepped"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 9
            SymbolName = "BackTriangle"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 10
            SymbolName = "BackKeyhole"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 22
            SymbolName = "BackStraight"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 23
            SymbolName = "BackSabrina"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 18
            SymbolName = "BackDiamond"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
         Case 19
            SymbolName = "BackHorseshoe"
            PlaceDrawingSymbolBP(SymbolName, dpP0)
      End Select

   End Sub

End Module
