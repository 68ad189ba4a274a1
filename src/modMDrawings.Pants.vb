' Builds the front sketch of a pants-type garment on gsDrawFrontCAD by placing named drawing
' symbols that the selections in udtStyle and udtStyleText call for. The canvas is hidden and
' cleared first. The body outline and leg shape are then chosen by StyleName, PantLenOption,
' PantLegStyle, CrotchCut and PantsHemline. After that come passes for sailor details, hemline,
' front darts, waistband with closure, and pockets. Each pass is a separate Select Case, so one
' style can collect symbols from several of them. The canvas is shown and zoomed again only after
' every pass. The back drawing is requested last.
Partial Module modMDrawings

    ''' <summary>
    ''' Builds the drawing by calling PlaceDrawingSymbolBP once per symbol name, in order. Each call
    ''' gets the same basePt, which this method never assigns. A selector value that no Case matches
    ''' places nothing for that step, and there is no error.
    ''' </summary>
    Sub GetMPantsDrawing()

        Dim basePt As Point2d
        Dim OneSymbol As String
        Dim PantDesign As Integer

        gsDrawFrontCAD.Visible = False
        ' PantLenOption is read once into PantDesign. Values 1 to 5 select the Shorts, Bermuda,
        ' Knee, Capri and long symbol variants in every length switch below. Any other value
        ' places no length-specific leg symbol.
        PantDesign = udtStyle.PantLenOption
        With gsDrawFrontCAD
            ' Clears the canvas first so that symbols left from an earlier call do not mix with
            ' the newly chosen ones.
            .ClearDrawing()
            Select Case udtStyle.StyleName
                Case "P1102-M", "P1103-M", "P1104-M", "P1105-M", "Hip Huggers", "No Sideseam", "Chevron", "Stretch Yoke", "Sailor", "Bike Shorts"
                    ' Only P1105-M and Hip Huggers get the hip-hugger curve and crotch. Every
                    ' other style in this group gets FittedLowerSide and PantCrotch.
                    If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Then
                        OneSymbol = "HipHuggerHipCurve"
                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        OneSymbol = "HipHuggerPantCrotch"
                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    Else
                        OneSymbol = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        OneSymbol = "PantCrotch"
                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    End If
                    If udtStyle.CrotchCut = 2 Then
                        Select Case PantDesign
                            Case 1
                                OneSymbol = "TrousersShorts"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 2
                                OneSymbol = "TrousersBermuda"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 3
                                OneSymbol = "TrousersKnee"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 4
                                OneSymbol = "TrousersCapri"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 5
                                ' Only the long length (PantDesign 5) looks at PantLegStyle for
                                ' the trouser overlay. The shorter lengths each have one fixed
                                ' overlay.
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        OneSymbol = "Trousers"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 1
                                        OneSymbol = "TrousersSlim"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 3
                                        OneSymbol = "TrousersFlared"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 4
                                        OneSymbol = "TrousersStraight"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 5
                                        OneSymbol = "TrousersBootCut"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                        End Select
                    End If
                    ' A PantsHemline of 3 skips this whole block of ordinary leg outlines. Any
                    ' other hemline value places one outline chosen by length and, for capri and
                    ' long, by leg style.
                    If udtStyle.PantsHemline <> 3 Then
                        Select Case PantDesign
                            Case 1
                                OneSymbol = "Shorts"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 2
                                OneSymbol = "Bermuda"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 3
                                OneSymbol = "Knee"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 4
                                ' Capri length depends on leg style 1 to 5. A leg style outside
                                ' that range places no capri outline.
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        OneSymbol = "Capri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 1
                                        OneSymbol = "SlimCapri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 3
                                        OneSymbol = "FlaredCapri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 5
                                        OneSymbol = "BootCutCapri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 4
                                        OneSymbol = "StraightCapri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                            Case 5
                                ' Long length maps leg styles 1 to 5 to the slack variants. Style
                                ' 5 uses BootCutLong.
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        OneSymbol = "SlackTaperedLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 1
                                        OneSymbol = "SlackSlimLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 3
                                        OneSymbol = "SlackFlaredLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 4
                                        OneSymbol = "SlackStraightLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 5
                                        OneSymbol = "BootCutLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                        End Select
                    End If
                    ' Bike Shorts adds its own symbol on top of the outline already chosen by
                    ' length and leg style.
                    If udtStyle.StyleName = "Bike Shorts" Then
                        OneSymbol = "BikePants"
                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    End If
                    ' Chevron adds a chevron symbol only for leg styles 1, 3 and 5. Styles 2 and 4
                    ' keep only the ordinary outline.
                    If udtStyle.StyleName = "Chevron" Then
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                OneSymbol = "ChevronSlim"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 3
                                OneSymbol = "ChevronFlared"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 5
                                OneSymbol = "ChevronBootCut"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        End Select
                    End If
                Case "Sweat Pants"
                    OneSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PantCrotch"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    Select Case PantDesign
                        Case 1
                            OneSymbol = "SweatPantsShorts"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 2
                            OneSymbol = "SweatPantsBermuda"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 3
                            OneSymbol = "SweatPantsKnee"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 4
                            OneSymbol = "SweatPantsCapri"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 5
                            OneSymbol = "SweatPantsLong"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    End Select
                Case "Hiking Pants"
                    OneSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PantCrotch"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "HikingPants"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                Case "Briefs"
                    OneSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PantCrotch"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "Briefs"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                Case "P1101-M"
                    OneSymbol = "Boxers"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                Case "Work Out"
                    OneSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PantCrotch"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    Select Case PantDesign
                        Case 1
                            OneSymbol = "Shorts"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 2
                            OneSymbol = "Bermuda"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 3
                            OneSymbol = "Knee"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 4
                            OneSymbol = "Capri"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 5
                            OneSymbol = "SlackStraightLong"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    End Select
                ' Panel places a panel-specific leg symbol, and then, unless PantsHemline is 5,
                ' also a generic leg outline of the same length.
                Case "Panel"
                    OneSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PantCrotch"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PanelHipCurve"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    Select Case PantDesign
                        Case 1
                            OneSymbol = "PanelPantShorts"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 2
                            OneSymbol = "PanelPantBermuda"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 3
                            OneSymbol = "PanelPantKnee"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 4
                            ' Only leg style 1 has a slim panel variant. Every other leg style
                            ' value, including out-of-range ones, falls to the plain panel symbol
                            ' through Case Else.
                            Select Case udtStyle.PantLegStyle
                                Case 1
                                    OneSymbol = "PanelPantSlimCapri"
                                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                Case Else
                                    OneSymbol = "PanelPantCapri"
                                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            End Select
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 1
                                    OneSymbol = "PanelPantSlim"
                                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                Case Else
                                    OneSymbol = "PanelPant"
                                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            End Select
                    End Select
                    ' Unlike the first group, this generic outline switch has no flared or
                    ' boot-cut choices. For capri or long with leg style 3 or 5, only the panel
                    ' symbol above appears.
                    If udtStyle.PantsHemline <> 5 Then
                        Select Case PantDesign
                            Case 1
                                OneSymbol = "Shorts"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 2
                                OneSymbol = "Bermuda"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 3
                                OneSymbol = "Knee"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 4
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        OneSymbol = "Capri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 1
                                        OneSymbol = "SlimCapri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 4
                                        OneSymbol = "StraightCapri"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                            Case 5
                                Select Case udtStyle.PantLegStyle
                                    Case 2
                                        OneSymbol = "SlackTaperedLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 1
                                        OneSymbol = "SlackSlimLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 4
                                        OneSymbol = "SlackStraightLong"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                        End Select
                    End If
                Case "Tights"
                    OneSymbol = "ElasticWaist"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PantCrotch"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    ' PantsHemline 1 adds stirrups. The leg outline is still chosen below without
                    ' regard to the hemline.
                    If udtStyle.PantsHemline = 1 Then
                        OneSymbol = "SlimStirrups"
                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    End If
                    ' A flared Tights leg (leg style 3) has outlines only for capri and long.
                    ' Shorter lengths with leg style 3 place no leg outline. Every other leg style
                    ' uses the slim variants, or the plain ones for short lengths.
                    If udtStyle.PantLegStyle = 3 Then
                        Select Case PantDesign
                            Case 4
                                OneSymbol = "FlaredCapri"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 5
                                OneSymbol = "SlackFlaredLong"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        End Select
                    Else
                        Select Case PantDesign
                            Case 1
                                OneSymbol = "Shorts"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 2
                                OneSymbol = "Bermuda"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 3
                                OneSymbol = "Knee"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 4
                                OneSymbol = "SlimCapri"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Case 5
                                OneSymbol = "SlackSlimLong"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        End Select
                    End If
                Case "Bikini Briefs"
                    OneSymbol = "Waistline"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    Select Case udtStyle.LeotardLegStyle
                        Case 1
                            OneSymbol = "HipCut"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 2
                            OneSymbol = "HighCut"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                        Case 3
                            OneSymbol = "ThighCut"
                            Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    End Select
                Case "String Bikini"
                    OneSymbol = "StringBikini"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                ' P1106-M places the fitted outline, Briefs and RunningShorts with no length or
                ' leg-style choice. It reaches the Case Else waist pass.
                Case "P1106-M"
                    OneSymbol = "FittedLowerSide"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "PantCrotch"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "Briefs"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "RunningShorts"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
            End Select
            ' Sailor gets its extra symbol in a separate pass, after its outline from the first
            ' group.
            Select Case udtStyle.StyleName
                Case "Sailor"
                    OneSymbol = "SailorPants"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
            End Select
            ' The hemline drawing is added only for these styles. The Sweat Pants, Hiking Pants,
            ' Briefs, P1101-M, Bikini Briefs, String Bikini and P1106-M styles get none.
            Select Case udtStyle.StyleName
                Case "P1102-M", "P1103-M", "P1104-M", "P1105-M", "Hip Huggers", "Work Out", "Panel", "No Sideseam", "Stretch Yoke", "Tights", "Chevron", "Sailor", "Bike Shorts"
                    Call GetPantsHemlineDrawing()
            End Select
            ' Front darts are added only for these five styles, after the hemline.
            Select Case udtStyle.StyleName
                Case "P1103-M", "P1104-M", "Chevron", "No Sideseam", "Hiking Pants"
                    Call GetPantFrontDarts()
            End Select
            ' The waist pass: the bikini styles get no waist symbol, Stretch Yoke and Work Out get
            ' fixed ones, and every other style is chosen by LWaist and then LClosure.
            Select Case udtStyle.StyleName
                ' This empty case keeps the two bikini styles out of Case Else, so they receive no
                ' waistband or closure.
                Case "Bikini Briefs", "String Bikini"
                Case "Stretch Yoke"
                    OneSymbol = "StretchYoke"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                Case "Work Out"
                    OneSymbol = "WorkOutWaist"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                    OneSymbol = "FacingWaist"
                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                Case Else
                    ' LWaist 1, 4 and 8 share the zipper waistband drawing. An LWaist value not
                    ' listed in any case places no waist or closure symbol.
                    Select Case udtStyle.LWaist
                        Case 1, 4, 8
                            If udtStyle.StyleName = "P1105-M" Then
                                OneSymbol = "HipHuggerWaist"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                OneSymbol = "HipWaistbandButton"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                ' LClosure 3 adds only the waistband fly, 5 a side zipper, and 9
                                ' or 11 both the fly front and the waistband fly. Other closure
                                ' values add nothing beyond the waistband.
                                Select Case udtStyle.LClosure
                                    Case 3
                                        OneSymbol = "HipWaistbandFlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 5
                                        OneSymbol = "HipHuggerSideZipper"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 9, 11
                                        OneSymbol = "HipHuggerFlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                        OneSymbol = "HipWaistbandFlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                            Else
                                OneSymbol = "ZipperWaist"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                Select Case udtStyle.LClosure
                                    Case 3
                                        OneSymbol = "WaistbandFlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 5
                                        OneSymbol = "SideZipper"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 9, 11
                                        OneSymbol = "FlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                        OneSymbol = "WaistbandFlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                            End If
                        ' LWaist 2 is a faced waist. It has no waistband fly symbol, so LClosure 3
                        ' adds nothing on this path.
                        Case 2
                            If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Then
                                OneSymbol = "HipHuggerFacingWaist"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                Select Case udtStyle.LClosure
                                    Case 5
                                        OneSymbol = "SideZipper"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 9, 11
                                        OneSymbol = "HipHuggerFlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                            Else
                                OneSymbol = "FacingWaist"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                Select Case udtStyle.LClosure
                                    Case 5
                                        OneSymbol = "SideZipper"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 9, 11
                                        OneSymbol = "FlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                            End If
                        ' For LWaist 3, 7 or 10, the hip-hugger elastic waist is placed alone,
                        ' with no gathers, drawstring or closure. It applies to P1105-M, Hip
                        ' Huggers and Jeans.
                        Case 3, 7, 10
                            If udtStyle.StyleName = "P1105-M" Or udtStyle.StyleName = "Hip Huggers" Or udtStyle.StyleName = "Jeans" Then
                                OneSymbol = "HipHuggerElasticWaist"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                            Else
                                OneSymbol = "ElasticWaist"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                OneSymbol = "ElasticGathers"
                                Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                ' Only LWaist 10 adds the drawstring. 3 and 7 get the elastic
                                ' waist and gathers alone.
                                If udtStyle.LWaist = 10 Then
                                    OneSymbol = "Drawstring"
                                    Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End If
                                Select Case udtStyle.LClosure
                                    Case 5
                                        OneSymbol = "SideZipper"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                    Case 9, 11
                                        OneSymbol = "FlyFront"
                                        Call PlaceDrawingSymbolBP(OneSymbol, basePt)
                                End Select
                            End If
                    End Select
            End Select
            ' Pockets are drawn unless the pocket text equals "No Pocket" exactly. Any other text,
            ' including an empty string, calls the pocket drawing.
            If udtStyleText.LPocket <> "No Pocket" Then
                Call GetPantsPocketDrawing()
            End If
            ' Clears the selection left by the placements. The call's result is stored in the
            ' shared bReturnVal and not used in this method.
            bReturnVal = .DeSelectAll
            .ZoomAllTool
        End With
        gsDrawFrontCAD.Visible = True
        gsDrawFrontCAD.ZoomAllTool()
        ' The back drawing is built only after the front is complete and visible.
        Call GetMPantsBackDrawing()

    End Sub

End Module
