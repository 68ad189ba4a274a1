' Builds the back-view sketch of a swimwear style on the back CAD control by stacking named
' drawing symbols chosen from the current settings in udtStyle and udtStyleText.
' GetSwimwearBackDrawing owns the whole redraw. It hides and clears the control, places bodice
' symbols by silhouette and style name, then adds waist, empire and bottom symbols, then racing
' back or neckline symbols, and finally deselects, shows and zooms. GetSwimwearPantyBackDrawing
' only adds panty symbols by panty style, leg cut and princess darts, and does no clearing or
' visibility work, so it relies on being called during a redraw, as the Tankini branch does. Every
' symbol goes through PlaceBackDrawingSymbolBP, so the finished drawing is the sum of all
' placements made in one pass.
Imports CADEngine.NET
Imports cyneRia.modFunctionCalls
Imports cyneRia.modStructures

Partial Module modPMVBackDrawings

    ''' <summary>
    ''' Redraws the back view from scratch in a fixed order: silhouette and style, then bottom
    ''' style, then racing back or neckline. Symbols are only ever added, so a style that matches
    ''' several branches gets all of their symbols. For example, a Maillot W1100-W with BNeckline 4,
    ''' FDarts 1 and ULength 1 gets MaillotPrincessTank, EmpirePrincess, Waistline, the leotard leg
    ''' drawing and then the neckline drawing.
    ''' </summary>
    Friend Sub GetSwimwearBackDrawing()

        ' Nothing in this method assigns p2d, so each placement call below receives the same value
        ' it was declared with.
        Dim p2d As Point2d
        ' Scratch holder for a symbol name; each assignment is consumed by the placement call
        ' right after it.
        Dim sSymbolName As String


        'Turn off so changes aren't seen
        gsDrawBackCAD.Visible = False

        ' Local alias of the same control; setting it to Nothing at the end drops only this
        ' reference, not gsDrawBackCAD.
        Dim CADImageBack As CADControl = gsDrawBackCAD

        'Clear the back cad before drawing stuff
        CADImageBack.ClearDrawing()

        ''place back drawing stuff and components
        Select Case udtStyleText.Silhouette '' swimwear
            ' Maillot places its bodice symbols, then a waist or empire seam by ULength, and then
            ' always calls the leotard leg drawing; bikini and tankini never reach that call.
            Case "Maillot"
                Select Case udtStyle.StyleName

                    ' BNeckline 15 is the racing back, which is drawn at the end of the method, so
                    ' the tank back is skipped here and the two are never both placed. FDarts 0
                    ' gives a plain tank and 1 a princess tank; any other value places no bodice
                    ' symbol.
                    Case "W1100-W", "W1100-C" ''no princess seam allowed
                        'necklines
                        If udtStyle.BNeckline <> 15 Then
                            Select Case udtStyle.FDarts
                                Case 0
                                    sSymbolName = "MaillotTank"
                                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Case 1
                                    sSymbolName = "MaillotPrincessTank"
                                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                    ' ULength 0 or 1 adds the empire princess seam on top of the
                                    ' princess tank; with ULength 1 the Waistline below is added
                                    ' as well.
                                    Select Case udtStyle.ULength
                                        Case 0, 1 'waistline, high waist
                                            sSymbolName = "EmpirePrincess"
                                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                    End Select
                            End Select
                        End If

                    ' Unlike the tank case, bandeau places its back symbol whatever BNeckline is,
                    ' so a racing back at the end is drawn in addition to it.
                    Case "Bandeau"
                        'necklines
                        sSymbolName = "MaillotBandeauBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "BandeauPrincess"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Select Case udtStyle.ULength
                                    Case 0, 1 'waistline, high waist
                                        sSymbolName = "EmpirePrincess"
                                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                End Select
                        End Select

                    ' Same princess pattern as bandeau, but using the halter princess symbol.
                    Case "Halter"
                        'necklines
                        sSymbolName = "MaillotHalterBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "HalterPrincessBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Select Case udtStyle.ULength
                                    Case 0, 1 'waistline
                                        sSymbolName = "EmpirePrincess"
                                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                End Select
                        End Select

                    ' Plunge, inset bra top, one shoulder, cut out and ballerina each place one
                    ' symbol and ignore FDarts and ULength in this switch.
                    Case "Plunge"
                        'necklines
                        sSymbolName = "MaillotPlunge"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    ' Uses the same back symbol as Halter but never adds a princess seam.
                    Case "Inset Bra Top" 'halter back

                        'necklines
                        sSymbolName = "MaillotHalterBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "One Shoulder"
                        'necklines
                        sSymbolName = "MaillotOneShoulderBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "Cut Out"
                        sSymbolName = "MaillotTank" 'same for now as no princess
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "Ballerina"
                        sSymbolName = "MaillotBallerinaBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    ' Spaghetti strap has no symbols of its own; it reuses the bandeau back and
                    ' the halter princess symbol.
                    Case "Spaghetti Strap"
                        sSymbolName = "MaillotBandeauBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "HalterPrincessBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Select Case udtStyle.ULength
                                    Case 0, 1 'waistline
                                        sSymbolName = "EmpirePrincess"
                                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                End Select
                        End Select

                End Select

                ' Runs after whichever style case matched, including a style name not listed
                ' above. ULength 3 adds Empireline and 1 adds Waistline; 0 and any other value add
                ' no seam here.
                Select Case udtStyle.ULength
                    Case 3 'empireline
                        sSymbolName = "Empireline"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                    Case 1 'waistline
                        sSymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                End Select

                'add leotard back drawing
                GetLeotardLegStyleBackDrawing()

            ' Bikini places bodice symbols only: no ULength seams, no leotard call and no panty
            ' call. The bottom-style and racing back sections after the silhouette switch still
            ' apply to it.
            Case "Bikini"

                Select Case udtStyle.StyleName
                    Case "Tank"
                        'necklines
                        If udtStyle.BNeckline <> 15 Then
                            ' Same racing back guard as the maillot tank; FDarts picks a plain or
                            ' princess tank, and no empire princess is added.
                            Select Case udtStyle.FDarts
                                Case 0
                                    sSymbolName = "BikiniTank"
                                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Case 1
                                    sSymbolName = "BikiniPrincessTank"
                                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                            End Select
                        End If

                    ' Bandeau and spaghetti strap are identical here: the tankini bandeau back
                    ' plus the off-shoulder back, and the halter princess when FDarts is 1.
                    Case "Bandeau"
                        sSymbolName = "TankiniBandeauBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        sSymbolName = "BikiniOffShoulderBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "HalterPrincessBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End Select


                    Case "Halter"
                        'necklines
                        sSymbolName = "BikiniHalterBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "One Shoulder"
                        'necklines
                        sSymbolName = "BikiniOneShoulderBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "Spaghetti Strap"
                        sSymbolName = "TankiniBandeauBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        sSymbolName = "BikiniOffShoulderBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "HalterPrincessBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End Select

                    ' String, gathered band, horizontal bra and seamless each map to exactly one
                    ' symbol.
                    Case "W1102-W", "W1102-C"
                        sSymbolName = "BikiniString"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "Gathered Band"
                        sSymbolName = "GatheredBand"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "Horizontal Bra"
                        sSymbolName = "BikiniHorizontal"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case "Seamless"
                        sSymbolName = "BikiniSeamless"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)


                End Select

            ' Tankini mirrors the maillot bodice logic with tankini symbols. It then adds a
            ' princess short, waist or empire seams, and the upper part of the bottom by LStyle,
            ' which may pull in the panty drawing.
            Case "Tankini"

                Select Case udtStyle.StyleName

                    Case "Tank"
                        'necklines
                        If udtStyle.BNeckline <> 15 Then
                            Select Case udtStyle.FDarts
                                Case 0
                                    sSymbolName = "TankiniTank"
                                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Case 1
                                    sSymbolName = "TankiniPrincessTank"
                                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                    Select Case udtStyle.ULength
                                        Case 0, 1 'waistline, high waist
                                            sSymbolName = "EmpirePrincess"
                                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                    End Select
                            End Select
                        End If


                    ' With FDarts 1 and ULength 0, this case ends up with TankiniBandeauBack,
                    ' BandeauPrincess and EmpirePrincess, and then PrincessShort from the check
                    ' after the switch.
                    Case "Bandeau"
                        'necklines
                        sSymbolName = "TankiniBandeauBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "BandeauPrincess"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Select Case udtStyle.ULength
                                    Case 0, 1 'waistline, high waist
                                        sSymbolName = "EmpirePrincess"
                                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                End Select
                        End Select


                    ' The W1101 style codes take the halter back, following the same princess and
                    ' empire princess rules as the maillot halter.
                    Case "W1101-W", "W1101-C"
                        sSymbolName = "TankiniHalterBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "HalterPrincessBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Select Case udtStyle.ULength
                                    Case 0, 1 'waistline
                                        sSymbolName = "EmpirePrincess"
                                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                End Select
                        End Select

                    Case "Inset Bra Top" ''notknows as halter back is better
                        'necklines
                        sSymbolName = "TankiniHalterBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)


                    Case "One Shoulder"
                        'necklines
                        sSymbolName = "TankiniOneShoulderBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    ' WaistFit 3 chooses the straight ballerina back, matching the later Classic
                    ' rule where WaistFit 3 means straight sides; every other value is drawn
                    ' fitted.
                    Case "Ballerina"
                        'pantybackneckline
                        Select Case udtStyle.WaistFit
                            Case 3
                                sSymbolName = "TankiniBallStraightBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                            Case Else
                                sSymbolName = "TankiniBallFittedBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End Select

                    Case "Spaghetti Strap"
                        sSymbolName = "TankiniBandeauBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        ' With princess darts, spaghetti strap gets both the off-shoulder princess
                        ' and the halter princess symbol before the empire princess check.
                        Select Case udtStyle.FDarts
                            Case 1
                                sSymbolName = "TankiniPrincessOffShld"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                                sSymbolName = "HalterPrincessBack"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                Select Case udtStyle.ULength
                                    Case 0, 1 'waistline
                                        sSymbolName = "EmpirePrincess"
                                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                                End Select
                        End Select

                End Select

                ' Checked after the style switch, so it applies to any tankini style name. And
                ' evaluates both comparisons, which only read fields here. ULength 0 gets this
                ' princess short and no seam from the next switch.
                If udtStyle.FDarts = 1 And udtStyle.ULength = 0 Then 'princess short thong
                    sSymbolName = "PrincessShort"
                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                End If

                ' Same mapping as the maillot block: ULength 1 adds Waistline, 3 adds Empireline,
                ' and any other value adds nothing.
                Select Case udtStyle.ULength
                    Case 1
                        sSymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                    Case 3
                        sSymbolName = "Empireline"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                End Select

                'waistline bottoms only!!!!
                Select Case udtStyleText.LStyle

                    ' Midriff places a waistline independently of the ULength check above, then
                    ' the fitted upper side, then the panty drawing.
                    Case "Midriff"
                        ' lower bottom if shorts that has a waistline
                        sSymbolName = "Waistline"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        sSymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        GetSwimwearPantyBackDrawing()

                    ' Classic adds only the hip cut and the fitted upper side here; its lower side
                    ' comes from the Classic case after the silhouette switch, chosen by WaistFit.
                    Case "Classic"

                        sSymbolName = "HipCut"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        sSymbolName = "FittedUpperSide"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    ' Gathered and slash waist both use the empire upper side and then the panty
                    ' drawing; their lower shapes come from the matching cases of the next switch.
                    Case "Gathered"
                        sSymbolName = "EmpireUpperSide" 'same
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        'panty back
                        GetSwimwearPantyBackDrawing()
                    Case "Slash Waist"
                        sSymbolName = "EmpireUpperSide" 'same
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        'panty back
                        GetSwimwearPantyBackDrawing()
                End Select

        End Select 'silhouette

        'place lower bottom if skirt that has a waistline
        Select Case udtStyleText.LStyle

            ' This switch sits outside the silhouette switch, so it runs for every silhouette.
            ' WaistFit 3 gives straight lower sides, and any other value gives fitted lower sides.
            Case "Classic"

                ''  length of 1 waistline bottoms only!!!!

                ''''fit
                Select Case udtStyle.WaistFit
                    Case 3 ' place straight sides 
                        sSymbolName = "StraightSide"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                    Case Else  ''''place all else as fitted sides
                        sSymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                End Select

            ' HemlineSweep 2 places nothing at all for gored. Any other value adds fitted lower
            ' sides and the princess short, plus the empire princess first when ULength is 3.
            Case "Gored"
                ' lower bottom if shorts that has a waistline
                Select Case udtStyle.HemlineSweep
                    Case 2     '  graded shapes not allowed bottoms only!!!!

                    Case Else

                        'if empire then place empire princess 
                        Select Case udtStyle.ULength
                            Case 3
                                sSymbolName = "EmpirePrincess"
                                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End Select

                        sSymbolName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        sSymbolName = "PrincessShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                End Select

            ' ULength 3 picks the empire gathered skirt; every other length, including 0 and 1,
            ' gets the short gathered skirt.
            Case "Gathered"
                ' lower bottom if shorts that has a waistline
                'only length 1 waistline bottoms only!!!!
                Select Case udtStyle.ULength
                    Case 3
                        sSymbolName = "EmpireGatheredSkirt"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                    Case Else
                        sSymbolName = "GatheredSkirtShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                End Select

            ' Flounced, handkerchief and scarf hem each place one fixed symbol whatever the length
            ' or fit.
            Case "Flounced"

                ''''''' gathered
                sSymbolName = "FlounceShort"
                PlaceBackDrawingSymbolBP(sSymbolName, p2d)

            Case "Handkerchief"
                '''''''''gored
                sSymbolName = "HandkerchiefShort"
                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
            Case "Scarf Hem"
                '''''''''gored
                sSymbolName = "ScarfHemShort"
                PlaceBackDrawingSymbolBP(sSymbolName, p2d)
            ' Same split as the gathered skirt: empire for ULength 3, and the short slash waist
            ' back for every other value.
            Case "Slash Waist"

                '''''''''gored
                Select Case udtStyle.ULength
                    Case 3
                        sSymbolName = "EmpireSlashWaistBack"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                    Case Else
                        sSymbolName = "SlashWaistBackShort"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                End Select


        End Select


        ''place racing back necklines, else the other necklines
        If udtStyle.BNeckline = 15 Then
            ' BNeckline 15 selects the racing back for the current silhouette, and any other
            ' silhouette gets none. Tank styles skipped their own back earlier under this same
            ' test, so they end up with only the racing back.
            Select Case udtStyleText.Silhouette
                Case "Maillot"
                    sSymbolName = "MaillotRacingBack"
                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                Case "Tankini"
                    sSymbolName = "TankiniRacingBack"
                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                Case "Bikini"
                    sSymbolName = "BikiniRacingBack"
                    PlaceBackDrawingSymbolBP(sSymbolName, p2d)
            End Select
        Else  'not racing 
            ' When it is not a racing back, only the W1100 maillot codes get the separate neckline
            ' drawing. All other styles rely on the neckline symbols already placed in their style
            ' cases.
            Select Case udtStyle.StyleName
                Case "W1100-W", "W1100-C"
                    'necklines
                    GetSwimwearNecklineBackDrawing()
            End Select
        End If

        'deselect everything
        ReturnVal = CADImageBack.DeSelectAll()
        ' Clears only the local alias; the control is still reached through gsDrawBackCAD for the
        ' final steps.
        CADImageBack = Nothing

        'Turn back on to see changes
        gsDrawBackCAD.Visible = True
        ' Zooms only once every symbol from this pass is in place and the control is visible
        ' again.
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Adds panty back symbols to the drawing already in progress. It neither clears nor hides the
    ''' control, so it is meant to run inside GetSwimwearBackDrawing, where the canvas is already
    ''' hidden. For example, Bikinis with leg style 3 and LDarts 1 places BikiniHigh and then
    ''' PrincessBikiniHigh.
    ''' </summary>
    Friend Sub GetSwimwearPantyBackDrawing()

        ' after this put all back neckline symbols
        Dim p2d As Point2d
        Dim sSymbolName As String

        ' A panty style not listed here, or an empty one, matches no case and adds nothing.
        Select Case udtStyleText.PantyStyle

            Case "Briefs"
                '''''horizontal positioning
                Select Case udtStyle.LeotardLegStyle
                    ' LeotardLegStyle 1 to 4 picks the hip, high hip, high or thigh cut, and any
                    ' other value places nothing. Each case places the cut, then its princess
                    ' version only when LDarts is exactly 1.
                    Case 1
                        ''' Hip Line
                        sSymbolName = "BriefHip"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)

                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessHipCut"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 2
                        '''' high hip line
                        sSymbolName = "BriefHighHip"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessHighHipCut"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 3
                        '''' high line
                        sSymbolName = "BriefHigh"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessHighCut"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 4
                        '''' thigh line
                        sSymbolName = "BriefThigh"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessThighCut"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If
                End Select

            ' Hip huggers follow the same 1 to 4 leg style and LDarts pattern with hip hugger
            ' symbols.
            Case "Hip Huggers"
                '''''horizontal positioning
                Select Case udtStyle.LeotardLegStyle
                    Case 1
                        '''' Hip Line
                        sSymbolName = "HipHuggerHip"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessHipHuggerHip"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 2
                        '''' high hip line
                        sSymbolName = "HipHuggerHighHip"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessHipHuggerHighHip"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 3
                        '''' high line
                        sSymbolName = "HipHuggerHigh"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessHipHuggerHighCut"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 4
                        '''' thigh line
                        sSymbolName = "HipHuggerThigh"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessHipHuggerThigh"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If
                End Select

            ' Bikinis follow the same pattern; these are panty cut symbols and are separate from
            ' the bikini bodice symbols placed by the silhouette switch.
            Case "Bikinis"
                '''''horizontal positioning
                Select Case udtStyle.LeotardLegStyle
                    Case 1
                        '''' Hip Line
                        sSymbolName = "BikiniHip"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessBikiniHip"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 2
                        '''' high hip line
                        sSymbolName = "BikiniHighHip"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessBikiniHighHip"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 3
                        '''' high line
                        sSymbolName = "BikiniHigh"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessBikiniHigh"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If

                    Case 4
                        '''' thigh line
                        sSymbolName = "BikiniThigh"
                        PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        '''a princess line
                        If udtStyle.LDarts = 1 Then
                            sSymbolName = "PrincessBikiniThigh"
                            PlaceBackDrawingSymbolBP(sSymbolName, p2d)
                        End If
                End Select

            ' Shorty, string bikini and thong ignore LeotardLegStyle and LDarts and place one
            ' symbol each.
            Case "Shorty"
                '''' shorty  thigh line
                sSymbolName = "Shorty"
                PlaceBackDrawingSymbolBP(sSymbolName, p2d)

            Case "String Bikini"
                sSymbolName = "StringBikini"
                PlaceBackDrawingSymbolBP(sSymbolName, p2d)

            Case "Thong"
                sSymbolName = "Thong"
                PlaceBackDrawingSymbolBP(sSymbolName, p2d)

        End Select

    End Sub


End Module
