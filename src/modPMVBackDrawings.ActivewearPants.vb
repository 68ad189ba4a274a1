' Builds the back view of an activewear lower-body garment by placing named drawing symbols on the
' back CAD canvas, chosen from the style name and numeric options in udtStyle and udtStyleText.
' Each style places "FittedLowerSide" first and then its own waist, panel or leg-shape layers.
' Pants styles then add a hem-length layer unless PantsHemline is 5, plus any style-specific
' extras. Afterwards, only the five pants styles draw a back hemline, every style gets back
' pockets, and the canvas is deselected, shown and zoomed to fit.
Imports CADEngine

Partial Module modPMVBackDrawings

#Region "Dynamic Structural Templates"

    ''' <summary>
    ''' Layers are placed in a fixed order: base, style, length, hemline, extras, then hemline
    ''' drawing and pockets. For example, "Classic" with ULength 0, BDarts 6, PantLenOption 5,
    ''' PantLegStyle 3 and PantsHemline 2 places FittedLowerSide, PrincessWaist, TrouserFlared and
    ''' SlackFlared, then draws the hemline and pockets.
    ''' </summary>
    Friend Sub GetActivewearPantsBackDrawing()

        ' bp is never assigned in this method, and every placement call receives this same
        ' variable.
        Dim bp As Point2d
        Dim NewLayerName As String

        ' PantLenOption is read once here. In the layer names, 1 goes with shorts, 2 with Bermuda,
        ' 3 with knee, 4 with capri and 5 with full length; any other value places no
        ' length-specific layer.
        Dim PantLength As Integer = udtStyle.PantLenOption
        ' Local reference to the shared back canvas, used for the deselect and zoom at the end and
        ' cleared before the method returns.
        Dim DrawBackCAD = gsDrawBackCAD

        ' The style name is read once to choose the branch below; the Bike and Chevron checks
        ' further down read udtStyleText.LStyle again.
        Dim pLS = udtStyleText.LStyle

        ' A style matching none of these cases places no layers here, but still reaches the pocket
        ' drawing and the canvas refresh after this block.
        Select Case pLS
            Case "Classic", "Chevron Pants", "Bike Pants"

                ' Classic, Chevron and Bike pants share one branch; Bike and Chevron each add
                ' their own layer at the end of it.
                NewLayerName = "FittedLowerSide"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                ' Princess-waist and trouser-shape layers are placed only when ULength is 0 and
                ' BDarts is 5 through 8. Any other ULength or BDarts value skips straight to the
                ' hem-length layers.
                If udtStyle.ULength = 0 Then
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7, 8
                            NewLayerName = "PrincessWaist"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

                            If udtStyle.ULength = 3 Then
                                NewLayerName = "EmpirePrincess"
                                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            End If
                            ' Same length-to-trouser mapping as the "Princess Pants" branch,
                            ' reached here only through the ULength and BDarts conditions above.
                            Select Case PantLength
                                Case 1
                                    NewLayerName = "TrousersShorts"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 2
                                    NewLayerName = "TrousersBermuda"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 3
                                    NewLayerName = "TrousersKnee"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 4
                                    NewLayerName = "TrousersCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 5
                                    ' Leg styles 2 and 4 share the plain "Trousers" layer, so they
                                    ' look the same in this view; other leg-style values place
                                    ' nothing.
                                    Select Case udtStyle.PantLegStyle
                                        Case 2, 4
                                            NewLayerName = "Trousers"
                                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                        Case 1
                                            NewLayerName = "TrouserSlim"
                                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                        Case 3
                                            NewLayerName = "TrouserFlared"
                                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                        Case 5
                                            NewLayerName = "TrouserBootCut"
                                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                    End Select
                            End Select
                    End Select
                End If

                ' A PantsHemline of 5 suppresses every hem-length layer in this branch. The
                ' separate hemline drawing at the end of the method still runs.
                If udtStyle.PantsHemline <> 5 Then
                    ' Each length places exactly one layer. At lengths 4 and 5 the layer also
                    ' depends on PantLegStyle, and a leg style outside 1–5 places none.
                    Select Case PantLength
                        Case 1
                            NewLayerName = "Shorts"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 2
                            NewLayerName = "Bermuda"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 3
                            NewLayerName = "Knee"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 4
                            ' Capri lengths give each leg style its own layer. Unlike the trouser
                            ' block above, leg style 4 here is separate from style 2.
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    NewLayerName = "Capri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 1
                                    NewLayerName = "SlimCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 3
                                    NewLayerName = "FlaredCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 5
                                    NewLayerName = "BootCutCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 4
                                    NewLayerName = "StraightCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            End Select
                        ' Full length is handled like capri: leg styles 1–5 map to slim, tapered,
                        ' flared, straight and boot-cut slack layers.
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    NewLayerName = "SlackTaperedLong"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 1
                                    NewLayerName = "SlackSlimLong"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 3
                                    NewLayerName = "SlackFlared"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 4
                                    NewLayerName = "SlackStraight"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 5
                                    NewLayerName = "SlackBootCut"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            End Select
                    End Select
                End If

                ' Bike pants get one extra layer regardless of length or leg style.
                If udtStyleText.LStyle = "Bike Pants" Then
                    NewLayerName = "BikePants"
                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                End If

                ' Only leg styles 1, 3 and 5 have a chevron layer; styles 2 and 4 add nothing
                ' here.
                If udtStyleText.LStyle = "Chevron Pants" Then
                    Select Case udtStyle.PantLegStyle
                        Case 1
                            NewLayerName = "ChevronSlim"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 3
                            NewLayerName = "ChevronFlared"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 5
                            NewLayerName = "ChevronBootCut"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    End Select
                End If

            ' Princess pants always place the princess waist, with no ULength or BDarts gate as in
            ' the Classic branch.
            Case "Princess Pants"

                NewLayerName = "FittedLowerSide"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

                NewLayerName = "PrincessWaist"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

                ' A ULength of 3 adds the empire-line layer on top of the princess waist.
                If udtStyle.ULength = 3 Then
                    NewLayerName = "EmpirePrincess"
                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                End If
                ' The length and leg-style mapping matches the Classic branch, so a change to one
                ' copy usually needs the same change in the other.
                Select Case PantLength
                    Case 1
                        NewLayerName = "TrousersShorts"
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 2
                        NewLayerName = "TrousersBermuda"
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 3
                        NewLayerName = "TrousersKnee"
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 4
                        NewLayerName = "TrousersCapri"
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 5
                        Select Case udtStyle.PantLegStyle
                            Case 2, 4
                                NewLayerName = "Trousers"
                                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            Case 1
                                NewLayerName = "TrouserSlim"
                                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            Case 3
                                NewLayerName = "TrouserFlared"
                                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            Case 5
                                NewLayerName = "TrouserBootCut"
                                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        End Select
                End Select

                ' Hem-length layers follow the same rules as in the Classic branch, including
                ' suppression when PantsHemline is 5.
                If udtStyle.PantsHemline <> 5 Then
                    Select Case PantLength
                        Case 1
                            NewLayerName = "Shorts"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 2
                            NewLayerName = "Bermuda"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 3
                            NewLayerName = "Knee"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 4
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    NewLayerName = "Capri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 1
                                    NewLayerName = "SlimCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 3
                                    NewLayerName = "FlaredCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 5
                                    NewLayerName = "BootCutCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 4
                                    NewLayerName = "StraightCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            End Select
                        Case 5
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    NewLayerName = "SlackTaperedLong"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 1
                                    NewLayerName = "SlackSlimLong"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 3
                                    NewLayerName = "SlackFlared"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 4
                                    NewLayerName = "SlackStraight"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 5
                                    NewLayerName = "SlackBootCut"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            End Select
                    End Select
                End If

            ' Side panel pants replace the princess waist with a hip-curve panel, and use their
            ' own panel layers for each length.
            Case "Side Panel Pants"

                NewLayerName = "FittedLowerSide"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

                NewLayerName = "PanelHipCurve"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

                ' A ULength of 3 adds the side-panel empire layer.
                If udtStyle.ULength = 3 Then
                    NewLayerName = "EmpireSidePanel"
                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                End If
                Select Case PantLength
                    Case 1
                        NewLayerName = "PanelPantShorts"
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 2
                        NewLayerName = "PanelPantBermuda"
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 3
                        NewLayerName = "PanelPantKnee"
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 4
                        ' At capri length, only leg style 1 gets the slim panel layer. Every other
                        ' value, including ones outside 1–5, falls to "PanelPantCapri", so one
                        ' capri layer is always placed.
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                NewLayerName = "PanelPantSlimCapri"
                            ' The placement call sits after this inner Select, so one of the two
                            ' names is placed on every path.
                            Case Else
                                NewLayerName = "PanelPantCapri"
                        End Select
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                    Case 5
                        Select Case udtStyle.PantLegStyle
                            Case 1
                                NewLayerName = "PanelPantSlim"
                            Case Else
                                NewLayerName = "PanelPant"
                        End Select
                        Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                End Select

                ' The hem-length block here has no flared (3) or boot-cut (5) cases. For example,
                ' PantLenOption 4 with PantLegStyle 3 places "PanelPantCapri" above but no capri
                ' hem layer.
                If udtStyle.PantsHemline <> 5 Then
                    Select Case PantLength
                        Case 1
                            NewLayerName = "Shorts"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 2
                            NewLayerName = "Bermuda"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 3
                            NewLayerName = "Knee"
                            Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                        Case 4
                            ' Only leg styles 1, 2 and 4 have capri hem layers for side panel
                            ' pants.
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    NewLayerName = "Capri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 1
                                    NewLayerName = "SlimCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 4
                                    NewLayerName = "StraightCapri"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            End Select
                        Case 5
                            ' Only leg styles 1, 2 and 4 have full-length slack layers for side
                            ' panel pants.
                            Select Case udtStyle.PantLegStyle
                                Case 2
                                    NewLayerName = "SlackTaperedLong"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 1
                                    NewLayerName = "SlackSlimLong"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                                Case 4
                                    NewLayerName = "SlackStraight"
                                    Call PlaceBackDrawingSymbolBP(NewLayerName, bp)
                            End Select
                    End Select
                End If

            ' Briefs place only the base layer and their own layer; length, leg style, hemline and
            ' ULength are ignored.
            Case "Briefs"

                NewLayerName = "FittedLowerSide"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

                NewLayerName = "Briefs"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

            ' Booty shorts, like briefs, use only the base layer and one fixed back layer, and
            ' skip the hemline drawing below.
            Case "Booty Shorts"

                NewLayerName = "FittedLowerSide"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

                NewLayerName = "BootyShortsBack"
                Call PlaceBackDrawingSymbolBP(NewLayerName, bp)

        End Select

        ' The back hemline is drawn only for the pants styles; briefs, booty shorts and unmatched
        ' styles skip it.
        Select Case udtStyleText.LStyle
            Case "Classic", "Princess Pants", "Side Panel Pants", "Bike Pants", "Chevron Pants"
                Call GetPantsBackHemlineDrawing()
        End Select

        ' Pockets are requested for every style, including unmatched ones, after all layer
        ' placement is done.
        Call GetPantsPocketBackDrawing()

        'deselect active entities
        ReturnVal = DrawBackCAD.DeSelectAll

        ' The canvas is made visible through the global reference before zooming through the local
        ' one; both point to the same object.
        gsDrawBackCAD.Visible = True
        DrawBackCAD.ZoomAllTool()

        ' Only the local variable is cleared; gsDrawBackCAD still holds the canvas for later
        ' calls.
        DrawBackCAD = Nothing

    End Sub

#End Region

End Module
