''' <summary>
''' Writes the cutting section of a pattern guide sheet into the caller's sBodyText string. It lists
''' every pattern piece with its cut count, then the zipper, button and elastic notions the chosen
''' style needs, then hands off to CutRightLeftPatterns. GetPMKNumToCut fixes that order and, by
''' giGarmentType, calls one garment builder. Each builder reads the shared style records (udtStyle
''' for numeric choices, udtStyleText for names) plus measurements and settings, and appends lines
''' through AppendBulletItemArrow. Each builder brackets its own list with SetBulletListCounter and
''' CreateBulletList, then calls the shared sleeve, collar, pocket and hem builders where that
''' garment has them. FillGSPMKArrays is a separate entry that picks the construction-step text for
''' the same garment type.
''' </summary>
Module modGSPMKNumToCut
    ''' <summary>
    ''' Column span passed to every bullet list this module opens.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Picks the construction-step builder for the garment type. Types 2, 3, 4, 5 and 7 share the
    ''' sheath steps. Any type not listed here, such as accessories (12), adds nothing to sBodyText.
    ''' </summary>
    Friend Sub FillGSPMKArrays(ByRef sBodyText As String)
        ' The choice reads the global giGarmentType and nothing else, so that value must already
        ' be set for the current garment before this runs.
        Select Case giGarmentType
            Case 1 'Slopers
                ' Slopers get a fitting guide instead of a step list.
                PMKFitGarmentGuide(sBodyText)
            ' The step array is filled first and the sheet writer runs second. FillTopStepsArray
            ' takes no sBodyText argument, so anything it prepares can reach SheathGuideSheetSteps
            ' only through state the two share.
            Case 2, 3, 4, 5, 7
                FillTopStepsArray()
                ' Blouses, dresses and jumpsuits, along with types 4 and 7, share one step layout.
                SheathGuideSheetSteps(sBodyText)
            ' Pants pair their own array filler with their own sheet writer, in the same
            ' fill-then-write order as the top types.
            Case 6
                FillPantsStepsArray()
                PantGuideSheetSteps(sBodyText)
            ' Skirts follow the same fill-then-write pairing with their own skirt routines. Type 8
            ' does not share the sheath layout even though skirts and dresses have similar pieces.
            Case 8
                FillSkirtsStepsArray()
                SkirtGuideSheetSteps(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the whole "Patterns to Cut" section in a fixed order: divider, heading, the garment's
    ''' piece lists, Notions, then right/left patterns. Garment types with no case here (such as 4
    ''' and 7) still get the heading, followed directly by Notions.
    ''' </summary>
    Friend Sub GetPMKNumToCut(ByRef sBodyText As String)
        'Guide Sheet Cut Table - HEADING
        InsertImageDivider()
        ' The heading is written for every garment type, even when no case below adds pieces.
        InsertGSHeading("Patterns to Cut", sBodyText)
        ' Select Case matches by value, so the order of these cases does not matter. Reordering
        ' them changes nothing, but adding a type needs both a case here and a matching builder.
        Select Case giGarmentType
            Case 1 'Slopers
                ' Exactly one garment list runs here. Each one opens and closes its own bullet
                ' lists.
                GetPMKSlopersNumToCut(sBodyText)
            ' The dress builder writes more than one list: the bodice list, then its own
            ' dress-skirt list, then the sleeve, collar, pocket and hem lists.
            Case 3 'Dresses
                GetPMKDressesNumToCut(sBodyText)
            Case 2 'Blouses
                GetPMKBlousesNumToCut(sBodyText)
            Case 5 'Jumpsuits
                ' The jumpsuit builder adds a separate pant list only when udtStyle.ULength is
                ' nonzero, so a jumpsuit can end up with just the bodice pieces.
                GetPMKJumpsuitsNumToCut(sBodyText)
            Case 6 'Pants
                ' Pants, like skirts below, call only the pocket and hem builders after their own
                ' list. No sleeve or collar pieces are ever listed for types 6 and 8.
                GetPMKPantsNumToCut(sBodyText)
            Case 8 'Skirts
                GetPMKSkirtsNumToCut(sBodyText)
            ' Accessories are the only type here with no matching case in GetPMKNotions. Any
            ' supplies they need are therefore written into their piece list instead.
            Case 12 'Accessories
                GetPMKAccessoriesNumToCut(sBodyText)
        End Select
        ' Notions are added after the cut lists, so the Notions section always follows all piece
        ' lists, including sleeves, collars, pockets and hems.
        GetPMKNotions(sBodyText)
        'Cut Right/Left Patterns
        If udtGlobal.BodyType <> 100 Then
            ' Both conditions must hold for the right/left note. For example, BodyType 100 skips
            ' it for a dress, and accessories skip it whatever the BodyType.
            If giGarmentType <> 12 Then  'acessories
                ' Runs last, so its text comes after the Notions section, or straight after the
                ' piece lists when no Notions section was written.
                CutRightLeftPatterns(sBodyText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works out which notions the chosen style needs and writes the Notions section. Nothing is
    ''' written when no zipper, button or elastic applies.
    ''' </summary>
    Friend Sub GetPMKNotions(ByRef sBodyText As String)
        ' All notion state starts cleared. A type of 0 and lengths of 0 mean there is nothing to
        ' print, and the garment branches below can only set them.
        Dim iNotionsType As Integer = 0
        ' iZipperLen is written only by the bottom branches (6 and 8), while the front and back
        ' lengths are written only by sloper and top branches. A single call therefore fills
        ' either the bottom slot or the top slots, never both.
        Dim iZipperLen As Integer = 0
        ' Set only by the CenterFrontZipper front closure of types 2, 3 and 5. Every other path
        ' leaves it 0, and then its line is skipped.
        Dim iFrontZipLen As Integer = 0
        ' Set by the Fitting Top sloper and by a BackZipper back closure on types 2, 3 and 5.
        Dim iBackZipLen As Integer = 0
        ' Only the pants and skirt branches can set this, so tops, dresses, jumpsuits and slopers
        ' never print an elastic line.
        Dim bElastic As Boolean = False
        ' Despite its name, dWaistbandWidth holds the elastic length, in yards or centimetres.
        Dim dWaistbandWidth As Double

        'Get Notion Type
        Select Case giGarmentType
            ' Sloper styles other than Fitting Top leave iNotionsType at 0 and bElastic False, so
            ' no Notions heading is written for them at all.
            Case 1 'Slopers
                ' Only the Fitting Top sloper needs a notion: a back zipper running the
                ' centre-back length to hip depth.
                Select Case udtStyleText.UStyle
                    Case "Fitting Top"
                        ' CInt rounds to the nearest whole number, with halves going to the even
                        ' neighbour. For example, (Cb 16.25 + HipDepth 7.5) * dUnits 1 = 23.75,
                        ' which becomes 24; 22.5 would become 22.
                        iBackZipLen = CInt((udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits)
                        ' Type 1 prints this back length unless ZipperType is 3, in which case
                        ' only the measure-the-seam text appears.
                        iNotionsType = 1
                End Select
            ' Blouses, dresses and jumpsuits share one rule. Types 4, 7 and 12 have no case in
            ' this outer Select, so they never get a Notions section.
            Case 2, 3, 5 'Blouses
                ' The front closure is checked first. Its choice can be overwritten by the
                ' back-closure check that follows, so the order of these two Selects decides the
                ' output.
                Select Case udtStyle.UClosure
                    ' Front closures 1, 2 and 8 ask for a button size.
                    Case 1, 2, 8
                        ' No length is computed for these closures. Type 2 later prints only the
                        ' button size, from ButtonWidth.
                        iNotionsType = 2
                    Case eFrontBodyClosures.CenterFrontZipper
                        ' The front zipper runs from the front neck depth down to hip depth: Cf
                        ' minus FNeckDepth plus HipDepth, scaled by dUnits. For example, Cf 14 -
                        ' FNeckDepth 3 + HipDepth 8 = 19 at dUnits 1.
                        iFrontZipLen = CInt((udtMeas.Cf - udtSetting.FNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                        ' If the back closure is also BackZipper, both iFrontZipLen and
                        ' iBackZipLen end up nonzero and both length lines print.
                        iNotionsType = 1
                    Case Else
                        iNotionsType = 0
                End Select
                ' The back-closure check runs after the front-closure check and sets iNotionsType
                ' to 1 for a back zipper. A button front (type 2) with a back zipper therefore
                ' lists zipper lengths only, and no button size.
                Select Case udtStyle.BClosure
                    ' Only BackZipper changes anything here. Any other back closure keeps whatever
                    ' type and lengths the front check chose.
                    Case eBackBodyClosures.BackZipper
                        ' An exact match on the style name chooses the shorter Infinity formula.
                        ' For example, HipDepth 9 - CbDrop 1.5 = 7.5 at dUnits 1, and CInt gives
                        ' 8.
                        If udtStyleText.UStyle = "Infinity" Then
                            ' For the Infinity style the back zipper starts CbDrop below the waist
                            ' and ends at hip depth, rather than running from the back neck.
                            iBackZipLen = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        Else
                            ' The back zipper runs from the back neck depth to hip depth: Cb -
                            ' BNeckDepth + HipDepth, scaled by dUnits and rounded by CInt.
                            iBackZipLen = CInt((udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                        End If
                        iNotionsType = 1
                End Select
            ' Pants read the bottom closure LClosure rather than the body closures, and they run
            ' the elastic check whatever closure was chosen.
            Case 6 'Pants
                Select Case udtStyle.LClosure
                    Case eBttmClosures.CenterFrontZipper
                        ' A bottom zipper runs from the waist drop at that seam down to hip depth.
                        ' For example, HipDepth 8 - CfDrop 1 = 7 at dUnits 1. A drop larger than
                        ' HipDepth gives a negative length, which is still printed because only 0
                        ' is skipped.
                        iZipperLen = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                        iNotionsType = 1
                    ' The side-seam zipper uses SsDrop instead. For example, HipDepth 8 - SsDrop
                    ' 0.5 = 7.5, and CInt rounds it to 8, the even neighbour.
                    Case eBttmClosures.SideSeamZipper
                        iZipperLen = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iNotionsType = 1
                    ' The center-back zipper uses CbDrop. For example, (HipDepth 9 - CbDrop 1.5) *
                    ' dUnits 2 = 15.
                    Case eBttmClosures.CenterBackZipper
                        iZipperLen = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        iNotionsType = 1
                    ' Any other bottom closure leaves iZipperLen at 0. With no elastic, the
                    ' Notions section is then skipped entirely.
                    Case Else
                        iNotionsType = 0
                End Select
                ' LWaist 3 always means elastic. LWaist 1 means elastic unless WaistFit is 1.
                ' Every other waist gets none.
                Select Case udtStyle.LWaist
                    Case 3
                        bElastic = True
                    ' A waistband (LWaist 1) needs elastic unless WaistFit is 1.
                    Case 1
                        ' WaistFit is read only for LWaist 1. For example, LWaist 1 with WaistFit
                        ' 1 gives no elastic, while WaistFit 2 gives elastic.
                        If udtStyle.WaistFit <> 1 Then
                            bElastic = True
                        End If
                    Case Else
                        bElastic = False
                End Select
            Case 8 'Skirts
                ' The skirt closures are checked in the same way as for pants, plus one extra
                ' button case. The three zipper formulas below match the pants formulas exactly.
                Select Case udtStyle.LClosure
                    ' For skirts, LClosure 1 selects the button-size line. Pants have no button
                    ' case, so their notions are zippers only.
                    Case 1
                        ' The button case leaves iZipperLen at 0, so only the button-size line can
                        ' print for it.
                        iNotionsType = 2
                    Case eBttmClosures.CenterFrontZipper
                        iZipperLen = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                        iNotionsType = 1
                    Case eBttmClosures.SideSeamZipper
                        iZipperLen = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iNotionsType = 1
                    Case eBttmClosures.CenterBackZipper
                        iZipperLen = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        iNotionsType = 1
                    Case Else
                        iNotionsType = 0
                End Select
                ' Skirts use the same elastic rule as pants.
                Select Case udtStyle.LWaist
                    Case 3
                        bElastic = True
                    Case 1
                        If udtStyle.WaistFit <> 1 Then
                            bElastic = True
                        End If
                    Case Else
                        bElastic = False
                End Select
        End Select

        ' iNotionsType is 0 for no notions, 1 for zipper lines and 2 for a button size. Only 1 and
        ' 2, or elastic, open a Notions section.
        If iNotionsType > 0 Or bElastic Then
            ' The divider and heading are only written when at least one notion line follows.
            InsertImageDivider()
            'Notions Heading
            InsertGSHeading("Notions", sBodyText)
            ' Every bullet list in this module uses the same column span, sColSpan. Each list is
            ' opened with SetBulletListCounter and must be closed with CreateBulletList before the
            ' next one is opened.
            SetBulletListCounter(sColSpan, sBodyText)
            ' iNotionsType holds a single value, so a zipper block and a button line can never
            ' both print in one call.
            Select Case iNotionsType
                Case 1
                    ' A seam-opening zipper (ZipperType 3) prints a "measure the seam"
                    ' instruction. The lengths computed above are ignored in this case, even when
                    ' they are nonzero.
                    If udtSetting.ZipperType = 3 Then  'seam opening
                        ' This one line replaces all three length lines, however many of the
                        ' lengths were computed above.
                        AppendBulletItemArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        ' Bottoms (6 and 8) skip the note about extending past the fullest part,
                        ' so only tops, dresses and jumpsuits get it.
                        Select Case giGarmentType
                            ' The empty case makes bottoms match and do nothing, so Case Else
                            ' catches only the other garment types.
                            Case 6, 8  'bttms
                            Case Else
                                AppendBulletItemArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
                        End Select
                    Else
                        ' A length of 0 means "not set for this closure", so that line is left
                        ' out. Each of the three zipper lines is tested on its own, so front and
                        ' back zippers can both appear.
                        If iZipperLen <> 0 Then
                            ' udtGlobal.sUnits must not be Nothing: ToLower is called on it for
                            ' every length line.
                            AppendBulletItemArrow("gold", "Zipper Length:  " & iZipperLen & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        End If
                        ' For example, iFrontZipLen 19 with sUnits "Inches" prints "Front Zipper
                        ' Length:  19 inches", with two spaces after the colon.
                        If iFrontZipLen <> 0 Then
                            AppendBulletItemArrow("gold", "Front Zipper Length:  " & iFrontZipLen & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        End If
                        ' The back length is printed even when a front length was printed just
                        ' above, giving two zipper lines for a garment with front and back
                        ' zippers.
                        If iBackZipLen <> 0 Then
                            AppendBulletItemArrow("gold", "Back Zipper Length:  " & iBackZipLen & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        End If

                    End If
                ' Unlike the zipper lengths, the button size is rounded with Math.Round to
                ' RoundUnits decimals, so it can be fractional. For example, ButtonWidth 0.625 at
                ' dUnits 1 and RoundUnits 2 gives 0.62, because Math.Round rounds halves to even
                ' by default.
                Case 2
                    'Buttons Size
                    AppendBulletItemArrow("green", "Button Size:  " & Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower, sBodyText)
            End Select
            ' Elastic is checked after the zipper and button lines. A pants or skirt waist with
            ' elastic but no zipper or button closure still gets its elastic line.
            If bElastic = True Then
                ' iUnits picks both the wording and the conversion. dUnits is not used in the
                ' English branch at all, and that branch divides by constants instead.
                Select Case udtGlobal.iUnits
                    Case 0 'english
                        ' Dividing by 12 and then by 3 is dividing by 36, which turns a waist
                        ' circumference in inches into yards. For example, WaistCir 30 with
                        ' RoundUnits 2 gives 0.83 yds. No ease is added: the elastic length equals
                        ' the waist circumference.
                        dWaistbandWidth = Math.Round(udtMeas.WaistCir / 12 / 3, udtGlobal.RoundUnits)
                        ' For example, WaistCir 30 with WaistbandWidth 1 prints "Elastic:  0.83
                        ' yds of 1 ins wide elastic ", and the text keeps its trailing space.
                        AppendBulletItemArrow("green", "Elastic:  " & dWaistbandWidth & " yds of " & udtSetting.WaistbandWidth & " ins wide elastic ", sBodyText)
                    ' Only iUnits 0 and 1 are handled. Any other units value adds no elastic line,
                    ' even when bElastic is True.
                    Case 1 'metric
                        ' In metric the length is WaistCir times dUnits, rounded to RoundUnits
                        ' decimals. The elastic width is scaled the same way here. In the English
                        ' branch the width is printed as stored.
                        dWaistbandWidth = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits)
                        ' For example, WaistCir 30, dUnits 2 and RoundUnits 1 give a length of 60.
                        ' A WaistbandWidth of 0.75 gives a width of 1.5, so the line reads "60 cms
                        ' of 1.5 cms wide elastic ".
                        AppendBulletItemArrow("green", "Elastic:  " & dWaistbandWidth & " cms of " & Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " cms wide elastic ", sBodyText)
                End Select
            End If
            ' This runs inside the same If that opened the list, so a list is closed only when one
            ' was opened, and the open and close calls stay balanced.
            CreateBulletList(sBodyText)
        End If

    End Sub

#Region "Slopers"
    ''' <summary>
    ''' Fixed piece lists for the three fitting slopers. Any other sloper style opens and closes an
    ''' empty list.
    ''' </summary>
    Friend Sub GetPMKSlopersNumToCut(ByRef sBodyText As String)
        ' The list is opened before the style check, so an unmatched sloper style still produces a
        ' balanced open and close pair.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Style names are matched as exact strings from udtStyleText, so a name that differs in
        ' spelling falls through and adds no lines.
        Select Case udtStyleText.UStyle
            Case "Fitting Top"
                ' The front is cut once on the fold and the back in two pieces. That fits the back
                ' zipper length that GetPMKNotions works out for this style.
                AppendBulletItemArrow("blue", "Top Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Top Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Top Sleeve: Cut 2", sBodyText)
            ' Both pant pieces are cut in pairs, one for each leg. GetPMKNotions has no case for
            ' this style, so no Notions section follows it.
            Case "Fitting Pants"
                AppendBulletItemArrow("blue", "Pants Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Pants Back: Cut 2", sBodyText)
            ' Both skirt pieces are cut on the fold, so the sloper skirt has no center seam in
            ' either piece.
            Case "Fitting Skirt"
                AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
        End Select
        ' This closes the sloper list. Slopers get no sleeve, collar, pocket or hem lists.
        CreateBulletList(sBodyText)
    End Sub

#End Region


#Region "Blouses"
    ''' <summary>
    ''' Blouse pieces come from one of three layouts chosen by PanelStyle: part panels, inset
    ''' panels, or the per-style list. Strap, peplum and train pieces are then added to the same
    ''' list whatever the layout.
    ''' </summary>
    Friend Sub GetPMKBlousesNumToCut(ByRef sBodyText As String)
        ' This single list holds the body, strap, peplum and train pieces. It is closed just
        ' before the sleeve builder opens its own list.
        SetBulletListCounter(sColSpan, sBodyText)

        'Basic 4 part Body Pieces
        If udtStyle.PanelStyle = ePanelStyles.PartPanels Then   '(2) Part Panel
            ' For part panels the front is always cut in two, whatever UClosure is. Only the back
            ' depends on a closure.
            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
            ' In the blouse lists, BClosure 0 is the only value that gives a back cut on the fold.
            ' Any other back closure splits the back into two pieces.
            Select Case udtStyle.BClosure
                Case 0
                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                Case Else
                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            End Select
        ElseIf udtStyle.PanelStyle = ePanelStyles.Panels Then
            ' An InsetPanel value other than Straight or Curved adds no body pieces in this
            ' layout.
            Select Case udtStyle.InsetPanel
                ' For straight insets the front stays on the fold whatever the front closure is.
                Case eInsetPanels.Straight
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                    ' A side back piece is only listed when BDarts is 5 to 8. Other dart choices
                    ' leave the back whole.
                    Select Case udtStyle.BDarts
                        ' Case 5 To 8 is inclusive, so BDarts 5, 6, 7 and 8 all add the side back.
                        Case 5 To 8
                            AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    End Select
                ' Curved insets never list a separate side back, whatever BDarts is.
                Case eInsetPanels.Curved
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
            End Select
            'Bodies with 2 Darts and a Princess Panel
        Else
            ' These styles list their own fixed pieces. Only Case Else builds the body from the
            ' neckline, darts, yoke and closure settings.
            Select Case udtStyleText.UStyle
                ' Twist lists two fronts and uses the blouse back rule, in which only BClosure 0
                ' is on the fold.
                Case "Twist"            'Body with Strap and Waist Tie 
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                ' Mock Wrap lists its front and upper front as single pieces rather than as a fold
                ' or a pair.
                Case "Mock Wrap"
                    AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Upper Front: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        ' Mock Wrap and Ribbing Inset test the closure the other way round:
                        ' BClosure 1 to 4 or 100 splits the back, and every other value, including
                        ' 0, cuts on the fold.
                        Case 1 To 4, 100
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' These single-shoulder styles use one front piece and one back piece, whatever
                ' the closure.
                Case "Shoulder Cut Out", "Shoulder Drape", "One Shoulder"
                    AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)
                ' Ballerina always lists two fronts and two backs, ignoring both closures.
                Case "Ballerina"                    'Blouse witha Flounce  
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                ' Criss Cross splits the front and uses the BClosure 0 fold test for the back.
                Case "Criss Cross"
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                ' Scarf Wrap always cuts the back on the fold, even when BClosure is nonzero.
                Case "Scarf Wrap"
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                ' Yoga Top has one single front and a back on the fold, with no closure check.
                Case "Yoga Top"
                    AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                ' Deco lists four front pieces before the back, and only the back depends on
                ' BClosure.
                Case "Deco"
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Upper Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                ' The five Puzzle sections are each cut once. Only the back follows the closure
                ' rule.
                Case "Puzzle"
                    AppendBulletItemArrow("blue", "Top Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Middle Left Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Middle Right Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Lower Left Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Lower Right Section: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                ' Only UClosure None keeps the Ribbing Inset front on the fold.
                ' SurplicePointedUnlined splits it here, unlike the Case Else front rule below.
                Case "Ribbing Inset"
                    Select Case udtStyle.UClosure
                        Case eFrontBodyClosures.None
                            AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            AppendBulletItemArrow("blue", "Lower Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Lower Front: Cut 2", sBodyText)
                    End Select
                    Select Case udtStyle.BClosure
                        Case 1 To 4, 100
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                            AppendBulletItemArrow("blue", "Lower Back: Cut 1 on fold", sBodyText)
                    End Select
                    ' Ribbing is added after the front and back pairs whatever the closures are.
                    AppendBulletItemArrow("blue", "Ribbing: Cut 2", sBodyText)
                Case Else
                    ' The front count is decided in priority order: FNeckline 20 gives a single
                    ' front piece. The listed necklines, then FDarts 7, force two pieces. Only
                    ' after those does the front closure decide between the fold and two pieces.
                    Select Case udtStyle.FNeckline
                        ' For example, FNeckline 20 with FDarts 7 and UClosure None lists only
                        ' "Front: Cut 1", because the neckline test wins.
                        Case 20
                            AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                        ' A neckline in this list gives two fronts even when UClosure is None.
                        Case 9, 10, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59
                            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        Case Else
                            ' This reads the numeric FDarts. The princess check below reads the
                            ' text FDarts from udtStyleText, and the two are tested independently.
                            Select Case udtStyle.FDarts
                                Case 7
                                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                Case Else
                                    Select Case udtStyle.UClosure
                                        ' SurplicePointedUnlined is treated like no front closure,
                                        ' so the front is still cut on the fold.
                                        Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                            AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                                        Case Else
                                            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                    End Select
                            End Select
                    End Select
                    ' Princess and panel darts add side pieces on top of the front chosen above.
                    Select Case udtStyleText.FDarts
                        ' Any of the three princess dart names adds a side front. The side front
                        ' lining is added only when the style name is also "One Shoulder".
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                            Select Case udtStyleText.UStyle
                                Case "One Shoulder"
                                    AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                            End Select
                        ' A panel styleline adds a single side panel pair and no side front.
                        Case "Panel Styleline"
                            AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                        ' Princess Panel adds two pieces, a center panel and a side front, both in
                        ' pairs.
                        Case "Princess Panel"
                            AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    End Select
                    ' Front yokes are listed after all front body pieces, so they appear after the
                    ' dart pieces in the output.
                    If udtStyle.FYoke = True Then
                        ' The Sundress yoke counts are double the other styles' counts, for
                        ' example "Cut 2 on fold" instead of "Cut 1 on fold". Its back yoke is
                        ' also listed here, under the front-yoke flag.
                        Select Case udtStyleText.UStyle
                            Case "Sundress"
                                Select Case udtStyle.UClosure
                                    ' The front yoke follows the same fold rule as the Case Else
                                    ' front: None or SurplicePointedUnlined keeps it on the fold.
                                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                        AppendBulletItemArrow("blue", "Yoke Front: Cut 2 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Front: Cut 4", sBodyText)
                                End Select
                                Select Case udtStyle.BClosure
                                    Case 0
                                        AppendBulletItemArrow("blue", "Yoke Back: Cut 2 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Back: Cut 4", sBodyText)
                                End Select
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                        AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                                End Select
                        End Select
                    End If

                    ' BNeckline 44 adds a Knot piece. The listed back necklines always split the
                    ' back into two, whatever the back closure. Only the remaining necklines fall
                    ' back to the closure test.
                    Select Case udtStyle.BNeckline
                        Case 44
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)
                        ' For example, BNeckline 22 with BClosure 0 still lists "Back: Cut 2",
                        ' because the neckline test comes before the closure test.
                        Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            ' Only BClosure 0 keeps the back on the fold, the same test the panel
                            ' layouts use for blouses.
                            Select Case udtStyle.BClosure
                                Case 0
                                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                Case Else
                                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            End Select
                    End Select

                    ' Back princess darts add side back pieces, and Princess Panel also adds a
                    ' center panel.
                    Select Case udtStyleText.BDarts
                        ' Back princess darts add a single side back pair. Unlike the front, there
                        ' is no lining variant.
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                        Case "Princess Panel"
                            AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    End Select
                    If udtStyle.BYoke = True Then
                        ' Sundress is skipped here because its back yoke was already listed in the
                        ' front-yoke block. Listing it again would duplicate the line.
                        Select Case udtStyleText.UStyle
                            Case "Sundress"
                            Case Else
                                ' Blouse back yokes come in pairs: "Cut 2 on fold", or "Cut 4"
                                ' when the back is split.
                                Select Case udtStyle.BClosure
                                    Case 0
                                        AppendBulletItemArrow("blue", "Yoke Back: Cut 2 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Back: Cut 4", sBodyText)
                                End Select
                        End Select
                    End If
            End Select
        End If

        'Strap Styles
        Select Case udtStyleText.UStyle
            Case "Shoulder Cut Out"
                AppendBulletItemArrow("blue", "Front Strap: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Strap: Cut 2", sBodyText)
            ' Sweatshirt ribbing is added only for blouses. The dress and jumpsuit strap lists
            ' have no Sweatshirt case.
            Case "Sweatshirt"
                AppendBulletItemArrow("blue", "Ribbing: Cut 1 on fold", sBodyText)
            Case "Off Shoulder"
                AppendBulletItemArrow("blue", "Straps (Optional): Cut 2 or Cut 4 for ties", sBodyText)
            Case "Sundress", "Strapped"
                AppendBulletItemArrow("blue", "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)
            ' Peplum pieces are listed only for blouses. Dresses and jumpsuits have no peplum
            ' case.
            Case "Peplum"
                'Peplum
                Select Case udtStyleText.PeplumStyle
                    ' Flounce and Handkerchief peplums are a single two-piece cut, with no
                    ' front/back split and no belt pieces.
                    Case "Flounce", "Handkerchief"
                        AppendBulletItemArrow("blue", "Peplum: Cut 2", sBodyText)
                    Case Else
                        ' The peplum front follows the same None-or-Surplice fold rule as the
                        ' blouse front, and any belt front repeats that choice.
                        Select Case udtStyle.UClosure
                            Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                AppendBulletItemArrow("blue", "Peplum Front: Cut 1 on fold", sBodyText)
                                ' Belt pieces follow the same fold-or-split rule as the peplum
                                ' piece they sit on.
                                If udtStyle.BeltedFront = True Then
                                    AppendBulletItemArrow("blue", "Belt Front: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                AppendBulletItemArrow("blue", "Peplum Front: Cut 2", sBodyText)
                                If udtStyle.BeltedFront = True Then
                                    AppendBulletItemArrow("blue", "Belt Front: Cut 2", sBodyText)
                                End If
                        End Select
                        ' The peplum back follows the BClosure 0 rule. For example, BClosure 0
                        ' with BeltedBack gives "Peplum Back: Cut 1 on fold" and "Belt Back: Cut 1
                        ' on fold".
                        Select Case udtStyle.BClosure
                            Case 0
                                AppendBulletItemArrow("blue", "Peplum Back: Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedBack = True Then
                                    AppendBulletItemArrow("blue", "Belt Back: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                AppendBulletItemArrow("blue", "Peplum Back: Cut 2", sBodyText)
                                If udtStyle.BeltedBack = True Then
                                    AppendBulletItemArrow("blue", "Belt Back: Cut 2", sBodyText)
                                End If
                        End Select

                End Select
        End Select
        ' TrainStyle 100 adds a train, its lining and a grosgrain template. The same check appears
        ' in the dress-skirt and skirt lists.
        If udtStyle.TrainStyle = 100 Then
            ' The train lines go into the same body list, after any strap or peplum lines.
            AppendBulletItemArrow("blue", " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            AppendBulletItemArrow("blue", " Template: Cut 1 from grosgrain", sBodyText)
        End If

        ' The body list is closed here, so the sleeve, collar, pocket and hem pieces that follow
        ' appear after it.
        CreateBulletList(sBodyText)

        'Get Sleeve Pieces 
        GetSleevesNumToCut(sBodyText)

        'Get Collar Pieces
        GetCollarsNumToCut(sBodyText)

        'Pockets
        GetPocketsNumToCut(sBodyText)

        'Style Hems
        GetHemlinesNumToCut(sBodyText)
    End Sub

#End Region

#Region "Dresses"
    ''' <summary>
    ''' Dress bodice pieces, followed by strap, midriff, skirt, sleeve, collar, pocket and hem
    ''' pieces. Unlike blouses, the dress back is split only for BackZipper. Every other back
    ''' closure is cut on the fold.
    ''' </summary>
    Friend Sub GetPMKDressesNumToCut(ByRef sBodyText As String)
        ' The bodice list holds the body, strap and midriff pieces. The dress skirt opens its own
        ' list after this one closes.
        SetBulletListCounter(sColSpan, sBodyText)

        'Basic 4 part Panel Body/Bodice Pieces
        If udtStyle.PanelStyle = ePanelStyles.PartPanels Then
            ' As in blouses, the part-panel front is always cut in two, and only the back depends
            ' on a closure.
            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
            Select Case udtStyle.BClosure
                Case eBackBodyClosures.BackZipper
                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Case Else
                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
            End Select
        ElseIf udtStyle.PanelStyle = ePanelStyles.Panels Then
            ' For dresses, straight insets always list a side back. Blouses add it only for BDarts
            ' 5 to 8.
            Select Case udtStyle.InsetPanel
                Case eInsetPanels.Straight
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                    AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                ' Curved insets list a side panel and no side back, as they do for blouses.
                Case eInsetPanels.Curved
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
            End Select
            'Bodices with 2 Darts and a Princess Panel
        Else
            Select Case udtStyleText.UStyle
                ' Infinity lists a single two-piece body. GetPMKNotions also gives this style its
                ' own back zipper formula, based on CbDrop.
                Case "Infinity"
                    AppendBulletItemArrow("blue", "Infinity: Cut 2", sBodyText)
                Case "Twist"            'Body with Strap and Waist Tie 
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    ' Only BackZipper and 0 produce a back line for the Twist style. Any other
                    ' back closure lists no back piece.
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' The single-shoulder styles list one front and one back, whatever the closure, as
                ' they do for blouses.
                Case "Shoulder Cut Out", "Shoulder Drape", "One Shoulder"
                    AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)
                Case "Ballerina"                  'Dress with a Flounce  
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                ' Criss Cross, Deco and Puzzle keep the blouse test here: only BClosure 0 is on
                ' the fold, and any other value, BackZipper included, splits the back.
                Case "Criss Cross"
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                Case "Deco"
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Upper Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                Case "Puzzle"
                    AppendBulletItemArrow("blue", "Top Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Middle Left Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Middle Right Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Lower Left Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Lower Right Section: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    End Select
                ' The Case Else front follows the same priority as blouses: neckline 20, the
                ' listed necklines, FDarts 7, then the front closure.
                Case Else
                    Select Case udtStyle.FNeckline
                        Case 20
                            AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                        Case 9, 10, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59
                            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        Case Else
                            Select Case udtStyle.FDarts
                                Case 7
                                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                Case Else
                                    Select Case udtStyle.UClosure
                                        Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                            AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                                        Case Else
                                            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                                    End Select
                            End Select
                    End Select
                    ' The princess and panel dart pieces match the blouse list exactly, including
                    ' the One Shoulder lining line.
                    Select Case udtStyleText.FDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                            Select Case udtStyleText.UStyle
                                Case "One Shoulder"
                                    AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                            End Select
                        Case "Panel Styleline"
                            AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                        Case "Princess Panel"
                            AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    End Select
                    If udtStyle.FYoke = True Then  'YOKES
                        ' The dress front yoke is keyed on the back closure: 0 or BackZipper cut
                        ' it on the fold, and anything else splits it.
                        Select Case udtStyle.BClosure
                            Case 0, eBackBodyClosures.BackZipper
                                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                        End Select
                    End If

                    ' When the neckline is not listed, the fallback uses the BClosure 0 test, not
                    ' the BackZipper test that the panel layouts use.
                    Select Case udtStyle.BNeckline
                        Case 44
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)

                        Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            Select Case udtStyle.BClosure
                                Case 0
                                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                Case Else
                                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            End Select
                    End Select

                    ' Back dart pieces are added after the back itself, as they are for blouses.
                    Select Case udtStyleText.BDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                        Case "Princess Panel"
                            AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    End Select
                    If udtStyle.BYoke = True Then
                        ' The dress back yoke is split for any back closure other than 0.
                        Select Case udtStyle.BClosure
                            Case 0
                                AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                        End Select
                    End If
            End Select
        End If

        'Strap Styles
        Select Case udtStyleText.UStyle
            ' The strap lines match the blouse ones, but dresses have no Sweatshirt or Peplum
            ' case.
            Case "Shoulder Cut Out"
                AppendBulletItemArrow("blue", "Front Strap: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Strap: Cut 2", sBodyText)
            Case "Off Shoulder"
                AppendBulletItemArrow("blue", "Straps (Optional): Cut 2 or Cut 4 for ties", sBodyText)
            Case "Sundress", "Strapped"
                AppendBulletItemArrow("blue", "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)
        End Select

        'Midriff Style
        Select Case udtStyle.ULength
            ' Only ULength 2 adds midriff pieces. Any other ULength adds nothing here.
            Case 2
                ' The midriff front uses the same None-or-Surplice fold rule as the bodice front.
                Select Case udtStyle.UClosure
                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                        AppendBulletItemArrow("blue", "Midriff Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Midriff Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    ' The midriff back uses the 1 to 4 or 100 range, not the BackZipper test used
                    ' elsewhere in dresses.
                    Case 1 To 4, 100
                        AppendBulletItemArrow("blue", "Midriff Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Midriff Back: Cut 1 on fold", sBodyText)
                End Select
        End Select
        ' The bodice list is closed before the dress skirt opens its own list. Each dress
        ' therefore has at least two bullet lists.
        CreateBulletList(sBodyText)

        'Get Dress Skirt Pieces
        GetPMKDressSkirtsNumToCut(sBodyText)

        'Get Sleeve Pieces 
        GetSleevesNumToCut(sBodyText)

        'Get Collar Pieces
        GetCollarsNumToCut(sBodyText)

        'Pockets
        GetPocketsNumToCut(sBodyText)

        'Style Hems
        GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Skirt pieces for a dress, chosen by LStyle. Any LStyle not listed, including "Inset Hem",
    ''' falls to the basic front and back pieces.
    ''' </summary>
    Friend Sub GetPMKDressSkirtsNumToCut(ByRef sBodyText As String)
        ' The dress skirt gets its own list, separate from the bodice list, and it closes before
        ' the sleeve list opens.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Styles with fixed piece counts ignore the closure settings.
        Select Case udtStyleText.LStyle
            Case "Yoked"
                ' Yoked dress skirts read the closure name from the text record ("Back Zipper",
                ' "Side Zipper"), not from the numeric closure.
                Select Case udtStyleText.UClosure
                    ' A "Back Zipper" closure splits the yoke back and keeps the yoke front on the
                    ' fold.
                    Case "Back Zipper"
                        AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                    ' A "Side Zipper" keeps both yoke pieces on the fold.
                    Case "Side Zipper"
                        AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                    ' Any other closure name splits the yoke front and keeps the yoke back on the
                    ' fold.
                    Case Else
                        AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                End Select
                ' The skirt hanging from the yoke is chosen by the LYoke name, and that name is
                ' also written into each line. For example, LYoke "Straight" gives "Yoke Skirt
                ' Style: Straight Front: Cut 1 on fold".
                Select Case udtStyleText.LYoke
                    ' A draped skirt lists three single pieces, with the back split into a right
                    ' piece and a left piece, whatever the closure.
                    Case "Draped"
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Right Back: Cut 1", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Left Back: Cut 1", sBodyText)
                    ' For this yoke skirt the front is chosen by the numeric UClosure and the back
                    ' by BackZipper, while the yoke above used the closure name.
                    Case "Straight", "Gathered"
                        Select Case udtStyle.UClosure
                            Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select
                        Select Case udtStyle.BClosure
                            Case eBackBodyClosures.BackZipper
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End Select
                    Case "Gored"
                        Select Case udtStyle.NumGores
                            ' Six gores list four lines: front, side front, back and side back.
                            Case eNumGores.Six
                                Select Case udtStyle.UClosure
                                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.BClosure
                                    ' For six gores the back split is keyed on the BackZipper back
                                    ' closure, as in the other styles here.
                                    Case eBackBodyClosures.BackZipper
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                            ' Eight gores add a center front and a center back to the six-gore
                            ' set, for six lines in all.
                            Case eNumGores.Eight
                                Select Case udtStyle.UClosure
                                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.BClosure
                                    Case eBackBodyClosures.BackZipper
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select
                    ' A handkerchief or circle yoke skirt is a single two-piece line, with no
                    ' closure check.
                    Case "Handkerchief", "Circle" 'circle, handkerchief skirt
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & ": Cut 2", sBodyText)
                End Select
            ' Contoured dress skirts list front, side front, back and side back. They have no
            ' TrainStyle check, unlike the gored skirts.
            Case "Contoured"
                Select Case udtStyle.UClosure
                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case eBackBodyClosures.BackZipper
                        AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            ' A NumGores value other than Six or Eight matches no case and lists no skirt pieces
            ' for the gored style.
            Case "Gored"
                Select Case udtStyle.NumGores
                    Case eNumGores.Six
                        Select Case udtStyle.UClosure
                            Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                        End Select
                        AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.BClosure
                            Case eBackBodyClosures.BackZipper
                                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                ' TrainStyle 2 splits a back that would otherwise be cut on the
                                ' fold, even when there is no back zipper.
                                If udtStyle.TrainStyle = 2 Then
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case eNumGores.Eight
                        Select Case udtStyle.UClosure
                            Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                        End Select
                        AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.BClosure
                            Case eBackBodyClosures.BackZipper
                                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = 2 Then
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select
            ' Ruched lists the same six pieces as the eight-gore skirt but has no TrainStyle check
            ' on the back.
            Case "Ruched"
                Select Case udtStyle.UClosure
                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Side Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case eBackBodyClosures.BackZipper
                        AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            ' Side Panel always lists all three pieces in pairs, with no closure checks.
            Case "Side Panel"
                AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
            Case "Eight Panel"
                ' Eight Panel lists eight skirt panels and eight facings.
                AppendBulletItemArrow("blue", "Skirt: Cut 8", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Facing: Cut 8", sBodyText)
            Case "Shirred"
                AppendBulletItemArrow("blue", "Shirred Skirt: Cut 2", sBodyText)
            Case "Circle"
                AppendBulletItemArrow("blue", "Circle Skirt: Cut 2", sBodyText)
            Case "Handkerchief"
                AppendBulletItemArrow("blue", "Handkerchief Skirt: Cut 2", sBodyText)
            Case "Slash Waist"
                AppendBulletItemArrow("blue", "Slash Waist Skirt: Cut 1", sBodyText)
            ' Tiered always starts with a yoke front on the fold and a split yoke back, whatever
            ' the closures.
            Case "Tiered"
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Back: Cut 2", sBodyText)
                ' Tiers listed are NumTiers minus 1 when NumTiers is 3 to 5. For example, NumTiers
                ' 4 gives tiers 1 to 3. Any other value still lists tiers 1 and 2.
                If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                    AppendBulletItemArrow("blue", "Tier 3 Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = 5 Then
                    AppendBulletItemArrow("blue", "Tier 4 Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Tier 4 Back: Cut 2", sBodyText)
                End If
            ' The dress Puzzle skirt mixes a fold section with split sections, whatever the
            ' closures.
            Case "Puzzle"
                AppendBulletItemArrow("blue", "Section 1: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Section 2: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 3: Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 4: Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 5: Front: Cut 2", sBodyText)
            ' Asymmetrical lists its fronts singly and pairs the yoke pieces with facings.
            Case "Asymmetrical"
                AppendBulletItemArrow("blue", "Left Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Right Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)
                AppendBulletItemArrow("blue", "Godet: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)
            Case "Flounced"
                AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    Case "Handkerchief", "Petal"
                        ' Handkerchief and Petal flounces need two pieces per tier. For example,
                        ' NumTiers 3 gives "Cut 6". Other flounces give one piece per tier.
                        AppendBulletItemArrow("blue", "Flounce: Cut " & udtStyle.NumTiers * 2 & "", sBodyText)
                    Case Else
                        ' Other flounce styles give one piece per tier. For example, NumTiers 2
                        ' prints "Flounce: Cut 2", and NumTiers 0 prints "Flounce: Cut 0".
                        AppendBulletItemArrow("blue", "Flounce: Cut " & udtStyle.NumTiers & "", sBodyText)
                End Select
            ' A Cabana skirt flounce other than "Circular" or "Gathered" adds no flounce line.
            Case "Cabana"
                AppendBulletItemArrow("blue", "Upper Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Lower Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        AppendBulletItemArrow("blue", "Flounce: Cut 1", sBodyText)
                    Case "Gathered"
                        AppendBulletItemArrow("blue", "Flounce: Cut 2", sBodyText)
                End Select
            ' Sarong pieces each carry a lining count in the same line.
            Case "Sarong"
                AppendBulletItemArrow("blue", "Right Front: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("blue", "Left Front: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("blue", "Tie End: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
            Case "Chevron"
                ' The yoke front is always on the fold. Only the back half of the Chevron skirt
                ' depends on BackZipper.
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                ' There are NumTiers + 2 chevrons per side. For example, NumTiers 3 gives 5 front
                ' chevrons on the fold.
                AppendBulletItemArrow("blue", "Skirt Front Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                Select Case udtStyle.BClosure
                    ' A back zipper removes the fold, so the back chevron count doubles. For
                    ' example, NumTiers 3 gives "Cut 10".
                    Case eBackBodyClosures.BackZipper
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Skirt Back Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2 & "", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Skirt Back Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                End Select
            ' Any LStyle not listed above gets the basic front and back. The front uses the
            ' None-or-Surplice rule, and the back is split by BackZipper or by TrainStyle 2.
            Case Else
                Select Case udtStyle.UClosure
                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Skirt Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    Case eBackBodyClosures.BackZipper
                        AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        If udtStyle.TrainStyle = 2 Then
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemArrow("blue", "Skirt Back: Cut 1 on fold", sBodyText)
                        End If
                End Select
        End Select

        'Inset Hem Style     
        Select Case udtStyleText.LStyle
            ' This runs after the main list. "Inset Hem" has already received the basic front and
            ' back from Case Else. InsetPleats 1 adds two panels, 2 adds one, and any other value
            ' adds none.
            Case "Inset Hem"
                ' For example, "Inset Hem" with InsetPleats 1 lists the basic front and back, then
                ' "Inset Panel: Cut 2".
                Select Case udtStyle.InsetPleats
                    Case 1
                        AppendBulletItemArrow("blue", "Inset Panel: Cut 2", sBodyText)
                    Case 2
                        AppendBulletItemArrow("blue", "Inset Panel: Cut 1", sBodyText)
                End Select
        End Select
        ' The same train lines can also come from the bodice list, but that check belongs to the
        ' blouse builder, so a dress lists its train only here.
        If udtStyle.TrainStyle = 100 Then
            AppendBulletItemArrow("blue", " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            AppendBulletItemArrow("blue", " Template: Cut 1 from grosgrain", sBodyText)
        End If
        ' Closing here keeps the dress skirt separate from the sleeve list that the dress builder
        ' writes next.
        CreateBulletList(sBodyText)

    End Sub
#End Region

#Region "Jumpsuits"
    ''' <summary>
    ''' Jumpsuit bodice pieces, with the pants in a separate list. The back split follows
    ''' BackZipper, as it does for dresses.
    ''' </summary>
    Friend Sub GetPMKJumpsuitsNumToCut(ByRef sBodyText As String)
        ' The jumpsuit bodice list holds body, strap and midriff pieces. The pants, when listed,
        ' open their own list afterwards.
        SetBulletListCounter(sColSpan, sBodyText)

        'Basic 4 part Body Pieces
        If udtStyle.PanelStyle = ePanelStyles.PartPanels Then   '(2) Part Panel
            ' The part-panel front is always cut in two. The back is split only for BackZipper.
            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
            Select Case udtStyle.BClosure
                Case eBackBodyClosures.BackZipper
                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Case Else
                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
            End Select
        ElseIf udtStyle.PanelStyle = ePanelStyles.Panels Then
            Select Case udtStyle.InsetPanel
                ' As for dresses, straight insets always list a side back.
                Case eInsetPanels.Straight
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                    AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                Case eInsetPanels.Curved
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
            End Select
            'Bodies with 2 Darts and a Princess Panel
        Else
            Select Case udtStyleText.UStyle
                ' Infinity lists one two-piece body here, as it does in dresses.
                Case "Infinity"
                    AppendBulletItemArrow("blue", "Infinity: Cut 2", sBodyText)
                Case "Twist"            'Body with Strap and Waist Tie 
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    ' As in dresses, only BackZipper and 0 produce a back line. Any other back
                    ' closure lists no back piece for Twist.
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case 0
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' Ballerina always uses two fronts and two backs.
                Case "Ballerina"                  'Dress with a Flounce  
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                ' The single-shoulder styles list one front and one back, with no closure checks.
                Case "Shoulder Cut Out", "Shoulder Drape", "One Shoulder"
                    AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Back: Cut 1", sBodyText)
                ' Unlike the dress Criss Cross, the jumpsuit back is split only for BackZipper,
                ' and every other back closure is on the fold.
                Case "Criss Cross"
                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' Deco lists four front pieces, and only the back follows the BackZipper rule.
                Case "Deco"
                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemArrow("blue", "Upper Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' The five Puzzle sections are single pieces. The back uses the jumpsuit
                ' BackZipper rule.
                Case "Puzzle"
                    AppendBulletItemArrow("blue", "Top Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Middle Left Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Middle Right Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Lower Left Section: Cut 1", sBodyText)
                    AppendBulletItemArrow("blue", "Lower Right Section: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        Case eBackBodyClosures.BackZipper
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                    End Select
                Case Else
                    Select Case udtStyle.FNeckline
                        Case 20
                            AppendBulletItemArrow("blue", "Front: Cut 1", sBodyText)
                        Case 9, 10, 15, 18, 29, 38, 42, 43, 46, 47, 52, 55, 59
                            AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        Case Else
                            ' Unlike blouses and dresses, the jumpsuit front checks no FDarts
                            ' value. Only UClosure None gives a front on the fold;
                            ' SurplicePointedUnlined splits it.
                            Select Case udtStyle.UClosure
                                Case eFrontBodyClosures.None
                                    AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                            End Select
                    End Select
                    ' The princess and panel dart pieces are the same as for blouses and dresses.
                    Select Case udtStyleText.FDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                            Select Case udtStyleText.UStyle
                                Case "One Shoulder"
                                    AppendBulletItemArrow("blue", "Side Front Lining: Cut 2", sBodyText)
                            End Select
                        Case "Panel Styleline"
                            AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                        Case "Princess Panel"
                            AppendBulletItemArrow("blue", "Center Panel: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                    End Select
                    ' The front yoke follows the same None-only fold rule as the front.
                    If udtStyle.FYoke = True Then
                        Select Case udtStyle.UClosure
                            Case eFrontBodyClosures.None
                                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                        End Select
                    End If
                    ' As for dresses, neckline 44 and the listed necklines split the back,
                    ' whatever the closure is.
                    Select Case udtStyle.BNeckline
                        Case 44
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Knot: Cut 2", sBodyText)

                        Case 7, 8, 14, 22, 23, 24, 25, 26, 27, 29, 30, 32, 35, 36, 40, 45, 46, 62
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Case Else
                            ' Unlike the dress fallback, the jumpsuit back fallback is split only
                            ' for BackZipper, so BClosure values such as 1 keep the back on the
                            ' fold.
                            Select Case udtStyle.BClosure
                                Case eBackBodyClosures.BackZipper
                                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                                Case Else
                                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                            End Select
                    End Select

                    ' Back dart pieces follow the back, as in the other bodice lists.
                    Select Case udtStyleText.BDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                        Case "Princess Panel"
                            AppendBulletItemArrow("blue", "Back Center Panel: Cut 2", sBodyText)
                            AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    End Select
                    If udtStyle.BYoke = True Then
                        ' The back yoke is split only for BackZipper.
                        Select Case udtStyle.BClosure
                            Case eBackBodyClosures.BackZipper
                                AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                        End Select
                    End If
            End Select
        End If

        'Strap Styles
        Select Case udtStyleText.UStyle
            ' The jumpsuit strap lines match the dress ones.
            Case "Shoulder Cut Out"
                AppendBulletItemArrow("blue", "Front Strap: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Strap: Cut 2", sBodyText)
            Case "Off Shoulder"
                AppendBulletItemArrow("blue", "Straps (Optional): Cut 2 or Cut 4 for ties", sBodyText)
            Case "Sundress", "Strapped"
                AppendBulletItemArrow("blue", "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                AppendBulletItemArrow("blue", "Ties: Cut 4", sBodyText)
        End Select

        'Midriff Style
        Select Case udtStyle.ULength
            ' Only ULength 2 adds a jumpsuit midriff. The same field also decides below whether
            ' pants are listed at all.
            Case 2
                Select Case udtStyle.UClosure
                    Case eFrontBodyClosures.None, eFrontBodyClosures.SurplicePointedUnlined
                        AppendBulletItemArrow("blue", "Midriff Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Midriff Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    ' The jumpsuit midriff back is split only for BackZipper, while its front
                    ' keeps the None-or-Surplice fold rule.
                    Case eBackBodyClosures.BackZipper
                        AppendBulletItemArrow("blue", "Midriff Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Midriff Back: Cut 1 on fold", sBodyText)
                End Select
        End Select
        ' The bodice list must close here, because the pant builder opens its own list next.
        CreateBulletList(sBodyText)


        'BEGIN PANTS    
        If udtStyle.ULength <> 0 Then
            GetPMKJumpsuitPantsNumToCut(sBodyText)
        End If

        'Get Sleeve Pieces 
        GetSleevesNumToCut(sBodyText)

        'Get Collar Pieces
        GetCollarsNumToCut(sBodyText)

        'Pockets
        GetPocketsNumToCut(sBodyText)

        'Style Hems
        GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Pant pieces for a jumpsuit. Every leg piece is cut in pairs, with no fold cuts apart from
    ''' the Tiered/Puzzle front yoke.
    ''' </summary>
    Friend Sub GetPMKJumpsuitPantsNumToCut(ByRef sBodyText As String)
        ' The jumpsuit pant list reads only LStyle. It has no closure, waistband or facing checks,
        ' unlike the standalone pants.
        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            ' "Ruched" and "12 Gore" share the same six pairs: front, back, side front, side back,
            ' center front and center back.
            Case "Ruched", "12 Gore"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
            ' Chevron pants list upper and lower pieces for front and back.
            Case "Chevron"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Lower Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
            ' Jumpsuit Tiered and Puzzle always list three tiers, whatever NumTiers is.
            Case "Tiered", "Puzzle"
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 3 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 3 Back: Cut 2", sBodyText)
            ' Princess pants add side front and side back pairs to the basic front and back.
            Case "Princess"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            ' Contoured pants add only a side back, with no side front.
            Case "Contoured"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            ' Side Panel lists a front, a side panel and a back, all in pairs.
            Case "Side Panel"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            ' Bike Pants add padding pieces for front and back.
            Case "Bike Pants"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Front Padding: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Padding: Cut 2", sBodyText)
            ' LStyle names with no case here, including "Jeans", "Leggings" and "Yoked", get only
            ' the basic front and back in a jumpsuit.
            Case Else
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
        End Select
        CreateBulletList(sBodyText)

    End Sub
#End Region
    
#Region "Pants"
    ''' <summary>
    ''' Pant pieces by LStyle, then waistband or facings, in one list. Pockets and hems follow in
    ''' their own lists. Pants get no sleeve or collar pieces.
    ''' </summary>
    Friend Sub GetPMKPantsNumToCut(ByRef sBodyText As String)
        ' The pant list holds the leg pieces and any waistband or facings. It closes before the
        ' pocket list opens.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Almost every pant piece is cut in pairs, one for each leg.
        Select Case udtStyleText.LStyle
            ' Jeans add a split back yoke to the basic front and back.
            Case "Jeans"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Yoke: Cut 2", sBodyText)
            ' "Ruched" and "12 Gore" give the same six pairs as the jumpsuit pants.
            Case "Ruched", "12 Gore"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
            Case "Chevron"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Lower Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Lower Back: Cut 2", sBodyText)
            ' Pants Puzzle lists a front and back plus three tiers, with no yoke.
            Case "Puzzle"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 3 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 3 Back: Cut 2", sBodyText)
            ' Pants Tiered lists a yoke plus three tiers. The tier count is fixed and NumTiers is
            ' not read, unlike the skirt lists.
            Case "Tiered"
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 3 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 3 Back: Cut 2", sBodyText)
            ' Leggings have one combined pattern for front and back, cut in a pair.
            Case "Leggings"
                AppendBulletItemArrow("blue", "Front and Back: Cut 2", sBodyText)
            ' Stretch Yoke pants add the yoke line in this list. Skirts add their stretch yoke in
            ' the inset-hem block instead.
            Case "Stretch Yoke"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                ' The stretch yoke is a single piece cut on the fold.
                AppendBulletItemArrow("blue", "Yoke: Cut 1 on fold: in stretch fabric such as rib knit", sBodyText)
            ' No Sideseam pants have one combined front and back pattern, cut in a pair.
            Case "No Sideseam"
                AppendBulletItemArrow("blue", "Front/Back: Cut 2", sBodyText)
            Case "Princess"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            Case "Contoured"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            Case "Side Panel"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            Case "Bike Pants"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Front Padding: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back Padding: Cut 2", sBodyText)
            ' Yoked pants keep the basic front and back, and then add the yoke pieces.
            Case "Yoked"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                ' Yoked pants list four yoke pieces of each kind, with half as many interfacing
                ' pieces.
                AppendBulletItemArrow("blue", "Yoke Front: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 4; Cut 2 interfacing", sBodyText)
            ' Any other LStyle lists only the basic front and back.
            Case Else
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
        End Select

        'Pants Waistband
        Select Case udtStyle.LWaist
            ' LWaist 1 adds a waistband and LWaist 2 adds front and back facings. Other waists add
            ' neither.
            Case 1
                ' The waistband is one piece with one interfacing, with no closure check.
                AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case 2
                Select Case udtStyleText.LStyle
                    ' Yoked pants get no facings because their yoke pieces above already carry
                    ' interfacing.
                    Case "Yoked"

                    Case Else
                        ' Pant facings are always split into pairs. Skirt facings depend on
                        ' LClosure instead.
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
        End Select

        ' The pant list is closed before the pocket builder opens its own list.
        CreateBulletList(sBodyText)

        'Get Pocket Pieces
        GetPocketsNumToCut(sBodyText)

        'Style Hems
        GetHemlinesNumToCut(sBodyText)
    End Sub

#End Region

#Region "Skirts"
    ''' <summary>
    ''' Skirt pieces by LStyle, then the stretch yoke, inset hem, waist finish, gusset and train,
    ''' all in one list.
    ''' </summary>
    Friend Sub GetPMKSkirtsNumToCut(ByRef sBodyText As String)
        ' The skirt list holds the skirt body, the stretch yoke or inset panels, the waist finish,
        ' the gusset and the train, and it closes before the pocket list opens.
        SetBulletListCounter(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Yoked"
                ' For skirts, no closure (0) or a side-seam zipper keeps the front on the fold. A
                ' center-back zipper splits the back. Other closures split the front instead.
                Select Case udtStyle.LClosure
                    ' For example, LClosure CenterBackZipper gives "Yoke Front: Cut 1 on fold" and
                    ' "Yoke Back: Cut 2".
                    Case eBttmClosures.CenterBackZipper
                        AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                    ' Without a center-back zipper the yoke back stays on the fold.
                    Case 0, eBttmClosures.SideSeamZipper
                        AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                    ' Any closure value not matched above splits the yoke front and keeps the yoke
                    ' back on the fold.
                    Case Else
                        AppendBulletItemArrow("blue", "Yoke Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                End Select
                Select Case udtStyleText.LYoke
                    ' A draped yoke skirt lists three single pieces, whatever LClosure is.
                    Case "Draped"
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Right Back: Cut 1", sBodyText)
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Left Back: Cut 1", sBodyText)
                    Case "Straight", "Gathered"
                        ' Both the front and the back of this yoke skirt are chosen from LClosure,
                        ' in two separate Selects.
                        Select Case udtStyle.LClosure
                            Case 0, eBttmClosures.SideSeamZipper
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select
                        Select Case udtStyle.LClosure
                            Case eBttmClosures.CenterBackZipper
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End Select
                    Case "Gored"
                        Select Case udtStyle.NumGores
                            ' Six gores list four lines: front, side front, back and side back.
                            Case eNumGores.Six
                                Select Case udtStyle.LClosure
                                    Case 0, eBttmClosures.SideSeamZipper
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.LClosure
                                    Case eBttmClosures.CenterBackZipper
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                            ' Eight gores add a center front and a center back, for six lines.
                            Case eNumGores.Eight
                                Select Case udtStyle.LClosure
                                    Case 0, eBttmClosures.SideSeamZipper
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.LClosure
                                    Case eBttmClosures.CenterBackZipper
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)
                                AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select
                    ' A handkerchief or circle yoke skirt is one two-piece line.
                    Case "Handkerchief", "Circle" 'circle, handkerchief skirt
                        AppendBulletItemArrow("blue", "Yoke Skirt Style: " & udtStyleText.LYoke & ": Cut 2", sBodyText)
                End Select
            ' Contoured skirts list four pieces. Only the front and the back follow the closure
            ' and train rules.
            Case "Contoured"
                Select Case udtStyle.LClosure
                    Case 0, eBttmClosures.SideSeamZipper
                        AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case eBttmClosures.CenterBackZipper
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        ' TrainStyle 2 splits the back even without a center-back zipper.
                        If udtStyle.TrainStyle = 2 Then
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        End If
                End Select
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            ' A NumGores value other than Six or Eight lists no gored pieces.
            Case "Gored"
                Select Case udtStyle.NumGores
                    Case eNumGores.Six
                        Select Case udtStyle.LClosure
                            Case 0, eBttmClosures.SideSeamZipper
                                AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        End Select
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.LClosure
                            Case eBttmClosures.CenterBackZipper
                                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = 2 Then
                                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                    Case eNumGores.Eight
                        Select Case udtStyle.LClosure
                            Case 0, eBttmClosures.SideSeamZipper
                                AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                        End Select
                        AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.LClosure
                            Case eBttmClosures.CenterBackZipper
                                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = 2 Then
                                    AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
                        AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
                End Select
            ' Ruched skirts list six pieces. Their back has no TrainStyle check.
            Case "Ruched"
                Select Case udtStyle.LClosure
                    Case 0, eBttmClosures.SideSeamZipper
                        AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Center Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Front: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case eBttmClosures.CenterBackZipper
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemArrow("blue", "Center Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Back: Cut 2", sBodyText)
            ' Side Panel lists all three pieces in pairs, whatever the closure.
            Case "Side Panel"
                AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Side Panel: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
            ' Eight Panel lists eight skirt panels and eight facings, the same as for the dress
            ' skirt.
            Case "Eight Panel"
                AppendBulletItemArrow("blue", "Skirt: Cut 8", sBodyText)
                AppendBulletItemArrow("blue", "Skirt Facing: Cut 8", sBodyText)
            Case "Shirred"
                AppendBulletItemArrow("blue", "Shirred Skirt: Cut 2", sBodyText)
            Case "Circle"
                AppendBulletItemArrow("blue", "Circle Skirt: Cut 2", sBodyText)
            Case "Handkerchief"
                AppendBulletItemArrow("blue", "Handkerchief Skirt: Cut 2", sBodyText)
            Case "Slash Waist"
                AppendBulletItemArrow("blue", "Slash Waist Skirt: Cut 1", sBodyText)
            ' Tiered always lists a yoke front on the fold and a split yoke back, whatever
            ' LClosure is.
            Case "Tiered"
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Tier 2 Back: Cut 2", sBodyText)
                ' The same tier rule as dress skirts: NumTiers 3, 4 or 5 lists 2, 3 or 4 tiers.
                If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                    AppendBulletItemArrow("blue", "Tier 3 Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = 5 Then
                    AppendBulletItemArrow("blue", "Tier 4 Front: Cut 2", sBodyText)
                    AppendBulletItemArrow("blue", "Tier 4 Back: Cut 2", sBodyText)
                End If
            Case "Puzzle"
                ' Skirt Puzzle lists six paired sections, which differs from the dress-skirt
                ' Puzzle.
                AppendBulletItemArrow("blue", "Section 1: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 2: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 3: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 4: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 5: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Section 6: Cut 2", sBodyText)
            ' Asymmetrical skirts list single fronts, a godet, a split back and yokes with
            ' facings.
            Case "Asymmetrical"
                AppendBulletItemArrow("blue", "Left Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Right Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)
                AppendBulletItemArrow("blue", "Godet: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)
            Case "Flounced"
                AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    ' For example, a Petal flounce with NumTiers 3 prints "Flounce: Cut 6".
                    Case "Handkerchief", "Petal"
                        AppendBulletItemArrow("blue", "Flounce: Cut " & udtStyle.NumTiers * 2 & "", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Flounce: Cut " & udtStyle.NumTiers & "", sBodyText)
                End Select
            ' A Cabana flounce other than "Circular" or "Gathered" adds no flounce line.
            Case "Cabana"
                AppendBulletItemArrow("blue", "Upper Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Lower Front: Cut 1", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        AppendBulletItemArrow("blue", "Flounce: Cut 1", sBodyText)
                    Case "Gathered"
                        AppendBulletItemArrow("blue", "Flounce: Cut 2", sBodyText)
                End Select
            ' Each Sarong piece line carries its own lining count.
            Case "Sarong"
                AppendBulletItemArrow("blue", "Right Front: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("blue", "Left Front: Cut 1; Cut 1 lining", sBodyText)
                AppendBulletItemArrow("blue", "Tie End: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
            Case "Chevron"
                AppendBulletItemArrow("blue", "Yoke Front: Cut 1 on fold", sBodyText)
                ' For example, NumTiers 3 gives "Front Chevrons: Cut 5 on fold".
                AppendBulletItemArrow("blue", "Front Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case eBttmClosures.CenterBackZipper
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 2", sBodyText)
                        ' A center-back zipper doubles the back chevrons and drops the fold. For
                        ' example, NumTiers 2 gives "Cut 8".
                        AppendBulletItemArrow("blue", "Back Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2 & "", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Yoke Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemArrow("blue", "Back Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                End Select
            ' An LStyle not listed above gets the basic front and back. The front is on the fold
            ' for LClosure 0 or SideSeamZipper, and the back is split by CenterBackZipper or
            ' TrainStyle 2.
            Case Else
                Select Case udtStyle.LClosure
                    Case 0, eBttmClosures.SideSeamZipper
                        AppendBulletItemArrow("blue", "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case eBttmClosures.CenterBackZipper
                        AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                    Case Else
                        If udtStyle.TrainStyle = 2 Then
                            AppendBulletItemArrow("blue", "Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                        End If
                End Select
        End Select

        'Inset Hem Style     
        Select Case udtStyleText.LStyle
            ' "Stretch Yoke" is not a case in the list above, so it gets the basic front and back
            ' from Case Else, plus this yoke.
            Case "Stretch Yoke"
                AppendBulletItemArrow("blue", "Yoke: Cut 1 on fold", sBodyText)
            ' For example, "Inset Hem" with InsetPleats 2 lists the basic front and back from Case
            ' Else, then "Inset Panel: Cut 1".
            Case "Inset Hem"
                Select Case udtStyle.InsetPleats
                    Case 1
                        AppendBulletItemArrow("blue", "Inset Panel: Cut 2", sBodyText)
                    Case 2
                        AppendBulletItemArrow("blue", "Inset Panel: Cut 1", sBodyText)
                End Select
        End Select

        ' LWaist 1 adds a waistband and LWaist 2 adds facings. Other waists add neither.
        Select Case udtStyle.LWaist
            ' A skirt waistband is a single piece with interfacing, with no closure check.
            Case 1
                AppendBulletItemArrow("blue", "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case 2
                ' The facings follow the same closure rules as the skirt front and back.
                Select Case udtStyle.LClosure
                    Case 0, eBttmClosures.SideSeamZipper
                        AppendBulletItemArrow("blue", "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
                ' The back facing is split only for CenterBackZipper, with its interfacing count
                ' matching the split.
                Select Case udtStyle.LClosure
                    Case eBttmClosures.CenterBackZipper
                        AppendBulletItemArrow("blue", "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemArrow("blue", "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select
        End Select

        'Gusset Piece
        If udtStyle.LClosure = 22 Then
            AppendBulletItemArrow("blue", "Gusset: Cut 2", sBodyText)
        End If

        ' A train adds the train, its lining and a grosgrain template.
        If udtStyle.TrainStyle = 100 Then
            AppendBulletItemArrow("blue", " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            AppendBulletItemArrow("blue", " Template: Cut 1 from grosgrain", sBodyText)
        End If
        ' The skirt list is closed before the pocket and hem lists open.
        CreateBulletList(sBodyText)

        'Get Pocket Pieces
        GetPocketsNumToCut(sBodyText)

        'Style Hems/Facings
        GetHemlinesNumToCut(sBodyText)
    End Sub
#End Region

#Region "Accessories"
    ''' <summary>
    ''' Accessory pieces and supplies are fixed per UStyle and come in one list. An unknown
    ''' accessory style opens and closes an empty list.
    ''' </summary>
    Friend Sub GetPMKAccessoriesNumToCut(ByRef sBodyText As String)
        ' The accessory list holds both pieces and supplies, because GetPMKNotions has no
        ' accessory case to list zippers or buttons separately.
        SetBulletListCounter(sColSpan, sBodyText)

        ' Style names must match exactly. An unmatched UStyle leaves the list empty apart from its
        ' open and close.
        Select Case udtStyleText.UStyle
            ' Bath Wrap lists body pieces and the elastic length rule as plain text, so no
            ' measurement is read.
            Case "Bath Wrap"
                AppendBulletItemArrow("blue", "Front: Cut2", sBodyText)
                AppendBulletItemArrow("blue", "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemArrow("blue", "Belt: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "3/4 in Elastic: Cut 2 to 3 in shorter than back width", sBodyText)
            ' Neck Roll mixes a fabric piece count with a stuffing supply line.
            Case "Neck Roll"
                AppendBulletItemArrow("blue", "Neck Roll: Cut 3 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 1 or 2, as desired, in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Fiberfill to stuff", sBodyText)
            Case "Neck Pillow"
                AppendBulletItemArrow("blue", "Neck Pillow: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Fiberfill: enough to stuff pillow", sBodyText)
            Case "Eye Mask"
                AppendBulletItemArrow("blue", "Mask: Cut 1 in fashion fabric, 1 lining, 1 interfacing", sBodyText)
            Case "Bath Mitt"
                AppendBulletItemArrow("blue", "Bath Mitt: Cut 2 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Lining: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Batting: Cut 4", sBodyText)
                AppendBulletItemArrow("blue", "Bias Binding", sBodyText)
            ' Turban lists its elastic and button as fixed text lines rather than computed
            ' notions.
            Case "Turban"
                AppendBulletItemArrow("blue", "Turban: Cut 2 of fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Small length of Elastic", sBodyText)
                AppendBulletItemArrow("blue", "1 button", sBodyText)
            ' Evening Gloves list four piece types. Fork pieces are the most numerous, at 6.
            Case "Evening Gloves"
                AppendBulletItemArrow("blue", "Gloves Base: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Thumb: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Fork: Cut 6", sBodyText)
                AppendBulletItemArrow("blue", "Cuff: Cut 4", sBodyText)
            Case "Thumbed Mitts"
                AppendBulletItemArrow("blue", "Mitt: Cut 4", sBodyText)
            Case "Chapel Mitts"
                AppendBulletItemArrow("blue", "Mitt: Cut 2 on fold", sBodyText)
            ' Each Sun Hat line gives counts in fashion fabric, lining and interfacing together.
            Case "Sun Hat"
                AppendBulletItemArrow("blue", "Crown: Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                AppendBulletItemArrow("blue", "Brim: Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Band: Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"
                AppendBulletItemArrow("blue", "Hood: Cut 1 in fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                AppendBulletItemArrow("blue", "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
            ' The clutch and the purse share one identical piece list.
            Case "Scalloped Clutch", "Scalloped Purse"
                AppendBulletItemArrow("blue", "Back and Flap: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Front: Cut 1 on fold in fashion fabric; cut 2 on fold in lining; cut 2 on fold in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Flap Facing: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Base: Cut 1 on fold in fashion fabric; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Tab: Cut 2 in fashion fabric; cut 1 in interfacing", sBodyText)
            Case "Gathered Clutch"
                AppendBulletItemArrow("blue", "Bag Body: Cut 2 in fashion fabric; cut 2 in lining; cut 2 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Bottom: Cut 1 in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Side: Cut 2 in fashion fabric, cut 2 in lining; cut 2 in interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Bag Top Band: Cut 4 in fashion fabric; cut 2 in interfacing", sBodyText)
            Case "Reticule"
                AppendBulletItemArrow("blue", "Barrel Reticule: Cut 4; cut 4 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Ruffle (Optional): Cut 2", sBodyText)
            Case "Hand Warmer"
                AppendBulletItemArrow("blue", "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                AppendBulletItemArrow("blue", "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Muff Flap: Cut 2", sBodyText)
                AppendBulletItemArrow("blue", "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            ' Garment Bag lists its zipper as a supply line here, since accessories never reach
            ' the Notions zipper logic.
            Case "Garment Bag"
                AppendBulletItemArrow("blue", "Garment Bag Lower Front and Back: Cut 2 on fold of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Garment Bag Upper Front and Back: Cut 4 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Garment Bag Top: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Garment Bag Side: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Long Zipper", sBodyText)
                AppendBulletItemArrow("blue", "Short piece of Ribbon, if desired", sBodyText)
            Case "Bottle Carrier"
                AppendBulletItemArrow("blue", "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Locker Caddy"
                AppendBulletItemArrow("blue", "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                AppendBulletItemArrow("blue", "Ribbon for hangers", sBodyText)
            Case "Chair Caddy"
                AppendBulletItemArrow("blue", "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            ' Laptop Case sizes are left to the pattern piece and the bag, so no length is
            ' computed.
            Case "Laptop Case"
                AppendBulletItemArrow("blue", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                AppendBulletItemArrow("blue", "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                AppendBulletItemArrow("blue", "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            Case "Laptop Sleeve"
                AppendBulletItemArrow("blue", "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Hook and Loop tape", sBodyText)
            Case "Gadget Case"
                AppendBulletItemArrow("blue", "Case Body: Cut 2 of fabric", sBodyText)
                AppendBulletItemArrow("blue", "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Strap: Cut 4 of fabric, 2 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Small piece of Hook and Loop tape", sBodyText)
            Case "Phone/MP3 Case"
                AppendBulletItemArrow("blue", "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            Case "Armband Case"
                AppendBulletItemArrow("blue", "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemArrow("blue", "Armband: Cut 2", sBodyText)
            ' The Laundry Bag drawstring can be cut or bought, and both choices share one line.
            Case "Laundry Bag"
                AppendBulletItemArrow("blue", "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                AppendBulletItemArrow("blue", "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            Case "Yoga Mat Bag"
                AppendBulletItemArrow("blue", "Yoga Mat Bag: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                AppendBulletItemArrow("blue", "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
        End Select
        ' Accessories get no pocket or hem lists.
        CreateBulletList(sBodyText)
    End Sub

#End Region

End Module
