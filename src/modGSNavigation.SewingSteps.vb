' Builds the ordered list of sewing-step titles for a garment by appending strings to the shared
' array gsStepList. Each method reads the current style records (udtStyle, udtStyleText,
' udtSetting, udtGlobal) and flags such as giGarmentType, gbSmallPatterns and gbShirtSleeve. It
' then adds zero or more titles by pre-incrementing giArrayCounter and writing at that index, so
' after each append the counter indexes the last filled slot and call order fixes step order.
' SetGSLowerClosures is the only method here that calls others, sequencing GetGSWaistlines,
' GetGSLowerClosures and GetGSHem. GetGSHem can also set gbGSIsSeamHem, which later hem decisions
' read.
Partial Module modGSNavigation

    ''' <summary>
    ''' Adds closure, collar and neckline steps for upper garments. Jeans styles follow their own
    ''' jacket path. Every other style picks center-seam and zipper steps from BodyType, then adds
    ''' back-style, back-closure, neckline and front-placket steps in a fixed order. Titles can
    ''' repeat, because the list is appended to without checking for earlier entries.
    ''' </summary>
    Friend Sub GetGSClosures()
        ' The Jeans path first chooses waistband, collar and zipper steps from UClosure, then a
        ' second Select adds waistband or front-opening steps for other closure values. Example:
        ' UClosure 3 with CollarStyle 5 gives "Sew Jeans Jacket Waistband for Zipper", "Sew
        ' Collar", "Sew Jeans Jacket Zipper", and the second Select adds nothing.
        If udtStyleText.UStyle = "Jeans" Then
            Select Case udtStyle.UClosure
                Case 3
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Jeans Jacket Waistband for Zipper"
                    ' Collar style 38 is left out of "Sew Collar" here; GetGSCollars maps 38 to
                    ' "Sew Bound Neckline" instead. A CollarStyle of 0 or below adds no collar
                    ' step.
                    If udtStyle.CollarStyle > 0 And udtStyle.CollarStyle <> 38 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Collar"
                    End If
                    ' The collar step sits between the two zipper-related jacket steps; moving any
                    ' of these appends changes where it appears in the list.
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Jeans Jacket Zipper"
                    Exit Select
                Case Else
                    If udtStyle.CollarStyle > 0 And udtStyle.CollarStyle <> 38 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Collar"
                    End If
                    ' The neckline step is skipped for the same collar styles that GetGSNecklines
                    ' skips (9, 11, 29, 38, 45, 47) and whenever a collar band is present.
                    ' Example: CollarStyle 0 with no collar band adds only "Sew Neckline".
                    Select Case udtStyle.CollarStyle
                        Case 9, 11, 29, 38, 45, 47
                        Case Else
                            If udtStyle.CollarBand = False Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Neckline"
                            End If
                    End Select
            End Select

            ' Runs after the first Select for every Jeans UClosure; only 1, 2, 7, 8 and 15 add a
            ' step, so UClosure 3 gets nothing more here.
            Select Case udtStyle.UClosure
                Case 1, 2, 7, 8
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Jacket Waistband"
                    Exit Select
                Case 15
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Clean Finish Front Opening"
            End Select
        Else
            ' Non-Jeans path. BodyType 100 tests UClosure 3 or 4 for zipped openings and can add
            ' an inseam placket; every other body type tests UClosure 3 or BClosure 1 and adds no
            ' placket here.
            Select Case udtGlobal.BodyType
                Case 100
                    If udtStyle.UClosure = 3 Or udtStyle.UClosure = 4 Then
                        ' ZipperType 2 or 3 drops the center-seam step and its placket, but the
                        ' next block still inserts the zipper. Example: UClosure 4 with ZipperType
                        ' 2 makes this case add only "Sew Insert Zipper".
                        If udtSetting.ZipperType <> 2 And udtSetting.ZipperType <> 3 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                            ' The placket is added only for small patterns and always lands right
                            ' after the center seams.
                            If gbSmallPatterns Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Inseam Placket"
                            End If
                        End If
                    End If

                    If udtStyle.UClosure = 3 Or udtStyle.UClosure = 4 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    End If

                    ' Garment type 5 without a zipper closure still gets center seams. This block
                    ' and the first one test opposite UClosure conditions, so at most one of them
                    ' adds seams in a given call.
                    If giGarmentType = 5 Then
                        If udtStyle.UClosure <> 3 And udtStyle.UClosure <> 4 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                            If gbSmallPatterns Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Inseam Placket"
                            End If
                        End If
                    End If
                Case Else
                    If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
                        ' Same ZipperType 2 or 3 rule as the BodyType 100 branch: the seams are
                        ' dropped and the zipper is kept.
                        If udtSetting.ZipperType <> 2 And udtSetting.ZipperType <> 3 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                        End If
                    End If

                    If udtStyle.UClosure = 3 Or udtStyle.BClosure = 1 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    End If

                    ' Mirrors the garment type 5 rule above, using UClosure 3 or BClosure 1 as the
                    ' zipper test.
                    If giGarmentType = 5 Then
                        If udtStyle.UClosure <> 3 And udtStyle.BClosure <> 1 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                        End If
                    End If
            End Select

            ' From here on each block runs whatever the BodyType, so "Sew Upper Center Seams" may
            ' be appended again. Example: garment type 5, BodyType other than 100, UClosure 0,
            ' BClosure 0, CbBackStyle not 2, FNeckline 15 and BNeckline other than 14 or 62 gets
            ' that title from the garment type 5 block and again from the front-neckline block.
            If udtStyle.CbBackStyle = 2 Then
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Upper Center Seams"
            End If

            ' BClosure 2 adds a neck gusset and 100 a center placket; other values add nothing.
            Select Case udtStyle.BClosure
                Case 2
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Neck Gusset"
                Case 100
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Center Placket"
            End Select

            ' Front necklines 15 and 38 add center seams only when UClosure is 0 or 5; other
            ' closures add nothing here.
            Select Case udtStyle.FNeckline
                Case 15, 38
                    Select Case udtStyle.UClosure
                        Case 0, 5
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                    End Select
            End Select

            Select Case udtStyle.BNeckline
                Case 14 'nkJacket
                    ' Back neckline 14 adds center seams only when BClosure is 0.
                    Select Case udtStyle.BClosure
                        Case 0
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                    End Select

                Case 62 'nkMandarin
                    ' A Mandarin back neckline adds nothing when the front neckline is 38, even
                    ' with BClosure 0.
                    If udtStyle.FNeckline <> 38 Then
                        Select Case udtStyle.BClosure
                            Case 0
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                        End Select
                    End If
            End Select

            ' Front placket steps are appended last. UClosure 15 adds "Sew Clean Finish Front
            ' Opening" here, just as the Jeans path does.
            Select Case udtStyle.UClosure
                Case 7
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Hidden Placket"
                Case 8
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Button Placket"
                Case 15
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Clean Finish Front Opening"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Orders the lower-garment steps by calling GetGSWaistlines, GetGSLowerClosures and GetGSHem.
    ''' Which one runs first decides the order of their titles in gsStepList. Only LClosure 5 and
    ''' unmatched closures add hem steps here.
    ''' </summary>
    Friend Sub SetGSLowerClosures()
        ' VB's And binds tighter than Or, so this reads (garment type 8 and LStyle "Wrap") or
        ' LClosure text "Wrap Front". A "Wrap Front" closure therefore takes this path for any
        ' garment type.
        If giGarmentType = 8 And udtStyleText.LStyle = "Wrap" Or udtStyleText.LClosure = "Wrap Front" Then
            ' Numeric SkirtWrapShape 1 sews the waistline before the wrap front; any other value
            ' sews the wrap front first. Example: shape 2 appends "Sew Skirt Wrap Front" before
            ' any waistline step.
            If udtStyle.SkirtWrapShape = 1 Then
                GetGSWaistlines()
                GetGSLowerClosures()
            Else
                GetGSLowerClosures()
                GetGSWaistlines()
            End If
        Else
            Select Case udtStyle.LClosure
                ' LClosure 1 always puts the waistline steps before the closure steps.
                Case 1
                    GetGSWaistlines()
                    GetGSLowerClosures()
                Case 2
                    If udtStyle.SkirtWrapShape = 1 Then
                        GetGSWaistlines()
                        GetGSLowerClosures()
                    Else
                        GetGSLowerClosures()
                        GetGSWaistlines()
                    End If
                Case 5
                    ' With ZipperType 2, "Sew Insert Zipper" is appended before any closure,
                    ' waistline or hem step; other zipper types add no step here.
                    If udtSetting.ZipperType = 2 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    End If
                    GetGSLowerClosures()
                    GetGSWaistlines()
                    GetGSHem()

                ' Closures outside 1, 2 and 5 get no closure step from this method, only waistline
                ' and hem steps.
                Case Else
                    GetGSWaistlines()
                    GetGSHem()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Chooses the skirt closure steps from the LStyle and LClosure text; closure text not listed
    ''' adds nothing. A "Wrap" LStyle wins over whatever closure text is set.
    ''' </summary>
    Friend Sub GetGSLowerClosures()
        If udtStyleText.LStyle = "Wrap" Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Skirt Wrap Front"
        Else
            Select Case udtStyleText.LClosure
                Case "Button Front", "Button/Snap Front"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Skirt Button Front"

                Case "Wrap Front"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Skirt Wrap Front"
                Case "Front Zipper", "Center Front"
                    ' Circle and Handkerchief skirts get no center-front seam step, and ZipperType
                    ' 2 also drops it. The placket and zipper steps below are added in every case.
                    Select Case udtStyleText.LStyle
                        Case "Circle", "Handkerchief"
                        Case Else
                            If udtSetting.ZipperType <> 2 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Skirt Center Front Seam"
                            End If
                    End Select
                    If gbSmallPatterns Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Inseam Placket"
                    End If

                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                Case "Back Zipper", "Center Back"
                    Select Case udtStyleText.LStyle
                        Case "Circle", "Handkerchief"
                        ' A yoked skirt with a pleated yoke skips the center-back seam; any other
                        ' yoke follows the same ZipperType 2 rule as the default case.
                        Case "Yoked"
                            If udtStyleText.LYoke <> "Pleated" Then
                                If udtSetting.ZipperType <> 2 Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Skirt Center Back Seam"
                                End If
                            End If
                        Case Else
                            If udtSetting.ZipperType <> 2 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Skirt Center Back Seam"
                            End If
                    End Select
                    If gbSmallPatterns Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Inseam Placket"
                    End If

                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                Case "Side Seam", "Side Zipper"
                    ' Inset Hem with Side Panel pleats adds nothing here; GetGSSideseams adds "Sew
                    ' Inset Panel Skirt" for this pairing when the garment type is 3.
                    If udtStyleText.LStyle = "Inset Hem" And udtStyleText.InsetPleats = "Side Panel" Then
                    Else
                        ' Unlike front and back zippers, ZipperType 2 drops both the placket and
                        ' the zipper for side closures.
                        If udtSetting.ZipperType <> 2 Then
                            If gbSmallPatterns Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Inseam Placket"
                            End If
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                    End If

                Case "Zipper Fly", "Fly Front"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"

                ' Button fly is the only closure here that also appends a buttons-and-buttonholes
                ' step.
                Case "Button Fly"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Button Fly"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Buttons and Buttonholes"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds pant center-seam and zipper or fly steps from the LStyle and LClosure text. The first
    ''' Case lists styles that get no closure step at all, and unmatched closure text adds nothing.
    ''' </summary>
    Friend Sub GetGSPantClosures()
        Select Case udtStyleText.LStyle
            Case "Dojo Pants", "Leggings", "Pajamas", "Tights", "Wrap Pants"
            ' Briefs get zipper or fly steps only, never "Sew Pant Center Seams"; "Side Seam" is
            ' handled like the zipper closures.
            Case "Briefs"
                Select Case udtStyleText.LClosure
                    Case "Front Zipper", "Back Zipper", "Side Zipper", "Center Back", "Center Front"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"

                    Case "Side Seam"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"

                    Case "Zipper Fly"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"

                    Case "Fly Front"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"

                    Case "Button Fly"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Button Fly"

                End Select
            Case Else
                Select Case udtStyleText.LClosure
                    Case "No Closure"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                    ' For front and back zippers the center seams come first, then the optional
                    ' placket, then the zipper.
                    Case "Front Zipper", "Back Zipper", "Center Back", "Center Front"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Pant Center Seams"
                        If gbSmallPatterns Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Inseam Placket"
                        End If

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"

                    Case "Side Gusset", "Side Button"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                    ' Side closures add only the center-seam step here, and skip it for Culottes
                    ' and for box-pleated darts. Example: LStyle "Culottes" with "Side Zipper"
                    ' adds nothing.
                    Case "Side Zipper", "Side Seam"
                        If udtStyleText.LStyle <> "Culottes" And udtStyleText.LDarts <> "Box Pleats" Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Pant Center Seams"
                        End If

                    ' Fly closures add center seams before the fly; "Zipper Fly" and "Fly Front"
                    ' produce the same two titles.
                    Case "Zipper Fly"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"

                    Case "Fly Front"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"

                    Case "Button Fly"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Button Fly"
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Chooses the collar step. Garment type 10 uses "No Facing" titles; other garment types use
    ''' plain collar titles, and styles 26, 27 and 28 add nothing.
    ''' </summary>
    Friend Sub GetGSCollars()
        Select Case giGarmentType
            Case 10
                Select Case udtStyle.CollarStyle
                    ' Collar style 38 becomes a bound neckline rather than a collar for every
                    ' garment type.
                    Case 38
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Bound Neckline"
                    Case 5, 9, 16, 17, 29, 37, 41, 46, 47, 63
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew No Facing Collar"
                    Case Else
                        ' For garment type 10, closures 7 and 8 get only the collar, and every
                        ' other closure also gets a binding step. Example: CollarStyle 3 with
                        ' UClosure 0 appends "Sew No Facing Collar" then "Sew No Facing Collar
                        ' Binding".
                        Select Case udtStyle.UClosure
                            Case 7, 8
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew No Facing Collar"

                            Case Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew No Facing Collar"
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew No Facing Collar Binding"
                        End Select
                End Select

            Case Else
                Select Case udtStyle.CollarStyle
                    Case 26, 27, 28
                    Case 38
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Bound Neckline"
                    Case 12, 22 'scNone, scSetOrRolled
                        ' Here the binding rule is reversed from garment type 10: only closures 7
                        ' and 8 add "Sew Collar Binding".
                        Select Case udtStyle.UClosure
                            Case 7, 8
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Collar"
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Collar Binding"
                            Case Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Collar"
                        End Select

                    Case Else
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Collar"
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Chooses the hem step. Pant garment types 5 and 6 use PantsHemline and gbGSIsSeamHem; all
    ''' others use HemlineTreatment, then HemShape, then the lower style. The method also reads and
    ''' may set gbGSIsSeamHem, which other calls share.
    ''' </summary>
    Friend Sub GetGSHem()
        Select Case giGarmentType
            Case 5, 6
                Select Case udtStyleText.LStyle
                    ' These pant styles get no hem step.
                    Case "Running Shorts", "Wrap Pants"

                    Case "Leggings", "Tights", "Pajamas"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Tights Hem"
                    Case Else
                        ' A PantsHemline above 0 replaces the plain hem, and value 3 adds a
                        ' clean-finish hem after the treatment. Otherwise gbGSIsSeamHem picks a
                        ' clean finish over a folded hem.
                        If udtStyle.PantsHemline > 0 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Hemline Treatment"
                            If udtStyle.PantsHemline = 3 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                            End If
                        Else
                            If gbGSIsSeamHem Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                            Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Folded Hem"
                            End If
                        End If
                End Select
            Case Else
                Select Case udtStyleText.LStyle
                    ' Bubble adds its skirt step only for garment type 3, and Exit Sub stops both
                    ' Bubble and Sarong before any hemline or hem-shape step.
                    Case "Bubble"
                        If giGarmentType = 3 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Bubble Skirt"
                        End If
                        Exit Sub

                    Case "Sarong"
                        Exit Sub

                    Case "Scarf Hem"
                        ' Sets the shared flag to True before the hem-shape logic reads it.
                        ' Nothing in this method sets it back to False, so the value stays for
                        ' later calls. Example: "Scarf Hem" with HemlineTreatment 0 and HemShape 1
                        ' reaches the flag test and appends "Sew Clean Finish Hem".
                        gbGSIsSeamHem = True
                End Select

                ' HemlineTreatment 13 takes precedence over every hem shape. Any other positive
                ' value adds a treatment step, and 6 also adds a clean-finish hem.
                If udtStyle.HemlineTreatment = 13 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Footies"
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Hemline Treatment"
                        If udtStyle.HemlineTreatment = 6 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Clean Finish Hem"

                        End If
                    Else
                        ' HemShape 8 adds nothing. In the Select below, values 3, 5 and any
                        ' unlisted shape also add nothing.
                        If udtStyle.HemShape = 8 Then
                        Else
                            Select Case udtStyle.HemShape
                                Case 6
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Hem Round Front"
                                Case 12
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Hem Round Side"
                                Case 4
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Hem Weskit"

                                Case 10
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Hem VFront and VBack"
                                Case 2
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                                Case 1
                                    ' Tiered, Flounced and Eight Panel skirts get no hem step for
                                    ' shape 1.
                                    If udtStyleText.LStyle = "Tiered" Or udtStyleText.LStyle = "Flounced" Or udtStyleText.LStyle = "Eight Panel" Then
                                    Else
                                        If udtStyleText.LStyle = "Yoked" Then
                                            ' For yoked skirts the yoke text, not gbGSIsSeamHem,
                                            ' picks the hem: circle and handkerchief yokes get a
                                            ' clean finish, and other yokes a folded hem.
                                            Select Case udtStyleText.LYoke
                                                Case "Circle", "Handkerchief"
                                                    giArrayCounter += 1
                                                    gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                                                Case Else
                                                    giArrayCounter += 1
                                                    gsStepList(giArrayCounter) = "Sew Folded Hem"
                                            End Select
                                        Else
                                            Select Case udtStyleText.LStyle
                                                Case "Chevron", "Handkerchief", "Circle", "Panel", "Slinky"
                                                    giArrayCounter += 1
                                                    gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                                                Case Else
                                                    ' Only the remaining styles consult gbGSIsSeamHem,
                                                    ' so a "Scarf Hem" style ends here with a clean
                                                    ' finish.
                                                    If gbGSIsSeamHem Then
                                                        giArrayCounter += 1
                                                        gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                                                    Else
                                                        giArrayCounter += 1
                                                        gsStepList(giArrayCounter) = "Sew Folded Hem"
                                                    End If
                                            End Select
                                        End If

                                    End If

                                Case 3, 5

                            End Select
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chooses the neckline finish. Garment type 10 finishes the neckline only when CollarStyle is
    ''' 0; other garment types decide from UClosure, the collar band and CollarStyle.
    ''' </summary>
    Friend Sub GetGSNecklines()
        ' PanelStyle 100 adds no neckline step at all.
        If udtStyle.PanelStyle = 100 Then Exit Sub
        If udtStyle.PanelStyle = 100 And udtStyleText.InsetPanel = "Front" Then Exit Sub

        Select Case udtStyleText.UStyle
            ' These styles always get a clean-finish neckline, whatever the collar.
            Case "Bandeau", "Scarf Wrap"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
            Case Else
                Select Case giGarmentType
                    Case 10
                        If udtStyle.CollarStyle = 0 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                        End If
                    Case Else
                        ' UClosure 8 with no collar band and a CollarStyle below 1 gets a
                        ' clean-finish neckline. Example: UClosure 8, CollarStyle 0, CollarBand
                        ' False.
                        If udtStyle.UClosure = 8 And udtStyle.CollarBand = False And udtStyle.CollarStyle < 1 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                        Else
                            ' Collar styles in this list get no neckline step; it is the same list
                            ' GetGSClosures uses on its Jeans path.
                            Select Case udtStyle.CollarStyle
                                Case 9, 11, 29, 38, 45, 47
                                Case Else
                                    ' Closures 7 and 8 get no neckline step here; GetGSClosures
                                    ' adds placket or waistband steps for them.
                                    If udtStyle.UClosure <> 8 And udtStyle.UClosure <> 7 Then
                                        Select Case udtStyleText.UStyle
                                            ' With no upper style text, a sleeved garment gets a
                                            ' bound neckline and a sleeveless one a plain
                                            ' neckline.
                                            Case ""
                                                If udtStyle.SleeveStyle > 0 Then
                                                    giArrayCounter += 1
                                                    gsStepList(giArrayCounter) = "Sew Bound Neckline"
                                                Else
                                                    giArrayCounter += 1
                                                    gsStepList(giArrayCounter) = "Sew Neckline"
                                                End If
                                            Case Else
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Neckline"
                                        End Select
                                    End If
                            End Select
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Adds side-seam steps and, in the same cases, waist casing, side zipper and inset-panel
    ''' steps. Styles in the first list, "Panel Shirt", FDarts 10 and a Draped garment type 3 skip
    ''' all of these.
    ''' </summary>
    Friend Sub GetGSSideseams()
        Select Case udtStyleText.UStyle
            Case "Diamond Insets", "Kimono Yoke with Pleats", "Oversized Kimono", "Princess Pleats", "Square Hemline Top", "Teardrop Insets"
            Case Else
                If udtStyleText.UStyle <> "Panel Shirt" And udtStyle.FDarts <> 10 Then
                    If giGarmentType = 3 And udtStyleText.LStyle = "Draped" Then
                    Else
                        ' When SleeveStyle is above 0 and gbShirtSleeve is set, "Sew Sleeve Seam"
                        ' is appended instead of "Sew Sideseams"; the default branch of
                        ' GetGSSleeves then adds only cuffs for these sleeves.
                        If udtStyle.SleeveStyle > 0 And gbShirtSleeve Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Sleeve Seam"
                        Else
                            Select Case udtStyleText.UStyle
                                Case "Dolman", "Kimono", "Warm Up"
                                    ' KimonoStyle 2 swaps the side seams for a gusset step on
                                    ' these styles.
                                    If udtStyle.KimonoStyle = 2 Then
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Dolman Gusset"
                                    Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Sideseams"
                                    End If
                                Case Else
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Sideseams"
                            End Select
                        End If

                        If udtStyle.Casing = True Then
                            ' Three style names get an enclosed casing; any other name with a
                            ' casing gets the plain waist casing step.
                            Select Case udtStyle.StyleName
                                Case "T1110-W", "T1110-C", "D1107-W"
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Enclosed Waist Casing"
                                Case Else
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Waist Casing"
                            End Select
                        End If

                        ' UClosure 5 adds the placket (small patterns only) and then the zipper
                        ' after the side seams; ZipperType is not checked here.
                        If udtStyle.UClosure = 5 Then
                            If gbSmallPatterns Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Inseam Placket"
                            End If

                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If

                        ' GetGSLowerClosures skips its side-closure steps for this same style and
                        ' pleat pairing; here the panel step is added for garment type 3.
                        If giGarmentType = 3 And udtStyleText.LStyle = "Inset Hem" Then
                            Select Case udtStyleText.InsetPleats
                                Case "Side Panel"
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Inset Panel Skirt"

                            End Select
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chooses sleeve or armhole steps. A set gbComboFacing adds nothing, strap and strapless
    ''' styles add nothing, Jeans have their own rule, and all other styles go by SleeveStyle.
    ''' </summary>
    Friend Sub GetGSSleeves()
        If gbComboFacing Then
        Else

            Select Case udtStyleText.UStyle
                Case "Ballet", "Bandeau", "Halter", "Sundress", "Spaghetti Strap", "Strapless", "Strapped"
                Case "Jeans"
                    ' Jeans with shirt sleeves get the sleeve seam and optional cuffs here; other
                    ' sleeved Jeans get "Sew Sleeves", and sleeveless Jeans get nothing.
                    If udtStyle.SleeveStyle > 0 And gbShirtSleeve Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Sleeve Seam"
                        If udtStyle.SleeveCuff > 0 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Sleeve Cuffs"
                        End If
                    Else
                        If udtStyle.SleeveStyle > 0 And gbShirtSleeve = False Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Sleeves"
                        End If
                    End If
                Case Else
                    Select Case udtStyle.SleeveStyle
                        ' SleeveStyle 0 clean-finishes the armholes, 21 to 24 and 27 add nothing,
                        ' and 38 binds the armholes.
                        Case 0
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Clean Finish Armholes"
                        Case 21, 22, 23, 24, 27
                        Case 38
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Bound Armholes"
                        Case 1
                            ' Sleeve style 1 gets bound armholes for front necklines 8, 20 and 21;
                            ' other necklines get "Sew Sleeves".
                            Select Case udtStyle.FNeckline
                                Case 8, 20, 21
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Bound Armholes"
                                Case Else

                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Sleeves"
                            End Select
                        Case Else
                            ' Shirt sleeves add only cuffs here, and only when SleeveCuff is above
                            ' 0; their seam step comes from GetGSSideseams.
                            If udtStyle.SleeveStyle > 0 And gbShirtSleeve Then
                                If udtStyle.SleeveCuff > 0 Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Sleeve Cuffs"
                                End If
                            Else
                                ' Reached for non-shirt sleeves or a SleeveStyle below 0, so a
                                ' shirt sleeve with such a style adds nothing. Example:
                                ' SleeveStyle 16 without a shirt sleeve appends "Sew Sleeves - No
                                ' Vent".
                                If gbShirtSleeve = False Then
                                    Select Case udtStyle.SleeveStyle
                                        Case 16
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Sleeves - No Vent"
                                        Case Else
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Sleeves"
                                    End Select
                                End If
                            End If
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds shoulder or raglan seam steps. A Draped garment type 3 adds nothing, garment type 14
    ''' checks only for Leotard, garment type 10 first checks BodiceStyle, and all others check
    ''' UStyle and FNeckline.
    ''' </summary>
    Friend Sub GetGSShoulderSeams()
        If giGarmentType = 3 And udtStyleText.LStyle = "Draped" Then
        Else
            Select Case giGarmentType
                Case 14
                    Select Case udtStyleText.UStyle
                        Case "Leotard"
                            ' A Leotard gets shoulder seams only with a shirt sleeve; without one
                            ' nothing is added.
                            If udtStyle.SleeveStyle > 0 And gbShirtSleeve Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                            End If
                        Case Else
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                    End Select

                Case 10
                    ' Garment type 10 picks raglan seams or no seams from BodiceStyle before it
                    ' looks at UStyle.
                    Select Case udtStyleText.BodiceStyle
                        Case "Bandeau", "Halter", "Spaghetti Strap"
                        Case "Raglan", "Peasant", "Warm Up"
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Raglan Seams"
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Leotard"
                                    If udtStyle.SleeveStyle > 0 And gbShirtSleeve Then
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                                    End If
                                Case Else
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                            End Select
                    End Select

                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Kimono Yoke with Pleats", "Oversized Kimono", "Princess Pleats", "Square Hemline Top"
                        Case "Ballet", "Bandeau", "Halter", "Off Shoulder", "Spaghetti Strap", "Strapped", "Strapless", "Sundress"
                        Case "Skirted Leotard"
                        Case "Raglan", "Peasant", "Warm Up"
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Raglan Seams"

                        Case "Leotard"
                            If udtStyle.SleeveStyle > 0 And gbShirtSleeve Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                            End If
                        Case Else
                            ' Front necklines 21 and 22 get no shoulder seam step.
                            If udtStyle.FNeckline <> 22 And udtStyle.FNeckline <> 21 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                            End If
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds lining, belt-loop and waist-finish steps for the lower garment; Paper Bag, Sarong and
    ''' Slash Waist add nothing. Garment type 6 chooses the waist step from LStyle, then LWaist;
    ''' other garment types use LWaist, then the closure and style text. LWaist values that are not
    ''' listed add no waist step.
    ''' </summary>
    Friend Sub GetGSWaistlines()
        Select Case udtStyleText.LStyle
            Case "Paper Bag", "Sarong", "Slash Waist"
            Case Else
                ' Lining 2 puts the lining step before the belt-loop and waist steps.
                If udtStyle.Lining = 2 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Lining"
                End If

                ' Belt loops go before the waist step for garment type 6 or for any waist other
                ' than 1, 6 and 8. Other garment types with waist 1, 6 or 8 get them after the
                ' waistband instead. Example: garment type 3, LWaist 1, belt loops on gives "Sew
                ' Waistband" then "Sew Belt Loops".
                If udtStyle.BeltLoops And (giGarmentType = 6 Or (udtStyle.LWaist <> 1 And udtStyle.LWaist <> 6 And udtStyle.LWaist <> 8)) Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Belt Loops"
                End If

                Select Case giGarmentType
                    Case 6
                        Select Case udtStyleText.LStyle
                            ' Stretch Yoke, Yoga Pants and Sailor styles bypass LWaist, and Wrap
                            ' Pants and Dojo Pants add no waist step.
                            Case "Stretch Yoke", "Yoga Pants"
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Waist Yokes"
                            Case "Wrap Pants", "Dojo Pants"
                            Case "Sailor"
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Sailor Pants Waist Facing"
                            Case Else
                                Select Case udtStyle.LWaist
                                    Case 1, 6, 8
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waistband"

                                    ' Waists 2, 5 and 9 are faced; a button closure gets the
                                    ' button facing title, and "Wrap Front" gets the plain facing.
                                    Case 2, 5, 9
                                        Select Case udtStyleText.LClosure
                                            Case "Button Front", "Button/Snap Front"
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Button Waist Facing"
                                            Case Else
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Waist Facing"
                                        End Select

                                    ' Elastic waist 3 splits by style: leggings-type styles,
                                    ' Stretch Yoke and Running Shorts each have their own title.
                                    Case 3
                                        Select Case udtStyleText.LStyle
                                            Case "Leggings", "Tights", "Pajamas"
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Leggings Waist"
                                            Case "Stretch Yoke"
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Waist Yokes"
                                            Case "Running Shorts"
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Knit Elastic Waistband"
                                            Case Else
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Elastic Waist"
                                        End Select

                                    Case 13
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Ribbing Waist"
                                    Case 4, 7
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Elastic Back"
                                    Case 11
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Faced Elastic Waist"
                                    Case Else

                                End Select
                        End Select
                    Case Else
                        Select Case udtStyle.LWaist
                            ' For waists 1, 6 and 8, button closures, a "Straight" wrap front and
                            ' a "Straight" "Wrap" style get the button-front waistband,
                            ' Asymmetrical gets a facing, and others a plain waistband. The wrap
                            ' shape here is the text field, not the numeric one SetGSLowerClosures
                            ' tests.
                            Case 1, 6, 8

                                Select Case udtStyleText.LClosure
                                    Case "Button Front", "Button/Snap Front"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Button Front Waistband"

                                    Case "Wrap Front"
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Straight"
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                            Case Else
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Waistband"
                                        End Select

                                    Case Else
                                        Select Case udtStyleText.LStyle
                                            Case "Wrap"
                                                Select Case udtStyleText.SkirtWrapShape
                                                    Case "Straight"
                                                        giArrayCounter += 1
                                                        gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                                    Case Else
                                                        giArrayCounter += 1
                                                        gsStepList(giArrayCounter) = "Sew Waistband"
                                                End Select
                                            Case "Asymmetrical"
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Waist Facing"

                                            Case Else
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Waistband"
                                        End Select
                                End Select

                                ' This is the second place belt loops are added, reached only
                                ' where the first check skipped them, so the loops follow the
                                ' waistband.
                                If udtStyle.BeltLoops = True Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Belt Loops"
                                End If
                            ' Here "Wrap Front" also gets the button facing, unlike garment type
                            ' 6.
                            Case 2, 5
                                Select Case udtStyleText.LClosure
                                    Case "Button Front", "Wrap Front", "Button/Snap Front"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Button Waist Facing"
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waist Facing"
                                End Select
                            Case 3
                                ' A Pull On style with elastic waist 3 follows the closure text;
                                ' other styles pick by LStyle.
                                If udtStyleText.LStyle = "Pull On" Then
                                    Select Case udtStyleText.LClosure
                                        Case "Button Front", "Button/Snap Front"
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                        Case "Wrap Front"
                                            Select Case udtStyleText.SkirtWrapShape
                                                Case "Straight"
                                                    giArrayCounter += 1
                                                    gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                                Case Else
                                                    giArrayCounter += 1
                                                    gsStepList(giArrayCounter) = "Sew Elastic Waistband"
                                            End Select
                                        Case Else
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Elastic Waistband"
                                    End Select
                                Else
                                    Select Case udtStyleText.LStyle
                                        Case "Circle", "Handkerchief"
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Knit Elastic Waistband"
                                        Case "Stretch Yoke"
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Waist Yokes"
                                        Case Else
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Elastic Waist"
                                    End Select
                                End If
                            Case 4, 7
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Elastic Front Or Back"
                            Case 10
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Drawstring Waist"
                            Case 13
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Ribbing Waist"
                            Case 9
                                Select Case udtStyleText.LClosure
                                    Case "Button Front", "Wrap Front", "Button/Snap Front"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Button Waist Facing"
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waist Facing"
                                End Select
                            Case 11
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Faced Elastic Waist"
                        End Select
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Adds toddler closure steps. Dress Shirt always starts with a button placket, then UClosure 3
    ''' and 4 add front or back center seams plus a zipper. Sleeper, Jumpsuit and Playsuit use
    ''' combined center seams. ZipperType 2 drops the seam before a zipper but keeps the zipper.
    ''' </summary>
    Friend Sub GetGSToddlerClosures()
        Select Case udtStyleText.UStyle
            Case "Dress Shirt"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Button Placket"

                ' Example: Dress Shirt, UClosure 4, ZipperType 1 gives "Sew Button Placket", "Sew
                ' Toddler Center Back Seam", "Sew Insert Zipper".
                Select Case udtStyle.UClosure
                    Case 3
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Front Seam"
                        End If
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    Case 4
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Back Seam"
                        End If
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                End Select

            Case "Sundress"
                Select Case udtStyle.UClosure
                    ' Sundress closures 1 and 6 get a button placket; unlisted closures add
                    ' nothing.
                    Case 1, 6
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Button Placket"

                    Case 3
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Front Seam"
                        End If
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    Case 4
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Back Seam"
                        End If
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                End Select
            Case "Sleeper", "Jumpsuit", "Playsuit"
                ' These one-piece styles get "Sew Toddler Center Seams" except with UClosure 3 and
                ' ZipperType 2; closure 1 adds a button placket after the seams.
                Select Case udtStyle.UClosure
                    Case 3
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Seams"
                        End If
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    Case 1
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Toddler Center Seams"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Button Placket"
                    Case Else
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Toddler Center Seams"
                End Select
            Case Else
                ' Other toddler styles add steps only for UClosure 3 and 4.
                Select Case udtStyle.UClosure
                    Case 3
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Front Seam"
                        End If
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    Case 4
                        If udtSetting.ZipperType <> 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Back Seam"
                        End If
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                End Select
        End Select
    End Sub

End Module
