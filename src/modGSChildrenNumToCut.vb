''' <summary>
''' Writes the pattern-making parts of a guide sheet into the caller's sBodyText, choosing every
''' line from shared state read here: giGarmentType, udtStyle, udtStyleText, udtMeas, udtSetting,
''' udtGlobal and the two hemline values. FillGSPMCArrays sends each garment type to its step-array
''' filler and matching steps writer. GetPMCNumToCut writes a "Patterns to Cut" heading, calls one
''' piece-list routine per garment type, and then always calls GetPMCNotions. Each piece-list
''' routine opens a bullet list with SetBulletListCounter, adds lines with AppendBulletItemArrow and
''' closes it with CreateBulletList. Most then pass the same sBodyText, by reference, to the shared
''' sleeve, collar, pocket and hemline routines, so the order of calls here is the order in which
''' those helpers receive the text.
''' </summary>
Module modGSChildrenNumToCut
    ''' <summary>
    ''' Every SetBulletListCounter call in this module passes this value as its first argument, so
    ''' each piece list and the Notions list get the same "3" setting. It is private and ReadOnly,
    ''' so changing it here changes all of those lists at once and nothing else can alter it while
    ''' the program runs.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region "Pattern Making"
    ''' <summary>
    ''' Picks the construction-steps writer for the current garment type. Every branch except the
    ''' sloper branch calls a Fill...StepsArray routine first and the matching ...GuideSheetSteps
    ''' routine second, so for each type the filler always runs before the writer. Accessories, and
    ''' any garment type with no Case below, fall through the Select and get no steps from this
    ''' routine at all. sBodyText is only passed on to the routines called here; this routine itself
    ''' reads nothing from it.
    ''' </summary>
    Friend Sub FillGSPMCArrays(ByRef sBodyText As String)
        Select Case giGarmentType
            Case BodyTypes.bdySloper
                ' Slopers get only the fitting-garment guide; no step array is filled for them
                ' here, unlike every other branch.
                Call PMCFitGarmentGuide(sBodyText)
            ' Blouses, dresses, jackets, jumpsuits and pantyhose share one branch, even though
            ' GetPMCNumToCut gives most of them separate piece lists and has no Case for
            ' pantyhose.
            Case BodyTypes.bdyBlouse, BodyTypes.bdyDress, BodyTypes.bdyJacket, BodyTypes.bdyJumpsuit, BodyTypes.bdyPantyhose
                ' The upper style text, not the body type, picks the leotard pair, so a Leotard or
                ' Skirted Leotard style reached under any of these five body types gets the
                ' leotard filler and writer. Every other style in this group gets the top filler
                ' and the sheath writer.
                If udtStyleText.UStyle = "Leotard" Or udtStyleText.UStyle = "Skirted Leotard" Then
                    Call FillLeotardStepsArray()
                    Call LeotardGuideSheetSteps(sBodyText)
                Else
                    Call FillTopStepsArray()
                    Call SheathGuideSheetSteps(sBodyText)
                End If
            ' Pants, skirts and swimwear each have their own filler and writer pair, always called
            ' in that order.
            Case BodyTypes.bdyPants
                Call FillPantsStepsArray()
                Call PantGuideSheetSteps(sBodyText)
            Case BodyTypes.bdySkirt
                Call FillSkirtsStepsArray()
                Call SkirtGuideSheetSteps(sBodyText)
            Case BodyTypes.bdySwimwear
                Call FillSwimwearStepsArray()
                Call SwimwearGuideSheetSteps(sBodyText)
            ' Infants and toddlers share the toddler filler, the only filler in this routine that
            ' is given sBodyText, and then reuse the sheath writer that tops use.
            Case BodyTypes.bdyInfants, BodyTypes.bdyToddlers
                Call FillToddlersStepsArray(sBodyText)
                Call SheathGuideSheetSteps(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the "Patterns to Cut" section: a divider and heading, the piece list for the current
    ''' garment type, and then the Notions section. A garment type with no Case in the Select, such
    ''' as pantyhose, still gets the divider and heading but no piece list from here, and then
    ''' continues on to the notions.
    ''' </summary>
    Friend Sub GetPMCNumToCut(ByRef sBodyText As String)
        ' The divider call takes no text argument, while the heading call receives sBodyText; both
        ' run before any piece list so the heading precedes every list that follows.
        Call InsertImageDivider()
        Call InsertGSHeading("Patterns to Cut", sBodyText)
        ' Blouse, dress, jacket and jumpsuit each get their own piece-list routine here, although
        ' FillGSPMCArrays handles them in one shared branch.
        Select Case giGarmentType
            Case BodyTypes.bdySloper
                Call GetPMCSlopersNumToCut(sBodyText)
            Case BodyTypes.bdyDress
                Call GetPMCDressesNumToCut(sBodyText)
            Case BodyTypes.bdyBlouse
                Call GetPMCBlousesNumToCut(sBodyText)
            Case BodyTypes.bdyJacket
                Call GetPMCJacketsNumToCut(sBodyText)
            Case BodyTypes.bdyJumpsuit
                Call GetPMCJumpsuitsNumToCut(sBodyText)
            Case BodyTypes.bdyPants
                Call GetPMCPantsNumToCut(sBodyText)
            Case BodyTypes.bdySkirt
                Call GetPMCSkirtsNumToCut(sBodyText)
            Case BodyTypes.bdySwimwear
                Call GetPMCSwimwearNumToCut(sBodyText)
            ' Infants and toddlers, which share one steps routine, have separate piece-list
            ' routines with different style names.
            Case BodyTypes.bdyInfants
                Call GetPMCInfantsNumToCut(sBodyText)
            Case BodyTypes.bdyToddlers
                Call GetPMCToddlersNumToCut(sBodyText)
            ' Accessories have a piece list here even though FillGSPMCArrays writes no steps for
            ' them.
            Case BodyTypes.bdyAccessory
                Call GetPMCAccessoriesNumToCut(sBodyText)
        End Select

        ' GetPMCNotions runs for every garment type, including ones the Select above skips; it
        ' decides for itself whether a Notions heading appears, and it also adds any elastic
        ' cutting guide after that section.
        Call GetPMCNotions(sBodyText)
    End Sub

    ''' <summary>
    ''' Works out which notions to list from the garment type, closures, style names and waist
    ''' setting, then writes them as one gold bullet list under a Notions heading, and finally adds
    ''' an elastic cutting guide for the few styles that have one. The first Select only computes
    ''' values: three zipper lengths, the position code and the elastic flag. Nothing is written
    ''' until that Select finishes, so the output always reflects the last value each branch
    ''' assigned.
    ''' </summary>
    Friend Sub GetPMCNotions(ByRef sBodyText As String)
        ' The three zipper lengths are Integers, so each computed Double is rounded when assigned,
        ' with halves going to the even number (20.5 becomes 20, 21.5 becomes 22). Each stays 0
        ' unless a branch below sets it, and the printing code skips any length that is 0.
        Dim iFrontZip As Integer
        Dim iBackZip As Integer
        Dim iSideZip As Integer
        ' Set only in the pants and skirt branches, from the lower waist setting; every other
        ' garment type keeps it False, so the waist elastic line, and a Notions section that holds
        ' only that line, can appear for pants and skirts alone.
        Dim bHasElastic As Boolean = False
        ' Holds yards in the inches branch and centimetres in the centimetres branch; only
        ' assigned and printed when bHasElastic is True.
        Dim dElastic As Double
        ' iPosition picks the notions block: 0 is none (with no elastic waist either, the whole
        ' Notions section is left out), 1 is zippers, 2 is buttons, 3 is swimwear elastic, 4 is
        ' peasant casing. Within a branch a later assignment overwrites an earlier one, so the
        ' order of the Select blocks below decides which block wins.
        Dim iPosition As Integer

        Select Case giGarmentType
            ' Swimwear always takes block 3 whatever its closures, and no zipper length is set for
            ' it.
            Case BodyTypes.bdySwimwear
                iPosition = 3
            Case BodyTypes.bdySloper
                Select Case udtStyleText.UStyle
                    Case "Fitting Top", "Fitting Leotard"
                        ' Back zip for a fitting top or leotard is center back plus hip depth.
                        ' CInt rounds the sum before the unit factor is applied, and the product
                        ' is rounded again on assignment. Example: Cb 15.3 and HipDepth 8 give
                        ' CInt(23.3) = 23, which with a factor of 1 prints as 23.
                        iBackZip = CInt(udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits
                    Case "Fitting Pants", "Fitting Skirt"
                        ' Side zip for fitting pants and skirts is hip depth less the center back
                        ' drop; with no CInt here only the rounding on assignment applies.
                        ' Example: HipDepth 8 and CbDrop 1.5 give 6.5, stored as 6 with a factor
                        ' of 1.
                        iSideZip = (udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits
                End Select
                ' Every sloper style is set to block 1, including styles that set no length; with
                ' all three lengths 0 and a zipper type other than typZipperSelect, no length line
                ' is printed for it.
                iPosition = 1
            Case BodyTypes.bdyBlouse, BodyTypes.bdyDress, BodyTypes.bdyJacket, BodyTypes.bdyJumpsuit
                ' The upper front closure makes the first choice: a front zip gives block 1 with a
                ' length, button, wrap and fly fronts give block 2, and any other front closure
                ' gives 0.
                Select Case udtStyle.UClosure
                    Case Closure.cloFrontZip
                        ' Front zip length is center front below the front neck depth, plus hip
                        ' depth, then scaled. Example: Cf 16, FNeckDepth 3 and HipDepth 8 give 21
                        ' with a factor of 1.
                        iFrontZip = ((udtMeas.Cf - udtSetting.FNeckDepth) + udtSetting.HipDepth) * udtGlobal.dUnits
                        iPosition = 1
                    Case Closure.cloButtonFront, Closure.cloWrapFront, Closure.cloFlyZip, Closure.cloButtonFly_8
                        iPosition = 2
                    Case Else
                        iPosition = 0
                End Select
                ' The back closure is checked after the front, so a back zip or tab replaces
                ' whatever the front chose. Example: a button front with a back zip ends at block
                ' 1, and since iFrontZip stays 0 only the back length prints. Any other back
                ' closure leaves the front's choice unchanged.
                Select Case udtStyle.BClosure
                    Case Closure.cloBackZip
                        ' CInt rounds center back less back neck depth, then hip depth is added
                        ' and the total scaled. Example: Cb 15.6, BNeckDepth 2 and HipDepth 8 give
                        ' CInt(13.6) = 14, plus 8 is 22 with a factor of 1.
                        iBackZip = (CInt(udtMeas.Cb - udtSetting.BNeckDepth) + udtSetting.HipDepth) * udtGlobal.dUnits
                        iPosition = 1
                    Case Closure.cloTabClosure
                        iPosition = 2
                End Select
                ' Peasant is tested last, so it always ends at block 4 whatever the closures
                ' chose; any zipper length already computed is then never printed, because block 4
                ' has no zipper lines.
                Select Case udtStyleText.UStyle
                    Case "Peasant"
                        iPosition = 4
                End Select
            Case BodyTypes.bdyPants
                ' Pants take the zip length from the lower closure, each as hip depth less a
                ' different drop: the center front drop for a front zip or button fly, the side
                ' seam drop for a side zip, and the center back drop for cloZipper_4. Example:
                ' HipDepth 8 and CfDrop 0.5 give CInt(7.5) = 8, since halves round to even.
                Select Case udtStyle.LClosure
                    Case Closure.cloFrontZip, Closure.cloButtonFly
                        iSideZip = CInt(udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                        iPosition = 1
                    Case Closure.cloSideZip
                        iSideZip = CInt(udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits
                        iPosition = 1
                    Case Closure.cloZipper_4
                        iSideZip = CInt(udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits
                        iPosition = 1
                    Case Else
                        ' Without a zipper closure, Sailor pants still go to block 2, where they
                        ' get the buttons-or-snaps line instead of a button size; every other
                        ' style gets 0.
                        If udtStyleText.LStyle = "Sailor" Then
                            iPosition = 2
                        Else
                            iPosition = 0
                        End If
                End Select
                Select Case udtStyle.LWaist
                    ' These five waist settings count as elastic waists; each adds the waist
                    ' elastic line after the position block, even when iPosition is 0.
                    Case WaistBand.wbBandElasticAllAround, WaistBand.wbCasingElasticAllAround, WaistBand.wbNoneCurvedWaistline_7, WaistBand.wbBandElasticBack, WaistBand.wbCasingElasticHalfIsDrop_11
                        bHasElastic = True
                    Case Else
                        bHasElastic = False
                End Select
            Case BodyTypes.bdySkirt
                ' Skirts follow the pants pattern with their own choices: a button front goes to
                ' block 2, and a front zip or cloZipper_4 on a Sarong or Paper Bag style gives no
                ' notions block at all.
                Select Case udtStyle.LClosure
                    Case Closure.cloButtonFront
                        iPosition = 2
                    Case Closure.cloFrontZip
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iPosition = 0
                            Case Else
                                ' The length is hip depth less the center front drop; the
                                ' cloZipper_4 case below uses the same formula for skirts.
                                iSideZip = CInt(udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                                iPosition = 1
                        End Select
                    Case Closure.cloSideZip
                        ' Side zip length matches the pants side zip: hip depth less the side seam
                        ' drop, rounded by CInt before scaling.
                        iSideZip = CInt(udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits
                        iPosition = 1
                    Case Closure.cloZipper_4
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iPosition = 0
                            Case Else
                                iSideZip = CInt(udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                                iPosition = 1
                        End Select
                    ' Any other skirt closure leaves iPosition at 0.
                    Case Else
                        iPosition = 0
                End Select
                Select Case udtStyle.LWaist
                    ' The same five elastic waist settings as pants; any other waist value clears
                    ' the flag.
                    Case WaistBand.wbBandElasticAllAround, WaistBand.wbCasingElasticAllAround, WaistBand.wbNoneCurvedWaistline_7, WaistBand.wbBandElasticBack, WaistBand.wbCasingElasticHalfIsDrop_11
                        bHasElastic = True
                    Case Else
                        bHasElastic = False
                End Select
        End Select

        ' When iPosition is 0 and no elastic waist is set, the whole section is skipped.
        If iPosition > 0 Or bHasElastic Then
            ' The divider and heading come before the list is opened, and every item added until
            ' CreateBulletList lands in this one gold list.
            Call InsertImageDivider()
            Call InsertGSHeading("Notions", sBodyText)
            Call SetBulletListCounter(sColSpan, sBodyText)
            ' An iPosition of 0 matches no Case, so when only bHasElastic opened the section, the
            ' elastic line is its only item.
            Select Case iPosition
                Case 1
                    ' typZipperSelect replaces every computed length with an instruction to
                    ' measure the seam; any other zipper type prints each nonzero length with its
                    ' own label.
                    Select Case udtSetting.ZipperType
                        Case ZipperType.typZipperSelect
                            Call AppendBulletItemArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                            Select Case giGarmentType
                                ' Pants and skirts fall into the empty Case, so only other garment
                                ' types get the reminder about zippers on garments longer than hip
                                ' depth.
                                Case BodyTypes.bdyPants, BodyTypes.bdySkirt
                                Case Else
                                    Call AppendBulletItemArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body.", sBodyText)
                            End Select
                        Case Else
                            ' Each length prints only when nonzero, so a garment with both a front
                            ' and a back length gets two lines, in the order side, front, back.
                            ' The unit name is udtGlobal.sUnits in lower case; e.g. a side length
                            ' of 7 prints "Zipper Length:  7" followed by that name.
                            If iSideZip <> 0 Then
                                Call AppendBulletItemArrow("gold", "Zipper Length:  " & iSideZip & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                            End If
                            If iFrontZip <> 0 Then
                                Call AppendBulletItemArrow("gold", "Front Zipper Length:  " & iFrontZip & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                            End If
                            If iBackZip <> 0 Then
                                Call AppendBulletItemArrow("gold", "Back Zipper Length:  " & iBackZip & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                            End If
                    End Select
                    ' This style check runs only inside block 1, after the zipper lines.
                    ' Convertible reuses iSideZip for the two hemline values added together and
                    ' scaled; e.g. gdFHemline 10 and gdBHemline 12 give 22 with a factor of 1,
                    ' printed as the length of each separating zipper. Sailor pants that reached
                    ' block 1 through a zipper closure get the buttons-or-snaps line here.
                    Select Case udtStyleText.LStyle
                        Case "Convertible"
                            iSideZip = (gdFHemline + gdBHemline) * udtGlobal.dUnits
                            Call AppendBulletItemArrow("gold", "Two Separating Zippers - Length:  " & iSideZip & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                        Case "Sailor"
                            Call AppendBulletItemArrow("gold", "Buttons or snaps, as desired", sBodyText)
                    End Select
                Case 2
                    ' Block 2 depends on style: Overalls get buttons, a button size and strap
                    ' fasteners; Sailor gets buttons or snaps with no size; every other style gets
                    ' the button size alone.
                    Select Case udtStyleText.UStyle
                        Case "Overalls"
                            Call AppendBulletItemArrow("gold", "Buttons or snaps, as desired", sBodyText)
                            ' Button size is ButtonWidth times the unit factor, rounded to
                            ' RoundUnits decimals with halves to even; e.g. 0.625 with a factor of
                            ' 1 and RoundUnits 2 gives 0.62.
                            Call AppendBulletItemArrow("gold", "Button Size:  " & Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                            Call AppendBulletItemArrow("gold", "2 Bar fasteners or hook and loop tape for straps", sBodyText)
                        Case Else
                            If udtStyleText.LStyle = "Sailor" Then
                                Call AppendBulletItemArrow("gold", "Buttons or snaps, as desired", sBodyText)
                            Else
                                Call AppendBulletItemArrow("gold", "Button Size:  " & Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                            End If
                    End Select
                Case 3
                    ' Block 3 is reached only by swimwear; it names a fixed elastic width in both
                    ' units and refers to the elastic cutting guide for the lengths.
                    Call AppendBulletItemArrow("gold", "Swimwear elastic 3/8 inch (1 cm) wide.  See elastic cutting guide below for determining elastic lengths.", sBodyText)
                Case 4
                    ' Block 4 is reached only by the Peasant style: casing material and neckline
                    ' elastic, with no length given.
                    Call AppendBulletItemArrow("gold", "Single fold bias tape (purchased or cut from fashion fabric) or grosgrain ribbon for elastic casing", sBodyText)
                    Call AppendBulletItemArrow("gold", "Elastic for peasant neckline", sBodyText)
            End Select
            ' The waist elastic line follows any block, inside the same list. For inches, WaistCir
            ' / 12 / 3 turns the waist into yards, e.g. a 27 waist gives 0.75 yds, and the band
            ' width is printed unscaled. For centimetres, both WaistCir and WaistbandWidth are
            ' scaled and rounded. Any other iUnits value prints no elastic line even though the
            ' flag is set.
            If bHasElastic = True Then
                Select Case udtGlobal.iUnits
                    Case Units.Inches
                        dElastic = Math.Round((udtMeas.WaistCir / 12 / 3), udtGlobal.RoundUnits)
                        Call AppendBulletItemArrow("gold", "Elastic:  " & dElastic & " yds of " & udtSetting.WaistbandWidth & " ins wide elastic ", sBodyText)
                    Case Units.Centimeters
                        dElastic = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits)
                        Call AppendBulletItemArrow("gold", "Elastic:  " & dElastic & " cms of " & Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " cms wide elastic ", sBodyText)
                End Select
            End If
            ' Closes the single list opened above; it only runs when the section was opened, so
            ' there is never an empty Notions list.
            Call CreateBulletList(sBodyText)
        End If

        ' Elastic cutting guides are added after the Notions section and run even when that
        ' section was skipped. Only Fitting Leotard slopers, Leotard jumpsuits whose leg style is
        ' not IS_5, Bikinis and Bloomers pants, and swimwear with one of the seven listed bodice
        ' styles get a guide; every other garment gets none.
        Select Case giGarmentType
            Case BodyTypes.bdySloper
                If udtStyleText.UStyle = "Fitting Leotard" Then
                    Call CutLeotardElastic(sBodyText)
                End If
            Case BodyTypes.bdyJumpsuit
                ' Skirted Leotard does not match this test, so only the plain Leotard style can
                ' get the leotard elastic guide under jumpsuits.
                If udtStyleText.UStyle = "Leotard" And udtStyle.LeotardLegStyle <> LeotardLegStyle.IS_5 Then
                    Call CutLeotardElastic(sBodyText)
                End If
            Case BodyTypes.bdyPants
                Select Case udtStyleText.LStyle
                    Case "Bikinis", "Bloomers"
                        Call CutPantyElastic(sBodyText)
                End Select
            Case BodyTypes.bdySwimwear
                Select Case udtStyleText.BodiceStyle
                    ' Maillot Flounced and any other bodice style outside this list get no
                    ' swimwear elastic guide, although they still get the block 3 swimwear elastic
                    ' line above.
                    Case "Tank", "Bandeau", "Cut Out", "Halter", "One Shoulder", "Spaghetti Strap", "Ballerina"
                        Call CutSwimwearElastic(sBodyText)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Lists the pieces for the four fitting garments; any other sloper style gives an empty list.
    ''' No sleeve, collar, pocket or hemline routines follow for slopers, so this list is the whole
    ''' piece section for them.
    ''' </summary>
    Friend Sub GetPMCSlopersNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Fitting Top"
                Call AppendBulletItemArrow("blue", "Shirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Shirt Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Shirt Sleeve: Cut 2", sBodyText)
            Case "Fitting Leotard"
                ' The fitting leotard front is cut in two, unlike the fitting top front, which is
                ' one piece on the fold; the leotard also gets the elastic guide at the end of
                ' GetPMCNotions.
                Call AppendBulletItemArrow("blue", "Leotard Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Leotard Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Leotard Sleeve: Cut 2", sBodyText)
            Case "Fitting Pants"
                ' Both fitting bottoms list a one-piece waistband; the skirt front is on the fold
                ' while the pants front is two pieces.
                Call AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Waistband: Cut 1", sBodyText)
            Case "Fitting Skirt"
                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Waistband: Cut 1", sBodyText)
        End Select
        Call CreateBulletList(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists bodice pieces for a blouse in three passes: pieces for a named style or, failing that,
    ''' the general neckline, dart, yoke and closure rules; then extra pieces keyed on style such as
    ''' ribbing, straps, ties and peplum; then, after CreateBulletList, the shared sleeve, collar,
    ''' pocket and hemline routines. A style matching no Case still gets the general rules, never an
    ''' empty list.
    ''' </summary>
    Friend Sub GetPMCBlousesNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Formal Vest"
                ' The formal vest lists lining and interfacing counts inside each item rather than
                ' as separate lines.
                Call AppendBulletItemArrow("blue", "Front - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Belt - Cut 2; Cut 2 interfacing", sBodyText)
            Case "Twist"
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                ' Twist, Criss Cross, Deco and Puzzle all share one back rule:
                ' cloStraightAcrossBack cuts one back on the fold, and any other back closure cuts
                ' two.
                Select Case udtStyle.BClosure
                    Case Closure.cloStraightAcrossBack
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select
            Case "Criss Cross"
                Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case Closure.cloStraightAcrossBack
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select
            Case "Ballerina"
                ' Ballerina lists one front and one back with no closure checks at all.
                Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)
            Case "Dress Shirt"
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                ' The back yoke of a dress shirt follows the same fold-or-two rule as its back, so
                ' both change together when the back closure changes.
                Select Case udtStyle.BClosure
                    Case Closure.cloStraightAcrossBack
                        Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Yoke - Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Yoke - Cut 2", sBodyText)
                End Select
            Case "Bolero Vest"
                ' Bolero and Classic vests list the same four lines; Pinafore differs only in
                ' cutting the back and its lining in two.
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Back - Cut 1 on fold", sBodyText)
            Case "Classic Vest"
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Back - Cut 1 on fold", sBodyText)
            Case "Pinafore Vest"
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Back - Cut 2", sBodyText)
            Case "Deco"
                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Upper Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Front - Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case Closure.cloStraightAcrossBack
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select
            Case "Puzzle"
                Call AppendBulletItemArrow("blue", "Top Section: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Middle Left Section: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Middle Right Section: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Left Section: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Right Section: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case Closure.cloStraightAcrossBack
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select
            Case "Ribbing Inset"
                ' Ribbing Inset reads UClosure for the front (across-front closures go on the
                ' fold) and a five-closure list for the back: an open, zipped, button-open or tie
                ' back cuts in two, and every other back closure goes on the fold. Lower pieces
                ' always follow the piece above them.
                Select Case udtStyle.UClosure
                    Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front - Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                End Select
                Call AppendBulletItemArrow("blue", "Ribbing: Cut 2", sBodyText)
            Case Else
                ' Any style without its own Case builds the bodice from front neckline, darts,
                ' yokes, back neckline and back darts in that order. A boat neck gives one front
                ' piece not on the fold, the listed scoop, off-shoulder, tuck and V necks always
                ' give two, and only other necklines look at the front closure.
                Select Case udtStyle.FNeckline
                    Case Neckline.neBoatNeck_20
                        Call AppendBulletItemArrow("blue", "Front - Cut 1", sBodyText)
                    Case Neckline.neScoopNeck_9, Neckline.neOffShoulder_10, Neckline.neSqueezeTuckFront_15, Neckline.neVNeck_18, Neckline.neVHighNeck_29, Neckline.neVandAlineNeck_30
                        Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Front - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                        End Select
                End Select
                Select Case udtStyleText.FDarts
                    ' Any of the three princess lines adds side front pieces, and One Shoulder
                    ' also adds a lining for them; every other dart choice falls into the empty
                    ' Case and adds nothing.
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Front - Cut 2", sBodyText)
                        Select Case udtStyleText.UStyle
                            Case "One Shoulder"
                                Call AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                        End Select
                    Case Else

                End Select
                ' Sundress doubles the front yoke: two on the fold instead of one, and four
                ' instead of two. Other styles follow the usual across-front rule.
                If udtStyle.FYoke = True Then
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            Select Case udtStyle.UClosure
                                Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 2 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 4", sBodyText)
                            End Select
                        Case Else
                            Select Case udtStyle.UClosure
                                Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                            End Select
                    End Select
                End If
                ' A back with no neckline is always two pieces; for any other back neckline only
                ' cloStraightAcrossBack gives a back on the fold.
                Select Case udtStyle.BNeckline
                    Case Neckline.neNoNeckline_14
                        Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case Closure.cloStraightAcrossBack
                                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        End Select
                End Select
                Select Case udtStyleText.BDarts
                    ' Back princess lines add a side back but, unlike the front, never a lining
                    ' line.
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Back - Cut 2", sBodyText)
                    Case Else

                End Select
                If udtStyle.BYoke = True Then
                    ' Sundress gets no back yoke line here even when BYoke is set; other styles
                    ' cut the back yoke by the straight-across-back rule.
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                        Case Else
                            Select Case udtStyle.BClosure
                                Case Closure.cloStraightAcrossBack
                                    Call AppendBulletItemArrow("blue", "Yoke Back - Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                            End Select
                    End Select
                End If
        End Select
        ' Second pass, reached by every style, including those with their own Case above; a style
        ' that matches none of these adds nothing more before the list closes.
        Select Case udtStyleText.UStyle
            Case "Sweatshirt"
                Call AppendBulletItemArrow("blue", "Ribbing - Cut 1 on fold", sBodyText)
            Case "Sundress"
                Call AppendBulletItemArrow("blue", "Straps - Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                Call AppendBulletItemArrow("blue", "Ties - Cut 4", sBodyText)
            Case "Peplum"
                ' Flounce and Handkerchief peplums are one line of two pieces. Any other peplum is
                ' split into front and back, each following the bodice closure rules, and a belt
                ' piece, when set, is cut the same way as the peplum it sits on.
                Select Case udtStyleText.PeplumStyle
                    Case "Flounce", "Handkerchief"
                        Call AppendBulletItemArrow("blue", "Peplum - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Peplum Front - Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedFront = True Then
                                    Call AppendBulletItemArrow("blue", "Belt Front - Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call AppendBulletItemArrow("blue", "Peplum Front - Cut 2", sBodyText)
                                If udtStyle.BeltedFront = True Then
                                    Call AppendBulletItemArrow("blue", "Belt Front - Cut 2", sBodyText)
                                End If
                        End Select
                        Select Case udtStyle.BClosure
                            Case Closure.cloStraightAcrossBack
                                Call AppendBulletItemArrow("blue", "Peplum Back - Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedBack = True Then
                                    Call AppendBulletItemArrow("blue", "Belt Back - Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call AppendBulletItemArrow("blue", "Peplum Back - Cut 2", sBodyText)
                                If udtStyle.BeltedBack = True Then
                                    Call AppendBulletItemArrow("blue", "Belt Back - Cut 2", sBodyText)
                                End If
                        End Select
                End Select
        End Select
        ' The list is closed before the shared sleeve, collar, pocket and hemline routines run, so
        ' their output follows the bodice pieces.
        Call CreateBulletList(sBodyText)
        Call GetSleevesNumToCut(sBodyText)
        Call GetCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Follows the blouse structure with fewer named styles: jewel and cowl necks join the
    ''' always-two front necklines, and the dress skirt is written as its own list, after this one
    ''' closes and before sleeves, when ULength is nonzero.
    ''' </summary>
    Friend Sub GetPMCDressesNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Pinafore"
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
            Case "Yoked"
                ' Yoked dresses have fixed pieces: front and front yoke in two, back and back yoke
                ' on the fold, with no closure checks.
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
            Case "Criss Cross"
                Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case Closure.cloStraightAcrossBack
                        Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                End Select
            Case Else
                Select Case udtStyle.FNeckline
                    Case Neckline.neBoatNeck_20
                        Call AppendBulletItemArrow("blue", "Front - Cut 1", sBodyText)
                    Case Neckline.neScoopNeck_9, Neckline.neOffShoulder_10, Neckline.neJewelNeck_13, Neckline.neCowlNeck_14, Neckline.neSqueezeTuckFront_15, Neckline.neVNeck_18, Neckline.neVHighNeck_29, Neckline.neVandAlineNeck_30
                        Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Front - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                        End Select
                End Select
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Front - Cut 2", sBodyText)
                        Select Case udtStyleText.UStyle
                            Case "One Shoulder"
                                Call AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                        End Select
                    Case Else

                End Select
                If udtStyle.FYoke = True Then
                    ' For Sundress the back yoke is listed inside the front yoke block, so it
                    ' appears only when FYoke is set, and its count follows the five open-back
                    ' closures (four pieces) rather than cloStraightAcrossBack; any other back
                    ' closure gives two on the fold.
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            Select Case udtStyle.UClosure
                                Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 2 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 4", sBodyText)
                            End Select
                            Select Case udtStyle.BClosure
                                Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                                    Call AppendBulletItemArrow("blue", "Yoke Back: Cut 4", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("blue", "Yoke Back: Cut 2 on fold", sBodyText)
                            End Select
                        Case Else
                            Select Case udtStyle.UClosure
                                Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                            End Select
                    End Select

                End If

                Select Case udtStyle.BNeckline
                    Case Neckline.neNoNeckline_14
                        Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case Closure.cloStraightAcrossBack
                                Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                        End Select
                End Select
                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Back - Cut 2", sBodyText)
                    Case Else

                End Select
                If udtStyle.BYoke = True Then
                    ' Sundress adds nothing here; its back yoke is listed only in the front yoke
                    ' block above.
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                        Case Else
                            Select Case udtStyle.BClosure
                                Case Closure.cloStraightAcrossBack
                                    Call AppendBulletItemArrow("blue", "Yoke Back - Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                            End Select
                    End Select

                End If
        End Select
        Select Case udtStyleText.UStyle
            ' Sundress and Bib Top straps leave the choice between two straps and four ties to the
            ' reader; Halter always lists four ties.
            Case "Sundress", "Bib Top"
                Call AppendBulletItemArrow("blue", "Straps: Cut 2 or Cut 4", sBodyText)
            Case "Halter"
                Call AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)
        End Select
        Call CreateBulletList(sBodyText)

        ' A ULength of 0 skips the skirt list entirely; any other value adds it before the sleeve
        ' list.
        If udtStyle.ULength <> 0 Then Call GetPMCDressSkirtsNumToCut(sBodyText)
        Call GetSleevesNumToCut(sBodyText)
        Call GetCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists the skirt pieces of a dress from the lower style. Front and back rules read UClosure
    ''' and BClosure, the bodice closures, not LClosure. A lower style matching no Case, other than
    ''' Inset Hem, gives an empty list; Inset Hem gets only its inset panel from the last Select.
    ''' </summary>
    Friend Sub GetPMCDressSkirtsNumToCut(ByRef sBodyText As String)
        ' The Chevron note is written before the list is opened, so it sits above the bullets
        ' rather than inside them.
        Select Case udtStyleText.LStyle
            Case "Chevron"
                Call InsertNote("If fabric is spread flat (not folded), cut right and left chevrons.", sBodyText)
        End Select
        Call SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            ' Classic, Pleated, Gathered and Scarf Hem share one rule: an across-front closure
            ' gives one front on the fold, and the five open-back closures give two backs, with
            ' every other back closure giving one on the fold.
            Case "Classic", "Pleated", "Gathered", "Scarf Hem"
                Select Case udtStyle.UClosure
                    Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                        Call AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                        Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
            Case "Yoked"
                Select Case udtStyle.UClosure
                    Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                        Call AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                        Call AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                End Select
                ' The skirt below the yoke names LYoke in each line, e.g. "Yoke Skirt Style
                ' Gathered Front: Cut 2". Straight, Gathered and Draped cut the back in two only
                ' for cloBackZip, while the gored yoke skirt below uses all five open-back
                ' closures.
                Select Case udtStyleText.LYoke
                    Case "Straight", "Gathered", "Draped"
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select
                        Select Case udtStyle.BClosure
                            Case Closure.cloBackZip
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End Select
                    Case "Gored"
                        ' Gored yokes follow NumGores: 1 gives front, side front, back and side
                        ' back; 2 adds center front and center back. Any other NumGores value
                        ' lists no pieces below the yoke.
                        Select Case udtStyle.NumGores
                            Case 1
                                Select Case udtStyle.UClosure
                                    Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.BClosure
                                    Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                            Case 2
                                Select Case udtStyle.UClosure
                                    Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.BClosure
                                    Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)
                                Call AppendBulletItemArrow("blue", "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select
                    Case "Pleated"
                        ' Pleated and Handkerchief yoke skirts get one fixed line each, with no
                        ' closure checks.
                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 4 or Cut 2 on fold", sBodyText)
                    Case "Handkerchief"
                        Call AppendBulletItemArrow("blue", "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 2", sBodyText)
                End Select
            Case "Slinky"
                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
            Case "Circle"
                Call AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)
            ' The same gore rule as the gored yoke skirt, without yoke pieces. Example: NumGores 2
            ' with a button front and a back zip gives Front: Cut 2, Center Front, Side Front,
            ' Back: Cut 2, Center Back and Side Back, six lines in all.
            Case "Gored"
                Select Case udtStyle.NumGores
                    Case 1
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.BClosure
                            Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Skirt Side Back: Cut 2", sBodyText)
                    Case 2
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                            Case Else

                                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Skirt Center Front: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.BClosure
                            Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Skirt Center Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Skirt Side Back: Cut 2", sBodyText)
                End Select
            Case "Knife Pleats"
                Call AppendBulletItemArrow("blue", "Skirt: Cut 4 or Cut 2 on fold", sBodyText)
            Case "Handkerchief"
                Call AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)
            ' Yoke and tiers 1 and 2 are always listed. tier_4 adds tier 3 and tier_5 adds tiers 3
            ' and 4, so tier_4 lists three tiers below the yoke and tier_5 four; any other
            ' NumTiers value lists tiers 1 and 2 only.
            Case "Tiered"
                Call AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Tier 1 Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Tier 1 Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Tier 2 Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Tier 2 Back: Cut 2", sBodyText)
                If udtStyle.NumTiers = Tiers.tier_4 Or udtStyle.NumTiers = Tiers.tier_5 Then
                    Call AppendBulletItemArrow("blue", "Skirt Tier 3 Front: Cut 2", sBodyText)
                    Call AppendBulletItemArrow("blue", "Skirt Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = Tiers.tier_5 Then
                    Call AppendBulletItemArrow("blue", "Skirt Tier 4 Front: Cut 2", sBodyText)
                    Call AppendBulletItemArrow("blue", "Skirt Tier 4 Back: Cut 2", sBodyText)
                End If
            ' Asymmetrical lists left and right fronts separately, each cut once, with no closure
            ' checks.
            Case "Asymmetrical"
                Call AppendBulletItemArrow("blue", "Skirt Left Front: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Right Front: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Facing Front: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Godet: Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Facing Back: Cut 2", sBodyText)
            Case "Flounced"
                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                ' NumTiers is written straight into the text as the flounce count; the front and
                ' back are fixed whatever the closures.
                Call AppendBulletItemArrow("blue", "Skirt Flounce: Cut " & udtStyle.NumTiers, sBodyText)
            Case "Draped"
                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Right Back: Cut 2", sBodyText)
            Case "Wrap"
                Call AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                        Call AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
            Case "Eight Panel"
                Call AppendBulletItemArrow("blue", "Skirt: Cut 8", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Facing: Cut 8", sBodyText)
            Case "Chevron"
                ' NumTiers is the count of chevron pieces for both front and back; the back and
                ' back yoke follow the five open-back closures. Example: NumTiers 3 with a back
                ' zip lists "Skirt Back: Cut 3" and a back yoke in two.
                Call AppendBulletItemArrow("blue", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Skirt Skirt Front: Cut " & udtStyle.NumTiers & " on fold", sBodyText)
                Select Case udtStyle.BClosure
                    Case Closure.cloNoneOpenBack, Closure.cloBackZip, Closure.cloButtonOpenBack, Closure.cloOpenBack, Closure.cloSpaghettiTieBack
                        Call AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Skirt Back: Cut " & udtStyle.NumTiers, sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Skirt Back: Cut " & udtStyle.NumTiers & " on fold", sBodyText)
                End Select
        End Select
        ' Inset Hem has no Case in the Select above, so its list holds only the inset panel:
        ' InsetPleats 1 gives Cut 2, 2 gives Cut 1, and any other value leaves the list empty.
        Select Case udtStyleText.LStyle
            Case "Inset Hem"
                Select Case udtStyle.InsetPleats
                    Case 1
                        Call AppendBulletItemArrow("blue", "SkirtInset Panel: Cut 2", sBodyText)
                    Case 2
                        Call AppendBulletItemArrow("blue", "SkirtInset Panel: Cut 1", sBodyText)
                End Select
        End Select
        Call CreateBulletList(sBodyText)

    End Sub

    ''' <summary>
    ''' Three style groups have fixed pieces. Peplum and Tail Coat, and every other style, build the
    ''' bodice from neckline, darts and closures, adding lining pieces when Lining is liYes. Hood,
    ''' cape and shrug pieces follow, then the list closes and the shared sleeve, collar, pocket and
    ''' hemline routines run.
    ''' </summary>
    Friend Sub GetPMCJacketsNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Scarf Wrap", "Hooded Wrap"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
            Case "Bolero"
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Back - Cut 1 on fold", sBodyText)
            Case "Jeans"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Front Yoke: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Yoke: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Waistband: Cut 1", sBodyText)
            Case "Peplum", "Tail Coat"
                ' A lining front is listed only when the neckline falls through to the closure
                ' check and the closure is not across-front; a lining back is listed for any back
                ' neckline except no neckline, whatever the back closure.
                Select Case udtStyle.FNeckline
                    Case Neckline.neBoatNeck_20
                        Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    Case Neckline.neScoopNeck_9, Neckline.neOffShoulder_10, Neckline.neSqueezeTuckFront_15, Neckline.neVNeck_18, Neckline.neVHighNeck_29, Neckline.neVandAlineNeck_30
                        Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                If udtStyle.Lining = lining.liYes Then Call AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                        End Select
                End Select
                ' Princess darts add a side front; Panel Styleline adds one side panel; Princess
                ' Panel adds a center panel and a side front. Other dart choices add nothing.
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case "Panel Styleline"
                        Call AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Case "Princess Panel"
                        Call AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case Else

                End Select
                Select Case udtStyle.BNeckline
                    Case Neckline.neNoNeckline_14
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case Closure.cloStraightAcrossBack
                                Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                        End Select
                        If udtStyle.Lining = lining.liYes Then Call AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                End Select
                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case "Princess Panel"
                        Call AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case Else

                End Select
                ' Tail Coat lists tails with lining. Otherwise Circle, Knife Pleats and
                ' Handkerchief peplums give one line named after the upper style, e.g. "Peplum:
                ' Cut 2"; every other peplum style gives separate front and back lines.
                Select Case udtStyleText.UStyle
                    Case "Tail Coat"
                        Call AppendBulletItemArrow("blue", "Tails: Cut 2; Cut 2 lining", sBodyText)
                    Case Else
                        Select Case udtStyleText.PeplumStyle
                            Case "Circle", "Knife Pleats", "Handkerchief"
                                Call AppendBulletItemArrow("blue", udtStyleText.UStyle & ": Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Peplum Front: Cut 2", sBodyText)
                                Call AppendBulletItemArrow("blue", "Peplum Back: Cut 1 on fold", sBodyText)
                        End Select
                End Select

                ' Belts are checked after the tails or peplum for both styles, so a belted tail
                ' coat also lists belt pieces.
                If udtStyle.BeltedFront = True Then Call AppendBulletItemArrow("blue", "Belt Front: Cut 2", sBodyText)
                If udtStyle.BeltedBack = True Then Call AppendBulletItemArrow("blue", "Belt Back: Cut 1 on fold", sBodyText)
            Case Else
                ' Follows the peplum branch for neckline and darts, except that a tuxedo back
                ' neckline gives a single back piece and takes no back lining line.
                Select Case udtStyle.FNeckline
                    Case Neckline.neBoatNeck_20
                        Call AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    Case Neckline.neScoopNeck_9, Neckline.neOffShoulder_10, Neckline.neSqueezeTuckFront_15, Neckline.neVNeck_18, Neckline.neVHighNeck_29, Neckline.neVandAlineNeck_30
                        Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                If udtStyle.Lining = lining.liYes Then Call AppendBulletItemArrow("blue", "Lining Front: Cut 2", sBodyText)
                        End Select
                End Select
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case "Panel Styleline"
                        Call AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Case "Princess Panel"
                        Call AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case Else

                End Select
                Select Case udtStyle.BNeckline
                    Case Neckline.neTuxedoNeck_8, Neckline.neTuxedoSC_9
                        Call AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)
                    Case Neckline.neNoNeckline_14
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case Closure.cloStraightAcrossBack
                                Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                        End Select
                        If udtStyle.Lining = lining.liYes Then Call AppendBulletItemArrow("blue", "Lining Back: Cut 2", sBodyText)
                End Select
                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case "Princess Panel"
                        Call AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case Else

                End Select
        End Select
        Select Case udtStyleText.UStyle
            ' Hooded Wrap gets its hood here, after the fixed front and back it took in the first
            ' Select.
            Case "Hoodie", "Hooded Wrap"
                Call AppendBulletItemArrow("blue", "Hood: Cut 2", sBodyText)
            Case "Cape"
                Call AppendBulletItemArrow("blue", "Slit Facing: Cut 2", sBodyText)
            Case "Shrug"
                Call AppendBulletItemArrow("blue", "Lining Front: Cut 2, if desired", sBodyText)
                Call AppendBulletItemArrow("blue", "Lining Back: Cut 2, if desired", sBodyText)
        End Select
        Call CreateBulletList(sBodyText)

        Call GetSleevesNumToCut(sBodyText)
        Call GetCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Leotards list a body whose front depends on the upper closure, princess side pieces, lower
    ''' pieces when ULength is 3, and a skirt for Skirted Leotard. Other jumpsuits always cut front
    ''' and back in two, add princess side pieces, and then the pants pieces through
    ''' GetPMCJumpsuitPantsNumToCut.
    ''' </summary>
    Friend Sub GetPMCJumpsuitsNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Leotard", "Skirted Leotard"
                ' A front zip or cloWrapAcrossFront_15 splits the front in two; any other closure
                ' cuts it on the fold. The back is two pieces either way.
                Select Case udtStyle.UClosure
                    Case Closure.cloFrontZip, Closure.cloWrapAcrossFront_15
                        Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                End Select
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case Else

                End Select
                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case Else

                End Select
                ' Only a ULength of exactly 3 adds lower front and back, and the lower front
                ' follows the same front rule as the body.
                Select Case udtStyle.ULength
                    Case 3
                        Select Case udtStyle.UClosure
                            Case Closure.cloFrontZip, Closure.cloWrapAcrossFront_15
                                Call AppendBulletItemArrow("blue", "Lower Front: Cut 2", sBodyText)
                                Call AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                                Call AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
                        End Select
                End Select
                If udtStyleText.UStyle = "Skirted Leotard" Then
                    Call AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)
                End If
            Case Else
                ' Non-leotard jumpsuits cut front and back in two whatever the closure; only darts
                ' add pieces.
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Case Else

                End Select
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case Else

                End Select

        End Select
        Select Case udtStyleText.UStyle
            ' Sundress and Overalls straps are four pieces here, while the infant and toddler
            ' routines list two.
            Case "Sundress", "Overalls"
                Call AppendBulletItemArrow("blue", "Straps: Cut 4", sBodyText)
            Case "Halter"
                Call AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)
        End Select
        ' Leotard and Skirted Leotard add no pants pieces; the skirt was listed above. Other
        ' styles add them when ULength is nonzero.
        Select Case udtStyleText.UStyle
            Case "Leotard", "Skirted Leotard"
            Case "Skirted Letorad"
                Call AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)
            Case Else
                ' The pants pieces are added only when ULength is nonzero, through a routine that
                ' calls SetBulletListCounter and CreateBulletList itself.
                If udtStyle.ULength <> 0 Then Call GetPMCJumpsuitPantsNumToCut(sBodyText)
        End Select
        Call CreateBulletList(sBodyText)

        Call GetSleevesNumToCut(sBodyText)
        Call GetCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Only the Princess lower style adds side front and side back; every other lower style lists
    ''' the plain front and back pair.
    ''' </summary>
    Friend Sub GetPMCJumpsuitPantsNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Princess"
                Call AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Side Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Side Back: Cut 2", sBodyText)
            Case Else
                Call AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Pants Back: Cut 2", sBodyText)
        End Select
        Call CreateBulletList(sBodyText)

    End Sub

    ''' <summary>
    ''' Lists pants pieces by lower style, then a skort panel, a fly and the waist finish pieces
    ''' chosen by LWaist, and then the shared pocket and hemline lists. Pants get no sleeve or
    ''' collar lists. A style with no Case lists front and back, plus side pieces for princess
    ''' darts.
    ''' </summary>
    Friend Sub GetPMCPantsNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Stretch Yoke"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Yoke: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
            Case "Inset Panel"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Inset Panel: Cut 2", sBodyText)
            ' Sailor back pieces depend on LDarts: Darts gives one back line, Princess gives a
            ' back and a side back, and any other LDarts value adds neither line.
            Case "Sailor"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                Select Case udtStyleText.LDarts
                    Case "Darts"
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case "Princess"
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select
            Case "No Sideseam"
                Call AppendBulletItemArrow("blue", "Front/Back: Cut 2", sBodyText)
            Case "Convertible"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
            Case "Contoured"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            Case "Panel"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            Case "Yoked Jeans"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Yoke: Cut 2", sBodyText)
            Case "Chevron"
                Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Lower Back - Cut 2", sBodyText)
            Case "Puzzle"
                Call AppendBulletItemArrow("blue", "Front - Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 1 Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 1 Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 2 Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 2 Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 3 Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 3 Back - Cut 2", sBodyText)
            ' Bloomers also get the panty elastic guide at the end of GetPMCNotions.
            Case "Bloomers"
                Call AppendBulletItemArrow("blue", "Front - Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Crotch Panel - Cut 2", sBodyText)
            Case "Tiered"
                Call AppendBulletItemArrow("blue", "Yoke Front - Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Yoke Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 1 Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 1 Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 2 Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 2 Back - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 3 Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Tier 3 Back - Cut 2", sBodyText)
            ' Boxers items use "green" where every other item in this module uses "blue".
            Case "Boxers"
                Call AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("green", "Center Back: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
                Call AppendBulletItemArrow("green", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
            Case "Tights"
                Call AppendBulletItemArrow("blue", "Front and Back - Cut 2", sBodyText)
            Case Else
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                If udtStyleText.LDarts = "Princess" Then
                    Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End If
        End Select

        ' The skort panel does not depend on style, so any pants style with SkortPanel set gets it
        ' after the style pieces.
        If udtStyle.SkortPanel = True Then Call AppendBulletItemArrow("blue", "Side Panel: Cut 1", sBodyText)
        ' The fly is chosen by the closure's display text in udtStyleText, not by the Closure
        ' value used elsewhere in this routine.
        Select Case udtStyleText.LClosure
            Case "Zipper Fly", "Button Fly"
                Call AppendBulletItemArrow("blue", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
        End Select
        ' Waist finish pieces: bands, facings, curved waistline pieces or casings, each with its
        ' interfacing count. Sailor replaces the all-around band and the all-around elastic casing
        ' with front, side front and back waistbands, splitting the back waistband in two for
        ' cloZipper_4. wbCasingElasticHalfIsDrop_11, and any waist value without a Case, add
        ' nothing.
        Select Case udtStyle.LWaist
            Case WaistBand.wbBandAllAround
                Select Case udtStyleText.LStyle
                    Case "Wrap Pants"
                        Call AppendBulletItemArrow("blue", "Waist Tie: Cut 4", sBodyText)
                    Case "Sailor"
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        Select Case udtStyle.LClosure
                            Case Closure.cloZipper_4
                                Call AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    Case Else
                        Call AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        ' The belt loops come from one strip, as the text says, and are listed
                        ' only with the all-around band or the all-around casing when BeltLoops is
                        ' set.
                        If udtStyle.BeltLoops = True Then Call AppendBulletItemArrow("blue", "Belt Loops: Cut 1 - makes 7 belt loops", sBodyText)
                End Select
            Case WaistBand.wbFacing_2
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
            Case WaistBand.wbNoneCurvedWaistline_7
                Call AppendBulletItemArrow("blue", "Front Waistband: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)
            Case WaistBand.wbCasingElasticAllAround
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        Select Case udtStyle.LClosure
                            Case Closure.cloZipper_4
                                Call AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Waistband: Cut 2", sBodyText)
                End Select
            Case WaistBand.wbBandElasticBack
                Call AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case WaistBand.wbFacingElasticAllAround
                Call AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
            Case WaistBand.wbCasingAllAround
                Call AppendBulletItemArrow("blue", "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                If udtStyle.BeltLoops = True Then Call AppendBulletItemArrow("blue", "Belt Loops: Cut 1 - makes 7 belt loops", sBodyText)
            Case WaistBand.wbBandFourths_9
                ' The fourths band lists yoke-and-facing pieces for front and back, each four
                ' pieces with two interfacings.
                Call AppendBulletItemArrow("blue", "Yoke and Front Facing: Cut 4; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Yoke and Back Facing: Cut 4; Cut 2 interfacing", sBodyText)
            Case WaistBand.wbCasingElasticHalfIsDrop_11
        End Select
        Call CreateBulletList(sBodyText)

        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists skirt pieces by lower style: gored skirts by gore count, flounced skirts with NumTiers
    ''' flounces, and every other style as a plain front and back. Then come a fly, waist pieces
    ''' chosen by LWaist, and the shared pocket and hemline lists; skirts get no sleeve or collar
    ''' lists.
    ''' </summary>
    Friend Sub GetPMCSkirtsNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            Case "Gored"
                Select Case udtStyle.NumGores
                    Case 1
                        ' Gored skirts read LClosure for both rules: an across-front closure puts
                        ' the front on the fold, and only cloZipper_4 splits the back in two.
                        ' NumGores 1 gives four lines, 2 gives six, and any other value none.
                        Select Case udtStyle.LClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.LClosure
                            Case Closure.cloZipper_4
                                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case 2
                        Select Case udtStyle.LClosure
                            Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.LClosure
                            Case Closure.cloZipper_4
                                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select
            Case "Flounced"
                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                ' As in the dress skirt, NumTiers is written straight into the text as the flounce
                ' count.
                Call AppendBulletItemArrow("blue", "Flounce: Cut " & udtStyle.NumTiers, sBodyText)
            Case Else
                ' Other styles cut the front on the fold for no closure, cloZipper_4 or a side
                ' zip, and in two for every other closure; the back is in two only for
                ' cloZipper_4. Example: a button front gives Front: Cut 2 and Back: Cut 1 on fold.
                Select Case udtStyle.LClosure
                    Case Closure.cloNone, Closure.cloZipper_4, Closure.cloSideZip
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case Closure.cloZipper_4
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select
        End Select

        Select Case udtStyleText.LClosure
            Case "Zipper Fly", "Button Fly"
                Call AppendBulletItemArrow("blue", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
        End Select
        Select Case udtStyle.LWaist
            Case WaistBand.wbBandAllAround
                Call AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            ' Facings follow the same closure rules as the front and back pieces, so a facing
            ' always matches the piece it finishes.
            Case WaistBand.wbFacing_2
                Select Case udtStyle.LClosure
                    Case Closure.cloNone, Closure.cloZipper_4, Closure.cloSideZip
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case Closure.cloZipper_4
                        Call AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select
            Case WaistBand.wbNoneCurvedWaistline_7
                ' The curved waistline puts the front band on the fold only for no closure or a
                ' side zip, not for cloZipper_4; the back band is always two pieces with one
                ' interfacing.
                Select Case udtStyle.LClosure
                    Case Closure.cloNone, Closure.cloSideZip
                        Call AppendBulletItemArrow("blue", "Front Waistband: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front Waistband: Cut 2", sBodyText)
                End Select
                Call AppendBulletItemArrow("blue", "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)
            Case WaistBand.wbCasingElasticAllAround
                ' The elastic casing uses the same front rule as the curved waistline, and its
                ' back waistband is always two pieces.
                Select Case udtStyle.LClosure
                    Case Closure.cloNone, Closure.cloSideZip
                        Call AppendBulletItemArrow("blue", "Front Waistband: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
                Call AppendBulletItemArrow("blue", "Back Waistband: Cut 2", sBodyText)
            Case WaistBand.wbBandElasticBack
                Call AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case WaistBand.wbFacingElasticAllAround
                Select Case udtStyle.LClosure
                    Case Closure.cloNone, Closure.cloZipper_4, Closure.cloSideZip
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case Closure.cloZipper_4
                        Call AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select
            Case WaistBand.wbCasingAllAround
                Call AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case WaistBand.wbBandFourths_9
                ' The fourths band is keyed on the closure's display text; a closure text outside
                ' these three Cases adds no yoke lines.
                Select Case udtStyleText.LClosure
                    Case "No Closure", "Side Zipper"
                        Call AppendBulletItemArrow("blue", "Front Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case "Back Zipper"
                        Call AppendBulletItemArrow("blue", "Front Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Yoke: Cut 4; Cut 2 interfacing", sBodyText)
                    Case "Button Front", "Wrap Front", "Front Zipper", "Zipper Fly", "Button Fly"
                        Call AppendBulletItemArrow("blue", "Front Yoke: Cut 4; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back Yoke: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                End Select
            Case WaistBand.wbCasingElasticHalfIsDrop_11
        End Select

        Call CreateBulletList(sBodyText)

        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Chooses pieces from the upper style (Maillot, Bikini or Tankini) and then the bodice style;
    ''' any pair without a Case gives an empty list. No sleeve, collar, pocket or hemline routines
    ''' follow for swimwear.
    ''' </summary>
    Friend Sub GetPMCSwimwearNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Maillot"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        ' Only the tank maillot reads Styleline: added side seams give side front
                        ' and side back, added panty seams give lower front and back, and any
                        ' other styleline adds nothing.
                        Select Case udtStyle.Styleline
                            Case SwimwearStyleline.swsAddSideSeamsStyleline_2
                                Call AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                                Call AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                            Case SwimwearStyleline.swsAddPantySeamsStyleline_3
                                Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                                Call AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
                        End Select

                    Case "Bandeau"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Front Lining: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Straps: Cut 2", sBodyText)
                    Case "Halter"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Front Lining: Cut 1 on fold", sBodyText)
                    Case "Cut Out"
                        Call AppendBulletItemArrow("blue", "Upper Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                    Case "Flounced"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
                        Call AppendBulletItemArrow("blue", "Flounce: Cut 2", sBodyText)
                End Select
            Case "Bikini"
                ' Bikini pieces are all on the fold; Bandeau adds a knot and straps, and Tank and
                ' Halter list the same four lines.
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                    Case "Bandeau"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Knot: Cut 1", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Straps: Cut 2", sBodyText)
                    Case "Halter"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                End Select
            Case "Tankini"
                ' Tankini pieces are all on the fold; Bandeau and Halter add a front lining to the
                ' four body pieces.
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                    Case "Bandeau"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Front Lining: Cut 1 on fold", sBodyText)
                    Case "Halter"
                        Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Front Lining: Cut 1 on fold", sBodyText)
                End Select
        End Select
        Call CreateBulletList(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists infant pieces by upper style; a style without a Case gets a front and back from
    ''' UClosure, where an across-front closure gives one front on the fold and cloZipper_4 splits
    ''' the back. Skirt and strap pieces follow for some styles, then sleeves and collars for every
    ''' style outside the listed lower-body and strap styles.
    ''' </summary>
    Friend Sub GetPMCInfantsNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Kimono"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
            Case "Skirt"
                Call AppendBulletItemArrow("blue", "Skirt: Cut 2 on fold", sBodyText)
            Case "Pants"
                Call AppendBulletItemArrow("blue", "Front/Back: Cut 2", sBodyText)
            Case "Bloomers"
                Call AppendBulletItemArrow("blue", "Front/Back: Cut 2 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Crotch Panel: Cut 1", sBodyText)
            Case "Panel Pants"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
            Case "Playsuit", "Overalls", "Sleeper", "Shrug"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            Case "Tank"
                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
            Case Else
                ' Both the front rule and the back rule read UClosure here; the back closure is
                ' not consulted for infants.
                Select Case udtStyle.UClosure
                    Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                        Call AppendBulletItemArrow("blue", "Front - Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                End Select
                Select Case udtStyle.UClosure
                    Case Closure.cloZipper_4
                        Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                End Select
        End Select
        ' The Two Piece Dress skirt depends on the lower style: Gathered and Circle each add one
        ' line, and any other lower style adds no skirt.
        Select Case udtStyleText.UStyle
            Case "Two Piece Dress"
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        Call AppendBulletItemArrow("blue", "Skirt: Cut 2 on fold", sBodyText)
                    Case "Circle"
                        Call AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)
                End Select
            Case "Yoked Dress"
                Call AppendBulletItemArrow("blue", "Skirt: Cut 2 on fold", sBodyText)
            Case "Sundress", "Playsuit", "Overalls"
                Call AppendBulletItemArrow("blue", "Straps: Cut 2", sBodyText)
        End Select
        Call CreateBulletList(sBodyText)

        ' Skirt, pants, bloomers, shrug, playsuit, overalls and sundress styles skip sleeves and
        ' collars; pockets and hemlines follow for every infant style.
        Select Case udtStyleText.UStyle
            Case "Skirt", "Pants", "Bloomers", "Panel Pants", "Shrug", "Playsuit", "Overalls", "Sundress"
            Case Else
                Call GetSleevesNumToCut(sBodyText)
                Call GetCollarsNumToCut(sBodyText)
        End Select
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists toddler pieces in four passes: body pieces by upper style, skirt pieces for four dress
    ''' styles and Skirt, extra pieces for three bodice styles, and sleeves and collars by style.
    ''' Skirt has an empty Case in the first pass, so it gets no bodice lines, only the skirt pieces
    ''' from the second pass.
    ''' </summary>
    Friend Sub GetPMCToddlersNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            ' Overall styles and the classic pant styles list the same front and back pair; Skort
            ' adds its panel and a waistband.
            Case "Overalls", "Playsuit", "Jumpsuit", "Sleeper", "Shrug"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            Case "Classic Pants", "Briefs", "Culottes"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            Case "Skort"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Skort Panel: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Waistband: Cut 1", sBodyText)
            Case "Tights", "Sweat Pants"
                Call AppendBulletItemArrow("blue", "Front/Back: Cut 2", sBodyText)
            Case "Jeans"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Front Fly: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back Yoke: Cut 2", sBodyText)
            Case "Bloomers"
                Call AppendBulletItemArrow("blue", "Front: Cut 2 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2 on fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Crotch Panel: Cut 1", sBodyText)
            Case "Panel Pants"
                Call AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
            Case "Skirt"
            Case Else
                ' A style without a Case reads UClosure for both front and back, as the infant
                ' routine does.
                Select Case udtStyle.UClosure
                    Case Closure.cloStraightAcrossFront, Closure.cloTwistAcrossFront
                        Call AppendBulletItemArrow("blue", "Front - Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Front - Cut 2", sBodyText)
                End Select
                Select Case udtStyle.UClosure
                    Case Closure.cloZipper_4
                        Call AppendBulletItemArrow("blue", "Back - Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemArrow("blue", "Back - Cut 1 on fold", sBodyText)
                End Select
        End Select
        Select Case udtStyleText.UStyle
            Case "Two Piece Dress", "Yoked Dress", "Drop Waist Dress", "Empire Waist Dress", "Skirt"
                Select Case udtStyleText.LStyle
                    Case "Circle", "Handkerchief"
                        Call AppendBulletItemArrow("blue", "Skirt: Cut 2", sBodyText)
                    Case "Gored"
                        ' Toddler skirt fronts follow UClosure: cloNone gives one on the fold, a
                        ' button front or front zip gives two, and any other closure adds no skirt
                        ' front line. Backs are split for cloZipper_4 or cloZipperFly and on the
                        ' fold otherwise.
                        Select Case udtStyle.UClosure
                            Case Closure.cloNone
                                Call AppendBulletItemArrow("blue", "Skirt Front - Cut 1 on fold", sBodyText)
                            Case Closure.cloButtonFront, Closure.cloFrontZip
                                Call AppendBulletItemArrow("blue", "Skirt Front - Cut 2", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Skirt Side Front - Cut 2", sBodyText)
                        Select Case udtStyle.UClosure
                            Case Closure.cloZipper_4, Closure.cloZipperFly
                                Call AppendBulletItemArrow("blue", "Skirt Back - Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Skirt Back - Cut 1 on fold", sBodyText)
                        End Select
                        Call AppendBulletItemArrow("blue", "Skirt Side Back - Cut 2", sBodyText)
                    ' Yoked skirts pair each skirt piece with a yoke piece cut the same way, so
                    ' front and yoke front change together with the closure.
                    Case "Yoked"
                        Select Case udtStyle.UClosure
                            Case Closure.cloNone
                                Call AppendBulletItemArrow("blue", "Skirt Front - Cut 1 on fold", sBodyText)
                                Call AppendBulletItemArrow("blue", "Skirt Yoke Front - Cut 1 on fold", sBodyText)
                            Case Closure.cloButtonFront, Closure.cloFrontZip
                                Call AppendBulletItemArrow("blue", "Skirt Front - Cut 2", sBodyText)
                                Call AppendBulletItemArrow("blue", "Skirt Yoke Front - Cut 2", sBodyText)
                        End Select
                        Select Case udtStyle.UClosure
                            Case Closure.cloZipper_4, Closure.cloZipperFly
                                Call AppendBulletItemArrow("blue", "Skirt Back - Cut 2", sBodyText)
                                Call AppendBulletItemArrow("blue", "Skirt Yoke Back - Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Skirt Back - Cut 1 on fold", sBodyText)
                                Call AppendBulletItemArrow("blue", "Skirt Yoke Back - Cut 1 on fold", sBodyText)
                        End Select
                    Case "Flounced"
                        ' Flounced toddler skirts have fixed pieces with no closure checks.
                        Call AppendBulletItemArrow("blue", "Skirt Front - Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Skirt Back - Cut 1 on fold", sBodyText)
                        Call AppendBulletItemArrow("blue", "Skirt Flounce - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case Closure.cloNone
                                Call AppendBulletItemArrow("blue", "Skirt Front - Cut 1 on fold", sBodyText)
                            Case Closure.cloButtonFront, Closure.cloFrontZip
                                Call AppendBulletItemArrow("blue", "Skirt Front - Cut 2", sBodyText)
                        End Select
                        Select Case udtStyle.UClosure
                            Case Closure.cloZipper_4, Closure.cloZipperFly
                                Call AppendBulletItemArrow("blue", "Skirt Back - Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemArrow("blue", "Skirt Back - Cut 1 on fold", sBodyText)
                        End Select
                End Select
            Case "Sundress", "Playsuit", "Overalls"
                Call AppendBulletItemArrow("blue", "Straps: Cut 2", sBodyText)
        End Select
        ' Dress Shirt, Sweatshirt and Princess add pieces after the skirt pass whatever their body
        ' pieces were.
        Select Case udtStyleText.UStyle
            Case "Dress Shirt"
                Call AppendBulletItemArrow("blue", "Back Yoke: Cut 1 on fold", sBodyText)
            Case "Sweatshirt"
                Call AppendBulletItemArrow("blue", "Ribbing: Cut 2", sBodyText)
            Case "Princess"
                Call AppendBulletItemArrow("blue", "Side Front - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Back - Cut 2", sBodyText)
        End Select
        ' Bolero gets sleeves only; Vest, Cape and Capelet get collars only; the listed lower-body
        ' and strap styles get neither; every other style gets both.
        Select Case udtStyleText.UStyle
            Case "Skirt", "Classic Pants", "Bloomers", "Panel Pants", "Shrug", "Playsuit", "Overalls", "Tie Top", "Jeans", "Briefs", "Tights", "Culottes", "Sweat Pants", "Skort"
            Case "Bolero"
                Call GetSleevesNumToCut(sBodyText)
            Case "Vest", "Cape", "Capelet"
                Call GetCollarsNumToCut(sBodyText)
            Case Else
                Call GetSleevesNumToCut(sBodyText)
                Call GetCollarsNumToCut(sBodyText)
        End Select
        Call CreateBulletList(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

#End Region

#Region "Patternmaking Accessories"
    ''' <summary>
    ''' Lists fixed pieces, and for some items notions such as snaps, zippers, tape or elastic, for
    ''' each named accessory; an accessory name without a Case gives an empty list. No shared
    ''' sleeve, collar, pocket or hemline routines follow, and GetPMCNotions, called next by
    ''' GetPMCNumToCut, adds no Notions section for accessories because it has no accessory branch.
    ''' </summary>
    Friend Sub GetPMCAccessoriesNumToCut(ByRef sBodyText As String)
        Call SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Thumbed Mitts"
                Call AppendBulletItemArrow("blue", "Mitt: Cut 4", sBodyText)
            Case "Sun Hat"
                Call AppendBulletItemArrow("blue", "Crown - Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Brim - Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Band - Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"
                Call AppendBulletItemArrow("blue", "Hood: Cut 1 in fashion fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                Call AppendBulletItemArrow("blue", "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
            Case "Bonnet"
                Call AppendBulletItemArrow("blue", "Bonnet Back: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Bonnet: Cut 2", sBodyText)
                ' The ribbon length is fixed text given in both inches and centimetres, not
                ' computed from any measurement.
                Call AppendBulletItemArrow("blue", "Ribbon Ties: Cut 2 12in (30cm)", sBodyText)
            Case "Booties"
                Call AppendBulletItemArrow("blue", "Booties Bottom - Cut 2 in Polar Fleece type fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Booties Top - Cut 2 on CF Fold in Polar Fleece type fabric", sBodyText)
                ' Booties list their elastic among the cut pieces as a fixed half yard, since the
                ' Notions section adds nothing for accessories.
                Call AppendBulletItemArrow("blue", "Elastic - 1/2 yd", sBodyText)
            Case "Scalloped Clutch", "Scalloped Purse"
                Call AppendBulletItemArrow("blue", "Back and Flap: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Front: Cut 1 on fold in fashion fabric; cut 2 on fold in lining; cut 2 on fold in interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Flap Facing: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Base: Cut 1 on fold in fashion fabric; cut 1 in interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Tab: Cut 2 in fashion fabric; cut 1 in interfacing", sBodyText)
            Case "Bow Top Bag"
                Call AppendBulletItemArrow("blue", "Bag Body: Cut 2 in fashion fabric; cut 2 in lining fabric; cut 2 in interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Handle: Cut 2 in fashion fabric; cut 2 in interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Knot: Cut 2 in fashion fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Bow: Cut 2 in fashion fabric", sBodyText)
            Case "Hand Warmer"
                Call AppendBulletItemArrow("blue", "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                Call AppendBulletItemArrow("blue", "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Muff Flap: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            Case "Bottle Carrier"
                Call AppendBulletItemArrow("blue", "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Neck Tie"
                Call AppendBulletItemArrow("blue", "Wide End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Narrow End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Neck Tie Facings: Cut 1 each of fashion fabric", sBodyText)
            Case "Bow Tie"
                Call AppendBulletItemArrow("blue", "Bow Tie: Cut 4 in fashion fabric, 2 interfacing", sBodyText)
            Case "Tied Bow Tie"
                Call AppendBulletItemArrow("blue", "Tied Bow Tie: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Tied Bow Tie Knot: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Tied Bow Tie Neck Bank: Cut 2 of fashion fabric", sBodyText)
                ' The snap count is fixed text, listed with the pieces.
                Call AppendBulletItemArrow("blue", "5 small snaps", sBodyText)
            Case "Cummerbund"
                Call AppendBulletItemArrow("blue", "Pleated Section: Cut 1 in fashion fabric, 1 interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Side Panels: Cut 2 in fashion fabric, 2 interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Tab, Belt, and Facing: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
            Case "Locker Caddy"
                Call AppendBulletItemArrow("blue", "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Ribbon for hangers", sBodyText)
            Case "Chair Caddy"
                Call AppendBulletItemArrow("blue", "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            Case "Laptop Case"
                Call AppendBulletItemArrow("blue", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                Call AppendBulletItemArrow("blue", "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                Call AppendBulletItemArrow("blue", "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            Case "Laptop Sleeve"
                Call AppendBulletItemArrow("blue", "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Hook and Loop tape", sBodyText)
            Case "Gadget Case"
                Call AppendBulletItemArrow("blue", "Case Body: Cut 2 of fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Strap: Cut 2 of fabric, 2 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Small piece of Hook and Loop tape", sBodyText)
            Case "Phone/MP3 Case"
                Call AppendBulletItemArrow("blue", "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            Case "Armband Case"
                Call AppendBulletItemArrow("blue", "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                Call AppendBulletItemArrow("blue", "Armband: Cut 1 on fold", sBodyText)
            Case "Laundry Bag"
                Call AppendBulletItemArrow("blue", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                Call AppendBulletItemArrow("blue", "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            Case "Yoga Mat Bag"
                Call AppendBulletItemArrow("blue", "Yoga Mat Bag - Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Bottom - Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Straps - Cut 1 in Fashion Fabric", sBodyText)
            Case "Ruffle Tie"
                Call AppendBulletItemArrow("blue", "Ruffle: Cut 1 on fold in fashion fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Neck Tie: Cut 1 on fold in fashion fabric", sBodyText)
            Case "Bib"
                Call AppendBulletItemArrow("blue", "Bib - Cut 1 fashion Fabric and 1 in backing fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Velcro - one piece for neckline and two pieces for pocket", sBodyText)
            Case "Diaper/Diaper Cover"
                Call AppendBulletItemArrow("blue", "Diaper - Cut 2 in Fashion Fabric", sBodyText)
                Call AppendBulletItemArrow("blue", "Soaker Pad - as many layers as desired", sBodyText)
                ' Hook tape sizes are fixed text in both units; only the loop piece depends on the
                ' diaper front, and that is left for the reader to measure.
                Call AppendBulletItemArrow("blue", "Velcro - Cut 1 piece of velcro loop the width of the diaper front; Cut 2 pieces of velcro hook 1 in (2.5 cm) long and 2 pieces of velcro hook 2 in (5 cm) long each.", sBodyText)
            Case "Diaper Bag"
                Call AppendBulletItemArrow("blue", "Bag Front/Back: Cut 4", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Side: Cut 4", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Bottom: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Bag Side Pockets - Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Strap - Cut 1 On Fold", sBodyText)
            Case "Diaper Stacker"
                Call AppendBulletItemArrow("blue", "Stacker Base - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Stacker Body - Cut 1 on Fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Stacker Top - Cut 2", sBodyText)
            Case "Disposal Cover"
                Call AppendBulletItemArrow("blue", "Disposal Cover - Cut 1", sBodyText)
                Call AppendBulletItemArrow("blue", "Ruffle - Cut 4", sBodyText)
            Case "Changing Pad"
                Call AppendBulletItemArrow("blue", "Changing Pad: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Changing Pad Pocket: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Handle: Cut 2", sBodyText)
            Case "Portable High Chair"
                Call AppendBulletItemArrow("blue", "Chair Top: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Chair Bottom: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Waist Tie: Cut 2 On Fold", sBodyText)
                Call AppendBulletItemArrow("blue", "Adjustable Strap: Cut 2", sBodyText)
            Case "Car Seat Cover"
                Call AppendBulletItemArrow("blue", "Car Seat Cover: Cut 2", sBodyText)
                Call AppendBulletItemArrow("blue", "Face Cover: Cut 2", sBodyText)
        End Select

        Call CreateBulletList(sBodyText)
    End Sub


#End Region

End Module
