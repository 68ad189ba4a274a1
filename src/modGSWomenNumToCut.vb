' Builds the cut-and-sew sections of a garment guide for the current garment: the sewing-step
' guide, the list of patterns to cut, and the notions (zippers, buttons, lacing, elastic) the
' garment needs. Every routine appends to the one sBodyText string passed by reference. The
' choices come from shared state: giGarmentType and the udtStyleText, udtStyle, udtSetting,
' udtMeas and udtGlobal records. GetPMBNumToCut calls the cut list, the notions and the right/left
' cut step, in that order. Notions are worked out in two passes: closure and waistband settings
' become a front code, a back code and zipper lengths, and each code is then written as its own
' bullet list.
Imports CADEngineCameo.NET

Imports PLUSManaged.Commands.Use

Partial Module modGSWomenNumToCut
    ''' <summary>
    ''' Column span passed to SetBulletListCounter for both the Notions and the Back Notions lists.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Picks the step guide for the garment type. The Fitting Top and Fitting Pants styles get the
    ''' fitting-garment guide. Other styles of these types fill their steps array first and then
    ''' call their guide-sheet routine. Garment types with no case here, such as Bodice, Belt or
    ''' Accessories, add nothing.
    ''' </summary>
    Friend Sub FillGSPMBArrays(ByRef sBodyText As String)

        Dim sStyleName As String

        Select Case giGarmentType
            ' All five top-type garments share the top steps array and the sheath guide-sheet
            ' routine.
            Case eGarment.Blouse, eGarment.Dress, eGarment.Jacket, eGarment.Jumpsuit, eGarment.Sheath
                sStyleName = udtStyleText.UStyle
                Select Case sStyleName
                    Case Is = "Fitting Top"
                        Call PMBFitGarmentGuide(sBodyText)
                    Case Else
                        Call FillTopStepsArray()
                        Call SheathGuideSheetSteps(sBodyText)
                End Select
            Case eGarment.Pants
                sStyleName = udtStyleText.UStyle
                Select Case sStyleName
                    Case Is = "Fitting Pants"
                        Call PMBFitGarmentGuide(sBodyText)
                    Case Else
                        Call FillPantsStepsArray()
                        Call PantGuideSheetSteps(sBodyText)
                End Select
            Case eGarment.Skirt
                Call FillSkirtsStepsArray()
                Call SkirtGuideSheetSteps(sBodyText)
        End Select
    End Sub
    ''' <summary>
    ''' Writes patterns to cut, then notions, then the right/left cut section, in that order;
    ''' accessories skip the last one.
    ''' </summary>
    Friend Sub GetPMBNumToCut(ByRef sBodyText As String)

        Call GetNumToCut(sBodyText)

        Call GetPMBNotions(sBodyText)

        If giGarmentType <> eGarment.Accessories Then
            Call CutRightLeftPatterns(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' The fitting styles are tested before the garment type, so any Fitting Top or Fitting Pants
    ''' style uses the sloper list. A garment type with no case below, such as Bodice or Belt, gets
    ''' only the divider and heading.
    ''' </summary>
    Private Sub GetNumToCut(ByRef sBodyText As String)

        Call InsertImageDivider()
        Call InsertGSHeading("Patterns to Cut", sBodyText)
        Select Case udtStyleText.UStyle
            Case Is = "Fitting Top", "Fitting Pants"
                Call GetPMBSlopersNumToCut(sBodyText)
            Case Else
                Select Case giGarmentType
                    Case eGarment.Dress
                        Call GetPMBDressesNumToCut(sBodyText)
                    Case eGarment.Blouse
                        Call GetPMBBlousesNumToCut(sBodyText)
                    Case eGarment.Jacket
                        Call GetPMBJacketsNumToCut(sBodyText)
                    Case eGarment.Sheath
                        Call GetPMBSheathsNumToCut(sBodyText)
                    Case eGarment.Jumpsuit
                        Call GetPMBJumpsuitsNumToCut(sBodyText)
                    Case eGarment.Pants
                        Call GetPMBPantsNumToCut(sBodyText)
                    Case eGarment.Skirt
                        Call GetPMBSkirtsNumToCut(sBodyText)
                    Case eGarment.Accessories
                        Call GetPMBAccessoriesNumToCut(sBodyText)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Front codes: 1 lists zipper lengths, 2 a button size, 3 lacing options, 4 peasant casing and
    ''' elastic. Back codes: 1 lists zipper lengths, 2 a button size. The lengths are Integer
    ''' variables, so each product of measurements and dUnits is rounded to a whole number when
    ''' assigned, with halves going to the even number.
    ''' </summary>
    Friend Sub GetPMBNotions(ByRef sBodyText As String)

        ' A length of zero means no zipper of that kind, and the listing steps skip any zero
        ' length.
        Dim iZipCenterFront As Integer
        Dim iZipCenterBack As Integer
        Dim iZipSide As Integer

        ' A notion type of 0 suppresses the whole Notions section, unless an elastic waist is set.
        Dim iNotionType As Integer
        Dim iBackNotionType As Integer
        Dim bAddElastic As Boolean = False
        Dim nElasticYds As Double

        Select Case giGarmentType
            ' A bodice never sets a front code, so only Back Notions appears. The back code is 1
            ' for every bodice style, but only the listed styles get a length. Any other style
            ' gets a heading with no zipper line.
            Case eGarment.Bodice
                Select Case udtStyleText.UStyle
                    Case Is = "Fitting Dress", "Bodice Sloper", "Strapless Bodice", "Strapless Fitting Dress", "Fitting Top"
                        ' Example: Cb 16, HipDepth 8 and dUnits 1 give a back zipper of 24.
                        iZipCenterBack = (udtMeas.Cb +
                                          udtSetting.HipDepth) *
                                           udtGlobal.dUnits
                    Case Is = "Fitting Pants", "Fitting Skirt"
                        ' Example: HipDepth 8 less CbDrop 1 gives a side zipper of 7 at dUnits 1.
                        iZipSide = (udtSetting.HipDepth -
                                    udtSetting.CbDrop) *
                                    udtGlobal.dUnits
                End Select

                iBackNotionType = 1
            Case eGarment.Blouse, eGarment.Dress, eGarment.Jacket, eGarment.Jumpsuit, eGarment.Sheath
                Select Case udtStyleText.UStyle
                    ' These styles skip both closure settings, so they get no zipper length and no
                    ' back notion.
                    Case Is = "Bustier", "Victorian"
                        iNotionType = 3
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 3
                                'front zipper
                                iZipCenterFront = (udtMeas.Cf -
                                                    udtSetting.FNeckDepth +
                                                  udtSetting.HipDepth) *
                                                  udtGlobal.dUnits
                                iNotionType = 1
                            Case 1, 2, 7, 8
                                iNotionType = 2
                            Case Else
                                iNotionType = 0
                        End Select

                        ' The back closure is read apart from the front one, so a top can produce
                        ' both a Notions and a Back Notions section.
                        Select Case udtStyle.BClosure
                            Case 1
                                'back zipper
                                iZipCenterBack = (udtMeas.Cb -
                                                  udtSetting.BNeckDepth +
                                                  udtSetting.HipDepth) *
                                                  udtGlobal.dUnits
                                iBackNotionType = 1
                            Case 3
                                iBackNotionType = 2
                        End Select
                End Select

                ' This runs after the closure mapping. It overrides the front code with 4, which
                ' drops any front zipper or button line, but it keeps any back code already set.
                Select Case udtStyleText.UStyle
                    Case Is = "Peasant", "Empire Peasant"
                        iNotionType = 4
                End Select


            Case eGarment.Pants
                ' Each zipper closure subtracts a different drop from hip depth. An elastic
                ' closure also takes code 1, using the back drop.
                Select Case udtStyle.LClosure
                    Case eLClos.SideZipper, eLClos.SideZipperWBs
                        'side zipper
                        iZipSide = (udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                        iNotionType = 1
                    Case eLClos.BackZipper
                        iZipSide = (udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits
                        iNotionType = 1
                    Case eLClos.Elastic
                        iZipSide = (udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits
                        iNotionType = 1
                    Case Else
                        ' Only a Sailor style with none of the listed closures gets buttons.
                        Select Case udtStyleText.LStyle
                            Case Is = "Sailor"
                                iNotionType = 2
                            Case Else
                                iNotionType = 0
                        End Select
                End Select

                ' The waistband is checked apart from the closure, so an elastic waist brings up
                ' the Notions section even when the front code is 0.
                Select Case udtStyle.LWaist
                    Case eLWsBnd.Elastic, eLWsBnd.ElasticBack, eLWsBnd.ElasticSides, eLWsBnd.ElasticWButtons, eLWsBnd.FabricBandWElastic
                        bAddElastic = True
                    Case Else
                        bAddElastic = False
                End Select

            Case eGarment.Skirt, eGarment.Belt
                Select Case udtStyle.LClosure
                    Case eLClos.Buttons
                        iNotionType = 2
                    Case eLClos.SideZipper
                        ' Sarong and Paper Bag styles get no zipper for a side-zipper or elastic
                        ' closure.
                        Select Case udtStyleText.LStyle
                            Case Is = "Sarong", "Paper Bag"
                                iNotionType = 0
                            Case Else
                                'side zipper
                                iZipSide = (udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                                iNotionType = 1
                        End Select
                    Case eLClos.BackZipper
                        iZipSide = (udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits
                        iNotionType = 1
                    Case eLClos.Elastic
                        Select Case udtStyleText.LStyle
                            Case Is = "Sarong", "Paper Bag"
                                iNotionType = 0
                            Case Else
                                iZipSide = (udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits
                                iNotionType = 1
                        End Select
                    Case Else
                        iNotionType = 0
                End Select

                Select Case udtStyle.LWaist
                    Case eLWsBnd.Elastic, eLWsBnd.ElasticBack, eLWsBnd.ElasticSides, eLWsBnd.ElasticWButtons, eLWsBnd.FabricBandWElastic
                        bAddElastic = True
                    Case Else
                        bAddElastic = False
                End Select

        End Select

        If iNotionType > 0 Or bAddElastic Then
            Call InsertImageDivider()
            Call InsertGSHeading("Notions", sBodyText)

            Call SetBulletListCounter(sColSpan, sBodyText)
            Select Case iNotionType
                Case 1
                    ' Invisible zippers show no computed length, only the measuring instruction.
                    ' The hip-depth note is added for every garment type except pants and skirts,
                    ' whose case is empty.
                    If udtSetting.ZipperType = eZip.Invisible Then
                        Call AppendBulletItemArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        Select Case giGarmentType
                            Case eGarment.Pants, eGarment.Skirt
                            Case Else
                                Call AppendBulletItemArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
                        End Select
                    Else
                        ' Lengths print as whole numbers followed by the lower-cased unit name.
                        ' Example: 24 in inches gives "Zipper Length:  24 inches" if sUnits is
                        ' "Inches".
                        If iZipSide <> 0 Then Call AppendBulletItemArrow("gold", "Zipper Length:  " & iZipSide & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                        If iZipCenterFront <> 0 Then Call AppendBulletItemArrow("gold", "Front Zipper Length:  " & iZipCenterFront & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                        If iZipCenterBack <> 0 Then Call AppendBulletItemArrow("gold", "Back Zipper Length:  " & iZipCenterBack & " " & udtGlobal.sUnits.ToLower & "", sBodyText)
                    End If

                    Select Case udtStyleText.LStyle
                        Case Is = "Convertible"
                            ' The hemline sum overwrites iZipSide. Example: hemlines 20 and 21 at
                            ' dUnits 1 give 41. Back Notions later reads this same variable.
                            iZipSide = (gdFHemline + gdBHemline) * udtGlobal.dUnits
                            Call AppendBulletItemArrow("gold", "Two separating zippers: Length:  " & iZipSide & " " & udtGlobal.sUnits.ToLower, sBodyText)
                        Case Is = "Sailor"
                            Call AppendBulletItemArrow("gold", "Buttons or snaps, as desired", sBodyText)
                    End Select

                Case 2
                    ' The Overalls upper style is tested before the lower style, so overalls
                    ' always get the button, size and strap lines.
                    Select Case udtStyleText.UStyle
                        Case Is = "Overalls"
                            Call AppendBulletItemArrow("gold", "Buttons or snaps, as desired", sBodyText)
                            ' Example: ButtonWidth 0.75, dUnits 2.54 and RoundUnits 1 give 1.905,
                            ' which rounds to 1.9.
                            Call AppendBulletItemArrow("gold", "Button Size:  " &
                                                               Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) &
                                                               " " & udtGlobal.sUnits.ToLower, sBodyText)
                            Call AppendBulletItemArrow("gold", "2 Bar fasteners or hook and loop tape for straps", sBodyText)
                        Case Else
                            Select Case udtStyleText.LStyle
                                Case Is = "Sailor"
                                    Call AppendBulletItemArrow("gold", "Buttons or snaps, as desired", sBodyText)
                                Case Else
                                    Call AppendBulletItemArrow("gold", "Button Size:  " &
                                                                       Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) &
                                                                       " " & udtGlobal.sUnits.ToLower, sBodyText)
                            End Select
                    End Select
                Case 3
                    Call AppendBulletItemArrow("gold", "Separating zipper or hook and eye tape or grommets and cording for lacing", sBodyText)
                Case 4
                    Call AppendBulletItemArrow("gold", "Single fold bias tape (purchased or cut from fashion fabric) or grosgrain ribbon for elastic casing", sBodyText)
                    Call AppendBulletItemArrow("gold", "Elastic for peasant neckline", sBodyText)
            End Select

            ' An elastic waist is listed here whether or not another notion raised iNotionType.
            If bAddElastic Then
                ' Units other than inches or centimeters add no elastic line.
                Select Case udtGlobal.iUnits
                    Case eMeasUnits.iInches
                        ' Inches become yards by dividing by 12 and then by 3. Example: WaistCir
                        ' 30 gives 0.8333, shown as 0.83 at RoundUnits 2. The width is shown in
                        ' inches as stored.
                        nElasticYds = Math.Round(udtMeas.WaistCir / 12 / 3, udtGlobal.RoundUnits)
                        Call AppendBulletItemArrow("gold", "Elastic:  " & nElasticYds & " yds of " & udtSetting.WaistbandWidth & " ins wide elastic ", sBodyText)
                    Case eMeasUnits.iCentimeters
                        ' In centimeter mode the value is the converted waist in centimeters, not
                        ' yards. The band width is converted and rounded the same way.
                        nElasticYds = Math.Round(udtMeas.WaistCir * udtGlobal.dUnits, udtGlobal.RoundUnits)
                        Call AppendBulletItemArrow("gold", "Elastic:  " & nElasticYds & " cms of " & Math.Round(udtSetting.WaistbandWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) &
                                 " cms wide elastic ", sBodyText)
                End Select
            End If

            ' Closes the list opened by SetBulletListCounter; every item appended between the two
            ' calls falls in this list.
            Call CreateBulletList(sBodyText)
        End If

        'back notions
        If iBackNotionType > 0 Then
            Call InsertGSHeading("Back Notions", sBodyText)
            Call SetBulletListCounter(sColSpan, sBodyText)
            Select Case iBackNotionType
                Case 1
                    ' The side length here is set for the Fitting Pants and Fitting Skirt bodice
                    ' styles, and the center-back length for the other listed bodice styles.
                    If iZipSide <> 0 Then Call AppendBulletItemArrow("gold", "Zipper Length:  " & iZipSide & " " & udtGlobal.sUnits.ToLower, sBodyText)
                    If iZipCenterBack <> 0 Then Call AppendBulletItemArrow("gold", "Back Zipper Length:  " & iZipCenterBack & " " & udtGlobal.sUnits.ToLower, sBodyText)
                Case 2
                    Call AppendBulletItemArrow("gold", "Button Size:  " & Math.Round(udtSetting.ButtonWidth * udtGlobal.dUnits, udtGlobal.RoundUnits) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                Case 3
                    Call AppendBulletItemArrow("gold", "Separating zipper or hook and eye tape or grommets and cording for lacing", sBodyText)
            End Select

            Call CreateBulletList(sBodyText)


        End If

    End Sub



End Module
