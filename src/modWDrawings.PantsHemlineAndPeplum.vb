Partial Module modWDrawings

#Region "Declarations"

#End Region

    ''' <summary>
    ''' Places at most one hemline symbol. The choice is made by hem type, then pant length, and for
    ''' some lengths the leg style. None of the Select Case blocks has a Case Else, so any
    ''' combination not listed places nothing and raises no error.
    ''' </summary>
    Friend Sub GetPantsHemlineDrawing()
        ' PantLenOption is compared against eBlockLengths values below. A value other than the
        ' five lengths listed places nothing for any hem type except Stirrups.
        iLength = modStructures.udtStyle.PantLenOption

        ' The name is kept in a local and set just before each placement call, so no branch reads
        ' a value left by another branch. A call that matches no case leaves it unassigned and
        ' unused.
        Dim cHemlineDarts As String

        ' Three fields of the shared udtStyle structure are read when the call runs: PantsHemline
        ' picks the branch, PantLenOption arrives through iLength, and PantLegStyle is read in
        ' some branches. Every call below passes Nothing as the second argument of
        ' PlaceDrawingSymbolBP, where GetPeplumDrawing passes dpP0.
        Select Case modStructures.udtStyle.PantsHemline

            ' Short, Bermuda and Knee use one symbol for every leg style. Capri and Long pick the
            ' symbol by leg style.
            Case modStructures.eHems.NoHem
                ' NoHem tests the length first and reads the leg style only inside Capri and Long.
                ' For example, NoHem with Bermuda length and a Flared leg places BermudaHem, the
                ' same symbol a Tapered leg gets.
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "ShortsHem"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    ' The names at the three shortest lengths put the length word first and end in
                    ' Hem, as in ShortsHem, BermudaHem and KneeHem. The hem-type branches below
                    ' use the reverse order.
                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "BermudaHem"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    ' KneeHem is the last NoHem symbol chosen by length alone. At Capri and Long,
                    ' a leg style outside the five listed places nothing.
                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "KneeHem"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        ' Inside Capri the leg style picks the symbol. For example, NoHem, Capri
                        ' and BootCut gives BootCutCapriHem, while NoHem, Capri and Tapered gives
                        ' CapriHem.
                        Select Case modStructures.udtStyle.PantLegStyle
                            ' The tapered capri symbol has no leg-style prefix, unlike the other
                            ' four capri symbols.
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "CapriHem"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimCapriHem"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredCapriHem"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut    'Boot Cut
                                cHemlineDarts = "BootCutCapriHem"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            ' Straight is tested last here, but each Case compares against
                            ' PantLegStyle on its own, so the order of these five cases does not
                            ' change which one matches.
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight
                                cHemlineDarts = "StraightCapriHem"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select

                    ' Long picks by leg style. A leg style not listed here places nothing.
                    Case modSew.eBlockLengths.Long
                        ' At Long length the Tapered, Slim and Straight names end in Long
                        ' (TaperedHemLong, SlimHemLong, StraightHemLong), while Flared and BootCut
                        ' use FlaredHem and BootCutHem with no suffix. Each name is passed to
                        ' PlaceDrawingSymbolBP as literal text, so a rename has to be made in this
                        ' string.
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered    'Tapered
                                cHemlineDarts = "TaperedHemLong"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimHemLong"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredHem"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut     'Boot Cut
                                cHemlineDarts = "BootCutHem"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightHemLong"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select

            ' Stirrups ignore the length option entirely. They are only drawn for Tapered and Slim
            ' legs, and any other leg style places nothing.
            Case modStructures.eHems.Stirrups
                ' This branch never reads iLength, so a Stirrups hem at Shorts length still places
                ' TaperedStirrups for a Tapered leg. For example, Stirrups with a Slim leg at any
                ' length gives SlimStirrups, and Stirrups with a Straight leg gives nothing.
                Select Case modStructures.udtStyle.PantLegStyle
                    Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                        cHemlineDarts = "TaperedStirrups"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                        cHemlineDarts = "SlimStirrups"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                End Select

            ' A band hem depends only on length. Every leg style at Long length shares
            ' StraightBand.
            Case modStructures.eHems.Band
                ' Band reads only iLength, so PantLegStyle has no effect on it. For example, Band,
                ' Long and Flared places StraightBand, the same as Band, Long and Tapered.
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "BandShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "BandBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "BandKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "BandCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    ' This is the only Band name that does not begin with Band, and the only one
                    ' that carries a leg-style word even though no leg style is tested.
                    Case modSew.eBlockLengths.Long
                        cHemlineDarts = "StraightBand"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                End Select

            ' Godet reads the leg style only at Long length. From Shorts through Capri the name is
            ' the hem word followed by the length, so Godet at Knee length places GodetKnee.
            Case modStructures.eHems.Godet
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "GodetShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "GodetBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "GodetKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "GodetCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    ' Godet at Long length is only drawn for Tapered and Slim. Flared, BootCut and
                    ' Straight place nothing.
                    Case modSew.eBlockLengths.Long
                        ' Godet, Long and Tapered gives TaperedGodet. Godet, Long and Straight
                        ' places nothing, even though Godet, Capri and Straight places GodetCapri.
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedGodet"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimGodet"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select

            Case modStructures.eHems.Flounce
                ' At the four shorter lengths Flounce ignores PantLegStyle. Flounce at Capri
                ' length places FlounceCapri for any leg style.
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "FlounceShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "FlounceBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "FlounceKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "FlounceCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    ' Flounce, Cuffs, Ruffles, Scallops and Points all follow one shape: one
                    ' symbol per short length, and five leg-style symbols at Long length.
                    Case modSew.eBlockLengths.Long
                        ' At Long length the leg style becomes the prefix of the name. Flounce,
                        ' Long and BootCut gives BootCutFlounce.
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedFlounce"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimFlounce"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredFlounce"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut     'Boot Cut
                                cHemlineDarts = "BootCutFlounce"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightFlounce"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select
            ' Cuffs repeats the Flounce naming with the hem word swapped: CuffsShorts,
            ' CuffsBermuda, CuffsKnee and CuffsCapri, then the leg style followed by Cuffs at
            ' Long, such as StraightCuffs.
            Case modStructures.eHems.Cuffs
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "CuffsShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "CuffsBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "CuffsKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "CuffsCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Long
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedCuffs"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimCuffs"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredCuffs"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut     'Boot Cut
                                cHemlineDarts = "BootCutCuffs"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightCuffs"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select

            ' Ruffles at Knee length places RufflesKnee for any leg style. Ruffles, Long and Slim
            ' places SlimRuffles.
            Case modStructures.eHems.Ruffles
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "RufflesShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "RufflesBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "RufflesKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "RufflesCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Long
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedRuffles"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimRuffles"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredRuffles"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut     'Boot Cut
                                cHemlineDarts = "BootCutRuffles"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightRuffles"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select
            ' Scallops at Bermuda length places ScallopsBermuda whatever the leg. Scallops, Long
            ' and Flared places FlaredScallops.
            Case modStructures.eHems.Scallops
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "ScallopsShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "ScallopsBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "ScallopsKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "ScallopsCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Long
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedScallops"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimScallops"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredScallops"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut     'Boot Cut
                                cHemlineDarts = "BootCutScallops"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightScallops"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select

            ' Points, Long and Straight places StraightPoints. A length value outside the five
            ' listed places nothing here, as in the other length switches.
            Case modStructures.eHems.Points
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "PointsShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "PointsBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "PointsKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "PointsCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Long
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedPoints"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimPoints"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredPoints"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut     'Boot Cut
                                cHemlineDarts = "BootCutPoints"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightPoints"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select
            ' Besides NoHem, Handkerchief is the only hem that also branches on leg style at Capri
            ' length.
            Case modStructures.eHems.Handkerchief
                ' Handkerchief reads the leg style at Capri and Long only. At Shorts, Bermuda and
                ' Knee the leg style is ignored.
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "HandkerchiefShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "HandkerchiefBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "HandkerchiefKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    ' There is no Flared or BootCut handkerchief capri, so those leg styles place
                    ' nothing. Slim uses the unprefixed HandkerchiefCapri name, while Tapered and
                    ' Straight carry a prefix.
                    Case modSew.eBlockLengths.Capri
                        ' Handkerchief, Capri and Straight gives HandkerchiefStraightCapri.
                        ' Handkerchief, Capri and Flared places nothing, while Handkerchief, Long
                        ' and Flared places FlaredHandkerchief.
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "HandkerchiefTaperedCapri"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "HandkerchiefCapri"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "HandkerchiefStraightCapri"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select

                    ' At Long length all five leg styles have a handkerchief symbol, so the Flared
                    ' and BootCut gaps at Capri do not carry over to this length.
                    Case modSew.eBlockLengths.Long
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedHandkerchief"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimHandkerchief"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Flared    'Flare
                                cHemlineDarts = "FlaredHandkerchief"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.BootCut     'Boot Cut
                                cHemlineDarts = "BootCutHandkerchief"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightHandkerchief"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select

            ' Image21 shares every ribbing symbol.
            Case modStructures.eHems.Ribbing, modStructures.eHems.Image21
                ' Both hem values enter this one Case, so changing any ribbing name here also
                ' changes what Image21 draws. For example, Image21 at Knee length places
                ' RibbingKnee.
                Select Case iLength
                    Case modSew.eBlockLengths.Shorts
                        cHemlineDarts = "RibbingShorts"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Bermuda
                        cHemlineDarts = "RibbingBermuda"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Knee
                        cHemlineDarts = "RibbingKnee"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    Case modSew.eBlockLengths.Capri
                        cHemlineDarts = "RibbingCapri"
                        PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                    ' Ribbing at Long length has no Flared or BootCut symbol, so those leg styles
                    ' place nothing.
                    Case modSew.eBlockLengths.Long
                        ' Ribbing or Image21 at Long with a Slim leg gives SlimRibbing. The same
                        ' hem at Long with a Flared leg places nothing, although at Capri with a
                        ' Flared leg it places RibbingCapri.
                        Select Case modStructures.udtStyle.PantLegStyle
                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Tapered 'Tapered
                                cHemlineDarts = "TaperedRibbing"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Slim 'Slim
                                cHemlineDarts = "SlimRibbing"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)

                            Case modSew.mzStraightGarmentLeg.ePantsLegStyles.Straight    'Straight
                                cHemlineDarts = "StraightRibbing"
                                PlaceDrawingSymbolBP(cHemlineDarts, Nothing)
                        End Select
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Places the upper-body symbols first, then the peplum symbols, all at dpP0. Here iLength is
    ''' the parameter, compared against eUpperLengths, not the module field set for pants. The upper
    ''' section and the Split peplum read udtStyle.ULength instead. A caller passing a length that
    ''' differs from ULength therefore gets pieces chosen from both values.
    ''' </summary>
    Friend Sub GetPeplumDrawing(ByVal iLength As Integer)

        ' With a belted front, the empire seam and waistline are always placed. A blouson front
        ' stops after those two. Any other front adds FittedUpperSide and possibly a midriff
        ' symbol.
        If modStructures.udtStyle.BeltedFront Then
            ' Belted and unbelted fronts both test FDarts against Blouson, but they place
            ' different names. A belted blouson gets EmpireBlouson and Waistline, while an
            ' unbelted one gets Blouson alone.
            If modStructures.udtStyle.FDarts = modSew.eFDarts.Blouson Then
                ' SymbolName is not declared in this Sub, so it is shared beyond it and still
                ' holds the last placed name after the call returns. Each assignment is followed
                ' at once by its placement, so symbols are placed in the order these calls run.
                SymbolName = "EmpireBlouson"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Waistline"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Else
                ' A belted front that is not blouson uses EmpireWaist whatever ULength holds. Only
                ' the unbelted path below chooses between EmpireWaist and Waistline by length. For
                ' example, a belted front with a Knee-length upper places EmpireWaist, Waistline
                ' and FittedUpperSide.
                SymbolName = "EmpireWaist"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "Waistline"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "FittedUpperSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' MidriffStyle is matched as text. Any value other than these three adds no
                ' midriff symbol.
                Select Case modStructures.udtStyleText.MidriffStyle
                    ' Midriff symbols can only come from this belted, non-blouson path. A full
                    ' example with MidriffStyle "Pleated" and PeplumStyle "Handkerchief" places
                    ' EmpireWaist, Waistline, FittedUpperSide, MidriffPleats, FittedLowerSide and
                    ' HandkerchiefPeplum, six symbols in that order.
                    Case "Gathered"
                        SymbolName = "MidriffGathers"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case "Pleated"
                        SymbolName = "MidriffPleats"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case "Cummerbund"
                        SymbolName = "MidriffCummerbund"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        Else

            ' An unbelted blouson places only the Blouson symbol above the peplum. It gets no
            ' waistline and no FittedUpperSide.
            If modStructures.udtStyle.FDarts = modSew.eFDarts.Blouson Then
                ' An unbelted blouson with PeplumStyle "Waistband" places only two symbols,
                ' Blouson and PeplumWaistband.
                SymbolName = "Blouson"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            Else
                ' Style S1109-W places no waist seam and no upper side. Only its peplum symbols
                ' are drawn.
                Select Case modStructures.udtStyle.StyleName
                    ' The empty Case body is what skips the upper pieces for this style. Without
                    ' it the style would fall into Case Else and gain a waist seam and
                    ' FittedUpperSide. StyleName is tested only on this unbelted, non-blouson
                    ' path, so a belted or blouson front with this name still takes the branches
                    ' above.
                    Case "S1109-W"
                    Case Else
                        ' Long uppers get the empire seam, and every other length gets the natural
                        ' waistline. FittedUpperSide follows in both cases.
                        Select Case modStructures.udtStyle.ULength

                            ' This reads udtStyle.ULength, not the iLength parameter. With an
                            ' unbelted, non-blouson front, ULength Long places EmpireWaist and
                            ' then FittedUpperSide. ULength Knee, or any other value, places
                            ' Waistline and then FittedUpperSide.
                            Case modSew.eUpperLengths.Long
                                SymbolName = "EmpireWaist"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "Waistline"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        ' FittedUpperSide follows the waist symbol in both length cases. So an
                        ' unbelted, non-blouson upper of any style other than S1109-W gets exactly
                        ' two upper symbols.
                        SymbolName = "FittedUpperSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        End If

        ' PeplumStyle is matched as text. An unlisted value places no peplum symbol, leaving only
        ' the upper pieces. Each length switch names only Long and Knee, so every other value
        ' takes the short branch, including a value outside eUpperLengths.
        Select Case modStructures.udtStyleText.PeplumStyle
            ' Straight builds the lower piece from stacked segments after FittedLowerSide. For
            ' example, Long places four symbols: FittedLowerSide, StraightKnee, StraightLong,
            ' StraightLongHem.
            Case "Straight"
                ' In Straight, FittedLowerSide comes first at every length, so the three length
                ' cases differ only in what follows it. At Knee the call places FittedLowerSide,
                ' StraightKnee and StraightKneeHem.
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Here iLength is the parameter. A caller passing Knee while ULength is Long gets
                ' an EmpireWaist upper on the unbelted, non-blouson path, followed by the Knee set
                ' of straight peplum symbols.
                Select Case iLength
                    Case modSew.eUpperLengths.Long
                        SymbolName = "StraightKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightLongHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' Knee stops at the knee segment and its own hem.
                    Case modSew.eUpperLengths.Knee
                        SymbolName = "StraightKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightKneeHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' The short branch places only the short hem after FittedLowerSide.
                    Case Else
                        ' A short straight peplum gives two symbols in all, FittedLowerSide and
                        ' StraightShortHem.
                        SymbolName = "StraightShortHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Gathered and Flounce place no FittedLowerSide, just one symbol per length.
            Case "Gathered"
                ' At Long and Knee the Gathered names begin with Straight, and the short branch
                ' switches to GatheredSkirtShort. Gathered at Knee places StraightGatheredKnee and
                ' nothing else below the upper pieces.
                Select Case iLength
                    Case modSew.eUpperLengths.Long
                        SymbolName = "StraightGatheredLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case modSew.eUpperLengths.Knee
                        SymbolName = "StraightGatheredKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "GatheredSkirtShort" 'Gathered
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Flounce"
                ' This Flounce is a PeplumStyle text value and is separate from eHems.Flounce in
                ' the pants routine. Flounce at Long places CircleSkirtLong alone.
                Select Case iLength
                    Case modSew.eUpperLengths.Long
                        SymbolName = "CircleSkirtLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case modSew.eUpperLengths.Knee
                        SymbolName = "CircleSkirtKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = "CircleSkirtShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Long and Knee keep FittedLowerSide and add flared segments. The short branch uses
            ' FlaredLowerSide in place of FittedLowerSide.
            Case "Graduated"
                ' Graduated places four symbols at Long (FittedLowerSide, FlaredKnee, FlaredLong,
                ' FlaredLongHem), three at Knee, and two in the short branch.
                Select Case iLength
                    Case modSew.eUpperLengths.Long
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FlaredKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FlaredLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FlaredLongHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case modSew.eUpperLengths.Knee
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FlaredKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FlaredKneeHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        ' The short graduated peplum places FlaredLowerSide and FlaredShortHem.
                        ' This is the only peplum branch that places FlaredLowerSide.
                        SymbolName = "FlaredLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "FlaredShortHem"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Split depends on the closure, not on iLength. No closure, or a plain, right-hand or
            ' left-hand zipper, picks the symbol by ULength. Every other closure gets the single
            ' SplitPeplum symbol, including Hidden_Zipper.
            Case "Split"
                ' Split places no FittedLowerSide in any case. With ULength Long and a Zipper
                ' closure it places SplitPeplumEmpire. With Single_Button or Hidden_Zipper it
                ' places SplitPeplum whatever the lengths are.
                Select Case modStructures.udtStyle.UClosure
                    Case modSew.eClosure.None, modSew.eClosure.Zipper, modSew.eClosure.RHZipper, modSew.eClosure.LHZipper
                        ' This reads ULength, not iLength. A caller passing Long while ULength is
                        ' Knee gets SplitPeplumNoClosure here, where other peplum styles would
                        ' take their Long branch.
                        Select Case modStructures.udtStyle.ULength
                            Case modSew.eUpperLengths.Long
                                SymbolName = "SplitPeplumEmpire"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "SplitPeplumNoClosure"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Every closure value not named on the Case above lands here, so Split places
                    ' exactly one symbol on every call.
                    Case Else
                        SymbolName = "SplitPeplum"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Pleated places FittedLowerSide at every length, then one knife-pleat symbol for that
            ' length.
            Case "Pleated"
                ' Pleated at Knee places FittedLowerSide and KnifePleatsKnee. The short symbol is
                ' KnifePleatsPeplum rather than a name ending in Short.
                Select Case iLength
                    Case modSew.eUpperLengths.Long
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "KnifePleatsLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case modSew.eUpperLengths.Knee
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "KnifePleatsKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' The short branch repeats FittedLowerSide, so Pleated places two symbols at
                    ' every length.
                    Case Else
                        'Short
                        SymbolName = "FittedLowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "KnifePleatsPeplum"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Handkerchief uses the same two symbols at every length.
            Case "Handkerchief"
                ' Handkerchief reads neither iLength nor the closure. Every call with this style
                ' adds these two symbols after the upper pieces.
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                SymbolName = "HandkerchiefPeplum"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Waistband places one symbol and no FittedLowerSide.
            Case "Waistband"
                ' Waistband ignores iLength. An unbelted, non-blouson front with ULength Knee and
                ' this style places Waistline, FittedUpperSide and PeplumWaistband.
                SymbolName = "PeplumWaistband"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' Petal places one closure symbol per length. Double_Breasted reuses the double-button
            ' symbol. Any closure not listed falls back to the zipper symbol, including None and
            ' the right- and left-hand zippers.
            Case "Petal"
                ' FittedLowerSide is placed once before the length switch, so Petal gets it at
                ' every length, as Straight does.
                SymbolName = "FittedLowerSide"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' Petal at Long with closure None places FittedLowerSide, StraightKnee,
                ' StraightLong and PetalZipLong, four symbols in that order.
                Select Case iLength
                    Case modSew.eUpperLengths.Long
                        SymbolName = "StraightKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        SymbolName = "StraightLong"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' At Long length, the two straight segments are placed before the closure
                        ' symbol. At Knee length the closure symbol comes first and StraightKnee
                        ' follows.
                        Select Case modStructures.udtStyle.UClosure
                            Case modSew.eClosure.Single_Button
                                SymbolName = "PetalSngLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Double_Button
                                SymbolName = "PetalDblLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Zipper
                                SymbolName = "PetalZipLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Hidden_Zipper
                                SymbolName = "PetalHidLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            ' Double_Breasted and Double_Button give the same name, but each is a
                            ' separate Case, so renaming the symbol in one leaves the other
                            ' unchanged.
                            Case modSew.eClosure.Double_Breasted
                                SymbolName = "PetalDblLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            ' None, RHZipper and LHZipper all reach this fallback and place
                            ' PetalZipLong, the same as Zipper.
                            Case Else
                                SymbolName = "PetalZipLong"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case modSew.eUpperLengths.Knee
                        ' Petal at Knee with Double_Breasted places FittedLowerSide, PetalDblKnee
                        ' and StraightKnee, in that order.
                        Select Case modStructures.udtStyle.UClosure
                            Case modSew.eClosure.Single_Button
                                SymbolName = "PetalSngKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Double_Button
                                SymbolName = "PetalDblKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Zipper
                                SymbolName = "PetalZipKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Hidden_Zipper
                                SymbolName = "PetalHidKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Double_Breasted
                                SymbolName = "PetalDblKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "PetalZipKnee"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        ' StraightKnee is placed after the closure symbol at Knee length. Moving
                        ' this call above the closure switch would make the Knee order match the
                        ' Long order.
                        SymbolName = "StraightKnee"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' A short petal adds no straight segment, only the closure symbol after
                    ' FittedLowerSide.
                    Case Else
                        ' A short petal with Hidden_Zipper places FittedLowerSide and
                        ' PetalHidShort. With LHZipper it falls through to PetalZipShort.
                        Select Case modStructures.udtStyle.UClosure
                            Case modSew.eClosure.Single_Button
                                SymbolName = "PetalSngShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Double_Button
                                SymbolName = "PetalDblShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Zipper
                                SymbolName = "PetalZipShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Hidden_Zipper
                                SymbolName = "PetalHidShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case modSew.eClosure.Double_Breasted
                                SymbolName = "PetalDblShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case Else
                                SymbolName = "PetalZipShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
        End Select

    End Sub

End Module
