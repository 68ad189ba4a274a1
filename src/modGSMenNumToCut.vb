' Builds the "Patterns to Cut" and "Notions" parts of a guide sheet by adding bullet lists to one
' body-text string. The choice of pieces comes from the garment type in giGarmentType and from the
' style, setting and measurement records. GetPMTNumToCut is the entry point: it writes a divider
' and a heading, hands control to one per-type routine, then runs GetPMTNotions and, for most
' garments, CutRightLeftPatterns. Each per-type routine opens a list with SetBulletListCounter,
' adds items with AppendBulletItemArrow and closes it with CreateBulletList before calling the
' shared sleeve, collar, pocket and hemline routines, so their output follows the list.
' FillGSPMTArrays is a separate entry that pairs a step-array fill with its step writer, and the
' body text is passed ByRef through every call so all routines build on the same string.
Option Explicit On

Imports eLibrary.ContentList

Module modGSMenNumToCut
    ''' <summary>
    ''' Column span passed to every SetBulletListCounter call in this module, so all lists here
    ''' share one value and changing it changes every one of them.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region "Using CM Application and/or XLT Templates - Pattern To Cut Instructions"
    ''' <summary>
    ''' Picks which guide-sheet steps to write from giGarmentType. In each branch that fills an
    ''' array, the Fill call comes before the matching GuideSheetSteps writer, and new branches
    ''' should keep that order. Fitting garments go straight to PMTFitGarmentGuide with no fill
    ''' call. A type with no Case here, such as Accessories or MultiPiece, adds nothing to the text.
    ''' </summary>
    Friend Sub FillGSPMTArrays(ByRef sBodyText As String)
        Select Case giGarmentType
            Case ContentCollection.ContentTypes.FittingGarments
                PMTFitGarmentGuide(sBodyText)
            ' Tops, dresses and jumpsuits share one branch: only a style text of exactly "Leotard"
            ' takes the leotard steps, and every other style text takes the top and sheath steps.
            Case ContentCollection.ContentTypes.Tops, ContentCollection.ContentTypes.Dresses, ContentCollection.ContentTypes.Jumpsuits
                If udtStyleText.UStyle = "Leotard" Then
                    FillLeotardStepsArray()
                    LeotardGuideSheetSteps(sBodyText)
                Else
                    FillTopStepsArray()
                    SheathGuideSheetSteps(sBodyText)
                End If
            Case ContentCollection.ContentTypes.Bottoms
                FillPantsStepsArray()
                PantGuideSheetSteps(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the whole cutting section: divider, heading, one per-type piece list, then notions.
    ''' Exactly one per-type routine runs, chosen by giGarmentType, and a type with no Case gets the
    ''' heading with no piece list under it.
    ''' </summary>
    Friend Sub GetPMTNumToCut(ByRef sBodyText As String)
        InsertImageDivider()
        InsertGSHeading("Patterns to Cut", sBodyText)

        Select Case giGarmentType
            Case ContentCollection.ContentTypes.FittingGarments
                GetPMTSlopersNumToCut(sBodyText)
            ' Tops are routed to the shirts routine and Dresses to GetPMTJacketsNumToCut, so the
            ' routine names do not follow the type names.
            Case ContentCollection.ContentTypes.Tops
                GetPMTShirtsNumToCut(sBodyText)
            ' MultiPiece has an empty branch, and GetPMTNotions has no case for it either, so for
            ' this type the heading can be followed only by what CutRightLeftPatterns writes.
            Case ContentCollection.ContentTypes.MultiPiece

            Case ContentCollection.ContentTypes.Dresses
                GetPMTJacketsNumToCut(sBodyText)
            Case ContentCollection.ContentTypes.Jumpsuits
                GetPMTJumpsuitsNumToCut(sBodyText)
            Case ContentCollection.ContentTypes.Bottoms
                GetPMTPantsNumToCut(sBodyText)
            Case ContentCollection.ContentTypes.Accessories
                GetPMTAccessoriesNumToCut(sBodyText)
        End Select

        ' Notions are written for every garment type, after the piece list and the sleeve, collar,
        ' pocket and hemline sections that the per-type routine has already added.
        GetPMTNotions(sBodyText)

        ' CutRightLeftPatterns runs last, and only when BodyType is not 100 and the type is not
        ' Accessories; if either test fails it is skipped.
        If Not udtGlobal.BodyType = 100 AndAlso Not giGarmentType = ContentCollection.ContentTypes.Accessories Then
            CutRightLeftPatterns(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Works out which kind of notion list to show (iNotionType) and whether an elastic line is
    ''' needed. A Notions section is written only when one of those applies. Leotard and panty
    ''' elastic sections are then added on their own tests. A value of 1 gives the zipper lines and
    ''' 2 gives the button lines. Later Select blocks can overwrite earlier ones, so the order of
    ''' the tests decides the result.
    ''' </summary>
    Friend Sub GetPMTNotions(ByRef sBodyText As String)
        ' These lengths start at 0 and stay 0 unless a branch below sets them, and the zipper list
        ' later leaves out any that are still 0.
        Dim iNotionType, iLength, iFrontLength, iBackLength As Integer
        Dim bIncludeElasticWaist As Boolean = False
        Dim dElasticNeeded As Double

        Select Case giGarmentType
            Case ContentCollection.ContentTypes.FittingGarments
                Select Case udtStyleText.UStyle
                    Case "Fitting Shirt"
                        ' Fitting shirt back zipper is (Cb + HipDepth) times dUnits, stored in an
                        ' Integer and therefore rounded to a whole number; for example Cb 16 and
                        ' HipDepth 8 with dUnits 1 give 24.
                        iBackLength = (udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits
                    Case "Fitting Pants"
                        ' Fitting pants use HipDepth minus CbDrop, for example 8 - 1 = 7 before
                        ' scaling by dUnits and rounding into the Integer.
                        iLength = (udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits
                End Select

                ' This is set after the style test, so every fitting garment gets the zipper list,
                ' including styles that set no length. In that case the list shows only the LStyle
                ' lines unless ZipperType is 3.
                iNotionType = 1
            Case ContentCollection.ContentTypes.Tops, ContentCollection.ContentTypes.Dresses, ContentCollection.ContentTypes.Jumpsuits
                ' The front closure is tested first. UClosure 3 computes a front length from Cf
                ' less FNeckDepth plus HipDepth (Cf 14, FNeckDepth 3, HipDepth 8 gives 19 before
                ' scaling). Values 1, 2, 7 and 8 pick the button list, and any other value resets
                ' iNotionType to 0.
                Select Case udtStyle.UClosure
                    Case 3
                        iFrontLength = ((udtMeas.Cf) - udtSetting.FNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits
                        iNotionType = 1
                    Case 1, 2, 7, 8
                        iNotionType = 2
                    Case Else
                        iNotionType = 0
                End Select
                ' The back closure is tested second and overwrites iNotionType when BClosure is 1
                ' or 3, so the back decides. With UClosure 3 and BClosure 3, the front length is
                ' still computed but the button list is shown instead of the zipper list. Other
                ' BClosure values leave the front result in place.
                Select Case udtStyle.BClosure
                    Case 1
                        ' Cb - BNeckDepth is rounded with CInt before HipDepth is added, unlike
                        ' the front length. For example, Cb 16.6, BNeckDepth 1 and HipDepth 8 give
                        ' CInt(15.6) = 16, then 24, then that is multiplied by dUnits.
                        iBackLength = (CInt(udtMeas.Cb - udtSetting.BNeckDepth) + udtSetting.HipDepth) * udtGlobal.dUnits
                        iNotionType = 1
                    Case 3
                        iNotionType = 2
                End Select
            Case ContentCollection.ContentTypes.Bottoms
                ' For bottoms, the zipper length subtracts a different drop from HipDepth
                ' depending on the closure: LClosure 3 or 9 uses CfDrop, 5 uses SsDrop and 4 uses
                ' CbDrop.
                Select Case udtStyle.LClosure
                    Case 3, 9
                        iLength = (udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                        iNotionType = 1
                    Case 5
                        iLength = (udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits
                        iNotionType = 1
                    Case 4
                        iLength = (udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits
                        iNotionType = 1
                    Case Else
                        ' Without one of those zipper closures, the Sailor style still gets the
                        ' button list and every other lower style gets no closure notions.
                        If udtStyleText.LStyle = "Sailor" Then
                            iNotionType = 2
                        Else
                            'Full Length or No Closure
                            iNotionType = 0
                        End If
                End Select
                ' LWaist 3, 4 and 7 call for the elastic line; every other value clears the flag.
                Select Case udtStyle.LWaist
                    Case 3, 4, 7
                        bIncludeElasticWaist = True
                    Case Else
                        bIncludeElasticWaist = False
                End Select
        End Select
        ' When iNotionType is 0 and no elastic waist is set, the heading, the list and the elastic
        ' line are all skipped together. The leotard and panty elastic below are added regardless.
        If iNotionType > 0 OrElse bIncludeElasticWaist Then
            ' The divider, heading and list opening are written together, and CreateBulletList
            ' below closes the list whichever notion case runs.
            InsertImageDivider()
            InsertGSHeading("Notions", sBodyText)
            SetBulletListCounter(sColSpan, sBodyText)
            Select Case iNotionType
                Case 1
                    ' ZipperType 3 replaces every computed length with a general instruction to
                    ' measure the seam. The second instruction is left out for Bottoms and for
                    ' giGarmentType 8.
                    If udtSetting.ZipperType = 3 Then

                        AppendBulletItemArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        If giGarmentType <> ContentCollection.ContentTypes.Bottoms AndAlso giGarmentType <> 8 Then
                            AppendBulletItemArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
                        End If

                    Else
                        ' Nothing converts to 0 for an Integer, so each test means "not zero": a
                        ' length no branch set is left out, and so is one that rounded to 0. Each
                        ' length printed is followed by the lower-cased sUnits text.
                        If iLength <> Nothing Then
                            AppendBulletItemArrow("gold", "Zipper Length:  " & iLength & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                        End If
                        If iFrontLength <> Nothing Then
                            AppendBulletItemArrow("gold", "Front Zipper Length:  " & iFrontLength & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                        End If
                        If iBackLength <> Nothing Then
                            AppendBulletItemArrow("gold", "Back Zipper Length:  " & iBackLength & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                        End If
                    End If
                    ' The lower style is checked inside the zipper case for any garment type.
                    ' Convertible reuses iLength for the separating zippers, after the plain
                    ' zipper length has already been printed; for example, hemlines of 10 and 10
                    ' with dUnits 1 give 20.
                    Select Case udtStyleText.LStyle
                        Case "Convertible"
                            iLength = (gdFHemline + gdBHemline) * udtGlobal.dUnits
                            AppendBulletItemArrow("green", "Two Separating Zippers - Length:  " & iLength & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                        Case "Sailor"
                            AppendBulletItemArrow("green", "Buttons or snaps, as desired", sBodyText)
                    End Select
                ' Overalls get buttons, a button size and strap fasteners, while other styles get
                ' either the Sailor text or a button size. Button size is ButtonWidth times dUnits
                ' rounded to RoundUnits places; for example, 0.625 at 2 places gives 0.62 under
                ' the default to-even rounding of Math.Round.
                Case 2
                    Select Case udtStyleText.UStyle
                        Case "Overalls"
                            AppendBulletItemArrow("green", "Buttons or snaps, as desired", sBodyText)
                            AppendBulletItemArrow("green", "Button Size:  " & Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                            AppendBulletItemArrow("green", "2 Bar fasteners or hook and loop tape for straps", sBodyText)
                        Case Else 'Opening or Neck Tie
                            If udtStyleText.LStyle = "Sailor" Then
                                AppendBulletItemArrow("green", "Buttons or snaps, as desired", sBodyText)
                            Else
                                AppendBulletItemArrow("green", "Button Size:  " & Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                            End If
                    End Select
                Case 3
                    AppendBulletItemArrow("green", "Separating zipper or hook and eye tape or grommets and cording for lacing", sBodyText)
                Case 4
                    AppendBulletItemArrow("green", "Single fold bias tape (purchased or cut from fashion fabric) or grosgrain ribbon for elastic casing", sBodyText)
                    AppendBulletItemArrow("green", "Elastic for peasant neckline", sBodyText)
            End Select
            ' The elastic line is listed for an elastic waist whether or not a closure has raised
            ' iNotionType above 0. bIncludeElasticWaist is set only for bottoms.
            If bIncludeElasticWaist Then
                ' Only iUnits 0 and 1 produce an elastic line; any other value leaves the flag set
                ' but lists nothing. Case 0 turns WaistCir into yards by dividing by 12 and then
                ' by 3, so 36 gives 1 yd. Case 1 scales WaistCir by dUnits and reports it in cms.
                Select Case udtGlobal.iUnits
                    Case 0
                        dElasticNeeded = Math.Round(udtMeas.WaistCir / 12 / 3, udtGlobal.RoundUnits)
                        AppendBulletItemArrow("green", "Elastic:  " & dElasticNeeded & " yds" & " of " & udtSetting.WaistbandWidth & " ins wide elastic ", sBodyText)
                    Case 1
                        dElasticNeeded = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits)
                        ' In the cms line the elastic width is also scaled and rounded, while the
                        ' yards line prints WaistbandWidth as it is.
                        AppendBulletItemArrow("green", "Elastic:  " & dElasticNeeded & " cms of " & Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " cms wide elastic ", sBodyText)
                End Select
            End If
            ' Closes the Notions list even when the only item in it is the elastic line.
            CreateBulletList(sBodyText)
        End If

        ' These elastic sections are tested after and apart from the Notions block, so they can
        ' appear even when no Notions heading was written.
        Select Case giGarmentType
            Case ContentCollection.ContentTypes.FittingGarments
                If udtStyleText.UStyle = "Fitting Leotard" Then
                    CutLeotardElastic(sBodyText)
                End If
            Case ContentCollection.ContentTypes.Jumpsuits
                ' Leotard elastic is added for the Leotard style unless LeotardLegStyle is 5.
                If udtStyleText.UStyle = "Leotard" And Not udtStyle.LeotardLegStyle = 5 Then
                    CutLeotardElastic(sBodyText)
                End If
            Case ContentCollection.ContentTypes.Bottoms
                Select Case udtStyleText.LStyle
                    Case "Bikini Briefs"
                        CutPantyElastic(sBodyText)

                End Select
        End Select
    End Sub
#End Region

#Region "Using CM Application and/or XLT Templates - Pattern to Cut - Slopers"
    ''' <summary>
    ''' Lists the pieces for the three fitting styles; any other style text produces a list with no
    ''' items. Unlike the other per-type routines, this one calls no sleeve, collar, pocket or
    ''' hemline routine, even though two of these styles list sleeves here.
    ''' </summary>
    Friend Sub GetPMTSlopersNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Fitting Shirt"
                AppendBulletItemArrow("green", "Shirt Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Shirt Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Shirt Sleeve: Cut 2", sBodyText)
            Case "Fitting Pants"
                AppendBulletItemArrow("green", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Waistband: Cut 1", sBodyText)
            Case "Fitting Leotard"
                AppendBulletItemArrow("green", "Leotard Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Leotard Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Leotard Sleeve: Cut 2", sBodyText)

        End Select
        CreateBulletList(sBodyText)
    End Sub
#End Region

#Region "Using CM Application and/or XLT Templates - Pattern to Cut - Women's Shirts"
    ''' <summary>
    ''' Builds the main piece list for tops. Named styles get fixed lists, and every other style is
    ''' assembled in Case Else from the closure, dart and yoke settings. A peplum block then adds
    ''' extra pieces, the list is closed, and the sleeve, collar, pocket and hemline routines add
    ''' their output in that order.
    ''' </summary>
    Friend Sub GetPMTShirtsNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Formal Vest"
                AppendBulletItemArrow("green", "Front: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 4", sBodyText)
                AppendBulletItemArrow("green", "Belt: Cut 2; Cut 2 interfacing", sBodyText)
            Case "Dress Shirt"
                ' UClosure 0 means one front cut on the fold, and any other value means two
                ' fronts; many pieces below follow the same rule, with backs keyed on BClosure.
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                End Select
                ' The dress shirt back and back yoke follow BClosure together, so both are either
                ' on the fold or cut twice.
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("green", "Back Yoke: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Back Yoke: Cut 2", sBodyText)
                End Select
            Case "Banded Tank"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Front Armband: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back Armband: Cut 2", sBodyText)
            Case "Sweatshirt"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Ribbing: Cut 2", sBodyText)
            Case "Bolero Vest"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lining Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Lining Back: Cut 1 on fold", sBodyText)
            Case "Classic Vest"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lining Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Lining Back: Cut 1 on fold", sBodyText)
            Case "Hoodie"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Hood: Cut 2", sBodyText)
            Case "Wrap Shirt"
                AppendBulletItemArrow("green", "Front: Cut 1", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
            Case "Panel Shirt"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Panel: Cut 2", sBodyText)
            ' Any top style not named above, Peplum included, takes its body pieces from this
            ' branch.
            Case Else

                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                End Select

                ' FDarts 1 to 4 add side front pieces; any other value adds none.
                Select Case udtStyle.FDarts
                    Case 1, 2, 3, 4
                        AppendBulletItemArrow("green", "Side Front: Cut 2", sBodyText)
                End Select

                If udtStyle.FYoke Then
                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemArrow("green", "Yoke Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("green", "Yoke Front: Cut 2", sBodyText)
                    End Select
                End If

                ' The back yoke count is double the back (2 on the fold, or 4). The Back line is
                ' written here as well, which is why the next block skips the back when a back
                ' yoke exists.
                If udtStyle.BYoke Then
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                            AppendBulletItemArrow("green", "Yoke Back: Cut 2 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                            AppendBulletItemArrow("green", "Yoke Back: Cut 4", sBodyText)
                    End Select
                End If

                ' The plain back is added only when there is no back yoke and BDarts is not 100.
                ' These two blocks therefore give exactly one Back line, except when BDarts is 100
                ' without a yoke; in that case the vent pieces below take its place.
                If udtStyle.BDarts <> 100 AndAlso Not CBool(udtStyle.BYoke) Then
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                    End Select
                End If

                ' BDarts picks extra back panels: 100 gives the vent back set, the value held in
                ' BActionPleat gives the pleat pieces, and 5 or 6 give a side back.
                Select Case udtStyle.BDarts
                    Case 100
                        AppendBulletItemArrow("green", "Vent Back Overlay - Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("green", "Upper Center Back - Cut 1 on fold in mesh", sBodyText)
                        AppendBulletItemArrow("green", "Lower Center Back - Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                    Case BActionPleat
                        AppendBulletItemArrow("green", "Pleat Facing - Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Upper Side - Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Lower Side - Cut 2", sBodyText)
                    Case 5, 6
                        AppendBulletItemArrow("green", "Side Back - Cut 2", sBodyText)
                End Select
        End Select

        'Add Optional Peplum Pieces
        Select Case udtStyleText.UStyle
            ' A "Waistband" peplum style adds only the waistband. Otherwise, front pieces follow
            ' UClosure (0 or 5 on the fold) and back pieces follow BClosure (0 on the fold), each
            ' with a belt piece when BeltedFront or BeltedBack is set.
            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Waistband"
                        AppendBulletItemArrow("green", "Waistband: Cut 1 on fold", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 5
                                AppendBulletItemArrow("green", "Peplum Front: Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedFront Then
                                    AppendBulletItemArrow("green", "Belt Front: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                AppendBulletItemArrow("green", "Peplum Front: Cut 2", sBodyText)
                                If udtStyle.BeltedFront Then
                                    AppendBulletItemArrow("green", "Belt Front: Cut 2", sBodyText)
                                End If
                        End Select
                        Select Case udtStyle.BClosure
                            Case 0
                                AppendBulletItemArrow("green", "Peplum Back: Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedBack Then
                                    AppendBulletItemArrow("green", "Belt Back: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                AppendBulletItemArrow("green", "Peplum Back: Cut 2", sBodyText)
                                If udtStyle.BeltedBack Then
                                    AppendBulletItemArrow("green", "Belt Back: Cut 2", sBodyText)
                                End If

                        End Select
                End Select
        End Select

        ' The list is closed here, before the sleeve, collar, pocket and hemline routines run, so
        ' their output follows the finished piece list.
        CreateBulletList(sBodyText)

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)


    End Sub

#End Region

#Region "Using CM Application and/or XLT Templates - Pattern to Cut - Jackets and Dresses"
    ''' <summary>
    ''' Builds the piece list for the Dresses type. Lining = 2 adds matching lining pieces in
    ''' several branches. Peplum and Tail Coat share one branch that differs only in the tails or
    ''' peplum lines. Any style not named is built in Case Else from the closure, dart and yoke
    ''' settings, and then the shared sleeve, collar, pocket and hemline routines follow.
    ''' </summary>
    Friend Sub GetPMTJacketsNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Hooded Wrap"
                ' Hooded Wrap body pieces use the colour "blue", unlike every other item in this
                ' module; its hood is added in green after the Select.
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
            Case "Poncho"
                AppendBulletItemArrow("green", "Poncho: Cut 2 on fold", sBodyText)
            Case "Bolero"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lining Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Lining Back: Cut 1 on fold", sBodyText)
            Case "Panel"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                If udtStyle.Lining = 2 Then
                    AppendBulletItemArrow("green", "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Lining Side Panel: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Lining Back: Cut 1 on fold", sBodyText)
                End If
            Case "Jeans"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Center Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Front Yoke: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Side Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back Yoke: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Waistband: Cut 1", sBodyText)
            Case "Trench Coat"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                ' BKickPleat splits the back into two pieces instead of one on the fold.
                If udtStyle.BKickPleat Then
                    AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                Else
                    AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                End If
                AppendBulletItemArrow("green", "Epaulettes: Cut 4", sBodyText)
                AppendBulletItemArrow("green", "Belt: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Belt Loops: Cut 2", sBodyText)
                ' Sleeve straps are listed only when SleeveCuff is 0.
                If udtStyle.SleeveCuff = 0 Then
                    AppendBulletItemArrow("green", "Sleeve Straps: Cut 2", sBodyText)
                End If
                If udtStyle.Lining = 2 Then
                    AppendBulletItemArrow("green", "Lining Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Lining Side Panel: Cut 2", sBodyText)
                    AppendBulletItemArrow("green", "Lining Back: Cut 1 on fold", sBodyText)
                End If
            Case "Peplum", "Tail Coat"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                        If udtStyle.Lining = 2 Then
                            AppendBulletItemArrow("green", "Lining Front: Cut 2", sBodyText)
                        End If
                End Select

                Select Case udtStyle.FDarts
                    Case 1, 2, 3, 4
                        AppendBulletItemArrow("green", "Side Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                End Select
                ' In this branch the back lining is always Cut 2, whatever BClosure is, while the
                ' front lining is listed only when UClosure is not 0.
                If udtStyle.Lining = 2 Then
                    AppendBulletItemArrow("green", "Lining Back: Cut 2", sBodyText)
                End If

                Select Case udtStyle.BDarts
                    Case 5, 6
                        AppendBulletItemArrow("green", "Side Back: Cut 2", sBodyText)
                End Select

                Select Case udtStyleText.UStyle
                    Case "Tail Coat"
                        AppendBulletItemArrow("green", "Tails: Cut 2; Cut 2 lining- OPTIONAL", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Peplum Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("green", "Peplum Back: Cut 1 on fold", sBodyText)
                End Select
                If udtStyle.BeltedFront Then
                    AppendBulletItemArrow("green", "Belt Front: Cut 2", sBodyText)
                End If
                If udtStyle.BeltedBack Then
                    AppendBulletItemArrow("green", "Belt Back: Cut 1 on fold", sBodyText)
                End If
            Case Else

                ' Case Else pairs each shell front and back with its lining when Lining is 2, so
                ' each lining follows the same fold rule as its shell piece.
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                        If udtStyle.Lining = 2 Then
                            AppendBulletItemArrow("green", "Lining Front: Cut 1 on fold", sBodyText)
                        End If
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                        If udtStyle.Lining = 2 Then
                            AppendBulletItemArrow("green", "Lining Front: Cut 2", sBodyText)
                        End If
                End Select

                Select Case udtStyle.FDarts
                    Case 1, 2, 3, 4
                        AppendBulletItemArrow("green", "Side Front: Cut 2", sBodyText)
                End Select

                If udtStyle.FYoke Then
                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemArrow("green", "Yoke Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("green", "Yoke Front: Cut 2", sBodyText)
                    End Select
                End If

                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
                        If udtStyle.Lining = 2 Then
                            AppendBulletItemArrow("green", "Lining Back: Cut 1 on fold", sBodyText)
                        End If
                    Case Else
                        AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                        If udtStyle.Lining = 2 Then
                            AppendBulletItemArrow("green", "Lining Back: Cut 2", sBodyText)
                        End If
                End Select

                Select Case udtStyle.BDarts
                    Case 5, 6
                        AppendBulletItemArrow("green", "Side Back: Cut 2", sBodyText)
                End Select

                ' The back yoke here is added after the back and never replaces the back line,
                ' unlike the tops routine, where the back-yoke block writes the Back line itself.
                If udtStyle.BYoke Then
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("green", "Yoke Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("green", "Yoke Back: Cut 2", sBodyText)
                    End Select
                End If
        End Select

        'Measure Parts for Optional Structured Collars, Hoods, Cuffs, Epaulettes, Buttonholes can be done by requesting extra pieces
        Select Case udtStyleText.UStyle
            ' Cape has no case above, so it gets the Case Else body pieces plus a slit facing from
            ' this block.
            Case "Hooded Wrap"
                AppendBulletItemArrow("green", "Hood: Cut 2", sBodyText)
            Case "Cape"
                AppendBulletItemArrow("green", "Slit Facing: Cut 2", sBodyText)
        End Select

        CreateBulletList(sBodyText)
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub
#End Region

#Region "Using CM Application and/or XLT Templates - Pattern to Cut - Jumpsuits"

    ''' <summary>
    ''' Builds the bodice list for jumpsuits. When ULength is set, a second list of leg pieces from
    ''' GetPMTJumpsuitPantsNumToCut follows, and then the shared sleeve, collar, pocket and hemline
    ''' sections.
    ''' </summary>
    Friend Sub GetPMTJumpsuitsNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Leotard"
                ' A leotard front is cut in two only for UClosure 3 or 15, and any other value
                ' cuts it on the fold; the back is always one on the fold.
                Select Case udtStyle.UClosure
                    Case 3, 15
                        AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
            Case Else

                ' Other jumpsuits always cut two fronts and two backs whatever the closures are;
                ' only darts and yokes add pieces.
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)

                Select Case udtStyle.FDarts
                    Case 1, 2, 3, 4
                        AppendBulletItemArrow("green", "Side Front: Cut 2", sBodyText)
                End Select

                If udtStyle.FYoke Then
                    AppendBulletItemArrow("green", "Yoke Front: Cut 2", sBodyText)
                End If

                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)

                Select Case udtStyle.BDarts
                    Case 5, 6
                        AppendBulletItemArrow("green", "Side Back: Cut 2", sBodyText)
                End Select

                If udtStyle.BYoke Then
                    AppendBulletItemArrow("green", "Yoke Back: Cut 1 on fold", sBodyText)
                End If
        End Select

        Select Case udtStyleText.UStyle
            ' Overalls take their body pieces from Case Else above and add four straps here.
            Case "Overalls"
                AppendBulletItemArrow("green", "Straps: Cut 4", sBodyText)
        End Select

        ' The bodice list is closed before the leg list opens its own, so the two appear as
        ' separate lists.
        CreateBulletList(sBodyText)
        ' When ULength equals its type's default value, the leg list is left out.
        If udtStyle.ULength <> Nothing Then
            GetPMTJumpsuitPantsNumToCut(sBodyText)
        End If
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)

    End Sub
#End Region

#Region "Using CM Application and/or XLT Templates - Pattern to Cut - Jumpsuit Pants"

    ''' <summary>
    ''' Jumpsuit legs are chosen by LStyle: every style gets a front and a back, and Gored adds side
    ''' front and side back pieces.
    ''' </summary>
    Friend Sub GetPMTJumpsuitPantsNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            Case "Gored"
                AppendBulletItemArrow("green", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Back: Cut 2", sBodyText)
            Case Else
                AppendBulletItemArrow("green", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Pants Back: Cut 2", sBodyText)
        End Select
        CreateBulletList(sBodyText)

    End Sub
#End Region

#Region "Using CM Application and/or XLT Templates - Pattern to Cut - Men's Pants"
    ''' <summary>
    ''' Builds the list for bottoms in three steps on one open list: pieces by LStyle, a fly by the
    ''' closure text, then waistband or facing pieces by LWaist. After closing it, only the pocket
    ''' and hemline routines follow, not sleeves or collars.
    ''' </summary>
    Friend Sub GetPMTPantsNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Boxers"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Center Back: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
                AppendBulletItemArrow("green", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
            Case "Stretch Yoke"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Yoke: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
            Case "Sailor"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
            Case "No Sideseam", "Tights"
                AppendBulletItemArrow("green", "Front/Back: Cut 2", sBodyText)
            Case "Convertible", "Chevron"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lower Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Lower Back: Cut 2", sBodyText)
            Case "Panel"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
            Case "Classic Jeans"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back Yoke: Cut 2", sBodyText)
            Case "String Bikini"
                AppendBulletItemArrow("green", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 1 on fold", sBodyText)
            Case "Running Shorts"
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Waistband: Cut 1", sBodyText)
            Case Else
                AppendBulletItemArrow("green", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back: Cut 2", sBodyText)
        End Select

        ' The fly is keyed on the LClosure text, not on the numeric LClosure that GetPMTNotions
        ' tests.
        Select Case udtStyleText.LClosure
            Case "Button Fly"
                AppendBulletItemArrow("green", "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
        End Select

        ' LWaist 1 and 6 give a waistband, 2 gives facings, 4 and 7 split the band into front and
        ' back, and 13 gives ribbing. Values 3 and 5 add no pieces here, although 3, 4 and 7 make
        ' GetPMTNotions list elastic.
        Select Case udtStyle.LWaist
            Case 1, 6
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        AppendBulletItemArrow("green", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        ' Belt loops are offered only with the plain waistband, not with the
                        ' Sailor variant.
                        If udtStyle.BeltLoops Then
                            AppendBulletItemArrow("green", "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                        End If
                End Select
            Case 2
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        AppendBulletItemArrow("green", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

            Case 7
                AppendBulletItemArrow("green", "Front Waistband: Cut 2", sBodyText)
                AppendBulletItemArrow("green", "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)

            Case 4
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        AppendBulletItemArrow("green", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("green", "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("green", "Back Waistband: Cut 2", sBodyText)
                End Select
            Case 13
                AppendBulletItemArrow("green", "Ribbing: Cut 1", sBodyText)
            Case 3

            Case 5

        End Select

        CreateBulletList(sBodyText)

        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub
#End Region

#Region "Using CM Application and/or XLT Templates - Pattern to Cut - Accessories"
    ''' <summary>
    ''' Lists the cutting pieces for accessories, with items such as zippers, snaps, ribbon or hook
    ''' and loop tape written into the same list. GetPMTNotions has no Accessories case, so for
    ''' these items this list is the only place such hardware appears. A style text not named here
    ''' gives an empty list, and no sleeve, collar, pocket or hemline routine follows.
    ''' </summary>
    Friend Sub GetPMTAccessoriesNumToCut(ByRef sBodyText As String)
        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Sun Hat"
                AppendBulletItemArrow("green", "Crown: Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                AppendBulletItemArrow("green", "Brim: Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                AppendBulletItemArrow("green", "Band: Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"
                AppendBulletItemArrow("green", "Hood: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                AppendBulletItemArrow("green", "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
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
            Case "Neck Tie"
                AppendBulletItemArrow("green", "Wide End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Narrow End: Cut 1 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Neck Tie Facings: Cut 1 each of fashion fabric", sBodyText)
            Case "Bow Tie"
                AppendBulletItemArrow("green", "Bow Tie: Cut 4 in fashion fabric, 2 interfacing", sBodyText)
            Case "Tied Bow Tie"
                AppendBulletItemArrow("green", "Tied Bow Tie: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Tied Bow Tie Knot: Cut 2 of fashion fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("green", "Tied Bow Tie Neck Bank: Cut 2 of fashion fabric", sBodyText)
                AppendBulletItemArrow("green", "5 small snaps", sBodyText)
            Case "Cummerbund"
                AppendBulletItemArrow("green", "Pleated Section: Cut 1 in fashion fabric, 1 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Side Panels: Cut 2 in fashion fabric, 2 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Tab, Belt, and Facing: Cut 1 each in fashion fabric, 1 each interfacing", sBodyText)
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
            Case "Armband Case"
                AppendBulletItemArrow("green", "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("green", "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemArrow("green", "Armband: Cut 2 on fold", sBodyText)
            Case "Laundry Bag"
                AppendBulletItemArrow("green", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                AppendBulletItemArrow("green", "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
        End Select

        CreateBulletList(sBodyText)

    End Sub
#End Region

End Module
