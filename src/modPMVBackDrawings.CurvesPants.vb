' Builds the back-view drawing of a lower garment on the back CAD canvas by placing named symbols
' chosen from the current style settings. The single method hides and clears the canvas and works
' out a length option. It then places symbols in a fixed order: body outline and leg or skirt
' pieces for the style name, hemline symbols for some pants and skirts, waist and closure symbols,
' and finally back pockets. Every symbol goes through PlaceBackDrawingSymbolBP with the same Base0
' value, so only the chosen names vary. The canvas is shown again and zoomed to fit only after
' every placement has run.
Partial Module modPMVBackDrawings

    ''' <summary>
    ''' Takes no parameters and reads udtStyle, udtStyleText and udtSetting instead, so those must
    ''' describe the current garment before the call; it replaces whatever the back canvas held with
    ''' the symbols for that garment and leaves the view fitted to them.
    ''' </summary>
    Friend Sub GetCurvesPantsBackDrawing(
)
        ' Base0 is never assigned in this method, so every placement call receives the same value
        ' and the symbols placed differ only by name.
        Dim Base0 As Point2d
        Dim strSymName As String
        ' lngTmpMH holds the length option used by every length-dependent choice below; the pants
        ' branches read 1 to 5 as Shorts, Bermuda, Knee, Capri and Regular, while the skirt
        ' branches handle only 2 and 3.
        Dim lngTmpMH As Integer
        ' The With block below works through this local name, while visibility and zoom at the end
        ' go through gsDrawBackCAD by name.
        Dim gscDrawBack = gsDrawBackCAD
        ' For styles whose numeric code exceeds 12 the length option is not read from
        ' PantLenOption but derived from measurements, and it can only come out as 2 or 3, the two
        ' values the skirt branches handle. Example: KneeDepth 22 and FinLength 28 gives 28 > 27,
        ' so 3; FinLength 27 is not greater than 27, so 2.
        If udtStyle.LStyle > 12 Then
            If udtSetting.FinLength > udtSetting.KneeDepth + 5 Then
                lngTmpMH = 3
            Else
                lngTmpMH = 2
            End If
        Else
            ' Otherwise the stored pant length option is used as is; a value that a branch's
            ' Select Case does not list simply places no length symbol in that branch.
            lngTmpMH = udtStyle.PantLenOption
        End If

        With gscDrawBack
            ' Hides the canvas while it is rebuilt; it is made visible again only after pockets
            ' are placed and the selection is cleared at the end.
            gsDrawBackCAD.Visible = False
            ' Clearing first stops symbols from a previous style remaining under the new ones,
            ' since every branch below only adds symbols.
            .ClearDrawing()

            ' The style is chosen by its text name in udtStyleText.LStyle, while length, leg
            ' style, crotch cut, hemline, waist and closure come from the numeric fields of
            ' udtStyle.
            With udtStyleText
                Select Case .LStyle
                    ' These five pants share one path: body and crotch, then a trouser outline
                    ' only for one crotch cut, then an optional hem symbol, then extra symbols for
                    ' Bike and Chevron pants only.
                    Case "Pull On Pants", "No Sideseam Pants", "Stretch Yoke Pants", "Chevron Pants", "Bike Pants"
                        strSymName = "FittedLowerSide"
                        ' FittedLowerSide and PantCrotch are placed first for every pants style in
                        ' this block, whatever the length or leg style.
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        '#24124 Code been updated to reflect hemline selers bug received followed by requirements
                        Select Case udtStyle.CrotchCut
                            ' The trouser outline is drawn only when CrotchCut is 2; any other
                            ' crotch cut leaves just the body, crotch and hem symbols. The four
                            ' shorter lengths pick one symbol each, and Regular picks by leg
                            ' style.
                            Case 2 ''3rd Aug 2015: Change for Pants Hemline options

                                Select Case lngTmpMH
                                    Case 1 'Shorts
                                        strSymName = "TrousersShorts"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    Case 2 'Bermuda
                                        strSymName = "TrousersBermuda"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    Case 3 'Knee
                                        strSymName = "TrousersKnee"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    ' Capri uses a single outline for every leg style here, unlike
                                    ' the hem table below, which has one capri symbol per leg
                                    ' style.
                                    Case 4 'Capri
                                        strSymName = "TrousersCapri"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    Case 5 'Regular
                                        Select Case udtStyle.PantLegStyle
                                            ' Tapered and Straight share the same outline; those
                                            ' two leg styles are told apart only by the hem
                                            ' symbols below.
                                            Case 2, 4 'Tapered, Straight
                                                strSymName = "Trousers"
                                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                            Case 1 'Slim
                                                strSymName = "TrouserSlim"
                                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                            Case 3 'Flared
                                                strSymName = "TrouserFlared"
                                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                            Case 5 'BootCut
                                                strSymName = "TrouserBootCut"
                                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        End Select
                                End Select

                        End Select

                        ' Hem symbols are skipped entirely when PantsHemline is 5; otherwise they
                        ' follow the same length option, and for Capri and Regular each of the
                        ' five leg styles has its own symbol. Example: length 4 with leg style 3
                        ' places FlaredCapri.
                        If udtStyle.PantsHemline <> 5 Then
                            Select Case lngTmpMH
                                Case 1 'Shorts
                                    strSymName = "Shorts"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 2 'Bermuda
                                    strSymName = "Bermuda"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 3 'Knee
                                    strSymName = "Knee"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 4 'Capri
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'Tapered
                                            strSymName = "Capri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 1 'Slim
                                            strSymName = "SlimCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 3 'Flared
                                            strSymName = "FlaredCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 5 'BootCut
                                            strSymName = "BootCutCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 4 'Straight
                                            strSymName = "StraightCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    End Select
                                Case 5 'Regular
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'Tapered
                                            strSymName = "SlackTaperedLong"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 1 'Slim
                                            strSymName = "SlackSlimLong"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 3 'Flared
                                            strSymName = "SlackFlared"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 4 'Straight
                                            strSymName = "SlackStraight"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 5 'BootCut
                                            strSymName = "SlackBootCut"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    End Select
                            End Select
                        End If
                        ''#13823 - Direction needed for Bike and Chevron pants (18th January 2023)
                        If .LStyle = "Bike Pants" Then
                            ' Bike Pants receive this one extra symbol on top of the shared pants
                            ' symbols, whatever the length.
                            strSymName = "BikePants"
                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End If
                        If .LStyle = "Chevron Pants" Then
                            ' Only leg styles 1, 3 and 5 add a Chevron symbol; Tapered or Straight
                            ' Chevron pants get just the shared pants symbols.
                            Select Case udtStyle.PantLegStyle
                                'As of now, CH VH only slim(T6), flared(N3) & boot cut(U1)
                                Case 1
                                    strSymName = "ChevronSlim"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 3
                                    strSymName = "ChevronFlared"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 5
                                    strSymName = "ChevronBootCut"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                            End Select
                        End If

                        If .LStyle = "Puzzle" Then   ' ive confirmed this style doesnt seem to exist, the code just in case its used elsewhere so will leave in place
                            ' LStyle = "Puzzle" is not called for front or for pocket drawing.
                            Select Case lngTmpMH
                                Case 4 'Capri
                                    strSymName = "PuzzleCapri"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 5 'Regular
                                    strSymName = "Puzzle"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                            End Select

                        End If

                    ' Princess Pants follow the same pattern as the shared pants block but add
                    ' PrincessWaist and always draw the trouser outline, with no CrotchCut check.
                    Case "Princess Pants"
                        ' LStyle = "Princess Pants" is not called for front or for pocket drawing.

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PrincessWaist"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        ' This length and leg-style table is identical to the CrotchCut 2 outline
                        ' table in the shared pants block, symbol for symbol.
                        Select Case lngTmpMH
                            Case 1 'Shorts
                                strSymName = "TrousersShorts"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 2 'Bermuda
                                strSymName = "TrousersBermuda"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Knee
                                strSymName = "TrousersKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 4 'Capri
                                strSymName = "TrousersCapri"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 5 'Pants
                                Select Case udtStyle.PantLegStyle
                                    Case 2, 4 'Tapered, Straight
                                        strSymName = "Trousers"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    Case 1 'Slim
                                        strSymName = "TrouserSlim"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    Case 3 'Flared
                                        strSymName = "TrouserFlared"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    Case 5 'BootCut
                                        strSymName = "TrouserBootCut"
                                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                                End Select
                        End Select

                        ' Hem symbols match the shared pants block case for case, and are again
                        ' skipped when PantsHemline is 5.
                        If udtStyle.PantsHemline <> 5 Then
                            Select Case lngTmpMH
                                Case 1 'Shorts
                                    strSymName = "Shorts"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 2 'Bermuda
                                    strSymName = "Bermuda"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 3 'Knee
                                    strSymName = "Knee"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 4 'Capri
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'Tapered
                                            strSymName = "Capri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 1 'Slim
                                            strSymName = "SlimCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 3 'Flared
                                            strSymName = "FlaredCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 5 'BootCut
                                            strSymName = "BootCutCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 4 'Straight
                                            strSymName = "StraightCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    End Select
                                Case 5 'Regular
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'Tapered
                                            strSymName = "SlackTaperedLong"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 1 'Slim
                                            strSymName = "SlackSlimLong"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 3 'Flared
                                            strSymName = "SlackFlared"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 4 'Straight
                                            strSymName = "SlackStraight"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 5 'BootCut
                                            strSymName = "SlackBootCut"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    End Select
                            End Select
                        End If

                    ' Sweat Pants get one length symbol of their own and ignore leg style; they
                    ' are also left out of the pants hemline call further down.
                    Case "Sweat Pants"

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        'Whenever a change is being done please check the same in front drawing also.
                        Select Case lngTmpMH
                            ' Each length maps to exactly one sweat pant symbol; a length option
                            ' outside 1 to 5 leaves only body and crotch.
                            Case 1 'Shorts
                                strSymName = "SweatPantShorts"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 2 'Bermuda
                                strSymName = "SweatPantBermuda"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Knee
                                strSymName = "SweatPantKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 4 'Capri
                                strSymName = "SweatPantCapri"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 5 'Pants
                                strSymName = "SweatPants"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    ' Leggings mirror Sweat Pants with their own symbol names, but unlike Sweat
                    ' Pants they do get the pants hemline drawing below.
                    Case "Leggings"

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        'Whenever a change is being done please check the same in front drawing also.
                        Select Case lngTmpMH
                            Case 1 'Shorts
                                strSymName = "LeggingsShorts"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 2 'Bermuda
                                strSymName = "LeggingsBermuda"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Knee
                                strSymName = "LeggingsKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 4 'Capri
                                strSymName = "LeggingsCapri"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 5 'Pants
                                strSymName = "Leggings"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    ' Side Panel Pants add PanelHipCurve and choose the panel outline only between
                    ' Slim and everything else, so Tapered, Flared, Straight and BootCut share
                    ' PanelPantCapri or PanelPant.
                    Case "Side Panel Pants"

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PanelHipCurve"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        Select Case lngTmpMH
                            Case 1 'Shorts
                                strSymName = "PanelPantShorts"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 2 'Bermuda
                                strSymName = "PanelPantBermuda"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Knee
                                strSymName = "PanelPantKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 4 'Capri
                                ' The name is chosen first and placed once after the inner Select,
                                ' so every leg style places exactly one capri panel symbol.
                                Select Case udtStyle.PantLegStyle
                                    Case 1 'Slim
                                        strSymName = "PanelPantSlimCapri"
                                    Case Else
                                        strSymName = "PanelPantCapri"
                                End Select
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 5 'Pants
                                Select Case udtStyle.PantLegStyle
                                    Case 1 'Slim
                                        strSymName = "PanelPantSlim"
                                    Case Else
                                        strSymName = "PanelPant"
                                End Select
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                        ' The hem table here is shorter than in the other pants: Capri and Regular
                        ' cover only leg styles 2, 1 and 4, so Flared and BootCut side panel pants
                        ' place no hem symbol of this kind. Example: length 5 with leg style 3
                        ' places nothing in this block.
                        If udtStyle.PantsHemline <> 5 Then
                            Select Case lngTmpMH
                                Case 1 'Shorts
                                    strSymName = "Shorts"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 2 'Bermuda
                                    strSymName = "Bermuda"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 3 'Knee
                                    strSymName = "Knee"
                                    PlaceBackDrawingSymbolBP(strSymName, Base0)
                                Case 4 'Capri
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'Tapered
                                            strSymName = "Capri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 1 'Slim
                                            strSymName = "SlimCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 4

                                            strSymName = "StraightCapri"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    End Select

                                Case 5 'Regular
                                    Select Case udtStyle.PantLegStyle
                                        Case 2 'Tapered
                                            strSymName = "SlackTaperedLong"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 1 'Slim
                                            strSymName = "SlackSlimLong"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                        Case 4 'Straight
                                            strSymName = "SlackStraight"
                                            PlaceBackDrawingSymbolBP(strSymName, Base0)
                                    End Select
                            End Select
                        End If

                    ' Boxers place only Shorty; they get no body or crotch symbols, no pants
                    ' hemline and, further down, no elastic waist symbols.
                    Case "Boxers"

                        strSymName = "Shorty"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                    ' Booty and Running Shorts place body, crotch and one back symbol, ignoring
                    ' length and leg style.
                    Case "Booty Shorts", "Running Shorts"

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "PantCrotch"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "BootyShortsBack"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                    ' Pull On Skirt draws the body, then for Knee or Long a straight outline
                    ' followed by its matching hem; any other length leaves only FittedLowerSide.
                    Case "Pull On Skirt"
                        ' LStyle = "Pull On Skirt" is not called for front or for pocket drawing.

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        Select Case lngTmpMH
                            ' In the skirt branches 2 reads as Knee and 3 as Long, while the pants
                            ' branches read 2 as Bermuda and 3 as Knee, so the same lngTmpMH value
                            ' is named differently per style.
                            Case 2 'Knee
                                strSymName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Long
                                strSymName = "StraightLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    ' Circle, Handkerchief and Slash Waist skirts place a single symbol for Knee
                    ' or Long and no FittedLowerSide, so that symbol alone forms the back view.
                    Case "Circle Skirt"

                        Select Case lngTmpMH
                            Case 2 'Knee
                                strSymName = "CircleSkirtKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Long
                                strSymName = "CircleSkirtLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    Case "Handkerchief Skirt"

                        Select Case lngTmpMH
                            Case 2 'Knee
                                strSymName = "HandkerchiefKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Long
                                strSymName = "HandkerchiefLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    ' Sarong ignores length, and it is also excluded from the elastic waist
                    ' symbols below.
                    Case "Sarong Skirt"

                        strSymName = "SarongSkirtBack"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                    Case "Slash Waist Skirt"

                        Select Case lngTmpMH
                            Case 2 'Knee
                                strSymName = "SlashWaistBackKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Long
                                strSymName = "SlashWaistBackLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    Case "Scarf Hem Skirt"
                        strSymName = "SkirtScarfHemBack"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                    ' Side Panel Skirt layers symbols: the straight body and hem as for Pull On
                    ' Skirt, then SidePrincessShort for any length, plus SidePrincessKnee for
                    ' Knee, and both SidePrincessKnee and SidePrincessLong for Long. Example:
                    ' length 3 places StraightLong, StraightLongHem, SidePrincessShort,
                    ' SidePrincessKnee and SidePrincessLong.
                    Case "Side Panel Skirt"

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        Select Case lngTmpMH
                            Case 2 'Knee
                                strSymName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Long
                                strSymName = "StraightLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                        strSymName = "SidePrincessShort"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)
                        Select Case lngTmpMH
                            Case 2 'Knee
                                strSymName = "SidePrincessKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Long
                                strSymName = "SidePrincessKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "SidePrincessLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    ' Stretch Yoke Skirt uses the same straight body and hem as Pull On Skirt; its
                    ' yoke is added by the waist section below.
                    Case "Stretch Yoke Skirt"

                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        Select Case lngTmpMH
                            Case 2 'Knee
                                strSymName = "StraightKnee"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "StraightKneeHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 3 'Long
                                strSymName = "StraightLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "StraightLongHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    ' Petticoat always places FlaredKnee; Long adds FlaredLong and its hem, while
                    ' any other length, not only 2, falls to FlaredKneeHem. Example: length 2
                    ' places FlaredKnee and FlaredKneeHem.
                    Case "Petticoat"
                        strSymName = "FittedLowerSide"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        strSymName = "FlaredKnee"
                        PlaceBackDrawingSymbolBP(strSymName, Base0)

                        Select Case lngTmpMH
                            Case 3 'Long
                                strSymName = "FlaredLong"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "FlaredLongHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case Else
                                strSymName = "FlaredKneeHem"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                End Select

                ' A second pass over the same style name, run after all body symbols exist; only
                ' these eight pants styles get the pants hemline drawing, so Sweat Pants, Boxers
                ' and the shorts do not.
                Select Case .LStyle
                    Case "Pull On Pants", "Princess Pants", "Side Panel Pants", "No Sideseam Pants", "Stretch Yoke Pants", "Bike Pants", "Chevron Pants", "Leggings"
                        GetPantsBackHemlineDrawing()
                End Select

                Select Case .LStyle
                    ' Only these four skirts get the hemline treatment drawing, and it is skipped
                    ' when HemlineTreatment is 6.
                    Case "Pull On Skirt", "Side Panel Skirt", "Stretch Yoke Skirt", "Petticoat"
                        '#1992: Variations19 - Skirts
                        If udtStyle.HemlineTreatment <> 6 Then
                            '#1527
                            GetHemlineTreatmentBackDrawing()
                        End If
                End Select

                ' Waist symbols depend on the numeric waist type; values other than 3, 10, 13 and
                ' 1 place no waist symbol here.
                Select Case udtStyle.LWaist
                    '#1527 - Variation 2 : Elastic and Draw String draw to be included in zalvaNia Edit
                    Case 3, 10, 13
                        Select Case .LStyle
                            ' Empty case: Sarong Skirt and Boxers get no symbol for these waist
                            ' types.
                            Case "Sarong Skirt", "Boxers"
                            Case "Stretch Yoke Pants", "Stretch Yoke Skirt"
                                strSymName = "StretchYoke"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            ' Every other style gets the elastic waist and the gathers, always
                            ' placed as a pair.
                            Case Else
                                strSymName = "ElasticWaist"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                                strSymName = "ElasticGathers"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                    ' Waistband path; stretch yoke styles still get StretchYoke here instead of
                    ' Waistband.
                    Case 1
                        ' Com4 - Also working for Stretch Yoke Pants and Stretch Yoke Skirt when the Waist style is Waistband
                        Select Case .LStyle
                            Case "Stretch Yoke Pants", "Stretch Yoke Skirt"
                                strSymName = "StretchYoke"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case Else
                                strSymName = "Waistband"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                        ' Closure is read only on the waistband path, so a zipper setting has no
                        ' effect on the back drawing when the waist is elastic; values 4 and 5
                        ' each place a zipper symbol, and others place none.
                        Select Case udtStyle.LClosure
                            Case 4
                                strSymName = "ZipperWaist"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                            Case 5
                                strSymName = "BackSideZipper"
                                PlaceBackDrawingSymbolBP(strSymName, Base0)
                        End Select

                End Select

            End With

            ' Pockets are placed for every style after the waist symbols, while the canvas is
            ' still hidden.
            GetPantsPocketBackDrawing()

            ' Clears any selection left by the placements; the result is stored in the shared
            ' ReturnVal rather than checked here.
            ReturnVal = .DeSelectAll
        End With

        ' Drops only the local name; the remaining lines work through gsDrawBackCAD directly.
        gscDrawBack = Nothing
        ' Shows the finished drawing and then fits the view to all placed symbols, so the zoom
        ' reflects the new garment rather than the previous one.
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

End Module
