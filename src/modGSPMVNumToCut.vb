''' <summary>
''' Builds the cutting and notions parts of a guide sheet by appending text to the sBodyText string
''' passed ByRef, choosing lines from the global giGarmentType and the shared records udtStyle,
''' udtStyleText, udtSetting, udtMeas and udtGlobal. GetPMVNumToCut writes a divider and heading,
''' hands off to one garment-specific counting routine, then adds notions and, depending on body
''' type and garment type, a right and left cutting block. Every list follows one call order:
''' SetBulletListCounter with sColSpan opens it, AppendBulletItemArrow adds a line with a colour
''' name, and CreateBulletList closes it before the next divider or list. FillGSPMVArrays separately
''' fills a step array and writes the matching guide-sheet steps for the same garment type. The
''' Notions routines can also append elastic cutting guides, each in its own list after the Notions
''' list is closed.
''' </summary>
Module modGSPMVNumToCut
    ''' <summary>
    ''' Handed to every SetBulletListCounter call in this module, so all lists here are opened with
    ''' the same value; changing this one string changes each of them at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region "Fill Arrays"
    ''' <summary>
    ''' Picks one branch from giGarmentType; every branch that fills an array calls its Fill routine
    ''' before the GuideSheetSteps routine that writes into sBodyText. Fitting tops write their
    ''' guide with a single call and no fill step. Tops, Jumpsuits and Accessories have empty cases,
    ''' and an unlisted value matches nothing, so in those cases sBodyText comes back unchanged.
    ''' </summary>
    Friend Sub FillGSPMVArrays(ByRef sBodyText As String)
        Select Case giGarmentType
            Case iFT.FittingTops
                PMVFitGarmentGuide(sBodyText)

            Case iFT.Foundation
                FillFoundationStepsArray()
                FoundationGuideSheetSteps(sBodyText)

            Case iFT.Activewear
                ' Only a style text equal to "Leotard" takes the leotard array and steps; every
                ' other activewear style, whatever its name, gets the activewear array and the
                ' sheath steps.
                If udtStyleText.UStyle = "Leotard" Then
                    FillLeotardStepsArray()
                    LeotardGuideSheetSteps(sBodyText)
                Else
                    FillActivewearStepsArray()
                    SheathGuideSheetSteps(sBodyText)
                End If

            Case iFT.Bottoms
                FillPantsStepsArray()
                PantGuideSheetSteps(sBodyText)

            Case iFT.Skirts
                FillSkirtsStepsArray()
                SkirtGuideSheetSteps(sBodyText)

            Case iFT.Swimwear
                FillSwimwearStepsArray()
                SwimwearGuideSheetSteps(sBodyText)

            Case iFT.Tops

            Case iFT.Jumpsuits

            Case iFT.Accessories

        End Select
    End Sub
#End Region
#Region "Get Number to Cut for PMV"

    ''' <summary>
    ''' Writes the whole pattern-cutting part of the sheet in a fixed order: divider, heading, one
    ''' garment-specific piece list, the Notions section, then possibly the right and left cutting
    ''' block. The heading is written before the type choice, so Tops, Jumpsuits and any unlisted
    ''' type, which have no case below, still get the heading followed directly by notions.
    ''' </summary>
    Friend Sub GetPMVNumToCut(ByRef sBodyText As String)
        InsertImageDivider()
        InsertGSHeading("Patterns to Cut", sBodyText)

        ' Each counting routine appends its own list to sBodyText, and the activewear, pants and
        ' skirt routines then call further section routines such as pockets and hemlines, so the
        ' order of sections under the heading is decided inside the routine chosen here.
        Select Case giGarmentType
            Case iFT.FittingTops
                GetPMVSlopersNumToCut(sBodyText)
            Case iFT.Activewear
                GetPMVActivewearNumToCut(sBodyText)
            Case iFT.Foundation
                GetPMVFoundationNumToCut(sBodyText)
            Case iFT.Bottoms
                GetPMVPantsNumToCut(sBodyText)
            Case iFT.Skirts 'and dresses
                GetPMVSkirtsNumToCut(sBodyText)
            Case iFT.Swimwear
                GetPMVSwimwearNumToCut(sBodyText)

            Case iFT.Accessories
                GetPMVAccessoriesNumToCut(sBodyText)
        End Select

        ' Notions run for every garment type after the piece list, including types that had no
        ' counting branch above; GetPMVNotions itself decides what, if anything, is written.
        GetPMVNotions(sBodyText)
        ' Lansarel body types and accessories skip the right and left cutting block. Every other
        ' garment type gets that block after the Notions section.
        If udtGlobal.BodyType = BodyTypes.Lansarel Then

        ElseIf giGarmentType <> iFT.Accessories Then
            CutRightLeftPatterns(sBodyText)

        End If

    End Sub

    ''' <summary>
    ''' Works out which closure notion a garment needs and any zipper length, then writes a Notions
    ''' list, stretch-fabric sewing lines and, for some styles, an elastic cutting guide.
    ''' iZipperType carries the choice through the method using the codes named in the comments
    ''' below (0 none, 1 zipper, 2 button, 3 swimwear elastic), and the printing Select uses the
    ''' same codes. A length left at 0 is not printed.
    ''' </summary>
    Friend Sub GetPMVNotions(ByRef sBodyText As String)
        ' These are Integers, and Nothing for an Integer is 0, so all three lengths start at 0;
        ' each length computed below is rounded to a whole number when stored, so a computed 20.32
        ' is kept as 20.
        Dim iFrontZLength As Integer, iBackZLength As Integer = Nothing, iSideZLength As Integer = Nothing
        Dim iZipperType As Integer
        ' Set only for skirts and bottoms whose LWaist is 3; it makes the Notions block run and
        ' adds the waist elastic line in its inch or centimetre form.
        Dim bElastic As Boolean = False
        ' Holds the rounded waist elastic length: yards for inch users, centimetres for centimetre
        ' users.
        Dim dElasticLengthValue As Double
        ' lengths are in inches; dUnits converts them to the selected unit

        Select Case giGarmentType
            ' Swimwear gets no zipper length; code 3 is enough to make the Notions block run and
            ' to pick the swimwear elastic wording.
            Case iFT.Swimwear
                iZipperType = 3 ' swimwear elastic
            Case iFT.FittingTops
                Select Case udtStyleText.UStyle
                    ' Fitting tops and fitting leotards share one back zipper rule.
                    Case "Fitting Top", "Fitting Leotard"
                        iZipperType = 1 ' zipper
                        ' Back length is Cb plus HipDepth, scaled by dUnits; with Cb 16, HipDepth
                        ' 8 and dUnits 1 it stores 24, which later prints on the Back Zipper
                        ' Length line.
                        iBackZLength = (udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits
                    Case "Fitting Pants"
                        iZipperType = 1 ' zipper
                        ' Fitting pants subtract CbDrop from HipDepth and store the result as the
                        ' front length, printed on the plain Zipper Length line; HipDepth 9,
                        ' CbDrop 1 and dUnits 1 give 8.
                        iFrontZLength = (udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits
                    Case "Fitting Bra"
                        ' The fitting bra leaves at once: no Notions heading, no stretch needle or
                        ' thread lines, no CreateBulletList call and no elastic guide are written
                        ' for it. Fitting-top style names not listed here keep type 0 and carry
                        ' on.
                        iZipperType = 0 ' none
                        Exit Sub
                End Select
            Case iFT.Foundation
                ' Foundation garments get their whole Notions section from FoundationNotions. This
                ' method then carries on with type 0 and no elastic, so the zipper and elastic
                ' block below is skipped, while the stretch check and the CreateBulletList call
                ' after it still run.
                FoundationNotions(sBodyText)

            Case iFT.Skirts

                ' LClosure picks the skirt closure; codes 3 and 4 share one rule, under which only
                ' styles other than Sarong and Paper Bag get a zipper and a length. Any code not
                ' listed means no notion.
                Select Case udtStyle.LClosure
                    Case 1 ' center back
                        iZipperType = 2 ' button
                    Case 3 ' center front
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iZipperType = 0
                            Case Else
                                ' A front zipper is HipDepth less CfDrop, scaled by dUnits. If
                                ' HipDepth were 9 and CfDrop 0.5 with dUnits 1, the 8.5 computed
                                ' would be stored as 8, because VB rounds a half to the even whole
                                ' number when converting to Integer.
                                iFrontZLength = (udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                                iZipperType = 1
                        End Select

                    Case 5 ' side seam
                        ' A side seam zipper uses SsDrop instead, but the result still goes into
                        ' the front length, so it prints under the plain Zipper Length label.
                        iFrontZLength = (udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits
                        iZipperType = 1
                    Case 4 ' center front only
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iZipperType = 0
                            Case Else
                                iFrontZLength = (udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                                iZipperType = 1
                        End Select
                    Case Else ' no closure
                        iZipperType = 0
                End Select
                ' Only LWaist 3 sets elastic; the Else branch resets the flag to False, which is
                ' also its starting value.
                Select Case udtStyle.LWaist
                    Case 3 ' elastic waist no button hole
                        bElastic = True
                    Case Else
                        bElastic = False
                End Select
            Case iFT.Bottoms
                ' Bottoms map closure codes to a zipper length: 3 and 9 subtract CfDrop, 5
                ' subtracts SsDrop and 4 subtracts CbDrop, each from HipDepth and each stored as
                ' the front length. Any other code gives a button for the Sailor style and no
                ' notion otherwise.
                Select Case udtStyle.LClosure
                    Case 3, 9
                        iFrontZLength = (udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                        iZipperType = 1
                    Case 5
                        iFrontZLength = (udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits
                        iZipperType = 1
                    Case 4
                        iFrontZLength = (udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits
                        iZipperType = 1
                    Case Else
                        ' A Sailor style with an unlisted closure is the only bottoms path to a
                        ' button; its size comes from the ButtonWidth setting when printed.
                        If udtStyleText.LStyle = "Sailor" Then
                            iZipperType = 2
                        Else
                            iZipperType = 0
                        End If
                End Select
                ' Same waist rule as skirts: LWaist 3 alone sets elastic, which adds the waist
                ' elastic line even when no zipper or button was chosen.
                Select Case udtStyle.LWaist
                    Case 3   ' elastic in waist band
                        bElastic = True
                    Case Else
                        bElastic = False
                End Select
        End Select

        ' The Notions heading and list opening are written only when there is a notion or waist
        ' elastic. Types that reach here with code 0 and no elastic, such as activewear, tops,
        ' jumpsuits, accessories and unmatched style names, skip straight to the stretch check.
        If iZipperType > 0 Or bElastic = True Then

            InsertImageDivider()
            InsertGSHeading("Notions", sBodyText)
            ' The list opened here also receives the waist elastic line and the stretch needle and
            ' thread lines further down, all closed by the one CreateBulletList call.
            SetBulletListCounter(sColSpan, sBodyText)
            Select Case iZipperType
                Case 1 ' zipper
                    ' With the ZipperType setting at 3 no computed length is printed and the sewer
                    ' is told to measure the seam. Bottoms and skirts skip the extra advice about
                    ' garments longer than hip depth, so among the zipper paths it appears only
                    ' for fitting-top garments, fitting pants included.
                    If udtSetting.ZipperType = 3 Then ' exposed zipper
                        AppendBulletItemArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        Select Case giGarmentType
                            Case iFT.Bottoms, iFT.Skirts
                            Case Else
                                AppendBulletItemArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
                        End Select
                    Else
                        ' Each length is printed only when it is not 0, so a zipper whose computed
                        ' length rounds to 0 gets no length line. Fitting tops and leotards set
                        ' only the back length; every other zipper path sets only the front
                        ' length.
                        If iFrontZLength <> Nothing Then
                            AppendBulletItemArrow("gold", "Zipper Length:  " & iFrontZLength & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        End If
                        If iSideZLength <> Nothing Then
                            AppendBulletItemArrow("gold", "Front Zipper Length:  " & iSideZLength & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        End If
                        If iBackZLength <> Nothing Then
                            AppendBulletItemArrow("gold", "Back Zipper Length:  " & iBackZLength & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        End If
                    End If

                Case 2 ' button
                    ' Button size is ButtonWidth scaled by dUnits and rounded to RoundUnits
                    ' decimal places; 0.625 with dUnits 1 and RoundUnits 2 gives 0.62, since
                    ' Math.Round rounds halves to even by default.
                    AppendBulletItemArrow("gold", "Button Size:  " & Math.Round((udtSetting.ButtonWidth * udtGlobal.dUnits), udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower, sBodyText)

                Case 3 ' swimwear elastic
                    ' Each elastic type has two wordings: when giGarmentType equals 100 the line
                    ' points only to the elastic cutting guide, otherwise it also points to the
                    ' style summary. The "Leotard" style text picks plain elastic wording over
                    ' swimwear elastic wording.
                    If udtStyleText.UStyle = "Leotard" Then
                        Select Case giGarmentType
                            Case 100
                                AppendBulletItemArrow("gold", "Elastic - 3/8 inch (1 cm) wide.  See elastic cutting guide below for determining elastic lengths.", sBodyText)
                            Case Else
                                AppendBulletItemArrow("gold", "Elastic - 3/8 inch (1 cm) wide.  See elastic cutting guide below and style summary for determining elastic lengths.", sBodyText)
                        End Select
                    Else
                        Select Case giGarmentType
                            Case 100
                                AppendBulletItemArrow("gold", "Swimwear elastic - 3/8 inch (1 cm) wide.  See elastic cutting guide below for determining elastic lengths.", sBodyText)
                            Case Else
                                AppendBulletItemArrow("gold", "Swimwear elastic - 3/8 inch (1 cm) wide.  See elastic cutting guide below and style summary for determining elastic lengths.", sBodyText)
                        End Select
                    End If
                    ' The Shorty panty style adds a second, wider elastic line for its waistband
                    ' on top of the 3/8 inch line.
                    If udtStyleText.PantyStyle = "Shorty" Then AppendBulletItemArrow("gold", "Elastic - 1 inch (2.5 cm) wide for shorty waistband.", sBodyText)
            End Select

            'WaistBandWidth is in units
            If bElastic = True Then
                ' The elastic length line depends on iUnits; a value other than Inches or Cms adds
                ' no elastic line, while the list stays open for the lines below.
                Select Case udtGlobal.iUnits
                    Case Units.Inches
                        ' Inch users get yards: the waist in inches is divided by 12 and then by
                        ' 3, so a 27 inch waist gives 27 / 36 = 0.75 yards before rounding to
                        ' RoundUnits places. The width is printed as stored, with no scaling.
                        dElasticLengthValue = Math.Round((udtMeas.WaistCir / 12 / 3), udtGlobal.RoundUnits)
                        AppendBulletItemArrow("gold", "Elastic:  " & dElasticLengthValue & " yds of " & udtSetting.WaistbandWidth & " ins wide elastic", sBodyText)
                    Case Units.Cms
                        ' Centimetre users get the waist circumference converted by dUnits, and
                        ' the width is converted and rounded the same way, both printed in cms.
                        dElasticLengthValue = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits)
                        AppendBulletItemArrow("gold", "Elastic:  " & dElasticLengthValue & " cms of " & Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " cms wide elastic", sBodyText)
                End Select
            End If

        End If

        ' Stretch fabric, or any swimwear, adds a stretch needle line and a polyester thread line.
        ' This test sits outside the Notions block, so the two lines are appended whether or not a
        ' heading was written; swimwear always has the heading because it sets code 3.
        If udtSetting.StretchType > StretchFabric.None Or giGarmentType = iFT.Swimwear Then
            AppendBulletItemArrow("red", "new STRETCH needle in size 75/11", sBodyText)
            AppendBulletItemArrow("gray", "100% polyester thread.", sBodyText)

        End If
        ' Closes the list on every path that reaches here; only the fitting bra leaves earlier.
        CreateBulletList(sBodyText)

        ' Elastic cutting guides follow the closed Notions list, each under its own divider and
        ' heading: fitting leotards, activewear leotards whose LeotardLegStyle is not NoLegEnds,
        ' the listed panty styles among bottoms, and swimwear with one of the listed bodice
        ' styles. Foundation body shapers get their guide from FoundationNotions.
        Select Case giGarmentType
            Case iFT.FittingTops
                If udtStyleText.UStyle = "Fitting Leotard" Then CutLeotardElastic(sBodyText)
            Case iFT.Activewear
                If udtStyleText.UStyle = "Leotard" And udtStyle.LeotardLegStyle <> ListleotardLegStyle.NoLegEnds Then CutLeotardElastic(sBodyText)
            Case iFT.Bottoms
                Select Case udtStyleText.LStyle
                    Case "Briefs", "Hip Huggers", "Bikinis", "Thong", "Waist Brief", "Bloomers"
                        CutPantyElastic(sBodyText)

                End Select
            Case iFT.Swimwear

                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Halter", "Cut Out", "Bandeau", "One Shoulder", "Ballerina", "Spaghetti Strap"
                        CutSwimwearElastic(sBodyText)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Writes the Notions section for foundation garments. iZipperType is fixed at 1, so the test
    ''' below always passes and the heading and list opening are always written; the lines come from
    ''' the upper style text, then the stretch check, then CreateBulletList, and body shapers also
    ''' get the swimwear elastic guide after the list is closed.
    ''' </summary>
    Friend Sub FoundationNotions(ByRef sBodyText As String)

        Dim iZipperType As Integer
        Dim bElastic As Boolean = False
        ' Filled only for the corset group, from GetCorsetClosure; for every other style it stays
        ' empty and no hooks or lacing line is added.
        Dim sPlacketStyle As String = ""
        iZipperType = 1

        If iZipperType > 0 Or bElastic = True Then
            InsertImageDivider()
            InsertGSHeading("Notions", sBodyText)
            SetBulletListCounter(sColSpan, sBodyText)
            ' Each style adds a fixed set of lines; a style not named here gets only the heading,
            ' an empty list and any stretch lines.
            Select Case udtStyleText.UStyle
                Case "Underwire Bra" 'added 10/22/20
                    AppendBulletItemArrow("blue", "Bra band elastic 3/8 inch (1 cm) wide for upper edges and 1/2 inch (1.25 cm) to 3/4 inch (2 cm) for bra bands.  See Style Summary for determining elastic lengths.", sBodyText)
                    AppendBulletItemArrow("red", "Bra strap elastic, purchased straps, ribbon, cording, or decorative trim", sBodyText)
                    AppendBulletItemArrow("green", "Bra strap adjusters - optional", sBodyText)
                    ' BraClosure picks the fastening: 1 or 2 give hooks, 3 a clasp, 4 Velcro; any
                    ' other value adds no fastening line.
                    Select Case udtStyle.BraClosure
                        Case 1, 2
                            AppendBulletItemArrow("gold", "Bra hooks", sBodyText)
                        Case 3
                            AppendBulletItemArrow("gold", "Bra clasp", sBodyText)
                        Case 4
                            AppendBulletItemArrow("gold", "Velcro", sBodyText)
                    End Select
                    AppendBulletItemArrow("gray", "Underwire casing", sBodyText)
                    AppendBulletItemArrow("blue", "Underwires", sBodyText)
                Case "Full Coverage Bra" 'added 10/22/20
                    AppendBulletItemArrow("blue", "Bra band elastic 3/8 inch (1 cm) wide for upper edges and 1/2 inch (1.25 cm) to 3/4 inch (2 cm) for bra bands.  See Style Summary for determining elastic lengths.", sBodyText)
                    AppendBulletItemArrow("red", "Bra strap elastic, purchased straps, ribbon, cording, or decorative trim", sBodyText)
                    AppendBulletItemArrow("green", "Bra strap adjusters - optional", sBodyText)
                    ' This style has no clasp case, so BraClosure 3 adds no fastening line here,
                    ' unlike the underwire and unwired bras.
                    Select Case udtStyle.BraClosure
                        Case 1, 2
                            AppendBulletItemArrow("gold", "Bra hooks", sBodyText)
                        Case 4
                            AppendBulletItemArrow("gold", "Velcro", sBodyText)
                    End Select
                    ' Full coverage bras offer bias tape as an alternative casing and add no
                    ' underwires line.
                    AppendBulletItemArrow("gray", "Underwire casing or bias tape", sBodyText)

                Case "Unwired Bra"
                    AppendBulletItemArrow("blue", "Bra band elastic 3/8 inch (1 cm) wide for upper edges and 1/2 inch (1.25 cm) to 3/4 inch (2 cm) for bra bands.  See Style Summary for determining elastic lengths.", sBodyText)
                    AppendBulletItemArrow("red", "Bra strap elastic, purchased straps, ribbon, cording, or decorative trim", sBodyText)
                    AppendBulletItemArrow("green", "Bra strap adjusters - optional", sBodyText)
                    Select Case udtStyle.BraClosure
                        Case 1, 2
                            AppendBulletItemArrow("gold", "Bra hooks", sBodyText)
                        Case 3
                            AppendBulletItemArrow("gold", "Bra clasp", sBodyText)
                        Case 4
                            AppendBulletItemArrow("gold", "Velcro", sBodyText)
                    End Select
                    ' Unwired bras list a casing line but no underwires line.
                    AppendBulletItemArrow("gray", "Underwire casing", sBodyText)
                Case "Longline Bra" 'added 10/22/20
                    ' Longline bras list a generic closure line and strap elastic, with no band
                    ' elastic and no fastening choice from BraClosure.
                    AppendBulletItemArrow("gold", "Closure", sBodyText)
                    AppendBulletItemArrow("green", "Strap elastic , purchased straps, ribbon, cording, or decorative trim", sBodyText)
                Case "Seamless Bra"
                    AppendBulletItemArrow("gold", "Bias binding", sBodyText)
                Case "Pasties"
                    AppendBulletItemArrow("gold", "Purchased ribbon or straps", sBodyText)
                Case "Decollete"
                    AppendBulletItemArrow("gold", "Purchased ribbon, straps, bias binding or other decorative trim", sBodyText)
                Case "Bustier", "Bra Top Corset", "Waist Cincher", "Corset Stay 1", "Corset Stay 2", "Renaissance Stay", "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2", "18th Corset"
                    ' GetCorsetClosure returns text; only the four hook and lacing values matched
                    ' below add a closure line, so any other returned text gives none.
                    sPlacketStyle = GetCorsetClosure()
                    AppendBulletItemArrow("red", "boning", sBodyText)
                    AppendBulletItemArrow("blue", "bias tape for boning", sBodyText)
                    ' Only the Bra Top Corset adds the strap and strap adjuster lines.
                    If udtStyleText.UStyle = "Bra Top Corset" Then AppendBulletItemArrow("green", "purchased straps, ribbon, or cording", sBodyText)
                    If udtStyleText.UStyle = "Bra Top Corset" Then AppendBulletItemArrow("gold", "strap adjusters - optional", sBodyText)

                    Select Case sPlacketStyle
                        Case "Back Hooks", "Front Hooks"
                            AppendBulletItemArrow("gold", "hooks and eyes", sBodyText)
                        Case "Back Lacing", "Front Lacing"
                            AppendBulletItemArrow("gold", "grommets and lacing", sBodyText) 'moved lacing to notions 10/17/20
                    End Select

                Case "Teddy"
                    AppendBulletItemArrow("blue", "Snap tape for crotch closure", sBodyText)
                    AppendBulletItemArrow("gold", "Purchased ribbon, straps, bias binding or other decorative trim", sBodyText)
                Case "Body Shaper"
                    AppendBulletItemArrow("gold", "Elastic 3/8 inch (1 cm) wide.  See Style Summary for determining elastic lengths.", sBodyText)
                    AppendBulletItemArrow("green", "Strap elastic , purchased straps, ribbon, cording, or decorative trim", sBodyText)
                Case Else
            End Select

            ' The stretch lines here test StretchType alone, without the swimwear case used in
            ' GetPMVNotions.
            If udtSetting.StretchType > StretchFabric.None Then
                AppendBulletItemArrow("red", "new STRETCH needle in size 75/11", sBodyText)
                AppendBulletItemArrow("gray", "100% polyester thread.", sBodyText)
            End If
            CreateBulletList(sBodyText)
            ' The body shaper's elastic guide is written after its Notions list is closed, so it
            ' sits under its own heading.
            If udtStyleText.UStyle = "Body Shaper" Then CutSwimwearElastic(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Each fitting style opens, fills and closes its own list, so a style name not listed here
    ''' writes no list at all, unlike most counting routines, which open the list before choosing.
    ''' The four fitting styles use blue, red, green and gold in turn rather than one colour.
    ''' </summary>
    Friend Sub GetPMVSlopersNumToCut(ByRef sBodyText As String)

        Select Case udtStyleText.UStyle
            Case "Fitting Bra"
                SetBulletListCounter(sColSpan, sBodyText)
                AppendBulletItemArrow("blue", "Upper Cup: Cut 2", sBodyText)
                AppendBulletItemArrow("red", "Lower Cup: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Center Piece: Cut 1", sBodyText)
                AppendBulletItemArrow("gold", "Bra Back: Cut 2", sBodyText)
                CreateBulletList(sBodyText)
            Case "Fitting Top"
                SetBulletListCounter(sColSpan, sBodyText)
                AppendBulletItemArrow("blue", "Top Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("red", "Top Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Top Sleeve: Cut 2", sBodyText)
                CreateBulletList(sBodyText)
            Case "Fitting Pants"
                SetBulletListCounter(sColSpan, sBodyText)
                AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("red", "Pants Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Waistband: Cut 1", sBodyText) 'updated 02/16/2022
                CreateBulletList(sBodyText)
            Case "Fitting Leotard"
                SetBulletListCounter(sColSpan, sBodyText)
                AppendBulletItemArrow("blue", "Leotard Front: Cut 2", sBodyText)
                AppendBulletItemArrow("red", "Leotard Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Leotard Sleeve: Cut 2", sBodyText) 'updated 02/16/2022
                CreateBulletList(sBodyText)
        End Select

    End Sub

    ''' <summary>
    ''' Opens one list for the upper and skirt pieces, closes it, then adds pants for bodysuits,
    ''' sleeves, collars, pockets and hemlines in that order, each after this list is closed. Front
    ''' and back counts come from the neckline, closure and dart choices in udtStyle, checked in a
    ''' fixed order.
    ''' </summary>
    Friend Sub GetPMVActivewearNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Classic", "Leotard", "Bodysuit"
                ' Classic, Leotard and Bodysuit choose by bodice first; Scarf Wrap, One Shoulder
                ' and Ballerina bodices have fixed front and back lines and skip the neckline,
                ' dart and closure rules.
                Select Case udtStyleText.BodiceStyle
                    Case "Scarf Wrap"
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                    Case "One Shoulder"
                        AppendBulletItemArrow("green", "Front - Cut 1", sBodyText)
                        AppendBulletItemArrow("green", "Back - Cut 1", sBodyText)
                    Case "Ballerina"
                        AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.FNeckline
                            ' Halter-type and plunge necklines split the front into 2 whatever the
                            ' closure; only other necklines look at UClosure, where NoOpening
                            ' gives one piece on the fold and any other closure gives 2.
                            Case FrontNeckLine.NotchedHalter, FrontNeckLine.Halter, FrontNeckLine.Plunge, iFN.ReverseHalter, iFN.FivePointHalterWithNotch, iFN.ScallopedHalter
                                AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case cboUClosure.NoOpening
                                        AppendBulletItemArrow("green", "Front - Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                                End Select
                        End Select

                        ' Only these three front dart choices add side front pieces; any other
                        ' dart choice keeps the front whole.
                        Select Case udtStyle.FDarts
                            Case cboFDarts.CbSideFrontWaist, cboFDarts.BackDartSide, iFD.SideFrontOnly
                                AppendBulletItemArrow("green", "Side Front - Cut 2", sBodyText)
                        End Select
                        ' Back rules in order: a full back V splits the back, then a zipper
                        ' closure does, then CbBackStyle 2 does; only when all three fail is the
                        ' back cut on the fold. For example BNeckline other than FullBackV, no
                        ' zipper and CbBackStyle 1 gives Back - Cut 1 on fold.
                        If udtStyle.BNeckline = iBN.FullBackV Then
                            AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                        Else
                            Select Case udtStyle.BClosure
                                Case CBCU.Zipper
                                    AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                                Case Else
                                    If udtStyle.CbBackStyle = 2 Then
                                        AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                                    Else
                                        AppendBulletItemArrow("green", "Back - Cut 1 on fold", sBodyText)
                                    End If
                            End Select
                        End If
                        ' Side back pieces follow the back dart choice; CbCenterBackWaist adds a
                        ' back center panel as well as side backs, and any other choice adds
                        ' neither.
                        Select Case udtStyle.BDarts
                            Case cboBDarts.CbSideWaist, cboBDarts.CbCenterSideWaist, iBD.SideBackOnly
                                AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                            Case cboBDarts.CbCenterBackWaist
                                AppendBulletItemArrow("green", "Back Center Panel - Cut 2", sBodyText)
                                AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                        End Select

                End Select
            Case "Yoga Top"
                AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 1 on fold", sBodyText)
            Case "Hoodie"
                AppendBulletItemArrow("green", "Front - Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Hood - Cut 2", sBodyText)
            Case "Sport Bra"
                AppendBulletItemArrow("green", "Front - Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Straps - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Band - Cut 1 on fold", sBodyText)
            ' Every other activewear style uses the same front, dart and back rules as the Case
            ' Else above, except that CbBackStyle is not checked, so without a full back V or
            ' zipper the back is on the fold.
            Case Else
                Select Case udtStyle.FNeckline
                    Case FrontNeckLine.NotchedHalter, FrontNeckLine.Halter, FrontNeckLine.Plunge, iFN.ReverseHalter, iFN.FivePointHalterWithNotch, iFN.ScallopedHalter
                        AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case cboUClosure.NoOpening
                                AppendBulletItemArrow("green", "Front - Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                        End Select
                End Select
                Select Case udtStyle.FDarts
                    Case cboFDarts.CbSideFrontWaist, cboFDarts.BackDartSide, iFD.SideFrontOnly
                        AppendBulletItemArrow("green", "Side Front - Cut 2", sBodyText)
                End Select
                If udtStyle.BNeckline = iBN.FullBackV Then
                    AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                Else
                    Select Case udtStyle.BClosure
                        Case CBCU.Zipper
                            AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("green", "Back - Cut 1 on fold", sBodyText)
                    End Select
                End If
                Select Case udtStyle.BDarts
                    Case cboBDarts.CbSideWaist, cboBDarts.CbCenterSideWaist, iBD.SideBackOnly
                        AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                    Case cboBDarts.CbCenterBackWaist
                        AppendBulletItemArrow("green", "Back Center Panel - Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                End Select
        End Select

        ' These extras are added after whichever branch ran, for any activewear style whose text
        ' matches.
        If udtStyleText.UStyle = "Sweatshirt" Then AppendBulletItemArrow("green", "Ribbing - Cut 2", sBodyText)
        If udtStyleText.UStyle = "Panel Shirt" Then AppendBulletItemArrow("green", "Side Panel - Cut 2", sBodyText)
        ' Strap and tie lines depend on the bodice text alone, so they are added for any upper
        ' style with a Spaghetti Strap or Halter bodice.
        Select Case udtStyleText.BodiceStyle
            Case "Spaghetti Strap"
                AppendBulletItemArrow("green", "Straps (Optional) - Cut 2 or Cut 4 for ties", sBodyText)
            Case "Halter"
                AppendBulletItemArrow("green", "Ties - Cut 4", sBodyText)
        End Select

        ' The crotch panel lines need both the Leotard style and the CrotchPanel flag; other
        ' styles with the flag get none here.
        If udtStyleText.UStyle = "Leotard" And udtStyle.CrotchPanel Then
            AppendBulletItemArrow("green", "Crotch Panel - Cut 1 on fold", sBodyText)
            AppendBulletItemArrow("green", "Crotch Panel Lining - Cut 1 on fold (optional)", sBodyText)
        End If

        ' Skirt pieces are added when ULength is above 0, except for bodysuits, which get pants
        ' pieces further down instead. The front follows UClosure: NoOpening folds, the center
        ' seam and center front choices give 2, and the two binding choices add no front line. The
        ' back follows BClosure the same way, with NoOpening adding no back line.
        If udtStyle.ULength > 0 And udtStyleText.UStyle <> "Bodysuit" Then
            Select Case udtStyleText.LStyle
                Case "Classic"
                    Select Case udtStyle.UClosure
                        Case cboUClosure.NoOpening
                            AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                        Case cboUClosure.CenterSeam, cboUClosure.CenterFront, cboUClosure.CenterFrontStarter
                            AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
                        Case cboUClosure.NoBindingAntique, cboUClosure.FalseBindingModern
                    End Select
                    Select Case udtStyle.BClosure
                        Case CBCU.Zipper
                            AppendBulletItemArrow("green", "Skirt Back: Cut 2", sBodyText)
                        Case cboBClosure.CenterSeam, cboBClosure.NoClosure, CBCU.CenterBackStarter, CBCU.NoBindingAntique
                            AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
                        Case cboBClosure.NoOpening
                    End Select
                Case "Gored"
                    Select Case udtStyle.UClosure
                        Case cboUClosure.NoOpening
                            AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                        Case cboUClosure.CenterSeam, cboUClosure.CenterFront, cboUClosure.CenterFrontStarter
                            AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
                        Case cboUClosure.NoBindingAntique, cboUClosure.FalseBindingModern
                    End Select
                    Select Case udtStyle.BClosure
                        Case CBCU.Zipper
                            AppendBulletItemArrow("green", "Skirt Back: Cut 2", sBodyText)
                        Case cboBClosure.CenterSeam, cboBClosure.NoClosure, CBCU.CenterBackStarter, CBCU.NoBindingAntique
                            AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
                        Case cboBClosure.NoOpening
                    End Select
                    ' Gored skirts add lower side front and side back panels after the front and
                    ' back lines, whatever the closures.
                    AppendBulletItemArrow("green", "Skirt Lower Side Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Skirt Lower Side Back: Cut 2", sBodyText)
                Case "Gathered"
                    Select Case udtStyle.UClosure
                        Case cboUClosure.NoOpening
                            AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                        Case cboUClosure.CenterSeam, cboUClosure.CenterFront, cboUClosure.CenterFrontStarter
                            AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
                        Case cboUClosure.NoBindingAntique, cboUClosure.FalseBindingModern
                    End Select
                    Select Case udtStyle.BClosure
                        Case CBCU.Zipper
                            AppendBulletItemArrow("green", "Skirt Back: Cut 2", sBodyText)
                        Case cboBClosure.CenterSeam, cboBClosure.NoClosure, CBCU.CenterBackStarter, CBCU.NoBindingAntique
                            AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
                        Case cboBClosure.NoOpening
                    End Select
                ' Flounced and Handkerchief skirts list only a front cut 2, with no back line.
                Case "Flounced"
                    AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
                Case "Handkerchief"
                    AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
                Case "Scarf Hem"
                    Select Case udtStyle.UClosure
                        Case cboUClosure.NoOpening
                            AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                        Case cboUClosure.CenterSeam, cboUClosure.CenterFront, cboUClosure.CenterFrontStarter
                            AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
                        Case cboUClosure.NoBindingAntique, cboUClosure.FalseBindingModern
                    End Select
                    Select Case udtStyle.BClosure
                        Case CBCU.Zipper
                            AppendBulletItemArrow("green", "Skirt Back: Cut 2", sBodyText)
                        Case cboBClosure.CenterSeam, cboBClosure.NoClosure, CBCU.CenterBackStarter, CBCU.NoBindingAntique
                            AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
                        Case cboBClosure.NoOpening
                    End Select
                ' Slash Waist lists a single front piece; an LStyle not named here adds no skirt
                ' lines.
                Case "Slash Waist"
                    AppendBulletItemArrow("green", "Skirt Front: Cut 1", sBodyText)
            End Select
        End If
        ' The list is closed before the following section routines run;
        ' GetPMVJumpsuitPantsNumToCut and GetPMVCollarsNumToCut open lists of their own.
        CreateBulletList(sBodyText)
        ' Bodysuits whose upper length is anything other than WaistHem also get the jumpsuit pants
        ' list, chosen by LStyle.
        If udtStyle.ULength <> cboLengths.WaistHem And udtStyleText.UStyle = "Bodysuit" Then GetPMVJumpsuitPantsNumToCut(sBodyText)
        ' Sleeves, collars, pockets and hemlines follow in this fixed order for every activewear
        ' style.
        GetSleevesNumToCut(sBodyText)
        GetPMVCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub
    ''' <summary>
    ''' Lists swimwear pieces by upper style, then bodice style, then panty style for two-piece
    ''' suits, and finally any skirt by LStyle, all in one list closed at the end. Lining text is
    ''' joined onto piece lines through sLining1 for fold pieces and sLining2 for pieces cut 2.
    ''' </summary>
    Friend Sub GetPMVSwimwearNumToCut(ByRef sBodyText As String)
        Dim sLining1 As String = "", sLining2 As String = ""

        ' Lining is set to 2 and ShelfBra to True on the shared udtStyle record before they are
        ' read, so both suffixes below are filled and every ShelfBra test in this method passes;
        ' the two values stay in udtStyle after this method returns.
        udtStyle.Lining = 2
        udtStyle.ShelfBra = True
        ' With lining, a fold piece reads for example "Front: Cut 1 on fold; Lining: Cut 1 on
        ' fold", and a cut-2 piece ends in "; Lining: Cut 2".
        If udtStyle.Lining = 2 Then sLining1 = "; Lining: Cut 1 on fold"
        If udtStyle.Lining = 2 Then sLining2 = "; Lining: Cut 2"

        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Maillot"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Bandeau", "Halter", "Spaghetti Strap"
                        ' With an upper length above 0 the suit has lower pieces chosen by LDarts:
                        ' BackWaist gives both lower side pieces, BackCenterWaist only the lower
                        ' side front, and other values just lower front and back. The shelf bra
                        ' sits inside each branch because the shelf bra line after this If covers
                        ' only lengths of 0 or less.
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyle.LDarts
                                Case cboLDarts.BackWaist
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    ' FDarts above 0 splits the bodice into side front and side
                                    ' back pieces as well.
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Front: Cut 2" & sLining2, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Back: Cut 2" & sLining2, sBodyText)
                                Case cboLDarts.BackCenterWaist
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Front: Cut 2" & sLining2, sBodyText)
                                Case Else
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                            End Select
                        Else
                            ' Without a lower part the back is cut in 2 while the front stays on
                            ' the fold.
                            AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                            AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                            If udtStyle.FDarts > 0 Then
                                AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                            End If

                        End If

                        ' Adds the shelf bra only when the branch above did not, so it is listed
                        ' once whichever branch ran.
                        If udtStyle.ShelfBra And udtStyle.ULength <= 0 Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)
                        ' Bandeau maillots get straps and halters get 2 ties; tank and spaghetti
                        ' strap bodices get neither here.
                        If udtStyleText.BodiceStyle = "Bandeau" Then
                            AppendBulletItemArrow("green", "Straps: Cut 2" & sLining2, sBodyText)
                        ElseIf udtStyleText.BodiceStyle = "Halter" Then
                            AppendBulletItemArrow("green", "Ties: Cut 2", sBodyText)
                        End If
                    ' Ballerina bodices follow the same lower-piece rules but list no shelf bra,
                    ' and with no lower part both front and back are cut 2.
                    Case "Ballerina"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyle.LDarts
                                Case cboLDarts.BackWaist
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Front: Cut 2" & sLining2, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Back: Cut 2" & sLining2, sBodyText)
                                Case cboLDarts.BackCenterWaist
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Front: Cut 2" & sLining2, sBodyText)
                                Case Else
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                            End Select
                        Else
                            AppendBulletItemArrow("green", "Front: Cut 2" & sLining2, sBodyText)
                            AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                        End If
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)  'moved 4/7/21
                    Case "One Shoulder"
                        ' For one-shoulder bodices sLining1 becomes a plain "; Lining: Cut 1", and
                        ' the change holds for the rest of the call, so the lower fold pieces and
                        ' crotch panel below carry it too.
                        If udtStyle.Lining = 2 Then sLining1 = "; Lining: Cut 1"
                        AppendBulletItemArrow("green", "Front: Cut 1" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 1" & sLining1, sBodyText)
                        If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyle.LDarts
                                Case cboLDarts.BackWaist
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Front: Cut 2" & sLining2, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Back: Cut 2" & sLining2, sBodyText)
                                Case cboLDarts.BackCenterWaist
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Side Front: Cut 2" & sLining2, sBodyText)
                                Case Else
                                    AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Lower Back: Cut 1 on fold" & sLining1, sBodyText)
                            End Select
                        End If
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)
                    ' Cut Out, Plunge and Inset Bra Top bodices list fixed pieces plus an optional
                    ' crotch panel and ignore ULength and LDarts.
                    Case "Cut Out"
                        AppendBulletItemArrow("green", "Upper Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Lower Front: Cut 1 on fold" & sLining1, sBodyText)
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)
                    Case "Plunge"
                        AppendBulletItemArrow("green", "Front: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)
                    Case "Inset Bra Top"
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Bra Top: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Straps: Cut 4", sBodyText)
                        AppendBulletItemArrow("green", "Loop: Cut 1", sBodyText)
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)
                End Select
            ' Bikinis list the top by bodice style, then the panty by panty style; a bodice not
            ' named adds no top lines, but the panty lines still follow.
            Case "Bikini"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Spaghetti Strap"
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                        If udtStyle.FDarts > 0 Then
                            AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                            AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                        End If
                    Case "Bandeau"
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Front Lining: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Knot: Cut 1", sBodyText)
                        AppendBulletItemArrow("green", "Straps: Cut 2" & sLining2, sBodyText)
                    Case "Halter"
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Ties: Cut 2", sBodyText)
                    Case "One Shoulder"
                        ' As for maillots, the changed sLining1 also reaches the panty front,
                        ' panty back and crotch panel lines added after this Select.
                        If udtStyle.Lining = 2 Then sLining1 = "; Lining: Cut 1"
                        AppendBulletItemArrow("green", "Front: Cut 1" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 1" & sLining1, sBodyText)
                    Case "Gathered Band"
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Knot: Cut 1", sBodyText)
                        AppendBulletItemArrow("green", "Straps: Cut 2" & sLining2, sBodyText)
                    Case "Horizontal Bra"
                        AppendBulletItemArrow("green", "Upper Bra Cup: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Lower Bra Cup: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Straps: Cut 2" & sLining2, sBodyText)
                    Case "Seamless"
                        AppendBulletItemArrow("green", "Front: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                    Case "String"
                        AppendBulletItemArrow("green", "Bra: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)
                End Select
                ' Shorty panties are cut 2 front and back; every other panty style is folded, with
                ' side pieces from LDarts in the same pattern as the lower pieces above: BackWaist
                ' both, BackCenterWaist side front only, other values none.
                Select Case udtStyleText.PantyStyle
                    Case "Shorty"
                        AppendBulletItemArrow("green", "Panty Front: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Panty Back: Cut 2" & sLining2, sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Panty Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Panty Back: Cut 1 on fold" & sLining1, sBodyText)
                        If udtStyle.LDarts = cboLDarts.BackWaist Then
                            AppendBulletItemArrow("green", "Panty Side Front: Cut 2" & sLining2, sBodyText)
                            AppendBulletItemArrow("green", "Panty Side Back: Cut 2" & sLining2, sBodyText)
                        ElseIf udtStyle.LDarts = cboLDarts.BackCenterWaist Then
                            AppendBulletItemArrow("green", "Panty Side Front: Cut 2" & sLining2, sBodyText)
                        End If
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)
                End Select
            ' Tankinis have no lower bodice pieces: with an upper length above 0 the three LDarts
            ' branches add the same front, back, side and shelf bra lines, so LDarts changes
            ' nothing in this part of the list.
            Case "Tankini"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Bandeau", "Halter", "Spaghetti Strap"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyle.LDarts
                                Case cboLDarts.BackWaist
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                                Case cboLDarts.BackCenterWaist ' give smaller bust alteration issues coded considering a back center panel in tankini 6/26/22
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                                Case Else
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                    If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                            End Select
                        Else
                            AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                            AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                            If udtStyle.FDarts > 0 Then
                                AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                            End If
                        End If
                        If udtStyle.ShelfBra And udtStyle.ULength <= 0 Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                        If udtStyleText.BodiceStyle = "Bandeau" Then
                            AppendBulletItemArrow("green", "Straps: Cut 2" & sLining2, sBodyText)
                        ElseIf udtStyleText.BodiceStyle = "Halter" Then
                            ' Tankini halters get 4 ties where maillot halters get 2.
                            AppendBulletItemArrow("green", "Ties: Cut 4", sBodyText)
                        End If
                    Case "Ballerina"
                        If udtStyle.ULength > 0 Then
                            Select Case udtStyle.LDarts
                                Case cboLDarts.BackWaist
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                Case cboLDarts.BackCenterWaist
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                                    If udtStyle.FDarts > 0 Then
                                        AppendBulletItemArrow("green", "Side Front: Cut 2" & sLining2, sBodyText)
                                        AppendBulletItemArrow("green", "Side Back: Cut 2" & sLining2, sBodyText)
                                    End If
                                Case Else
                                    AppendBulletItemArrow("green", "Front: Cut 1 on fold" & sLining1, sBodyText)
                                    AppendBulletItemArrow("green", "Back: Cut 1 on fold" & sLining1, sBodyText)
                            End Select
                        Else
                            AppendBulletItemArrow("green", "Front: Cut 2" & sLining2, sBodyText)
                            AppendBulletItemArrow("green", "Back: Cut 2" & sLining2, sBodyText)
                        End If
                    Case "One Shoulder"
                        If udtStyle.Lining = 2 Then sLining1 = "; Lining: Cut 1"
                        AppendBulletItemArrow("green", "Front: Cut 1" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Back: Cut 1" & sLining1, sBodyText)
                        If udtStyle.ShelfBra Then AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                End Select
                ' Panty rules repeat the bikini ones, including the crotch panel only outside the
                ' Shorty style.
                Select Case udtStyleText.PantyStyle
                    Case "Shorty"
                        AppendBulletItemArrow("green", "Panty Front: Cut 2" & sLining2, sBodyText)
                        AppendBulletItemArrow("green", "Panty Back: Cut 2" & sLining2, sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Panty Front: Cut 1 on fold" & sLining1, sBodyText)
                        AppendBulletItemArrow("green", "Panty Back: Cut 1 on fold" & sLining1, sBodyText)
                        If udtStyle.LDarts = cboLDarts.BackWaist Then
                            AppendBulletItemArrow("green", "Panty Side Front: Cut 2" & sLining2, sBodyText)
                            AppendBulletItemArrow("green", "Panty Side Back: Cut 2" & sLining2, sBodyText)
                        ElseIf udtStyle.LDarts = cboLDarts.BackCenterWaist Then
                            AppendBulletItemArrow("green", "Panty Side Front: Cut 2" & sLining2, sBodyText)
                        End If
                        If udtStyle.CrotchPanel Then AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold" & sLining1, sBodyText)
                End Select
        End Select

        ' Skirt lines are added by LStyle for every swimwear style, with fixed counts that do not
        ' look at closures, unlike the activewear skirt rules.
        Select Case udtStyleText.LStyle
            Case "Classic"
                AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
            Case "Gored"
                AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Skirt Lower Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Skirt Lower Side Back: Cut 2", sBodyText)
            Case "Gathered"
                AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
            Case "Flounced"
                AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
            Case "Handkerchief"
                AppendBulletItemArrow("green", "Skirt Front: Cut 2", sBodyText)
            Case "Scarf Hem"
                AppendBulletItemArrow("green", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Skirt Back: Cut 1 on fold", sBodyText)
            Case "Slash Waist"
                AppendBulletItemArrow("green", "Skirt Front: Cut 1", sBodyText)
            Case Else
        End Select

        ' One CreateBulletList closes the single list opened before the style choice; no sleeve,
        ' collar, pocket or hemline sections are called from here.
        CreateBulletList(sBodyText)

    End Sub
    ''' <summary>
    ''' Lists foundation pieces by upper style in one list. Bras share a core of cups, center piece,
    ''' back and optional straps, and corsets state lining and often interfacing counts on each
    ''' line. An unlisted style produces an opened and closed list with no items.
    ''' </summary>
    Friend Sub GetPMVFoundationNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Underwire Bra", "Unwired Bra" 'updated 10/13/20
                ' NursingStyle is tested first, so a nursing bra also flagged Mastectomy gets the
                ' nursing lines with the extra upper cup underlay; the Mastectomy and default
                ' branches add the same five lines.
                If udtStyle.NursingStyle Then
                    AppendBulletItemArrow("green", "Upper Cup: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Upper Cup Underlay: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Lower Cup: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Center Piece: Cut 1", sBodyText)
                    AppendBulletItemArrow("green", "Bra Back: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)

                ElseIf udtStyle.Mastectomy Then
                    AppendBulletItemArrow("green", "Upper Cup: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Lower Cup: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Center Piece: Cut 1", sBodyText)
                    AppendBulletItemArrow("green", "Bra Back: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)
                Else
                    AppendBulletItemArrow("green", "Upper Cup: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Lower Cup: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Center Piece: Cut 1", sBodyText)
                    AppendBulletItemArrow("green", "Bra Back: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)

                End If

                ' These padding and stabilizer lines follow every branch, so the center piece
                ' appears twice: once in fabric and once in stabilizer or interfacing.
                AppendBulletItemArrow("green", "Upper Cup Lining or Padding: Cut 2 (optional)", sBodyText)
                AppendBulletItemArrow("green", "Lower Cup Lining or Padding: Cut 2 (optional)", sBodyText)

                AppendBulletItemArrow("green", "Center Piece: Cut 1 Stabilizer or Fusible KNIT interfacing", sBodyText)

            Case "Full Coverage Bra" 'added 10/13/20
                AppendBulletItemArrow("green", "Upper Cup: Cut 2", sBodyText)
                ' Full coverage bras split the lower cup into right and left pieces, each with its
                ' own padding line.
                AppendBulletItemArrow("green", "Lower Right Cup: Cut 2", sBodyText) 'changed names 12/14/20
                AppendBulletItemArrow("green", "Lower Left Cup: Cut 2", sBodyText) 'changed names 12/14/20
                AppendBulletItemArrow("green", "Center Piece: Cut 1", sBodyText)
                AppendBulletItemArrow("green", "Bra Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)
                AppendBulletItemArrow("green", "Upper Cup Lining or Padding: Cut 2 (optional)", sBodyText)
                AppendBulletItemArrow("green", "Lower Right Cup Lining or Padding: Cut 2 (optional)", sBodyText) 'changed names 12/14/20
                AppendBulletItemArrow("green", "Lower Left Cup Lining or Padding: Cut 2 (optional)", sBodyText) 'changed names 12/14/20
                AppendBulletItemArrow("green", "Center Piece: Cut 1 Stabilizer or Fusible KNIT interfacing", sBodyText)
            Case "Longline Bra"
                AppendBulletItemArrow("green", "Upper Cup: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Lower Right Cup: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lower Left Cup: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Bra Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Bra Side Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)

            Case "Seamless Bra"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Front: Cut 2 Lining (optional)", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2 Lining (optional)", sBodyText)
            Case "Pasties"
                AppendBulletItemArrow("green", "Bra: Cut 4", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)
            Case "Decollete"
                AppendBulletItemArrow("green", "Bra: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)
            ' Corset and Waist Cincher add the same eight panels, each cut 2 with 2 lining.
            Case "Corset"
                AppendBulletItemArrow("green", "Center Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Mid Side Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Side Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Center Back - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Mid Side Back - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Side Back - Cut 2; Cut 2 lining", sBodyText)
            Case "Waist Cincher"
                AppendBulletItemArrow("green", "Center Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Mid Side Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Side Front - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Center Back - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Mid Side Back - Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Side Back - Cut 2; Cut 2 lining", sBodyText)
            Case "Teddy"
                ' Teddy front lines depend on Styleline: Bra Top adds bra top and bottom pieces,
                ' any other value a lace panel; back and straps follow in both cases.
                Select Case udtStyleText.Styleline
                    Case "Bra Top"
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Bra Top: Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Bra Bottom: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Lace Panel: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)
            Case "Body Shaper"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Shelf Bra: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Crotch Panel: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2 (optional)", sBodyText)

            Case "16th Early Corset 1"
                AppendBulletItemArrow("green", "Center Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Tabs: Cut number desired", sBodyText)
                AppendBulletItemArrow("green", "Bias Binding: Cut to fit after corset is constructed", sBodyText)

            Case "16th Early Corset 2"
                AppendBulletItemArrow("green", "Center Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "16th Late Corset"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
            Case "17th Corset 1"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Tabs: Cut number desired", sBodyText)
                AppendBulletItemArrow("green", "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "17th Corset 2"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Side Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)

            Case "18th Corset"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Side Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Side: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Busk Pocket: Cut 1 on fold - OPTIONAL", sBodyText)
                AppendBulletItemArrow("green", "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "Bustier", "Bra Top Corset"
                ' BraClosure decides whether the center front and center back are split: 2, 3 or 6
                ' give a front Cut 4, and 2 or 6 put the back on the fold. For example 3 gives a
                ' front Cut 4 with a back Cut 2, while 1 gives a folded front with a back Cut 2.
                Select Case udtStyle.BraClosure
                    Case 2, 3, 6
                        AppendBulletItemArrow("green", "Center Front: Cut 4", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Center Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                End Select
                ' Front, side front, back and side back are cut 2 with lining whatever BraClosure
                ' holds.
                AppendBulletItemArrow("green", "Front: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2; Cut 2 lining", sBodyText)
                Select Case udtStyle.BraClosure
                    Case 2, 6
                        AppendBulletItemArrow("green", "Center Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Center Back: Cut 2; Cut 2 lining", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Side Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "Corset Stay 1"
                AppendBulletItemArrow("green", "Stay: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemArrow("green", "Tabs: Cut number desired", sBodyText)
            Case "Corset Stay 2"
                AppendBulletItemArrow("green", "Stay: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
        End Select
        CreateBulletList(sBodyText)
    End Sub
    ''' <summary>
    ''' Lists jumpsuit upper pieces and any straps or ties, closes the list, then adds pants,
    ''' sleeves, collars, pockets and hemlines in the same order as the activewear routine.
    ''' </summary>
    Friend Sub GetPMVJumpsuitsNumToCut(ByRef sBodyText As String)

        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle

            ' One Shoulder and Asian styles list fixed pieces and skip the dart, back dart and
            ' midriff rules.
            Case "One Shoulder"
                AppendBulletItemArrow("green", "Front: Cut 1", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1", sBodyText)
            Case "Asian"
                AppendBulletItemArrow("green", "Front: Cut 1", sBodyText)
                AppendBulletItemArrow("green", "Upper Front: Cut 1", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
            Case Else
                ' All other styles split the front in 2 and add side pieces from FDarts; SidePanel
                ' adds a side panel instead of a side front.
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                Select Case udtStyle.FDarts
                    Case cboFDarts.CbSideFrontWaist, cboFDarts.BackDartSide, iFD.SideFrontOnly
                        AppendBulletItemArrow("green", "Side Front: Cut 2", sBodyText)
                    Case iFD.SidePanel ' "Side Panel"
                        AppendBulletItemArrow("green", "Side Panel: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                Select Case udtStyle.BDarts
                    Case cboBDarts.CbSideWaist, cboBDarts.CbCenterSideWaist, iBD.SideBackOnly
                        AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                    Case cboBDarts.CbCenterBackWaist
                        AppendBulletItemArrow("green", "Back Center Panel - Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                End Select
                ' A midriff upper length adds separate midriff front and back pieces.
                Select Case udtStyle.ULength
                    Case cboLengths.Midriff
                        AppendBulletItemArrow("green", "Midriff Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Midriff Back: Cut 2", sBodyText)
                End Select
        End Select
        ' Straps and ties are checked by upper style after the first choice, so they are added for
        ' any style with these names.
        Select Case udtStyleText.UStyle
            Case "Sundress", "Strapped", "Strapless", "Overalls"
                AppendBulletItemArrow("green", "Straps: Cut 2 or Cut 4", sBodyText)
            Case "Halter"
                AppendBulletItemArrow("green", "Ties: Cut 4", sBodyText)
        End Select
        CreateBulletList(sBodyText)
        ' Pants pieces are listed unless the upper length is WaistHem; they go in a list of their
        ' own.
        If udtStyle.ULength <> cboLengths.WaistHem Then GetPMVJumpsuitPantsNumToCut(sBodyText)

        GetSleevesNumToCut(sBodyText)
        GetPMVCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes a separate list of pants pieces by LStyle, with plain front and back cut 2 for
    ''' unlisted styles. It opens a new list, so callers close theirs before calling it.
    ''' </summary>
    Friend Sub GetPMVJumpsuitPantsNumToCut(ByRef sBodyText As String)

        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle

            Case "Bike Pants"
                AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Front Padding - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back Padding - Cut 2", sBodyText)


            Case "Chevron"
                AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lower Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lower Back - Cut 2", sBodyText)

            Case "Princess"
                AppendBulletItemArrow("green", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Side Back: Cut 2", sBodyText)

            Case Else
                AppendBulletItemArrow("green", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Back: Cut 2", sBodyText)
        End Select
        CreateBulletList(sBodyText)

    End Sub
#End Region

#Region "Bottoms Number to Cut"
    ''' <summary>
    ''' Lists bottoms pieces by LStyle, then a waistband or ribbing line from LWaist, in one list;
    ''' pockets and hemlines follow once it is closed. No sleeve or collar sections are written for
    ''' bottoms.
    ''' </summary>
    Friend Sub GetPMVPantsNumToCut(ByRef sBodyText As String)

        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            Case "Boxers"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Center Back: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
                AppendBulletItemArrow("green", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)

            Case "No Sideseam", "Leggings"
                AppendBulletItemArrow("green", "Front/Back: Cut 2", sBodyText)
            Case "Chevron"
                AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lower Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lower Back - Cut 2", sBodyText)
            Case "Stretch Yoke" '05/03/19
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Yoke: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
            Case "Contoured" '05/03/19
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Back: Cut 2", sBodyText)
            Case "Side Panel" '05/03/19
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)

            Case "Princess"
                AppendBulletItemArrow("green", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Back: Cut 2", sBodyText)
            Case "Bike Pants" 'new 10/13/20
                AppendBulletItemArrow("green", "Front - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Front Padding - Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back Padding - Cut 2", sBodyText)
            Case "Running Shorts"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Front Waistband: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back Waistband: Cut 2", sBodyText)

            Case Else
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
        End Select
        ' Running Shorts are left out because they already list front and back waistbands; for
        ' other styles LWaist 1 adds a waistband, SelfRib adds ribbing, and any other value adds
        ' neither.
        Select Case udtStyleText.LStyle
            Case "Running Shorts"
            Case Else
                Select Case udtStyle.LWaist
                    Case 1
                        AppendBulletItemArrow("green", "Waistband: Cut 1", sBodyText)
                    Case cboLWaist.SelfRib
                        AppendBulletItemArrow("green", "Ribbing: Cut 1", sBodyText)
                End Select
        End Select
        CreateBulletList(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub
#End Region
#Region "Skirts Number to Cut"
    ''' <summary>
    ''' Lists skirt pieces by LStyle, then a waistband or ribbing line from LWaist, closes the list,
    ''' and adds pockets and hemlines.
    ''' </summary>
    Friend Sub GetPMVSkirtsNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle


            Case "Classic", "Scarf Hem", "Flared"  'scarf, classic, and A line can have one or two darts front and back
                ' For these styles LClosure decides both front and back: a split piece is Cut 2,
                ' an unsplit one is on the fold, and codes 1 and 2 add neither line. For example
                ' LClosure 3 gives Front Cut 2 and Back on fold, 4 gives Front on fold and Back
                ' Cut 2, and an unlisted code such as 9 adds no front or back line.
                Select Case udtStyle.LClosure
                    Case 0, 4, 5
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                    Case 3, 15
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                    Case 1
                    Case 2
                End Select
                Select Case udtStyle.LClosure
                    Case 0, 3, 5, 15
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                    Case 4
                        AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                    Case 1
                    Case 2
                End Select
            ' Circle and Handkerchief skirts list one piece cut 2 with no front and back split.
            Case "Circle", "Handkerchief"
                AppendBulletItemArrow("green", "Skirt: Cut 2", sBodyText)
            ' The sarong lists right and left fronts separately, each with its own lining piece.
            Case "Sarong"
                AppendBulletItemArrow("green", "Right Front: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("green", "Left Front: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("green", "Tie End: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
            Case "Slash Waist"
                AppendBulletItemArrow("green", "Skirt: Cut 1", sBodyText)
            Case "Side Panel"
                ' Side Panel skirts use a shorter closure list: code 5 adds no front or back line
                ' here, and the side panel line follows whatever the closure.
                Select Case udtStyle.LClosure
                    Case 0, 4
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                    Case 3, 15
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                    Case 1
                    Case 2
                End Select
                Select Case udtStyle.LClosure
                    Case 0, 3
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                    Case 4
                        AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Side Panel: Cut 2", sBodyText)
            Case "One Seam"
                AppendBulletItemArrow("green", "Front/Back: Cut 1 on fold", sBodyText)
            Case "Cabana"
                AppendBulletItemArrow("green", "Upper Front - Cut 1", sBodyText)
                AppendBulletItemArrow("green", "Lower Front - Cut 1", sBodyText)
                ' Cabana backs follow LClosure 0 or 5 (fold) and 4 (Cut 2); the upper front, lower
                ' front and flounce lines do not depend on it.
                Select Case udtStyle.LClosure
                    Case 0, 5
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                    Case 4
                        AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Flounce - Cut 1", sBodyText)
            Case "Stretch Yoke"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Yoke: Cut 1 on fold", sBodyText)
            Case Else
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)

        End Select
        ' Running Shorts and Sarong get no waistband line; the sarong lists its tie ends instead.
        Select Case udtStyleText.LStyle
            Case "Running Shorts", "Sarong"
            Case Else
                Select Case udtStyle.LWaist
                    Case 1
                        AppendBulletItemArrow("green", "Waistband: Cut 1", sBodyText)
                    Case cboLWaist.SelfRib
                        AppendBulletItemArrow("green", "Ribbing: Cut 1", sBodyText)
                End Select
        End Select
        CreateBulletList(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub
#End Region
#Region "Collars"
    ''' <summary>
    ''' Writes collar pieces only when CollarStyle is above None, each line starting with the
    ''' collar's display name from udtStyleText. Many cases depend on BClosure: above 0 lists
    ''' separate pieces (Cut 2 or Cut 4), while 0 lists pieces on the fold.
    ''' </summary>
    Friend Sub GetPMVCollarsNumToCut(ByRef sBodyText As String)
        If udtStyle.CollarStyle > cboCollar.None Then
            Select Case udtStyle.CollarStyle
                ' The note goes into sBodyText before SetBulletListCounter, so it sits above the
                ' list rather than inside it.
                Case 52 To 54 ' detached collars
                    InsertNote("The " & udtStyleText.CollarStyle & " collar is a detached collar.", sBodyText)
            End Select

            SetBulletListCounter(sColSpan, sBodyText)
            ' Select Case runs only the first Case that matches, so the numeric cases 34 and 52,
            ' 53 below take effect only for values no named constant above already claims.
            Select Case udtStyle.CollarStyle
                'foil collar styles
                Case cboCollar.Bias, cboCollar.LeatherBias '"Bias foil", "Leather, bias foil"
                    ' Bias collars are cut 2 only when both the front and back closures are above
                    ' 0, otherwise 1; the U neck and bound collars below use the same two-closure
                    ' test.
                    If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on bias", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on bias", sBodyText)
                    End If
                Case cboCollar.Revere '"Revere, foil" 'also use for facing construction no interfacing
                    AppendBulletItemArrow("red", "Revere Facing: Cut 2; Cut 1 interfacing", sBodyText)
                Case cboCollar.Lapel ' "Revere, hemmed, with pockets"
                    ' Lapel collars split on BClosure, then on LapelStyle: NotchedNoSep gives a
                    ' one-piece collar and facing, any other lapel style a separate upper and
                    ' under collar plus facing. With a back closure the collar pieces double, for
                    ' example Cut 4 instead of Cut 2 on fold.
                    If udtStyle.BClosure > 0 Then
                        Select Case udtStyle.LapelStyle
                            Case cboLapel.NotchedNoSep ' notched
                                AppendBulletItemArrow("red", "Notched Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 4; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemArrow("red", "Notched Upper Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemArrow("red", "Notched Under Collar: Cut 4", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText) 'added for notched lapel 07/22/2021
                        End Select

                    Else
                        Select Case udtStyle.LapelStyle
                            Case cboLapel.NotchedNoSep ' notched
                                AppendBulletItemArrow("red", "Notched Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemArrow("red", "Notched Upper Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemArrow("red", "Notched Under Collar: Cut 2", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText) 'added for notched lapel 07/22/2021
                        End Select
                    End If
                Case cboCollar.Shawl '"Shawl, hemmed, with pockets
                    AppendBulletItemArrow("red", "Shawl Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)

                'standing collar styles
                Case cboCollar.Mao, cboCollar.Chinese  '"Mandarin", "Chinese, pedal"
                    ' Mao and Chinese collars with a back closure list separate collar and stand
                    ' pieces; without one both are cut on the fold.
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 1", sBodyText)
                        AppendBulletItemArrow("red", "Collar Stand: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        AppendBulletItemArrow("red", "Collar Stand: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

                    'ribbing collar styles
                Case cboCollar.ScoopRib '"V neck and scoop neck, ribbing"
                    ' Scoop ribbing is a single piece whatever the closures, while the other
                    ' ribbing collars split in 2 when there is a back closure.
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                Case cboCollar.YogaRib, cboCollar.FoldOverRib, cboCollar.ShallowRib '"Yoga, ribbing", "Wide facing on fold, ribbing", "Round and bateau, ribbing"
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    End If
                ' ruffle collar
                Case cboCollar.RuffleRib, cboCollar.Ruffle  '"Ruffle, ribbing", "Ruffle" 
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1", sBodyText)

                    'other collar styles
                Case cboCollar.Band '"Cowl band"
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2", sBodyText)
                ' Cowl neck and double cowl lines are labelled Hood, cut 2, with no interfacing.
                Case cboCollar.CowlNeck, cboCollar.DblCowl  '"Cowl neck", "Double cowl" 
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)

                Case cboCollar.Hooded '"Hooded, scalloped"
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood Center: Cut 1", sBodyText)
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood Visor: Cut 2; Cut 1 interfacing", sBodyText)

                    'facing collar styles
                Case cboCollar.OneFacing    '"Facing on fold"
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold", sBodyText)

                Case cboCollar.NoOpeningFacing, cboCollar.BoundNoOpening    '"U neck with facing", "Bound, no opening"
                    If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1", sBodyText)
                    End If
                Case cboCollar.Convertible '"Convertible"
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold", sBodyText)

                Case cboCollar.TabPlacket '"Tab Placket"
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Tab Placket: Cut 1; Cut 1 interfacing", sBodyText)
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

                ' These facing styles are cut 4 with 2 interfacing regardless of closure.
                Case cboCollar.Bateau, cboCollar.Boat, cboCollar.CrossFront, cboCollar.DiamondNeck, cboCollar.Surplice, cboCollar.WideFacing

                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                Case cboCollar.Cowl '"Cowl" 
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Inset: Cut 1; Cut 1 interfacing", sBodyText)
                Case 34 '"Vneck/ Vneck2/FrontTabPlacket/ Overlap"
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                Case cboCollar.PeterPan '"Peter pan"
                    ' Peter pan collars test BClosure for exactly 0: 0 folds the collar, and any
                    ' other value, a negative one included, splits it.
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 2 interfacing", sBodyText)
                    End Select
                ' These values also fall in the detached collar range above, so when no named case
                ' above claims them they get both the note and front and back collar pieces.
                Case 52, 53 ' oval collars, plaited and shirred
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Front Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Back Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                Case cboCollar.Amy '"Amy"
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Tie: Cut 1 on fold", sBodyText)
                ' Wrapped collars split on BClosure and add two wrapped end pieces in every case.
                Case cboCollar.FL, cboCollar.FR, cboCollar.SFL ' left, right, shoulder
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 1 interfacing", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Wrapped End: Cut 2", sBodyText)

                Case cboCollar.Funnel ' funnel 60
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 2 interfacing", sBodyText)
                Case cboCollar.ColoniaL
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold", sBodyText)
                ' Any collar not matched above uses the back closure rule: above 0 gives Cut 4
                ' with 2 interfacing, otherwise Cut 2 on fold with 1 interfacing.
                Case Else
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

            End Select

            CreateBulletList(sBodyText)
        End If
    End Sub
#End Region
#Region "Accessories"
    ''' <summary>
    ''' Lists fixed pieces and supplies for each accessory by upper style in one list; an unlisted
    ''' style writes an empty list. Nothing here depends on closures, lengths or measurements.
    ''' </summary>
    Friend Sub GetPMVAccessoriesNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                AppendBulletItemArrow("green", "Front: Cut2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Belt: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Strap: Cut 2", sBodyText)
                ' The elastic line gives a length relative to the back width rather than a
                ' computed number.
                AppendBulletItemArrow("green", "3/4 in Elastic: Cut 2 to 3 in shorter than back width", sBodyText)
            Case "Neck Roll"
                AppendBulletItemArrow("green", "Neck Roll: Cut 3 in fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Strap: Cut 1 or 2, as desired, in fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Fiberfill to stuff", sBodyText)
            Case "Neck Pillow"
                AppendBulletItemArrow("green", "Neck Pillow: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("green", "Fiberfill: enough to stuff pillow", sBodyText)
            Case "Eye Mask"
                AppendBulletItemArrow("green", "Mask: Cut 1 in fashion fabric, 1 lining, 1 interfacing", sBodyText)
            Case "Bath Mitt"
                AppendBulletItemArrow("green", "Bath Mitt: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Lining: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Batting: Cut 4", sBodyText)
                AppendBulletItemArrow("green", "Bias Binding", sBodyText)
            Case "Turban"
                AppendBulletItemArrow("green", "Turban: Cut 2 of fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Small length of Elastic", sBodyText)
                AppendBulletItemArrow("green", "1 button", sBodyText)
            Case "Thumbed Mitts"
                AppendBulletItemArrow("green", "Mitt: Cut 4", sBodyText)
            Case "Sun Hat"
                AppendBulletItemArrow("green", "Crown - Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                AppendBulletItemArrow("green", "Brim - Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                AppendBulletItemArrow("green", "Band - Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"
                AppendBulletItemArrow("green", "Hood: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                AppendBulletItemArrow("green", "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
            Case "Reticule"
                AppendBulletItemArrow("green", "Barrel Reticule: Cut 4; cut 4 in lining", sBodyText)
                AppendBulletItemArrow("green", "Ruffle (Optional): Cut 2", sBodyText)
            Case "Hand Warmer"
                AppendBulletItemArrow("green", "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                AppendBulletItemArrow("green", "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                AppendBulletItemArrow("green", "Muff Flap: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            Case "Garment Bag"
                AppendBulletItemArrow("green", "Garment Bag Lower Front and Back: Cut 2 on fold of fabric", sBodyText)
                AppendBulletItemArrow("green", "Garment Bag Upper Front and Back: Cut 4 of fabric", sBodyText)
                AppendBulletItemArrow("green", "Garment Bag Top: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("green", "Garment Bag Side: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("green", "Long Zipper", sBodyText)
                AppendBulletItemArrow("green", "Short piece of Ribbon, if desired", sBodyText)
            Case "Bottle Carrier"
                AppendBulletItemArrow("green", "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("green", "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("green", "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Laundry Bag"
                AppendBulletItemArrow("green", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                AppendBulletItemArrow("green", "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            Case "Locker Caddy"
                AppendBulletItemArrow("green", "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Ribbon for hangers", sBodyText)
            Case "Chair Caddy"
                AppendBulletItemArrow("green", "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            Case "Laptop Case"
                AppendBulletItemArrow("green", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                AppendBulletItemArrow("green", "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                AppendBulletItemArrow("green", "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            Case "Laptop Sleeve"
                AppendBulletItemArrow("green", "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                AppendBulletItemArrow("green", "Hook and Loop tape", sBodyText)
            Case "Gadget Case"
                AppendBulletItemArrow("green", "Case Body: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("green", "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Strap: Cut 4 of fabric, 2 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Small piece of Hook and Loop tape", sBodyText)
            Case "Phone/MP3 Case"
                AppendBulletItemArrow("green", "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            Case "Armband Case" 'added 10/12/21
                AppendBulletItemArrow("green", "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("green", "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Armband: Cut 2", sBodyText)
            Case "Yoga Mat Bag"
                AppendBulletItemArrow("green", "Yoga Mat Bag - Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("green", "Bag Bottom - Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("green", "Bag Straps - Cut 1 in Fashion Fabric", sBodyText)

        End Select
        CreateBulletList(sBodyText)
    End Sub

#End Region


    ''' <summary>
    ''' The elastic cutting guides follow the Notions list. Elastic at curved openings is cut
    ''' shorter than the seam line measured on the pattern, so that it hugs the body; a waist
    ''' length is worked out from the waist measurement in the current units.
    ''' </summary>
    Friend Sub CutLeotardElastic(ByRef sBodyText As String)
        ' Each elastic guide writes its divider and heading, then opens, fills and closes its own
        ' list; callers run it after their Notions list is closed. As a worked case, a 20 inch leg
        ' seam line gives 18 inches of elastic at 90 percent, and 18.5 inches with the 1/2 inch
        ' overlap.
        InsertImageDivider()
        InsertGSHeading("Elastic Cutting Guide", sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        AppendBulletItemArrow("blue", "Leg openings: measure the leg opening seam line on the front and back patterns and cut 2 pieces of elastic 90 percent of that length.", sBodyText)
        AppendBulletItemArrow("red", "Neckline and armholes: cut the elastic 90 percent of the seam line, keeping it the full length across the front neckline.", sBodyText)
        AppendBulletItemArrow("green", "Add 1/2 inch (1.25 cm) to each piece for overlapping the ends.", sBodyText)
        AppendBulletItemArrow("gold", "Pin the elastic around the body before sewing and adjust for comfort.", sBodyText)
        CreateBulletList(sBodyText)
    End Sub

    Friend Sub CutPantyElastic(ByRef sBodyText As String)
        Dim dWaist As Double

        ' The waist elastic is the waist measurement less 2 inches, in the current units.
        dWaist = Math.Round((udtMeas.WaistCir - 2) * udtGlobal.dUnits, udtGlobal.RoundUnits)
        ' For a 28 inch waist with dUnits 1 the stored value is 26; with dUnits 2.54 it would be
        ' 66.04 before rounding to RoundUnits places. A waist of 2 inches or less gives 0 or a
        ' negative length, which is printed as computed.
        InsertImageDivider()
        InsertGSHeading("Elastic Cutting Guide", sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        ' The waist length is printed with sUnits in lower case, while the leg openings are left
        ' for the sewer to measure from the pattern.
        AppendBulletItemArrow("blue", "Waist: cut 1 piece of elastic " & dWaist & " " & udtGlobal.sUnits.ToLower & " long.", sBodyText)
        AppendBulletItemArrow("red", "Leg openings: measure the leg opening seam line on the front and back patterns and cut 2 pieces of elastic 90 percent of that length.", sBodyText)
        AppendBulletItemArrow("green", "Add 1/2 inch (1.25 cm) to each piece for overlapping the ends.", sBodyText)
        AppendBulletItemArrow("gold", "Pin the elastic around the body before sewing and adjust for comfort.", sBodyText)
        CreateBulletList(sBodyText)
    End Sub

    ''' <summary>
    ''' Written for the listed swimwear bodices from GetPMVNotions and for body shapers from
    ''' FoundationNotions; it uses no measurements, only fixed wording.
    ''' </summary>
    Friend Sub CutSwimwearElastic(ByRef sBodyText As String)
        InsertImageDivider()
        InsertGSHeading("Elastic Cutting Guide", sBodyText)
        SetBulletListCounter(sColSpan, sBodyText)
        AppendBulletItemArrow("blue", "Use swimwear elastic 3/8 inch (1 cm) wide for every opening.", sBodyText)
        AppendBulletItemArrow("red", "Leg openings: cut 2 pieces of elastic 90 percent of the leg opening seam line measured on the front and back patterns.", sBodyText)
        AppendBulletItemArrow("green", "Neckline, armholes and upper edges: cut the elastic 90 percent of the seam line, keeping it the full length across the front neckline.", sBodyText)
        AppendBulletItemArrow("gold", "Add 1/2 inch (1.25 cm) to each piece for overlapping the ends.", sBodyText)
        AppendBulletItemArrow("gray", "Pin the elastic around the body before sewing and adjust for comfort.", sBodyText)
        CreateBulletList(sBodyText)
    End Sub
End Module
