' Builds the back view of a sleeve by choosing named blocks from the sleeve fields of
' modStructures.udtStyle and passing each name, with sVector, to PlaceBackDrawingSymbolBP.
' GetSleeveBackDrawing makes its choices in a fixed order: the sleeve body by SleeveStyle, then
' back darts by SleeveSeam, plackets, the hem shape, and last the hem line, hem finish and cuff.
' Many choices are keyed a second time on the stored length, so one style maps to as many as four
' block sets. The method reads the style record only and returns nothing; its whole effect is the
' sequence of placement calls.
Partial Module modWDrawingsBack

    ''' <summary>
    ''' The method runs five passes over udtStyle one after another, and each pass can add blocks.
    ''' The first two passes, for style and seam, and the placket pass always run. The fifth pass
    ''' sits inside the Case Else of the hem-shape switch, so a notched or pointed hem ends the
    ''' method before any hem line, hem finish or cuff block is placed. Inside that last pass, GoTo
    ''' DoCuff and GoTo EndOfNoCuff let some styles skip the generic hem-line choice.
    ''' </summary>
    Friend Sub GetSleeveBackDrawing()
        'sleeve analysis comes with 2 variables from different "worlds", a oneway table predefined that was built for the ecd files.  Its a great idea and shows up
        'in other variables whererer a choice is made by the patternmaker we provided a number. for the sleeve length they are short, elbow, three quarter and long.
        'While the more extensive screens here in the 7 pattern-building code behind the choices that were made starting in the studio screen here in pattern start.  One table
        'was built with these choices so when you add it to the front drawing it is easy to match the proper sleeve one to the proper length choice . In thi byplacing the most discrete item first
        'Here we place the 4 lengths in the order that the code lays them in.  We like the idea but it was missing the important step of defining and explaining the discrete numbers in
        'any analysys, market research or daat capture situation.
        Dim strBlockName As String
        ' sVector is never assigned in this Sub. Every placement call below therefore receives the
        ' same default Point2d value, and only the block name changes from call to call.
        Dim sVector As Point2d
        ' iSlvLength is not declared in this Sub. It is loaded once from SleeveLenOption, and
        ' every length switch below reads it instead of reading the style record again. Each of
        ' those switches lists only SLVSH, SLVEL, SLVTQ and SLVLG. A length value outside those
        ' four places nothing in any length-keyed branch, though fixed-name blocks such as
        ' BackPetal or Cap still go down.
        iSlvLength = modStructures.udtStyle.SleeveLenOption
        ' This first pass picks the sleeve body. A SleeveStyle that matches none of the cases
        ' below places nothing here, and the method goes on to the seam, placket and hem passes
        ' with no body block.
        Select Case modStructures.udtStyle.SleeveStyle
            ' this section exposed when built for more sleeves but it is 7.5 
            Case SEC_ST.SLV_LS
                ' For SLV_LS the length chooses the family name, and the seam choice inside each
                ' length decides between the Flared and SetIn variant. Exactly one body block is
                ' placed per known length.
                Select Case iSlvLength
                    ' the first length in here adds the seam line only, its simpler code and its effects did not need additional code in the other sleeve styles
                    ' that effects said lengths
                    Case SEC_LEN.SLVSH
                        ' this could be a case select , that usually makes for a bigger switch statement but some programmers feel thats  a better way and more efficient way to do this.
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveShort"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInShort"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                    Case SEC_LEN.SLVEL
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveElbow"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInElbow"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                    Case SEC_LEN.SLVTQ
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveMed"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInMed"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                    Case SEC_LEN.SLVLG
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                End Select
            ' SLV_DRT_CP places DartedCap first, whatever the length, and then repeats the SLV_LS
            ' length-and-seam choice. A long set-in darted cap therefore sends DartedCap and then
            ' SetInLong.
            Case SEC_ST.SLV_DRT_CP
                strBlockName = "DartedCap"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveShort"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInShort"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                    Case SEC_LEN.SLVEL
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveElbow"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInElbow"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                    Case SEC_LEN.SLVTQ
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveMed"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInMed"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                    Case SEC_LEN.SLVLG
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                End Select
            ' SLV_PTL_BK places a single fixed block and ignores length and seam. It is also in
            ' the skip list of the hem pass, so no straight-hem or no-cuff line is added for it
            ' later.
            Case SEC_ST.SLV_PTL_BK
                strBlockName = "BackPetal"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            ' Both bell styles share one set of length blocks and ignore SleeveSeam. Later, only
            ' SLV_BELL appears in the skip list of the hem pass. SLV_BELL_DRT therefore still goes
            ' through the generic straight-hem or no-cuff choice, while SLV_BELL does not.
            Case SEC_ST.SLV_BELL, SEC_ST.SLV_BELL_DRT
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "BellShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "BellElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "BellMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "BellLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' Bishop sleeves pick their block by length alone; the seam value does not change the
            ' body here.
            Case SEC_ST.SLV_BISHOP
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "BishopShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "BishopElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "BishopMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "BishopLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' These three style values share one branch. It first places the flared or set-in body
            ' for the length, then adds a split block chosen by ArmholeType. Only classic and
            ' casual armholes have a split block here, so any other armhole value, DroppedArmHole
            ' included, leaves the body block alone.
            Case SEC_ST.SLV_2PC_RAG_SP, SEC_ST.SLV_2PC_TOP, SEC_ST.SLV_2PCRAG_SP '13 14 15 10, st #34 = SltdHalfDrt....
                Select Case iSlvLength

                    Case SEC_LEN.SLVSH
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveShort"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInShort"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                        ' The armhole switch runs after the body block in every length case, so
                        ' the split block always follows the body in the call sequence. For
                        ' example, SLVEL with a classic armhole and no LS seam sends SetInElbow,
                        ' then ClassicSplitElbow.
                        Select Case modStructures.udtStyle.ArmholeType
                            Case SEC_ARM.ClassicArmHole
                                strBlockName = "ClassicSplitShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_ARM.CasualArmHole
                                strBlockName = "CasualSplitShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select

                    Case SEC_LEN.SLVEL
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveElbow"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInElbow"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                        Select Case modStructures.udtStyle.ArmholeType
                            Case SEC_ARM.ClassicArmHole
                                strBlockName = "ClassicSplitElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_ARM.CasualArmHole
                                strBlockName = "CasualSplitElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_LEN.SLVTQ
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveMed"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInMed"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                        Select Case modStructures.udtStyle.ArmholeType
                            Case SEC_ARM.ClassicArmHole
                                strBlockName = "ClassicSplitThreeQtr"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_ARM.CasualArmHole
                                strBlockName = "CasualSplitThreeQtr"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_LEN.SLVLG
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                        Select Case modStructures.udtStyle.ArmholeType
                            Case SEC_ARM.ClassicArmHole
                                strBlockName = "ClassicSplitLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_ARM.CasualArmHole
                                strBlockName = "CasualSplitLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                End Select
            ' SLV_Short_Cap and SLVCP each place one fixed block whatever the length; both are in
            ' the skip list of the hem pass.
            Case SEC_ST.SLV_Short_Cap
                strBlockName = "ShortCap"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            Case SEC_ST.SLVCP 'gathers at shoulder ?cap style sleeve
                strBlockName = "Cap"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            ' The cut-on variant reuses the plain Cap block and then adds CutOnCap, so the two
            ' calls always go out in that order.
            Case SEC_ST.SLV_CP_CUT
                strBlockName = "Cap"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                strBlockName = "CutOnCap"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            ' Puff sleeves choose their block by length only; SleeveSeam is not consulted.
            Case SEC_ST.SltdPf
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "PuffShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "PuffElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "PuffMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "PuffLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' Cowl sleeves ignore the seam for short, elbow and three-quarter lengths. Only the
            ' long length checks it: SlvSeamLS swaps the cowl block for FlaredSleeveLong.
            Case SEC_ST.COWL 'st #13  now exixts so both of these are small gather s
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "CowlShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "CowlElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "CowlMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "CowlLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                End Select
            ' This style nests the other way round: ArmholeType is chosen first and length second.
            ' Each length places the flared or set-in body, then a pleated block named for the
            ' armhole family. Armhole values other than classic, casual and dropped place nothing
            ' for this style.
            Case SEC_ST.SLV_Slvd13 'raglannoway is now #14 ,in ecd notes it is called a slvd13 response # is location in slvanalysis variable
                Select Case modStructures.udtStyle.ArmholeType
                    Case SEC_ARM.ClassicArmHole
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredSleeveShort"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInShort"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "ClassicPleatedShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredSleeveElbow"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInElbow"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "ClassicPleatedElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    ' In this style the flared three-quarter body is the block
                                    ' FlaredThreeQtr, not FlaredSleeveMed as in the style branches
                                    ' above. The same name is used in the casual and dropped
                                    ' branch below.
                                    strBlockName = "FlaredThreeQtr"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInMed"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "ClassicPleatedThreeQtr"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredSleeveLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "ClassicPleatedLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                        Exit Select
                    ' Casual and dropped armholes share the Casual pleated blocks, unlike the
                    ' two-piece styles above, which give dropped armholes no split block.
                    Case SEC_ARM.CasualArmHole, SEC_ARM.DroppedArmHole
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredSleeveShort"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInShort"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "CasualPleatedShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredSleeveElbow"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInElbow"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "CasualPleatedElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredThreeQtr"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInMed"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "CasualPleatedThreeQtr"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredSleeveLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                                strBlockName = "CasualPleatedLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                End Select
            ' Each length places a left and a right slit block, left first; the seam and armhole
            ' play no part.
            Case SEC_ST.SLV_SLT ' sleeve style of s19 is just the vent on the sleeve cuff
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "SlitShortL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "SlitShortR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "SlitElbowL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "SlitElbowR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "SlitMedL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "SlitMedR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "SlitLongL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "SlitLongR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' SLV_BR41_CIR and SLV_BR42_CIR further down place the same Circle blocks for each
            ' length. Both are also in the skip list of the hem pass.
            Case SEC_ST.SLV_BR41_CIR
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "CircleShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "CircleElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "CircleMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "CircleLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' The half-circle style places a left and a right block for each length, left first.
            Case SEC_ST.SLVH_CIR
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "HalfCircleShortL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "HalfCircleShortR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "HalfCircleElbowL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "HalfCircleElbowR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "HalfCircleMedL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "HalfCircleMedR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "HalfCircleLongL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "HalfCircleLongR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            Case SEC_ST.SLV_BR42_CIR
                'st #41 now is just circle....
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "CircleShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "CircleElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "CircleMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)

                    Case SEC_LEN.SLVLG
                        strBlockName = "CircleLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select

            ' SLV_JU places one Juliet block whatever the length. The hem pass later adds
            ' NoCuffLong for it, even for shorter lengths.
            Case SEC_ST.SLV_JU 'also a type of raglan, runs with 24 below
                strBlockName = "Juliet"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            ' The chevron Juliet places right then left pointed blocks and ignores length.
            Case SEC_ST.SLV_JU_CH
                strBlockName = "JulietPointedR"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                strBlockName = "JulietPointedL"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            ' The two style values share this branch, which uses two separate length switches. The
            ' first always lays the set-in body. The second adds shirring and a wrist dart only
            ' for three-quarter and long lengths, so short and elbow get the body block alone. The
            ' seam pass that follows places the same WristDart block names again when SleeveSeam
            ' is SlvSeamDRT_W.
            Case SEC_ST.SLV_SHIRR_EL, SEC_ST.SLVSH 'st #15=ShirredEl , code also runs with 18
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "SetInShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "SetInMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "SetInLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
                ' For the three-quarter length the shirring goes left then right, but for the long
                ' length right then left; the wrist dart comes last in both.
                Select Case iSlvLength
                    Case SEC_LEN.SLVTQ
                        strBlockName = "ShirredMedL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "ShirredMedR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "WristDartThreeQtr"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "ShirredLongR"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "ShirredLongL"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "WristDartLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' SltdSLV places only the set-in body for the length and ignores seam and armhole.
            Case SEC_ST.SltdSLV ' sleeve style of slvd18
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "SetInShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "SetInMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "SetInLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' LegOMutton is a single block for any length. The hem pass later places NoCuffLong
            ' for this style, whatever iSlvLength holds.
            Case SEC_ST.SLV_LEG_O
                strBlockName = "LegOMutton"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            ' Lantern sleeves choose their block by length only.
            Case SEC_ST.SLV_LAN 'lantern looks like number 7 but has a gather up the center front also? as well as the center back above the lantern line
                Select Case iSlvLength

                    Case SEC_LEN.SLVSH
                        strBlockName = "LanternShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "LanternElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "LanternMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "LanternLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' Ruffle and the short flange below are fixed blocks. Both are in the skip list of the
            ' hem pass, so they get no straight-hem or no-cuff line.
            Case SEC_ST.SLV_RUF
                strBlockName = "Ruffle"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            Case SEC_ST.SLV_SH_FLG
                strBlockName = "ShortFlangeL"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                strBlockName = "ShortFlangeR"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
            ' SLVRLN and SLVRLN_Slvd1718 below follow the same pattern: set-in body for the
            ' shorter lengths, and a seam check only at the long length, where SlvSeamLS gives
            ' FlaredSleeveLong.
            Case SEC_ST.SLVRLN 'st# 19 raglan noway
                Select Case iSlvLength

                    Case SEC_LEN.SLVSH
                        strBlockName = "SetInShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "SetInMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                End Select
            Case SEC_ST.SLVRLN_Slvd1718
                Select Case iSlvLength

                    Case SEC_LEN.SLVSH
                        strBlockName = "SetInShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "SetInMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                            strBlockName = "FlaredSleeveLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        Else
                            strBlockName = "SetInLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                End Select
            ' Three kimono style values share this branch, and the style's StyleName splits it
            ' further. Only the exact string "Shrug" takes the set-in path, with the long-length
            ' seam check. Any other name, including an empty one, places the Kimono block for the
            ' length.
            Case SEC_ST.SLVKIM, SEC_ST.SLVKIMSH, SEC_ST.SLVKIMSL ' the code for 19 always runs with 18 , not sure about desmin - 20 codes????? kimono sleeves might not need the seam line - a second table that would run them backwards from number 21 ...
                Select Case modStructures.udtStyle.StyleName
                    Case "Shrug"
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "SetInShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "SetInElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "SetInMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                If modStructures.udtStyle.SleeveSeam = SEC_SEAM.SlvSeamLS Then
                                    strBlockName = "FlaredSleeveLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Else
                                    strBlockName = "SetInLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                End If
                        End Select
                    Case Else
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "KimonoShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "KimonoElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "KimonoMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "KimonoLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                End Select
            ' SLVKIMDRT always uses the Kimono blocks; unlike the branch above, StyleName is not
            ' checked.
            Case SEC_ST.SLVKIMDRT ' the code for sleeve #s 21 runs with 30
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "KimonoShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "KimonoElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "KimonoMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "KimonoLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select

            ' The three peasant-type values share one set of length blocks, and the seam is not
            ' checked.
            Case SEC_ST.SLVPEAS, SEC_ST.SLVPRAGSH, SEC_ST.SLVBUFFPEAS '23 ,22,23 all the same numbers  22=PRAG, 23=BUFFPEAS, they all have a hem line, a gather and a little blousing
                Select Case iSlvLength

                    Case SEC_LEN.SLVSH
                        strBlockName = "PeasantShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "PeasantElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "PeasantMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "PeasantLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' The flange sleeve always lays the set-in body first and then the flange block of the
            ' same length. Two blocks go out per known length.
            Case SEC_ST.SlvLsFlange
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "SetInShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "FlangeShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "SetInElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "FlangeElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "SetInMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "FlangeMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "SetInLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "FlangeLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' For these two styles the seam value is ignored and the flared body is always used.
            ' Short and elbow lengths place one block. Three-quarter and long also add a fit-flare
            ' block, and a fit-gathers block when SleeveHemShape is SlvGathHem. The hem-finish
            ' step later skips its own Gathers block for SLVBUFFLONGSL only, so SLVSWING with a
            ' gathered hem receives both the FitGathers and the Gathers block.
            Case SEC_ST.SLVBUFFLONGSL, SEC_ST.SLVSWING ' st# 24 is no longer used they changed it to Weird in the last update. but 49 is used except for the name Swing.
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "FlaredSleeveShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "FlaredSleeveElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "FlaredSleeveMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "FitFlareThreeQtr"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        If modStructures.udtStyle.SleeveHemShape = SEC_HMSH.SlvGathHem Then
                            strBlockName = "FitGathersThreeQtr"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                    Case SEC_LEN.SLVLG
                        strBlockName = "FlaredSleeveLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        strBlockName = "FitFlareLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        If modStructures.udtStyle.SleeveHemShape = SEC_HMSH.SlvGathHem Then
                            strBlockName = "FitGathersLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End If
                End Select
            ' SLVTPC_LS and SLVRLN_LS below always place SetInLong, whatever iSlvLength holds,
            ' then a two-piece block for classic or casual armholes only. The hem pass later
            ' places NoCuffLong for both.
            Case SEC_ST.SLVTPC_LS
                strBlockName = "SetInLong"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                Select Case modStructures.udtStyle.ArmholeType
                    Case SEC_ARM.ClassicArmHole
                        strBlockName = "ClassicTwoPcLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_ARM.CasualArmHole
                        strBlockName = "CasualTwoPcLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            Case SEC_ST.SLVRLN_LS
                strBlockName = "SetInLong"
                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                Select Case modStructures.udtStyle.ArmholeType
                    Case SEC_ARM.ClassicArmHole
                        strBlockName = "ClassicTwoPcLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_ARM.CasualArmHole
                        strBlockName = "CasualTwoPcLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' Gored sleeves pick the armhole family first and the length second. The classic
            ' three-quarter block is named ClassicFlaredGored3Qtr, while the casual one is
            ' CasualFlaredGoredThreeQtr. Armholes other than the three listed place nothing.
            Case SEC_ST.SLV_GORED 'the long sleeve that flares way out from the hem has a back dart like most long sleeve do, work with the patternmakers
                Select Case modStructures.udtStyle.ArmholeType
                    Case SEC_ARM.ClassicArmHole
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "ClassicFlaredGoredShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "ClassicFlaredGoredElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "ClassicFlaredGored3Qtr"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "ClassicFlaredGoredLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_ARM.CasualArmHole, SEC_ARM.DroppedArmHole
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "CasualFlaredGoredShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "CasualFlaredGoredElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "CasualFlaredGoredThreeQtr"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "CasualFlaredGoredLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                End Select
            ' NONE places no body block. It is listed in the skip list of the hem pass, so with
            ' the usual hem shapes only the hem finish and cuff can follow.
            Case SEC_ST.NONE 'handle the blb files as if they start in this function on the next line
        End Select
        ' This second pass adds back darts from SleeveSeam, and it runs whatever style was handled
        ' above. Only three-quarter and long lengths carry a dart. Short or elbow sleeves get
        ' nothing here, and so does any other seam value, SlvSeamLS included.
        Select Case modStructures.udtStyle.SleeveSeam
            Case SEC_SEAM.SlvSeamDRT_W 'back wrist dart
                Select Case iSlvLength
                    Case SEC_LEN.SLVTQ
                        strBlockName = "WristDartThreeQtr"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "WristDartLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' SlvSeamBCK gives an elbow dart rather than a wrist dart, again only for the two
            ' longer lengths.
            Case SEC_SEAM.SlvSeamBCK
                Select Case iSlvLength
                    Case SEC_LEN.SLVTQ
                        strBlockName = "ElbowDartThreeQtr"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "ElbowDartLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
        End Select
        ' Any positive SleevePlacket value places the same right-then-left placket pair for the
        ' length. Zero or a negative value places none. Neither the placket value nor the cuff
        ' changes which pair is chosen.
        If modStructures.udtStyle.SleevePlacket > 0 Then
            Select Case iSlvLength
                Case SEC_LEN.SLVSH
                    strBlockName = "PlacketShortR"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    strBlockName = "PlacketShortL"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                Case SEC_LEN.SLVEL
                    strBlockName = "PlacketElbowR"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    strBlockName = "PlacketElbowL"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                Case SEC_LEN.SLVTQ
                    strBlockName = "PlacketMedR"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    strBlockName = "PlacketMedL"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                Case SEC_LEN.SLVLG
                    strBlockName = "PlacketLongR"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    strBlockName = "PlacketLongL"
                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
            End Select
        End If
        ' The hem shape decides whether the rest of the method runs. Notched and pointed hems
        ' place their own block and then leave the method. Every other hem shape enters the Case
        ' Else, where the hem line, the hem finish and the cuff are all chosen.
        Select Case modStructures.udtStyle.SleeveHemShape
            Case SEC_HMSH.SlvNotchHem
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "NotchedHemShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        ' The elbow notched-hem block name is NotchesHemElbow, unlike the other
                        ' three lengths.
                        strBlockName = "NotchesHemElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "NotchedHemMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "NotchedHemLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            Case SEC_HMSH.SlvPntHem
                Select Case iSlvLength
                    Case SEC_LEN.SLVSH
                        strBlockName = "PointedHemShort"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVEL
                        strBlockName = "PointedHemElbow"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVTQ
                        strBlockName = "PointedHemMed"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                    Case SEC_LEN.SLVLG
                        strBlockName = "PointedHemLong"
                        PlaceBackDrawingSymbolBP(strBlockName, sVector)
                End Select
            ' For example, with style SLV_SHIRR_EL, length SLVTQ and hem shape SlvNotchHem, the
            ' method sends SetInMed, ShirredMedL, ShirredMedR, WristDartThreeQtr and
            ' NotchedHemMed. No cuff block goes out, because this branch never runs for a notched
            ' hem.
            Case Else
                ' A SleeveStyle of -1 bypasses the whole hem-line step. Control falls past
                ' EndOfNoCuff to DoCuff, so only the hem finish and the cuff can be placed.
                If modStructures.udtStyle.SleeveStyle <> -1 Then
                    Select Case modStructures.udtStyle.SleeveStyle
                        ' Styles in this list go straight to DoCuff and never receive a
                        ' straight-hem or no-cuff line. SLV_BELL_DRT, SLV_SHIRR_EL and SLVSWING
                        ' are not in the list.
                        Case SEC_ST.NONE, SEC_ST.SLV_PTL_BK, SEC_ST.SLV_BELL, SEC_ST.SLVCP, SEC_ST.SLV_BR41_CIR, SEC_ST.SLV_BR42_CIR, SEC_ST.SLVPEAS, SEC_ST.SLV_RUF, SEC_ST.SLV_BISHOP, SEC_ST.SLV_CP_CUT, SEC_ST.SLVH_CIR, SEC_ST.SLVBUFFLONGSL, SEC_ST.SLV_Short_Cap, SEC_ST.SLV_GORED, SEC_ST.SLV_SH_FLG
                            GoTo DoCuff
                    End Select
                    ' These two cases place their own no-cuff line and then jump to EndOfNoCuff,
                    ' which skips the seam-and-cuff-driven choice below but still reaches DoCuff.
                    Select Case modStructures.udtStyle.SleeveStyle
                        ' Only SLV_SHIRR_EL is matched here; the style value SLVSH, which shared
                        ' its body branch above, is not. SLVSH therefore goes on to the generic
                        ' choice. For shirred-elbow sleeves, short and elbow lengths get no
                        ' no-cuff line at all.
                        Case SEC_ST.SLV_SHIRR_EL
                            Select Case iSlvLength
                                Case SEC_LEN.SLVTQ
                                    strBlockName = "NoCuffMed"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVLG
                                    strBlockName = "NoCuffLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            End Select
                            GoTo EndOfNoCuff
                        ' Every style in this case places NoCuffLong whatever iSlvLength holds. A
                        ' short cowl, for example, still sends NoCuffLong here.
                        Case SEC_ST.COWL, SEC_ST.SLV_JU, SEC_ST.SLV_2PCRAG_SP, SEC_ST.SLV_LEG_O, SEC_ST.SLVTPC_LS, SEC_ST.SLVRLN_LS
                            strBlockName = "NoCuffLong"
                            PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            GoTo EndOfNoCuff
                    End Select
                    ' A flared (SlvSeamLS) sleeve that reaches this point gets no hem line at all.
                    ' Control simply drops through to EndOfNoCuff and then the hem finish.
                    If modStructures.udtStyle.SleeveSeam <> SEC_SEAM.SlvSeamLS Then
                        ' A positive SleeveCuff draws a straight hem line for the length. Zero or
                        ' a negative value draws the no-cuff line instead. The later cuff switch
                        ' has an empty case only for 0.
                        If modStructures.udtStyle.SleeveCuff > 0 Then
                            Select Case iSlvLength
                                Case SEC_LEN.SLVSH
                                    strBlockName = "StraightHemShort"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVEL
                                    strBlockName = "StraightHemElbow"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVTQ
                                    strBlockName = "StraightHemMed"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                ' Only the long length splits its straight hem into left and right
                                ' blocks; the other three lengths use one block each.
                                Case SEC_LEN.SLVLG
                                    strBlockName = "StraightHemLongL"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                    strBlockName = "StraightHemLongR"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            End Select
                        Else
                            ' For example, a set-in elbow sleeve with SleeveCuff 0 and an ordinary
                            ' hem sends NoCuffElbow here, and then nothing from the cuff switch.
                            Select Case iSlvLength
                                Case SEC_LEN.SLVSH
                                    strBlockName = "NoCuffShort"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVEL
                                    strBlockName = "NoCuffElbow"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVTQ
                                    strBlockName = "NoCuffMed"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVLG
                                    strBlockName = "NoCuffLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            End Select
                        End If
                    End If
' Both the GoTo jumps above and the normal path of the hem-line step meet here, just before the If
' closes.
EndOfNoCuff:
                End If
' DoCuff is reached on every path through the Case Else: from the skip-list jump, from the -1
' bypass, and from EndOfNoCuff. The hem finish and cuff below therefore run for every hem shape
' other than notched or pointed.
DoCuff:
                ' Inside this Case Else the hem shape can never be notched or pointed, so only the
                ' gathered and pleated cases can match. Any other value adds no hem-finish block.
                Select Case modStructures.udtStyle.SleeveHemShape  ' cuffs eliminated in the pattern start area but the hems are still chosen here
                    Case SEC_HMSH.SlvGathHem ' st# 19 cuff should be a a gather that allow for the cuff to sit on tp and run on the back of the sleeve for language- not cuff line theres a hidden symbol that takes care of whats under the hem from the back of the arm
                        ' SLVBUFFLONGSL is excluded because its body branch already placed
                        ' FitGathers blocks for the longer lengths when the hem is gathered. For
                        ' its short and elbow lengths this exclusion means no gathers block is
                        ' placed at all.
                        If modStructures.udtStyle.SleeveStyle <> SEC_ST.SLVBUFFLONGSL Then
                            Select Case iSlvLength
                                Case SEC_LEN.SLVSH
                                    strBlockName = "GathersShort"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVEL
                                    strBlockName = "GathersElbow"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVTQ
                                    strBlockName = "GathersMed"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                Case SEC_LEN.SLVLG
                                    strBlockName = "GathersLong"
                                    PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            End Select
                        End If
                    ' A pleated hem adds one pleat block per length. The style list is not checked
                    ' here, so it is added on top of whatever the hem-line step placed.
                    Case SEC_HMSH.SlvPletHem 'st #17 has a pleat into the sleeve at the hemline
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "PleatedHemShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "PleatedHemElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "PleatedHemMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "PleatedHemLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                End Select
                ' The cuff switch uses the raw SleeveCuff value. The explicit Case 0 places
                ' nothing, and any value not listed also places nothing. Several cuff values share
                ' one block family, so different cuff choices can produce identical calls.
                Select Case modStructures.udtStyle.SleeveCuff
                    Case 0
                    ' Barrel and tucked cuffs share the BarrelCuff blocks. For example, SLV_LS,
                    ' SLVLG, SlvSeamLS, an ordinary hem shape, placket 1 and a barrel cuff send
                    ' FlaredSleeveLong, PlacketLongR, PlacketLongL and BarrelCuffLong. No hem line
                    ' is placed, because the seam is LS.
                    Case SEC_CUFF.SLVBarrCf, SEC_CUFF.SLVTUCKED
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    ' The two cuff values in this case both use the French cuff blocks.
                    Case SEC_CUFF.SLVSSCF, SEC_CUFF.SLVCONV ' frnch cuffs for shifts, dresses etc.
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "FrenchCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "FrenchCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "FrenchCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "FrenchCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    ' For SLVREGCUF the short length uses a BandCuffshort block, while the elbow,
                    ' three-quarter and long lengths use KnitCuff blocks.
                    Case SEC_CUFF.SLVREGCUF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "BandCuffshort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "KnitCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "KnitCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "KnitCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select

                    Case SEC_CUFF.SLVSTCF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "WesternCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "WesternCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "WesternCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "WesternCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    ' Flounce and ruffle-edge cuff values share the FlounceCuff blocks.
                    Case SEC_CUFF.SLVFlCf, SEC_CUFF.SLVLRUF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "FlounceCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "FlounceCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "FlounceCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "FlounceCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_CUFF.RLUPSLV
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "RollUpCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "RollUpCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "RollUpCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "RollUpCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select

                    Case SEC_CUFF.SLVWRCF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "WingCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "WingCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)

                            Case SEC_LEN.SLVTQ
                                strBlockName = "WingCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG

                                strBlockName = "WingCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_CUFF.SLVHNDKRFCF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "HandkerchiefCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "HandkerchiefCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "HandkerchiefCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "HandkerchiefCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    ' Both cuff values in this case place right then left stand-out blocks for
                    ' each length.
                    Case SEC_CUFF.SLVCUFLAP, SEC_CUFF.PLTDCUFF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "StandOutCuffShortR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "StandOutCuffShortL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "StandOutCuffElbowR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "StandOutCuffElbowL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "StandOutCuffMedR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "StandOutCuffMedL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "StandOutCuffLongR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "StandOutCuffLongL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    ' SLVFITF and SLVFITF2 below send the same BarrelCuff names as the barrel and
                    ' tucked cuffs, so all four values produce identical calls.
                    Case SEC_CUFF.SLVFITF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_CUFF.SLVFITF2
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "BarrelCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "BarrelCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "BarrelCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "BarrelCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_CUFF.RIBBAND
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "RibCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "RibCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "RibCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "RibCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    Case SEC_CUFF.SLVGTRSF
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "RuffleCuffShort"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "RuffleCuffElbow"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "RuffleCuffMed"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "RuffleCuffLong"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select

                    ' Pleated cuffs place left then right blocks for each length; the
                    ' right-then-left order of the stand-out cuffs above is reversed here.
                    Case SEC_CUFF.PLTDSLV
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "PleatedCuffShortL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "PleatedCuffShortR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVEL
                                strBlockName = "PleatedCuffElbowL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "PleatedCuffElbowR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "PleatedCuffMedL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "PleatedCuffMedR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "PleatedCuffLongL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "PleatedCuffLongR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                    ' Tie cuffs also place left then right. This is the last pass, so for any
                    ' style the final call made by the method is the cuff block, when one applies.
                    Case SEC_CUFF.TIEONSLV
                        Select Case iSlvLength
                            Case SEC_LEN.SLVSH
                                strBlockName = "TieCuffShortL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "TieCuffShortR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)

                            Case SEC_LEN.SLVEL
                                strBlockName = "TieCuffElbowL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "TieCuffElbowR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVTQ
                                strBlockName = "TieCuffMedL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "TieCuffMedR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                            Case SEC_LEN.SLVLG
                                strBlockName = "TieCuffLongL"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                                strBlockName = "TieCuffLongR"
                                PlaceBackDrawingSymbolBP(strBlockName, sVector)
                        End Select
                End Select
        End Select
    End Sub
End Module
