' Picks and places the front-view drawing symbols for an activewear lower garment from the current
' style settings, then calls the hemline and pocket drawing routines and shows the result. The
' style text in udtStyleText.LStyle chooses a branch. Each branch places a base side symbol, then
' adds symbols chosen by udtStyle fields such as PantLenOption, PantLegStyle, ULength, FDarts and
' PantsHemline. Every symbol goes through PlaceDrawingSymbolBP by key name, so the keys here must
' match the names that routine looks up. The shared drawing gsDrawFrontCAD is deselected, made
' visible and zoomed only after all symbols, hemline and pocket parts are placed.
Partial Module modPMVDrawings

    ''' <summary>
    ''' Takes no arguments and reads only the shared style records, so udtStyle and udtStyleText
    ''' must be filled before the call. Symbols pile up in call order, one PlaceDrawingSymbolBP call
    ''' per key, and nothing in this routine removes symbols placed earlier.
    ''' </summary>
    Friend Sub GetActivewearPantsDrawing()
        ' Passed unchanged to every PlaceDrawingSymbolBP call and never assigned here, so every
        ' symbol gets the same point value.
        Dim udtPoint2d As Point2d
        'pants
        Dim sKeyName As String

        Dim PantLength As Integer

        ' Read once into a local. Values 1 to 5 choose the shorts, Bermuda, knee, capri and
        ' full-length keys in the branches below; any other value places no length symbol at all.
        PantLength = udtStyle.PantLenOption

        ' Branches on the exact style text. A style not listed here places no symbols, but the
        ' pocket drawing and the view refresh at the end still run. Example: Classic, ULength 0,
        ' FDarts 9, PantLength 5, PantLegStyle 3, PantsHemline 2 places FittedLowerSide,
        ' PrincessWaist, TrouserFlared and SlackFlared, then draws the hemline and pockets.
        Select Case udtStyleText.LStyle
            Case "Classic", "No Sideseam Pants", "Chevron Pants", "Bike Pants"
                sKeyName = "FittedLowerSide"
                ' The base side symbol is placed before any other symbol in every listed style
                ' branch.
                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)

                ' Princess seam and trouser length symbols are added only when ULength is 0 and
                ' FDarts is 8, 9, 12 or 13. Otherwise this style group gets only the side symbol,
                ' the hem length symbol and any Bike or Chevron extra.
                If udtStyle.ULength = 0 Then
                    Select Case udtStyle.FDarts
                        Case 8, 9, 12, 13
                            sKeyName = "PrincessWaist"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            If udtStyle.ULength = 3 Then
                                sKeyName = "EmpirePrincess"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            End If
                            ' For full length (5), leg styles 2 and 4 share the plain Trousers
                            ' key, while 1, 3 and 5 each have their own key. Any other leg style
                            ' adds no trouser symbol.
                            Select Case PantLength
                                Case 1
                                    sKeyName = "TrousersShorts"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 2
                                    sKeyName = "TrousersBermuda"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 3
                                    sKeyName = "TrousersKnee"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 4
                                    sKeyName = "TrousersCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 5
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4
                                            sKeyName = "Trousers"
                                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                        Case 1
                                            sKeyName = "TrouserSlim"
                                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                        Case 3
                                            sKeyName = "TrouserFlared"
                                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                        Case 5
                                            sKeyName = "TrouserBootCut"
                                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                    End Select
                            End Select
                    End Select
                End If

                ' A hemline value of 5 skips every length-specific symbol in this block. Any other
                ' value adds one symbol keyed by length and, for capri and full length, by leg
                ' style. Example: PantLength 4 with PantLegStyle 5 places BootCutCapri.
                If udtStyle.PantsHemline <> 5 Then
                    Select Case PantLength

                        Case 1
                            sKeyName = "Shorts"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)

                        Case 2
                            sKeyName = "Bermuda"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)

                        Case 3
                            sKeyName = "Knee"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)

                        Case 4
                            ' Leg styles 1 to 5 each map to their own capri key. A value outside 1
                            ' to 5 places nothing.
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sKeyName = "Capri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 1
                                    sKeyName = "SlimCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 3
                                    sKeyName = "FlaredCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 5
                                    sKeyName = "BootCutCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 4
                                    sKeyName = "StraightCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            End Select

                        Case 5
                            ' Same mapping as capri, but with the full-length slack keys. Example:
                            ' leg style 4 places SlackStraight.
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sKeyName = "SlackTaperedLong"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 1
                                    sKeyName = "SlackSlimLong"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 3
                                    sKeyName = "SlackFlared"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 4
                                    sKeyName = "SlackStraight"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 5
                                    sKeyName = "SlackBootCut"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)

                            End Select
                    End Select
                End If

                ' These style checks run after the shared length logic, so Bike and Chevron styles
                ' get both the general symbols and their own extra one.
                If udtStyleText.LStyle = "Bike Pants" Then
                    sKeyName = "BikePants"
                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                End If

                If udtStyleText.LStyle = "Chevron Pants" Then
                    ' Only slim, flared and boot-cut leg styles (1, 3, 5) have a chevron symbol.
                    ' Leg styles 2 and 4 add nothing here.
                    Select Case udtStyle.PantLegStyle
                        Case 1
                            sKeyName = "ChevronSlim"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 3
                            sKeyName = "ChevronFlared"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 5
                            sKeyName = "ChevronBootCut"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    End Select
                End If

            ' Same layering as the princess path above, but the princess waist and trouser length
            ' symbols are placed whatever the ULength and FDarts values are.
            Case "Princess Pants"
                sKeyName = "FittedLowerSide"
                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                sKeyName = "PrincessWaist"
                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                ' ULength 3 adds an empire seam symbol after the princess waist symbol.
                If udtStyle.ULength = 3 Then
                    sKeyName = "EmpirePrincess"
                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                End If
                Select Case PantLength
                    Case 1
                        sKeyName = "TrousersShorts"
                        PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    Case 2
                        sKeyName = "TrousersBermuda"
                        PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    Case 3
                        sKeyName = "TrousersKnee"
                        PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    Case 4
                        sKeyName = "TrousersCapri"
                        PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    Case 5
                        Select Case udtStyle.PantLegStyle
                            Case 2, 4
                                sKeyName = "Trousers"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            Case 1
                                sKeyName = "TrouserSlim"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            Case 3
                                sKeyName = "TrouserFlared"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            Case 5
                                sKeyName = "TrouserBootCut"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        End Select
                End Select

                If udtStyle.PantsHemline <> 5 Then
                    ' Repeats the hem-length mapping of the first branch, so edits to one mapping
                    ' usually need the same change in the others.
                    Select Case PantLength
                        Case 1
                            sKeyName = "Shorts"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 2
                            sKeyName = "Bermuda"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 3
                            sKeyName = "Knee"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 4
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sKeyName = "Capri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 1
                                    sKeyName = "SlimCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 3
                                    sKeyName = "FlaredCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 5
                                    sKeyName = "BootCutCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 4
                                    sKeyName = "StraightCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            End Select
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sKeyName = "SlackTaperedLong"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 1
                                    sKeyName = "SlackSlimLong"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 3
                                    sKeyName = "SlackFlared"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 4
                                    sKeyName = "SlackStraight"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 5
                                    sKeyName = "SlackBootCut"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            End Select
                    End Select
                End If

            Case "Side Panel Pants"
                sKeyName = "FittedLowerSide"
                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                ' The hip curve symbol takes the place of the princess waist used by the other
                ' fitted styles.
                sKeyName = "PanelHipCurve"
                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                ' ULength 3 adds the side panel's own empire symbol rather than the princess one.
                If udtStyle.ULength = 3 Then
                    sKeyName = "EmpireSidePanel"
                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                End If
                Select Case PantLength
                    Case 1
                        sKeyName = "PanelPantShorts"
                        PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    Case 2
                        sKeyName = "PanelPantBermuda"
                        PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    Case 3
                        sKeyName = "PanelPantKnee"
                        PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                    ' Side panel capri and full-length keys only separate slim (leg style 1) from
                    ' everything else through Case Else. Flared, boot-cut, straight and even
                    ' out-of-range values all share the plain panel key.
                    Case 4
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                sKeyName = "PanelPantSlimCapri"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            Case Else
                                sKeyName = "PanelPantCapri"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        End Select
                    Case 5
                        ' Example: PantLength 5 with PantLegStyle 3 falls to Case Else and places
                        ' PanelPant.
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                sKeyName = "PanelPantSlim"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            Case Else
                                sKeyName = "PanelPant"
                                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        End Select
                End Select

                ' Here only leg styles 1, 2 and 4 add a capri or full-length hem symbol. Leg
                ' styles 3 and 5 place none in this block, while shorts, Bermuda and knee behave
                ' as in the other branches.
                If udtStyle.PantsHemline <> 5 Then
                    Select Case PantLength
                        Case 1
                            sKeyName = "Shorts"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 2
                            sKeyName = "Bermuda"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 3
                            sKeyName = "Knee"
                            PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                        Case 4
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sKeyName = "Capri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 1
                                    sKeyName = "SlimCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 4
                                    sKeyName = "StraightCapri"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            End Select
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    sKeyName = "SlackTaperedLong"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 1
                                    sKeyName = "SlackSlimLong"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                                Case 4
                                    sKeyName = "SlackStraight"
                                    PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                            End Select
                    End Select
                End If

            ' Briefs and booty shorts use just two fixed symbols, whatever the length, leg style,
            ' hemline or ULength.
            Case "Briefs", "Booty Shorts"
                sKeyName = "FittedLowerSide"
                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)
                sKeyName = "Briefs"
                PlaceDrawingSymbolBP(sKeyName, udtPoint2d)

        End Select

        ' Hemline drawing runs for the same six styles handled by the first three branches.
        ' Briefs, booty shorts and unlisted styles skip it. A style added to the Select Case above
        ' also needs adding here if it should get a hemline.
        If udtStyleText.LStyle = "Classic" Or udtStyleText.LStyle = "No Sideseam Pants" Or udtStyleText.LStyle = "Princess Pants" Or udtStyleText.LStyle = "Side Panel Pants" Or udtStyleText.LStyle = "Bike Pants" Or udtStyleText.LStyle = "Chevron Pants" Then
            Call GetPantsHemlineDrawing()
        End If

        ' Pockets are drawn for every style, including unlisted ones, after the hemline step.
        Call GetPantsPocketDrawing()

        ' Clears any selection before the drawing is shown.
        gsDrawFrontCAD.DeSelectAll()

        gsDrawFrontCAD.Visible = True
        ' Zooming after the view is made visible fits every placed symbol, including the hemline
        ' and pocket parts, into the view.
        gsDrawFrontCAD.ZoomAllTool()

    End Sub

End Module
