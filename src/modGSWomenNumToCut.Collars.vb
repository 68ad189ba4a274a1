' Builds the cutting counts for the collar, hood and neck facing pieces of a women's garment style
' and passes each line to sBodyText. GetCollarsNumToCut reads numeric style codes from udtStyle,
' display names from udtStyleText and the gbComboFacing flag. It turns each chosen piece into an
' arrow bullet through AppendBulletItemArrow, in red except for one blue front-facing case. When a
' collar is chosen it may add a note, then the collar pieces, then front and back facings unless
' the collar code is one that needs none. With no collar, facings come from the closure and
' neckline codes alone, and some styles get nothing. SetBulletListCounter is always called before
' the first AppendBulletItemArrow call.
Option Explicit On

Imports cyneRia.modGlobals
Imports cyneRia.modStructures
Imports VB = Microsoft.VisualBasic

Partial Module modGSWomenNumToCut
	
	''' <summary>
	''' sBodyText is ByRef, and every note and bullet call below receives it, so the text those
	''' calls build is the procedure's only result. The order of the Select blocks sets the order of
	''' those calls, and so the order of the pieces in the text.
	''' </summary>
	Friend Sub GetCollarsNumToCut(ByRef sBodyText As String)
		' sNeck is placed in every facing label, so one flag changes the wording of all of them.
		Dim sNeck As String
		
		'UPGRADE_WARNING: Couldn't resolve default property of object udtStyleText.CollarStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		sNeck = "Neck"
		' With gbComboFacing set, a line reads "Back Neck/Armhole Facing: ..." instead of "Back
		' Neck Facing: ...".
		If gbComboFacing Then sNeck = "Neck/Armhole"
		' Any CollarStyle above zero takes the collar branch. Zero or a negative code takes the
		' no-collar branch at the bottom.
		If udtStyle.CollarStyle > 0 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.CollarStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			Select Case udtStyle.CollarStyle
                ' Codes 52 to 54 get a note before the bullet list is started. The same codes get
                ' their own piece lines in the next Select: front and back collar for 52 and 53,
                ' collar and tie for 54.
                Case 52 To 54
					'UPGRADE_WARNING: Couldn't resolve default property of object udtStyleText.CollarStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					InsertNote("The " & udtStyleText.CollarStyle & " collar is a detached collar.", sBodyText)
			End Select
			' Runs after any note and before the first collar bullet.
			SetBulletListCounter(sColSpan, sBodyText)
            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.CollarStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Select Case udtStyle.CollarStyle
                ' Two bias pieces are listed only when UClosure and BClosure are both positive. If
                ' either is zero or negative, one bias piece is listed.
                Case 38, 41
                    If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on bias", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on bias", sBodyText)
                    End If
                    ' Leaves straight after the collar line. Codes 38 and 41 therefore get no
                    ' front or back facing lines and skip every call after this Select.
                    Exit Sub
                ' Code 28 lists its own revere facing and back facing here. The facing Select
                ' below puts 28 among the codes that add nothing, so these are its only facing
                ' lines.
                Case 28 'Revere
                    AppendBulletItemArrow("red", "Revere Facing: Cut 2; Cut 1 interfacing", sBodyText)
                    ' A positive BClosure gives two back facing pieces, and zero or below gives
                    ' one on the fold. This BClosure rule repeats through most of the cases below.
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' Code 26 picks its lines from BClosure and LapelStyle. Only LapelStyle 3 uses one
                ' Notched Collar piece instead of separate upper and under collars. Example:
                ' BClosure 1 with LapelStyle 3 gives Notched Collar Cut 4, Notched Collar Facing
                ' Cut 4, then Back Facing Cut 2.
                Case 26
                    If udtStyle.BClosure > 0 Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.LapelStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Select Case udtStyle.LapelStyle
                            Case 3 'peaked
                                AppendBulletItemArrow("red", "Notched Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 4; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemArrow("red", "Notched Upper Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemArrow("red", "Notched Under Collar: Cut 4", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.LapelStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Select Case udtStyle.LapelStyle
                            ' With BClosure zero or below, LapelStyle 3 gives a folded collar and
                            ' a two-piece facing. Any other lapel gives a folded upper collar, a
                            ' two-piece under collar and a two-piece facing.
                            Case 3 'peaked
                                AppendBulletItemArrow("red", "Notched Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemArrow("red", "Notched Upper Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemArrow("red", "Notched Under Collar: Cut 2", sBodyText)
                                AppendBulletItemArrow("red", "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' Code 27 always lists two shawl collar facing pieces. Only the back facing
                ' depends on BClosure.
                Case 27
                    AppendBulletItemArrow("red", "Shawl Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' Codes 3 and 7 add a collar stand. With BClosure positive the stand is Cut 4 with
                ' 2 interfacing, otherwise 2 on fold with 1 interfacing on fold.
                Case 3, 7
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 1", sBodyText)
                        AppendBulletItemArrow("red", "Collar Stand: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        AppendBulletItemArrow("red", "Collar Stand: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' Code 45 is a single piece whatever the closures, and the ribbing warning is part
                ' of the line text.
                Case 45
                    AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
            ' Codes 8, 9 and 29 share the ribbing warning but split on BClosure: two pieces when
            ' positive, one on the fold otherwise.
            Case 8, 9, 29
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    Else
                        AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    End If
				Case 22, 31
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1", sBodyText)
				Case 33
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2", sBodyText)
				' Codes 16, 17 and 46 use "Hood" labels rather than "Collar". Code 46 also adds a
				' center piece and a visor piece.
				Case 16, 17
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
				Case 46
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood Center: Cut 1", sBodyText)
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Hood Visor: Cut 2; Cut 1 interfacing", sBodyText)
				Case 32
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold", sBodyText)
				' Like 38 and 41, codes 12 and 35 need both closures positive for two pieces.
				' Unlike those codes, they go on to the facing Select, where they fall to its Case
				' Else.
				Case 12, 35
					If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2", sBodyText)
					Else
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1", sBodyText)
					End If
				Case 10
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold", sBodyText)
				' Code 11 lists a tab placket piece first, then the collar by BClosure. It is also
				' in the no-facing list below.
				Case 11 'tab placket
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Tab Placket: Cut 1; Cut 1 interfacing", sBodyText)
					If udtStyle.BClosure > 0 Then
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
					Else
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
					End If
				' These codes always list four pieces with two interfacing, the same text as the
				' positive-BClosure branch of Case Else, but without checking BClosure.
				Case 13 To 15, 18, 19, 61
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
				Case 20
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Inset: Cut 1; Cut 1 interfacing", sBodyText)
				Case 34
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
				' Code 37 tests BClosure for exactly 0 rather than for a positive value, so a
				' negative BClosure takes Case Else and lists two pieces.
				Case 37 'Ascot
					'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.BClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					Select Case udtStyle.BClosure
						Case 0
							AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
						Case Else
							AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 2 interfacing", sBodyText)
					End Select
				' Codes 52 and 53 also received the detached-collar note above. Code 54, which was
				' also noted, takes the next case.
				Case 52, 53 'detached
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Front Collar: Cut 4; Cut 2 interfacing", sBodyText)
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Back Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
				Case 54 'tied
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold", sBodyText)
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Tie: Cut 1 on fold", sBodyText)
				' Codes 55 to 57 always add a two-piece wrapped end after the collar line that
				' BClosure chose.
				Case 55 To 57
					If udtStyle.BClosure > 0 Then
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 1 interfacing", sBodyText)
					Else
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
					End If
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Wrapped End: Cut 2", sBodyText)
				Case 60 'cut 2 interfacing
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2; Cut 2 interfacing", sBodyText)
				Case 59
					AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold", sBodyText)
				' Any collar code not named above, such as 1, 2 or 24, uses the common BClosure
				' rule. A positive value gives four pieces with two interfacing, otherwise two on
				' fold with one interfacing on fold.
				Case Else
					If udtStyle.BClosure > 0 Then
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
					Else
						AppendBulletItemArrow("red", udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
					End If
			End Select
            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.CollarStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Select Case udtStyle.CollarStyle
                ' These codes add no facing here. Codes 26 to 28 already added their own back
                ' facing in the collar Select, so listing them here keeps that facing from
                ' appearing twice.
                Case 3, 7, 9 To 11, 26 To 29, 32, 37, 45
                    'no neck facing required
                    'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.CollarStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Case 4 To 6, 48
                    'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.UClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Select Case udtStyle.UClosure
                        ' UClosure 1 to 3 or 15 gives a two-piece front facing. Every other value,
                        ' 0 included, gives one piece on the fold.
                        Case 1 To 3, 15
                            AppendBulletItemArrow("red", "Front " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemArrow("red", "Front " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
                    'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.BClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Select Case udtStyle.BClosure
                        ' BClosure 0 is in the two-piece list here but not in the Case Else branch
                        ' below. Example: collar 5 with BClosure 0 gives Back Neck Facing Cut 2,
                        ' while collar 1 with BClosure 0 gives Cut 1 on fold.
                        Case 0, 1, 3, 100
                            AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        ' BClosure 2 adds a one-piece gusset after the two-piece back facing. All
                        ' three back facing blocks in this procedure pair them the same way.
                        Case 2 'slot zipper closure
                            AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            AppendBulletItemArrow("red", "Gusset: Cut 1", sBodyText)
                        Case Else
                            AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
                ' The remaining collar codes get facings chosen by the closures alone, unless
                ' UClosure is 7 or 8, which suppresses both facing lines.
                Case Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.UClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Select Case udtStyle.UClosure
                        Case 7, 8
                            'display nothing
                        Case Else
                            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.UClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            Select Case udtStyle.UClosure
                                ' Same front rule as above: UClosure 1 to 3 or 15 gives two
                                ' pieces, and anything else gives one piece on the fold.
                                Case 1 To 3, 15
                                    AppendBulletItemArrow("red", "Front " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                Case Else
                                    AppendBulletItemArrow("red", "Front " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                            End Select
                            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.BClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            Select Case udtStyle.BClosure
                                ' BClosure 0 is not listed here, so it falls to Case Else and
                                ' gives a folded back facing.
                                Case 1, 3, 100
                                    AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                Case 2 'slot zipper closure
                                    AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                    AppendBulletItemArrow("red", "Gusset: Cut 1", sBodyText)
                                Case Else
                                    AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                            End Select
                            CreateBulletList(sBodyText)
                    End Select
            End Select
        Else 'no collar
            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.UClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Select Case udtStyle.UClosure
                ' With no collar, UClosure 7 or 8 leaves before SetBulletListCounter, so nothing
                ' is passed to sBodyText at all.
                Case 7, 8
                    Exit Sub
                Case Else
            End Select
            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyleText.UStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Select Case udtStyleText.UStyle
                ' Styles matched by their display text in udtStyleText.UStyle also leave before
                ' any list is started. A style whose text changes no longer matches and will get
                ' facing lines.
                Case "Tank", "Formal Vest", "Wrap Shirt", "Banded Tank", "Leotard", "Skirted Leotard", _
                     "Kimono Robe", "Bolero Vest", "Bolero", "Pinafore Vest", "Bustier", _
                     "Victorian", "Scarf Wrap", "Strapped", "Strapless", "Bias Cut Slip", _
                     "Off Shoulder", "One Shoulder", "Twist", "Shrug", "Hoodie", _
                     "Hooded Wrap", "Bib Top", "Overalls", "Poncho"
                    Exit Sub
                ' Has the same effect as the first list, so a style needs to appear in only one of
                ' them.
                Case "Bandeau", "Shoulder Cut Out", "Sweatshirt", "Ballerina", _
                     "Shoulder Drape", "Yoga Top", "Deco", "Sports Top", "Infinity"
                    Exit Sub
            End Select
            ' Reached only with no collar, UClosure not 7 or 8, and a style name in neither list.
            SetBulletListCounter(sColSpan, sBodyText)
            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.UClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Select Case udtStyle.UClosure
                    ' UClosure 1 to 3 or 12 to 15 gives a two-piece front facing without looking
                    ' at the neckline. Values 4, 6, 9 to 11, above 15 or below 0 add no front
                    ' facing in this Select.
                    Case 1 To 3, 12 To 15
                        AppendBulletItemArrow("red", "Front " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    ' With UClosure 0 or 5, FNeckline decides the front facing. Codes 8, 20 and 21
                    ' add none, the codes listed next add two pieces, and every other neckline
                    ' adds one folded piece.
                    Case 0, 5
                        'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.FNeckline. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Select Case udtStyle.FNeckline
                            Case 8, 20, 21
                            Case 9, 10, 15, 18, 29, 38, 42 To 43, 46, 47, 52, 55
                                AppendBulletItemArrow("red", "Front " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                ' The only blue bullet in the procedure, and the only facing line
                                ' without an interfacing count.
                                AppendBulletItemArrow("blue", "Front " & sNeck & " Facing: Cut 1 on fold", sBodyText)
                        End Select
                End Select
                'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.FNeckline. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Select Case udtStyle.FNeckline
                ' FNeckline 29 adds a two-piece front facing for any UClosure except 0 and 5,
                ' which the previous Select already handles. Example: UClosure 4 with FNeckline 29
                ' gets its front facing only from here.
                Case 29
                    If udtStyle.UClosure <> 0 And udtStyle.UClosure <> 5 Then
                        AppendBulletItemArrow("red", "Front " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If
                End Select
                'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.BClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Select Case udtStyle.BClosure
                    ' BClosure 20 gives two pieces here. In the collar branch it is unlisted and
                    ' gets the folded facing.
                    Case 1, 3, 20, 100
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 2 'slot zipper closure
                        AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemArrow("red", "Gusset: Cut 1", sBodyText)
                    Case Else
                        'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.BNeckline. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Select Case udtStyle.BNeckline
                        ' For any other BClosure, 0 included, the back neckline decides. These
                        ' codes give two pieces, 8 gives none, and the rest give one folded piece
                        ' unless UClosure is 7 or 8.
                        Case 7, 14, 22 To 27, 29, 30, 32, 35 To 36, 40, 45, 46, 62
                            AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case 8
                        Case Else
                            'UPGRADE_WARNING: Couldn't resolve default property of object udtStyle.UClosure. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            Select Case udtStyle.UClosure
                            Case 7, 8
                            Case Else
                                AppendBulletItemArrow("red", "Back " & sNeck & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                            End Select
                        End Select
                End Select
                ' Runs once at the end of the no-collar path, after whichever front and back
                ' facing lines were added.
                CreateBulletList(sBodyText)
            End If
	End Sub
	
	
End Module
