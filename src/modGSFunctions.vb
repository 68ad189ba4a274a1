''' <summary>
''' Translates the current garment selection into the short name strings that other code asks for,
''' such as style, neckline, closure, hem, dart, seam and skirt variants. That selection is held in
''' shared state outside this module: the numeric codes in udtStyle, the display names in
''' udtStyleText, and udtSetting, udtGlobal, giGarmentType and gbSmallPatterns. Every function reads
''' that state directly and takes no arguments apart from the ByRef outputs of the Sub forms.
''' Several also write shared flags (gbGSIsSeamHem, gbGSWaistSeam, gbGSFCenterSeam, gbGSBCenterSeam
''' and the facing-hem flags), so a caller that reads a flag must first run the function that sets
''' it; GetGSBHemShape, for one, reads gbGSIsSeamHem as GetGSFHemShape or GetGSFrontClosureAbbr last
''' left it. Most functions test an override style name before a numeric code, so the order of the
''' Select Case blocks decides which rule wins.
''' </summary>
Module modGSFunctions
    ''' <summary>
    ''' Maps the code in udtStyle.StyleName to a display name by exact string match. Several codes
    ''' share one name; for example "T1101-C", "T1101-M" and "T1101-W" all give "Tee Shirt". Any
    ''' code not listed falls to Case Else and returns "Classic", so the result is never empty.
    ''' </summary>
    Friend Function GetGSStyleName() As String
        Select Case udtStyle.StyleName
            Case "T1100-W"
                Return ("Fitting Top")
            Case "T1101-C", "T1101-M", "T1101-W"
                Return ("Tee Shirt")
            Case "T1102-M"
                Return ("Tank")
            Case "T1102-C", "T1105-M", "T1102-W"
                Return ("Dress Shirt")
            Case "T1103-C", "T1107-M", "T1103-W"
                Return ("Camp Shirt")
            Case "T1104-C"
                Return ("Classic Vest")
            ' The match is per exact code, not per number: "T1103-M" gives "Classic Vest" here,
            ' while "T1103-C" and "T1103-W" give "Camp Shirt" above.
            Case "T1103-M"
                Return ("Classic Vest")
            Case "T1104-W"
                Return ("Peplum Vest")
            Case "T1105-W"
                Return ("Slip Neck Halter")
            Case "T1106-W"
                Return ("Dolman")
            Case "T1107-W"
                Return ("Twist")
            Case "T1108-C", "T1108-W"
                Return ("Roo Top")
            Case "T1110-W"
                Return ("Drawstring Top")
            Case "T1111-W"
                Return ("Cowl Neck Top")
            Case "T1111-C", "T1104-M"
                Return ("Polo Shirt")
            Case "D1100-C", "D1100-W"
                Return ("Shirtwaist")
            Case "D1101-C", "D1101-W"
                Return ("Tie Top")
            Case "D1102-W"
                Return ("Shirred Neck Halter")
            Case "D1103-W"
                Return ("Strapless")
            Case "D1104-C", "D1104-W"
                Return ("Classic Sheath")
            Case "D1106-C", "D1106-W"
                Return ("Classic Empire")
            Case "D1107-W"
                Return ("Dolman")
            Case "D1108-W"
                Return ("Pareo")
            Case "D1109-W"
                Return ("Asymmetry")
            Case "D1110-C"
                Return ("Party Dress")
            ' Many unrelated codes return "Classic", here and in the later Case blocks and the
            ' fallback, so the returned name alone does not identify the code it came from.
            Case "J1101-C", "J1101-M", "J1102-W", "J1101-W", "J1103-W"
                Return ("Classic")
            Case "J1100-W"
                Return ("Peplum")
            Case "J1104-W"
                Return ("Trench Coat")
            Case "J1105-W"
                Return ("Box")
            Case "J1106-W"
                Return ("Dolman")
            Case "P1100-W"
                Return ("Fitting Pants")
            Case "P1101-M"
                Return ("Boxers")
            Case "P1101-C", "P1102-M", "P1101-W"
                Return ("Classic")
            Case "P1102-W"
                Return ("Shirred Leg")
            Case "P1103-C", "P1103-M", "P1103-W"
                Return ("Trousers")
            Case "P1104-C", "P1104-M", "P1104-W"
                Return ("Classic")
            Case "P1100-C"
                Return ("Classic")
            Case "P1105-C", "P1105-M", "P1105-W"
                Return ("Jeans")
            Case "P1107-C", "P1107-W"
                Return ("Skort")
            Case "P1109-W"
                Return ("Wrap Pants")
            Case "P1111-W"
                Return ("No Sideseam")
            Case "P1111-C"
                Return ("Cargo")
            Case "S1100-W"
                Return ("Classic")
            Case "S1102-W"
                Return ("A-Line")
            Case "S1103-W"
                Return ("Wrap")
            Case "S1104-W", "S1105-W"
                Return ("Gored")
            Case "S1106-W"
                Return ("Crossover")
            Case "S1107-W"
                Return ("Flounced")
            Case "S1108-W"
                Return ("Curved Panel")
            Case "S1109-W"
                Return ("Peplum")
            Case "S1110-W"
                Return ("Gathered")
            Case "W1100-W"
                Return ("Maillot")
            Case "W1101-W"
                Return ("Tankini")
            Case "W1102-W"
                Return ("Bikini")
            Case "I1101-C"
                Return ("Tee Shirt")
            Case "I1102-C"
                Return ("Shirt")
            Case "I1103-C"
                Return ("Tank")
            Case "I1104-C"
                Return ("Playsuit")
            Case "I1105-C"
                Return ("Sleeper")
            Case "I1106-C"
                Return ("Bloomers")
            Case "I1108-C"
                Return ("Jumper")
            Case Else
                Return ("Classic")
        End Select
    End Function
    ''' <summary>
    ''' Decides whether the current sleeve counts as a shirt sleeve. SleeveStyle values in the first
    ''' list always give False. Every other value goes through a chain where the first matching test
    ''' wins: small patterns, the skirt or romper garment type, or a "Side Placket" style with a
    ''' non-zero sleeve all give True before any sleeve or armhole detail is looked at.
    ''' </summary>
    Friend Function GetGSShirtSleeve() As Boolean
        Dim bShirtSleeve As Boolean = False

        Select Case udtStyle.SleeveStyle
            ' Worked case: SleeveStyle 20 is not in this list, because it skips from 19 to 21. It
            ' therefore reaches the Else chain and, unless an earlier test decides first or the
            ' style is "Skirted Leotard", returns True at the SleeveStyle = 20 test further down.
            Case 0, 1, 3 To 4, 7 To 8, 10 To 11, 13 To 19, 21 To 25, 27 To 35, 37 To 46
                bShirtSleeve = False
            Case Else
                If gbSmallPatterns Then
                    bShirtSleeve = True
                ElseIf giGarmentType = GarmentTypes.enumSkirt Then
                    bShirtSleeve = True
                ElseIf giGarmentType = GarmentTypes.enumRomper Then
                    bShirtSleeve = True
                ElseIf udtStyleText.UStyle = "Side Placket" And udtStyle.SleeveStyle > 0 Then
                    bShirtSleeve = True
                Else
                    ' Sets the shared gbShirtSleeve, whose value after the SetShirtSleeve call
                    ' below becomes the result on that branch.
                    If udtStyle.LappedShoulder Then
                        gbShirtSleeve = True
                    End If
                    ' A "Skirted Leotard" style returns False here, regardless of its sleeve or
                    ' armhole codes.
                    If udtStyleText.UStyle = "Skirted Leotard" Then
                        bShirtSleeve = False
                    Else
                        ' A positive StretchType also sets the shared gbShirtSleeve, feeding the
                        ' same SetShirtSleeve branch.
                        If udtSetting.StretchType > 0 Then
                            gbShirtSleeve = True
                        End If
                        If udtStyle.SleeveStyle = 20 Then
                            bShirtSleeve = True
                        ElseIf udtStyle.ArmholeType = 3 Then
                            bShirtSleeve = True
                        Else
                            ' Only the sleeve codes listed here hand the decision to
                            ' SetShirtSleeve. The result is then whatever gbShirtSleeve holds
                            ' after that call. Any other code leaves the local result at its
                            ' starting False.
                            Select Case udtStyle.SleeveStyle
                                Case 2, 5 To 7, 9, 11, 26, 30, 34, 36, 41, 44, 47
                                    SetShirtSleeve(gbShirtSleeve)
                                    bShirtSleeve = gbShirtSleeve
                            End Select
                        End If
                    End If
                End If
        End Select

        GetGSShirtSleeve = bShirtSleeve
    End Function
    ''' <summary>
    ''' Picks the shirt-sleeve variant. The loose styles named here give "Oversized". Otherwise
    ''' ArmholeType 3 gives "Tee" and every other armhole gives "SetIn". The result is assigned to
    ''' the function name instead of returned early, and each path assigns it.
    ''' </summary>
    Friend Function GetGSShirtSleeveStyle() As String
        Select Case udtStyleText.UStyle
            Case "Caftan", "Hoodie", "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"
                GetGSShirtSleeveStyle = "Oversized"
            Case Else
                If udtStyle.ArmholeType = 3 Then
                    GetGSShirtSleeveStyle = "Tee"
                Else
                    GetGSShirtSleeveStyle = "SetIn"
                End If
        End Select
    End Function
    ''' <summary>
    ''' Chooses the body style that shirt-sleeve drafting is paired with. Jumpsuit and sleeveless
    ''' garment types are settled entirely in the first Select and return from there. Every other
    ''' garment type drops through to the second Select.
    ''' </summary>
    Friend Function GetGSStyleForShirtSleeve() As String
        Select Case giGarmentType
            Case GarmentTypes.enumJumpsuit
                Select Case udtStyleText.UStyle
                    ' Within a jumpsuit, "Caftan" maps to "Oversized", whereas for other garment
                    ' types the second Select keeps it as "Caftan".
                    Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt", "Caftan"
                        Return "Oversized"
                    Case "Leotard"
                        Return "Leotard"
                    Case Else
                        Return "Classic"
                End Select
            Case GarmentTypes.enumSleeveless
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                        Return "Leotard"
                    Case "Bodysuit"
                        Return "Classic"
                    Case "Hoodie"
                        Return "Oversized"
                    Case Else
                        Return "Classic"
                End Select

        End Select

        ' Reached only when giGarmentType is neither jumpsuit nor sleeveless; styles not listed
        ' give "Classic".
        Select Case udtStyleText.UStyle
            Case "Hoodie", "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"
                Return "Oversized"
            Case "Caftan"
                Return "Caftan"
            Case "Jeans"
                Return "Jeans"
            Case Else
                Return "Classic"
        End Select
    End Function
    ''' <summary>
    ''' Returns the front hem shape name and records in gbGSIsSeamHem whether the hem counts as a
    ''' seam. GetGSBHemShape reads that flag for HemShape 1, so this function should run first for
    ''' the back result to agree with the front.
    ''' </summary>
    Friend Function GetGSFHemShape() As String
        Select Case giGarmentType
            ' Jumpsuits and skirts always set the flag True before the closure test, even when the
            ' closure code is not listed and the result is empty.
            Case GarmentTypes.enumJumpsuit, GarmentTypes.enumSkirt
                gbGSIsSeamHem = True

                Select Case udtStyle.UClosure
                    Case 1, 2, 12 To 15, 17, 18
                        Return ("Seam")
                    Case Else
                        Return ("")
                End Select

            Case Else
                ' Only front closure codes 1, 2, 12 to 15, 17 and 18 give a hem shape. Any other
                ' code returns empty with the flag set True.
                Select Case udtStyle.UClosure
                    Case 1, 2, 12 To 15, 17, 18
                        Select Case udtStyle.HemShape
                            ' HemShape 1 is the only case that clears the flag, which makes the
                            ' back hem "Hem" as well. Example: a dress with UClosure 2 and
                            ' HemShape 1 gives "Hem" here, and with back closure 3 GetGSBHemShape
                            ' then also gives "Hem".
                            Case 1
                                gbGSIsSeamHem = False
                                Return ("Hem")
                            Case 4 'Weskit
                                gbGSIsSeamHem = True
                                Return ("Weskit")
                            Case 6 'Round
                                gbGSIsSeamHem = True
                                Return ("Round")
                            Case 12 'RoundSide
                                gbGSIsSeamHem = True
                                Return ("RoundSide")
                            ' Hem shape codes not named above are treated as a plain seam.
                            Case Else
                                gbGSIsSeamHem = True
                                Return ("Seam")
                        End Select
                    Case Else
                        gbGSIsSeamHem = True
                        Return ("")
                End Select

        End Select
    End Function
    ''' <summary>
    ''' Returns the back hem shape from BClosure and HemShape. It only reads gbGSIsSeamHem and never
    ''' sets it, so its HemShape 1 result depends on the last call to GetGSFHemShape or
    ''' GetGSFrontClosureAbbr.
    ''' </summary>
    Friend Function GetGSBHemShape() As String
        Select Case giGarmentType
            ' For jumpsuits and skirts the hem shape is ignored: back closure codes 3, 16, 20 and
            ' 100 give "Seam" and any other code gives empty. Code 4 counts only in the other
            ' branch below.
            Case GarmentTypes.enumJumpsuit, GarmentTypes.enumSkirt
                Select Case udtStyle.BClosure
                    Case 3, 16, 20, 100
                        Return ("Seam")
                    Case Else
                        Return ("")
                End Select
            Case Else
                Select Case udtStyle.BClosure
                    Case 3, 4, 16, 20, 100
                        Select Case udtStyle.HemShape
                            ' HemShape 1 follows the front: "Hem" when the seam flag is False,
                            ' "Seam" otherwise.
                            Case 1
                                If gbGSIsSeamHem = False Then
                                    Return ("Hem")
                                Else
                                    Return ("Seam")
                                End If
                            ' Weskit and Round back hems are always "Hem" here, while the front
                            ' returns their own names. HemShape 12 has no case of its own on the
                            ' back and falls to "Seam".
                            Case 4
                                Return ("Hem") 'Weskit
                            Case 6
                                Return ("Hem") 'Round
                            Case Else
                                Return ("Seam")
                        End Select
                    Case Else
                        Return ("")
                End Select

        End Select
    End Function
    ''' <summary>
    ''' Builds the front neckline name. Display text "Round" wins over everything as "Jewel". Next,
    ''' sleeveless garments in the Classic, Leotard or Bodysuit style take their name from the
    ''' bodice style. Only when neither settles it do the numeric FNeckline code and then the style
    ''' name decide.
    ''' </summary>
    Friend Function GetGSFNeckAbbr() As String
        If udtStyleText.FNeckline = "Round" Then
            Return "Jewel"
        Else
            Select Case giGarmentType
                Case GarmentTypes.enumSleeveless
                    Select Case udtStyleText.UStyle
                        Case "Classic", "Leotard", "Bodysuit"
                            ' Bodice styles other than Halter, Bandeau, Spaghetti Strap, Classic,
                            ' Raglan and Tank fall out of these Selects and continue to the
                            ' FNeckline code below.
                            Select Case udtStyleText.BodiceStyle
                                Case "Halter"
                                    Return "StraightVee"
                                Case "Bandeau", "Spaghetti Strap"
                                    Return ""
                                Case "Classic", "Raglan", "Tank"
                                    Return RemoveSpaces(udtStyleText.FNeckline)
                            End Select
                    End Select
            End Select

            ' Numeric codes take precedence over the style names further down. For example,
            ' FNeckline 3 returns "StraightVee" for every style. Code 11 returns "Revere" only
            ' when CollarStyle is 28, and "Lapel" otherwise.
            Select Case udtStyle.FNeckline
                Case 3, 16
                    Return "StraightVee"
                Case 17, 28
                    Return "JeweledVee"
                Case 24, 25, 33, 37
                    Return "Jewel"
                Case 11
                    If udtStyle.CollarStyle = 28 Then
                        Return "Revere"
                    Else
                        Return "Lapel"
                    End If
                Case Else
                    ' Only codes outside the lists above reach these style overrides. A style not
                    ' listed returns the RemoveSpaces form of the front neckline display text.
                    Select Case udtStyleText.UStyle

                        Case "Bib Top"
                            Return ("")
                        Case "Body Shaper", "Teddy"
                            Return RemoveSpaces(udtStyleText.Styleline)
                        Case "Halter", "Sari Blouse Halter"
                            Return ("StraightVee")
                        Case "Sundress", "Sari Blouse Sundress"
                            Select Case udtStyle.FNeckline
                                Case 3
                                    Return ("StraightVee")
                                Case Else
                                    Return ("Straight")
                            End Select
                        Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                            Return ("OneShoulder")
                        Case "Sari Blouse Off Shoulder"
                            Return RemoveSpaces(udtStyleText.FNeckline)
                        Case "Ballet"
                            Return ("")
                        Case "Strapless", "Bandeau"
                            Return ("Straight")
                        Case "Strapped"
                            Return ("Scoop")
                        Case "Wrap Dress"
                            Return ("Surplice")
                        Case "Robe"
                            Return ("Plunge")
                        Case Else
                            Return RemoveSpaces(udtStyleText.FNeckline)

                    End Select
            End Select

        End If
    End Function
    ''' <summary>
    ''' Leaner variant of GetGSFNeckAbbr. It has no sleeveless bodice handling, no codes 3 or 16,
    ''' and only the "Wrap Dress" style override, so most necklines come back as the RemoveSpaces
    ''' form of the display text. Example: FNeckline 3 yields that text here, while GetGSFNeckAbbr
    ''' yields "StraightVee".
    ''' </summary>
    Friend Function GetGSFNeckINTAbbr() As String
        If udtStyleText.FNeckline = "Round" Then
            Return "Jewel"
        Else
            Select Case udtStyle.FNeckline
                Case 17, 28
                    Return "JeweledVee"
                Case 24, 25, 33, 37
                    Return "Jewel"
                Case 11
                    If udtStyle.CollarStyle = 28 Then
                        Return "Revere"
                    Else
                        Return "Lapel"
                    End If
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            Return ("Surplice")
                        Case Else
                            Return RemoveSpaces(udtStyleText.FNeckline)
                    End Select
            End Select

        End If
    End Function
    ''' <summary>
    ''' Back neckline name. "Round" text gives "Jewel" and a "Strapless" style gives "Straight".
    ''' After that, BNeckline codes 17 and 47, 4, 11, 10, 13 and 16 map to fixed names, and any
    ''' other code maps to the RemoveSpaces form of the back neckline text.
    ''' </summary>
    Friend Function GetGSBNeckINTAbbr() As String
        If udtStyleText.BNeckline = "Round" Then
            Return "Jewel"
        Else
            Select Case udtStyleText.UStyle
                Case "Strapless"
                    Return ("Straight")
                Case Else
                    Select Case udtStyle.BNeckline
                        Case 17, 47
                            Return ("Jewel")
                        Case 4
                            Return ("Boat")
                        Case 11
                            Return ("BuiltUp")
                        Case 10
                            Return ("Funnel")
                        Case 13
                            Return ("Sabrina")
                        Case 16
                            Return ("Straight")
                        Case Else
                            Return RemoveSpaces(udtStyleText.BNeckline)
                    End Select
            End Select
        End If
    End Function
    ''' <summary>
    ''' Same back-neckline mapping as GetGSBNeckINTAbbr, with more overrides. One-shoulder styles
    ''' give "OneShoulder", "Halter" and "Sundress" join "Strapless" as "Straight", and BNeckline
    ''' codes 3 and 5 give "StraightVee". Style checks run before the numeric code, so a "Halter"
    ''' style with BNeckline 4 returns "Straight", not "Boat".
    ''' </summary>
    Friend Function GetGSBNeckAbbr() As String
        If udtStyleText.BNeckline = "Round" Then
            Return ("Jewel")
        Else
            Select Case udtStyleText.UStyle
                Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                    Return ("OneShoulder")
                Case "Halter", "Sundress", "Strapless"
                    Return ("Straight")
                Case Else
                    Select Case udtStyle.BNeckline
                        Case 17, 47
                            Return ("Jewel")
                        Case 4
                            Return ("Boat")
                        Case 11
                            Return ("BuiltUp")
                        Case 10
                            Return ("Funnel")
                        Case 3, 5
                            Return ("StraightVee")
                        Case 13
                            Return ("Sabrina")
                        Case 16
                            Return ("Straight")
                        Case Else
                            Return RemoveSpaces(udtStyleText.BNeckline)
                    End Select
            End Select
        End If
    End Function
    ''' <summary>
    ''' Returns the front closure abbreviation. On the path that is neither small pattern nor
    ''' Leotard, it also sets the shared facing-hem flags and gbGSIsSeamHem. The early returns for
    ''' small patterns and for the "Leotard" style skip those flag updates, leaving earlier values
    ''' in place.
    ''' </summary>
    Friend Function GetGSFrontClosureAbbr() As String
        GetGSFrontClosureAbbr = ""

        ' Small patterns use only three outcomes and mark which center seam a jumpsuit needs.
        ' Codes 1, 2 and 3 set gbGSBCenterSeam, and any other code sets gbGSFCenterSeam. Neither
        ' flag is cleared here.
        If gbSmallPatterns Then
            Select Case udtStyle.UClosure
                Case 1, 2
                    If giGarmentType = GarmentTypes.enumJumpsuit Then
                        gbGSBCenterSeam = True
                    End If

                    Return "SNG"
                Case 3
                    If giGarmentType = GarmentTypes.enumJumpsuit Then
                        gbGSBCenterSeam = True
                    End If
                    Return "ZIP"
                Case Else
                    If giGarmentType = GarmentTypes.enumJumpsuit Then
                        gbGSFCenterSeam = True
                    End If
                    Return "NC"
            End Select
        ElseIf udtStyleText.UStyle = "Leotard" Then
            If udtStyle.UClosure = 3 Then
                Return "ZIP"
            Else
                Return "NC"
            End If
        End If

        ' These codes only ever set the front facing-hem flag True. Other codes leave it as it
        ' was, unless the garment-type step below clears it.
        Select Case udtStyle.UClosure
            Case 1, 2, 12, 13, 15, 17, 18, 19
                gbGSStitchFFacingHem = True
        End Select

        ' Back closure 1 clears the back facing-hem flag and 3 sets it; other codes leave it
        ' unchanged.
        Select Case udtStyle.BClosure
            Case 1
                gbGSStitchBFacingHem = False
            Case 3
                gbGSStitchBFacingHem = True
        End Select

        ' Runs after the two closure steps, so jumpsuits and the Peplum, Tail Coat and Jeans
        ' styles always end with both facing-hem flags False and the seam-hem flag True, whatever
        ' the closure codes set.
        Select Case giGarmentType
            Case GarmentTypes.enumJumpsuit
                gbGSIsSeamHem = True
                gbGSStitchFFacingHem = False
                gbGSStitchBFacingHem = False
            Case Else

                Select Case udtStyleText.UStyle
                    Case "Peplum", "Tail Coat", "Jeans"
                        gbGSIsSeamHem = True
                        gbGSStitchFFacingHem = False
                        gbGSStitchBFacingHem = False
                End Select

        End Select

        ' The abbreviation itself comes from UClosure. Codes 12, 13 and 15 give "SNG" here as part
        ' of the 11 To 15 range, just as 17 and 18 do further down.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 11 To 15
                Return ("SNG")
            ' Code 8 gives "BP", except on jumpsuits and for the "Bodysuit" style, which get
            ' "SNG".
            Case 8
                Select Case giGarmentType
                    Case GarmentTypes.enumJumpsuit
                        Return ("SNG")
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Bodysuit"
                                Return ("SNG")
                            Case Else
                                Return ("BP")
                        End Select

                End Select
            Case 3
                Return ("ZIP")
            ' For codes 5 and 0, the strap-type styles named here give "SIDE" only for code 5 and
            ' "NC" for code 0. Every other style gives "SIDE" for either code when gbComboFacing
            ' is set. Example: UClosure 0, style "Classic" and gbComboFacing True return "SIDE".
            Case 5, 0
                Select Case udtStyleText.UStyle
                    Case "Halter", "Sundress", "One Shoulder", "Kaftan One Shoulder", "Sari Blouse One Shoulder", "Strapless", "Strapped", "Off Shoulder", "Tie Top", "Jumper", "Criss Cross"
                        Select Case udtStyle.UClosure
                            Case 5
                                Return ("SIDE")
                            Case Else
                                Return ("NC")
                        End Select
                    Case Else
                        If gbComboFacing Then
                            Return ("SIDE")
                        Else
                            Return ("NC")
                        End If
                End Select
            Case 17, 18
                Return "SNG"
        End Select

        ' Reached only for closure codes not handled above, such as 4 or 6. Certain front neckline
        ' codes then give "ZIP", and anything else returns empty.
        Select Case udtStyle.FNeckline
            Case 9, 10, 18, 42, 43, 46, 47, 52, 55
                Return ("ZIP")
        End Select
        Return ("")

    End Function
    ''' <summary>
    ''' Returns the back closure abbreviation. On small patterns the choice reads UClosure values
    ''' 100 and 4, not BClosure, and sets gbGSFCenterSeam for those two and gbGSBCenterSeam for any
    ''' other value. Leotard and Bodysuit styles are decided before the general BClosure table.
    ''' </summary>
    Friend Function GetGSBackClosureAbbr() As String
        GetGSBackClosureAbbr = ""

        If gbSmallPatterns Then
            Select Case udtStyle.UClosure
                Case 100
                    gbGSFCenterSeam = True
                    Return ("SNG")
                Case 4
                    gbGSFCenterSeam = True
                    Return ("ZIP")
                Case Else
                    gbGSBCenterSeam = True
                    Return ("NC")
            End Select
        Else
            If udtStyleText.UStyle = "Leotard" Then
                If udtStyle.BClosure = 1 Then
                    Return ("ZIP")
                Else
                    Return ("NC")
                End If
            End If

            ' A Bodysuit sets gbGSBCenterSeam True on every result before choosing among "BO",
            ' "GUS", "ZIP" and "NC".
            If udtStyleText.UStyle = "Bodysuit" Then
                gbGSBCenterSeam = True
                Select Case udtStyle.BClosure
                    Case 100
                        Return ("BO")
                    Case 2
                        Return ("GUS")
                    Case 1
                        Return ("ZIP")
                    Case Else
                        gbGSBCenterSeam = True
                        Return ("NC")
                End Select
            End If
        End If


        ' General table by BClosure. Codes 3, 16 and 20 all collapse to "SNG" here, unlike
        ' GetGSCenterBackClosureAbbr, which gives 16 and 20 their own abbreviations.
        Select Case udtStyle.BClosure
            Case 0
                Return ("NC")
            Case 3
                Return ("SNG")
            Case 1
                Return ("ZIP")
            Case 2
                Return ("GUS")
            Case 4
                Return ("OVL")
            Case 16
                Return ("SNG")
            Case 20
                Return ("SNG")
            ' Code 100 gives "GUS" only when giGarmentType equals 14. Otherwise no Return runs and
            ' the function ends with the empty string assigned at its start.
            Case 100
                If giGarmentType = 14 Then
                    Return ("GUS")
                End If
            ' Closure codes not listed defer to the back neckline code, which gives "NC", "ZIP" or
            ' empty.
            Case Else
                Select Case udtStyle.BNeckline
                    Case 22 To 25, 46
                        Return ("NC")
                    Case 7, 14, 27, 29, 30, 32, 35, 36, 40
                        Return ("ZIP")
                    Case Else
                        Return ("")
                End Select
        End Select

    End Function
    ''' <summary>
    ''' Center-front closure abbreviation without side effects. Unlike GetGSFrontClosureAbbr, it
    ''' sets no flags, has no Leotard or gbComboFacing rule, and gives codes 17 and 18 "LAC" and
    ''' "HKS" instead of "SNG".
    ''' </summary>
    Friend Function GetGSCenterFrontClosureAbbr() As String
        GetGSCenterFrontClosureAbbr = ""

        If gbSmallPatterns Then
            Select Case udtStyle.UClosure
                Case 1, 2
                    Return ("SNG")
                Case 3
                    Return ("ZIP")
                Case Else
                    Return ("NC")
            End Select
        Else
            Select Case udtStyle.UClosure
                Case 1, 2, 7, 11 To 15
                    Return ("SNG")
                Case 8
                    Select Case giGarmentType
                        Case GarmentTypes.enumJumpsuit
                            Return ("SNG")
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Bodysuit"
                                    Return ("SNG")
                                Case Else
                                    Return ("BP")
                            End Select

                    End Select
                Case 3
                    Return ("ZIP")
                ' Code 5 with a strap-type style gives "SIDE". Code 5 with any other style, and
                ' code 0 with any style, give "NC". The one-shoulder kaftan and sari blouse names
                ' are not in this list, unlike the list in GetGSFrontClosureAbbr.
                Case 5, 0
                    Select Case udtStyleText.UStyle
                        Case "Halter", "Sundress", "One Shoulder", "Strapless", "Strapped", "Off Shoulder", "Tie Top", "Jumper", "Criss Cross"
                            Select Case udtStyle.UClosure
                                Case 5
                                    Return ("SIDE")
                                Case Else
                                    Return ("NC")
                            End Select
                        Case Else
                            Return ("NC")
                    End Select
                Case 17
                    Return ("LAC")
                Case 18
                    Return ("HKS")
            End Select

            ' Codes not handled above fall to the front neckline test, as in
            ' GetGSFrontClosureAbbr.
            Select Case udtStyle.FNeckline
                Case 9, 10, 18, 42, 43, 46, 47, 52, 55
                    Return ("ZIP")
            End Select
            Return ("")
        End If
    End Function
    ''' <summary>
    ''' Center-back closure without the flags or the style rules of GetGSBackClosureAbbr. Small
    ''' patterns read UClosure, not BClosure, so there the front closure decides the back result.
    ''' Otherwise BClosure 16 and 20 give "LAC" and "HKS".
    ''' </summary>
    Friend Function GetGSCenterBackClosureAbbr() As String
        GetGSCenterBackClosureAbbr = ""

        If gbSmallPatterns Then
            Select Case udtStyle.UClosure
                Case 1, 2
                    Return ("SNG")
                Case 3
                    Return ("ZIP")
                Case Else
                    Return ("NC")
            End Select
        Else
            Select Case udtStyle.BClosure
                Case 0
                    Return ("NC")
                Case 3
                    Return ("SNG")
                Case 1
                    Return ("ZIP")
                Case 2
                    Return ("GUS")
                Case 4
                    Return ("OVL")
                Case 16
                    Return ("LAC")
                Case 20
                    Return ("HKS")
                ' As in GetGSBackClosureAbbr, code 100 with any garment type other than 14 returns
                ' the preset empty string.
                Case 100
                    If giGarmentType = 14 Then
                        Return ("GUS")
                    End If
                Case Else
                    Select Case udtStyle.BNeckline
                        Case 22 To 25, 46
                            Return ("NC")
                        Case 7, 14, 27, 29, 30, 32, 35, 36, 40
                            Return ("ZIP")
                        Case Else
                            Return ("")
                    End Select
            End Select
        End If

    End Function
    ''' <summary>
    ''' Side closure for the upper piece. Only UClosure 5 counts as a side closure;
    ''' udtSetting.ZipperType then picks the abbreviation, with 2 giving "INV", 3 giving "SEP" and
    ''' any other value "ZIP". Every other closure returns "NC".
    ''' </summary>
    Friend Function GetGSUpperSideClosureAbbr() As String
        Select Case udtStyle.UClosure
            Case 5
                Select Case udtSetting.ZipperType
                    Case 2
                        Return ("INV")
                    Case 3
                        Return ("SEP")
                    Case Else
                        Return ("ZIP")
                End Select

            Case Else
                Return ("NC")
        End Select
    End Function
    ''' <summary>
    ''' Same ZipperType mapping as GetGSUpperSideClosureAbbr, driven by LClosure instead of
    ''' UClosure.
    ''' </summary>
    Friend Function GetGSLowerSideClosureAbbr() As String
        Select Case udtStyle.LClosure
            Case 5
                Select Case udtSetting.ZipperType
                    Case 2
                        Return ("INV")
                    Case 3
                        Return ("SEP")
                    Case Else
                        Return ("ZIP")
                End Select

            Case Else
                Return ("NC")
        End Select
    End Function
    ''' <summary>
    ''' Lower closure abbreviation. The "17th Early Gown 2" style always gets a zipper abbreviation
    ''' from ZipperType, whatever LClosure holds. Otherwise LClosure 1 gives "SNG", 3 to 5 give a
    ''' zipper abbreviation, and anything else gives "NC".
    ''' </summary>
    Friend Function GetGSLowerClosureAbbr() As String
        Select Case udtStyleText.UStyle
            Case "17th Early Gown 2"
                Select Case udtSetting.ZipperType
                    Case 2
                        Return ("INV")
                    Case 3
                        Return ("SEP")
                    Case Else
                        Return ("ZIP")
                End Select
        End Select

        Select Case udtStyle.LClosure
            Case 1
                Return ("SNG")
            Case 3 To 5
                Select Case udtSetting.ZipperType
                    Case 2
                        Return ("INV")
                    Case 3
                        Return ("SEP")
                    Case Else
                        Return ("ZIP")
                End Select
            Case Else
                Return ("NC")
        End Select
    End Function
    ''' <summary>
    ''' The style names listed first force "Unfitted". Otherwise only WaistFit 3 is unfitted, and
    ''' every other value, including 0, is "Fitted".
    ''' </summary>
    Friend Function GetGSWaistFit() As String
        Select Case udtStyleText.UStyle
            Case "Bib Top", "Overalls", "Swing", "Tent", "Yoked Swing"
                Return ("Unfitted")
        End Select
        Select Case udtStyle.WaistFit
            Case 3
                Return ("Unfitted")
            Case Else
                Return ("Fitted")
        End Select
    End Function
    ''' <summary>
    ''' Garment type name. Corsets are "Dress" only for the listed blouse styles and empty
    ''' otherwise. Sleeveless garments name a type only for the Leotard and Bodysuit styles. Garment
    ''' types not listed return empty.
    ''' </summary>
    Friend Function GetGSGarmentType() As String
        Select Case giGarmentType
            Case GarmentTypes.enumJumpsuit
                Return ("Jumpsuit")
            Case GarmentTypes.enumCorset
                Select Case udtStyleText.UStyle
                    Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center"
                        Return ("Dress")
                End Select
                Return ("")

            Case GarmentTypes.enumDress
                Return ("Dress")
            Case GarmentTypes.enumSleeveless
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                        Return ("Leotard")
                    Case "Bodysuit"
                        Return ("Jumpsuit")
                    Case Else
                        Return ("")
                End Select

            Case GarmentTypes.enumPants
                Return ("Pants")
            Case GarmentTypes.enumShirt, GarmentTypes.enumJacket
                Return ("Skirt")
            Case Else
                Return ("")
        End Select
    End Function

    'This indicates the type of garment for the lower front darts
    Friend Function GetGSLowerDartsGarmentType() As String
        ' Style overrides win over the garment type; the two gown styles here return empty before
        ' the garment-type Select can assign one. For corsets, only "Anarkali" gets "Dress".
        Select Case udtStyleText.UStyle
            Case "Bodysuit"
                Return ("Pants")
            Case "Combination"
                Return ("Jumpsuit")
            Case "19th Mid Gown 1"
                Return ("Dress")
            Case "15th Late Gown", "16th Early Gown"
                Return ("")

        End Select

        Select Case giGarmentType
            Case GarmentTypes.enumCorset
                Select Case udtStyleText.UStyle
                    Case "Anarkali"
                        Return ("Dress")
                    Case Else
                        Return ("")
                End Select
            Case GarmentTypes.enumDress
                Return ("Dress")
            Case GarmentTypes.enumJumpsuit
                Return ("Jumpsuit")
            Case GarmentTypes.enumPants
                Return ("Pants")
            Case GarmentTypes.enumShirt, GarmentTypes.enumSkirt, GarmentTypes.enumJacket
                Return ("Skirt")
            Case Else
                Return ("")
        End Select
    End Function
    ''' <summary>
    ''' Garment type for side seams, defaulting to "Sheath" where the darts variant defaults to
    ''' empty. Style names decide first. Corset blouse styles give "Dress", dresses give "Sheath"
    ''' when ULength is 0 and "Dress" for any other length, and unlisted types give "Sheath".
    ''' </summary>
    Friend Function GetGSSideseamsGarmentType() As String
        Select Case udtStyleText.UStyle
            Case "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress"
                Return ("Dress")
            Case "Combination", "Bodysuit"
                Return ("Jumpsuit")
        End Select

        Select Case giGarmentType
            Case GarmentTypes.enumCorset
                Select Case udtStyleText.UStyle
                    Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Anarkali", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"
                        Return ("Dress")
                    Case Else
                        Return "Sheath"
                End Select


            Case GarmentTypes.enumJumpsuit
                Return ("Jumpsuit")
            Case GarmentTypes.enumDress
                Select Case udtStyle.ULength
                    Case 0
                        Return ("Sheath")
                    Case Else
                        Return ("Dress")
                End Select
            Case Else
                Return ("Sheath")
        End Select

    End Function
    ''' <summary>
    ''' Jumpsuit body style. Strapless, Sundress, a Bandeau bodice or FNeckline 22 all give
    ''' "Straight" and take priority over the sleeve-shape styles, so a "Dolman" style with
    ''' FNeckline 22 returns "Straight".
    ''' </summary>
    Friend Function GetGSJumpsuitStyle() As String
        If udtStyleText.UStyle = "Strapless" Or udtStyleText.UStyle = "Sundress" Or udtStyleText.BodiceStyle = "Bandeau" Or udtStyle.FNeckline = 22 Then
            Return ("Straight")
        Else
            Select Case udtStyleText.UStyle
                Case "Dolman", "Kimono"
                    Return ("Dolman")
                Case "Raglan"
                    Return ("Raglan")
                Case Else
                    Return ("Classic")
            End Select
        End If
    End Function
    ''' <summary>
    ''' Pants center-seam style. Briefs, Pegged and Yoked use their own RemoveSpaces names. Any
    ''' other lower style goes by the lower waist code: 5 gives "HighWaist", 9 gives "Yoked" and
    ''' anything else gives "Classic".
    ''' </summary>
    Friend Function GetGSPantsCentersStyle() As String
        Select Case udtStyleText.LStyle
            Case "Briefs", "Pegged", "Yoked"
                Return (RemoveSpaces(udtStyleText.LStyle))
            Case Else

                Select Case udtStyle.LWaist
                    Case 5
                        Return ("HighWaist")
                    Case 9
                        Return ("Yoked")
                    Case Else
                        Return ("Classic")
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Fills the front and back pants closure abbreviations through ByRef arguments, so callers
    ''' must pass both with a starting value. On small patterns, "Fly Front" sets only sBClosure,
    ''' and display text not listed changes neither argument, so those values pass through
    ''' untouched.
    ''' </summary>
    Friend Sub GetGSPantsCFClosureAbbr(ByRef sFClosure As String, ByRef sBClosure As String)
        Dim sClosure As String = udtStyleText.LClosure

        ' Small patterns match the display text of the lower closure, while the full path below
        ' matches the numeric LClosure code.
        If gbSmallPatterns Then
            Select Case sClosure
                Case "Center Front"
                    sFClosure = "ZIP"
                    sBClosure = "NC"
                Case "Center Back"
                    sBClosure = "ZIP"
                    sFClosure = "NC"
                Case "Fly Front"
                    sBClosure = "NC"
                Case "Side Seam"
                    sFClosure = "NC"
                    sBClosure = "NC"
            End Select
        Else
            ' LClosure 3 puts the zipper at the front and 4 puts it at the back, with "NC" on the
            ' other side; ZipperType picks the zipper abbreviation. Example: LClosure 4 with
            ' ZipperType 2 gives sFClosure "NC" and sBClosure "INV".
            Select Case udtStyle.LClosure
                Case 3
                    Select Case udtSetting.ZipperType
                        Case 2
                            sFClosure = "INV"
                        Case 3
                            sFClosure = "SEP"
                        Case Else
                            sFClosure = "ZIP"
                    End Select
                    sBClosure = "NC"
                Case 4
                    Select Case udtSetting.ZipperType
                        Case 2
                            sBClosure = "INV"
                        Case 3
                            sBClosure = "SEP"
                        Case Else
                            sBClosure = "ZIP"
                    End Select
                    sFClosure = "NC"
                Case Else
                    sFClosure = "NC"
                    sBClosure = "NC"
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Back-only form of the full path of GetGSPantsCFClosureAbbr: LClosure 4 gives a zipper
    ''' abbreviation from ZipperType and everything else gives "NC". It does not look at
    ''' gbSmallPatterns.
    ''' </summary>
    Friend Function GetGSPantsCBClosureAbbr() As String
        Select Case udtStyle.LClosure

            Case 4
                Select Case udtSetting.ZipperType
                    Case 2
                        Return ("INV")
                    Case 3
                        Return ("SEP")
                    Case Else
                        Return ("ZIP")
                End Select
            Case Else
                Return ("NC")
        End Select
    End Function
    ''' <summary>
    ''' Pants side-seam style. Named lower styles keep their RemoveSpaces names, "Skort" maps to
    ''' "Classic", and "No Ss Boyfriend" gets a casing name when LWaist is 3. Other styles go by
    ''' LWaist, where 3 gives "Casing" in addition to 5 giving "HighWaist" and 9 giving "Yoked".
    ''' </summary>
    Friend Function GetGSPantsSideseamStyle() As String
        Select Case udtStyleText.LStyle
            Case "Briefs", "Panel", "Pegged", "Side Panel", "Side Placket", "Tiered", "Yoked"
                Return (RemoveSpaces(udtStyleText.LStyle))
            Case "Skort"
                Return ("Classic")
            Case "No Ss Boyfriend"
                If udtStyle.LWaist = 3 Then
                    Return ("NoSsBoyfriendCasing")
                Else
                    Return (RemoveSpaces(udtStyleText.LStyle))
                End If
            Case Else
                Select Case udtStyle.LWaist
                    Case 5
                        Return ("HighWaist")
                    Case 9
                        Return ("Yoked")
                    Case 3
                        Return ("Casing")
                    Case Else
                        Return ("Classic")
                End Select
        End Select

    End Function
    ''' <summary>
    ''' Garment type for upper darts. Style overrides come first. Otherwise ULength decides for
    ''' sleeveless, dress and jumpsuit types: lengths 0 and 4 give "Sheath" ("Jumpsuit" for
    ''' jumpsuits) and every other length gives "Dress". Unlisted garment types default to "Sheath".
    ''' </summary>
    Friend Function GetGSGarmentTypeForUpperDarts() As String
        Select Case udtStyleText.UStyle
            Case "Combination"
                Return ("Jumpsuit")
            Case "15th Late Gown", "16th Early Gown", "16th Mid Gown", "16th Late Gown", "19th Mid Gown 1", "Box", "Cropped", "Crop Top", "Peplum", "Classic Vest", "Formal Vest", "Tail Coat"
                Return ("Dress")
            Case "15th Kirtle", "17th Early Gown 2"
                Return ("Sheath")
        End Select

        Select Case giGarmentType
            Case GarmentTypes.enumSleeveless
                Select Case udtStyle.ULength
                    Case 0, 4
                        Return ("Sheath")
                    Case Else
                        Return ("Dress")
                End Select
            Case GarmentTypes.enumCorset
                Select Case udtStyleText.UStyle
                    Case "Anarkali", "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"
                        Return ("Dress")
                    Case Else
                        Return ("Sheath")
                End Select
            Case GarmentTypes.enumDress
                Select Case udtStyle.ULength
                    Case 0, 4
                        Return ("Sheath")
                    Case Else
                        Return ("Dress")
                End Select
            Case GarmentTypes.enumJumpsuit
                Select Case udtStyle.ULength
                    Case 0, 4
                        Return ("Jumpsuit")
                    Case Else
                        Return ("Dress")
                End Select
            Case Else
                Return ("Sheath")
        End Select
    End Function
    ''' <summary>
    ''' Bodice length name. It also sets the shared gbGSWaistSeam on every path, the fallback
    ''' included, so callers can read the flag straight after. Example: a dress with ULength 3
    ''' returns "Empire" with the flag True, and a sleeveless garment with ULength 2 returns
    ''' "NoWaistline" with the flag False.
    ''' </summary>
    Friend Function GetGSBodiceLength() As String
        GetGSBodiceLength = ""

        Select Case giGarmentType
            Case GarmentTypes.enumSleeveless
                Select Case udtStyle.ULength
                    Case 1, 3
                        gbGSWaistSeam = True
                        Return ("Waist")
                    Case 4
                        gbGSWaistSeam = True
                        Return ("Drop")
                    Case Else
                        gbGSWaistSeam = False
                        Return ("NoWaistline")
                End Select
            Case GarmentTypes.enumDress
                Select Case udtStyle.ULength
                    Case 4
                        gbGSWaistSeam = True
                        Return ("Drop")
                    Case 3
                        gbGSWaistSeam = True
                        Return ("Empire")
                    Case 1, 2
                        gbGSWaistSeam = True
                        Return ("Waist")
                    Case Else
                        gbGSWaistSeam = False
                        Return ("")
                End Select
            ' Shirts always report "Waist", but with no waist seam.
            Case GarmentTypes.enumShirt
                gbGSWaistSeam = False
                Return ("Waist")
            Case GarmentTypes.enumJumpsuit
                Select Case udtStyle.ULength
                    Case 1 To 3
                        gbGSWaistSeam = True
                        Return ("Waist")
                    Case Else
                        gbGSWaistSeam = False
                        Return ("NoWaistline")
                End Select
        End Select
        ' Garment types not handled above, such as pants, end here with no waist seam and an empty
        ' name.
        gbGSWaistSeam = False
        Return ("")
    End Function
    ''' <summary>
    ''' Center-seam variant of GetGSBodiceLength with wider waist ranges: dress lengths 1 to 4 and
    ''' sleeveless lengths 1, 3 and 4 all give "Waist". The listed sari and katori corset styles
    ''' return "Waist" without touching gbGSWaistSeam, so the flag keeps whatever an earlier call
    ''' left; all other paths set it.
    ''' </summary>
    Friend Function GetGSCenterSeamsBodiceLength() As String
        GetGSCenterSeamsBodiceLength = ""

        Select Case giGarmentType
            Case GarmentTypes.enumSleeveless
                Select Case udtStyle.ULength
                    Case 1, 3, 4
                        gbGSWaistSeam = True
                        Return "Waist"
                    Case Else
                        gbGSWaistSeam = False
                        Return ""

                End Select
            Case GarmentTypes.enumCorset
                Select Case udtStyleText.UStyle
                    Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"
                        Return ("Waist")
                    Case "Anarkali"
                        gbGSWaistSeam = True
                        Return ("Waist")
                    Case Else
                        gbGSWaistSeam = False
                        Return ("NoWaistline")
                End Select

            Case GarmentTypes.enumDress
                Select Case udtStyle.ULength
                    Case 1 To 4
                        gbGSWaistSeam = True
                        Return "Waist"
                    Case Else
                        gbGSWaistSeam = False
                        Return "NoWaistline"
                End Select
            Case GarmentTypes.enumJumpsuit
                Select Case udtStyle.ULength
                    Case 1 To 3
                        gbGSWaistSeam = True
                        Return "Waist"
                    Case Else
                        gbGSWaistSeam = False
                        Return "NoWaistline"
                End Select

        End Select

        gbGSWaistSeam = False
        Return ("")
    End Function
    ''' <summary>
    ''' Waistline bodice length name, with no flag side effects. For dress, romper, skirt and
    ''' jumpsuit types, a ULength outside 1 to 4 matches no inner case, so the function ends with
    ''' the preset empty string. Only jumpsuits use "Midriff", for length 2.
    ''' </summary>
    Friend Function GetGSWaistlineBodiceLength() As String
        GetGSWaistlineBodiceLength = ""

        Select Case giGarmentType
            Case GarmentTypes.enumSleeveless 'This is for midriff length bodice styles
                Select Case udtStyle.ULength
                    Case 3
                        Return ("Empire")
                    Case Else
                        Return ("Waist")
                End Select
            Case GarmentTypes.enumDress, GarmentTypes.enumRomper, GarmentTypes.enumSkirt
                Select Case udtStyle.ULength
                    Case 1, 2
                        Return ("Waist")
                    Case 3
                        Return ("Empire")
                    Case 4
                        Return ("Drop")
                End Select
            Case GarmentTypes.enumCorset
                Select Case udtStyleText.UStyle
                    Case "Anarkali"
                        Return ("Empire")
                    Case Else
                        Return ("Waist")
                End Select
            Case GarmentTypes.enumJumpsuit
                Select Case udtStyle.ULength
                    Case 1
                        Return ("Waist")
                    Case 2
                        Return ("Midriff")
                    Case 3
                        Return ("Empire")
                    Case 4
                        Return ("Drop")
                End Select
            Case Else
                Return ("")
        End Select
    End Function
    ''' <summary>
    ''' Shoulder seam style chosen by a fixed precedence: specific front neckline codes first, then
    ''' a lapped shoulder, then style and bodice names, then loose and dolman styles, with "Classic"
    ''' as the default. Example: FNeckline 12 with LappedShoulder True returns "Shawl", because the
    ''' neckline test comes first.
    ''' </summary>
    Friend Function GetGSShoulderSeamStyle() As String
        If udtStyle.FNeckline = 14 Then
            Return "Band"
        ElseIf udtStyle.FNeckline = 57 Then
            Return "CurvedShelley"
        ElseIf udtStyle.FNeckline = 23 Then
            Return "Sabrina"
        ElseIf udtStyle.FNeckline = 39 Then
            Return "Sally"
        ElseIf udtStyle.FNeckline = 38 Then
            Return "Shelley"
        ElseIf udtStyle.FNeckline = 12 Then
            Return "Shawl"
        ElseIf udtStyle.LappedShoulder = True Then
            Return "LappedShoulder"
        ElseIf udtStyleText.UStyle = "Caftan" Then
            Return "Caftan"
        ElseIf udtStyleText.UStyle = "Ballerina" Or udtStyleText.BodiceStyle = "Ballerina" Then
            Return "Ballerina"
        ElseIf udtStyleText.UStyle = "One Shoulder" Or udtStyleText.BodiceStyle = "One Shoulder" Then
            Return "OneShoulder"
        ElseIf udtStyleText.UStyle = "Sari Blouse One Shoulder" Then
            Return "OneShoulder"
        ElseIf udtStyleText.UStyle = "Criss Cross" Then
            Return "CrissCross"
        ElseIf udtStyleText.UStyle = "Crossover" Then
            Return "Crossover"
        Else
            Select Case udtStyleText.UStyle
                Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"
                    Return ("Oversized")

                Case "Dolman", "Kimono"
                    Return ("Dolman")
                Case Else
                    Return ("Classic")
            End Select
        End If
    End Function
    ''' <summary>
    ''' Side-seam style. Draped dresses and the Box, Cropped and Crop Top styles take "Bodice"
    ''' first. Sleeveless garments then go by bodice style. Everything else goes by UStyle, where
    ''' HemlineSweep 2 turns an unlisted style into "Flared".
    ''' </summary>
    Friend Function GetGSSideseamStyle() As String
        If giGarmentType = GarmentTypes.enumDress And udtStyleText.LStyle = "Draped" Then
            Return "Bodice"
        ElseIf udtStyleText.UStyle = "Box" OrElse udtStyleText.UStyle = "Cropped" OrElse udtStyleText.UStyle = "Crop Top" Then
            Return "Bodice"
        ElseIf giGarmentType = GarmentTypes.enumSleeveless Then
            Select Case udtStyleText.BodiceStyle
                Case "Classic", "Tank"
                    Return ("Classic")
                Case "Spaghetti Strap"
                    Return ("StrappedScoop")
                Case Else
                    ' Other sleeveless bodice styles are returned as their RemoveSpaces names.
                    Return (RemoveSpaces(udtStyleText.BodiceStyle))
            End Select
        Else
            Select Case udtStyleText.UStyle
                Case "Combination"
                    Return ("Classic")
                Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"
                    Return ("Oversized")

                Case "Dolman", "Kimono"
                    Return ("Dolman")
                Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center"
                    Return ("SariClassic")
                Case "Sari Blouse One Shoulder"
                    Return ("SariOneShoulder")
                Case "Sari Blouse Off Shoulder"
                    Return ("SariOffShoulder")
                Case "Sari Blouse Strapless"
                    Return ("SariStrapless")
                Case "Sari Blouse Sundress"
                    Return ("SariSundress")
                Case "Sari Blouse Halter"
                    Return ("SariHalter")
                ' These styles are returned as the RemoveSpaces form of their own names.
                Case "Bib Top", "Bandeau", "Ballerina", "Crossover", "Bib Top", "Caftan", "Criss Cross", "Halter", "Off Shoulder", "One Shoulder", "Overalls", "Raglan", "Ribbing Inset", "Strapless", "Sundress", "Tie Top", "Ballet"
                    Return (RemoveSpaces(udtStyleText.UStyle))

                Case "Sweatshirt", "Scarf Wrap"
                    Return ("Classic")
                Case "Warm Up"
                    Return ("Raglan")
                Case "Swing", "Tent", "Yoked Swing", "Belted", "Trench Coat"
                    Return ("Flared")


                ' HemlineSweep 2 is the only value that makes an unlisted style "Flared".
                Case Else
                    If udtStyle.HemlineSweep = 2 Then
                        Return ("Flared")
                    Else
                        Return ("Classic")
                    End If
            End Select
        End If

    End Function
    ''' <summary>
    ''' Upper center-seam style. Sleeveless garments go by bodice style, with FNeckline 38 turning
    ''' Classic or Tank into "Plunge". For other garments, front neckline codes 15, 38, 11, 12 and
    ''' 57 win first, then the sari and katori styles give "Sari", then the style lists apply much
    ''' as in GetGSSideseamStyle.
    ''' </summary>
    Friend Function GetGSUpperCenterSeamsStyle() As String
        If giGarmentType = GarmentTypes.enumSleeveless Then
            Select Case udtStyleText.BodiceStyle
                Case "Classic", "Tank"
                    Select Case udtStyle.FNeckline
                        Case 38
                            Return "Plunge"
                        Case Else
                            Return "Classic"
                    End Select
                Case "Spaghetti Strap"
                    Return ("StrappedScoop")
                Case Else
                    ' A sleeveless Bodysuit with an unlisted bodice style still gets "Classic".
                    Select Case udtStyleText.UStyle
                        Case "Bodysuit"
                            Return "Classic"
                        Case Else
                            Return (RemoveSpaces(udtStyleText.BodiceStyle))
                    End Select
            End Select
        Else
            ' Codes outside these four cases fall through to the style checks below.
            Select Case udtStyle.FNeckline
                Case 15
                    Return ("BuiltUp")
                Case 38
                    Return ("Plunge")
                Case 11
                    Return ("Lapel")
                Case 12, 57
                    Return ("Shawl")
            End Select

            Select Case udtStyleText.UStyle
                Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"
                    Return "Sari"
            End Select

            Select Case udtStyleText.UStyle
                Case "Bib Top"
                    Return ("Straight")
                Case "Bandeau", "Ballerina", "Crossover", "Caftan", "Criss Cross", "Halter", "Off Shoulder", "One Shoulder", "Overalls", "Raglan", "Strapless", "Sundress", "Tie Top"
                    Return (RemoveSpaces(udtStyleText.UStyle))
                Case "Oversized", "Oversized Shirt", "Casual", "Casual Shirt"
                    Return ("Oversized")
                Case "Dolman", "Kimono"
                    Return ("Dolman")
                Case "Warm Up"
                    Return ("Raglan")
                Case "Swing", "Tent", "Yoked Swing", "Belted", "Trench Coat"
                    Return ("Flared")

                Case Else
                    If udtStyle.HemlineSweep = 2 Then
                        Return ("Flared")
                    Else
                        Return ("Classic")
                    End If
            End Select
        End If
    End Function
    ''' <summary>
    ''' Front piece style. Camisoles go by bodice style. Sleeveless garments use the bodice style
    ''' only for the Classic, Leotard and Bodysuit styles and otherwise their own style name. All
    ''' other types use the style name, with "Bib Top" and the two leotard styles handled
    ''' separately.
    ''' </summary>
    Friend Function GetGSFrontStyle() As String
        Select Case giGarmentType
            Case GarmentTypes.enumCamisole
                Select Case udtStyleText.BodiceStyle
                    Case "Spaghetti Strap"
                        Return ("StrappedScoop")
                    Case Else
                        Return (RemoveSpaces(udtStyleText.BodiceStyle))
                End Select
            Case GarmentTypes.enumSleeveless

                Select Case udtStyleText.UStyle
                    Case "Classic", "Leotard", "Bodysuit"
                        Select Case udtStyleText.BodiceStyle
                            Case "Classic", "Tank"
                                Return ("Classic")
                            Case "Spaghetti Strap"
                                ' The sleeveless spaghetti-strap name here is
                                ' "SpaghettiStrapScoop", not the "StrappedScoop" returned for
                                ' camisoles and in the other functions.
                                Return ("SpaghettiStrapScoop")
                            Case Else
                                Return RemoveSpaces(udtStyleText.BodiceStyle)
                        End Select
                End Select

                Return (RemoveSpaces(udtStyleText.UStyle))
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Bib Top"
                        Return ("BibTop")

                    Case "Leotard", "Skirted Leotard"
                        Return ("Classic")

                    Case Else
                        Return (RemoveSpaces(udtStyleText.UStyle))
                End Select
        End Select

    End Function
    ''' <summary>
    ''' Back piece style. Slip, pajama and sleeper types are always "Classic", and corsets are
    ''' "Sari" for the listed blouse styles and "Classic" otherwise. Jumpsuits use the style name,
    ''' with a few styles mapped to "Straight" or "Classic".
    ''' </summary>
    Friend Function GetGSBackStyle() As String
        Select Case giGarmentType
            Case GarmentTypes.enumSlipPajamas, GarmentTypes.enumSleeper
                Return ("Classic")
            Case GarmentTypes.enumCorset
                Select Case udtStyleText.UStyle
                    Case "Sari Blouse Classic", "Sari Blouse Overlapped", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Strapless"
                        Return ("Sari")
                End Select
                Return "Classic"
            Case GarmentTypes.enumJumpsuit
                Select Case udtStyleText.UStyle
                    Case "Halter", "Sundress"
                        Return ("Straight")
                    Case "Coveralls", "Sleeveless", "Tee Shirt", "Yoked", "Jumper", "Straight Arm"
                        Return ("Classic")
                    Case Else
                        Return (RemoveSpaces(udtStyleText.UStyle))

                End Select


            Case Else

                ' For every remaining garment type, BNeckline 62 gives "Plunge" before any style
                ' rule applies.
                Select Case udtStyle.BNeckline
                    Case 62
                        Return ("Plunge")
                End Select

                If giGarmentType = GarmentTypes.enumSleeveless Then
                    Select Case udtStyleText.BodiceStyle
                        Case "Spaghetti Strap"
                            Return ("StrappedScoop")
                        Case Else
                            Return (RemoveSpaces(udtStyleText.BodiceStyle))
                    End Select
                Else
                    Select Case udtStyleText.UStyle
                        ' The "Special" case has no body, so it leaves the Select and returns the
                        ' RemoveSpaces form of the style name, like any unlisted style.
                        Case "Special"

                        Case "Party Dress", "Coveralls", "Sleeveless", "Tee Shirt", "Yoked", "Jumper", "Straight Arm", "Peplum Vest", "Classic Sheath", "Classic Empire"
                            Return ("Classic")
                    End Select
                End If
                Return RemoveSpaces(udtStyleText.UStyle)
        End Select
    End Function
    ''' <summary>
    ''' Front dart location, empty when there are no front torso darts. The vest, peplum and tail
    ''' coat styles always use "Waist", and sleeveless garments give empty. Corset, dress and
    ''' jumpsuit types go by ULength, with 0 and 4 giving "Torso" and other lengths "Waist". Any
    ''' other type gives "Torso".
    ''' </summary>
    Friend Function GetGSFrontDartLocation() As String
        If udtStyle.NumFTorsoDarts = 0 Then
            Return ""
        Else
            Select Case udtStyleText.UStyle
                Case "Peplum", "Classic Vest", "Formal Vest", "Tail Coat"
                    Return "Waist"
                Case Else
                    Select Case giGarmentType
                        Case GarmentTypes.enumSleeveless
                            Return ("")
                        Case GarmentTypes.enumCorset, GarmentTypes.enumDress, GarmentTypes.enumJumpsuit
                            Select Case udtStyle.ULength
                                Case 0, 4
                                    Return ("Torso")
                                Case Else
                                    Return ("Waist")
                            End Select
                        Case Else
                            Return ("Torso")
                    End Select
            End Select
        End If
    End Function
    ''' <summary>
    ''' Back counterpart of GetGSFrontDartLocation, using NumBTorsoDarts. It has no sleeveless case,
    ''' so a sleeveless garment with back darts gets "Torso".
    ''' </summary>
    Friend Function GetGSBackDartLocation() As String
        If udtStyle.NumBTorsoDarts = 0 Then
            Return ""
        Else
            Select Case udtStyleText.UStyle
                Case "Peplum", "Classic Vest", "Formal Vest", "Tail Coat"
                    Return "Waist"
                Case Else
                    Select Case giGarmentType
                        Case GarmentTypes.enumCorset, GarmentTypes.enumDress, GarmentTypes.enumJumpsuit
                            Select Case udtStyle.ULength
                                Case 0, 4
                                    Return ("Torso")
                                Case Else
                                    Return ("Waist")
                            End Select
                        Case Else
                            Return ("Torso")
                    End Select
            End Select
        End If
    End Function
    ''' <summary>
    ''' Style name for general use. FNeckline 23 returns "Sabrina" for every garment. Non-sleeveless
    ''' styles that are not listed fall out of the Select and return the empty string set at the
    ''' start.
    ''' </summary>
    Friend Function GetStyleName() As String
        GetStyleName = ""

        Select Case udtStyle.FNeckline
            Case 23
                Return "Sabrina"
        End Select

        Select Case giGarmentType
            Case GarmentTypes.enumSleeveless
                If udtStyleText.UStyle = "Classic" Then
                    Select Case udtStyleText.BodiceStyle
                        Case "Classic", "Tank"
                            Return ("Classic")
                        Case "Spaghetti Strap"
                            Return ("StrappedScoop")
                        Case Else
                            Return (RemoveSpaces(udtStyleText.BodiceStyle))
                    End Select
                Else
                    ' Sleeveless styles other than Classic are returned as their display text,
                    ' without RemoveSpaces.
                    Return (udtStyleText.UStyle)
                End If
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Ballerina", "Crossover", "Caftan", "Dolman", "Kimono"
                        Return (udtStyleText.UStyle)
                    Case "Oversized", "Casual", "Oversized Shirt", "Casual Shirt"
                        Return ("Oversized")
                    Case "Criss Cross"
                        ' Criss Cross splits on whether FDarts is zero.
                        If udtStyle.FDarts = 0 Then
                            Return "CrissCrossNoDart"
                        Else
                            Return "CrissCrossDarted"
                        End If
                End Select

        End Select
    End Function
    ''' <summary>
    ''' Skirt center-seam name, chosen by precedence. LWaist 5 gives "HighWaist", then HemlineSweep
    ''' 2 or the A-Line style give "Flared", then LWaist 3 gives "Casing", and last a few lower
    ''' styles return their own text. Example: LWaist 3 with HemlineSweep 2 returns "Flared",
    ''' because the sweep test runs first.
    ''' </summary>
    Friend Function GetGSSkirtCentersName() As String
        If udtStyle.LWaist = 5 Then
            Return "HighWaist"
        ElseIf udtStyle.HemlineSweep = 2 Then
            Return "Flared"
        ElseIf udtStyleText.LStyle = "A-Line" Then
            Return "Flared"
        ElseIf udtStyle.LWaist = 3 Then
            Return "Casing"
        Else
            Select Case udtStyleText.LStyle
                Case "Handkerchief", "Circle", "Slinky", "Tiered"
                    Return (udtStyleText.LStyle)
                Case Else
                    Return ("Classic")
            End Select
        End If
    End Function
    ''' <summary>
    ''' Skirt name. The "17th Early Gown 2" style assigns "Circle" to the function name and falls
    ''' out of the Select, so "Circle" is returned. Skirts and rompers go by lower style and waist
    ''' code, while other garment types run a chain of hem, waist and lower-style checks. Any path
    ''' that reaches no Return yields the preset empty string.
    ''' </summary>
    Friend Function GetGSSkirtName() As String
        GetGSSkirtName = ""

        Select Case udtStyleText.UStyle
            Case "17th Early Gown 2"
                GetGSSkirtName = "Circle"
            Case Else
                Select Case giGarmentType
                    Case GarmentTypes.enumSkirt, GarmentTypes.enumRomper
                        Select Case udtStyleText.LStyle
                            Case "Gathered"
                                Return ("Gathered")
                        End Select

                        ' Waist codes 3, 13 and 10 each give "Casing" for skirts and rompers,
                        ' after "Gathered" has been checked.
                        If udtStyle.LWaist = 3 Then
                            Return ("Casing")
                        End If

                        If udtStyle.LWaist = 13 Then
                            Return ("Casing")
                        End If

                        If udtStyle.LWaist = 10 Then
                            Return ("Casing")
                        End If

                        Select Case udtStyleText.LStyle
                            Case "Straight"
                                Return ("Classic")
                            Case Else
                                Return RemoveSpaces(udtStyleText.LStyle)
                        End Select

                    Case Else
                        ' HemShape 8 wins first, then LWaist 5. LWaist 3 gives "Casing" only when
                        ' WaistFit is 3 or udtGlobal.BodyType is 0; otherwise the checks below
                        ' continue.
                        If udtStyle.HemShape = 8 Then
                            Return "Fishtail"
                        ElseIf udtStyle.LWaist = 5 Then
                            Return "HighWaist"
                        ElseIf udtStyle.LWaist = 3 Then
                            If udtStyle.WaistFit = 3 Then
                                Return "Casing"
                            Else
                                If udtGlobal.BodyType = 0 Then
                                    Return "Casing"
                                End If
                            End If
                        End If

                        ' Jackets use their own short list and always return here, never reaching
                        ' the general lower-style list.
                        If giGarmentType = GarmentTypes.enumJacket Then
                            Select Case udtStyleText.LStyle
                                Case "Double U Yoke", "Flared Hip Yoke", "Stepped Panel", "X Yoke", "Yoke with Side Pleats", "Yoked with Side Train"
                                    Return ("Flared")
                                Case "Side Drape"
                                    Return RemoveSpaces(udtStyleText.LStyle)
                                Case Else
                                    Return ("Classic")
                            End Select
                        End If

                        Select Case udtStyleText.LStyle
                            Case "Double U Yoke", "Flared Hip Yoke"
                                Return ("Flared")
                            Case "Classic", "Box Pleats", "Trouser Pleats", "Hip Hugger", "Jeans", "Pull On", "Wrap", "Pegged",
                            "Side Panel", "Puzzle", "Cabana", "Contoured", "Ruched", "Shirred", "Asymmetrical", "Eight Panel",
                            "Tiered", "Yoked", "Chevron"
                                Return ("Classic")
                            Case "A-Line", "Bubble"
                                Return ("Flared")
                            Case "Knife Pleats"
                                Return ("Pleated")
                            Case "Handkerchief", "Slash Waist"
                                Return ("Handkerchief")
                            Case "Gored", "Straight Gored", "Flared Gored", "Trumpet"
                                Return ("Gored")
                            ' An "Inset Hem" whose inset pleats are neither Side Panel nor Back
                            ' Panel returns nothing in this Select, so the function yields the
                            ' preset empty string.
                            Case "Inset Hem"
                                Select Case udtStyleText.InsetPleats
                                    Case "Side Panel"
                                        Return ("InsetHemSidePanel")
                                    Case "Back Panel"
                                        Return ("Gored")
                                    Case Else
                                End Select
                            Case "Gathered Circle"
                                Return ("Circle")
                            ' Flounced and Peplum lower styles give "Flounced" only for sleeveless
                            ' garments, and "Classic" otherwise.
                            Case "Flounced", "Peplum"
                                Select Case giGarmentType
                                    Case GarmentTypes.enumSleeveless
                                        Return ("Flounced")
                                    Case Else
                                        Return ("Classic")
                                End Select
                            Case Else
                                Return RemoveSpaces(udtStyleText.LStyle)

                        End Select
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Midriff style name taken from the upper style; unlisted styles give "Classic".
    ''' </summary>
    Friend Function GetGSMidriffStyleName() As String
        Select Case udtStyleText.UStyle
            Case "Dolman", "Kimono"
                Return ("Dolman")
            Case "Raglan"
                Return ("Raglan")
            Case "Strapless", "Bandeau"
                Return ("Strapless")
            Case Else
                Return ("Classic")
        End Select
    End Function
    ''' <summary>
    ''' Toddler closure: UClosure 1 and 100 give "SNG", 3 and 4 give "ZIP", and anything else gives
    ''' "NC".
    ''' </summary>
    Friend Function GetToddlerClosure() As String
        Select Case udtStyle.UClosure
            Case 1, 100
                Return ("SNG")
            Case 3, 4
                Return ("ZIP")
            Case Else
                Return ("NC")
        End Select
    End Function
    ''' <summary>
    ''' Fills the toddler center-seam style, bodice length and garment name through ByRef arguments.
    ''' Only the named dress styles set sBodiceLength. Every other style sets sGarment to "SHEATH"
    ''' and chooses sStyle, but leaves sBodiceLength at the caller's value.
    ''' </summary>
    Friend Sub GetToddlerCenterSeams(ByRef sStyle As String, ByRef sBodiceLength As String, ByRef sGarment As String)

        Select Case udtStyleText.UStyle
            Case "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress"
                sStyle = "Classic"
                sBodiceLength = "Waist"
                sGarment = "DRESS"
            Case Else
                sGarment = "SHEATH"
                Select Case udtStyleText.UStyle
                    Case "Sundress"
                        sStyle = "SundressStraight"
                    Case "Raglan"
                        sStyle = "Raglan"
                    Case "Kimono", "Dolman"
                        sStyle = "Dolman"
                    Case "Tie Top"
                        sStyle = "TieTop"
                    Case Else
                        sStyle = "Classic"
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Historic style name, written to ByRef sStyle. The listed period styles keep their
    ''' RemoveSpaces names and a few map to "ByzantineStola" or "Dolman". Everything else,
    ''' "Combination" included, becomes "Classic".
    ''' </summary>
    Friend Sub GetGSHistoricStyles(ByRef sStyle As String)
        Select Case udtStyleText.UStyle
            Case "Combination"
                sStyle = ("Classic")
            Case "Kalasiris", "12th Bliaut Corsage", "14th Cotehardie", "15th Kirtle", "15th Gown", "16th Empire Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Early Gown 2", "17th Mid Gown", "19th Mid Gown 2", "19th Late Gown", "Chemisette", "Classic Chemise", "Dolman Chemise", "Raglan Chemise", "Yoked Chemise", "Shift"
                sStyle = RemoveSpaces(udtStyleText.UStyle)
            Case "Byzantine Stola", "11th Tunic"
                sStyle = "ByzantineStola"
            Case "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown"
                sStyle = ("Dolman")
            Case "Kimono", "Dolman"
                sStyle = ("Dolman")
            Case Else
                sStyle = ("Classic")
        End Select
    End Sub

    ''' <summary>
    ''' Center-seam counterpart with its own list of period styles that keep their names. "Roman
    ''' Dalmatic" keeps its name here, while GetGSHistoricStyles maps it to "Dolman".
    ''' </summary>
    Friend Sub GetGSHistoricCenterSeams(ByRef sStyle As String)
        Select Case udtStyleText.UStyle
            Case "Combination"
                sStyle = ("Classic")
            Case "Egyptian Sheath", "Romanesque Gown"
                sStyle = ("Dolman")
            Case "Kalasiris", "Byzantine Stola", "Roman Dalmatic", "11th Gown", "11th Tunic", "12th Bliaut Corsage", "12th Early Gown", "12th Late Gown", "13th Gown", "14th Sideless Gown 1", "14th Sideless Gown 2", "14th Cotehardie", "14th Kirtle", "15th Houppelande", "15th Gown", "15th Late Gown", "16th Early Gown", "16th Empire Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Early Gown 2", "17th Mid Gown"
                sStyle = RemoveSpaces(udtStyleText.UStyle)
            Case "Classic Chemise", "Dolman Chemise", "Raglan Chemise", "Yoked Chemise", "Shift"
                sStyle = RemoveSpaces(udtStyleText.UStyle)
            Case Else
                sStyle = ("Classic")
        End Select
    End Sub
    ''' <summary>
    ''' Historic armholes: the early period styles listed use "Dolman" and all others use "Classic".
    ''' </summary>
    Friend Sub GetGSHistoricArmholes(ByRef sStyle As String)
        Select Case udtStyleText.UStyle
            Case "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown", "Byzantine Stola", "11th Gown", "11th Tunic", "12th Early Gown", "12th Late Gown", "13th Gown"
                sStyle = ("Dolman")
            Case Else
                sStyle = ("Classic")
        End Select
    End Sub
    ''' <summary>
    ''' Historic side seams. Two styles use "Dolman", and every other style, historic or not, is
    ''' returned as its RemoveSpaces name, so sStyle is always overwritten.
    ''' </summary>
    Friend Sub GetGSHistoricSideseamStyles(ByRef sStyle As String)
        Select Case udtStyleText.UStyle
            Case "Egyptian Sheath", "Romanesque Gown"
                sStyle = ("Dolman")
            Case Else
                sStyle = RemoveSpaces(udtStyleText.UStyle)
        End Select
    End Sub
    ''' <summary>
    ''' Hemline sweep for the listed historic and chemise styles: HemlineSweep 2 gives "Flared" and
    ''' any other value gives "Straight". Styles not listed return empty.
    ''' </summary>
    Friend Function GetGSHistoricHemlineSweep() As String
        Select Case udtStyleText.UStyle
            Case "Byzantine Stola", "Egyptian Sheath", "Romanesque Gown", "Roman Dalmatic", "11th Gown", "11th Tunic", "12th Bliaut 3", "14th Cotehardie", "14th Kirtle", "15th Late Gown", "16th Early Gown"
                If udtStyle.HemlineSweep = 2 Then
                    Return "Flared"
                Else
                    Return "Straight"
                End If
            Case "Classic Chemise", "Dolman Chemise", "Raglan Chemise", "Shift"
                If udtStyle.HemlineSweep = 2 Then
                    Return "Flared"
                Else
                    Return "Straight"
                End If
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Only the three listed styles get "Gusset"; the result is empty otherwise.
    ''' </summary>
    Friend Function GetGSHistoricGussets() As String
        Select Case udtStyleText.UStyle
            Case "Egyptian Sheath", "Roman Dalmatic", "Romanesque Gown"
                Return "Gusset"
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Historic collar name, written to ByRef sCollar. "Surcote 4" instead sets the shared
    ''' udtStyle.CollarStyle to 13 and leaves sCollar as the caller passed it. Stand collars map to
    ''' "Mandarin", and other collar text is returned through RemoveSpaces.
    ''' </summary>
    Friend Sub GetGSHistoricCollars(ByRef sCollar As String)
        Select Case udtStyleText.UStyle
            Case "Surcote 4"
                udtStyle.CollarStyle = 13
            Case "Surcote 3"
                sCollar = ("Mandarin")
            Case Else
                Select Case udtStyleText.CollarStyle
                    Case "Stand", "Sewn On Stand"
                        sCollar = ("Mandarin")
                    Case Else
                        sCollar = RemoveSpaces(udtStyleText.CollarStyle)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Historic collar front closure: codes 3, 15, 17 and 18 all give "ZIP", 1 gives "SNG", and
    ''' anything else gives "NC".
    ''' </summary>
    Friend Function GetGSHistoricCollarFrontClosureAbbr() As String
        Select Case udtStyle.UClosure
            Case 3, 15, 17, 18
                Return ("ZIP")
            Case 1
                Return ("SNG")
            Case Else
                Return ("NC")
        End Select
    End Function
    ''' <summary>
    ''' Historic center-front closure. Unlike the collar version, it keeps codes 17 and 18 ("LAC")
    ''' and 15 ("GUS") apart from zipper code 3.
    ''' </summary>
    Friend Function GetGSHistoricCenterFrontClosureAbbr() As String
        Select Case udtStyle.UClosure
            Case 3
                Return ("ZIP")
            Case 17, 18
                Return ("LAC")
            Case 15
                Return ("GUS")
            Case 1
                Return ("SNG")
            Case Else
                Return ("NC")
        End Select
    End Function
    ''' <summary>
    ''' Historic center-back closure from BClosure: 1 gives "ZIP", 16 and 20 give "LAC", 100 gives
    ''' "GUS", and anything else gives "NC".
    ''' </summary>
    Friend Function GetGSHistoricCenterBackClosureAbbr() As String
        Select Case udtStyle.BClosure
            Case 1
                Return ("ZIP")
            Case 16, 20
                Return ("LAC")
            Case 100
                Return ("GUS")
            Case Else
                Return "NC"
        End Select
    End Function
    ''' <summary>
    ''' Corset closure label. Bra garments read udtStyle.BraClosure and every other type reads
    ''' BClosure; unlisted codes give an empty label.
    ''' </summary>
    Friend Function GetCorsetClosure() As String
        Select Case giGarmentType
            Case GarmentTypes.enumBra
                Select Case udtStyle.BraClosure
                    Case 1
                        Return ("Back Hooks")
                    Case 5
                        Return ("Back Lacing")
                    Case 2
                        Return ("Front Hooks")
                    Case 6
                        Return ("Front Lacing")
                    Case Else
                        Return ("")
                End Select
            Case Else
                Select Case udtStyle.BClosure
                    Case 20
                        Return ("Back Hooks")
                    Case 16
                        Return ("Back Lacing")
                    Case 1
                        Return ("Back Zipper")
                    Case 3
                        Return ("Back Buttons")
                    Case 100
                        Return ("Back Opening")
                    Case Else
                        Return ("")
                End Select
        End Select

    End Function

End Module
