''' <summary>
''' Draws the waistband-family pattern pieces into the active CAD drawing. Most routines follow the
''' same order. They set a layer and colour and load the front and back extensions into the module
''' fields FExtension and BExtension, through WaistbandExtensions or GetExtensions. They then draw
''' the outline in a local frame whose front end sits at x = 0 and which runs toward negative x, and
''' add notches and marks. Seam allowance is added when SeamAll is positive, the piece is labelled,
''' and SeparatePieces moves it to a spot chosen by garment type and style. Band lengths come from
''' the global front and back waist lengths, and a full band spans twice their sum. The scratch
''' points and both extension fields are shared by every routine, so a routine that calls another,
''' such as ElasticWaistband calling ElasticBackWaistband, must reload any of them it reads
''' afterwards.
''' </summary>
Module modWaistbands
    ''' <summary>
    ''' Scratch points reused by every routine for each line, notch and label. A value left by an
    ''' earlier step is sometimes read on purpose: a notch's X is reused for the diamond drawn after
    ''' it, and the label point becomes the SeparatePieces target when no case assigns a new one.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Extensions past the front end (x &gt; 0) and past the far back end of a band. They are
    ''' filled by WaistbandExtensions or GetExtensions, or set directly, and they persist between
    ''' calls, so a routine that skips the fill sees the value left by the previous one.
    ''' </summary>
    Dim FExtension, BExtension As Double
    ''' <summary>
    ''' Points read only by ContouredWaistband, for the inner corners of the band's ends and the
    ''' middle of its inner arc.
    ''' </summary>
    Dim P0, P1, P2 As modStructures.Point2d

    ''' <summary>
    ''' Draws the folded straight band: 2 × (front + back waist length) long plus both extensions, 2
    ''' × WaistbandWidth tall, with the fold at WaistbandWidth. With front 7, back 8 and BExtension
    ''' 2, the band runs from x = FExtension to x = -32. Notches and end lines depend on garment
    ''' type and closure. Belt loop diamonds are added when BeltLoops is set, and the loop strip
    ''' itself is drawn after the band has been separated.
    ''' </summary>
    Friend Sub PantWaistband()
        ' 4-3-04 Slight change to Waistband Extensions to CB
        ' 4-11-05 Added FSideseam and BSideseam
        ' 12-7-06 Added Beltloops
        ' 03/20/15 Added BeltLoops for Fitting Skirt
        ' 08/30/15 Moved to modWaistbands
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)
        ' Fills the module FExtension and BExtension through ByRef parameters, and every X below
        ' that includes an extension depends on this call coming first.
        WaistbandExtensions(FExtension, BExtension)
        dpP0.X = FExtension
        dpP0.Y = 0
        ' The bottom edge spans the whole band, both extensions included, and the top edge below
        ' mirrors it at 2 × WaistbandWidth.
        dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP0.Y = udtSetting.WaistbandWidth
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth
        ' Marks the fold at half height along the full length, extensions included.
        DrawMarkings(dpP0, dpP1)

        ' buttonhole markings
        Select Case giGarmentType
            Case ModGarmentType.GtSkirt
                FExtension = 0
                ' Skirt bands get 0.25-tall notches one back length in from each end, plus a
                ' full-height notch at the middle, x = -(front + back). With front 7 and back 8
                ' the notches fall at -8, -22 and -15.
                dpP0.X = -gdBWaistLength
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 0.25
                DrawNotch(dpP0, dpP1)

                ' Mirrors the first notch, measured back from the far end at -2 × (front + back).
                dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                dpP1.Y = 0.25
                DrawNotch(dpP0, dpP1)

                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth * 2
                DrawNotch(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0
                dpP1.Y = 0
                ' For skirts x = 0 is a plain edge and CB is marked at -2 × (front + back). The
                ' last vertical closes the back extension beyond that mark.
                AddLineBP(dpP0, dpP1)

                dpP0.X = -0.125
                dpP0.Y = udtSetting.WaistbandWidth + 0.25
                DrawCBText(dpP0)

                ' The CB line sits at the seam point before the back extension, not at the band's
                ' outer end.
                dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                dpP0.Y = 0
                dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                dpP1.Y = udtSetting.WaistbandWidth * 2
                DrawCB(dpP0, dpP1)

                dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
                dpP0.Y = 0
                dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
                dpP1.Y = udtSetting.WaistbandWidth * 2
                AddLineBP(dpP0, dpP1)
            Case Else

                ' Non-skirt bands pick their notch spacing by closure. No closure and back zipper
                ' put the notches one back length from each end; front, side and other closures
                ' use one front length.
                Select Case udtStyle.LClosure
                    Case ModLClosure.NoClosures
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        ' Belt loop diamonds sit on the fold line. The first reuses the notch's X,
                        ' then come half and one and a half times the spacing from x = 0; with
                        ' back 8 they land at -8, -4 and -12. The mirrored set and the middle one
                        ' make seven in all, matching the seven loops BeltLoops draws.
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdBWaistLength + gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If
                        ' Mirrors the first notch from the far end; with front 7 and back 8 it is
                        ' at -22.
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            ' Mirrored diamonds at half and one and a half spacings from the far
                            ' end; in the same example they sit at -26 and -18, beside the notch
                            ' at -22.
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdBWaistLength + gdBWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            ' The middle diamond shares the centre notch's X, at fold height.
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If
                        ' With no closure both ends are plain cut edges, at x = 0 and x = -2 ×
                        ' (front + back).
                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    Case ModLClosure.FrontButtons, ModLClosure.FrontZipper

                        ' Front buttons and front zipper share one layout: notches one front
                        ' length from each end, so with front 7 they fall at -7 and -23.
                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        ' The front extension gets its own end line. x = 0 then becomes a CF line,
                        ' with its label just inside it.
                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        dpP0.X = -0.125
                        dpP0.Y = 0.125
                        DrawCFText(dpP0)

                        ' The back extension's end lies beyond a second CF mark at -2 × (front +
                        ' back), so each overlapping end of the band carries a CF line.
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCF(dpP0, dpP1)

                        ' dpP0.X still holds -2 × (front + back) from the CF line just drawn, so
                        ' this label sits 0.125 to its right.
                        dpP0.X += +0.125
                        dpP0.Y = 0.125
                        DrawCFText(dpP0)
                    ' Same notch and loop layout as the front closures, but only x = 0 is marked
                    ' CF. The far end at -2 × (front + back) is drawn as a plain line.
                    Case ModLClosure.OnSideZipper

                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        dpP0.X = -0.125
                        dpP0.Y = 0.125
                        DrawCFText(dpP0)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Back zipper uses the back-length spacing, draws the back extension's end,
                    ' and marks CB at -2 × (front + back). The CB label goes near x = 0, just
                    ' above the fold.
                    Case ModLClosure.BackZipper

                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdBWaistLength + gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdBWaistLength + gdBWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = -0.125
                        dpP0.Y = udtSetting.WaistbandWidth + 0.25
                        DrawCBText(dpP0)

                    ' Any other closure uses the front spacing and labels x = 0 as the side seam
                    ' instead of CF.
                    Case Else

                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength / 2)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2))
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength)
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        ' This marking runs one SeamAll beyond both edges, so it crosses the seam
                        ' allowance added later.
                        dpP0.Y = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll
                        dpP1.X = 0
                        dpP1.Y = -udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)

                        dpP0.X = -0.125
                        dpP0.Y = 0.125
                        ' DrawTextToAngle receives no text argument; the label text is placed in
                        ' gsPieceName just before the call, as it is before each DrawText call in
                        ' this module.
                        gsPieceName = "Sideseam"
                        DrawTextToAngle(dpP0, gdRAngle)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP0.Y = 0
                        dpP1.X = dpP0.X
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)
                End Select

        End Select

        ' Seam allowance is added only after the outline and marks are complete, and only for a
        ' positive SeamAll.
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)


        ' This label point is also the SeparatePieces target for any type or style below that
        ' leaves dpP0 alone, such as skirts other than the two listed, pajamas and tops.
        dpP0.X = -4
        dpP0.Y = udtSetting.WaistbandWidth
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        ' Picks where SeparatePieces moves the band, mostly an offset a few units past the
        ' finished length or the side seam.
        Select Case giGarmentType
            Case ModGarmentType.GtSkirt
                Select Case udtStyle.StyleName
                    Case "Fitting Skirt"
                        dpP0.X = 0
                        ' The fitting skirt goes 7 past the finished length; the listed pant style
                        ' goes 7 past the side seam.
                        dpP0.Y = udtSetting.FinLength + 7

                    Case "P1100-W"
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 7
                    Case Else

                End Select

            Case ModGarmentType.GtTopsCornerFolds
                Select Case udtStyleText.LStyle
                    ' Tap Pants use a fixed height of 15, while other corner-fold tops are placed
                    ' by the side seam.
                    Case "Tap Pants"
                        dpP0.X = 0
                        dpP0.Y = 15
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 7
                End Select

            Case ModGarmentType.GtTiers
                Select Case udtStyleText.LStyle
                    Case "Stained Glass One"
                        dpP0.X = 10
                        dpP0.Y = udtSetting.FinLength + 14

                    Case "Hoop Skirt"
                        dpP0.X = 0
                        dpP0.Y = 7

                    Case "Handkerchief"
                        ' Handkerchief tiers are shifted along x by the finished length, at a
                        ' fixed height of 5.
                        dpP0.X = udtSetting.FinLength
                        dpP0.Y = 5

                    Case "Tiered", "Chevron", "Asymmetrical", "Yoked with Side Pleats"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 12

                    Case "Yoked"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 8

                    Case "Knife Pleats"
                        ' Knife pleat bands are shifted along x by front + 3 × back.
                        dpP0.X = gdFWaistLength + gdBWaistLength * 3
                        dpP0.Y = udtSetting.FinLength + 7
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 7
                End Select

            Case ModGarmentType.GTCoats
                ' done seperating  pieces
                dpP0.X = 0
                ' Coats place the band below the origin, at -(finished length + 6).
                dpP0.Y = -(udtSetting.FinLength + 6)
            Case ModGarmentType.GtPajama

            Case ModGarmentType.GtTops
        End Select

        ' The band is separated before BeltLoops runs, because BeltLoops switches the layer to 143
        ' and overwrites dpP0 and dpP1.
        SeparatePieces(135, dpP0)
        If udtStyle.BeltLoops = True Then BeltLoops()
    End Sub


    ''' <summary>
    ''' Draws a single-length band, front + back long rather than doubled and 2 × WaistbandWidth
    ''' tall, with a rounded front corner. Only the outline, seams and label are drawn; there is no
    ''' fold mark, notch or CF line.
    ''' </summary>
    Friend Sub CurvedWaistband()
        ' 3-3-04 Updated slashes in text formatting codes
        ' 10-07-04 changed SeamsToAll to AddSeams
        ' 08/30/15 Moved to modWaistbands

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        WaistbandExtensions(FExtension, BExtension)

        dpP0.X = FExtension
        dpP0.Y = 0
        ' With front 7, back 8 and BExtension 2, the bottom edge runs from FExtension to -17.
        dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
        dpP0.Y = 0
        dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength))
        dpP0.Y = udtSetting.WaistbandWidth * 2
        ' The top edge stops one unit short of the front end, so the arc below can round that
        ' corner.
        dpP1.X = FExtension - 1
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = 0
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth
        dpP2.X = FExtension - 1
        dpP2.Y = udtSetting.WaistbandWidth * 2
        ' The arc points are the bottom front corner, a point straight above it at half height,
        ' and the top edge's end. With FExtension 2 the curve joins (2, 0) to (1, 2 ×
        ' WaistbandWidth).
        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        ' For skirts, pajamas and tops no case below sets dpP0, so the band is separated to this
        ' label point.
        dpP0.X = -4
        dpP0.Y = udtSetting.WaistbandWidth
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        Select Case giGarmentType
            Case ModGarmentType.GtSkirt

            Case ModGarmentType.GtTopsCornerFolds
                dpP0.X = 0
                dpP0.Y = gdSideseam + 5
            Case ModGarmentType.GtPajama

            Case ModGarmentType.GtTiers
                Select Case udtStyleText.LStyle

                    Case "Handkerchief"
                        dpP0.X = udtSetting.FinLength
                        dpP0.Y = 5

                    Case "Tiered", "Chevron"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 12

                    Case "Yoked"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 8
                    Case "Knife Pleats"
                        dpP0.X = 27
                        dpP0.Y = udtSetting.FinLength + 5
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 5
                End Select
            Case ModGarmentType.GTCoats
                ' done seperating  pieces
                dpP0.X = 0
                dpP0.Y = -(udtSetting.FinLength + 6)
            Case ModGarmentType.GtTops

        End Select

        SeparatePieces(135, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a contoured band as an arc-shaped strip one WaistbandWidth high, labelled to be cut
    ''' twice instead of folded. The outer edge is an arc over the full band length plus extensions.
    ''' Its ends are cut square to the arc and joined by an inner arc. Notches and the CF, CB or
    ''' side seam marks are placed along the outer arc by distance, chosen by the closure text.
    ''' </summary>
    Friend Sub ContouredWaistband()
        ' 3-3-04 Updated slashes in text formatting codes
        ' 10-07-04 changed SeamsToAll to AddSeams
        ' 08/30/15 Moved to modWaistbands

        Dim cP0, cP1, cP2 As modStructures.Point2d
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        WaistbandExtensions(FExtension, BExtension)

        ' When all three drops are positive, the ends sit one unit above the middle and the arc
        ' sags at the centre. Otherwise they sit one unit below and the arc bulges. The middle
        ' point is (-(front + back), 0) in both cases.
        If udtSetting.CfDrop > 0 And udtSetting.CbDrop > 0 And udtSetting.SsDrop > 0 Then
            cP0.X = FExtension
            cP0.Y = 1
            cP1.X = -(gdFWaistLength + gdBWaistLength)
            cP1.Y = 0
            cP2.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
            cP2.Y = 1
            AddArcBP(cP0, cP1, cP2)

            ' P0 is first found on the arc at WaistbandWidth from the front end. LinePt then
            ' replaces it, using the direction from cP0 toward that point, the band width and
            ' -gdRAngle, which gives the inner corner of the front end edge.
            LocatePtArc(cP0, cP1, cP2, udtSetting.WaistbandWidth, P0)
            LinePt(cP0, P0, udtSetting.WaistbandWidth, -gdRAngle, P0)
            AddLineBP(cP0, P0)

            ' The back end walks the arc from cP2, so its direction along the arc is opposite to
            ' the front end's. Turning by +gdRAngle instead of -gdRAngle puts both inner corners
            ' on the same side of the arc.
            LocatePtArc(cP2, cP1, cP0, udtSetting.WaistbandWidth, P1)
            LinePt(cP2, P1, udtSetting.WaistbandWidth, gdRAngle, P1)
            AddLineBP(cP2, P1)
        Else
            cP0.X = FExtension
            cP0.Y = -1
            cP1.X = -(gdFWaistLength + gdBWaistLength)
            cP1.Y = 0
            cP2.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
            cP2.Y = -1
            AddArcBP(cP0, cP1, cP2)

            LocatePtArc(cP0, cP1, cP2, udtSetting.WaistbandWidth, P0)
            LinePt(cP0, P0, udtSetting.WaistbandWidth, -gdRAngle, P0)
            AddLineBP(cP0, P0)

            LocatePtArc(cP2, cP1, cP0, udtSetting.WaistbandWidth, P1)
            LinePt(cP2, P1, udtSetting.WaistbandWidth, gdRAngle, P1)
            AddLineBP(cP2, P1)
        End If

        ' The inner arc passes WaistbandWidth above the middle point, so the strip is one band
        ' width high at the centre.
        P2.X = cP1.X
        P2.Y = udtSetting.WaistbandWidth
        AddArcBP(P0, P2, P1)

        ' The closure is read from the style text here, not from the closure code PantWaistband
        ' uses. Text not listed draws no notches or marks.
        Select Case udtStyleText.LClosure
            Case "No Closure"
                ' The front notch is measured along the arc from the front end, at front +
                ' FExtension; the back notch is measured from the far end, at back only. With
                ' front 7, back 8 and FExtension 0, they fall 7 and 8 along the arc from their
                ' ends.
                LocatePtArc(cP0, cP1, cP2, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                LocatePtArc(cP2, cP1, cP0, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                ' The centre notch is vertical, from y = 0 to WaistbandWidth, at the arc's middle
                ' point.
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)
            Case "Button Front", "Wrap Front"
                LocatePtArc(cP0, cP1, cP2, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                ' Button and wrap fronts also lengthen the back notch distance by BExtension.
                LocatePtArc(cP2, cP1, cP0, gdBWaistLength + BExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)

                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)

                ' cP0 is overwritten with the CF point, FExtension along the arc, so it no longer
                ' marks the arc's end. The later search from cP2 uses this point as its far end,
                ' and the point lies on the same arc.
                LocatePtArc(cP0, cP1, cP2, FExtension, cP0)
                dpP1.X = cP0.X
                dpP1.Y = cP0.Y + 1
                ' CF is a one-unit tick straight up from the arc, with its label half way up the
                ' tick.
                DrawCF(cP0, dpP1)
                dpP0.X = cP0.X
                dpP0.Y = cP0.Y + 0.5
                DrawCFText(dpP0)

                LocatePtArc(cP2, cP1, cP0, BExtension, cP2)
                dpP1.X = cP2.X
                dpP1.Y = cP2.Y + 1
                DrawCB(cP2, dpP1)
                dpP0.X = cP2.X
                dpP0.Y = cP2.Y + 0.5
                DrawCBText(dpP0)

            Case "Front Zipper", "Zipper Fly", "Button Fly"
                LocatePtArc(cP0, cP1, cP2, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                LocatePtArc(cP2, cP1, cP0, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)

                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)

                LocatePtArc(cP0, cP1, cP2, FExtension, cP0)
                dpP1.X = cP0.X
                dpP1.Y = cP0.Y + 1
                DrawCF(cP0, dpP1)
                dpP0.X = cP0.X
                dpP0.Y = cP0.Y + 0.5
                DrawCFText(dpP0)
            Case "Back Zipper"
                ' Back zipper puts the extension on the back side only, so the front notch is at
                ' front length alone.
                LocatePtArc(cP0, cP1, cP2, gdFWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                LocatePtArc(cP2, cP1, cP0, gdBWaistLength + BExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)
                LocatePtArc(cP2, cP1, cP0, BExtension, cP2)
                dpP1.X = cP2.X
                dpP1.Y = cP2.Y + 1
                DrawCB(cP2, dpP1)
                dpP0.X = cP2.X
                dpP0.Y = cP2.Y + 0.5
                DrawCBText(dpP0)
            Case "Side Zipper"
                LocatePtArc(cP0, cP1, cP2, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                LocatePtArc(cP2, cP1, cP0, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + 0.25
                DrawNotch(dpP0, dpP1)
                ' The side zipper's centre notch starts at cP1, which is the same point (-(front +
                ' back), 0) the other closures use.
                dpP1.X = cP1.X
                dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(cP1, dpP1)
                LocatePtArc(cP0, cP1, cP2, FExtension, cP0)
                dpP1.X = cP0.X
                dpP1.Y = cP0.Y + 1
                DrawCF(cP0, dpP1)
                dpP0.X = cP0.X
                dpP0.Y = cP0.Y + 0.5
                ' For the side zipper, the mark at the front end is labelled as the side seam,
                ' drawn at gdRAngle.
                gsPieceName = "Sideseam"
                DrawTextToAngle(dpP0, gdRAngle)
            Case Else

        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        ' The label sits just right of the centre, a quarter below the inner arc's height. For
        ' skirts and types not listed below, this is also where the piece is separated to.
        dpP0.X = cP1.X + 0.5
        dpP0.Y = (udtSetting.WaistbandWidth - 0.25)
        gsPieceName = "Waistband - Cut Two"
        DrawText(dpP0, 135)


        Select Case giGarmentType
            Case ModGarmentType.GtSkirt

            Case ModGarmentType.GtTopsCornerFolds
                dpP0.X = 0
                dpP0.Y = gdSideseam + 5
            Case ModGarmentType.GtTiers
                Select Case udtStyleText.LStyle
                    Case "Stained Glass One"
                        dpP0.X = 10
                        dpP0.Y = udtSetting.FinLength + 14
                    Case "Handkerchief"
                        dpP0.X = udtSetting.FinLength
                        dpP0.Y = 5

                    Case "Tiered", "Chevron", "Yoked with Side Pleats"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 12
                    Case "Yoked"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 8
                    Case "Knife Pleats"
                        dpP0.X = 27
                        dpP0.Y = udtSetting.FinLength + 5

                    Case Else
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 5
                End Select
            Case ModGarmentType.GTCoats
                ' done seperating  pieces
                dpP0.X = 0
                dpP0.Y = -(udtSetting.FinLength + 6)

        End Select

        SeparatePieces(135, dpP0)
        ' The loop strip is drawn only after the band has been separated, since BeltLoops changes
        ' the layer and the scratch points.
        If udtStyle.BeltLoops = True Then BeltLoops()

    End Sub

    ''' <summary>
    ''' Draws the fly piece: a 1.5-wide strip whose depth depends on style, with a curved lower end.
    ''' It then adds seams, flips the piece and separates it. The garment type is tested by number
    ''' here (5, 6 and 8), not by the ModGarmentType names used elsewhere.
    ''' </summary>
    Friend Sub FlyFront()
        ' 4-15-04 modify code for vba6
        ' 8-31-04 Changed measurements for Fly Front
        ' 10-07-04 changed SeamsToAll to AddSeams
        ' 9-26-05 Moved fly trimming to same length as placket
        ' 08/30/15 Moved to modWaistbands
        Dim dHeight, dDist As Double

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Depth is 7 or 6 for the two listed styles and 8 for every other style.
        dDist = 1.5
        Select Case udtStyle.StyleName
            Case "P1105-W"
                dHeight = 7
            Case "Hip Huggers"
                dHeight = 6
            Case Else
                dHeight = 8
        End Select

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -dDist
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The outer edge stops 2 short of the full depth, where the curve begins; with depth 8 it
        ' ends at -6.
        dpP0.X = -dDist
        dpP0.Y = -(dHeight - 2)
        dpP1.X = -dDist
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -dHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' dpP0 is still (0, -dHeight), the bottom of the inner edge, so the circle marks the fly's
        ' lowest point.
        CircleMarking(dpP0)

        dpP0.X = -dDist
        dpP0.Y = -(dHeight - 2)
        dpP1.X = -0.25
        dpP1.Y = -(dHeight - 0.1)
        dpP2.X = 0
        dpP2.Y = -dHeight
        ' The curve runs from the outer edge's end, near a point 0.25 in and 0.1 above the bottom,
        ' to the inner edge's lowest point. With depth 8 that is (-1.5, -6), then (-0.25, -7.9),
        ' then (0, -8).
        AddArcBP(dpP0, dpP1, dpP2)

        ' add dummy lines for the cad convert programs
        dpP0.X = -dDist
        dpP0.Y = 0
        dpP1.X = -dDist
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -dHeight
        dpP1.X = 0
        dpP1.Y = -dHeight
        AddLineBP(dpP0, dpP1)

        ' Unlike the bands, the fly's seams are added with the third argument set to True.
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        FlipSelected(102)

        ' For garment types other than 5, 6 and 8, this label point is also where the piece is
        ' separated to.
        dpP0.X = -1
        dpP0.Y = -1
        gsPieceName = "Fly"
        DrawText(dpP0, 102)

        Select Case giGarmentType
            Case 5, 6
                Select Case udtStyle.StyleName
                    Case "P1101-M", "P1112-C"
                        dpP0.X = 7
                        ' The two listed styles place the fly at x = 7 and half the side seam
                        ' height; other styles use x = 6 and the full side seam.
                        dpP0.Y = gdSideseam / 2
                    Case Else
                        dpP0.X = 6
                        dpP0.Y = gdSideseam
                End Select
            Case 8
                dpP0.X = 4
                dpP0.Y = udtSetting.FinLength

        End Select

        SeparatePieces(102, dpP0)
    End Sub


    ''' <summary>
    ''' Draws the elastic casing band, 2 × ElasticWidth tall (2 for type 5). Its length and ends
    ''' depend on garment type, waist style and closure. For types 6 and 8 it may then call
    ''' ElasticBackWaistband, which draws the back band on its own layer.
    ''' </summary>
    Friend Sub ElasticWaistband()
        ' 4-11-05 added FSideseam and BSideseam
        ' 8-5-05 Changed the marking for the Princess cut for the back waistband
        ' 08/30/15 Moved to modWaistbands
        Dim dLength, dHeight As Double

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        ' Waist style 7 zeroes only BExtension; FExtension keeps whatever the last routine left in
        ' the module field.
        If udtStyle.LWaist = 7 Then
            BExtension = 0
        Else
            WaistbandExtensions(FExtension, BExtension)
        End If

        ' Type 5 uses the front length with height 2. Types 6 and 8 use the front length alone for
        ' waist styles 4 and 7, and otherwise the whole 2 × (front + back); with front 7 and back
        ' 8 that is 30. dHeight is set only for type 5, the one case that reads it.
        Select Case giGarmentType
            Case 5
                dLength = gdFWaistLength
                dHeight = 2
            Case 6
                Select Case udtStyle.LWaist
                    Case 4, 7
                        dLength = gdFWaistLength
                    Case Else
                        dLength = (gdFWaistLength + gdBWaistLength) * 2
                End Select
            Case 8
                Select Case udtStyle.LWaist
                    Case 4, 7
                        dLength = gdFWaistLength
                    Case Else
                        dLength = (gdFWaistLength + gdBWaistLength) * 2
                End Select
        End Select

        Select Case giGarmentType
            ' The CF line runs SeamAll past both edges, and the top and bottom edges extend to
            ' FExtension.
            Case 5  ' underlining
                dpP0.X = -dLength
                dpP0.Y = 0
                dpP1.X = -dLength
                dpP1.Y = dHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = dHeight + udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = -udtSetting.SeamAll
                DrawCF(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = 0
                dpP1.X = -dLength
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = -dLength
                dpP0.Y = dHeight
                dpP1.X = FExtension
                dpP1.Y = dHeight
                AddLineBP(dpP0, dpP1)

            Case 6

                Select Case udtStyle.LClosure
                    Case ModLClosure.NoClosures
                        ' With no closure the ends at -dLength and 0 are plain lines, and the top
                        ' and bottom reach out to FExtension.
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -dLength
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Back zipper marks CB at -dLength, continues the band BExtension further, and
                    ' draws x = 0 as a plain end.
                    Case ModLClosure.BackZipper
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = -(dLength + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -(dLength + BExtension)
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = -(dLength + BExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dLength + BExtension)
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Side zipper places the overlap beyond the CB mark using FExtension, not
                    ' BExtension.
                    Case ModLClosure.SideZipper
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = -(dLength + FExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dLength + FExtension)
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dLength + FExtension)
                        dpP0.Y = 0
                        dpP1.X = -(dLength + FExtension)
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Closure codes 3, 9 and 10 mark x = 0 as CF and close the front extension
                    ' with an end line at FExtension.
                    Case 3, 9, 10
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -dLength
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                End Select

            ' Type 8 repeats type 6, with two differences: the no-closure CF line runs SeamAll
            ' past both edges, and any closure not listed takes the CF layout.
            Case 8
                Select Case udtStyle.LClosure
                    Case ModLClosure.NoClosures
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll
                        dpP1.X = 0
                        dpP1.Y = -udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -dLength
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                    Case ModLClosure.BackZipper
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = -(dLength + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -(dLength + BExtension)
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = -(dLength + BExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dLength + BExtension)
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                    Case ModLClosure.SideZipper
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = -(dLength + FExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dLength + FExtension)
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dLength + FExtension)
                        dpP0.Y = 0
                        dpP1.X = -(dLength + FExtension)
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        dpP0.X = -dLength
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = -dLength
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -dLength
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.ElasticWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                End Select
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        ' The label sits 4 in from the far end and 1 below the top; with dLength 30 it lands at x
        ' = -26.
        dpP0.X = -(dLength - 4)

        dpP0.Y = udtSetting.ElasticWidth * 2 - 1
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        Select Case giGarmentType
            Case 6
                ' Pull On separates only this band. Other styles may first draw the back band,
                ' which overwrites dpP0, so dpP0 is reloaded before this band is separated.
                Select Case udtStyleText.LStyle
                    Case "Pull On"
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 5 + 2
                        SeparatePieces(135, dpP0)
                    Case Else

                        ' With crotch cut 4, the back band is drawn only for waist styles 4 and 7.
                        ' Otherwise it is drawn unless the darts text is Princess.
                        Select Case udtStyle.CrotchCut
                            Case 4
                                Select Case udtStyle.LWaist
                                    Case 4, 7
                                        ElasticBackWaistband()
                                End Select

                            Case Else
                                If udtStyleText.LDarts <> "Princess" Then
                                    ElasticBackWaistband()
                                End If

                        End Select
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 5 + 2
                        SeparatePieces(135, dpP0)
                End Select
            ' Type 8 separates this band first and only then decides on the back band, so here
            ' dpP0 needs no reload.
            Case 8
                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 8
                    Case "Tiered"
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 12

                    Case Else
                        dpP0.X = 0
                        dpP0.Y = udtSetting.FinLength + 5
                End Select
                SeparatePieces(135, dpP0)
                ' The listed skirt and yoke styles get a back band unless the waist style is 3.
                ' Pull On and unlisted styles get none.
                Select Case udtStyle.StyleName
                    Case "S1100-W", "S1104-W", "S1104-C"
                        If udtStyle.LWaist <> 3 Then ElasticBackWaistband()

                    Case "Double U Yoke", "Sunburst", "X Yoke", "U Yoke with Pleat", "Steeple", "Stained Glass Two"
                        If udtStyle.LWaist <> 3 Then ElasticBackWaistband()
                    Case "Pull On"
                        '  seperate waistband pieces
                    Case Else
                        '   seperate waistband pieces
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Draws two plain rectangles, each 2 × WaistbandWidth tall. A front band twice dFWaistLen long
    ''' goes on layer 135, and a side band dFSideWaistLen long on layer 101. Each gets its own
    ''' seams, label and separation.
    ''' </summary>
    Friend Sub SailorWaistband(dFWaistLen As Double, dFSideWaistLen As Double)
        ' 10-22-04 Added separate front and back waistband
        ' 9-26-05 Changed first text marking distances
        ' 10-3-05 split waistband functions into seperate .bas
        ' 03/18/15 Fixed waistband facing piece
        ' 08/31/15 moved to modWaistbands
        ' this needs palcket and sideseam fabric for waistband
        ' centers on waistband

        Dim dHeight As Double

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        ' Height is the folded band, twice the band width; both rectangles use it.
        dHeight = udtSetting.WaistbandWidth * 2
        dpP0.X = -(dFWaistLen * 2)
        dpP0.Y = 0
        dpP1.X = -(dFWaistLen * 2)
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(dFWaistLen * 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(dFWaistLen * 2)
        dpP0.Y = dHeight
        dpP1.X = 0
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        ' The label sits at one and a half times the front length; with dFWaistLen 6 the band
        ' spans 0 to -12 and the label is at -9.
        dpP0.X = -(dFWaistLen * 1.5)
        dpP0.Y = dHeight - 1
        gsPieceName = "Front Waistband"
        DrawText(dpP0, 135)

        ' The layer and colour are switched before the side band. AddSeams and SeparatePieces are
        ' each given a layer number, so the two pieces are handled apart.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = -(dFSideWaistLen)
        dpP0.Y = 0
        dpP1.X = -(dFSideWaistLen)
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = dHeight
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(dFSideWaistLen)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(dFSideWaistLen)
        dpP0.Y = dHeight
        dpP1.X = 0
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)

        dpP0.X = -(dFSideWaistLen - 3)
        dpP0.Y = dHeight - 1
        gsPieceName = "Side Waistband"
        DrawText(dpP0, 101)

        dpP0.X = 2
        dpP0.Y = gdSideseam + 5
        SeparatePieces(135, dpP0)

        ' Both pieces share the same y offset past the side seam and are told apart only by x, 2
        ' and -10.
        dpP0.X = -10
        dpP0.Y = gdSideseam + 5
        SeparatePieces(101, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the back band on layer 136. With closure 4 it is one back length plus BExtension, with
    ''' CB marked at -back; otherwise it is a plain strip twice the back length.
    ''' </summary>
    Friend Sub SailorBackWaistband()
        ' 9-26-05 Moved back waistband dimensions
        ' 10-3-05 split waistband functions into seperate .bas
        ' 08/31/17 moved to modWaistbands
        ' this needs pocket and sideseam fabric for waistband
        ' centers on waistband
        Dim dHeight As Double

        gActiveCAD.SetLayer(-1, 136)
        gActiveCAD.SetColor(-1, colBWaistband)
        ' Refreshes both shared extension fields, though only BExtension is read below.
        WaistbandExtensions(FExtension, BExtension)
        dHeight = udtSetting.WaistbandWidth * 2
        ' With back 8 and BExtension 2, closure 4 spans 0 to -10 with CB at -8; any other closure
        ' spans 0 to -16.
        Select Case udtStyle.LClosure
            Case 4
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = dHeight
                AddLineBP(dpP0, dpP1)
                'waistband marking
                dpP0.X = -gdBWaistLength
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = dHeight
                DrawCB(dpP0, dpP1)
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = dHeight
                dpP1.X = 0
                dpP1.Y = dHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = dHeight
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case Else
                dpP0.X = -(gdBWaistLength * 2)
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength * 2)
                dpP1.Y = dHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = -(gdBWaistLength * 2)
                dpP0.Y = dHeight
                dpP1.X = 0
                dpP1.Y = dHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength * 2)
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = dHeight
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

        End Select

        ' The label sits 4 in from -back. Here it is drawn before the seams are added, not after.
        dpP0.X = -(gdBWaistLength - 4)

        dpP0.Y = dHeight - 1
        gsPieceName = "Back Waistband"
        DrawText(dpP0, 136)

        If udtSetting.SeamAll > 0 Then AddSeams(136, colBWaistband, False)

        ' The band is separated to the left by the body width plus 2.
        dpP0.X = -(gdBodyWidth + 2)
        dpP0.Y = gdSideseam + 5
        SeparatePieces(136, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the back elastic band on layer 136, 2 × ElasticWidth tall and one back length long;
    ''' closure 4 adds BExtension and a CB mark. It is reached from ElasticWaistband, separates
    ''' itself, and overwrites the shared scratch points and the extension fields.
    ''' </summary>
    Friend Sub ElasticBackWaistband()
        ' 9-16-04 Modified to Change the location of the opening for an elastic waistband in the back
        ' 04/17/2015 Added Skirt Catalog S210-C Approved 3/4/15
        ' pg 181 Subtitle bing In the back
        ' in catalog drafting skirt is w * 2 - 4 bodywidth
        ' 09/02/15 Moved to modWaistbands

        ' 3-3-04 Updated slashes in text formatting codes

        gActiveCAD.SetLayer(-1, 136)
        gActiveCAD.SetColor(-1, colBWaistband)

        ' check style for princess
        If udtStyle.LWaist = 4 Then
            ' Waist style 4 zeroes BExtension without calling WaistbandExtensions; every other
            ' waist style refreshes both extensions.
            BExtension = 0
        Else
            WaistbandExtensions(FExtension, BExtension)
        End If


        Select Case udtStyle.LClosure
            Case 4
                ' With closure 4 the band runs from 0 to -(back + BExtension). The CB mark at
                ' -back runs SeamAll past both edges.
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = udtSetting.ElasticWidth * 2
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBWaistLength
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = -gdBWaistLength
                dpP1.Y = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = udtSetting.ElasticWidth * 2
                dpP1.X = 0
                dpP1.Y = udtSetting.ElasticWidth * 2
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtSetting.ElasticWidth * 2
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case Else
                ' Without closure 4 the band is exactly one back length. Type 6 closes the far end
                ' with a plain line, type 8 with a CB line extended by SeamAll, and other types
                ' draw no far end line.
                Select Case giGarmentType
                    Case 6
                        'caution waist 4 cannot have an opening in the back
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = udtSetting.ElasticWidth * 2
                        AddLineBP(dpP0, dpP1)
                        ' added 08/23/2016 fix drawing for skirt
                    Case 8
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll
                        DrawCB(dpP0, dpP1)
                End Select

                dpP0.X = -gdBWaistLength
                dpP0.Y = udtSetting.ElasticWidth * 2
                dpP1.X = 0
                dpP1.Y = udtSetting.ElasticWidth * 2
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = udtSetting.ElasticWidth * 2
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

        End Select

        dpP0.X = -(gdBWaistLength - 4)
        '   red book backwaist vs waist height
        dpP0.Y = udtSetting.ElasticWidth * 2 - 1
        gsPieceName = "Waistband"
        DrawText(dpP0, 136)

        If udtSetting.SeamAll > 0 Then AddSeams(136, colBWaistband, False)

        ' Every listed case puts the band at x = -(body width - 3); only the height changes with
        ' type and style. Other types keep the label point.
        Select Case giGarmentType
            Case 6
                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = gdSideseam + 5 + 2
            Case 8
                Select Case udtStyleText.LStyle

                    Case "Yoked"
                        dpP0.X = -(gdBodyWidth - 3)
                        dpP0.Y = udtSetting.FinLength + 8
                    Case "Tiered"
                        dpP0.X = -(gdBodyWidth - 3)
                        dpP0.Y = udtSetting.FinLength + 12
                    Case Else
                        dpP0.X = -(gdBodyWidth - 3)
                        dpP0.Y = udtSetting.FinLength + 5
                End Select

        End Select

        SeparatePieces(136, dpP0)
    End Sub
    ''' <summary>
    ''' Sets the front and back extensions for the current garment type and closure. The ByRef
    ''' parameters share the module fields' names, so callers pass those fields and get them filled.
    ''' Any garment type or closure text not listed, pajamas and tops included, leaves both values
    ''' as they were on entry.
    ''' </summary>
    Friend Sub WaistbandExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
        ' 3/13/2015 Change to add extension based on the width of the button plus 1/4 inch
        ' 18/6/207 student changed to front and back buttons to the front extension
        Dim B1 As Double

        ' B1 is a margin added to half the button width: 0.25 below a 0.75 button and 0.5 from
        ' 0.75 up, so one of the two tests always sets it. A 0.5 button gives 0.25 + 0.25 = 0.5; a
        ' 1 button gives 0.5 + 0.5 = 1.
        If udtSetting.ButtonWidth < 0.75 Then B1 = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then B1 = 0.5

        Select Case giGarmentType
            Case ModGarmentType.GtSkirt
                ' Skirts always get no front extension and a back extension of 2.
                FExtension = 0
                BExtension = 2

            Case ModGarmentType.GtTopsCornerFolds
                ' For corner-fold tops, the front and side zippers get a front extension of 2, the
                ' back zipper a back extension of 2, and the flies a front extension of 1.5.
                Select Case udtStyleText.LClosure
                    Case "No Closure"
                        FExtension = 0
                        BExtension = 0
                    Case "Front Zipper", "Side Zipper"
                        FExtension = 2
                        BExtension = 0
                    Case "Back Zipper"
                        FExtension = 0
                        BExtension = 2
                    Case "Zipper Fly", "Button Fly"
                        FExtension = 1.5
                        BExtension = 0
                End Select

            Case ModGarmentType.GtPajama

            Case ModGarmentType.GTCoats
                ' Coats extend only the front, by half the button width plus B1.
                FExtension = udtSetting.ButtonWidth / 2 + B1
                BExtension = 0

            Case ModGarmentType.GtTiers
                Select Case udtStyleText.LClosure
                    ' Button closures on tiers extend both ends by half the button width plus B1.
                    Case "Button Front", "Front Buttons", "Single Breasted"
                        If udtStyle.LWaist = 9 Then
                            FExtension = udtSetting.ButtonWidth / 2 + B1
                            BExtension = udtSetting.ButtonWidth / 2 + B1
                        Else
                            FExtension = udtSetting.ButtonWidth / 2 + B1
                            BExtension = udtSetting.ButtonWidth / 2 + B1
                        End If

                    ' Wraps and double breasted closures extend each end by twice its dart
                    ' position; with FDartPosition 3 the front extension is 6.
                    Case "Wrap Front", "Double Breasted"
                        Select Case udtStyleText.SkirtWrapShape
                            Case "Petal"
                                FExtension = udtSetting.FDartPosition * 2
                                BExtension = udtSetting.BDartPosition * 2
                            Case Else
                                FExtension = udtSetting.FDartPosition * 2
                                BExtension = udtSetting.BDartPosition * 2
                        End Select
                    Case "Front Zipper", "Side Zipper"
                        FExtension = 2
                        BExtension = 0

                    Case "Back Zipper"
                        ' A back zipper with waist style 4 gets no extension; other waist styles
                        ' get 2 at the back.
                        Select Case udtStyle.LWaist
                            Case 4
                                FExtension = 0
                                BExtension = 0
                            Case Else
                                FExtension = 0
                                BExtension = 2
                        End Select
                    Case "Zipper Fly", "Button Fly"
                        FExtension = 1.5
                        BExtension = 0
                    Case "No Closure"
                        FExtension = 0
                        BExtension = 0
                End Select

            Case ModGarmentType.GtTops

        End Select
    End Sub

    ''' <summary>
    ''' Draws a folded band 2 × WaistbandWidth tall and 2 × (front + back) long, extended by
    ''' FExtension at both ends. Its extensions come from GetExtensions, and its fold marks are
    ''' chosen by the upper closure code. The band is separated below the origin, at -(8 + finished
    ''' length).
    ''' </summary>
    Friend Sub JeansJacketWaistband()
        ' 10-07-04 changed SeamsToAll to AddSeams
        ' 8-25-05 changed facing extension calculations
        ' 3-3-04 Updated slashes in text formatting codes
        ' 08/31/15 moved to modWaistbands

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)
        GetExtensions(FExtension, BExtension)


        ' Upper closures 1 and 2 mark CF lines, with labels, at x = 0 and at -2 × (front + back).
        ' Other codes, except 6, draw neither.
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            dpP0.X = 0
            dpP0.Y = udtSetting.WaistbandWidth * 2
            dpP1.X = 0
            dpP1.Y = 0
            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = 0.125
            DrawCFText(dpP0)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP1.Y = udtSetting.WaistbandWidth * 2
            DrawCF(dpP0, dpP1)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0.125
            DrawCFText(dpP0)
        ElseIf udtStyle.UClosure = 6 Then
            ' Closure 6 copies the back extension to the front, so both ends extend by BExtension,
            ' and it labels the two fold lines CB.
            FExtension = BExtension
            ' add fold lines
            dpP0.X = 0
            dpP0.Y = udtSetting.WaistbandWidth * 2
            dpP1.X = 0
            dpP1.Y = 0
            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = udtSetting.WaistbandWidth
            DrawCBText(dpP0)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP1.Y = udtSetting.WaistbandWidth * 2
            DrawCF(dpP0, dpP1)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = udtSetting.WaistbandWidth
            DrawCBText(dpP0)
        End If

        ' The outline uses FExtension at both ends; with front 7, back 8 and FExtension 1 it runs
        ' from 1 to -31.
        dpP0.X = FExtension
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = 0 + FExtension
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Side notches sit one front length in from each end, at -7 and -23 in that example, with
        ' a full-height notch at the middle.
        dpP0.X = -gdFWaistLength
        dpP0.Y = 0
        dpP1.X = -gdFWaistLength
        dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)

        dpP0.X = -(gdFWaistLength + gdBWaistLength)
        dpP0.Y = 0
        dpP1.X = -(gdFWaistLength + gdBWaistLength)
        dpP1.Y = udtSetting.WaistbandWidth * 2
        DrawNotch(dpP0, dpP1)


        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        dpP0.X = -4
        dpP0.Y = udtSetting.WaistbandWidth
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        dpP0.X = 0
        dpP0.Y = -(8 + udtSetting.FinLength)
        SeparatePieces(135, dpP0)


    End Sub

    ''' <summary>
    ''' Uses the same layout as the jeans jacket band, but the height is 2 × KickPleatHeight and
    ''' every mark and label scales with that height.
    ''' </summary>
    Friend Sub PeplumWaistband()
        ' updated to fix placment of notches at waist 2005-12-02
        ' 12-23-05 Changed notch marking
        ' 08/31/15 moved to modWaistbands
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)
        GetExtensions(FExtension, BExtension)

        ' Upper closures 11 and 12 drop the front extension to 0 before the outline is drawn.
        If udtStyle.UClosure = 12 Or udtStyle.UClosure = 11 Then
            FExtension = 0
        End If

        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            dpP0.X = 0
            ' Each vertical here uses twice KickPleatHeight where the jeans jacket band uses twice
            ' WaistbandWidth.
            dpP0.Y = udtSetting.KickPleatHeight * 2
            dpP1.X = 0
            dpP1.Y = 0
            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = 0.125
            DrawCFText(dpP0)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP1.Y = udtSetting.KickPleatHeight * 2
            DrawCF(dpP0, dpP1)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0.125
            DrawCFText(dpP0)
        ElseIf udtStyle.UClosure = 6 Then
            FExtension = BExtension
            ' add fold lines
            dpP0.X = 0
            dpP0.Y = udtSetting.KickPleatHeight * 2
            dpP1.X = 0
            dpP1.Y = 0
            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = udtSetting.KickPleatHeight
            DrawCBText(dpP0)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP1.Y = udtSetting.KickPleatHeight * 2
            DrawCF(dpP0, dpP1)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
            dpP0.Y = udtSetting.KickPleatHeight
            DrawCBText(dpP0)
        End If

        ' With FExtension 0 the outline is exactly 2 × (front + back) long.
        dpP0.X = FExtension
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP1.Y = udtSetting.KickPleatHeight * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension)
        dpP0.Y = udtSetting.KickPleatHeight * 2
        dpP1.X = 0 + FExtension
        dpP1.Y = udtSetting.KickPleatHeight * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = udtSetting.KickPleatHeight * 2
        dpP1.X = FExtension
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        dpP0.X = -gdFWaistLength
        dpP0.Y = 0
        dpP1.X = -gdFWaistLength
        dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
        dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)

        dpP0.X = -(gdFWaistLength + gdBWaistLength)
        dpP0.Y = 0
        dpP1.X = -(gdFWaistLength + gdBWaistLength)
        dpP1.Y = udtSetting.KickPleatHeight * 2
        DrawNotch(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        dpP0.X = -4
        dpP0.Y = udtSetting.KickPleatHeight
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        dpP0.X = 0
        dpP0.Y = -(8 + udtSetting.FinLength)
        SeparatePieces(135, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the front stretch yoke, front + back long and 2 × FYokeDepth tall. It is meant to be
    ''' cut on the fold at -(front + back), as its label says.
    ''' </summary>
    Friend Sub StretchYokeFront()
        ' 08/31/15 removed from modFLininings into modWaistbands

        Dim dLength As Double


        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        ' With front 7 and back 8 the yoke spans 0 to -15.
        dLength = gdFWaistLength + gdBWaistLength
        FExtension = 0
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -dLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The fold line runs SeamAll past both edges and doubles as the left end, so no separate
        ' end line is drawn there.
        dpP0.X = -dLength
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -dLength
        dpP1.Y = udtSetting.FYokeDepth * 2 + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        'waistband marking
        dpP0.X = -(dLength - 0.25)
        ' The fold text sits 0.25 inside the fold, at half height.
        dpP0.Y = udtSetting.FYokeDepth
        DrawPlaceOnFoldText(dpP0)

        dpP0.X = -dLength
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = udtSetting.FYokeDepth * 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(dLength - 4)
        dpP0.Y = udtSetting.FYokeDepth * 2 - 1
        gsPieceName = "Stretch Yoke - Cut 1 on fold from stretch fabric"
        DrawText(dpP0, 135)

        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        ' Only garment types 6 and 8 separate the yoke; for other types it stays where it was
        ' drawn.
        Select Case giGarmentType
            Case 6
                dpP0.X = 0
                dpP0.Y = gdSideseam + 5
                SeparatePieces(135, dpP0)
            Case 8

                dpP0.X = 0
                dpP0.Y = udtSetting.FinLength + 5
                SeparatePieces(135, dpP0)
        End Select
    End Sub

    ''' <summary>
    ''' Draws the back stretch yoke: a back-length rectangle 2 × FYokeDepth tall on layer 136.
    ''' </summary>
    Friend Sub StretchYokeBack()

        gActiveCAD.SetLayer(-1, 136)
        gActiveCAD.SetColor(-1, colBWaistband)
        ' waistband
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -gdBWaistLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBWaistLength
        dpP0.Y = 0
        dpP1.X = -gdBWaistLength
        dpP1.Y = udtSetting.FYokeDepth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBWaistLength
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = udtSetting.FYokeDepth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBWaistLength - 4)
        dpP0.Y = udtSetting.FYokeDepth * 2 - 1
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 136)

        If udtSetting.SeamAll > 0 Then AddSeams(136, colBWaistband, False)

        ' Types 6 and 8 get their x and y in two separate selects. Type 6 moves left by a quarter
        ' of the hip circumference plus 2 × FYokeDepth. Other types keep the label point.
        Select Case giGarmentType
            Case 6
                dpP0.X = -(udtMeas.HipCir / 4 + udtSetting.FYokeDepth * 2)
            Case 8
                dpP0.X = -(gdBodyWidth - 3)
        End Select
        Select Case giGarmentType
            Case 6
                dpP0.Y = gdSideseam + 5
            Case 8
                dpP0.Y = udtSetting.FinLength + 5
        End Select

        SeparatePieces(136, dpP0)
    End Sub

    ''' <summary>
    ''' Draws one strip that is cut into seven belt loops. Seam allowance is built into each loop's
    ''' size, and AddSeams is not called.
    ''' </summary>
    Friend Sub BeltLoops()
        ' 8-13-04 Changed formula
        ' 10-3-05 split waistband functions into seperate .bas
        Dim dHeight, dWidth As Double

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' Strip height is 1 plus a seam on each side, and each loop is band width + 0.5 + two
        ' seams long, times seven. With WaistbandWidth 1.5 and SeamAll 0.5, the height is 2, each
        ' loop 3, and the strip 21.
        dHeight = 1 + udtSetting.SeamAll * 2
        dWidth = (udtSetting.WaistbandWidth + 1 / 2 + udtSetting.SeamAll * 2) * 7

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHeight
        dpP1.X = dWidth
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)

        Dim LLength As Double
        Dim LLoc As Double
        Dim C As Integer

        ' Six dividing marks, at one to six loop lengths, split the strip into seven equal loops;
        ' in that example they fall at 3, 6 and so on up to 18.
        LLength = dWidth / 7
        LLoc = LLength
        For C = 0 To 5
            dpP0.X = LLoc
            dpP0.Y = dHeight
            dpP1.X = LLoc
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            LLoc = LLoc + LLength
        Next
        dpP0.X = 1
        dpP0.Y = dHeight * 0.6
        gsPieceName = "Belt Loops"
        DrawText(dpP0, 143)
        ' Types 5 and 6 go left by front + back + 3 and up to the side seam plus 12 band widths.
        ' Type 8 uses the full band length and 8 band widths past the finished length. Other types
        ' keep the label point.
        Select Case giGarmentType
            Case 5, 6
                dpP0.X = -(gdFWaistLength + gdBWaistLength + 3)
                dpP0.Y = gdSideseam + udtSetting.WaistbandWidth * 12

            Case 8

                dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                dpP0.Y = udtSetting.FinLength + udtSetting.WaistbandWidth * 8
        End Select

        SeparatePieces(143, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a plain 2-wide strip on the straps layer with a label and seams, then separates it
    ''' below the origin at -(finished length).
    ''' </summary>
    Friend Sub WeatherStrip()
        ' Updated for 8
        ' 08/31/15 moved to Waistbandfacings
        Dim dHeight, dWidth As Double

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' Length is the CF measurement plus finished length, minus front neck depth, minus 1; with
        ' 15, 20 and 3 that is 31.
        dHeight = udtMeas.Cf + udtSetting.FinLength - udtSetting.FNeckDepth - 1
        dWidth = 2
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHeight
        dpP1.X = dWidth
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1
        dpP0.Y = dHeight * 0.6
        gsPieceName = "Weather Strip"
        DrawText(dpP0, 143)
        If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
        ' The strip goes 7 to the right and below the origin by the finished length.
        dpP0.X = 7
        dpP0.Y = -udtSetting.FinLength
        SeparatePieces(143, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a dWidth by dLength rectangle from the origin on the given layer and colour, with
    ''' sText near its lower left corner, then adds seams when SeamAll is positive. No
    ''' SeparatePieces call is made here.
    ''' </summary>
    Friend Sub RectangleTemplate(dLength As Double, dWidth As Double, sText As String,
                                  iLayerNum As Integer, LayerColor As System.Drawing.Color)

        ' 8-2-03 This is to create a simple rectangular measuring template
        ' created 8-5-03
        ' updated 10-07-04 changed SeamsToAll to AddSeams
        ' updated 05/28/2017 separated layer number and layer color
        ' 08/31/15 moved to modWaistbandFacings
        ' Aug 8, 2017

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = dLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWidth
        dpP0.Y = dLength
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.5
        dpP0.Y = 1
        ' Unlike DrawText elsewhere in the module, this call takes the text as an argument.
        AddTextBP(dpP0, sText)
        If udtSetting.SeamAll > 0 Then AddSeams(iLayerNum, LayerColor, False)
    End Sub

    ''' <summary>
    ''' Draws a facing rectangle, gdFacingWidth by gdFacingLength, on layer 129 from the global
    ''' facing sizes. No label text is set here; DrawText is called with only a point and the layer.
    ''' </summary>
    Friend Sub GeneralFacing(bAddSeams As Boolean, CopyPattern As Boolean)
        '  generalized facing -- should be same length as waistband
        '  can run from either sideseam or Center
        ' Called from Waistband and Pocket Facings

        '=======     Layer  # 129  ===========================================
        Dim dFrLength, dFrWidth As Double

        gActiveCAD.SetLayer(-1, 129)       'standard waistband facing
        gActiveCAD.SetColor(-1, colFacingFront)
        ' Both sizes are read from globals rather than parameters, so the caller must set them
        ' before this call.
        dFrLength = gdFacingLength
        dFrWidth = gdFacingWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dFrLength
        AddLineBP(dpP0, dpP1)

        ' makes sure foot plate waistbabnd faicngs do not copy to the pattern
        If CopyPattern = False Then
            ' When Last fills glEHandle0, only the first edge has been drawn, so that edge is the
            ' one passed to SetDoNotCopyXData. The other three edges and the seams are added
            ' afterwards.
            gActiveCAD.Last(glEHandle0)
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = dFrLength
        dpP1.X = dFrWidth
        dpP1.Y = dFrLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = dFrWidth
        dpP0.Y = dFrLength
        dpP1.X = dFrWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFrWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.5
        dpP0.Y = dFrLength / 2
        DrawText(dpP0, 129)

        ' Seams require both a positive SeamAll and bAddSeams set to True.
        If udtSetting.SeamAll > 0 And bAddSeams = True Then AddSeams(129, colFacingFront, False)

        ' Only a style named Waistband separates the facing here; otherwise it is left where it
        ' was drawn.
        If udtStyle.StyleName = "Waistband" Then
            dpP0.X = 3
            dpP0.Y = 5
            SeparatePieces(129, dpP0)
        End If
    End Sub
End Module
