' Builds a women's skirt pattern on the CAD1 drawing surface from the current style settings in
' the module-level structures udtStyle, udtStyleText, udtSetting and udtGlobal. DrawSkirt clears
' the drawing, then chooses the front and back piece procedures from the style name, hemline
' sweep, waist type and gore count, and adds a fly front for some styles. A second pass picks a
' waistband or facing, and a third adds a hemline treatment whose length is the front hemline plus
' the back hemline. It ends with an optional sloper and a pocket. Every choice reads shared global
' state, and the steps run in this fixed order, so each later step sees whatever values the
' earlier piece procedures left in those globals.
Partial Module modPatternsWomen

#Region "Skirts"
    ''' <summary>
    ''' Dispatches on several style fields in turn: first the skirt pieces, then the waist finish,
    ''' then the hemline treatment, then the sloper and pocket. Each Select only calls drawing
    ''' procedures and nothing is returned. A combination that matches no case draws nothing for
    ''' that step, and the later steps still run.
    ''' </summary>
    Friend Sub DrawSkirt()

        ' Both side counters are set to zero before any piece is drawn, so values from a previous
        ' pattern never carry into this one.
        giFBodySide = 0
        giBBodySide = 0

        ' CAD1 becomes the active surface and is emptied, so each call starts on a blank drawing
        ' instead of adding to the last pattern.
        gActiveCAD = CAD1
        gActiveCAD.ClearDrawing()


        ' StyleName picks the set of pieces. A name not listed here draws no skirt pieces, yet the
        ' waistband, hemline, sloper and pocket steps below still run for it.
        Select Case udtStyle.StyleName
            Case "S1100-W"
                ' HemlineSweep 2 chooses the flared procedures; any other value, including 0,
                ' falls through to the straight ones.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        ' LWaist 3 calls the Elastic-named procedure for both front and back, 4
                        ' only for the back and 7 only for the front. Every other value uses
                        ' darted front and back. The same pairing recurs in the S1102-W, S1103-W
                        ' and Classic branches.
                        Select Case udtStyle.LWaist
                            Case 3
                                Call FlaredElasticSkirtFront()
                                Call FlaredElasticSkirtBack()
                            Case 4
                                Call FlaredDartedSkirtFront()
                                Call FlaredElasticSkirtBack()
                            Case 7
                                Call FlaredElasticSkirtFront()
                                Call FlaredDartedSkirtBack()
                            Case Else
                                Call FlaredDartedSkirtFront()
                                Call FlaredDartedSkirtBack()
                        End Select

                    Case Else
                        Select Case udtStyle.LWaist
                            Case 7
                                Call StraightSkirtElasticFront()
                                Call StraightDartedSkirtBack()
                            Case 3
                                Call StraightElasticSkirtFront()
                                Call StraightElasticSkirtBack()
                            Case 4
                                Call StraightDartedSkirtFront()
                                Call StraightSkirtElasticBack()
                            Case Else
                                Call StraightDartedSkirtFront()
                                Call StraightDartedSkirtBack()
                        End Select
                End Select

            ' This knit style ignores LWaist, so only the sweep chooses between the flared and
            ' straight front and back.
            Case "S1101-W"
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Call KnitFlaredSkirtFront()
                        Call KnitFlaredSkirtBack()
                    Case Else
                        Call KnitStraightSkirtFront()
                        Call KnitStraightSkirtBack()
                End Select

            Case "S1102-W"
                ' This style has no HemlineSweep test, so the same pieces are drawn whatever the
                ' sweep.
                Select Case udtStyle.LWaist
                    Case 7
                        Call ALineElasticSkirtFront()
                        Call ALineSkirtBack()
                    Case 4
                        Call ALineSkirtFront()
                        Call ALineElasticSkirtBack()
                    Case 3
                        Call ALineElasticSkirtFront()
                        Call ALineElasticSkirtBack()
                    Case Else
                        Call ALineSkirtFront()
                        Call ALineSkirtBack()
                End Select

                ' The fly is chosen by closure text, so only these two exact strings add FlyFront,
                ' and it is called after both skirt pieces have been drawn.
                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select

            ' The branching matches S1100-W case for case.
            Case "S1103-W"
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyle.LWaist
                            Case 3
                                Call FlaredElasticSkirtFront()
                                Call FlaredElasticSkirtBack()
                            Case 4
                                Call FlaredDartedSkirtFront()
                                Call FlaredElasticSkirtBack()
                            Case 7
                                Call FlaredElasticSkirtFront()
                                Call FlaredDartedSkirtBack()
                            Case Else
                                Call FlaredDartedSkirtFront()
                                Call FlaredDartedSkirtBack()
                        End Select

                    Case Else
                        Select Case udtStyle.LWaist
                            Case 7
                                Call StraightSkirtElasticFront()
                                Call StraightDartedSkirtBack()
                            Case 3
                                Call StraightElasticSkirtFront()
                                Call StraightElasticSkirtBack()
                            Case 4
                                Call StraightDartedSkirtFront()
                                Call StraightSkirtElasticBack()
                            Case Else
                                Call StraightDartedSkirtFront()
                                Call StraightDartedSkirtBack()
                        End Select
                End Select

            Case "S1104-W"
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyle.LWaist
                            Case 7
                                ' NumGores 1 picks the plain gored pieces and 2 the ten-gored
                                ' ones. In this LWaist case and the next two, any other count
                                ' draws no skirt pieces.
                                Select Case udtStyle.NumGores
                                    Case 1
                                        Call FlaredGoredElasticSkirtFront()
                                        Call FlaredGoredSkirtBack()
                                    Case 2
                                        Call FlaredTenGoredElasticSkirtFront()
                                        Call FlaredTenGoredSkirtBack()
                                End Select
                            Case 4
                                Select Case udtStyle.NumGores
                                    Case 1
                                        Call FlaredGoredSkirtFront()
                                        Call FlaredGoredElasticSkirtBack()
                                    Case 2
                                        Call FlaredTenGoredSkirtFront()
                                        Call FlaredTenGoredElasticSkirtBack()
                                End Select
                            Case 3
                                Select Case udtStyle.NumGores
                                    Case 1
                                        Call FlaredGoredElasticSkirtFront()
                                        Call FlaredGoredElasticSkirtBack()
                                    Case 2
                                        Call FlaredTenGoredElasticSkirtFront()
                                        Call FlaredTenGoredElasticSkirtBack()
                                End Select
                            Case Else
                                ' Unlike the explicit LWaist cases, this fallback treats every
                                ' NumGores other than 2 as plain gored, so LWaist 5 with NumGores
                                ' 0 still draws FlaredGoredSkirtFront and FlaredGoredSkirtBack.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Call FlaredTenGoredSkirtFront()
                                        Call FlaredTenGoredSkirtBack()
                                    Case Else
                                        Call FlaredGoredSkirtFront()
                                        Call FlaredGoredSkirtBack()
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyle.LWaist
                            Case 7
                                Select Case udtStyle.NumGores
                                    Case 1
                                        Call StraightGoredElasticSkirtFront()
                                        Call StraightGoredSkirtBack()
                                    Case 2
                                        Call StraightTenGoredElasticSkirtFront()
                                        Call StraightTenGoredSkirtBack()
                                End Select
                            Case 4
                                Select Case udtStyle.NumGores
                                    Case 1
                                        Call StraightGoredSkirtFront()
                                        Call StraightGoredElasticSkirtBack()
                                    Case 2
                                        Call StraightTenGoredSkirtFront()
                                        Call StraightTenGoredElasticSkirtBack()
                                End Select
                            Case 3
                                Select Case udtStyle.NumGores
                                    Case 1
                                        Call StraightGoredElasticSkirtFront()
                                        Call StraightGoredElasticSkirtBack()
                                    Case 2
                                        Call StraightTenGoredElasticSkirtFront()
                                        Call StraightTenGoredElasticSkirtBack()
                                End Select
                            Case Else
                                ' In the straight fallback only NumGores 1 or 2 draws anything.
                                ' With HemlineSweep 1, LWaist 5 and NumGores 0, no gored piece is
                                ' drawn, unlike the flared fallback above.
                                Select Case udtStyle.NumGores
                                    Case 1
                                        Call StraightGoredSkirtFront()
                                        Call StraightGoredSkirtBack()
                                    Case 2
                                        Call StraightTenGoredSkirtFront()
                                        Call StraightTenGoredSkirtBack()
                                End Select
                        End Select
                End Select

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select


            Case "S1105-W"
                ' This knit gored style ignores LWaist; the sweep and the gore count alone choose,
                ' and a NumGores other than 1 or 2 draws no pieces.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyle.NumGores
                            Case 1
                                Call KnitFlaredGoredSkirtFront()
                                Call KnitFlaredGoredSkirtBack()
                            Case 2
                                Call KnitFlaredTenGoredSkirtFront()
                                Call KnitFlaredTenGoredSkirtBack()
                        End Select

                    Case Else
                        Select Case udtStyle.NumGores
                            Case 1
                                Call KnitStraightGoredSkirtFront()
                                Call KnitStraightGoredSkirtBack()
                            Case 2
                                Call KnitStraightTenGoredSkirtFront()
                                Call KnitStraightTenGoredSkirtBack()
                        End Select
                End Select

            Case "S1106-W"
                ' The crossover front is paired with the flared knit back also used by S1101-W,
                ' whatever the sweep.
                Call KnitCrossoverSkirtFront()
                Call KnitFlaredSkirtBack()

            Case "S1107-W"
                ' Only a front procedure is called for this style; no separate back piece is drawn
                ' here.
                Call FlouncedSkirtFront()

            Case "S1108-W"
                Call CurvedPanelSkirt()

                ' Waist values 3 and 4 both give the elastic flared back, while 7 and every other
                ' value give the darted back.
                Select Case udtStyle.LWaist
                    Case 3, 4
                        Call FlaredElasticSkirtBack()
                    Case Else
                        Call FlaredDartedSkirtBack()
                End Select

            Case "S1109-W"
                ' Darted straight pieces are drawn regardless of waist or sweep, then a peplum
                ' chosen by its style text. Any other text adds no peplum.
                Call StraightDartedSkirtFront()
                Call StraightDartedSkirtBack()

                Select Case udtStyleText.PeplumStyle
                    Case "Gathered"
                        Call GatheredPeplum()
                    Case "Flounce"
                        Call CircularPeplum()
                    Case "Handkerchief"
                        Call HandkerchiefSkirt()
                End Select

            Case "S1110-W"
                ' The flared version uses one gathered procedure instead of a front and back pair.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Call FlaredGatheredSkirt()
                    Case Else
                        Call StraightGatheredSkirtFront()
                        Call StraightGatheredSkirtBack()
                End Select

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select


            Case "Classic"
                Select Case udtStyle.HemlineSweep
                    Case 2
                        ' Extends the S1100-W waist rules with LWaist 9, which draws yoke pieces
                        ' under either sweep.
                        Select Case udtStyle.LWaist
                            Case 3
                                Call FlaredElasticSkirtFront()
                                Call FlaredElasticSkirtBack()
                            Case 4
                                Call FlaredDartedSkirtFront()
                                Call FlaredElasticSkirtBack()
                            Case 7
                                Call FlaredElasticSkirtFront()
                                Call FlaredDartedSkirtBack()
                            Case 9
                                Call FlaredYokeSkirtFront()
                                Call FlaredYokeSkirtBack()
                            Case Else
                                Call FlaredDartedSkirtFront()
                                Call FlaredDartedSkirtBack()
                        End Select

                    Case Else
                        Select Case udtStyle.LWaist
                            Case 7
                                Call StraightSkirtElasticFront()
                                Call StraightDartedSkirtBack()
                            Case 3
                                Call StraightElasticSkirtFront()
                                Call StraightElasticSkirtBack()
                            Case 4
                                Call StraightDartedSkirtFront()
                                Call StraightSkirtElasticBack()
                            Case 9
                                Call StraightDartedYokeSkirtFront()
                                Call StraightDartedYokeSkirtBack()
                            Case Else
                                Call StraightDartedSkirtFront()
                                Call StraightDartedSkirtBack()
                        End Select
                End Select

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select

            Case "Pleated"
                ' The flared pleated pieces ignore LWaist. The straight version varies only the
                ' back: elastic for 4 and darted otherwise.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Call FlaredPleatedSkirtFront()
                        Call FlaredPleatedSkirtBack()
                    Case Else
                        Select Case udtStyle.LWaist
                            Case 4
                                Call StraightPleatedSkirtFront()
                                Call StraightSkirtElasticBack()
                            Case Else
                                Call StraightPleatedSkirtFront()
                                Call StraightDartedSkirtBack()
                        End Select
                End Select

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select

            Case "Circle"
                ' Circle and Jeans each call a single procedure with no waist or sweep branching.
                Call CircleSkirt()

            Case "Jeans"
                Call YokeJeansSkirt()

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select


            Case "Yoked"
                ' The yoke piece follows LWaist: the listed values share the darted yoke, 3 uses
                ' the full elastic yoke and 7 the elastic yoke front. Any other value, such as 6,
                ' draws no yoke piece here, though the waistband step below still handles 6.
                Select Case udtStyle.LWaist
                    Case 1, 2, 4, 8, 11, 12
                        Call DartedSkirtYokeFront()
                    Case 3
                        Call FullElasticSkirtYoke()
                    Case 7
                        Call DartedSkirtElasticYokeFront()
                End Select

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select

                ' The lower skirt under the yoke comes from the LYoke text. Only Straight and
                ' Gored look at the sweep, where 2 selects the flared version. Unrecognised text
                ' adds no lower skirt.
                Select Case udtStyleText.LYoke
                    Case "Straight"
                        If udtStyle.HemlineSweep = 2 Then
                            Call DropSkirtFlared()
                        Else
                            Call DropSkirtStraightFront()
                        End If
                    Case "Gathered"
                        Call DropSkirtGathered()
                    Case "Gored"
                        If udtStyle.HemlineSweep = 2 Then
                            Call DropSkirtFlaredGoredFront()
                        Else
                            Call DropSkirtGoredFront()
                        End If
                    Case "Pleated"
                        Call NoDartKnifePleatedSkirt()
                    Case "Handkerchief"
                        Call HandkerchiefSkirt()
                    Case "Draped"
                        Call DropDrapedSkirt()
                    Case "Circle"
                        Call CircleSkirt()
                End Select

            Case "Knife Pleats"
                ' Knife Pleats, Handkerchief, Paper Bag, Asymmetrical, Eight Panel and Sarong are
                ' each drawn by one procedure, with no sweep or waist branching and no fly test.
                Call KnifePleatedSkirt()

            Case "Pull On"
                Call PullOnSkirtFront()
                Call PullOnSkirtBack()

                ' Here the fly test reads the numeric udtStyle.LClosure equal to 3, not the
                ' closure text that the other styles compare.
                If udtStyle.LClosure = 3 Then Call FlyFront()


            Case "Hip Hugger"
                Call HipHuggerSkirtFront()
                Call HipHuggerSkirtBack()

                If udtStyle.LClosure = 3 Then Call FlyFront()


            Case "Slinky"
                ' Slinky draws a fixed front and back pair with no branching and no fly.
                Call SlinkySkirtFront()
                Call SlinkySkirtBack()


            Case "Inset Hem"

                ' InsetPleats 1 uses the Side procedures and 2 the others. Any other count draws
                ' no skirt pieces, but the fly test below still runs.
                Select Case udtStyle.InsetPleats
                    Case 1  '//single inset pleat
                        Select Case udtStyle.LWaist
                            Case 4  '//elastic back
                                Call InsetPleatsSkirtSideFront()
                                Call ElasticInsetPleatsSkirtSideBack()
                            Case 7  '///elastic front 
                                Call ElasticInsetPleatsSkirtSideFront()
                                Call InsetPleatsSkirtSideBack()
                            Case 3  '//elastic both
                                Call ElasticInsetPleatsSkirtSideFront()
                                Call ElasticInsetPleatsSkirtSideBack()
                            Case Else
                                Call InsetPleatsSkirtSideFront()
                                Call InsetPleatsSkirtSideBack()
                        End Select

                    Case 2
                        Select Case udtStyle.LWaist
                            Case 3  '//elastic both
                                Call InsetPleatsElasticSkirtFront()
                                Call InsetPleatsElasticSkirtBack()
                            Case 4  '//elastic back
                                Call InsetPleatsSkirtFront()
                                Call InsetPleatsElasticSkirtBack()
                            Case 7  '//elastic front
                                Call InsetPleatsElasticSkirtFront()
                                Call InsetPleatsSkirtBack()
                            Case Else
                                Call InsetPleatsSkirtFront()
                                Call InsetPleatsSkirtBack()
                        End Select
                End Select

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select


            Case "Handkerchief"
                Call HandkerchiefSkirt()

            Case "Tiered"
                ' The waistband step below reads udtStyle.LWaist again, so any change a yoke
                ' procedure here makes to it decides which waistband a Tiered skirt gets. The
                ' tiered drop skirt is added after the yoke in every case.
                Select Case udtStyle.LWaist
                    Case 3
                        Call FullElasticSkirtYoke()  '// sub will make waist equal one
                    Case 4  '//quarter elastic
                        Call DartlessSkirtYokeFront()  '//sub will make waist equal two
                    Case 7
                        Call FullElasticSkirtYoke() '// sub will make waist equal one
                    Case Else
                        Call DartlessSkirtYokeFront()
                End Select

                Call DropSkirtTieredFront()

            Case "Paper Bag"
                Call PaperBagSkirtFront()

            Case "Asymmetrical"
                Call AsymmetricalSkirtFront()

            Case "Eight Panel"
                Call PanelSkirtFront()

            Case "Sarong"
                Call SarongSkirtFront()

            Case "Chevron"
                ' The Chevron yoke front is drawn before the chevron front, and no back procedure
                ' is called.
                Call ChevronSkirtYokeFront()
                Call ChevronSkirtFront()

            Case "Inset Panel"

                ' The front is the inset-panel pull-on piece for every waist value; only the back
                ' changes, elastic for 3 and darted otherwise.
                Select Case udtStyle.LWaist
                    Case 3
                        Call InsetPanelPullOnSkirtFront()  '//elastic front 
                        Call StraightElasticSkirtBack()
                    Case Else
                        Call InsetPanelPullOnSkirtFront()  '//elastic front 
                        Call StraightDartedSkirtBack()
                End Select

                Select Case udtStyleText.LClosure
                    Case "Zipper Fly", "Button Fly"
                        Call FlyFront()
                End Select

        End Select

        '//place decorative waistbands and facings on styles with straight waist
        '//alterations to the waist depend on other features, i.e. zipper and darts
        '//should only be alterations not dependent on other features

        Select Case udtStyle.StyleName
            ' These three styles match an empty case, so they get no waistband or facing.
            Case "Sarong", "Paper Bag", "Asymmetrical"

            ' Yoked uses its own table, where 4 and 7 both give ElasticWaistband. Values such as 3
            ' and 11 match nothing here and add no band.
            Case "Yoked"
                Select Case udtStyle.LWaist
                    Case 1, 8
                        Call PantWaistband()
                    Case 2
                        Call SkirtFacing()
                    Case 4
                        Call ElasticWaistband()
                    Case 7
                        Call ElasticWaistband()
                    Case 6
                        Call ContouredWaistband()
                    Case 12
                        Call CurvedWaistband()
                End Select

            ' Pull On always gets the pant waistband, whatever LWaist holds.
            Case "Pull On"
                Call PantWaistband()

            Case "Tiered"
                ' Tiered differs from Yoked at 2, which uses its own facing, and at 7, which uses
                ' the back-only elastic band.
                Select Case udtStyle.LWaist
                    Case 1, 8
                        Call PantWaistband()
                    Case 2
                        Call TieredSkirtFacing()
                    Case 4
                        Call ElasticWaistband()
                    Case 6
                        Call ContouredWaistband()
                    Case 7
                        Call ElasticBackWaistband()
                    Case 12
                        Call CurvedWaistband()
                End Select

            Case Else
                ' All remaining styles branch on LWaist and then often on the LStyle text, a
                ' separate field from the StyleName tested at the top.
                Select Case udtStyle.LWaist
                    Case 1, 8
                        Call PantWaistband()
                    Case 2
                        ' Only the Hip Hugger style text gets its own facing; every other style
                        ' text with LWaist 2 gets the skirt facing.
                        Select Case udtStyleText.LStyle
                            Case "Hip Hugger"
                                Call HipHuggerFacing()
                            Case Else
                                Call SkirtFacing()
                        End Select

                    Case 3
                        ' For LWaist 3 only the listed style texts get a band. Classic gets the
                        ' elastic band only when the sweep is 2, Gathered gets the pant band only
                        ' when the sweep is 2, and Gored, A-Line and Inset Hem always get the
                        ' elastic band.
                        Select Case udtStyleText.LStyle
                            Case "Classic"
                                If udtStyle.LWaist <> 3 Then Call ElasticWaistband()
                                If udtStyle.HemlineSweep = 2 Then Call ElasticWaistband()

                            Case "Gathered"
                                If udtStyle.HemlineSweep = 2 Then Call PantWaistband()

                            Case "Gored", "A-Line", "Inset Hem"
                                Call ElasticWaistband()
                        End Select

                    Case 4
                        ' Every style text except Gathered gets the elastic band for LWaist 4.
                        If udtStyleText.LStyle <> "Gathered" Then
                            Call ElasticWaistband()
                        End If

                    Case 6
                        Call ContouredWaistband()

                    Case 7
                        ' For LWaist 7 only Classic, Gored, A-Line and Inset Hem get the elastic
                        ' band; other style texts get none.
                        Select Case udtStyleText.LStyle
                            Case "Classic"
                                Call ElasticWaistband()
                            Case "Gored", "A-Line", "Inset Hem"
                                Call ElasticWaistband()
                        End Select

                    Case 12
                        Call CurvedWaistband()
                End Select
        End Select

        '//************ruffle********//
        If udtStyle.HemlineTreatment > 0 Then
            ' The numeric HemlineTreatment gates this step, and its text picks the treatment. The
            ' ruffle length is set before any treatment procedure is called, as the front hemline
            ' plus the back hemline as they stand after the pieces above; for example, 30 plus 32
            ' gives 62.
            gdRuffleLength = gdFHemline + gdBHemline

            Select Case udtStyleText.HemlineTreatment
                Case "Ruffle"
                    Call StraightRuffles()
                Case "Flounce"
                    ' Flounce, Handkerchief and Pleats also receive the ruffle width setting as an
                    ' argument; the other treatments take none.
                    Call CircularRuffles(udtSetting.RuffleWidth)
                Case "Graduated"
                    Call OffsetFlounceHemline() '//staggered hemlines
                Case "Scallops"
                    Call ScallopedTemplate() '//place straight format with scallops to represent hemline teamplate
                Case "Points"
                    Call PointedTemplate() '//place straight format with points to represent hemline teamplate
                Case "Godets"

                    ' GodetStyle 1, 2 or 3 chooses the godet shape; any other value adds no godet.
                    Select Case udtStyle.GodetStyle
                        Case 1
                            Call TriangleGodet()  '//traingular shaped godets
                        Case 2
                            Call SemiCircleGodet()  '//alteration from triangular godet
                        Case 3
                            Call CircularGodet() '//godet from disc skirt
                    End Select

                Case "Handkerchief"
                    Call HandkerchiefFlounce(udtSetting.RuffleWidth)
                Case "Ribbing"
                    Call RibbingHem()
                Case "Pleats"
                    Call KnifePleatedHem(udtSetting.RuffleWidth)
            End Select
        End If

        ' The sloper overlay is skipped for the three listed style texts. For all others it is
        ' drawn only when the global ShowSloper flag is set.
        Select Case udtStyleText.LStyle
            Case "Circle", "Knife Pleats", "Handkerchief"

            Case Else
                If udtGlobal.ShowSloper Then Call SkirtSloperFront() '//add sloper to style
        End Select

        ' The pocket is drawn for every style, after all the other pieces and treatments.
        Call DrawPocket()

        ' CAD1 is made active again before returning, so callers find CAD1 active whatever surface
        ' a called procedure left in gActiveCAD.
        gActiveCAD = CAD1

    End Sub
#End Region

End Module
