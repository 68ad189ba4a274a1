''' <summary>
''' Builds the sewing-guide steps for collection garments (shoulder seams, sideseams and Katori
''' style lines) by appending text to the caller's sBodyText and then placing an illustration. Each
''' routine follows one call order: bump giStepCounter, insert the divider and step title, open a
''' list with SetListCounter, append items, close it with CreateNumberedList, then call
''' PlaceImageWithCaptionAbove. Both the instruction text and the image are chosen from the globals
''' udtStyle, udtStyleText, udtSetting, giGarmentType and gbShirtSleeve. sCollection only names a
''' subfolder under COLLECTIONS for collection-specific images. The module-level sStepTitle and
''' sImageName are overwritten by each routine that runs.
''' </summary>
Module modCollectionsGSGeneral
    Private sStepTitle As String
    ''' <summary>
    ''' Holds the image path picked by the current routine; the image-selection block sets it just
    ''' before PlaceImageWithCaptionAbove reads it.
    ''' </summary>
    Private sImageName As String = ""
    ''' <summary>
    ''' Passed as the span argument to each SetListCounter call, so all three steps open their lists
    ''' with the same value.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Adds the "Sew Shoulder Seams" step. Sleeve styles 22 and 23 get one seam running from sleeve
    ''' hem to neck. Every other sleeve style gets a shoulder seam, and the asymmetrical and
    ''' one-shoulder kaftans also get a LEFT sideseam. sBodyText is ByRef because every helper
    ''' appends to it.
    ''' </summary>
    Friend Sub SewCollectionsShoulderSeams(ByRef sBodyText As String, sCollection As String)

        sStepTitle = "Sew Shoulder Seams"

        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        ' The text branches on SleeveStyle first, while the image below branches on style name
        ' first. A "Kaftan 1" with sleeve style 22 therefore gets the combined-seam text but the
        ' Kaftan11 image.
        Select Case udtStyle.SleeveStyle

            Case 22, 23

                AppendListItem("Pin garment FRONT and BACK with RIGHT sides together matching the shoulder/sleeve seam.", sBodyText)
                AppendListItem("Stitch from sleeve hem edge to neck edge along the seamline.", sBodyText)

            Case Else

                AppendListItem("With RIGHT sides together, pin the FRONT to the BACK matching the shoulder seams.", sBodyText)
                AppendListItem("Stitch from shoulder edge to neck edge along the seamline.", sBodyText)

                ' This is only reached for sleeve styles other than 22 and 23. These two kaftans
                ' get LEFT sideseam items here, and SewCollectionsSheathSideseams also lists LEFT
                ' sideseam items for them.
                Select Case udtStyleText.UStyle
                    Case "Kaftan Asymmetrical", "Kaftan One Shoulder"
                        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK matching the LEFT sideseams.", sBodyText)
                        AppendListItem("Stitch the LEFT sideseam from the hemline to the armhole.", sBodyText)
                End Select

        End Select

        ' This item is appended after whichever branch ran, so it is always the last numbered
        ' item. Sleeve 22 gives 3 items; "Kaftan One Shoulder" with sleeve 10 gives 5.
        AppendListItem("Apply desired seam finish and press shoulder seams flat.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Precedence runs style name, then SleeveStyle, then gbShirtSleeve, then ShoulderPlacket,
        ' then giGarmentType and BDarts. Every Select has a Case Else, so sImageName is assigned
        ' on every path. Only the named kaftans read from the per-collection folder; all other
        ' images come from the shared Seams folder and ignore sCollection.
        Select Case udtStyleText.UStyle
            Case "Kaftan Asymmetrical"
                ' UClosure 5 selects the INV-prefixed file and any other value selects the
                ' NC-prefixed one.
                Select Case udtStyle.UClosure
                    Case 5
                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\INVKaftanAsymmetrical.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\NCKaftanAsymmetrical.png"
                End Select
            Case "Kaftan One Shoulder"
                Select Case udtStyle.UClosure
                    Case 5
                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\INVKaftanOneShoulder.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\NCKaftanOneShoulder.png"
                End Select
            Case "Kaftan 1"
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan11.png"
            Case "Kaftan 2"
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan22.png"
            Case Else
                ' Sleeve styles 20 and 22/23 choose between placket and plain images by
                ' ShoulderPlacket alone. gbShirtSleeve is consulted only for other sleeve styles.
                Select Case udtStyle.SleeveStyle
                    Case 20
                        If udtStyle.ShoulderPlacket Then
                            sImageName = udtImagePath.GuideSheets & "Seams\OversizedShoulderPlacket.png"
                        Else
                            sImageName = udtImagePath.GuideSheets & "Seams\OversizedShoulderSeams.png"
                        End If

                    Case 22, 23
                        If udtStyle.ShoulderPlacket Then
                            sImageName = udtImagePath.GuideSheets & "Seams\DolmanShoulderPlacket.png"
                        Else
                            sImageName = udtImagePath.GuideSheets & "Seams\DolmanShoulderSeams.png"
                        End If

                    Case Else
                        ' A shirt sleeve takes the oversized seams image even when ShoulderPlacket
                        ' is set.
                        If gbShirtSleeve Then
                            sImageName = udtImagePath.GuideSheets & "Seams\OversizedShoulderSeams.png"
                        Else
                            If udtStyle.ShoulderPlacket Then
                                sImageName = udtImagePath.GuideSheets & "Seams\ShoulderPlacket.png"
                            Else
                                ' Example: sleeve 10, gbShirtSleeve False, ShoulderPlacket False,
                                ' giGarmentType 4, BDarts 0 gives ShoulderSeamsEase.png. The same
                                ' garment with BDarts 2, or with any garment type other than 4,
                                ' gives ShoulderSeams.png.
                                Select Case giGarmentType
                                    Case 4
                                        Select Case udtStyle.BDarts
                                            Case 0
                                                sImageName = udtImagePath.GuideSheets & "Seams\ShoulderSeamsEase.png"
                                            Case Else
                                                sImageName = udtImagePath.GuideSheets & "Seams\ShoulderSeams.png"
                                        End Select
                                    Case Else
                                        sImageName = udtImagePath.GuideSheets & "Seams\ShoulderSeams.png"
                                End Select
                            End If
                        End If

                End Select
        End Select

        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Adds the "Sew Sideseams" step. Zipper handling depends on UClosure 5 combined with
    ''' udtSetting.ZipperType, and the asymmetrical and one-shoulder kaftans sew only the LEFT
    ''' sideseam here. Only the four kaftan styles get an image; any other style passes an empty
    ''' name.
    ''' </summary>
    Friend Sub SewCollectionsSheathSideseams(ByRef sBodyText As String, sCollection As String)

        ' Fetched once up front; only the two asymmetrical/one-shoulder kaftan image names use it,
        ' as a file-name prefix.
        Dim sClosureAbbr As String = GetGSUpperSideClosureAbbr()
        sStepTitle = "Sew Sideseams"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Kaftan Asymmetrical", "Kaftan One Shoulder"
                ' The note appears before the list only for these two kaftans with UClosure 5 and
                ' ZipperType 0 or 1. Example: ZipperType 1 shows the note, while ZipperType 3
                ' shows none and falls to the basting branch below.
                If (udtStyle.UClosure = 5) And (udtSetting.ZipperType = 0 Or udtSetting.ZipperType = 1) Then
                    InsertNote("Make the LEFT sideseam as described and insert the zipper prior to sewing the RIGHT sideseam.", sBodyText)
                End If
        End Select

        SetListCounter(True, sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Kaftan 1"
                AppendListItem("With WRONG sides together, topstitch along the sideseams as shown.", sBodyText)
            Case "Kaftan Asymmetrical", "Kaftan One Shoulder"
                Select Case udtStyle.UClosure
                    Case 5
                        ' ZipperType 2 adds no items, so these kaftans get an empty numbered list
                        ' and no note. ZipperType 3 bastes the whole LEFT seam. Any other value
                        ' stitches up to the zipper marking and bastes the rest.
                        Select Case udtSetting.ZipperType
                            Case 2
                                '                        nothing goes here
                            Case 3
                                AppendListItem("With RIGHT sides together, BASTE the front to the back along the LEFT sideseam from the hemline to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish that allows the seam to be pressed open.", sBodyText)
                                AppendListItem("Press the sideseam open.", sBodyText)
                            Case Else
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the hemline to the zipper marking.", sBodyText)
                                AppendListItem("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish that allows the seam to be pressed open.", sBodyText)
                                AppendListItem("Press the sideseam open.", sBodyText)
                        End Select
                    Case Else
                        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the LEFT sideseam matching marking symbols and hiplines.", sBodyText)
                        AppendListItem("Stitch along the seamline from the hemline to the armhole.", sBodyText)
                        AppendListItem("Apply desired seam finish.", sBodyText)
                        AppendListItem("Press the sideseam.", sBodyText)
                End Select
            Case Else
                ' For all other styles with UClosure 5, the RIGHT seam is always stitched in full.
                ' ZipperType then decides the LEFT seam: 2 adds no LEFT item, 3 bastes it fully,
                ' and any other value stitches it to the marking and then bastes.
                Select Case udtStyle.UClosure
                    Case 5
                        Select Case udtSetting.ZipperType
                            Case 2
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish.", sBodyText)
                                AppendListItem("Press the sideseam.", sBodyText)
                            Case 3
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                AppendListItem("With RIGHT sides together, BASTE the front to the back along the LEFT sideseam from the hemline to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish.", sBodyText)
                                AppendListItem("Press the sideseam.", sBodyText)
                            Case Else
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the RIGHT sideseam from the hemline to the armhole.", sBodyText)
                                AppendListItem("With RIGHT sides together, stitch the front to the back along the LEFT sideseam from the hemline to the zipper marking.", sBodyText)
                                AppendListItem("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)
                                AppendListItem("Apply desired seam finish.", sBodyText)
                                AppendListItem("Press the sideseam.", sBodyText)
                        End Select
                    ' Without closure 5, both sideseams are sewn together as one set of items.
                    Case Else
                        AppendListItem("With RIGHT sides together, pin the FRONT to the BACK at the sideseams matching marking symbols and hiplines.", sBodyText)
                        AppendListItem("Stitch along the seamline from the hemline to the armhole.", sBodyText)
                        AppendListItem("Apply desired seam finish.", sBodyText)
                        AppendListItem("Press sideseams.", sBodyText)
                End Select
        End Select


        ' Styles not named here place no image in this routine.
        Select Case udtStyleText.UStyle
            Case "Kaftan Asymmetrical"
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\" & sClosureAbbr & "KaftanAsymmetrical.png"
            Case "Kaftan One Shoulder"
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\" & sClosureAbbr & "KaftanOneShoulder.png"
            Case "Kaftan 1"
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan12.png"
            Case "Kaftan 2"
                ' Although it sits in the image block, this item is appended before
                ' CreateNumberedList, so it still lands in the list. With UClosure other than 5 it
                ' becomes the fifth item.
                AppendListItem("Finish sleeve hem, as desired.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan23.png"
            Case Else
                ' Clearing the module-level name stops a path left by an earlier step from being
                ' shown again.
                sImageName = ""
        End Select

        CreateNumberedList(sBodyText)

        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

    ''' <summary>
    ''' Adds the "Sew Katori Seams" step with three fixed items for every style, then picks the
    ''' image by Katori style name. For the double style, FDarts decides between the center and
    ''' waist variants.
    ''' </summary>
    Friend Sub SewKatoriSeams(ByRef sBodyText As String, sCollection As String)

        sStepTitle = "Sew Katori Seams"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitle(sStepTitle, sBodyText)

        SetListCounter(True, sColSpan, sBodyText)

        AppendListItem("With RIGHT sides together, stitch the Katori style lines as shown.", sBodyText)
        AppendListItem("Clip curves where needed.", sBodyText)
        AppendListItem("Apply desired seam finishes and press seams.", sBodyText)

        CreateNumberedList(sBodyText)

        ' Example: "Katori Blouse Double" with FDarts 100 gives KatoriDoubleCenter.png. Any other
        ' FDarts value, including 0, gives KatoriDoubleWaist.png.
        Select Case udtStyleText.UStyle
            Case "Katori Blouse Single"
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriSingle.png"
            Case "Katori Blouse Double"
                Select Case udtStyle.FDarts
                    Case 100
                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriDoubleCenter.png"
                    Case Else
                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriDoubleWaist.png"
                End Select
            Case "Katori Blouse Center"
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriCenter.png"
        End Select

        PlaceImageWithCaptionAbove(sImageName, "")

    End Sub

End Module
