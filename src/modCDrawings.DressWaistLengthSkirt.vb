' Draws the skirt part of a dress by choosing named drawing blocks from the current style settings
' and placing each one through PlaceDrawingSymbolBP at one shared base point. The only routine
' here reads module-level values it never assigns (udtStyle, udtStyleText, udtSetting and
' iLength), so they must be set before it is called. It returns nothing, and its whole effect is
' the ordered series of placements. Control runs through three passes in a fixed order. A main
' Select on StyleName picks the silhouette blocks, a second Select adds princess seam and hem
' blocks for D1103-C only, and a final kick pleat check applies to every style.
Partial Module modCDrawings

    ''' <summary>
    ''' One configuration usually leads to several placements that build up the skirt. For example,
    ''' Classic with HemlineSweep 1, WaistFit 1 and iLength 3 places FittedLowerSide, StraightLong
    ''' and StraightKnee in that order. Nearly every Select here lacks a Case Else, so a value with
    ''' no matching Case places nothing at that level. An unlisted StyleName therefore skips both
    ''' style passes and can only get a kick pleat block.
    ''' </summary>
    Private Sub GetDressWaistLengthSkirtDrawing()
        ' Every placement call receives this same value, and nothing in the routine changes it, so
        ' all blocks in the skirt share one insertion point.
        Dim ptBasePoint As Point2d
        ' Holds only the block name for the call that follows it. Each value is overwritten before
        ' it is read again, so no state carries from one placement to the next.
        Dim sBlockToPlace As String

        ' Main pass. Classic, S1102-C and D1100-C share one branch. D1103-C has its own branch
        ' here and is handled again by the second Select further down.
        Select Case udtStyle.StyleName
            Case "Classic", "S1102-C", "D1100-C"  'Classic, S1102-C, D1100-C
                ' Only sweeps 1, 2 and 3 are handled. The waist-fit check sits inside each sweep
                ' case, so any other HemlineSweep places nothing at all for these styles, not even
                ' FittedLowerSide.
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' WaistFit 1 adds FittedLowerSide before any length block and without
                        ' regard to iLength. With iLength 1 this block is the only one placed for
                        ' a straight sweep.
                        If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                            sBlockToPlace = "FittedLowerSide"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End If
                        ' iLength 1 has no case here, so only 2 and 3 add hem blocks. A long skirt
                        ' gets both StraightLong and StraightKnee, so the knee-length lines are
                        ' part of the long drawing as well.
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "StraightLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 2 'Flared
                        ' LDarts 2 selects the pleated flared blocks. This route never places
                        ' FittedLowerSide, even when WaistFit is 1.
                        If udtStyle.LDarts = 2 Then  'Pleated
                            ' A pleated flared skirt with iLength 1 gets no block from this
                            ' branch.
                            Select Case iLength
                                Case 2
                                    sBlockToPlace = "FlaredPleatedKnee"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                Case 3
                                    sBlockToPlace = "FlaredPleatedLong"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            End Select
                        Else ' no pleats
                            ' Because of the iLength test, FittedLowerSide and FlaredLowerSide are
                            ' never placed together. With WaistFit 1 and iLength 1 only
                            ' FlaredLowerSide is placed. With WaistFit 1 and iLength 2 the blocks
                            ' are FittedLowerSide, FlaredKnee and FlaredKneeHem.
                            If udtStyle.WaistFit = 1 And iLength <> 1 Then  'Fitted Lower Side
                                sBlockToPlace = "FittedLowerSide"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            End If
                            Select Case iLength
                                Case 1
                                    sBlockToPlace = "FlaredLowerSide"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                ' FlaredKneeHem appears only at knee length. A long skirt gets
                                ' FlaredKnee followed by FlaredLong instead.
                                Case 2
                                    sBlockToPlace = "FlaredKnee"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    sBlockToPlace = "FlaredKneeHem"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                Case 3
                                    sBlockToPlace = "FlaredKnee"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    sBlockToPlace = "FlaredLong"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            End Select
                        End If
                    Case 3 'Tapered

                        If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                            sBlockToPlace = "FittedLowerSide"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End If
                        ' In this branch a long tapered skirt places StraightKnee, not
                        ' TaperedKnee, before TaperedLong. The Yoked branches put TaperedKnee in
                        ' that position, so the two paths differ for long tapered skirts.
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "TaperedKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                sBlockToPlace = "TaperedLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select

                End Select

            ' Same straight and tapered handling as the Classic branch. The flared case has no
            ' LDarts split and no FlaredLowerSide. The princess seams for this style are added
            ' later by the second pass.
            Case "D1103-C" 'D1103-C
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                            sBlockToPlace = "FittedLowerSide"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End If
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "StraightLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 2 'Flared

                        ' FittedLowerSide here is not tied to iLength, so WaistFit 1 places it
                        ' even when iLength is 1. The Classic non-pleated flared path does not do
                        ' that.
                        If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                            sBlockToPlace = "FittedLowerSide"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End If
                        ' No FlaredKneeHem is placed in this branch. For D1103-C the flared hem
                        ' blocks come from the second pass, and only when HemlineTreatment is not
                        ' Godets.
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "FlaredKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FlaredKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                sBlockToPlace = "FlaredLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select

                    Case 3 'Tapered
                        If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                            sBlockToPlace = "FittedLowerSide"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End If
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "TaperedKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                sBlockToPlace = "TaperedLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select


                End Select

            ' The Straight and Tapered sweeps add a separate Pleats block after their length
            ' blocks. The Flared sweep relies on the FlaredPleated blocks and adds no Pleats
            ' block.
            Case "Pleated" 'Pleated
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        ' A positive SsDrop places HipHuggerHipCurve in place of FittedLowerSide,
                        ' so the two never appear together. When SsDrop is zero or less, WaistFit
                        ' decides as it does in other styles. For example, SsDrop 1.5 with
                        ' WaistFit 1 places HipHuggerHipCurve only.
                        If udtSetting.SsDrop > 0 Then
                            sBlockToPlace = "HipHuggerHipCurve"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        Else
                            If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                                sBlockToPlace = "FittedLowerSide"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            End If
                        End If
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "StraightLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                        ' Placed for every iLength, including 1, so a short pleated skirt still
                        ' gets its pleat lines even though it has no length block.
                        sBlockToPlace = "Pleats"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                    Case 2 'Flared
                        ' The flared sweep has no SsDrop test, so WaistFit alone decides whether
                        ' FittedLowerSide is placed.
                        If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                            sBlockToPlace = "FittedLowerSide"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End If
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "FlaredPleatedKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FlaredPleatedLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 3 'Tapered
                        If udtSetting.SsDrop > 0 Then
                            sBlockToPlace = "HipHuggerHipCurve"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        Else
                            If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                                sBlockToPlace = "FittedLowerSide"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            End If
                        End If
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "TaperedKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "StraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                sBlockToPlace = "TaperedLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                        sBlockToPlace = "Pleats"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End Select

            ' Both styles use the same gathered blocks. Only sweeps 1 and 2 are handled and
            ' WaistFit is not read. A tapered sweep, or iLength 1, therefore places nothing in
            ' this pass.
            Case "D1110-C", "Gathered" 'D1110-C, Gathered
                Select Case udtStyle.HemlineSweep
                    Case 1 'Straight
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "StraightGatheredKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "StraightGatheredLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 2 'Flared
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "FlaredGatheredKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FlaredGatheredLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

            ' Circle branches on WaistFit, not HemlineSweep. Only 1 and 3 have blocks, so a
            ' WaistFit of 2 or any other value yields no circle block.
            Case "Circle" 'Circle
                Select Case udtStyle.WaistFit
                    Case 1 'Fitted
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "CircleSkirtKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "CircleSkirtLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 3 'Straight
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "CircleStraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "CircleStraightLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

            ' Every yoked skirt gets StraightShortHem, and FittedLowerSide as well when WaistFit
            ' is 1. Both are placed before LYoke is examined, so they appear even when LYoke
            ' matches none of the cases.
            Case "Yoked" 'Yoked
                If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                    sBlockToPlace = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End If
                sBlockToPlace = "StraightShortHem"
                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                ' LYoke 1 to 7 are handled. Yoke types 1 and 3 branch further on HemlineSweep,
                ' while the others depend only on iLength.
                Select Case udtStyle.LYoke
                    Case 1 'Darted Yoke
                        Select Case udtStyle.HemlineSweep
                            Case 1 'Straight
                                Select Case iLength
                                    Case 2
                                        sBlockToPlace = "StraightKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "StraightLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "StraightKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                            Case 2 'Flared
                                Select Case iLength
                                    Case 2
                                        sBlockToPlace = "FlaredKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "FlaredKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "FlaredLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                            ' A long tapered yoked skirt places TaperedKnee before TaperedLong, so
                            ' both tapered blocks appear.
                            Case 3 'Tapered
                                Select Case iLength
                                    Case 2
                                        sBlockToPlace = "TaperedKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "TaperedKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "TaperedLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                        End Select
                    ' The gathered yoke ignores HemlineSweep and places one block for iLength 2 or
                    ' 3, and nothing for 1.
                    Case 2 'Gathered Yoke
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "GatheredYokeKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "GatheredYokeLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    ' Each sweep first places its hem blocks. It then adds princess seam blocks
                    ' unless HemlineTreatment is Godets. The straight and tapered sweeps also add
                    ' side princess blocks when NumGores is 2.
                    Case 3 'Princess Yoke
                        Select Case udtStyle.HemlineSweep
                            Case 1 'Straight
                                Select Case iLength
                                    Case 2
                                        sBlockToPlace = "StraightKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "StraightLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "StraightKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                                ' The test compares the udtStyleText string with the literal
                                ' Godets. Any other text counts as not Godets and adds the
                                ' princess seams.
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            sBlockToPlace = "PrincessKnee"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        Case 3
                                            sBlockToPlace = "PrincessKnee"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                            sBlockToPlace = "PrincessLong"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    End Select
                                End If
                                ' Only NumGores 2 adds side princess lines, and iLength 1 adds
                                ' none even then. Trace with Straight, iLength 3, not Godets and
                                ' NumGores 2: after FittedLowerSide (if WaistFit is 1) and
                                ' StraightShortHem, the blocks are StraightLong, StraightKnee,
                                ' PrincessKnee, PrincessLong, SidePrincessKnee and
                                ' SidePrincessLong.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                sBlockToPlace = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                            Case 3
                                                sBlockToPlace = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                                sBlockToPlace = "SidePrincessLong"
                                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        End Select
                                End Select
                            Case 2 'Flared
                                Select Case iLength
                                    Case 2
                                        sBlockToPlace = "FlaredKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "FlaredKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "FlaredLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                                ' The flared princess variant places one block per length, so a
                                ' long skirt gets DropFlaredPrincessLong without the knee version.
                                ' This sweep has no NumGores check.
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            sBlockToPlace = "DropFlaredPrincessKnee"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        Case 3
                                            sBlockToPlace = "DropFlaredPrincessLong"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    End Select
                                End If

                            Case 3 'Tapered
                                Select Case iLength
                                    Case 2
                                        sBlockToPlace = "TaperedKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "TaperedKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "TaperedLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                                ' Same Godets rule and seam blocks as the straight princess sweep,
                                ' placed after the tapered hem blocks.
                                If udtStyleText.HemlineTreatment <> "Godets" Then
                                    Select Case iLength
                                        Case 2
                                            sBlockToPlace = "PrincessKnee"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        Case 3
                                            sBlockToPlace = "PrincessKnee"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                            sBlockToPlace = "PrincessLong"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    End Select
                                End If
                                ' As in the straight sweep, two gores add side princess lines only
                                ' at knee or long length.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2
                                                sBlockToPlace = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                            Case 3
                                                sBlockToPlace = "SidePrincessKnee"
                                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                                sBlockToPlace = "SidePrincessLong"
                                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        End Select
                                End Select

                        End Select
                    ' The pleated, handkerchief and sideways yokes each place one block for
                    ' iLength 2 or 3 and nothing for 1. HemlineSweep is not read for any of them.
                    Case 4 'Pleated Yoke
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "DropPleatedKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "DropPleatedLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 5 'Handkerchief Yoke
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "DropHandkerchiefKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "DropHandkerchiefLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 6 'Sideways Yoke
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "SideDrapeFront"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "SideDrapeFrontLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    ' This is the only Select in the routine with a Case Else. iLength 3 gives
                    ' CircleYokeLong, and every other value, 1 included, gives CircleYokeKnee, so
                    ' a circle yoke always gets a hem block.
                    Case 7 'Circle Yoke
                        Select Case iLength
                            Case 3
                                sBlockToPlace = "CircleYokeLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case Else
                                sBlockToPlace = "CircleYokeKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

            ' Places an optional FittedLowerSide and one pleat block for iLength 2 or 3.
            ' HemlineSweep is not read.
            Case "Knife Pleats" 'Knife Pleats
                If udtStyle.WaistFit = 1 Then  'Fitted Lower Side
                    sBlockToPlace = "FittedLowerSide"
                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End If
                Select Case iLength
                    Case 2
                        sBlockToPlace = "KnifePleatsKnee"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                    Case 3
                        sBlockToPlace = "KnifePleatsLong"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End Select

            ' FittedLowerSide is placed without checking WaistFit. Inset Hem and Flounced also
            ' place it without checking.
            Case "Slinky" 'Slinky
                sBlockToPlace = "FittedLowerSide"
                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                Select Case iLength
                    Case 2
                        sBlockToPlace = "SlinkyKnee"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                    Case 3
                        sBlockToPlace = "SlinkyLong"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End Select

            ' Uses the straight skirt blocks whatever the HemlineSweep. Inset pleat blocks are
            ' added only when InsetPleats is 1 and iLength is 2 or 3.
            Case "Inset Hem" 'Inset Hem
                sBlockToPlace = "FittedLowerSide"
                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                Select Case iLength
                    Case 2
                        sBlockToPlace = "StraightKnee"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                    Case 3
                        sBlockToPlace = "StraightLong"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        sBlockToPlace = "StraightKnee"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End Select
                Select Case udtStyle.InsetPleats
                    Case 1
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "InsetPleatsKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "InsetPleatsLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

            ' Branches on WaistFit 1 or 3 in the same way as Circle. Other WaistFit values place
            ' nothing.
            Case "Handkerchief" 'Handkerchief
                Select Case udtStyle.WaistFit
                    Case 1 'Fitted
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "HandkerchiefKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "HandkerchiefLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 3 'Straight
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "HandkerchiefStraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "HandkerchiefStraightLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

            ' NumTiers 1, 2 and 3 map to the three-, four- and five-tier blocks, an offset of two.
            ' iLength is not read, so the drawing is the same at every length, and any other
            ' NumTiers places nothing.
            Case "Tiered" 'Tiered
                Select Case udtStyle.NumTiers
                    Case 1
                        sBlockToPlace = "ThreeTieredSkirt"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                    Case 2
                        sBlockToPlace = "FourTieredSkirt"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                    Case 3
                        sBlockToPlace = "FiveTieredSkirt"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End Select

            ' Branches on iLength first and then uses the same tier mapping. iLength 3 with
            ' NumTiers 2 gives Chevron4TierLong, and iLength 1 places nothing.
            Case "Chevron"  'Chevron
                Select Case iLength
                    Case 2
                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "Chevron3TierKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "Chevron4TierKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "Chevron5TierKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 3
                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "Chevron3TierLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "Chevron4TierLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "Chevron5TierLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

            ' One block each for iLength 2 and 3. HemlineSweep and WaistFit are not read.
            Case "Asymmetrical"  'Asymmetrical
                Select Case iLength
                    Case 2
                        sBlockToPlace = "AsymmetricalKnee"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                    Case 3
                        sBlockToPlace = "AsymmetricalLong"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                End Select

            ' FittedLowerSide is always placed first. A tier block chosen by the SkirtFlounce text
            ' and NumTiers follows it. An unlisted flounce text, or NumTiers outside 1 to 3,
            ' leaves FittedLowerSide as the only block, and iLength is never read.
            Case "Flounced"  'Flounced
                sBlockToPlace = "FittedLowerSide"
                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                Select Case udtStyleText.SkirtFlounce

                    Case "Circular"
                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "ThreeTieredFlounced"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "FourTieredFlounced"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FiveTieredFlounced"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case "Gathered"
                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "ThreeTieredGathered"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "FourTieredGathered"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FiveTieredGathered"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select

                    Case "Pleated"
                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "ThreeTieredPleated"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "FourTieredPleated"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FiveTieredPleated"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case "Handkerchief"
                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "ThreeTieredHandkerchief"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "FourTieredHandkerchief"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FiveTieredHandkerchief"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case "Petal"

                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "ThreeTieredPetal"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "FourTieredPetal"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FiveTieredPetal"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case "Points"
                        Select Case udtStyle.NumTiers
                            Case 1
                                sBlockToPlace = "ThreeTieredPoints"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 2
                                sBlockToPlace = "FourTieredPoints"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "FiveTieredPPoints"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

            ' WaistFit 1 selects the Panel blocks and 3 selects the PanelStraight blocks. Any
            ' other WaistFit, or iLength 1, places nothing.
            Case "Eight Panel" 'Eight Panel
                Select Case udtStyle.WaistFit
                    Case 1 'Fitted
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "PanelKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "PanelLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                    Case 3 'Straight
                        Select Case iLength
                            Case 2
                                sBlockToPlace = "PanelStraightKnee"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            Case 3
                                sBlockToPlace = "PanelStraightLong"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        End Select
                End Select

        End Select


        ' Second pass. It runs after the main pass for every style but acts only on D1103-C. Its
        ' princess seam and flared hem blocks are placed after whatever the main D1103-C branch
        ' already placed.
        Select Case udtStyle.StyleName
            Case "D1103-C"
                Select Case udtStyle.HemlineSweep
                    ' Straight and tapered sweeps share this path. PrincessShort is placed for
                    ' every length, followed by knee and long seams unless the treatment is
                    ' Godets. With two gores, SidePrincessShort and its length blocks are added.
                    ' For iLength 1 with NumGores 2, only PrincessShort and SidePrincessShort are
                    ' placed.
                    Case 1, 3
                        sBlockToPlace = "PrincessShort"
                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            Select Case iLength
                                Case 2
                                    sBlockToPlace = "PrincessKnee"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                Case 3
                                    sBlockToPlace = "PrincessKnee"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    sBlockToPlace = "PrincessLong"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            End Select
                        End If
                        Select Case udtStyle.NumGores
                            Case 2
                                sBlockToPlace = "SidePrincessShort"
                                PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                Select Case iLength
                                    Case 2
                                        sBlockToPlace = "SidePrincessKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "SidePrincessKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "SidePrincessLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                        End Select
                    ' Every block in the flared case, panel blocks included, depends on
                    ' HemlineTreatment not being Godets. With Godets this pass adds nothing for a
                    ' flared D1103-C.
                    Case 2

                        If udtStyleText.HemlineTreatment <> "Godets" Then
                            ' Placed for every iLength, including 1. For iLength 2 or 3 this adds
                            ' a second FlaredKnee placement after the one from the main D1103-C
                            ' flared branch.
                            sBlockToPlace = "FlaredKnee"
                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            ' Unlike the main pass, a long skirt here also gets FlaredLongHem.
                            ' iLength 1 gets no hem block.
                            Select Case iLength
                                Case 2
                                    sBlockToPlace = "FlaredKneeHem"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                Case 3
                                    sBlockToPlace = "FlaredLong"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    sBlockToPlace = "FlaredLongHem"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                            End Select
                            If udtStyleText.HemlineTreatment <> "Godets" Then
                                Select Case iLength
                                    ' A short flared skirt gets PrincessShort, so every length 1
                                    ' to 3 receives a princess seam in this path.
                                    Case 1
                                        sBlockToPlace = "PrincessShort"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 2
                                        sBlockToPlace = "FlaredPrincessKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Case 3
                                        sBlockToPlace = "FlaredPrincessKnee"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                        sBlockToPlace = "FlaredPrincessLong"
                                        PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                End Select
                            End If
                            ' With two gores, FlaredPrincessPanelKnee is placed for every length,
                            ' and FlaredPrincessPanelLong is added only for iLength 3.
                            Select Case udtStyle.NumGores
                                Case 2
                                    sBlockToPlace = "FlaredPrincessPanelKnee"
                                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    Select Case iLength
                                        Case 3
                                            sBlockToPlace = "FlaredPrincessPanelLong"
                                            PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                                    End Select
                            End Select

                        End If


                End Select


        End Select
        ' Runs last for any StyleName, including one neither pass recognised. Each iLength from 1
        ' to 3 has its own kick pleat block, and any other value places none. The Case order does
        ' not matter because only one can match.
        If udtStyle.FKickPleat = True Then
            Select Case iLength
                Case 3
                    sBlockToPlace = "KickPleatLong"
                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                Case 2
                    sBlockToPlace = "KickPleatKnee"
                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
                Case 1
                    sBlockToPlace = "KickPleatShort"
                    PlaceDrawingSymbolBP(sBlockToPlace, ptBasePoint)
            End Select
        End If
    End Sub

End Module
